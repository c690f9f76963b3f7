/*
 * Holds one 1099-R record's values as strings, ready for output. The Total fields carry amounts
 * that Form1099RProcessor either sums across forms or takes from a single form. The Detail fields
 * carry one form's converted amounts, indicator flags and percentages. Every member is a public
 * field with no logic, so any field the processor does not assign stays null.
 */
using System;

namespace TorsaVan
{
    class Form1099RData
    {
        /// <summary>
        /// Total amounts are plain decimal text such as "100.50", or "0" when the processor zeroes
        /// a flagged form.
        /// </summary>
        public String e1099R_TotalFederalIncomeTaxWithheldAmt;
        public String e1099R_TotalGrossDistributionAmt;
        public String e1099R_TotalTaxableAmt;
        public String e1099R_TotalCapitalGainAmt;
        public String e1099R_TotalEmployeeContributionsAmt;
        public String e1099R_TotalNetUnrlzdSecuritiesApprcnAmt;
        public String e1099R_TotalOtherDistributionAmt;
        public String e1099R_TotalTotalEmployeeContributionsAmt;
        public String e1099R_TotalIRRAllocatedAmt;
        public String e1099R_TotalExcessContributionsEarningsAmt;

        /// <summary>
        /// Detail indicators hold "X", "" or "0", percentages hold "P0" text such as "25%", and the
        /// payment date holds the validator's converted date or "".
        /// </summary>
        public String e1099R_DetailGrossDistributionAmt;
        public String e1099R_DetailTaxableAmt;
        public String e1099R_DetailTxblAmountNotDeterminedInd;
        public String e1099R_DetailTotalDistributionInd;
        public String e1099R_DetailCapitalGainAmt;
        public String e1099R_DetailFederalIncomeTaxWithheldAmt;
        public String e1099R_DetailEmployeeContributionsAmt;
        public String e1099R_DetailNetUnrlzdSecuritiesApprcnAmt;
        public String e1099R_DetailForm1099RDistributionCd;
        public String e1099R_DetailIRASEPSIMPLEInd;
        public String e1099R_DetailOtherDistributionAmt;
        public String e1099R_DetailRcpntOthDistributionPct;
        public String e1099R_DetailRcpntTotalDistributionPct;
        public String e1099R_DetailTotalEmployeeContributionsAmt;
        public String e1099R_DetailIRRAllocatedAmt;
        public String e1099R_DetailDesignatedROTHAcctFirstYr;
        public String e1099R_DetailFATCAFilingRequirementInd;
        public String e1099R_DetailPaymentDt;
        public String e1099R_DetailTrumpAccountInd;
        public String e1099R_DetailExcessContributionsEarningsAmt;
    }
}
