/*
 * Builds the net income or loss row of the comparative profit and loss report from six category
 * row collections held by the form: sales or income, cost of sales, operating expense, other
 * income, other expenses and provision for tax. Every amount column applies the same signed
 * combination to that column's per-row values and passes the result through formatAmount.
 * Percentage columns use formatPercentage and are filled only under one setup flag. The
 * collections must be populated before this is called, since it only reads them.
 */
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using WindowsApplication_GL.Business_Layer;
using System.Data.SqlServerCe;
using C1.Win.C1Command;

using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparative : Form
    {
        /// <summary>
        /// Sets the totals for net income or loss.
        /// </summary>
        private ReportPLComparativeTable setNetOrIncomeLossTotals()
        {
            // The leading spaces in the label and type indent this total row in the report text,
            // and the label comes from the setup record rather than a fixed string.
            ReportPLComparativeTable newItem = new ReportPLComparativeTable
            {
                accountName = "       " + glSetUp.PLSNetIncomeOrLoss,
                accountType = "    "
            };

            // Income groups are added and cost groups subtracted. For example, sales 1000, cost of
            // sales 400, operating expense 300, other income 50, other expenses 20 and tax 100
            // give 1000 - 400 - 300 + 50 - 20 - 100 = 230. An empty collection sums to zero under
            // LINQ, so a category with no rows simply drops out.
            newItem.currPeriodAmtStr = formatAmount(
                salesOrIncome.Sum(r => r.currPeriodAmt)
                - costOfSales.Sum(r => r.currPeriodAmt)
                - operatingExpense.Sum(r => r.currPeriodAmt)
                + otherIncome.Sum(r => r.currPeriodAmt)
                - otherExpenses.Sum(r => r.currPeriodAmt)
                - provisionForTax.Sum(r => r.currPeriodAmt));

            newItem.priorYearCurrAmtStr = formatAmount(
                salesOrIncome.Sum(r => r.priorYearCurrAmt)
                - costOfSales.Sum(r => r.priorYearCurrAmt)
                - operatingExpense.Sum(r => r.priorYearCurrAmt)
                + otherIncome.Sum(r => r.priorYearCurrAmt)
                - otherExpenses.Sum(r => r.priorYearCurrAmt)
                - provisionForTax.Sum(r => r.priorYearCurrAmt));

            // Difference columns are not computed from the two totals above. They sum each row's
            // own difference value with the same signs, so they depend on every row's difference
            // having been set to match its amounts.
            newItem.currDiffAmtStr = formatAmount(
                salesOrIncome.Sum(r => r.currDiffAmt)
                - costOfSales.Sum(r => r.currDiffAmt)
                - operatingExpense.Sum(r => r.currDiffAmt)
                + otherIncome.Sum(r => r.currDiffAmt)
                - otherExpenses.Sum(r => r.currDiffAmt)
                - provisionForTax.Sum(r => r.currDiffAmt));

            newItem.ytdAmtStr = formatAmount(
                salesOrIncome.Sum(r => r.ytdAmt)
                - costOfSales.Sum(r => r.ytdAmt)
                - operatingExpense.Sum(r => r.ytdAmt)
                + otherIncome.Sum(r => r.ytdAmt)
                - otherExpenses.Sum(r => r.ytdAmt)
                - provisionForTax.Sum(r => r.ytdAmt));

            newItem.priorYtdAmtStr = formatAmount(
                salesOrIncome.Sum(r => r.priorYtdAmt)
                - costOfSales.Sum(r => r.priorYtdAmt)
                - operatingExpense.Sum(r => r.priorYtdAmt)
                + otherIncome.Sum(r => r.priorYtdAmt)
                - otherExpenses.Sum(r => r.priorYtdAmt)
                - provisionForTax.Sum(r => r.priorYtdAmt));

            newItem.priorYtdDiffAmtStr = formatAmount(
                salesOrIncome.Sum(r => r.priorYtdDiffAmt)
                - costOfSales.Sum(r => r.priorYtdDiffAmt)
                - operatingExpense.Sum(r => r.priorYtdDiffAmt)
                + otherIncome.Sum(r => r.priorYtdDiffAmt)
                - otherExpenses.Sum(r => r.priorYtdDiffAmt)
                - provisionForTax.Sum(r => r.priorYtdDiffAmt));

            // Only four percentage columns are set here, and none of the difference columns gets a
            // percentage. When creditFirstByDefault is false, all percentage strings are left
            // untouched by this method.
            if (glSetUp.creditFirstByDefault)
            {
                // Percentages are combined with the same signs as the amounts, so the result adds
                // up the rows' own shares rather than dividing the net total by any base.
                newItem.currPeriodPerStr = formatPercentage(
                    salesOrIncome.Sum(r => r.currPeriodPer)
                    - costOfSales.Sum(r => r.currPeriodPer)
                    - operatingExpense.Sum(r => r.currPeriodPer)
                    + otherIncome.Sum(r => r.currPeriodPer)
                    - otherExpenses.Sum(r => r.currPeriodPer)
                    - provisionForTax.Sum(r => r.currPeriodPer));

                newItem.priorYearCurrPerStr = formatPercentage(
                    salesOrIncome.Sum(r => r.priorYearCurrPer)
                    - costOfSales.Sum(r => r.priorYearCurrPer)
                    - operatingExpense.Sum(r => r.priorYearCurrPer)
                    + otherIncome.Sum(r => r.priorYearCurrPer)
                    - otherExpenses.Sum(r => r.priorYearCurrPer)
                    - provisionForTax.Sum(r => r.priorYearCurrPer));

                newItem.ytdPerStr = formatPercentage(
                    salesOrIncome.Sum(r => r.ytdPer)
                    - costOfSales.Sum(r => r.ytdPer)
                    - operatingExpense.Sum(r => r.ytdPer)
                    + otherIncome.Sum(r => r.ytdPer)
                    - otherExpenses.Sum(r => r.ytdPer)
                    - provisionForTax.Sum(r => r.ytdPer));

                newItem.priorYtdPerStr = formatPercentage(
                    salesOrIncome.Sum(r => r.priorYtdPer)
                    - costOfSales.Sum(r => r.priorYtdPer)
                    - operatingExpense.Sum(r => r.priorYtdPer)
                    + otherIncome.Sum(r => r.priorYtdPer)
                    - otherExpenses.Sum(r => r.priorYtdPer)
                    - provisionForTax.Sum(r => r.priorYtdPer));
            }


            // The row is returned to the caller, not added to any report collection here, so the
            // caller decides where it appears.
            return newItem;
        }
    }
}
