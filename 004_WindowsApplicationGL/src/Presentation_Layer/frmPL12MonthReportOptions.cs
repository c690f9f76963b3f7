/*
 * Collects the ending month and an optional department for the "PP & L Report", checks them, and
 * builds the report form from them. The constructor loads departments (minus SPL), the year-end
 * close record and the GL setup through one GLController. It then clears the date and binds the
 * department combo, or disables it when no departments exist. Enter, Leave, KeyPress and selection
 * handlers steer focus between the date, the combo and the Next button. btnOk_Click runs the
 * checks in order, fills a ReportOptions, and passes it to frmReportPL12Month with or without
 * custom report info.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1List;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmPL12MonthReportOptions : C1RibbonForm
    {
        #region Class Objects
        /// <summary>
        /// Single data-access object for every lookup on this form; it is created before
        /// InitializeComponent so initData can use it straight away.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Department list bound to cmbDept with SPL removed; initCmbDept replaces it on every
        /// Enter press in the combo, and a Count of zero means no department filter applies.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Loaded once in initData and only read by yearEndClose, which needs its date to have a
        /// value.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// Loaded once in initData; btnOk_Click reads printInventoryPL and yearEndClose reads
        /// businessYearEnd.
        /// </summary>
        private GLSetupTable glSetup;
		#endregion Class Objects

        #region Windows Controls
        private System.ComponentModel.IContainer components = null;
        private Label lblDepartmentId;
        private Label lblReportOptions;
        private C1DateEdit dateMonthEnding;
        private C1Combo cmbDept;
        private C1Button btnClose;
        private C1Button btnOk;
        private Label lblEndingMonth;
        private C1InputPanel inputPanelVerifyGLEntriesAccounts;        
        #endregion Windows Controls

        #region Constructor/Destructor
        /// <summary>
        /// The order matters: InitializeComponent creates the controls that initFormControllers
        /// touches, and initData must fill depts before initFormControllers reads depts.Count.
        /// </summary>
        public frmPL12MonthReportOptions()
        {
            //
            // Required for Windows Form Designer support
            //
            this.glc = new GLController();
            this.depts = null;
            this.glYearEndClose = null;
            this.glSetup = null;

            InitializeComponent();
            initData();
            initFormControllers();
        }
        #endregion Constructor/Destructor

        #region Form Event Handler/s
        private void initData()
        {
            this.depts = this.glc.populateMainDepartments();
            // deptSpecialCase removes SPL from the list it is given and returns that same list, so
            // the reassignment keeps the same reference.
            this.depts = deptSpecialCase(this.depts);
            this.glYearEndClose = this.glc.populateGLYearEndClose();
            this.glSetup = this.glc.populateGLSetup();
        }

        private void initFormControllers()
        {            
            // Clears the date set in the designer so the user must choose one; an empty date then
            // fails isTheDateValid when Next is pressed.
            this.dateMonthEnding.Value = DBNull.Value;            

            // With no departments the combo stays unbound and disabled, and btnOk_Click skips all
            // department lookups.
            if (this.depts.Count == 0)
            {
                cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }
        }
             
        /// <summary>
        /// Initialize the Department Combo Controller
        /// </summary>
        private void initCmbDept()
        {
            // Reloads departments on each call, so a press of Enter in the combo picks up the
            // current list; SPL is removed again from the fresh list.
            this.depts = glc.populateMainDepartments();
            this.depts = deptSpecialCase(this.depts);
            this.cmbDept.DataSource = this.depts;
            // The id column is hidden and used as ValueMember, while departmentID is the visible
            // text; every lookup on this form matches cmbDept.Text against departmentID.
            this.cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = AlignHorzEnum.General;
            this.cmbDept.ValueMember = "id";
            this.cmbDept.DisplayMember = "departmentID";
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ExtendRightColumn = true;
            // Widths are measured after DataSource is set because both helpers read the bound
            // rows. Example: widest ID 45px, widest name 120px, scrollbar 17px gives column widths
            // 45 and 137 and a drop-down 182px wide.
            int dropDownWidthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int dropDownWidthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");
            this.cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidthCol1;
            this.cmbDept.Splits[0].DisplayColumns["departmentName"].Width = dropDownWidthCol2;
            this.cmbDept.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;
        }

        /// <summary>
        /// Remove Information that you dont want user to see/select. 
        /// Priky SYSTEM info such as: Split Expense and Split Revenue Cross
        /// Reference Department. 
        /// </summary>
        /// <param name="departments"></param>
        /// <returns></returns>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            //Remove Department with Id: SPL. 
            int idxToRemove = departments.FindIndex(i => i.departmentID == "SPL");
            // FindIndex returns -1 when no department has ID "SPL"; only the first match is
            // removed.
            if (idxToRemove != -(1))
                departments.RemoveAt(idxToRemove);

            return departments;
        }
      
        /// <summary>
        /// Returns the pixel width of the widest text in the column, measured with the combo's
        /// font, with a floor of 20; an empty list returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string sizeStr = string.Empty;
            int maxWidth = 20;
            int strWidth = 0;

            // ListCount counts the bound rows, so the loop measures every department once.
            for (int idx = 0; idx < cmb.ListCount; ++idx)
            {
                string stringDepartmentName = cmb.GetItemText(idx, colName);
                strWidth = TextRenderer.MeasureText(stringDepartmentName, cmb.Font).Width;

                if (strWidth > maxWidth)
                    maxWidth = strWidth;
            }
            return maxWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, but the vertical scroll bar width is added,
        /// since this right-hand column sits beside the scroll bar.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string sizeStr = string.Empty;
            int maxWidth = 20;
            int strWidth = 0;

            for (int idx = 0; idx < cmb.ListCount; ++idx)
            {
                string stringDepartmentName = cmb.GetItemText(idx, colName);
                strWidth = TextRenderer.MeasureText(stringDepartmentName, cmb.Font).Width;

                if (strWidth > maxWidth)
                    maxWidth = strWidth;
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Changes the date from type C1DateEdit/C1Input to type System.DateTime
        /// so the LINQ query will run fast and without exceptions.
        /// </summary>
        /// <param name="date"></param>
        /// <returns></returns>
        private DateTime convertToDateTime(C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            // The cast throws if Value is DBNull, so isTheDateValid must have passed first.
            // Rebuilding from year, month and day drops the time of day, so 15:21 on a date
            // becomes midnight of that date.
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Handles the check boxes and set the text of one combo box. 
        /// </summary>
        /// <returns></returns>
        private string getTheOptionsChosen()
        {
            // A fixed semicolon-separated list that ignores all control state; it is stored
            // unchanged in ReportOptions.optionsChosen.
            string optionsChosen = "Print GL Account Numbers?;Use Mat. Req. Date for Filtering?;Is Department Summary?;Department Totals Break!;Year Totals Break!;Print Account Entries?";

            return optionsChosen;
        }
        
        private bool isTheDateValid()
        {
            // An empty Text stands for a null value here, because the date formats set
            // EmptyAsNull; on failure focus returns to the date so the user can fix it.
            if (this.dateMonthEnding.Text == "")
            {                
                MessageBox.Show("The Ending Date fields cannot be empty."
                                , 
                                "Incorrect Entry"
                                , 
                                MessageBoxButtons.OK
                                , 
                                MessageBoxIcon.Error);
                this.dateMonthEnding.Focus();
                return false;
            }
            return true;
        }
               
        
        /// <summary>
        /// Verify that all information entered by the user is correct.
        /// </summary>
        /// <returns></returns>
        private bool verifyFormEntries()
        {            
            // The date is the only check; department checks happen later in btnOk_Click.
            if (isTheDateValid() == true)
                return true;
            else
                return false;
        }
   
        /// <summary>
        /// Colors the text box after enter the component
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Wired to the Enter event of dateMonthEnding and cmbDept; the combo is coloured
            // through EditorBackColor, which is its edit area colour.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Colors the text box after leaving the component.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Wired to Leave of the same controls; it restores white, the colour set in the
            // designer.
            if(sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        /// <summary>
        /// Allows the user to advance to next control on tab order 
        /// after clossing the date picker control without selecting one.
        /// </summary>
        private void dateMonthEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Moves focus to the next tab stop, which is cmbDept at TabIndex 147, right after the
            // date at 146.
            SendKeys.Send("{TAB}");
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// This event will handle the key press (enter) and will change its
        /// behavior to be just as Tab key.
        /// 
        /// This event is for dateMonthEnding control because wasnt working
        /// setting the form KeyPreview = true;
        /// </summary>
        private void dateMonthEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            // '\r' is the Enter key; Handled = true stops the control's own Enter handling after
            // the simulated Tab.
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// This function will verify if someone else (ANOTHER USER) have close the Year End Close
        /// for the current year before we give him ACCESS to Financial Statement Report. 
        /// 
        /// </summary>
        /// <returns></returns>
        private bool yearEndClose(ReportOptions userOptions)
        {            
            // If businessYearEnd is "Non Calendar", only end dates in the current year are
            // checked: they pass if the close date falls in the same year or the year before. End
            // dates in any other year fall through to true.
            int currYear = DateTime.Today.Year;

            if (this.glSetup.businessYearEnd == "Non Calendar")
            {
                #region Calendar Year Approach
                if (userOptions.endDate.Value.Year == currYear)
                {
                    if (userOptions.endDate.Value.Year == this.glYearEndClose.date.Value.Year)
                        return true;
                    else if (userOptions.endDate.Value.Year - 1 == this.glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
                #endregion Calendar Year Approach
            }
            else
            {
                #region Fiscal Year Approach
                // Last day of the chosen month; for a June pick this is June 30 of that year.
                DateTime dateTemp = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, 
                                                 System.DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));

                // The end of month is moved back one year and compared with the close date.
                // Example: close date June 30 last year with June this year gives result 0, so the
                // method returns false; any close date later than that returns true.
                int result = System.DateTime.Compare(dateTemp.AddYears(-1), this.glYearEndClose.date.Value);

                if (result >= 0)
                    return false;
                #endregion Fiscal Year Approach
            }//End else 1
                return true;
        }//End func.

        private void btnOk_Click(object sender, EventArgs e)
        {
            bool printWarningMsg = true;

            // Stops before any form checks when the controller reports no data for the report.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("There is not enough data to create the report."
                                , 
                                "Missing Information"
                                , 
                                MessageBoxButtons.OK
                                , 
                                MessageBoxIcon.Error);
                return;
            }

            if (!verifyFormEntries())
                return;

            //Verify that If we are using PL INVENTORY, both GL Accounts are in the Chart of Accounts. 
            if (this.glSetup.printInventoryPL == true)
            {

                //Fixed account type Ids of the accounts required for the PL Inventory.
                int paccod = 8;
                int paccoP = 9;
                int paccoL = 10;

                // A null result for any of the three account types shows the message and clears
                // printWarningMsg, but the report is still built; the flag is passed to the report
                // form.
                ChartOfAccountsTable coa1 = glc.populateCOAbyAcctType(paccod);
                ChartOfAccountsTable coa2 = glc.populateCOAbyAcctType(paccoP);
                ChartOfAccountsTable coa3 = glc.populateCOAbyAcctType(paccoL);

                if (coa1 == null || coa2 == null || coa3 == null)
                {
                    string str1 = "Your Accounting System requires that the three following accounts";
                    string str2 = "have to be part of the Chart of Accounts. You will not be able to generate";
                    string str3 = "PP & L Report due to compatibility with other third party applications.";
                    MessageBox.Show(                                    
                                    str1 + str2 + str3 
                                    , 
                                    "Incorrect Entries"
                                    , 
                                    MessageBoxButtons.OK
                                    , 
                                    MessageBoxIcon.Error);
                    printWarningMsg = false;                    
                }//End if
            }//End if

            // Empty combo text means no department filter; non-empty text must exactly match a
            // departmentID (case-sensitive), or the click is aborted and focus returns to the
            // combo.
            if (this.depts.Count > 0)
            {                
                if (this.cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable dept = depts.Find(i => i.departmentID == this.cmbDept.Text);

                    if (dept == null)
                    {
                        MessageBox.Show("ERROR:\n\nYou have not entered a Valid Department Name."
                                        , 
                                        ""
                                        , 
                                        MessageBoxButtons.OK
                                        , 
                                        MessageBoxIcon.Error);
                        this.cmbDept.Focus();
                        return;
                    }//End if
                }//End if
            }//End if

            ReportOptions userOptions = new ReportOptions();
            userOptions.optionsChosen = getTheOptionsChosen();

            // The date was verified non-empty by verifyFormEntries above, so the cast inside
            // convertToDateTime has a value.
            userOptions.endDate = this.convertToDateTime(dateMonthEnding);
            userOptions.reportName = "PP & L Report";

            //If there is at least one department in the collection search for it. 
            if (this.depts.Count > 0)
            {
                // Repeats the lookup done in the check; idDept is set only for a found department
                // whose id is not 0, otherwise it keeps the ReportOptions default.
                MainDepartmentsTable dept = this.depts.Find(i => i.departmentID == this.cmbDept.Text);
                
                if(dept != null)
                {
                    //If the department is not the default lets store its Id.
                    if(dept.id != 0)
                    userOptions.idDept = dept.id;
                }                
            }//End if 0

            //Lets verify that nobody has close the year End Close for the current year
            //before produce the report.            
            AlneRel ameUtil = new AlneRel();
            ameUtil.yearEndClose(userOptions.endDate.Value);

            GLCustomReportInfo customReport = ameUtil.GetGLCustomReportXmlInfo(3);

            frmReportPL12Month report = null;

            // Without custom report info the two-argument constructor is used; otherwise the info
            // is handed to the report form as well.
            if (customReport == null)
            {
                report = new frmReportPL12Month(userOptions, printWarningMsg);
            }
            else
            {                
                report = new frmReportPL12Month(userOptions, printWarningMsg, customReport);
            }
        }

        /// <summary>
        /// Checks typed or picked combo text against the loaded departments: with no match it
        /// clears the text and keeps focus in the combo, with a match it moves focus to Next.
        /// </summary>
        private void cmbDeptHandler()
        {
            MainDepartmentsTable dept = null;

            /* Department not empty - After entering/selecting information 
             * in the Dept. controller lest verify that the department entered/selected 
             * by the user is correct.
             */
            dept = depts.Find(i => i.departmentID == this.cmbDept.Text);

            // The lookup matches departmentID exactly, so text that differs only in case is
            // treated as not found.
            if (dept == null)
            {
                MessageBox.Show("The Department entered was not found, please select one from the browser or press button Browse."
                                , 
                                "Department Not Found"
                                , 
                                MessageBoxButtons.OK
                                , 
                                MessageBoxIcon.Error);
                this.cmbDept.Text = String.Empty;
                this.cmbDept.Focus();
            }//End if
            else
            {
                // Writes back the matched departmentID so the text shown is exactly the stored ID.
                this.cmbDept.Text = dept.departmentID;

                //Move the control to the next control on the tab order.
                this.btnOk.Focus();
            }
        }//End func

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            /* This event will handle the key when enter is pressed. 
             * Just as Tab once pressed.
             */
            if (e.KeyChar == '\r')
            {
                // Rebinds the combo with a fresh list before the text is checked, so
                // cmbDeptHandler matches against current departments.
                initCmbDept();

                if (depts.Count == 0)
                {
                    btnOk.Focus();
                }
                else
                {
                    // Empty text opens the list for picking; otherwise the typed text is checked.
                    if (this.cmbDept.Text == "")
                        this.cmbDept.OpenCombo();
                    else
                        cmbDeptHandler();
                }                
                // Stops the Enter key from reaching the combo's own handling.
                e.Handled = true;
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // A committed selection with text is checked the same way as Enter; with no text focus
            // simply moves on.
            if (this.cmbDept.Text != "")
                cmbDeptHandler();
            else
            {
                SendKeys.Send("{TAB}");
            }
        }
        #endregion Form Event Handler/s

        #region Dispose

        /// <summary>
        /// Disposes the designer's component container as well as the form; components may be null
        /// when the designer added no components.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #endregion

        #region Windows Form Designer generated code

        /// <summary>
        /// Designer-built layout; it also wires every event handler in this form, including
        /// btnClose to btnCancel_Click and btnOk to btnOk_Click. The date value set here is cleared
        /// by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPL12MonthReportOptions));
            this.lblDepartmentId = new System.Windows.Forms.Label();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.dateMonthEnding = new C1.Win.C1Input.C1DateEdit();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.lblEndingMonth = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.dateMonthEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // lblDepartmentId
            // 
            this.lblDepartmentId.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartmentId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartmentId.Location = new System.Drawing.Point(57, 97);
            this.lblDepartmentId.Name = "lblDepartmentId";
            this.lblDepartmentId.Size = new System.Drawing.Size(130, 24);
            this.lblDepartmentId.TabIndex = 153;
            this.lblDepartmentId.Text = "Department: ";
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(38, 30);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 152;
            this.lblReportOptions.Text = "Report Options";
            // 
            // dateMonthEnding
            // 
            this.dateMonthEnding.AutoSize = false;
            this.dateMonthEnding.BackColor = System.Drawing.Color.White;
            this.dateMonthEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateMonthEnding.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateMonthEnding.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateMonthEnding.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateMonthEnding.CustomFormat = "MMMM yyyy";
            this.dateMonthEnding.DisplayFormat.CustomFormat = "Y" +
                "yyyy-MM-dd";
            this.dateMonthEnding.DisplayFormat.EmptyAsNull = true;
            this.dateMonthEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateMonthEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateMonthEnding.EditFormat.CustomFormat = "yyyy-MM-dd";
            this.dateMonthEnding.EditFormat.EmptyAsNull = true;
            this.dateMonthEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateMonthEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateMonthEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateMonthEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateMonthEnding.Location = new System.Drawing.Point(286, 66);
            this.dateMonthEnding.Name = "dateMonthEnding";
            this.dateMonthEnding.Size = new System.Drawing.Size(87, 20);
            this.dateMonthEnding.TabIndex = 146;
            this.dateMonthEnding.Tag = null;
            this.dateMonthEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateMonthEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None;
            this.dateMonthEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateMonthEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateMonthEnding_DropDownClosed);
            this.dateMonthEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateMonthEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateMonthEnding_KeyPress);
            this.dateMonthEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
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
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbDept.Location = new System.Drawing.Point(286, 101);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(87, 20);
            this.cmbDept.TabIndex = 147;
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
            this.btnClose.Location = new System.Drawing.Point(292, 162);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 149;
            this.btnClose.Text = "Cancel";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(176, 162);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 148;
            this.btnOk.Text = "&Next >>";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // lblEndingMonth
            // 
            this.lblEndingMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingMonth.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingMonth.Location = new System.Drawing.Point(56, 64);
            this.lblEndingMonth.Name = "lblEndingMonth";
            this.lblEndingMonth.Size = new System.Drawing.Size(266, 24);
            this.lblEndingMonth.TabIndex = 151;
            this.lblEndingMonth.Text = "Give the Ending Date for the Report:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(33, 40);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(369, 108);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 150;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // frmPL12MonthReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(434, 216);
            this.Controls.Add(this.lblDepartmentId);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.dateMonthEnding);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblEndingMonth);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPL12MonthReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "PP & L Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.dateMonthEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
