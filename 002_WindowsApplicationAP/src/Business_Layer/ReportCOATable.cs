/*
 * Holds one chart-of-accounts line for a report, along with report-wide header text such as the
 * period, business name, preparer and closing statement. Four numeric fields each have a string
 * counterpart, so a row can carry both a raw value and its display text.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class ReportCOATable
    {
        public float accountNumber { get; set; }
        public string accountName { get; set; }
        public string accountType { get; set; }
        public float accountConsolidateThru { get; set; }
        public int accountCashFlow { get; set; }
        public string dept { get; set; }
        public decimal accountTotal { get; set; }
        public long idChartOfAccounts { get; set; }
        /// <summary>
        /// Nullable so a row can exist without an entry date.
        /// </summary>
        public DateTime? entryDateReal { get; set; }
        public string accountNumberStr { get; set; }
        public string accountConsolidateThruStr { get; set; }
        public string accountCashFlowStr { get; set; }
        public string accountTotalStr { get; set; }
        public string startDate { get; set; }
        public string endDate { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        /// <summary>
        /// Starts every string at String.Empty and every number at zero, so a row can be read or
        /// formatted before all fields are filled; entryDateReal is the only member left null.
        /// </summary>
        public ReportCOATable()
        {
            this.accountNumber = 0;
            this.accountType = String.Empty;
            this.accountConsolidateThru = 0;
            this.accountCashFlow = 0;
            this.idChartOfAccounts = 0;
            this.dept = String.Empty;
            this.accountName = String.Empty;
            this.entryDateReal = null;
            this.startDate = String.Empty;
            this.endDate = String.Empty;
            this.businessName = String.Empty;
            this.preparedBy = String.Empty;
            this.closingStatement = String.Empty;
            this.accountTotal = 0.0m;
            this.accountTotalStr = String.Empty;
            this.accountNumberStr = String.Empty;
            this.accountConsolidateThruStr = String.Empty;
            this.accountCashFlowStr = String.Empty;
        }
    }
}
