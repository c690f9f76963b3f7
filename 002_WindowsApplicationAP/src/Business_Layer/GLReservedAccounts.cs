/*
 * Holds one record made of a string department key, seventeen float values and a long id, with no
 * behaviour beyond storing them. A new instance starts with an empty key and every number at zero,
 * so callers fill in only the fields they have.
 */
namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Has no access modifier, so it is internal and only code in the same assembly can use it.
    /// </summary>
    class GLReservedAccounts
    {
        public string DepartmentID { get; set; }
        public float CashInBank { get; set; }
        public float ARPrimary { get; set; }
        public float ARCreditCard { get; set; }
        public float AdjustmentsToAR { get; set; }
        public float InventoryPrimary { get; set; }
        public float BeginningInventory { get; set; }
        public float EndingInventory { get; set; }
        public float AP { get; set; }
        public float APDiscountsTaken { get; set; }
        public float SalesTaxPayable { get; set; }
        public float CustomerCredit { get; set; }
        public float DiscountsGivenOnSale { get; set; }
        public float FreightChargesCollected { get; set; }
        public float ARDefaultSalesAccount { get; set; }
        public float MiscIncome { get; set; }
        public float ARDepositOnSale { get; set; }
        public float ARCashCredit { get; set; }
        /// <summary>
        /// A separate long key, distinct from the string DepartmentID.
        /// </summary>
        public long id { get; set; }

        public GLReservedAccounts()
        {
            // Empty string rather than null, so reading DepartmentID on a fresh object never needs
            // a null check.
            this.DepartmentID = string.Empty;
            this.CashInBank = 0;
            this.ARPrimary = 0;
            this.ARCreditCard = 0;
            this.AdjustmentsToAR = 0;
            this.InventoryPrimary = 0;
            this.BeginningInventory = 0;
            this.EndingInventory = 0;
            this.AP = 0;
            this.APDiscountsTaken = 0;
            this.SalesTaxPayable = 0;
            this.CustomerCredit = 0;
            this.DiscountsGivenOnSale = 0;
            this.FreightChargesCollected = 0;
            this.ARDefaultSalesAccount = 0;
            this.MiscIncome = 0;
            this.ARDepositOnSale = 0;
            this.ARCashCredit = 0;
            this.id = 0;
        }
    }
}
