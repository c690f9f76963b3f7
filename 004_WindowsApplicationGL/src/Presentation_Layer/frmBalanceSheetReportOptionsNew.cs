/*
 * Collects balance sheet report options (an as-of date, a department and three check boxes), turns
 * them into a ReportOptions object and creates a frmReportBalanceSheetNew from it. The constructor
 * builds the controls, loads departments, the year-end close record and GL setup through one
 * GLController, and then fills the department combo. The depts list is shared: initCmbDept fills
 * and binds it, and btnOk_Click searches it by display name to check and resolve the chosen
 * department. On OK the flow is: check that accounts exist, check the date, check the department,
 * map it to an ID, run the year-end step, ask about unposted module entries if setup requires it,
 * then create the report.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmBalanceSheetReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region fields
        /// <summary>
        /// Single controller that serves every data load and every unposted-entry count on this
        /// form.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// After initCmbDept this holds the real departments plus three pseudo-rows at indexes 0 to
        /// 2, and it is the combo's data source.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        private GLYearEndCloseTable glYearEndClose;
        private GLSetupTable glSetup;


        #endregion

        #region constructors
        /// <summary>
        /// InitializeComponent must run first, because initFormControllers writes to dateAsOf and
        /// cmbDept. initData must run before initFormControllers, which reads depts.Count.
        /// </summary>
        public frmBalanceSheetReportOptionsNew()
        {
            glc = new GLController();
            depts = null;
            glYearEndClose = null;
            glSetup = null;
            

            this.InitializeComponent();
            initData();
            initFormControllers();
        }

        #endregion

        #region initialize data and forms

        private void initData()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
            
            
        }

        private void initFormControllers()
        {            
            // Clears the value set in the designer so the date starts empty; isTheDateValid then
            // makes the user pick one before OK can succeed.
            this.dateAsOf.Value = System.DBNull.Value;
            
            
            // Count here covers only the real departments left after deptSpecialCase. When it is
            // zero the combo stays disabled and unbound, and btnOk_Click skips its department
            // check.
            if (this.depts.Count == 0)
            {
                this.cmbDept.Enabled = false;
            }
            else
            {
                this.initCmbDept();
            }
            
        }

        private void initCmbDept()
        {
            MainDepartmentsTable mdt = null;

            // Reloads the list from the controller on every call, so the pseudo-rows inserted
            // below are not added a second time when a mouse click calls this again.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            //add one element to make cmb blank
            mdt = new MainDepartmentsTable();
            mdt.departmentID = "";
            mdt.departmentName = "";
            depts.Insert(0, mdt);

            //add one element for all departments
            mdt = new MainDepartmentsTable();
            mdt.departmentID = "-2";
            mdt.departmentName = "ALL DEPARTMENTS";
            depts.Insert(1, mdt);

            //add one element for no department
            mdt = new MainDepartmentsTable();
            mdt.departmentID = "-1";
            mdt.departmentName = "NO DEPARTMENT";
            depts.Insert(2, mdt);

            // Index 0 is the blank row, 1 is ALL DEPARTMENTS and 2 is NO DEPARTMENT; btnOk_Click
            // maps these rows by their names, not by their id.
            cmbDept.DataSource = depts;

            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentName";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Widths are measured over every bound row, pseudo-rows included, and the drop-down is
            // made exactly as wide as the two columns together.
            int colWidthO = getDropDownWidthCol1(this.cmbDept, "departmentID");
            int colWidth1 = getDropDownWidthCol2(this.cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = colWidthO;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = colWidth1;

            cmbDept.DropDownWidth = (colWidthO + colWidth1);
            // Always selects the blank row, which btnOk_Click maps to idDept 0.
            this.cmbDept.SelectedIndex = 0;
        }


        /// <summary>
        /// Removes only the first department whose ID equals the marker and returns the same list
        /// instance, now modified.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "~*~");

            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Returns the widest measured pixel width of the column's text over all rows, with 20 as
        /// the floor. For example, texts measuring 15 and 48 give 48; if every text is under 20 the
        /// result is 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestVal = string.Empty;
            int longestWidth = 20;
            int currentWidth = 0;
            for (int cmbRow = 0; cmbRow < cmb.ListCount; cmbRow++)
            {
                string cmbColVal = cmb.GetItemText(cmbRow, colName);
                currentWidth = TextRenderer.MeasureText(cmbColVal, cmb.Font).Width;
                if (currentWidth > longestWidth)
                {
                    longestWidth = currentWidth;
                }
            }
            return longestWidth;
        }

        /// <summary>
        /// Works like getDropDownWidthCol1 but adds the system vertical scroll bar width, so the
        /// name column leaves room for the scroll bar.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestVal = string.Empty;
            int longestWidth = 20;
            int currentWidth = 0;
            for (int cmbRow = 0; cmbRow < cmb.ListCount; cmbRow++)
            {
                string cmbColVal = cmb.GetItemText(cmbRow, colName);
                currentWidth = TextRenderer.MeasureText(cmbColVal, cmb.Font).Width;
                if (currentWidth > longestWidth)
                {
                    longestWidth = currentWidth;
                }
            }
            return (longestWidth + SystemInformation.VerticalScrollBarWidth);
        }

        #endregion

        #region event handlers

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        #region private methods

        /// <summary>
        /// Returns true if the date entered is valid.
        /// Returns false otherwise.
        /// </summary>
        /// <returns>a boolean</returns>
        private bool isTheDateValid()
        {
            // The designer sets EmptyAsNull, so an empty text means the value is null. Stopping
            // here also keeps btnOk_Click from casting an empty value to DateTime.
            if (this.dateAsOf.Text == "")
            {
                MessageBox.Show("The date must not be empty for this type of report with this selected option to capture this account's balance", "Information", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                this.dateAsOf.Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// Returns true if all entries are valid.
        /// Returns false otherwise.
        /// </summary>
        /// <returns>a boolean</returns>
        private bool verifyFormEntries()
        {
            // The date is the only entry checked here; the department is checked separately in
            // btnOk_Click.
            if (!this.isTheDateValid())
                return false;

            return true;
        }

        private string getTheOptionsChosen()
        {
            string options = string.Empty;
            // The option string always starts with "0", and codes are appended '|'-separated, as
            // frmReportBalanceSheetNew splits them. With both boxes checked the result is "0|3|4";
            // with neither it is "0".
            options = "0";

            if (this.chkBoxPrintSupportingSchedule.Checked)
            {
                options += "|3";
                
            }

            if (this.chkBoxPrintCoverSheet.Checked)
            {
                options += "|4";
            }


            return options;
        }
        #endregion

        #region general event handlers
        /// <summary>
        /// Shared Enter handler for the date edit and the department combo, both wired in
        /// InitializeComponent. The combo is tinted through EditorBackColor rather than BackColor.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                //cast the sender to its equivalent reference
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                //cast the sender to its equivalent reference
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Undoes colorBackground_Enter by setting the same properties back to white.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                //cast the sender to its equivalent reference
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                //cast the sender to its equivalent reference
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        /// <summary>
        /// Closing the calendar moves focus to the next control by simulating a Tab key.
        /// </summary>
        private void dateAsOf_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is Enter. Setting Handled stops the date edit from also processing the
            // key after the simulated Tab.
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// With a December business year end, an end date in the current year returns true only
        /// when the last close falls in the same year or the year before. An end date in any other
        /// year falls through to true. Otherwise the end date is moved to the last day of its month
        /// and one year is subtracted; if that day is on or after the close date the result is
        /// false. Example: an end date in March of year Y compares against the end of March of Y-1.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int currentYear = DateTime.Today.Year;

            if (glSetup.businessYearEnd == ((int)MonthEnum.December).ToString())
            {
                if (userOptions.endDate.Value.Year == currentYear)
                {                   
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else
            {
                DateTime dtPreviousFiscalYearEnd = new DateTime(userOptions.endDate.Value.Year,
                                                     userOptions.endDate.Value.Month,
                                                     DateTime.DaysInMonth(userOptions.endDate.Value.Year,
                                                                          userOptions.endDate.Value.Month));
                int result = DateTime.Compare(dtPreviousFiscalYearEnd.AddYears(-1), glYearEndClose.date.Value);
                if (result >= 0)
                    return false;
            }
            return true;
        }

        #endregion

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Runs before any form validation, so an empty account set stops OK even when the date
            // is blank.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("The report of accounts is empty. Range of accounts or range of dates must be selected to display records on the report of accounts.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                return;
            }
            else
            {
                if (!this.verifyFormEntries())
                    return;

                //check to see if department selected is valid
                if (depts.Count > 0)
                {
                    // An empty text skips the lookup. Any typed text must exactly match a
                    // departmentName in depts, and the pseudo-row names count as matches.
                    if (this.cmbDept.Text != string.Empty)
                    {
                        
                            // Find returns the first match, so if two departments share a name the
                            // first one wins.
                            MainDepartmentsTable dt = depts.Find(i => i.departmentName == this.cmbDept.Text);
                            //this department is invalid
                            if (dt == null)
                            {
                                MessageBox.Show("Please enter a valid department", "", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                                this.cmbDept.Focus();
                                return;
                            }
                    }
                }

                ReportOptions ro = new ReportOptions();
                ro.optionsChosen = this.getTheOptionsChosen();
                // specialCase is set only when the box is checked; otherwise it keeps the
                // ReportOptions default.
                if (this.chkBoxIncludeAccountNumber.Checked)
                    ro.specialCase = true;
                
                ro.reportName = "Balance Sheet Report";
                // Safe to cast here only because verifyFormEntries has already rejected an empty
                // date; .Date drops the time part.
                ro.endDate = ((DateTime)this.dateAsOf.Value).Date;



                // Maps the selection to idDept: blank or "Ignore Department" gives 0, NO
                // DEPARTMENT gives -1, ALL DEPARTMENTS gives -2. Anything else takes the matching
                // row's id. If no row matches, idDept is left at its default.
                if (this.cmbDept.Text.Equals("Ignore Department") || this.cmbDept.Text.Equals(""))
                {
                    ro.idDept = 0;
                }
                else if (this.cmbDept.Text == "NO DEPARTMENT")
                {
                    ro.idDept = -1;
                }
                else if (this.cmbDept.Text.Equals("ALL DEPARTMENTS"))
                {
                    ro.idDept = -2;
                }
                else
                {
                    // Same first-match-by-name lookup as the validation above, so duplicate names
                    // resolve to the same row.
                    MainDepartmentsTable dt = depts.Find(i => i.departmentName == this.cmbDept.Text);
                    if (dt != null)
                    {
                        ro.idDept = dt.id;
                    }
                }

                // The year-end step runs for the chosen end date before the unposted-entry prompt,
                // so it has already run even if the user cancels there.
                AlneRel amu = new AlneRel();
                amu.yearEndClose(ro.endDate.Value);
                // The unposted-entry prompt appears only when the GL setup flag is on; a Cancel
                // there ends OK before any report object is created.
                if (glSetup.checkUnpostedItems)
                {
                    if (CheckUnpostedFromModulesHandler())
                        return;
                }
                GLCustomReportInfo customReportInfo = amu.GetGLCustomReportXmlInfo(4);
                frmReportBalanceSheetNew report = null;
                // A null custom-report result selects the single-argument report constructor;
                // otherwise the custom info is passed as well.
                if (customReportInfo == null)
                    report = new frmReportBalanceSheetNew(ro);
                else
                    report = new frmReportBalanceSheetNew(ro, customReportInfo);
            }
        }

        #region Check for unposted entries Methods

        /// <summary>
        /// Returns true only when some module has unposted entries and the user picks Cancel;
        /// returns false when there are none or the user picks OK.
        /// </summary>
        private bool CheckUnpostedFromModulesHandler()
        {
            int aPUnpostedEntries = 0;
            int aRUnpostedEntries = 0;
            int pRUnpostedEntries = 0;
            string unpostedModuleEntry = string.Empty;
            string message = "";

            aPUnpostedEntries = CheckForAPUnpostedEntries();
            aRUnpostedEntries = CheckForARUnpostedEntries();
            pRUnpostedEntries = CheckForPRUnpostedEntries();

            // Combinations are tested from most modules to fewest. Example: A/P 2, A/R 0, Payroll
            // 5 skips the first two branches and gives "A/P and Payroll".
            if (aPUnpostedEntries > 0 && aRUnpostedEntries > 0 && pRUnpostedEntries > 0)
                unpostedModuleEntry = "A/P, A/R and Payroll";
            else if (aPUnpostedEntries > 0 && aRUnpostedEntries > 0)
                unpostedModuleEntry = "A/P and A/R";
            else if (aPUnpostedEntries > 0 && pRUnpostedEntries > 0)
                unpostedModuleEntry = "A/P and Payroll";
            else if (aRUnpostedEntries > 0 && pRUnpostedEntries > 0)
                unpostedModuleEntry = "A/R and Payroll";
            else
            {
                // By this point at most one count is positive, so at most one of these three
                // assignments runs.
                if (aPUnpostedEntries > 0)
                    unpostedModuleEntry = "A/P";
                if (aRUnpostedEntries > 0)
                    unpostedModuleEntry = "A/R";
                if (pRUnpostedEntries > 0)
                    unpostedModuleEntry = "Payroll";
            }

            // An empty label means no module reported a positive count, so no message is shown.
            if (unpostedModuleEntry != string.Empty)
            {
                message = "The " + unpostedModuleEntry + " module(s) has unposted entries."
                          + " Only entries which have been posted to G/L will be printed on this report.";
                DialogResult dr = MessageBox.Show(message, "Balance Sheet - G/L warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
                if (dr == System.Windows.Forms.DialogResult.Cancel)
                {
                    return true;
                }
            }
            return false;
        }

        private int CheckForAPUnpostedEntries()
        {
            // Passes the controller's count through unchanged; CheckForARUnpostedEntries below
            // follows the same pattern.
            int lastYearUnpostedEntries = glc.APEntriesNotPostedToGL();

            return lastYearUnpostedEntries;

        }

        private int CheckForARUnpostedEntries()
        {
            int lastYearUnpostedEntries = glc.AREntriesNotPostedToGL();

            return lastYearUnpostedEntries;

        }

        /// <summary>
        /// Check for unposted Payroll entries to G/L
        /// </summary>
        /// <returns>The number of Payroll unposted entries</returns>
        private int CheckForPRUnpostedEntries()
        {
            return glc.PREntriesNotPostedToGL();
        }

        #endregion
        /// <summary>
        /// Committing a combo selection moves focus on with a simulated Tab, the same way the date
        /// edit does.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Clicking the combo rebuilds its list and resets the selection to the blank row, so any
        /// earlier choice is replaced.
        /// </summary>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            this.initCmbDept();
        }
        #endregion

        #region Windows Form Designer generated code

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit dateAsOf;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintSupportingSchedule;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private System.Windows.Forms.Label lblDept;
        private C1.Win.C1Input.C1CheckBox chkBoxIncludeAccountNumber;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds and places the controls and wires their events; the date value set here is
        /// cleared later by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBalanceSheetReportOptionsNew));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.dateAsOf = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxPrintSupportingSchedule = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblDept = new System.Windows.Forms.Label();
            this.chkBoxIncludeAccountNumber = new C1.Win.C1Input.C1CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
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
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(243, 86);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 134;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(284, 252);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 140;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(168, 252);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 136;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // dateAsOf
            // 
            this.dateAsOf.AutoSize = false;
            this.dateAsOf.BackColor = System.Drawing.Color.White;
            this.dateAsOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateAsOf.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateAsOf.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DisplayFormat.EmptyAsNull = true;
            this.dateAsOf.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateAsOf.EditFormat.EmptyAsNull = true;
            this.dateAsOf.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateAsOf.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateAsOf.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.Location = new System.Drawing.Point(243, 57);
            this.dateAsOf.Name = "dateAsOf";
            this.dateAsOf.Size = new System.Drawing.Size(106, 20);
            this.dateAsOf.TabIndex = 133;
            this.dateAsOf.Tag = null;
            this.dateAsOf.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateAsOf.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateAsOf.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateAsOf_DropDownClosed);
            this.dateAsOf.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateAsOf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateAsOf_KeyPress);
            this.dateAsOf.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // chkBoxPrintSupportingSchedule
            // 
            this.chkBoxPrintSupportingSchedule.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintSupportingSchedule.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintSupportingSchedule.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintSupportingSchedule.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintSupportingSchedule.Location = new System.Drawing.Point(71, 125);
            this.chkBoxPrintSupportingSchedule.Name = "chkBoxPrintSupportingSchedule";
            this.chkBoxPrintSupportingSchedule.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintSupportingSchedule.Size = new System.Drawing.Size(245, 24);
            this.chkBoxPrintSupportingSchedule.TabIndex = 138;
            this.chkBoxPrintSupportingSchedule.Text = "Print Supporting Schedule";
            this.chkBoxPrintSupportingSchedule.UseVisualStyleBackColor = true;
            this.chkBoxPrintSupportingSchedule.Value = null;
            this.chkBoxPrintSupportingSchedule.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintCoverSheet
            // 
            this.chkBoxPrintCoverSheet.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(71, 158);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(178, 24);
            this.chkBoxPrintCoverSheet.TabIndex = 139;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(53, 24);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 142;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(71, 55);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(134, 24);
            this.lblAsOfDate.TabIndex = 141;
            this.lblAsOfDate.Text = "As of Date:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(40, 32);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(354, 210);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 135;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // lblDept
            // 
            this.lblDept.BackColor = System.Drawing.Color.Transparent;
            this.lblDept.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDept.Location = new System.Drawing.Point(71, 85);
            this.lblDept.Name = "lblDept";
            this.lblDept.Size = new System.Drawing.Size(134, 24);
            this.lblDept.TabIndex = 143;
            this.lblDept.Text = "Department:";
            // 
            // chkBoxIncludeAccountNumber
            // 
            this.chkBoxIncludeAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxIncludeAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxIncludeAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxIncludeAccountNumber.ForeColor = System.Drawing.Color.Black;
            this.chkBoxIncludeAccountNumber.Location = new System.Drawing.Point(71, 193);
            this.chkBoxIncludeAccountNumber.Name = "chkBoxIncludeAccountNumber";
            this.chkBoxIncludeAccountNumber.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxIncludeAccountNumber.Size = new System.Drawing.Size(247, 24);
            this.chkBoxIncludeAccountNumber.TabIndex = 149;
            this.chkBoxIncludeAccountNumber.Text = "Include Account Number";
            this.chkBoxIncludeAccountNumber.UseVisualStyleBackColor = true;
            this.chkBoxIncludeAccountNumber.Value = null;
            this.chkBoxIncludeAccountNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmBalanceSheetReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(435, 295);
            this.Controls.Add(this.chkBoxIncludeAccountNumber);
            this.Controls.Add(this.lblDept);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.dateAsOf);
            this.Controls.Add(this.chkBoxPrintSupportingSchedule);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBalanceSheetReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Balance Sheet Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
