/*
 * Gathers the account rows and date ranges behind a comparative profit and loss report, then works
 * out the beginning and ending inventory figures for the current and prior-year columns.
 * GetAllAccountDataNeededForReport must run first. It fills the shared lists allAccountsData,
 * allAccountsDataALL and allInventoryAccountsData, and filters masterEntries by department. The
 * inventory methods then pick date ranges out of those lists by entryDate. Whether ranges start on
 * 1 January or at a fiscal year start depends on glSetUp.businessYearEnd.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparativeNew : Form
    {
        /// <summary>
        /// Reads businessYearEnd as the month number that closes the business year. A value of 12
        /// gives calendar-year periods, and any other month is passed on to FiscalYear. int.Parse
        /// throws FormatException if the setting is not numeric.
        /// </summary>
        private List<DateTime> setPeriodDates(ReportOptions options)
        {
            List<DateTime> res = new List<DateTime>();
            int buzYearEnd = int.Parse(glSetUp.businessYearEnd);

            if (buzYearEnd == 12) // Calendar year
            {
                res = CalendarYear(options);
            }
            else
            {
                res = FiscalYear(options, buzYearEnd);
            }
            return res;
        }


        /// <summary>
        /// Works out the current and prior comparison ranges for a non-calendar business year and
        /// holds them in local variables. The calendar-year branch computes nothing.
        /// </summary>
        private void testDates(ReportOptions options)
        {
            int buzYearEnd = int.Parse(glSetUp.businessYearEnd);

            if (buzYearEnd == 12)
            {

            }
            else
            {
                // buzYearEnd % 12 + 1 is the month after the year-end month, for example 6 gives 7
                // and 11 gives 12. The value 12 would wrap to 1, but that case is taken by the
                // branch above.
                DateTime startFisYear = GetStartOfFinancialYear((DateTime)options.startDate, buzYearEnd % 12 + 1);
                // When the report starts exactly on the fiscal year start, the prior end date
                // keeps the current end's month and day, moved back one year.
                if (startFisYear == (DateTime)options.startDate)
                {
                    int pYear = ((DateTime)options.startDate).Year - 1;
                    int pMonth = ((DateTime)options.endDate).Month;
                    DateTime priorEndDate = new DateTime(pYear, pMonth, ((DateTime)options.endDate).Day);
                    DateTime priorFisYear = GetStartOfFinancialYear(priorEndDate, buzYearEnd % 12 + 1);
                    // twoYearsPrior moves both prior dates back one more year, so the comparison
                    // is against two years earlier.
                    if (twoYearsPrior)
                    {
                        priorFisYear = priorFisYear.AddYears(-1);
                        priorEndDate = priorEndDate.AddYears(-1);
                    }
                    DateTime currStart = (DateTime)options.startDate;
                    DateTime currEnd = (DateTime)options.endDate;
                }
                else
                {
                    // When the report starts mid-year, the current range runs from the fiscal year
                    // start to the report end. The prior range runs from the fiscal start that
                    // contains priorEndDate up to priorEndDate.
                    DateTime priorYear = ((DateTime)options.startDate).AddYears(-1);
                    int pYear = priorYear.Year;
                    int pMonth = ((DateTime)options.endDate).Month;
                    DateTime priorEndDate = new DateTime(pYear, pMonth,
                                                                     ((DateTime)options.endDate).Day);

                    if (twoYearsPrior)
                    {
                        priorYear = priorYear.AddYears(-1);
                        priorEndDate = priorEndDate.AddYears(-1);
                    }
                    DateTime currStart = startFisYear;
                    DateTime currEnd = (DateTime)options.endDate;
                    DateTime priorStart = GetStartOfFinancialYear(priorEndDate, buzYearEnd % 12 + 1);
                    DateTime priorEnd = priorEndDate;

                }
            }
        }

        /// <summary>
        /// Enumerable.Min throws InvalidOperationException on an empty list, so datesByPeriod must
        /// hold at least one date before this is called.
        /// </summary>
        private DateTime getSmallestDate(List<DateTime> dates)
        {            
            return dates.Min();
        }

        /// <summary>
        /// Loads every needed row in one query, from the earliest period date through the report
        /// end date. Later methods then choose their own ranges from these lists by entryDate.
        /// </summary>
        private void GetAllAccountDataNeededForReport(ReportOptions options)
        {
            ReportOptions allYearsOptions = new ReportOptions();
           
            // Get all the assests & librabilites accounts regardless
            allYearsOptions.startAccountNumber = gcoas[6].headerAccount;
            allYearsOptions.endAccountNumber = gcoas[11].totalAccount;
            // Starting at the smallest date in datesByPeriod keeps every comparative period inside
            // the loaded range.
            DateTime startDate = getSmallestDate(datesByPeriod);
            allYearsOptions.idDept = options.idDept;
            allYearsOptions.startDate = startDate;
            allYearsOptions.endDate = options.endDate;

            if (options.idDept == -2) // ALL
            {
                // Department -2 writes to allAccountsDataALL and drops rows whose four amounts are
                // all zero. In this branch allAccountsData is not reloaded.
                allAccountsDataALL = glc.populateComparativePLReport(allYearsOptions);
                allAccountsDataALL.RemoveAll(z => z.currPeriodAmt == 0 && z.priorYearCurrAmt == 0 && z.ytdAmt == 0 && z.priorYtdAmt == 0);
            }
            else
            {
                allAccountsData = glc.populateComparativePLReport(allYearsOptions);
            }

            // Get inventory accounts
            if (glSetUp.printInventoryPL == true)
            {
                int inventoryType = 8; // @ChartOfAccountsSum = 8
                // ChartOfAccountsSum will be the last type of record needed
                ChartOfAccountsTable inventoryInfo = glc.populateCOAbyAcctType(inventoryType);
                // The inventory account is loaded only when an account of that type exists.
                // Otherwise allInventoryAccountsData keeps whatever it already held, which may be
                // null.
                if (inventoryInfo != null)
                {
                    // Reuses the same options with the account range narrowed to the single
                    // inventory account. Department and dates stay unchanged.
                    allYearsOptions.startAccountNumber = inventoryInfo.accountNumber;
                    allYearsOptions.endAccountNumber = inventoryInfo.accountNumber;
                    allInventoryAccountsData = glc.populateComparativePLReport(allYearsOptions);
                }
            }

            // Department filtering follows: 0 keeps every row, and the branches below narrow the
            // shared lists. masterEntries and allAccountsData must already be loaded, since they
            // are filtered without a null check.
            if (allYearsOptions.idDept == 0)
            {                
            }
            else if (allYearsOptions.idDept == -1) // ALL Profit Centers
            {
                // -1 drops department 1 rows. FindAll builds new lists, so the fields are replaced
                // rather than changed in place.
                allAccountsData = allAccountsData.FindAll(z => z.idDept != 1);
                masterEntries = masterEntries.FindAll(z => z.idDepartment != 1);
                if (allInventoryAccountsData != null)
                    allInventoryAccountsData = allInventoryAccountsData.FindAll(z => z.idDept != 1);
            }
            else if (allYearsOptions.idDept == -2)
            {
                // -2 keeps only department 2 in masterEntries and the inventory rows, removing the
                // rest in place. allAccountsData and allAccountsDataALL are not filtered here.
                masterEntries.RemoveAll(z => z.idDepartment != 2);
                if (allInventoryAccountsData != null)
                    allInventoryAccountsData.RemoveAll(z => z.idDept != 2);
            }
            else
            {
                // Any other id keeps only rows of that exact department.
                allAccountsData = allAccountsData.FindAll(z => z.idDept == allYearsOptions.idDept);
                masterEntries = masterEntries.FindAll(z => z.idDepartment == allYearsOptions.idDept);
                if (allInventoryAccountsData != null)
                    allInventoryAccountsData = allInventoryAccountsData.FindAll(z => z.idDept == allYearsOptions.idDept);
            }
        }

        /// <summary>
        /// Fills the difference columns on each row in place and returns the same list. For
        /// example, currPeriodAmt 500 and priorYearCurrAmt 300 give currDiffAmt 200. ytdAmt 1,000
        /// and priorYtdAmt 1,200 give priorYtdDiffAmt -200.
        /// </summary>
        private List<ReportPLComparativeTable> setIncreaseDecreaseAmtsCol(List<ReportPLComparativeTable> grpAccts)
        {
            foreach (ReportPLComparativeTable rptCOA in grpAccts)
            {
                rptCOA.currDiffAmt = rptCOA.currPeriodAmt - rptCOA.priorYearCurrAmt;
                rptCOA.priorYtdDiffAmt = rptCOA.ytdAmt - rptCOA.priorYtdAmt;
                rptCOA.currDiffAmtStr = formatAmount(rptCOA.currDiffAmt);
                rptCOA.priorYtdDiffAmtStr = formatAmount(rptCOA.priorYtdDiffAmt);
            }
            return grpAccts;
        }

        /// <summary>
        /// Sets currPeriodAmt on both inventory rows. Beginning inventory is the master opening
        /// balance plus inventory activity from the year start up to the day before the report
        /// start. Ending inventory is the activity from the report start onward minus that
        /// beginning figure. Requires allInventoryAccountsData to be loaded.
        /// </summary>
        private void SetInventoryCurrentPeriod(ReportPLComparativeTable begInventory, ReportPLComparativeTable endInventory, ReportOptions options)
        {
            decimal res = 0;
            decimal openingBalance = 0;

            // The setting is compared as a string with Globals.endDateDec31. Any other value is
            // treated as a fiscal year-end month and parsed below.
            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                openingBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, options.startDate.Value.Year, options.idDept);
                if (options.startDate.Value.Month == 1) // Current Year
                {
                    // On 1 January no activity comes before the period, so the opening balance
                    // alone is the beginning inventory.
                    if (options.startDate.Value.Day == 1) // Start of calendar year
                        res = openingBalance;
                    else
                    {
                        DateTime begInventoryStartDate = new DateTime((options.startDate.Value.Year), 1, 1);
                        DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);
                        // Sums inventory activity from 1 January up to the day before the start.
                        // For example, a start of 15 March covers 1 January to 14 March, added to
                        // the opening balance.
                        var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                        res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                    }
                }
                else
                {
                    // A start in any later month uses the same range, 1 January to the day before
                    // the start.
                    DateTime begInventoryStartDate = new DateTime((options.startDate.Value.Year), 1, 1);
                    DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);
                    var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                    
                    res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                }
            }
            else
            {
                int buzYearEnd = int.Parse(glSetUp.businessYearEnd);
                DateTime startFisYear = GetStartOfFinancialYear((DateTime)options.startDate, buzYearEnd % 12 + 1);
                // The opening balance is looked up by the year of the fiscal year start, which can
                // differ from the start date's own year.
                openingBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, startFisYear.Year, options.idDept);

                // The fiscal year starts in month buzYearEnd + 1, for example July for a June year
                // end. A report starting on day 1 of that month takes only the opening balance.
                if (options.startDate.Value.Month == buzYearEnd + 1)
                {
                    if (options.startDate.Value.Day == 1) // Start of fiscal year
                        res = openingBalance;
                    else
                    {
                        DateTime begInventoryStartDate = startFisYear;
                        DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);
                        var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                        res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                    }
                }
                else
                {
                    // With a June year end and a start of 15 September, 9 is not 7, so activity
                    // from the fiscal start through 14 September is added to the opening balance.
                    DateTime begInventoryStartDate = startFisYear;
                    DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);
                    var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                    res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                }
            }
            // Stored before the ending figure is computed, because the ending calculation
            // subtracts this value.
            begInventory.currPeriodAmt = res;

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {

                DateTime endInventoryStartDate = (DateTime)options.startDate;
                // Ending inventory sums currPeriodAmt over allAccountsData rows dated on or after
                // the start, then subtracts beginning inventory. For example, 12,000 minus 4,000
                // gives 8,000.
                var result = allAccountsData.FindAll(z => z.entryDate >= endInventoryStartDate);
                res = result.Sum(z => z.currPeriodAmt) - begInventory.currPeriodAmt;
            }
            else
            {
                DateTime endInventoryStartDate = (DateTime)options.startDate;
                var result = allAccountsData.FindAll(z => z.entryDate >= endInventoryStartDate);
                res = result.Sum(z => z.currPeriodAmt) - begInventory.currPeriodAmt;
            }
            endInventory.currPeriodAmt = res;
        }

        /// <summary>
        /// Returns a single figure instead of setting rows, using the caller's opening balance and
        /// always a calendar year. inventoryType 0 gives beginning inventory, 1 gives ending
        /// inventory, and any other value returns 0.
        /// </summary>
        private decimal setInventoryCurrentPeriod(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance, int inventoryType)
        {
            decimal result = 0;

            DateTime inventoryStartDate = new DateTime((options.startDate.Value.Year), 1, 1);

            if (inventoryType == 0) // Beginning Inventory
            {
                // A January start takes the opening balance alone.
                if (options.startDate.Value.Month == 1) // Current Year
                    result = openingBalance;
                else
                {
                    // Because January is handled above, Month - 1 is at least 1. DaysInMonth gives
                    // the last day of the previous month, so a start of 10 April ends the range on
                    // 31 March.
                    DateTime inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1,
                                                                  DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));
                    var temp = allInventoryAccountsData.FindAll(z => z.entryDate >= inventoryStartDate && z.entryDate <= inventoryEndDate);
                    // Beginning inventory adds balanceAmt minus ytdAmt for each inventory row in
                    // that range.
                    result = openingBalance + temp.Sum(z => z.balanceAmt - z.ytdAmt);
                }

            }
            else if (inventoryType == 1) // Ending Inventory
            {
                // get for start of period to end...

                 var temp = allAccountsData.FindAll(z => z.entryDate >= inventoryStartDate);
                // Ending inventory sums currPeriodAmt from 1 January of the start year and
                // subtracts the opening balance.
                result = temp.Sum(z => z.currPeriodAmt) + -1 * openingBalance; ;
            }
            return result;
        }

        /// <summary>
        /// The prior-year counterpart of SetInventoryCurrentPeriod. It moves the report dates back
        /// and writes priorYearCurrAmt instead of currPeriodAmt on the same two rows.
        /// </summary>
        private void SetInventoryCurrentPeriodPreviousYear(ReportPLComparativeTable begInventory, ReportPLComparativeTable endInventory, ReportOptions options)
        {
            decimal res = 0;

            // set change date for prior year
            ReportOptions previousYearDate = new ReportOptions();
            // twoYearsPrior shifts the dates back two years; otherwise they move back one.
            if (twoYearsPrior)
            {
                previousYearDate.startDate = options.startDate.Value.AddYears(-2);
                previousYearDate.endDate = options.endDate.Value.AddYears(-2);
            }
            else
            {
                previousYearDate.startDate = options.startDate.Value.AddYears(-1);
                previousYearDate.endDate = options.endDate.Value.AddYears(-1);
            }

            decimal openingBalance = 0;

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                // The opening balance is looked up by the shifted start year, so it belongs to the
                // prior year being compared.
                openingBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, previousYearDate.startDate.Value.Year, options.idDept);

                if (previousYearDate.startDate.Value.Month == 1) // Current Year
                {
                    if (previousYearDate.startDate.Value.Day == 1) // Start of calendar year
                        res = openingBalance;
                    else
                    {
                        DateTime begInventoryStartDate = new DateTime((previousYearDate.startDate.Value.Year), 1, 1);
                        DateTime begInventoryEndDate = previousYearDate.startDate.Value.AddDays(-1);
                        var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                        res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                    }
                }
                else
                {
                    DateTime begInventoryStartDate = new DateTime((previousYearDate.startDate.Value.Year), 1, 1);
                    DateTime begInventoryEndDate = previousYearDate.startDate.Value.AddDays(-1);
                    var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                    res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                }
            }
            else
            {
                int buzYearEnd = int.Parse(glSetUp.businessYearEnd);
                DateTime startFisYear = GetStartOfFinancialYear(previousYearDate.startDate.Value, buzYearEnd % 12 + 1);
                openingBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, startFisYear.Year, options.idDept);

                // This test reads the unshifted start month. AddYears keeps the month, so it
                // matches the shifted date's month.
                if (options.startDate.Value.Month == buzYearEnd + 1) // Current Year
                {
                    if (previousYearDate.startDate.Value.Day == 1) // Start of fiscal year
                        res = openingBalance;
                    else
                    {
                        DateTime begInventoryStartDate = startFisYear;
                        DateTime begInventoryEndDate = previousYearDate.startDate.Value.AddDays(-1);
                        var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                        res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                    }
                }
                else
                {
                    DateTime begInventoryStartDate = startFisYear;
                    DateTime begInventoryEndDate = previousYearDate.startDate.Value.AddDays(-1);
                    var result = allInventoryAccountsData.FindAll(z => z.entryDate >= begInventoryStartDate && z.entryDate <= begInventoryEndDate);
                    res = result.Sum(z => z.currPeriodAmt) + openingBalance;
                }
            }
            // Set before the ending figure, which subtracts it.
            begInventory.priorYearCurrAmt = res;

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                DateTime endInventoryStartDate = previousYearDate.startDate.Value;
                // Prior ending inventory sums currPeriodAmt of allAccountsData rows dated on or
                // after the shifted start, minus the prior beginning inventory.
                var result = allAccountsData.FindAll(z => z.entryDate >= endInventoryStartDate);
                res = result.Sum(z => z.currPeriodAmt) - begInventory.priorYearCurrAmt;
            }
            else
            {
                DateTime endInventoryStartDate = previousYearDate.startDate.Value;
                var result = allAccountsData.FindAll(z => z.entryDate >= endInventoryStartDate);
                res = result.Sum(z => z.currPeriodAmt) - begInventory.priorYearCurrAmt;
            }
            endInventory.priorYearCurrAmt = res;
        }

        /// <summary>
        /// Prior-year counterpart of setInventoryCurrentPeriod. It always shifts the dates back
        /// exactly one year, ignoring twoYearsPrior, and returns the figure for inventoryType 0 or
        /// 1, or 0 for any other type.
        /// </summary>
        private decimal setInventoryCurrentPeriodPreviousYear(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance, int inventoryType)
        {
            decimal result = 0;
            
            // set change date for prior year
            ReportOptions changeDate = new ReportOptions();
            changeDate.startDate = options.startDate.Value.AddYears(-1);
            changeDate.endDate = options.endDate.Value.AddYears(-1);

            DateTime inventoryStartDate = new DateTime((changeDate.startDate.Value.Year), 1, 1);

            if (inventoryType == 0) // Beginning Inventory
            {
                if (changeDate.startDate.Value.Month == 1) // Current Year
                    result = openingBalance;
                else
                {
                    // For a shifted start of 10 April, the range runs from 1 January to 31 March
                    // of that prior year.
                    DateTime inventoryEndDate = new DateTime(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1,
                                                                  DateTime.DaysInMonth(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1));
                    var temp = allInventoryAccountsData.FindAll(z => z.entryDate >= inventoryStartDate && z.entryDate <= inventoryEndDate);
                    result = openingBalance + temp.Sum(z => z.balanceAmt - z.ytdAmt);
                }

            }
            else if (inventoryType == 1) // Ending Inventory
            {
                // get for start of period to end...
                var temp = allAccountsData.FindAll(z => z.entryDate >= inventoryStartDate);
                // Unlike the current-year version, this ending figure sums priorYearCurrAmt from 1
                // January of the shifted year, then subtracts the opening balance.
                result = temp.Sum(z => z.priorYearCurrAmt) + -1 * openingBalance; 
            }

            return result;
        }
    }
}
