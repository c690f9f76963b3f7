/*
 * Describes one row of a vendor history report. A row can carry vendor and date-range header
 * fields, an invoice with its posting flag and balance, a debit account line, a check payment, and
 * report footer text. It also holds string copies of the amounts ready for printing, the AP ledger
 * and payment ids the row came from, and a bold flag, so detail rows and styled rows share one
 * type.
 */
using System;
using System.Data.Linq;
using System.Data.SqlClient;
using System.Windows.Forms;
using WELSANOR.DataRepository;

namespace WindowsApplication_AP.Business_Layer
{
    class VendorHistoryRpt
    {               
        public string vendorId { get; set; }
        public string vendorName { get; set; }
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }

        public DateTime? invoiceDate { get; set; }
        public string invoiceNo { get; set; }
        /// <summary>
        /// The constructor sets this to Const.YES, and it does the same for apPaymentPostedToGL, so
        /// a row counts as posted until a caller sets otherwise.
        /// </summary>
        public string apLedgerPostedToGL { get; set; }
        public decimal invoiceBalance { get; set; }

        /// <summary>
        /// The account number is held as a float, while every amount is a decimal; debitAcctStr
        /// holds a text form of the account for display.
        /// </summary>
        public float debitAcct { get; set; }
        public string debitAcctName { get; set; }
        public string debitAcctStr { get; set; }
        public decimal debitAmount { get; set; }

        public DateTime? checkDate { get; set; }
        public string checkNo { get; set; }
        public string apPaymentPostedToGL { get; set; }
        public decimal amountPaid { get; set; }
        public decimal originalAmount { get; set; }

        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }

        /// <summary>
        /// These strings hold amounts already formatted for printing, and nothing in this class
        /// keeps them in step with the decimal fields.
        /// </summary>
        public string invoiceBalanceStr { get; set; }
        public string debitAmountStr { get; set; }
        public string amountPaidStr { get; set; }
        public string totalAmountPaidStr { get; set; }
        public string totalAmountDueStr { get; set; }

        public long idAPLedger { get; set; }
        public long idAPPayments { get; set; }
        public bool bold { get; set; }
                

        public VendorHistoryRpt()
        {
            vendorId = string.Empty;
            vendorName = string.Empty;
            startDate = null;
            endDate = null;
            invoiceDate = null;
            // Unlike the other strings, invoiceNo starts as null rather than empty, so code that
            // reads it must allow for null.
            invoiceNo = null;
            apLedgerPostedToGL = Const.YES;
            invoiceBalance = 0;
            debitAcct = 0;
            debitAcctName = string.Empty;
            debitAcctStr = string.Empty;
            debitAmount = 0;
            checkDate = null;
            checkNo = string.Empty;
            apPaymentPostedToGL = Const.YES;
            amountPaid = 0;
            originalAmount = 0;
            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            invoiceBalanceStr = string.Empty;
            debitAmountStr = string.Empty;
            amountPaidStr = string.Empty;
            totalAmountPaidStr = string.Empty;
            totalAmountDueStr = string.Empty;
            idAPLedger = 0;
            idAPPayments = 0;
            bold = false;
        }
    }
}
