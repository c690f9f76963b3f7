/*
 * Holds one row of a budget comparative report, together with the report-wide header and footer
 * settings. Each row carries account identity, the entered period, raw debit and credit amounts,
 * and actual, actual-budget, year-to-date and year-to-date-budget figures. Most figures come as a
 * decimal and a string pair. The constructor gives every member a zero, empty, null or false start
 * value, and a few read-only properties derive values from the stored amounts.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    class ReportBudgetComparativeTable
    {
        /// <summary>
        /// Held as a float, so account numbers are compared and ordered as floating-point values,
        /// the same value that responseLine returns.
        /// </summary>
        public float accountNumber { get; set; }

        public string accountName { get; set; }

        public string accountType { get; set; }

        public float consolidateThru { get; set; }

        /// <summary>
        /// These stay null until a caller sets them; the string forms startDateStr and endDateStr
        /// are separate properties and are not derived from these.
        /// </summary>
        public DateTime? startDateEntered { get; set; }

        public DateTime? endDateEntered { get; set; }

        public DateTime? entryDate { get; set; }

        public decimal creditAmount { get; set; }

        public decimal debitAmount { get; set; }

        public long idChartOfAccounts { get; set; }

        public long idDept { get; set; }

        public string deptStr { get; set; }

        public string startDateStr { get; set; }

        public string endDateStr { get; set; }

        /// <summary>
        /// Each decimal figure and its Str twin are set independently: nothing in this class
        /// formats the decimal into the string, so a caller must update both.
        /// </summary>
        public decimal actualAmount { get; set; }

        public decimal actualPercentage { get; set; }

        public string actualAmountStr { get; set; }

        public string actualPercentageStr { get; set; }

        public decimal actualBudgetAmount { get; set; }

        public string actualBudgetAmountStr { get; set; }

        /// <summary>
        /// The variance amount and percentage are stored as given; this class does not compute them
        /// from actualAmount and actualBudgetAmount.
        /// </summary>
        public decimal actualBudgetVarianceAmount { get; set; }

        public decimal actualBudgetVariancePercentage { get; set; }

        public string actualBudgetVarianceAmountStr { get; set; }

        public string actualBudgetVariancePercentageStr { get; set; }

        /// <summary>
        /// The year-to-date group mirrors the actual group, with the same decimal and string
        /// pairing and the same lack of syncing between them.
        /// </summary>
        public decimal ytdAmount { get; set; }

        public decimal ytdPercentage { get; set; }

        public string ytdAmountStr { get; set; }

        public string ytdPercentageStr { get; set; }

        public decimal ytdBudgetAmount { get; set; }

        public string ytdBudgetAmountStr { get; set; }

        public decimal ytdBudgetVarianceAmount { get; set; }

        public decimal ytdBudgetVariancePercentage { get; set; }

        public string ytdBudgetVarianceAmountStr { get; set; }

        public string ytdBudgetVariancePercentageStr { get; set; }

        /// <summary>
        /// Report-level values are repeated on every row rather than kept in a separate header
        /// object.
        /// </summary>
        public string businessName { get; set; }

        public string preparedBy { get; set; }

        public string closingStatement { get; set; }

        public string pageOptions { get; set; }

        public string reportName { get; set; }

        public string dateAndTime { get; set; }

        public bool showPageCount { get; set; }


        /// <summary>
        /// Instantiate class 
        /// </summary>
        public ReportBudgetComparativeTable()
        {
            // Strings start empty rather than null, so readers can use them without null checks
            // unless a caller later assigns null.
            this.accountNumber = 0;
            this.accountName = string.Empty;
            this.accountType = string.Empty;
            this.consolidateThru = 0;
            // Null, not DateTime.MinValue, marks a date as not entered.
            this.startDateEntered = null;
            this.endDateEntered = null;
            this.entryDate = null;
            this.creditAmount = 0;
            this.debitAmount = 0;


            this.idChartOfAccounts = 0;
            this.idDept = 0;
            this.deptStr = string.Empty;
            this.startDateStr = string.Empty;
            this.endDateStr = string.Empty;


            this.actualAmount = 0;
            this.actualPercentage = 0;
            this.actualAmountStr = string.Empty;
            this.actualPercentageStr = string.Empty;


            this.actualBudgetAmount = 0;
            this.actualBudgetAmountStr = string.Empty;
            this.actualBudgetVarianceAmount = 0;
            this.actualBudgetVariancePercentage = 0;
            this.actualBudgetVarianceAmountStr = string.Empty;
            this.actualBudgetVariancePercentageStr = string.Empty;


            this.ytdAmount = 0;
            this.ytdPercentage = 0;
            this.ytdAmountStr = string.Empty;
            this.ytdPercentageStr = string.Empty;


            this.ytdBudgetAmount = 0;
            this.ytdBudgetAmountStr = string.Empty;
            this.ytdBudgetVarianceAmount = 0;
            this.ytdBudgetVariancePercentage = 0;
            this.ytdBudgetVarianceAmountStr = string.Empty;
            this.ytdBudgetVariancePercentageStr = string.Empty;


            this.businessName = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;
            this.pageOptions = string.Empty;
            this.reportName = string.Empty;
            this.dateAndTime = string.Empty;
            this.showPageCount = false;
        }

        /// <summary>
        /// A GL posting as the budget comparative report reads it: its kind (every posting counts
        /// as a transaction, 1) and its net amount.
        /// </summary>
        public int transType { get { return 1; } }
        /// <summary>
        /// Adds the two stored amounts with no sign change: debit 100 and credit -40 give 60, while
        /// debit 100 and credit 40 give 140.
        /// </summary>
        public decimal amount { get { return debitAmount + creditAmount; } }
        /// <summary>
        /// Computes exactly the same sum as amount, so the two always agree.
        /// </summary>
        public decimal glBalance { get { return debitAmount + creditAmount; } }
        /// <summary>The order the report keeps its rows in within a group: the account number.</summary>
        public float responseLine { get { return accountNumber; } }
        /// <summary>The posting's transaction code, as the older budget statement reads it (not stored: 0).</summary>
        public short transactionCode { get; set; }
    }
}
