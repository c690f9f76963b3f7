/*
 * Holds one 1099-R's values as plain strings: filer-level totals, the detail fields for a single
 * recipient form, and two lists for per-state detail entries and per-state totals. Neither class
 * has methods or constructors, so every field starts null. Both lists must be created before
 * anything is added to them.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    class Form1099RRecord
    {
        /// <summary>
        /// Amounts, indicators, codes and dates are all kept as strings. Nothing in these classes
        /// parses or checks them, so formatting is left to whoever fills them in.
        /// </summary>
        public string e1099R_TotalFederalIncomeTaxWithheldAmt;
        public string e1099R_TotalGrossDistributionAmt;
        public string e1099R_TotalTaxableAmt;
        public string e1099R_TotalCapitalGainAmt;
        public string e1099R_TotalEmployeeContributionsAmt;
        public string e1099R_TotalNetUnrlzdSecuritiesApprcnAmt;
        public string e1099R_TotalOtherDistributionAmt;
        public string e1099R_TotalTotalEmployeeContributionsAmt;
        public string e1099R_TotalIRRAllocatedAmt;
        public string e1099R_TotalExcessContributionsEarningsAmt;
        public string e1099R_DetailGrossDistributionAmt;
        public string e1099R_DetailTaxableAmt;
        public string e1099R_DetailTxblAmountNotDeterminedInd;
        public string e1099R_DetailTotalDistributionInd;
        public string e1099R_DetailCapitalGainAmt;
        public string e1099R_DetailFederalIncomeTaxWithheldAmt;
        public string e1099R_DetailEmployeeContributionsAmt;
        public string e1099R_DetailNetUnrlzdSecuritiesApprcnAmt;
        public string e1099R_DetailForm1099RDistributionCd;
        public string e1099R_DetailIRASEPSIMPLEInd;
        public string e1099R_DetailOtherDistributionAmt;
        public string e1099R_DetailRcpntOthDistributionPct;
        public string e1099R_DetailRcpntTotalDistributionPct;
        public string e1099R_DetailTotalEmployeeContributionsAmt;
        public string e1099R_DetailIRRAllocatedAmt;
        public string e1099R_DetailDesignatedROTHAcctFirstYr;
        public string e1099R_DetailFATCAFilingRequirementInd;
        public string e1099R_DetailPaymentDt;
        public string e1099R_DetailTrumpAccountInd;
        public string e1099R_DetailExcessContributionsEarningsAmt;
        /// <summary>
        /// State detail reuses Form1099StateEntry, so 1099-R state rows share that type instead of
        /// having one of their own.
        /// </summary>
        public List<Form1099StateEntry> e1099R_StateDetailList;
        public List<StateTotalRecord> e1099R_StateTotalList;
    }

    /// <summary>
    /// Carries one state's abbreviation, a reported form count and that state's amount totals,
    /// again all as strings, so the count must be converted before any arithmetic.
    /// </summary>
    class StateTotalRecord
    {
        public string e1099R_StateTotalStateAbbreviationCd;
        public string e1099R_StateTotalTotalReportedRcpntFormCnt;
        public string e1099R_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099R_StateTotalStateTaxWithheldAmt;
        public string e1099R_StateTotalLocalTaxWithheldAmt;
        public string e1099R_StateTotalGrossDistributionAmt;
        public string e1099R_StateTotalTaxableAmt;
        public string e1099R_StateTotalCapitalGainAmt;
        public string e1099R_StateTotalEmployeeContributionsAmt;
        public string e1099R_StateTotalNetUnrlzdSecuritiesApprcnAmt;
        public string e1099R_StateTotalExcessContributionsEarningsAmt;
        public string e1099R_StateTotalOtherDistributionAmt;
        public string e1099R_StateTotalTotalEmployeeContributionsAmt;
        public string e1099R_StateTotalIRRAllocatedAmt;
    }
}
