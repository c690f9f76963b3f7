/*
 * Carries the OID values for filing as plain strings in three groups: issuer-wide totals, one
 * recipient's detail amounts and flags, and two per-state lists. The generic-collections import
 * serves those two lists. No field is set or checked here, so whatever fills the object decides
 * every value.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    class _1099OIDdata
    {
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
        /// Detail fields describe a single recipient, and the indicators are kept as separate
        /// strings from the amounts.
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
        /// The CUSIP or obligation description spans this field and the two that follow it.
        /// </summary>
        public string e1099OID_DetailCUSIPNumberOrObligationDesc;
        public string e1099OID_DetailCUSIPNumberOrObligationDesc1;
        public string e1099OID_DetailCUSIPNumberOrObligationDesc2;
        public string e1099OID_DetailTreasuryObligationOIDAmt;
        public string e1099OID_DetailInvestmentExpenseAmt;
        public string e1099OID_DetailBondPremiumAmt;
        public string e1099OID_DetailTaxExemptOIDAmt;
        /// <summary>
        /// Per-recipient state details use the shared Form1099StateEntry shape, while state totals
        /// use the OID-specific type.
        /// </summary>
        public List<Form1099StateEntry> e1099OID_StateDetailsList;
        /// <summary>
        /// Both lists start null, so callers must create them before adding entries.
        /// </summary>
        public List<_1099OIDStateData> e1099OID_StateTotalList;
    }
}
