/*
 * Collects the trial balance options (as-of date, a department or report section, and a
 * hide-zero-balance flag) and turns them into a ReportOptions handed to frmReportTrialBalanceNew.
 * The constructor loads departments, the year-end close record and GL setup through GLController,
 * then fills the department combo with three synthetic rows ahead of the real departments. On
 * Print, btnOk_Click runs its checks in order: GL data present, date filled, cost allocation
 * accounts when printInventoryPL is set, and department known. It then maps the combo text to
 * idDept and optionally asks about unposted A/P, A/R and Payroll entries. Enter/Leave handlers
 * tint the focused input, and Enter or closing a dropdown sends Tab to advance focus.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Drawing;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmTrialBalanceReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Shared controller that every data read and check on this form goes through.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Filled by initData, then replaced in initCmbDept by a list with the synthetic All/BS/INC
        /// rows in front; btnOk_Click and deptEntryFound search it by departmentID, so those
        /// synthetic codes pass the lookup.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;
        GLYearEndCloseTable glYearEndClose = null;
        GLSetupTable glSetup = null;

        private System.ComponentModel.IContainer components;
        private Label lblDepartmentId;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit dateAsOf;
        private C1.Win.C1Input.C1CheckBox chkBoxSupressZeroBalanceAccounts;
        private Label lblReportOptions;
        private Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;

        public frmTrialBalanceReportOptionsNew()
        {
            InitializeComponent();
            // initData must run first because initFormControllers reads depts.Count to decide
            // whether the combo is usable.
            initData();
            initFormControllers();
        }

        private void initData()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            // The designer gives the control a default value; clearing it here makes the user pick
            // a date, and an empty field is then caught by isTheDateValid.
            dateAsOf.Value = System.DBNull.Value;
            // This count is taken before the synthetic rows exist, so a database with no real
            // departments disables the combo; btnOk_Click then skips the department check and the
            // empty text maps to idDept 0.
            if (depts.Count == 0)
                cmbDept.Enabled = false;
            else
                initCmbDept();
        }

        private void initCmbDept()
        {
            // Reloads rather than reusing the list from initData, and strips any stored "** All
            // **" row, so exactly one All row sits at index 0 after the inserts below.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            MainDepartmentsTable masterDept = new MainDepartmentsTable();
            masterDept.departmentID = "** All **";
            masterDept.departmentName = "** All Departments **";
            // Inserting at 0, 1 and 2 fixes the order: All, Balance Sheet, Income Statement, then
            // the real departments.
            this.depts.Insert(0, masterDept);

            MainDepartmentsTable a = new MainDepartmentsTable();
            a.departmentID = "BS";
            a.departmentName = "Balance Sheet";
            this.depts.Insert(1, a);

            MainDepartmentsTable b = new MainDepartmentsTable();
            b.departmentID = "INC";
            b.departmentName = "Income Statement";
            this.depts.Insert(2, b);

            // The id column is hidden but serves as ValueMember; DisplayMember is departmentID, so
            // cmbDept.Text holds the code (such as "BS"), which is what btnOk_Click compares.
            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Widths are measured after binding because both helpers walk cmb.ListCount and read
            // item text; for example, a longest ID of 60 px and a longest name of 150 px plus a 17
            // px scroll bar give a dropdown 227 px wide.
            int col1Width = getDropDownWidthCol1(cmbDept, "departmentID");
            int col2Width = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            cmbDept.DropDownWidth = col1Width + col2Width;

            // Selecting the first row makes "** All **" the default choice.
            cmbDept.SelectedIndex = 0;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex finds only the first match, so one stored "** All **" row is removed; the
            // same list instance is modified and returned.
            int idx = departments.FindIndex(i => i.departmentID == "** All **");
            if (idx != -1) departments.RemoveAt(idx);
            return departments;
        }

        /// <summary>
        /// Returns the widest rendered text in the column, measured with the combo's font, with a
        /// floor of 20 px; an empty list returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string text = string.Empty;
            int maxWidth = 20;//minimum width
            int tmp = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                text = cmb.GetItemText(i, colName);
                tmp = TextRenderer.MeasureText(text, cmb.Font).Width;
                if (tmp > maxWidth)
                {
                    maxWidth = tmp;
                }
            }
            return maxWidth;
        }

        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string text = string.Empty;
            int maxWidth = 20;//minimum width
            int tmp = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            { 
                text = cmb.GetItemText(i, colName);
                tmp = TextRenderer.MeasureText(text, cmb.Font).Width;
                if (tmp > maxWidth)
                {
                    maxWidth = tmp;
                }
            }
            // Same measurement as getDropDownWidthCol1, but this is the rightmost column, so the
            // width of a vertical scroll bar is added for when the list exceeds MaxDropDownItems.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }

        private bool isTheDateValid()
        {
            // Only emptiness is checked here; the control's ShortDate format handles the parsing.
            if (dateAsOf.Text == "")
            {
                MessageBox.Show("Error: This variable cannot be null.", 
                    "Required Data", 
                    MessageBoxButtons.OK, 
                    MessageBoxIcon.Error);
                this.dateAsOf.Focus();
                return false;
            }
            return true;
        }

        private bool verifyFormEntries()
        {
            // The date is currently the only entry that verifyFormEntries validates.
            if (isTheDateValid()) { return true; }
            else { return false; }
        }


        private string getTheOptionsChosen()
        {
            string OptionsChosen = string.Empty;

            if (this.chkBoxSupressZeroBalanceAccounts.Checked)
            {
                // The result is either this exact key or an empty string, so consumers must match
                // the string literally.
                OptionsChosen = "hideZeroBalanceAccounts";
            }
            return OptionsChosen;
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Shared by dateAsOf and cmbDept; the combo is tinted through EditorBackColor because
            // that property colours its text area.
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
            // Restores white, matching the colours set in the designer.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            }
        }

        /// <summary>
        /// With a December year end, only end dates in the current calendar year are limited: they
        /// pass if the close record's year is the same or one earlier. End dates in other years
        /// fall through to true. Otherwise the end date is moved to its month-end and one year is
        /// subtracted. For example, a March date in year Y becomes March 31 of Y-1; a close dated
        /// in December of Y-2 is earlier, Compare is positive, and the result is false.
        /// glYearEndClose and its date must be set because .Value is read.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int CurrYear = DateTime.Today.Year;
            if (glSetup.businessYearEnd == "Dec")
            {
                if (userOptions.endDate.Value.Year == CurrYear)
                {
                    if (userOptions.endDate.Value.Year == this.glYearEndClose.date.Value.Year)
                        return true;
                    else if (userOptions.endDate.Value.Year - 1 == this.glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false; // should not allow the reporting to go more than one year back. 
                }                                        // if users need to report beyond, then, they should consider running the year-end close utility
            }
            else
            {
                DateTime calculatedDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int RetVal = DateTime.Compare(calculatedDate.AddYears(-1), this.glYearEndClose.date.Value);

                if (RetVal >= 0) return false;
            }
            return true;
        }


        private void dateAsOf_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // After a date is picked from the calendar, focus moves to the next control.
            SendKeys.Send("{TAB}");
        }

        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Char 13 is Enter; it is turned into a Tab and marked handled so the control does no
            // further processing of the key.
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            bool reportType = true;

            // Checked before any field validation, so an empty GL stops the report even when the
            // form is incomplete.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("Error: No records to report.", "GL Report", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            if (!verifyFormEntries()) { return; }

            // When inventory P&L printing is on, accounts of all three types must be set up in
            // Cost Allocation.
            if (glSetup.printInventoryPL == true)
            {
                const int overheadAcctType = 8;
                const int assemblyAcctType = 9;
                const int miscAcctType = 10;

                ChartOfAccountsTable overhead = glc.populateCOAbyAcctType(overheadAcctType);
                ChartOfAccountsTable assembly = glc.populateCOAbyAcctType(assemblyAcctType);
                ChartOfAccountsTable misc = glc.populateCOAbyAcctType(miscAcctType);

                // Any missing account shows the message and clears reportType, but processing
                // continues and the report is still built with reportType false.
                if (overhead == null || assembly == null || misc == null)
                {
                    string msgHead = "";
                    string msgBody = "Please set-up the accounts in which to classify Overhead, Assembly, and Miscellaneous as follows:";
                    string msgFoot = @"
                                  Go to Accounts (F2), close the Chart of Accounts form, go to Cost Allocation, set-up the accounts, and run the report again";
                    MessageBox.Show(msgHead + msgBody + msgFoot, "Required information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    reportType = false;
                }
            }

            // check that the department entered is found
            if (depts.Count > 0)
            {
                if (cmbDept.Text != String.Empty)
                {
                    // Because depts contains the synthetic rows, "** All **", "BS" and "INC" pass;
                    // any other typed text must equal a real departmentID exactly.
                    MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (dept == null)
                    {
                        MessageBox.Show("Error: Department ID is not in the master list.", "Required data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        this.cmbDept.Focus();
                        return;
                    }
                }
            }

            ReportOptions userOptions = new ReportOptions();
            userOptions.optionsChosen = getTheOptionsChosen();
            // The cast relies on verifyFormEntries having rejected an empty date, since
            // EmptyAsNull leaves an empty control's Value as DBNull.
            userOptions.endDate = (DateTime)dateAsOf.Value;

            // The combo displays departmentID, so the two synthetic rows show as "BS" and "INC"
            // and are matched on those codes as well as on their names.
            if ((cmbDept.Text == "** All **") ||
                (cmbDept.Text == String.Empty))
                userOptions.idDept = 0;
            else if (cmbDept.Text == "Balance Sheet" || cmbDept.Text == "BS")
                userOptions.idDept = -2;
            else if (cmbDept.Text == "Income Statement" || cmbDept.Text == "INC")
                userOptions.idDept = -1;
            else
            {
                // The check above has already confirmed that the text matches an entry whenever
                // depts holds rows.
                MainDepartmentsTable item = depts.Find(i => i.departmentID == cmbDept.Text);
                if (item != null)
                {
                    userOptions.idDept = item.id;
                }
            }

            // check if there is a Year-End Close stop
            AlneRel miscUtilities = new AlneRel();
            miscUtilities.yearEndClose(userOptions.endDate.Value);

            // only need to check the default setting to 
            // check for unposted items in the other modules
            if (glSetup.checkUnpostedItems == true)
            {
                // A true result means the user chose Cancel in the unposted-entries prompt, so no
                // report is created.
                if (CheckUnpostedFromModulesHandler())
                    return;
            }

            // The report form receives the collected options and the reportType flag set by the
            // cost allocation check.
            frmReportTrialBalanceNew frmReport = new frmReportTrialBalanceNew(userOptions, reportType);
        }

        private bool CheckUnpostedFromModulesHandler()
        {
            int APretVal = 0, ARretVal = 0, PRretVal = 0;
            string msgHead = string.Empty;
            string msgBody;
            string msgFoot = "Would you like to continue?";
            APretVal = CheckForAPUnpostedEntries();
            ARretVal = CheckForARUnpostedEntries();
            PRretVal = CheckForPRUnpostedEntries();

            // The three-module and paired cases are tested first. In the else branch each later
            // check overwrites msgHead, so A/R and Payroll both positive without A/P yields the
            // Payroll text.
            if (APretVal > 0 && ARretVal > 0 && PRretVal > 0)
                msgHead = "Some of the Accounts Payable, Accounts Receivable and Payroll transactions";
            else if (APretVal > 0 && ARretVal > 0)
                msgHead = "Some of the Accounts Payable and Accounts Receivable transactions";
            else if (APretVal > 0 && PRretVal > 0)
                msgHead = "Some of the Accounts Payable and Payroll transactions";
            else
            {
                if (APretVal > 0) msgHead = "Some of the A/P transactions";
                if (ARretVal > 0) msgHead = "Some of the A/R transactions";
                if (PRretVal > 0) msgHead = "Some of the Payroll transactions";

            }

            // If no module reports unposted entries, no prompt is shown and the method returns
            // false.
            if (msgHead != string.Empty)
            {
                msgBody = " have not been posted into the GL. " + @"

";
                // OK continues with the report (false is returned); Cancel aborts it (true).
                DialogResult retVal = MessageBox.Show("Note: " + msgHead + msgBody + msgFoot, "GL Report", MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
                if (retVal == DialogResult.Cancel)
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

        private bool deptEntryFound(string dept)
        {
            // Empty text is accepted because btnOk_Click maps an empty department to all
            // departments.
            if (dept.Equals(string.Empty)) return true;

            MainDepartmentsTable item = depts.Find(i => i.departmentID == dept);
            if (item == null) return false;

            return true;
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                // Pressing Enter validates the typed ID before moving on; an unknown ID keeps
                // focus on the combo.
                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Department ID not found", "Required data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    this.cmbDept.Focus();
                }
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Committing a selection from the list moves focus forward, just as Enter does.
            SendKeys.Send("{TAB}");
        }
        
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Releases the designer's component container only on an explicit dispose.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region GUI

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmTrialBalanceReportOptionsNew));
            this.lblDepartmentId = new System.Windows.Forms.Label();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.dateAsOf = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxSupressZeroBalanceAccounts = new C1.Win.C1Input.C1CheckBox();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();

            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();

            // 
            // lblDepartmentId
            // 
            this.lblDepartmentId.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartmentId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartmentId.Location = new System.Drawing.Point(69, 87);
            this.lblDepartmentId.Name = "lblDepartmentId";
            this.lblDepartmentId.Size = new System.Drawing.Size(166, 24);
            this.lblDepartmentId.TabIndex = 142;
            this.lblDepartmentId.Text = "Dept ID";
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(241, 89);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 135;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(282, 192);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 138;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(166, 192);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 137;
            this.btnOk.Text = "&Print";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // dateAsOf
            // 
            this.dateAsOf.AutoSize = false;
            this.dateAsOf.BackColor = System.Drawing.Color.White;
            this.dateAsOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateAsOf.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateAsOf.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DisplayFormat.EmptyAsNull = true;
            this.dateAsOf.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOf.EditFormat.EmptyAsNull = true;
            this.dateAsOf.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOf.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateAsOf.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.Location = new System.Drawing.Point(241, 51);
            this.dateAsOf.Name = "dateAsOf";
            this.dateAsOf.Size = new System.Drawing.Size(106, 20);
            this.dateAsOf.TabIndex = 134;
            this.dateAsOf.Tag = null;
            this.dateAsOf.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateAsOf.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateAsOf.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateAsOf_DropDownClosed);
            this.dateAsOf.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateAsOf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateAsOf_KeyPress);
            this.dateAsOf.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // chkBoxSupressZeroBalanceAccounts
            // 
            this.chkBoxSupressZeroBalanceAccounts.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSupressZeroBalanceAccounts.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSupressZeroBalanceAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSupressZeroBalanceAccounts.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSupressZeroBalanceAccounts.Location = new System.Drawing.Point(69, 125);
            this.chkBoxSupressZeroBalanceAccounts.Name = "chkBoxSupressZeroBalanceAccounts";
            this.chkBoxSupressZeroBalanceAccounts.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSupressZeroBalanceAccounts.Size = new System.Drawing.Size(278, 24);
            this.chkBoxSupressZeroBalanceAccounts.TabIndex = 139;
            this.chkBoxSupressZeroBalanceAccounts.Text = "Hide zero balance accounts";
            this.chkBoxSupressZeroBalanceAccounts.UseVisualStyleBackColor = true;
            this.chkBoxSupressZeroBalanceAccounts.Value = null;
            this.chkBoxSupressZeroBalanceAccounts.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(51, 18);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 141;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(69, 49);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(191, 24);
            this.lblAsOfDate.TabIndex = 140;
            this.lblAsOfDate.Text = "As of date";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(38, 26);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(354, 154);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 136;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // frmTrialBalanceReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(430, 245);
            this.Controls.Add(this.lblDepartmentId);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.dateAsOf);
            this.Controls.Add(this.chkBoxSupressZeroBalanceAccounts);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmTrialBalanceReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Trial Balance";

            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

    }
}
