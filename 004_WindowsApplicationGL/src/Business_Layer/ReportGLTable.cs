/*
 * Carries one report line as settable properties, and its only code is a constructor that sets all
 * text properties to empty, so a line filled in only in part prints no null.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// One printed line of the General Ledger report: an entry, an account heading, a total or a
    /// blank/separator row, with amounts both as numbers and as the text printed.
    /// </summary>
    class ReportGLTable
    {
        /// <summary>
        /// A float holds about seven significant digits, so a long or fractional account number may
        /// not keep its exact value; accountNumberStr keeps the text as written.
        /// </summary>
        public float accountNumber { get; set; }
        public string accountNumberStr { get; set; }
        public long idChartOfAccounts { get; set; }
        public string accountName { get; set; }
        public string accountType { get; set; }
        public string accountEntryDate { get; set; }
        public string checkNumber { get; set; }
        /// <summary>
        /// Each decimal amount has a matching Str property, and nothing in this class keeps the
        /// pair in step, so a change to the number leaves its text as it was.
        /// </summary>
        public decimal debit { get; set; }
        public decimal credit { get; set; }
        public string debitStr { get; set; }
        public string creditStr { get; set; }
        public decimal accountCurrentAmount { get; set; }
        public string accountCurrentAmountStr { get; set; }
        public decimal accountYearToDateAmount { get; set; }
        public string accountYearToDateAmountStr { get; set; }
        public string deptStr { get; set; }
        public string deptInfoStr { get; set; }
        public string businessName { get; set; }
        public string startDate { get; set; }
        public string endDate { get; set; }
        public string reportName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public string dateAndTime { get; set; }
        public bool showPageCount { get; set; }
        public string pageOptions { get; set; }

        /// <summary>
        /// Gives every string property empty text; the numbers start at 0 and showPageCount at
        /// false by their type defaults.
        /// </summary>
        public ReportGLTable()
        {
            accountNumberStr = string.Empty;
            accountName = string.Empty;
            accountType = string.Empty;
            accountEntryDate = string.Empty;
            checkNumber = string.Empty;
            debitStr = string.Empty;
            creditStr = string.Empty;
            accountCurrentAmountStr = string.Empty;
            accountYearToDateAmountStr = string.Empty;
            deptStr = string.Empty;
            deptInfoStr = string.Empty;
            businessName = string.Empty;
            startDate = string.Empty;
            endDate = string.Empty;
            reportName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            dateAndTime = string.Empty;
            pageOptions = string.Empty;
        }
    }
}
