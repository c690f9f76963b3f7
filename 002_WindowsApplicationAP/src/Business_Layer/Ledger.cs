/*
 * Carries one ledger entry as mutable properties: check and invoice details, vendor and journal
 * ids, entry, create and change dates, an entry type, posting and user ids, and a grouping id.
 * Only the constructor runs code, and it sets defaults so that no string starts null and every
 * optional date starts unset.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    public class Ledger
    {
        public string checkNumber
        {
            get;
            set;
        }

        public decimal totalAmount
        {
            get;
            set;
        }

        public string vendorItemDesc
        {
            get;
            set;
        }

        public string additionalEntryDesc
        {
            get;
            set;
        }

        public long id
        {
            get;
            set;
        }

        public DateTime? entryDate
        {
            get;
            set;
        }

        public long idVendor
        {
            get;
            set;
        }

        public long idJournal
        {
            get;
            set;
        }

        public string invoiceNumber
        {
            get;
            set;
        }

        public DateTime? invoiceDate
        {
            get;
            set;
        }

        public long idMainCheckRegister
        {
            get;
            set;
        }

        public short ledgerTypeEntries
        {
            get;
            set;
        }

        public long postID
        {
            get;
            set;
        }

        public DateTime? createDate
        {
            get;
            set;
        }

        public DateTime? changedDate
        {
            get;
            set;
        }

        /// <summary>
        /// userID is a short rather than a long like the other ids, so it holds values only up to
        /// 32767.
        /// </summary>
        public short userID
        {
            get;
            set;
        }

        public string fromModule
        {
            get;
            set;
        }

        public string vendorNameForSortingOnly
        {
            get;
            set;
        }

        public int groupID
        {
            get;
            set;
        }

        /// <summary>
        /// Every long id and both short fields start at zero, so a zero on a fresh instance means
        /// no value has been assigned yet.
        /// </summary>
        public Ledger()
        {
            this.checkNumber = string.Empty;
            this.totalAmount = Decimal.Zero;
            this.vendorItemDesc = string.Empty;
            this.additionalEntryDesc = string.Empty;
            this.id = 0L;
            this.entryDate = new DateTime?();
            this.idVendor = 0L;
            this.idJournal = 0L;
            this.invoiceNumber = string.Empty;
            this.invoiceDate = new DateTime?();
            this.idMainCheckRegister = 0L;
            this.ledgerTypeEntries = (short)0;
            this.postID = 0L;
            this.createDate = new DateTime?();
            this.changedDate = new DateTime?();
            this.userID = (short)0;
            this.fromModule = string.Empty;
            this.vendorNameForSortingOnly = string.Empty;
            // Unlike the other numeric fields, groupID defaults to -1 rather than 0, so a fresh
            // entry can be told apart from one assigned group zero.
            this.groupID = -1;
        }
    }
}
