/*
 * Carries one checking account's values as plain settable properties, and its only code is the
 * constructor that gives them starting values.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// One checking account (a Main_CheckingAccounts row): bank, company and bank lines printed on
    /// checks, routing and account numbers, the last check number and the GL account it posts to.
    /// </summary>
    class MainCheckingAccountsTable
    {
        public string bankName { get; set; }
        public short checkFormatAP { get; set; }
        public short checkFormatPR { get; set; }
        public long lastCheckNumber { get; set; }
        public string compInfo1 { get; set; }
        public string compInfo2 { get; set; }
        public string compInfo3 { get; set; }
        public string compInfo4 { get; set; }
        public string compInfo5 { get; set; }
        public string bankInfo1 { get; set; }
        public string bankInfo2 { get; set; }
        public string bankInfo3 { get; set; }
        public string bankInfo4 { get; set; }
        public string bankInfo5 { get; set; }
        public string routingNumber { get; set; }
        public string accountNumber { get; set; }
        public long id { get; set; }
        public long idChartOfAccounts { get; set; }
        public string oldAccountID { get; set; }
        /// <summary>
        /// decimal keeps the balance exact in base ten, so cents add without rounding drift.
        /// </summary>
        public decimal accountBalance { get; set; }
        public short accountType { get; set; }
        public bool checkMICR { get; set; }
        public bool checkPrintDollarSign { get; set; }
        /// <summary>
        /// Nullable, so an unset date is null rather than DateTime.MinValue, and a reader must
        /// check HasValue before using Value, which throws on null.
        /// </summary>
        public DateTime? createDate { get; set; }
        public DateTime? changedDate { get; set; }
        public long glSignatureId { get; set; }
        public long glSpecialCheck { get; set; }

        /// <summary>
        /// Sets every string property to empty text, so reading one never yields null. Ids, counts,
        /// check formats, balance and flags keep their type defaults of 0 and false, and the two
        /// dates are set to null, which they already were.
        /// </summary>
        public MainCheckingAccountsTable()
        {
            bankName = string.Empty;
            compInfo1 = string.Empty;
            compInfo2 = string.Empty;
            compInfo3 = string.Empty;
            compInfo4 = string.Empty;
            compInfo5 = string.Empty;
            bankInfo1 = string.Empty;
            bankInfo2 = string.Empty;
            bankInfo3 = string.Empty;
            bankInfo4 = string.Empty;
            bankInfo5 = string.Empty;
            routingNumber = string.Empty;
            accountNumber = string.Empty;
            oldAccountID = string.Empty;
            createDate = null;
            changedDate = null;
        }
    }
}
