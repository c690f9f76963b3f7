/*
 * Collects a date range and one cash account number, checks them, and passes them to
 * frmBankReconciliationResetFlags as an Options object. The constructor builds the controls,
 * clears both dates and loads the account list from GLController into the combo. That list is kept
 * in chartOfAccounts and is used again to check that the typed account exists. Key and drop-down
 * handlers move focus forward with simulated Tab presses, and choosing a start date sets the end
 * date to the last day of that month. On Reset Flags, verifyForm runs its checks in a fixed order;
 * if all pass, the reset form opens modally and this dialog closes once it returns.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Text;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.Sql;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmBankReconciliationResetFlagsInfo : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Stays null until initCmbCashAccountNumber gets a non-empty group list; it is both the
        /// combo's data source and the list searched by isCmbCashAccountNumberValid.
        /// </summary>
        private List<ChartOfAccountsTable> chartOfAccounts = null;
        /// <summary>
        /// Replaced with a new instance on every call to initCmbCashAccountNumber.
        /// </summary>
        private WindowsApplication_GL.Business_Layer.GLController glController = null;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// InitializeComponent must run first, because initFormControllers writes to controls it
        /// creates.
        /// </summary>
        public frmBankReconciliationResetFlagsInfo()
        {
            this.InitializeComponent();

            this.initFormControllers();
        }

        /// <summary>
        /// Clears both date edits so they start empty; the fixed Value set in InitializeComponent
        /// is overwritten here.
        /// </summary>
        private void initFormControllers()
        {
            this.dateStarting.Value = DBNull.Value;
            this.dateEnding.Value = DBNull.Value;
        
            initCmbCashAccountNumber();
        }

        /// <summary>
        /// Also called on each Return in the combo, so the list is reloaded and rebound every time.
        /// </summary>
        private void initCmbCashAccountNumber()
        {
            this.glController = new WindowsApplication_GL.Business_Layer.GLController();

            List<GLGroupChartOfAccountsTable> groupChartOfAccount = this.glController.populateGroupChartOfAccounts();

            // Passes the first group's headerAccount and the fifth group's totalAccount to
            // populateChartOfAccounts; with no groups, chartOfAccounts keeps its earlier value.
            if (groupChartOfAccount.Count != 0)
                this.chartOfAccounts = this.glController.populateChartOfAccounts(groupChartOfAccount[0].headerAccount, groupChartOfAccount[4].totalAccount);

            // When no list was loaded the combo stays unbound and none of the column setup below
            // runs.
            if (this.chartOfAccounts != null)
            {
                this.cmbCashAccountNumber.DataSource = this.chartOfAccounts;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
                this.cmbCashAccountNumber.Splits[0].DisplayColumns["accountName"].AutoSize();
                // Both value and display use accountNumber, so the combo's Text is the number that
                // btnOk_Click parses as a float.
                this.cmbCashAccountNumber.ValueMember = "accountNumber";
                this.cmbCashAccountNumber.DisplayMember = "accountNumber";
                this.cmbCashAccountNumber.ColumnHeaders = false;
                this.cmbCashAccountNumber.ExtendRightColumn = true;
                this.cmbCashAccountNumber.DropDownWidth = GetDropDownWidthAccount(cmbCashAccountNumber);
            }
        }

        /// <summary>
        /// Returns the widest "number: name" text across all rows, measured in the combo's font,
        /// with a 65-pixel minimum, plus room for a vertical scroll bar. Example: rows measuring
        /// 120 and 180 give 180 + scroll bar width, which is 197 when the bar is 17 pixels.
        /// </summary>
        private int GetDropDownWidthAccount(C1Combo cmb)
        {
            string strItemText = string.Empty;
            var width = 65;
            int w = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string AccountNumber = cmb.GetItemText(i, "accountNumber");
                string AccountDesc = cmb.GetItemText(i, "accountName");
                w = TextRenderer.MeasureText(AccountNumber + ": " + AccountDesc, cmb.Font).Width;
                if (w > width)
                {
                    width = w;
                }
            }

            return width + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Shows a message with only an OK button and puts focus back on the given combo when the
        /// box returns OK.
        /// </summary>
        private void displayNotInListMessage(string message, C1Combo cmb)
        {
            DialogResult result = MessageBox.Show(message + " does not exist.\n\nWould you like to add\n" + message + "?", "Add " + message, MessageBoxButtons.OK);

            if (result == DialogResult.OK)
            {
                cmb.Focus();
            }
        }

        /// <summary>
        /// Parses the start date's displayed text with Convert.ToDateTime and sets the end date to
        /// the last day of that month, e.g. a start in February 2024 gives 29 February 2024.
        /// </summary>
        private void setEndOfMonthDate()
        {
            DateTime start = Convert.ToDateTime(this.dateStarting.Text);
            int iEndDay = System.DateTime.DaysInMonth(start.Year, start.Month);
            DateTime end = new DateTime(start.Year, start.Month, iEndDay);

            this.dateEnding.Value = end;
        }

        /// <summary>
        /// Keeps only the year, month and day, dropping any time of day. Value is unboxed as a
        /// DateTime, so it must be set; verifyForm checks both dates for text before reaching this.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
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
        /// Counts only an empty Text as invalid; it does not parse the text.
        /// </summary>
        private bool isDateValid(C1.Win.C1Input.C1DateEdit date)
        {
            if (date.Text == "")
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Compares date parts only, so equal start and end dates pass, and only a start later than
        /// the end fails.
        /// </summary>
        private bool isDateValid()
        { 
            DateTime startDate = convertToDateTime(this.dateStarting);
            DateTime endDate = convertToDateTime(this.dateEnding);

            int result = DateTime.Compare(startDate, endDate);
           
            if (result > 0)
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Returns true when the combo has text and false when it is empty.
        /// </summary>
        private bool isCmbCashAccountNumberEmpty()
        { 
            if (this.cmbCashAccountNumber.Text == string.Empty)
                return false;
            else
                return true;
        }

        /// <summary>
        /// float.Parse throws FormatException when the text is not a number; the match is exact
        /// float equality against accountNumber.
        /// </summary>
        private bool isCmbCashAccountNumberValid()
        {
            ChartOfAccountsTable chartOfAccountNumberExists = this.chartOfAccounts.Find(i => i.accountNumber == float.Parse(this.cmbCashAccountNumber.Text));

            if (chartOfAccountNumberExists == null)
                return false;
            else
                return true;
        }

        /// <summary>
        /// Checks stop at the first failure, which shows a message, focuses the offending control
        /// and returns false. The order matters: empty dates are caught before isDateValid()
        /// unboxes their values, and an empty account before its text is parsed.
        /// </summary>
        private bool verifyForm()
        {
            if (this.isDateValid(this.dateStarting) == false)
            {

                MessageBox.Show("Please fill in the starting date for this account.");
                
                this.dateStarting.Focus();
                return false;
            }
            else if (this.isDateValid(this.dateEnding) == false)
            {
                MessageBox.Show("Please fill in the ending date for this account.");
               
                this.dateEnding.Focus();
                return false;
            }
            else if (this.isDateValid() == false)
            {
                MessageBox.Show("The ending date must come after the starting date.  Please check the date fields before making your entry.");
               
                this.dateEnding.Focus();
                return false;
            }
            else if (this.isCmbCashAccountNumberEmpty() == false)
            {
                MessageBox.Show("Please fill in the account number.");
               
                this.cmbCashAccountNumber.Focus();
                return false;
            }
            else if (this.isCmbCashAccountNumberValid() == false)
            {
                displayNotInListMessage("This account number is not in the list", this.cmbCashAccountNumber);
                this.cmbCashAccountNumber.Focus();
                return false;
            }

            return true;
        }

        /// <summary>
        /// Wired to Enter on the date edits and the combo; the combo is tinted through
        /// EditorBackColor, the others through BackColor.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
        }

        /// <summary>
        /// Restores the white background set by colorBackground_Enter.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
        }

        /// <summary>
        /// Once a date is picked, the end date is filled in and focus moves on; an empty pick keeps
        /// focus on the start date.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            if (this.dateStarting.Text != string.Empty)
            {
                setEndOfMonthDate();
                SendKeys.Send("{TAB}");
            }
            else
            {
                this.dateStarting.Focus();
            }
        }

        /// <summary>
        /// On Return, fills the end date when a start date is present, then tabs onward; Handled
        /// stops the key from being processed further.
        /// </summary>
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                if (this.dateStarting.Text != string.Empty)
                    setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Return becomes a Tab; InitializeComponent attaches this handler to the KeyPress of both
        /// date edits.
        /// </summary>
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// On Return, reloads the account list, then opens the drop-down if nothing is typed, jumps
        /// to Reset Flags if something is, or tabs onward when the list is empty.
        /// </summary>
        private void cmbCashAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                e.Handled = true;

                this.initCmbCashAccountNumber();

                if (this.chartOfAccounts.Count != 0)
                {
                    if (this.cmbCashAccountNumber.Text == "")
                        this.cmbCashAccountNumber.OpenCombo();
                    else
                        this.btnOk.Focus();

                }
                else
                {
                    SendKeys.Send("{TAB}");
                }
            }
        }

        private void cmbCashAccountNumber_NotInList(object sender,	NotInListEventArgs e)
        {
            displayNotInListMessage("Cash Account Number", this.cmbCashAccountNumber);
        }

        /// <summary>
        /// Committing a choice from the list moves focus straight to Reset Flags.
        /// </summary>
        private void cmbCashAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            this.btnOk.Focus();
        }

        /// <summary>
        /// Same result as convertToDateTime: the date part of the control's Value, with the same
        /// requirement that Value be set.
        /// </summary>
        private DateTime getTheDate(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// The one account number fills both ends of the account range in Options. ShowDialog
        /// blocks until the reset form closes, and only then does this dialog close.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (this.verifyForm() == false)
                return;

            Options optionsObject = new Options();
            optionsObject.startDate = this.getTheDate(this.dateStarting);
            optionsObject.endDate = this.getTheDate(this.dateEnding);
            optionsObject.startAccountNumber = float.Parse(this.cmbCashAccountNumber.Text);
            optionsObject.endAccountNumber = float.Parse(this.cmbCashAccountNumber.Text);

            frmBankReconciliationResetFlags form = new frmBankReconciliationResetFlags(optionsObject);

            form.VisualStyle = VeltaTec.visualStyle;

            form.ShowDialog();

            this.Close();
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Releases the components container before the base form disposes itself.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                if(components != null)
                    components.Dispose();
            }
            base.Dispose( disposing );
        }

        /// <summary>
        /// Creates and places the controls and connects their event handlers; the dates given here
        /// are replaced in initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBankReconciliationResetFlagsInfo));
            this.lblBankReconciliationInfo = new System.Windows.Forms.Label();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.cmbCashAccountNumber = new C1.Win.C1List.C1Combo();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblCashAccountNumber = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.inputPanelresetBankReconcilation = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelresetBankReconcilation)).BeginInit();
            this.SuspendLayout();
            // 
            // lblBankReconciliationInfo
            // 
            this.lblBankReconciliationInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblBankReconciliationInfo.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBankReconciliationInfo.Location = new System.Drawing.Point(53, 26);
            this.lblBankReconciliationInfo.Name = "lblBankReconciliationInfo";
            this.lblBankReconciliationInfo.Size = new System.Drawing.Size(122, 22);
            this.lblBankReconciliationInfo.TabIndex = 134;
            this.lblBankReconciliationInfo.Text = "Reconciliation Info";
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // dateEnding.Calendar
            // 
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.Location = new System.Drawing.Point(304, 93);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(124, 20);
            this.dateEnding.TabIndex = 126;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(91, 93);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 133;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // dateStarting
            // 
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = System.Drawing.SystemColors.Window;
            this.dateStarting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // dateStarting.Calendar
            // 
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.Location = new System.Drawing.Point(304, 59);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(124, 20);
            this.dateStarting.TabIndex = 125;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbCashAccountNumber
            // 
            this.cmbCashAccountNumber.AddItemSeparator = ';';
            this.cmbCashAccountNumber.AutoCompletion = true;
            this.cmbCashAccountNumber.AutoSize = false;
            this.cmbCashAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCashAccountNumber.Caption = "";
            this.cmbCashAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCashAccountNumber.ColumnHeaders = false;
            this.cmbCashAccountNumber.ContentHeight = 16;
            this.cmbCashAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCashAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.FauxTopRight;
            this.cmbCashAccountNumber.DropMode = C1.Win.C1List.DropModeEnum.Auto;
            this.cmbCashAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbCashAccountNumber.EditorFont = new System.Drawing.Font("Verdana", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCashAccountNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbCashAccountNumber.Location = new System.Drawing.Point(304, 127);
            this.cmbCashAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbCashAccountNumber.MaxLength = 32767;
            this.cmbCashAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCashAccountNumber.Name = "cmbCashAccountNumber";
            this.cmbCashAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCashAccountNumber.Size = new System.Drawing.Size(124, 20);
            this.cmbCashAccountNumber.TabIndex = 127;
            this.cmbCashAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbCashAccountNumber_SelectionChangeCommitted);
            this.cmbCashAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCashAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashAccountNumber_KeyPress);
            this.cmbCashAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCashAccountNumber.PropBag = resources.GetString("cmbCashAccountNumber.PropBag");
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(91, 59);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 132;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // lblCashAccountNumber
            // 
            this.lblCashAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCashAccountNumber.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAccountNumber.Location = new System.Drawing.Point(94, 127);
            this.lblCashAccountNumber.Name = "lblCashAccountNumber";
            this.lblCashAccountNumber.Size = new System.Drawing.Size(190, 20);
            this.lblCashAccountNumber.TabIndex = 131;
            this.lblCashAccountNumber.Text = "Cash Account Number:";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(392, 189);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 129;
            this.btnClose.Text = "&Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(265, 189);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 128;
            this.btnOk.Text = "&Reset Flags";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // inputPanelresetBankReconcilation
            // 
            this.inputPanelresetBankReconcilation.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelresetBankReconcilation.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelresetBankReconcilation.BorderThickness = 1;
            this.inputPanelresetBankReconcilation.Font = new System.Drawing.Font("Verdana", 9F);
            this.inputPanelresetBankReconcilation.Location = new System.Drawing.Point(34, 37);
            this.inputPanelresetBankReconcilation.Name = "inputPanelresetBankReconcilation";
            this.inputPanelresetBankReconcilation.Size = new System.Drawing.Size(468, 144);
            this.inputPanelresetBankReconcilation.TabIndex = 130;
            this.inputPanelresetBankReconcilation.TabStop = false;
            // 
            // frmBankReconciliationResetFlagsInfo
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(564, 238);
            this.Controls.Add(this.lblBankReconciliationInfo);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.cmbCashAccountNumber);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblCashAccountNumber);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.inputPanelresetBankReconcilation);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBankReconciliationResetFlagsInfo";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Bank Reconciliation Reset Utility";
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelresetBankReconcilation)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion

        private Label lblBankReconciliationInfo;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private Label lblEndingDate;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        /// <summary>
        /// Bound to chartOfAccounts in initCmbCashAccountNumber; its Text is read as the account
        /// number.
        /// </summary>
        private C1.Win.C1List.C1Combo cmbCashAccountNumber;
        private Label lblStartingDate;
        private Label lblCashAccountNumber;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelresetBankReconcilation;
    }
}
