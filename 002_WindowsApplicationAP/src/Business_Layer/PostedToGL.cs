/*
 * Plain data holders for general-ledger posting rows, a report's date range and prepaid invoice
 * details, with no behaviour beyond default values. Each constructor sets every string to empty
 * and every nullable date to null, so text fields never start out null, while numbers and flags
 * start at zero and false.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class PostedToGL
    {
        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }
        public decimal amount { get; set; }
        public string description { get; set; }
        public string depts { get; set; }
        public DateTime? datePosted { get; set; }
        public long idAPLedger { get; set; }
        public long idLedger { get; set; }
        public long idAPPayments { get; set; }
        public bool credit { get; set; }
        public string checkNo { get; set; }
        /// <summary>
        /// These text forms of the accounts and amount are separate from the decimal fields above;
        /// nothing here converts between them, so callers must keep them in step.
        /// </summary>
        public string creditAccountStr { get; set; }
        public string debitAccountStr { get; set; }
        public string amountStr { get; set; }
        /// <summary>
        /// The start and end dates are independent nullable values; nothing here checks that start
        /// comes before end.
        /// </summary>
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        /// <summary>
        /// The three decimal amounts are not assigned here and so keep the decimal default of 0.
        /// </summary>
        public PostedToGL()
        {
            this.idLedger = 0;
            this.idAPLedger = 0;
            this.idAPPayments = 0;
            this.credit = false;
            this.description = "";
            this.depts = "";
            this.datePosted = null;
            this.checkNo = "";
            this.debitAccountStr = "";
            this.creditAccountStr = "";
            this.amountStr = "";
            this.startDate = null;
            this.endDate = null;
            this.businessName = "";
            this.preparedBy = "";
            this.closingStatement = "";
        }
    }

    public class PostedToGLReportOptions
    {
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        /// <summary>
        /// Both bounds start as null, which is also the default for a nullable DateTime, so the
        /// assignments only make that state explicit.
        /// </summary>
        public PostedToGLReportOptions()
        {
            startDate = null;
            endDate = null;
        }
    }
    class PrePaidInfoOld
    {
        public string vendorID { get; set; }
        public string vendorName { get; set; }
        public string invoiceNum { get; set; }
        public DateTime? entryDate { get; set; }
        public DateTime? invoiceDate { get; set; }
        public DateTime? dueDate { get; set; }
        public decimal balance { get; set; }
        public string itemDescription { get; set; }
        public string postID { get; set; }
        public string glPostID { get; set; }
        public bool paid { get; set; }
        public bool postedToGL { get; set; }
        public bool reccurring { get; set; }

        /// <summary>
        /// The balance starts at 0 and the paid, posted and recurring flags all start false.
        /// </summary>
        public PrePaidInfoOld()
        {
            this.vendorID = "";
            this.vendorName = "";
            this.invoiceNum = "";
            this.entryDate = null;
            this.invoiceDate = null;
            this.dueDate = null;
            this.balance = 0;
            this.itemDescription = "";
            this.postID = "";
            this.glPostID = "";
            this.paid = false;
            this.postedToGL = false;
            this.reccurring = false;
        }
    }
}
