/*
 * Builds the net income or loss row of the comparative profit and loss report from the category
 * lists the form already holds: salesOrIncome, costOfSales, operatingExpense, otherIncome,
 * otherExpenses and provisionForTax. Each amount column is totalled per category and combined into
 * one signed net figure, which is then passed through formatAmount. Percentage columns are filled
 * the same way, but only when the general ledger setup has creditFirstByDefault set. The category
 * lists must be populated before this runs, since every figure is read from them.
 */
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using eus4fsUra60Dryv9b2;

namespace WindowsApplication_GL.Presentation_Layer;

public partial class frmReportPLComparativeNew : Form
{
	/// <summary>
	/// Returns a new row and does not add it to any list, so the caller decides where it goes in
	/// the report. Every column uses the same formula: sales or income, minus cost of sales, minus
	/// operating expense, plus other income, minus other expenses, minus provision for tax.
	/// </summary>
	private ReportPLComparativeTable setNetOrIncomeLossTotals()
	{
		// Worked example for one column: sales 1000, cost of sales 600, operating expense 200,
		// other income 50, other expenses 30 and tax 40 give 1000 - 600 - 200 + 50 - 30 - 40 =
		// 180. A category with no rows adds zero to its sum. The label is a string from eHJNYN113
		// followed by the setup's PLSNetIncomeOrLoss text.
		ReportPLComparativeTable netTotals = new ReportPLComparativeTable
		{
			accountName = eSTtrkpk2xnMmkLUTv.eHJNYN113(93098) + glSetUp.PLSNetIncomeOrLoss,
			accountType = eSTtrkpk2xnMmkLUTv.eHJNYN113(93112),
			currPeriodAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.currPeriodAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.currPeriodAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.currPeriodAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.currPeriodAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.currPeriodAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.currPeriodAmt)),
			priorYearCurrAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt)),
			currDiffAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.currDiffAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.currDiffAmt)),
			ytdAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.ytdAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.ytdAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.ytdAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.ytdAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.ytdAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.ytdAmt)),
			priorYtdAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYtdAmt)),
			priorYtdDiffAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt))
		};
		// When this flag is false, the four percentage strings are never assigned here and keep
		// whatever default the row type gives them.
		if (glSetUp.creditFirstByDefault)
		{
			// The net percentage is built from the rows' own stored percentages, using the same
			// signs as the amounts. It is not recomputed from the net amount.
			netTotals.currPeriodPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.currPeriodPer) - costOfSales.Sum((ReportPLComparativeTable p) => p.currPeriodPer) - operatingExpense.Sum((ReportPLComparativeTable p) => p.currPeriodPer) + otherIncome.Sum((ReportPLComparativeTable p) => p.currPeriodPer) - otherExpenses.Sum((ReportPLComparativeTable p) => p.currPeriodPer) - provisionForTax.Sum((ReportPLComparativeTable p) => p.currPeriodPer));
			netTotals.priorYearCurrPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrPer) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYearCurrPer) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYearCurrPer) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrPer) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYearCurrPer) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYearCurrPer));
			netTotals.ytdPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.ytdPer) - costOfSales.Sum((ReportPLComparativeTable p) => p.ytdPer) - operatingExpense.Sum((ReportPLComparativeTable p) => p.ytdPer) + otherIncome.Sum((ReportPLComparativeTable p) => p.ytdPer) - otherExpenses.Sum((ReportPLComparativeTable p) => p.ytdPer) - provisionForTax.Sum((ReportPLComparativeTable p) => p.ytdPer));
			netTotals.priorYtdPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYtdPer) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYtdPer) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYtdPer) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYtdPer) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYtdPer) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYtdPer));
		}
		// The returned row carries only formatted strings for its totals. The numeric amount and
		// percentage fields on this new row are not set here.
		return netTotals;
	}
}
