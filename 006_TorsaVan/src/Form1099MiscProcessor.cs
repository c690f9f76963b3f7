/*
 * Turns 1099-MISC payee records into the recipient, amount, total and state data a filing needs.
 * The batch path, Process1099MISC with a list, stores the company and tax year in fields and then
 * runs each record through ProcessMISCDetails. That method fills the shared genData, data and
 * state_list fields: genData is recreated per record, data is overwritten in place, and state_list
 * keeps growing. The other public methods each work on one record or a whole list and return a new
 * MiscFormData without touching shared state. They cover per-record details, per-record or summed
 * totals, and correction variants that zero every amount when a correction flag is set.
 */
using WelsaNor;
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class Form1099MiscProcessor
    {
        /// <summary>
        /// This is overwritten field by field for each record in the batch path and is never
        /// recreated. After Process1099MISC returns, it holds the amounts and indicators of the
        /// last record in the list.
        /// </summary>
        public MiscFormData data = new MiscFormData();
        /// <summary>
        /// This is replaced with a fresh instance at the start of each ProcessMISCDetails call, so
        /// after a batch it holds only the last record's recipient data.
        /// </summary>
        public GenericFormData genData = new GenericFormData();
        /// <summary>
        /// ProcessMISCDetails adds up to two entries per record, and no method here clears the
        /// list. Entries from every record and every batch call on this instance build up in
        /// processing order.
        /// </summary>
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        private MainSecurityManager amdDal = new MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        /// <summary>
        /// vd, ad and emp are reassigned by ProcessMISCDetails before they are read, so the
        /// instances created here are replaced on the first record that uses them.
        /// </summary>
        private Vendor vd = new Vendor();
        private AddressInfo ad = new AddressInfo();
        private EmployeeInfo emp = new EmployeeInfo();
        private FormValidator validator = new FormValidator();
        private ErrorUtilities err = new ErrorUtilities();
        /// <summary>
        /// Company_Id and _taxyear are set by the batch Process1099MISC and read by
        /// ProcessMISCDetails for lookups, amount validation and the tax year field. They stay
        /// empty until that method has run.
        /// </summary>
        private string Company_Id = "";
        private string _taxyear = "";

        /// <summary>
        /// The company and tax year are stored first because ProcessMISCDetails reads them from
        /// fields rather than parameters. Records are handled in list order, and an empty list
        /// changes nothing. errorlist is passed by ref down to each Get1099AmountValue call made
        /// for each record.
        /// </summary>
        public void Process1099MISC(string TaxYear, string CompId, List<Main1099> list_1099, ref List<ErrorUtilities> errorlist)
        {
            Company_Id = CompId;

            _taxyear = TaxYear;

            foreach (Main1099 d in list_1099)
            {
                ProcessMISCDetails(d,ref errorlist);
            }
        }

        private void ProcessMISCDetails(Main1099 e1099obj,ref List<ErrorUtilities> errorlist)
        {
            genData = new GenericFormData();
            

            // Payroll records take recipient data from the employee lookup and are always filed
            // with an SSN. Other records come from the vendor lookup and choose FEIN or SSN by the
            // shape of the decrypted ID.
            if(e1099obj.Payroll == true)
            {
                // The employee's idAddress keys the address fetch on the next line, so these two
                // lookups must run in this order. The vendor branch does the same with
                // vd.idAddressInfo.
                emp = dU.getEmployeeInfo(Company_Id, e1099obj.VendorID);
                ad = dU.getAdrressInfo(emp.idAddress, Company_Id);
                // The SSN is decrypted through amdDal.StringDecrypt with pb.flipFlop, then its
                // dashes are stripped, so "123-45-6789" becomes "123456789".
                String tin =  amdDal.StringDecrypt(emp.SSN, pb.flipFlop);

                genData.DetailRecepientTINSubmittedTypeCD = "SSN";
                genData.DetailRecepientTIN = tin.Replace("-", "");
                genData.DetailRecepientPersonFirstNm = emp.FName;
                genData.DetailRecepientPersonMiddleNm = emp.MInitial;
                genData.DetailRecepientPersonLastNm = emp.LName;
                // The name control is the first four characters of the last name, or the whole
                // last name when it is shorter.
                genData.DetailRecepientPersonNameControlTxt = NameControl(genData.DetailRecepientPersonLastNm);
                // The address line and the city both pass through GetAddressOrCity, the ZIP goes
                // through GetZip, and the state code is copied unchanged.
                genData.DetailRecepientAddressLine1 = validator.GetAddressOrCity(ad.address1);
                genData.DetailRecepientCityNm = validator.GetAddressOrCity(ad.city);
                genData.DetailRecepientStateAbbreviationCd = ad.state;
                genData.DetailRecepientZIPCd = validator.GetZip(ad.zip);
                // Payroll records use the employee's EmpID as the account number, while vendor
                // records use VendorID.
                genData.DetailRecipientAccountNum = emp.EmpID;

            }
            else
            {
                // The vendor lookup supplies idAddressInfo for the address fetch and the encrypted
                // FederalID that is decrypted next.
                vd = dU.getVendorInfo(Company_Id, e1099obj.VendorID);
                ad = dU.getAdrressInfo(vd.idAddressInfo, Company_Id);

                String tin = amdDal.StringDecrypt(vd.FederalID, pb.flipFlop);

                // When the decrypted vendor ID is empty, no recipient, TIN or address fields are
                // written. genData is renewed at the start of each call, so those fields stay
                // empty rather than keeping the previous payee's values.
                if (tin != "")
                {
                    // A first dash at index 2 marks an employer ID layout such as "12-3456789",
                    // which is filed as FEIN with the business name. Any other layout goes to the
                    // SSN branch, including "123-45-6789", whose first dash is at index 3, and a
                    // value with no dash at all.
                    if (tin.IndexOf("-") == 2)
                    {
                        genData.DetailRecepientTINSubmittedTypeCD = "FEIN";
                        genData.DetailRecepientTIN = tin.Replace("-","");
                        genData.DetailPrevSubmittedBusinessNameLineTxt1 = validator.GetBusinessName(vd.VendorName);
                        // The name control comes from the business name after GetBusinessName. A
                        // name shorter than four characters is used whole.
                        genData.DetailRecepientPersonNameControlTxt = NameControl(genData.DetailPrevSubmittedBusinessNameLineTxt1);


                    }
                    else
                    {
                        genData.DetailRecepientTINSubmittedTypeCD = "SSN";
                        genData.DetailRecepientTIN = tin.Replace("-", "");
                        // VendorName is split into last and first name by the validator. The
                        // middle name is set to an empty string explicitly, since vendor records
                        // carry none.
                        genData.DetailRecepientPersonLastNm = validator.GetLastName(vd.VendorName);
                        genData.DetailRecepientPersonMiddleNm = "";
                        genData.DetailRecepientPersonFirstNm = validator.GetFirstName(vd.VendorName);
                        // The name control here comes from the last name parsed out of VendorName.
                        // A last name shorter than four characters is used whole.
                        genData.DetailRecepientPersonNameControlTxt = NameControl(genData.DetailRecepientPersonLastNm);
                        
                    }

                    // These address fields are written for both FEIN and SSN vendors, but only
                    // inside the non-empty ID check.
                    genData.DetailRecepientAddressLine1 = validator.GetAddressOrCity(ad.address1);
                    genData.DetailRecepientCityNm = validator.GetAddressOrCity(ad.city);
                    genData.DetailRecepientStateAbbreviationCd = ad.state;
                    genData.DetailRecepientZIPCd = validator.GetZip(ad.zip);
                    genData.DetailRecipientAccountNum = vd.VendorID;
                }
            }

            // The tax year and the void and corrected indicators are set for every record,
            // including a vendor whose ID was empty. This path always files the record as neither
            // void nor corrected.
            genData.DetailTaxYr = _taxyear;
            genData.DetailVoidInd = "0";
            genData.DetailCorrectedInd = "0";

            // Each amount goes through Get1099AmountValue with the company id and the shared error
            // list. These calls run for every record, whichever recipient branch was taken.
            data.e1099MISC_DetailRentAmt = validator.Get1099AmountValue(e1099obj.Field2,Company_Id,ref errorlist);
            data.e1099MISC_DetailRoyaltyAmt = validator.Get1099AmountValue(e1099obj.Field3, Company_Id, ref errorlist);
            data.e1099MISC_DetailOtherIncomeAmt = validator.Get1099AmountValue(e1099obj.Field4, Company_Id, ref errorlist);
            data.e1099MISC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(e1099obj.Field5, Company_Id, ref errorlist);
            data.e1099MISC_DetailFishingBoatProceedsAmt = validator.Get1099AmountValue(e1099obj.Field6, Company_Id, ref errorlist);
            data.e1099MISC_DetailMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(e1099obj.Field7, Company_Id, ref errorlist);

            // Indicator fields compare against an exact "X", so a lowercase "x", null or any other
            // text yields "0".
            if(e1099obj.Field8=="X")
                data.e1099MISC_DetailDirectSaleAboveThresholdInd = "1";
            else
                data.e1099MISC_DetailDirectSaleAboveThresholdInd = "0";

            data.e1099MISC_DetailSubstitutePaymentsAmt = validator.Get1099AmountValue(e1099obj.Field9, Company_Id, ref errorlist);
            data.e1099MISC_DetailCropInsuranceProceedsAmt = validator.Get1099AmountValue(e1099obj.Field10, Company_Id, ref errorlist);
            data.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(e1099obj.Field11, Company_Id, ref errorlist);
            // Field23 feeds the fish-purchase amount, and Field13 and Field15 feed the two
            // deferral amounts. Remapping boxes means changing these field indexes, not just the
            // property names.
            data.e1099MISC_DetailFishPurchasedForResaleAmt = validator.Get1099AmountValue(e1099obj.Field23, Company_Id, ref errorlist);
            data.e1099MISC_DetailSection409ADeferralsAmt = validator.Get1099AmountValue(e1099obj.Field13, Company_Id, ref errorlist);
            data.e1099MISC_DetailNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(e1099obj.Field15, Company_Id, ref errorlist);

            if (e1099obj.Field22 == "X")
                data.e1099MISC_DetailFATCAFilingRequirementInd = "1";
            else
                data.e1099MISC_DetailFATCAFilingRequirementInd = "0";

            if (e1099obj.Field1=="X")
                data.e1099MISC_DetailSecondTINNoticeInd = "1";
            else
                data.e1099MISC_DetailSecondTINNoticeInd = "0";


            StringUtilities strutil = new StringUtilities();

            // Field17 is expected to hold a two-letter state code followed by the state ID number.
            // For example, "CA123456" gives ID "123456". A Field17 that is null or shorter than
            // two characters adds no state entry.
            if (e1099obj.Field17 != null && e1099obj.Field17.Length >= 2 && StateValidator.IsValidStateAbbreviation(e1099obj.Field17.Substring(0, 2)) == true)
            {
                Form1099StateEntry state = new Form1099StateEntry();
                // This stores only the first two characters, the state code that was checked.
                state.DetailStateAbbreviationCd = e1099obj.Field17.Substring(0, 2);
                // Everything after the two-letter code becomes the state ID, so a Field17 of
                // exactly "CA" gives an empty ID.
                state.DetailStateidNum = e1099obj.Field17.Substring(2); 
                // Tax withheld comes from Field16 and income from Field18. Neither is validated
                // when the state code check fails, because both calls sit inside this block.
                state.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(e1099obj.Field16,Company_Id, ref errorlist);
                state.DetailStateIncomeAmt = validator.Get1099AmountValue(e1099obj.Field18, Company_Id, ref errorlist);
                // The entry goes into the shared state_list, not into data, so state rows are not
                // tied to a record except by their order.
                state_list.Add(state);
               
            }

            // This repeats the first state block for the second state slot: Field20 holds the code
            // and ID, Field19 holds tax withheld and Field21 holds income. The same two-character
            // length check applies.
            if (e1099obj.Field20 != null && e1099obj.Field20.Length >= 2 && StateValidator.IsValidStateAbbreviation(e1099obj.Field20.Substring(0, 2)) == true)
            {
                // As with the first slot, the Field19 and Field21 amounts are validated only when
                // the Field20 code passes.
                Form1099StateEntry state = new Form1099StateEntry();
                state.DetailStateAbbreviationCd = e1099obj.Field20.Substring(0, 2);
                state.DetailStateidNum = e1099obj.Field20.Substring(2);
                state.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(e1099obj.Field19, Company_Id, ref errorlist);
                state.DetailStateIncomeAmt = validator.Get1099AmountValue(e1099obj.Field21, Company_Id, ref errorlist);
                state_list.Add(state);
            }


        }

        /// <summary>
        /// Returns at most the first four characters, so "Johnson" gives "John" and "Li" stays
        /// "Li". The name must not be null, since Length is read directly.
        /// </summary>
        private static string NameControl(string name)
        {
            return name.Length > 4 ? name.Substring(0, 4) : name;
        }

        /// <summary>
        /// Forwards the company, the tax year and the dontIncludeUnder flag with the form type
        /// fixed to "MISC", and returns that lookup's list as is.
        /// </summary>
        public List<Main1099> Process1099MISC(String company_id, string taxYear,bool dontIncludeUnder)
        {
            List<Main1099> result1099 = new List<Main1099>();

            result1099 = dU.populate1099byFrmType(company_id, "MISC", taxYear,dontIncludeUnder);

            return result1099;
        }

        public MiscFormData Process1099MISCTotalGrp(List<Main1099> _1099List)
        {
            MiscFormData dMISCdata = new MiscFormData();

            // Each box is summed across the list. A value that fails decimal.TryParse under the
            // current culture, including null or empty, counts as 0, so "100.50", "" and "abc"
            // total "100.50". An empty list yields "0". No entries are added to any error list
            // here, unlike the per-record methods.
            dMISCdata.e1099MISC_TotalFederalIncomeTaxWithheldAmt = _1099List.Select(i => decimal.TryParse(i.Field5, out decimal field5) ? field5 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalCashTipsAmt = _1099List.Select(i => decimal.TryParse(i.Field23, out decimal field23) ? field23 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalRentAmt = _1099List.Select(i => decimal.TryParse(i.Field2, out decimal field2) ? field2 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalRoyaltyAmt = _1099List.Select(i => decimal.TryParse(i.Field3, out decimal field3) ? field3 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalOtherIncomeAmt = _1099List.Select(i => decimal.TryParse(i.Field4, out decimal field4) ? field4 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalFishingBoatProceedsAmt = _1099List.Select(i => decimal.TryParse(i.Field6, out decimal field6) ? field6 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalMedicalHealthCarePaymentsAmt = _1099List.Select(i => decimal.TryParse(i.Field7, out decimal field7) ? field7 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalSubstitutePaymentsAmt = _1099List.Select(i => decimal.TryParse(i.Field9, out decimal field9) ? field9 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalCropInsuranceProceedsAmt = _1099List.Select(i => decimal.TryParse(i.Field10, out decimal field10) ? field10 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = _1099List.Select(i => decimal.TryParse(i.Field11, out decimal field11) ? field11 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalFishPurchasedForResaleAmt = _1099List.Select(i => decimal.TryParse(i.Field23, out decimal field23) ? field23 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalSection409ADeferralsAmt = _1099List.Select(i => decimal.TryParse(i.Field13, out decimal field13) ? field13 : 0).Sum().ToString();
            // Field14 feeds the overtime total here and the overtime detail in the three-argument
            // detail method; the batch path does not read it.
            dMISCdata.e1099MISC_TotalOvertimeCompensationAmt = _1099List.Select(i => decimal.TryParse(i.Field14, out decimal field14) ? field14 : 0).Sum().ToString();
            dMISCdata.e1099MISC_TotalNonqlfyDeferredCompensationAmt = _1099List.Select(i => decimal.TryParse(i.Field15, out decimal field15) ? field15 : 0).Sum().ToString();

            return dMISCdata;
        }

        /// <summary>
        /// Builds one record's detail data into a new MiscFormData without touching shared fields.
        /// Unlike ProcessMISCDetails, it also fills cash tips, the tipped occupation code and
        /// overtime. It handles no recipient or state data.
        /// </summary>
        public MiscFormData Process1099MISCDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            MiscFormData DMISCdata = new MiscFormData();

            if (current1099.Field1 == "X")
            {
                DMISCdata.e1099MISC_DetailSecondTINNoticeInd = "1";
            }
            else
            {
                DMISCdata.e1099MISC_DetailSecondTINNoticeInd = "0";
            }

            if (current1099.Field22 == "X")
            {
                DMISCdata.e1099MISC_DetailFATCAFilingRequirementInd = "1";
            }
            else
            {
                DMISCdata.e1099MISC_DetailFATCAFilingRequirementInd = "0";
            }

            DMISCdata.e1099MISC_DetailRentAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailRoyaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailOtherIncomeAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailFishingBoatProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);

            if (current1099.Field8 == "X")
            {
                DMISCdata.e1099MISC_DetailDirectSaleAboveThresholdInd = "1";
            }
            else
            {
                DMISCdata.e1099MISC_DetailDirectSaleAboveThresholdInd = "0";
            }

            DMISCdata.e1099MISC_DetailSubstitutePaymentsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailCropInsuranceProceedsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailFishPurchasedForResaleAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailSection409ADeferralsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
            // The occupation code joins Field24 and Field25 and trims spaces at both ends, so "
            // 12" plus "3 " gives "123". When Field24 is null or empty the property is not
            // assigned, even if Field25 has text.
            if (!string.IsNullOrEmpty(current1099.Field24) )
            {
                DMISCdata.e1099MISC_DetailTreasuryTippedOccupationCd = current1099.Field24+current1099.Field25;
                DMISCdata.e1099MISC_DetailTreasuryTippedOccupationCd = DMISCdata.e1099MISC_DetailTreasuryTippedOccupationCd.TrimStart(' '); 
                DMISCdata.e1099MISC_DetailTreasuryTippedOccupationCd = DMISCdata.e1099MISC_DetailTreasuryTippedOccupationCd.TrimEnd(' '); 
            }

            // Overtime reads Field14 and nonqualified deferred compensation reads Field15, both
            // with the same error list as the other amounts.
            DMISCdata.e1099MISC_DetailOvertimeCompensationAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            DMISCdata.e1099MISC_DetailNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);

            return DMISCdata;
        }

        /// <summary>
        /// Looks up the corrected entry for the vendor in selectedFile.idVendor, with the form type
        /// fixed to "MISC", and returns it unchanged. selectedFile must not be null because
        /// idVendor is read directly.
        /// </summary>
        public Main1099 Process1099MISCCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 corrected1099 = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "MISC");
            return corrected1099;
        }

        /// <summary>
        /// Gives totals for a single corrected record. When either correction flag is set, each of
        /// the twelve totals is "0" and no amount is validated. Otherwise each total is this one
        /// record's validated amount, so it matches the record's detail values rather than a sum
        /// over a list. Cash tips and overtime totals are not assigned in either branch.
        /// </summary>
        public MiscFormData Process1099MISCTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            MiscFormData DMISCdata = new MiscFormData();

            if (incorrectFormFiled == true || incorrectFrmtoRcpnt == true)
            {
                DMISCdata.e1099MISC_TotalFederalIncomeTaxWithheldAmt = "0";
                DMISCdata.e1099MISC_TotalRentAmt = "0";
                DMISCdata.e1099MISC_TotalRoyaltyAmt = "0";
                DMISCdata.e1099MISC_TotalOtherIncomeAmt = "0";
                DMISCdata.e1099MISC_TotalFishingBoatProceedsAmt = "0";
                DMISCdata.e1099MISC_TotalMedicalHealthCarePaymentsAmt = "0";
                DMISCdata.e1099MISC_TotalSubstitutePaymentsAmt = "0";
                DMISCdata.e1099MISC_TotalCropInsuranceProceedsAmt = "0";
                DMISCdata.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = "0";
                DMISCdata.e1099MISC_TotalFishPurchasedForResaleAmt = "0";
                DMISCdata.e1099MISC_TotalSection409ADeferralsAmt = "0";
                DMISCdata.e1099MISC_TotalNonqlfyDeferredCompensationAmt = "0";
            }
            else
            {
                // Field5 is validated first here, so any errors from this record follow the order
                // of these lines, not the detail order.
                DMISCdata.e1099MISC_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalRentAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalRoyaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalOtherIncomeAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalFishingBoatProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalSubstitutePaymentsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalCropInsuranceProceedsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalFishPurchasedForResaleAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalSection409ADeferralsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                DMISCdata.e1099MISC_TotalNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
            }

            return DMISCdata;
        }

        /// <summary>
        /// Gives the detail data for a corrected filing. When either flag is true, all fifteen
        /// fields are "0" and no validation runs. Otherwise the same fifteen fields are filled from
        /// the record; cash tips, the tipped occupation code and overtime are set only by the
        /// three-argument overload.
        /// </summary>
        public MiscFormData Process1099MISCDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            MiscFormData DMISCdata = new MiscFormData();

            if (incorrectFormFiled == true || incorrectFrmtoRcpnt == true)
            {
                DMISCdata.e1099MISC_DetailSecondTINNoticeInd = "0";
                DMISCdata.e1099MISC_DetailFATCAFilingRequirementInd = "0";
                DMISCdata.e1099MISC_DetailRentAmt = "0";
                DMISCdata.e1099MISC_DetailRoyaltyAmt = "0";
                DMISCdata.e1099MISC_DetailOtherIncomeAmt = "0";
                DMISCdata.e1099MISC_DetailFederalIncomeTaxWithheldAmt = "0";
                DMISCdata.e1099MISC_DetailFishingBoatProceedsAmt = "0";
                DMISCdata.e1099MISC_DetailMedicalHealthCarePaymentsAmt = "0";
                DMISCdata.e1099MISC_DetailDirectSaleAboveThresholdInd = "0";
                DMISCdata.e1099MISC_DetailSubstitutePaymentsAmt = "0";
                DMISCdata.e1099MISC_DetailCropInsuranceProceedsAmt = "0";
                DMISCdata.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = "0";
                DMISCdata.e1099MISC_DetailFishPurchasedForResaleAmt = "0";
                DMISCdata.e1099MISC_DetailSection409ADeferralsAmt = "0";
                DMISCdata.e1099MISC_DetailNonqlfyDeferredCompensationAmt = "0";
            }
            else
            {

                // The same exact "X" rule as in the other methods decides each indicator, so any
                // other value gives "0".
                if (current1099.Field1 == "X")
                {
                    DMISCdata.e1099MISC_DetailSecondTINNoticeInd = "1";
                }
                else
                {
                    DMISCdata.e1099MISC_DetailSecondTINNoticeInd = "0";
                }

                if (current1099.Field22 == "X")
                {
                    DMISCdata.e1099MISC_DetailFATCAFilingRequirementInd = "1";
                }
                else
                {
                    DMISCdata.e1099MISC_DetailFATCAFilingRequirementInd = "0";
                }

                DMISCdata.e1099MISC_DetailRentAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailRoyaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailOtherIncomeAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailFishingBoatProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);

                if (current1099.Field8 == "X")
                {
                    DMISCdata.e1099MISC_DetailDirectSaleAboveThresholdInd = "1";
                }
                else
                {
                    DMISCdata.e1099MISC_DetailDirectSaleAboveThresholdInd = "0";
                }

                DMISCdata.e1099MISC_DetailSubstitutePaymentsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailCropInsuranceProceedsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailFishPurchasedForResaleAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailSection409ADeferralsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                DMISCdata.e1099MISC_DetailNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
            }

            return DMISCdata;
        }
    }
}
