/*
 * Collects and checks the options for a comparative profit and loss report, then hands them to the
 * report form. The constructor loads departments, the year-end close record and the GL setup, then
 * clears both dates and disables department selection when no departments exist. The date and
 * department handlers keep focus moving: Enter or closing the starting calendar fills the ending
 * date with that month's last day. btnOk_Click checks, in order, that data is loaded, that the
 * dates are valid, the inventory account setup and the department, before it builds a
 * ReportOptions and creates frmReportPLComparative.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmPLComparativeReportOptions : C1RibbonForm
    {
        /// <summary>
        /// Supplies departments, setup, year-end close data and the account lookups used for
        /// validation.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Department list without the "9999" entry; after initCmbDept it also holds the "ALL" row
        /// at index 0, which lets btnOk_Click accept "ALL" as a valid department.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        private GLYearEndCloseTable glYearEndClose;
        private GLSetupTable glSetup;
        private IContainer components;
        private C1Combo cmbDept;
        private C1Button btnClose;
        private C1Button btnOk;
        private C1CheckBox chkBoxPrintForDepartmentId;
        private C1CheckBox chkBoxPrintCoverSheet;
        private C1CheckBox chkBoxPrintDisclaimerLetter;
        private C1CheckBox chkBoxTwoYearsEarlier;
        private C1DateEdit dateEnding;
        private C1DateEdit dateStarting;
        private Label lblReportOptions;
        private Label lblStartingDate;
        private Label lblEndingDate;
        private C1InputPanel inputPanelVerifyGLEntriesAccounts;

        /// <summary>
        /// The order matters: initData must run before initFormControllers, which reads
        /// depts.Count, and both need the controls InitializeComponent creates.
        /// </summary>
        public frmPLComparativeReportOptions()
        {
            this.glc = new GLController();
            this.depts = (List<MainDepartmentsTable>)null;
            this.glYearEndClose = (GLYearEndCloseTable)null;
            this.glSetup = (GLSetupTable)null;
            this.components = (IContainer)null;
            this.InitializeComponent();
            this.initData();
            this.initFormControllers();
        }

        private void initFormControllers()
        {
            // Replaces the designer's placeholder dates with null, so the date checks see empty
            // text until the user picks a date.
            this.dateStarting.Value = (object)DBNull.Value;
            this.dateEnding.Value = (object)DBNull.Value;
            // With at least one department, both department controls keep their designer state.
            if (this.depts.Count != 0)
                return;
            ((Control)this.chkBoxPrintForDepartmentId).Enabled = false;
            this.cmbDept.Enabled = false;
        }

        private void initData()
        {
            this.depts = this.glc.populateMainDepartments();
            this.depts = this.deptSpecialCase(this.depts);
            this.glYearEndClose = this.glc.populateGLYearEndClose();
            this.glSetup = this.glc.populateGLSetup();
        }

        /// <summary>
        /// Reloads the list from the controller on each call, so only one "ALL" row is inserted
        /// even after repeated clicks, and the selection resets to "ALL".
        /// </summary>
        private void initCmbDept()
        {
            this.depts = this.glc.populateMainDepartments();
            this.depts = this.deptSpecialCase(this.depts);
            MainDepartmentsTable departmentsTable = new MainDepartmentsTable();
            departmentsTable.departmentID = "ALL";
            departmentsTable.departmentName = "";
            this.depts.Insert(0, departmentsTable);
            this.cmbDept.DataSource = (object)this.depts;
            // Hides the id column, yet ValueMember stays "id", so the selected value is the
            // numeric id while Text is set from departmentID.
            this.cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            this.cmbDept.ValueMember = "id";
            this.cmbDept.DisplayMember = "departmentName";
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ExtendRightColumn = true;
            // Sizes each column to its widest item, so the dropdown is the sum of the two widths.
            int dropDownWidthCol1 = this.getDropDownWidthCol1(this.cmbDept, "departmentID");
            int dropDownWidthCol2 = this.getDropDownWidthCol2(this.cmbDept, "departmentName");
            this.cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidthCol1;
            this.cmbDept.Splits[0].DisplayColumns["departmentName"].Width = dropDownWidthCol2;
            this.cmbDept.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;
            ((Control)this.cmbDept).Text = this.depts[0].departmentID;
        }

        /// <summary>
        /// Changes and returns the same list. FindIndex finds only the first "9999" entry, so only
        /// one such entry is removed.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(
          List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex((Predicate<MainDepartmentsTable>)(i => i.departmentID == "9999"));
            if (index != -1)
                departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Returns the widest measured text in the column, with a floor of 20 pixels for empty or
        /// very short lists.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            int val1 = 20;
            for (int index = 0; index < cmb.ListCount; ++index)
            {
                int num = TextRenderer.MeasureText(cmb.GetItemText(index, colName), ((Control)cmb).Font).Width;
                if (num > val1)
                    val1 = num;
            }
            return val1;
        }

        /// <summary>
        /// Works like getDropDownWidthCol1, then adds room for the scroll bar. For example, a
        /// longest name of 150 px with a 17 px scroll bar gives 167.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            int val1 = 20;
            for (int index = 0; index < cmb.ListCount; ++index)
            {
                int num = TextRenderer.MeasureText(cmb.GetItemText(index, colName), ((Control)cmb).Font).Width;
                if (num > val1)
                    val1 = num;
            }
            return val1 + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Joins the phrases in a fixed order with no separator. With the cover sheet and
        /// disclaimer boxes checked, the result is "PRINT = Print Cover Sheet OptionPrint
        /// Disclaimer Letter Option"; with none checked it is "PRINT = ".
        /// </summary>
        private string getTheOptionsChosen()
        {
            string optionsChosen = "PRINT = ";
            if (((CheckBox)this.chkBoxTwoYearsEarlier).Checked)
                optionsChosen += "Two Years Earlier Option";
            if (((CheckBox)this.chkBoxPrintCoverSheet).Checked)
                optionsChosen += "Print Cover Sheet Option";
            if (((CheckBox)this.chkBoxPrintDisclaimerLetter).Checked)
                optionsChosen += "Print Disclaimer Letter Option";
            return optionsChosen;
        }

        /// <summary>
        /// Stops at the first failed check, warns, moves focus to the field concerned and returns
        /// false.
        /// </summary>
        private bool isTheDateValid()
        {
            if (this.dateStarting.Text == "")
            {
                int num1 = (int)MessageBox.Show("PLEASE PICK A STARTING DATE                                     ", "\x0031? WARNING?    ", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ((Control)this.dateStarting).Focus();
                return false;
            }
            if (this.dateEnding.Text == "")
            {
                int num2 = (int)MessageBox.Show("PLEASE PICK AN ENDING DATE                                        ", "\x0031? WARNING?         ", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ((Control)this.dateEnding).Focus();
                return false;
            }
            // Text is parsed with the current culture's date format, the same way btnOk_Click
            // parses it later.
            int num3 = DateTime.Compare(Convert.ToDateTime(this.dateStarting.Text), Convert.ToDateTime(this.dateEnding.Text));
            if (num3 > 0)
            {
                int num4 = (int)MessageBox.Show("ENDING DATE MUST BE THE LATER OF THE TWO DATES    ", "\x0031? WARNING? ?    ", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ((Control)this.dateEnding).Focus();
                return false;
            }
            // Dates in different years pass unless businessYearEnd is "0". For example, 11/01/2023
            // to 01/31/2024 is rejected only when businessYearEnd is "0".
            if (((DateTime)this.dateStarting.Value).Year != ((DateTime)this.dateEnding.Value).Year)
            {
                if (!this.glSetup.businessYearEnd.Equals("0"))
                    return true;
                int num5 = (int)MessageBox.Show("BUSINESS YEAR END IS A CALENDAR YEAR             \r\nYEARS MUST MATCH.  START WITH A NEW REPORT OR LOAD\r\nA PREVIOUS REPORT TO START OVER                      ", "\x0031? WARNING? ?    ", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ((Control)this.dateStarting).Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// The only validation hook btnOk_Click calls; today it checks the dates alone.
        /// </summary>
        private bool verifyFormEntries()
        {
            return this.isTheDateValid();
        }

        /// <summary>
        /// Keeps the date and drops the time of day. The cast throws if Value is DBNull.
        /// </summary>
        private DateTime convertToDateTime(C1DateEdit date)
        {
            return new DateTime(((DateTime)date.Value).Year, ((DateTime)date.Value).Month, ((DateTime)date.Value).Day);
        }

        /// <summary>
        /// For example, a start of 02/10/2024 sets the end to 02/29/2024, because DaysInMonth
        /// accounts for leap years.
        /// </summary>
        private void setEndOfMonthDate()
        {
            DateTime dateTime = Convert.ToDateTime(this.dateStarting.Text);
            int day = DateTime.DaysInMonth(dateTime.Year, dateTime.Month);
            DateTime date = new DateTime(dateTime.Year, dateTime.Month, day);
            this.dateEnding.Value = (object)date;
        }

        /// <summary>
        /// Combos expose EditorBackColor rather than BackColor for the edit area, so they need
        /// their own branch.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            else if (sender is C1TextBox)
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            else if (sender is C1Combo)
                ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
        }

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = Color.White;
            else if (sender is C1TextBox)
                ((C1TextBox)sender).BackColor = Color.White;
            else if (sender is C1Combo)
                ((C1Combo)sender).EditorBackColor = Color.White;
        }

        /// <summary>
        /// Fills the ending date only when a starting date was chosen, then tabs to the next
        /// control.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            if (this.dateStarting.Text != string.Empty)
                this.setEndOfMonthDate();
            SendKeys.Send("{TAB}");
        }

        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            ((Control)this.btnOk).Focus();
        }

        /// <summary>
        /// Only Enter is handled. Setting Handled keeps the carriage return out of the control.
        /// </summary>
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != '\r')
                return;
            if (this.dateStarting.Text != string.Empty)
                this.setEndOfMonthDate();
            SendKeys.Send("{TAB}");
            e.Handled = true;
        }

        /// <summary>
        /// Enter moves focus straight to OK rather than tabbing.
        /// </summary>
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != '\r')
                return;
            e.Handled = true;
            ((Control)this.btnOk).Focus();
        }

        /// <summary>
        /// Unchecking clears the combo text, so the department check in btnOk_Click is skipped and
        /// idDept stays unset.
        /// </summary>
        private void chkBoxPrintForDepartmentId_Click(object sender, EventArgs e)
        {
            if (((CheckBox)this.chkBoxPrintForDepartmentId).Checked)
            {
                this.cmbDept.Enabled = true;
                this.initCmbDept();
            }
            else
            {
                ((Control)this.cmbDept).Text = string.Empty;
                this.cmbDept.Enabled = false;
            }
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// With an "Annual" year end and an end date in the current year, the result is true only
        /// if the close year equals the end year or the year before; in every other case it is
        /// true. Otherwise the end date is moved to its month's last day and moved back one year.
        /// For example, 03/15/2024 becomes 03/31/2023, and the result is false if that is on or
        /// after the close date.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int year = DateTime.Today.Year;
            if (this.glSetup.businessYearEnd == "Annual")
            {
                if (userOptions.endDate.Value.Year == year)
                {
                    if (userOptions.endDate.Value.Year == this.glYearEndClose.date.Value.Year)
                        return true;
                    if (userOptions.endDate.Value.Year - 1 == this.glYearEndClose.date.Value.Year)
                        return true;
                    return false;
                }
            }
            else
            {
                DateTime date = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                if (DateTime.Compare(date.AddYears(-1), this.glYearEndClose.date.Value) >= 0)
                    return false;
            }
            return true;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Cleared when the inventory accounts are missing. The report is still built and
            // receives this value.
            bool flag = true;
            // Nothing is printed when no data is loaded.
            if (this.glc.glRoaEmpty())
            {
                int num1 = (int)MessageBox.Show("TO PRINT THIS REPORT, DATA MUST BE LOADED." + "\r\nPLEASE LOAD DATA AS NEEDED BEFORE CONTINUING!            ", "  WARNING!!!", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            if (!this.verifyFormEntries())
                return;
            // The three account types must all be set up before the inventory section can print.
            if (this.glSetup.printInventoryPL)
            {
                ChartOfAccountsTable chartOfAccountsTable1 = this.glc.populateCOAbyAcctType(8);
                ChartOfAccountsTable chartOfAccountsTable2 = this.glc.populateCOAbyAcctType(9);
                ChartOfAccountsTable chartOfAccountsTable3 = this.glc.populateCOAbyAcctType(10);
                if (chartOfAccountsTable1 == null || chartOfAccountsTable2 == null || chartOfAccountsTable3 == null)
                {
                    int num1 = (int)MessageBox.Show("Part of the set up of the accounts to print Inventory section on P&L Report is missing. \r\n" + "You need to specify an account for each of the following types of account:           \r\n" + "Inventory\r\n" + "Cost of Goods Sold                                                    \r\n" + "Beginning Inventory", "WARNING!     ", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    flag = false;
                }
            }
            // Compares the combo text with departmentID. The check is skipped when there are no
            // departments or the text is empty, and an unknown id stops the report here.
            if (this.depts.Count > 0 && ((Control)this.cmbDept).Text != string.Empty && this.depts.Find((Predicate<MainDepartmentsTable>)(i => i.departmentID == ((Control)this.cmbDept).Text)) == null)
            {
                int num1 = (int)MessageBox.Show("DEPARTMENT ID IS NOT VALID", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ((Control)this.cmbDept).Focus();
            }
            else
            {
                ReportOptions reportOptions = new ReportOptions();
                reportOptions.optionsChosen = this.getTheOptionsChosen();
                reportOptions.startDate = new DateTime?(Convert.ToDateTime(this.dateStarting.Text));
                reportOptions.endDate = new DateTime?(Convert.ToDateTime(this.dateEnding.Text));
                reportOptions.reportName = "PROFIT & LOSS";
                if (((CheckBox)this.chkBoxPrintForDepartmentId).Checked)
                {
                    if (this.depts.Count > 0)
                    {
                        // -1 stands for all departments. A department that isn't found, or has id
                        // 0, leaves idDept at its default.
                        if (((Control)this.cmbDept).Text == "ALL")
                            reportOptions.idDept = -1L;
                        else
                        {
                            MainDepartmentsTable departmentsTable = this.depts.Find((Predicate<MainDepartmentsTable>)(i => i.departmentID == ((Control)this.cmbDept).Text));
                            if (departmentsTable != null && departmentsTable.id != 0L)
                                reportOptions.idDept = departmentsTable.id;
                        }
                    }
                }
                // Called with the chosen end date before the custom report info is fetched with
                // argument 1; when that info is null, the constructor without it is used.
                AlneRel alneRel = new AlneRel();
                alneRel.yearEndClose(reportOptions.endDate.Value);
                GLCustomReportInfo xmlInfo = alneRel.GetGLCustomReportXmlInfo(1);
                frmReportPLComparative reportPlComparative = xmlInfo != null ? new frmReportPLComparative(reportOptions, flag, xmlInfo) : new frmReportPLComparative(reportOptions, flag);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            ((Form)this).Close();
        }

        /// <summary>
        /// Each click rebuilds the list and sets the selection back to "ALL".
        /// </summary>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            this.initCmbDept();
        }

        /// <summary>
        /// Disposes the container's components only when called from Dispose() rather than a
        /// finalizer.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
                this.components.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates and lays out the controls and wires their events. The dates and enabled states
        /// it sets here are replaced by initFormControllers and the department checkbox handler.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resourceManager = new ComponentResourceManager(typeof(frmPLComparativeReportOptions));
            this.cmbDept = new C1Combo();
            this.btnClose = new C1Button();
            this.btnOk = new C1Button();
            this.chkBoxPrintForDepartmentId = new C1CheckBox();
            this.chkBoxPrintCoverSheet = new C1CheckBox();
            this.chkBoxPrintDisclaimerLetter = new C1CheckBox();
            this.chkBoxTwoYearsEarlier = new C1CheckBox();
            this.dateEnding = new C1DateEdit();
            this.dateStarting = new C1DateEdit();
            this.lblReportOptions = new Label();
            this.lblStartingDate = new Label();
            this.lblEndingDate = new Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1InputPanel();
            ((ISupportInitialize)this.cmbDept).BeginInit();
            ((ISupportInitialize)this.dateEnding).BeginInit();
            ((ISupportInitialize)this.dateStarting).BeginInit();
            ((ISupportInitialize)this.inputPanelVerifyGLEntriesAccounts).BeginInit();
            this.SuspendLayout();
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            ((Control)this.cmbDept).AutoSize = false;
            this.cmbDept.BorderStyle = BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = CharacterCasing.Normal;
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = Color.Empty;
            this.cmbDept.DropdownPosition = DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = Color.White;
            this.cmbDept.EditorFont = new Font("Tahoma", 8f);
            this.cmbDept.EditorForeColor = SystemColors.WindowText;
            this.cmbDept.Enabled = false;
            this.cmbDept.Images.Add((Image)resourceManager.GetObject("cmbDept.Images"));
            ((Control)this.cmbDept).Location = new Point(253, 131);
            this.cmbDept.MatchEntryTimeout = 2000L;
            this.cmbDept.MaxDropDownItems = (short)10;
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = Cursors.Default;
            ((Control)this.cmbDept).Name = "cmbDept";
            this.cmbDept.RowDivider.Style = LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = Color.DarkGray;
            ((Control)this.cmbDept).Size = new Size(121, 20);
            ((Control)this.cmbDept).TabIndex = 134;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            ((Control)this.cmbDept).Enter += new EventHandler(this.colorBackground_Enter);
            ((Control)this.cmbDept).Leave += new EventHandler(this.colorBackground_Leave);
            ((Control)this.cmbDept).MouseClick += new MouseEventHandler(this.cmbDept_MouseClick);
            this.cmbDept.PropBag = resourceManager.GetString("cmbDept.PropBag");
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            ((Control)this.btnClose).Font = new Font("Tahoma", 9f);
            ((Control)this.btnClose).Location = new Point(314, 301);
            ((Control)this.btnClose).Name = "btnClose";
            ((Control)this.btnClose).Size = new Size(110, 35);
            ((Control)this.btnClose).TabIndex = 140;
            ((Control)this.btnClose).Text = "CANCEL";
            ((ButtonBase)this.btnClose).UseVisualStyleBackColor = true;
            ((Control)this.btnClose).Click += new EventHandler(this.btnCancel_Click);
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            ((Control)this.btnOk).Font = new Font("Tahoma", 9f);
            ((Control)this.btnOk).Location = new Point(198, 301);
            ((Control)this.btnOk).Name = "btnOk";
            ((Control)this.btnOk).Size = new Size(110, 35);
            ((Control)this.btnOk).TabIndex = 139;
            ((Control)this.btnOk).Text = "OK";
            ((ButtonBase)this.btnOk).UseVisualStyleBackColor = true;
            ((Control)this.btnOk).Click += new EventHandler(this.btnOk_Click);
            ((Control)this.chkBoxPrintForDepartmentId).BackColor = Color.Transparent;
            this.chkBoxPrintForDepartmentId.BorderStyle = BorderStyle.None;
            ((Control)this.chkBoxPrintForDepartmentId).Font = new Font("Tahoma", 9f);
            ((Control)this.chkBoxPrintForDepartmentId).ForeColor = Color.Black;
            ((Control)this.chkBoxPrintForDepartmentId).Location = new Point(69, 129);
            ((Control)this.chkBoxPrintForDepartmentId).Name = "chkBoxPrintForDepartmentId";
            ((Control)this.chkBoxPrintForDepartmentId).Padding = new System.Windows.Forms.Padding(1);
            ((Control)this.chkBoxPrintForDepartmentId).Size = new Size(222, 24);
            ((Control)this.chkBoxPrintForDepartmentId).TabIndex = 135;
            ((Control)this.chkBoxPrintForDepartmentId).Text = "                        PRINT FOR DEPARTMENT ID";
            ((ButtonBase)this.chkBoxPrintForDepartmentId).UseVisualStyleBackColor = true;
            this.chkBoxPrintForDepartmentId.Value = (object)null;
            this.chkBoxPrintForDepartmentId.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            ((Control)this.chkBoxPrintForDepartmentId).Click += new EventHandler(this.chkBoxPrintForDepartmentId_Click);
            ((Control)this.chkBoxPrintCoverSheet).BackColor = Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = BorderStyle.None;
            ((Control)this.chkBoxPrintCoverSheet).Font = new Font("Tahoma", 9f);
            ((Control)this.chkBoxPrintCoverSheet).ForeColor = Color.Black;
            ((Control)this.chkBoxPrintCoverSheet).Location = new Point(69, 160);
            ((Control)this.chkBoxPrintCoverSheet).Name = "chkBoxPrintCoverSheet";
            ((Control)this.chkBoxPrintCoverSheet).Padding = new System.Windows.Forms.Padding(1);
            ((Control)this.chkBoxPrintCoverSheet).Size = new Size(178, 24);
            ((Control)this.chkBoxPrintCoverSheet).TabIndex = 136;
            ((Control)this.chkBoxPrintCoverSheet).Text = "              PRINT COVER LETTER";
            ((ButtonBase)this.chkBoxPrintCoverSheet).UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = (object)null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            ((Control)this.chkBoxPrintDisclaimerLetter).BackColor = Color.Transparent;
            this.chkBoxPrintDisclaimerLetter.BorderStyle = BorderStyle.None;
            ((Control)this.chkBoxPrintDisclaimerLetter).Font = new Font("Tahoma", 9f);
            ((Control)this.chkBoxPrintDisclaimerLetter).ForeColor = Color.Black;
            ((Control)this.chkBoxPrintDisclaimerLetter).Location = new Point(69, 191);
            ((Control)this.chkBoxPrintDisclaimerLetter).Name = "chkBoxPrintDisclaimerLetter";
            ((Control)this.chkBoxPrintDisclaimerLetter).Padding = new System.Windows.Forms.Padding(1);
            ((Control)this.chkBoxPrintDisclaimerLetter).Size = new Size(212, 24);
            ((Control)this.chkBoxPrintDisclaimerLetter).TabIndex = 137;
            ((Control)this.chkBoxPrintDisclaimerLetter).Text = "            PRINT DISCLAIMER LETTER";
            ((ButtonBase)this.chkBoxPrintDisclaimerLetter).UseVisualStyleBackColor = true;
            this.chkBoxPrintDisclaimerLetter.Value = (object)null;
            this.chkBoxPrintDisclaimerLetter.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            ((Control)this.chkBoxTwoYearsEarlier).BackColor = Color.Transparent;
            this.chkBoxTwoYearsEarlier.BorderStyle = BorderStyle.None;
            ((Control)this.chkBoxTwoYearsEarlier).Font = new Font("Tahoma", 9f);
            ((Control)this.chkBoxTwoYearsEarlier).ForeColor = Color.Black;
            ((Control)this.chkBoxTwoYearsEarlier).Location = new Point(69, 222);
            ((Control)this.chkBoxTwoYearsEarlier).Name = "chkBoxTwoYearsEarlier";
            ((Control)this.chkBoxTwoYearsEarlier).Padding = new System.Windows.Forms.Padding(1);
            ((Control)this.chkBoxTwoYearsEarlier).Size = new Size(180, 24);
            ((Control)this.chkBoxTwoYearsEarlier).TabIndex = 138;
            ((Control)this.chkBoxTwoYearsEarlier).Text = "             TWO YEARS EARLIER";
            ((ButtonBase)this.chkBoxTwoYearsEarlier).UseVisualStyleBackColor = true;
            this.chkBoxTwoYearsEarlier.Value = (object)null;
            this.chkBoxTwoYearsEarlier.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = SystemColors.Window;
            this.dateEnding.BorderStyle = BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.EmptyAsNull | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.EmptyAsNull | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            ((Control)this.dateEnding).Font = new Font("Tahoma", 9f);
            this.dateEnding.FormatType = FormatTypeEnum.ShortDate;
            this.dateEnding.InitialSelection = InitialSelectionEnum.CaretAtStart;
            ((Control)this.dateEnding).Location = new Point(253, 100);
            ((Control)this.dateEnding).Name = "dateEnding";
            ((Control)this.dateEnding).Size = new Size(124, 20);
            ((Control)this.dateEnding).TabIndex = 133;
            this.dateEnding.Tag = (object)null;
            this.dateEnding.Value = (object)new DateTime(2013, 12, 31, 15, 21, 7, 0);
            ((C1DropDownControl)this.dateEnding).VisibleButtons = DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            ((Control)this.dateEnding).Enter += new EventHandler(this.colorBackground_Enter);
            ((Control)this.dateEnding).KeyPress += new KeyPressEventHandler(this.dateEnding_KeyPress);
            ((Control)this.dateEnding).Leave += new EventHandler(this.colorBackground_Leave);
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = SystemColors.Window;
            this.dateStarting.BorderStyle = BorderStyle.FixedSingle;
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = FormatTypeEnum.ShortDate;
            this.dateStarting.DisplayFormat.Inherit = FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.EmptyAsNull | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.EmptyAsNull | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            ((Control)this.dateStarting).Font = new Font("Tahoma", 9f);
            this.dateStarting.FormatType = FormatTypeEnum.ShortDate;
            ((Control)this.dateStarting).Location = new Point(253, 69);
            ((Control)this.dateStarting).Name = "dateStarting";
            ((Control)this.dateStarting).Size = new Size(124, 20);
            ((Control)this.dateStarting).TabIndex = 132;
            this.dateStarting.Tag = (object)null;
            this.dateStarting.Value = (object)new DateTime(2013, 12, 31, 15, 21, 7, 0);
            ((C1DropDownControl)this.dateStarting).VisibleButtons = DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            ((Control)this.dateStarting).Enter += new EventHandler(this.colorBackground_Enter);
            ((Control)this.dateStarting).KeyPress += new KeyPressEventHandler(this.dateStarting_KeyPress);
            ((Control)this.dateStarting).Leave += new EventHandler(this.colorBackground_Leave);
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = Color.Transparent;
            this.lblReportOptions.Font = new Font("Tahoma", 9f);
            this.lblReportOptions.Location = new Point(50, 31);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new Size(89, 15);
            this.lblReportOptions.TabIndex = 144;
            this.lblReportOptions.Text = "REPORT OPTIONS";
            this.lblStartingDate.BackColor = Color.Transparent;
            this.lblStartingDate.Font = new Font("Tahoma", 9f);
            this.lblStartingDate.Location = new Point(64, 67);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new Size(208, 24);
            this.lblStartingDate.TabIndex = 143;
            this.lblStartingDate.Text = "COMPARATIVE STARTING DATE";
            this.lblEndingDate.BackColor = Color.Transparent;
            this.lblEndingDate.Font = new Font("Tahoma", 9f);
            this.lblEndingDate.Location = new Point(65, 98);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new Size(202, 24);
            this.lblEndingDate.TabIndex = 142;
            this.lblEndingDate.Text = "COMPARATIVE ENDING DATE";
            ((Control)this.inputPanelVerifyGLEntriesAccounts).BackColor = Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            ((Control)this.inputPanelVerifyGLEntriesAccounts).Font = new Font("Tahoma", 9f);
            ((Control)this.inputPanelVerifyGLEntriesAccounts).Location = new Point(37, 41);
            ((Control)this.inputPanelVerifyGLEntriesAccounts).Name = "inputPanelVerifyGLEntriesAccounts";
            ((Control)this.inputPanelVerifyGLEntriesAccounts).Size = new Size(387, 243);
            ((Control)this.inputPanelVerifyGLEntriesAccounts).TabIndex = 141;
            ((Control)this.inputPanelVerifyGLEntriesAccounts).TabStop = false;
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new Size(463, 357);
            this.Controls.Add((Control)this.cmbDept);
            this.Controls.Add((Control)this.btnClose);
            this.Controls.Add((Control)this.btnOk);
            this.Controls.Add((Control)this.chkBoxPrintForDepartmentId);
            this.Controls.Add((Control)this.chkBoxPrintCoverSheet);
            this.Controls.Add((Control)this.chkBoxPrintDisclaimerLetter);
            this.Controls.Add((Control)this.chkBoxTwoYearsEarlier);
            this.Controls.Add((Control)this.dateEnding);
            this.Controls.Add((Control)this.dateStarting);
            this.Controls.Add((Control)this.lblReportOptions);
            this.Controls.Add((Control)this.lblStartingDate);
            this.Controls.Add((Control)this.lblEndingDate);
            this.Controls.Add((Control)this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPLComparativeReportOptions";
            this.ShowIcon = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "GENERAL LEDGER - COMPARATIVE P&&L OPTIONS";
            ((ISupportInitialize)this.cmbDept).EndInit();
            ((ISupportInitialize)this.dateEnding).EndInit();
            ((ISupportInitialize)this.dateStarting).EndInit();
            ((ISupportInitialize)this.inputPanelVerifyGLEntriesAccounts).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
