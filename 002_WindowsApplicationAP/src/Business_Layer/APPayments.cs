/*
 * Holds one accounts-payable check payment: the vendor, the checking account, the amount, and the
 * debit account and department it is charged to, plus void, delete and general-ledger posting
 * flags. The constructor gives every property a known default, so text fields start empty rather
 * than null.
 */
using System;
using System.Windows.Forms;
using WELSANOR;
using System.Data.SqlClient;

namespace WindowsApplication_AP.Business_Layer
{
    public class APPayments
    {
        public APPayments()
        {
            id = 0;
            checkNumber = String.Empty;
            // Dates start as null rather than a default DateTime, so an unset check or posting
            // date stays distinct from a real one.
            checkDate = null;
            postedGL = false;
            datePostedGL = null;
            changedDate = null;
            createdDate = null;
            idLedger = 0;
            vendorName = String.Empty;
            checkingAccount = String.Empty;
            amtToPay = 0;
            idTemp = 0;
            checkVoid = false;
            vendorCreditOrAccountNumber = String.Empty;
            debitAccountNumber = String.Empty;
            debitAccountDescription = String.Empty;
            debitAmountPaid = 0;
            debitAmountPaidStr = String.Empty;
            deptId = String.Empty;
            checkDateString = String.Empty;
            deleteMe = false;
        }

        public long id { get; set; }
        public string checkNumber { get; set; }
        public DateTime? checkDate { get; set; }
        public bool postedGL { get; set; }
        public DateTime? datePostedGL { get; set; }
        public DateTime? changedDate { get; set; }
        public DateTime? createdDate { get; set; }
        public long? idLedger { get; set; }
        public string vendorName { get; set; }
        public string checkingAccount { get; set; }
        /// <summary>
        /// Money uses decimal, so amounts keep exact cents instead of binary rounding.
        /// </summary>
        public decimal amtToPay { get; set; }
        public long idTemp { get; set; }
        public bool checkVoid { get; set; }
        public bool deleteMe { get; set; }
        public string vendorCreditOrAccountNumber { get; set; }
        public string debitAccountNumber { get; set; }
        public string debitAccountDescription { get; set; }
        public decimal debitAmountPaid { get; set; }
        /// <summary>
        /// This class keeps no text field in step with its typed counterpart, such as
        /// debitAmountPaid or checkDate, so callers must set both themselves.
        /// </summary>
        public string debitAmountPaidStr { get; set; }
        public string deptId { get; set; }
        public string checkDateString { get; set; }
    }
}
