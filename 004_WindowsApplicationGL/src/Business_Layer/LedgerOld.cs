/*
 * Carries the header of one ledger posting in text-keyed form: post, journal and vendor
 * identifiers, a name, a date, a check number, a total amount, two descriptions and a payroll
 * flag.
 */
using System;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1Input;
using Microsoft.VisualBasic;
using System.Data.SqlClient;

namespace WindowsApplication_GL.Business_Layer
{
    class LedgerOld
    {
        public string postID { get; set; }
        public string name { get; set; }
        /// <summary>
        /// The date is nullable and starts as null, so code reading it must handle a header that
        /// has no date yet.
        /// </summary>
        public DateTime? date { get; set; }
        public string checkNumber { get; set; }
        public decimal totalAmount { get; set; }
        public string vendorID { get; set; }
        public string vendorItemDesc { get; set; }
        public string journalID { get; set; }
        public string additionalEntryDesc { get; set; }
        public bool payroll { get; set; }

        public LedgerOld()
        {
            postID = string.Empty;
            name = string.Empty;
            date = null;
            checkNumber = string.Empty;
            totalAmount = 0;
            vendorID = string.Empty;
            vendorItemDesc = string.Empty;
            journalID = string.Empty;
            additionalEntryDesc = string.Empty;
            payroll = false;
        }
    }
}
