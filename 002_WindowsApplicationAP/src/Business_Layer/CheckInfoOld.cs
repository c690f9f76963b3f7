/*
 * Holds one check payment against a vendor invoice as plain settable properties with no logic of
 * its own, so callers fill and read it directly.
 */
using Microsoft.VisualBasic;
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class CheckInfoOld
    {
        public string vendorID { get; set; }
        public string invoiceNumber { get; set; }
        public string checkNumber { get; set; }
        /// <summary>
        /// Nullable, so a check with no date yet stays null instead of taking a default DateTime.
        /// </summary>
        public DateTime? checkDate { get; set; }
        public string checkingID { get; set; }
        public DateTime? datePaid { get; set; }
        public decimal discount { get; set; }
        public decimal amountDue { get; set; }
        public decimal amountPaid { get; set; }
        public string postID { get; set; }
        public string glPostID { get; set; }
        public bool postedGL { get; set; }
        public DateTime? datePostedGL { get; set; }
        public string memo { get; set; }


        /// <summary>
        /// Strings start empty rather than null, so callers can compare or join them without null
        /// checks; amounts start at zero and postedGL at false.
        /// </summary>
        public CheckInfoOld()
        {
            vendorID = string.Empty;
            invoiceNumber = string.Empty;
            checkNumber = string.Empty;
            checkDate = null;
            checkingID = string.Empty;
            datePaid = null;
            discount = 0;
            amountDue = 0;
            amountPaid = 0;
            postID = string.Empty;
            glPostID = string.Empty;
            postedGL = false;
            datePostedGL = null;
            memo = string.Empty;
        }
    }
}
