/*
 * Plain data holder with no behaviour: numeric account and amount values sit beside string
 * properties of the same kind, plus free-text header fields and two nullable dates, and the
 * constructor gives every property a defined starting value.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    internal class ReportTrialBalanceTable
    {
        public float accountNumber { get; set; }

        public string accountName { get; set; }

        public decimal ytdAmount { get; set; }

        public decimal debitAmount { get; set; }

        public decimal creditAmount { get; set; }

        /// <summary>
        /// Null until a caller sets it, so readers need a HasValue check; asOfDate is a separate
        /// string and is not derived from this date.
        /// </summary>
        public DateTime? endDate { get; set; }

        public string asOfDate { get; set; }

        public long idCOA { get; set; }

        public long idDept { get; set; }

        /// <summary>
        /// Nothing in this class fills the string forms from the numeric values, so both must be
        /// set separately.
        /// </summary>
        public string accountNumberStr { get; set; }

        public string ytdAmountStr { get; set; }

        public string debitStr { get; set; }

        public string creditStr { get; set; }

        public string amountStr { get; set; }

        public string type { get; set; }

        public string businessName { get; set; }

        public string preparedBy { get; set; }

        public string closingStatement { get; set; }

        public string dateAndTime { get; set; }

        public bool showPageCount { get; set; }

        public string pageOptions { get; set; }

        public DateTime? entryDate { get; set; }

        /// <summary>
        /// Every string starts as string.Empty rather than null, numbers start at zero,
        /// showPageCount starts false, and both dates stay null.
        /// </summary>
        public ReportTrialBalanceTable()
        {
            accountNumber = 0f;
            accountName = string.Empty;
            debitAmount = decimal.Zero;
            creditAmount = decimal.Zero;
            ytdAmount = decimal.Zero;
            endDate = null;
            asOfDate = string.Empty;
            idCOA = 0L;
            idDept = 0L;
            accountNumberStr = string.Empty;
            ytdAmountStr = string.Empty;
            debitStr = string.Empty;
            creditStr = string.Empty;
            amountStr = string.Empty;
            type = string.Empty;
            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            dateAndTime = string.Empty;
            showPageCount = false;
            pageOptions = string.Empty;
            entryDate = null;
        }
    }
}
