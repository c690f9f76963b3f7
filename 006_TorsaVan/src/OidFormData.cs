/*
 * Holds a 1099-OID record's values as plain public strings in three groups: totals, per-record
 * detail and state totals. Every field starts as null until assigned. Form1099OidProcessor creates
 * a new instance for each call and fills either the total group or the detail group. Amounts are
 * kept as text, so results from the validator and the literal "G" fit the same fields.
 */
namespace TorsaVan
{
    class OidFormData
    {
        /// <summary>
        /// These ten totals line up one to one with the ten amount fields that Form1099OidProcessor
        /// sums or validates.
        /// </summary>
        public string e1099OID_TotalFederalIncomeTaxWithheldAmt;
        public string e1099OID_TotalOriginalIssueDiscountAmt;
        public string e1099OID_TotalOtherPeriodicInterestAmt;
        public string e1099OID_TotalEarlyWithdrawalPenaltyAmt;
        public string e1099OID_TotalMarketDiscountAmt;
        public string e1099OID_TotalAcquisitionPremiumAmt;
        public string e1099OID_TotalTreasuryObligationOIDAmt;
        public string e1099OID_TotalInvestmentExpenseAmt;
        public string e1099OID_TotalBondPremiumAmt;
        public string e1099OID_TotalTaxExemptOIDAmt;

        /// <summary>
        /// The two indicators hold "X", "" or "G", depending on which Form1099OidProcessor path
        /// filled them.
        /// </summary>
        public string e1099OID_DetailSecondTINNoticeInd;
        public string e1099OID_DetailFATCAFilingRequirementInd;
        public string e1099OID_DetailOriginalIssueDiscountAmt;
        public string e1099OID_DetailOtherPeriodicInterestAmt;
        public string e1099OID_DetailEarlyWithdrawalPenaltyAmt;
        public string e1099OID_DetailFederalIncomeTaxWithheldAmt;
        public string e1099OID_DetailMarketDiscountAmt;
        public string e1099OID_DetailAcquisitionPremiumAmt;
        /// <summary>
        /// Form1099OidProcessor writes the concatenated and trimmed text of Field7, Field8 and
        /// Field9 only to this field, not to Desc1 or Desc2.
        /// </summary>
        public string e1099OID_DetailCUSIPNumberOrObligationDesc;
		public string e1099OID_DetailCUSIPNumberOrObligationDesc1;
		public string e1099OID_DetailCUSIPNumberOrObligationDesc2;
		public string e1099OID_DetailTreasuryObligationOIDAmt;
        public string e1099OID_DetailInvestmentExpenseAmt;
        public string e1099OID_DetailBondPremiumAmt;
        public string e1099OID_DetailTaxExemptOIDAmt;

        /// <summary>
        /// The state total group adds a state abbreviation, a form count and state and local
        /// withholding to the same amounts used in the federal totals.
        /// </summary>
        public string e1099OID_StateTotalStateAbbreviationCd;
        public string e1099OID_StateTotalTotalReportedRcpntFormCnt;
        public string e1099OID_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099OID_StateTotalStateTaxWithheldAmt;
        public string e1099OID_StateTotalLocalTaxWithheldAmt;
        public string e1099OID_StateTotalOriginalIssueDiscountAmt;
        public string e1099OID_StateTotalOtherPeriodicInterestAmt;
        public string e1099OID_StateTotalEarlyWithdrawalPenaltyAmt;
        public string e1099OID_StateTotaMarketDiscountAmt;
        public string e1099OID_StateTotalAcquisitionPremiumAmt;
        public string e1099OID_StateTotalTreasuryObligationOIDAmt;
        public string e1099OID_StateTotalInvestmentExpenseAmt;
        public string e1099OID_StateTotalBondPremiumAmt;
        public string e1099OID_StateTotalTaxExemptOIDAmt;
    }
}
