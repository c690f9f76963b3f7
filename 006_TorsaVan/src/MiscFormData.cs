/*
 * Holds the values for one 1099-MISC filing as plain strings, with no logic of its own. The fields
 * fall into three groups, marked by their prefixes: totals across all forms, values for one
 * recipient's form, and totals for a state. Any formatting or validation of these values has to
 * happen in the code that fills or reads them.
 */
using System.Data.Linq;
using WelsaNor;
namespace TorsaVan
{
    /// <summary>
    /// Every field is a public string, so amounts, counts, indicators and codes all keep whatever
    /// text the filling code puts in, and an unset field stays null.
    /// </summary>
    class MiscFormData
    {

        /// <summary>
        /// The Total fields carry sums across all forms; each amount here has a matching Detail
        /// field and, for most of them, a matching StateTotal field.
        /// </summary>
        public string e1099MISC_TotalFederalIncomeTaxWithheldAmt;
        public string e1099MISC_TotalCashTipsAmt;
        public string e1099MISC_TotalRentAmt;
        public string e1099MISC_TotalRoyaltyAmt;
        public string e1099MISC_TotalOtherIncomeAmt;
        public string e1099MISC_TotalFishingBoatProceedsAmt;
        public string e1099MISC_TotalMedicalHealthCarePaymentsAmt;
        public string e1099MISC_TotalSubstitutePaymentsAmt;
        public string e1099MISC_TotalCropInsuranceProceedsAmt;
        public string e1099MISC_TotalAttorneyGrossProceedsPaidAmt;
        public string e1099MISC_TotalFishPurchasedForResaleAmt;
        public string e1099MISC_TotalSection409ADeferralsAmt;
        public string e1099MISC_TotalOvertimeCompensationAmt;
        public string e1099MISC_TotalNonqlfyDeferredCompensationAmt;

        /// <summary>
        /// The Detail fields describe a single recipient's form; the Ind fields are indicators
        /// rather than amounts and sit among the amount fields.
        /// </summary>
        public string e1099MISC_DetailSecondTINNoticeInd;
        public string e1099MISC_DetailFATCAFilingRequirementInd;
        public string e1099MISC_DetailRentAmt;
        public string e1099MISC_DetailRoyaltyAmt;
        public string e1099MISC_DetailOtherIncomeAmt;
        public string e1099MISC_DetailFederalIncomeTaxWithheldAmt;
        public string e1099MISC_DetailFishingBoatProceedsAmt;
        public string e1099MISC_DetailMedicalHealthCarePaymentsAmt;
        public string e1099MISC_DetailDirectSaleAboveThresholdInd;
        public string e1099MISC_DetailSubstitutePaymentsAmt;

        public string e1099MISC_DetailCropInsuranceProceedsAmt;
        public string e1099MISC_DetailAttorneyGrossProceedsPaidAmt;
        public string e1099MISC_DetailFishPurchasedForResaleAmt;
        public string e1099MISC_DetailSection409ADeferralsAmt;
        public string e1099MISC_DetailCashTipsAmt;
        public string e1099MISC_DetailTreasuryTippedOccupationCd;
        public string e1099MISC_DetailOvertimeCompensationAmt;
        public string e1099MISC_DetailNonqlfyDeferredCompensationAmt;

        /// <summary>
        /// The state block has two abbreviation fields, Cd1 and Cd2, and a form count that is
        /// stored as text like the amounts.
        /// </summary>
        public string e1099MISC_StateTotalStateAbbreviationCd1;
        public string e1099MISC_StateTotalStateAbbreviationCd2;
        public string e1099MISC_StateTotalTotalReportedRcpntFormCnt;
        public string e1099MISC_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099MISC_StateTotalLocalTaxWithheldAmt;
        public string e1099MISC_StateTotalRentAmt;
        public string e1099MISC_StateTotalRoyaltyAmt;
        public string e1099MISC_StateTotalOtherIncomeAmt;
        public string e1099MISC_StateTotalFishingBoatProceedsAmt;
        public string e1099MISC_StateTotalMedicalHealthCarePaymentsAmt;
        public string e1099MISC_StateTotalSubstitutePaymentsAmt;
        public string e1099MISC_StateTotalCropInsuranceProceedsAmt;
        public string e1099MISC_StateTotalAttorneyGrossProceedsPaidAmt;
        public string e1099MISC_StateTotalFishPurchasedForResaleAmt;
        public string e1099MISC_StateTotalSection409ADeferralsAmt;
        public string e1099MISC_StateTotalNonqlfyDeferredCompensationAmt;
    }
}
