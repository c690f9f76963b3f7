/*
 * Holds the values for one record as public string fields in a Total group and a Detail group,
 * plus two lists of state rows. Nothing here parses, checks or computes anything, so callers
 * format each value as text and read it back the same way. The class has no constructor, so every
 * field, both lists included, starts as null until a caller assigns it.
 */
using System.Collections.Generic;

namespace TorsaVan {
    class PaymentCard1099Data {
        /// <summary>
        /// Every amount, count, code and flag is a string, so null, empty and non-numeric values
        /// pass through unchanged. Any check that the twelve monthly fields add up to the gross
        /// amount is left to callers.
        /// </summary>
        public string e1099K_TotalFederalIncomeTaxWithheldAmt;
        public string e1099K_TotalGrossAmt;
        public string e1099K_TotalCardNotPresentTransAmt;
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
        /// The Detail fields repeat many of the Total fields for a single record. Nothing links the
        /// two groups, so whoever fills them must keep them consistent.
        /// </summary>
        public string e1099K_DetailPSEInd;
        public string e1099K_DetailEPFOrOtherThirdPartyInd;
        public string e1099K_DetailPaymentCardInd;
        public string e1099K_DetailThirdPartyNetworkInd;
        public string e1099K_DetailPSENm;
        public string e1099K_DetailPSEPhoneNum;
        public string e1099K_DetailGrossAmt;
        public string e1099K_DetailCardNotPresentTransAmt;
        public string e1099K_DetailMerchantCategoryCd;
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
        public string e1099K_DetailTreasuryTippedOccupationCd1;
        public string e1099K_DetailTreasuryTippedOccupationCd2;
        public string e1099K_DetailSecondTINNoticeInd;
        /// <summary>
        /// The total list holds PaymentCardStateData items and the detail list holds
        /// Form1099StateEntry items, so the two lists can't be swapped. Each must be created before
        /// items are added.
        /// </summary>
        public List<PaymentCardStateData> e1099K_StateTotalList;
        public List<Form1099StateEntry> e1099K_StateDetailList;
    }
}
