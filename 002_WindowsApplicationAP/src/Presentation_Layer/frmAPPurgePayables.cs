/*
 * Lets the user delete paid payables dated up to a chosen date and shows progress while it runs.
 * The Purge button starts a BackgroundWorker, whose DoWork runs PurgeHandler. PurgeHandler loads
 * the paid ledger entries and payment details through APController, then deletes them in several
 * passes, reporting a step after each item. The maximun field is shared with the ProgressChanged
 * handler, which copies it into the progress bar's Maximum on every report. Cancel either requests
 * cancellation between deletions or closes the form.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using C1.Win.C1Input;


namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAPPurgePayables : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Progress bar maximum: 100 at start, grown by PurgeHandler once the row counts are known,
        /// then set to 1000000 at the end.
        /// </summary>
        private int maximun;
        WindowsApplication_AP.Business_Layer.APController apc;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1DateEdit dateToPurge;
        private System.Windows.Forms.Label lblPurgePayablesInfo;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private System.Windows.Forms.Label lblPurgingData;
        private System.Windows.Forms.ProgressBar progressBar1;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnPurge;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.Windows.Forms.Label lblInfo;
        private System.Windows.Forms.Label lblCompleted;

        public frmAPPurgePayables()
        {
            InitializeComponent();
            InitForm();
            this.maximun = 100;
            this.apc = new Business_Layer.APController();
        }


        public void InitForm()
        {           

            // Clears the designer's default value so no date is selected; btnPurge_Click refuses
            // to start until a DateTime is chosen.
            this.dateToPurge.Value = DBNull.Value;
                                    
        }
        private void PurgeHandler()
        {
            DateTime OldestDate, purgeDate;
                        
            List<Business_Layer.APPaymentDetails> PaymentDetailsList = new List<Business_Layer.APPaymentDetails>();
            List<long> ledgerList = new List<long>();
            List<long> paymentdetailsList = new List<long>();

            // A result of 0 falls back to a fixed start date, so the query range always has a
            // lower bound.
            int oldestYear = apc.GetOldestYear();

            if (oldestYear != 0)
                OldestDate = new DateTime(oldestYear, 1, 1);
            else
                OldestDate = new DateTime(2016, 1, 1);

            purgeDate = ConvertToDateTime(this.dateToPurge);
            int progress = 0;


            // Moves the bar before the two queries, which may take a while.
            backgroundWorker1.ReportProgress(1);
            List<Business_Layer.APLedger> ledgerPaidList = apc.PopulateAPLedgerPaidEntries(OldestDate, purgeDate);
            List<Business_Layer.APPaymentDetails> paymentDetails = apc.PopulateAPPaymentDetails(OldestDate, purgeDate);


            // Adds two steps per ledger and three per payment detail. For example, 4 ledgers and
            // 10 details give 100 + 8 + 30 = 138.
            this.maximun = this.maximun + ledgerPaidList.Count;
            this.maximun = this.maximun + ledgerPaidList.Count;
            this.maximun = this.maximun + paymentDetails.Count;
            this.maximun = this.maximun + paymentDetails.Count;
            this.maximun = this.maximun + paymentDetails.Count;

            foreach (Business_Layer.APLedger al in ledgerPaidList)
            {           
               if (backgroundWorker1.CancellationPending) return;
               apc.DeleteAPLedgerDetailsByAPledgerID(al.id);
               backgroundWorker1.ReportProgress(progress++);
            }

            // Collects only the ledgers that have matching payment details, along with those
            // details' payment IDs; ledgers without details go into no later delete list.
            foreach (Business_Layer.APLedger c in ledgerPaidList)
            {

                List<Business_Layer.APPaymentDetails> r = paymentDetails.FindAll(i => i.idAPLedger == c.id);

                if (r.Count > 0)
                {
                    PaymentDetailsList.AddRange(r);
                    foreach (Business_Layer.APPaymentDetails c2 in r)
                    {
                        paymentdetailsList.Add(c2.idAPPayments);
                    }

                    ledgerList.Add(c.id);
                }
                backgroundWorker1.ReportProgress(progress++);
            }

            

            // Deletions go from payment details, to payments, to ledgers, so rows that carry a
            // ledger ID are removed before that ledger. A pending cancel stops before the next
            // delete; rows already removed stay removed.
            foreach (Business_Layer.APPaymentDetails pd in PaymentDetailsList)
            {
                
                if (backgroundWorker1.CancellationPending) return;
                apc.deleteAPPaymentDetails(pd.id);
                backgroundWorker1.ReportProgress(progress++);
            }

            
            foreach (long lng in paymentdetailsList)
            {
                if (backgroundWorker1.CancellationPending) return;
                apc.deleteAPPayments(lng);
                backgroundWorker1.ReportProgress(progress++);
            }


            foreach (long lng in ledgerList)
            {
                if (backgroundWorker1.CancellationPending) return;
                apc.deleteAPLedger(lng);
                backgroundWorker1.ReportProgress(progress++);
            }

            // Sets maximum and value to the same number so the bar shows full.
            this.maximun = 1000000;
            backgroundWorker1.ReportProgress(this.maximun);

            
        }
        /// <summary>
        /// Keeps only the calendar day and drops the time, so a value at 14:30 becomes midnight of
        /// that day. The cast throws if Value is not a DateTime.
        /// </summary>
        private DateTime ConvertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;



            return new DateTime(year, month, day);
        }

        private void btnPurge_Click(object sender, EventArgs e)
        {
            if (!(this.dateToPurge.Value is DateTime))
            {
                dateToPurge.Focus();
                return;
            }

            // RunWorkerAsync throws if the worker is already running, so a second click while
            // purging does nothing.
            if (!backgroundWorker1.IsBusy)
            {
                backgroundWorker1.RunWorkerAsync();
            }
        }

        private void dateToPurge_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar.Equals(Convert.ToChar(Keys.Enter)))
            {
                
                btnPurge.Focus();
                // Stops the key from reaching the control's default handling after focus moves to
                // Purge.
                e.Handled = true;
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // While a purge runs, Cancel only asks it to stop and keeps the form open, so the
            // result label can still be shown.
            if (backgroundWorker1.IsBusy)
            {
                backgroundWorker1.CancelAsync();
                return;
            }
            this.Close();
        }

        private void backgroundWorker1_ProgressChanged(object sender, System.ComponentModel.ProgressChangedEventArgs e)
        {
            progressBar1.Maximum = this.maximun;
            // Runs on the UI thread, so the maximum is re-read on every report and picks up
            // changes PurgeHandler makes.
            progressBar1.Value = e.ProgressPercentage;
        }

        private void backgroundWorker1_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                this.lblCompleted.Text = "Failed ...";
                MessageBox.Show(e.Error.Message, this.Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (e.Cancelled)
                this.lblCompleted.Text = "Cancelled ...";
            else
                this.lblCompleted.Text = "Completed ...".ToString();
            btnCancel.Focus();
        
        }

        private void backgroundWorker1_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {            
            PurgeHandler();
            // Marks the run as cancelled when PurgeHandler returned early because of a cancel
            // request, so RunWorkerCompleted shows "Cancelled ...".
            e.Cancel = backgroundWorker1.CancellationPending;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the controls and wires their events, including the worker's DoWork,
        /// ProgressChanged and RunWorkerCompleted handlers. It also enables progress reporting and
        /// cancellation on the worker.
        /// </summary>
        private void InitializeComponent()
        {
            this.dateToPurge = new C1.Win.C1Input.C1DateEdit();
            this.lblPurgePayablesInfo = new System.Windows.Forms.Label();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblPurgingData = new System.Windows.Forms.Label();
            this.progressBar1 = new System.Windows.Forms.ProgressBar();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnPurge = new C1.Win.C1Input.C1Button();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.lblInfo = new System.Windows.Forms.Label();
            this.lblCompleted = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.dateToPurge)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            this.SuspendLayout();
            // 
            // dateToPurge
            // 
            this.dateToPurge.AutoSize = false;
            this.dateToPurge.BackColor = System.Drawing.Color.White;
            this.dateToPurge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateToPurge.Calendar.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 8F);
            this.dateToPurge.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateToPurge.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToPurge.DisplayFormat.EmptyAsNull = true;
            this.dateToPurge.DisplayFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateToPurge.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateToPurge.EditFormat.EmptyAsNull = true;
            this.dateToPurge.EditFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateToPurge.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateToPurge.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateToPurge.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateToPurge.Location = new System.Drawing.Point(322, 94);
            this.dateToPurge.Name = "dateToPurge";
            this.dateToPurge.Size = new System.Drawing.Size(124, 20);
            this.dateToPurge.TabIndex = 36;
            this.dateToPurge.Tag = null;
            this.dateToPurge.Value = new System.DateTime(((long)(0)));
            this.dateToPurge.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateToPurge.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToPurge.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateToPurge_KeyPress);
            // 
            // lblPurgePayablesInfo
            // 
            this.lblPurgePayablesInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblPurgePayablesInfo.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPurgePayablesInfo.Location = new System.Drawing.Point(50, 96);
            this.lblPurgePayablesInfo.Name = "lblPurgePayablesInfo";
            this.lblPurgePayablesInfo.Size = new System.Drawing.Size(266, 15);
            this.lblPurgePayablesInfo.TabIndex = 37;
            this.lblPurgePayablesInfo.Text = "Purge paid payables up to:";
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(22, 73);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(648, 121);
            this.c1InputPanel1.TabIndex = 38;
            // 
            // lblPurgingData
            // 
            this.lblPurgingData.BackColor = System.Drawing.Color.Transparent;
            this.lblPurgingData.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPurgingData.Location = new System.Drawing.Point(50, 130);
            this.lblPurgingData.Name = "lblPurgingData";
            this.lblPurgingData.Size = new System.Drawing.Size(109, 15);
            this.lblPurgingData.TabIndex = 39;
            this.lblPurgingData.Text = "Purging data ...";
            // 
            // progressBar1
            // 
            this.progressBar1.Location = new System.Drawing.Point(53, 150);
            this.progressBar1.Name = "progressBar1";
            this.progressBar1.Size = new System.Drawing.Size(583, 23);
            this.progressBar1.TabIndex = 145;
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(560, 213);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 147;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnPurge
            // 
            this.btnPurge.BackColor = System.Drawing.Color.Transparent;
            this.btnPurge.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPurge.Location = new System.Drawing.Point(430, 213);
            this.btnPurge.Name = "btnPurge";
            this.btnPurge.Size = new System.Drawing.Size(110, 35);
            this.btnPurge.TabIndex = 146;
            this.btnPurge.Text = "Purge";
            this.btnPurge.UseVisualStyleBackColor = true;
            this.btnPurge.Click += new System.EventHandler(this.btnPurge_Click);
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.WorkerReportsProgress = true;
            this.backgroundWorker1.WorkerSupportsCancellation = true;
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            this.backgroundWorker1.ProgressChanged += new System.ComponentModel.ProgressChangedEventHandler(this.backgroundWorker1_ProgressChanged);
            this.backgroundWorker1.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker1_RunWorkerCompleted);
            // 
            // lblInfo
            // 
            this.lblInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblInfo.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInfo.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.lblInfo.Location = new System.Drawing.Point(19, 21);
            this.lblInfo.Name = "lblInfo";
            this.lblInfo.Size = new System.Drawing.Size(465, 38);
            this.lblInfo.TabIndex = 148;
            this.lblInfo.Text = "Paid payables dated up to the selected date will be permanently deleted.";
            // 
            // lblCompleted
            // 
            this.lblCompleted.BackColor = System.Drawing.Color.Transparent;
            this.lblCompleted.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompleted.Location = new System.Drawing.Point(532, 132);
            this.lblCompleted.Name = "lblCompleted";
            this.lblCompleted.Size = new System.Drawing.Size(109, 15);
            this.lblCompleted.TabIndex = 149;
            // 
            // frmAPPurgePayables
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(695, 275);
            this.Controls.Add(this.lblCompleted);
            this.Controls.Add(this.lblInfo);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnPurge);
            this.Controls.Add(this.progressBar1);
            this.Controls.Add(this.lblPurgingData);
            this.Controls.Add(this.dateToPurge);
            this.Controls.Add(this.lblPurgePayablesInfo);
            this.Controls.Add(this.c1InputPanel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPPurgePayables";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Purge Payables";
            ((System.ComponentModel.ISupportInitialize)(this.dateToPurge)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            this.ResumeLayout(false);

        }

    }
}
