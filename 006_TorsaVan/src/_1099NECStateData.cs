/*
 * Carries one state's 1099-NEC total figures as a plain holder of public string fields, with no
 * logic of its own.
 */
namespace TorsaVan
{
    class _1099NECStateData
    {
        public string e1099NEC_StateTotalStateAbbreviationCd;
        /// <summary>
        /// The form count is text like the amounts, and nothing here checks that it is numeric.
        /// </summary>
        public string e1099NEC_StateTotalTotalReportedRcpntFormCnt;
        public string e1099NEC_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099NEC_StateTotalStateTaxWithheldAmt;
        public string e1099NEC_StateTotalLocalTaxWithheldAmt;
        public string e1099NEC_StateTotalNonemployeeCompensationAmt;
        public string e1099NEC_StateTotalExcessParachutePaymentAmt;
        public string e1099NEC_StateTotalCashTipsAmt;
        public string e1099NEC_StateTotalOvertimeCompensationAmt;

    }
}
