/*
 * Builds rows for a budget comparative income statement: one row per chart account in an
 * account-number range, plus the two inventory rows. Each row holds the period actual, the period
 * budget, the year-to-date actual and the YTD budget, the two variances, and formatted text for
 * each amount. glSetUp.businessYearEnd picks the year basis: "0" means calendar year, and any
 * other value is parsed as a month number, with bizYearEnd % 12 + 1 passed to
 * GetStartOfFinancialYear. The methods read shared form state (coas, budgetEntries,
 * allInventoryAccountsData, allAccountsData, glSetUp). In setInventory,
 * SetInventoryActualAmountCol must fill the actual amounts before the variances and the ending YTD
 * are derived from them.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;

using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1List;
using C1.Win.C1Command;
using System.Data.Linq;
using C1.Win.C1InputPanel;
using C1.Win.C1Ribbon;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {
        /// <summary>
        /// Returns one row per account in the options range. sign multiplies only the GL actual and
        /// YTD amounts, never the budgets, so -1 turns a credit balance of -500 into 500. A row is
        /// dropped only when all four amounts are zero.
        /// </summary>
        private List<ReportBudgetComparativeTable> setEntriesForAcctGroup(ReportOptions options, int sign)
        {
            List<ReportBudgetComparativeTable> segmentData = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable segmentItem = null;

            // Both range ends are inclusive. acctGroup keeps coas order, which matters because the
            // consolidation skip below works on positions in this list.
            List<ChartOfAccountsTable> acctGroup = coas.FindAll(item => item.accountNumber >= options.startAccountNumber
                                                                        && item.accountNumber <= options.endAccountNumber);
            // Period and YTD GL data are loaded once before the loop, and every account reads from
            // them.
            List<ReportBudgetComparativeTable> glData = setActualGLEntries(options);
            List<ReportBudgetComparativeTable> ytdData = setYtdActualEntries(options);
            int actualBudgetMonths = 0;
            int ytdBudgetMonths = 0;

            // ytdOptions copies the department and the account range but replaces the start date,
            // so YTD amounts run from the start of the year to the report end date.
            ReportOptions ytdOptions = new ReportOptions();
            ytdOptions.idDept = options.idDept;
            ytdOptions.startAccountNumber = options.startAccountNumber;
            ytdOptions.endAccountNumber = options.endAccountNumber;
            if (glSetUp.businessYearEnd.Equals("0"))
            {
                // On a calendar basis, YTD starts on January 1 of the end date's year.
                ytdOptions.startDate = new DateTime(options.endDate.Value.Year, 1, 1);

                // Counts months inclusively and ignores days. A start of 2023-03-15 and an end of
                // 2023-05-20 give 0*12 + 5 - 3 + 1 = 3. November 2022 through February 2023 gives
                // 12 + 2 - 11 + 1 = 4.
                actualBudgetMonths = ((options.endDate.Value.Year - options.startDate.Value.Year) * 12) + options.endDate.Value.Month - options.startDate.Value.Month + 1;
                // On a calendar basis, the YTD budget covers January through the end month, so an
                // end date in May gives 5.
                ytdBudgetMonths = options.endDate.Value.Month;
            }
            else
            {
                // int.Parse throws if the setting is not numeric. bizYearEnd % 12 + 1 is the
                // following month, with 12 wrapping to 1, so a setting of 6 gives 7.
                int bizYearEnd = int.Parse(glSetUp.businessYearEnd);
                // The fiscal start is taken from the report start date, not from the end date.
                DateTime finStartDate = GetStartOfFinancialYear(options.startDate.Value, bizYearEnd % 12 + 1);
                ytdOptions.startDate = finStartDate;

                actualBudgetMonths = ((options.endDate.Value.Year - options.startDate.Value.Year) * 12) + options.endDate.Value.Month - options.startDate.Value.Month + 1;
                // The fiscal YTD month count comes from GetNumOfMonthsFiscal, using the setting
                // and the end month.
                ytdBudgetMonths = GetNumOfMonthsFiscal(glSetUp.businessYearEnd, options.endDate.Value.Month);
            }
            ytdOptions.endDate = options.endDate;

            // index is also reassigned inside the loop after a consolidating account, so the walk
            // is not always one step at a time.
            for (int index = 0; index < acctGroup.Count; index = index + 1)
            {
                segmentItem = new ReportBudgetComparativeTable();
                // The eight leading spaces indent the account under its group heading.
                segmentItem.accountName = "        " + acctGroup[index].accountName;
                segmentItem.accountNumber = acctGroup[index].accountNumber;

                // A non-zero accountConsolidateThru marks an account whose row rolls up a run of
                // accounts in acctGroup.
                if (acctGroup[index].accountConsolidateThru != 0)
                {
                    segmentItem.actualAmount = sign * setGLAmountsConsolidated(acctGroup[index], acctGroup, glData, options);
                    // The period budget uses the calendar or the fiscal helper. The YTD budget
                    // just below always goes through setBudgetAmountsConsolidated with ytdOptions.
                    if (glSetUp.businessYearEnd.Equals("0"))
                        segmentItem.actualBudgetAmount = setBudgetAmountsConsolidated(acctGroup[index], acctGroup, actualBudgetMonths, options);
                    else
                        segmentItem.actualBudgetAmount = SetBudgetAmountsConsolidatedFiscal(acctGroup[index], acctGroup, actualBudgetMonths, options);
                    segmentItem.ytdAmount = sign * setGLAmountsConsolidated(acctGroup[index], acctGroup, ytdData, ytdOptions);
                    segmentItem.ytdBudgetAmount = setBudgetAmountsConsolidated(acctGroup[index], acctGroup, ytdBudgetMonths, ytdOptions);

                    // When yearlyBudgets and useAnnualBudget are both on, the setBudgetAnnualTotal
                    // result replaces the YTD budget computed just above.
                    if (glSetUp.yearlyBudgets)
                    {
                        if (glSetUp.useAnnualBudget)
                        {
                            segmentItem.ytdBudgetAmount = setBudgetAnnualTotal(acctGroup[index], acctGroup, ytdBudgetMonths, ytdOptions);
                        }
                    }

                    // setNextIndex returns a position in acctGroup for the consolidate-thru
                    // number. The loop's own increment then adds one, so the row after that
                    // position is processed next, and the accounts in between get no rows of their
                    // own.
                    index = setNextIndex(acctGroup, acctGroup[index].accountConsolidateThru);
                }
                else
                {
                    // A single account gets the same four amounts from the per-account helpers.
                    segmentItem.actualAmount = sign * setGLAmounts(acctGroup[index], glData, options);
                    if (glSetUp.businessYearEnd.Equals("0"))
                    {
                        segmentItem.actualBudgetAmount = setBudgetAmounts(acctGroup[index], actualBudgetMonths, options);
                    }
                    else
                    {
                        segmentItem.actualBudgetAmount = SetBudgetAmountsFiscal(acctGroup[index], actualBudgetMonths, options);
                    }
                    segmentItem.ytdAmount = sign * setGLAmounts(acctGroup[index], ytdData, ytdOptions);
                    segmentItem.ytdBudgetAmount = setBudgetAmounts(acctGroup[index], ytdBudgetMonths, ytdOptions);

                    if (glSetUp.yearlyBudgets)
                    {
                        if (glSetUp.useAnnualBudget)
                        {
                            // The annual budget adds all twelve monthly fields of every matching
                            // budget entry. No match gives 0, and two entries for the same
                            // account, year and department are both counted.
                            List<BudgetTable> budgetEntry = new List<BudgetTable>();
                            // On a calendar basis the report start year is matched. On a fiscal
                            // basis the year in which the fiscal start date falls is matched.
                            // FindAll runs at once, so the lambda reads the current index.
                            if (glSetUp.businessYearEnd.Equals("0"))
                                budgetEntry = budgetEntries.FindAll(item => item.idCoa == acctGroup[index].id
                                                                           && item.year == options.startDate.Value.Year
                                                                           && item.idDept == options.idDept);
                            else
                                budgetEntry = budgetEntries.FindAll(item => item.idCoa == acctGroup[index].id
                                                                          && item.year == ytdOptions.startDate.Value.Year
                                                                          && item.idDept == options.idDept);
                            segmentItem.ytdBudgetAmount = budgetEntry.Sum(item => item.budget01 + item.budget02 + item.budget03
                                                                      + item.budget04 + item.budget05 + item.budget06
                                                                      + item.budget07 + item.budget08 + item.budget09
                                                                      + item.budget10 + item.budget11 + item.budget12);
                        }
                    }
                }
                
                // Variance is actual minus budget, taken after sign has been applied to the
                // actual: an actual of 1200 against a budget of 1000 gives 200.
                segmentItem.actualBudgetVarianceAmount = segmentItem.actualAmount - segmentItem.actualBudgetAmount;
                segmentItem.ytdBudgetVarianceAmount = segmentItem.ytdAmount - segmentItem.ytdBudgetAmount;

                // The text fields are filled after the variances, because two of them format the
                // variance amounts.
                segmentItem.actualAmountStr = formatAmount(segmentItem.actualAmount);
                segmentItem.actualBudgetAmountStr = formatAmount(segmentItem.actualBudgetAmount);
                segmentItem.ytdAmountStr = formatAmount(segmentItem.ytdAmount);
                segmentItem.ytdBudgetAmountStr = formatAmount(segmentItem.ytdBudgetAmount);
                segmentItem.actualBudgetVarianceAmountStr = formatAmount(segmentItem.actualBudgetVarianceAmount);
                segmentItem.ytdBudgetVarianceAmountStr = formatAmount(segmentItem.ytdBudgetVarianceAmount);

                // A row is skipped only when all four amounts are zero. For example, actual 0,
                // budget 0, YTD 0 and YTD budget 300 still adds the row.
                if (!((segmentItem.actualAmount == 0) && (segmentItem.actualBudgetAmount == 0) && (segmentItem.ytdAmount == 0)) || segmentItem.ytdBudgetAmount != 0)
                    segmentData.Add(segmentItem);
            }

            // Rows come back in acctGroup order, minus skipped and rolled-up accounts.
            return segmentData;
        }
        /// <summary>
        /// Returns a placeholder Beginning Inventory row with every amount zero and text fields
        /// preset to "0.00". The account number comes from the first chart account with
        /// account type 8 (inventory), or 0 when there is none.
        /// </summary>
        private ReportBudgetComparativeTable setBeginningInventoryZeroAmt()
        {
            ReportBudgetComparativeTable begInvItem = new ReportBudgetComparativeTable();
            begInvItem.accountName = "Beginning Inventory";
            begInvItem.actualAmount = 0;
            begInvItem.actualBudgetAmount = 0;
            begInvItem.actualBudgetVarianceAmount = 0;
            begInvItem.ytdAmount = 0;
            begInvItem.ytdBudgetAmount = 0;
            begInvItem.ytdBudgetVarianceAmount = 0;

            begInvItem.actualAmountStr = "0.00";
            begInvItem.actualBudgetAmountStr = "0.00";
            begInvItem.actualBudgetVarianceAmountStr = "0.00";
            begInvItem.ytdAmountStr = "0.00";
            begInvItem.ytdBudgetAmountStr = "0.00";
            begInvItem.ytdBudgetVarianceAmountStr = "0.00";
            ChartOfAccountsTable invRelatedAccount = coas.Find(item => item.accountType == (int)chartOfAccounts.inventory);
            if (invRelatedAccount != null)
                begInvItem.accountNumber = invRelatedAccount.accountNumber;
            else
                begInvItem.accountNumber = 0;
            return begInvItem;
        }
        /// <summary>
        /// Mirrors setBeginningInventoryZeroAmt for the Ending Inventory row: all amounts are zero,
        /// the text is preset to "0.00" rather than passed through formatAmount, and the account
        /// number comes from the inventory-type account, or 0.
        /// </summary>
        private ReportBudgetComparativeTable setEndingInventoryZeroAmt()
        {
            ReportBudgetComparativeTable endInvItem = new ReportBudgetComparativeTable();
            endInvItem.accountName = "Ending Inventory";
            endInvItem.actualAmount = 0;
            endInvItem.actualBudgetAmount = 0;
            endInvItem.actualBudgetVarianceAmount = 0;
            endInvItem.ytdAmount = 0;
            endInvItem.ytdBudgetAmount = 0;
            endInvItem.ytdBudgetVarianceAmount = 0;

            endInvItem.actualAmountStr = "0.00";
            endInvItem.actualBudgetAmountStr = "0.00";
            endInvItem.actualBudgetVarianceAmountStr = "0.00";
            endInvItem.ytdAmountStr = "0.00";
            endInvItem.ytdBudgetAmountStr = "0.00";
            endInvItem.ytdBudgetVarianceAmountStr = "0.00";
            // Find returns the first match in coas order, so with several inventory-type accounts
            // only the first one's number is used.
            ChartOfAccountsTable invRelatedAccount = coas.Find(item => item.accountType == (int)chartOfAccounts.inventory);
            if (invRelatedAccount != null)
                endInvItem.accountNumber = invRelatedAccount.accountNumber;
            else
                endInvItem.accountNumber = 0;
            return endInvItem;
        }
        /// <summary>
        /// Fills only actualAmount on both rows. Beginning is the master opening balance plus
        /// inventory entries from the start of the year up to the day before the report start.
        /// Ending is the sum of period entries for account numbers 5000 and up, minus beginning.
        /// begInventory.idChartOfAccounts must be set before the call.
        /// </summary>
        private void SetInventoryActualAmountCol(ReportBudgetComparativeTable begInventory, ReportBudgetComparativeTable endInventory, ReportOptions options)
        {
            decimal begInvAmt = 0;
            decimal masterBalance = 0;

            if (glSetUp.businessYearEnd.Equals("0"))
            {
                // Master opening balance for the start date's calendar year, for this account and
                // department.
                masterBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, options.startDate.Value.Year, options.idDept);
                // A report starting on January 1 has no earlier entries in the year, so the
                // opening balance alone is the beginning inventory.
                if (options.startDate.Value.Month == 1)
                {
                    if (options.startDate.Value.Day == 1)
                    {
                        begInvAmt = masterBalance;
                    }
                    else
                    {
                        // A start of 2023-01-20 sums the account's inventory entries dated
                        // 2023-01-01 through 2023-01-19.
                        DateTime begInventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
                        DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);

                        List<ReportBudgetComparativeTable> begInventoryData = allInventoryAccountsData.FindAll(item => item.idChartOfAccounts == begInventory.idChartOfAccounts
                                                                                                                && item.entryDate >= begInventoryStartDate
                                                                                                                && item.entryDate <= begInventoryEndDate);

                        begInvAmt = begInventoryData.Sum(item => item.glBalance) + masterBalance;
                    }
                }
                else
                {
                    // Same calculation for starts in later months: a start of 2023-04-01 sums
                    // entries from 2023-01-01 through 2023-03-31, then adds the master balance.
                    DateTime begInventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
                    DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);

                    List<ReportBudgetComparativeTable> begInventoryData = allInventoryAccountsData.FindAll(item => item.idChartOfAccounts == begInventory.idChartOfAccounts
                                                                                                                && item.entryDate >= begInventoryStartDate
                                                                                                                && item.entryDate <= begInventoryEndDate);

                    begInvAmt = begInventoryData.Sum(item => item.glBalance) + masterBalance;
                }
            }
            else
            {
                int bizYearEnd = int.Parse(glSetUp.businessYearEnd);
                DateTime finStartDate = GetStartOfFinancialYear(options.startDate.Value, bizYearEnd % 12 + 1);

                // On a fiscal basis, the master balance is keyed by the year in which the fiscal
                // start falls.
                masterBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, finStartDate.Year, options.idDept);
                // Compares the start month to bizYearEnd + 1. For a setting of 12 this is 13 and
                // never matches, so such reports always take the summing branch below.
                if (options.startDate.Value.Month == bizYearEnd + 1)
                {
                    if (options.startDate.Value.Day == 1)
                    {
                        begInvAmt = masterBalance;
                    }
                    else
                    {
                        // Inventory entries from the fiscal start through the day before the
                        // report start are added to the master balance.
                        DateTime begInventoryStartDate = finStartDate;
                        DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);

                        List<ReportBudgetComparativeTable> begInventoryData = allInventoryAccountsData.FindAll(item => item.idChartOfAccounts == begInventory.idChartOfAccounts
                                                                                                                && item.entryDate >= begInventoryStartDate
                                                                                                                && item.entryDate <= begInventoryEndDate);
                        begInvAmt = begInventoryData.Sum(item => item.glBalance) + masterBalance;
                    }
                }
                else
                {
                    // Same fiscal calculation for a start in any other month.
                    DateTime begInventoryStartDate = finStartDate;
                    DateTime begInventoryEndDate = options.startDate.Value.AddDays(-1);

                    List<ReportBudgetComparativeTable> begInventoryData = allInventoryAccountsData.FindAll(item => item.idChartOfAccounts == begInventory.idChartOfAccounts
                                                                                                            && item.entryDate >= begInventoryStartDate
                                                                                                            && item.entryDate <= begInventoryEndDate);

                    begInvAmt = begInventoryData.Sum(item => item.glBalance) + masterBalance;
                }
            }
            // Beginning is stored before ending is computed, because ending subtracts it.
            begInventory.actualAmount = begInvAmt;

            decimal endInvAmt = 0;
            if (glSetUp.businessYearEnd.Equals("0"))
            {
                // Both branches compute the same thing: ending uses only entries inside the report
                // period, not YTD entries.
                DateTime endInventoryStartDate = options.startDate.Value;
                // Filters every account numbered 5000 or above in allAccountsData, not only the
                // inventory account. endDate is nullable, so a null end date makes the lifted <=
                // false and matches nothing.
                List<ReportBudgetComparativeTable> endInventoryData = allAccountsData.FindAll(item => item.accountNumber >= 5000
                                                                                                      && item.entryDate >= endInventoryStartDate
                                                                                                      && item.entryDate <= options.endDate);

                // If period entries total 8000 and beginning is 3000, ending is 5000.
                endInvAmt = endInventoryData.Sum(item => item.glBalance) - begInventory.actualAmount;
            }
            else
            {
                DateTime endInventoryStartDate = options.startDate.Value;
                List<ReportBudgetComparativeTable> endInventoryData = allAccountsData.FindAll(item => item.accountNumber >= 5000
                                                                                                      && item.entryDate >= endInventoryStartDate
                                                                                                      && item.entryDate <= options.endDate);

                // Same as the calendar branch above.
                endInvAmt = endInventoryData.Sum(item => item.glBalance) - begInventory.actualAmount;
            }
            endInventory.actualAmount = endInvAmt;
        }
        /// <summary>
        /// An alternative inventory calculation chosen by inventoryType: 0 gives beginning, 1 gives
        /// ending, and any other value returns 0. It always counts from January 1 of the report
        /// start year.
        /// </summary>
        private decimal setInventoryActualAmount(ChartOfAccountsTable inventoryInfo, ReportOptions options, decimal openingBalance, int inventoryType)
        {
            decimal invBalance = 0;
            DateTime inventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
            if (inventoryType == 0)     // Beginning Inventory
            {
                if (options.startDate.Value.Month == 1)
                {
                    invBalance = openingBalance;
                }
                else
                {
                    // The range ends on the last day of the month before the start month, so the
                    // start day is ignored: a start of 2023-05-10 ends at 2023-04-30. Month - 1 is
                    // never 0 here, because January is handled above.
                    DateTime inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1,
                                                                             DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));
                    List<ReportBudgetComparativeTable> invEntries = allInventoryAccountsData.FindAll(item => item.idChartOfAccounts == inventoryInfo.id
                                                                                            && item.entryDate >= inventoryStartDate
                                                                                            && item.entryDate <= inventoryEndDate);
                    invBalance = openingBalance + invEntries.Sum(item => item.glBalance);
                }
                
            }
            else if (inventoryType == 1)       // Ending Inventory
            {
                // Only account number exactly 5000 is summed, from January 1 through the report
                // end.
                List<ReportBudgetComparativeTable> invEntries = allAccountsData.FindAll(item => item.accountNumber == 5000
                                                                                                 && item.entryDate >= inventoryStartDate
                                                                                                 && item.entryDate <= options.endDate);
                // Both the sum and the opening balance are negated: entries of 2000 with an
                // opening of 500 give -2500.
                invBalance = invEntries.Sum(item => item.glBalance) * (-1) + (openingBalance * -1);
            }

            return invBalance;
        }
        /// <summary>
        /// Returns the Beginning and Ending Inventory rows, with all six amounts and their text
        /// filled.
        /// </summary>
        private List<ReportBudgetComparativeTable> setInventory(ReportOptions options)
        {
            // Inclusive month count, the same formula as in setEntriesForAcctGroup.
            int actualBudgetMonths = ((options.endDate.Value.Year - options.startDate.Value.Year) * 12) + options.endDate.Value.Month - options.startDate.Value.Month + 1;
            int ytdBudgetMonths = 0;
            // budgetOptions drives the period budgets. On a fiscal basis with yearly budgets it
            // starts at the fiscal start; otherwise it starts at the report start.
            ReportOptions budgetOptions = new ReportOptions();
            budgetOptions.idDept = options.idDept;
            budgetOptions.startAccountNumber = options.startAccountNumber;
            budgetOptions.endAccountNumber = options.endAccountNumber;
            if (glSetUp.businessYearEnd.Equals("0"))
            {
                ytdBudgetMonths = options.endDate.Value.Month;
                budgetOptions.startDate = options.startDate;
            }
            else
            {
                ytdBudgetMonths = GetNumOfMonthsFiscal(glSetUp.businessYearEnd, options.endDate.Value.Month);
                int bizYearEnd = int.Parse(glSetUp.businessYearEnd);
                DateTime finStartDate = GetStartOfFinancialYear(options.startDate.Value, bizYearEnd % 12 + 1);
                if (glSetUp.yearlyBudgets)
                    budgetOptions.startDate = finStartDate;
                else
                    budgetOptions.startDate = options.startDate;
            }
            budgetOptions.endDate = options.endDate;

            // ytdOptions drives the YTD budgets. It starts on January 1 of the report start's
            // year, or at the fiscal start.
            ReportOptions ytdOptions = new ReportOptions();
            ytdOptions.idDept = options.idDept;
            ytdOptions.startAccountNumber = options.startAccountNumber;
            ytdOptions.endAccountNumber = options.endAccountNumber;
            if (glSetUp.businessYearEnd.Equals("0"))
            {
                ytdOptions.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
            }
            else
            {
                int bizYearEnd = int.Parse(glSetUp.businessYearEnd);
                DateTime finStartDate = GetStartOfFinancialYear(options.startDate.Value, bizYearEnd % 12 + 1);
                ytdOptions.startDate = finStartDate;
            }
            ytdOptions.endDate = options.endDate;            

            // Three accounts are looked up by type. The type 8 account holds the balances read for
            // beginning inventory, and the type 9 and 10 accounts supply the names, numbers and
            // budgets of the two rows.
            int invAcctRelType = 8;
            int begInvAcctSpecType = 9;
            int endInvAcctSpecType = 10;
            ChartOfAccountsTable invRelatedAccount = glc.populateCOAbyAcctType(invAcctRelType);
            ChartOfAccountsTable begInvSpecAccount = glc.populateCOAbyAcctType(begInvAcctSpecType);
            ChartOfAccountsTable endInvSpecAccount = glc.populateCOAbyAcctType(endInvAcctSpecType);

            // The opening balance for the calendar or fiscal-start year becomes the beginning
            // row's YTD amount.
            decimal ytdBegInvAmt = 0;
            if (glSetUp.businessYearEnd.Equals("0"))
            {
                ytdBegInvAmt = getOpeningBalancesFromMaster(invRelatedAccount.id, options.startDate.Value.Year, options.idDept);
            }
            else
            {
                int bizYearEnd = int.Parse(glSetUp.businessYearEnd);
                DateTime finStartDate = GetStartOfFinancialYear(options.startDate.Value, bizYearEnd % 12 + 1);
                ytdBegInvAmt = getOpeningBalancesFromMaster(invRelatedAccount.id, finStartDate.Year, options.idDept);
            }

            List<ReportBudgetComparativeTable> resultData = new List<ReportBudgetComparativeTable>();
            
            ReportBudgetComparativeTable begInvItem = new ReportBudgetComparativeTable();
            begInvItem.accountName = "        " + begInvSpecAccount.accountName;
            begInvItem.accountNumber = begInvSpecAccount.accountNumber;
            // The beginning row carries the type 8 account's id, not the type 9 one, because
            // SetInventoryActualAmountCol reads this id for the master balance and the inventory
            // entries. The ending row carries its own account's id.
            begInvItem.idChartOfAccounts = invRelatedAccount.id;

            ReportBudgetComparativeTable endInvItem = new ReportBudgetComparativeTable();
            endInvItem.accountName = "        " + endInvSpecAccount.accountName;
            endInvItem.accountNumber = endInvSpecAccount.accountNumber;
            endInvItem.idChartOfAccounts = endInvSpecAccount.id;
            
            // Must run before the variances and the ending YTD below, which read actualAmount.
            SetInventoryActualAmountCol(begInvItem, endInvItem, options);
            begInvItem.actualAmountStr = formatAmount(begInvItem.actualAmount);
            endInvItem.actualAmountStr = formatAmount(endInvItem.actualAmount);

            // Period budgets come from the type 9 and 10 accounts over actualBudgetMonths.
            begInvItem.actualBudgetAmount = setBudgetAmounts(begInvSpecAccount, actualBudgetMonths, budgetOptions);
            endInvItem.actualBudgetAmount = setBudgetAmounts(endInvSpecAccount, actualBudgetMonths, budgetOptions);
            begInvItem.actualBudgetAmountStr = formatAmount(begInvItem.actualBudgetAmount);
            endInvItem.actualBudgetAmountStr = formatAmount(endInvItem.actualBudgetAmount);

            begInvItem.actualBudgetVarianceAmount = begInvItem.actualAmount - begInvItem.actualBudgetAmount;
            endInvItem.actualBudgetVarianceAmount = endInvItem.actualAmount - endInvItem.actualBudgetAmount;
            begInvItem.actualBudgetVarianceAmountStr = formatAmount(begInvItem.actualBudgetVarianceAmount);
            endInvItem.actualBudgetVarianceAmountStr = formatAmount(endInvItem.actualBudgetVarianceAmount);

            // Beginning YTD is the year's opening balance, and ending YTD equals its period
            // actual.
            begInvItem.ytdAmount = ytdBegInvAmt;
            endInvItem.ytdAmount = endInvItem.actualAmount;
            begInvItem.ytdAmountStr = formatAmount(begInvItem.ytdAmount);
            endInvItem.ytdAmountStr = formatAmount(endInvItem.ytdAmount);

            // YTD budgets go through SetBudgetAmountsHandler with ytdOptions and the YTD month
            // count.
            begInvItem.ytdBudgetAmount = SetBudgetAmountsHandler(begInvSpecAccount, ytdBudgetMonths, ytdOptions);
            endInvItem.ytdBudgetAmount = SetBudgetAmountsHandler(endInvSpecAccount, ytdBudgetMonths, ytdOptions);
            begInvItem.ytdBudgetAmountStr = formatAmount(begInvItem.ytdBudgetAmount);
            endInvItem.ytdBudgetAmountStr = formatAmount(endInvItem.ytdBudgetAmount);

            // YTD variance is YTD actual minus YTD budget, as in the per-account rows.
            begInvItem.ytdBudgetVarianceAmount = begInvItem.ytdAmount - begInvItem.ytdBudgetAmount;
            endInvItem.ytdBudgetVarianceAmount = endInvItem.ytdAmount - endInvItem.ytdBudgetAmount;
            begInvItem.ytdBudgetVarianceAmountStr = formatAmount(begInvItem.ytdBudgetVarianceAmount);
            endInvItem.ytdBudgetVarianceAmountStr = formatAmount(endInvItem.ytdBudgetVarianceAmount);

            // Beginning is always added before ending.
            resultData.Add(begInvItem);
            resultData.Add(endInvItem);

            return resultData;
        }
    }
}
