/*
 * Lets the user pick a date range and then, on a background worker, removes posted-to-GL ledger
 * entries that no payables ledger row points to, along with their check registers, and resets
 * payments whose details have no posted payables ledger. The Start button validates the dates and
 * starts the worker, whose DoWork runs DatabaseMaintenanceHandler off the UI thread. That handler
 * reads the date controls through Invoke and reports progress. The progress handler scales the bar
 * using the maximun field, which the handler grows and finally sets, so both threads share that
 * field. Errors thrown during the run reach RunWorkerCompleted through e.Error.
 */
using System;
using System.Collections.Generic;
using C1.Win.C1Ribbon;
using System.Windows.Forms;
using System.ComponentModel;
using System.Data;
using System.Linq;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAPDatabaseMaintenance : C1RibbonForm
    {
        /// <summary>
        /// Data-layer controller used by the worker thread for every read, update and delete.
        /// </summary>
        APController apc;
        /// <summary>
        /// Progress-bar ceiling. It starts at 100 and the worker adds the three list sizes, e.g. 50
        /// GL, 40 payables-ledger and 10 payment rows give 200.
        /// </summary>
        Int32 maximun; 

        public frmAPDatabaseMaintenance()
        {
            this.apc = new APController();
            this.maximun = 100;

            InitializeComponent();
            Init();
        }

        /// <summary>
        /// Setting DBNull makes both date editors blank, and with EmptyAsNull their Text becomes
        /// empty, which IsTheDateValid treats as not chosen.
        /// </summary>
        private void Init()
        {
            this.startingDate.Value = DBNull.Value;
            this.endingDate.Value = DBNull.Value;
            this.startingDate.Select();
        }

        /// <summary>
        /// Rebuilds the date from year, month and day to drop any time of day. It casts Value
        /// directly, so it must only be called when the editor holds a date, not DBNull.
        /// </summary>
        private DateTime ConvertToDateTime( C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;
            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Requires both dates or neither, and rejects both being empty. The comparison is reached
        /// only when both Text values are non-empty, so ConvertToDateTime always sees a date there.
        /// </summary>
        private bool IsTheDateValid()
        {
            if (this.startingDate.Text == string.Empty && this.endingDate.Text == string.Empty)
            {
                MessageBox.Show("In order to remove this a Starting Date or an Ending Date needs to be selected,\n please insert a starting date.", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                this.startingDate.Focus();
                return false;
            }

            if( this.startingDate.Text != string.Empty )
            {
                if( this.endingDate.Text == string.Empty )
                {
                    MessageBox.Show("Please insert End Date.", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    this.endingDate.Focus();
                    return false;
                }
            }

            if ( this.endingDate.Text != "" )
            {
                if (this.startingDate.Text == string.Empty)
                {
                    MessageBox.Show("Please insert Starting Date.", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    this.startingDate.Focus();
                    return false;
                }
            }

            // Equal dates give 0 and pass, so a single-day range is accepted.
            int result = DateTime.Compare(this.ConvertToDateTime(this.startingDate), this.ConvertToDateTime(this.endingDate));

            if( result > 0 )
            {
                MessageBox.Show("Ending Date has to be greater that Starting Date.", "Wrong Dates", 
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                this.endingDate.Focus();
                return false;
            }

            return true;
        }

        private bool VerifyFormEntries()
        {
            if (this.IsTheDateValid())
                return true;

            return false;
        }

        /// <summary>
        /// Runs on the worker thread. Controls are read through Invoke, and progress goes through
        /// ReportProgress so that the bar is updated on the UI thread.
        /// </summary>
        private void DatabaseMaintenanceHandler()
        {
            DateTime startingDatex = new DateTime(2024, 1, 1);
            DateTime endingDatex = new DateTime(2024, 1, 31); 


            bool hasDates = false;
            // The Text check is marshalled to the UI thread because the editors cannot be read
            // from the worker thread.
            this.Invoke((MethodInvoker)delegate { hasDates = this.startingDate.Text != string.Empty && this.endingDate.Text != string.Empty; });
            if (hasDates)
            {
                this.Invoke((MethodInvoker)delegate
                {
                    startingDatex = ConvertToDateTime(this.startingDate);
                    endingDatex = ConvertToDateTime(this.endingDate);
                });
            }
            else
            {
                // With no dates, the range runs from January 1 of the oldest year the controller
                // returns up to today.
                int year = this.apc.GetOldestYear();
                startingDatex = new DateTime( year, 1, 1); 
                endingDatex = DateTime.Today;
            }

            // Progress counter passed to ReportProgress; ProgressChanged skips any value above
            // maximun.
            Int32 count = 1000;

            backgroundWorker1.ReportProgress(1);

            List<Ledger> glEntries = this.apc.PopulateGLLedgerPostedFromAP(startingDatex , endingDatex);

            List<APLedger> aplEntries = this.apc.populateAPLedgerPostingToGL();

            List<APPayments> apPayments = this.apc.PopulateAPPaymentsPostedToGL();

            // With no GL entries the run stops early, but RunWorkerCompleted still shows Completed
            // because no exception was raised.
            if (glEntries.Count == 0)
            {
                this.Invoke((MethodInvoker)delegate { MessageBox.Show(this, "There is no data to fix.", "", MessageBoxButtons.OK, MessageBoxIcon.Information); });
                backgroundWorker1.ReportProgress(0);
                return; 
            }
            maximun += ( glEntries.Count );
            maximun += ( aplEntries.Count );
            maximun += ( apPayments.Count );
            bool delete = false;

            foreach (Ledger glLedgerEntry in glEntries)
            {
                backgroundWorker1.ReportProgress(count++);

                // A GL entry that a payables-ledger row references is left untouched.
                APLedger result = aplEntries.Find(i => i.idLedger == glLedgerEntry.id );
 

                if (result == null)
                {
                    long idMainCheckRegister = glLedgerEntry.idMainCheckRegister;
                    // An unreferenced GL entry with no check register is deleted outright.
                    if (idMainCheckRegister == 0)
                    {
                        this.apc.deleteGLLedger(glLedgerEntry.id);
                        backgroundWorker1.ReportProgress(count++);
                        backgroundWorker1.ReportProgress(count++);
                        continue;
                    }

                    // Payments linked to this GL entry decide whether it survives.
                    List<APPayments> results = apPayments.FindAll(i => i.idLedger == glLedgerEntry.id); 

                    if ( results.Count == 0 )
                    {
                        this.apc.deleteGLLedger(glLedgerEntry.id);
                        this.apc.deleteMainCheckRegister(idMainCheckRegister);
                        backgroundWorker1.ReportProgress(count++);
                        continue;
                    }

                    // Stays false when the payments have no detail rows, so the entry is then
                    // deleted.
                    bool keepGL = false;
                    foreach (APPayments apPayment in results)
                    {
                        List<APPaymentDetails> apPaymentDetails = this.apc.populateAPPaymentsDetailsByIdAPPayments(apPayment.id);
                        foreach(APPaymentDetails apPaymentDetail in apPaymentDetails)
                        {
                            APLedger apLedger = this.apc.populateAPLedger(apPaymentDetail.idAPLedger);
                            // Reset per detail so one detail's result does not carry into the
                            // next.
                            delete = false;
                            if (apLedger != null)
                            {
                                // Set for each detail row whose payables ledger exists. A detail
                                // with no ledger row leaves the flag false.
                                if (apLedger.postedToGL)
                                {
                                    delete = true; 
                                }

                            }

                            if( delete )
                            {

                            }
                            else
                            {
                                // The payment is marked unposted and unlinked once for every
                                // detail without a posted ledger, so UpdateAPPayment may run
                                // several times for the same payment.
                                apPayment.postedGL = false;
                                apPayment.idLedger = null; 
                                this.apc.UpdateAPPayment(apPayment);
                            }
                            keepGL |= delete;
                            backgroundWorker1.ReportProgress(count++);
                        }
                        backgroundWorker1.ReportProgress(count++);
                    }

                    // Reads whether any detail processed had a posted payables ledger. The GL entry
                    // and its check register are removed only when none did.
                    if (keepGL == false)
                    {
                        this.apc.deleteGLLedger(glLedgerEntry.id);
                        this.apc.deleteMainCheckRegister(idMainCheckRegister);
                        backgroundWorker1.ReportProgress(count++);
                        backgroundWorker1.ReportProgress(count++);
                        continue;
                    }
                }


                backgroundWorker1.ReportProgress(count++);
            }


            // Setting the ceiling and the reported value to the same number lets ProgressChanged
            // accept it and fill the bar.
            maximun = 1000000; 

            backgroundWorker1.ReportProgress(maximun); 
        }

        
        /// <summary>
        /// IsBusy stops a second run from starting while one is active, since RunWorkerAsync throws
        /// on a busy worker.
        /// </summary>
        private void btnStart_Click(object sender, EventArgs e)
        {
            if (!backgroundWorker1.IsBusy && this.VerifyFormEntries())
                backgroundWorker1.RunWorkerAsync();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Enter moves focus to the ending date and is marked handled so the editor does not
        /// process it.
        /// </summary>
        private void startingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                this.endingDate.Focus();
                e.Handled = true;
            }
        }

        private void endingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                this.btnStart.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// After a date is picked from the calendar, a Tab keystroke moves focus to the next
        /// control.
        /// </summary>
        private void startingDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{Tab}"); 
        }

        private void endingDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{Tab}");
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            DatabaseMaintenanceHandler();
        }

        /// <summary>
        /// Maximum is assigned before Value so the new ceiling applies. Values above it are skipped
        /// because ProgressBar.Value throws when outside its range.
        /// </summary>
        private void backgroundWorker1_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            progressBar1.Maximum = this.maximun; 
            if (e.ProgressPercentage > this.maximun )
            {
                return;
            }

            progressBar1.Value = e.ProgressPercentage;
        }

        /// <summary>
        /// e.Error holds any exception thrown in DoWork, so a failed run shows its message instead
        /// of Completed.
        /// </summary>
        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                MessageBox.Show(e.Error.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                this.btnClose.Focus();
                return;
            }
            this.lblCompleted.Text = "Completed";
            this.btnClose.Focus(); 
        }
    }
}
