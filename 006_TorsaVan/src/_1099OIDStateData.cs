/*
 * Holds one state's roll-up of OID amounts as text, with one object per state kept in the
 * state-totals list of _1099OIDdata. The state code, the recipient form count and each amount all
 * share this string form.
 */
namespace TorsaVan
{
    class _1099OIDStateData
    {
        public string e1099OID_StateTotalStateAbbreviationCd;
        /// <summary>
        /// The count is held as text like the amounts, and nothing here checks that it is numeric.
        /// </summary>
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
