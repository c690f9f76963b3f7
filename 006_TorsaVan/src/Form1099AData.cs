/*
 * Holds one 1099-A group as strings. The processor fills either the two totals or the detail date,
 * amounts, liability flag ("1"/"0") and first description line, leaving the other fields null.
 */
using System.Data.SqlClient;

namespace TorsaVan
{
    class Form1099AData
    {
        public string recordID;
        public string e1099A_TotalPrincipalBalanceDueAmt;
        public string e1099A_TotalFairMarketValueAmt;
        public string e1099A_DetailAbandonmentOrAcquisitionDt;
        public string e1099A_DetailPrincipalBalanceDueAmt;
        public string e1099A_DetailFairMarketValueAmt;
        public string e1099A_DetailPersonallyLiableInd;
        public string e1099A_DetailPropertyDesc1;
        public string e1099A_DetailPropertyDesc2;
        public string e1099A_DetailPropertyDesc3;
    }
}
