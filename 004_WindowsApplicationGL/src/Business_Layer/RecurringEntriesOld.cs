/*
 * Holds the header of a recurring entry: postID, an optional date, a check number, a decimal
 * total, vendor and journal identifiers and descriptions.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    class RecurringEntriesOld
    {
        public string postID { get; set; }
        public DateTime? date { get; set; }
        public string checkNumber { get; set; }
        public decimal totalAmount { get; set; }
        public string vendorID { get; set; }
        public string vendorItemDesc { get; set; }
        public string journalID { get; set; }
        public string additionalEntryDesc { get; set; }

        public RecurringEntriesOld()
        {
            postID = string.Empty;
            // date is nullable and starts null, so callers must handle a missing date, while the
            // string fields start empty instead of null.
            date = null;
            checkNumber = string.Empty;
            totalAmount = 0;
            vendorID = string.Empty;
            vendorItemDesc = string.Empty;
            journalID = string.Empty;
            additionalEntryDesc = string.Empty;
        }
    }
}
