/*
 * Holds row shapes for comparative financial reports, one for a classified balance sheet and one
 * for a profit and loss statement. Both carry four reporting columns (current period, same period
 * prior year, year to date, prior year to date) plus two difference columns, each as a decimal
 * amount alongside display strings. Neither class has any logic, so the code that builds a row
 * decides which fields get filled.
 */
namespace WindowsApplication_GL.Business_Layer
{
    // Classified Balance Sheet.
    public class ReportClassifiedBalanceSheetTable
    {
        // Debit and Credit

        public string accountName { set; get; }
        /// <summary>
        /// Each column pairs a decimal amount with its formatted amount text and a percentage text,
        /// and these are set independently, so a row may carry text with no matching decimal.
        /// </summary>
        public decimal currPeriodAmtDbl { set; get; }
        public string currPeriodAmtStr { set; get; }
        public string currPeriodPerStr { set; get; }
        public decimal priorYearCurrAmtDbl { set; get; }
        public string priorYearCurrAmtStr { set; get; }
        public string priorYearCurrPerStr { set; get; }
        public decimal ytdAmtDbl { set; get; }
        public string ytdAmtStr { set; get; }
        public string ytdPerStr { set; get; }
        public decimal priorYtdAmtDbl { set; get; }
        public string priorYtdAmtStr { set; get; }
        public string priorYtdPerStr { set; get; }
        /// <summary>
        /// The difference columns have amount text but no percentage field.
        /// </summary>
        public decimal currDiffAmtDbl { set; get; }
        public string currDiffAmtStr { set; get; }
        public decimal priorYtdDiffAmtDbl { set; get; }
        public string priorYtdDiffAmtStr { set; get; }

        // others
        public string accountType { set; get; }
    }

    /// <summary>
    /// Profit and loss row, which adds account identifiers and three remark strings to the same
    /// reporting columns.
    /// </summary>
    public class ReportPLComparativeTable
    {
        // Credit and Debit
        public long accountID { get; set; }
        public long AMEAccno { get; set; }
        public string accountName { set; get; }
        public string accountNo { get; set; }
        public string accountNoNameAME { get; set; }
        public decimal currPeriodAmtDbl { set; get; }
        public string currPeriodAmtStr { set; get; }
        public string currPeriodPerStr { set; get; }
        public string PLRemarks1 { get; set; }
        public string PLRemarks2 { get; set; }
        public string PLRemarks3 { get; set; }
        public decimal priorYearCurrAmtDbl { set; get; }
        public string priorYearCurrAmtStr { set; get; }
        public string priorYearCurrPerStr { set; get; }
        public decimal priorYtdAmtDbl { set; get; }
        public string priorYtdAmtStr { set; get; }
        public string priorYtdPerStr { set; get; }
        public decimal currDiffAmtDbl { set; get; }
        public string currDiffAmtStr { set; get; }
        public decimal priorYtdDiffAmtDbl { set; get; }
        public string priorYtdDiffAmtStr { set; get; }
        public decimal ytdAmtDbl { set; get; }
        public string ytdAmtStr { set; get; }
        public string ytdPerStr { set; get; }

        public string accountType { set; get; }
    }
}
