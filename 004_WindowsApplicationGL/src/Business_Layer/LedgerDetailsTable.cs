/*
 * Carries one ledger detail line whose post, department, account and ledger references are numeric
 * ids, next to its amount and its credit and cleared flags.
 */
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1Input;
using Microsoft.VisualBasic;
using System.Data.SqlClient;

namespace WindowsApplication_GL.Business_Layer
{
    public class LedgerDetailsTable
    {
        public decimal amount { get; set; }
        public bool credit { get; set; }
        public bool cleared { get; set; }
        public long id { get; set; }
        public long idDepartment { get; set; }
        public long idAccount { get; set; }
        public long idLedger { get; set; }
        public long postID { get; set; }

        public LedgerDetailsTable()
        {
            amount = 0;
            // A new line defaults to a credit that is not cleared, with the amount and every id
            // left at zero.
            credit = true;
            cleared = false;
            id = 0;
            idDepartment = 0;
            idAccount = 0;
            idLedger = 0;
            postID = 0;
        }
    }
}
