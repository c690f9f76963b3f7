/*
 * Holds every Form 1099-PATR value as a string in one flat object, with field-name prefixes
 * marking three roles: issuer-wide totals, one recipient's details, and one state's totals.
 * _1099PATR fills the totals in one instance and the details in another. Each object therefore
 * uses only part of its fields, and the rest stay null unless other code sets them.
 */
namespace TorsaVan
{
    class _1099PATRdata
    {
        /// <summary>
        /// Totals hold decimal sums formatted by ToString, or blank text for credits that have no
        /// source.
        /// </summary>
        public string e1099PATR_TotalFederalIncomeTaxWithheldAmt;
        public string e1099PATR_TotalPatronageDividendsAmt;
        public string e1099PATR_TotalNonpatronageDistributionsAmt;
        public string e1099PATR_TotalPerUnitRetainAllocationsAmt;
        public string e1099PATR_TotalRedeemedNonqualifiedNoticesAmt;
        public string e1099PATR_TotalSection199AgDeductionAmt;
        public string e1099PATR_TotalSection199Ab7QualifiedPymtAmt;
        public string e1099PATR_TotalSection199AaQualifiedItemsAmt;
        public string e1099PATR_TotalSection199AaSSTBItemsAmt;
        public string e1099PATR_TotalInvestmentCreditAmt;
        public string e1099PATR_TotalWorkOpportunityCreditAmt;
        public string e1099PATR_TotalForm8844CreditAmt;
        public string e1099PATR_TotalForm8896CreditAmt;
        public string e1099PATR_TotalForm8941CreditAmt;
        public string e1099PATR_TotalForm8932CreditAmt;
        /// <summary>
        /// Although their names lack Total, these two are written as blanks by the totals method.
        /// </summary>
        public string e1099PATR_EPASulfurRegDeductionAmt;
        public string e1099PATR_Form8864CreditAmt;
        /// <summary>
        /// Detail amounts hold whatever the validator returns, and the indicators hold "X" or
        /// blank.
        /// </summary>
        public string e1099PATR_DetailSecondTINNoticeInd;
        public string e1099PATR_DetailPatronageDividendsAmt;
        public string e1099PATR_DetailNonpatronageDistributionsAmt;
        public string e1099PATR_DetailPerUnitRetainAllocationsAmt;
        public string e1099PATR_DetailFederalIncomeTaxWithheldAmt;
        public string e1099PATR_DetailRedeemedNonqualifiedNoticesAmt;
        public string e1099PATR_DetailSection199AgDeductionAmt;
        public string e1099PATR_DetailSection199Ab7QualifiedPymtAmt;
        public string e1099PATR_DetailSection199AaQualifiedItemsAmt;
        public string e1099PATR_DetailSection199AaSSTBItemsAmt;
        public string e1099PATR_DetailInvestmentCreditAmt;
        public string e1099PATR_DetailWorkOpportunityCreditAmt;
        public string e1099PATR_DetailForm8844CreditAmt;
        public string e1099PATR_DetailForm8896CreditAmt;
        public string e1099PATR_DetailForm8941CreditAmt;
        public string e1099PATR_DetailForm8932CreditAmt;
        public string e1099PATR_DetailEPASulfurRegDeductionAmt;
        public string e1099PATR_DetailForm8864CreditAmt;
        /// <summary>
        /// Set to "X" only when the row's Field14 is exactly "Cooperative", and to blank otherwise.
        /// </summary>
        public string e1099PATR_DetailSpecifiedCooperativeInd;
        /// <summary>
        /// State totals mirror the total amounts for a single state, plus the state code, a form
        /// count, and state and local withholding.
        /// </summary>
        public string e1099PATR_StateTotalStateAbbreviationCd;
        public string e1099PATR_StateTotalTotalReportedRcpntFormCnt;
        public string e1099PATR_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099PATR_StateTotalStateTaxWithheldAmt;
        public string e1099PATR_StateTotalLocalTaxWithheldAmt;
        public string e1099PATR_StateTotalPatronageDividendsAmt;
        public string e1099PATR_StateTotalNonpatronageDistributionsAmt;
        public string e1099PATR_StateTotalPerUnitRetainAllocationsAmt;
        public string e1099PATR_StateTotalRedeemedNonqualifiedNoticesAmt;
        public string e1099PATR_StateTotalSection199AgDeductionAmt;
        public string e1099PATR_StateTotalSection199Ab7QualifiedPymtAmt;
        public string e1099PATR_StateTotalSection199AaQualifiedItemsAmt;
        public string e1099PATR_StateTotalSection199AaSSTBItemsAmt;
        public string e1099PATR_StateTotalInvestmentCreditAmt;
        public string e1099PATR_StateTotalWorkOpportunityCreditAmt;
        public string e1099PATR_StateTotalForm8844CreditAmt;
        public string e1099PATR_StateTotalForm8896CreditAmt;
        public string e1099PATR_StateTotalForm8941CreditAmt;
        public string e1099PATR_StateTotalForm8932CreditAmt;
        public string e1099PATR_StateTotalEPASulfurRegDeductionAmt;
        public string e1099PATR_StateTotalForm8864CreditAmt;
    }
}
