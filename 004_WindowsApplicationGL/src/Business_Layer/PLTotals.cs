/*
 * Holds a profit-and-loss statement's totals as a plain container of 32 settable decimal
 * properties, with no logic of its own. Each of eight line groups (sales, cost of sales, operating
 * expenses, other income, other expense, gross profit, net operating income, net income or loss)
 * has four values: Col1, Col2, PerCol1 and PerCol2.
 */
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// The class declares no access modifier, so it is internal and only usable inside this
    /// assembly.
    /// </summary>
    class PLTotals
    {
        /// <summary>
        /// The Col1/Col2 pairs keep two parallel sets of figures, each with a matching Per value.
        /// No property checks or limits what is stored, so negative amounts are accepted.
        /// </summary>
        public decimal salesTotalCol1 { get; set; }
        public decimal salesTotalCol2 { get; set; }
        public decimal salesTotalPerCol1 { get; set; }
        public decimal salesTotalPerCol2 { get; set; }
        public decimal costOfSalesTotalCol1 { get; set; }
        public decimal costOfSalesTotalCol2 { get; set; }
        public decimal costOfSalesTotalPerCol1 { get; set; }
        public decimal costOfSalesTotalPerCol2 { get; set; }
        public decimal operatingExpensesTotalCol1 { get; set; }
        public decimal operatingExpensesTotalCol2 { get; set; }
        public decimal operatingExpensesTotalPerCol1 { get; set; }
        public decimal operatingExpensesTotalPerCol2 { get; set; }
        public decimal otherIncomeTotalCol1 { get; set; }
        public decimal otherIncomeTotalCol2 { get; set; }
        public decimal otherIncomeTotalPerCol1 { get; set; }
        public decimal otherIncomeTotalPerCol2 { get; set; }
        public decimal otherExpenseTotalCol1 { get; set; }
        public decimal otherExpenseTotalCol2 { get; set; }
        public decimal otherExpenseTotalPerCol1 { get; set; }
        public decimal otherExpenseTotalPerCol2 { get; set; }
        /// <summary>
        /// The gross profit, net operating income and net income or loss values are stored, not
        /// computed. Nothing here derives them from the sales or expense totals, so callers must
        /// set them or they stay zero.
        /// </summary>
        public decimal grossProfitCol1 { get; set; }
        public decimal grossProfitCol2 { get; set; }
        public decimal grossProfitPerCol1 { get; set; }
        public decimal grossProfitPerCol2 { get; set; }
        public decimal netOperatingIncomeCol1 { get; set; }
        public decimal netOperatingIncomeCol2 { get; set; }
        public decimal netOperatingIncomePerCol1 { get; set; }
        public decimal netOperatingIncomePerCol2 { get; set; }
        public decimal netIncomeOrLossCol1 { get; set; }
        public decimal netIncomeOrLossCol2 { get; set; }
        public decimal netIncomeOrLossPerCol1 { get; set; }
        public decimal netIncomeOrLossPerCol2 { get; set; }

        /// <summary>
        /// Sets every total to zero. Decimal properties already start at 0, so a new instance reads
        /// zero either way, and callers can add to any total without a null check.
        /// </summary>
        public PLTotals()
        {
            salesTotalCol1 = 0;
            salesTotalCol2 = 0;
            salesTotalPerCol1 = 0;
            salesTotalPerCol2 = 0;
            costOfSalesTotalCol1 = 0;
            costOfSalesTotalCol2 = 0;
            costOfSalesTotalPerCol1 = 0;
            costOfSalesTotalPerCol2 = 0;
            operatingExpensesTotalCol1 = 0;
            operatingExpensesTotalCol2 = 0;
            operatingExpensesTotalPerCol1 = 0;
            operatingExpensesTotalPerCol2 = 0;
            otherIncomeTotalCol1 = 0;
            otherIncomeTotalCol2 = 0;
            otherIncomeTotalPerCol1 = 0;
            otherIncomeTotalPerCol2 = 0;
            otherExpenseTotalCol1 = 0;
            otherExpenseTotalCol2 = 0;
            otherExpenseTotalPerCol1 = 0;
            otherExpenseTotalPerCol2 = 0;
            grossProfitCol1 = 0;
            grossProfitCol2 = 0;
            grossProfitPerCol1 = 0;
            grossProfitPerCol2 = 0;
            netOperatingIncomeCol1 = 0;
            netOperatingIncomeCol2 = 0;
            netOperatingIncomePerCol1 = 0;
            netOperatingIncomePerCol2 = 0;
            netIncomeOrLossCol1 = 0;
            netIncomeOrLossCol2 = 0;
            netIncomeOrLossPerCol1 = 0;
            netIncomeOrLossPerCol2 = 0;
        }
    }
}
