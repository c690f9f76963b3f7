/*
 * Builds the row lists behind the budget comparative income statement, its cover sheet and its
 * disclaimer letter, with each row a ReportBudgetComparativeTable.
 * buildDataForBudgetComparativeReport drives the main report. It fills column totals, then for
 * each account group held in the form's fields it merges sub-header rows in with
 * IncludeSubHeaderEntries, lays them out with SetSubHeadersGroupEntries, and appends group and
 * profit totals. The two sub-header helpers must run in that order, because the second expects the
 * sorted "H" and "S" marker rows that the first inserts. The state they share is form fields: the
 * group lists, subHeaders, gcoas, glSetUp, depts and customerReportInfo. The cover sheet and
 * disclaimer builders each return a single row that reuses amount string fields for address and
 * month text.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;
using System.Data.SqlClient;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Properties;
using C1.C1Report;
using System.IO.IsolatedStorage;
using System.Collections.Concurrent;
using System.Xml.Serialization;


namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// frmReportBudgetComparativeIncomeStatement
    /// </summary>
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {
        /// <summary>
        /// Adds a header row and a total row for each sub-header found, then re-sorts the whole
        /// list by accountNumber so each header lands just before the accounts in its range and
        /// each total just after them. The new rows are appended to the caller's list before the
        /// sorted copy is returned, so the passed list also grows. With an empty subHeadersFound
        /// the list comes back unchanged and unsorted. Example: accounts 4010 and 4020 with header
        /// 4000 and total 4099 become 4000 H, 4010, 4020, 4099 S.
        /// </summary>
        private List<ReportBudgetComparativeTable> IncludeSubHeaderEntries(List<ReportBudgetComparativeTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                //Include sub-header account name
                foreach (GLGroupChartOfAccountsTable currentStruct in subHeadersFound)
                {
                    ReportBudgetComparativeTable tempStruct = new ReportBudgetComparativeTable();
                    tempStruct.accountNumber = currentStruct.headerAccount;
                    tempStruct.accountName = currentStruct.headerName;
                    // Only the number, name and type are set and the amounts stay at their
                    // defaults. SetSubHeadersGroupEntries never emits this marker row itself; it
                    // builds its own header row in its place.
                    tempStruct.accountType = "H";
                    currentGLEntries.Add(tempStruct);
                }

                //Include sub-header tota account name
                foreach (GLGroupChartOfAccountsTable currentStruct in subHeadersFound)
                {
                    ReportBudgetComparativeTable tempStruct = new ReportBudgetComparativeTable();
                    tempStruct.accountNumber = currentStruct.totalAccount;
                    tempStruct.accountName = currentStruct.totalName;
                    // SetSubHeadersGroupEntries relies on this total row sitting right after the
                    // last account of its range, so that its index jump steps over it; the sums
                    // shown on the total line are computed there, not taken from this row.
                    tempStruct.accountType = "S";
                    currentGLEntries.Add(tempStruct);
                }

                //Re-order the list by account number
                currentGLEntries = (from order in currentGLEntries orderby order.accountNumber select order).ToList();
            }
            return currentGLEntries;
        }

        /// <summary>
        /// Walks the sorted list from IncludeSubHeaderEntries and returns a new list. In it, each
        /// sub-header group is laid out as an indented name row, the accounts strictly between the
        /// header and total numbers, an underline row, a total row with summed amounts and a blank
        /// row. Other rows are copied with their names indented by five spaces. It reads the
        /// subHeaders and glSetUp fields and expects every "H" row to be followed by its range
        /// accounts and then its "S" row.
        /// </summary>
        private List<ReportBudgetComparativeTable> SetSubHeadersGroupEntries(List<ReportBudgetComparativeTable> accountEntries)
        {
            List<ReportBudgetComparativeTable> tempEntriesList = new List<ReportBudgetComparativeTable>();
            List<ReportBudgetComparativeTable> rangeEntriesList = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable tempStruct = null;

            // The same emptyLine instance is added after every group, so any later change to one
            // blank row, such as the header stamping in buildDataForBudgetComparativeReport, lands
            // on all of them.
            ReportBudgetComparativeTable emptyLine = new ReportBudgetComparativeTable();

            ReportBudgetComparativeTable topHeaderLine = new ReportBudgetComparativeTable();
            topHeaderLine.actualAmountStr = "Actual";
            topHeaderLine.actualBudgetAmountStr = "Budget";
            topHeaderLine.actualBudgetVarianceAmountStr = "Actual to Budget Variance";
            topHeaderLine.ytdAmountStr = "YTD";
            topHeaderLine.ytdBudgetAmountStr = "YTD Budget";
            topHeaderLine.ytdBudgetVarianceAmountStr = "YTD to Budget Variance";

            // Like emptyLine, this one object is reused as the underline row of every group; each
            // amount column holds "*" in place of a number.
            ReportBudgetComparativeTable underlineLine = new ReportBudgetComparativeTable();
            underlineLine.actualAmountStr = "*";
            underlineLine.actualBudgetAmountStr = "*";
            underlineLine.actualBudgetVarianceAmountStr = "*";
            underlineLine.ytdAmountStr = "*";
            underlineLine.ytdBudgetAmountStr = "*";
            underlineLine.ytdBudgetVarianceAmountStr = "*";


            for (int i = 0; i < accountEntries.Count; i++)
            {
                // An "H" row is taken as a sub-header account; its group runs from the header
                // number to the matching total number, exclusive at both ends. Account numbers
                // compare as strings (ordinal/culture CompareTo), so "100" sorts before "20";
                // ranges only work when numbers share a width.
                if (accountEntries[i].accountType == "H")
                {
                    //Find the current sub-header account info, so we can add the range between this sub-header and matching total accounts.

                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(x => x.headerAccount.Equals(accountEntries[i].accountNumber));

                    // Find returns null when no sub-header has this account number, and the next
                    // line then throws; every "H" row must match a subHeaders entry.
                    rangeEntriesList = accountEntries.FindAll(x => x.accountNumber.CompareTo(rangeSubHeaderAccount.headerAccount) > 0);
                    // The filters search the whole list, not just from index i onward. The count
                    // used for the index jump below is therefore right only when those accounts
                    // sit contiguously after the header, which the sort in IncludeSubHeaderEntries
                    // provides.
                    rangeEntriesList = rangeEntriesList.FindAll(x => x.accountNumber.CompareTo(rangeSubHeaderAccount.totalAccount) < 0);

                    //Add sub-header name
                    tempStruct = new ReportBudgetComparativeTable();
                    tempStruct.accountName = "     " + rangeSubHeaderAccount.headerName;
                    tempStruct.accountType = "H";
                    // The header row is a fresh object with no amounts. The range rows that follow
                    // are added as the original objects, so their names do not get the five-space
                    // indent that the else branch adds.
                    tempEntriesList.Add(tempStruct);

                    //Add range entries
                    tempEntriesList.AddRange(rangeEntriesList);

                    //Add underline entry
                    tempEntriesList.Add(underlineLine);

                    //Add total line for range
                    tempStruct = new ReportBudgetComparativeTable();
                    tempStruct.accountName = "     " + rangeSubHeaderAccount.totalName;
                    tempStruct.accountType = "S";
                    // Totals are recomputed from the numeric amount fields of the range rows, not
                    // from their Str fields, and are formatted with formatAmount; an empty range
                    // sums to zero. Example: range rows with actualAmount 100 and 250 give a total
                    // row showing formatAmount(350).
                    tempStruct.actualAmountStr = formatAmount(rangeEntriesList.Sum(x => x.actualAmount));
                    tempStruct.actualBudgetAmountStr = formatAmount(rangeEntriesList.Sum(x => x.actualBudgetAmount));
                    tempStruct.actualBudgetVarianceAmountStr = formatAmount(rangeEntriesList.Sum(x => x.actualBudgetVarianceAmount));
                    tempStruct.ytdAmountStr = formatAmount(rangeEntriesList.Sum(x => x.ytdAmount));
                    tempStruct.ytdBudgetAmountStr = formatAmount(rangeEntriesList.Sum(x => x.ytdBudgetAmount));
                    tempStruct.ytdBudgetVarianceAmountStr = formatAmount(rangeEntriesList.Sum(x => x.ytdBudgetVarianceAmount));
                    // Percentage columns are filled only when creditFirstByDefault is set, the
                    // same condition under which buildDataForBudgetComparativeReport calculates
                    // percentages; otherwise they stay at their defaults.
                    if (glSetUp.creditFirstByDefault)
                    {
                        tempStruct.actualPercentageStr = formatPercentage(rangeEntriesList.Sum(x => x.actualPercentage));
                        tempStruct.actualBudgetVariancePercentageStr = formatPercentage(rangeEntriesList.Sum(x => x.actualBudgetVariancePercentage));
                        tempStruct.ytdPercentageStr = formatPercentage(rangeEntriesList.Sum(x => x.ytdPercentage));
                        tempStruct.ytdBudgetVariancePercentageStr = formatPercentage(rangeEntriesList.Sum(x => x.ytdBudgetVariancePercentage));
                    }
                    tempEntriesList.Add(tempStruct);

                    //Add an empty line
                    tempEntriesList.Add(emptyLine);

                    //Move the index of the current position in list
                    i = i + rangeEntriesList.Count + 1;
                }
                else
                {
                    // Rows outside any sub-header range are copied into a new object, so the name
                    // indent does not alter the source row. Percentage values are copied only
                    // under creditFirstByDefault, the same rule as for the total rows.
                    tempStruct = new ReportBudgetComparativeTable();
                    tempStruct.accountName = "     " + accountEntries[i].accountName;
                    tempStruct.accountNumber = accountEntries[i].accountNumber;
                    tempStruct.accountType = accountEntries[i].accountType;
                    tempStruct.actualAmount = accountEntries[i].actualAmount;
                    tempStruct.actualAmountStr = accountEntries[i].actualAmountStr;
                    tempStruct.actualBudgetAmount = accountEntries[i].actualBudgetAmount;
                    tempStruct.actualBudgetAmountStr = accountEntries[i].actualBudgetAmountStr;
                    tempStruct.actualBudgetVarianceAmount = accountEntries[i].actualBudgetVarianceAmount;
                    tempStruct.actualBudgetVarianceAmountStr = accountEntries[i].actualBudgetVarianceAmountStr;
                    tempStruct.ytdAmount = accountEntries[i].ytdAmount;
                    tempStruct.ytdAmountStr = accountEntries[i].ytdAmountStr;
                    tempStruct.ytdBudgetAmount = accountEntries[i].ytdBudgetAmount;
                    tempStruct.ytdBudgetAmountStr = accountEntries[i].ytdBudgetAmountStr;
                    tempStruct.ytdBudgetVarianceAmount = accountEntries[i].ytdBudgetVarianceAmount;
                    tempStruct.ytdBudgetVarianceAmountStr = accountEntries[i].ytdBudgetVarianceAmountStr;
                    if (glSetUp.creditFirstByDefault)
                    {
                        tempStruct.actualPercentage = accountEntries[i].actualPercentage;
                        tempStruct.actualPercentageStr = accountEntries[i].actualPercentageStr;
                        tempStruct.actualBudgetVariancePercentage = accountEntries[i].actualBudgetVariancePercentage;
                        tempStruct.actualBudgetVariancePercentageStr = accountEntries[i].actualBudgetVariancePercentageStr;
                        tempStruct.ytdPercentage = accountEntries[i].ytdPercentage;
                        tempStruct.ytdPercentageStr = accountEntries[i].ytdPercentageStr;
                        tempStruct.ytdBudgetVariancePercentage = accountEntries[i].ytdBudgetVariancePercentage;
                        tempStruct.ytdBudgetVariancePercentageStr = accountEntries[i].ytdBudgetVariancePercentageStr;
                    }
                    tempEntriesList.Add(tempStruct);
                }
            }
            return tempEntriesList;
        }

        /// <summary>
        /// Builds the main income statement rows. It calculates column totals first, then adds each
        /// account group in a fixed order with its summary lines, then the net income line, and
        /// finally copies header data onto every row. The groups are sales or income, cost of
        /// sales, operating expense, other income, other expenses and provision for tax, matched by
        /// index to gcoas entries 6 to 11. The group lists are form fields and are overwritten here
        /// with their sub-header layouts.
        /// </summary>
        private List<ReportBudgetComparativeTable> buildDataForBudgetComparativeReport(ReportOptions options)
        {
            List<ReportBudgetComparativeTable> buildInfoList = new List<ReportBudgetComparativeTable>();
            // This one blank row object is added as the spacer after gross profit and after net
            // operating income, so both spacer positions share an instance.
            ReportBudgetComparativeTable tempStruct = new ReportBudgetComparativeTable();
            List<GLGroupChartOfAccountsTable> subHeadersFound;

            //Gather the totals for the column right after we are done adding up the amount totals
            calculateAmountEntriesByColumn(options);

            if (glSetUp.creditFirstByDefault) calculatePercentageEntriesByColumn();


            if (salesOrIncome.Count > 0)
            {
                // A sub-header belongs to this group when its headerAccount falls within the
                // group's header-to-total range in gcoas[6], with both ends inclusive; the later
                // groups use the same test with their own gcoas index.
                subHeadersFound = subHeaders.FindAll(x => x.headerAccount >= gcoas[6].headerAccount && x.headerAccount <= gcoas[6].totalAccount);
                if (subHeadersFound.Count > 0)
                {
                    salesOrIncome = IncludeSubHeaderEntries(salesOrIncome, subHeadersFound);
                    salesOrIncome = SetSubHeadersGroupEntries(salesOrIncome);
                }

                buildInfoList.AddRange(setGroupTotals(salesOrIncome, 6));
            }
            if (costOfSales.Count > 0)
            {
                subHeadersFound = subHeaders.FindAll(x => x.headerAccount >= gcoas[7].headerAccount && x.headerAccount <= gcoas[7].totalAccount);
                if (subHeadersFound.Count > 0)
                {
                    costOfSales = IncludeSubHeaderEntries(costOfSales, subHeadersFound);
                    costOfSales = SetSubHeadersGroupEntries(costOfSales);
                }

                buildInfoList.AddRange(setGroupTotals(costOfSales, 7));
                // The gross profit line is added only when cost of sales has rows; with no
                // cost-of-sales accounts the report shows neither the gross profit line nor its
                // spacer, even if sales rows exist.
                buildInfoList.Add(setGrossProfitTotals());
                //Add an empty line
                buildInfoList.Add(tempStruct);
            }
            if (operatingExpense.Count > 0)
            {
                subHeadersFound = subHeaders.FindAll(x => x.headerAccount >= gcoas[8].headerAccount && x.headerAccount <= gcoas[8].totalAccount);
                if (subHeadersFound.Count > 0)
                {
                    operatingExpense = IncludeSubHeaderEntries(operatingExpense, subHeadersFound);
                    operatingExpense = SetSubHeadersGroupEntries(operatingExpense);
                }


                buildInfoList.AddRange(setGroupTotals(operatingExpense, 8));
                //If group below doesn't have totals, don't add Net Income Loss amounts below.
                if ((otherIncome.Count > 0) || (otherExpenses.Count > 0) || (provisionForTax.Count > 0))
                {
                    // Example: with operating expenses but no other income, other expenses or tax
                    // rows, this line and its spacer are left out, and the net income line at the
                    // end follows the operating expenses directly.
                    buildInfoList.Add(setNetOperatingIncomeTotals());
                    //Add an empty line
                    buildInfoList.Add(tempStruct);
                }
            }

            if (otherIncome.Count > 0)
            {
                subHeadersFound = subHeaders.FindAll(x => x.headerAccount >= gcoas[9].headerAccount && x.headerAccount <= gcoas[9].totalAccount);
                if (subHeadersFound.Count > 0)
                {
                    otherIncome = IncludeSubHeaderEntries(otherIncome, subHeadersFound);
                    otherIncome = SetSubHeadersGroupEntries(otherIncome);
                }

                buildInfoList.AddRange(setGroupTotals(otherIncome, 9));
            }
            if (otherExpenses.Count > 0)
            {
                subHeadersFound = subHeaders.FindAll(x => x.headerAccount >= gcoas[10].headerAccount && x.headerAccount <= gcoas[10].totalAccount);
                if (subHeadersFound.Count > 0)
                {
                    otherExpenses = IncludeSubHeaderEntries(otherExpenses, subHeadersFound);
                    otherExpenses = SetSubHeadersGroupEntries(otherExpenses);
                }

                buildInfoList.AddRange(setGroupTotals(otherExpenses, 10));
            }
            if (provisionForTax.Count > 0)
            {
                subHeadersFound = subHeaders.FindAll(x => x.headerAccount >= gcoas[11].headerAccount && x.headerAccount <= gcoas[11].totalAccount);
                if (subHeadersFound.Count > 0)
                {
                    provisionForTax = IncludeSubHeaderEntries(provisionForTax, subHeadersFound);
                    provisionForTax = SetSubHeadersGroupEntries(provisionForTax);
                }

                buildInfoList.AddRange(setGroupTotals(provisionForTax, 11));
            }

            //Always calculate and add net income loss lines
            buildInfoList.Add(setNetOrIncomeLossTotals());

            string deptNameAndNumber = string.Empty;
            MainDepartmentsTable foundDept = null;
            // Department label: 0 leaves it empty, -1 uses NO_DEPARTMENT_STR and -2 uses
            // COMBINING_STR. Any other id is looked up in depts, giving the name followed by the
            // department ID in square brackets, or an empty label when no department has that id.
            if (options.idDept != 0)
            {

                if (options.idDept == -1)
                    deptNameAndNumber = Constants.NO_DEPARTMENT_STR;
                else if (options.idDept == -2)
                {
                    deptNameAndNumber = Constants.COMBINING_STR;
                }
                else
                {
                    foundDept = depts.Find(d => d.id.Equals(options.idDept));
                    if (foundDept != null) deptNameAndNumber =
                        foundDept.departmentName + Constants.SPACE +
                            Constants.INSIDE_SQBRACKETS_START_STR + foundDept.departmentID + Constants.INSIDE_SQBRACKETS_END_STR;
                }
            }

            // startDate and endDate are read through Value, so both must be set; a null date
            // throws InvalidOperationException here. The strings use the current culture's short
            // date format.
            string startDateStr = options.startDate.Value.ToShortDateString();
            string endDateStr = options.endDate.Value.ToShortDateString();

            string reportName = Resources.GLR31rptName_BudgetComparativeIS;
            string preparedBy = glSetUp.preparedBy; //This string value varies when admin has entered any custom info
            string closingStatement = glSetUp.closingStatement; //This string value varies when admin has entered any custom info
            string dateAndTimeStr = System.DateTime.Now.ToShortDateString() + Constants.SPACE + System.DateTime.Now.ToLongTimeString();

            // Custom report text replaces the setup values only when changedValues is set. The
            // custom dateAndTime is only tested for emptiness: an empty value blanks the
            // timestamp, and any other value keeps the generated one.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues)
                {
                    //Set new custom values
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    if (customerReportInfo.dateAndTime == string.Empty) dateAndTimeStr = string.Empty;
                }
            }

            bool showPageCount = glSetUp.numericSortVendors; //This settings locates the position of the page count dynamically.

            // Header values live on each row, not in a separate object, so they are copied onto
            // every row, the shared blank and underline rows included; GetCompanyName is called
            // once per row.
            for (int i = 0; i < buildInfoList.Count; i++)
            {
                buildInfoList[i].reportName = reportName;
                buildInfoList[i].deptStr = deptNameAndNumber;
                buildInfoList[i].startDateStr = startDateStr;
                buildInfoList[i].endDateStr = endDateStr;
                buildInfoList[i].businessName = GetCompanyName();
                buildInfoList[i].preparedBy = preparedBy;
                buildInfoList[i].closingStatement = closingStatement;
                buildInfoList[i].dateAndTime = dateAndTimeStr;
                buildInfoList[i].showPageCount = showPageCount;
            }

            return buildInfoList;
        }

        /// <summary>
        /// Sample function that illustrates how to get information to build the Budget Comparative Cover sheet report.
        /// Note function can to be modified as needed.
        /// By default, some info is retrieved from Setup and some from Main Business Info
        /// </summary>
        /// <param name="options"></param>
        /// <returns></returns>
        private List<ReportBudgetComparativeTable> buildDataForBudgetComparativeCoverSheetReport(ReportOptions options)
        {
            List<ReportBudgetComparativeTable> buildInfoList = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable tempStruct = new ReportBudgetComparativeTable();

            // Returns exactly one row, which is left blank when populateMainBusinessInfo returns
            // null. The address text travels in amount string fields: actualAmountStr holds
            // address1, and actualBudgetAmountStr holds the city and zip joined by
            // Constants.COMMA.
            MainBusinessInfoTable mainBusinessInfo = glc.populateMainBusinessInfo();
            if (mainBusinessInfo != null)
            {
                MainAddressInfoTable mainAddressInfo = glc.populateMainAddresInfo(mainBusinessInfo.idAddressInfo);

                tempStruct.businessName = mainBusinessInfo.businessName;
                tempStruct.actualAmountStr = mainAddressInfo.address1;
                tempStruct.actualBudgetAmountStr = mainAddressInfo.city + Constants.COMMA + mainAddressInfo.zip;
                tempStruct.endDateStr = options.endDate.Value.ToShortDateString();
                // The setup preparer name and the phone number are put into one field, separated
                // by Constants.LINE_BREAK, so they print on separate lines.
                tempStruct.preparedBy = glSetUp.preparedBy + Constants.SPACE + Constants.LINE_BREAK + mainAddressInfo.phone;
                if (tempStruct.preparedBy.Equals(Constants.LINE_BREAK)) tempStruct.preparedBy = string.Empty;
            }

            buildInfoList.Add(tempStruct);

            return buildInfoList;
        }

        /// <summary>
        /// Returns one row for the disclaimer letter. It carries the business name and address laid
        /// out as on the cover sheet, today's date in startDateStr, the chosen end date, and, in
        /// ytdAmountStr, the name of the month after the end date's month.
        /// </summary>
        private List<ReportBudgetComparativeTable> buildDataForBudgetComparativeDisclaimerLetterReport(ReportOptions options)
        {
            // Thirteen names: the twelve months plus a trailing MonthJanAfterDecMB entry, so that
            // a December end date still has a following entry to pick.
            string[] monthsArr =
{
Resources.MonthJanuaryName, Resources.MonthFebruaryName,
Resources.MonthMarchName, Resources.MonthAprilName,
Resources.MonthMayName, Resources.MonthJuneName,
Resources.MonthJulyName, Resources.MonthAugustName,
Resources.MonthSeptemberName, Resources.MonthOctoberName,
Resources.MonthNovemberName, Resources.MonthDecemberName,
Resources.MonthJanAfterDecMB
};


            List<ReportBudgetComparativeTable> buildInfoList = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable tempStruct = new ReportBudgetComparativeTable();


            MainBusinessInfoTable mainBusinessInfo = glc.populateMainBusinessInfo();

            if (mainBusinessInfo != null)
            {
                MainAddressInfoTable mainAddressInfo = glc.populateMainAddresInfo(mainBusinessInfo.idAddressInfo);

                tempStruct.businessName = mainBusinessInfo.businessName;
                tempStruct.actualAmountStr = mainAddressInfo.address1;
                tempStruct.actualBudgetAmountStr = mainAddressInfo.city + Constants.COMMA + mainAddressInfo.zip;
                tempStruct.endDateStr = options.endDate.Value.ToShortDateString();

            }

            // The escaped commas give the long form of the date: weekday name, month name, day
            // without a leading zero and four-digit year, with names from the current culture.
            string todaysDate = DateTime.Now.ToString(@"dddd\, MMMM d\, yyyy");

            tempStruct.startDateStr = todaysDate;

            // endDate is read through Value below, outside the business-info check, so a null end
            // date throws even when no business info exists.
            tempStruct.endDateEntered = options.endDate;

            // The -1 and +1 cancel, so the index equals the month number itself, which in this
            // zero-based array selects the following month. Example: an end date in March (3)
            // gives index 3, the April name; December (12) gives index 12, the MonthJanAfterDecMB
            // entry.
            int indexOfMonthArr = tempStruct.endDateEntered.Value.Month - 1 + 1; /*For JanAfterDec optional month*/

            tempStruct.ytdAmountStr = monthsArr[indexOfMonthArr];

            buildInfoList.Add(tempStruct);

            return buildInfoList;
        }

    }
}
