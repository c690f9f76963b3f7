/*
 * Holds one record of text values, split into totals and detail entries, as public fields with no
 * logic, so all parsing and checking happens in calling code.
 */
namespace TorsaVan
{
    /// <summary>
    /// Each field is a public string that starts as null, so amounts, counts and indicators stay
    /// exactly as text.
    /// </summary>
    internal class Form1099KData
    {
        #region DATA COLUMNS

        public string e1099K_TotalFederalIncomeTaxWithheldAmt;
        public string e1099K_TotalGrossAmt;
        public string e1099K_TotalCardNotPresentTransAmt;
        /// <summary>
        /// Twelve monthly fields follow, January to December; nothing checks that they sum to the
        /// gross total.
        /// </summary>
        public string e1099K_TotalJanuaryAmt;
        public string e1099K_TotalFebruaryAmt;
        public string e1099K_TotalMarchAmt;
        public string e1099K_TotalAprilAmt;
        public string e1099K_TotalMayAmt;
        public string e1099K_TotalJuneAmt;
        public string e1099K_TotalJulyAmt;
        public string e1099K_TotalAugustAmt;
        public string e1099K_TotalSeptemberAmt;
        public string e1099K_TotalOctoberAmt;
        public string e1099K_TotalNovemberAmt;
        public string e1099K_TotalDecemberAmt;
        public string e1099K_TotalCashTipsAmt;
        /// <summary>
        /// Detail fields repeat the Total amounts and add indicators, a name, a phone number and
        /// codes.
        /// </summary>
        public string e1099K_DetailPSEInd;
        public string e1099K_DetailEPFOrOtherThirdPartyInd;
        public string e1099K_DetailPaymentCardInd;
        public string e1099K_DetailThirdPartyNetworkInd;
        public string e1099K_DetailPSENm;
        public string e1099K_DetailPSEPhoneNum;
        public string e1099K_DetailSecondTINNoticeInd;
        public string e1099K_DetailGrossAmt;
        public string e1099K_DetailCardNotPresentTransAmt;
        public string e1099K_DetailMerchantCategoryCd;
        /// <summary>
        /// A count kept as text, such as the string 12, not as a number.
        /// </summary>
        public string e1099K_DetailPaymentTransactionCnt;
        public string e1099K_DetailFederalIncomeTaxWithheldAmt;
        public string e1099K_DetailJanuaryAmt;
        public string e1099K_DetailFebruaryAmt;
        public string e1099K_DetailMarchAmt;
        public string e1099K_DetailAprilAmt;
        public string e1099K_DetailMayAmt;
        public string e1099K_DetailJuneAmt;
        public string e1099K_DetailJulyAmt;
        public string e1099K_DetailAugustAmt;
        public string e1099K_DetailSeptemberAmt;
        public string e1099K_DetailOctoberAmt;
        public string e1099K_DetailNovemberAmt;
        public string e1099K_DetailDecemberAmt;
        public string e1099K_DetailCashTipsAmt;
        /// <summary>
        /// Like the indicator, name, phone and code fields above, this has no Total counterpart.
        /// </summary>
        public string e1099K_DetailTreasuryTippedOccupationCd;

        #endregion
    }
}
