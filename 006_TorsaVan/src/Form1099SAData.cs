/*
 * Carries one 1099-SA record as plain strings: three total-group amounts, plus the per-record
 * amounts, distribution code and three indicators that Form1099SAProcessor fills in.
 */
using System;

namespace TorsaVan
{
    class Form1099SAData
    {
        #region Total Group

        public String e1099SA_TotalGrossDistributionAmt;
        public String e1099SA_TotalExcessContributionsEarningsAmt;
        public String e1099SA_TotalFMVOnDateOfDeathAmt;
        #endregion


        #region Detail

        public String e1099SA_DetailGrossDistributionAmt ;
        public String e1099SA_DetailExcessContributionsEarningsAmt ;
        public String e1099SA_DetailForm1099SADistributionCd ;
        public String e1099SA_DetailFMVOnDateOfDeathAmt ;
        /// <summary>
        /// Form1099SAProcessor sets each of these three indicators to "X" when its source field is
        /// exactly "Y", and to an empty string otherwise.
        /// </summary>
        public String e1099SA_DetailHSAInd ;
        public String e1099SA_DetailArcherMSAInd ;
        public String e1099SA_DetailMAMSAInd ;
        #endregion


    }


}
