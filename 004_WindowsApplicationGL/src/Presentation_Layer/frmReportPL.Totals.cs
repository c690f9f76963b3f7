/*
 * Builds the summary rows of the profit-and-loss report and inserts sub-header rows into its entry
 * lists. Each total is computed from the form's section lists: income sections are added and cost
 * or expense sections are subtracted, for both the from-to period and year to date. Because the
 * methods read those lists directly, the lists must be filled before any total is built.
 * Percentage columns are filled only when glSetUp.creditFirstByDefault is set. A separate helper
 * appends sub-header and subtotal rows to a list of entries and reorders the list by
 * summationOrder.
 */
using System.Collections.Generic;
using System.Linq;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;
using C1.C1Preview;
using C1.Win.C1FlexGrid;
using System.Windows.Forms;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL : Form
    {
        //set or fields
        private ReportPLTable setGrossProfitTotals()
        {
            // The row's label is "Entry: " followed by the configured gross-profit caption, and
            // its type is "Total".
            ReportPLTable grossTotal = new ReportPLTable();
            grossTotal.accountName = "Entry: " + this.glSetUp.PLSGrossProfit;
            grossTotal.accountType = "Total";
            // Gross profit is the summed sales minus the summed cost of sales; for example, 1000 -
            // 400 = 600. An empty section sums to 0, so it adds nothing.
            grossTotal.fromToAccountTotal = (this.salesOrIncome.Sum(amnt => amnt.fromToAccountTotal) -
                this.costOfSales.Sum(amnt => amnt.fromToAccountTotal));
            grossTotal.ytdAccountTotal = this.salesOrIncome.Sum(amnt => amnt.ytdAccountTotal) -
                this.costOfSales.Sum(amnt => amnt.ytdAccountTotal);
            grossTotal.fromToAccountTotalStr = formatAmount(grossTotal.fromToAccountTotal);
            grossTotal.ytdAccountTotalStr = formatAmount(grossTotal.ytdAccountTotal);

            // When creditFirstByDefault is false, the percent fields and their strings are left
            // untouched on the new row.
            if (this.glSetUp.creditFirstByDefault)
            {
                // Each row's percentage is summed per section and the two sums are subtracted, in
                // the same way as the amounts.
                grossTotal.ytdPercent = (this.salesOrIncome.Sum(amnt => amnt.ytdPercent) -
                    this.costOfSales.Sum(amnt => amnt.ytdPercent));
                grossTotal.fromToPercent = (this.salesOrIncome.Sum(amnt => amnt.fromToPercent) -
                   this.costOfSales.Sum(amnt => amnt.fromToPercent));
                grossTotal.fromToPercentStr = formatPercentage(grossTotal.fromToPercent);
                grossTotal.ytdPercentStr = formatPercentage(grossTotal.ytdPercent);
            }

            // A "Y" in pageOptions asks for a page break after this row; otherwise pageOptions is
            // not set.
            if (this.glSetUp.pageBreakAfterGrossProfitPL) grossTotal.pageOptions = "Y";
            return grossTotal;
        }
        /// <summary>
        /// Net operating income is gross profit less operating expenses. Gross profit is recomputed
        /// from the lists here rather than taken from setGrossProfitTotals.
        /// </summary>
        private ReportPLTable setNetOperatingIncomeTotals()
        {
            ReportPLTable netIncomeTotal = new ReportPLTable();

            netIncomeTotal.accountName = "Entry: " + this.glSetUp.PLSNetOperIncome;
            netIncomeTotal.accountType = "Total";

            //calculate and set the amount
            netIncomeTotal.fromToAccountTotal = (this.salesOrIncome.Sum(amnt => amnt.fromToAccountTotal) -
                this.costOfSales.Sum(amnt => amnt.fromToAccountTotal)) -
                this.operatingExpense.Sum(amnt => amnt.fromToAccountTotal);

            // Year to date, for example: 1000 - 400 - 250 = 350.
            netIncomeTotal.ytdAccountTotal = this.salesOrIncome.Sum(amnt => amnt.ytdAccountTotal) -
                this.costOfSales.Sum(amnt => amnt.ytdAccountTotal) - this.operatingExpense.Sum(amnt => amnt.ytdAccountTotal);

            netIncomeTotal.fromToAccountTotalStr = formatAmount(netIncomeTotal.fromToAccountTotal);
            netIncomeTotal.ytdAccountTotalStr = formatAmount(netIncomeTotal.ytdAccountTotal);

            //calculate and set the percentage
            if (this.glSetUp.creditFirstByDefault)
            {
                // The percentages follow the same rule: sales minus cost of sales minus operating
                // expense, each summed over its section.
                netIncomeTotal.fromToPercent = (this.salesOrIncome.Sum(amnt => amnt.fromToPercent) -
                   this.costOfSales.Sum(amnt => amnt.fromToPercent)) - this.operatingExpense.Sum(amnt => amnt.fromToPercent);

                netIncomeTotal.ytdPercent = (this.salesOrIncome.Sum(amnt => amnt.ytdPercent) -
                    this.costOfSales.Sum(amnt => amnt.ytdPercent)) - this.operatingExpense.Sum(amnt => amnt.ytdPercent);

                netIncomeTotal.fromToPercentStr = formatPercentage(netIncomeTotal.fromToPercent);
                netIncomeTotal.ytdPercentStr = formatPercentage(netIncomeTotal.ytdPercent);
            }

            // The page break after this row is controlled by its own setting, separate from the
            // one for gross profit.
            if (this.glSetUp.pageBreakAfterOperIncomePL) netIncomeTotal.pageOptions = "Y";
            
            return netIncomeTotal;
        }
        /// <summary>
        /// The bottom line adds other income and subtracts every cost and expense section. A
        /// negative result is a loss.
        /// </summary>
        private ReportPLTable setNetOrIncomeLossTotals()
        {
            ReportPLTable netOrIncomeLossTotal = new ReportPLTable();
            netOrIncomeLossTotal.accountName = "Entry: " + this.glSetUp.PLSNetIncomeOrLoss;
            netOrIncomeLossTotal.accountType = "Total";

            decimal totalColumnA = this.salesOrIncome.Sum(amnt => amnt.fromToAccountTotal);
            decimal totalColumnB = this.costOfSales.Sum(amnt => amnt.fromToAccountTotal);
            decimal totalColumnC = this.operatingExpense.Sum(amnt => amnt.fromToAccountTotal);
            decimal totalColumnD = this.otherIncome.Sum(amnt => amnt.fromToAccountTotal);
            decimal totalColumnE = this.otherExpenses.Sum(amnt => amnt.fromToAccountTotal);
            decimal totalColumnF = this.provisionForTax.Sum(amnt => amnt.fromToAccountTotal);

            // Formula A - B - C + D - E - F. For example: 1000 - 400 - 250 + 50 - 30 - 100 = 270.
            netOrIncomeLossTotal.fromToAccountTotal = totalColumnA - totalColumnB - totalColumnC + totalColumnD - totalColumnE - totalColumnF;


            // The six locals are reused for the year-to-date column, so the period amount must be
            // stored before they are overwritten.
            totalColumnA = this.salesOrIncome.Sum(amnt => amnt.ytdAccountTotal);
            totalColumnB = this.costOfSales.Sum(amnt => amnt.ytdAccountTotal);
            totalColumnC = this.operatingExpense.Sum(amnt => amnt.ytdAccountTotal);
            totalColumnD = this.otherIncome.Sum(amnt => amnt.ytdAccountTotal);
            totalColumnE = this.otherExpenses.Sum(amnt => amnt.ytdAccountTotal);
            totalColumnF = this.provisionForTax.Sum(amnt => amnt.ytdAccountTotal);

            netOrIncomeLossTotal.ytdAccountTotal = totalColumnA - totalColumnB - totalColumnC + totalColumnD - totalColumnE - totalColumnF;

            netOrIncomeLossTotal.fromToAccountTotalStr = formatAmount(netOrIncomeLossTotal.fromToAccountTotal);
            netOrIncomeLossTotal.ytdAccountTotalStr = formatAmount(netOrIncomeLossTotal.ytdAccountTotal);

            // The percentage columns reuse the same six locals and the same signs, first for the
            // period and then for year to date.
            if (this.glSetUp.creditFirstByDefault)
            {
                totalColumnA = this.salesOrIncome.Sum(amnt => amnt.fromToPercent);
                totalColumnB = this.costOfSales.Sum(amnt => amnt.fromToPercent);
                totalColumnC = this.operatingExpense.Sum(amnt => amnt.fromToPercent);
                totalColumnD = this.otherIncome.Sum(amnt => amnt.fromToPercent);
                totalColumnE = this.otherExpenses.Sum(amnt => amnt.fromToPercent);
                totalColumnF = this.provisionForTax.Sum(amnt => amnt.fromToPercent);

                netOrIncomeLossTotal.fromToPercent = totalColumnA - totalColumnB - totalColumnC + totalColumnD - totalColumnE - totalColumnF;

                totalColumnA = this.salesOrIncome.Sum(amnt => amnt.ytdPercent);
                totalColumnB = this.costOfSales.Sum(amnt => amnt.ytdPercent);
                totalColumnC = this.operatingExpense.Sum(amnt => amnt.ytdPercent);
                totalColumnD = this.otherIncome.Sum(amnt => amnt.ytdPercent);
                totalColumnE = this.otherExpenses.Sum(amnt => amnt.ytdPercent);
                totalColumnF = this.provisionForTax.Sum(amnt => amnt.ytdPercent);

                netOrIncomeLossTotal.ytdPercent = totalColumnA - totalColumnB - totalColumnC + totalColumnD - totalColumnE - totalColumnF;

                netOrIncomeLossTotal.fromToPercentStr = formatPercentage(netOrIncomeLossTotal.fromToPercent);
                netOrIncomeLossTotal.ytdPercentStr = formatPercentage(netOrIncomeLossTotal.ytdPercent);
            }
            // Unlike the other two total rows, this one never sets pageOptions.
            return netOrIncomeLossTotal;
        }

        //helper methods
        private List<ReportPLTable> IncludeSubHeaderEntries(List<ReportPLTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            // When no sub-headers are found, the list is returned as given, with no rows added and
            // no reordering.
            if (subHeadersFound.Count > 0)
            {
                // One "SubHeader" row is added for each found header. It carries the header's
                // account number and name but no amounts.
                foreach (var header in subHeadersFound)
                {
                    ReportPLTable subHeader = new ReportPLTable();
                    subHeader.accountNumber = header.headerAccount;
                    subHeader.accountName = header.headerName;
                    subHeader.accountType = "SubHeader";
                    currentGLEntries.Add(subHeader);
                }


                // A second pass adds one "Subtotal" row per header, using the header's total
                // account and total name. This gives two new rows per header in all.
                foreach (var header in subHeadersFound)
                {
                    ReportPLTable subtotal = new ReportPLTable();
                    subtotal.accountNumber = header.totalAccount;
                    subtotal.accountName = header.totalName;
                    subtotal.accountType = "Subtotal";
                    currentGLEntries.Add(subtotal);
                }
                // The rows are added to the caller's list, and sorting then returns a new list.
                // LINQ OrderBy is stable, so rows with equal summationOrder keep the order in
                // which they were added.
                currentGLEntries = currentGLEntries.OrderBy(acctNum => acctNum.summationOrder).ToList();
            }
            return currentGLEntries;
        }

    }
}
