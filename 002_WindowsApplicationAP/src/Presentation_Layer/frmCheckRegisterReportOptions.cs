/*
 * Collects the options for a check register report: a date range, a checking account and whether
 * to show check details. On construction the form clears both date editors, focuses the starting
 * date and fills the account combo from the APController. Enter in each field moves focus forward
 * through starting date, ending date, account and OK, and closing a date drop-down jumps to the
 * account combo. On OK the dates are validated, the chosen bank name is matched back to its
 * account to get the number and id, and the filled CheckRegisterReportOptions is passed to a new
 * rptCheckRegister.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Ribbon;
using System.Globalization;
using System.Drawing.Drawing2D;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmCheckRegisterReportOptions : C1RibbonForm
    {
        private APController apc = new APController();
        /// <summary>
        /// Account list bound to the combo; the id and bank name lookups search this same list, so
        /// it must be loaded before any key or selection handler runs.
        /// </summary>
        List<MainCheckingAccounts> mainCheckingAccounts = null;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit startingDate;
        private C1.Win.C1Input.C1CheckBox chkBoxDisplayCheckDatails;
        private System.Windows.Forms.Label lblAgingReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private C1.Win.C1List.C1Combo cmbCheckingAccount;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private C1.Win.C1Input.C1DateEdit endingDate;
        private System.Windows.Forms.Label lblCheckingAccount;
        private System.Windows.Forms.Label lblEndingDate;

        public frmCheckRegisterReportOptions()
        {
            InitializeComponent();
            // Runs after InitializeComponent because it writes to controls created there.
            initForm();
        }//end constructor
        public void initForm()
        {

            // DBNull clears the designer's placeholder value so the editor shows empty text, which
            // isTheDateValid treats as a missing date.
            this.startingDate.Value = DBNull.Value;
            endingDate.Value = DBNull.Value;
            startingDate.Select();
           initCmbCheckingAccount();
        }//end init form

        private void initCmbCheckingAccount()
        {
            mainCheckingAccounts = apc.populateMainCheckingAccounts();
            cmbCheckingAccount.DataSource = mainCheckingAccounts;
            // Hides the id, account number and last check number columns so only the remaining
            // columns, such as the bank name, show in the drop-down.
            cmbCheckingAccount.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["lastCheckNumber"].Visible = false;
            // SelectedValue then yields the account id, which handleCheckingAccountSelected casts
            // to long.
            cmbCheckingAccount.ValueMember = "id";
            cmbCheckingAccount.ColumnHeaders = false;
            cmbCheckingAccount.ExtendRightColumn = true;
            cmbCheckingAccount.DropDownWidth = 180;
            // Preselects the first account by its bank name; with an empty list the text stays
            // blank.
            if (mainCheckingAccounts.Count > 0)
                    cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
        }//end initCmbCheckingAccount

        private void startingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter moves to the ending date; marking the key handled stops the editor from
            // processing it further.
            if (e.KeyChar == '\r')
            {
                endingDate.Focus();
                e.Handled = true;
            }
        }//end startingDate

        private void startingDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            cmbCheckingAccount.Focus();
        }//end startingDate

        private void endingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cmbCheckingAccount.Focus();
                e.Handled = true;
            }
        }//end endingDate

        private void handleCheckingAccountSelected()
        {
            // Looks the committed id up in the cached list and writes its bank name back as the
            // combo text, which btnOk_Click later uses as its lookup key.
            MainCheckingAccounts mca = mainCheckingAccounts.Find(i => i.id == (long)cmbCheckingAccount.SelectedValue);
            cmbCheckingAccount.Text = mca.bankName;
        }

        private void endingDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            cmbCheckingAccount.Focus();
        }

        private void cmbCheckingAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                e.Handled = true;
                // With no accounts there is nothing to choose, so Enter goes straight to OK;
                // otherwise empty text opens the list instead of moving on.
                if (mainCheckingAccounts.Count == 0)
                    btnOk.Focus();
                else
                {
                    if ((cmbCheckingAccount.Text) == "")
                        cmbCheckingAccount.OpenCombo();
                    else btnOk.Focus();
                }//end else
            }//end if
        }//end cmbCheckingAccount_KeyPress

        private void cmbCheckingAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Only a non-null value is looked up, because unboxing null to long in
            // handleCheckingAccountSelected would throw.
            if (cmbCheckingAccount.SelectedValue != null)
            {
                handleCheckingAccountSelected();
                
            }//end if
            btnOk.Focus();
        }//end cmbCheckingAccount_SelectionChangeCommitted

        private bool verifyFormEntries()
        {          
            // Only the date range is checked; an empty account text still passes.
            if (isTheDateValid() == true)
                return true;
            return false;
        }

        private bool isTheDateValid()
        {
            // Empty text means no date; each failure shows a message, focuses the editor at fault
            // and returns false.
            if (startingDate.Text == "" )
            {
                MessageBox.Show("P l e a s e  f i l l  i n  S t a r t i n g  D a t e !");
                this.startingDate.Focus();
                return false;
            }//end if
            else if (endingDate.Text == "")
            {
                MessageBox.Show("P l e a s e  f i l l  i n  E n d i n g  D a t e !");
                this.endingDate.Focus();
                return false;
            }//end if
            else
            {
                // Compares calendar days only. A start three days after the end gives a positive
                // result and is rejected, while equal days give zero and pass.
                int value = DateTime.Compare(convertToDateTime(startingDate), convertToDateTime(endingDate));
                if (value > 0) //starting date is later than the ending date           
                {
                    MessageBox.Show("S t a r t i n g  d a t e  c a n n o t  b e  b e f o r e  E n d i n g  D a t e !");
                    endingDate.Focus();
                    return false;
                }//end if
                else return true;   
            }//end else    
        }//end isTheDateValid

        /// <summary>
        /// Rebuilds the date from year, month and day so any time of day is dropped; callers check
        /// for empty text first, since a DBNull Value would make the cast throw.
        /// </summary>
        DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }//end btnCancel_Click

        private void btnOk_Click(object sender, EventArgs e)
        {
            if (verifyFormEntries() == false)
                return;

            CheckRegisterReportOptions checkRegisterReportOptions = new CheckRegisterReportOptions();

            // The dates are parsed from the displayed text with the current culture, not taken
            // through convertToDateTime.
            checkRegisterReportOptions.startDate = Convert.ToDateTime(startingDate.Text);
            checkRegisterReportOptions.endDate = Convert.ToDateTime(this.endingDate.Text);
            checkRegisterReportOptions.bankName = cmbCheckingAccount.Text;


            // The account is matched by bank name, so when two accounts share a name the first in
            // the list wins; with no match the account number and id stay unset.
            MainCheckingAccounts mainCheckingAccount = mainCheckingAccounts.Find(i => i.bankName == cmbCheckingAccount.Text);
            if (mainCheckingAccount != null)
            {
                checkRegisterReportOptions.bankAcctNumber = mainCheckingAccount.accountNumber;
                checkRegisterReportOptions.idMainCheckRegister = mainCheckingAccount.id.ToString();
            }
            checkRegisterReportOptions.checkDetails = chkBoxDisplayCheckDatails.Checked;

            // The report object receives the options through its constructor, and the form itself
            // stays open afterward.
            rptCheckRegister r = new rptCheckRegister(checkRegisterReportOptions);
        }

        /// <summary>
        /// Disposes the designer components only when called from Dispose, not from a finalizer.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates and positions the controls, sets both date editors to treat empty text as null,
        /// and wires the key, drop-down and click handlers defined above.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCheckRegisterReportOptions));
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.startingDate = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxDisplayCheckDatails = new C1.Win.C1Input.C1CheckBox();
            this.lblAgingReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.cmbCheckingAccount = new C1.Win.C1List.C1Combo();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.endingDate = new C1.Win.C1Input.C1DateEdit();
            this.lblCheckingAccount = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).BeginInit();
            this.SuspendLayout();
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(352, 307);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(114, 37);
            this.btnCancel.TabIndex = 131;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(222, 307);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(114, 37);
            this.btnOk.TabIndex = 130;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // startingDate
            // 
            this.startingDate.AutoSize = false;
            this.startingDate.BackColor = System.Drawing.Color.White;
            this.startingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.startingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.startingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startingDate.DisplayFormat.EmptyAsNull = true;
            this.startingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startingDate.EditFormat.EmptyAsNull = true;
            this.startingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.Location = new System.Drawing.Point(194, 84);
            this.startingDate.Name = "startingDate";
            this.startingDate.Size = new System.Drawing.Size(124, 20);
            this.startingDate.TabIndex = 129;
            this.startingDate.Tag = null;
            this.startingDate.Value = new System.DateTime(((long)(0)));
            this.startingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.startingDate_DropDownClosed);
            this.startingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startingDate_KeyPress);
            // 
            // chkBoxDisplayCheckDatails
            // 
            this.chkBoxDisplayCheckDatails.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxDisplayCheckDatails.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxDisplayCheckDatails.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxDisplayCheckDatails.ForeColor = System.Drawing.Color.Black;
            this.chkBoxDisplayCheckDatails.Location = new System.Drawing.Point(71, 224);
            this.chkBoxDisplayCheckDatails.Name = "chkBoxDisplayCheckDatails";
            this.chkBoxDisplayCheckDatails.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxDisplayCheckDatails.Size = new System.Drawing.Size(243, 31);
            this.chkBoxDisplayCheckDatails.TabIndex = 128;
            this.chkBoxDisplayCheckDatails.Text = "Display Check Details";
            this.chkBoxDisplayCheckDatails.UseVisualStyleBackColor = true;
            this.chkBoxDisplayCheckDatails.Value = null;
            this.chkBoxDisplayCheckDatails.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblAgingReportOptions
            // 
            this.lblAgingReportOptions.AutoSize = true;
            this.lblAgingReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblAgingReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAgingReportOptions.Location = new System.Drawing.Point(44, 34);
            this.lblAgingReportOptions.Name = "lblAgingReportOptions";
            this.lblAgingReportOptions.Size = new System.Drawing.Size(175, 15);
            this.lblAgingReportOptions.TabIndex = 127;
            this.lblAgingReportOptions.Text = "Check Register Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.AutoSize = true;
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(67, 83);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(78, 15);
            this.lblStartingDate.TabIndex = 126;
            this.lblStartingDate.Text = "Starting Date";
            // 
            // cmbCheckingAccount
            // 
            this.cmbCheckingAccount.AddItemSeparator = ';';
            this.cmbCheckingAccount.AutoCompletion = true;
            this.cmbCheckingAccount.AutoSize = false;
            this.cmbCheckingAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCheckingAccount.Caption = "";
            this.cmbCheckingAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCheckingAccount.ContentHeight = 16;
            this.cmbCheckingAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCheckingAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCheckingAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCheckingAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCheckingAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCheckingAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCheckingAccount.Images"))));
            this.cmbCheckingAccount.Location = new System.Drawing.Point(194, 168);
            this.cmbCheckingAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCheckingAccount.MaxDropDownItems = ((short)(10));
            this.cmbCheckingAccount.MaxLength = 32767;
            this.cmbCheckingAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCheckingAccount.Name = "cmbCheckingAccount";
            this.cmbCheckingAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCheckingAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCheckingAccount.Size = new System.Drawing.Size(218, 20);
            this.cmbCheckingAccount.TabIndex = 125;
            this.cmbCheckingAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCheckingAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbCheckingAccount_SelectionChangeCommitted);
            this.cmbCheckingAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCheckingAccount_KeyPress);
            this.cmbCheckingAccount.PropBag = resources.GetString("cmbCheckingAccount.PropBag");
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(32, 45);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(409, 246);
            this.c1InputPanel3.TabIndex = 124;
            // 
            // endingDate
            // 
            this.endingDate.AutoSize = false;
            this.endingDate.BackColor = System.Drawing.Color.White;
            this.endingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.endingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.endingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endingDate.DisplayFormat.EmptyAsNull = true;
            this.endingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endingDate.EditFormat.EmptyAsNull = true;
            this.endingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.endingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.Location = new System.Drawing.Point(194, 126);
            this.endingDate.Name = "endingDate";
            this.endingDate.Size = new System.Drawing.Size(124, 20);
            this.endingDate.TabIndex = 132;
            this.endingDate.Tag = null;
            this.endingDate.Value = new System.DateTime(((long)(0)));
            this.endingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.endingDate_DropDownClosed);
            this.endingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endingDate_KeyPress);
            // 
            // lblCheckingAccount
            // 
            this.lblCheckingAccount.AutoSize = true;
            this.lblCheckingAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckingAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckingAccount.Location = new System.Drawing.Point(68, 167);
            this.lblCheckingAccount.Name = "lblCheckingAccount";
            this.lblCheckingAccount.Size = new System.Drawing.Size(104, 15);
            this.lblCheckingAccount.TabIndex = 133;
            this.lblCheckingAccount.Text = "Checking Account";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.AutoSize = true;
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(68, 125);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(75, 15);
            this.lblEndingDate.TabIndex = 134;
            this.lblEndingDate.Text = "Ending Date";
            // 
            // frmCheckRegisterReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(498, 368);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.lblCheckingAccount);
            this.Controls.Add(this.endingDate);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.startingDate);
            this.Controls.Add(this.chkBoxDisplayCheckDatails);
            this.Controls.Add(this.lblAgingReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.cmbCheckingAccount);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCheckRegisterReportOptions";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Check Register Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }//end class
}//end namespace
