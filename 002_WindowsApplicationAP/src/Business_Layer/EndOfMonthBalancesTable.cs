/*
 * Holds one balance row: an entry date, credit and debit amounts, and long identifiers for an
 * account and a department.
 */
using Microsoft.VisualBasic;
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class EndOfMonthBalancesTable
    {
        public DateTime? entryDate { get; set; }
        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }
        public long idCOA { get; set; }
        public long idDept { get; set; }




        /// <summary>
        /// A new row has a null date, and both amounts and both ids are zero until set.
        /// </summary>
        public EndOfMonthBalancesTable()
        {
            entryDate = null;
            creditAmount = 0;
            debitAmount = 0;
            idCOA = 0;
            idDept = 0;
        }

    }
}
