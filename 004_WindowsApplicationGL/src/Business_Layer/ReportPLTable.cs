/*
 * A flat row for a profit-and-loss report. Each instance holds one account's debit and credit
 * amounts and ids, plus its period and year-to-date totals and percents, each kept both as a
 * number and as display text. It also carries the report's header and footer values, copied onto
 * every row. The read-only properties compute their values from the stored fields on each read, so
 * they follow any later change to those fields.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    class ReportPLTable
    {
        public string reportName { get; set; }
        /// <summary>
        /// Kept as a float beside a separate text form; summationOrder returns this value, so rows
        /// order by account number.
        /// </summary>
        public float accountNumber { get; set; }
        public string accountNumberString { get; set; }
        public string accountName { get; set; }
        public string accountType { get; set; }
        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }
        public long idCOA { get; set; }
        public long idDept { get; set; }
        public float consolidateThru { get; set; }
        public DateTime? entryDate { get; set; }
        public string asOfDate { get; set; }
        public string fromToDate { get; set; }
        public string ytdDate { get; set; }
        public string businessName { get; set; }
        public string deptStr { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        /// <summary>
        /// Each total and percent has a string twin; setting one never updates the other, so
        /// callers must fill both.
        /// </summary>
        public decimal fromToAccountTotal { get; set; }
        public decimal fromToPercent { get; set; }
        public string fromToAccountTotalStr { get; set; }
        public string fromToPercentStr { get; set; }
        public decimal ytdAccountTotal { get; set; }
        public decimal ytdPercent { get; set; }
        public string ytdAccountTotalStr { get; set; }
        public string ytdPercentStr { get; set; }
        public string pageOptions { get; set; }
        public string dateAndTime { get; set; }
        public bool showPageCount { get; set; }
        /// <summary>
        /// A posting as the older income statement (frmReportPL) reads it: its period and year's
        /// amounts, its net amount (credits are negative), its date, its inventory amount and the
        /// order of its row in a group (the account number, so a sub-header's row comes before its
        /// accounts and its subtotal after them).
        /// </summary>
        public decimal amFromToNoSign { get { return fromToAccountTotal; } }
        public decimal amYTDNoSing { get { return ytdAccountTotal; } }
        /// <summary>
        /// amount and units return the same sum: a debit of 100 and a credit of -40 give 60 for
        /// both.
        /// </summary>
        public decimal amount { get { return debitAmount + creditAmount; } }
        /// <summary>
        /// Passes entryDate through unchanged, so it is null whenever no entry date was set.
        /// </summary>
        public DateTime? aeTimeStamp { get { return entryDate; } }
        public decimal units { get { return debitAmount + creditAmount; } }
        public float summationOrder { get { return accountNumber; } }


        /// <summary>
        /// Gives every string field an empty value and every number zero, so a fresh row has no
        /// null text; only entryDate starts as null.
        /// </summary>
        public ReportPLTable()
        {
            this.reportName = string.Empty;
            this.dateAndTime = string.Empty;
            this.accountName = string.Empty;
            this.accountNumber = 0;
            this.accountNumberString = string.Empty;
            this.accountType = string.Empty;
            this.creditAmount = 0;
            this.debitAmount = 0;
            this.idCOA = 0;
            this.idDept = 0;
            this.consolidateThru = 0;
            this.entryDate = null;
            this.asOfDate = string.Empty;
            this.fromToDate = string.Empty;
            this.ytdDate = string.Empty;
            this.businessName = string.Empty;
            this.deptStr = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;
            this.fromToPercent = 0;
            this.fromToAccountTotal = 0;
            this.fromToPercentStr = string.Empty;
            this.fromToAccountTotalStr = string.Empty;
            this.ytdPercent = 0;
            this.ytdAccountTotal = 0;
            this.ytdPercentStr = string.Empty;
            this.ytdAccountTotalStr = string.Empty;
            this.pageOptions = string.Empty;
            // Page counting is off unless a caller turns it on.
            this.showPageCount = false;
        }
    }
}
