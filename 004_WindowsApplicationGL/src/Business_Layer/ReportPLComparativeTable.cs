/*
 * Holds one row of a comparative profit-and-loss report along with the report's header settings,
 * as a plain data object with no behaviour of its own. Each amount and percentage is kept twice,
 * as a decimal and as a separately set string, and nothing here converts one into the other. The
 * constructor gives every string an empty value, every number zero and every date null. The
 * read-only properties at the end only re-expose stored values under other names.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    public class ReportPLComparativeTable
    {
        public string   reportName                  { get; set; }
        /// <summary>
        /// A float holds whole numbers exactly only up to 16,777,216, so larger account numbers
        /// would be rounded when stored here.
        /// </summary>
        public float    accountNumber               { get; set; }
        public string   accountName                 { get; set; }
        public string   accountType                 { get; set; }
        public float    consolidateThru             { get; set; }
        /// <summary>
        /// Null stands for a date that was not entered; the constructor starts all three dates as
        /// null.
        /// </summary>
        public DateTime? startDateEntered           { get; set; }
        public DateTime? endDateEntered             { get; set; }
        public DateTime? entryDate                  { get; set; }
        public decimal  creditAmount                { get; set; }
        public decimal  debitAmount                 { get; set; }
        public long     idChartOfAccounts           { get; set; }
        public long     idDept                      { get; set; }
        public string   deptStr                     { get; set; }
        /// <summary>
        /// These date strings are independent of the nullable dates above and have to be set
        /// separately.
        /// </summary>
        public string   startDateStr                { get; set; }
        public string   endDateStr                  { get; set; }
        public string   endDatePriorYearToDateStr   { get; set; }
        public decimal  currPeriodAmt               { get; set; }
        public decimal  currPeriodPer               { get; set; }
        public decimal  priorYearCurrAmt            { get; set; }
        public decimal  priorYearCurrPer            { get; set; }
        public decimal  currDiffAmt                 { get; set; }
        public decimal  ytdAmt                      { get; set; }
        public decimal  ytdPer                      { get; set; }
        public decimal  priorYtdAmt                 { get; set; }
        public decimal  priorYtdPer                 { get; set; }
        public decimal  priorYtdDiffAmt             { get; set; }
        /// <summary>
        /// Each string here pairs with the decimal of the same stem, such as currPeriodAmtStr with
        /// currPeriodAmt; setting the decimal leaves its string unchanged.
        /// </summary>
        public string   currPeriodAmtStr            { get; set; }
        public string   currPeriodPerStr            { get; set; }

        public string   priorYearCurrAmtStr         { get; set; }
        public string   priorYearCurrPerStr         { get; set; }

        public string   currDiffAmtStr              { get; set; }
        public string   ytdAmtStr                   { get; set; }
        public string   ytdPerStr                   { get; set; }
        public string   priorYtdAmtStr              { get; set; }
        public string   priorYtdPerStr              { get; set; }
        public string   priorYtdDiffAmtStr          { get; set; }
        public string   businessName                { get; set; }
        public string   preparedBy                  { get; set; }
        public string   closingStatement            { get; set; }
        public string   pageOptions                 { get; set; }
        public string   dateAndTime                 { get; set; }
        public bool     showPageCount               { get; set; }
        

        /// <summary>
        /// Puts every field in an empty or zero state so that a new row's strings start non-null.
        /// acctRange gets its empty list from its own initializer instead, and accountGroupID keeps
        /// the default 0.
        /// </summary>
        public ReportPLComparativeTable()
        {
            reportName = string.Empty;
            accountNumber = 0;
            accountName = string.Empty;
            accountType = string.Empty;
            consolidateThru = 0;
            startDateEntered = null;
            endDateEntered = null;
            entryDate = null;
            creditAmount = 0;
            debitAmount = 0;
            idChartOfAccounts = 0;
            idDept = 0;
            deptStr = string.Empty;
            startDateStr = string.Empty;
            endDateStr = string.Empty;
            endDatePriorYearToDateStr = string.Empty;
            currPeriodAmt = 0;
            currPeriodPer = 0;
            priorYearCurrAmt = 0;
            priorYearCurrPer = 0;
            priorYearCurrAmtStr = string.Empty;
            priorYearCurrPerStr = string.Empty;
            currDiffAmt = 0;
            ytdAmt = 0;
            ytdPer = 0;
            priorYtdAmt = 0;
            priorYtdPer = 0;
            priorYtdDiffAmt = 0;
            currPeriodAmtStr = string.Empty;
            currPeriodPerStr = string.Empty;
            currDiffAmtStr = string.Empty;
            ytdAmtStr = string.Empty;
            ytdPerStr = string.Empty;
            priorYtdAmtStr = string.Empty;
            priorYtdPerStr = string.Empty;
            priorYtdDiffAmtStr = string.Empty;
            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            pageOptions = string.Empty;
            dateAndTime = string.Empty;
            showPageCount = false;
        }

        /// <summary>The net amount of a GL posting (debits positive, credits negative).</summary>
        public decimal amount { get { return debitAmount + creditAmount; } }
        /// <summary>
        /// Computes the same sum as amount: debitAmount 150 and creditAmount -40 give 110 for both.
        /// The two are written separately, so a change to one formula does not carry over to the
        /// other.
        /// </summary>
        public decimal balanceAmt { get { return debitAmount + creditAmount; } }
        /// <summary>
        /// The sub-group a row belongs to in the statement's sub-group layout; the readers leave
        /// it 0, so rows are listed without sub-groups.
        /// </summary>
        public long accountGroupID { get; set; }
        /// <summary>
        /// A row as the older comparative statement (frmReportPLComparative) reads it: its account
        /// and department, the accounts a consolidated row groups (not stored: empty), its
        /// differences, and its percentages, the same before and after a group's sign.
        /// </summary>
        public long accountIndex { get { return idChartOfAccounts; } }
        /// <summary>
        /// Like the other getters below, this reads the stored property on each call, so it follows
        /// later changes to idDept and cannot be set itself.
        /// </summary>
        public long divisionNumber { get { return idDept; } }
        /// <summary>
        /// Each instance gets its own empty list. The constructor leaves it alone, and the setter
        /// can replace it with another list or with null.
        /// </summary>
        public System.Collections.Generic.List<int> acctRange { get; set; } = new System.Collections.Generic.List<int>();
        public decimal currDiff { get { return currDiffAmt; } }
        public decimal priorYtdDiff { get { return priorYtdDiffAmt; } }
        public decimal before { get { return ytdPer; } }
        public decimal after { get { return ytdPer; } }
        /// <summary>
        /// Setting currPeriodPer, priorYearCurrPer or priorYtdPer moves both members of its pair
        /// together, since neither member has storage of its own.
        /// </summary>
        public decimal currPerBefore { get { return currPeriodPer; } }
        public decimal currPerAfter { get { return currPeriodPer; } }
        public decimal priorYearCurrPerBefore { get { return priorYearCurrPer; } }
        public decimal priorYearCurrPerAfter { get { return priorYearCurrPer; } }
        public decimal priorYtdPerBefore { get { return priorYtdPer; } }
        public decimal priorYtdPerAfter { get { return priorYtdPer; } }
    }
}
