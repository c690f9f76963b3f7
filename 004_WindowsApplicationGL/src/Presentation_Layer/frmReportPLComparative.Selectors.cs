/*
 * Holds small single-purpose members whose signatures fit the delegate types Func and Predicate.
 * ReportSelectors has methods that each return one decimal field of a ReportPLComparativeTable row
 * unchanged, plus tests that match a GLGroupChartOfAccountsTable id against the values 7 to 12.
 * DeptFilterContext and SingleDeptFilterContext compare a row's idDept with the idDept of a
 * ReportOptions instance they hold. InventoryContext only groups an inventory start date, a
 * ChartOfAccountsTable value and options. The only state these methods read is the options
 * reference in each filter context: it must be set before any match method runs, and its idDept is
 * read again on every call.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparative : Form
    {
        [Serializable]
        private sealed partial class ReportSelectors
        {
            /// <summary>
            /// Every selector here has the shape decimal(ReportPLComparativeTable), so it fits
            /// Func&lt;ReportPLComparativeTable, decimal&gt;. It returns one field as stored, with
            /// no rounding, scaling, null check or side effect. NoInlining stops the JIT from
            /// inlining the body, so each selector stays a separate call that shows up in stack
            /// traces. The numbers are counted per field, and variants of one field agree: a row
            /// with ytdAmt 500.25 gives 500.25 from SelectYtdAmt1 through SelectYtdAmt12 alike.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt1(ReportPLComparativeTable i) => i.ytdAmt;

            /// <summary>
            /// Returns the same value as SelectYtdAmt1 for any row. Because it is a different
            /// method, a delegate built from it compares unequal to one built from SelectYtdAmt1,
            /// even though both produce the same number.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt2(ReportPLComparativeTable i) => i.ytdAmt;

            /// <summary>
            /// Returns currPeriodPer exactly as the row holds it, with no scaling. A stored 12.5
            /// comes back as 12.5, not as 0.125.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer1(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer2(ReportPLComparativeTable i) => i.currPeriodPer;

            /// <summary>
            /// Reads priorYearCurrPer, which is a separate field from currPeriodPer despite the
            /// similar name. Swapping the two selectors silently changes which column a caller
            /// gets, and the compiler cannot catch it because both return decimal.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer1(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer2(ReportPLComparativeTable i) => i.priorYearCurrPer;

            /// <summary>
            /// Returns priorYtdPer. A decimal field that was never assigned reads as 0m, so a row
            /// that was never filled in yields 0 rather than raising an error.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer1(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer2(ReportPLComparativeTable i) => i.priorYtdPer;

            /// <summary>
            /// The first of ten currPeriodAmt selectors. Each variant reads the field on its own,
            /// so editing the body of one changes only callers bound to that numbered method, not
            /// the other nine.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt1(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt2(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt3(ReportPLComparativeTable i) => i.currPeriodAmt;

            /// <summary>
            /// Returns priorYearCurrAmt unchanged. For a row with currPeriodAmt 800 and
            /// priorYearCurrAmt 650, this returns 650 while the currPeriodAmt selectors return 800.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt1(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt2(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt3(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            /// <summary>
            /// Returns currDiffAmt as stored. Nothing here derives it from currPeriodAmt and
            /// priorYearCurrAmt, so whether it equals their difference depends entirely on how the
            /// row was filled.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt1(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt2(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt3(ReportPLComparativeTable i) => i.currDiffAmt;

            /// <summary>
            /// The ytdAmt numbering continues at 3. Numbers are counted per field, not across the
            /// class, so SelectYtdAmt3 and SelectCurrPeriodAmt3 share a suffix but read different
            /// fields.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt3(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt4(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt5(ReportPLComparativeTable i) => i.ytdAmt;

            /// <summary>
            /// Returns priorYtdAmt. Because the result is decimal, adding base-ten amounts is
            /// exact: 0.10 plus 0.20 gives exactly 0.30, which double arithmetic would not.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt1(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt2(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt3(ReportPLComparativeTable i) => i.priorYtdAmt;

            /// <summary>
            /// Returns priorYtdDiffAmt as stored, without recomputing it from ytdAmt and
            /// priorYtdAmt. For example, a row holding ytdAmt 900, priorYtdAmt 700 and
            /// priorYtdDiffAmt 150 returns 150, not 200.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt1(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt2(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt3(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            /// <summary>
            /// The first of ten ytdPer selectors. Like the other field names ending in Per, the
            /// value is passed through as a plain decimal with no conversion.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer1(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer2(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer3(ReportPLComparativeTable i) => i.ytdPer;

            /// <summary>
            /// Further currPeriodPer variants, numbered 3 to 5. Their results match
            /// SelectCurrPeriodPer1 and SelectCurrPeriodPer2 for the same row.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer3(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer4(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer5(ReportPLComparativeTable i) => i.currPeriodPer;

            /// <summary>
            /// Further priorYearCurrPer variants, numbered 3 to 5. Each is a separate method with
            /// the same body, so one can be changed without affecting the others.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer3(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer4(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer5(ReportPLComparativeTable i) => i.priorYearCurrPer;

            /// <summary>
            /// Further priorYtdPer variants, numbered 3 to 5. A null row would fail on the field
            /// access, since none of these selectors checks its argument.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer3(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer4(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer5(ReportPLComparativeTable i) => i.priorYtdPer;

            /// <summary>
            /// currPeriodAmt variants 4 to 9. Given a row with currPeriodAmt 1250.00, each of them
            /// returns 1250.00.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt4(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt5(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt6(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt7(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt8(ReportPLComparativeTable i) => i.currPeriodAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt9(ReportPLComparativeTable i) => i.currPeriodAmt;

            /// <summary>
            /// priorYearCurrAmt variants 4 to 9. They return the same value as variants 1 to 3 and
            /// 10.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt4(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt5(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt6(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt7(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt8(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt9(ReportPLComparativeTable i) => i.priorYearCurrAmt;

            /// <summary>
            /// currDiffAmt variants 4 to 9. A negative stored value, such as -75.5, is returned
            /// with its sign intact, because no absolute value or clamping is applied.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt4(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt5(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt6(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt7(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt8(ReportPLComparativeTable i) => i.currDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt9(ReportPLComparativeTable i) => i.currDiffAmt;

            /// <summary>
            /// ytdAmt variants 6 to 11. They read the same field as SelectYtdAmt1 to SelectYtdAmt5
            /// and SelectYtdAmt12.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt6(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt7(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt8(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt9(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt10(ReportPLComparativeTable i) => i.ytdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt11(ReportPLComparativeTable i) => i.ytdAmt;

            /// <summary>
            /// priorYtdAmt variants 4 to 9. Returning a decimal copies the value, so a caller that
            /// changes the result does not change the row.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt4(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt5(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt6(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt7(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt8(ReportPLComparativeTable i) => i.priorYtdAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt9(ReportPLComparativeTable i) => i.priorYtdAmt;

            /// <summary>
            /// priorYtdDiffAmt variants 4 to 9. Like the others, they read the field only and never
            /// write to the row.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt4(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt5(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt6(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt7(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt8(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt9(ReportPLComparativeTable i) => i.priorYtdDiffAmt;

            /// <summary>
            /// currPeriodPer variants 6 to 11. These are interchangeable with every other
            /// currPeriodPer selector in this class.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer6(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer7(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer8(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer9(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer10(ReportPLComparativeTable i) => i.currPeriodPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer11(ReportPLComparativeTable i) => i.currPeriodPer;

            /// <summary>
            /// priorYearCurrPer variants 6 to 11. They read the same field as
            /// SelectPriorYearCurrPer1.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer6(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer7(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer8(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer9(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer10(ReportPLComparativeTable i) => i.priorYearCurrPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer11(ReportPLComparativeTable i) => i.priorYearCurrPer;

            /// <summary>
            /// ytdPer variants 4 to 9. For a row with ytdPer 33.3333, each returns 33.3333 with all
            /// of its decimal places kept.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer4(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer5(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer6(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer7(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer8(ReportPLComparativeTable i) => i.ytdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer9(ReportPLComparativeTable i) => i.ytdPer;

            /// <summary>
            /// priorYtdPer variants 6 to 11. They match the earlier priorYtdPer selectors.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer6(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer7(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer8(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer9(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer10(ReportPLComparativeTable i) => i.priorYtdPer;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer11(ReportPLComparativeTable i) => i.priorYtdPer;

            /// <summary>
            /// The parameter here is named x rather than i. This has no effect on behaviour, and it
            /// holds for every selector from here to SelectPriorYtdPer12.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodAmt10(ReportPLComparativeTable x) => x.currPeriodAmt;

            /// <summary>
            /// The last priorYearCurrAmt variant, number 10. It returns the same value as
            /// SelectPriorYearCurrAmt1.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrAmt10(ReportPLComparativeTable x) => x.priorYearCurrAmt;

            /// <summary>
            /// The last currDiffAmt variant, number 10. It gives the same result as
            /// SelectCurrDiffAmt1.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrDiffAmt10(ReportPLComparativeTable x) => x.currDiffAmt;

            /// <summary>
            /// SelectYtdAmt12 closes the ytdAmt series, which reaches 12 variants. Most other
            /// amount fields stop at 10.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdAmt12(ReportPLComparativeTable x) => x.ytdAmt;

            /// <summary>
            /// The last priorYtdAmt variant, number 10.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdAmt10(ReportPLComparativeTable x) => x.priorYtdAmt;

            /// <summary>
            /// The last priorYtdDiffAmt variant, number 10.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdDiffAmt10(ReportPLComparativeTable x) => x.priorYtdDiffAmt;

            /// <summary>
            /// The last currPeriodPer variant, number 12.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectCurrPeriodPer12(ReportPLComparativeTable x) => x.currPeriodPer;

            /// <summary>
            /// The last priorYearCurrPer variant, number 12.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYearCurrPer12(ReportPLComparativeTable x) => x.priorYearCurrPer;

            /// <summary>
            /// The last ytdPer variant, number 10.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectYtdPer10(ReportPLComparativeTable x) => x.ytdPer;

            /// <summary>
            /// The last priorYtdPer variant, number 12. It returns the same value as
            /// SelectPriorYtdPer1.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal decimal SelectPriorYtdPer12(ReportPLComparativeTable x) => x.priorYtdPer;

            /// <summary>
            /// These group tests fit Predicate&lt;GLGroupChartOfAccountsTable&gt; and
            /// Func&lt;GLGroupChartOfAccountsTable, bool&gt;. Each compares id with a single long
            /// constant using exact equality, not a range. A row with id 7 passes only IsGroup7,
            /// and a row with id 70 passes none of them.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool IsGroup7(GLGroupChartOfAccountsTable i) => i.id == 7L;

            /// <summary>
            /// Exact match on id 8. Ids 7 and 9 return false here.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool IsGroup8(GLGroupChartOfAccountsTable i) => i.id == 8L;

            /// <summary>
            /// Exact match on id 9. Each group test is a separate method, so a caller wanting
            /// several ids must combine tests itself.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool IsGroup9(GLGroupChartOfAccountsTable i) => i.id == 9L;

            /// <summary>
            /// Exact match on id 10. The literal is a long, so the comparison is done as a long
            /// comparison.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool IsGroup10(GLGroupChartOfAccountsTable i) => i.id == 10L;

            /// <summary>
            /// Exact match on id 11.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool IsGroup11(GLGroupChartOfAccountsTable i) => i.id == 11L;

            /// <summary>
            /// Exact match on id 12, the highest id tested in this class. Any id above 12 returns
            /// false from every group test.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool IsGroup12(GLGroupChartOfAccountsTable i) => i.id == 12L;
        }

        /// <summary>
        /// Holds a ReportOptions reference and two predicate slots for rows. MatchesDept and
        /// MatchesDept2 apply the same test, so for a given row and options they always agree.
        /// Nothing in this class assigns deptPredicate or deptPredicate2.
        /// </summary>
        private sealed class DeptFilterContext
        {
            /// <summary>
            /// Must be non-null before either match method runs, because it is dereferenced on
            /// every call. Since idDept is read at call time, changing options.idDept, or replacing
            /// options, after a delegate has been built changes which rows later calls accept.
            /// </summary>
            public ReportOptions options;
            /// <summary>
            /// Typed Predicate&lt;ReportPLComparativeTable&gt;, which is the signature of
            /// MatchesDept. A delegate bound to this instance's method would see later changes to
            /// options.
            /// </summary>
            public Predicate<ReportPLComparativeTable> deptPredicate;
            /// <summary>
            /// A second slot of the same type as deptPredicate. MatchesDept2 also fits it.
            /// </summary>
            public Predicate<ReportPLComparativeTable> deptPredicate2;

            /// <summary>
            /// Returns true when the row's idDept equals options.idDept. For example, with
            /// options.idDept 3, a row with idDept 3 is accepted and a row with idDept 4 is
            /// rejected.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool MatchesDept(ReportPLComparativeTable i) => i.idDept == options.idDept;

            /// <summary>
            /// Has the same body and result as MatchesDept. Because it is a separate method,
            /// delegates built from the two compare unequal.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool MatchesDept2(ReportPLComparativeTable i) => i.idDept == options.idDept;
        }

        /// <summary>
        /// Uses the same department test as DeptFilterContext, but has only one match method and no
        /// predicate slots.
        /// </summary>
        private sealed class SingleDeptFilterContext
        {
            /// <summary>
            /// Like the field in DeptFilterContext, this must be set before MatchesDept runs, and
            /// it is read again on each call.
            /// </summary>
            public ReportOptions options;

            /// <summary>
            /// Accepts a row only when its idDept equals options.idDept. With options.idDept 5, a
            /// row with idDept 5 passes and all other rows fail.
            /// </summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            internal bool MatchesDept(ReportPLComparativeTable i) => i.idDept == options.idDept;
        }

        private sealed partial class InventoryContext
        {
            /// <summary>
            /// DateTime is a value type, so until this field is assigned it equals
            /// DateTime.MinValue rather than null.
            /// </summary>
            public DateTime inventoryStartDate;
            /// <summary>
            /// Holds a ChartOfAccountsTable value next to the start date. It keeps its type's
            /// default value until code assigns it.
            /// </summary>
            public ChartOfAccountsTable inventoryInfo;
            /// <summary>
            /// Holds the ReportOptions reference alongside the inventory fields. Nothing shown in
            /// this class reads it.
            /// </summary>
            public ReportOptions options;
        }
    }
}
