/*
 * Builds the row lists behind the comparative income statement report, its cover sheet and its
 * disclaimer letter, and holds the amount and percentage formatting those rows use.
 * buildDataForComparativePLReport first runs the per-column amount calculations, and the
 * percentage calculations when credit-first is set. For each non-empty account block it may expand
 * subheader groups with IncludeSubHeaderEntries and then SetSubHeadersGroupEntries, appends the
 * block rows from setGroupTotals plus interim totals, and stamps header text onto every row. All
 * of this reads shared form state: the subHeaders list, the glSetUp settings and the
 * hidePercentSign flag. The form's designer setup and disposal also sit here.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1Command;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparative : Form
    {
        #region Asigning Subheaders Group
        /// <summary>
        /// Rewrites one block's rows into report order. Each row typed "C" marks a subheader. It
        /// emits a label row, then every row of the whole input list whose account number falls in
        /// the subheader's range, then a blank row, a total row and a spacer. Any other row is
        /// copied into a new row whose name is indented by two spaces.
        /// </summary>
        private List<ReportPLComparativeTable> SetSubHeadersGroupEntries(List<ReportPLComparativeTable> accountEntries)
        {
            
            // Output list, built fresh so the input list is only read.
            List<ReportPLComparativeTable> temp = new List<ReportPLComparativeTable>();
            List<ReportPLComparativeTable> tempRange = new List<ReportPLComparativeTable>();
            // Reused for each label or copied row, but a new object is assigned before every Add,
            // so no two output entries share it.
            ReportPLComparativeTable groupSubHeadersName = null;
            //Dummy for space
            ReportPLComparativeTable space = new ReportPLComparativeTable();

            //Dummy footer Percentage
            ReportPLComparativeTable totalPercentage = new ReportPLComparativeTable();
            // With every amount string empty this row prints blank, giving a gap between the range
            // rows and their total. The same instance is added once per subheader.
            totalPercentage.currPeriodAmtStr = string.Empty;
            totalPercentage.priorYearCurrAmtStr = string.Empty;
            totalPercentage.currDiffAmtStr = string.Empty;
            totalPercentage.ytdAmtStr = string.Empty;
            totalPercentage.priorYtdAmtStr = string.Empty;
            totalPercentage.priorYtdDiffAmtStr = string.Empty;

            //Loop for finding range of subheaders
            for (int i = 0; i < accountEntries.Count; i++)
            {
                //If loop begin
                if (accountEntries[i].accountType == "C")
                {
                    // Matches the subheader definition by exact header name against the marker
                    // row's account name.
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(p => p.headerName.Equals(accountEntries[i].accountName));
                    // Account numbers are compared as strings, not numbers, and both range ends
                    // are inclusive. The search covers the whole list, not just the rows after the
                    // marker.
                    tempRange = accountEntries.FindAll(p => p.accountNumber.CompareTo(rangeSubHeaderAccount.startRange) >= 0 && p.accountNumber.CompareTo(rangeSubHeaderAccount.endRange) <= 0);
                    groupSubHeadersName = new ReportPLComparativeTable();
                    // The two leading spaces indent the label under its block heading.
                    groupSubHeadersName.accountName = "  " + rangeSubHeaderAccount.headerName;
                    temp.Add(groupSubHeadersName);
                    temp.AddRange(tempRange);
                    temp.Add(totalPercentage);

                    ReportPLComparativeTable totalSubHeaders = new ReportPLComparativeTable();
                    totalSubHeaders.accountName = "Total " + rangeSubHeaderAccount.totalName;
                    // Each total is the plain sum over the range rows. For example, current-period
                    // amounts of 100, 250 and -50 give 300, which formatAmount then renders.
                    totalSubHeaders.currPeriodAmtStr = formatAmount(tempRange.Sum(g => g.currPeriodAmt));
                    totalSubHeaders.priorYearCurrAmtStr = formatAmount(tempRange.Sum(g => g.priorYearCurrAmt));
                    totalSubHeaders.currDiffAmtStr = formatAmount(tempRange.Sum(g => g.currDiffAmt));
                    totalSubHeaders.ytdAmtStr = formatAmount(tempRange.Sum(g => g.ytdAmt));
                    totalSubHeaders.priorYtdAmtStr = formatAmount(tempRange.Sum(g => g.priorYtdAmt));
                    totalSubHeaders.priorYtdDiffAmtStr = formatAmount(tempRange.Sum(g => g.priorYtdDiffAmt));

                    // Percentage totals are filled only when percentages were calculated, matching
                    // the guard in buildDataForComparativePLReport. Otherwise those string fields
                    // keep their defaults.
                    if (glSetUp.creditFirstByDefault)
                    {
                        totalSubHeaders.currPeriodPerStr = formatPercentage(tempRange.Sum(g => g.currPeriodPer));
                        totalSubHeaders.priorYearCurrPerStr = formatPercentage(tempRange.Sum(g => g.priorYearCurrPer));
                        totalSubHeaders.ytdPerStr = formatPercentage(tempRange.Sum(g => g.ytdPer));
                        totalSubHeaders.priorYtdPerStr = formatPercentage(tempRange.Sum(g => g.priorYtdPer));
                    }
                    temp.Add(totalSubHeaders);
                    temp.Add(space);
                    // Skips past the rows just grouped so they are not emitted again; assumes the
                    // range rows sit directly after this subheader row. With 3 accounts in range,
                    // i advances by 3 here and by 1 more in the loop, landing on the row after the
                    // block.
                    i = i + tempRange.Count;
                }//End of if
                else
                {
                    // Assing Headers to temp list
                    groupSubHeadersName = new ReportPLComparativeTable();
                    // Every amount and its formatted string are copied across, so the row prints
                    // exactly as it was computed. Only the name gains the indent.
                    groupSubHeadersName.accountName = "  " + accountEntries[i].accountName;
                    groupSubHeadersName.accountNumber = accountEntries[i].accountNumber;
                    groupSubHeadersName.accountType = accountEntries[i].accountType;
                    groupSubHeadersName.currPeriodAmt = accountEntries[i].currPeriodAmt;
                    groupSubHeadersName.currPeriodAmtStr = accountEntries[i].currPeriodAmtStr;
                    groupSubHeadersName.priorYearCurrAmt = accountEntries[i].priorYearCurrAmt;
                    groupSubHeadersName.priorYearCurrAmtStr = accountEntries[i].priorYearCurrAmtStr;
                    groupSubHeadersName.currDiffAmt = accountEntries[i].currDiffAmt;
                    groupSubHeadersName.currDiffAmtStr = accountEntries[i].currDiffAmtStr;
                    groupSubHeadersName.ytdAmt = accountEntries[i].ytdAmt;
                    groupSubHeadersName.ytdAmtStr = accountEntries[i].ytdAmtStr;
                    groupSubHeadersName.priorYtdAmt = accountEntries[i].priorYtdAmt;
                    groupSubHeadersName.priorYtdAmtStr = accountEntries[i].priorYtdAmtStr;
                    groupSubHeadersName.priorYtdDiffAmt = accountEntries[i].priorYtdDiffAmt;
                    groupSubHeadersName.priorYtdDiffAmtStr = accountEntries[i].priorYtdDiffAmtStr;
                    
                    // Percentages are copied under the same credit-first condition that governs
                    // their calculation.
                    if (glSetUp.creditFirstByDefault)
                    {
                        groupSubHeadersName.currPeriodPer = accountEntries[i].currPeriodPer;
                        groupSubHeadersName.currPeriodPerStr = accountEntries[i].currPeriodPerStr;
                        groupSubHeadersName.priorYearCurrPer = accountEntries[i].priorYearCurrPer;
                        groupSubHeadersName.priorYearCurrPerStr = accountEntries[i].priorYearCurrPerStr;
                        groupSubHeadersName.ytdPer = accountEntries[i].ytdPer;
                        groupSubHeadersName.ytdPerStr = accountEntries[i].ytdPerStr;
                        groupSubHeadersName.priorYtdPer = accountEntries[i].priorYtdPer;
                        groupSubHeadersName.priorYtdPerStr = accountEntries[i].priorYtdPerStr;
                    }
                    temp.Add(groupSubHeadersName);
                }//End of else
            }// End of the for
            return temp;
        }
        #endregion

        #region Building The Data Base List For Comparative PL
        /// <summary>
        /// Assembles the full statement, block by block, in fixed order. Block IDs 6 through 11 are
        /// used twice in each block: to select the matching subHeaders entries and as the key
        /// passed to setGroupTotals. Both uses must stay the same.
        /// </summary>
        private List<ReportPLComparativeTable> buildDataForComparativePLReport(ReportOptions options)
        {
            // Unused. The result is gathered in accountEntries.
            List<ReportPLComparativeTable> temp = new List<ReportPLComparativeTable>();
            List<ReportPLComparativeTable> accountEntries = new List<ReportPLComparativeTable>();
            //Space for the at the foot of each list
            ReportPLComparativeTable space = new ReportPLComparativeTable();

            //Calculating Amount For Each Column
            calculateAmountEntriesByColumn(options);
            //Calculating Percentage For each Column
            if (glSetUp.creditFirstByDefault)
                calculatePercentageEntriesByColumn();
            // Sales Or Income
            if (salesOrIncome.Count > 0)
            {
                // Subheader expansion happens only when at least one subheader is defined for this
                // block. Otherwise the block's rows go to setGroupTotals unchanged.
                List<GLGroupChartOfAccountsTable> tempSubHeaderAccountSorIncome = subHeaders.FindAll(p => p.accountTypeBlockID == 6);
                if (tempSubHeaderAccountSorIncome.Count > 0)
                {
                    // Reset the list to include subheader entries
                    salesOrIncome = IncludeSubHeaderEntries(salesOrIncome, tempSubHeaderAccountSorIncome);
                    // Set Subheaders Entries
                    salesOrIncome = SetSubHeadersGroupEntries(salesOrIncome);
                }
                accountEntries.AddRange(setGroupTotals(salesOrIncome, 6));
            }
            // Cost of Sales
            if (costOfSales.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> tempSubHeaderAccountSorIncome = subHeaders.FindAll(p => p.accountTypeBlockID == 7);
                if (tempSubHeaderAccountSorIncome.Count > 0)
                {
                    // Reset the list to include subheader entries
                    costOfSales = IncludeSubHeaderEntries(costOfSales, tempSubHeaderAccountSorIncome);
                    // Set Subheaders Entries
                    costOfSales = SetSubHeadersGroupEntries(costOfSales);
                }
                accountEntries.AddRange(setGroupTotals(costOfSales, 7));
                // The gross profit row and its spacer appear only when the cost-of-sales block has
                // rows.
                accountEntries.Add(setGrossProfitTotals());
                accountEntries.Add(space);
            }
            // Operating Expense
            if (operatingExpense.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> tempSubHeaderOperatingExpense = subHeaders.FindAll(p => p.accountTypeBlockID == 8);
                if (tempSubHeaderOperatingExpense.Count > 0)
                {
                    // Reset the list to include subheader entries
                    operatingExpense = IncludeSubHeaderEntries(operatingExpense, tempSubHeaderOperatingExpense);
                    // Set Subheaders Entries
                    operatingExpense = SetSubHeadersGroupEntries(operatingExpense);
                }
                accountEntries.AddRange(setGroupTotals(operatingExpense, 8));
                // The net operating income row is added only when operating expenses exist and at
                // least one of the later blocks has rows.
                if(otherIncome.Count > 0 || otherExpenses.Count > 0 || provisionForTax.Count > 0)
                {
                    accountEntries.Add(setNetOperatingIncomeTotals());
                    accountEntries.Add(space);
                }
            }
            // Other Income
            if (otherIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> tempSubHeaderOtherIncome = subHeaders.FindAll(p => p.accountTypeBlockID == 9);
                if (tempSubHeaderOtherIncome.Count > 0)
                {
                    // Reset the list to include subheader entries
                    otherIncome = IncludeSubHeaderEntries(otherIncome, tempSubHeaderOtherIncome);
                    // Set Subheaders Entries
                    otherIncome = SetSubHeadersGroupEntries(otherIncome);
                }
                accountEntries.AddRange(setGroupTotals(otherIncome, 9));
            }
            // Other Expenses
            if (otherExpenses.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> tempSubHeaderotherExpenses = subHeaders.FindAll(p => p.accountTypeBlockID == 10);
                if (tempSubHeaderotherExpenses.Count > 0)
                {
                    // Reset the list to include subheader entries
                    otherExpenses = IncludeSubHeaderEntries(otherExpenses, tempSubHeaderotherExpenses);
                    // Set Subheaders Entries
                    otherExpenses = SetSubHeadersGroupEntries(otherExpenses);
                }
                accountEntries.AddRange(setGroupTotals(otherExpenses, 10));
            }
            if (provisionForTax.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> tempSubHeaderProvisionForTax = subHeaders.FindAll(p => p.accountTypeBlockID == 11);
                if (tempSubHeaderProvisionForTax.Count > 0)
                {
                    // Reset the list to include subheader entries
                    provisionForTax = IncludeSubHeaderEntries(provisionForTax, tempSubHeaderProvisionForTax);
                    // Set Subheaders Entries
                    provisionForTax = SetSubHeadersGroupEntries(provisionForTax);
                }
                accountEntries.AddRange(setGroupTotals(provisionForTax, 11));
            }
            // The net income or loss row is always appended, even when every block is empty.
            accountEntries.Add(setNetOrIncomeLossTotals());
            // Score Parameters
            MainDepartmentsTable department = null;
            // A department ID of 0 means no department filter. If no department matches, deptStr
            // stays empty.
            if (options.idDept != 0)
                department = depts.Find(p => p.departmentID.Equals(options.idDept));
            string deptStr = string.Empty;
            if (department != null)
                deptStr = department.departmentName + " - Department#: " + department.departmentID + " Only";
            // endDate.Value is read unconditionally, so an end date must be set before this runs.
            string startDateStr = options.startDate.Value.ToShortDateString();
            string endDateStr = options.endDate.Value.ToShortDateString();
            // The prior-year-to-date end date is the report end date moved back one year, or two
            // when twoYearsPrior is set.
            string endDatePriorYearToDateStr = options.endDate.Value.AddYears(-1).ToShortDateString();
            if (twoYearsPrior)
                endDatePriorYearToDateStr = options.endDate.Value.AddYears(-2).ToShortDateString();
            string reportName = "Comparative Statement of Income";
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + "  -  " + DateTime.Now.ToLongTimeString();

            #region Assign Parameter From Company And Address Information
            //populating user input for parameter
            if (customerReportInfo != null)
            {
                // User-edited header values replace the setup defaults only when changedValues is
                // true. deptStr and the dates are always computed here.
                if (customerReportInfo.changedValues == true)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateAndTime = customerReportInfo.dateAndTime;
                }
            }
            #endregion
            //get page count boolean for global setup
            Boolean pageCount = glSetUp.numericSortVendors;
            String businessName = GetCompanyName();
            // Copies the same header fields onto every row, including shared spacer instances,
            // which simply receive the same values again.
            for (int i = 0; i < accountEntries.Count; i++)
            {
                accountEntries[i].reportName = reportName;
                accountEntries[i].deptStr = deptStr;
                accountEntries[i].startDateStr = startDateStr;
                accountEntries[i].endDateStr = endDateStr;
                accountEntries[i].endDatePriorYearToDateStr = endDatePriorYearToDateStr;
                accountEntries[i].businessName = businessName;
                accountEntries[i].preparedBy = preparedBy;
                accountEntries[i].closingStatement = closingStatement;
                accountEntries[i].dateAndTime = dateAndTime;
                accountEntries[i].showPageCount = pageCount;
            }
            return accountEntries;
        }
        #endregion

        #region Building new C#
        /// <summary>
        /// Returns a single-row list for the cover sheet. The amount string fields carry the street
        /// line and the "city, zip" line. If no business info is found, the one row is returned
        /// with default fields.
        /// </summary>
        private List<ReportPLComparativeTable> buildDataForComparativePLCoverSheetReport(ReportOptions options)
        {
            List<ReportPLComparativeTable> temp = new List<ReportPLComparativeTable>();
            ReportPLComparativeTable temp2 = new ReportPLComparativeTable();
            // mai is used without a null check, so this branch expects address info to exist for
            // the business.
            MainBusinessInfoTable mbi = glc.populateMainBusinessInfo();
            if (mbi != null)
            {
                MainAddressInfoTable mai = glc.populateMainAddresInfo(mbi.idAddressInfo);
                temp2.businessName = mbi.businessName;
                temp2.currPeriodAmtStr = mai.address1;
                temp2.priorYearCurrAmtStr = mai.city + ", " + mai.zip;
                temp2.endDateStr = options.endDate.Value.ToShortDateString();
                temp2.preparedBy = glSetUp.preparedBy + " " + mai.phone;
                // When the combined preparer and phone text equals exactly this literal, the field
                // is cleared to empty.
                if (temp2.preparedBy.Equals("----  ---  ----"))
                    temp2.preparedBy = string.Empty;
            }//end if statement
            temp.Add(temp2);
            return temp;
        }
        #endregion

        #region Building 2.10.2.1 C#
        /// <summary>
        /// Returns a single-row list for the disclaimer letter. Business name and address fill the
        /// same fields as on the cover sheet, and two date fields are reused for letter text.
        /// </summary>
        private List<ReportPLComparativeTable> buildDataForComparativePLDisclaimerLetterReport(ReportOptions options)
        {
            List<ReportPLComparativeTable> temp = new List<ReportPLComparativeTable>();
            ReportPLComparativeTable temp2 = new ReportPLComparativeTable();
            MainBusinessInfoTable mbi = glc.populateMainBusinessInfo();
            if (mbi != null)
            {
                MainAddressInfoTable mai = glc.populateMainAddresInfo(mbi.idAddressInfo);
                temp2.businessName = mbi.businessName;
                temp2.currPeriodAmtStr = mai.address1;
                temp2.priorYearCurrAmtStr = mai.city + ", " + mai.zip;
                temp2.endDateStr = options.endDate.Value.ToShortDateString();
            }// end if statement
            //Getting System date
            temp2.startDateStr = (DateTime.Now).ToString("MMMM dd, yyyy");
            // endDatePriorYearToDateStr holds the month name of the report end date. The end date
            // is read outside the business-info check, so it must have a value.
            temp2.endDatePriorYearToDateStr = getMonthInString(options.endDate.Value.Month);
            temp.Add(temp2);
            return temp;
        }
        #endregion

        #region Getting Month Name In A String
        /// <summary>
        /// Maps 1 through 12 to English month names. Any other value returns an empty string.
        /// </summary>
        private string getMonthInString(int month)
        {
            if (month == 1)
                return "January";
            else if (month == 2)
                return "February";
            else if (month == 3)
                return "March";
            else if (month == 4)
                return "April";
            else if (month == 5)
                return "May";
            else if (month == 6)
                return "June";
            else if (month == 7)
                return "July";
            else if (month == 8)
                return "August";
            else if (month == 9)
                return "September";
            else if (month == 10)
                return "October";
            else if (month == 11)
                return "November";
            else if (month == 12)
                return "December";
            else
                return string.Empty;
        }
        #endregion

        #region Company/Address Information
        /// <summary>
        /// Returns the bare business name, or empty when none is stored. The business info is
        /// fetched on each call.
        /// </summary>
        private string GetCompanyName()
        {
            MainBusinessInfoTable mbi = glc.populateMainBusinessInfo();
            if (mbi != null)
                return mbi.businessName;
            else
                return string.Empty;
        }
        /// <summary>
        /// Differs from GetCompanyName only by letter case. This one appends the EIN text to the
        /// name.
        /// </summary>
        private string getCompanyName()
        {
            MainBusinessInfoTable mbi = glc.populateMainBusinessInfo();
            if (mbi != null)
                return mbi.businessName + " - EIN #: " + mbi.businessID + " Only";
            else
                return string.Empty;
        }
        #endregion

        #region Percentage
        /// <summary>
        /// Returns accountAmount as a percentage of wholeAmount, rounded to one decimal place. For
        /// example, 25 of 200 gives 12.5, and 1 of 3 gives 33.3. Decimal.Round uses banker's
        /// rounding, so 12.25 becomes 12.2. A zero whole returns 0 instead of dividing.
        /// </summary>
        private decimal calculatePercentage(decimal accountAmount, decimal wholeAmount)
        {
            if (wholeAmount != 0)
            {
                return Decimal.Round((accountAmount / wholeAmount) * 100, 1);
            }
            else
                return 0;
        }
        #endregion

        #region Setting Increase Decrease Per For Accounts
        /// <summary>
        /// Fills the two difference columns on each row in place and returns the same list
        /// instance. For example, a current amount of 500 against a prior-year amount of 300 gives
        /// 200.
        /// </summary>
        private List<ReportPLComparativeTable> setIncreaseDecreaseAmounts(List<ReportPLComparativeTable> accounts)
        {
            foreach (ReportPLComparativeTable i in accounts)
            {
                i.currDiffAmt = i.currPeriodAmt - i.priorYearCurrAmt;
                i.priorYtdDiffAmt = i.ytdAmt - i.priorYtdAmt;
            }
            return accounts;
        }
        #endregion

        #region Format amount
        /// <summary>
        /// With special symbols, amounts print with no decimals and negatives in parentheses, so
        /// -1234.6 prints "(1,235)". Otherwise the current culture's currency format is used.
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (glSetUp.useSpecialSymbols)
                return amount.ToString("#,##0;(#,##0)");
            else
                return amount.ToString("c");
        }
        #endregion

        #region Format percentage
        /// <summary>
        /// With special symbols, formatting defers to setPercentageBracket. Otherwise the value
        /// prints as a whole number, so 12.4 gives "12", with a percent sign unless hidePercentSign
        /// is set. Negative values keep a leading minus sign here.
        /// </summary>
        private string formatPercentage(decimal amount)
        {
            if (glSetUp.useSpecialSymbols)
                return setPercentageBracket(amount);
            else
                if (hidePercentSign)
                    return amount.ToString("###0");
                else
                    return amount.ToString("###0") + "%";
        }
        #endregion

        #region Set Percentage Bracket
        /// <summary>
        /// Negative values print in parentheses and never get a percent sign, so -7.2 gives "(7)".
        /// Zero and positive values get the sign unless hidePercentSign is set, so 0 gives "0%".
        /// </summary>
        private string setPercentageBracket(decimal amount)
        {
            if (amount < 0)
                return amount.ToString("#0;(#0)");
            else if (hidePercentSign)
                return amount.ToString("##0");
            else
                return amount.ToString("##0") + "%";
        }
        #endregion


        #region BINDINGS

        /// <summary>
        /// Designer disposal pattern: components are released only on an explicit dispose, then the
        /// base form cleans up.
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
        /// Sets only the form's scaling, size and title. SuspendLayout and ResumeLayout(false)
        /// batch these changes into a single layout pass.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // frmReportPLComparative
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(714, 244);
            this.Name = "frmReportPLComparative";
            this.Text = "Comparative Statement of Income";
            this.ResumeLayout(false);

        }
        #endregion
    }
}
