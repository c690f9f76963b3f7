/*
 * Builds the row lists behind a profit-and-loss report: a supporting schedule of consolidating
 * account ranges with their own subtotals, plus six group lists with amount and percentage
 * columns. calculateColumnTotals fills the group fields from consecutive gcoas entries and can
 * splice in the two rows made by setInventory. calculateColumnPercentageTotals then sets each
 * row's percentages against a base read from those filled lists. setCurrentGroup wraps one list
 * with a heading, an underline, a total and a blank row. The methods share form fields such as
 * coas, glSetUp, the entry lists and the group lists, so the groups must be filled before
 * percentages or group layout are built.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using WindowsApplication_GL.Business_Layer;
namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL
    {
        /// <summary>
        /// For each account of type 6, gathers every account numbered from it through its
        /// accountConsolidateThru and makes one row per account. The block appears only when
        /// excludeZeroAmounts returns a count above zero. A kept block becomes a heading row, the
        /// surviving detail rows, an underline row, a total row and a blank row. Every row then
        /// receives the same heading fields.
        /// </summary>
        private List<ReportPLTable> buildDataForPLSupportingScheduleReport(ReportOptions options)
        {
            List<ReportPLTable> plReport = new List<ReportPLTable>();
            ReportPLTable plField = null;
            List<ReportPLTable> plFields = new List<ReportPLTable>();
            List<ChartOfAccountsTable> headerAccounts = coas.FindAll(delegate (ChartOfAccountsTable t) { return t.accountType == 6; });
            // Both divisors are computed once, outside the loops, because every row's percentage
            // uses the same base.
            decimal fromToDivider = percentageFromToCalculations();
            decimal ytdDivider = percentageYTDCalculations();
            for (int a = 0; a < headerAccounts.Count; a++)
            {
                int tbAmount, accountStart, accountEnd;
                List<ChartOfAccountsTable> coaTBAccounts;
                // The group sign multiplies both totals, so every row in the block shows its
                // amounts with the sign chosen for its group.
                int groupSign = getGroupSign(headerAccounts[a]);
                accountStart = (int)headerAccounts[a].accountNumber;
                accountEnd = (int)headerAccounts[a].accountConsolidateThru;
                // The range includes both ends, and FindAll keeps coas order, so plFields[0] below
                // is whichever in-range account comes first in coas.
                coaTBAccounts = coas.FindAll(delegate (ChartOfAccountsTable t) { return t.accountNumber >= accountStart && t.accountNumber <= accountEnd; });
                for (int i = 0; i < coaTBAccounts.Count; i++)
                {
                    plField = new ReportPLTable();
                    // With account numbers shown, the number gets its own column and the name
                    // takes the spaceTwo indent; without them, the name takes spaceOne.
                    if (includeAccountNumbers)
                    {
                        plField.accountNumberString = coaTBAccounts[i].accountNumber.ToString();
                        plField.accountName = spaceTwo + coaTBAccounts[i].accountName;
                    }
                    else
                        plField.accountName = spaceOne + coaTBAccounts[i].accountName;
                    plField.fromToAccountTotal = groupSign * fromToColumn(coaTBAccounts[i], acctEntriesFromTo);
                    plField.ytdAccountTotal = groupSign * ytdColumn(coaTBAccounts[i], acctEntriesYTDAsOf);
                    plField.fromToAccountTotalStr = formatAmount(plField.fromToAccountTotal);
                    plField.ytdAccountTotalStr = formatAmount(plField.ytdAccountTotal);
                    // Percentages are filled only when creditFirstByDefault is set; otherwise the
                    // percentage fields stay as the new row created them.
                    if (glSetUp.creditFirstByDefault)
                    {
                        plField.fromToPercent = calculatePercentage(plField.fromToAccountTotal, fromToDivider);
                        plField.ytdPercent = calculatePercentage(plField.ytdAccountTotal, ytdDivider);
                        plField.fromToPercentStr = formatPercentage(plField.fromToPercent);
                        plField.ytdPercentStr = formatPercentage(plField.ytdPercent);
                    }
                    plFields.Add(plField);
                }
                // When the count is zero, the whole block, including its heading, is skipped and
                // only cleared below.
                tbAmount = excludeZeroAmounts(plFields);
                if (tbAmount > 0)
                {
                    // The first row becomes the block heading: its indent is trimmed and any zero
                    // amount or percentage is blanked, so no zero prints beside the heading. Its
                    // name is reused for the total line; for example, a first account named Sales
                    // gives "Total Sales".
                    plFields[0].accountName = plFields[0].accountName.TrimStart();
                    if (plFields[0].fromToAccountTotal == 0)
                        plFields[0].fromToAccountTotalStr = string.Empty;
                    if (plFields[0].fromToPercent == 0)
                        plFields[0].fromToPercentStr = string.Empty;
                    if (plFields[0].ytdAccountTotal == 0)
                        plFields[0].ytdAccountTotalStr = string.Empty;
                    if (plFields[0].ytdPercent == 0)
                        plFields[0].ytdPercentStr = string.Empty;
                    string subTotal = plFields[0].accountName;
                    plReport.Add(plFields[0]);
                    // The heading row is removed before the sums below, so its own amounts are not
                    // part of the block total.
                    plFields.RemoveAt(0);
                    // Rows whose two amount strings are both null or empty are dropped, and their
                    // amounts are therefore left out of the total as well.
                    plFields.RemoveAll(delegate (ReportPLTable r) { return string.IsNullOrEmpty(r.fromToAccountTotalStr) && string.IsNullOrEmpty(r.ytdAccountTotalStr); });
                    // The underline row sets only preformatted dash strings in the two amount
                    // columns and no numeric totals.
                    ReportPLTable totalSpace = new ReportPLTable();
                    totalSpace.fromToAccountTotalStr = @"                                                                           -------------                                                                -------------                                                         --------------                                                      --------------";
                    totalSpace.ytdAccountTotalStr = @"                                               -------------                                                                    -------------                                                    --------------";
                    plFields.Add(totalSpace);
                    ReportPLTable total = new ReportPLTable();
                    total.accountName = spaceOne + "Total " + subTotal;
                    total.fromToAccountTotalStr = formatAmount(plFields.Sum(p => p.fromToAccountTotal));
                    total.ytdAccountTotalStr = formatAmount(plFields.Sum(p => p.ytdAccountTotal));
                    if (glSetUp.creditFirstByDefault)
                    {
                        // The total's percentages are the sum of the detail rows' percentages, not
                        // recomputed from the total amount.
                        total.fromToPercentStr = formatPercentage(plFields.Sum(p => p.fromToPercent));
                        total.ytdPercentStr = formatPercentage(plFields.Sum(p => p.ytdPercent));
                    }
                    plFields.Add(total);
                    ReportPLTable space = new ReportPLTable();
                    plFields.Add(space);
                    plReport.AddRange(plFields);
                }
                // Clearing here runs for skipped blocks too, so each header account starts with an
                // empty list.
                plFields.Clear();
            }
            MainDepartmentsTable dept = null;
            // An idDept of 0 or -1 leaves dept null and deptStr empty; any other id is looked up
            // in depts, and an id that is not found also leaves deptStr empty.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    dept = depts.Find(delegate (MainDepartmentsTable t) { return t.id == options.idDept; });
            }
            string deptStr = string.Empty;
            if (dept != null)
                deptStr = dept.departmentName + " (" + dept.departmentID + ")";
            // startDate and endDate are nullable, and .Value throws InvalidOperationException when
            // either is null. The YTD label always starts on 1 January of the start date's year,
            // whatever the business year end is.
            string fromToDate = " " + options.startDate.Value.ToShortDateString() + " - " + options.endDate.Value.ToShortDateString();
            string ytdDate = "YTD " + new DateTime(options.startDate.Value.Year, 1, 1).ToShortDateString() + " - " + options.endDate.Value.ToShortDateString();
            string asOfDate = options.endDate.Value.ToShortDateString();
            string dateAndTime = DateTime.Now.ToShortDateString() +  " at " + DateTime.Now.ToLongTimeString();
            bool numericSortVendors = glSetUp.numericSortVendors;
            for (int i = 0; i < plReport.Count; i++)
            {
                plReport[i].asOfDate = asOfDate;
                plReport[i].deptStr = deptStr;
                plReport[i].fromToDate = fromToDate;
                plReport[i].ytdDate = ytdDate;
                plReport[i].businessName = GetCompanyName();
                plReport[i].preparedBy = glSetUp.preparedBy;
                plReport[i].closingStatement = glSetUp.closingStatement;
                plReport[i].showPageCount = numericSortVendors;
                plReport[i].dateAndTime = dateAndTime;
            }
            // When no block survives, one row carrying only the heading fields is returned, so the
            // report can still print its headings; this row does not set showPageCount or
            // dateAndTime.
            if (plReport.Count == 0)
            {
                plField = new ReportPLTable();
                plField.asOfDate = asOfDate;
                plField.deptStr = deptStr;
                plField.fromToDate = fromToDate;
                plField.ytdDate = ytdDate;
                plField.businessName = GetCompanyName();
                plField.preparedBy = glSetUp.preparedBy;
                plField.closingStatement = glSetUp.closingStatement;
                plReport.Add(plField);
            }
            return plReport;
        }
        /// <summary>
        /// Returns exactly two rows: the beginning row at index 0 and the ending row at index 1, an
        /// order calculateColumnTotals depends on. Amounts are unit sums from entries of the type-8
        /// account plus or minus its opening balance, while labels and account numbers come from
        /// the type-9 and type-10 accounts.
        /// </summary>
        private List<ReportPLTable> setInventory(ReportOptions options)
        {
            List<ReportPLTable> inventoryReport = new List<ReportPLTable>();
            int beginInventoryID = 8;
            int endInventoryID = 9;
            int inventoryAdjustmentID = 10;         
            // Despite the local names, type 8 supplies the account whose id filters the entries,
            // type 9 labels the beginning row and type 10 labels the ending row.
            ChartOfAccountsTable inventoryInfo = glc.populateCOAbyAcctType(beginInventoryID);
            ChartOfAccountsTable beginInventory = glc.populateCOAbyAcctType(endInventoryID);
            ChartOfAccountsTable inventoryAdjustment = glc.populateCOAbyAcctType(inventoryAdjustmentID);
            List<ReportPLTable> invEntriesYTD = null;
            if (inventoryEntriesYTD != null)
                invEntriesYTD = inventoryEntriesYTD.FindAll(delegate (ReportPLTable r) { return r.accountNumber == inventoryInfo.id; });
            ReportPLTable beginningInventory = new ReportPLTable();
            decimal openingUnitBalance = getOpeningBalancesFromMaster(inventoryInfo.id);
            beginningInventory.accountName = spaceOne + beginInventory.accountName;
            beginningInventory.accountNumber = beginInventory.accountNumber;
            // When businessYearEnd equals gridMonths[0], the year is treated as starting in
            // January. Otherwise businessYearEnd is parsed as a month number, and int.Parse throws
            // FormatException if it is not numeric.
            if (glSetUp.businessYearEnd.Equals(gridMonths[0]))
            {
                DateTime inventoryStartDate, inventoryEndDate;
                // A January start has nothing before it in the year, so the opening balance stands
                // alone. Any other start month sums entries from 1 January through the last day of
                // the prior month; for example, a start month of 4 sums January through March.
                if (options.startDate.Value.Month == 1)
                    beginningInventory.fromToAccountTotal = openingUnitBalance;
                else
                {
                    inventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
                    inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1, DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));
                    List<ReportPLTable> invEntries = (inventoryEntriesYTD ?? new List<ReportPLTable>()).FindAll(delegate (ReportPLTable r) { return r.accountNumber == inventoryInfo.id && r.aeTimeStamp >= inventoryStartDate && r.aeTimeStamp <= inventoryEndDate; });
                    beginningInventory.fromToAccountTotal = invEntries.Sum(p => p.units) + openingUnitBalance;
                }
            }
            else
            {
                int yearEnd = int.Parse(glSetUp.businessYearEnd);
                // For example, with yearEnd 6, a start month of 7 uses only the opening balance. A
                // start month of 9 sums entries from GetStartOfFinancialYear(endDate, 7) through
                // the day before the first of September.
                if (options.startDate.Value.Month == yearEnd + 1)
                    beginningInventory.fromToAccountTotal = openingUnitBalance;
                else
                {
                    DateTime inventoryStartDate = GetStartOfFinancialYear(options.endDate.Value, yearEnd + 1);
                    DateTime inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month, 1).AddDays(-1);
                    // With yearEnd 1 and a start month of 1, the range ends on the last day of
                    // January itself instead of the day before the period. Other start months end
                    // on the previous month's last day, the same as the line above.
                    if (yearEnd == 1)
                    {
                        if (options.startDate.Value.Month == 1)
                            inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month, DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month));
                        else
                            inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1, DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));
                    }
                    List<ReportPLTable> invEntries = (inventoryEntriesYTD ?? new List<ReportPLTable>()).FindAll(delegate (ReportPLTable r) { return r.accountNumber == inventoryInfo.id && r.aeTimeStamp >= inventoryStartDate && r.aeTimeStamp <= inventoryEndDate; });
                    beginningInventory.fromToAccountTotal = invEntries.Sum(p => p.units) + openingUnitBalance;
                }
            }
            // The YTD beginning column is always the opening balance alone.
            beginningInventory.ytdAccountTotal = openingUnitBalance;
            beginningInventory.fromToAccountTotalStr = formatAmount(beginningInventory.fromToAccountTotal);
            beginningInventory.ytdAccountTotalStr = formatAmount(beginningInventory.ytdAccountTotal);
            inventoryReport.Add(beginningInventory);
            ReportPLTable endingInventory = new ReportPLTable();
            endingInventory.accountName = spaceOne + inventoryAdjustment.accountName;
            endingInventory.accountNumber = inventoryAdjustment.accountNumber;
            DateTime endingInventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
            // The ending row is the sum of units on type-8 entries in acctEntriesYTDAsOf, minus
            // the opening balance; units summing to 500 with an opening of 120 give 380. The YTD
            // column repeats this value.
            List<ReportPLTable> endInvEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(delegate (ReportPLTable r) { return r.accountNumber == inventoryInfo.id; });
            endingInventory.fromToAccountTotal = endInvEntriesYTDAsOf.Sum(p => p.units) - openingUnitBalance;
            endingInventory.ytdAccountTotal = endingInventory.fromToAccountTotal;
            endingInventory.fromToAccountTotalStr = formatAmount(endingInventory.fromToAccountTotal);
            endingInventory.ytdAccountTotalStr = formatAmount(endingInventory.ytdAccountTotal);
            inventoryReport.Add(endingInventory);
            return inventoryReport;
        }
        /// <summary>
        /// Fills six group fields from gcoas entries 6 through 11. Each field is filled by setting
        /// options.startAccountNumber and endAccountNumber to that entry's header and total
        /// accounts, then calling setDataForCurrentGroup. The sign argument is -1 for salesOrIncome
        /// and otherIncome and 1 for the rest. Since options is shared and overwritten, each set
        /// must come right before its call, and options is left holding entry 11's range.
        /// </summary>
        private void calculateColumnTotals(ReportOptions options)
        {
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[6].totalAccount;
            salesOrIncome = setDataForCurrentGroup(options, -1);
            options.startAccountNumber = gcoas[7].headerAccount;
            options.endAccountNumber = gcoas[7].totalAccount;
            costOfSales = setDataForCurrentGroup(options, 1);
            // Rows whose name contains the type-10 account's name as a substring are removed. The
            // beginning row is then inserted and the list sorted by accountNumber; OrderBy is
            // stable, so equal numbers keep their order. The ending row is appended after the
            // sort, so it stays last.
            if (glSetUp.printInventoryPL)
            {
                if (inventorySetup)
                {
                    List<ReportPLTable> inventoryReport = setInventory(options);
                    int invAdjustID = 10;
                    ChartOfAccountsTable invAdjust = glc.populateCOAbyAcctType(invAdjustID);
                    costOfSales.RemoveAll(delegate (ReportPLTable r) { return r.accountName.Contains(invAdjust.accountName); });
                    costOfSales.Insert(0, inventoryReport[0]);
                    costOfSales = costOfSales.OrderBy(p => p.accountNumber).ToList();
                    costOfSales.Add(inventoryReport[1]);
                }
            }
            options.startAccountNumber = gcoas[8].headerAccount;
            options.endAccountNumber = gcoas[8].totalAccount;
            operatingExpense = setDataForCurrentGroup(options, 1);
            options.startAccountNumber = gcoas[9].headerAccount;
            options.endAccountNumber = gcoas[9].totalAccount;
            otherIncome = setDataForCurrentGroup(options, -1);
            options.startAccountNumber = gcoas[10].headerAccount;
            options.endAccountNumber = gcoas[10].totalAccount;
            otherExpenses = setDataForCurrentGroup(options, 1);
            options.startAccountNumber = gcoas[11].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;
            provisionForTax = setDataForCurrentGroup(options, 1);
        }
        /// <summary>
        /// Must run after calculateColumnTotals, because it reads the filled groups. With
        /// useGrossPercentage the base is sales minus cost of sales per column, so 1000 and 600
        /// give 400; otherwise the base is sales alone, 1000. The same base serves all six groups,
        /// including sales itself.
        /// </summary>
        private void calculateColumnPercentageTotals()
        {
            decimal fromToWholeAmount = 0;
            decimal ytdWholeAmount = 0;
            if (glSetUp.useGrossPercentage)
            {
                fromToWholeAmount = salesOrIncome.Sum(p => p.fromToAccountTotal) - costOfSales.Sum(p => p.fromToAccountTotal);
                ytdWholeAmount = salesOrIncome.Sum(p => p.ytdAccountTotal) - costOfSales.Sum(p => p.ytdAccountTotal);
            }
            else
            {
                fromToWholeAmount = salesOrIncome.Sum(p => p.fromToAccountTotal);
                ytdWholeAmount = salesOrIncome.Sum(p => p.ytdAccountTotal);
            }
            setPercentageTotals(salesOrIncome, fromToWholeAmount, ytdWholeAmount);
            setPercentageTotals(costOfSales, fromToWholeAmount, ytdWholeAmount);
            setPercentageTotals(operatingExpense, fromToWholeAmount, ytdWholeAmount);
            setPercentageTotals(otherIncome, fromToWholeAmount, ytdWholeAmount);
            setPercentageTotals(otherExpenses, fromToWholeAmount, ytdWholeAmount);
            setPercentageTotals(provisionForTax, fromToWholeAmount, ytdWholeAmount);
        }
        /// <summary>
        /// Sets both percentages of each row through calculatePercentage against its column's base.
        /// When truncateCentsOnBalanceSheet is set, each value is rounded to a whole number before
        /// formatting. Math.Round on decimal rounds ties to even, so 12.5 becomes 12, 13.5 becomes
        /// 14 and 12.6 becomes 13.
        /// </summary>
        private void setPercentageTotals(List<ReportPLTable> currentEntries, decimal fromToWholeAmount, decimal ytdWholeAmount)
        {
            foreach (var ce in currentEntries)
            {
                ce.fromToPercent = calculatePercentage(ce.fromToAccountTotal, fromToWholeAmount);
                if (glSetUp.truncateCentsOnBalanceSheet)
                    ce.fromToPercent = Math.Round(ce.fromToPercent, 0);
                ce.ytdPercent = calculatePercentage(ce.ytdAccountTotal, ytdWholeAmount);
                if (glSetUp.truncateCentsOnBalanceSheet)
                    ce.ytdPercent = Math.Round(ce.ytdPercent, 0);
                ce.fromToPercentStr = formatPercentage(ce.fromToPercent);
                ce.ytdPercentStr = formatPercentage(ce.ytdPercent);
            }
        }
        /// <summary>
        /// Wraps a group's rows as: a bold heading from gcoas[groupIndex].headerName, a blank row,
        /// the entries, an underline, a total and a blank row. The heading's account number is
        /// shown only with includeAccountNumbers. The same blank-row object is added twice, so a
        /// change to it shows in both places.
        /// </summary>
        private List<ReportPLTable> setCurrentGroup(List<ReportPLTable> currentGroupEntries, int groupIndex)
        {
            ReportPLTable separatorLine = new ReportPLTable();
            separatorLine.accountType = "short";
            ReportPLTable space = new ReportPLTable();
            ReportPLTable dashLine = new ReportPLTable();
            dashLine.fromToAccountTotalStr = @"                                                                           -------------                                                                -------------                                                         --------------                                                      --------------";
            dashLine.ytdAccountTotalStr = @"                                               -------------                                                                    -------------                                                    --------------";
            List<ReportPLTable> currentGroup = new List<ReportPLTable>();
            ReportPLTable headerLine = new ReportPLTable();
            headerLine.accountName = gcoas[groupIndex].headerName;
            if (includeAccountNumbers)
            {
                headerLine.accountNumberString = gcoas[groupIndex].headerAccount.ToString();
            }
            headerLine.accountType = "bold";
            currentGroup.Add(headerLine);
            currentGroup.Add(space);
            currentGroup.AddRange(currentGroupEntries);
            currentGroup.Add(dashLine);
            ReportPLTable currentGroupTotal = new ReportPLTable();
            currentGroupTotal.accountName = gcoas[groupIndex].totalName;
            // The total sums the entries' amounts. Its percentages are summed from the rows only
            // when creditFirstByDefault is set, so with rounding on, rows of 33, 33 and 33 give a
            // total of 99 rather than a recomputed value.
            currentGroupTotal.fromToAccountTotal = currentGroupEntries.Sum(p => p.fromToAccountTotal);
            currentGroupTotal.ytdAccountTotal = currentGroupEntries.Sum(p => p.ytdAccountTotal);
            currentGroupTotal.fromToAccountTotalStr = formatAmount(currentGroupTotal.fromToAccountTotal);
            currentGroupTotal.ytdAccountTotalStr = formatAmount(currentGroupTotal.ytdAccountTotal);
            if (glSetUp.creditFirstByDefault)
            {
                currentGroupTotal.fromToPercent = currentGroupEntries.Sum(p => p.fromToPercent);
                currentGroupTotal.ytdPercent = currentGroupEntries.Sum(p => p.ytdPercent);
                currentGroupTotal.fromToPercentStr = formatPercentage(currentGroupTotal.fromToPercent);
                currentGroupTotal.ytdPercentStr = formatPercentage(currentGroupTotal.ytdPercent);
            }
            currentGroup.Add(currentGroupTotal);
            currentGroup.Add(space);
            return currentGroup;
        }
    }
}
