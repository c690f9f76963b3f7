/*
 * Builds 1099-NEC values as strings from Main1099 rows. Process1099NEC loads the rows for a
 * company and tax year. The list overloads sum fields across rows, and the per-row overloads fill
 * the detail or total values of one form. Fields map by position: Field2 becomes nonemployee
 * compensation, Field3 federal withholding and Field5 state withholding. The per-row methods share
 * one DataUtilities instance for vendor and address lookups and one FormValidator for amounts, and
 * they pass the caller's error list through by ref. The overloads with flags put the literal "1"
 * in place of amounts when either incorrect flag is set.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class _1099NEC
    {
        public Form1099IntRecord data = new Form1099IntRecord();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        MainSecurityManager amdDal = new MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        /// <summary>
        /// Shared by every method here: it loads the form rows, and it finds a vendor and then that
        /// vendor's address to get the state abbreviation.
        /// </summary>
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// Turns each raw amount field into the value that is written out. It receives the caller's
        /// error list by ref on every call.
        /// </summary>
        FormValidator validator = new FormValidator();

        /// <summary>
        /// Hands off to DataUtilities with the form type fixed to "1099-NEC" and passes
        /// dontIncludeUnder through unchanged. The list it returns replaces the empty list created
        /// first.
        /// </summary>
        public List<Main1099> Process1099NEC(string company_id, string taxYear, bool dontIncludeUnder)
        {
            List<Main1099> _1099List = new List<Main1099>();
            _1099List = dU.populate1099byFrmType(company_id, "1099-NEC", taxYear, dontIncludeUnder);
            return _1099List;
        }

        /// <summary>
        /// Sums each amount field over all rows with decimal.TryParse, so a null, empty or
        /// unparsable field counts as 0 and does not throw. Example: Field2 values "100.50", "abc"
        /// and "200" give 300.50, written "300.50" because decimal addition keeps the larger scale.
        /// An empty list gives "0". Both parsing and ToString use the current culture.
        /// </summary>
        public _1099NECdata Process1099NECTotalGrp(List<Main1099> _1099List)
        {
            _1099NECdata data = new _1099NECdata();

            data.e1099NEC_TotalFederalIncomeTaxWithheldAmt = _1099List.Select(i => decimal.TryParse(i.Field3, out var amt)
                ? amt
                : 0m).Sum().ToString();

            data.e1099NEC_TotalNonemployeeCompensationAmt = _1099List.Select(i => decimal.TryParse(i.Field2, out var amt) ? amt : 0m).Sum().ToString();

            data.e1099NEC_TotalExcessParachutePaymentAmt = _1099List.Select(i => decimal.TryParse(i.Field4, out var amt) ? amt : 0m).Sum().ToString();

            data.e1099NEC_TotalCashTipsAmt =_1099List.Select(i => decimal.TryParse(i.Field12, out var amt) ? amt : 0m).Sum().ToString();

            data.e1099NEC_TotalOvertimeCompensationAmt = _1099List.Select(i => decimal.TryParse(i.Field15, out var amt) ? amt : 0m).Sum().ToString();

            return data;
        }

        /// <summary>
        /// Merges the vendor IDs of every state into one set, so a vendor listed under two states
        /// is matched once, and keeps the rows whose VendorID is in that set. The dictionary keys
        /// are never read, so the result covers all states together and the abbreviation field is
        /// left unset. Example: {A: [1, 2], B: [2, 3]} gives {1, 2, 3}; rows for vendor 4 drop out,
        /// and two rows for vendor 2 both stay.
        /// </summary>
        public _1099NECStateData Process1099NEC_StateTotal(List<Main1099> _1099necList, Dictionary<string, List<long>> stateList)
        {
            _1099NECStateData statetotalData = new _1099NECStateData();
            var allVendorIds = new HashSet<long>(stateList.Values.SelectMany(ids => ids));

            var state_1099necList = _1099necList.Where(m => allVendorIds.Contains(m.VendorID)).ToList();

            // Counts forms, not distinct vendors, because each kept row adds one.
            statetotalData.e1099NEC_StateTotalTotalReportedRcpntFormCnt = state_1099necList.Count.ToString();

            // Uses the same parse-or-zero summing as the list overload of Process1099NECTotalGrp,
            // but only over the kept rows, and adds Field5 for state withholding.
            statetotalData.e1099NEC_StateTotalFederalIncomeTaxWithheldAmt = state_1099necList.Select(i => decimal.TryParse(i.Field3, out var amt) ? amt : 0m).Sum().ToString();

            statetotalData.e1099NEC_StateTotalStateTaxWithheldAmt = state_1099necList.Select(i => decimal.TryParse(i.Field5, out var amt) ? amt : 0m).Sum().ToString();

            statetotalData.e1099NEC_StateTotalNonemployeeCompensationAmt = state_1099necList.Select(i => decimal.TryParse(i.Field2, out var amt) ? amt : 0m).Sum().ToString();

            statetotalData.e1099NEC_StateTotalCashTipsAmt = state_1099necList.Select(i => decimal.TryParse(i.Field12, out var amt) ? amt : 0m).Sum().ToString();

            statetotalData.e1099NEC_StateTotalOvertimeCompensationAmt = state_1099necList.Select(i => decimal.TryParse(i.Field15, out var amt) ? amt : 0m).Sum().ToString();

            statetotalData.e1099NEC_StateTotalExcessParachutePaymentAmt = state_1099necList.Select(i => decimal.TryParse(i.Field4, out var amt) ? amt : 0m).Sum().ToString();

            return statetotalData;
        }

        /// <summary>
        /// Fills the detail values for one row without the incorrect-form handling. Its result
        /// matches the non-flag branch of the five-argument overload.
        /// </summary>
        public _1099NECdata Process1099NECDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            _1099NECdata data = new _1099NECdata();

            // The match is exact and case-sensitive, so "corrected" or a null Field1 leaves the
            // indicator empty.
            if (current1099.Field1 == "CORRECTED")
            {
                data.e1099NEC_DetailSecondTINNoticeInd = "Second TIN Notice";
            }
            else
            {
                data.e1099NEC_DetailSecondTINNoticeInd = "";
            }

            // Only the exact value "YES" sets "Yes". Any other value, null included, gives an
            // empty string.
            if (current1099.Field11 == "YES")
            {
                data.e1099NEC_DetailDirectSaleAboveThresholdInd = "Yes";
            }
            else
            {
                data.e1099NEC_DetailDirectSaleAboveThresholdInd =  "";
            }


            // Each amount goes through the validator with the same error list, so any error it
            // records for a field lands in the caller's list.
            data.e1099NEC_DetailNonemployeeCompensationAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

            data.e1099NEC_DetailExcessParachutePaymentAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

            data.e1099NEC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);

            data.e1099NEC_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);

            // The tipped occupation codes are copied only when they are not empty; otherwise these
            // fields stay null. A null source also passes this test and is copied as null.
            if (current1099.Field13 != "")
                data.e1099NEC_DetailTreasuryTippedOccupationCd1 =  current1099.Field13;

            if (current1099.Field14 != "")
                data.e1099NEC_DetailTreasuryTippedOccupationCd2  = current1099.Field14;

            data.e1099NEC_DetailOvertimeCompensationAmt =  validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);

            // A state entry is built only when Field5 has a value; otherwise StateDetailsList
            // stays null, so consumers must check for null. The abbreviation comes from the
            // vendor's address, reached through the vendor's idAddressInfo, and not from the row.
            // Field5, Field6 and Field7 are copied raw, without the validator.
            if (current1099.Field5 != "")
            {
                Vendor vendorData = dU.getVendorInfo(companyID, current1099.VendorID);
                AddressInfo VendorAddressInfo = dU.getAdrressInfo(vendorData.idAddressInfo, companyID);
                data.e1099NEC_StateDetailsList = new List<Form1099StateEntry>();
                Form1099StateEntry eachData = new Form1099StateEntry();
                eachData.DetailStateAbbreviationCd = VendorAddressInfo.state;
                eachData.DetailStateidNum = current1099.Field6;
                eachData.DetailStateTaxWithheldAmt = current1099.Field5;
                eachData.DetailStateIncomeAmt = current1099.Field7;
                data.e1099NEC_StateDetailsList.Add(eachData);
               
            }
            return data;
        }

        /// <summary>
        /// Builds the total values for one form. When either incorrect flag is set, every total and
        /// the state withholding become the literal "1" and the validator is never called, so the
        /// error list comes back untouched. Otherwise the amounts come from the validator.
        /// </summary>
        public _1099NECdata Process1099NECTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            _1099NECdata data = new _1099NECdata();

            //for incorrect form fields and incorrect form to recipient data
            if ((incorrectFormFiled) || (incorrectFrmtoRcpnt))
            {

                data.e1099NEC_TotalFederalIncomeTaxWithheldAmt = "1";
                data.e1099NEC_TotalNonemployeeCompensationAmt = "1";
                data.e1099NEC_TotalExcessParachutePaymentAmt = "1";
                data.e1099NEC_TotalCashTipsAmt = "1";
                data.e1099NEC_TotalOvertimeCompensationAmt = "1";

                // In both branches the state total list is created only when Field5 is not empty.
                // It then holds one entry whose form count is "1" and whose abbreviation comes
                // from the vendor's address. Otherwise e1099NEC_TotalState stays null.
                if (current1099.Field5 != "")
                {     
                        Vendor vendorData = dU.getVendorInfo(companyID, current1099.VendorID);
                        AddressInfo VendorAddressInfo = dU.getAdrressInfo(vendorData.idAddressInfo, companyID);
                        data.e1099NEC_TotalState= new List<_1099NECStateData>();
                        _1099NECStateData eachData = new _1099NECStateData();
                        eachData.e1099NEC_StateTotalStateAbbreviationCd = VendorAddressInfo.state;
                        eachData.e1099NEC_StateTotalTotalReportedRcpntFormCnt = "1";
                        eachData.e1099NEC_StateTotalStateTaxWithheldAmt = "1";
                data.e1099NEC_TotalState.Add(eachData);
                }

            }
            else
            {
                data.e1099NEC_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                data.e1099NEC_TotalNonemployeeCompensationAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099NEC_TotalExcessParachutePaymentAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                data.e1099NEC_TotalCashTipsAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                data.e1099NEC_TotalOvertimeCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                if (current1099.Field5 != "")
                {
                    Vendor vendorData = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo VendorAddressInfo = dU.getAdrressInfo(vendorData.idAddressInfo, companyID);
                    data.e1099NEC_TotalState = new List<_1099NECStateData>();
                    _1099NECStateData eachData = new _1099NECStateData();
                    eachData.e1099NEC_StateTotalStateAbbreviationCd = VendorAddressInfo.state;
                    eachData.e1099NEC_StateTotalTotalReportedRcpntFormCnt = "1";
                    // State withholding is copied raw from Field5 here; unlike the other amounts,
                    // it does not pass through the validator.
                    eachData.e1099NEC_StateTotalStateTaxWithheldAmt = current1099.Field5;
                    data.e1099NEC_TotalState.Add(eachData);
                }


            }

            return data;
        }

        /// <summary>
        /// Builds the detail values for one form, with the same flag rule as the per-form total
        /// overload. If either flag is set, every indicator and amount becomes "1", and the tipped
        /// occupation codes and the validator are skipped.
        /// </summary>
        public _1099NECdata Process1099NECDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            _1099NECdata data = new _1099NECdata();

            if ((incorrectFormFiled) || (incorrectFrmtoRcpnt))
            {
           data.e1099NEC_DetailSecondTINNoticeInd = "1";
                data.e1099NEC_DetailDirectSaleAboveThresholdInd = "1";
                data.e1099NEC_DetailNonemployeeCompensationAmt = "1";
                data.e1099NEC_DetailExcessParachutePaymentAmt = "1";
                data.e1099NEC_DetailFederalIncomeTaxWithheldAmt = "1";
                data.e1099NEC_DetailCashTipsAmt = "1";
                data.e1099NEC_DetailOvertimeCompensationAmt = "1";

                // Even in this branch the state entry keeps the real state ID from Field6 and the
                // vendor's state. Only the withheld and income amounts become "1".
                if (current1099.Field5 != "")
                {
                    Vendor vendorData = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo VendorAddressInfo = dU.getAdrressInfo(vendorData.idAddressInfo, companyID);
                    data.e1099NEC_StateDetailsList = new List<Form1099StateEntry>();
                    Form1099StateEntry eachData = new Form1099StateEntry();
                    eachData.DetailStateAbbreviationCd = VendorAddressInfo.state;
                    eachData.DetailStateidNum = current1099.Field6;
                    eachData.DetailStateTaxWithheldAmt = "1";
                    eachData.DetailStateIncomeAmt = "1";
                    data.e1099NEC_StateDetailsList.Add(eachData);

                }


            }
            else
            {
                // Uses the same mapping as the three-argument Process1099NECDetails, so a change
                // to either one must be made in both.
                if (current1099.Field1 == "CORRECTED")
                {
                    data.e1099NEC_DetailSecondTINNoticeInd = "Second TIN Notice";
                }
                else
                {
                    data.e1099NEC_DetailSecondTINNoticeInd = "";
                }

                if (current1099.Field11 == "YES")
                {
                    data.e1099NEC_DetailDirectSaleAboveThresholdInd = "Yes";
                }
                else
                {
                    data.e1099NEC_DetailDirectSaleAboveThresholdInd = "";
                }

                data.e1099NEC_DetailNonemployeeCompensationAmt= validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

                data.e1099NEC_DetailExcessParachutePaymentAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

                data.e1099NEC_DetailFederalIncomeTaxWithheldAmt  = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);

                data.e1099NEC_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);

                if (current1099.Field13 != "")
                    data.e1099NEC_DetailTreasuryTippedOccupationCd1 = current1099.Field13;

                if (current1099.Field14 != "")
                    data.e1099NEC_DetailTreasuryTippedOccupationCd2 = current1099.Field14;

                data.e1099NEC_DetailOvertimeCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);

                if (current1099.Field5 != "")
                {
                    Vendor vendorData = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo VendorAddressInfo = dU.getAdrressInfo(vendorData.idAddressInfo, companyID);
                    data.e1099NEC_StateDetailsList = new List<Form1099StateEntry>();
                    Form1099StateEntry eachData = new Form1099StateEntry();
                    eachData.DetailStateAbbreviationCd = VendorAddressInfo.state;
                    eachData.DetailStateidNum = current1099.Field6;
                    eachData.DetailStateTaxWithheldAmt = current1099.Field5;
                    eachData.DetailStateIncomeAmt = current1099.Field7;
                    data.e1099NEC_StateDetailsList.Add(eachData);

                }
            }
            return data;
        }
    }
}
