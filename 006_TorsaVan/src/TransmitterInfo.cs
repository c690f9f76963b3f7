/*
 * Carries one transmitter's identifiers, business name, address and contact details as public
 * string fields that callers fill directly; the empty constructor leaves them all null.
 */
namespace TorsaVan
{
    public class TransmitterInfo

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

        public TransmitterInfo()
	    {
            
	    }
    }
}
