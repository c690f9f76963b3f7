/*
 * Builds the net income row of the comparative profit and loss report by subtracting cost of sales
 * and operating expense from sales or income, column by column. The three section collections and
 * the glSetUp settings come from the rest of the form, so their contents at call time decide the
 * result.
 */
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;
using C1.C1Pdf;
using C1.Win.C1Command;
using System.Drawing.Imaging;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparativeNew : Form
    {
        /// <summary>
        /// Each column is summed over each section separately, so an empty section contributes zero
        /// to that column.
        /// </summary>
        ReportPLComparativeTable setNetOperatingIncomeTotals()
        {
            ReportPLComparativeTable report = new ReportPLComparativeTable();
            // The setting is appended straight after the label, with no separator added.
            report.accountName = "NET INCOME" + glSetUp.PLSNetOperIncome;
            report.accountType = "Income";
            // For example, sales 1000, cost of sales 400 and operating expense 250 give 350, which
            // is passed to formatAmount.
            report.currPeriodAmtStr = formatAmount
                ((salesOrIncome.Sum( v => v.currPeriodAmt ) -
                costOfSales.Sum(v => v.currPeriodAmt) -
                operatingExpense.Sum(v => v.currPeriodAmt)));
            report.ytdAmtStr = formatAmount
                ((salesOrIncome.Sum(v => v.ytdAmt) -
                costOfSales.Sum(v => v.ytdAmt) -
                operatingExpense.Sum(v => v.ytdAmt)));
            report.priorYearCurrAmtStr = formatAmount
                ((salesOrIncome.Sum(v => v.priorYearCurrAmt) -
                costOfSales.Sum(v => v.priorYearCurrAmt) -
                operatingExpense.Sum(v => v.priorYearCurrAmt)));
            report.priorYtdAmtStr = formatAmount
                ((salesOrIncome.Sum(v => v.priorYtdAmt) -
                costOfSales.Sum(v => v.priorYtdAmt) -
                operatingExpense.Sum(v => v.priorYtdAmt)));
            // The difference columns are netted from each section's own difference values rather
            // than derived from the netted current and prior figures.
            report.currDiffAmtStr = formatAmount
                ((salesOrIncome.Sum(v => v.currDiffAmt) -
                costOfSales.Sum(v => v.currDiffAmt) -
                operatingExpense.Sum(v => v.currDiffAmt)));
            report.priorYtdDiffAmtStr = formatAmount
                ((salesOrIncome.Sum(v => v.priorYtdDiffAmt) -
                costOfSales.Sum(v => v.priorYtdDiffAmt) -
                operatingExpense.Sum(v => v.priorYtdDiffAmt)));
            // Percentages are only produced when credit-first is the default. In every other case
            // the PerStr fields are left null. Each section's percentage is netted like its amount,
            // and the current-period difference columns get no percentage at all.
            if(glSetUp.creditFirstByDefault)
            {
                // With section percentages of 100, 40 and 25, the net percentage is 35.
                report.currPeriodPerStr = formatPercentage
                    ((salesOrIncome.Sum(v => v.currPeriodPer) -
                    costOfSales.Sum(v => v.currPeriodPer) -
                    operatingExpense.Sum(v => v.currPeriodPer)));
                report.priorYearCurrPerStr = formatPercentage
                    ((salesOrIncome.Sum(v => v.priorYearCurrPer) -
                    costOfSales.Sum(v => v.priorYearCurrPer) -
                    operatingExpense.Sum(v => v.priorYearCurrPer)));
                report.ytdPerStr = formatPercentage
                    ((salesOrIncome.Sum(v => v.ytdPer) -
                    costOfSales.Sum(v => v.ytdPer) -
                    operatingExpense.Sum(v => v.ytdPer)));
                report.priorYtdPerStr = formatPercentage
                    ((salesOrIncome.Sum(v => v.priorYtdPer) -
                    costOfSales.Sum(v => v.priorYtdPer) -
                    operatingExpense.Sum(v => v.priorYtdPer)));
            }

            // Only string fields are set, so every decimal and long field of the returned row
            // keeps its default of zero.
            return report;
        }
    }
}
