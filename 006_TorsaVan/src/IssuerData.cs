/*
 * Carries one issuer's fields as public strings that stay null until set; Process1099Issuer fills
 * the TIN, name, address and phone fields.
 */
namespace TorsaVan
{
    using System.Runtime.CompilerServices;

    public class IssuerData
    {
        public string companyID;
        /// <summary>
        /// Process1099Issuer sets none of companyID, this indicator, the name-control fields,
        /// CFSFElectionInd, PATR_creditCd or EIN.
        /// </summary>
        public string IssuerForeignEntityInd;
        public string IssuerTIN;
        public string IssuerTINSubmittedTypeCd;
        public string IssuerPersonNameControlTxt;
        public string IssuerPersonFirstNameTxt;
        public string IssuerPersonMiddleNameTxt;
        public string IssuerPersonLastNameTxt;
        public string IssuerPersonSuffixNameTxt;
        public string IssuerBusinessNameControlTxt;
        public string IssuerBusinessNameLine1Txt;
        public string IssuerBusinessNameLine2Txt;
        public string IssuerAddressLine1Txt;
        public string IssuerAddressLine2Txt;
        public string IssuerCityNm;
        public string IssuerStateAbbreviationCd;
        public string IssuerZIPCd;
        public string IssuerPhoneNum;
        public string CFSFElectionInd;
        public string PATR_creditCd;
        public string EIN;
    }
}
