/*
 * Public record of transmitter details, all as strings: company ID, TCC, TIN and its type code,
 * foreign entity indicator, person and business names, business ID, address, and contact name,
 * email and phone.
 */
namespace TorsaVan
{
    public class _1099Transmitter
    {
        public string companyID;
        public string TCC;
        public string TIN;
        public string TINSubmittedTypeCd;
        public string ForeignEntityInd;
        public string PersonNm;
        public string BusinessName;
        public string BusinessID;
        public string AddressLine1Txt;
        public string AddressLine2Txt;
        public string CityNm;
        public string StateAbbreviationCd;
        public string ZIPCd;
        public string contactPersonNm;
        public string contactEmail;
        public string contactPhoneNum;
    }
}
