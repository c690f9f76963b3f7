using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using eus4fsUra60Dryv9b2;

namespace WindowsApplication_GL.Presentation_Layer;

public partial class frmReportPLComparativeNew : Form
{
	/// <summary>
	/// Builds the net income or loss row from the six section lists, using the same signs for every
	/// amount column: sales and other income add, cost of sales, operating expense, other expenses
	/// and tax provision subtract. An empty section sums to zero, so it simply drops out of the
	/// total.
	/// </summary>
	private ReportPLComparativeTable setNetOrIncomeLossTotals()
	{
		// Each amount column is summed on its own rather than derived from another. For example,
		// sales 1000, cost of sales 600, operating expense 250 and tax 30 give 120 for that
		// column.
		ReportPLComparativeTable netTotals = new ReportPLComparativeTable
		{
			accountName = eSTtrkpk2xnMmkLUTv.eHJNYN113(93098) + glSetUp.PLSNetIncomeOrLoss,
			accountType = eSTtrkpk2xnMmkLUTv.eHJNYN113(93112),
			currPeriodAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.currAmount) - costOfSales.Sum((ReportPLComparativeTable p) => p.currAmount) - operatingExpense.Sum((ReportPLComparativeTable p) => p.currAmount) + otherIncome.Sum((ReportPLComparativeTable p) => p.currAmount) - otherExpenses.Sum((ReportPLComparativeTable p) => p.currAmount) - provisionForTax.Sum((ReportPLComparativeTable p) => p.currAmount)),
			priorYearCurrAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYearCurrAmt)),
			currDiffAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.currDiffAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.currDiffAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.currDiffAmt)),
			ytdAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.ytdAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.ytdAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.ytdAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.ytdAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.ytdAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.ytdAmt)),
			priorYtdAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYtdAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYtdAmt)),
			priorYtdDiffAmtStr = formatAmount(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYtdDiffAmt))
		};
		// Percentage strings are filled only when the ledger setup flag is set. Otherwise they
		// keep whatever the new row holds by default, so the report must allow them to be unset.
		if (glSetUp.creditFirstByDefault)
		{
			// Percentages follow the same sign pattern as the amounts. Each section's percentage
			// is added or subtracted like its amount, so 100 - 60 - 25 - 3 gives 12.
			netTotals.currPeriodPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.currPerAmount) - costOfSales.Sum((ReportPLComparativeTable p) => p.currPerAmount) - operatingExpense.Sum((ReportPLComparativeTable p) => p.currPerAmount) + otherIncome.Sum((ReportPLComparativeTable p) => p.currPerAmount) - otherExpenses.Sum((ReportPLComparativeTable p) => p.currPerAmount) - provisionForTax.Sum((ReportPLComparativeTable p) => p.currPerAmount));
			netTotals.priorYearCurrPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrPerAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYearCurrPerAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYearCurrPerAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYearCurrPerAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYearCurrPerAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYearCurrPerAmt));
			netTotals.ytdPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.ytdPerAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.ytdPerAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.ytdPerAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.ytdPerAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.ytdPerAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.ytdPerAmt));
			// No percentage is set for the difference columns, so only the current, prior-year,
			// year-to-date and prior year-to-date percentages appear on this row.
			netTotals.priorYtdPerStr = formatPercentage(salesOrIncome.Sum((ReportPLComparativeTable p) => p.priorYtdPerAmt) - costOfSales.Sum((ReportPLComparativeTable p) => p.priorYtdPerAmt) - operatingExpense.Sum((ReportPLComparativeTable p) => p.priorYtdPerAmt) + otherIncome.Sum((ReportPLComparativeTable p) => p.priorYtdPerAmt) - otherExpenses.Sum((ReportPLComparativeTable p) => p.priorYtdPerAmt) - provisionForTax.Sum((ReportPLComparativeTable p) => p.priorYtdPerAmt));
		}
		return netTotals;
	}
}
