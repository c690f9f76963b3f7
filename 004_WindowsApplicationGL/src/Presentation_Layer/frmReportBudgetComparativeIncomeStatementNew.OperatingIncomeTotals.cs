/*
 * Builds the net operating income summary row of a budget comparative income statement. For each
 * actual, budget and variance column, both current and year-to-date, it sums the column over the
 * salesOrIncome rows, subtracts the costOfSales and operatingExpense sums, and formats the result
 * as display text. It reads those three lists and glSetUp from the form, so they must be filled
 * before the method is called.
 */
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {
        /// <summary>
        /// Returns a new row without adding it to any grid or list, so the caller decides where it
        /// goes.
        /// </summary>
        ReportBudgetComparativeTable setNetOperatingIncomeTotals()
        {
            ReportBudgetComparativeTable totals = new ReportBudgetComparativeTable();
            // The label is the fixed prefix joined to the glSetUp setting, with nothing between
            // them.
            totals.accountName = "NET OPERATING " + glSetUp.PLSNetOperIncome;
            // An empty account type keeps this computed row apart from real account rows.
            totals.accountType = "";

            // Example: income 1000, cost of sales 400 and expenses 250 give 350. An empty group
            // sums to 0, so it drops out of the result.
            totals.actualAmountStr = formatAmount((salesOrIncome.Sum(x => x.actualAmount))
                - (costOfSales.Sum(x => x.actualAmount))
                - (operatingExpense.Sum(x => x.actualAmount)));

            totals.actualBudgetAmountStr = formatAmount((salesOrIncome.Sum(x => x.actualBudgetAmount))
                - (costOfSales.Sum(x => x.actualBudgetAmount))
                - (operatingExpense.Sum(x => x.actualBudgetAmount)));

            // The variance is netted from each group's own variance sums. It is not recomputed
            // from the netted actual and budget totals.
            totals.actualBudgetVarianceAmountStr = formatAmount((salesOrIncome.Sum(x => x.actualBudgetVarianceAmount))
                - (costOfSales.Sum(x => x.actualBudgetVarianceAmount))
                - (operatingExpense.Sum(x => x.actualBudgetVarianceAmount)));

            totals.ytdAmountStr = formatAmount((salesOrIncome.Sum(x => x.ytdAmount))
                - (costOfSales.Sum(x => x.ytdAmount))
                - (operatingExpense.Sum(x => x.ytdAmount)));

            totals.ytdBudgetAmountStr = formatAmount((salesOrIncome.Sum(x => x.ytdBudgetAmount))
                - (costOfSales.Sum(x => x.ytdBudgetAmount))
                - (operatingExpense.Sum(x => x.ytdBudgetAmount)));

            totals.ytdBudgetVarianceAmountStr = formatAmount((salesOrIncome.Sum(x => x.ytdBudgetVarianceAmount))
                - (costOfSales.Sum(x => x.ytdBudgetVarianceAmount))
                - (operatingExpense.Sum(x => x.ytdBudgetVarianceAmount)));

            // Percentage columns are filled only when credits are shown first. Otherwise they keep
            // whatever value a new ReportBudgetComparativeTable gives them. Each group's
            // percentages are netted the same way as its amounts above.
            if (glSetUp.creditFirstByDefault)
            {
                totals.actualPercentageStr = formatPercentage((salesOrIncome.Sum(x => x.actualPercentage))
                    - (costOfSales.Sum(x => x.actualPercentage))
                    - (operatingExpense.Sum(x => x.actualPercentage)));

                totals.actualBudgetVariancePercentageStr = formatPercentage((salesOrIncome.Sum(x => x.actualBudgetVariancePercentage))
                    - (costOfSales.Sum(x => x.actualBudgetVariancePercentage))
                    - (operatingExpense.Sum(x => x.actualBudgetVariancePercentage)));

                totals.ytdPercentageStr = formatPercentage((salesOrIncome.Sum(x => x.ytdPercentage))
                    - (costOfSales.Sum(x => x.ytdPercentage))
                    - (operatingExpense.Sum(x => x.ytdPercentage)));

                totals.ytdBudgetVariancePercentageStr = formatPercentage((salesOrIncome.Sum(x => x.ytdBudgetVariancePercentage))
                    - (costOfSales.Sum(x => x.ytdBudgetVariancePercentage))
                    - (operatingExpense.Sum(x => x.ytdBudgetVariancePercentage)));
            }

            // Only the fields set above are filled.
            return totals;
        }
    }
}
