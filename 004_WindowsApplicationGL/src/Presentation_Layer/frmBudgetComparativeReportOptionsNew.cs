/*
 * Collects the options for a budget comparative income statement (a date range, an optional
 * department and two print check boxes), checks them against the general ledger setup and then
 * builds a ReportOptions object for frmReportBudgetComparativeIncomeStatementNew. The constructor
 * loads departments, the year-end close record and the setup record through one GLController, and
 * the validation and OK handlers read those fields later. When OK is clicked the checks run in a
 * fixed order: data present, dates, budget mode, inventory accounts, department code, then
 * unposted entries. Any failure except the inventory account check stops before the report form is
 * created.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Data.OleDb;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBudgetComparativeReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Shared data access object; every load, budget query and unposted-entry count in this
        /// form goes through it.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Department list with the "UNA" row removed. After initCmbDept it also holds the three
        /// fixed rows at indexes 0 to 2, so it doubles as the combo's data source and as the lookup
        /// list btnOk_Click searches.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;
        /// <summary>
        /// Year-end close record; only yearEndClose reads it.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// Setup record whose businessYearEnd, yearlyBudgets, printInventoryPL and
        /// checkUnpostedItems values steer validation and the OK flow.
        /// </summary>
        private GLSetupTable glSetup = null;

        public frmBudgetComparativeReportOptionsNew()        
        {           
            InitializeComponent();
            
            // Must run before initFormControllers, which reads depts.Count to decide whether the
            // department combo is enabled.
            initData();
            
            initFormControllers();
        }

        /// <summary>
        /// Loads everything the form needs from glc in one pass; the setup and year-end records are
        /// not reloaded while the form stays open.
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
            // Clearing to DBNull leaves the text empty, so the user must pick a date before the
            // empty-text checks in isTheDateValid will pass.
            dateStarting.Value = DBNull.Value;

            dateEnding.Value = DBNull.Value;

            // With no departments the combo stays disabled and unbound, its text stays empty, and
            // btnOk_Click then sends idDept 0.
            if (depts.Count == 0)
            {
                cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }
        }

        /// <summary>
        /// Rebuilds the department drop-down from fresh data, adds the fixed rows, sizes both
        /// columns to their widest text and selects the blank row.
        /// </summary>
        private void initCmbDept()
        {
            MainDepartmentsTable deptObj = null;

            // Reloads instead of reusing depts, because depts may already hold the fixed rows from
            // an earlier call and inserting them again would duplicate them.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // Fixed rows at the top: index 0 is blank, 1 is ALL and 2 is NOD. btnOk_Click maps
            // blank and ALL to idDept 0 and NOD to -1. SelectedIndex 0 below starts on the blank
            // row.
            deptObj = new MainDepartmentsTable();
            deptObj.departmentID = "";
            deptObj.departmentName = "";
            depts.Insert(0, deptObj);
            deptObj = new MainDepartmentsTable();
            deptObj.departmentID = "ALL";
            deptObj.departmentName = "All";
            depts.Insert(1, deptObj);
            deptObj = new MainDepartmentsTable();
            deptObj.departmentID = "NOD";
            deptObj.departmentName = "No Department";
            depts.Insert(2, deptObj);

            // Binding must come before the width calculations below, because they walk
            // cmb.ListCount and read item text from the bound list.
            cmbDept.DataSource = depts;
            // Hides the numeric key column; the id is still read from the matched row in
            // btnOk_Click.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;            
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            // Value and display are both the department code, so cmbDept.Text is the code that
            // btnOk_Click compares with "ALL", "NOD" and the list entries.
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;            
            int dropDownWidthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int dropDownWidthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidthCol1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = dropDownWidthCol2;
            // The drop-down is as wide as the two measured columns together, so neither column is
            // cut off.
            cmbDept.DropDownWidth = (dropDownWidthCol1 + dropDownWidthCol2);
            cmbDept.SelectedIndex = 0;            
        }

        /// <summary>
        /// Removes only the first row whose code is "UNA", because FindIndex stops at the first
        /// match; the same list instance is changed in place and returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int unAsignedIndex = departments.FindIndex(i => i.departmentID == "UNA");
            if (unAsignedIndex != -1) departments.RemoveAt(unAsignedIndex);

            return departments;
        }

        /// <summary>
        /// Measures every row's text in the given column with the combo's font and keeps the
        /// largest width, starting from a 20-pixel minimum. The result adds the vertical scroll bar
        /// width; for example widths of 12 and 35 with a 17-pixel scroll bar return 52.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string theDepartmetColumnStr = string.Empty;

            int widthFromControl = 20;

            int currentTextLength = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                var theText = cmb.GetItemText(i, colName);
                currentTextLength = TextRenderer.MeasureText(theText, cmb.Font).Width;

                if (currentTextLength > widthFromControl)
                {
                    widthFromControl = currentTextLength;
                }
            }

            return widthFromControl + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Works the same way as getDropDownWidthCol1 but for the name column: the widest measured
        /// text, at least 20 pixels, plus the scroll bar width.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string departmetColumnStr = string.Empty;
            int controlWidth = 20;
            int currentLength = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                var theText = cmb.GetItemText(i, colName);
                currentLength = TextRenderer.MeasureText(theText, cmb.Font).Width;

                if (currentLength > controlWidth)
                {
                    controlWidth = currentLength;
                }
            }

            return controlWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Drops the time part; the designer's default values carry a time of day. Value must hold
        /// a DateTime, because a DBNull value fails the cast, which is why callers run after the
        /// empty-text checks.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Sets the ending date to the last day of the starting month. For example, 2024-02-10
        /// gives 2024-02-29 and 2023-02-10 gives 2023-02-28. Nothing changes when the starting
        /// text does not parse as a date.
        /// </summary>
        private void setEndOfMonthDate()
        {
            DateTime startingDate;
            // Parses the displayed text rather than Value, so a half-typed or empty entry simply
            // leaves the ending date alone.
            if (!DateTime.TryParse(dateStarting.Text, out startingDate)) return;

            int lastDayOfMonth = DateTime.DaysInMonth(startingDate.Year, startingDate.Month);

            DateTime endingDate = new DateTime(startingDate.Year, startingDate.Month, lastDayOfMonth);

            dateEnding.Value = endingDate;
        }

        /// <summary>
        /// Builds the options code string; the statement code is always present and each ticked box
        /// appends its own code.
        /// </summary>
        private string getTheOptionsChosen()
        {
            string optionsChosen = string.Empty;

            string str = string.Empty;

            // The codes frmReportBudgetComparativeIncomeStatementNew reads, '|'-separated: P the
            // statement, C the cover sheet, L the disclaimer letter. Both boxes ticked give "P|C|L".
            optionsChosen = "P";

            if (chkBoxPrintCoverSheet.Checked == true)
            {
                optionsChosen = (optionsChosen + "|C");
            }

            if (chkBoxPrintDisclaimerLetter.Checked == true)
            {
                optionsChosen = (optionsChosen + "|L");
            }

            return optionsChosen;
        }

        /// <summary>
        /// Checks whether innerRange is contained within outerRange
        /// </summary>
        /// <param name="outerStartDate">Start date of the outer date range</param>
        /// <param name="outerEndDate">End date of the outer date range</param>
        /// <param name="innerStartDate">Start date of the inner date range</param>
        /// <param name="innerEndDate">End date of the inner date range</param>
        /// <returns>True if the inner range is contained within the outer range; otherwise, False</returns>
        public bool IsInnerRangeContained(DateTime outerStartDate, DateTime outerEndDate, DateTime innerStartDate, DateTime innerEndDate)
        {
            // Ensure that the dates are valid
            if (outerStartDate > outerEndDate || innerStartDate > innerEndDate)
            {
                throw new ArgumentException("Date range is invalid.");
            }

            // Check if inner range is contained within the outer range
            return innerStartDate >= outerStartDate && innerEndDate <= outerEndDate;
        }

        /// <summary>
        /// Runs the checks in order and stops at the first failure, showing a message and usually
        /// focusing the control to correct. Both dates must be entered and the start must not be
        /// after the end. The range must then fit one calendar year or one fiscal year, depending
        /// on businessYearEnd. The empty-text checks come first because convertToDateTime fails on
        /// an empty value.
        /// </summary>
        private bool isTheDateValid()
        {
            if (dateStarting.Text == "")
            {
                MessageBox.Show("You MUST type a starting date in order to print the balance sheet.", "System Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateStarting.Focus();
                return false;
            }
            else
            {
                if (dateEnding.Text == "")
                {
                    MessageBox.Show("You MUST type an ending date in order to print the balance sheet.", "System Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    dateEnding.Focus();
                    return false;
                }
                else
                {
                    // Check if the starting date less than the ending date.
                    int compareDates = System.DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));

                    // A positive compare means the start date is later; equal dates pass, so a
                    // one-day range is allowed.
                    if (compareDates > 0)
                    {
                        MessageBox.Show("The starting date cannot be greater than the ending date.", "System Message",
                            MessageBoxButtons.OK, MessageBoxIcon.Hand);

                        dateEnding.Focus();

                        return false;
                    }
                    else
                    {
                        //Year End Close.
                        if (glSetup.businessYearEnd.Equals(Globals.endDateDec31))
                        {
                            if (((DateTime)dateStarting.Value).Year != ((DateTime)dateEnding.Value).Year)
                            {
                                MessageBox.Show("When the Business Year closing date is configured to End in December.Both " +
                                    "starting and ending dates must be within the same business year.", "System Message",
                                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                                dateStarting.Focus();

                                return false;
                            }
                        }
                        else
                        {
                            // Any setting other than "12" is read as the number of the month the
                            // fiscal year ends in. Int32.Parse throws if it is not a number.
                            int bizFinancialMonth = Int32.Parse(glSetup.businessYearEnd);

                            bool isStartDateInRange1 = false;

                            bool isStartDateInRange2 = false;

                            DateTime startDateParam = convertToDateTime(dateStarting);

                            DateTime endDateParam = convertToDateTime(dateEnding);

                            // Builds two candidate fiscal years around the starting year: one
                            // ending in that year's closing month and the next one. With
                            // businessYearEnd 6 and a start of 2023-08-15 they are 2022-07-01 to
                            // 2023-06-30 and 2023-07-01 to 2024-06-30, and an end of 2023-09-30
                            // falls inside the second.
                            DateTime startOuterDate1 = new DateTime(startDateParam.Year - 1, bizFinancialMonth + 1, 1);

                            DateTime endOuterDate1 = new DateTime(startDateParam.Year, bizFinancialMonth, DateTime.DaysInMonth(startDateParam.Year, bizFinancialMonth));

                            DateTime startOuterDate2 = new DateTime(startDateParam.Year, bizFinancialMonth + 1, 1);

                            DateTime endOuterDate2 = new DateTime(startDateParam.Year + 1, bizFinancialMonth, DateTime.DaysInMonth(startDateParam.Year + 1, bizFinancialMonth));

                            // Check if the start date is within period range 1

                            if (IsInnerRangeContained(startOuterDate1, endOuterDate1, startDateParam, endDateParam)) isStartDateInRange1 = true;
                            else isStartDateInRange1 = false;

                            // Check if the start date is within period range 2

                            if (IsInnerRangeContained(startOuterDate2, endOuterDate2, startDateParam, endDateParam)) isStartDateInRange2 = true;
                            else isStartDateInRange2 = false;

                            
                            // The whole range must fit one fiscal year. With month 6, the range
                            // 2023-03-01 to 2023-08-31 fits neither year, so the message lists
                            // both ranges and validation fails. The inner range is already known
                            // to be ordered here, so IsInnerRangeContained does not throw for it.
                            if (isStartDateInRange1 == false && isStartDateInRange2 == false)
                            {
                                MessageBox.Show("When the Business Fiscal Year closing date in is not configured to End in December. " +
                                "Starting date must be greater than the first date and less than the end date of the fiscal year chosen. " +
                                "Fiscal Year Ranges: [" + startOuterDate1.ToShortDateString() + " - " + endOuterDate1.ToShortDateString() + "]" +
                                " OR " + " [" + startOuterDate2.ToShortDateString() + " - " + endOuterDate2.ToShortDateString(),
                                    "System Message",
                                    MessageBoxButtons.OK, MessageBoxIcon.Hand);

                                return false;
                            }

                            return true;
                        }

                        return true;
                    }
                }
            }
        }

        private bool verifyFormEntries()
        {

            // Date validation is the only check routed through here; the budget, inventory and
            // department checks run separately in btnOk_Click.
            if (isTheDateValid()) return true;

            return false;
        }

        /// <summary>
        /// Highlights whichever supported control gains focus; the combo needs EditorBackColor
        /// because it colours the edit area separately.
        /// </summary>
        private void colorBackground_Enter(System.Object sender, System.EventArgs e)
        {
            if ((sender is C1.Win.C1Input.C1DateEdit))
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if ((sender is C1.Win.C1Input.C1TextBox))
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if ((sender is C1.Win.C1List.C1Combo))
            {
                ((C1.Win.C1List.C1Combo)(sender)).EditorBackColor = Color.BlanchedAlmond;
            }

        }

        /// <summary>
        /// Restores white on leaving, matching the editor colour set for the combo in the designer.
        /// </summary>
        private void colorBackground_Leave(System.Object sender, System.EventArgs e)
        {
            if ((sender is C1.Win.C1Input.C1DateEdit))
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }
            else if ((sender is C1.Win.C1Input.C1TextBox))
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if ((sender is C1.Win.C1List.C1Combo))
            {
                ((C1.Win.C1List.C1Combo)(sender)).EditorBackColor = Color.White;
            }
        }

        private void dateStarting_DropDownClosed(System.Object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // Picking a start date in the calendar fills the ending date with that month's last
            // day before focus moves on, so a one-month report needs only one pick.
            setEndOfMonthDate();
            // Sends a Tab keystroke so focus moves to the next control after a calendar pick.
            SendKeys.Send("{TAB}");
        }

        private void dateEnding_DropDownClosed(System.Object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");

        }

        private void dateStarting_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            // Enter (character 13) acts like a calendar pick: it fills the ending date, moves
            // focus with a Tab, and Handled stops the keystroke from reaching the control.
            if (e.KeyChar == (char)13)
            {
                setEndOfMonthDate();

                SendKeys.Send("{TAB}");

                e.Handled = true;
            }
        }

        private void dateEnding_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                // Enter here only moves focus on; the starting date is left as it is.
                SendKeys.Send("{TAB}");

                e.Handled = true;
            }
        }

        /// <summary>
        /// Decides from the year-end close record whether the requested end date is covered. With a
        /// December year end it returns false only when the end date is in the current year and the
        /// close year is neither that year nor the year before. Otherwise the end date is moved to
        /// the last day of its month, and if that day one year earlier is on or after the close
        /// date the result is false.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            // Year End Close Section
            int year = DateTime.Today.Year;

            if (glSetup.businessYearEnd == Globals.endDateDec31)
            {
                if (userOptions.endDate.Value.Year == year)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }

            }
            else
            {
                // For example an end date of 2024-03-10 becomes 2024-03-31; one year earlier,
                // 2023-03-31, is before a close date of 2023-06-30, so the result is true.
                DateTime endDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int result = DateTime.Compare(endDate.AddYears(-1), glYearEndClose.date.Value);

                if (result >= 0)
                {
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Returns the first day of the financial year that contains the given date
        /// </summary>
        /// <param name="date">Date within the financial year</param>
        /// <param name="startMonthOfFinancialYear">Month in which the financial year starts</param>
        /// <returns>First day of the financial year</returns>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid month for the start of the financial year.", nameof(startMonthOfFinancialYear));

            // For example 2024-03-15 with start month 7: March is before July, so the result moves
            // back one year to 2023-07-01; 2024-09-15 gives 2024-07-01.
            DateTime financialYearStart = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            if (date.Month < startMonthOfFinancialYear)
            {
                // The given date is before the start of the financial year
                financialYearStart = financialYearStart.AddYears(-1);
            }

            return financialYearStart;
        }

        /// <summary>
        /// Returns true when the budget data does not fit the configured budget mode, which tells
        /// btnOk_Click to stop. It returns false when there is nothing to warn about.
        /// </summary>
        private bool BudgetSettings()
        {
            List<BudgetTable> budgetObj = null;

            DateTime beginDateParam = convertToDateTime(dateStarting);
            DateTime endDateParam = convertToDateTime(dateEnding);

            if (!glSetup.businessYearEnd.Equals(Globals.endDateDec31))
            {
                int bizFinancialMonth = Int32.Parse(glSetup.businessYearEnd);
                // The fiscal year starts the month after the closing month, and % 12 wraps a
                // December close to January. With closing month 6 and a start of 2024-03-15 the
                // query begins on 2023-07-01, so the budget covers the whole fiscal year to date.
                DateTime outerStart = GetStartOfFinancialYear(beginDateParam, bizFinancialMonth % 12 + 1);

                beginDateParam = outerStart;
            }

            // The budget rows come from glc for the adjusted begin date and the user's end date;
            // the checks below only count non-zero amounts.
            budgetObj = glc.PopulateBudget(beginDateParam, endDateParam);

            //Let's verify all data present
            if (glSetup.yearlyBudgets == true)
            {
                // The warning appears only when no row has a yearly amount and at least one has a
                // monthly amount; a mix of both kinds passes.
                List<BudgetTable> costCountExist = budgetObj.FindAll(i => i.yearlyAmount != 0);

                if (costCountExist.Count == 0)
                {
                    List<BudgetTable> otherModeBudgets = budgetObj.FindAll(i => i.monthlyAmount != 0);

                    if (otherModeBudgets.Count > 0)
                    {
                        MessageBox.Show("When Select.Select Budget Setup is configured for Yearly Budget. It is necessary that the Yearly Budget has all the data entered. Some Accounts are currently configured for Month Budget and this will lead to discrepancy in the report.", "System Message",
                                MessageBoxButtons.OK, MessageBoxIcon.Hand);

                        return true;
                    }
                }
            }
            else
            {
                // The same test with the modes swapped: no monthly amounts but some yearly ones
                // means the monthly-mode report would be built from the wrong kind of data.
                List<BudgetTable> costCountExist = budgetObj.FindAll(i => i.monthlyAmount != 0);

                if (costCountExist.Count == 0)
                {
                    List<BudgetTable> otherModeBudgets = budgetObj.FindAll(i => i.yearlyAmount != 0);

                    if (otherModeBudgets.Count > 0)
                    {
                        MessageBox.Show("When Select.Select Budget Setup is configured for Monthy Budget. It is necessary that the Monthly Budget has all the data entered. Some Accounts are currently configured for Yearly Budget and this will lead to discrepancy in the report.", "System Message",
                            MessageBoxButtons.OK, MessageBoxIcon.Hand);

                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Runs the checks in order and returns at the first blocking failure. It then fills
        /// ReportOptions from the form and creates the report form, with the custom report
        /// information when GetGLCustomReportXmlInfo returns any.
        /// </summary>
        private void btnOk_Click(System.Object sender, System.EventArgs e)
        {
            // Stays true unless the inventory account lookup below fails; that failure shows a
            // message but does not stop the report, which receives false instead.
            bool inventoryPLExists = true;

            

            // Stops before any other check when glc.glRoaEmpty() reports true.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("No data found to be reported.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return;
            }

            
            if (verifyFormEntries() == false) return;
            
            // A true result means a budget mode mismatch was reported, so focus returns to the
            // dates and no report is built.
            if (BudgetSettings())
            {         
                dateStarting.Focus();

                return;
            }

            if (glSetup.printInventoryPL)
            {
                int invExpenseObj = 8;

                int invAdjustmentObj = 9;

                int invNetIncomeObj = 10;

                // Looks up one account for each of the three inventory type codes; a null result
                // for any of them triggers the message below.
                ChartOfAccountsTable coaInvExpense = glc.populateCOAbyAcctType(invExpenseObj);

                ChartOfAccountsTable coaInvAdjust = glc.populateCOAbyAcctType(invAdjustmentObj);

                ChartOfAccountsTable coaInvNetIncome = glc.populateCOAbyAcctType(invNetIncomeObj);

                if (coaInvExpense == null || coaInvAdjust == null || coaInvNetIncome == null)
                {
                    string msg1 = "Inventory Profit and Loss Statement printing has been selected and a problem occurred trying to access some of the required Chart of Accounts or there have not been any Accounts configured as:";
                    string msg2 = Environment.NewLine + Environment.NewLine + "Inventory Adjustment" +
                    Environment.NewLine + "Inventory Expenses" +
                    Environment.NewLine + "Inventory Net Income";
                    string msg3 = Environment.NewLine + Environment.NewLine + "If you need assistance please contact DORVOLIO CPA Support." + Environment.NewLine + "Error 0.";

                    MessageBox.Show(msg1 + msg2 + msg3, "System Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);

                    inventoryPLExists = false;
                }
            }

            

            // With the fixed rows present depts is never empty here, so any typed text is checked.
            // The blank, ALL and NOD rows are in depts, so those values match too.
            if (depts.Count > 0)
            {
                if (cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable matchDepartment = depts.Find(i => i.departmentID == cmbDept.Text);

                    if (matchDepartment == null)
                    {
                        MessageBox.Show("Department code entered does not exists in the Department table.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        cmbDept.Focus();
                        return;
                    }
                    
                }                
            }

            // Built only after every blocking check has passed, so the dates converted below are
            // known to be present and ordered.
            ReportOptions userOptions = new ReportOptions();

            userOptions.optionsChosen = getTheOptionsChosen();

            userOptions.startDate = convertToDateTime(dateStarting);

            userOptions.endDate = convertToDateTime(dateEnding);

            userOptions.reportName = "Income Statement";

            // Department filter codes sent to the report: 0 means all departments and -1 means no
            // department. Any other match sends that department's id.
            if ( cmbDept.Text.Equals( "ALL" )
                || cmbDept.Text.Equals( string.Empty) )
            {
                // All
                userOptions.idDept = 0;
            }
            else if (cmbDept.Text == "NOD")
            {
                // No Department
                userOptions.idDept = -1;
            }
            else if ( cmbDept.Text.Equals( "NoDept" ) )
            {
                userOptions.idDept = -1;
            }
            else
            {                
                var deptObj = depts.Find(i => i.departmentID == cmbDept.Text);
                if (deptObj != null)
                {
                    userOptions.idDept = deptObj.id;
                }
            }

            AlneRel dorvolio = new AlneRel();
            // Runs before the unposted-entry check and the report creation, using the end date
            // already stored in userOptions.
            dorvolio.yearEndClose(userOptions.endDate.Value);

            if (glSetup.checkUnpostedItems)
            {
                //Let's verify there is not AR, AP or PR Entries that has not been posted to the SQL Plus General Ledger.
                if (CheckUnpostedFromModulesHandler()) return;
            }

            GLCustomReportInfo amegl20060Obj = dorvolio.GetGLCustomReportXmlInfo(2);

            frmReportBudgetComparativeIncomeStatementNew theReport = null;

            // The constructor overload depends on whether custom report information was found;
            // both overloads receive the same options and inventory flag.
            if (amegl20060Obj == null) theReport = new frmReportBudgetComparativeIncomeStatementNew(userOptions, inventoryPLExists);
            else theReport = new frmReportBudgetComparativeIncomeStatementNew(userOptions, inventoryPLExists, amegl20060Obj);
        }

        /// <summary>
        /// Counts unposted AP, AR and payroll entries and asks whether to go on when any count is
        /// above zero. It returns true only when the user presses Cancel, and false when nothing is
        /// unposted or the user presses OK.
        /// </summary>
        private bool CheckUnpostedFromModulesHandler()
        {


            int arEntriesNotPosted = 0;

            int apEntriesNotPosted = 0;

            int prEntriesNotPosted = 0;

            string titleEndMessage = string.Empty;

            var finalMessage = string.Empty;

            //Check for AP Entries
            apEntriesNotPosted = CheckForAPUnpostedEntries();

            //Check for AR Entries
            arEntriesNotPosted = CheckForARUnpostedEntries();

            //Check for PR Entries
            prEntriesNotPosted = CheckForPRUnpostedEntries();

            // Combined labels cover all three modules, AP with AR, and AP with payroll. In the
            // final branch each later non-zero count overwrites the label, so only one module is
            // named there.
            if (apEntriesNotPosted > 0 && arEntriesNotPosted > 0 && prEntriesNotPosted > 0)
                titleEndMessage = " Accounts Receivable, Accounts Payable and Payroll ";
            else if (apEntriesNotPosted > 0 && arEntriesNotPosted > 0)
                titleEndMessage = " Accounts Receivable and Accounts Payable ";
            else if (apEntriesNotPosted > 0 && prEntriesNotPosted > 0)
                titleEndMessage = " Accounts Payable and Payroll ";
            else
            {
                if (apEntriesNotPosted > 0)
                    titleEndMessage = " Accounts Payable ";

                if (arEntriesNotPosted > 0)
                    titleEndMessage = " Accounts Receivable ";

                if (prEntriesNotPosted > 0)
                    titleEndMessage = " Payroll ";

            }

            // An empty label means every count was zero, so no prompt is shown and printing goes
            // on.
            if (titleEndMessage != string.Empty)
            {
                finalMessage = "The application has found " + titleEndMessage + " entries with Posted to General Ledger field set to False (Not Posted). " +
                    "\r\n Proceed to print the report? ";

                DialogResult dialogResult = MessageBox.Show(finalMessage, "System Message",
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Information);

                if (dialogResult == DialogResult.Cancel)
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

        /// <summary>
        /// Wired to the Close button; it only closes the form and no options are built.
        /// </summary>
        private void btnCancel_Click(System.Object sender, System.EventArgs e)
        {
            this.Close();
        }

        private void cmbDept_MouseClick(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Rebuilds the list from fresh data, which also resets the selection to the blank row,
            // so any department already chosen is lost.
            initCmbDept();            
        }
    }
}
