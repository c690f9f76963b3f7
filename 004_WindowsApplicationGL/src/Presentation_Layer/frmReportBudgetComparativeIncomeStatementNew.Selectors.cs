/*
 * Small projection and match functions over rows of the business-layer tables, held in a nested
 * sealed class of the budget comparative income statement form. Each method takes one row and
 * returns either a single stored value or a yes/no test, so it can be passed as a delegate
 * wherever a sum, filter or sort key over those rows is needed. None of them keeps state or
 * changes the row, so they can be called in any order and any number of times. Many share an
 * identical body under a different numbered name, so editing one numbered copy leaves the others
 * unchanged.
 */
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : System.Windows.Forms.Form
    {
        private sealed partial class Selectors
        {
            #region Lambdas
            /// <summary>
            /// Reads the yearly amount of one budget row as stored, with no rounding or sign
            /// handling; summed over rows holding 1200 and 800 it yields 2000.
            /// </summary>
            internal decimal SelectBudgetYearlyAmount(BudgetTable i) => i.yearlyAmount;
            /// <summary>
            /// Matches a chart-of-accounts row whose name equals the string returned by the call
            /// with argument 624758. When both sides are strings the == test is ordinal and
            /// case-sensitive, so "Sales" would not match "sales", and a null name matches only if
            /// that call also returns null.
            /// </summary>
            internal bool AccountNameMatches1(ChartOfAccountsTable i) => i.accountName == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(624758);
            /// <summary>
            /// Same test against the string returned for 624800; a row satisfies both predicates
            /// only when the two calls return equal strings.
            /// </summary>
            internal bool AccountNameMatches2(ChartOfAccountsTable i) => i.accountName == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(624800);
            /// <summary>
            /// Adds debit and credit of one report row rather than netting them, so debit 100 and
            /// credit 25 give 125, not 75. Decimal addition throws OverflowException if the sum
            /// passes decimal.MaxValue instead of wrapping.
            /// </summary>
            internal decimal SelectDebitCreditTotal1(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            /// <summary>
            /// This and the following debit-plus-credit selectors have exactly the body of the one
            /// above, so they give identical results for the same row and any of them can stand in
            /// for another.
            /// </summary>
            internal decimal SelectDebitCreditTotal2(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            internal decimal SelectDebitCreditTotal3(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            internal decimal SelectDebitCreditTotal4(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            internal decimal SelectDebitCreditTotal5(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            internal decimal SelectDebitCreditTotal6(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            internal decimal SelectDebitCreditTotal7(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            internal decimal SelectDebitCreditTotal8(ReportBudgetComparativeTable i) => i.debitAmount + i.creditAmount;
            /// <summary>
            /// Returns the account number as a float, so a sort on it is numeric: 900 comes before
            /// 1000, unlike a text sort where "900" follows "1000".
            /// </summary>
            internal float SelectAccountNumber(ReportBudgetComparativeTable i) => i.accountNumber;
            /// <summary>
            /// The actual-amount selectors return the stored figure as is; nothing in them derives
            /// it from debits or credits, so they return whatever the row holds at the time of the
            /// call.
            /// </summary>
            internal decimal SelectActualAmount1(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount2(ReportBudgetComparativeTable i) => i.actualAmount;
            /// <summary>
            /// Returns the stored actual-versus-budget variance; the subtraction that produces it,
            /// and its sign, are decided wherever the row is filled, not here.
            /// </summary>
            internal decimal SelectActualBudgetVarianceAmount1(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount2(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            /// <summary>
            /// Year-to-date amount as stored on the row; a sum across rows adds these directly, for
            /// example 300 and 450 giving 750.
            /// </summary>
            internal decimal SelectYtdAmount1(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount2(ReportBudgetComparativeTable i) => i.ytdAmount;
            /// <summary>
            /// Read straight from the row with no recomputation from ytdAmount and ytdBudgetAmount,
            /// so a row whose three fields disagree passes that disagreement through unchanged.
            /// </summary>
            internal decimal SelectYtdBudgetVarianceAmount1(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            internal decimal SelectYtdBudgetVarianceAmount2(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            /// <summary>
            /// The numbered copies restart a cycle over the same four amount fields; numbering
            /// follows each field's own count, so SelectActualAmount3 and SelectYtdAmount3 read
            /// different fields.
            /// </summary>
            internal decimal SelectActualAmount3(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualBudgetVarianceAmount3(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectYtdAmount3(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdBudgetVarianceAmount3(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            internal decimal SelectActualAmount4(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectYtdAmount4(ReportBudgetComparativeTable i) => i.ytdAmount;
            /// <summary>
            /// Reads actualBudgetAmount, a field distinct from the ytdBudgetAmount read by
            /// SelectYtdBudgetAmount1 two lines below; swapping the two selectors in a total would
            /// switch which budget column is summed.
            /// </summary>
            internal decimal SelectActualBudgetAmount1(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetVarianceAmount4(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectYtdBudgetAmount1(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetVarianceAmount4(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            /// <summary>
            /// The percentage selectors return stored decimals and do no division, so these methods
            /// cannot throw DivideByZeroException whatever the row holds. Summing them across rows
            /// simply adds the stored values, e.g. 12.5 and 7.5 give 20.
            /// </summary>
            internal decimal SelectActualPercentage1(ReportBudgetComparativeTable i) => i.actualPercentage;
            internal decimal SelectActualBudgetVariancePercentage1(ReportBudgetComparativeTable i) => i.actualBudgetVariancePercentage;
            internal decimal SelectYtdPercentage1(ReportBudgetComparativeTable i) => i.ytdPercentage;
            internal decimal SelectYtdBudgetVariancePercentage1(ReportBudgetComparativeTable i) => i.ytdBudgetVariancePercentage;
            /// <summary>
            /// In this group each field appears twice, so pairs such as SelectActualAmount5 and
            /// SelectActualAmount6 return the same value for the same row.
            /// </summary>
            internal decimal SelectActualAmount5(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount6(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualBudgetAmount2(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount3(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetVarianceAmount5(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount6(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectYtdAmount5(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount6(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdBudgetAmount2(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount3(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetVarianceAmount5(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            internal decimal SelectYtdBudgetVarianceAmount6(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            /// <summary>
            /// Percentage pairs numbered 2 and 3 follow the same pattern as the amount pairs above,
            /// one pair per percentage field.
            /// </summary>
            internal decimal SelectActualPercentage2(ReportBudgetComparativeTable i) => i.actualPercentage;
            internal decimal SelectActualPercentage3(ReportBudgetComparativeTable i) => i.actualPercentage;
            internal decimal SelectActualBudgetVariancePercentage2(ReportBudgetComparativeTable i) => i.actualBudgetVariancePercentage;
            internal decimal SelectActualBudgetVariancePercentage3(ReportBudgetComparativeTable i) => i.actualBudgetVariancePercentage;
            internal decimal SelectYtdPercentage2(ReportBudgetComparativeTable i) => i.ytdPercentage;
            internal decimal SelectYtdPercentage3(ReportBudgetComparativeTable i) => i.ytdPercentage;
            internal decimal SelectYtdBudgetVariancePercentage2(ReportBudgetComparativeTable i) => i.ytdBudgetVariancePercentage;
            internal decimal SelectYtdBudgetVariancePercentage3(ReportBudgetComparativeTable i) => i.ytdBudgetVariancePercentage;
            /// <summary>
            /// This group repeats each field three times, numbered 7 to 9 for the actual amount;
            /// all three copies of a field return equal values for a given row.
            /// </summary>
            internal decimal SelectActualAmount7(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount8(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount9(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualBudgetAmount4(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount5(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount6(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetVarianceAmount7(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount8(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount9(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectYtdAmount7(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount8(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount9(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdBudgetAmount4(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount5(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount6(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetVarianceAmount7(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            internal decimal SelectYtdBudgetVarianceAmount8(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            internal decimal SelectYtdBudgetVarianceAmount9(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            /// <summary>
            /// Percentage triples numbered 4 to 6 mirror the amount triples above, field for field.
            /// </summary>
            internal decimal SelectActualPercentage4(ReportBudgetComparativeTable i) => i.actualPercentage;
            internal decimal SelectActualPercentage5(ReportBudgetComparativeTable i) => i.actualPercentage;
            internal decimal SelectActualPercentage6(ReportBudgetComparativeTable i) => i.actualPercentage;
            internal decimal SelectActualBudgetVariancePercentage4(ReportBudgetComparativeTable i) => i.actualBudgetVariancePercentage;
            internal decimal SelectActualBudgetVariancePercentage5(ReportBudgetComparativeTable i) => i.actualBudgetVariancePercentage;
            internal decimal SelectActualBudgetVariancePercentage6(ReportBudgetComparativeTable i) => i.actualBudgetVariancePercentage;
            internal decimal SelectYtdPercentage4(ReportBudgetComparativeTable i) => i.ytdPercentage;
            internal decimal SelectYtdPercentage5(ReportBudgetComparativeTable i) => i.ytdPercentage;
            internal decimal SelectYtdPercentage6(ReportBudgetComparativeTable i) => i.ytdPercentage;
            internal decimal SelectYtdBudgetVariancePercentage4(ReportBudgetComparativeTable i) => i.ytdBudgetVariancePercentage;
            internal decimal SelectYtdBudgetVariancePercentage5(ReportBudgetComparativeTable i) => i.ytdBudgetVariancePercentage;
            internal decimal SelectYtdBudgetVariancePercentage6(ReportBudgetComparativeTable i) => i.ytdBudgetVariancePercentage;
            /// <summary>
            /// The last group holds six copies each of five amount fields, numbered 10 to 15 or 7
            /// to 12 depending on the field, while the year-to-date variance has only three here
            /// and there are no percentage selectors.
            /// </summary>
            internal decimal SelectActualAmount10(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount11(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount12(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount13(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount14(ReportBudgetComparativeTable i) => i.actualAmount;
            internal decimal SelectActualAmount15(ReportBudgetComparativeTable i) => i.actualAmount;
            /// <summary>
            /// Budget amount copies here are numbered 7 to 12 because 1 to 6 are taken by the
            /// earlier groups; the next free number for a new copy is 13.
            /// </summary>
            internal decimal SelectActualBudgetAmount7(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount8(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount9(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount10(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount11(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            internal decimal SelectActualBudgetAmount12(ReportBudgetComparativeTable i) => i.actualBudgetAmount;
            /// <summary>
            /// Variance copies continue from 10 because 1 to 9 appear above; each returns the same
            /// stored actualBudgetVarianceAmount as those earlier ones.
            /// </summary>
            internal decimal SelectActualBudgetVarianceAmount10(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount11(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount12(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount13(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount14(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            internal decimal SelectActualBudgetVarianceAmount15(ReportBudgetComparativeTable i) => i.actualBudgetVarianceAmount;
            /// <summary>
            /// Year-to-date amount copies 10 to 15 read the same field as copies 1 to 9, so any of
            /// the fifteen gives the same value for a given row.
            /// </summary>
            internal decimal SelectYtdAmount10(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount11(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount12(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount13(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount14(ReportBudgetComparativeTable i) => i.ytdAmount;
            internal decimal SelectYtdAmount15(ReportBudgetComparativeTable i) => i.ytdAmount;
            /// <summary>
            /// Year-to-date budget copies run 7 to 12, matching the numbering of the current budget
            /// copies just above rather than the amount copies.
            /// </summary>
            internal decimal SelectYtdBudgetAmount7(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount8(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount9(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount10(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount11(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            internal decimal SelectYtdBudgetAmount12(ReportBudgetComparativeTable i) => i.ytdBudgetAmount;
            /// <summary>
            /// Only three year-to-date variance copies appear in this group, 10 to 12, unlike the
            /// six of each other amount field; a new copy would take number 13.
            /// </summary>
            internal decimal SelectYtdBudgetVarianceAmount10(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            internal decimal SelectYtdBudgetVarianceAmount11(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            /// <summary>
            /// Last selector of the class; like every other one here it reads a single field and
            /// does no arithmetic, so its result for a row equals that of
            /// SelectYtdBudgetVarianceAmount1.
            /// </summary>
            internal decimal SelectYtdBudgetVarianceAmount12(ReportBudgetComparativeTable i) => i.ytdBudgetVarianceAmount;
            #endregion
        }
    }
}
