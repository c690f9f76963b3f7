/*
 * Collects an ending month and a department choice, builds a ReportOptions object from them and
 * passes it to a new frmReportPL12MonthNew. The constructor loads departments, the year-end close
 * record and setup data through GLController, then fills the department combo. The combo gets
 * three pseudo entries ahead of the real departments, and the unassigned department is removed.
 * The key and selection handlers check the combo text against the depts list as the user moves
 * between fields, and the OK handler repeats those checks before turning the choice into a
 * department id. The depts field is shared state: initCmbDept replaces it, and every later lookup
 * searches that replaced list.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using System.Drawing;
using System.Linq.Expressions;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmPL12MonthReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Controller used for every data load and for the empty-data check in btnOk_Click.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Department rows shown in the combo; after initCmbDept it also holds the three pseudo
        /// rows, so lookups by department ID match them too.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        private GLYearEndCloseTable glYearEndClose;
        private GLSetupTable glSetup;

        public frmPL12MonthReportOptionsNew()
        {
            glc = new GLController();
            depts = null;
            glYearEndClose = null;
            glSetup = null;

            // InitializeComponent must run first because initFormControllers writes to controls it
            // creates; initData must run before initFormControllers, which reads depts.Count.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        private void initData()
        {
            // The count tested in initFormControllers is taken after the unassigned department is
            // removed, so a database holding only that department disables the combo.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        
        private void initFormControllers()
        {
            // Clears the designer's preset value so the date starts empty and isTheDateValid
            // forces the user to pick a month.
            dateMonthEnding.Value = DBNull.Value;

            if (depts.Count == 0)
            {
                // When the combo stays disabled and unfilled, its text remains empty and
                // btnOk_Click maps that to idDept 0.
                cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }
        }

        

        /// <summary>
        /// Reloads departments instead of reusing depts, so calling this again (as cmbDept_KeyPress
        /// does) never stacks a second set of pseudo rows onto the list.
        /// </summary>
        private void initCmbDept() {
            MainDepartmentsTable newRow = null;

            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            newRow = new MainDepartmentsTable();
            newRow.departmentID = VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.ALL_DEPARTMENTS;
            newRow.departmentName = VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.ALL_DEPARTMENTS_DISPLAY_PL;
            // The pseudo rows go in at indexes 0, 1 and 2 ahead of the real departments, so
            // SelectedIndex 0 below makes the all-departments entry the default.
            depts.Insert(0, newRow);

            newRow = new MainDepartmentsTable();
            newRow.departmentID = VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.PER_DEPARTMENT;
            newRow.departmentName = VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.PER_DEPARTMENT_DISPLAY_PL;
            depts.Insert(1, newRow);

            newRow = new MainDepartmentsTable();
            newRow.departmentID = VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.BALANCE_SHEET;
            newRow.departmentName = VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.BALANCE_SHEET_DISPLAY;
            depts.Insert(2, newRow);

            cmbDept.DataSource = depts;

            cmbDept.Splits[0].DisplayColumns[VariousMethodsAndFunctions.Attributes.ID].Visible = false;
            cmbDept.Splits[0].DisplayColumns[VariousMethodsAndFunctions.Attributes.COLUMN_1].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Left;
            // Value and display member are both the department ID, so cmbDept.Text holds an ID,
            // which is what btnOk_Click compares with the special-case constants and searches for
            // in depts.
            cmbDept.ValueMember = VariousMethodsAndFunctions.Attributes.DEPARTMENT_ID;
            cmbDept.DisplayMember = VariousMethodsAndFunctions.Attributes.DEPARTMENT_ID;
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Widths must be measured after DataSource is set, because the helpers read rows back
            // through the combo's ListCount and GetItemText.
            int width1 = getDropDownWidthCol1(cmbDept, VariousMethodsAndFunctions.Attributes.COLUMN_1);
            int width2 = getDropDownWidthCol2(cmbDept, VariousMethodsAndFunctions.Attributes.COLUMN_2);
            
            cmbDept.Splits[0].DisplayColumns[VariousMethodsAndFunctions.Attributes.COLUMN_1].Width = width1;
            cmbDept.Splits[0].DisplayColumns[VariousMethodsAndFunctions.Attributes.COLUMN_2].Width = width2;
            
            cmbDept.DropDownWidth = width1 + width2;
            cmbDept.SelectedIndex = 0;
        }


        /// <summary>
        /// Works on the list passed in and returns the same instance; FindIndex finds only the
        /// first match, so at most one unassigned row is removed.
        /// </summary>
        private List<WindowsApplication_GL.Business_Layer.MainDepartmentsTable> deptSpecialCase(List<WindowsApplication_GL.Business_Layer.MainDepartmentsTable> departments) 
        {     
            int index = departments.FindIndex(i => i.departmentID == WindowsApplication_GL.VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.UNASSIGNED_DEPART);
            
            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }


        /// <summary>
        /// Returns the widest rendered text in the column, measured with the combo's font, with a
        /// floor of 20 pixels; if the widest entry measures 75 pixels the result is 75, and an
        /// empty list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName) 
        {
            string sRow = string.Empty;
            int maxWidth = 20;
            int tempWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                sRow = cmb.GetItemText(i, colName);
                tempWidth = TextRenderer.MeasureText(sRow, cmb.Font).Width;

                if (tempWidth > maxWidth)
                    maxWidth = tempWidth;
            }

            return maxWidth;
        }


        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName) 
        {
            string sRow = string.Empty;
            int maxWidth = 20;
            int tempWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                sRow = cmb.GetItemText(i, colName);
                tempWidth = TextRenderer.MeasureText(sRow, cmb.Font).Width;

                if (tempWidth > maxWidth)
                    maxWidth = tempWidth;
            }

            // Same measurement as getDropDownWidthCol1, plus room for the list's vertical scroll
            // bar; a widest entry of 75 pixels with a 17-pixel scroll bar gives 92.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }


        /// <summary>
        /// Keeps only the year and month of the chosen date and moves it to the last day of that
        /// month; a February in a leap year gives day 29. Callers must have checked that the date
        /// is not empty first, as btnOk_Click does.
        /// </summary>
        private DateTime convertToDateTime(C1DateEdit date)
        {   
            int year = 0;
            int month = 0;
            int day = 0;

            //get the year entered by user and convert it into a "usable" DateTime
            year = Convert.ToDateTime(date.Value).Year;
            month = Convert.ToDateTime(date.Value).Month;
            day = DateTime.DaysInMonth(year, month);
            return new DateTime(year, month, day);
        }


        
        private string getTheOptionsChosen()
        {
            // Always returns the same option; it is the only value ever written to optionsChosen.
            return VariousMethodsAndFunctions.Navigation.REPORT_NEW;
        }


        private bool isTheDateValid()
        {
            // An empty Text means no month was chosen, since the field starts cleared and
            // EmptyAsNull is set in the designer.
            if (dateMonthEnding.Text == "")
            {
                MessageBox.Show("Please enter an ending date.", "response", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateMonthEnding.Focus();
                return false;
            }

            return true;
        }


        private bool verifyFormEntries()
        {
            // The date is the only entry checked here; the department text is checked separately
            // in btnOk_Click.
            if (isTheDateValid())
                return true;
            else
                return false;
        }


        //
        //EVENTS
        //

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Highlights the control that has focus. The combo uses EditorBackColor because that
            // property colors its edit area.
            if (sender is C1DateEdit) 
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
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


        /// <summary>
        /// Restores white, which matches the starting colors set in the designer for the date field
        /// and the combo editor.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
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


        private void dateMonthEnding_DropDownClosed(
          object sender, DropDownClosedEventArgs e)
        {
            // Picking a month from the calendar moves focus to the next control, as if Tab had
            // been pressed.
            SendKeys.Send("{TAB}");
        }

        
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }


        private void dateMonthEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter acts like Tab; setting Handled stops the Enter key from reaching the date
            // control.
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }


        /// <summary>
        /// With a "12-31" year end this returns false only when the end date is in the current year
        /// Y and the close date is in neither Y nor Y-1; end dates in other years fall through to
        /// true. For any other year end, the month-end of the end date is moved back one year and
        /// compared with the close date: on or after it gives false, before it gives true.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions) {
            int currentYear = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "12-31")
            { 
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;

                    if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;
                
                    return false;
                }
            }
            else
            {
                DateTime tmpEndDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month)); 
                
                int result = DateTime.Compare(tmpEndDate.AddYears(-1), glYearEndClose.date.Value);
                if (result >= 0)
                {
                    return false;
                }
            }

            return true;
        }
        


        //OK BUTTON
        private void btnOk_Click(object sender, EventArgs e)
        {
            bool process = true;

            // Stops before any other check when the controller reports no data for the report.
            if (glc.glRoaEmpty()) {
                MessageBox.Show(VariousMethodsAndFunctions.Messages.ROA_EMPTY,
                    "sorry", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            if (!verifyFormEntries())
                return;

             
            // Loads the accounts for types 8, 9 and 10. If any of them is missing, a message is
            // shown and process is set to false, but the report form is still built with that
            // flag.
            if (glSetup.printInventoryPL) 
            {
                int inventory = 8;
                int sales = 9;
                int cogs = 10;

                ChartOfAccountsTable coaInv = glc.populateCOAbyAcctType(inventory);
                ChartOfAccountsTable coaSales = glc.populateCOAbyAcctType(sales);
                ChartOfAccountsTable coaCogs = glc.populateCOAbyAcctType(cogs);

                // there needs to be an Inventory and a Sales account each in order to print Cost of Goods Sold
                if(coaInv == null || coaSales == null || coaCogs == null) {
                    String description = "You must have the Inventory, Sales, and Cost of Goods accounts assigned under Accounts Setup "; 
                    String description2 = "in order to print the Cost of Goods on the G&L Statements.  Unfortunately you have one or more of ";
                    String description3 = "these special accounts missing.";

                    MessageBox.Show(description + description2 + description3, "dang", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    process = false;
                }
 
            }
            
            if (depts.Count > 0) {
                if (cmbDept.Text != string.Empty) {
                    // Searches the rebuilt list, so pseudo entries such as the all-departments ID
                    // pass this check along with real department IDs.
                    MainDepartmentsTable row = depts.Find(i => i.departmentID == cmbDept.Text);

                    if (row == null)
                    {
                        MessageBox.Show("Incorrect selection.  Please try again or select from the drop down.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        cmbDept.Focus();
                        return;
                    }
                }
            }

            string optionsChosen = getTheOptionsChosen();

            ReportOptions userOptions = new ReportOptions();
            userOptions.optionsChosen = optionsChosen;
            userOptions.endDate = convertToDateTime(dateMonthEnding);
            userOptions.reportName = VariousMethodsAndFunctions.Reports.STATEMENT_OF_REVENUES_AND_EXPENSES;

            // Empty text and the all-departments entry both give 0, the balance-sheet entry gives
            // -2, per-department gives -1, and a real department gives its row id. If no row
            // matches, idDept keeps the value ReportOptions starts with.
            if (cmbDept.Text.Equals(string.Empty) || cmbDept.Text.Equals(VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.ALL_DEPARTMENTS))
            {
                userOptions.idDept = 0;
            }
            else if(cmbDept.Text == VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.BALANCE_SHEET)
            {
                userOptions.idDept = -2;
            }
            else if (cmbDept.Text.Equals(VariousMethodsAndFunctions.specialCasesDepartmentAndAccounts.PER_DEPARTMENT)) 
            {
                userOptions.idDept = -1;
            }
            else 
            {
                MainDepartmentsTable deptRow = depts.Find(i => i.departmentID == cmbDept.Text);
                
                if (deptRow != null)
                {
                    userOptions.idDept = deptRow.id;  
                }
            }  

            AlneRel alneRel = new AlneRel();
            
            // Called with the end date after it has been moved to the last day of its month.
            alneRel.yearEndClose(userOptions.endDate.Value);

            GLCustomReportInfo glCustomInfo = alneRel.GetGLCustomReportXmlInfo(3); 
            frmReportPL12MonthNew frmReport = null;
            // The custom report info is passed on only when one was returned; otherwise the
            // shorter constructor is used.
            if (glCustomInfo == null)
                frmReport = new frmReportPL12MonthNew(userOptions, process);
            else
                frmReport = new frmReportPL12MonthNew(userOptions, process, glCustomInfo);
        }





        /// <summary>
        /// A match puts the row's ID back into the text and moves focus to OK; no match shows a
        /// message, clears the text and returns focus to the combo.
        /// </summary>
        private void cmbDeptHandler()
        {
            MainDepartmentsTable row = null;

            row = depts.Find(i => i.departmentID == cmbDept.Text);

            if (row != null)
            {
                cmbDept.Text = row.departmentID;
                btnOk.Focus();
            }
            else
            {
                MessageBox.Show("Incorrect selection.  Please try again or select from the drop down.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                cmbDept.Text = string.Empty;
                cmbDept.Focus();
            }
        }


        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // The list is rebuilt here; the typed text is put back before it is checked.
                string typedText = cmbDept.Text;
                initCmbDept();
                cmbDept.Text = typedText;
                
                if (depts.Count != 0)
                {
                    // Empty text after Enter opens the list so the user can choose, instead of
                    // checking the empty text.
                    if (cmbDept.Text == "")
                         cmbDept.OpenCombo();
                    else
                        cmbDeptHandler();
                }
                else 
                {
                    btnOk.Focus();
                }

                e.Handled = true;
            }
        }


        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Empty text after a committed selection moves focus onward instead of showing the
            // error message from cmbDeptHandler.
            if (cmbDept.Text != "")
                cmbDeptHandler();
            else {
                SendKeys.Send("{TAB}");
            }
        }                
    }
}
