/*
 * Builds the issuer record for one company from stored business and address data.
 * Process1099Issuer loads the business info through DataUtilities, uses its address id to load the
 * address, and fills the taxpayer id and either person-name or business-name fields. A non-empty
 * sole-proprietor SSN wins over the federal id; if both are exactly empty, no TIN or name field is
 * set. ZIP and phone text are then cleaned by removing label-string fragments looked up by number.
 * The constructor creates the helpers that this path calls.
 */
namespace TorsaVan
{
    using System;
    using System.Runtime.CompilerServices;

    internal class Issuer1099Processor
    {
        private DataUtilities dU;
        private IssuerData issuerData;
        private FormValidator validator;
        private PublicVariables pb;
        private WelsaNor.MainSecurityManager amdDal;
        private StringUtilities strUtilities;

        /// <summary>
        /// Delegates to DataUtilities, so the result is whatever its getBusinessInfo returns for
        /// compId; the object made first is replaced.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private BusinessInfo getBusinessInfo(string compId)
        {
            BusinessInfo returnBusinessInfo = new BusinessInfo();
            returnBusinessInfo = dU.getBusinessInfo(compId);

            return returnBusinessInfo;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public IssuerData Process1099Issuer(string compId)
        {
            IssuerData returnData = new IssuerData();

            BusinessInfo businessInfo = getBusinessInfo(compId);
            // The address lookup needs the business record's idAddressInfo, so business info must
            // be loaded first.
            AddressInfo addressInfo = dU.getAdrressInfo(businessInfo.idAddressInfo, compId);

            // Only an exactly empty SSN falls through; a null SSN passes this test and enters the
            // branch.
            if (businessInfo.SoleProprietorSSN != "")
            {
                // The TIN comes from SoleProprietorSSN, the value tested above.
                returnData.IssuerTIN = businessInfo.SoleProprietorSSN;
                // The type code is a label string picked by number, different from the one used
                // for the federal-id branch.
                returnData.IssuerTINSubmittedTypeCd = StringTable.LabelStrings.eHJNYN113(10054);
                returnData.IssuerPersonFirstNameTxt = validator.GetFirstName(businessInfo.OwnerName);
                // The middle name is set only when non-empty, so the field stays null otherwise;
                // the name is parsed twice.
                if (!String.IsNullOrEmpty(validator.GetMiddleName(businessInfo.OwnerName)))
                {
                    returnData.IssuerPersonMiddleNameTxt = validator.GetMiddleName(businessInfo.OwnerName);
                }
                returnData.IssuerPersonLastNameTxt = validator.GetLastName(businessInfo.OwnerName);
                if (!String.IsNullOrEmpty(validator.GetSuffixName(businessInfo.OwnerName)))
                {
                    returnData.IssuerPersonSuffixNameTxt = validator.GetSuffixName(businessInfo.OwnerName);
                }
            }
            else if (businessInfo.FederalId != "")
            {
                // This branch fills the business name instead of the person-name fields.
                returnData.IssuerTINSubmittedTypeCd = StringTable.LabelStrings.eHJNYN113(10086);
                // Every occurrence of label string 10114 is removed from the federal id before it
                // becomes the TIN.
                returnData.IssuerTIN = businessInfo.FederalId.Replace(StringTable.LabelStrings.eHJNYN113(10114), "");
                returnData.IssuerBusinessNameLine1Txt = businessInfo.BusinessName;
            }
            returnData.IssuerAddressLine1Txt = addressInfo.address1;
            if (addressInfo.address2 != "")
            {
                returnData.IssuerAddressLine2Txt = addressInfo.address2;
            }
            returnData.IssuerCityNm = addressInfo.city;
            returnData.IssuerStateAbbreviationCd = addressInfo.state;
            // Two label-string fragments are removed in turn, each at every occurrence.
            returnData.IssuerZIPCd = addressInfo.zip.Replace(StringTable.LabelStrings.eHJNYN113(10120), "");
            returnData.IssuerZIPCd = returnData.IssuerZIPCd.Replace(StringTable.LabelStrings.eHJNYN113(10126), "");
            returnData.IssuerPhoneNum = addressInfo.phone;
            // Leading spaces go first, then seven fragments are removed in order, and trailing
            // spaces are trimmed last, so spaces left at the end by removals are dropped too.
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.TrimStart(' ');
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10132), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10138), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10144), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10150), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10156), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10162), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.Replace(StringTable.LabelStrings.eHJNYN113(10168), "");
            returnData.IssuerPhoneNum = returnData.IssuerPhoneNum.TrimEnd(' ');

            return returnData;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public Issuer1099Processor()
        {
            // Each helper is created here, so Process1099Issuer can use dU and validator right
            // after construction.
            dU = new DataUtilities();
            issuerData = new IssuerData();
            validator = new FormValidator();
            pb = new PublicVariables();
            amdDal = new WelsaNor.MainSecurityManager();
            strUtilities = new StringUtilities();
        }
    }
}
