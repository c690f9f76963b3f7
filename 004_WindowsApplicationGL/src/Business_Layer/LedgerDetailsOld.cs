/*
 * Carries one ledger detail line keyed by text identifiers for the post and department, with an
 * amount, a credit flag and a cleared flag; a new instance starts empty, zero and false.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1Input;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace WindowsApplication_GL.Business_Layer
{
    class LedgerDetailsOld
    {
        public string postID { get; set; }
        public float accountID { get; set; }
        public decimal amount { get; set; }
        public bool credit { get; set; }
        public bool cleared { get; set; }
        public string departmentID { get; set; }

        public LedgerDetailsOld()
        {
            postID = string.Empty;
            accountID = 0;
            amount = 0;
            credit = false;
            cleared = false;
            departmentID = string.Empty;
        }
    }
}
