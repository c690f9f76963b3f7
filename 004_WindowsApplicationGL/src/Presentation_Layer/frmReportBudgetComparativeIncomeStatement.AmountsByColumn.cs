/*
 * Builds the budget-comparative income statement row by row: it fills six account-group lists,
 * works out their percentage columns, and wraps each group with header, underline and total rows.
 * calculateAmountEntriesByColumn fills salesOrIncome, costOfSales, operatingExpense, otherIncome,
 * otherExpenses and provisionForTax from gcoas entries 6 to 11. When the inventory setting and
 * inventorySetupOK allow it, it also puts the rows from setInventory into costOfSales.
 * calculatePercentageEntriesByColumn reads those six lists, so it must run after the amounts are
 * filled in. setGroupTotals then turns one filled group list into display rows.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.C1Pdf;
using C1.Win.C1Ribbon;
using System.Data.SqlServerCe;
using WindowsApplication_GL.Business_Layer;
namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {

        // Sets beginning / ending inventory entries
        private List<ReportBudgetComparativeTable> setInventory(ReportOptions options)
        {
            // These column indices go to setInventoryActualAmount, which picks between the
            // beginning (0) and ending (1) calculation from them.
            int beginningInventoryColumnIndex = 0;
            int endingInventoryColumnIndex = 1;

            // Derived from the month numbers of both dates, e.g. start March (3), end June (6)
            // gives 6 - 3 + 1 = 4; a one-month range in June gives 1. The same index is also
            // passed for the ending entry's period budget.
            int beginningMonthIndex = options.endDate.Value.Month - options.startDate.Value.Month + 1;
            // This is just the calendar month of the end date, e.g. 6 for June. It is used as the
            // month count for the year-to-date budget lookups, whose range starts in January.
            int endingMonthIndex = options.endDate.Value.Month;

            // This is a copy of options with the start date moved to January 1 of the start year,
            // so year-to-date budgets cover Jan 1 through the report end date. The account range
            // is copied as well, so it holds whatever range the caller set on options at this
            // point.
            ReportOptions ytdOptions = new ReportOptions();
            ytdOptions.idDept = options.idDept;
            ytdOptions.startAccountNumber = options.startAccountNumber;
            ytdOptions.endAccountNumber = options.endAccountNumber;
            ytdOptions.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
            ytdOptions.endDate = options.endDate;

            int acctTypeInvent = 8;
            int acctTypeBeginningInvent = 9;
            int acctTypeEndingInvent = 10;

            // The three accounts are looked up by account type codes 8, 9 and 10. Each call
            // returns one ChartOfAccountsTable, whose id, name and number fill the two rows.
            ChartOfAccountsTable inventoryCOA = glc.populateCOAbyAcctType(acctTypeInvent);
            ChartOfAccountsTable beginningInventoryCOA = glc.populateCOAbyAcctType(acctTypeBeginningInvent);
            ChartOfAccountsTable endingInventoryCOA = glc.populateCOAbyAcctType(acctTypeEndingInvent);

            // This is the current-year opening balance of the inventory account for the chosen
            // department. It feeds both actual-amount calculations and becomes the beginning row's
            // year-to-date amount.
            decimal inventoryOpeningBalanceCurrentYear = this.getOpeningBalancesFromMaster(inventoryCOA.id, options.startDate.Value.Year, options.idDept);
            decimal inventoryOpeningBalancePreviousYear;
            inventoryOpeningBalancePreviousYear = this.getOpeningBalancesFromMaster(inventoryCOA.id, options.startDate.Value.Year - 1, options.idDept);

            List < ReportBudgetComparativeTable > setInventoryReport = new List<ReportBudgetComparativeTable>();

            ReportBudgetComparativeTable beginningInventoryEntry = new ReportBudgetComparativeTable();
            beginningInventoryEntry.accountName = "Beginning Inventory: " + beginningInventoryCOA.accountName;
            beginningInventoryEntry.accountNumber = beginningInventoryCOA.accountNumber;
            // The beginning row shows the name and number of the beginning-inventory account, but
            // its id is the inventory account's id. The ending row uses the ending-inventory
            // account's own id, which the caller relies on when it removes duplicates.
            beginningInventoryEntry.idChartOfAccounts = inventoryCOA.id;

            ReportBudgetComparativeTable endingInventoryEntry = new ReportBudgetComparativeTable();
            endingInventoryEntry.accountName = "Ending Inventory: " + endingInventoryCOA.accountName;
            endingInventoryEntry.accountNumber = endingInventoryCOA.accountNumber;
            endingInventoryEntry.idChartOfAccounts = endingInventoryCOA.id;

            // Both rows get the same current-year opening balance and differ only in the account
            // and column index passed.
            beginningInventoryEntry.actualAmount = this.setInventoryActualAmount(inventoryCOA, options, inventoryOpeningBalanceCurrentYear, beginningInventoryColumnIndex);
            endingInventoryEntry.actualAmount = this.setInventoryActualAmount(endingInventoryCOA, options, inventoryOpeningBalanceCurrentYear, endingInventoryColumnIndex);

            beginningInventoryEntry.actualAmountStr = this.formatAmount(beginningInventoryEntry.actualAmount);
            endingInventoryEntry.actualAmountStr = this.formatAmount(endingInventoryEntry.actualAmount);

            beginningInventoryEntry.actualBudgetAmount = this.setBudgetAmounts(inventoryCOA, beginningMonthIndex, options);
            // Both period budgets use beginningMonthIndex, the number of months in the report
            // range.
            endingInventoryEntry.actualBudgetAmount = this.setBudgetAmounts(endingInventoryCOA, beginningMonthIndex, options);

            beginningInventoryEntry.actualBudgetAmountStr = this.formatAmount(beginningInventoryEntry.actualBudgetAmount);
            endingInventoryEntry.actualBudgetAmountStr = this.formatAmount(endingInventoryEntry.actualBudgetAmount);

            // The variance is actual minus budget, e.g. actual 5,000 with budget 4,200 gives 800,
            // and actual 3,000 gives -1,200.
            beginningInventoryEntry.actualBudgetVarianceAmount = beginningInventoryEntry.actualAmount - beginningInventoryEntry.actualBudgetAmount;
            endingInventoryEntry.actualBudgetVarianceAmount = endingInventoryEntry.actualAmount - endingInventoryEntry.actualBudgetAmount;

            beginningInventoryEntry.actualBudgetVarianceAmountStr = this.formatAmount(beginningInventoryEntry.actualBudgetVarianceAmount);
            endingInventoryEntry.actualBudgetVarianceAmountStr = this.formatAmount(endingInventoryEntry.actualBudgetVarianceAmount);

            // For the beginning row, year-to-date equals the year's opening balance. For the
            // ending row it equals the period actual just worked out.
            beginningInventoryEntry.ytdAmount = inventoryOpeningBalanceCurrentYear;
            endingInventoryEntry.ytdAmount = endingInventoryEntry.actualAmount;

            beginningInventoryEntry.ytdAmountStr = this.formatAmount(beginningInventoryEntry.ytdAmount);
            endingInventoryEntry.ytdAmountStr = this.formatAmount(endingInventoryEntry.ytdAmount);

            // The year-to-date budgets use ytdOptions together with the end-date month count.
            beginningInventoryEntry.ytdBudgetAmount = this.setBudgetAmounts(inventoryCOA, endingMonthIndex, ytdOptions);
            endingInventoryEntry.ytdBudgetAmount = this.setBudgetAmounts(endingInventoryCOA, endingMonthIndex, ytdOptions);

            beginningInventoryEntry.ytdBudgetAmountStr = this.formatAmount(beginningInventoryEntry.ytdBudgetAmount);
            endingInventoryEntry.ytdBudgetAmountStr = this.formatAmount(endingInventoryEntry.ytdBudgetAmount);

            beginningInventoryEntry.ytdBudgetVarianceAmount = beginningInventoryEntry.ytdAmount - beginningInventoryEntry.ytdBudgetAmount;
            endingInventoryEntry.ytdBudgetVarianceAmount = endingInventoryEntry.ytdAmount - endingInventoryEntry.ytdBudgetAmount;

            beginningInventoryEntry.ytdBudgetVarianceAmountStr = this.formatAmount(beginningInventoryEntry.ytdBudgetVarianceAmount);
            endingInventoryEntry.ytdBudgetVarianceAmountStr = this.formatAmount(endingInventoryEntry.ytdBudgetVarianceAmount);

            // The order is fixed: index 0 is the beginning row and index 1 is the ending row, and
            // calculateAmountEntriesByColumn reads them by those positions.
            setInventoryReport.Add(beginningInventoryEntry);
            setInventoryReport.Add(endingInventoryEntry);

            return setInventoryReport;
        }

        /// <summary>
        /// This method writes startAccountNumber and endAccountNumber on the caller's options for
        /// each group in turn. After it returns, options holds the range of gcoas[11].
        /// </summary>
        private void calculateAmountEntriesByColumn(ReportOptions options)
        {
            // SalesOrIncome
            options.startAccountNumber = this.gcoas[6].headerAccount;
            options.endAccountNumber = this.gcoas[6].totalAccount;
            // The second argument is -1 for the income groups (sales and other income) and 1 for
            // the cost and expense groups.
            this.salesOrIncome = this.setEntriesForAcctGroup(options, -1);

            // CostOfSales
            options.startAccountNumber = this.gcoas[7].headerAccount;
            options.endAccountNumber = this.gcoas[7].totalAccount;
            this.costOfSales = this.setEntriesForAcctGroup(options, 1);

            // Check setting for printing Current Inventory & Beginning Inventory
            if (this.glSetUp.printInventoryPL) 
            {
                // Inventory rows are added only when both the print setting and inventorySetupOK
                // hold. Otherwise costOfSales stays exactly as setEntriesForAcctGroup returned it.
                if (this.inventorySetupOK)
                {
                    // At this point options still holds the cost-of-sales account range, and
                    // setInventory copies that range into its year-to-date options.
                    List<ReportBudgetComparativeTable> inventories = this.setInventory(options);
                    int acctTypeEndingInvent = 10;
                    ChartOfAccountsTable endInventory = this.glc.populateCOAbyAcctType(acctTypeEndingInvent);

                    // Every cost-of-sales row carrying the ending-inventory account id is dropped
                    // here. Without this, that account would appear twice, once as a normal row
                    // and once as the built ending row appended below.
                    this.costOfSales.RemoveAll(a => a.idChartOfAccounts == endInventory.id);
                    this.costOfSales.Insert(0, inventories[0]);
                    // The beginning row is inserted and then sorted with the other rows by account
                    // number, so it lands among them by its number rather than staying first.
                    this.costOfSales = this.costOfSales.OrderBy(x => x.accountNumber).ToList();
                    // The ending row is appended after the sort, so it is always the last
                    // cost-of-sales row whatever its account number is.
                    this.costOfSales.Add(inventories[1]);

                }
            }

            // OperatingExpense
            options.startAccountNumber = this.gcoas[8].headerAccount;
            options.endAccountNumber = this.gcoas[8].totalAccount;
            this.operatingExpense = this.setEntriesForAcctGroup(options, 1);

            // OtherIncome
            options.startAccountNumber = this.gcoas[9].headerAccount;
            options.endAccountNumber = this.gcoas[9].totalAccount;
            this.otherIncome = this.setEntriesForAcctGroup(options, -1);

            // OtherExpenses
            options.startAccountNumber = this.gcoas[10].headerAccount;
            options.endAccountNumber = this.gcoas[10].totalAccount;
            this.otherExpenses = this.setEntriesForAcctGroup(options, 1);

            // ProvisionForTax
            options.startAccountNumber = this.gcoas[11].headerAccount;
            options.endAccountNumber = this.gcoas[11].totalAccount;
            this.provisionForTax = this.setEntriesForAcctGroup(options, 1);
        }

        private decimal calculatePercentage(decimal accountAmount, decimal wholeAmount)
        {
            // A zero base gives 0 instead of throwing DivideByZeroException.
            if (wholeAmount != 0)
            { 
                // The result is rounded to one decimal with decimal.Round's default
                // midpoint-to-even rule, e.g. 1 of 3 gives 33.3 and 150 of 600 gives 25.0.
                return decimal.Round((accountAmount / wholeAmount) * 100, 1); 
            }
            return 0;
        }

        /// <summary>
        /// Each entry in the list is updated in place, filling the four percentage values and their
        /// formatted strings.
        /// </summary>
        private void setPercentageTotals(List<ReportBudgetComparativeTable> currentEntries, decimal actualAmountTotals, decimal actualBudgetVarianceTotals, decimal ytdActualAmountTotals, decimal ytdActualBudgetVarianceTotals)
        {
            foreach (ReportBudgetComparativeTable entry in currentEntries)
            {
                entry.actualPercentage = this.calculatePercentage(entry.actualAmount, actualAmountTotals);
                // Variance percentages are measured against the entry's own budget, e.g. variance
                // 800 on budget 4,200 gives 19.0. An entry with a zero budget shows 0.
                entry.actualBudgetVariancePercentage = this.calculatePercentage(entry.actualBudgetVarianceAmount, entry.actualBudgetAmount);
                entry.ytdPercentage = this.calculatePercentage(entry.ytdAmount, ytdActualAmountTotals);
                entry.ytdBudgetVariancePercentage = this.calculatePercentage(entry.ytdBudgetVarianceAmount, entry.ytdBudgetAmount);

                entry.actualPercentageStr = this.formatPercentage(entry.actualPercentage);
                entry.actualBudgetVariancePercentageStr = this.formatPercentage(entry.actualBudgetVariancePercentage);
                entry.ytdPercentageStr = this.formatPercentage(entry.ytdPercentage);
                entry.ytdBudgetVariancePercentageStr = this.formatPercentage(entry.ytdBudgetVariancePercentage);
            }
        }

        private void calculatePercentageEntriesByColumn()
        {
            decimal actualAmountTotals;
            decimal actualBudgetVarianceAmountTotals;
            decimal ytdAmountTotals;
            decimal ytdBudgetVarianceAmountTotals;

            // With gross percentage on, the base is sales minus cost of sales, e.g. 1,000 - 400 =
            // 600, so a 150 row shows 25.0. Otherwise the base is sales alone, so the same row
            // shows 15.0. Cost of sales here already includes any inventory rows.
            if (this.glSetUp.useGrossPercentage)
            {
                //grossProfit
                actualAmountTotals = this.salesOrIncome.Sum(x => x.actualAmount) - this.costOfSales.Sum(x => x.actualAmount);
                actualBudgetVarianceAmountTotals = this.salesOrIncome.Sum(x => x.actualBudgetVarianceAmount) - this.costOfSales.Sum(x => x.actualBudgetVarianceAmount);
                ytdAmountTotals = this.salesOrIncome.Sum(x => x.ytdAmount) - this.costOfSales.Sum(x => x.ytdAmount);
                ytdBudgetVarianceAmountTotals = this.salesOrIncome.Sum(x => x.ytdBudgetVarianceAmount) - this.costOfSales.Sum(x => x.ytdBudgetVarianceAmount);
            }
            else
            {
                //netSales
                actualAmountTotals = this.salesOrIncome.Sum(x => x.actualAmount);
                actualBudgetVarianceAmountTotals = this.salesOrIncome.Sum(x => x.actualBudgetVarianceAmount);
                ytdAmountTotals = this.salesOrIncome.Sum(x => x.ytdAmount);
                ytdBudgetVarianceAmountTotals = this.salesOrIncome.Sum(x => x.ytdBudgetVarianceAmount);
            }

            // All six groups use the same bases, so each row's percentage is relative to sales or
            // gross profit, not to its own group.
            this.setPercentageTotals(this.salesOrIncome, actualAmountTotals, actualBudgetVarianceAmountTotals, ytdAmountTotals, ytdBudgetVarianceAmountTotals);

            this.setPercentageTotals(this.costOfSales, actualAmountTotals, actualBudgetVarianceAmountTotals, ytdAmountTotals, ytdBudgetVarianceAmountTotals);

            this.setPercentageTotals(this.operatingExpense, actualAmountTotals, actualBudgetVarianceAmountTotals, ytdAmountTotals, ytdBudgetVarianceAmountTotals);

            this.setPercentageTotals(this.otherIncome, actualAmountTotals, actualBudgetVarianceAmountTotals, ytdAmountTotals, ytdBudgetVarianceAmountTotals);

            this.setPercentageTotals(this.otherExpenses, actualAmountTotals, actualBudgetVarianceAmountTotals, ytdAmountTotals, ytdBudgetVarianceAmountTotals);

            this.setPercentageTotals(this.provisionForTax, actualAmountTotals, actualBudgetVarianceAmountTotals, ytdAmountTotals, ytdBudgetVarianceAmountTotals);
        }

        /// <summary>
        /// The returned rows are: header (type "H") taken from gcoas[groupIndex], blank, the
        /// group's entries, an underline row, a totals row named from the same gcoas entry, and
        /// another blank. An empty group still yields all five frame rows, with totals of zero.
        /// </summary>
        private List<ReportBudgetComparativeTable> setGroupTotals(List<ReportBudgetComparativeTable> currentGroupEntries, int groupIndex)
        {
            ReportBudgetComparativeTable blank = new ReportBudgetComparativeTable();
            ReportBudgetComparativeTable totalUnderline = new ReportBudgetComparativeTable();

            totalUnderline.actualAmountStr = "_______________";
            totalUnderline.actualBudgetAmountStr = "_______________";
            totalUnderline.actualBudgetVarianceAmountStr = "_______________";
            totalUnderline.ytdAmountStr = "_______________";
            totalUnderline.ytdBudgetAmountStr = "_______________";
            totalUnderline.ytdBudgetVarianceAmountStr = "_______________";

            List<ReportBudgetComparativeTable> resultantEntries = new List<ReportBudgetComparativeTable>();

            ReportBudgetComparativeTable groupHeader = new ReportBudgetComparativeTable();
            groupHeader.accountName = this.gcoas[groupIndex].headerName;
            groupHeader.accountType = "H";

            resultantEntries.Add(groupHeader);
            // The same blank object is added here and again after the totals, so both positions
            // point to one instance.
            resultantEntries.Add(blank);
            resultantEntries.AddRange(currentGroupEntries);
            resultantEntries.Add(totalUnderline);

            ReportBudgetComparativeTable groupTotals = new ReportBudgetComparativeTable();
            groupTotals.accountName = this.gcoas[groupIndex].totalName;

            // Group totals exist only as formatted strings; the totals row's numeric amount fields
            // are left unset.
            groupTotals.actualAmountStr = this.formatAmount(currentGroupEntries.Sum(x => x.actualAmount));
            groupTotals.actualBudgetAmountStr = this.formatAmount(currentGroupEntries.Sum(x => x.actualBudgetAmount));
            groupTotals.actualBudgetVarianceAmountStr = this.formatAmount(currentGroupEntries.Sum(x => x.actualBudgetVarianceAmount));
            groupTotals.ytdAmountStr = this.formatAmount(currentGroupEntries.Sum(x => x.ytdAmount));
            groupTotals.ytdBudgetAmountStr = this.formatAmount(currentGroupEntries.Sum(x => x.ytdBudgetAmount));
            groupTotals.ytdBudgetVarianceAmountStr = this.formatAmount(currentGroupEntries.Sum(x => x.ytdBudgetVarianceAmount));

            // Percentage totals are filled only when creditFirstByDefault is set, and then they
            // are the sum of the rows' already-rounded percentages. Otherwise the totals row's
            // percentage strings stay unset.
            if (this.glSetUp.creditFirstByDefault)
            {
                groupTotals.ytdPercentageStr = this.formatPercentage(currentGroupEntries.Sum(x => x.ytdPercentage));
                groupTotals.actualPercentageStr = this.formatPercentage(currentGroupEntries.Sum(x => x.actualPercentage));
                groupTotals.actualBudgetVariancePercentageStr = this.formatPercentage(currentGroupEntries.Sum(x => x.actualBudgetVariancePercentage));
                groupTotals.ytdBudgetVariancePercentageStr = this.formatPercentage(currentGroupEntries.Sum(x => x.ytdBudgetVariancePercentage));
            }
            resultantEntries.Add(groupTotals);
            resultantEntries.Add(blank);

            return  resultantEntries;
        }
    }
}
