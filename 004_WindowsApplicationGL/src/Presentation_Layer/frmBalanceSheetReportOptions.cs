/*
 * Runs the options dialog for the balance sheet report, where the user picks an as-of date, the
 * supporting schedule and cover sheet flags, and optionally a main department. The constructor
 * loads departments, year-end close and setup rows through GLController, then disables the
 * department controls when no departments exist. The department combo is filled only when the
 * department checkbox is clicked or the combo is clicked, and each fill reloads the shared depts
 * list and puts a synthetic "All" row at its head. On OK, the form checks that trial balance data
 * exists, that a date was entered and that the typed department matches a loaded one. It then
 * packs a ReportOptions object and builds frmReportBalanceSheet, with custom report info when any
 * is found.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Drawing;
using System.Windows.Forms;
using System.Data.Linq;
using System.Data.SqlClient;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1InputPanel;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Dialog that collects balance sheet options; the depts field is shared by the combo filler
    /// and the OK handler, so what OK can match depends on whether the combo has been filled.
    /// </summary>
    public class frmBalanceSheetReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        //Global variables
        GLController glc;
        /// <summary>
        /// Main departments with any stored "All" row removed; after initCmbDept it also holds a
        /// synthetic "All" row at index 0.
        /// </summary>
        List<MainDepartmentsTable> depts;
        /// <summary>
        /// Read only by yearEndClose, which needs its date to have a value.
        /// </summary>
        GLYearEndCloseTable glYearEndClose;
        GLSetupTable glSetup;

        /// <summary>
        /// Order matters: controls must exist before initFormControllers touches them, and depts
        /// must be loaded before its Count is read.
        /// </summary>
        public frmBalanceSheetReportOptions()
        {
            glc = new GLController();
            depts = null;
            glYearEndClose = null;
            glSetup = null;
            InitializeComponent();

            initData();
            initFormControllers();
        }

        /// <summary>
        /// This method works the data for the main department.
        /// </summary>
        private void initData()
        {
            //No Department List is then based upon your data obtained from Main Departments.
            this.depts = this.glc.populateMainDepartments();

            //Retrieve example for Balance Sheet report
            this.depts = deptSpecialCase(this.depts);

            // Both rows are cached once here and feed the fiscal or calendar year check in
            // yearEndClose.
            this.glYearEndClose = this.glc.populateGLYearEndClose();
            this.glSetup = this.glc.populateGLSetup();
        }

        /// <summary>
        /// Initialize Controllers for the form.
        /// </summary>
        private void initFormControllers()
        {
            //Init C1Input Controllers
            this.dateAsOf.Value = System.DBNull.Value;

            //Init Main Department Combo Box for drop down options.
            if (depts.Count == 0)
            {
                // With an empty list there is nothing to choose, so the department filter is
                // locked off and btnOk skips its department checks.
                this.chkBoxPrintForDepartmentID.Enabled = false;
                this.cmbDept.Enabled = false;
            }

            return;
        }

        /// <summary>
        /// Populate Department combo box at the bottom form.
        /// </summary>
        private void initCmbDept()
        {
            //Main Department(s).
            depts = this.glc.populateMainDepartments();

            //Retrieve example for Balance Sheet report
            depts = deptSpecialCase(depts);

            //Add the All Departments selection option.
            MainDepartmentsTable dept = new MainDepartmentsTable();
            // Synthetic row built in memory only; its id is never set here, so btnOk maps it by
            // its "All" text rather than by id.
            dept.departmentID = "All";
            dept.departmentName = "All Departments";
            // Index 0 makes it the first drop-down row and the default text set at the end of this
            // method; deptSpecialCase has already stripped the first stored "All" row.
            depts.Insert(0, dept);

            //Assigned the designated collection as the data source to the Department combo
            this.cmbDept.DataSource = depts;

            //Organize the display for the combo fields in the correct "drop-down" manner - - - - for the selections - in Receivable Options Form 
            this.cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            // Hides the key column so only the ID and name show, while id still serves as
            // ValueMember.
            this.cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            this.cmbDept.ValueMember = "id";
            this.cmbDept.DisplayMember = "departmentID";
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ExtendRightColumn = true;

            // Widths are measured after DataSource is set because both helpers walk the combo's
            // own rows through ListCount.
            int col1Width = getDropDownWidthCol1(this.cmbDept, "departmentID");
            int col2Width = getDropDownWidthCol2(this.cmbDept, "departmentName");

            this.cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            this.cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            // The drop-down is exactly as wide as the two measured columns combined.
            this.cmbDept.DropDownWidth = col1Width + col2Width;

            //Let's set the value of the Main Department again to default (a.k.a. look as EG).
            this.cmbDept.Text = depts[0].departmentID;

            return;
        }

        /// <summary>
        /// This function is a specialocse (its meant to remove the all option)
        /// </summary>
        /// <param name="departments"></param>
        /// <returns></returns>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Only the first row whose ID equals "All" is found and removed; the same list
            // instance is changed and returned.
            int allOption = departments.FindIndex(eachRow => eachRow.departmentID == "All");

            if (allOption != -1)
                departments.RemoveAt(allOption);

            return departments;
        }

        /// <summary>
        /// Returns the pixel width of the widest text in the column, at least 20; for items
        /// measuring 35 and 12 pixels it returns 35, and for an empty list it returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string val = string.Empty;
            int dropWidth = 20;
            int currentWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                val = cmb.GetItemText(i, colName);
                currentWidth = TextRenderer.MeasureText(val, cmb.Font).Width;
                if (currentWidth > dropWidth)
                {
                    dropWidth = currentWidth;
                }
            }
            return dropWidth;
        }

        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string val = string.Empty;
            int dropWidth = 20;
            int currentWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                val = cmb.GetItemText(i, colName);
                currentWidth = TextRenderer.MeasureText(val, cmb.Font).Width;
                if (currentWidth > dropWidth)
                {
                    dropWidth = currentWidth;
                }
            }
            // Same measurement as the first column, plus the system scroll bar width, so the
            // widest name still fits when the list shows a scroll bar.
            return dropWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// This method cancels out of the form.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closing without building anything leaves no report options behind.
            this.Close();
            return;
        }

        private bool isTheDateValid()
        {
            // The date is reset to DBNull at start-up and both formats treat empty as null, so an
            // untouched date shows as empty text here.
            if (dateAsOf.Text == "")
            {
                MessageBox.Show("The As Of date are required.", "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Focus returns to the date so the user can correct it right after the message
                // closes.
                dateAsOf.Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// This method is the last step of validation before allowing the system to proceed with building the data container on.
        /// </summary>
        /// <returns></returns>
        private bool verifyFormEntries()
        {
            // Make sure we don't have any initial errors on the form by checking various fields.
            if (!isTheDateValid())
            {
                // This wraps only the date check; the message has already been shown when it
                // fails.
                return false;
            }
            return true;
        }

        /// <summary>
        /// Builds a tagged string from the checkboxes, each choice followed by a comma; with both
        /// checked it gives "reportPars:Print Supporting Schedule,Print Cover Sheet,", and with
        /// none it gives just "reportPars:".
        /// </summary>
        private string getTheOptionsChosen()
        {
            string message = string.Empty;

            //Backup the extraction to have context about the extraction string to pass.
            message = "reportPars:";

            //For Supporting Schedule
            if (this.chkBoxPrintSupportingSchedule.Checked)
            {
                message += "Print Supporting Schedule,";
            }

            //For Cover Sheet
            if (this.chkBoxPrintCoverSheet.Checked)
            {
                message += "Print Cover Sheet,";
            }

            return message;
        }

        /// <summary>
        /// This method colors the background whenever the controllers get focus.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Shared Enter handler for the date and combo controls; the combo needs
            // EditorBackColor because its edit area is painted apart from the control.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }

            return;
        }

        /// <summary>
        /// This method returns the default color for the controller back to its original one.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Restores white, the same color the designer gives these controls, so entering and
            // then leaving a control leaves no visible trace.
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
            return;
        }

        /// <summary>
        /// This method handles the date selection and move focus to the next controller.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void dateAsOf_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // Sending Tab moves focus to the next control in tab order once a date is picked from
            // the calendar.
            SendKeys.Send("{Tab}");
        }

        /// <summary>
        /// This method handles when the ENTER key is pressed and moves focus to the next controller.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                SendKeys.Send("{Tab}");
                // Marking the key handled stops the Enter character from reaching the date editor
                // after focus moves.
                e.Handled = true;
            }
        }
        /// <summary>
        /// Validation if they're in the correct fiscal year. If not, we can not guarantee the numbers will balance.
        /// </summary>
        /// <param name="userOptions"></param>
        /// <returns></returns>
        private bool yearEndClose(ReportOptions userOptions)
        {
            // Returns false when the chosen date may fall outside the period that the last
            // year-end close covers; endDate and the close date must both have values, or .Value
            // throws.
            int currentYear = DateTime.Today.Year;

            //Check to see if we're in a calendar year - no matter was the month we're on - - we need it to be the same year.
            //If the year passed in the value is greater than the current year or... is the start of a NEW FISCAL Year (from year-end ) throw an adverse warning.
            if (glSetup.businessYearEnd == "calendar year")
            {
                // In a calendar year setup only dates in the current year are tested; a date in
                // any other year falls through to true.
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    /*Check to see if we have a year-end close as well.*/
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year) return true;
                    // The close may be in the same year or in the year just before; a close two or
                    // more years back returns false.
                    if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year) return true;
                    return false;
                }
            }
            else
            {
                //gets the last day of the selected month, to compare against the year end close date
                DateTime endDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                // A mid-March as-of date becomes March 31, then moves back one year; a close in
                // June of that earlier year lies after it, so the result is negative and the check
                // passes, while a close in January of that year gives a positive result and false.
                int result = DateTime.Compare(endDate.AddYears(-1), glYearEndClose.date.Value);
                if (result >= 0) return false;
            }

            return true;
        }

        /// <summary>
        /// This method is the main contact point to build and feed the RDL by following rules first defined in Special Report Rule sub-system.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnOk_Click(object sender, EventArgs e)
        {
            //Verify we're not dealing with empty collection from Trial Balance Report data.
            if (glc.glRoaEmpty())
            {
                // Checked before any form validation, so with no trial balance data the user sees
                // this message even when the date is empty.
                MessageBox.Show("Trial Balance data can not be found for the report's area #1 selection.",
                                "Warning!",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error);
                return;
            }

            // Date validation runs before the department lookup; each failing step shows its own
            // message and stops the click.
            if (verifyFormEntries() == false)
            {
                return;
            }

            //Capture the options selected by the user on this form.
            ReportOptions userOptions;

            //Filter the department references.
            if (this.depts.Count > 0)
            {
                // Department text is checked only when departments exist and something is typed,
                // and it must equal a departmentID exactly, case included.
                if (this.cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable depart = this.depts.Find(i => i.departmentID == this.cmbDept.Text);
                    if (depart == null)
                    {
                        MessageBox.Show("Department not correspond to the list of current Main Departments.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error);
                        this.cmbDept.Focus();
                        return;
                    }
                }
            }

            //Pack the data...
            userOptions = new ReportOptions();
            // The options string is stored as built, trailing comma included.
            userOptions.optionsChosen = getTheOptionsChosen();

            // SBD - Balance Sheet
            userOptions.reportName = "SBD";

            //Filter the endDate.
            //Filter the endDate.
            userOptions.endDate = ((DateTime)this.dateAsOf.Value).Date;

            //Flag for Print Report for Department ID
            if (this.chkBoxPrintForDepartmentID.Checked)
            {
                if (this.depts.Count > 0)
                {
                    // "All" maps to -1 before any lookup, because the synthetic row is known by
                    // its text, not by its id.
                    if (this.cmbDept.Text == "All")
                        userOptions.idDept = -1;
                    else
                    {
                        MainDepartmentsTable depart = this.depts.Find(i => i.departmentID == this.cmbDept.Text);
                        if (depart != null)
                        {
                            // A matched department whose id is 0 leaves idDept at the default that
                            // ReportOptions gives it.
                            if (depart.id != 0)
                                userOptions.idDept = depart.id;
                        }
                    }
                }
            }//Otherwise we filter all data by default.


            //Analysis of the X year-analysis to prove continuity of the Fiscal Year or Calendar Year background.
            AlneRel ameUtil = new AlneRel();
            ameUtil.yearEndClose(userOptions.endDate.Value);

            //For some reasons, we need to translate reportPars from DB!!
            GLCustomReportInfo glInfo = ameUtil.GetGLCustomReportXmlInfo(GeneralLedgerReports.BalanceSheet);

            frmReportBalanceSheet balanceSheetReport = null;

            // glInfo picks the constructor overload: without custom report info the report form
            // gets only the user options.
            if (glInfo == null)
                balanceSheetReport = new frmReportBalanceSheet(userOptions);
            else
                balanceSheetReport = new frmReportBalanceSheet(userOptions, glInfo);

            return;
        }

        /// <summary>
        /// Clicking the box turns the department filter on or off, and turning it on refills the
        /// combo from GLController.
        /// </summary>
        private void chkBoxPrintForDepartmentID_Click(object sender, EventArgs e)
        {
            if (this.chkBoxPrintForDepartmentID.Checked)
            {
                this.cmbDept.Enabled = true;

                //Main Department(s).
                this.initCmbDept();
            }
            else
            {
                // Clearing the text makes the OK handler skip its department match, so a stale,
                // unchecked choice can't block the report.
                this.cmbDept.Text = string.Empty;
                this.cmbDept.Enabled = false;
            }

            // Tab moves focus to the next control, which is the combo when it has just been
            // enabled.
            SendKeys.Send("{Tab}");

            return;
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Once a selection is committed, focus moves on the same way it does for the date.
            SendKeys.Send("{Tab}");

            return;
        }

        /// <summary>
        /// This method unifies the combobox list for the Main Department Combo Box across all logic using the built in query from GLController class.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            // Every click reloads the list and sets the text back to "All", so a selection made
            // earlier is replaced with each click.
            this.initCmbDept();
            return;
        }

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        /// <summary>
        /// The designer gives this control a fixed date; initFormControllers then clears it, so the
        /// user must always enter the date.
        /// </summary>
        private C1.Win.C1Input.C1DateEdit dateAsOf;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintSupportingSchedule;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintForDepartmentID;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // components holds designer-created parts that are not child controls; the child
            // controls are released through base.Dispose.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBalanceSheetReportOptions));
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
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Enabled = false;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(239, 93);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 124;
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
            this.btnClose.Location = new System.Drawing.Point(280, 215);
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
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(164, 215);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 125;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // dateAsOf
            // 
            this.dateAsOf.AutoSize = false;
            this.dateAsOf.BackColor = System.Drawing.Color.White;
            this.dateAsOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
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
            this.chkBoxPrintSupportingSchedule.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintSupportingSchedule.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintSupportingSchedule.Location = new System.Drawing.Point(67, 126);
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
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(67, 161);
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
            this.chkBoxPrintForDepartmentID.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintForDepartmentID.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintForDepartmentID.Location = new System.Drawing.Point(67, 91);
            this.chkBoxPrintForDepartmentID.Name = "chkBoxPrintForDepartmentID";
            this.chkBoxPrintForDepartmentID.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintForDepartmentID.Size = new System.Drawing.Size(166, 24);
            this.chkBoxPrintForDepartmentID.TabIndex = 125;
            this.chkBoxPrintForDepartmentID.Text = "Print for Department ID";
            this.chkBoxPrintForDepartmentID.UseVisualStyleBackColor = true;
            this.chkBoxPrintForDepartmentID.Value = null;
            this.chkBoxPrintForDepartmentID.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintForDepartmentID.Click += new System.EventHandler(this.chkBoxPrintForDepartmentID_Click);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(49, 25);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 132;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(67, 56);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(191, 24);
            this.lblAsOfDate.TabIndex = 131;
            this.lblAsOfDate.Text = "As Of Date:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(36, 33);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(354, 176);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 124;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // frmBalanceSheetReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(435, 273);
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
            this.Name = "frmBalanceSheetReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Balance Sheet Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
