/*
 * Collects options for a profit-and-loss report and hands them to frmReportPL. At construction it
 * loads departments (minus the TAX entry), the year-end close record and the GL setup through one
 * GLController. It then blanks both date fields and disables department selection when there are
 * no departments. Ticking the department box or clicking the combo rebuilds the department list
 * with an ALL row first and sizes the dropdown to fit its text. Print checks the GL ROA data and
 * the dates, checks the inventory accounts and the department entry, then packs the choices into a
 * ReportOptions object with an encoded option string.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using C1.Win.C1Input;          //ComboBox stuff....
using WindowsApplication_GL.Business_Layer;     //contains the LINQ tables

namespace WindowsApplication_GL.Presentation_Layer
{
	/// <summary>
	/// Summary description for Form1.
	/// </summary>
	public class frmPLReportOptions : C1.Win.C1Ribbon.C1RibbonForm
	{
        /// <summary>
        /// Department picker, bound to depts in initCmbDept: it shows departmentID with
        /// departmentName beside it and uses the hidden id as its value.
        /// </summary>
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintForDepartmentId;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintSupportingSchedule;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintDisclaimerLetter;
        private C1.Win.C1Input.C1CheckBox chkBoxEliminatePercentageSign;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintPLYearToDate;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        /// <summary>
        /// When checked, btnOk_Click sets specialCase on the ReportOptions.
        /// </summary>
        private C1.Win.C1Input.C1CheckBox chkBoxIncludeAccountNumber;

        //use the "component designer" at the bottom of this class to dispose of managed resources....
        private System.ComponentModel.IContainer components;
        //...some variables just for this window....
        private GLController glc = new GLController();
        /// <summary>
        /// Department rows from the controller with the TAX row removed. initCmbDept replaces this
        /// list with a fresh one that has an ALL row at index 0, so later lookups in btnOk_Click
        /// also see that row.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Year-end close record, read only by yearEndClose.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// GL setup: printInventoryPL triggers the inventory-account check in btnOk_Click, and
        /// businessYearEnd picks the branch in yearEndClose.
        /// </summary>
        private GLSetupTable glSetup;
       #region Constructor
        /// <summary>
        /// Order matters: the controls must exist before initData runs, and initFormControllers
        /// reads depts.Count, which initData fills.
        /// </summary>
        public frmPLReportOptions()
        {
            //...required for windows form designer
            InitializeComponent();
            initData();             //...populate the class variables at load time
            initFormControllers();  //..set default settings for this window's controls (see Methods below)
        }
       #endregion
        #region Init Methods
        private void initData()
        {
            depts = glc.populateMainDepartments();
            // Filters the list in place and returns the same list object.
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }
        private void initFormControllers()
        {
            // empty out for entry by user
            this.dateStarting.Value = DBNull.Value;
            // Overrides the fixed value the designer sets, so both fields start blank and
            // isTheDateValid refuses to print until the user enters each date.
            this.dateEnding.Value = DBNull.Value;
            // With no departments the checkbox and combo stay disabled, and the depts.Count guards
            // in btnOk_Click skip every department step.
            if (depts.Count == 0)
            {
                chkBoxPrintForDepartmentId.Enabled = false;
                cmbDept.Enabled = false;
            }
        }
        //--------------------------------------------------------------------
        // set up for dropdown lists
        //--------------------------------------------------------------------
        private void initCmbDept()
        {
            MainDepartmentsTable department = null;
            // Queries again on every call, so each checkbox tick or combo click rebuilds the list
            // from the controller and discards the previous one.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            // A pseudo-row with departmentID "ALL", which btnOk_Click maps to idDept -1; inserting
            // it at index 0 puts it first in the dropdown.
            department = new MainDepartmentsTable();
            department.departmentID = "ALL";
            department.departmentName = "Print all departments.";
            depts.Insert(0, department);
            cmbDept.DataSource = depts;
            // The id column stays as the value member but is not shown, which leaves two visible
            // columns for the width helpers.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;               //no column displayed at top
            cmbDept.ExtendRightColumn = true;
            // Widths are measured after DataSource is set, because the helpers read the bound rows
            // through GetItemText.
            int col1Width = this.getDropDownWidthCol1(cmbDept, "departmentID");  //...determine the width for the first column
            int col2Width = this.getDropDownWidthCol2(cmbDept, "departmentName");//...determine the width for the second column
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1Width;  //...set width
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;//...set width
            //...this line should auto size the overall window for us....but it doesn't.....
            cmbDept.DropDownWidth = col1Width + col2Width;
            //...show the first item on start up....
            cmbDept.Text = depts[0].departmentID;
        }
        //Business Rule:  don't select identifiers for these departments
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so only one TAX row is removed; a second one
            // would stay in the list.
            int location = departments.FindIndex(i => i.departmentID == "TAX");
            // A result of -1 means there is no TAX row, and the list comes back unchanged.
            if (location != -1)
                departments.RemoveAt(location);
            return departments;
        }
        /// <summary>
        /// Returns the widest rendered text in the column, in pixels, and never less than 20. For
        /// texts measuring 35 and 50 it returns 50; with an empty list it returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // NOTE:  Keep in mind, if you have hidden columns in your display, then to 
            // find the width of just the visible columns in the dropdown window, then the fix is to:
            // (1) Grab the widths of the columns clicking on word "display" in the C1Combo hierarchy
            // (2) Make sure no hidden column names come through into here
            // This function does not deal with hidden columns (that will be a different width parameter for you to pass)
            // It was designed for a two column dropdown where you wanted to dynamically center them
            string str = string.Empty;
            int wDDbox = 20;
            int wString = 0;
            // ListCount counts every bound row, including the ALL row, so that row's text also
            // affects the width.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                str = cmb.GetItemText(i, colName);
                wString = TextRenderer.MeasureText(str, cmb.Font).Width;
                if (wString > wDDbox)
                {
                    wDDbox = wString;
                }
            }
            return (wDDbox);
        }
        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system vertical scroll bar width so
        /// the bar does not cover the widest name. For example, a widest text of 120 and a bar of
        /// 17 give 137.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // NOTE:  Keep in mind, if you have hidden columns in your display, then to 
            // find the width of just the visible columns in the dropdown window, then the fix is to:
            // (1) Grab the widths of the columns clicking on word "display" in the C1Combo hierarchy
            // (2) Make sure no hidden column names come through into here
            // This function does not deal with hidden columns (that will be a different width parameter for you to pass)
            // It was designed for a two column dropdown where you wanted to dynamically center them
            string str = string.Empty;
            int wDDbox = 20;
            int wString = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                str = cmb.GetItemText(i, colName);  //get the column info
                wString = TextRenderer.MeasureText(str, cmb.Font).Width;  //measure it
                if (wString > wDDbox) //see if it's more than our original slot
                {
                    wDDbox = wString;
                }
            }
            return (wDDbox + SystemInformation.VerticalScrollBarWidth); //Used to center the scroll bar in combo
        }
       #region Destructor
        //.................................
        //...use this destructor, since our class has the above Component container....
        //.................................
        protected override void Dispose( bool disposing )
        {
            // Components in the container are released only on an explicit Dispose; the finalizer
            // path leaves managed objects alone.
            if( disposing )
            {
                if (components != null)
                    components.Dispose();
            }
            base.Dispose( disposing );
        }
       #endregion Destructor
       #endregion Init Methods
        #region Form Controls Windows generated
        #region Component Designer generated code
		/// <summary>
		/// Builds and places every control and wires its events. cmbDept starts disabled here, and
		/// both dates get a fixed value that initFormControllers later clears.
		/// </summary>
		private void InitializeComponent() {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPLReportOptions));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrintForDepartmentId = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintSupportingSchedule = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintDisclaimerLetter = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxEliminatePercentageSign = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintPLYearToDate = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.chkBoxIncludeAccountNumber = new C1.Win.C1Input.C1CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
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
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.TopOrBottom;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Enabled = false;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbDept.Location = new System.Drawing.Point(252, 177);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 121;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.MouseClick += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseClick);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(290, 401);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 128;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(173, 401);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 127;
            this.btnOk.Text = "Print";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrintForDepartmentId
            // 
            this.chkBoxPrintForDepartmentId.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintForDepartmentId.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintForDepartmentId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintForDepartmentId.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintForDepartmentId.Location = new System.Drawing.Point(62, 175);
            this.chkBoxPrintForDepartmentId.Name = "chkBoxPrintForDepartmentId";
            this.chkBoxPrintForDepartmentId.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintForDepartmentId.Size = new System.Drawing.Size(222, 24);
            this.chkBoxPrintForDepartmentId.TabIndex = 122;
            this.chkBoxPrintForDepartmentId.Text = "Print For Department Id:";
            this.chkBoxPrintForDepartmentId.UseVisualStyleBackColor = true;
            this.chkBoxPrintForDepartmentId.Value = null;
            this.chkBoxPrintForDepartmentId.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintForDepartmentId.Click += new System.EventHandler(this.chkBoxPrintForDepartmentId_Click);
            // 
            // chkBoxPrintSupportingSchedule
            // 
            this.chkBoxPrintSupportingSchedule.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintSupportingSchedule.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintSupportingSchedule.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintSupportingSchedule.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintSupportingSchedule.Location = new System.Drawing.Point(62, 211);
            this.chkBoxPrintSupportingSchedule.Name = "chkBoxPrintSupportingSchedule";
            this.chkBoxPrintSupportingSchedule.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintSupportingSchedule.Size = new System.Drawing.Size(245, 24);
            this.chkBoxPrintSupportingSchedule.TabIndex = 123;
            this.chkBoxPrintSupportingSchedule.Text = "Print Supporting Schedule(s)";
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
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(62, 247);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(178, 24);
            this.chkBoxPrintCoverSheet.TabIndex = 124;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintDisclaimerLetter
            // 
            this.chkBoxPrintDisclaimerLetter.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintDisclaimerLetter.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintDisclaimerLetter.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintDisclaimerLetter.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintDisclaimerLetter.Location = new System.Drawing.Point(61, 283);
            this.chkBoxPrintDisclaimerLetter.Name = "chkBoxPrintDisclaimerLetter";
            this.chkBoxPrintDisclaimerLetter.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintDisclaimerLetter.Size = new System.Drawing.Size(212, 24);
            this.chkBoxPrintDisclaimerLetter.TabIndex = 125;
            this.chkBoxPrintDisclaimerLetter.Text = "Print Disclaimer Letter";
            this.chkBoxPrintDisclaimerLetter.UseVisualStyleBackColor = true;
            this.chkBoxPrintDisclaimerLetter.Value = null;
            this.chkBoxPrintDisclaimerLetter.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxEliminatePercentageSign
            // 
            this.chkBoxEliminatePercentageSign.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxEliminatePercentageSign.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxEliminatePercentageSign.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxEliminatePercentageSign.ForeColor = System.Drawing.Color.Black;
            this.chkBoxEliminatePercentageSign.Location = new System.Drawing.Point(62, 319);
            this.chkBoxEliminatePercentageSign.Name = "chkBoxEliminatePercentageSign";
            this.chkBoxEliminatePercentageSign.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxEliminatePercentageSign.Size = new System.Drawing.Size(247, 24);
            this.chkBoxEliminatePercentageSign.TabIndex = 126;
            this.chkBoxEliminatePercentageSign.Text = "Eliminate Percentage Signs";
            this.chkBoxEliminatePercentageSign.UseVisualStyleBackColor = true;
            this.chkBoxEliminatePercentageSign.Value = null;
            this.chkBoxEliminatePercentageSign.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintPLYearToDate
            // 
            this.chkBoxPrintPLYearToDate.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintPLYearToDate.BorderColor = System.Drawing.Color.Empty;
            this.chkBoxPrintPLYearToDate.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintPLYearToDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintPLYearToDate.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintPLYearToDate.Location = new System.Drawing.Point(61, 139);
            this.chkBoxPrintPLYearToDate.Name = "chkBoxPrintPLYearToDate";
            this.chkBoxPrintPLYearToDate.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintPLYearToDate.Size = new System.Drawing.Size(213, 24);
            this.chkBoxPrintPLYearToDate.TabIndex = 120;
            this.chkBoxPrintPLYearToDate.Text = "Print P &&  L - YTD Only";
            this.chkBoxPrintPLYearToDate.UseVisualStyleBackColor = true;
            this.chkBoxPrintPLYearToDate.Value = null;
            this.chkBoxPrintPLYearToDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.FirstField;
            this.dateEnding.Location = new System.Drawing.Point(252, 105);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(106, 20);
            this.dateEnding.TabIndex = 119;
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
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.Location = new System.Drawing.Point(252, 69);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(106, 20);
            this.dateStarting.TabIndex = 117;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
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
            this.lblReportOptions.Location = new System.Drawing.Point(43, 32);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 131;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(57, 67);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 24);
            this.lblStartingDate.TabIndex = 130;
            this.lblStartingDate.Text = "Enter Starting Date:";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(58, 103);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 24);
            this.lblEndingDate.TabIndex = 129;
            this.lblEndingDate.Text = "Enter Ending Date:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(30, 40);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(370, 355);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 118;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // chkBoxIncludeAccountNumber
            // 
            this.chkBoxIncludeAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxIncludeAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxIncludeAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxIncludeAccountNumber.ForeColor = System.Drawing.Color.Black;
            this.chkBoxIncludeAccountNumber.Location = new System.Drawing.Point(63, 354);
            this.chkBoxIncludeAccountNumber.Name = "chkBoxIncludeAccountNumber";
            this.chkBoxIncludeAccountNumber.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxIncludeAccountNumber.Size = new System.Drawing.Size(247, 24);
            this.chkBoxIncludeAccountNumber.TabIndex = 132;
            this.chkBoxIncludeAccountNumber.Text = "Include Account Number";
            this.chkBoxIncludeAccountNumber.UseVisualStyleBackColor = true;
            this.chkBoxIncludeAccountNumber.Value = null;
            this.chkBoxIncludeAccountNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmPLReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(432, 448);
            this.Controls.Add(this.chkBoxIncludeAccountNumber);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrintForDepartmentId);
            this.Controls.Add(this.chkBoxPrintSupportingSchedule);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.chkBoxPrintDisclaimerLetter);
            this.Controls.Add(this.chkBoxEliminatePercentageSign);
            this.Controls.Add(this.chkBoxPrintPLYearToDate);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPLReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "P & L Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion Component Designer generated code
        #region Control Methods
        /// <summary>
        /// Tints whichever supported control has focus. The combo is tinted through
        /// EditorBackColor, the same property InitializeComponent sets to White.
        /// </summary>
        private void colorBackground_Enter(System.Object sender, System.EventArgs e)
        {
            //..if this control has focus, change color to let user know....this ain't no computer, this a human interface....
            if (sender is C1.Win.C1Input.C1DateEdit)
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
        }//close Function colorBackground_Enter
        /// <summary>
        /// Restores White on the same three control types, undoing colorBackground_Enter.
        /// </summary>
        private void colorBackground_Leave(System.Object sender, System.EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
        }//close Function colorBackground_Leave
        /// <summary>
        /// Picking a starting date from the calendar also fills in the ending date with the last
        /// day of that month, before focus moves on.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            setEndOfMonthDate();
            // SendKeys queues a Tab keystroke to the active window, which moves focus to the next
            // control in tab order.
            SendKeys.Send("{TAB}");  //...go to next tab...
        }
        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");  //...go to next tab...
        }
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // KeyChar 13 is Enter. It acts like closing the calendar, and setting Handled keeps
            // the key from reaching the editor.
            if (e.KeyChar == 13)
            {
                setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        /// <summary>
        /// Ticking the box fills the combo. Unticking clears its text, so the non-empty check and
        /// the department lookup in btnOk_Click are skipped.
        /// </summary>
        private void chkBoxPrintForDepartmentId_Click(object sender, EventArgs e)
        {
            if (chkBoxPrintForDepartmentId.Checked == true)
            {
                cmbDept.Enabled = true;
                initCmbDept();
            }//close if
            else
            {
                cmbDept.Text = string.Empty;
                cmbDept.Enabled = false;
            }//close else
            SendKeys.Send("{TAB}");  //...go to next tab...
        }
        /// <summary>
        /// Returns true or false from the report end date and the year-end close date. When
        /// businessYearEnd is "2" and the end date falls in the current calendar year, the result
        /// is true only if the close date's year is that year or the year before. An end date in
        /// any other year returns true. Otherwise the end date moves to the last day of its month,
        /// and the result is false when that day one year earlier is on or after the close date.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int year = System.DateTime.Now.Year;
            if (glSetup.businessYearEnd == "2")
            {
                if (((DateTime)userOptions.endDate).Year == year)//curr fiscal year
                {
                    if (((DateTime)userOptions.endDate).Year == ((DateTime)glYearEndClose.date).Year)
                        return true;
                    if (((DateTime)userOptions.endDate).Year - 1 == ((DateTime)glYearEndClose.date).Year)
                        return true;
                    else
                        return false;
                }//close if
            }//close if biz in dec
            else//any biz year except dec
            {
                // Example: an end date of March 15 becomes March 31. With a close date of January
                // 31 of the prior year, March 31 a year back is later than the close date, so the
                // method returns false.
                DateTime newDate = new DateTime(((DateTime)userOptions.endDate).Year, ((DateTime)userOptions.endDate).Month, DateTime.DaysInMonth(((DateTime)userOptions.endDate).Year, ((DateTime)userOptions.endDate).Month));
                if (System.DateTime.Compare(newDate.AddYears(-1), (DateTime)glYearEndClose.date) >= 0)
                    return false;
            }//close else
            return true;
        }//close function
       #endregion Control Methods
        #region ButtonControl Methods
        /// <summary>
        /// Checks run in order and stop at the first hard failure. A missing inventory account only
        /// sets hasSetup to false, and the report is still built.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            bool hasSetup = true;
            // Checked before the dates, so an empty GL ROA table stops the print even when the
            // dates are valid.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("A problem occurred either populating the GL ROA table " +
                        "or there is no data in the GL ROA table.",
                        "Termination", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }//close if
            if (!verifyFormEntries()) return;
            //----------------------------------------------------------------------------------
            //_Printing Inventory Statement check..... (if user chooses this report)
            if (glSetup.printInventoryPL == true)
            {
                // Account-type codes looked up in the chart of accounts; each one must return a
                // row.
                int beginningInventory = 8;
                int purchases = 9;
                int endingInventory = 10;
                //...grab other account types
                ChartOfAccountsTable bi = glc.populateCOAbyAcctType(beginningInventory);
                ChartOfAccountsTable p = glc.populateCOAbyAcctType(purchases);
                ChartOfAccountsTable ei = glc.populateCOAbyAcctType(endingInventory);
                // A missing type shows the message but does not return; hasSetup=false is passed
                // on to frmReportPL instead.
                if ((bi == null) || (p == null) || (ei == null))
                {

                    string errorMsg = "An error occurred while creating the P & L " +
                                      "Report - Lumber format.  This format requires the " +
                                      "chart of accounts types be filled in at a minimum for " +
                                      "Beginning Inventory, Purchases, and Ending Inventory.  " +
                                      "Also check to make sure Beginning Inventory, Purchases, " +
                                      "and Ending Inventory are FORMAT 20 type accounts.  " +
                                      "Please correct.";
                    MessageBox.Show(errorMsg,
                        "Missing Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    hasSetup = false;
                }//close
            }//close
            //----------------------------------------------------------------------------------
            //_Check user department entry..... (if user chooses "Print For Department Id:")
            if (depts.Count > 0)
            {
                // Typed text must match a departmentID in depts. After initCmbDept that list holds
                // the ALL row, so "ALL" passes this lookup.
                if (cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (dept == null)  //...combo contains invalid data....
                    {
                        MessageBox.Show("Department to print was not found in departments list.",
                                "Missing or Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return;
                    }
                }
            }
            //----------------------------------------------------------------------------------
            ReportOptions userOptions = new ReportOptions();  //LINQ table
            // Encoded option string, for example "P & LINV" when no box is ticked; see
            // getTheOptionsChosen.
            userOptions.optionsChosen = getTheOptionsChosen();
            userOptions.startDate = convertToDateTime(dateStarting);
            // convertToDateTime needs non-blank dates, and verifyFormEntries has already made sure
            // of that.
            userOptions.endDate = convertToDateTime(dateEnding);
            userOptions.reportName = "P & L Report";
            // specialCase is set only to true here; when the box is unchecked it keeps the
            // ReportOptions default.
            if (chkBoxIncludeAccountNumber.Checked)
                userOptions.specialCase = true;
            if (chkBoxPrintForDepartmentId.Checked)
            {
                if (depts.Count > 0)
                {
                    // -1 marks the ALL row. A found department whose id is 0 leaves idDept unset.
                    if (cmbDept.Text == "ALL")   //...print all choosen....
                        userOptions.idDept = -1;
                    else
                    {
                        MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                        if (dept != null)
                        {
                            if (dept.id != 0)
                                userOptions.idDept = dept.id;  //...user chose a department to print info for....
                        }
                    }
                }  //close if
            }//close if
            //...---------------------------------------------------------------
            //...see if someone closed the books for the end date being printed
            //...---------------------------------------------------------------
            AlneRel au = new AlneRel();
            au.yearEndClose((DateTime)userOptions.endDate);
            // Custom report layout lookup; a null result selects the frmReportPL constructor that
            // takes no layout.
            GLCustomReportInfo reportInfo = au.GetGLCustomReportXmlInfo(0);
            //...send userOptions object and hasSetup (has inventory or not) form value to report viewer
            frmReportPL plReport = null;
            if (reportInfo == null)
                plReport = new frmReportPL(userOptions, hasSetup);
            else
                plReport = new frmReportPL(userOptions, hasSetup, reportInfo);
        }//close function btnOk_Click

        /// <summary>
        /// Wired to the Close button.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }//close function btnCancel_Click
       #endregion ButtonControl Methods
        #endregion Control Method
        /// <summary>
        /// Each click rebuilds the list through initCmbDept and resets the text to ALL, replacing
        /// whatever was typed.
        /// </summary>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
        #region Helper Methods
        /// <summary>
        /// Appends "PL" for year-to-date, then "NP" for no percent signs, to the name passed in.
        /// For example, "SUPP" with only NP ticked becomes "SUPPNP".
        /// </summary>
        private string optionsSelectedForThisReport(string reportName)
        {
            //...all 3 reports allow users to choose to have the "YTD" column printed....
            //...all 3 reports allow the user to have the "%" sign removed....
            //...only PL allows "%" removed.
            //we must add "Print P & L - YTD only" first, because other options won't know about this one...yet....
            string reportOptions = string.Empty;
            //---------------------------------------------------------------------------------------------------
            //...add items choosen for this report
            //---------------------------------------------------------------------------------------------------
            if (chkBoxPrintPLYearToDate.Checked == true)
                reportOptions += "PL";
            if (chkBoxEliminatePercentageSign.Checked == true)
                reportOptions += "NP";
            return reportName + reportOptions;
        }

        /// <summary>
        /// Example: with YTD, supporting schedule and cover sheet ticked, the parts are "P &amp;
        /// LPLINV" + "SUPPPLINV" + "CS", giving "P &amp; LPLINVSUPPPLINVCS". CS and DL always come
        /// last, in that order.
        /// </summary>
        private string getTheOptionsChosen()
        {
            string reportOptions = string.Empty;

            //--first option will always be there, so Version 1 of gl.exe will see it, 
            //  ...and, we will add items to it that we want it not to know about---
            reportOptions = optionsSelectedForThisReport("P & L") + "INV";

            if (chkBoxPrintSupportingSchedule.Checked == true)
            {
                reportOptions = reportOptions + optionsSelectedForThisReport("SUPP") + "INV";
            }

            if (chkBoxPrintCoverSheet.Checked == true)
                reportOptions += "CS";

            if (chkBoxPrintDisclaimerLetter.Checked == true)
                reportOptions += "DL";

            return reportOptions;
        }//close function getTheOptionsChosen
        //..convert the datetime for ease of use....
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;
            // Rebuilding from year, month and day drops the time of day, so dates compare by
            // calendar day. A blank field holds DBNull, which this cast cannot convert, so callers
            // check for blanks first.
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;
            return new DateTime(year, month, day);
        }//close function - convertToDateTime

        //...go to end of month
        private void setEndOfMonthDate()
        {
            // A blank starting date leaves the ending date untouched.
            if (dateStarting.Text == string.Empty)
                return;
            // Parses the displayed text with the current culture rather than reading Value.
            DateTime startDate = Convert.ToDateTime(dateStarting.Text);
            //...put end of month
            int days = DateTime.DaysInMonth(startDate.Year, startDate.Month);
            // DaysInMonth covers month lengths and leap years: February of a leap year ends on the
            // 29th.
            DateTime endMonthDate = new DateTime(startDate.Year, startDate.Month, days);
            dateEnding.Value = endMonthDate;
        }//close function - setEndOfMonthDate
        #endregion Helper Methods
        #region Validation Methods
        //.........................................................................................
        // Validation Functions
        //.........................................................................................
        //...validate dates
        private bool isTheDateValid()
        {
            //...check for blanks
            if (dateStarting.Text == string.Empty)   
            {
                MessageBox.Show("Please enter a starting date.",
                                       "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateStarting.Focus();
                return false;
            }
            if (dateEnding.Text == string.Empty)
            {
                MessageBox.Show("Please enter an ending date.",
                                           "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateEnding.Focus();
                return false;
            }
            //...end after the starting one
            int timeCompare = System.DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));
            // Equal dates compare as 0 and pass, so a one-day range is allowed; only an end date
            // before the start fails.
            if (timeCompare > 0)  //...if positive then endingdate is before startingdate
            {
                MessageBox.Show("Ending date must occur after starting date.",
                                       "Wrong Chronological Order", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateEnding.Focus();
                return false;
            }//close if
            return true;
        }//close function - isTheDateValid

        //...more validations....
        private bool verifyFormEntries()
        {
            // Only the date checks run here; btnOk_Click does its other checks itself.
            if (!isTheDateValid())
                return false;
            return true;
        }//close function - verifyFormEntries
        #endregion Validation Methods
    }
}
