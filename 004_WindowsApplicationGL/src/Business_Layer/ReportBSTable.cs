/*
 * Holds one row of account data together with the parameters, totals and page options that go with
 * it, as plain auto-properties with no behaviour beyond the constructor. The constructor gives
 * every string an empty value, every number zero and the page-count flag false, so a fresh
 * instance has no null property and no stray amount.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class ReportBSTable
    {
        /// <summary>
        /// The account number is kept both as a float here and as text in accountNumberString;
        /// nothing in this class derives one from the other, so callers must set both.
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

        // For Parameters
        public string businessName { get; set; }
        public string asOfDate { get; set; }
        public string deptStr { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }

        // For the Totals
        public decimal col1AccountTotal { get; set; }
        public decimal col2AccountSubTotal { get; set; }
        public decimal col3AccountGeneralTotal { get; set; }
        public string col1AccountTotalStr { get; set; }
        public string col2AccountSubTotalStr { get; set; }
        public string col3AccountGeneralTotalStr { get; set; }



        public string pageOptions { get; set; }
        public string reportName { get; set; }
        public string dateAndTime { get; set; }
        /// <summary>
        /// Starts false in the constructor, so page counts stay off unless a caller turns them on.
        /// </summary>
        public bool showPageCount { get; set; }

        public ReportBSTable()
        {
            this.accountName = string.Empty;
            this.accountNumberString = string.Empty;
            this.accountNumber = 0;
            this.accountType = string.Empty;
            this.creditAmount = (decimal)0;
            this.debitAmount = (decimal)0;
            this.idCOA = 0;
            this.idDept = 0;
            this.asOfDate = string.Empty;
            this.businessName = string.Empty;
            this.deptStr = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;
            this.consolidateThru = 0;

            // Totals
            this.col1AccountTotal = (decimal)0;
            this.col2AccountSubTotal = (decimal)0;
            this.col3AccountGeneralTotal = (decimal)0;
            this.col1AccountTotalStr = string.Empty;
            this.col2AccountSubTotalStr = string.Empty;
            this.col3AccountGeneralTotalStr = string.Empty;

            // For Page Options
            this.pageOptions = string.Empty;
            this.reportName = string.Empty;
            this.dateAndTime = string.Empty;
            this.showPageCount = false;
        } // ReportBSTable()
    }
} // WindowsApplication_GL.Business_Layer
