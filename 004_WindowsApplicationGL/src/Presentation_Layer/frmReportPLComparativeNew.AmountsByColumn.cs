/*
 * Builds the column amounts and percentages for a comparative profit-and-loss report.
 * calculateAmountEntriesByColumn runs one query per account group through setEntriesForAcctGroup
 * and setIncreaseDecreaseAmtsCol. For cost of sales it can swap the group's inventory accounts for
 * two computed rows from setInventory. calculatePercentageEntriesByColumn must run afterwards,
 * because it reads the group lists that the amount pass stores in fields and then writes a
 * percentage for each row. The remaining helpers filter the shared allAccountsData list by date
 * window, or total general-ledger movement and master opening balances for a single account.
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
        /// Returns a beginning or ending inventory amount for the same period one year earlier.
        /// Both windows start on January 1 of that shifted year. Any inventoryType other than 0 or
        /// 1 returns zero.
        /// </summary>
        private decimal setInventoryYtd(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance,
            int inventoryType)
        {
            // Shifts the report start and end dates back one year; the option values themselves
            // are left unchanged.
            var changeDate = new ReportOptions();
            changeDate.startDate = options.startDate.Value.AddYears(-1);
            changeDate.endDate = options.endDate.Value.AddYears(-1);

            DateTime inventoryStartDate = new DateTime(changeDate.startDate.Value.Year, 1, 1);

            decimal amount = default(decimal);

            if (inventoryType == 0) //beginning
            {
                // When the shifted period starts in January, no earlier months of that year exist
                // to add, so the opening balance alone is returned.
                if (changeDate.startDate.Value.Month == 1)
                    amount = openingBalance;
                else
                {
                    // The window runs to the last day of the month before the shifted start month.
                    // For example, a report start of 2024-05-01 shifts to 2023-05-01, giving a
                    // window of 2023-01-01 to 2023-04-30.
                    DateTime inventoryEndDate = new DateTime(changeDate.startDate.Value.Year,
                        changeDate.startDate.Value.Month - 1,
                        DateTime.DaysInMonth(changeDate.startDate.Value.Year, changeDate.startDate.Value.Month - 1));
                    // The beginning case filters allInventoryAccountsData by the account id. Both
                    // ends of the window are inclusive.
                    var entries = allInventoryAccountsData.FindAll(delegate (ReportPLComparativeTable r)
                    {
                        return r.entryDate.Value.CompareTo(inventoryStartDate) >= 0 &&
                          r.entryDate.Value.CompareTo(inventoryEndDate) <= 0 && r.idChartOfAccounts == inventoryInfo.id;
                    });
                    amount = openingBalance + entries.Sum(c => c.amount);
                }
            }
            else if (inventoryType == 1) //ending
            {
                // The ending case filters allAccountsData, from January 1 through the shifted end
                // date inclusive.
                var entries = allAccountsData.FindAll(delegate (ReportPLComparativeTable r)
                {
                    return r.entryDate.Value.CompareTo(inventoryStartDate) >= 0 &&
                      r.entryDate.Value.CompareTo(changeDate.endDate) <= 0 && r.idChartOfAccounts == inventoryInfo.id;
                });
                // Ending inventory is the opening balance plus the year-to-date movement.
                amount = openingBalance + entries.Sum(c => c.amount);
            }

            return amount;
        }

        /// <summary>
        /// Builds exactly two rows, beginning inventory first and ending inventory second.
        /// calculateAmountEntriesByColumn reads them by index 0 and 1, so that order must not
        /// change.
        /// </summary>
        private List<ReportPLComparativeTable> setInventory(ReportOptions options)
        {
            int begInventoryType = 8;
            int endInventoryType = 9;
            int openingBalanceType = 10;

            // The beginning row takes its id from the account of type 8 but its number and name
            // from the account of type 9. The ending row takes its id, number and name from the
            // account of type 10.
            ChartOfAccountsTable begInventory = glc.populateCOAbyAcctType(begInventoryType);
            ChartOfAccountsTable endInventory = glc.populateCOAbyAcctType(endInventoryType);
            ChartOfAccountsTable openingBalance = glc.populateCOAbyAcctType(openingBalanceType);

            decimal currYtd = default(decimal);
            decimal prevYtd = default(decimal);

            // The year passed for the opening balances depends on the business-year-end setting.
            // When it equals the looked-up value, the report start year is used. Otherwise the
            // year comes from the start of the financial year that contains the report start date.
            if (glSetUp.businessYearEnd.Equals(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(92728)))
            {
                currYtd = getOpeningBalancesFromMaster(begInventory.id, options.startDate.Value.Year, options.idDept);

                // The twoYearsPrior flag picks the comparison year, two years back instead of one.
                if (twoYearsPrior)
                    prevYtd = getOpeningBalancesFromMaster(begInventory.id, options.startDate.Value.Year - 2, options.idDept);
                else
                    prevYtd = getOpeningBalancesFromMaster(begInventory.id, options.startDate.Value.Year - 1, options.idDept);
            }
            else
            {
                int businessYearEnd = int.Parse(glSetUp.businessYearEnd);
                // The month after the year-end month starts the financial year; modulo 12 wraps
                // December to January. For example, a year end of 6 gives month 7, and a report
                // starting 2024-03-10 falls in the year starting 2023-07-01.
                DateTime startDateOfBusinessYear = GetStartOfFinancialYear(options.startDate.Value, businessYearEnd % 12 + 1);
                currYtd = getOpeningBalancesFromMaster(begInventory.id, startDateOfBusinessYear.Year, options.idDept);

                if (twoYearsPrior)
                    prevYtd = getOpeningBalancesFromMaster(begInventory.id, startDateOfBusinessYear.Year - 2, options.idDept);
                else
                    prevYtd = getOpeningBalancesFromMaster(begInventory.id, startDateOfBusinessYear.Year - 1, options.idDept);
            }


            var inventoryEntries = new List<ReportPLComparativeTable>();

            ReportPLComparativeTable begInv = new ReportPLComparativeTable();
            begInv.accountNumber = endInventory.accountNumber;
            begInv.accountName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(92736) + endInventory.accountName;
            begInv.idChartOfAccounts = begInventory.id;

            ReportPLComparativeTable endInv = new ReportPLComparativeTable();
            endInv.accountName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(92750) + openingBalance.accountName;
            endInv.accountNumber = openingBalance.accountNumber;
            endInv.idChartOfAccounts = openingBalance.id;

            // Fills the current-period amounts on both rows. The formatting on the next lines
            // reads those amounts, so the call must come first.
            SetInventoryCurrentPeriod(begInv, endInv, options);

            begInv.currPeriodAmtStr = formatAmount(begInv.currPeriodAmt);
            endInv.currPeriodAmtStr = formatAmount(endInv.currPeriodAmt);

            // Fills the prior-year amounts for the same period, which are then formatted and used
            // in the differences below.
            SetInventoryCurrentPeriodPreviousYear(begInv, endInv, options);

            begInv.priorYearCurrAmtStr = formatAmount(begInv.priorYearCurrAmt);
            endInv.priorYearCurrAmtStr = formatAmount(endInv.priorYearCurrAmt);

            // Each difference is current minus prior. For example, 5000 now against 4200 a year
            // earlier gives 800.
            begInv.currDiffAmt = begInv.currPeriodAmt - begInv.priorYearCurrAmt;
            endInv.currDiffAmt = endInv.currPeriodAmt - endInv.priorYearCurrAmt;

            begInv.currDiffAmtStr = formatAmount(begInv.currDiffAmt);
            endInv.currDiffAmtStr = formatAmount(endInv.currDiffAmt);

            // The beginning row's YTD columns use the master opening balances found above. The
            // ending row's YTD columns reuse its period amounts.
            begInv.ytdAmt = currYtd;
            endInv.ytdAmt = endInv.currPeriodAmt;

            begInv.ytdAmtStr = formatAmount(begInv.ytdAmt);
            endInv.ytdAmtStr = formatAmount(endInv.ytdAmt);

            begInv.priorYtdAmt = prevYtd;
            endInv.priorYtdAmt = endInv.priorYearCurrAmt;

            begInv.priorYtdAmtStr = formatAmount(begInv.priorYtdAmt);
            endInv.priorYtdAmtStr = formatAmount(endInv.priorYtdAmt);

            begInv.priorYtdDiffAmt = begInv.ytdAmt - begInv.priorYtdAmt;
            endInv.priorYtdDiffAmt = endInv.ytdAmt - endInv.priorYtdAmt;

            begInv.priorYtdDiffAmtStr = formatAmount(begInv.priorYtdDiffAmt);
            endInv.priorYtdDiffAmtStr = formatAmount(endInv.priorYtdDiffAmt);

            inventoryEntries.Add(begInv);
            inventoryEntries.Add(endInv);

            return inventoryEntries;
        }

        /// <summary>
        /// Overwrites options.startAccountNumber and endAccountNumber for each group in turn, so
        /// options leaves this method set to the tax group's range. The second argument to
        /// setEntriesForAcctGroup is -1 for the two income groups and 1 for the four expense
        /// groups.
        /// </summary>
        private void calculateAmountEntriesByColumn(ReportOptions options)
        {
            /*
             * Sales/ Income
             */
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[6].totalAccount;
            salesOrIncome = setEntriesForAcctGroup(options, -1);
            salesOrIncome = setIncreaseDecreaseAmtsCol(salesOrIncome);

            /*
             * Cost Of Sales
             */
            options.startAccountNumber = gcoas[7].headerAccount;
            options.endAccountNumber = gcoas[7].totalAccount;
            costOfSales = setEntriesForAcctGroup(options, 1);
            costOfSales = setIncreaseDecreaseAmtsCol(costOfSales);

            // With inventory printing turned on, the computed inventory rows replace the query
            // rows for account types 9 and 10. With printing turned off, only the type 9 rows are
            // dropped. Nothing changes when printing is on but inventorySetup is false.
            if (glSetUp.printInventoryPL)
            {
                if (inventorySetup)
                {
                    var inventory = setInventory(options);

                    int begInventoryType = 9;
                    int endInventoryType = 10;

                    var begInventoryInfo = glc.populateCOAbyAcctType(begInventoryType);
                    var endInventoryInfo = glc.populateCOAbyAcctType(endInventoryType);

                    // The null checks cover a chart of accounts that has no account of that type;
                    // RemoveAll then is skipped.
                    if (begInventoryInfo != null)
                        costOfSales.RemoveAll(r => r.idChartOfAccounts == begInventoryInfo.id);

                    if (endInventoryInfo != null)
                    {
                        costOfSales.RemoveAll(r => r.idChartOfAccounts == endInventoryInfo.id);
                    }

                    // The sort by account number decides where the beginning row lands, so
                    // inserting it at 0 does not keep it first. The ending row is appended after
                    // the sort, so it always comes last.
                    costOfSales.Insert(0, inventory[0]);
                    costOfSales = costOfSales.OrderBy(c => c.accountNumber).ToList();
                    costOfSales.Add(inventory[1]);
                }
            }
            else
            {
                int begInventoryType = 9;

                ChartOfAccountsTable beginningInventoryInfo = glc.populateCOAbyAcctType(begInventoryType);

                if (beginningInventoryInfo != null)
                    costOfSales.RemoveAll(r => r.idChartOfAccounts == beginningInventoryInfo.id);
            }

            /*
             * Operating Expenses
             */
            options.startAccountNumber = gcoas[8].headerAccount;
            options.endAccountNumber = gcoas[8].totalAccount;
            operatingExpense = setEntriesForAcctGroup(options, 1);
            operatingExpense = setIncreaseDecreaseAmtsCol(operatingExpense);

            /*
             * Other Income
             */
            options.startAccountNumber = gcoas[9].headerAccount;
            options.endAccountNumber = gcoas[9].totalAccount;
            otherIncome = setEntriesForAcctGroup(options, -1);
            otherIncome = setIncreaseDecreaseAmtsCol(otherIncome);

            /*
             * Other Expenses
             */
            options.startAccountNumber = gcoas[10].headerAccount;
            options.endAccountNumber = gcoas[10].totalAccount;
            otherExpenses = setEntriesForAcctGroup(options, 1);
            otherExpenses = setIncreaseDecreaseAmtsCol(otherExpenses);

            /*
             * Tax
             */
            options.startAccountNumber = gcoas[11].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;
            provisionForTax = setEntriesForAcctGroup(options, 1);
            provisionForTax = setIncreaseDecreaseAmtsCol(provisionForTax);
        }

        /// <summary>
        /// All six groups are measured against one shared base per column. With useGrossPercentage
        /// the base is sales minus cost of sales, for example 1000 - 600 = 400. Otherwise the base
        /// is sales alone, 1000 in that example.
        /// </summary>
        private void calculatePercentageEntriesByColumn()
        {
            decimal currPeriodAmtTotals = default(decimal);
            decimal priorYearCurrAmtTotals = default(decimal);
            decimal ytdAmtTotals = default(decimal);
            decimal priorYtdAmtTotals = default(decimal);

            if (glSetUp.useGrossPercentage)
            {
                currPeriodAmtTotals = salesOrIncome.Sum(c => c.currPeriodAmt) - costOfSales.Sum(c => c.currPeriodAmt);
                priorYearCurrAmtTotals = salesOrIncome.Sum(c => c.priorYearCurrAmt) - costOfSales.Sum(c => c.priorYearCurrAmt);
                ytdAmtTotals = salesOrIncome.Sum(c => c.ytdAmt) - costOfSales.Sum(c => c.ytdAmt);
                priorYtdAmtTotals = salesOrIncome.Sum(c => c.priorYtdAmt) - costOfSales.Sum(c => c.priorYtdAmt);
            }
            else
            {
                currPeriodAmtTotals = salesOrIncome.Sum(c => c.currPeriodAmt);
                priorYearCurrAmtTotals = salesOrIncome.Sum(c => c.priorYearCurrAmt);
                ytdAmtTotals = salesOrIncome.Sum(c => c.ytdAmt);
                priorYtdAmtTotals = salesOrIncome.Sum(c => c.priorYtdAmt);
            }

            // Cost-of-sales rows are summed only after any inventory rows are swapped in, so the
            // gross base includes the computed inventory amounts.
            setPercentageTotals(salesOrIncome, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);
            setPercentageTotals(costOfSales, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);
            setPercentageTotals(operatingExpense, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);
            setPercentageTotals(otherIncome, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);
            setPercentageTotals(otherExpenses, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);
            setPercentageTotals(provisionForTax, currPeriodAmtTotals, priorYearCurrAmtTotals, ytdAmtTotals, priorYtdAmtTotals);
        }
        /// <summary>
        /// For each row, sets four percentages against the matching column total and a formatted
        /// string for each one. Handling of a zero total is left to calculatePercentage.
        /// </summary>
        private void setPercentageTotals(List<ReportPLComparativeTable> currentEntries, decimal currPeriodAmtTotals, decimal priorYearCurrAmtTotals, decimal ytdAmtTotals, decimal priorYtdAmtTotals)
        {
            foreach (ReportPLComparativeTable coa in currentEntries)
            {
                coa.currPeriodPer = calculatePercentage(coa.currPeriodAmt, currPeriodAmtTotals);
                coa.priorYearCurrPer = calculatePercentage(coa.priorYearCurrAmt, priorYearCurrAmtTotals);
                coa.ytdPer = calculatePercentage(coa.ytdAmt, ytdAmtTotals);
                coa.priorYtdPer = calculatePercentage(coa.priorYtdAmt, priorYtdAmtTotals);
                coa.currPeriodPerStr = formatPercentage(coa.currPeriodPer);
                coa.priorYearCurrPerStr = formatPercentage(coa.priorYearCurrPer);
                coa.ytdPerStr = formatPercentage(coa.ytdPer);
                coa.priorYtdPerStr = formatPercentage(coa.priorYtdPer);
            }
        }
        /// <summary>
        /// Returns the first day of the financial year that contains the date. It throws
        /// ArgumentException when the start month is outside 1 to 12.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(92764), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(92816));
            DateTime result = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            // A date before the start month belongs to the year that began the previous calendar
            // year. For example, 2024-02-15 with start month 7 gives 2023-07-01, while 2024-08-01
            // gives 2024-07-01.
            if (date.Month < startMonthOfFinancialYear)
            {
                result = result.AddYears(-1);
            }
            return result;
        }
        /// <summary>
        /// Each of these filters returns the allAccountsData rows whose entry date falls in an
        /// inclusive window, with no account filter. Every row's entryDate must have a value, or
        /// Value throws.
        /// </summary>
        private List<ReportPLComparativeTable> setCurrPeriodEntries(ReportOptions options)
        {
            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(delegate (ReportPLComparativeTable r)
            {
                return r.entryDate.Value.CompareTo(options.startDate) >= 0 &&
                  r.entryDate.Value.CompareTo(options.endDate) <= 0;
            });

            return entries;
        }

        /// <summary>
        /// Uses the report window shifted back one year at both ends.
        /// </summary>
        private List<ReportPLComparativeTable> setPriorYearCurrPeriodEntries(ReportOptions options)
        {
            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(delegate (ReportPLComparativeTable r)
            {
                return r.entryDate.Value.CompareTo(options.startDate.Value.AddYears(-1)) >= 0 &&
                  r.entryDate.Value.CompareTo(options.endDate.Value.AddYears(-1)) <= 0;
            });

            return entries;
        }

        /// <summary>
        /// Runs from the stored year-to-date start date in datesByPeriod through the report end
        /// date.
        /// </summary>
        private List<ReportPLComparativeTable> setYtdEntries(ReportOptions options)
        {
            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(delegate (ReportPLComparativeTable r)
            {
                return r.entryDate.Value.CompareTo(datesByPeriod[YTD_STARTDATE]) >= 0 &&
                  r.entryDate.Value.CompareTo(options.endDate) <= 0;
            });

            return entries;
        }

        /// <summary>
        /// Uses the same year-to-date window as setYtdEntries, shifted back one year.
        /// </summary>
        private List<ReportPLComparativeTable> setPriorYtdEntries(ReportOptions options)
        {
            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(delegate (ReportPLComparativeTable r)
            {
                return r.entryDate.Value.CompareTo(datesByPeriod[YTD_STARTDATE].AddYears(-1)) >= 0 &&
                  r.entryDate.Value.CompareTo(options.endDate.Value.AddYears(-1)) <= 0;
            });

            return entries;
        }

        /// <summary>
        /// Entries are only two years prior if the accounting period typed is at the beginning of the year.
        /// </summary>
        /// <param name="options"></param>
        private List<ReportPLComparativeTable> setTwoYearsPriorYtdEntries(ReportOptions options)
        {
            // int.Parse throws FormatException when the business-year-end setting is not a whole
            // number.
            int businessYearEnd = int.Parse(glSetUp.businessYearEnd);

            if (businessYearEnd != 12)
            {
                DateTime startDateOfBusinessYear = GetStartOfFinancialYear(options.startDate.Value.AddYears(-1), businessYearEnd % 12 + 1);
            }

            // The window runs from January 1 of the year before the report start to the report end
            // date minus one year. For example, a report from 2024-01-01 to 2024-03-31 gives
            // 2023-01-01 to 2023-03-31.
            ReportOptions changeDate = new ReportOptions();
            changeDate.startDate = new DateTime(options.startDate.Value.Year - 1, 1, 1);
            changeDate.endDate = options.endDate.Value.AddYears(-1);

            List<ReportPLComparativeTable> entries = allAccountsData.FindAll(delegate (ReportPLComparativeTable r)
            {
                return r.entryDate.Value.CompareTo(changeDate.startDate) >= 0 &&
                  r.entryDate.Value.CompareTo(changeDate.endDate) <= 0;
            });

            return entries;
        }

        /// <summary>
        /// The total comes from consolidateGLEntries using only acct and glEntries.
        /// </summary>
        private decimal setAmountTotalsConsolidated(ChartOfAccountsTable acct, List<ChartOfAccountsTable> acctGroupEntries, List<ReportPLComparativeTable> glEntries, ReportOptions options)
        {
            return consolidateGLEntries(acct, glEntries);
        }

        private decimal consolidateGLEntries(ChartOfAccountsTable coa, List<ReportPLComparativeTable> accountEntries)
        {
            // Matching uses a substring of the account number text, not equality. So an account
            // 400 also collects entries numbered 1400 or 4001, and all such amounts are summed.
            decimal total = accountEntries.FindAll(r => r.accountNumber.ToString().Contains(coa.accountNumber.ToString())).Sum(c => c.amount);

            return total;
        }

        private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, ReportOptions options)
        {
            decimal total = default(decimal);
            // Uses the same substring match over the account list. It adds up master opening
            // balances for the report end year, one lookup per matched account.
            List<ChartOfAccountsTable> coas = accounts.FindAll(r => r.accountNumber.ToString().Contains(coa.accountNumber.ToString()));

            foreach (var account in coas)
            {
                total += getOpeningBalancesFromMaster(account.id, options.endDate.Value.Year, options.idDept);
            }

            return total;
        }

        private decimal glEntries(ChartOfAccountsTable acct, List<ReportPLComparativeTable> acctEntries)
        {
            // Sums every entry whose chart-of-accounts id equals the account's id, and gives zero
            // when none match.
            decimal eok = acctEntries.FindAll(r => r.idChartOfAccounts == acct.id).Sum(c => c.amount);

            return eok;
        }
        /// <summary>
        /// Adds the master opening balance for the given year to the ledger movement. The
        /// beginning-inventory account type is left at movement only, which keeps its opening
        /// balance out of the total.
        /// </summary>
        private decimal SetAmountTotals(ChartOfAccountsTable acct, List<ReportPLComparativeTable> acctEntries, int year, long idDept)
        {
            decimal total = glEntries(acct, acctEntries);

            if (acct.accountType != (int)chartOfAccounts.inventoryBegin)
                total += getOpeningBalancesFromMaster(acct.id, year, idDept);

            return total;
        }

        /// <summary>
        /// Works the same way as SetAmountTotals but takes the year from the report end date.
        /// </summary>
        private decimal setAmountTotals(ChartOfAccountsTable acct, List<ReportPLComparativeTable> acctEntries, ReportOptions options)
        {
            decimal total = glEntries(acct, acctEntries);

            if (acct.accountType != (int)chartOfAccounts.inventoryBegin)
                total += getOpeningBalancesFromMaster(acct.id, options.endDate.Value.Year, options.idDept);

            return total;
        }

        private decimal GetOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable masterEntry = null;
            decimal amt = default(decimal);

            // The all-departments value 0 and the consolidated value -1 both sum opening balances
            // across every department's master rows for that account and year.
            if (idDept == 0) //all departments -- options.idDept
            {
                amt = masterEntries.FindAll(r => r.beginningYear == year &&
                r.idChartOfAccounts == idCoa).Sum(c => c.openingBalance);
            }
            else if (idDept == -1) //consolidated
            {
                amt = masterEntries.FindAll(r => r.beginningYear == year &&
                r.idChartOfAccounts == idCoa).Sum(c => c.openingBalance);
            }
            else // specific department
            {
                // For a specific department, Find returns only the first matching master row. If
                // none matches, the result stays zero.
                masterEntry = masterEntries.Find(r => r.idDepartment == idDept && r.beginningYear == year &&
                 r.idChartOfAccounts == idCoa);

                if (masterEntry != null)
                    amt = masterEntry.openingBalance;
            }


            return amt;
        }
    }
}
