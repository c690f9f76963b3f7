/*
 * Holds one row of invoice data as mutable auto-properties with no behavior of its own: invoice
 * and vendor identifiers, dates, an amount kept both as a decimal and as a string, several text
 * fields, two flags and an optional date range. The constructor gives every property a starting
 * value, and only the nullable dates start empty.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    internal class InvoiceRpt
    {
        public string invoiceNumber
        {
            get;
            set;
        }

        public long idVendor
        {
            get;
            set;
        }

        public string vendorId
        {
            get;
            set;
        }

        public string vendorName
        {
            get;
            set;
        }

        /// <summary>
        /// Every date in this class is nullable, and null means no date was set; the constructor
        /// starts all five at null.
        /// </summary>
        public DateTime? invoiceDate
        {
            get;
            set;
        }

        public DateTime? dueDate
        {
            get;
            set;
        }

        public decimal amount
        {
            get;
            set;
        }

        /// <summary>
        /// Nothing in this class ties amountStr to amount, so each must be set on its own, and
        /// changing one leaves the other as it was.
        /// </summary>
        public string amountStr
        {
            get;
            set;
        }

        public string businessName
        {
            get;
            set;
        }

        public string preparedBy
        {
            get;
            set;
        }

        public string closingStatement
        {
            get;
            set;
        }

        public bool bold
        {
            get;
            set;
        }

        public long idAPLedger
        {
            get;
            set;
        }

        public bool paid
        {
            get;
            set;
        }

        public DateTime? asOfDate
        {
            get;
            set;
        }

        public DateTime? startDate
        {
            get;
            set;
        }

        public DateTime? endDate
        {
            get;
            set;
        }

        /// <summary>
        /// Strings start as empty strings rather than null, so callers can read them without a null
        /// check; numbers start at zero and flags at false.
        /// </summary>
        public InvoiceRpt()
        {
            this.invoiceNumber = string.Empty;
            this.idVendor = 0L;
            this.vendorId = string.Empty;
            this.vendorName = string.Empty;
            this.invoiceDate = new DateTime?();
            this.dueDate = new DateTime?();
            this.amount = Decimal.Zero;
            this.amountStr = string.Empty;
            this.businessName = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;
            this.bold = false;
            this.asOfDate = new DateTime?();
            this.idAPLedger = 0L;
            this.paid = false;
            this.startDate = new DateTime?();
            this.endDate = new DateTime?();
        }
    }
}
