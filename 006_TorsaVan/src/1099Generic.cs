/*
 * Turns stored vendor and employee records into the recipient part of 1099 e-file data, and checks
 * them along the way. ProcessGenericData fills a new GenericFormData, setting only its Detail
 * recipient fields. It takes one of two paths. A payroll record reads an employee and that
 * employee's address. A regular record reads a vendor and that vendor's address. The overload that
 * takes an error list adds ErrorUtilities entries to the caller's list instead of throwing, and
 * for vendors it first runs validateVendor. That method decrypts the vendor's federal ID in place,
 * and the code after it relies on that. The dash count of the decrypted ID decides whether the
 * recipient is filed as a person with an SSN or as a business with an EIN.
 */
using WelsaNor;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
namespace TorsaVan
{
    /// <summary>
    /// Flat string record for one 1099 submission: issuer, vendor, agent and contact header fields,
    /// then Detail fields for a single recipient. ProcessGenericData below sets only the Detail
    /// recipient fields. All values are kept as text, so counts and indicators are strings too.
    /// </summary>
    public class GenericFormData
    {
        /// <summary>
        /// The header fields from here up to TotalReportedRcpntFormCnt are not written by the
        /// processor shown; they stay null unless other code fills them.
        /// </summary>
        public string VendorForeignEntityInd;
        public string VendoBusinessNameLine1Txt;
        public string VendorBusinessNameLine2Txt;
        public string VendorAddressLine1Txt;
        public string VendorAddressLine2Txt;
        public string VendorCityNm;
        public string VendorStateAbbreviationCd;
        public string VendorZIPCd;
        public string VendorContactPersonNm;
        public string VendorContactEmailAddressTxt;
        public string VendorContactPhoneNum;
        public string TotalIssuerFormCnt;
        public string TotalRecipientFormCnt;
        public string PaperSubmissionInd;
        public string MediaSourceCd;
        public string SubmissionChannelCd;
        public string ParentFormTypeCd;
        public string AgentForeignEntityInd;
        public string AgentTIN;
        public string AgentTINSubmittedTypeCd;
        public string AgentPersonNm;
        public string AgentAddressLine1Txt;
        public string AgentAddressLine2Txt;
        public string AgentCityNm;
        public string AgentStateAbbreviationCd;
        public string AgentZIPCd;
        public string ContactForeignEntityInd;
        public string ContactTIN;
        public string ContactTINSubmittedTypeCd;
        public string ContactBusinessNameControlTxt;
        public string ContactBusinessNameLine1Txt;
        public string ContactBusinessNameLine2Txt;
        public string ContactAddressLine1;
        public string ContactCityNm;
        public string ContactStateAbbreviationCd;
        public string ContactZIPCd;
        public string ContactPhoneNum;
        public string ContactPersonContactPersonNm;
        public string ContactPersonPhoneNum;
        public string ContactPersonEmailAddressTxt;
        public string ContactPersonFaxNum;
        public string TotalReportedRcpntFormCnt;
        //detail data
        public string DetailTaxYr;
        public string DetailRecordId;
        public string DetailIssuerOfficeCd;
        public string DetailVoidInd;
        public string DetailCorrectedInd;
        public string DetailPrevSubmittedUniqueRecordId;
        public string DetailPrevSubmitted;
        public string DetailPrevSubmittedPersonFirstNm;
        public string DetailPrevSubmittedPersonMiddleNm;
        public string DetailPrevSubmittedPersonSuffxNm;
        public string DetailPrevSubmittedBusinessNameLineTxt1;
        public string DetailPrevSubmittedBusinessNameLineTxt2;
        public string DetailRecepientTIN;
        public string DetailRecepientTINSubmittedTypeCD;
        public string DetailRecepientPersonNameControlTxt;
        public string DetailRecepientPersonFirstNm;
        public string DetailRecepientPersonMiddleNm;
        public string DetailRecepientPersonLastNm;
        public string DetailRecepientPersonSuffxNm;
        public string DetailRecepientBusinessControlTx;
        public string DetailRecepientBusinessNameLineTxt1;
        public string DetailRecepientBusinessNameLineTxt2;
        public string DetailRecepientAdditionalRecepientTxt;
        public string DetailRecepientAddressLine1;
        public string DetailRecepientAddressLine2;
        public string DetailRecepientCityNm;
        public string DetailRecepientStateAbbreviationCd;
        public string DetailRecepientZIPCd;
        public string DetailRecipientAccountNum;
    }
    /// <summary>
    /// String-typed 1099-DIV amounts at three levels, marked by name prefix: Total for all
    /// recipients, Detail for one recipient, and StateTotal for one state.
    /// </summary>
    class DivFormData
    {
        /// <summary>
        /// Per-state entries attached to a single recipient's detail record.
        /// </summary>
        public List<Form1099StateEntry> e1099DIVDetailStateList;
        /// <summary>
        /// Per-state totals, held as nested DivFormData objects whose StateTotal fields carry the
        /// values.
        /// </summary>
        public List<DivFormData> e1099DIVTotalStateList;
        public string e1099DIV_TotalFederalIncomeTaxWithheldAmt;
        public string e1099DIV_TotalTotalOrdinaryDividendsAmt;
        public string e1099DIV_TotalQualifiedDividendsAmt;
        public string e1099DIV_TotalTotalCapitalDistributionsAmt;
        public string e1099DIV_TotalUnrecapturedSection1250GainAmt;
        public string e1099DIV_TotalCapitalGainSect1202Amt;
        public string e1099DIV_TotalCollectibles28PercentGainAmt;
        public string e1099DIV_TotalSection897OrdinaryDividendsAmt;
        public string e1099DIV_TotalSection897CapitalGainAmt;
        public string e1099DIV_TotalNondividendDistributionsAmt;
        public string e1099DIV_TotalSection199ADividendsAmt;
        public string e1099DIV_TotalInvestmentExpenseAmt;
        public string e1099DIV_TotalForeignTaxesPaidAmt;
        public string e1099DIV_TotalCashLiquidationDistriAmt;
        public string e1099DIV_TotalNoncashLiquidationDistriAmt;
        public string e1099DIV_TotalExemptInterestDividendsAmt;
        public string e1099DIV_TotalPrivateActivityBondIntDivAmt;
        public string e1099DIV_DetailFATCAFilingRequirementInd;
        public string e1099DIV_DetailSecondTINNoticeInd;
        public string e1099DIV_DetailTotalOrdinaryDividendsAmt;
        public string e1099DIV_DetailQualifiedDividendsAmt;
        public string e1099DIV_DetailTotalCapitalDistributionsAmt;
        public string e1099DIV_DetailUnrecapturedSection1250GainAmt;
        public string e1099DIV_DetailCapitalGainSect1202Amt;
        public string e1099DIV_DetailCollectibles28PercentGainAmt;
        public string e1099DIV_DetailSection897OrdinaryDividendsAmt;
        public string e1099DIV_DetailSection897CapitalGainAmt;
        public string e1099DIV_DetailNondividendDistributionsAmt;
        public string e1099DIV_DetailFederalIncomeTaxWithheldAmt;
        public string e1099DIV_DetailSection199ADividendsAmt;
        public string e1099DIV_DetailInvestmentExpenseAmt;
        public string e1099DIV_DetailForeignTaxesPaidAmt;
        public string e1099DIV_DetailForeignCountryOrUSPossessionCd;
        public string e1099DIV_DetailCashLiquidationDistriAmt;
        public string e1099DIV_DetailNoncashLiquidationDistriAmt;
        public string e1099DIV_DetailExemptInterestDividendsAmt;
        public string e1099DIV_DetailPrivateActivityBondIntDivAmt;
        public string e1099DIV_StateTotalStateAbbreviationCd;
        public string e1099DIV_StateTotalTotalReportedRcpntFormCnt;
        public string e1099DIV_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099DIV_StateTotalStateTaxWithheldAmt;
        public string e1099DIV_StateTotalLocalTaxWithheldAmt;
        public string e1099DIV_StateTotalTotalOrdinaryDividendsAmt;
        public string e1099DIV_StateTotalQualifiedDividendsAmt;
        public string e1099DIV_StateTotalTotalCapitalDistributionsAmt;
        public string e1099DIV_StateTotalUnrecapturedSection1250GainAmt;
        public string e1099DIV_StateTotalCapitalGainSect1202Amt;
        public string e1099DIV_StateTotalCollectibles28PercentGainAmt;
        public string e1099DIV_StateTotalSection897OrdinaryDividendsAmt;
        public string e1099DIV_StateTotalSection897CapitalGainAmt;
        public string e1099DIV_StateTotalNondividendDistributionsAmt;
        public string e1099DIV_StateTotalSection199ADividendsAmt;
        public string e1099DIV_StateTotalStatenvestmentExpenseAmt;
        public string e1099DIV_StateTotalForeignTaxesPaidAmt;
        public string e1099DIV_StateTotalCashLiquidationDistriAmt;
        public string e1099DIV_StateTotalNoncashLiquidationDistriAmt;
        public string e1099DIV_StateTotalExemptInterestDividendsAmt;
        public string e1099DIV_StateTotalPrivateActivityBondIntDivAmt;
    }
    /// <summary>
    /// Pairs a company id and name with a list of strings.
    /// </summary>
    public class _1099grid
    {
        public string companyId;
        public string companyName;
        public List<string> list1099 = new List<string>();
    }

    /// <summary>
    /// Builds recipient data for 1099 forms, using DataUtilities to read records,
    /// MainSecurityManager to decrypt stored IDs, StringUtilities to filter characters and
    /// FormValidator to split names and format ZIP codes.
    /// </summary>
    class GenericFormProcessor
    {
        private string tax_Year = "";
        public Form1099AData data = new Form1099AData();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        /// <summary>
        /// Used only for StringDecrypt, always called with pb.flipFlop as its second argument.
        /// </summary>
        private WelsaNor.MainSecurityManager amdDal = new WelsaNor.MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private MicrosoftAccess ma = new MicrosoftAccess();
        private DataUtilities dU = new DataUtilities();
        /// <summary>
        /// replaceCharacter is applied to names, addresses and cities before they are stored,
        /// according to the comments below, to drop characters the FIRE e-file format rejects.
        /// </summary>
        private StringUtilities strUtilities = new StringUtilities();
        private FormValidator validator = new FormValidator();

        // Helper method to check if a string contains more than one dash
        private bool HasMoreThanOneDash(string s)
        {
            // Counts '-' characters. For example, "123-45-6789" has 2 and returns true, while
            // "12-3456789" has 1 and returns false. The two-dash form is treated as an SSN, the
            // one-dash or no-dash form as an EIN.
            return s.Count(c => c == '-') > 1;
        }

        /// <summary>
        /// Static copy of HasMoreThanOneDash with the same result for the same input. It is used by
        /// the first ProcessGenericData overload.
        /// </summary>
        internal static bool HasMultipleDashes(string s)
        {
            return s.Count(c => c == '-') > 1;
        }

        /// <summary>
        /// Version without validation. It fills the recipient fields even when values are empty or
        /// badly formed and reports nothing back.
        /// </summary>
        public GenericFormData ProcessGenericData(string companyID, Main1099 current1099)
        {
            // These placeholders are replaced by the lookups in whichever branch runs.
            Vendor recipient = new Vendor();
            AddressInfo addressInfo = new AddressInfo();
            EmployeeInfo employee = new EmployeeInfo();
            GenericFormData _Generic = new GenericFormData();

            //get information for recepient
            //each recepient contain multiple form grid for 1099DIV, 1099Misc etc.
             
            if (current1099.Payroll)
            {
                //For payroll set generic information
                employee = dU.getEmployeeInfo(companyID, current1099.VendorID);
                // The address row is found through the employee's idAddress, so the employee must
                // be loaded first.
                addressInfo = dU.getAdrressInfo(employee.idAddress, companyID);
                // The stored SSN is encrypted. Only dashes are removed, with no length check, so a
                // short or malformed SSN passes through unchanged.
                string employeeSSN = amdDal.StringDecrypt(employee.SSN, pb.flipFlop);
                _Generic.DetailRecepientTIN = employeeSSN.Replace("-", "");
                _Generic.DetailRecepientTINSubmittedTypeCD = "SSN";
                _Generic.DetailRecepientPersonFirstNm = strUtilities.replaceCharacter(employee.FName); //firstname can be blank and service return error
                if (!String.IsNullOrEmpty(employee.MInitial))
                {
                    _Generic.DetailRecepientPersonMiddleNm = strUtilities.replaceCharacter(employee.MInitial);
                }
                // The last name is filtered like the first name. The middle initial is set only
                // when present, so the field stays null otherwise.
                _Generic.DetailRecepientPersonLastNm = strUtilities.replaceCharacter(employee.LName);
                _Generic.DetailRecepientAddressLine1 = strUtilities.replaceCharacter(addressInfo.address1);
                _Generic.DetailRecepientAddressLine2 = strUtilities.replaceCharacter(addressInfo.address2);
                _Generic.DetailRecepientCityNm = strUtilities.replaceCharacter(addressInfo.city);
                _Generic.DetailRecepientStateAbbreviationCd = addressInfo.state;
                _Generic.DetailRecepientZIPCd = validator.GetZip(addressInfo.zip); //service retun incorrect message if 5+4 format is not used. EX- 94085
            }
            else
            {
                //For Regular vendor set generic information
                //Get address information along with vendor information
                recipient = dU.getVendorInfo(companyID, current1099.VendorID);
                // Vendors keep their address key in idAddressInfo, while employees use idAddress.
                addressInfo = dU.getAdrressInfo(recipient.idAddressInfo, companyID);
                // Decrypted directly here. The validating overload decrypts inside validateVendor
                // instead.
                _Generic.DetailRecepientTIN = amdDal.StringDecrypt(recipient.FederalID, pb.flipFlop);
                // With no TIN the recipient is still typed as SSN and its VendorName is split into
                // person name parts. DetailRecepientTIN stays the empty string.
                if (_Generic.DetailRecepientTIN == "")
                {
                    _Generic.DetailRecepientTINSubmittedTypeCD = "SSN";
                    _Generic.DetailRecepientPersonFirstNm = validator.GetFirstName(recipient.VendorName);
                    if (validator.GetMiddleName(recipient.VendorName) != "")
                    {
                        _Generic.DetailRecepientPersonMiddleNm = validator.GetMiddleName(recipient.VendorName);
                    }
                    _Generic.DetailRecepientPersonLastNm = validator.GetLastName(recipient.VendorName);
                }
                else
                {
                    // Two or more dashes, as in "123-45-6789", mean an individual: the TIN becomes
                    // "123456789", typed SSN, and the name is split into parts.
                    if (HasMultipleDashes(_Generic.DetailRecepientTIN))
                    {
                        _Generic.DetailRecepientTIN = _Generic.DetailRecepientTIN.Replace("-", "");
                        _Generic.DetailRecepientTINSubmittedTypeCD = "SSN";
                        _Generic.DetailRecepientPersonFirstNm = validator.GetFirstName(recipient.VendorName);

                        //Replace any special character not acceptable by FIRE E-file
                        string middlename = validator.GetMiddleName(recipient.VendorName);
                        // The filtered middle name only decides whether the field is set. The
                        // value stored on the next branch is the unfiltered GetMiddleName result.
                        middlename = strUtilities.replaceCharacter(middlename);
                        if (middlename != "")
                        {
                            _Generic.DetailRecepientPersonMiddleNm = validator.GetMiddleName(recipient.VendorName);
                        }
                        _Generic.DetailRecepientPersonLastNm = validator.GetLastName(recipient.VendorName);
                    }
                    else
                    {
                        _Generic.DetailRecepientTIN = _Generic.DetailRecepientTIN.Replace("-", "");
                        _Generic.DetailRecepientTINSubmittedTypeCD = "EIN";

                        //Replace any special character not acceptable by FIRE E-file
                        _Generic.DetailRecepientBusinessNameLineTxt1 = strUtilities.replaceCharacter(recipient.VendorName);
                    }
                }
                // The address fields are set the same way for every vendor TIN case.
                _Generic.DetailRecepientAddressLine1 = strUtilities.replaceCharacter(addressInfo.address1);
                _Generic.DetailRecepientAddressLine2 = strUtilities.replaceCharacter(addressInfo.address2);
                _Generic.DetailRecepientCityNm = strUtilities.replaceCharacter(addressInfo.city);
                _Generic.DetailRecepientStateAbbreviationCd = addressInfo.state;
                _Generic.DetailRecepientZIPCd = validator.GetZip(addressInfo.zip);
            }
            return _Generic;
        }
        // Overload that also validates the recipient and collects the errors found.
        public GenericFormData ProcessGenericData(string companyID, Main1099 current1099, ref List<ErrorUtilities> errList)
        {
            // Validating version. Problems are added to the caller's errList and the affected
            // field is left unset; processing goes on, so one call can report several errors for
            // the same recipient.
            Vendor recipient = new Vendor();
            AddressInfo addressInfo = new AddressInfo();
            EmployeeInfo employee = new EmployeeInfo();
            GenericFormData _Generic = new GenericFormData();
            List<ErrorUtilities> errorList = new List<ErrorUtilities>();

            //get information for recepient
            //each recepient contain multiple form grid for 1099DIV, 1099Misc etc.

            if (current1099.Payroll)
            {
                //For payroll set generic information
                employee = dU.getEmployeeInfo(companyID, current1099.VendorID);
                // Same lookup order as the first overload: the employee record first, then its
                // address through employee.idAddress.
                addressInfo = dU.getAdrressInfo(employee.idAddress, companyID);

                //employee federal id must exist and should be valid
                string employeeSSN = amdDal.StringDecrypt(employee.SSN, pb.flipFlop);
                employeeSSN = strUtilities.replaceCharacter(employeeSSN);
                if (employeeSSN != "" && employeeSSN.Replace("-", "").Length == 9)
                {
                    _Generic.DetailRecepientTIN = employeeSSN.Replace("-", "");
                    _Generic.DetailRecepientTINSubmittedTypeCD = "SSN";
                }
                else
                {
                    // Each error carries the company id and a message naming the employee by first
                    // and last name.
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyID;
                    newErr.Error = employee.FName + " "  + employee.LName + " missing valid SSN";
                    errList.Add(newErr);
                }
                // Names are set without checks here, even when blank.
                _Generic.DetailRecepientPersonFirstNm = strUtilities.replaceCharacter(employee.FName); //firstname can be blank and service return error
                if (!String.IsNullOrEmpty(employee.MInitial))
                {
                    _Generic.DetailRecepientPersonMiddleNm = strUtilities.replaceCharacter(employee.MInitial);
                }
                _Generic.DetailRecepientPersonLastNm = strUtilities.replaceCharacter(employee.LName);
                if (addressInfo.address1 != "")
                {
                    _Generic.DetailRecepientAddressLine1 = strUtilities.replaceCharacter(addressInfo.address1);
                }
                else
                {
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyID;
                    newErr.Error = "Missing address for " + employee.FName + " " + employee.LName + ". Address is required for all payees.";
                    errList.Add(newErr);
                }

                _Generic.DetailRecepientAddressLine2 = strUtilities.replaceCharacter(addressInfo.address2);
                if (addressInfo.city != "")
                {
                    _Generic.DetailRecepientCityNm = strUtilities.replaceCharacter(addressInfo.city);
                }
                else
                {
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyID;
                    newErr.Error = "Missing city name for " + employee.FName + " " + employee.LName + ". Address is required for all payees.";
                    errList.Add(newErr);
                }

                if (addressInfo.state != "")
                {
                    _Generic.DetailRecepientStateAbbreviationCd = addressInfo.state;
                }
                else
                {
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyID;
                    newErr.Error = "Missing state name for " + employee.FName + " " + employee.LName + ". Address is required for all payees.";
                    errList.Add(newErr);
                }
                // Dashes and spaces are removed before the length test. "94085-1234" becomes
                // "940851234" (9, accepted) and "94085" stays at 5 (accepted). "9408512" (7) fails
                // with an "Invalid Zip" error.
                string employeeZip = addressInfo.zip.Replace("-", "").Replace(" ", "");
                if (employeeZip != "" && (employeeZip.Length == 5 || employeeZip.Length == 9))
                {
                    // The stored ZIP comes from GetZip on the raw zip value, not from the stripped
                    // copy used for the test.
                    _Generic.DetailRecepientZIPCd = validator.GetZip(addressInfo.zip); //service retun incorrect message if 5+4 format is not used. EX- 94085
                }
                else
                {
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyID;
                    newErr.Error = "Invalid Zip for " + employee.FName + " " + employee.LName + ". Zip should be 5 or 9 digit.";
                    errList.Add(newErr);
                }
            }
            else
            {
                //For Regular vendor set generic information
                //Get address information along with vendor information
                recipient = dU.getVendorInfo(companyID, current1099.VendorID);
                // The vendor record must be loaded before its address, because the address key is
                // on the vendor.
                addressInfo = dU.getAdrressInfo(recipient.idAddressInfo, companyID);

                // Must run before the next line: validateVendor replaces recipient.FederalID with
                // its decrypted text and may strip a fixed substring from address1 and city, and
                // the code below reads those values.
                this.validateVendor(companyID, recipient, addressInfo, ref errList);

                // No decryption here. The value read is what validateVendor left in
                // recipient.FederalID.
                _Generic.DetailRecepientTIN = recipient.FederalID;
                // An empty TIN is still typed SSN and the vendor name is split into parts.
                // validateVendor has already reported it as missing.
                if (_Generic.DetailRecepientTIN == "")
                {
                    _Generic.DetailRecepientTINSubmittedTypeCD = "SSN";
                    _Generic.DetailRecepientPersonFirstNm = validator.GetFirstName(recipient.VendorName);

                    if (validator.GetMiddleName(recipient.VendorName) != "")
                    {
                        _Generic.DetailRecepientPersonMiddleNm = validator.GetMiddleName(recipient.VendorName);
                    }
                    _Generic.DetailRecepientPersonLastNm = validator.GetLastName(recipient.VendorName);
                    // Unlike the first overload, this path also fills the suffix when
                    // GetSuffixName returns a non-empty value.
                    if (!String.IsNullOrEmpty(validator.GetSuffixName(recipient.VendorName)))
                    {
                        _Generic.DetailRecepientPersonSuffxNm = validator.GetSuffixName(recipient.VendorName);
                    }
                }
                else
                {
                    // Same split as the first overload: two or more dashes mean an individual with
                    // an SSN, otherwise a business with an EIN.
                    if (HasMoreThanOneDash(_Generic.DetailRecepientTIN))
                    {
                        _Generic.DetailRecepientTIN = _Generic.DetailRecepientTIN.Replace("-", "");
                        _Generic.DetailRecepientTINSubmittedTypeCD = "SSN";
                        _Generic.DetailRecepientPersonFirstNm = validator.GetFirstName(recipient.VendorName);

                        //Replace any special character not acceptable by FIRE E-file
                        string middlename = validator.GetMiddleName(recipient.VendorName);
                        middlename = strUtilities.replaceCharacter(middlename);
                        if (middlename != "")
                        {
                            _Generic.DetailRecepientPersonMiddleNm = validator.GetMiddleName(recipient.VendorName);
                        }
                        _Generic.DetailRecepientPersonLastNm = validator.GetLastName(recipient.VendorName);
                        if (!String.IsNullOrEmpty(validator.GetSuffixName(recipient.VendorName)))
                        {
                            _Generic.DetailRecepientPersonSuffxNm = validator.GetSuffixName(recipient.VendorName);
                        }
                    }
                    else
                    {
                        // Dashes are removed before filing. validateVendor has already reported an
                        // error if the result is not 9 characters long.
                        _Generic.DetailRecepientTIN = _Generic.DetailRecepientTIN.Replace("-", "");
                        _Generic.DetailRecepientTINSubmittedTypeCD = "EIN";

                        //Replace any special character not acceptable by FIRE E-file
                        _Generic.DetailRecepientBusinessNameLineTxt1 = strUtilities.replaceCharacter(recipient.VendorName);
                    }
                }
                // Address fields are copied even when validateVendor reported them missing, so
                // they can end up empty rather than null.
                _Generic.DetailRecepientAddressLine1 = strUtilities.replaceCharacter(addressInfo.address1);
                _Generic.DetailRecepientAddressLine2 = strUtilities.replaceCharacter(addressInfo.address2);
                _Generic.DetailRecepientCityNm = strUtilities.replaceCharacter(addressInfo.city);
                _Generic.DetailRecepientStateAbbreviationCd = addressInfo.state;
                _Generic.DetailRecepientZIPCd = validator.GetZip(addressInfo.zip);
            }
            return _Generic;
        }

        //total recipients are total number of vendors
        public int totalRecepient(string cmpID, string txYr, string currentFormType)
        {
            // The count is taken from DataUtilities.vendorCount for the given company, tax year
            // and form type. This class adds no logic of its own.
            int totalRecepientCount = 0;
            totalRecepientCount = dU.vendorCount(cmpID, txYr, currentFormType);
            return totalRecepientCount;
        }

        /// <summary>
        /// Adds one error per failed rule to errorList and also changes its inputs:
        /// recipient.FederalID is overwritten with its decrypted form, and address1 and city lose a
        /// fixed substring. Several errors can be reported for one vendor.
        /// </summary>
        private void validateVendor(string companyId, Vendor recipient, AddressInfo addressInfo, ref List<ErrorUtilities> errorList)
        {
            // Decrypting in place means a second call on the same Vendor would decrypt an already
            // decrypted value.
            recipient.FederalID = amdDal.StringDecrypt(recipient.FederalID, pb.flipFlop);
            if (recipient.FederalID != "")
            {
                // After removing dashes the ID must be exactly 9 characters. For example,
                // "12-3456789" gives 9 and passes, while "12-345678" gives 8 and is reported as an
                // incorrect EIN/SSN.
                string formattedEIN = recipient.FederalID.Replace("-", "");
                if (formattedEIN.Length == 0 || formattedEIN.Length != 9)
                {
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyId;
                    newErr.Error = "Incorrect EIN/SSN for " + recipient.VendorName + ". EIN must be 9 Digit.";
                    errorList.Add(newErr);
                }
            }
            else
            {
                ErrorUtilities newErr = new ErrorUtilities();
                newErr.strBusinessID = companyId;
                newErr.Error = "Missing EIN/SSN for " + recipient.VendorName + ". EIN/SSN is required for all Vendors.";
                errorList.Add(newErr);
            }
            // The character check runs only for IDs in SSN form (two or more dashes), meaning
            // vendors filed under person names.
            if (this.HasMoreThanOneDash(recipient.FederalID))
            {
                // The pattern matches any character outside letters, digits, space and the
                // punctuation ! # $ % & ’ + , - . ; = ? @ /. For example, "Smith (Jr)" matches "("
                // and ")", and the message ends with "(, )".
                bool anyMatch = Regex.IsMatch(recipient.VendorName, @"[^a-zA-Z0-9 \!\#\$\%\&\’\+\,\-\.\;\=\?\@\/ ]");
                var results = Regex.Matches(recipient.VendorName, @"[^a-zA-Z0-9 \!\#\$\%\&\’\+\,\-\.\;\=\?\@\/ ]")
                              .Cast<Match>()
                              .Select(m => m.Value)
                              .ToList();
                if (anyMatch)
                {
                    ErrorUtilities newErr = new ErrorUtilities();
                    newErr.strBusinessID = companyId;
                    if (results.Count > 0)
                    {
                        string sblErrorChar = string.Join(", ", results);
                        newErr.Error = "Invalid white character in " + recipient.VendorName + ". " + sblErrorChar;
                    }
                    errorList.Add(newErr);
                }
            }

            // Removes the fixed substring before the emptiness test, so an address made only of
            // that text counts as missing.
            addressInfo.address1 = addressInfo.address1.Replace("[unreadable]", "");
            if (addressInfo.address1 == "" || String.IsNullOrEmpty(addressInfo.address1))
            {
                ErrorUtilities newErr = new ErrorUtilities();
                newErr.strBusinessID = companyId;
                newErr.Error = "Missing Address line 1 for " + recipient.VendorName + ". Address is required for all Vendors.";
                errorList.Add(newErr);
            }

            addressInfo.city = addressInfo.city.Replace("[unreadable]", "");
            if (addressInfo.city == "" || String.IsNullOrEmpty(addressInfo.city))
            {
                ErrorUtilities newErr = new ErrorUtilities();
                newErr.strBusinessID = companyId;
                newErr.Error = "Missing City name for " + recipient.VendorName + ". Address is required for all Vendors.";
                errorList.Add(newErr);
            }

            // State is tested for null or empty only, with no check against a list of codes.
            if (String.IsNullOrEmpty(addressInfo.state))
            {
                ErrorUtilities newErr = new ErrorUtilities();
                newErr.strBusinessID = companyId;
                newErr.Error = "Missing state name for " + recipient.VendorName + ". Address is required for all Vendors.";
                errorList.Add(newErr);
            }
            // Dashes and spaces are removed, and only empty values or lengths 6 to 8 are rejected.
            // For example, "94085-12" becomes "9408512" (7) and is reported, "94085" (5) and
            // "940851234" (9) pass, and "1234" (4) also passes this rule.
            string formattedZip = addressInfo.zip.Replace("-", "");
            formattedZip = formattedZip.Replace(" ", "");
            if (String.IsNullOrEmpty(formattedZip) || formattedZip.Length > 5 && formattedZip.Length < 9)
            {
                ErrorUtilities newErr = new ErrorUtilities();
                newErr.strBusinessID = companyId;
                newErr.Error = "Incorrect form of Zip for " + recipient.VendorName + ". Zip can be 5/9 Digit.";
                errorList.Add(newErr);
            }
        }
    }
}
