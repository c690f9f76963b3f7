using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {
        /// <summary>
        /// Builds the net operating income row from the sales, cost of sales and operating expense
        /// groups. Fill those groups first.
        /// </summary>
        ReportBudgetComparativeTable setNetOperatingIncomeTotals()
        {
            ReportBudgetComparativeTable totals = new ReportBudgetComparativeTable();
            totals.accountName = "NET OPERATING " + glSetUp.PLSNetOperIncome;
            // Left blank so the totals row carries no account type.
            totals.accountType = "";

            // Sales less cost of sales less operating expenses. For example, 1000 - 600 - 250
            // gives 150. An empty group sums to 0, so a section with no accounts drops out of the
            // total instead of failing.
            totals.actualAmountStr = formatAmount((salesOrIncome.Sum(x => x.actualAmountDec))
                - (costOfSales.Sum(x => x.actualAmountDec))
                - (operatingExpense.Sum(x => x.actualAmountDec)));

            totals.actualBudgetAmountStr = formatAmount((salesOrIncome.Sum(x => x.actualBudgetAmountDec))
                - (costOfSales.Sum(x => x.actualBudgetAmountDec))
                - (operatingExpense.Sum(x => x.actualBudgetAmountDec)));

            // The variance is found the same way as the amounts, by summing each group's variance
            // and subtracting, not by subtracting budget from actual here.
            totals.actualBudgetVarianceAmountStr = formatAmount((salesOrIncome.Sum(x => x.actualBudgetVarianceAmountDec))
                - (costOfSales.Sum(x => x.actualBudgetVarianceAmountDec))
                - (operatingExpense.Sum(x => x.actualBudgetVarianceAmountDec)));

            totals.ytdAmountStr = formatAmount((salesOrIncome.Sum(x => x.ytdAmountDec))
                - (costOfSales.Sum(x => x.ytdAmountDec))
                - (operatingExpense.Sum(x => x.ytdAmountDec)));

            totals.ytdBudgetAmountStr = formatAmount((salesOrIncome.Sum(x => x.ytdBudgetAmountDec))
                - (costOfSales.Sum(x => x.ytdBudgetAmountDec))
                - (operatingExpense.Sum(x => x.ytdBudgetAmountDec)));

            totals.ytdBudgetVarianceAmountStr = formatAmount((salesOrIncome.Sum(x => x.ytdBudgetVarianceAmountDec))
                - (costOfSales.Sum(x => x.ytdBudgetVarianceAmountDec))
                - (operatingExpense.Sum(x => x.ytdBudgetVarianceAmountDec)));

            // Percentage columns are filled only when credits are shown first. Otherwise they keep
            // whatever value a new ReportBudgetComparativeTable gives them. They are built from
            // the credit-signed amounts, not the display amounts above.
            if (glSetUp.creditFirstByDefault)
            {
                totals.actualPercentageStr = formatPercentage((salesOrIncome.Sum(x => x.actualAmountCreditDec))
                    - (costOfSales.Sum(x => x.actualAmountCreditDec))
                    - (operatingExpense.Sum(x => x.actualAmountCreditDec)));

                totals.actualBudgetVariancePercentageStr = formatPercentage((salesOrIncome.Sum(x => x.actualBudgetAmountCreditDec))
                    - (costOfSales.Sum(x => x.actualBudgetAmountCreditDec))
                    - (operatingExpense.Sum(x => x.actualBudgetAmountCreditDec)));

                totals.ytdPercentageStr = formatPercentage((salesOrIncome.Sum(x => x.ytdAmountCreditDec))
                    - (costOfSales.Sum(x => x.ytdAmountCreditDec))
                    - (operatingExpense.Sum(x => x.ytdAmountCreditDec)));

                totals.ytdBudgetVariancePercentageStr = formatPercentage((salesOrIncome.Sum(x => x.ytdBudgetAmountCreditDec))
                    - (costOfSales.Sum(x => x.ytdBudgetAmountCreditDec))
                    - (operatingExpense.Sum(x => x.ytdBudgetAmountCreditDec)));
            }

            return totals;
        }
    }
}
