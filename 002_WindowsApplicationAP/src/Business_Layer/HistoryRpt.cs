/*
 * Holds the values for one entry of a history report: vendor, invoice and check details, four
 * decimal amounts with separate string forms, a bold flag, report dates and footer text. It has no
 * logic, and the constructor only sets starting values.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class HistoryRpt
    {
        #region Variables

        /// <summary>
        /// The decimal amounts and their Str counterparts are set independently, and nothing here
        /// derives one from the other or keeps them in step.
        /// </summary>
        public decimal originalAmount { get; set; }
        public decimal paidAmount { get; set; }
        public decimal discountAmount { get; set; }
        public decimal balance { get; set; }

        public string vendorId { get; set; }
        public string vendorName { get; set; }
        public long idAPLedger { get; set; }

        public string vendorStr { get; set; }
        public string originalAmountStr { get; set; }
        public string paidAmountStr { get; set; }
        public string discountAmountStr { get; set; }
        public string balanceStr { get; set; }

        public bool headerBold { get; set; }

        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        public DateTime? invoiceDate { get; set; }
        public DateTime? checkDate { get; set; }

        public string invoiceNo { get; set; }
        public string checkNumber { get; set; }
        public DateTime? datePaid { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }

        #endregion

        #region Constructor
        public HistoryRpt()
        {
            // Zero, false and null repeat these types' defaults, but the strings start empty
            // instead of null, so a new instance holds no null strings.
            originalAmount = 0;
            paidAmount = 0;
            discountAmount = 0;
            balance = 0;

            headerBold = false;

            vendorStr = String.Empty;
            vendorId = string.Empty;
            vendorName = string.Empty;
            originalAmountStr = string.Empty;
            paidAmountStr = string.Empty;
            discountAmountStr = string.Empty;
            balanceStr = string.Empty;

            // A null date means none has been set.
            startDate = null;
            endDate = null;
            invoiceDate = null;
            invoiceNo = string.Empty;

            checkNumber = string.Empty;
            checkDate = null;
            datePaid = null;

            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;

            idAPLedger = 0;
        }
        #endregion
    }
}
