/*
 * Holds one Form 1099-SA result as plain strings. The processor fills the three Total fields for a
 * totals record and the Detail fields for a per-recipient record, each time in a fresh instance.
 */
namespace TorsaVan
{
    class Form1099SAData
    {
        public string e1099SA_TotalGrossDistributionAmt;
        public string e1099SA_TotalExcessContributionsEarningsAmt;
        public string e1099SA_TotalFMVOnDateOfDeathAmt;
        
        public string e1099SA_DetailGrossDistributionAmt;
        public string e1099SA_DetailExcessContributionsEarningsAmt;
        public string e1099SA_DetailForm1099SADistributionCd;
        public string e1099SA_DetailFMVOnDateOfDeathAmt;

        public string e1099SA_DetailHSAInd;
        public string e1099SA_DetailArcherMSAInd;
        public string e1099SA_DetailMAMSAInd;
        
       
    }

}
