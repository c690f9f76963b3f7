/*
 * Builds the gross profit summary row of a budget comparative income statement. Each amount column
 * is the total of the salesOrIncome lines minus the total of the costOfSales lines, formatted as
 * text. Percentage columns are filled only when the setup's creditFirstByDefault flag is set;
 * otherwise they are left unset. Both lists must be filled before this method is called.
 */
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Linq;
using System.Windows.Forms;
using C1.C1Pdf;
using C1.C1Preview;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {

        private ReportBudgetComparativeTable setGrossProfitTotals()
        {
            ReportBudgetComparativeTable temp = new ReportBudgetComparativeTable();
            temp.accountName = "*" + this.glSetUp.PLSGrossProfit;
            temp.accountType = "*GROSS";
            // For example, sales actual amounts of 1000 and cost of sales of 600 give 400. An
            // empty list sums to zero, so its side adds nothing.
            temp.actualAmountStr = formatAmount((salesOrIncome.Sum(c => c.actualAmount) - costOfSales.Sum(c => c.actualAmount)));
            temp.actualBudgetAmountStr = formatAmount((salesOrIncome.Sum(c => c.actualBudgetAmount) - costOfSales.Sum(c => c.actualBudgetAmount)));
            temp.actualBudgetVarianceAmountStr = formatAmount((salesOrIncome.Sum(c => c.actualBudgetVarianceAmount) - costOfSales.Sum(c => c.actualBudgetVarianceAmount)));
            temp.ytdAmountStr = formatAmount((salesOrIncome.Sum(c => c.ytdAmount) - costOfSales.Sum(c => c.ytdAmount)));
            temp.ytdBudgetAmountStr = formatAmount((salesOrIncome.Sum(c => c.ytdBudgetAmount) - costOfSales.Sum(c => c.ytdBudgetAmount)));
            temp.ytdBudgetVarianceAmountStr = formatAmount((salesOrIncome.Sum(c => c.ytdBudgetVarianceAmount) - costOfSales.Sum(c => c.ytdBudgetVarianceAmount)));

            if (this.glSetUp.creditFirstByDefault)
            {
                // Percentages are subtracted the same way, not recomputed from the gross amounts.
                temp.actualPercentageStr = formatPercentage((salesOrIncome.Sum(c => c.actualPercentage) - costOfSales.Sum(c => c.actualPercentage)));
                temp.actualBudgetVariancePercentageStr = formatPercentage((salesOrIncome.Sum(c => c.actualBudgetVariancePercentage) - costOfSales.Sum(c => c.actualBudgetVariancePercentage)));
                temp.ytdPercentageStr = formatPercentage((salesOrIncome.Sum(c => c.ytdPercentage) - costOfSales.Sum(c => c.ytdPercentage)));
                temp.ytdBudgetVariancePercentageStr = formatPercentage((salesOrIncome.Sum(c => c.ytdBudgetVariancePercentage) - costOfSales.Sum(c => c.ytdBudgetVariancePercentage)));
            }
            return temp;
        }
    }
}
