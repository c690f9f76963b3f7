/*
 * Holds one ledger entry's amount, its credit and cleared flags and its numeric id fields; the
 * constructor sets every value to zero or false, so a new instance is usable before any field is
 * assigned.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    internal class LedgerDetails
    {
        public LedgerDetails()
        {
            amount = 0;
            credit = false;
            cleared = false;
            id = 0;
            idDepartment = 0;
            idAccount = 0;
            idLedger = 0;
            postID = 0;
        }

        public decimal amount { get; set; }
        public bool credit { get; set; }
        public bool cleared { get; set; }
        public Int64 id { get; set; }
        public Int64 idDepartment { get; set; }
        public Int64 idAccount { get; set; }
        public Int64 idLedger { get; set; }
        public Int64 postID { get; set; }
    }
}
