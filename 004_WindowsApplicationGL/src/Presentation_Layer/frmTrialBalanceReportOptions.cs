/*
 * Collects the options for a trial balance report (an as-of date, an optional department and a
 * zero-balance suppression flag) and passes them to the trial balance report form. The constructor
 * builds the controls, loads departments, the year-end close record and GL setup through
 * GLController, then prepares the date field and department combo. The OK click runs its checks in
 * order: report data must exist, a date must be entered, P&L account types are checked (warning
 * only), and a typed department must be on file. It then fills a ReportOptions, runs
 * AlneRel.yearEndClose on the end date and constructs frmReportTrialBalance with it. Shared
 * Enter/Leave handlers tint the focused input, and SendKeys moves focus or opens drop-downs from
 * the keyboard.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmTrialBalanceReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Minimum drop-down column width in pixels; a column is never measured narrower than this,
        /// even when the list is empty.
        /// </summary>
        private const int DEFAULT_WIDTH = 20;

        /// <summary>
        /// Every data load and lookup on this form goes through this controller.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Department list with the "$G_L" entry removed; null until initData runs, then shared by
        /// the combo, the OK checks and the Enter-key lookup.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;
        /// <summary>
        /// Loaded once in initData and read by yearEndClose; its date must be non-null there.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// Its printInventoryPL flag gates the P&amp;L account check in btnOk_Click, and its
        /// businessYearEnd picks the rule in yearEndClose.
        /// </summary>
        private GLSetupTable glSetup;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit dateAsOf;
        private C1.Win.C1Input.C1CheckBox chkBoxSupressZeroBalanceAccounts;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private System.Windows.Forms.Label lblDepartmentId;

        /// <summary>
        /// InitializeComponent must run first because initFormControllers touches the controls, and
        /// initData must precede initFormControllers because depts.Count decides whether the combo
        /// is enabled.
        /// </summary>
        public frmTrialBalanceReportOptions()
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
            // Overrides the designer value so the field starts blank and the user must pick a
            // date.
            dateAsOf.Value = DBNull.Value;

            // With no departments the combo is disabled, and btnOk_Click skips both department
            // checks because they test depts.Count first.
            if (depts.Count == 0)
            {
                this.cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }
        }

        private void initCmbDept()
        {
            // Reloads and refilters rather than reusing the list from initData, so afterwards
            // depts and the combo's DataSource are the same list object.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            cmbDept.DataSource = depts;

            // Hides the bookkeeping columns so the drop-down shows only departmentID and
            // departmentName.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            // Both value and display are departmentID, so cmbDept.Text holds the ID that
            // btnOk_Click and deptEntryFound match against.
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // Measured after DataSource is set so ListCount covers the bound rows; the drop-down
            // width is the sum, and col2Width already includes the scroll bar width.
            int col1Width = getDropDownWidthCol1(this.cmbDept, "departmentID");
            int col2Width = getDropDownWidthCol2(this.cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            cmbDept.DropDownWidth = col1Width + col2Width;

        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Exact, case-sensitive match; only the first "$G_L" entry is removed, and the passed
            // list itself is changed and returned.
            int index = departments.FindIndex(i => i.departmentID == "$G_L");
            if (index != -1) departments.RemoveAt(index);
            return departments;
        }

        //56789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789
        // Purpose      : This routine gets the maximum width of the drop down list control 
        // Passed       : C1.Win.C1List.C1Combo, cmb , the combo box control to get the max width
        // Passed       : string, colName , the name of the widest column dependant upon the text of that column which is what we get maximum width of
        // Returns      : int, the required column width
        // Precondition : None
        // Postcondition: The width value of widest colName element string is returned
        // Calls        : 
        //-- Declare variables that will be local for this function
        public int getDropDownWidthCol1( C1.Win.C1List.C1Combo cmb, string colName )
        {
            // Measures each row's text in the combo's font and keeps the widest, floored at
            // DEFAULT_WIDTH; for widths 14, 35 and 22 it returns 35, and for all-narrow or no rows
            // it returns 20.
            string sItem = string.Empty;
            int iMaxWidth = DEFAULT_WIDTH, iItemWidth = 0;


             for( var iItem = 0; iItem < cmb.ListCount; iItem++ )
             {
                  sItem = cmb.GetItemText( iItem, colName );
                  iItemWidth = TextRenderer.MeasureText ( sItem, cmb.Font ).Width;

                  if( iItemWidth > iMaxWidth ) 
                  {
                      iMaxWidth = iItemWidth;
                  }
             }

             return iMaxWidth;
        }

        //56789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789
        // Purpose      : This routine gets the maximum width of the drop down list control 
        // Passed       : C1.Win.C1List.C1Combo, cmb , the combo box control to get the max width
        // Passed       : string, colName , the name of the widest column dependant upon the text of that column which is what we get maximum width of
        // Returns      : int, the required column width
        // Precondition : None
        // Postcondition: The width value of widest colName element string is returned
        // Calls        : 
        //-- Declare variables that will be local for this function
        public int getDropDownWidthCol2( C1.Win.C1List.C1Combo cmb, string colName )
        {
            // Same measurement as getDropDownWidthCol1, floored at DEFAULT_WIDTH.
            string sItem = string.Empty;
            int iMaxWidth = DEFAULT_WIDTH, iItemWidth = 0;


             for( var iItem = 0; iItem < cmb.ListCount; iItem++ )
             {
                  sItem = cmb.GetItemText( iItem, colName );
                  iItemWidth = TextRenderer.MeasureText ( sItem, cmb.Font ).Width;

                  if( iItemWidth > iMaxWidth ) 
                  {
                      iMaxWidth = iItemWidth;
                  }
             }

             // Adds the system scroll bar width so the last column still fits when the list
             // scrolls past MaxDropDownItems (10); a widest text of 80 with a 17-pixel bar gives
             // 97.
             return iMaxWidth + SystemInformation.VerticalScrollBarWidth;
        }
		
        /// <summary>
        /// Wired to btnClose.Click in InitializeComponent.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private bool isTheDateValid()
        {
            // Only blank text is rejected here; focus returns to the date field so the user can
            // retype.
            if (this.dateAsOf.Text == "")
            {
                MessageBox.Show("Ending Date is not Valid.\nPlease enter the date again.",
                    "Validation error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                this.dateAsOf.Focus();
                return false;
            }
            return true;
        }
 
        /// <summary>
        /// Single place the OK handler calls for entry checks; currently only the date check.
        /// </summary>
        private bool verifyFormEntries()
        {
            if (!isTheDateValid()) return false;
            return true;
        }

        private string getTheOptionsChosen()
        {
            // Stays empty when the box is unchecked; the only non-empty value this form sends is
            // the suppress phrase.
            string optionsString = String.Empty;
            if (this.chkBoxSupressZeroBalanceAccounts.Checked)
            {
                optionsString = "Supress Zero Balances";
            }
            return optionsString;
        }

        /*
         1.) Tabbing from ControlA to ControlB changes appearance of ControlB
         2.) Tabbing from ControlB to ControlC changes appearance of ControlC while 
         	 restoring the appearance of ControlB to it's original appearance. (ControlA's
         	 appearance remains unchanged)
        */
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // The combo is tinted through EditorBackColor, which the designer also sets for its
            // edit area, while the date field uses BackColor.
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
        }

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Restores white, the same starting colour the designer gives the date field and the
            // combo editor.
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

        // 456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789 123456789
        // Purpose      : This routine updates the fiscal and calendar year 
        // Passed       : ReportOptions, userOptions , the options chosen by the user
        // Returns      : bool
        // Precondition : Business year-end determines the fiscal and calendar year-end close process
        // Postcondition: Update if there's justification
        // Calls        : 
        private bool yearEndClose(ReportOptions userOptions)
        {
            // With a "Dec" year-end, an end date in the current year passes only if the last close
            // fell in that year or the year before, and end dates in other years pass; otherwise
            // the end date is pushed to its month end and fails when a year earlier is on or after
            // the last close date.
            int currentYear = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "Dec")
            {
                if (userOptions.endDate.Value.Year == currentYear)
                {

                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year) return true;
                    else if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year) return true;
                    else return false;
                }
            }
            else
            {
                // DaysInMonth picks the last day of the chosen month, so the 15th of February in a
                // leap year becomes the 29th.
                DateTime endingDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month,
                                         DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int diff = System.DateTime.Compare(endingDate.AddYears(-1), glYearEndClose.date.Value);
                // Compare returns zero or more when the shifted month end is on or after the close
                // date, which fails.
                if (diff >= 0)
                return false;
            }

            return true;
        }
        private void dateAsOf_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // After a date is picked from the calendar, a Tab moves focus on to the next control.
            SendKeys.Send("{TAB}");
        }

        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter (13) sends Alt+Down to open the calendar, and Handled stops the key's default
            // processing.
            if (e.KeyChar == 13)
            {
                SendKeys.Send("%{DOWN}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Each failed check returns early, except the P&amp;L account warning, which only informs
        /// and lets the report continue.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {

            //-- Make a first time determination that there is some data to write,
            //-- else spit out a message to that regard
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("No data is available for this report. Please Revise your Report Options.",
                    "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);

                return;
            }

            //-- See if there was any kind of obvious entry error
            if (!verifyFormEntries()) return;
  
            //-- Verify that the chart of accounts has the assigned profit-loss account-type in order for the calculation to occur
            if (glSetup.printInventoryPL)
            {
                // The account-type numbers are the ones named in these comments; each is looked up
                // in the chart of accounts.
                int numExpense = 8;            // Cost of sales
                int numRevenue = 9;            // Revenue/sales
                int numInventories = 10;       // Inventories

                ChartOfAccountsTable cmExpense = glc.populateCOAbyAcctType(numExpense);
                ChartOfAccountsTable cmRevenue = glc.populateCOAbyAcctType(numRevenue);
                ChartOfAccountsTable cmInventories = glc.populateCOAbyAcctType(numInventories);

                // A missing account type shows a message but does not return, so the report still
                // builds.
                if (cmExpense == null || cmRevenue == null || cmInventories == null)
                {
                    String s1 = "The Report Requires that 1.) Inventories 2.) Expense and 3.) Income ";
                    String s2 = "Account-Types are specifically set-up ";
                    String s3 = "in the Chart of Accounts.  Printing the Report for Options Requested will not include the Profit & Loss Amounts.";
                    MessageBox.Show(s1 + s2 + s3, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }

            if (depts.Count > 0)
            {
                // A blank department means no department filter and passes; only typed text is
                // validated.
                if (cmbDept.Text != String.Empty)
                {
                    // Exact, case-sensitive match on departmentID against the filtered list, so
                    // "$G_L" is never accepted.
                    MainDepartmentsTable d1 = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (d1 == null)
                    {
                        MessageBox.Show("The Department Id you chose is not on File." +
                                    "\nPlease re-enter the department ID again.",
                            "Validation error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return;
                    }
                }
            }
            
            ReportOptions userOptions = new ReportOptions();
           
            userOptions.optionsChosen = getTheOptionsChosen();
            // The cast needs Value to hold a DateTime; a blank field was already rejected by
            // isTheDateValid.
            userOptions.endDate = (DateTime)this.dateAsOf.Value;

            if (depts.Count > 0)
            {
                MainDepartmentsTable dept1 = depts.Find(i => i.departmentID == cmbDept.Text);
                if (dept1 != null)
                {
                    // A blank, unmatched or zero id leaves idDept at its default, meaning all
                    // departments.
                    if (dept1.id != 0) userOptions.idDept = dept1.id;
                }
            }
            
            AlneRel u1 = new AlneRel();
            // Year-end processing runs with the chosen end date before the report form is
            // constructed.
            u1.yearEndClose(userOptions.endDate.Value);

            // The report form receives the finished options through its constructor.
            frmReportTrialBalance form2 = new frmReportTrialBalance(userOptions);
        }

        private bool deptEntryFound(string dept)
        {
            // Blank counts as found because the department is optional.
            if (dept.Equals(string.Empty)) return true;
            MainDepartmentsTable d1 = depts.Find(i => i.departmentID == dept);
            if (d1 == null) return false;
            else return true;
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter is swallowed either way; a known or blank ID opens the list, an unknown one
            // shows an error and keeps focus on the combo.
            if (e.KeyChar == 13)
            {
                e.Handled = true;
                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("%{DOWN}");
                }
                else
                {
                    MessageBox.Show("The Department Id you chose is not on File." +
                                    "\nPlease re-enter the department ID again.",
                        "Validation error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                }
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Committing a selection from the list tabs on to the next control.
            SendKeys.Send("{TAB}");
        }

        protected override void Dispose(bool disposing)
        {
            // Releases the designer container's components before the base form cleans up.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds and places the controls and wires every event handler used above; the date value
        /// set here is cleared later by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmTrialBalanceReportOptions));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.dateAsOf = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxSupressZeroBalanceAccounts = new C1.Win.C1Input.C1CheckBox();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblDepartmentId = new System.Windows.Forms.Label();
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
            this.cmbDept.EditorFont = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add((System.Drawing.Image)resources.GetObject("cmbDept.Images"));
            this.cmbDept.Location = new System.Drawing.Point(239, 96);
            this.cmbDept.MatchEntryTimeout = 2000;
            this.cmbDept.MaxDropDownItems = 10;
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
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnClose.Location = new System.Drawing.Point(280, 199);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 126;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnOk.Location = new System.Drawing.Point(164, 199);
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
            this.dateAsOf.Calendar.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 8F);
            this.dateAsOf.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DisplayFormat.EmptyAsNull = true;
            this.dateAsOf.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateAsOf.EditFormat.EmptyAsNull = true;
            this.dateAsOf.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateAsOf.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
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
            // chkBoxSupressZeroBalanceAccounts
            // 
            this.chkBoxSupressZeroBalanceAccounts.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSupressZeroBalanceAccounts.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSupressZeroBalanceAccounts.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.chkBoxSupressZeroBalanceAccounts.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSupressZeroBalanceAccounts.Location = new System.Drawing.Point(67, 132);
            this.chkBoxSupressZeroBalanceAccounts.Name = "chkBoxSupressZeroBalanceAccounts";
            this.chkBoxSupressZeroBalanceAccounts.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSupressZeroBalanceAccounts.Size = new System.Drawing.Size(278, 24);
            this.chkBoxSupressZeroBalanceAccounts.TabIndex = 127;
            this.chkBoxSupressZeroBalanceAccounts.Text = "Suppress Zero Balance Accounts";
            this.chkBoxSupressZeroBalanceAccounts.UseVisualStyleBackColor = true;
            this.chkBoxSupressZeroBalanceAccounts.Value = null;
            this.chkBoxSupressZeroBalanceAccounts.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblReportOptions.Location = new System.Drawing.Point(49, 25);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 132;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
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
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(36, 33);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(354, 154);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 124;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // lblDepartmentId
            // 
            this.lblDepartmentId.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartmentId.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblDepartmentId.Location = new System.Drawing.Point(67, 94);
            this.lblDepartmentId.Name = "lblDepartmentId";
            this.lblDepartmentId.Size = new System.Drawing.Size(166, 24);
            this.lblDepartmentId.TabIndex = 133;
            this.lblDepartmentId.Text = "Department ID";
            // 
            // frmTrialBalanceReportOptions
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
            this.Name = "frmTrialBalanceReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Trial Balance Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

    }
}
