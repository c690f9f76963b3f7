/*
 * Collects the dates and print options for a budget comparative report, then opens the report form
 * with them. The constructor creates the controller, loads the department, year-end close and
 * setup records, and blanks both dates so the user must enter them. Picking a starting date fills
 * the ending date with the last day of that month. Ticking the department box loads the combo with
 * an "All Departments" row first. OK runs its checks in a fixed order (report of accounts, dates,
 * inventory accounts, department), and only then builds a ReportOptions object and hands it, with
 * any custom lines, to the report form.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBudgetComparativeReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Data access object used by every load and check in the form; it must exist before
        /// initData runs.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Department list with any "999" entry removed. Its Count decides whether the department
        /// controls can be used, and initCmbDept replaces it with a freshly loaded list that also
        /// holds the "000" row.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// Setup record loaded once at construction; btnOk_Click reads printInventoryPL from it.
        /// </summary>
        private GLSetupTable glSetup;

       
        /// <summary>
        /// Order matters here: initData must fill depts before initFormControllers reads its Count,
        /// and InitializeComponent must create the controls before their values are set.
        /// </summary>
        public frmBudgetComparativeReportOptions()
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
        /// Loads all form data through glc in one pass, and is called only from the constructor.
        /// </summary>
        private void initData()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            // Setting DBNull leaves both date edits empty, so their Text is "" and isTheDateValid
            // blocks OK until the user enters dates.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;
            // With no departments the department option stays off, so btnOk_Click never validates
            // or assigns a department.
            if (depts.Count == 0)
            {
                chkBoxPrintForDepartmentId.Enabled = false;
                cmbDept.Enabled = false;
            }
        }

        /// <summary>
        /// Rebuilds the combo from a fresh load each time, so the "000" row inserted at index 0
        /// appears only once even when the box is ticked repeatedly.
        /// </summary>
        private void initCmbDept()
        {
            MainDepartmentsTable mdt = null;
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            mdt = new MainDepartmentsTable();
            mdt.departmentID = "000";
            mdt.departmentName = "All Departments";
            depts.Insert(0, mdt);
            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["description"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentName";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // Widths are measured after DataSource is set, because the helpers walk cmb.ListCount
            // rows; the drop-down width is the sum of both column widths.
            int widthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int widthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = widthCol1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = widthCol2;
            cmbDept.DropDownWidth = widthCol1 + widthCol2;
            // Text is set to the "000" ID, which the "All Departments" check in btnOk_Click
            // compares against.
            cmbDept.Text = depts[0].departmentID;
        }

        /// <summary>
        /// Removes only the first entry whose ID is "999" and returns the same list it was given,
        /// changed in place. A list without that entry, or an empty list, comes back untouched.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int indx = departments.FindIndex(i => i.departmentID == "999");
            if (indx != -1) departments.RemoveAt(indx);
            return departments;
        }

        /// <summary>
        /// Returns the widest rendered text in the column across all rows, with a floor of 20
        /// pixels, plus the vertical scroll bar width. For example, a widest value of 85 pixels and
        /// a 17-pixel scroll bar give 102, and an empty list gives 20 plus the scroll bar.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string displayRestriction = string.Empty;
            int width = 20;
            int currentWidth = 0;

            for (int j = 0; j < cmb.ListCount; j++)
            {
                string displayValue = cmb.GetItemText(j, colName);
                currentWidth = TextRenderer.MeasureText(displayValue, cmb.Font).Width;
                if (currentWidth > width)
                {
                    width = currentWidth;
                }
            }

            return width + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, applied here to the name column.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string displayRestriction = string.Empty;
            int width = 20;
            int currentWidth = 0;

            for (int j = 0; j < cmb.ListCount; j++)
            {
                string displayValue = cmb.GetItemText(j, colName);
                currentWidth = TextRenderer.MeasureText(displayValue, cmb.Font).Width;
                if (currentWidth > width)
                {
                    width = currentWidth;
                }
            }

            return width + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Drops the time of day, so dates compare by day only. The edit must hold a DateTime: on
        /// an empty edit the nullable is null and reading Value throws, which is why callers check
        /// Text first.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;
            year = (date.Value as DateTime?).Value.Year;
            month = (date.Value as DateTime?).Value.Month;
            day = (date.Value as DateTime?).Value.Day;
            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Sets the ending date to the last day of the starting date's month using DaysInMonth. A
        /// start anywhere in April gives April 30, and a start in February of a leap year gives the
        /// 29th. Does nothing while the starting date is empty.
        /// </summary>
        private void setEndOfMonthDate()
        {
            if (dateStarting.Text == "") return;
            DateTime fromDate = Convert.ToDateTime(dateStarting.Text);
            int days = DateTime.DaysInMonth(fromDate.Year, fromDate.Month);
            DateTime toDate = new DateTime(fromDate.Year, fromDate.Month, days);
            dateEnding.Value = toDate;
        }

        /// <summary>
        /// Starts from a fixed base code, then appends "i" for the cover sheet and "f" for the
        /// disclaimer letter, in that order. With both boxes ticked, the result is the base
        /// followed by "if".
        /// </summary>
        private string getTheOptionsChosen()
        {
            string optionsChosen = string.Empty;
            string printingLandscape = string.Empty;

            optionsChosen = "ag7sgf";
            if (chkBoxPrintCoverSheet.Checked)
            {
                optionsChosen = optionsChosen + "i";
            }
            if (chkBoxPrintDisclaimerLetter.Checked)
            {
                optionsChosen = optionsChosen + "f";
            }
            return optionsChosen;
        }

        /// <summary>
        /// Checks run in order and stop at the first failure, which shows a message and moves focus
        /// to the field to fix. Equal dates pass because Compare returns 0; only a start later than
        /// the end is rejected.
        /// </summary>
        private bool isTheDateValid()
        {
            if (dateStarting.Text == "")
            {
                MessageBox.Show("Please enter a starting date.", "CaldeNex - General Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateStarting.Focus();
                return false;
            }
            if (dateEnding.Text == "")
            {
                MessageBox.Show("Please enter an ending date.", "CaldeNex - General Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return false;
            }
            // The Text checks above come first so that convertToDateTime is never handed an empty
            // edit.
            int compDateResult = DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));

            if (compDateResult > 0)
            {
                MessageBox.Show("The date entered is not valid. Please enter a starting date that's earlier than the ending date.", "CaldeNex - General Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return false;
            }

            return true;
        }

        /// <summary>
        /// The validation gate used by btnOk_Click; the dates are the only entries it checks.
        /// </summary>
        private bool verifyFormEntries()
        {
            // validateing the dates
            if (isTheDateValid()) return true;
            return false;
        }

        /// <summary>
        /// Shared Enter handler for the date edits and the department combo. The combo is coloured
        /// through EditorBackColor rather than BackColor.
        /// </summary>
        private void colorBackground_Enter(Object sender, EventArgs e)
        {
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

        /// <summary>
        /// Restores white on Leave, pairing with colorBackground_Enter for the same control types.
        /// </summary>
        private void colorBackground_Leave(Object sender, EventArgs e)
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
        /// A calendar pick on the starting date fills the ending date first, then the queued Tab
        /// moves focus to the next control.
        /// </summary>
        private void dateStarting_DropDownClosed(Object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            setEndOfMonthDate();
            SendKeys.Send("{Tab}");
        }

        private void dateEnding_DropDownClosed(Object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{Tab}");
        }

        /// <summary>
        /// Enter acts like a calendar pick: it fills the end of month and moves on with Tab.
        /// Marking the key handled stops the Enter character from being processed further.
        /// </summary>
        private void dateStarting_KeyPress(Object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                setEndOfMonthDate();
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        private void dateEnding_KeyPress(Object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Ticking enables and reloads the combo, leaving "000" selected. Unticking clears Text, so
        /// btnOk_Click skips department validation and never assigns idDept.
        /// </summary>
        private void chkBoxPrintForDepartmentId_Click(Object sender, EventArgs e)
        {
            if (chkBoxPrintForDepartmentId.Checked)
            {
                cmbDept.Enabled = true;
                initCmbDept();
            }
            else
            {
                cmbDept.Text = string.Empty;
                cmbDept.Enabled = false;
            }
            SendKeys.Send("{Tab}");
        }

        private bool yearEndClose(ReportOptions userOptions)
        {
            int currentYear = DateTime.Today.Year;
            if (glSetup.businessYearEnd == "Jan-Dec") // yearly fiscal year
            {
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    // check first if the dates are the same
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year) return true;
                    if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year) return true;

                    return false;
                }
            }
            else // monthly fiscal year
            {
                // determining the last day of the month
                DateTime toDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));

                int compareresult = DateTime.Compare(toDate.AddYears(-1), glYearEndClose.date.Value);

                if (compareresult >= 0) return false;
            }


            return true;
        }

        /// <summary>
        /// Runs its checks in order and returns at the first one that blocks: report of accounts
        /// missing, bad dates, or an unknown department. Missing inventory account types only warn,
        /// and the report form then receives printingLandscape as false.
        /// </summary>
        private void btnOk_Click(Object sender, EventArgs e)
        {
            bool printingLandscape = true;
            // first make sure the GL report of accounts is set up
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("Please first setup the GL Report of Accounts.", "CaldeNex - General Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            if (!verifyFormEntries()) return;
            if (glSetup.printInventoryPL)
            {
                int invPurchasesType = 8;
                int foodBvgDutiesTaxType = 9;
                int liquorTaxType = 10;
                // All three account types are looked up, and the warning below appears if any
                // lookup returns null.
                ChartOfAccountsTable comp1 = glc.populateCOAbyAcctType(invPurchasesType);
                ChartOfAccountsTable comp2 = glc.populateCOAbyAcctType(foodBvgDutiesTaxType);
                ChartOfAccountsTable comp3 = glc.populateCOAbyAcctType(liquorTaxType);
                if (comp1 == null || comp2 == null || comp3 == null)
                {
                    string errorMsg = "You have chosen to use inventory in your Profit & Loss statement.";
                    errorMsg = errorMsg + "\nPlease make sure the Chart of Accounts has at least one defined ";
                    errorMsg = errorMsg + "\nfor each type. Please refer to the General Ledger User Manual for more";
                    errorMsg = errorMsg + "\ninformation ons how to setup your Chart of Accounts.";
                    MessageBox.Show(errorMsg, "CaldeNex - General Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    printingLandscape = false;
                }
            }

            // verifying correct department chosen or All Depratments
            if (depts.Count > 0)
            {
                // Text is matched against departmentID values. After initCmbDept the list holds
                // the "000" row, so choosing All Departments passes this check.
                if (cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (dept == null)
                    {
                        MessageBox.Show("Invalid department ID or All Departments. Please choose a valid option.", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return;
                    }
                }
            }
            ReportOptions userOptions = new ReportOptions();
            userOptions.optionsChosen = getTheOptionsChosen();
            // Both dates hold values here because verifyFormEntries returned true above.
            userOptions.startDate = convertToDateTime(dateStarting);
            userOptions.endDate = convertToDateTime(dateEnding);
            userOptions.reportName = null;

            // checking department option
            if (chkBoxPrintForDepartmentId.Checked)
            {
                // The "000" entry has the display name "All Departments". This check compares Text
                // to that entry's ID, which is what the combo shows.
                if (cmbDept.Text == "000") userOptions.idDept = -1;
                else
                {
                    // A Text that matches no department, or a department whose id is 0, leaves
                    // idDept unassigned.
                    MainDepartmentsTable deptItem = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (deptItem != null)
                    {
                        if (deptItem.id != 0) userOptions.idDept = deptItem.id;
                    }
                }
            }

            // first let's deal with custom lines
            AlneRel alneRel = new AlneRel();
            // Called with the chosen ending date before the custom report lines are read.
            alneRel.yearEndClose(userOptions.endDate.Value);
            GLCustomReportInfo customLines = alneRel.GetGLCustomReportXmlInfo(2); // 2 meaning Budget Comparative RptID 
            frmReportBudgetComparativeIncomeStatement frmRptCompactIncStat = null;
            // With no custom lines returned, the report form is built with two arguments;
            // otherwise the lines are passed as a third argument.
            if (customLines == null)
                frmRptCompactIncStat = new frmReportBudgetComparativeIncomeStatement(userOptions, printingLandscape);
            else
                frmRptCompactIncStat = new frmReportBudgetComparativeIncomeStatement(userOptions, printingLandscape, customLines);
        }

        /// <summary>
        /// Wired to the Close button; it closes the form without building any options.
        /// </summary>
        private void btnCancel_Click(Object sender, EventArgs e)
        {
            Close();
        }

        private void cmbDept_MouseClick(Object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
    }
}
