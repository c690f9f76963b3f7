/*
 * Carries the 1099-MISC values for a return as strings in two groups, totals and details, laid out
 * like _1099NECdata but with more amount kinds. State data sits in two lists. State totals are
 * held as _1099MISCStateData. Per-form state details are held as Form1099StateEntry, the same
 * entry type that the 1099-NEC detail code fills.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    class _1099MISCdata
    {
        /// <summary>
        /// Total group. Every field is text and stays null until it is assigned, so a reader must
        /// allow for null.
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
        /// Detail group for a single form, typed as strings like the totals.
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
        public string e1099MISC_DetailTreasuryTippedOccupationCd1;
        public string e1099MISC_DetailTreasuryTippedOccupationCd2;
        public string e1099MISC_DetailOvertimeCompensationAmt;
        public string e1099MISC_DetailNonqlfyDeferredCompensationAmt;
        /// <summary>
        /// Both lists start null, so the code that fills this object must create them before it
        /// adds entries.
        /// </summary>
        public List<_1099MISCStateData> e1099MISC_StateTotalList;
        public List<Form1099StateEntry> e1099MISC_StateDetailsList;
    }
}
