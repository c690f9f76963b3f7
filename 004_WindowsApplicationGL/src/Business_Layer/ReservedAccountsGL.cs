/*
 * Data holders for general-ledger work: reserved account amounts for one department, one vendor
 * line with a credit flag and an account, and one row of a consolidated ledger entry. Each class
 * has only a parameterless constructor that puts every member into a known starting state (empty
 * strings, zeros, false or null), so callers need to set only the members they use.
 */
using System;
using System.Data.SqlClient;

namespace WindowsApplication_GL.Business_Layer
{
    class ReservedAccountsGLOld
    {
        string departmentID;
        /// <summary>
        /// These amounts are single-precision floats, while the vendor class uses double and the
        /// ledger row uses decimal, so moving values between them converts between those types.
        /// </summary>
        float cashInBank, aRPrimary, aRCreditCard, adjustmentsToAR, inventoryPrimary, beginningInventory, endingInventory,
            AP, aPDiscountsTaken, salesTaxPayable, customerCredit, discountsGivenOnSale, freightChargesCollected,
            aRDefaultSalesAccount, miscIncome, aRDepositOnSale, aRCashCredit;

        /// <summary>
        /// Each field starts at zero or empty rather than being left to the type defaults.
        /// </summary>
        public ReservedAccountsGLOld()
        {
            this.departmentID = string.Empty;
            this.cashInBank = 0.0f;
            this.aRPrimary = 0.0f;
            this.aRCreditCard = 0.0f;
            this.adjustmentsToAR = 0.0f;
            this.inventoryPrimary = 0.0f;
            this.beginningInventory = 0.0f;
            this.endingInventory = 0.0f;
            this.AP = 0.0f;
            this.aPDiscountsTaken = 0.0f;
            this.salesTaxPayable = 0.0f;
            this.customerCredit = 0.0f;
            this.discountsGivenOnSale = 0.0f;
            this.freightChargesCollected = 0.0f;
            this.aRDefaultSalesAccount = 0.0f;
            this.miscIncome = 0.0f;
            this.aRDepositOnSale = 0.0f;
            this.aRCashCredit = 0.0f;
        }
    }

    class VendorDetailsOld
    {
        public string departmentID { get; set; }
        public string vendorID { get; set; }
        public bool credit { get; set; }
        public string accountID { get; set; }
        /// <summary>
        /// A double amount, which can pick up binary rounding on cent values.
        /// </summary>
        public double amount { get; set; }

        public VendorDetailsOld()
        {
            this.departmentID = string.Empty;
            this.vendorID = string.Empty;
            this.credit = false;
            this.accountID = string.Empty;
            this.amount = 0.0;
        }
    }

    class LedgerConsolidateTable
    {
        public string checkNumber { get; set; }
        /// <summary>
        /// Decimal holds cent amounts exactly in base ten, so totals add up without binary
        /// rounding.
        /// </summary>
        public decimal totalAmount { get; set; }
        public string vendorItemDesc { get; set; }
        public string additionalEntryDesc { get; set; }
        public long id { get; set; }
        /// <summary>
        /// Nullable dates start as null, so an unset date stays distinct from any real date instead
        /// of defaulting to DateTime.MinValue.
        /// </summary>
        public DateTime? entryDate { get; set; }
        public long idVendor { get; set; }
        public long idJournal { get; set; }
        public string invoiceNumber { get; set; }
        public DateTime? invoiceDate { get; set; }
        public long idMainCheckRegister { get; set; }
        public short ledgerTypeEntries { get; set; }
        public long postID { get; set; }
        public DateTime? createDate { get; set; }
        public DateTime? changedDate { get; set; }
        public short userID { get; set; }
        public string fromModule { get; set; }
        public string vendorID { get; set; }

        public LedgerConsolidateTable()
        {
            this.checkNumber = string.Empty;
            // Convert.ToDecimal(0) gives decimal zero, the same value as 0m.
            this.totalAmount = Convert.ToDecimal(0);
            this.vendorItemDesc = string.Empty;
            this.additionalEntryDesc = string.Empty;
            this.id = 0;
            this.entryDate = null;
            this.idVendor = 0;
            this.idJournal = 0;
            this.invoiceNumber = string.Empty;
            this.invoiceDate = null;
            this.idMainCheckRegister = 0;
            this.ledgerTypeEntries = 0;
            this.fromModule = string.Empty;
            this.postID = 0;
            this.createDate = null;
            this.changedDate = null;
            this.userID = 0;
            this.vendorID = string.Empty;
        }
    }
}
