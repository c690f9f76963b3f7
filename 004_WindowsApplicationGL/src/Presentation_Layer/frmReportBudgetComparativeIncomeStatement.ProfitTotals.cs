/*
 * Builds two subtotal rows for the budget comparative income statement from the form's
 * salesOrIncome, costOfSales and operatingExpense collections and its glSetUp settings. Each
 * amount or percentage column sums one property over each collection, subtracts the sums, and
 * formats the result with formatAmount or formatPercentage. Neither method stores the row; each
 * returns it to the caller. The collections must already be filled when a method is called,
 * because they are read only at that moment.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using eus4fsUra60Dryv9b2;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using WindowsApplication_GL.Business_Layer;

    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {
        /// <summary>
        /// Gross profit row: for each column, sales or income minus cost of sales. For example,
        /// actual sales of 1000 and cost of sales of 600 give 400.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private ReportBudgetComparativeTable setGrossProfitTotals()
        {
            ReportBudgetComparativeTable total = new ReportBudgetComparativeTable();
            // The label is the string from eHJNYN113 joined with the gross profit caption from
            // glSetUp.
            total.accountName = eSTtrkpk2xnMmkLUTv.eHJNYN113(331688) + glSetUp.PLSGrossProfit;
            total.accountType = eSTtrkpk2xnMmkLUTv.eHJNYN113(331702);
            // Sum over an empty collection returns 0, so a missing category subtracts nothing
            // instead of failing.
            total.actualAmountStr = formatAmount(salesOrIncome.Sum(x => x.actualAmount) - costOfSales.Sum(x => x.actualAmount));
            total.actualBudgetAmountStr = formatAmount(salesOrIncome.Sum(x => x.actualBudgetAmount) - costOfSales.Sum(x => x.actualBudgetAmount));
            // Variance columns subtract the summed variances directly rather than recomputing them
            // from the budget and actual totals.
            total.actualBudgetVarianceAmountStr = formatAmount(salesOrIncome.Sum(x => x.actualBudgetVarianceAmount) - costOfSales.Sum(x => x.actualBudgetVarianceAmount));
            total.ytdAmountStr = formatAmount(salesOrIncome.Sum(x => x.ytdAmount) - costOfSales.Sum(x => x.ytdAmount));
            total.ytdBudgetAmountStr = formatAmount(salesOrIncome.Sum(x => x.ytdBudgetAmount) - costOfSales.Sum(x => x.ytdBudgetAmount));
            total.ytdBudgetVarianceAmountStr = formatAmount(salesOrIncome.Sum(x => x.ytdBudgetVarianceAmount) - costOfSales.Sum(x => x.ytdBudgetVarianceAmount));
            // When creditFirstByDefault is false, this method leaves the percentage strings unset
            // and fills only the amount columns.
            if (glSetUp.creditFirstByDefault)
            {
                total.actualPercentageStr = formatPercentage(salesOrIncome.Sum(x => x.actualPercentage) - costOfSales.Sum(x => x.actualPercentage));
                total.actualBudgetVariancePercentageStr = formatPercentage(salesOrIncome.Sum(x => x.actualBudgetVariancePercentage) - costOfSales.Sum(x => x.actualBudgetVariancePercentage));
                total.ytdPercentageStr = formatPercentage(salesOrIncome.Sum(x => x.ytdPercentage) - costOfSales.Sum(x => x.ytdPercentage));
                total.ytdBudgetVariancePercentageStr = formatPercentage(salesOrIncome.Sum(x => x.ytdBudgetVariancePercentage) - costOfSales.Sum(x => x.ytdBudgetVariancePercentage));
            }
            return total;
        }

        /// <summary>
        /// Net operating income row: gross profit minus operating expense, with each column worked
        /// out the same way. Continuing the example, operating expenses of 250 turn 400 into 150.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private ReportBudgetComparativeTable setNetOperatingIncomeTotals()
        {
            ReportBudgetComparativeTable total = new ReportBudgetComparativeTable();
            total.accountName = eSTtrkpk2xnMmkLUTv.eHJNYN113(331708) + glSetUp.PLSNetOperIncome;
            total.accountType = eSTtrkpk2xnMmkLUTv.eHJNYN113(331722);
            // Gross profit is recomputed here rather than taken from setGrossProfitTotals, so the
            // two methods can be called in either order.
            total.actualAmountStr = formatAmount(salesOrIncome.Sum(x => x.actualAmount) - costOfSales.Sum(x => x.actualAmount) - operatingExpense.Sum(x => x.actualAmount));
            total.actualBudgetAmountStr = formatAmount(salesOrIncome.Sum(x => x.actualBudgetAmount) - costOfSales.Sum(x => x.actualBudgetAmount) - operatingExpense.Sum(x => x.actualBudgetAmount));
            total.actualBudgetVarianceAmountStr = formatAmount(salesOrIncome.Sum(x => x.actualBudgetVarianceAmount) - costOfSales.Sum(x => x.actualBudgetVarianceAmount) - operatingExpense.Sum(x => x.actualBudgetVarianceAmount));
            total.ytdAmountStr = formatAmount(salesOrIncome.Sum(x => x.ytdAmount) - costOfSales.Sum(x => x.ytdAmount) - operatingExpense.Sum(x => x.ytdAmount));
            total.ytdBudgetAmountStr = formatAmount(salesOrIncome.Sum(x => x.ytdBudgetAmount) - costOfSales.Sum(x => x.ytdBudgetAmount) - operatingExpense.Sum(x => x.ytdBudgetAmount));
            total.ytdBudgetVarianceAmountStr = formatAmount(salesOrIncome.Sum(x => x.ytdBudgetVarianceAmount) - costOfSales.Sum(x => x.ytdBudgetVarianceAmount) - operatingExpense.Sum(x => x.ytdBudgetVarianceAmount));
            // This uses the same percentage rule as the gross profit row.
            if (glSetUp.creditFirstByDefault)
            {
                total.actualPercentageStr = formatPercentage(salesOrIncome.Sum(x => x.actualPercentage) - costOfSales.Sum(x => x.actualPercentage) - operatingExpense.Sum(x => x.actualPercentage));
                total.actualBudgetVariancePercentageStr = formatPercentage(salesOrIncome.Sum(x => x.actualBudgetVariancePercentage) - costOfSales.Sum(x => x.actualBudgetVariancePercentage) - operatingExpense.Sum(x => x.actualBudgetVariancePercentage));
                total.ytdPercentageStr = formatPercentage(salesOrIncome.Sum(x => x.ytdPercentage) - costOfSales.Sum(x => x.ytdPercentage) - operatingExpense.Sum(x => x.ytdPercentage));
                total.ytdBudgetVariancePercentageStr = formatPercentage(salesOrIncome.Sum(x => x.ytdBudgetVariancePercentage) - costOfSales.Sum(x => x.ytdBudgetVariancePercentage) - operatingExpense.Sum(x => x.ytdBudgetVariancePercentage));
            }
            // The caller decides where this row goes in the report.
            return total;
        }
    }
}
