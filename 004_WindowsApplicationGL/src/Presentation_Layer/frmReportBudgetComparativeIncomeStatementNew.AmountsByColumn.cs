/*
 * Computes the amount and percentage columns of a budget comparative income statement.
 * calculateAmountEntriesByColumn fills six group lists held as members of the form: sales or
 * income, cost of sales, operating expense, other income, other expenses and provision for tax.
 * When inventory printing is set up, it also replaces inventory accounts in cost of sales with
 * computed beginning and ending inventory rows. calculatePercentageEntriesByColumn then reads
 * those lists, so it must run after the amounts are set. setGroupTotals wraps one group's rows
 * with a header, separator lines and a total row for display.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using WindowsApplication_GL.Business_Layer;
using C1.C1Pdf;
using WELSANOR;
using C1.Win.C1Ribbon;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : System.Windows.Forms.Form
    {
        #region private variables



        #endregion

        #region calculation functions
        /// <summary>
        /// Builds the two inventory rows for cost of sales: index 0 is beginning inventory labelled
        /// "Less:" and index 1 is ending inventory labelled "Plus:". Each row gets period actual,
        /// period budget, year-to-date and year-to-date budget figures, plus variances and a
        /// formatted string for each. The beginning row takes its id and budgets from the main
        /// inventory account (type 8) and its year-to-date figure from the opening balance. The
        /// ending row uses the ending inventory account (type 10) throughout.
        /// </summary>
        private List<ReportBudgetComparativeTable> setInventory2(ReportOptions options)
        {
            // These are passed to setInventoryActualAmount as its last argument, 0 for the
            // beginning row and 1 for the ending row.
            int currentList = 0;
            int prevList = 1;
            // Holds endDate.Month - startDate.Month + 1 and is passed to setBudgetAmounts as the
            // period budget column count; for a March-to-May period that is 5 - 3 + 1 = 3.
            int totalTotalsList = options.endDate.Value.Month - options.startDate.Value.Month + 1;
            // Budget months run from January through the end month, so a May end date gives 5;
            // this count is used with yearStart for the year-to-date budgets.
            int ytdTotalsList = options.endDate.Value.Month;

            // Copies the department and account filters but moves the start to January 1 of the
            // start date's year, so year-to-date budgets run from then to the report end date.
            ReportOptions yearStart = new ReportOptions();
            yearStart.idDept = options.idDept;
            yearStart.startAccountNumber = options.startAccountNumber;
            yearStart.endAccountNumber = options.endAccountNumber;
            yearStart.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
            yearStart.endDate = options.endDate;

            // Account type codes given to populateCOAbyAcctType to look up the main, beginning and
            // ending inventory accounts.
            int mainInventory = 8;
            int begInventory = 9;
            int endInventory = 10;

            ChartOfAccountsTable mainInvenCOA = glc.populateCOAbyAcctType(mainInventory);
            ChartOfAccountsTable begInvenCOA = glc.populateCOAbyAcctType(begInventory);
            ChartOfAccountsTable endInvenCOA = glc.populateCOAbyAcctType(endInventory);

            decimal ytdStarts = 0;

            // A business year end of "0" takes the opening balance for the start date's calendar
            // year. Any other value is parsed as a month number that picks the financial year.
            if (glSetUp.businessYearEnd.Equals("0"))
                ytdStarts = getOpeningBalancesFromMaster(mainInvenCOA.id, options.startDate.Value.Year, options.idDept);

            else
            {
                int byEnd = int.Parse(glSetUp.businessYearEnd);
                // byEnd % 12 + 1 is the month after the year end, so 6 gives July and 12 wraps to
                // January. The year of the financial year that contains the end date selects the
                // opening balance.
                DateTime finYearStartDate = GetStartOfFinancialYear(options.endDate.Value, byEnd % 12 + 1);
                ytdStarts = getOpeningBalancesFromMaster(mainInvenCOA.id, finYearStartDate.Year, options.idDept);
            }

            List<ReportBudgetComparativeTable> listToReturn = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable invnBegInventory = new ReportBudgetComparativeTable();
            invnBegInventory.accountName = "Less: " + begInvenCOA.accountName;
            invnBegInventory.accountNumber = begInvenCOA.accountNumber;
            invnBegInventory.idChartOfAccounts = mainInvenCOA.id;
            ReportBudgetComparativeTable invnEndInventory = new ReportBudgetComparativeTable();
            invnEndInventory.accountName = "Plus: " + endInvenCOA.accountName;
            invnEndInventory.accountNumber = endInvenCOA.accountNumber;
            invnEndInventory.idChartOfAccounts = endInvenCOA.id;

            invnBegInventory.actualAmount = setInventoryActualAmount(begInvenCOA, options, ytdStarts, currentList);
            invnEndInventory.actualAmount = setInventoryActualAmount(endInvenCOA, options, ytdStarts, prevList);

            invnBegInventory.actualAmountStr = formatAmount(invnBegInventory.actualAmount);
            invnEndInventory.actualAmountStr = formatAmount(invnEndInventory.actualAmount);

            // Both period budgets cover totalTotalsList months of the report period. The beginning
            // row reads the main inventory account's budget.
            invnBegInventory.actualBudgetAmount = setBudgetAmounts(mainInvenCOA, totalTotalsList, options);
            invnEndInventory.actualBudgetAmount = setBudgetAmounts(endInvenCOA, totalTotalsList, options);

            invnBegInventory.actualBudgetAmountStr = formatAmount(invnBegInventory.actualBudgetAmount);

            invnEndInventory.actualBudgetAmountStr = formatAmount(invnEndInventory.actualBudgetAmount);
            // Variance is actual minus budget, so an actual of 1,200 against a budget of 1,000
            // gives 200.
            invnBegInventory.actualBudgetVarianceAmount = invnBegInventory.actualAmount - invnBegInventory.actualBudgetAmount;
            invnEndInventory.actualBudgetVarianceAmount = invnEndInventory.actualAmount - invnEndInventory.actualBudgetAmount;

            invnBegInventory.actualBudgetVarianceAmountStr = formatAmount(invnBegInventory.actualBudgetVarianceAmount);

            invnEndInventory.actualBudgetVarianceAmountStr = formatAmount(invnEndInventory.actualBudgetVarianceAmount);

            // The year-to-date beginning inventory is the opening balance found above. The
            // year-to-date ending inventory equals the period actual.
            invnBegInventory.ytdAmount = ytdStarts;
            invnEndInventory.ytdAmount = invnEndInventory.actualAmount;

            invnBegInventory.ytdAmountStr = formatAmount(invnBegInventory.ytdAmount);
            invnEndInventory.ytdAmountStr = formatAmount(invnEndInventory.ytdAmount);

            // Year-to-date budgets use yearStart, so they cover January through the end month
            // rather than only the report period.
            invnBegInventory.ytdBudgetAmount = setBudgetAmounts(mainInvenCOA, ytdTotalsList, yearStart);
            invnEndInventory.ytdBudgetAmount = setBudgetAmounts(endInvenCOA, ytdTotalsList, yearStart);

            invnBegInventory.ytdBudgetAmountStr = formatAmount(invnBegInventory.ytdBudgetAmount);

            invnEndInventory.ytdBudgetAmountStr = formatAmount(invnEndInventory.ytdBudgetAmount);
            invnBegInventory.ytdBudgetVarianceAmount = invnBegInventory.ytdAmount - invnBegInventory.ytdBudgetAmount;
            invnEndInventory.ytdBudgetVarianceAmount = invnEndInventory.ytdAmount - invnEndInventory.ytdBudgetAmount;

            invnBegInventory.ytdBudgetVarianceAmountStr = formatAmount(invnBegInventory.ytdBudgetVarianceAmount);

            invnEndInventory.ytdBudgetVarianceAmountStr = formatAmount(invnEndInventory.ytdBudgetVarianceAmount);

            // Order matters, because calculateAmountEntriesByColumn reads index 0 as beginning
            // inventory and index 1 as ending inventory.
            listToReturn.Add(invnBegInventory);
            listToReturn.Add(invnEndInventory);

            return listToReturn;
        }

        /// <summary>
        /// Fills each group list from the account range of gcoas entries 6 through 11. It calls
        /// setEntriesForAcctGroup with -1 for the two income groups and 1 for the cost and expense
        /// groups. The range in options is overwritten for each group, so the caller's options ends
        /// up holding the range of entry 11.
        /// </summary>
        private void calculateAmountEntriesByColumn(ReportOptions options)
        {
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[6].totalAccount;
            salesOrIncome = setEntriesForAcctGroup(options, -1);

            options.startAccountNumber = gcoas[7].headerAccount;
            options.endAccountNumber = gcoas[7].totalAccount;
            costOfSales = setEntriesForAcctGroup(options, 1);

            // When inventory is printed on the P&L and the setup is valid, the stored beginning
            // and ending inventory account rows are replaced with rows from setInventory. If
            // printing is on but setup is not valid, cost of sales is left as read.
            if (glSetUp.printInventoryPL)
            {
                if (inventorySetupOK)
                {
                    List<ReportBudgetComparativeTable> invn = setInventory(options);
                    int begInventt = 9;
                    int endInventt = 10;

                    ChartOfAccountsTable begInven = glc.populateCOAbyAcctType(begInventt);
                    ChartOfAccountsTable endInven = glc.populateCOAbyAcctType(endInventt);

                    if (begInven != null)
                        costOfSales.RemoveAll(a => a.accountNumber == begInven.accountNumber);

                    if (endInven != null)
                        costOfSales.RemoveAll(a => a.accountNumber == endInven.accountNumber);

                    // The beginning row is inserted first and then sorted with the rest by
                    // responseLine; OrderBy is stable, so on a tie it stays ahead. The ending row
                    // is added after sorting, so it is always last.
                    costOfSales.Insert(0, invn[0]);
                    costOfSales = costOfSales.OrderBy(a => a.responseLine).ToList<ReportBudgetComparativeTable>();
                    costOfSales.Add(invn[1]);
                }
            }
            else
            {
                // Without inventory printing, only the beginning inventory account row is dropped,
                // and any ending inventory row stays in cost of sales.
                int begInventt = 9;
                ChartOfAccountsTable beginningInventoryInfo = glc.populateCOAbyAcctType(begInventt);

                if (beginningInventoryInfo != null)
                    costOfSales.RemoveAll(a => a.accountNumber == beginningInventoryInfo.accountNumber);
            }


            options.startAccountNumber = gcoas[8].headerAccount;
            options.endAccountNumber = gcoas[8].totalAccount;
            operatingExpense = setEntriesForAcctGroup(options, 1);

            options.startAccountNumber = gcoas[9].headerAccount;
            options.endAccountNumber = gcoas[9].totalAccount;
            otherIncome = setEntriesForAcctGroup(options, -1);

            options.startAccountNumber = gcoas[10].headerAccount;
            options.endAccountNumber = gcoas[10].totalAccount;
            otherExpenses = setEntriesForAcctGroup(options, 1);

            options.startAccountNumber = gcoas[11].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;
            provisionForTax = setEntriesForAcctGroup(options, 1);
        }

        /// <summary>
        /// Returns accountAmount as a percentage of wholeAmount, rounded to one decimal, so 250 of
        /// 1,000 gives 25.0. A zero base returns 0 instead of dividing. Math.Round on decimal
        /// rounds midpoints to even, so 12.25 becomes 12.2.
        /// </summary>
        private decimal calculatePercentage(decimal accountAmount, decimal wholeAmount)
        {
            if (wholeAmount != 0M)
                return Math.Round((accountAmount / wholeAmount) * 100, 1);

            return 0M;
        }

        /// <summary>
        /// Sets the four percentages and their strings on each row. Actual and year-to-date shares
        /// divide by the passed actual totals. Each variance percentage divides the row's variance
        /// by that row's own budget, so a variance of -50 on a budget of 200 shows -25.0, and a
        /// zero budget shows 0.
        /// </summary>
        private void setPercentageTotals(List<ReportBudgetComparativeTable> currentEntries, decimal actualAmountTotals, decimal actualBudgetVarianceTotals, decimal ytdActualAmountTotals, decimal ytdActualBudgetVarianceTotals)
        {
            foreach (ReportBudgetComparativeTable r in currentEntries)
            {
                r.actualPercentage = calculatePercentage(r.actualAmount, actualAmountTotals);
                r.actualBudgetVariancePercentage = calculatePercentage(r.actualBudgetVarianceAmount, r.actualBudgetAmount);
                r.ytdPercentage = calculatePercentage(r.ytdAmount, ytdActualAmountTotals);
                r.ytdBudgetVariancePercentage = calculatePercentage(r.ytdBudgetVarianceAmount, r.ytdBudgetAmount);
                r.actualPercentageStr = formatPercentage(r.actualPercentage);
                r.actualBudgetVariancePercentageStr = formatPercentage(r.actualBudgetVariancePercentage);
                r.ytdPercentageStr = formatPercentage(r.ytdPercentage);
                r.ytdBudgetVariancePercentageStr = formatPercentage(r.ytdBudgetVariancePercentage);
            }
        }

        /// <summary>
        /// Picks one base for the percentage columns and applies it to every group list, so the
        /// lists must already be filled. With useGrossPercentage the base is sales minus cost of
        /// sales; otherwise it is sales alone. For example, sales of 1,000 and cost of sales of 400
        /// give a base of 600, so a 150 expense row shows 25.0.
        /// </summary>
        private void calculatePercentageEntriesByColumn()
        {
            decimal actLessCostOfSales = 0, actBudgVarLessCOGSVar = 0, ytdActLessCOGS = 0, ytdbudgVarLessCOGSVar = 0;

            if (glSetUp.useGrossPercentage)
            {
                actLessCostOfSales = (salesOrIncome.Sum(a => a.actualAmount)) - (costOfSales.Sum(a => a.actualAmount));
                actBudgVarLessCOGSVar = (salesOrIncome.Sum(a => a.actualBudgetVarianceAmount)) - (costOfSales.Sum(a => a.actualBudgetVarianceAmount));
                ytdActLessCOGS = (salesOrIncome.Sum(a => a.ytdAmount)) - (costOfSales.Sum(a => a.ytdAmount));
                ytdbudgVarLessCOGSVar = (salesOrIncome.Sum(a => a.ytdBudgetVarianceAmount)) - (costOfSales.Sum(a => a.ytdBudgetVarianceAmount));
            }
            else
            {
                actLessCostOfSales = salesOrIncome.Sum(a => a.actualAmount);
                actBudgVarLessCOGSVar = salesOrIncome.Sum(a => a.actualBudgetVarianceAmount);
                ytdActLessCOGS = salesOrIncome.Sum(a => a.ytdAmount);
                ytdbudgVarLessCOGSVar = salesOrIncome.Sum(a => a.ytdBudgetVarianceAmount);
            }

            setPercentageTotals(salesOrIncome, actLessCostOfSales, actBudgVarLessCOGSVar, ytdActLessCOGS, ytdbudgVarLessCOGSVar);
            setPercentageTotals(costOfSales, actLessCostOfSales, actBudgVarLessCOGSVar, ytdActLessCOGS, ytdbudgVarLessCOGSVar);
            setPercentageTotals(operatingExpense, actLessCostOfSales, actBudgVarLessCOGSVar, ytdActLessCOGS, ytdbudgVarLessCOGSVar);
            setPercentageTotals(otherIncome, actLessCostOfSales, actBudgVarLessCOGSVar, ytdActLessCOGS, ytdbudgVarLessCOGSVar);
            setPercentageTotals(otherExpenses, actLessCostOfSales, actBudgVarLessCOGSVar, ytdActLessCOGS, ytdbudgVarLessCOGSVar);
            setPercentageTotals(provisionForTax, actLessCostOfSales, actBudgVarLessCOGSVar, ytdActLessCOGS, ytdbudgVarLessCOGSVar);
        }

        /// <summary>
        /// Returns one group's rows in display order: a header named from gcoas[groupIndex] with
        /// accountType "-3", the group's rows, a row of "=" strings in each amount column, the
        /// total row and an empty spacer row. Total amounts are sums of the rows' numeric amounts,
        /// but the total row is given only the formatted strings.
        /// </summary>
        private List<ReportBudgetComparativeTable> setGroupTotals(List<ReportBudgetComparativeTable> currentGroupEntries, int groupIndex)
        {
            ReportBudgetComparativeTable separatorRecord = new ReportBudgetComparativeTable();
            ReportBudgetComparativeTable separatorRecord2 = new ReportBudgetComparativeTable();
            separatorRecord2.actualAmountStr = "================";
            separatorRecord2.actualBudgetAmountStr = "==================";
            separatorRecord2.actualBudgetVarianceAmountStr = "=================================";
            separatorRecord2.ytdAmountStr = "================";
            separatorRecord2.ytdBudgetAmountStr = "==================";
            separatorRecord2.ytdBudgetVarianceAmountStr = "=================================";

            List<ReportBudgetComparativeTable> temporaryList = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable header = new ReportBudgetComparativeTable();
            header.accountName = gcoas[groupIndex].headerName;
            header.accountType = "-3";
            temporaryList.Add(header);
            temporaryList.AddRange(currentGroupEntries);
            temporaryList.Add(separatorRecord2);
            ReportBudgetComparativeTable groupTotal = new ReportBudgetComparativeTable();
            groupTotal.accountName = gcoas[groupIndex].totalName;
            groupTotal.actualAmountStr = formatAmount(currentGroupEntries.Sum(a => a.actualAmount));
            groupTotal.ytdAmountStr = formatAmount(currentGroupEntries.Sum(a => a.ytdAmount));
            groupTotal.actualBudgetAmountStr = formatAmount(currentGroupEntries.Sum(a => a.actualBudgetAmount));
            groupTotal.actualBudgetVarianceAmountStr = formatAmount(currentGroupEntries.Sum(a => a.actualBudgetVarianceAmount));
            groupTotal.ytdBudgetAmountStr = formatAmount(currentGroupEntries.Sum(a => a.ytdBudgetAmount));
            groupTotal.ytdBudgetVarianceAmountStr = formatAmount(currentGroupEntries.Sum(a => a.ytdBudgetVarianceAmount));

            // Total percentages are filled only when creditFirstByDefault is set. They are sums of
            // the already rounded row percentages, so they can differ slightly from a percentage
            // taken of the summed amount.
            if (glSetUp.creditFirstByDefault)
            {
                groupTotal.actualPercentageStr = formatPercentage(currentGroupEntries.Sum(a => a.actualPercentage));
                groupTotal.actualBudgetVariancePercentageStr = formatPercentage(currentGroupEntries.Sum(a => a.actualBudgetVariancePercentage));
                groupTotal.ytdPercentageStr = formatPercentage(currentGroupEntries.Sum(a => a.ytdPercentage));
                groupTotal.ytdBudgetVariancePercentageStr = formatPercentage(currentGroupEntries.Sum(a => a.ytdBudgetVariancePercentage));
            }

            temporaryList.Add(groupTotal);
            temporaryList.Add(separatorRecord);

            return temporaryList;
        }
        #endregion
    }
}
