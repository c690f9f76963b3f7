/*
 * Fills the amount and percentage columns of a comparative profit-and-loss report.
 * getAllAccountDataNeededForReport loads entries for account groups 6 through 11 into fields once,
 * and the other methods filter those in-memory lists by account range, date window and department
 * instead of querying again. calculateAmountEntriesByColumn fills each account group's list
 * through setEntriesForAcctGroup and adds the difference columns. When inventory printing is on,
 * it also splices in computed opening and ending inventory rows.
 * calculatePercentageEntriesByColumn has to run after it, since it divides every group by totals
 * taken from the filled sales and cost-of-sales lists. Every decimal column is paired with a
 * string built by formatAmount or formatPercentage.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

using C1.Win.C1FlexGrid;

using WindowsApplication_GL.Business_Layer;
using C1.C1Report;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparative : Form
    {
        /// <summary>
        /// Works out a current and a prior comparison window from the fiscal year-end month in
        /// glSetUp.businessYearEnd, keeping them in locals. The first branch covers a start date
        /// that is the first day of the fiscal year holding the end date. The other branch
        /// stretches the current window back to that fiscal year start.
        /// </summary>
        private void testDates(ReportOptions options)
        {
            // int.Parse throws FormatException when businessYearEnd is not a whole number.
            int fiscalMonth = int.Parse(glSetUp.businessYearEnd);

            // A December year end matches the calendar year. Skipping it also keeps fiscalMonth +
            // 1 within 1 to 12, which GetStartOfFinancialYear requires.
            if (fiscalMonth == 12)
            {
                //Do nothing
            }
            else
            {
                // The fiscal year starts the month after the year-end month. Example: year end 6
                // gives start month 7, and an end date in March of year Y gives July 1 of year
                // Y-1.
                DateTime yearStartOfCurrentPeriod = GetStartOfFinancialYear(options.endDate.Value, fiscalMonth + 1);
                // Equality holds only when startDate is exactly that first day at midnight,
                // because GetStartOfFinancialYear returns a date with no time part.
                if (yearStartOfCurrentPeriod == options.startDate)
                {
                    DateTime startDateMinus1Year = options.startDate.Value;
                    DateTime endDateMinus1Year = new DateTime(startDateMinus1Year.Year - 1, options.endDate.Value.Month, options.endDate.Value.Day);

                    // The prior window starts on the first day of the fiscal year that holds the
                    // prior end date.
                    DateTime priorStartDateMinus1Year = GetStartOfFinancialYear(endDateMinus1Year, fiscalMonth + 1);

                    // With twoYearsPrior set, both prior bounds move back a further year.
                    if (twoYearsPrior)
                    {
                        priorStartDateMinus1Year = priorStartDateMinus1Year.AddYears(-1);
                        endDateMinus1Year = endDateMinus1Year.AddYears(-1);
                    }

                    DateTime currentPeriodStartDatex = options.startDate.Value;
                    DateTime currentPeriodEndDatex = options.endDate.Value;
                    DateTime priorPeriodStartDatex = priorStartDateMinus1Year;
                    DateTime priorPeriodEndDatex = endDateMinus1Year;
                }
                else
                {
                    // Example with year end 9 (start month 10), start April 1 of Y and end June 30
                    // of Y: the prior end is June 30 of Y-1 and the prior start is October 1 of
                    // Y-2. The current window becomes October 1 of Y-1 to June 30 of Y.
                    DateTime dateMinus1YearBeforeStartDate = options.startDate.Value.AddYears(-1);
                    DateTime dateMinus1YearBeforeEndDate = new DateTime(dateMinus1YearBeforeStartDate.Year, options.endDate.Value.Month, options.endDate.Value.Day);

                    if (twoYearsPrior)
                    {
                        dateMinus1YearBeforeStartDate = dateMinus1YearBeforeStartDate.AddYears(-1);
                        dateMinus1YearBeforeEndDate = dateMinus1YearBeforeEndDate.AddYears(-1);
                    }

                    DateTime currentPeriodStartDate = yearStartOfCurrentPeriod;
                    DateTime currentPeriodEndDate = options.endDate.Value;

                    DateTime priorStartDateMinus1Year = GetStartOfFinancialYear(dateMinus1YearBeforeEndDate, fiscalMonth + 1);

                    DateTime priorPeriodStartDate = priorStartDateMinus1Year;
                    DateTime priorPeriodEndDate = dateMinus1YearBeforeEndDate;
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
        /// Loads every entry the report may need in one query, so later methods only filter the
        /// fields in memory. The account range runs from group 6's header account to group 11's
        /// total account, which covers every group calculateAmountEntriesByColumn filters.
        /// </summary>
        private void getAllAccountDataNeededForReport(ReportOptions options)
        {
            ReportOptions allAccountDataOptions = new ReportOptions();

            allAccountDataOptions.startAccountNumber = gcoas[6].headerAccount;
            allAccountDataOptions.endAccountNumber = gcoas[11].totalAccount;
    
            // The earliest period date is the lower bound, so the prior-year windows used later
            // fall inside the loaded data. Entries before it are never loaded.
            DateTime smallestPossibleDate = getSmallestDate(datesByPeriod);

            allAccountDataOptions.startDate = smallestPossibleDate;
            allAccountDataOptions.endDate = options.endDate;

            // An idDept of -1 stores the result in allAccountsDataALL, while every other value
            // stores it in allAccountsData. The department filter below touches allAccountsData
            // only.
            if (options.idDept == -1)
                allAccountsDataALL = glc.populateComparativePLReport(allAccountDataOptions);
            else
            allAccountsData = glc.populateComparativePLReport(allAccountDataOptions);
       // 0 and -1 keep all departments. Any other id keeps only matching rows; for example, idDept
       // 3 leaves only rows whose idDept is 3.
       if (options.idDept != 0)
            {
                if(options.idDept != -1)
              allAccountsData = allAccountsData.FindAll(x => x.idDept == options.idDept);
            }


            //Get inventory account number
            if (glSetUp.printInventoryPL == true)
            {
                // The inventory query reuses the same date range but narrows the account range to
                // the single inventory account. No department filter is applied to
                // allInventoryAccountsData.
                int inventoryAcctType = (int)ChartOfAccountsTable.ACCOUNT_TYPES.INVENTORY;
                ChartOfAccountsTable DataInventory = glc.populateCOAbyAcctType(inventoryAcctType);

                // When no inventory account is found, allInventoryAccountsData keeps whatever it
                // held before.
                if (DataInventory != null)
                {
                    allAccountDataOptions.startAccountNumber = DataInventory.accountNumber;
                    allAccountDataOptions.endAccountNumber = DataInventory.accountNumber;

                    allInventoryAccountsData = glc.populateComparativePLReport(allAccountDataOptions);
                }
            }
        }

        /// <summary>
        /// Updates the rows in place and returns the same list. Example: current 1200 against prior
        /// 1000 gives 200; YTD 5000 against prior YTD 5600 gives -600.
        /// </summary>
        private List<ReportPLComparativeTable> setIncreaseDecreaseAmtsCol(List<ReportPLComparativeTable> grpAccts)
        {
            foreach (ReportPLComparativeTable ga in grpAccts)
            {

                ga.currDiffAmt = ga.currPeriodAmt - ga.priorYearCurrAmt;
                ga.priorYtdDiffAmt = ga.ytdAmt - ga.priorYtdAmt;

                ga.currDiffAmtStr = formatAmount(ga.currDiffAmt);
                ga.priorYtdDiffAmtStr = formatAmount(ga.priorYtdDiffAmt);
            }
            return grpAccts;
        }

        /// <summary>
        /// Computes one inventory figure, counting from January 1 of the start date's calendar
        /// year. Type 0 is the opening figure and type 1 is the ending-account figure; any other
        /// type returns 0.
        /// </summary>
        private decimal setInventoryCurrentPeriod(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance, int inventoryType)
        {
            DateTime inventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
            decimal inventory = 0;

            if (inventoryType == 0) //Opening balance
            {
                // A January start has no earlier months in the year, so the opening balance stands
                // alone.
                if (options.startDate.Value.Month == 1)
                {
                    inventory = openingBalance;
                }
                else
                {
                    // Example: a start in April gives a window from January 1 to March 31. Month -
                    // 1 is at least 1 here because January is handled above.
                    DateTime inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1, DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));
                    // allInventoryAccountsData was queried for the inventory account alone, so no
                    // account filter is needed.
                    List<ReportPLComparativeTable> findInventory = allInventoryAccountsData.FindAll(x => x.entryDate >= inventoryStartDate && x.entryDate <= inventoryEndDate);

                    inventory = openingBalance + findInventory.Sum(x => x.amount);
                }
            }
            else if (inventoryType == 1) //Current
            {
                // Only rows for the passed account are summed; setInventory passes the
                // ending-inventory account here.
                List<ReportPLComparativeTable> findInventory = allAccountsData.FindAll(x => x.entryDate >= inventoryStartDate && x.entryDate <= options.endDate.Value && x.accountNumber == inventoryInfo.accountNumber);
                // Example: entries summing to 900 with an opening balance of 400 give 500.
                inventory = findInventory.Sum(x => x.amount) + (-1 * openingBalance);
            }

            return inventory;
        }

        /// <summary>
        /// Same rules as setInventoryCurrentPeriod, with both dates moved back one year, or two
        /// years when twoYearsPrior is set.
        /// </summary>
        private decimal setInventoryCurrentPeriodPreviousYear(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance, int inventoryType)
        {
            // Only the two dates are copied into the new options. AddYears turns February 29 into
            // February 28 in a non-leap year. The caller supplies the opening balance for the
            // matching earlier year.
            ReportOptions changeDate = new ReportOptions();
            int yearsBack = twoYearsPrior ? -2 : -1;
            changeDate.startDate = options.startDate.Value.AddYears(yearsBack);
            changeDate.endDate = options.endDate.Value.AddYears(yearsBack);

            // The January 1 anchor comes from the shifted start year.
            DateTime inventoryStartDate = new DateTime(changeDate.startDate.Value.Year, 1, 1);
            decimal inventory = 0;

            if (inventoryType == 0) //Opening balance
            {
                if (changeDate.startDate.Value.Month == 1)
                {
                    inventory = openingBalance;
                }
                else
                {
                    DateTime inventoryEndDate = new DateTime(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1, DateTime.DaysInMonth(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1));
                    // Rows dated before the smallest date in datesByPeriod were never loaded, so
                    // they add nothing to this sum.
                    List<ReportPLComparativeTable> findInventory = allInventoryAccountsData.FindAll(x => x.entryDate >= inventoryStartDate && x.entryDate <= inventoryEndDate);

                    inventory = openingBalance + findInventory.Sum(x => x.amount);
                }
            }
            else if (inventoryType == 1) //Current
            {
                List<ReportPLComparativeTable> findInventory = allAccountsData.FindAll(x => x.entryDate >= inventoryStartDate && x.entryDate <= changeDate.endDate.Value && x.accountNumber == inventoryInfo.accountNumber);
                inventory = findInventory.Sum(x => x.amount) + (-1 * openingBalance);
            }

            return inventory;
        }

        /// <summary>
        /// Same rules as setInventoryCurrentPeriod with both dates moved back exactly one year,
        /// whatever twoYearsPrior holds.
        /// </summary>
        private decimal setInventoryYtd(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance, int inventoryType)
        {
            ReportOptions changeDate = new ReportOptions();
            changeDate.startDate = options.startDate.Value.AddYears(-1);
            changeDate.endDate = options.endDate.Value.AddYears(-1);

            DateTime inventoryStartDate = new DateTime(changeDate.startDate.Value.Year, 1, 1);

            decimal inventory = 0;

            if (inventoryType == 0) //Opening balance
            {
                if (changeDate.startDate.Value.Month == 1)
                {
                    inventory = openingBalance;
                }
                else
                {
                    DateTime inventoryEndDate = new DateTime(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1, DateTime.DaysInMonth(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1));
                    List<ReportPLComparativeTable> findInventory = allInventoryAccountsData.FindAll(x => x.entryDate >= inventoryStartDate && x.entryDate <= inventoryEndDate);

                    inventory = openingBalance + findInventory.Sum(x => x.amount);
                }
            }
            else if (inventoryType == 1) //Current
            {
                List<ReportPLComparativeTable> findInventory = allAccountsData.FindAll(x => x.entryDate >= inventoryStartDate && x.entryDate <= changeDate.endDate.Value && x.accountNumber == inventoryInfo.accountNumber);
                inventory = findInventory.Sum(x => x.amount) + (-1 * openingBalance);
            }

            return inventory;
        }

        /// <summary>
        /// Builds the opening and ending inventory rows with all four amount columns, the
        /// differences and their strings. Percentages are left for
        /// calculatePercentageEntriesByColumn. The rows are returned as opening then ending, and
        /// calculateAmountEntriesByColumn reads them by index in that order.
        /// </summary>
        private List<ReportPLComparativeTable> setInventory(ReportOptions options)
        {
            // These two values select the inventoryType branch in the setInventory helpers.
            int openingInventory = 0;
            int endInventory = 1;

            //Cost of sale
            int accountTypeCodeInventory = (int)ChartOfAccountsTable.ACCOUNT_TYPES.INVENTORY;
            int accountTypeCodeCoGSpcategory = (int)ChartOfAccountsTable.ACCOUNT_TYPES.COST_OF_SALE;
            int accountTypeCodeCurrentPeriod = (int)ChartOfAccountsTable.ACCOUNT_TYPES.INVENTORY_ENDING;

            // All three lookups must return a record; a null would throw at the .id or
            // .accountNumber reads below.
            ChartOfAccountsTable inventoryInfo = glc.populateCOAbyAcctType(accountTypeCodeInventory);
            ChartOfAccountsTable dataCoGS = glc.populateCOAbyAcctType(accountTypeCodeCoGSpcategory);
            ChartOfAccountsTable currentPeriodInfo = glc.populateCOAbyAcctType(accountTypeCodeCurrentPeriod);

            decimal openingInventoryTotal = 0;
            decimal openingInventoryTotalPriorYear = 0;

            //Get Inventory opening balance for current
            openingInventoryTotal = getOpeningBalancesFromMaster(inventoryInfo.id, options.startDate.Value.Year, options.idDept);

            //Get Inventory opening balance for prior year
            if (twoYearsPrior)
                openingInventoryTotalPriorYear = getOpeningBalancesFromMaster(inventoryInfo.id, options.startDate.Value.Year - 2, options.idDept);
            else
                openingInventoryTotalPriorYear = getOpeningBalancesFromMaster(inventoryInfo.id, options.startDate.Value.Year - 1, options.idDept);

            List<ReportPLComparativeTable> grpAccts = new List<ReportPLComparativeTable>();

            //Opening Inventory
            ReportPLComparativeTable openingInventoryInfo = new ReportPLComparativeTable();
            // The opening row takes the cost-of-sale account number, so sorting later places it at
            // that account's position among the cost-of-sales rows.
            openingInventoryInfo.accountNumber = dataCoGS.accountNumber;
            // The name is a tab and "Opening" joined directly to the account name.
            openingInventoryInfo.accountName = "\tOpening" + dataCoGS.accountName;

            ReportPLComparativeTable endingInventory = new ReportPLComparativeTable();
            // The ending row takes the ending-inventory account number, which
            // calculateAmountEntriesByColumn uses to drop that account's own rows.
            endingInventory.accountName = "\tEnding" + currentPeriodInfo.accountName;
            endingInventory.accountNumber = currentPeriodInfo.accountNumber;

            // The opening row uses type 0 on the inventory account. The ending row uses type 1 on
            // the ending-inventory account, so its entries are summed less the same year's opening
            // balance.
            openingInventoryInfo.currPeriodAmt = setInventoryCurrentPeriod(inventoryInfo, options, openingInventoryTotal, openingInventory);
            endingInventory.currPeriodAmt = setInventoryCurrentPeriod(currentPeriodInfo, options, openingInventoryTotal, endInventory);

            openingInventoryInfo.currPeriodAmtStr = formatAmount(openingInventoryInfo.currPeriodAmt);
            endingInventory.currPeriodAmtStr = formatAmount(endingInventory.currPeriodAmt);

            // Prior columns use the earlier year's opening balance and the window shifted back one
            // or two years.
            openingInventoryInfo.priorYearCurrAmt = setInventoryCurrentPeriodPreviousYear(inventoryInfo, options, openingInventoryTotalPriorYear, openingInventory);
            endingInventory.priorYearCurrAmt = setInventoryCurrentPeriodPreviousYear(currentPeriodInfo, options, openingInventoryTotalPriorYear, endInventory);

            openingInventoryInfo.priorYearCurrAmtStr = formatAmount(openingInventoryInfo.priorYearCurrAmt);
            endingInventory.priorYearCurrAmtStr = formatAmount(endingInventory.priorYearCurrAmt);

            // The differences are computed here directly rather than through
            // setIncreaseDecreaseAmtsCol, with the same formulas.
            openingInventoryInfo.currDiffAmt = openingInventoryInfo.currPeriodAmt - openingInventoryInfo.priorYearCurrAmt;
            endingInventory.currDiffAmt = endingInventory.currPeriodAmt - endingInventory.priorYearCurrAmt;

            openingInventoryInfo.currDiffAmtStr = formatAmount(openingInventoryInfo.currDiffAmt);
            endingInventory.currDiffAmtStr = formatAmount(endingInventory.currDiffAmt);

            // The opening row's YTD is the year's master opening balance alone, while its
            // current-period figure also adds movements up to the start month.
            openingInventoryInfo.ytdAmt = openingInventoryTotal;
            // The ending row's YTD repeats its current-period value, since both run from January 1
            // to the end date.
            endingInventory.ytdAmt = endingInventory.currPeriodAmt;

            openingInventoryInfo.ytdAmtStr = formatAmount(openingInventoryInfo.ytdAmt);
            endingInventory.ytdAmtStr = formatAmount(endingInventory.ytdAmt);

            openingInventoryInfo.priorYtdAmt = openingInventoryTotalPriorYear;
            // The prior YTD column follows the same rule, copying the prior current-period value.
            endingInventory.priorYtdAmt = endingInventory.priorYearCurrAmt;

            openingInventoryInfo.priorYtdAmtStr = formatAmount(openingInventoryInfo.priorYtdAmt);
            endingInventory.priorYtdAmtStr = formatAmount(endingInventory.priorYtdAmt);

            // need to calculate difference
            openingInventoryInfo.priorYtdDiffAmt = openingInventoryInfo.ytdAmt - openingInventoryInfo.priorYtdAmt;
            endingInventory.priorYtdDiffAmt = endingInventory.ytdAmt - endingInventory.priorYtdAmt;

            openingInventoryInfo.priorYtdDiffAmtStr = formatAmount(openingInventoryInfo.priorYtdDiffAmt);
            endingInventory.priorYtdDiffAmtStr = formatAmount(endingInventory.priorYtdDiffAmt);

            // The order matters: index 0 is read as opening and index 1 as ending.
            grpAccts.Add(openingInventoryInfo);
            grpAccts.Add(endingInventory);

            return grpAccts;
        }
        /// <summary>
        /// Fills each account group list in turn. Each group's range is written into the caller's
        /// options, which is left holding group 11's range on return. The second argument to
        /// setEntriesForAcctGroup is -1 for groups 6 and 9 and 1 for the rest.
        /// </summary>
        private void calculateAmountEntriesByColumn(ReportOptions options)
        {
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[6].totalAccount;
            salesOrIncome = setEntriesForAcctGroup(options, -1);
            salesOrIncome = setIncreaseDecreaseAmtsCol(salesOrIncome);

            options.startAccountNumber = gcoas[7].headerAccount;
            options.endAccountNumber = gcoas[7].totalAccount;
            costOfSales = setEntriesForAcctGroup(options, 1);
            costOfSales = setIncreaseDecreaseAmtsCol(costOfSales);

            // Inventory rows are spliced in only when both printInventoryPL and inventorySetup are
            // true.
            if (glSetUp.printInventoryPL == true)
            {
                if (inventorySetup == true)
                {
                    List<ReportPLComparativeTable> inventory = setInventory(options);

                    int endInventory = (int)ChartOfAccountsTable.ACCOUNT_TYPES.INVENTORY_ENDING;
                    // The ending-inventory lookup must return a record, or reading
                    // grpInfo.accountNumber throws.
                    ChartOfAccountsTable grpInfo = glc.populateCOAbyAcctType(endInventory);

                    // The ending-inventory account's own rows are removed so the computed ending
                    // row replaces them.
                    costOfSales.RemoveAll(x => x.accountNumber == grpInfo.accountNumber); //Remove Ending Inventory

                    // OrderBy is a stable sort, so the opening row inserted at index 0 stays ahead
                    // of any row sharing its account number.
                    costOfSales.Insert(0, inventory[0]); //Opening Inventory
                    costOfSales = costOfSales.OrderBy(x => x.accountNumber).ToList();
                    // The ending row is appended after sorting so it stays last whatever its
                    // account number.
                    costOfSales.Add(inventory[1]); //Ending Inventory
                }
            }

            options.startAccountNumber = gcoas[8].headerAccount;
            options.endAccountNumber = gcoas[8].totalAccount;
            // The remaining groups follow the same fill-then-difference pattern, each overwriting
            // the options range.
            operatingExpense = setEntriesForAcctGroup(options, 1);
            operatingExpense = setIncreaseDecreaseAmtsCol(operatingExpense);

            options.startAccountNumber = gcoas[9].headerAccount;
            options.endAccountNumber = gcoas[9].totalAccount;
            otherIncome = setEntriesForAcctGroup(options, -1);
            otherIncome = setIncreaseDecreaseAmtsCol(otherIncome);

            options.startAccountNumber = gcoas[10].headerAccount;
            options.endAccountNumber = gcoas[10].totalAccount;
            otherExpenses = setEntriesForAcctGroup(options, 1);
            otherExpenses = setIncreaseDecreaseAmtsCol(otherExpenses);

            options.startAccountNumber = gcoas[11].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;
            provisionForTax = setEntriesForAcctGroup(options, 1);
            provisionForTax = setIncreaseDecreaseAmtsCol(provisionForTax);
        }

        /// <summary>
        /// Needs the lists filled by calculateAmountEntriesByColumn. Each of the four columns gets
        /// its own base total, and every group is measured against those same bases.
        /// </summary>
        private void calculatePercentageEntriesByColumn()
        {
            decimal currPeriodAmtTotals = 0;
            decimal priorYearCurrAmtTotals = 0;
            decimal ytdAmtTotals = 0;
            decimal priorYtdAmtTotals = 0;

            // Example: sales of 1000 and cost of sales of 600 give a gross base of 400; without
            // gross mode the base is 1000. Cost of sales here includes any spliced inventory rows.
            if (glSetUp.useGrossPercentage)
            {
                currPeriodAmtTotals = salesOrIncome.Sum(x => x.currPeriodAmt) - costOfSales.Sum(x => x.currPeriodAmt);
                priorYearCurrAmtTotals = salesOrIncome.Sum(x => x.priorYearCurrAmt) - costOfSales.Sum(x => x.priorYearCurrAmt);
                ytdAmtTotals = salesOrIncome.Sum(x => x.ytdAmt) - costOfSales.Sum(x => x.ytdAmt);
                priorYtdAmtTotals = salesOrIncome.Sum(x => x.priorYtdAmt) - costOfSales.Sum(x => x.priorYtdAmt);
            }
            else
            {
                currPeriodAmtTotals = salesOrIncome.Sum(x => x.currPeriodAmt);
                priorYearCurrAmtTotals = salesOrIncome.Sum(x => x.priorYearCurrAmt);
                ytdAmtTotals = salesOrIncome.Sum(x => x.ytdAmt);
                priorYtdAmtTotals = salesOrIncome.Sum(x => x.priorYtdAmt);
            }


            // Calculate Rev/Inc Percentages
            setPercentageTotals(salesOrIncome, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);

            // Calculate CoS Percentages
            setPercentageTotals(costOfSales, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);

            // Calculate Operating Exp Percentages
            setPercentageTotals(operatingExpense, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);

            // Calculate other Revenue/income Percentages
            setPercentageTotals(otherIncome, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);

            // Calculate other Expense Percentages
            setPercentageTotals(otherExpenses, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);

            // Calculate Provision Percentages
            setPercentageTotals(provisionForTax, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);

        }

        /// <summary>
        /// Updates the rows in place, passing each column's amount to calculatePercentage with that
        /// column's own total.
        /// </summary>
        private void setPercentageTotals(List<ReportPLComparativeTable> currentEntries, decimal currPeriodAmtTotals,
                                            decimal priorYearCurrAmtTotals, decimal ytdAmtTotals, decimal priorYtdAmtTotals)
        {
            foreach (ReportPLComparativeTable go in currentEntries)
            {
                go.currPeriodPer = calculatePercentage(go.currPeriodAmt, currPeriodAmtTotals);
                go.priorYearCurrPer = calculatePercentage(go.priorYearCurrAmt, priorYearCurrAmtTotals);
                go.ytdPer = calculatePercentage(go.ytdAmt, ytdAmtTotals);
                go.priorYtdPer = calculatePercentage(go.priorYtdAmt, priorYtdAmtTotals);

                go.currPeriodPerStr = formatPercentage(go.currPeriodPer);
                go.priorYearCurrPerStr = formatPercentage(go.priorYearCurrPer);
                go.ytdPerStr = formatPercentage(go.ytdPer);
                go.priorYtdPerStr = formatPercentage(go.priorYtdPer);
            }
        }

        #region APIs
        /// <summary>
        /// Example with start month 7: a date in March of Y gives July 1 of Y-1, and a date in
        /// September of Y gives July 1 of Y. The time of day is dropped. A start month outside 1 to
        /// 12 throws ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid start month", "startMonthOfFinancialYear");
            var result = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            // Months before the start month belong to a fiscal year that began in the previous
            // calendar year.
            if (date.Month < startMonthOfFinancialYear)
            {
                // we are in the part of the year before the end of the financial year, so get the appropriate start date.
                result = result.AddYears(-1);
            }
            return result;
        }

        /// <summary>
        /// Both bounds are inclusive. If startDate or endDate is null, the lifted comparisons are
        /// false and the result is empty. For departments, 0 keeps every row, -1 keeps only rows
        /// with idDept 0, and any other id keeps matching rows.
        /// </summary>
        private List<ReportPLComparativeTable> setCurrPeriodEntries(ReportOptions options)
        {
            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(x => x.accountNumber >= options.startAccountNumber && x.accountNumber <= options.endAccountNumber &&
                x.entryDate >= options.startDate && x.entryDate <= options.endDate &&
                (options.idDept == 0 ? true : x.idDept == (options.idDept == -1 ? 0 : options.idDept)));

            return entries;
        }

        private List<ReportPLComparativeTable> setPriorYearCurrPeriodEntries(ReportOptions options)
        {
            // Only the dates are shifted, always by one year. The account range and department
            // rule still come from options.
            ReportOptions changeDate = new ReportOptions();
            changeDate.startDate = options.startDate.Value.AddYears(-1);
            changeDate.endDate = options.endDate.Value.AddYears(-1);

            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(x => x.accountNumber >= options.startAccountNumber && x.accountNumber <= options.endAccountNumber &&
                x.entryDate >= changeDate.startDate && x.entryDate <= changeDate.endDate &&
                (options.idDept == 0 ? true : x.idDept == (options.idDept == -1 ? 0 : options.idDept)));
            return entries;
        }

        #endregion
    }
}
