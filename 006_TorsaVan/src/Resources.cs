/*
 * Holds the text constants the record builders use as XML element names, plus the text of an empty
 * amount. The names fall into groups: state and total fields, indicators shared by the interest
 * and payment-card records, 1099-INT amounts, and 1099-K fields ending with one amount per month.
 * Some constants hold identical text, so they write the same element name.
 */
namespace TorsaVan
{
    /// <summary>
    /// The part's string resources: element names of the 1099-INT and 1099-K records and the
    /// amount text that stands for an empty box.
    /// </summary>
    static class Resources
    {
        /// <summary>
        /// Written with two decimal places, so it differs in form from the ten-digit zero strings
        /// that the form writers compare amounts against.
        /// </summary>
        internal const string no_value_amt = "0.00";

        /// <summary>
        /// Generic wrapper names for a recipient record and a totals group.
        /// </summary>
        internal const string strRecord = "Record";
        internal const string strTotalGrp = "TotalGrp";
        internal const string strStateTotal = "StateTotal";
        internal const string strStateCd = "StateAbbreviationCd";
        internal const string strStateTaxInfoGrp = "StateTaxInfoGrp";
        /// <summary>
        /// Holds the same text as strStateCd, so both constants produce a StateAbbreviationCd
        /// element. Changing one leaves the other as it is.
        /// </summary>
        internal const string strStateAssignedByPayerCd = "StateAbbreviationCd";
        internal const string strPayerStateTaxNum = "PayerStateTaxNum";
        internal const string strStatePayeridNum = "StateIdNum";
        internal const string strStateTaxWhldAmt = "StateTaxWithheldAmt";

        /// <summary>
        /// Indicator and withholding names shared by the interest and payment-card records.
        /// </summary>
        internal const string strSecondTINNoticeInd = "SecondTINNoticeInd";
        internal const string strFATCAFilingRequirementInd = "FATCAFilingRequirementInd";
        internal const string strFedIncTaxWhldAmt = "FederalIncomeTaxWithheldAmt";

        /// <summary>
        /// The 1099-INT names run from here to strTaxExBondCusipNum. Several constant names differ
        /// from the text they write; for example, strCntryOrUSTerritoryCd writes
        /// ForeignCountryOrUSPossessionCd.
        /// </summary>
        internal const string strRoutingTransitNum = "PayerRoutingTransitNum";
        internal const string strInterestIncAmt = "InterestIncomeAmt";
        internal const string strEarlyWithdrawalPenAmt = "EarlyWithdrawalPenaltyAmt";
        internal const string strUsSvgsBondTrsryObligIntAmt = "USSavingsBondsTreasObligIntAmt";
        internal const string strInvestmentExpenseAmt = "InvestmentExpenseAmt";
        internal const string strForeignTaxPaidAmt = "ForeignTaxesPaidAmt";
        internal const string strCntryOrUSTerritoryCd = "ForeignCountryOrUSPossessionCd";
        internal const string strTaxExemptIntAmt = "TaxExemptInterestAmt";
        internal const string strPrvActBondIntAmt = "SpcfdPrvtActyBondInterestAmt";
        internal const string strMarketDiscntAmt = "MarketDiscountAmt";
        internal const string strBondPremiumAmt = "BondPremiumAmt";
        internal const string strT_OBondPremiumAmt = "TreasuryObligBondPremiumAmt";
        internal const string strTaxExBondPremiumAmt = "TaxExemptBondPremiumAmt";
        internal const string strTaxExBondCusipNum = "TaxExemptTaxCreditBondCUSIPNum";

        /// <summary>
        /// The 1099-K names start here: indicators, the filer's name and phone, then amounts and
        /// codes.
        /// </summary>
        internal const string strPSEInd = "PSEInd";
        internal const string strEPFOrOtherThirdPartyInd = "EPFOrOtherThirdPartyInd";
        internal const string strPaymentCardInd = "PaymentCardInd";
        internal const string strThirdPartyNetworkInd = "ThirdPartyNetworkInd";
        internal const string strPSENm = "PSENm";
        internal const string strPSEPhoneNum = "PSEPhoneNum";
        internal const string strGrossAmt = "GrossAmt";
        internal const string strCardNotPresentTransAmt = "CardNotPresentTransAmt";
        internal const string strCashTipsAmt = "CashTipsAmt";
        /// <summary>
        /// strTreasuryTippedOccupationCd1 and Cd2 hold the same text, so both write the same
        /// element name.
        /// </summary>
        internal const string strTreasuryTippedOccupationCd1 = "TreasuryTippedOccupationCd";
        internal const string strTreasuryTippedOccupationCd2 = "TreasuryTippedOccupationCd";
        internal const string strMerchantCategoryCd = "MerchantCategoryCd";
        /// <summary>
        /// The text of this constant names a transaction count, not a yes/no value.
        /// </summary>
        internal const string strNoPaymentTransactions = "PaymentTransactionCnt";
        /// <summary>
        /// Twelve month constants follow in calendar order, January to December, one element name
        /// per month.
        /// </summary>
        internal const string strJanAmt = "JanuaryAmt";
        internal const string strFebAmt = "FebruaryAmt";
        internal const string strMarAmt = "MarchAmt";
        internal const string strAprAmt = "AprilAmt";
        internal const string strMayAmt = "MayAmt";
        internal const string strJunAmt = "JuneAmt";
        internal const string strJulAmt = "JulyAmt";
        internal const string strAugAmt = "AugustAmt";
        internal const string strSepAmt = "SeptemberAmt";
        internal const string strOctAmt = "OctoberAmt";
        internal const string strNovAmt = "NovemberAmt";
        internal const string strDecAmt = "DecemberAmt";
    }
}
