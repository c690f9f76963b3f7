/*
 * Holds one row of a three-column comparative report: account identity and debit and credit
 * amounts, an amount, subtotal and total per column as decimals with matching string fields, a
 * date header per column, and report-level text such as business name, report name and preparer.
 * No member computes anything, so callers must fill and format every field themselves. The
 * constructor puts each string at empty, each number at zero, entryDate at null and showPageCount
 * at false.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    public class ReportBSComparativeTable
    {
        /// <summary>
        /// Stored as a float, so whole numbers above 16,777,216 cannot all be held exactly, and
        /// nearby account numbers may read back as the same value.
        /// </summary>
        public float accountNumber { get; set; }
        public string accountName { get; set; }
        public string accountType { get; set; }
        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }
        public long idCOA { get; set; }
        public long idDept { get; set; }
        public string asOfDate { get; set; }
        public string businessName { get; set; }
        public string deptStr { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public float consolidateThru { get; set; }
        /// <summary>
        /// Each column has an amount, a subtotal and a total, and the columns are parallel (col1,
        /// col2, col3) with nothing linking them.
        /// </summary>
        public decimal col1AccountAmount { get; set; }
        public decimal col1AccountSubTotal { get; set; }
        public decimal col1AccountTotal { get; set; }
        public decimal col2AccountAmount { get; set; }
        public decimal col2AccountSubTotal { get; set; }
        public decimal col2AccountTotal { get; set; }
        public decimal col3AccountAmount { get; set; }
        public decimal col3AccountSubTotal { get; set; }
        public decimal col3AccountTotal { get; set; }
        /// <summary>
        /// These string fields hold text versions of the decimals above; setting a decimal does not
        /// update its string, so both must be set together.
        /// </summary>
        public string col1AccountAmountStr { get; set; }
        public string col1AccountSubTotalStr { get; set; }
        public string col1AccountTotalStr { get; set; }
        public string col2AccountAmountStr { get; set; }
        public string col2AccountSubTotalStr { get; set; }
        public string col2AccountTotalStr { get; set; }
        public string col3AccountAmountStr { get; set; }
        public string col3AccountSubTotalStr { get; set; }
        public string col3AccountTotalStr { get; set; }
        public string col1DateHeaderStr { get; set; }
        public string col2DateHeaderStr { get; set; }
        public string col3DateHeaderStr { get; set; }
        public DateTime? entryDate { get; set; }
        public string pageOptions { get; set; }
        public string reportName { get; set; }
        public string dateAndTime { get; set; }
        public bool showPageCount { get; set; }

        public ReportBSComparativeTable()
        {
            // Empty strings instead of the default null let readers use any text field of a new
            // row without a null check.
            accountName = string.Empty;
            accountNumber = 0;
            accountType = string.Empty;
            creditAmount = 0;
            debitAmount = 0;
            idCOA = 0;
            idDept = 0;
            asOfDate = string.Empty;
            businessName = string.Empty;
            deptStr = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            consolidateThru = 0;
            // Zero is already the default for decimal, so these assignments only make the starting
            // state explicit.
            col1AccountAmount = 0;
            col1AccountSubTotal = 0;
            col1AccountTotal = 0;
            col2AccountAmount = 0;
            col2AccountSubTotal = 0;
            col2AccountTotal = 0;
            col3AccountAmount = 0;
            col3AccountSubTotal = 0;
            col3AccountTotal = 0;
            
            col1AccountAmountStr = string.Empty;
            col1AccountSubTotalStr = string.Empty;
            col1AccountTotalStr = string.Empty;
            col2AccountAmountStr = string.Empty;
            col2AccountSubTotalStr = string.Empty;
            col2AccountTotalStr = string.Empty;
            col3AccountAmountStr = string.Empty;
            col3AccountSubTotalStr = string.Empty;
            col3AccountTotalStr = string.Empty;

            col1DateHeaderStr = string.Empty;
            col2DateHeaderStr = string.Empty;
            col3DateHeaderStr = string.Empty;

            // Null marks a row with no entry date; the nullable type keeps this apart from any
            // real date.
            entryDate = null;
            pageOptions = string.Empty;
            reportName = string.Empty;
            dateAndTime = string.Empty;
            showPageCount = false;
        }
    }
}
