/*
 * Holds one row of per-state values as public strings and is the item type of the state total
 * list. It has no constructor or logic, so every field starts as null.
 */
namespace TorsaVan {
    class PaymentCardStateData {
        /// <summary>
        /// Two state code fields let one row carry a pair of codes. Either may stay null, and
        /// nothing checks that they differ.
        /// </summary>
        public string e1099K_StateTotalStateAbbreviationCd1;
        public string e1099K_StateTotalStateAbbreviationCd2;
        /// <summary>
        /// The form count is stored as text like the amounts, so a count of 12 is held as "12" and
        /// the reader must parse it.
        /// </summary>
        public string e1099K_StateTotalReportedRcpntFormCnt;
        public string e1099K_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099K_StateTotalStateTaxWithheldAmt;
        public string e1099K_StateTotalLocalTaxWithheldAmt;
        public string e1099K_StateTotalGrossAmt;
        public string e1099K_StateTotalCardNotPresentTransAmt;
        public string e1099K_StateTotalCashTipsAmt;
        public string e1099K_StateTotalJanuaryAmt;
        public string e1099K_StateTotalFebruaryAmt;
        public string e1099K_StateTotalMarchAmt;
        public string e1099K_StateTotalAprilAmt;
        public string e1099K_StateTotalMayAmt;
        public string e1099K_StateTotalJuneAmt;
        public string e1099K_StateTotalJulyAmt;
        public string e1099K_StateTotalAugustAmt;
        public string e1099K_StateTotalSeptemberAmt;
        public string e1099K_StateTotalOctoberAmt;
        public string e1099K_StateTotalNovemberAmt;
        public string e1099K_StateTotalDecemberAmt;
    }
}
