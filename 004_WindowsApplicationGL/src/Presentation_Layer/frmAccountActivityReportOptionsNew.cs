/*
 * Collects a date range, one account number and a department choice for the account activity
 * report, checks them, and packs them into a ReportOptions object. The constructor builds the
 * controls, loads the account and department lists through a single GLController, and binds them
 * to the two combos. The coas and depts lists are shared by the binding code, the lookups and the
 * OK handler. Key and drop-down handlers push focus forward with simulated Tab presses and fill in
 * a month-end ending date. The OK click runs in this order: a table check, field validation,
 * building the options, mapping departments to ids, an optional unposted-entries prompt, and
 * finally handing the options to the report form.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using System.Collections.Generic;
using System.Text;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmAccountActivityReportOptionsNew : C1RibbonForm
    {
        #region Members
        /// <summary>
        /// The single data-access object used for every list load and every count query on this
        /// form.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Backs the account combo and every account lookup; matches compare the float
        /// accountNumber against parsed combo text.
        /// </summary>
        List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Starts as the fetched departments minus any "Select All" row. Once initCmbDept runs it
        /// also holds three placeholder rows at indices 0 to 2, which btnOk_Click maps to special
        /// ids.
        /// </summary>
        List<MainDepartmentsTable> depts = null;
        GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// Read in btnOk_Click, where its checkUnpostedItems flag decides whether the
        /// unposted-entries prompt runs.
        /// </summary>
        GLSetupTable glSetup = null;
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblDeptID;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1List.C1Combo cmbAccountID;
        private System.Windows.Forms.Label lblAccountID;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
        #endregion

        #region Publics
        #endregion

        #region Constructors
        public frmAccountActivityReportOptionsNew()
        {
            // InitializeComponent must run first, because initFormControllers writes to controls
            // it creates and initData must fill the lists those controls bind to.
            this.InitializeComponent();
            this.initData();
            this.initFormControllers();
        }
        #endregion

        #region Initializers
        private void initData()
        {
            coas = glc.populateChartOfAccounts();
            depts = glc.populateMainDepartments();
            // Removes a stored "Select All" row so the placeholder inserted later is the only one.
            // depts.Count is read right after this in initFormControllers.
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }
        private void initFormControllers()
        {
            // Setting both dates to DBNull clears the values set at design time. The user must
            // then pick both, and isTheDateInvalid reports either one still empty.
            this.dateStarting.Value = System.DBNull.Value;
            this.dateEnding.Value = System.DBNull.Value;
            this.initCmbAccountId();
			// With no departments the combo is disabled and never gets placeholder rows, so depts
			// stays empty. The account combo handlers read that empty list to send focus straight
			// to OK.
			if (depts.Count == 0)
                cmbDept.Enabled = false;
            else this.initCmbDept();
        }

        private void initCmbAccountId()
        {
            this.cmbAccountID.DataSource = coas;
            this.cmbAccountID.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbAccountID.Splits[0].DisplayColumns["idGroup"].Visible = false;
            this.cmbAccountID.Splits[0].DisplayColumns["accountActive"].Visible = false;
            this.cmbAccountID.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            this.cmbAccountID.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            this.cmbAccountID.Splits[0].DisplayColumns["accountType"].Visible = false;
            this.cmbAccountID.Splits[0].DisplayColumns["accountName"].AutoSize();
            this.cmbAccountID.Splits[0].DisplayColumns["accountName"].AutoSize();
            this.cmbAccountID.ValueMember = "accountNumber";
            this.cmbAccountID.DisplayMember = "accountNumber";
            this.cmbAccountID.ColumnHeaders = false;
            this.cmbAccountID.ExtendRightColumn = true;
            // Column widths come from measuring the text in each row, and the drop-down is exactly
            // as wide as the two columns added together.
            int dropDownWidthCol1 = this.getDropDownWidthCol1(cmbAccountID, "accountName");
            int dropDownWidthCol2 = this.getDropDownWidthCol2(cmbAccountID, "accountName");
            this.cmbAccountID.Splits[0].DisplayColumns[0].Width = dropDownWidthCol1;
            this.cmbAccountID.Splits[0].DisplayColumns[1].Width = dropDownWidthCol2;
            this.cmbAccountID.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;
        }
        private void initCmbDept()
        {
            MainDepartmentsTable departmentTable = null;
            // Fetches the departments again on each call, so the three placeholder rows below are
            // added to a fresh list and never pile up on repeated calls.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            departmentTable = new MainDepartmentsTable();
            // Index 0 maps to idDept 0 in btnOk_Click, and so does an empty combo.
            departmentTable.departmentID = "Select All";
            departmentTable.departmentName = "";
            depts.Insert(0, departmentTable);
            departmentTable = new MainDepartmentsTable();
            // The leading space is part of the value: btnOk_Click matches " -" exactly and turns
            // it into idDept -2.
            departmentTable.departmentID = " -";
            departmentTable.departmentName = "(no dept. specified)";
            depts.Insert(1, departmentTable);
            departmentTable = new MainDepartmentsTable();
            // Matched exactly as " o" in btnOk_Click, which turns it into idDept -1.
            departmentTable.departmentID = " o";
            departmentTable.departmentName = "(Account summary)";
            depts.Insert(2, departmentTable);
            this.cmbDept.DataSource = depts;
            this.cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = 
                C1.Win.C1List.AlignHorzEnum.General;
            this.cmbDept.ValueMember = "departmentID";
            this.cmbDept.DisplayMember = "departmentID";
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ExtendRightColumn = true;
            int dropDownWidthCol1 = this.getDropDownWidthCol1(cmbDept, "departmentID");
            int dropDownWidthCol2 = this.getDropDownWidthCol2(cmbDept, "departmentName");
            this.cmbDept.Splits[0].DisplayColumns[0].Width = dropDownWidthCol1;
            this.cmbDept.Splits[0].DisplayColumns[1].Width = dropDownWidthCol2;
            this.cmbDept.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;
            this.cmbDept.SelectedIndex = 0;
        }
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so only one "Select All" row is removed per
            // call.
            int foundAt = departments.FindIndex(dt => dt.departmentID == "Select All");
            if (foundAt != -1)
                departments.RemoveAt(foundAt);
            return departments;
        }
        /// <summary>
        /// Returns the widest text in the named column over all rows, measured in pixels with the
        /// combo's font, with a floor of 20. An empty list returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string colValue = string.Empty;
            int dropDownMaxWidth = 20;
            int itemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                String item = cmb.GetItemText(i, colName);
                itemWidth = TextRenderer.MeasureText(item, cmb.Font).Width;
                if (itemWidth > dropDownMaxWidth)
                {
                    dropDownMaxWidth = itemWidth;
                }
            }
            return dropDownMaxWidth;
        }
        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system vertical scroll bar width.
        /// When the list scrolls, the bar then sits beside the longest text instead of covering it.
        /// Example: widest text 150 and bar 17 give 167.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string colValue = string.Empty;
            int dropDownMaxWidth = 20;
            int itemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                String item = cmb.GetItemText(i, colName);
                itemWidth = TextRenderer.MeasureText(item, cmb.Font).Width;
                if (itemWidth > dropDownMaxWidth)
                {
                    dropDownMaxWidth = itemWidth;
                }
            }
            return dropDownMaxWidth + SystemInformation.VerticalScrollBarWidth;
        }
        private bool accountEntryFound(string account)
        {
            // Empty text counts as found. verifyFormEntryInvalid rejects empty text before it
            // calls here, so this branch only matters for other callers.
            if (account.Equals(string.Empty)) return true;
            // The combo text is parsed as a float and compared to accountNumber; non-numeric text
            // counts as not found.
            float accountNumber;
            if (!float.TryParse(account, out accountNumber)) return false;
            ChartOfAccountsTable entry = coas.Find(a => a.accountNumber == accountNumber);
            if (entry == null) return false;
            return true;
        }
        /// <summary>
        /// Sets the ending date to the last day of the starting date's month, using DaysInMonth.
        /// For example, a February start in a leap year gives day 29. With no starting date it only
        /// moves focus back to that field.
        /// </summary>
        private void setEndOfMonthDate()
        {
            if (this.dateStarting.Text != string.Empty)
            {
                DateTime d1 = Convert.ToDateTime(this.dateStarting.Text);
                int days = System.DateTime.DaysInMonth(d1.Year, d1.Month);
                DateTime d2 = new System.DateTime(d1.Year, d1.Month, days);
                this.dateEnding.Value = d2;
            }
            else
            {
                this.dateStarting.Focus();
            }

        }
        /// <summary>
        /// Rebuilds the date from year, month and day alone, so any time of day is dropped before
        /// comparison. Value must hold a DateTime, because the cast fails on DBNull. Callers first
        /// confirm the field text is non-empty.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0, month = 0, day = 0;
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;
            return new DateTime(year, month, day);
        }
        /// <summary>
        /// Returns true and moves focus to the field at fault. Checks run in this order: empty
        /// start, empty end, then start after end. Equal dates pass, because only Compare greater
        /// than 0 fails.
        /// </summary>
        private bool isTheDateInvalid()
        {
            if (this.dateStarting.Text == "")
            {
                MessageBox.Show("You must enter a period ending date first.",
                    "Date is Invalid", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.dateStarting.Focus();
                return true;
            }
            else if (this.dateEnding.Text == "")
            {
                MessageBox.Show("You must enter a period ending date first.",
                    "Date is Invalid", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.dateEnding.Focus();
                return true;
            }
            else
            {
                int result = System.DateTime.Compare(convertToDateTime(this.dateStarting),
                    convertToDateTime(this.dateEnding));
                if (result > 0)
                {
                    MessageBox.Show("Your Starting Date must be less then or equal to Ending Date",
                        "Date is Invalid", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    this.dateEnding.Focus();
                    return true;
                }
                return false;
            }
        }
        private bool isAccountEntryEmpty()
        {
            if (this.cmbAccountID.Text == string.Empty) return true;
            return false;
        }
        /// <summary>
        /// Stops at the first failing check, so only one message box appears per click. The account
        /// checks run only after the dates pass.
        /// </summary>
        private bool verifyFormEntryInvalid()
        {
            if (isTheDateInvalid())
            {
                return true;
            }
            else if (this.isAccountEntryEmpty())
            {
                MessageBox.Show("You must enter a valid Account first Number.",
                    "Account No., is Invalid", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.cmbAccountID.Focus();
                return true;
            }
            else if (!accountEntryFound(this.cmbAccountID.Text))
            {
                MessageBox.Show("The Account No., you entered was not found.",
                    "Account No., is nonexistent", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.cmbAccountID.Focus();
                return true;
            }
            else return false;
        }
        #endregion
        #region Method Event Handlers
        /// <summary>
        /// One Enter handler shared by the date edits and both combos. C1Combo is tinted through
        /// EditorBackColor, which colours its edit area.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
            }
        }
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }
        /// <summary>
        /// Closing the calendar fills the ending date and then simulates Tab. Per the designer
        /// TabIndex values, that moves focus from the starting date to the ending date.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, 
            C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            setEndOfMonthDate();
            SendKeys.Send("{TAB}");
        }
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Char 13 is Enter. Handled = true keeps the control from also acting on the key after
            // focus moves.
            if (e.KeyChar == (char)13)
            {
                setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        private void dateEnding_DropDownClosed(object sender, 
            C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        /// <summary>
        /// Must run only after verifyFormEntryInvalid passes, because it parses the account text
        /// with float.Parse. It sets idDept only for a department row with a non-zero id;
        /// btnOk_Click then overwrites idDept for the placeholder choices. The account's name is
        /// stored in optionsChosen.
        /// </summary>
        private ReportOptions getTheOptionsChosen()
        {
            ReportOptions userOptions = new ReportOptions();     
            userOptions.startDate = this.convertToDateTime(dateStarting);
            userOptions.endDate = this.convertToDateTime(dateEnding);
            userOptions.startAccountNumber = float.Parse(this.cmbAccountID.Text);
            MainDepartmentsTable dept = depts.Find(dt => dt.departmentID == (cmbDept.Text));
            if (dept != null)
            {
                if (dept.id != 0) userOptions.idDept = dept.id;
            }
            ChartOfAccountsTable coa = coas.Find(c => c.accountNumber == float.Parse(cmbAccountID.Text));
            if (coa != null) userOptions.optionsChosen = coa.accountName;
            return userOptions;
        }

        private bool yearEndClose(ReportOptions userOptions)
        {
            int currentYear = DateTime.Today.Year;
            if (glSetup.businessYearEnd == "December")
            {
                if (userOptions.endDate.Value.Year == currentYear) 
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year)
                        return true;
                    else return false;
                }
            }
            else
            {
                DateTime dt = new DateTime(userOptions.endDate.Value.Year, 
                    userOptions.endDate.Value.Month, System.DateTime.DaysInMonth(
                    userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int result = System.DateTime.Compare(dt.AddYears(-1), glYearEndClose.date.Value);
                if (result >= 0)
                    return false;
            }
            return true;
        }

        #endregion
        #region Control Events
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Checked before the form fields, so an empty report-of-accounts table blocks the
            // report whatever the user entered.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("You must add at least one row of data to Report Of Accounts table to print this report.",
                    "No Accounts", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            if (this.verifyFormEntryInvalid()) return;
            ReportOptions userOptions = new ReportOptions();
            userOptions = this.getTheOptionsChosen();
            // Maps the department combo text to an id: "Select All" or empty gives 0, " -" gives
            // -2, " o" gives -1. Any other text gives the matching row's id, and text with no
            // match leaves the value from getTheOptionsChosen unchanged.
            if (this.cmbDept.Text == "Select All" || this.cmbDept.Text == string.Empty)
            {
                userOptions.idDept = 0;
            }
            else if (this.cmbDept.Text == " -")
            {
                userOptions.idDept = -2;
            }
            else if (this.cmbDept.Text == " o")
            {
                userOptions.idDept = -1;
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(dt => dt.departmentID == (cmbDept.Text));
                if (dept != null)
                {
                    userOptions.idDept = dept.id;
                }
            }

            AlneRel ue = new AlneRel();
            ue.yearEndClose(userOptions.endDate.Value);
            // check unposted items from each modules
            if (glSetup.checkUnpostedItems)
            {
                if (this.CheckUnpostedFromModulesHandler()) return;
            }
            frmReportAccountActivityNew frm = new frmReportAccountActivityNew(userOptions);
        }
        /// <summary>
        /// Returns true only when some module has unposted entries and the user picks Cancel. With
        /// no entries, or with OK chosen, it returns false and btnOk_Click goes on to the report.
        /// </summary>
        private bool CheckUnpostedFromModulesHandler()
        {
            int apResult = 0;
            int arResult = 0;
            int prResult = 0;
            string msg = string.Empty;
            string msg2 = "";
            // Each count above 0 means that module has entries not posted to the general ledger.
            apResult = this.CheckForAPUnpostedEntries();
            arResult = this.CheckForARUnpostedEntries();
            prResult = this.CheckForPRUnpostedEntries();
            // Only some pairs have their own message. In the else branch each later assignment
            // overwrites msg, so with AR 2 and PR 1 only the payroll message is shown.
            if (apResult > 0 && arResult > 0 && prResult > 0)
                msg = "unposted entries in the accounts payables module, the accounts receivable module ,and the payroll module";
            else if (apResult > 0 && arResult > 0)
                msg = "unposted entries in the accounts payables module and the accounts receivable module";
            else if (apResult > 0 && prResult > 0)
                msg = "unposted entries in the accounts payables module and the payroll module";
            else
            {
                if (apResult > 0) msg = "unposted entries in the accounts payables module";
                if (arResult > 0) msg = "unposted entries in the accounts receivable module";
                if (prResult > 0) msg = "unposted entries in the payroll module";
            }
            if (msg != string.Empty)
            {
                msg2 = "The report can't be printed since you still have " + msg + " ?";
                DialogResult dlgResult = MessageBox.Show(msg2, "General Ledger",
                   MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
                if (dlgResult == DialogResult.Cancel)
                {
                    return true;
                }
            }
            return false;
        }
        private int CheckForAPUnpostedEntries()
        {
            return glc.APEntriesNotPostedToGL();
        }
        private int CheckForARUnpostedEntries()
        {
            return glc.AREntriesNotPostedToGL();
        }
        private int CheckForPRUnpostedEntries()
        {
            return glc.PREntriesNotPostedToGL();
        }

        #region Events
        /// <summary>
        /// With no departments the department combo is disabled, so focus goes straight to OK
        /// instead of tabbing.
        /// </summary>
        private void cmbAccountID_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (depts.Count > 0) SendKeys.Send("{TAB}");
            else btnOk.Focus();
        }
        private void cmbAccountID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                // The combo is rebound and its columns resized before the text is checked. Empty
                // text opens the list, and any other text is looked up.
                this.initCmbAccountId();
                if (coas.Count != 0)
                {
                    if (this.cmbAccountID.Text == "")
                        cmbAccountID.OpenCombo();
                    else
                        this.cmbVendorCodeHandler();
                }
                e.Handled = true;
                // Focus moves forward even when the lookup fails; cmbVendorCodeHandler then clears
                // the text.
                if (depts.Count > 0) SendKeys.Send("{TAB}");
                else btnOk.Focus();
            }
        }
        /// <summary>
        /// The text must parse as a float, since float.Parse throws otherwise. A match rewrites the
        /// text in the float's own string form, so typing "01000" becomes "1000". No match shows a
        /// message and clears the combo.
        /// </summary>
        private void cmbVendorCodeHandler()
        {
            ChartOfAccountsTable coa = null;
            coa = coas.Find(c => c.accountNumber == float.Parse(cmbAccountID.Text));
            if (coa != null)
            {
                this.cmbAccountID.Text = coa.accountNumber.ToString();
            }
            else
            {
                MessageBox.Show(
                    "The Account No., you entered was not found.",
                    "Account No., entry nonexistent",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                this.cmbAccountID.Text = String.Empty;
                this.cmbAccountID.Focus();
            }
        }
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        /// <summary>
        /// Matches departmentID exactly, placeholders included, so "Select All", " -" and " o"
        /// count as found. Empty text also counts as found.
        /// </summary>
        private bool deptEntryFound(string dept)
        {
            if (dept.Equals(string.Empty)) return true;
            MainDepartmentsTable entry = depts.Find(d => d.departmentID == dept);
            if (entry == null) return false;
            return true;
        }
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                // Handled is set before the lookup, so the key has no further effect whether or
                // not the department is found.
                e.Handled = true;
                if (deptEntryFound(this.cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("The Dept., Name you entered was not found.",
                        "Dept. Name, is nonexistent", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    this.cmbDept.Focus();
                }
            }
        }
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            this.initCmbDept();
        }
        #endregion
        #endregion

        #region Designer
        /// <summary>
        /// Disposes the designer component container when present, then lets the base form release
        /// the controls.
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
        /// Creates and lays out the controls and wires their events. The TabIndex values run in
        /// this order: starting date 170, ending date 171, account 172, department 173, OK 174. The
        /// simulated Tab presses in the handlers follow that order. Both date edits treat empty
        /// text as a null value through EmptyAsNull.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAccountActivityReportOptionsNew));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblDeptID = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.cmbAccountID = new C1.Win.C1List.C1Combo();
            this.lblAccountID = new System.Windows.Forms.Label();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccountID)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(253, 156);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 173;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // lblDeptID
            // 
            this.lblDeptID.BackColor = System.Drawing.Color.Transparent;
            this.lblDeptID.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptID.Location = new System.Drawing.Point(71, 156);
            this.lblDeptID.Name = "lblDeptID";
            this.lblDeptID.Size = new System.Drawing.Size(136, 20);
            this.lblDeptID.TabIndex = 181;
            this.lblDeptID.Text = "Department:";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(304, 232);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 175;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(182, 232);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 174;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // cmbAccountID
            // 
            this.cmbAccountID.AddItemSeparator = ';';
            this.cmbAccountID.AutoCompletion = true;
            this.cmbAccountID.AutoSize = false;
            this.cmbAccountID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbAccountID.Caption = "";
            this.cmbAccountID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccountID.ColumnHeaders = false;
            this.cmbAccountID.ContentHeight = 16;
            this.cmbAccountID.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccountID.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbAccountID.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbAccountID.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccountID.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccountID.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccountID.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAccountID.Images"))));
            this.cmbAccountID.Location = new System.Drawing.Point(251, 123);
            this.cmbAccountID.MatchEntryTimeout = ((long)(2000));
            this.cmbAccountID.MaxDropDownItems = ((short)(10));
            this.cmbAccountID.MaxLength = 32767;
            this.cmbAccountID.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccountID.Name = "cmbAccountID";
            this.cmbAccountID.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccountID.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccountID.Size = new System.Drawing.Size(110, 20);
            this.cmbAccountID.TabIndex = 172;
            this.cmbAccountID.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccountID.SelectionChangeCommitted += new System.EventHandler(this.cmbAccountID_SelectionChangeCommitted);
            this.cmbAccountID.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbAccountID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccountID_KeyPress);
            this.cmbAccountID.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbAccountID.PropBag = resources.GetString("cmbAccountID.PropBag");
            // 
            // lblAccountID
            // 
            this.lblAccountID.BackColor = System.Drawing.Color.Transparent;
            this.lblAccountID.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAccountID.Location = new System.Drawing.Point(71, 123);
            this.lblAccountID.Name = "lblAccountID";
            this.lblAccountID.Size = new System.Drawing.Size(190, 20);
            this.lblAccountID.TabIndex = 180;
            this.lblAccountID.Text = "Account Number:";
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(251, 90);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 171;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateStarting
            // 
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = System.Drawing.SystemColors.Window;
            this.dateStarting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.Location = new System.Drawing.Point(251, 57);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 170;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(((long)(0)));
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStarting_KeyPress);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.ImageAlign = System.Drawing.ContentAlignment.BottomLeft;
            this.lblReportOptions.Location = new System.Drawing.Point(51, 22);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 179;
            this.lblReportOptions.Text = "Report Options";
            this.lblReportOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(71, 57);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 178;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(71, 90);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 177;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(40, 31);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(374, 183);
            this.inputPanelGeneralLedgerReport.TabIndex = 176;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // frmAccountActivityReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(454, 289);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblDeptID);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.cmbAccountID);
            this.Controls.Add(this.lblAccountID);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAccountActivityReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Account Activity Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccountID)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
