/*
 * Builds the net income or loss row of the budget comparative income statement from six groups of
 * account rows that are already on the form: sales or income, cost of sales, operating expense,
 * other income, other expenses, and provision for tax. For each column, it sums that column over
 * every row in each group, using selectors from the nested tf class. It then combines the six sums
 * with a fixed sign pattern in which only sales and other income are added. Amount columns are
 * always formatted with formatAmount. The four percentage columns are filled through
 * formatPercentage only when the ledger setup has creditFirstByDefault set. The groups are only
 * read, so they must be loaded before this runs.
 */
using C1.Win.C1InputPanel;
using eus4fsUra60Dryv9b2;
using System;
using System.Collections.Generic;
using System.Data.OleDb;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {
        /// <summary>
        /// Returns a new row rather than changing any group list, so the caller decides where the
        /// total goes. Each of the six lists must be non-null, because Enumerable.Sum throws
        /// ArgumentNullException on a null source. An empty list adds zero. NoInlining keeps the
        /// JIT from folding this method into its callers.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private ReportBudgetComparativeTable setNetOrIncomeLossTotals()
        {
            // A fresh row each call, so calling twice yields two independent totals that both
            // reflect the group lists at the time of each call.
            ReportBudgetComparativeTable reportBudgetComparativeTable = new ReportBudgetComparativeTable();
            // The label joins a fixed prefix string with the PLSNetIncomeOrLoss caption from the
            // ledger setup, so changing that setup text changes the printed row name.
            reportBudgetComparativeTable.accountName = eSTtrkpk2xnMmkLUTv.eHJNYN113(331728) + glSetUp.PLSNetIncomeOrLoss;
            // The account type comes from a fixed string rather than from any group, so this row's
            // type does not depend on which groups hold rows.
            reportBudgetComparativeTable.accountType = eSTtrkpk2xnMmkLUTv.eHJNYN113(331742);
            // Net actual amount is sales minus cost of sales minus operating expense plus other
            // income minus other expenses minus provision for tax. Each term is the sum of
            // actualAmount over one group's rows. For example, sales 1000, cost 400, expense 300,
            // other income 50, other expenses 20 and tax 90 give 1000 − 400 − 300 + 50 − 20 − 90 =
            // 240. The subtraction order matters only for readability, because decimal addition
            // here is exact unless it overflows.
            reportBudgetComparativeTable.actualAmountStr = formatAmount(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbr)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbs)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbt)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbu)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbv)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbw)));
            // Same six-term sign pattern as the actual amount, applied to actualBudgetAmount. For
            // example, budgets of 900, 350, 280, 40, 10 and 80 give 900 − 350 − 280 + 40 − 10 − 80
            // = 220.
            reportBudgetComparativeTable.actualBudgetAmountStr = formatAmount(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbx)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gby)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gbz)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gca)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcb)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcc)));
            // The net variance is the same signed combination of each group's stored
            // actualBudgetVarianceAmount. It is not recomputed from the net actual and net budget
            // figures set just above. If a group's stored variances use a different convention,
            // this column follows that convention.
            reportBudgetComparativeTable.actualBudgetVarianceAmountStr = formatAmount(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcd)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gce)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcf)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcg)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gch)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gci)));
            // Year-to-date budget total, built from ytdBudgetAmount with the same add and subtract
            // pattern as the other amount columns.
            reportBudgetComparativeTable.ytdBudgetAmountStr = formatAmount(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcj)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gck)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcl)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcm)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcn)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gco)));
            // Year-to-date variance is combined from each group's stored ytdBudgetVarianceAmount,
            // like the period variance above, rather than derived from this row's year-to-date
            // amounts.
            reportBudgetComparativeTable.ytdBudgetVarianceAmountStr = formatAmount(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcp)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcq)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcr)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcs)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gct)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcu)));
            // Year-to-date actual total, from ytdAmount with the same sign pattern. This is the
            // last amount column, and every amount column is set whatever the setup flag holds.
            reportBudgetComparativeTable.ytdAmountStr = formatAmount(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcv)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcw)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcx)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcy)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gcz)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gda)));
            // The percentage columns are filled only when creditFirstByDefault is true. Otherwise
            // they keep whatever the new ReportBudgetComparativeTable instance starts with, so
            // formatting or printing code must cope with those unset values.
            if (glSetUp.creditFirstByDefault)
            {
                // The net percentage adds and subtracts each group's summed actualPercentage with
                // the same signs as the amounts. It is not a net amount divided by a base. For
                // example, 100 − 40 − 30 + 5 − 2 − 9 = 24.
                reportBudgetComparativeTable.actualPercentageStr = formatPercentage(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdb)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdc)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdd)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gde)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdf)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdg)));
                // Period variance percentage, combined from each group's
                // actualBudgetVariancePercentage with the shared sign pattern.
                reportBudgetComparativeTable.actualBudgetVariancePercentageStr = formatPercentage(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdh)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdi)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdj)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdk)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdl)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdm)));
                // Year-to-date percentage, summed per group from ytdPercentage and then signed as
                // for the amounts.
                reportBudgetComparativeTable.ytdPercentageStr = formatPercentage(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdn)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdo)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdp)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdq)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdr)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gds)));
                // Year-to-date variance percentage, from ytdBudgetVariancePercentage. This is the
                // last of the four columns that are set only under creditFirstByDefault.
                reportBudgetComparativeTable.ytdBudgetVariancePercentageStr = formatPercentage(((IEnumerable<ReportBudgetComparativeTable>)this.salesOrIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdt)) - ((IEnumerable<ReportBudgetComparativeTable>)this.costOfSales).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdu)) - ((IEnumerable<ReportBudgetComparativeTable>)this.operatingExpense).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdv)) + ((IEnumerable<ReportBudgetComparativeTable>)this.otherIncome).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdw)) - ((IEnumerable<ReportBudgetComparativeTable>)this.otherExpenses).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdx)) - ((IEnumerable<ReportBudgetComparativeTable>)this.provisionForTax).Sum<ReportBudgetComparativeTable>(new Func<ReportBudgetComparativeTable, Decimal>(frmReportBudgetComparativeIncomeStatement.tf.fsf.gdy)));
            }

            // The row goes back with the label, type, all six amount strings and, depending on the
            // flag, the four percentage strings.
            return reportBudgetComparativeTable;
        }

        /// <summary>
        /// The column selectors setNetOrIncomeLossTotals sums each of the six groups with (one
        /// shared instance, fsf): six a column, in the order of the row's columns there.
        /// </summary>
        private sealed class tf
        {
            /// <summary>
            /// One shared instance serves as the target of every selector delegate built in
            /// setNetOrIncomeLossTotals. The methods keep no state, so sharing it across calls has
            /// no effect on results.
            /// </summary>
            internal static readonly tf fsf = new tf();

            /// <summary>
            /// gbr to gbw each read actualAmount, one per group, in the order sales, cost of sales,
            /// operating expense, other income, other expenses, tax. The plus or minus sign is
            /// applied where the sums are combined, not here.
            /// </summary>
            internal decimal gbr(ReportBudgetComparativeTable x) { return x.actualAmount; }
            internal decimal gbs(ReportBudgetComparativeTable x) { return x.actualAmount; }
            internal decimal gbt(ReportBudgetComparativeTable x) { return x.actualAmount; }
            internal decimal gbu(ReportBudgetComparativeTable x) { return x.actualAmount; }
            internal decimal gbv(ReportBudgetComparativeTable x) { return x.actualAmount; }
            internal decimal gbw(ReportBudgetComparativeTable x) { return x.actualAmount; }
            /// <summary>
            /// gbx to gcc read actualBudgetAmount for the six groups in the same group order,
            /// feeding the budget amount column.
            /// </summary>
            internal decimal gbx(ReportBudgetComparativeTable x) { return x.actualBudgetAmount; }
            internal decimal gby(ReportBudgetComparativeTable x) { return x.actualBudgetAmount; }
            internal decimal gbz(ReportBudgetComparativeTable x) { return x.actualBudgetAmount; }
            internal decimal gca(ReportBudgetComparativeTable x) { return x.actualBudgetAmount; }
            internal decimal gcb(ReportBudgetComparativeTable x) { return x.actualBudgetAmount; }
            internal decimal gcc(ReportBudgetComparativeTable x) { return x.actualBudgetAmount; }
            /// <summary>
            /// gcd to gci read the stored actualBudgetVarianceAmount of each row, so the net
            /// variance depends on how each group row's variance was filled.
            /// </summary>
            internal decimal gcd(ReportBudgetComparativeTable x) { return x.actualBudgetVarianceAmount; }
            internal decimal gce(ReportBudgetComparativeTable x) { return x.actualBudgetVarianceAmount; }
            internal decimal gcf(ReportBudgetComparativeTable x) { return x.actualBudgetVarianceAmount; }
            internal decimal gcg(ReportBudgetComparativeTable x) { return x.actualBudgetVarianceAmount; }
            internal decimal gch(ReportBudgetComparativeTable x) { return x.actualBudgetVarianceAmount; }
            internal decimal gci(ReportBudgetComparativeTable x) { return x.actualBudgetVarianceAmount; }
            /// <summary>
            /// gcj to gco select ytdBudgetAmount for the year-to-date budget column, one selector
            /// per group.
            /// </summary>
            internal decimal gcj(ReportBudgetComparativeTable x) { return x.ytdBudgetAmount; }
            internal decimal gck(ReportBudgetComparativeTable x) { return x.ytdBudgetAmount; }
            internal decimal gcl(ReportBudgetComparativeTable x) { return x.ytdBudgetAmount; }
            internal decimal gcm(ReportBudgetComparativeTable x) { return x.ytdBudgetAmount; }
            internal decimal gcn(ReportBudgetComparativeTable x) { return x.ytdBudgetAmount; }
            internal decimal gco(ReportBudgetComparativeTable x) { return x.ytdBudgetAmount; }
            /// <summary>
            /// gcp to gcu read ytdBudgetVarianceAmount and feed the year-to-date variance column.
            /// </summary>
            internal decimal gcp(ReportBudgetComparativeTable x) { return x.ytdBudgetVarianceAmount; }
            internal decimal gcq(ReportBudgetComparativeTable x) { return x.ytdBudgetVarianceAmount; }
            internal decimal gcr(ReportBudgetComparativeTable x) { return x.ytdBudgetVarianceAmount; }
            internal decimal gcs(ReportBudgetComparativeTable x) { return x.ytdBudgetVarianceAmount; }
            internal decimal gct(ReportBudgetComparativeTable x) { return x.ytdBudgetVarianceAmount; }
            internal decimal gcu(ReportBudgetComparativeTable x) { return x.ytdBudgetVarianceAmount; }
            /// <summary>
            /// gcv to gda read ytdAmount for the year-to-date actual column, the last of the amount
            /// selectors.
            /// </summary>
            internal decimal gcv(ReportBudgetComparativeTable x) { return x.ytdAmount; }
            internal decimal gcw(ReportBudgetComparativeTable x) { return x.ytdAmount; }
            internal decimal gcx(ReportBudgetComparativeTable x) { return x.ytdAmount; }
            internal decimal gcy(ReportBudgetComparativeTable x) { return x.ytdAmount; }
            internal decimal gcz(ReportBudgetComparativeTable x) { return x.ytdAmount; }
            internal decimal gda(ReportBudgetComparativeTable x) { return x.ytdAmount; }
            /// <summary>
            /// gdb to gdg read actualPercentage. They are used only when creditFirstByDefault is
            /// set, like the rest of the percentage selectors below.
            /// </summary>
            internal decimal gdb(ReportBudgetComparativeTable x) { return x.actualPercentage; }
            internal decimal gdc(ReportBudgetComparativeTable x) { return x.actualPercentage; }
            internal decimal gdd(ReportBudgetComparativeTable x) { return x.actualPercentage; }
            internal decimal gde(ReportBudgetComparativeTable x) { return x.actualPercentage; }
            internal decimal gdf(ReportBudgetComparativeTable x) { return x.actualPercentage; }
            internal decimal gdg(ReportBudgetComparativeTable x) { return x.actualPercentage; }
            /// <summary>
            /// gdh to gdm read actualBudgetVariancePercentage for the period variance percentage
            /// column.
            /// </summary>
            internal decimal gdh(ReportBudgetComparativeTable x) { return x.actualBudgetVariancePercentage; }
            internal decimal gdi(ReportBudgetComparativeTable x) { return x.actualBudgetVariancePercentage; }
            internal decimal gdj(ReportBudgetComparativeTable x) { return x.actualBudgetVariancePercentage; }
            internal decimal gdk(ReportBudgetComparativeTable x) { return x.actualBudgetVariancePercentage; }
            internal decimal gdl(ReportBudgetComparativeTable x) { return x.actualBudgetVariancePercentage; }
            internal decimal gdm(ReportBudgetComparativeTable x) { return x.actualBudgetVariancePercentage; }
            /// <summary>
            /// gdn to gds read ytdPercentage for the year-to-date percentage column.
            /// </summary>
            internal decimal gdn(ReportBudgetComparativeTable x) { return x.ytdPercentage; }
            internal decimal gdo(ReportBudgetComparativeTable x) { return x.ytdPercentage; }
            internal decimal gdp(ReportBudgetComparativeTable x) { return x.ytdPercentage; }
            internal decimal gdq(ReportBudgetComparativeTable x) { return x.ytdPercentage; }
            internal decimal gdr(ReportBudgetComparativeTable x) { return x.ytdPercentage; }
            internal decimal gds(ReportBudgetComparativeTable x) { return x.ytdPercentage; }
            /// <summary>
            /// gdt to gdy read ytdBudgetVariancePercentage. They are the final six selectors and
            /// feed the last percentage column set in setNetOrIncomeLossTotals.
            /// </summary>
            internal decimal gdt(ReportBudgetComparativeTable x) { return x.ytdBudgetVariancePercentage; }
            internal decimal gdu(ReportBudgetComparativeTable x) { return x.ytdBudgetVariancePercentage; }
            internal decimal gdv(ReportBudgetComparativeTable x) { return x.ytdBudgetVariancePercentage; }
            internal decimal gdw(ReportBudgetComparativeTable x) { return x.ytdBudgetVariancePercentage; }
            internal decimal gdx(ReportBudgetComparativeTable x) { return x.ytdBudgetVariancePercentage; }
            internal decimal gdy(ReportBudgetComparativeTable x) { return x.ytdBudgetVariancePercentage; }
        }
    }
}
