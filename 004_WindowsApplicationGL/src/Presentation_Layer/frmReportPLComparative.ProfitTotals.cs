/*
 * Builds the two subtotal rows of the comparative profit-and-loss report: gross profit (sales or
 * income minus cost of sales) and net operating income (gross profit minus operating expenses).
 * Each method creates a new row, labels it from the setup caption, sums every amount column over
 * the salesOrIncome, costOfSales and operatingExpense lists, and formats the differences. These
 * lists must be filled before either method is called. An empty list adds zero.
 */
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparative : Form
    {
        private ReportPLComparativeTable setGrossProfitTotals()
        {
            var grossProfit = new ReportPLComparativeTable();

            grossProfit.accountName = constantsRes.prefTotal + " " + glSetUp.PLSGrossProfit;
            // The type code "T" keeps this row apart from the "O" net operating income row.
            grossProfit.accountType = "T";
            // For example, income of 1,000 and cost of sales of 600 in the current period give
            // 400, which is then formatted.
            grossProfit.currPeriodAmtStr = formatAmount(salesOrIncome.Sum(x => x.currPeriodAmt) - costOfSales.Sum(x => x.currPeriodAmt));
            grossProfit.priorYearCurrAmtStr = formatAmount(salesOrIncome.Sum(x => x.priorYearCurrAmt) - costOfSales.Sum(x => x.priorYearCurrAmt));
            grossProfit.currDiffAmtStr = formatAmount(salesOrIncome.Sum(x => x.currDiff) - costOfSales.Sum(x => x.currDiff));
            // This year-to-date percentage is overwritten below when creditFirstByDefault is set.
            grossProfit.ytdPerStr = formatPercentage(salesOrIncome.Sum(x => x.ytdPer) - costOfSales.Sum(x => x.ytdPer));
            grossProfit.priorYtdAmtStr = formatAmount(salesOrIncome.Sum(x => x.priorYtdAmt) - costOfSales.Sum(x => x.priorYtdAmt));
            grossProfit.priorYtdDiffAmtStr = formatAmount(salesOrIncome.Sum(x => x.priorYtdDiff) - costOfSales.Sum(x => x.priorYtdDiff));
            grossProfit.ytdAmtStr = formatAmount(salesOrIncome.Sum(x => x.ytdAmt) - costOfSales.Sum(x => x.ytdAmt));

            // With credit-first setup, percentages use the income rows' "after" values and the
            // cost rows' "before" values, and not plain column sums. The other percentage columns
            // are only filled in this branch.
            if (glSetUp.creditFirstByDefault)
            {
                grossProfit.ytdPerStr = formatPercentage(salesOrIncome.Sum(x => x.after) - costOfSales.Sum(x => x.before));
                grossProfit.currPeriodPerStr = formatPercentage(salesOrIncome.Sum(x => x.currPerAfter) - costOfSales.Sum(x => x.currPerBefore));
                grossProfit.priorYearCurrPerStr = formatPercentage(salesOrIncome.Sum(x => x.priorYearCurrPerAfter) - costOfSales.Sum(x => x.priorYearCurrPerBefore));
                grossProfit.priorYtdPerStr = formatPercentage(salesOrIncome.Sum(x => x.priorYtdPerAfter) - costOfSales.Sum(x => x.priorYtdPerBefore));
            }

            return grossProfit;
        }

        private ReportPLComparativeTable setNetOperatingIncomeTotals()
        {
            var netOperatingIncome = new ReportPLComparativeTable();

            netOperatingIncome.accountName = constantsRes.prefTotal + " " + glSetUp.PLSNetOperIncome;
            netOperatingIncome.accountType = "O";
            // Both expense sections are taken off every column, so 1,000 income, 600 cost of sales
            // and 250 operating expense give 150.
            netOperatingIncome.currPeriodAmtStr = formatAmount(salesOrIncome.Sum(x => x.currPeriodAmt) - costOfSales.Sum(x => x.currPeriodAmt) - operatingExpense.Sum(x => x.currPeriodAmt));
            netOperatingIncome.priorYearCurrAmtStr = formatAmount(salesOrIncome.Sum(x => x.priorYearCurrAmt) - costOfSales.Sum(x => x.priorYearCurrAmt) - operatingExpense.Sum(x => x.priorYearCurrAmt));
            netOperatingIncome.currDiffAmtStr = formatAmount(salesOrIncome.Sum(x => x.currDiff) - costOfSales.Sum(x => x.currDiff) - operatingExpense.Sum(x => x.currDiff));
            netOperatingIncome.ytdAmtStr = formatAmount(salesOrIncome.Sum(x => x.ytdAmt) - costOfSales.Sum(x => x.ytdAmt) - operatingExpense.Sum(x => x.ytdAmt));
            netOperatingIncome.priorYtdAmtStr = formatAmount(salesOrIncome.Sum(x => x.priorYtdAmt) - costOfSales.Sum(x => x.priorYtdAmt) - operatingExpense.Sum(x => x.priorYtdAmt));
            netOperatingIncome.priorYtdDiffAmtStr = formatAmount(salesOrIncome.Sum(x => x.priorYtdDiff) - costOfSales.Sum(x => x.priorYtdDiff) - operatingExpense.Sum(x => x.priorYtdDiff));

            // Unlike gross profit, this row has no percentages unless this flag is set. Without
            // it, its percentage fields keep the values a new row starts with.
            if (glSetUp.creditFirstByDefault)
            {
                // Operating expenses use their "before" values, the same as cost of sales.
                netOperatingIncome.ytdPerStr = formatPercentage(salesOrIncome.Sum(x => x.after) - costOfSales.Sum(x => x.before) - operatingExpense.Sum(x => x.before));
                netOperatingIncome.currPeriodPerStr = formatPercentage(salesOrIncome.Sum(x => x.currPerAfter) - costOfSales.Sum(x => x.currPerBefore) - operatingExpense.Sum(x => x.currPerBefore));
                netOperatingIncome.priorYearCurrPerStr = formatPercentage(salesOrIncome.Sum(x => x.priorYearCurrPerAfter) - costOfSales.Sum(x => x.priorYearCurrPerBefore) - operatingExpense.Sum(x => x.priorYearCurrPerBefore));
                netOperatingIncome.priorYtdPerStr = formatPercentage(salesOrIncome.Sum(x => x.priorYtdPerAfter) - costOfSales.Sum(x => x.priorYtdPerBefore) - operatingExpense.Sum(x => x.priorYtdPerBefore));
            }

            return netOperatingIncome;
        }
    }
}
