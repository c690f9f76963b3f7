/*
 * Holds one 1099-NEC result as strings for the methods of _1099NEC. The total methods fill only
 * the Total fields and e1099NEC_TotalState, and the detail methods fill only the Detail fields and
 * e1099NEC_StateDetailsList. Each list stays null unless the row's Field5 is non-empty.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    internal class _1099NECdata
    {
        public string e1099NEC_TotalFederalIncomeTaxWithheldAmt;
        public string e1099NEC_TotalNonemployeeCompensationAmt;
        public string e1099NEC_TotalExcessParachutePaymentAmt;
        public string e1099NEC_TotalCashTipsAmt;
        public string e1099NEC_TotalOvertimeCompensationAmt;

        public string e1099NEC_DetailSecondTINNoticeInd;
        public string e1099NEC_DetailNonemployeeCompensationAmt;
        public string e1099NEC_DetailDirectSaleAboveThresholdInd;
        public string e1099NEC_DetailExcessParachutePaymentAmt;
        public string e1099NEC_DetailFederalIncomeTaxWithheldAmt;
        public string e1099NEC_DetailCashTipsAmt;
        public string e1099NEC_DetailTreasuryTippedOccupationCd1;
        public string e1099NEC_DetailTreasuryTippedOccupationCd2;
        public string e1099NEC_DetailOvertimeCompensationAmt;
        public List<Form1099StateEntry> e1099NEC_StateDetailsList;
        public List<_1099NECStateData> e1099NEC_TotalState;
    }
}
