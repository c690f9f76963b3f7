/*
 * Holds one accounts-payable ledger entry as a plain data object: vendor identity, invoice number
 * and dates, balance and original amount, and flags for paid, posted to the general ledger and
 * recurring. It has no behavior beyond its constructor, which sets every property to a starting
 * value so that a new instance has no null strings.
 */
using System;
using WELSANOR;
using C1.Win.C1InputPanel;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_AP;

namespace WindowsApplication_AP.Business_Layer
{
    public class APLedger
    {
        public string vendorName { get; set; }
        public string vendorId { get; set; }
        public string invoiceNum { get; set; }
        /// <summary>
        /// Dates are nullable so an unset date stays null rather than becoming DateTime.MinValue.
        /// </summary>
        public DateTime? invoiceDate { get; set; }
        public DateTime? dueDate { get; set; }
        public decimal balance { get; set; }
        public string itemDescription { get; set; }
        public bool paid { get; set; }
        public bool postedToGL { get; set; }
        public bool reccurring { get; set; }
        public long id { get; set; }
        public DateTime? datePostedGL { get; set; }
        public string referenceNo { get; set; }
        public string orderedBy { get; set; }
        public string vendorItemDesc { get; set; }
        public DateTime? createdDate { get; set; }
        public DateTime? changedDate { get; set; }
        public DateTime? entryDate { get; set; }
        public long idVendor { get; set; }
        /// <summary>
        /// Nullable, but the constructor sets it to 0, so a new entry reads 0, not null.
        /// </summary>
        public long? idLedger { get; set; }
        public decimal originalAmount { get; set; }
        public float debitAccountNumber { get; set; }

        public int dueInDays { get; set; }

        /// <summary>
        /// Strings start empty, amounts and ids at zero, flags false, and every nullable date at
        /// null.
        /// </summary>
        public APLedger()
        {
            this.vendorName = string.Empty;
            this.vendorId = string.Empty;
            this.invoiceNum = string.Empty;
            this.invoiceDate = null;
            this.entryDate = null;
            this.dueDate = null;
            this.balance = 0;
            this.itemDescription = string.Empty;
            this.vendorItemDesc = string.Empty;
            this.paid = false;
            this.postedToGL = false;
            this.reccurring = false;
            this.id = 0;
            this.createdDate = null;
            this.changedDate = null;
            this.datePostedGL = null;
            this.idLedger = 0;
            this.idVendor = 0;
            this.originalAmount = 0;
            this.referenceNo = string.Empty;
            this.orderedBy = string.Empty;
            this.dueInDays = 0;
            this.debitAccountNumber = 0;
        }
    }
}
