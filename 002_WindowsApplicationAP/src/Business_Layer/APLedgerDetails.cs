/*
 * Carries one ledger detail line: an amount posted to a chart-of-accounts entry and department,
 * flagged as credit or not, and tied to its parent ledger record and invoice number.
 */
namespace WindowsApplication_AP.Business_Layer
{
    class APLedgerDetails
    {
        public decimal amount { get; set; }
        public long id { get; set; }
        public long idChartOfAccounts { get; set; }
        public long idDept { get; set; }
        public bool credit { get; set; }
        public long idAPLedger { get; set; }
        public string invoiceNumber { get; set; }

        /// <summary>
        /// Zeroes every numeric field and uses an empty invoice number instead of null.
        /// </summary>
        public APLedgerDetails()
        {
            amount = 0;
            id = 0;
            idChartOfAccounts = 0;
            idDept = 0;
            credit = false;
            idAPLedger = 0;
            invoiceNumber = string.Empty;
        }
    }
}
