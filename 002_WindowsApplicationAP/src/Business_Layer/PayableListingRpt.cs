/*
 * Describes one row of a payables listing report, carrying each money value both as a decimal and
 * as a preformatted string, plus ledger and payment ids. Report-wide text such as business name,
 * preparer, closing statement and the total strings sits on every row rather than in a separate
 * header object.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class PayableListingRpt
    {
        public string vendorId { get; set; }
        public string vendorName { get; set; }
        public DateTime? invoiceDate { get; set; }
        public DateTime? dueDate { get; set; }
        public decimal invoiceAmount { get; set; }
        public string invoiceNo { get; set; }
        public decimal amountPaid { get; set; }
        public decimal amountDiscount { get; set; }
        /// <summary>
        /// A float stores whole numbers exactly only up to 16,777,216, so an account number of
        /// 16,777,217 would read back as 16,777,216.
        /// </summary>
        public float debitAcct { get; set; }
        public string debitAcctStr { get; set; }
        public string debitAmountStr { get; set; }
        public string invoiceAmountStr { get; set; }
        public string amountPaidStr { get; set; }
        public string amountDiscountStr { get; set; }
        public long idAPLedger { get; set; }
        public long idAPPayments { get; set; }
        public bool bold { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public string totalInvoiceAmountStr { get; set; }
        public string totalPaidAmountStr { get; set; }
        public string totalDiscountAmountStr { get; set; }

        /// <summary>
        /// Every string property starts empty instead of null and both dates start null, so callers
        /// can concatenate or measure any string without a null check, while unset dates stay
        /// distinguishable from real ones.
        /// </summary>
        public PayableListingRpt()
        {
            vendorId = string.Empty;
            vendorName = string.Empty;
            invoiceDate = null;
            dueDate = null;
            debitAmountStr = string.Empty;
            invoiceAmount = 0m;
            invoiceNo = string.Empty;
            amountPaid = 0m;
            amountDiscount = 0m;
            debitAcct = 0f;
            debitAcctStr = string.Empty;
            invoiceAmountStr = string.Empty;
            amountPaidStr = string.Empty;
            amountDiscountStr = string.Empty;
            idAPLedger = 0;
            idAPPayments = 0;
            bold = false;
            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            totalDiscountAmountStr = string.Empty;
            totalInvoiceAmountStr = string.Empty;
            totalPaidAmountStr = string.Empty;
        }
    }
}
