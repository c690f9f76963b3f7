/*
 * Holds one set of 1099-MISC state total values as strings, including two state abbreviation
 * codes. Instances make up the e1099MISC_StateTotalList of _1099MISCdata. The fields have no logic
 * and no defaults, so each stays null until it is set.
 */
namespace TorsaVan
{
    class _1099MISCStateData
    {
        /// <summary>
        /// There are two abbreviation fields side by side, and nothing here links them or checks
        /// them.
        /// </summary>
        public string e1099MISC_StateTotalStateAbbreviationCd1;
        public string e1099MISC_StateTotalStateAbbreviationCd2;
        public string e1099MISC_StateTotalTotalReportedRcpntFormCnt;
        public string e1099MISC_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099MISC_StateTotalStateTaxWithheldAmt;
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
        public string e1099MISC_StateTotalCashTipsAmt;
        public string e1099MISC_StateTotalOvertimeCompensationAmt;
    }
}
