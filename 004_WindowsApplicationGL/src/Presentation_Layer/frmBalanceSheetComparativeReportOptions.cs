/*
 * Collects options for the comparative balance sheet report and builds a ReportOptions object from
 * them. The constructor first loads the departments, the year-end close record and the GL setup
 * through GLController, then clears the date and disables the department controls when no
 * departments exist. Turning on the department checkbox, or clicking the combo, reloads the
 * department list with an "ALL" entry added at the top. On OK, the handler checks the report
 * options table, the date and the department, then fills the options and passes them to
 * frmReportBalanceSheetComparative. Designer code at the end creates the controls and wires their
 * events.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmBalanceSheetComparativeReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Shared business-layer controller. It supplies departments, year-end close data, GL setup
        /// and the report options table check.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Departments with the blank-ID entry removed. After initCmbDept runs it also holds the
        /// "ALL" entry at index 0, which lets btnOk_Click find "ALL" like any other department.
        /// </summary>
        List<MainDepartmentsTable> depts = null;
        GLYearEndCloseTable glYearEndClose = null;
        GLSetupTable glSetup = null;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit dateAsOf;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintSupportingSchedule;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintForDepartmentID;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private C1.Win.C1Input.C1CheckBox chkBoxInclude3rdYear;

        /// <summary>
        /// The order matters: controls must exist before initData, and initFormControllers reads
        /// depts, which is still null until initData runs.
        /// </summary>
        public frmBalanceSheetComparativeReportOptions()
        {
            InitializeComponent();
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
            // Starts with no date, so the user has to enter one before OK passes validation.
            dateAsOf.Value = DBNull.Value;
            if (depts.Count == 0)
            {
                chkBoxPrintForDepartmentID.Enabled = false;
                cmbDept.Enabled = false;
            }
        }

        /// <summary>
        /// Rebuilds the list from the controller each time instead of reusing depts, so repeated
        /// calls don't stack up extra "ALL" entries. Because the combo's mouse click calls this,
        /// each click also resets the text to "ALL".
        /// </summary>
        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            MainDepartmentsTable t = new MainDepartmentsTable();

            t.departmentID = "ALL";
            t.departmentName = "a l l   d e p a r t m e n t s";
            depts.Insert(0, t);

            cmbDept.DataSource = depts;
            // The ID column stays hidden, so only names show in the drop-down. ValueMember still
            // binds to the ID, and btnOk_Click reads that ID back through cmbDept.Text.
            cmbDept.Splits[0].DisplayColumns["departmentID"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;

            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentName";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Widths must be measured after DataSource is set, because the helpers read the items
            // through ListCount and GetItemText.
            int dropDownWidthCol1 = getDropDownWidthCol1(cmbDept, "departmentName");
            int dropDownWidthCol2 = getDropDownWidthCol2(cmbDept, "departmentID");

            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = dropDownWidthCol1;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidthCol2;

            cmbDept.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;
            cmbDept.Text = depts[0].departmentID;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so only one entry with an empty ID is
            // removed. An empty list gives -1 and comes back unchanged.
            int index = departments.FindIndex(i => i.departmentID == "");
            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Returns the pixel width of the widest text in the column, measured in the combo's font,
        /// with 20 as the minimum. For example, items measuring 15 and 80 give 80, and an empty
        /// list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string maxItem = string.Empty;
            int maxWidth = 20;
            int newWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string itemText = cmb.GetItemText(i, colName);
                newWidth = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (newWidth > maxWidth)
                {
                    maxWidth = newWidth;
                }
            }

            return maxWidth;
        }

        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string maxItem = string.Empty;
            int maxWidth = 20;
            int newWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string itemText = cmb.GetItemText(i, colName);
                newWidth = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (newWidth > maxWidth)
                {
                    maxWidth = newWidth;
                }
            }

            // Same measurement as column 1, plus room for the drop-down's vertical scroll bar. An
            // empty list with a 17-pixel scroll bar gives 37.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Checks only that the text is non-empty. The text is parsed later by Convert.ToDateTime
        /// in btnOk_Click.
        /// </summary>
        private bool isTheDateValid()
        {
            if (dateAsOf.Text == "")
            {
                MessageBox.Show("Date entry required.");
                dateAsOf.Focus();
                return false;
            }
            else
                return true;
        }

        private bool verifyFormEntries()
        {
            if (isTheDateValid())
                return true;
            else
                return false;
        }

        private string getTheOptionsChosen()
        {
            string optionsChosen = string.Empty;

            // The string starts with a tab and each option ends with one. With the schedule and
            // cover sheet checked it becomes "\t~PRINT_SUPPORTING_SCHEDULE\t~PRINT_COVER_SHEET\t";
            // with nothing checked it is just "\t".
            optionsChosen = "\t";

            if (chkBoxPrintSupportingSchedule.Checked == true)
            {
                optionsChosen += "~PRINT_SUPPORTING_SCHEDULE\t";
            }

            if (chkBoxInclude3rdYear.Checked == true)
            {
                optionsChosen += "~INCLUDE_3RD_YEAR\t";
            }

            if (chkBoxPrintCoverSheet.Checked == true)
            {
                optionsChosen += "~PRINT_COVER_SHEET\t";
            }

            return optionsChosen;
        }

        /// <summary>
        /// Shared Enter handler for the date box and the combo. The combo has to be colored through
        /// EditorBackColor rather than BackColor.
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

        private void dateAsOf_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // Once a date is picked from the calendar, focus moves on to the next control.
            SendKeys.Send("{TAB}");
        }

        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter (character 13) acts like Tab. Setting Handled stops the control from
            // processing the key itself.
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private bool yearEndClose(ReportOptions userOptions)
        {
            // In the "DEC" branch the result depends on the current calendar year. An end date in
            // any other year falls through to true.
            int year = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "DEC")
            {
                if (userOptions.endDate.Value.Year == year)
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
                // Moves the end date to the last day of its month, then compares the date one year
                // earlier with the close date. For example, mid-March of year Y becomes the last
                // day of March in Y-1. If that is on or after the close date the result is false;
                // if it is earlier, the result is true.
                DateTime formattedUserDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int result = DateTime.Compare(formattedUserDate.AddYears(-1), glYearEndClose.date.Value);

                if (result >= 0)
                    return false;
            }

            return true;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // The report options table is checked first, so nothing else is validated when that
            // table is empty.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("I'm sorry but the General Ledger report options table has not been configured. Please run the GL Setup program or contact your administrator for immediate assistance!", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            if (!verifyFormEntries())
                return;

            // When the checkbox is off, the combo text is cleared and this lookup is skipped.
            // Typed text that matches no department ID stops the report here.
            if ((depts.Count > 0) && (cmbDept.Text != ""))
            {
                MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);

                if (dept == null)
                {
                    MessageBox.Show("I'm sorry but the department you entered does not exist. Please select a valid department and try again.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    cmbDept.Focus();
                    return;
                }
            }

            ReportOptions newRO = new ReportOptions();

            newRO.optionsChosen = getTheOptionsChosen();
            newRO.reportName = "CCOMP";
            newRO.endDate = Convert.ToDateTime(dateAsOf.Text);

            if (chkBoxPrintForDepartmentID.Checked == true)
            {
                if (depts.Count > 0)
                {
                    // "ALL" maps to idDept -1. A department whose id is 0 leaves idDept at its
                    // default.
                    if (cmbDept.Text == "ALL")
                        newRO.idDept = -1;
                    else
                    {
                        MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                        if (dept != null)
                        {
                            if (dept.id != 0)
                                newRO.idDept = dept.id;
                        }
                    }
                }
            }

            AlneRel AmeUtil = new AlneRel();
            AmeUtil.yearEndClose(newRO.endDate.Value);

            // Uses the custom report info when one is returned; when the result is null, the form
            // is built with the options alone.
            GLCustomReportInfo crInfo = AmeUtil.GetGLCustomReportXmlInfo(5);

            frmReportBalanceSheetComparative frmRbsc = null;
            if (crInfo == null)
                frmRbsc = new frmReportBalanceSheetComparative(newRO);
            else
                frmRbsc = new frmReportBalanceSheetComparative(newRO, crInfo);
        }

        private void chkBoxPrintForDepartmentID_Click(object sender, EventArgs e)
        {
            if (chkBoxPrintForDepartmentID.Checked == true)
            {
                cmbDept.Enabled = true;
                initCmbDept();
            }
            else
            {
                // Clearing the text is what makes btnOk_Click skip both the department validation
                // and the department ID.
                cmbDept.Text = "";
                cmbDept.Enabled = false;
            }
            // Moves focus on after the toggle, the same way the date box moves on after a pick.
            SendKeys.Send("{TAB}");
        }

        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

        /// <summary>
        /// Disposes the designer's component container before the base form cleans up.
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
        /// Designer-generated layout. It also wires the handlers: Close calls btnCancel_Click, both
        /// inputs share the Enter and Leave coloring, and the date box and department checkbox get
        /// their own handlers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBalanceSheetComparativeReportOptions));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.dateAsOf = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxPrintSupportingSchedule = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintForDepartmentID = new C1.Win.C1Input.C1CheckBox();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.chkBoxInclude3rdYear = new C1.Win.C1Input.C1CheckBox();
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
            this.cmbDept.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(239, 94);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 126;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(280, 270);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 130;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(164, 270);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 129;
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
            this.dateAsOf.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOf.EditFormat.EmptyAsNull = true;
            this.dateAsOf.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOf.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateAsOf.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.Location = new System.Drawing.Point(239, 58);
            this.dateAsOf.Name = "dateAsOf";
            this.dateAsOf.Size = new System.Drawing.Size(106, 20);
            this.dateAsOf.TabIndex = 123;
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
            this.chkBoxPrintSupportingSchedule.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintSupportingSchedule.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintSupportingSchedule.Location = new System.Drawing.Point(67, 128);
            this.chkBoxPrintSupportingSchedule.Name = "chkBoxPrintSupportingSchedule";
            this.chkBoxPrintSupportingSchedule.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintSupportingSchedule.Size = new System.Drawing.Size(245, 24);
            this.chkBoxPrintSupportingSchedule.TabIndex = 127;
            this.chkBoxPrintSupportingSchedule.Text = "Print Supporting Schedule";
            this.chkBoxPrintSupportingSchedule.UseVisualStyleBackColor = true;
            this.chkBoxPrintSupportingSchedule.Value = null;
            this.chkBoxPrintSupportingSchedule.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintCoverSheet
            // 
            this.chkBoxPrintCoverSheet.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(67, 164);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(178, 24);
            this.chkBoxPrintCoverSheet.TabIndex = 128;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintForDepartmentID
            // 
            this.chkBoxPrintForDepartmentID.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintForDepartmentID.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintForDepartmentID.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintForDepartmentID.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintForDepartmentID.Location = new System.Drawing.Point(67, 92);
            this.chkBoxPrintForDepartmentID.Name = "chkBoxPrintForDepartmentID";
            this.chkBoxPrintForDepartmentID.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintForDepartmentID.Size = new System.Drawing.Size(225, 24);
            this.chkBoxPrintForDepartmentID.TabIndex = 125;
            this.chkBoxPrintForDepartmentID.Text = "Print for Department";
            this.chkBoxPrintForDepartmentID.UseVisualStyleBackColor = true;
            this.chkBoxPrintForDepartmentID.Value = null;
            this.chkBoxPrintForDepartmentID.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintForDepartmentID.Click += new System.EventHandler(this.chkBoxPrintForDepartmentID_Click);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(49, 25);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 132;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(67, 56);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(191, 24);
            this.lblAsOfDate.TabIndex = 131;
            this.lblAsOfDate.Text = "As of Date";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(36, 33);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(354, 214);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 124;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // chkBoxInclude3rdYear
            // 
            this.chkBoxInclude3rdYear.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxInclude3rdYear.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxInclude3rdYear.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxInclude3rdYear.ForeColor = System.Drawing.Color.Black;
            this.chkBoxInclude3rdYear.Location = new System.Drawing.Point(67, 200);
            this.chkBoxInclude3rdYear.Name = "chkBoxInclude3rdYear";
            this.chkBoxInclude3rdYear.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxInclude3rdYear.Size = new System.Drawing.Size(178, 24);
            this.chkBoxInclude3rdYear.TabIndex = 133;
            this.chkBoxInclude3rdYear.Text = "Include 3rd Year";
            this.chkBoxInclude3rdYear.UseVisualStyleBackColor = true;
            this.chkBoxInclude3rdYear.Value = null;
            this.chkBoxInclude3rdYear.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmBalanceSheetComparativeReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(435, 329);
            this.Controls.Add(this.chkBoxInclude3rdYear);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.dateAsOf);
            this.Controls.Add(this.chkBoxPrintSupportingSchedule);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.chkBoxPrintForDepartmentID);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBalanceSheetComparativeReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Balance Sheet Comparative Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
