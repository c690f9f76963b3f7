/*
 * Builds the rows for a profit-and-loss supporting schedule and for the report's inventory lines,
 * and sends a print request to one of two report handlers. printTheReport checks that options were
 * chosen and a business year end is set, then chooses a handler by department id.
 * buildDataForPLSupportingScheduleReport treats each account of type 6 as a group heading and
 * gathers the accounts in its number range. It signs, formats and totals their amounts, and uses
 * the percentage helpers for the base figures. It reads shared form state such as coas, glSetUp,
 * includeAccountNumbers and the entry lists, so these must be loaded before it runs. setInventory
 * builds a beginning and an ending inventory row from an opening balance and dated entries, using
 * either a calendar year or a year that ends in a configured month.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLNew : Form
    {
        #region printTheReport

        void printTheReport(ReportOptions options)
        {
            // A special-case request turns includeAccountNumbers on for the form, and nothing in
            // this method turns it off, so later reports built by this form also show account
            // numbers.
            if (options.specialCase)
                includeAccountNumbers = true;

            if (options.optionsChosen != string.Empty && glSetUp.businessYearEnd != string.Empty)
            {
                // With no departments loaded, the department id is forced to 0, which also keeps
                // the request away from the -2 handler below.
                if (depts.Count == 0)
                    options.idDept = 0;

                if (options.idDept == -2)
                    plReportHandlerOptionALL(options);
                else
                    plReportHandler(options);

            }
        }

        #endregion

        #region getGroupSign

        /// <summary>
        /// Returns -1 for accounts in groups 7 and 10 and 1 for every other group. Callers multiply
        /// account totals by it, so those groups' amounts have their sign flipped in the schedule.
        /// </summary>
        int getGroupSign(ChartOfAccountsTable coa)
        {
            if (coa.idGroup == 7 || coa.idGroup == 10)
                return -1;
            else
                return 1;
        }

        #endregion

        #region percentage Calculations

        /// <summary>
        /// Base for the period percentage column. With useGrossPercentage on, it is the period
        /// total of salesOrIncome minus that of costOfSales, so sales of 1000 and cost of 400 give
        /// 600. Otherwise it is the sales total alone, and it is 0 when the lists are empty.
        /// </summary>
        decimal percentageFromToCalculations()
        {
            decimal sub = 0;

            if (glSetUp.useGrossPercentage)
                sub = salesOrIncome.Sum(x => x.fromToAccountTotal) - costOfSales.Sum(x => x.fromToAccountTotal);
            else
                sub = salesOrIncome.Sum(x => x.fromToAccountTotal);

            return sub;
        }

        decimal percentageYTDCalculations()
        {
            decimal sub = 0;

            if (glSetUp.useGrossPercentage)
                sub = salesOrIncome.Sum(x => x.ytdAccountTotal) - costOfSales.Sum(x => x.ytdAccountTotal);
            else
                sub = salesOrIncome.Sum(x => x.ytdAccountTotal);

            return sub;
        }

        /// <summary>
        /// Counts the rows whose period total is nonzero. It filters a copy, so the caller's list
        /// keeps its zero rows. Only fromToAccountTotal is checked, so a row with a year-to-date
        /// amount but no period amount counts as zero.
        /// </summary>
        int excludeZeroAmounts(List<ReportPLTable> accounts)
        {
            List<ReportPLTable> thing = new List<ReportPLTable>();
            thing.AddRange(accounts);
            thing.RemoveAll(x => x.fromToAccountTotal == 0);
            return thing.Count();
        }

        #endregion

        #region buildDataForPLSupportingScheduleReport

        List<ReportPLTable> buildDataForPLSupportingScheduleReport(ReportOptions options)
        {
            List<ReportPLTable> reports = new List<ReportPLTable>();
            ReportPLTable report = null;
            List<ReportPLTable> subReports = new List<ReportPLTable>();
            // Each type-6 account acts as a group heading. The range of accounts listed under it
            // runs from its own number through its accountConsolidateThru value.
            List<ChartOfAccountsTable> tempCoas = coas.FindAll(x => x.accountType == 6);

            decimal fullSummationFromTo = percentageFromToCalculations();

            decimal fullSummationYTD = percentageYTDCalculations();

            for (int i = 0; i < tempCoas.Count(); i++)
            {
                int sign = getGroupSign(tempCoas[i]);

                int start = (int)tempCoas[i].accountNumber;
                int end = (int)tempCoas[i].accountConsolidateThru;
                // The range is inclusive and FindAll keeps the order of coas, so the heading
                // account is normally in tempCoas2. The first account found becomes the group's
                // heading row below.
                List<ChartOfAccountsTable> tempCoas2 = coas.FindAll(x => x.accountNumber >= start &&
                                                                x.accountNumber <= end);

                foreach (ChartOfAccountsTable coa in tempCoas2)
                {
                    report = new ReportPLTable();

                    // With account numbers on, the number goes in its own column and the name gets
                    // a colon prefix. Otherwise the name is indented with spaces alone. The
                    // heading row's leading spaces are trimmed later.
                    if (includeAccountNumbers)
                    {
                        report.accountNumberString = coa.accountNumber.ToString();
                        report.accountName = "    : " + coa.accountName;
                    }
                    else
                    {
                        report.accountName = "      " + coa.accountName;
                    }

                    // The group sign is applied before formatting, so both the stored amount and
                    // its text carry the flipped sign.
                    report.fromToAccountTotal = sign * fromToColumn(coa, acctEntriesFromTo);
                    report.ytdAccountTotal = sign * ytdColumn(coa, acctEntriesYTDAsOf);

                    report.fromToAccountTotalStr = formatAmount(report.fromToAccountTotal);
                    report.ytdAccountTotalStr = formatAmount(report.ytdAccountTotal);

                    // Percentages are filled only when creditFirstByDefault is set. Otherwise the
                    // percent strings stay unset, and the group total below shows none.
                    if (glSetUp.creditFirstByDefault)
                    {
                        report.fromToPercent = calculatePercentage(report.fromToAccountTotal, fullSummationFromTo);
                        report.ytdPercent = calculatePercentage(report.ytdAccountTotal, fullSummationYTD);

                        report.fromToPercentStr = formatPercentage(report.fromToPercent);
                        report.ytdPercentStr = formatPercentage(report.ytdPercent);
                    }

                    subReports.Add(report);
                }

                // A group is printed only if at least one of its accounts has a nonzero period
                // amount. Otherwise its rows are thrown away by the Clear at the end of the loop.
                if (excludeZeroAmounts(subReports) > 0)
                {
                    // The first row becomes the heading. Its indent is removed, and any zero
                    // amount or percent is shown blank rather than as a formatted zero.
                    subReports[0].accountName = subReports[0].accountName.TrimStart();

                    if (subReports[0].fromToAccountTotal == 0.0m)
                        subReports[0].fromToAccountTotalStr = string.Empty;
                    if (subReports[0].fromToPercent == 0.0m)
                        subReports[0].fromToPercentStr = string.Empty;
                    if (subReports[0].ytdAccountTotal == 0.0m)
                        subReports[0].ytdAccountTotalStr = string.Empty;
                    if (subReports[0].ytdPercent == 0.0m)
                        subReports[0].ytdPercentStr = string.Empty;

                    string temp = subReports[0].accountName;

                    // The heading row is moved out before zero rows are removed and the total is
                    // taken, so the heading's own amount is not part of the group total. For
                    // example, a heading of 0 with details of 200, 0 and 300 keeps two detail rows
                    // and gives a total of 500.
                    reports.Add(subReports[0]);
                    subReports.RemoveAt(0);
                    // Detail rows are dropped when the period amount is zero, even if their
                    // year-to-date amount is not zero.
                    subReports.RemoveAll(x => x.fromToAccountTotal == 0);

                    ReportPLTable spacer = new ReportPLTable();
                    spacer.fromToAccountTotalStr = "------------";
                    spacer.ytdAccountTotalStr = "------------";
                    subReports.Add(spacer);

                    // The total row is labelled with the heading's trimmed name. Its percentages
                    // are the sums of the detail rows' percentages, not values recomputed from the
                    // totals.
                    ReportPLTable group = new ReportPLTable();
                    group.accountName = "Total " + temp;
                    group.fromToAccountTotalStr = formatAmount(subReports.Sum(x => x.fromToAccountTotal));
                    group.ytdAccountTotalStr = formatAmount(subReports.Sum(x => x.ytdAccountTotal));

                    if (glSetUp.creditFirstByDefault)
                    {
                        group.fromToPercentStr = formatPercentage(subReports.Sum(x => x.fromToPercent));
                        group.ytdPercentStr = formatPercentage(subReports.Sum(x => x.ytdPercent));
                    }

                    subReports.Add(group);

                    // An empty row after each total separates one group from the next.
                    ReportPLTable spacer2 = new ReportPLTable();
                    subReports.Add(spacer2);

                    reports.AddRange(subReports);
                }

                subReports.Clear();
            }

            string idDeptString = string.Empty;
            MainDepartmentsTable mdt = null;

            // Department label: 0 leaves it blank, -1 and -2 get fixed labels, and any other id is
            // looked up in depts. An id that is not found also leaves it blank.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    idDeptString = "-All Departments-";
                else if (options.idDept == -2)
                {
                    idDeptString = "-Income/Expense By Dept Reports-";
                }
                else
                {
                    mdt = depts.Find(x => x.id == options.idDept);
                    if (mdt != null)
                        idDeptString = mdt.departmentName + " .. Dept ID: " + mdt.departmentID + " --";
                }
            }

            // The period line uses the chosen start and end dates. The year-to-date line always
            // starts on January 1 of the start date's year, whatever business year end is set.
            // Both dates need values, since .Value is read directly.
            string fromToDate = "For The Period Beginning " + options.startDate.Value.ToShortDateString() + " Through " + options.endDate.Value.ToShortDateString();
            string ytdDate = "For The Year To Date Beginning " + new DateTime(options.startDate.Value.Year, 1, 1).ToShortDateString() +
                               " Through " + options.endDate.Value.ToShortDateString();
            string asOfDate = Convert.ToDateTime(options.endDate).ToShortDateString();
            string printDate = DateTime.Now.ToShortDateString();
            string printTimetamp = printDate + "  " + DateTime.Now.ToLongTimeString();

            bool numericSortVendors = glSetUp.numericSortVendors;

            // The heading fields are copied onto every row, so each row carries them for the
            // printed report. showPageCount takes its value from the numericSortVendors setting.
            for (int i = 0; i < reports.Count(); i++)
            {
                reports[i].asOfDate = asOfDate;
                reports[i].deptStr = idDeptString;
                reports[i].fromToDate = fromToDate;
                reports[i].ytdDate = ytdDate;
                reports[i].businessName = GetCompanyName();
                reports[i].preparedBy = glSetUp.preparedBy;
                reports[i].closingStatement = glSetUp.closingStatement;
                reports[i].showPageCount = numericSortVendors;
                reports[i].dateAndTime = printTimetamp;
            }

            // When no group is printed, one empty row carrying the heading fields is returned so
            // the report still has its heading. This row does not get showPageCount or the print
            // timestamp.
            if (reports.Count == 0)
            {
                report = new ReportPLTable();
                report.asOfDate = asOfDate;
                report.deptStr = idDeptString;
                report.fromToDate = fromToDate;
                report.ytdDate = ytdDate;
                report.businessName = GetCompanyName();
                report.preparedBy = glSetUp.preparedBy;
                report.closingStatement = glSetUp.closingStatement;
                reports.Add(report);
            }

            return reports;
        }

        #endregion

        #region setInventory

        List<ReportPLTable> setInventory(ReportOptions options)
        {
            List<ReportPLTable> listReports = new List<ReportPLTable>();
            List<ReportPLTable> endingInvAcctEntries = new List<ReportPLTable>();
            List<ReportPLTable> endingInvAcctEntriesYTD = new List<ReportPLTable>();

            int accountTypeInventoryBeg = 8;
            int accountTypeInventoryEnd = 9;
            int accountTypeInventoryYTD = 10;

            // Go by the type numbers here: the opening balance is read for the type 8 account, the
            // beginning row is labelled from the type 9 account, and the ending row from the type
            // 10 account.
            ChartOfAccountsTable inventoryInfo = glc.populateCOAbyAcctType(accountTypeInventoryBeg);
            ChartOfAccountsTable inventoryBeg = glc.populateCOAbyAcctType(accountTypeInventoryEnd);
            ChartOfAccountsTable inventoryYTD = glc.populateCOAbyAcctType(accountTypeInventoryYTD);

            // This opening balance is the base for both rows. It is added to the earlier entries
            // for the beginning amount and subtracted from the year-to-date entries for the ending
            // amount.
            decimal enteredOpeningBalance = getOpeningBalancesFromMaster(inventoryInfo.id);

            ReportPLTable rptInvBeg = new ReportPLTable();
            rptInvBeg.accountName = "      " + inventoryBeg.accountName;
            rptInvBeg.accountNumber = inventoryBeg.accountNumber;

            // Jan Dec

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                // On a calendar year, a start of January 1 means no entries come before the period
                // within the year, so the beginning amount is just the opening balance.
                if (options.startDate.Value.Month == 1)
                {
                    if (options.startDate.Value.Day == 1)
                    {
                        rptInvBeg.fromToAccountTotal = enteredOpeningBalance;
                    }
                    else
                    {
                        // For a January start after the 1st, entries from January 1 through the
                        // day before are added to the opening balance. Day - 1 is at least 1 here,
                        // so the date is valid. For example, a start of January 10 sums the
                        // entries dated January 1 through 9.
                        DateTime dtInventoryStart = new DateTime(options.startDate.Value.Year, 1, 1);
                        DateTime dtInventoryEnd = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month, options.startDate.Value.Day - 1);
                        List<ReportPLTable> subsetInventoryAcctEntries = inventoryEntriesYTD.FindAll(x => x.entryDate.Value >= dtInventoryStart &&
                                                                                                          x.entryDate.Value <= dtInventoryEnd);


                        rptInvBeg.fromToAccountTotal = subsetInventoryAcctEntries.Sum(x => x.ytdAccountTotal) + enteredOpeningBalance;
                    }
                }
                else
                {
                    DateTime dtInventoryStart = new DateTime(options.startDate.Value.Year, 1, 1);
                    // This branch covers start months 2 to 12. The period end is the day before
                    // the start date.
                    DateTime dtInventoryEnd = options.startDate.Value.AddDays(-1);
                    // For example, a start of March 15 sums the inventoryEntriesYTD rows dated
                    // January 1 through March 14 and adds the opening balance.
                    List<ReportPLTable> subsetInventoryAcctEntries = inventoryEntriesYTD.FindAll(x => x.entryDate.Value >= dtInventoryStart &&
                                                                                                      x.entryDate.Value <= dtInventoryEnd);

                    rptInvBeg.fromToAccountTotal = subsetInventoryAcctEntries.Sum(x => x.ytdAccountTotal) + enteredOpeningBalance;
                }


                // Year Ending December
            }
            else
            {
                // Here businessYearEnd holds the number of the year-end month, and int.Parse
                // throws if it is not numeric. A value of 6, for example, is a year that runs from
                // July through June.
                int yearEnding = int.Parse(glSetUp.businessYearEnd);

                // A start on the 1st of the month after the year-end month is the first day of the
                // financial year, so only the opening balance applies. For example, a year end of
                // 6 and a start of July 1.
                if (options.startDate.Value.Month == yearEnding + 1)
                {
                    if (options.startDate.Value.Day == 1)
                    {
                        rptInvBeg.fromToAccountTotal = enteredOpeningBalance;
                    }
                    else
                    {
                        // yearEnding % 12 + 1 is the first month of the financial year and wraps
                        // 12 to 1. Entries from the date GetStartOfFinancialYear returns through
                        // the day before the start date are added to the opening balance.
                        DateTime yearStart = GetStartOfFinancialYear(options.startDate.Value, yearEnding % 12 + 1);

                        DateTime dtInventoryStart = yearStart;
                        DateTime dtInventoryEnd = options.startDate.Value.AddDays(-1);
                        List<ReportPLTable> subsetInventoryAcctEntries = inventoryEntriesYTD.FindAll(x => x.entryDate.Value >= dtInventoryStart &&
                                                                                                          x.entryDate.Value <= dtInventoryEnd);


                        rptInvBeg.fromToAccountTotal = subsetInventoryAcctEntries.Sum(x => x.ytdAccountTotal) + enteredOpeningBalance;
                    }
                }
                else
                {
                    // Same calculation as the branch above, for a start in any month other than
                    // the first month of the financial year. For example, a year end of 6 and a
                    // start of September 15 take the entries from the financial-year start through
                    // September 14.
                    DateTime yearStart = GetStartOfFinancialYear(options.startDate.Value, yearEnding % 12 + 1);

                    DateTime dtInventoryStart = yearStart;
                    DateTime dtInventoryEnd = options.startDate.Value.AddDays(-1);
                    List<ReportPLTable> subsetInventoryAcctEntries = inventoryEntriesYTD.FindAll(x => x.entryDate.Value >= dtInventoryStart &&
                                                                                                      x.entryDate.Value <= dtInventoryEnd);

                    rptInvBeg.fromToAccountTotal = subsetInventoryAcctEntries.Sum(x => x.ytdAccountTotal) + enteredOpeningBalance;
                }
            }

            rptInvBeg.fromToAccountTotalStr = formatAmount(rptInvBeg.fromToAccountTotal);

            // The beginning row's year-to-date column is the opening balance alone.
            rptInvBeg.ytdAccountTotal = enteredOpeningBalance;
            rptInvBeg.ytdAccountTotalStr = formatAmount(rptInvBeg.ytdAccountTotal);

            listReports.Add(rptInvBeg);

            ReportPLTable endingInventory = new ReportPLTable();
            endingInventory.accountName = "      " + inventoryYTD.accountName;
            endingInventory.accountNumber = inventoryYTD.accountNumber;

            // The ending amounts come from acctEntriesYTDAsOf, not from the inventoryEntriesYTD
            // list used for the beginning row. The period set runs from the start date through the
            // end date, and the year-to-date set runs from the year start through the end date.
            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                DateTime dtEndingStart = options.startDate.Value;
                endingInvAcctEntries = acctEntriesYTDAsOf.FindAll(x => x.entryDate.Value >= dtEndingStart &&
                                                                             x.entryDate.Value <= options.endDate.Value);

                DateTime yearStart1 = new DateTime(options.startDate.Value.Year, 1, 1);
                DateTime dtEndingStartYTD = yearStart1;

                endingInvAcctEntriesYTD = acctEntriesYTDAsOf.FindAll(x => x.entryDate.Value >= dtEndingStartYTD &&
                                                                     x.entryDate.Value <= options.endDate.Value);
            }
            else
            {
                DateTime dtEndingStart = options.startDate.Value;
                endingInvAcctEntries = acctEntriesYTDAsOf.FindAll(x => x.entryDate.Value >= dtEndingStart &&
                                                                             x.entryDate.Value <= options.endDate.Value);

                int yearEnding = int.Parse(glSetUp.businessYearEnd);
                DateTime yearStart = GetStartOfFinancialYear(options.startDate.Value, yearEnding % 12 + 1);

                DateTime dtEndingStartYTD = yearStart;
                endingInvAcctEntriesYTD = acctEntriesYTDAsOf.FindAll(x => x.entryDate.Value >= dtEndingStartYTD &&
                    x.entryDate.Value <= options.endDate.Value);
            }

            // The period ending amount is the period entries minus the beginning amount, and
            // multiplying by decimal.One leaves the value unchanged. For example, a beginning of
            // 1000 and period entries of 1500 give 500. The year-to-date figure below subtracts
            // the opening balance instead.
            endingInventory.fromToAccountTotal = decimal.One * (endingInvAcctEntries.Sum(x => x.ytdAccountTotal)) - rptInvBeg.fromToAccountTotal;
            endingInventory.fromToAccountTotalStr = formatAmount(endingInventory.fromToAccountTotal);

            endingInventory.ytdAccountTotal = decimal.One * (endingInvAcctEntriesYTD.Sum(x => x.ytdAccountTotal)) - enteredOpeningBalance;
            endingInventory.ytdAccountTotalStr = formatAmount(endingInventory.ytdAccountTotal);

            listReports.Add(endingInventory);

            return listReports;
        }

        #endregion
    }

}
