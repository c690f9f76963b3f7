/*
 * Holds every 1099-INT value as a string, in three groups: group totals, vendor-level detail, and
 * per-state totals. Amounts are stored as text such as "0.00" or summed decimal strings, so
 * nothing here parses or checks them. The processor fills only the group-total or detail fields it
 * needs on each new instance, and every other field stays null.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    class Form1099IntRecord
    {
        /// <summary>
        /// Per-state detail entries. Nothing here creates this list, so it is null until a caller
        /// assigns one.
        /// </summary>
        public List<Form1099StateEntry> e1099INT_DetailState;
        /// <summary>
        /// State totals are kept as a list of this same record type, with one record per state
        /// using the StateTotal fields. It starts as null.
        /// </summary>
        public List<Form1099IntRecord> e1099INT_TotalState;
        //GRP Level Data 
        public string e1099INT_TotalInterestIncomeAmt;
        /// <summary>
        /// Every total is written either as a summed decimal string, as a validator result, or as
        /// "0.00" for flagged corrected filings.
        /// </summary>
        public string e1099INT_TotalEarlyWithdrawalPenaltyAmt;
        public string e1099INT_TotalUSSavingsBondsTreasObligIntAmt;
        public string e1099INT_TotalFederalIncomeTaxWithheldAmt;
        public string e1099INT_TotalInvestmentExpenseAmt;
        public string e1099INT_TotalForeignTaxesPaidAmt;
        public string e1099INT_TotalTaxExemptInterestAmt;
        public string e1099INT_TotalSpcfdPrvtActyBondInterestAmt;
        public string e1099INT_TotalMarketDiscountAmt;
        public string e1099INT_TotalBondPremiumAmt;       
        public string e1099INT_TotalTreasuryObligBondPremiumAmt;
        public string e1099INT_TotalTaxExemptBondPremiumAmt;
        //Vendor Level Data
        public string e1099INT_DetailSecondTINNoticeInd;       
        public string e1099INT_DetailFATCAFilingRequirementInd;
        /// <summary>
        /// The routing number is stored trimmed of spaces by the detail mappings, except in the
        /// zeroed corrected branch, which copies it raw.
        /// </summary>
        public string e1099INT_DetailPayerRoutingTransitNum;
        public string e1099INT_DetailInterestIncomeAmt;
        public string e1099INT_DetailEarlyWithdrawalPenaltyAmt;
        public string e1099INT_DetailUSSavingsBondsTreasObligIntAmt;
        public string e1099INT_DetailFederalIncomeTaxWithheldAmt;
        public string e1099INT_DetailInvestmentExpenseAmt;
        public string e1099INT_DetailForeignTaxesPaidAmt;
        /// <summary>
        /// This is the only detail value copied straight from the entry without validation in every
        /// path.
        /// </summary>
        public string e1099INT_DetailForeignCountryOrUSPossessionCd;
        public string e1099INT_DetailTaxExemptInterestAmt;
        public string e1099INT_DetailSpcfdPrvtActyBondInterestAmt;
        public string e1099INT_DetailMarketDiscountAmt;
        public string e1099INT_DetailBondPremiumAmt;
        public string e1099INT_DetailTreasuryObligBondPremiumAmt;
        public string e1099INT_DetailTaxExemptBondPremiumAmt;
        /// <summary>
        /// Only the first detail overload sets this field; the corrected overload leaves it null.
        /// </summary>
        public string e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum;
        //Total State and Total Reported All States
        public string e1099INT_StateTotalStateAbbreviationCd;
        /// <summary>
        /// The form count is kept as a string like every other field, so any arithmetic on it needs
        /// parsing first.
        /// </summary>
        public string e1099INT_StateTotalTotalReportedRcpntFormCnt;
        public string e1099INT_StateTotalStateTaxWithheldAmt;
        public string e1099INT_StateTotalLocalTaxWithheldAmt;
        public string e1099INT_StateTotalInterestIncomeAmt;
        public string e1099INT_StateTotalEarlyWithdrawalPenaltyAmt;
        public string e1099INT_StateTotalUSSavingsBondsTreasObligIntAmt;
        public string e1099INT_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099INT_StateTotalInvestmentExpenseAmt;
        public string e1099INT_StateTotalForeignTaxesPaidAmt;
        public string e1099INT_StateTotalTaxExemptInterestAmt;
        public string e1099INT_StateTotalSpcfdPrvtActyBondInterestAmt;
        public string e1099INT_StateTotalMarketDiscountAmt;
        public string e1099INT_StateTotalBondPremiumAmt;
        public string e1099INT_StateTotalTreasuryObligBondPremiumAmt;
        public string e1099INT_StateTotalTaxExemptBondPremiumAmt;
    }
}
