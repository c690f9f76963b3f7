/*
 * Holds one set of reserved account numbers for a department id, each stored as a float, plus a
 * long id; the constructor gives every field a starting value.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
   /// <summary>
   /// With no access modifier the class is internal, so only code in the same assembly can use it.
   /// </summary>
   class ReservedAccountsGLTable
    {
        public string DepartmentID { get; set; }
        /// <summary>
        /// As a float, an account number keeps about seven significant digits, so 12345678 would be
        /// stored as 12345678 but 123456789 would come back as 123456792.
        /// </summary>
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
        public long id { get; set; }


        /// <summary>
        /// DepartmentID starts as an empty string rather than null, so string members can be called
        /// on it without a null check.
        /// </summary>
        public ReservedAccountsGLTable()
        {
            DepartmentID = String.Empty;
            CashInBank = 0;
            ARPrimary = 0;
            ARCreditCard = 0;
            AdjustmentsToAR = 0;
            InventoryPrimary = 0;
            BeginningInventory = 0;
            EndingInventory = 0;
            AP = 0;
            APDiscountsTaken = 0;
            SalesTaxPayable = 0;
            CustomerCredit = 0;
            DiscountsGivenOnSale = 0;
            FreightChargesCollected = 0;
            ARDefaultSalesAccount = 0;
            MiscIncome = 0;
            ARDepositOnSale = 0;
            ARCashCredit = 0;
            id = 0;
        }

    }
}
