/*
 * Turns stored 1099-MISC records into the string values of _1099MISCdata and _1099MISCStateData
 * objects. Process1099MISC loads a company's records for a tax year through DataUtilities. That
 * list then feeds Process1099MISCTotalGrp and Process1099MISC_StateTotal, which sum numbered
 * string fields of Main1099 into two-decimal totals, while Process1099MISCDetails maps a single
 * record to detail amounts, indicators and an optional state entry. The overloads that take
 * incorrectFormFiled and incorrectFrmtoRcpnt build totals and details for one record and write
 * zero amounts when either flag is set; Process1099MISCCorrectedEntry fetches the stored corrected
 * record for a vendor picked in a CorrectedEntryGrid. In the single-record paths, amounts pass
 * through FormValidator with the caller's error list by reference, and state entries take their
 * state code from the vendor's stored address.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// The methods of this class never write to its fields; they only call dU and validator, so one
    /// instance can serve any number of records and calls in any order.
    /// </summary>
    class Form1099Misc
    {


        public _1099MISCdata data = new _1099MISCdata();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        WELSANOR.MainSecurityManager amdDal = new WELSANOR.MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        /// <summary>
        /// Supplies the record list, the corrected entry, and the vendor and address lookups that
        /// each state block below relies on.
        /// </summary>
        DataUtilities dU = new DataUtilities();
        Vendor vd = new Vendor();
        AddressInfo ad = new AddressInfo();
        EmployeeInfo emp = new EmployeeInfo();
        /// <summary>
        /// Converts every amount in the single-record total and detail paths, and on each call
        /// receives the caller's error list by reference.
        /// </summary>
        FormValidator validator = new FormValidator();
        ErrorUtilities err = new ErrorUtilities();

        string Company_Id = "";
        string _taxyear = "";

        /// <summary>
        /// Returns the records of form type "1099-MISC" for the company and year exactly as
        /// DataUtilities builds them; dontIncludeUnder is passed through unchanged, so whatever it
        /// filters is decided there.
        /// </summary>
        public List<Main1099> Process1099MISC(string company_id, string taxYear, bool dontIncludeUnder)
        {
            List<Main1099> _1099List = new List<Main1099>();
            _1099List = dU.populate1099byFrmType(company_id, "1099-MISC", taxYear, dontIncludeUnder);

            return _1099List;
        }

        /// <summary>
        /// Sums each amount column over the whole list. Each field is parsed with decimal.TryParse
        /// under the current culture, so a null, empty or non-numeric value adds zero instead of
        /// throwing; for example, Field2 values "100.5", "abc" and "20" give a rent total of
        /// "120.50". An empty list gives "0.00" for every total, and no indicator or state list is
        /// set on the result.
        /// </summary>
        public _1099MISCdata Process1099MISCTotalGrp(List<Main1099> _1099List)
        {
            _1099MISCdata _1099misc = new _1099MISCdata();
            // Field5 is the federal withholding column. The same field-to-amount pairing is
            // repeated in the state totals and in both detail and single-record total methods, so
            // a column change has to be made in all of them.
            _1099misc.e1099MISC_TotalFederalIncomeTaxWithheldAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field5, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalRentAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field2, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalRoyaltyAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field3, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalOtherIncomeAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field4, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalFishingBoatProceedsAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field6, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalMedicalHealthCarePaymentsAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field7, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalSubstitutePaymentsAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field9, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalCropInsuranceProceedsAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field10, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field11, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            // Field23 is read here and again for the cash tips total below, so both totals always
            // carry the same sum.
            _1099misc.e1099MISC_TotalFishPurchasedForResaleAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field23, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalSection409ADeferralsAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field13, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalNonqlfyDeferredCompensationAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field15, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalCashTipsAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field23, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099misc.e1099MISC_TotalOvertimeCompensationAmt = _1099List.Select(i => { decimal dResult; return decimal.TryParse(i.Field14, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");


            return _1099misc;
        }
        /// <summary>
        /// Totals only the records whose VendorID appears in any state's id list. The dictionary
        /// keys are never read, so the result is one combined total across all states and carries
        /// no state code.
        /// </summary>
        public _1099MISCStateData Process1099MISC_StateTotal(string compId, List<Main1099> _1099miscList, Dictionary<string, List<long>> stateList)
        {
            // Flattening into a HashSet merges a vendor listed under two states into one id, so
            // that vendor's records are counted once, and each membership test in the filter is a
            // hash lookup.
            HashSet<long> allVendorIds = new HashSet<long>(stateList.Values.SelectMany(ids => ids));
            List<Main1099> state1099 = _1099miscList.Where(m => allVendorIds.Contains(m.VendorID)).ToList();
            _1099MISCStateData _1099miscstate = new _1099MISCStateData();

            // Counts records, not vendors: a vendor with two matching records adds 2 to this
            // count, and an empty match gives "0".
            _1099miscstate.e1099MISC_StateTotalTotalReportedRcpntFormCnt = state1099.Count.ToString();
            _1099miscstate.e1099MISC_StateTotalFederalIncomeTaxWithheldAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field5, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            // Field16 holds the state tax withheld; it is summed here and in no federal total.
            _1099miscstate.e1099MISC_StateTotalStateTaxWithheldAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field16, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalRentAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field2, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalRoyaltyAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field3, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalOtherIncomeAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field4, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalFishingBoatProceedsAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field6, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalMedicalHealthCarePaymentsAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field7, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalSubstitutePaymentsAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field9, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalCropInsuranceProceedsAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field10, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalAttorneyGrossProceedsPaidAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field11, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalFishPurchasedForResaleAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field23, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalSection409ADeferralsAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field13, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalNonqlfyDeferredCompensationAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field15, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalCashTipsAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field23, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");
            _1099miscstate.e1099MISC_StateTotalOvertimeCompensationAmt = state1099.Select(i => { decimal dResult; return decimal.TryParse(i.Field14, out dResult) ? dResult : decimal.Zero; }).Sum().ToString("0.00");

            return _1099miscstate;
        }



        /// <summary>
        /// Maps one record to the detail values of a 1099-MISC. Indicator fields become the strings
        /// "true" or "false" by exact, case-sensitive comparison with a fixed phrase, so "Second
        /// TIN Notice" or a trailing space yields "false". Amount fields go through the validator
        /// with errorlist passed by ref.
        /// </summary>
        public _1099MISCdata Process1099MISCDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            _1099MISCdata _1099misc = new _1099MISCdata();

            if (current1099.Field1 == "SECOND TIN NOTICE")
            {
                _1099misc.e1099MISC_DetailSecondTINNoticeInd = "true";
            }
            else
            {
                _1099misc.e1099MISC_DetailSecondTINNoticeInd = "false";
            }
            if (current1099.Field22 == "FATCA FILING REQUIREMENT")
            {
                _1099misc.e1099MISC_DetailFATCAFilingRequirementInd = "true";
            }
            else
            {
                _1099misc.e1099MISC_DetailFATCAFilingRequirementInd = "false";
            }
            // Each amount is taken from its own numbered field in a fixed order; Field12 and
            // Field19 to Field21 are not read by this method.
            _1099misc.e1099MISC_DetailRentAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailRoyaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailOtherIncomeAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailFishingBoatProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            // Field8 acts as a flag, not an amount: only the exact text "DIRECT SALE AMOUNT" sets
            // the indicator to "true".
            if (current1099.Field8 == "DIRECT SALE AMOUNT")
            {
                _1099misc.e1099MISC_DetailDirectSaleAboveThresholdInd = "true";
            }
            else
            {
                _1099misc.e1099MISC_DetailDirectSaleAboveThresholdInd = "false";
            }
            _1099misc.e1099MISC_DetailSubstitutePaymentsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailCropInsuranceProceedsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            // Field23 feeds both this amount and the cash tips amount below.
            _1099misc.e1099MISC_DetailFishPurchasedForResaleAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailSection409ADeferralsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
            _1099misc.e1099MISC_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
            // Occupation codes are copied only when the field is non-empty, and then lose leading
            // and trailing spaces, e.g. " 12 " becomes "12"; tabs or other whitespace stay, and a
            // field of only spaces ends up as "".
            if (!string.IsNullOrEmpty(current1099.Field24))
            {
                _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1 = current1099.Field24;
                _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1.TrimStart(' ');
                _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1.TrimEnd(' ');

            }
            if (!string.IsNullOrEmpty(current1099.Field25))
            {
                _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2 = current1099.Field25;
                _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2.TrimStart(' ');
                _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2.TrimEnd(' ');

            }
            _1099misc.e1099MISC_DetailOvertimeCompensationAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);


            //state

            if (current1099.Field16 != "" && current1099.Field17 != "")
            {

                // Reached only when both Field16 and Field17 differ from ""; a null field also
                // passes, because null != "" is true in C#. The state code is read from the
                // vendor's address record, not from the 1099 record.
                Vendor state_vd;
                AddressInfo state_ad;
                // Two lookups run for each such record: the vendor row supplies idAddressInfo,
                // which is then used to fetch the address.
                state_vd = dU.getVendorInfo(companyID, current1099.VendorID);
                state_ad = dU.getAdrressInfo(state_vd.idAddressInfo, companyID);
                // The list is created only in this branch, so when it is set it holds exactly one
                // entry; otherwise this method never assigns it.
                _1099misc.e1099MISC_StateDetailsList = new List<Form1099StateEntry>();
                Form1099StateEntry state_gen = new Form1099StateEntry();

                state_gen.DetailStateAbbreviationCd = state_ad.state;
                state_gen.DetailStateidNum = current1099.Field17;
                // State withholding, the state id and state income are copied as raw strings
                // without the validator, unlike the federal amounts above, so they keep whatever
                // format the record stores.
                state_gen.DetailStateTaxWithheldAmt = current1099.Field16;
                state_gen.DetailStateIncomeAmt = current1099.Field18;

                _1099misc.e1099MISC_StateDetailsList.Add(state_gen);
            }
            return _1099misc;
        }

        /// <summary>
        /// Looks up the stored corrected 1099-MISC for the vendor on the selected grid row, for the
        /// given company and tax year, and returns it as DataUtilities provides it.
        /// </summary>
        public Main1099 Process1099MISCCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 corrected1099Main = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "1099-MISC");


            return corrected1099Main;
        }
        /// <summary>
        /// Builds the total group for one corrected record. If either flag is set, every amount
        /// becomes "0.00"; otherwise each amount comes from the validator, using the same field
        /// pairing as the detail path. In both branches a non-empty Field16 adds exactly one state
        /// total, and Field17 is never checked here.
        /// </summary>
        public _1099MISCdata Process1099MISCTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            _1099MISCdata _1099misc = new _1099MISCdata();

            // Either flag alone is enough to zero the whole group; the record's own amounts are
            // not read in that case.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                _1099misc.e1099MISC_TotalFederalIncomeTaxWithheldAmt = "0.00";
                _1099misc.e1099MISC_TotalRentAmt = "0.00";
                _1099misc.e1099MISC_TotalRoyaltyAmt = "0.00";
                _1099misc.e1099MISC_TotalOtherIncomeAmt = "0.00";
                _1099misc.e1099MISC_TotalFishingBoatProceedsAmt = "0.00";
                _1099misc.e1099MISC_TotalMedicalHealthCarePaymentsAmt = "0.00";
                _1099misc.e1099MISC_TotalSubstitutePaymentsAmt = "0.00";
                _1099misc.e1099MISC_TotalCropInsuranceProceedsAmt = "0.00";
                _1099misc.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = "0.00";
                _1099misc.e1099MISC_TotalFishPurchasedForResaleAmt = "0.00";
                _1099misc.e1099MISC_TotalSection409ADeferralsAmt = "0.00";
                _1099misc.e1099MISC_TotalNonqlfyDeferredCompensationAmt = "0.00";
                _1099misc.e1099MISC_TotalCashTipsAmt = "0.00";
                _1099misc.e1099MISC_TotalOvertimeCompensationAmt = "0.00";
                //state grp



                if (current1099.Field16 != "")
                {
                    // The state code is still looked up in the zeroed branch, so the single state
                    // total names the vendor's state while reporting "0.00" withheld.
                    Vendor state_vd;
                    AddressInfo state_ad;
                    state_vd = dU.getVendorInfo(companyID, current1099.VendorID);
                    state_ad = dU.getAdrressInfo(state_vd.idAddressInfo, companyID);
                    _1099misc.e1099MISC_StateTotalList = new List<_1099MISCStateData>();
                    _1099MISCStateData _1099miscState = new _1099MISCStateData();

                    _1099miscState.e1099MISC_StateTotalStateAbbreviationCd1 = state_ad.state;
                    // The form count is written as "0" in this branch and in the other one; it is
                    // never derived from the record.
                    _1099miscState.e1099MISC_StateTotalTotalReportedRcpntFormCnt = "0";
                    _1099miscState.e1099MISC_StateTotalStateTaxWithheldAmt = "0.00";
                    _1099misc.e1099MISC_StateTotalList.Add(_1099miscState);

                }

            }
            else
            {

                // Amounts are converted one field at a time with the shared error list, so a bad
                // value in one field does not stop the others from being processed.
                _1099misc.e1099MISC_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalRentAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalRoyaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalOtherIncomeAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalFishingBoatProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalSubstitutePaymentsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalCropInsuranceProceedsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                // Field23 supplies both this total and the cash tips total below.
                _1099misc.e1099MISC_TotalFishPurchasedForResaleAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalSection409ADeferralsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalCashTipsAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                _1099misc.e1099MISC_TotalOvertimeCompensationAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                //state grp

                if (current1099.Field16 != "")
                {
                    Vendor state_vd;
                    AddressInfo state_ad;
                    state_vd = dU.getVendorInfo(companyID, current1099.VendorID);
                    state_ad = dU.getAdrressInfo(state_vd.idAddressInfo, companyID);
                    _1099misc.e1099MISC_StateTotalList = new List<_1099MISCStateData>();
                    _1099MISCStateData _1099miscState = new _1099MISCStateData();

                    _1099miscState.e1099MISC_StateTotalStateAbbreviationCd1 = state_ad.state;
                    _1099miscState.e1099MISC_StateTotalTotalReportedRcpntFormCnt = "0";
                    // Field16 is copied as its raw text rather than through the validator, unlike
                    // every federal amount in this branch.
                    _1099miscState.e1099MISC_StateTotalStateTaxWithheldAmt = current1099.Field16;
                    _1099misc.e1099MISC_StateTotalList.Add(_1099miscState);

                }
            }
            return _1099misc;
        }
        /// <summary>
        /// Corrected-entry form of the detail mapping. A set flag gives zero amounts, "false"
        /// indicators and no occupation codes; the state entry then keeps Field17 with zero
        /// amounts. With neither flag set it repeats the first overload, except that the state
        /// entry needs only a non-empty Field16.
        /// </summary>
        public _1099MISCdata Process1099MISCDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            _1099MISCdata _1099misc = new _1099MISCdata();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {

                // Every indicator is forced to "false" here whatever the record holds, so a zeroed
                // detail never carries a TIN, FATCA or direct sale flag.
                _1099misc.e1099MISC_DetailSecondTINNoticeInd = "false";
                _1099misc.e1099MISC_DetailFATCAFilingRequirementInd = "false";
                _1099misc.e1099MISC_DetailRentAmt = "0.00";
                _1099misc.e1099MISC_DetailRoyaltyAmt = "0.00";
                _1099misc.e1099MISC_DetailOtherIncomeAmt = "0.00";
                _1099misc.e1099MISC_DetailFederalIncomeTaxWithheldAmt = "0.00";
                _1099misc.e1099MISC_DetailFishingBoatProceedsAmt = "0.00";
                _1099misc.e1099MISC_DetailMedicalHealthCarePaymentsAmt = "0.00";
                _1099misc.e1099MISC_DetailDirectSaleAboveThresholdInd = "false";
                _1099misc.e1099MISC_DetailSubstitutePaymentsAmt = "0.00";
                _1099misc.e1099MISC_DetailCropInsuranceProceedsAmt = "0.00";
                _1099misc.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = "0.00";
                _1099misc.e1099MISC_DetailFishPurchasedForResaleAmt = "0.00";
                _1099misc.e1099MISC_DetailSection409ADeferralsAmt = "0.00";
                _1099misc.e1099MISC_DetailNonqlfyDeferredCompensationAmt = "0.00";
                _1099misc.e1099MISC_DetailCashTipsAmt = "0.00";
                _1099misc.e1099MISC_DetailOvertimeCompensationAmt = "0.00";
                if (current1099.Field16 != "")
                {

                    Vendor state_vd;
                    AddressInfo state_ad;
                    state_vd = dU.getVendorInfo(companyID, current1099.VendorID);
                    state_ad = dU.getAdrressInfo(state_vd.idAddressInfo, companyID);
                    _1099misc.e1099MISC_StateDetailsList = new List<Form1099StateEntry>();
                    Form1099StateEntry state = new Form1099StateEntry();

                    state.DetailStateAbbreviationCd = state_ad.state;
                    // Only the state id keeps its stored value; withholding and income are written
                    // as "0.00" below.
                    state.DetailStateidNum = current1099.Field17;
                    state.DetailStateTaxWithheldAmt = "0.00";
                    state.DetailStateIncomeAmt = "0.00";

                    _1099misc.e1099MISC_StateDetailsList.Add(state);
                }


            }
            else
            {

                // From here the mapping matches the first overload field for field, including the
                // exact-text indicator checks.
                if (current1099.Field1 == "SECOND TIN NOTICE")
                {
                    _1099misc.e1099MISC_DetailSecondTINNoticeInd = "true";
                }
                else
                {
                    _1099misc.e1099MISC_DetailSecondTINNoticeInd = "false";
                }
                if (current1099.Field22 == "FATCA FILING REQUIREMENT")
                {
                    _1099misc.e1099MISC_DetailFATCAFilingRequirementInd = "true";
                }
                else
                {
                    _1099misc.e1099MISC_DetailFATCAFilingRequirementInd = "false";
                }
                _1099misc.e1099MISC_DetailRentAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailRoyaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailOtherIncomeAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailFishingBoatProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailMedicalHealthCarePaymentsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                if (current1099.Field8 == "DIRECT SALE AMOUNT")
                {
                    _1099misc.e1099MISC_DetailDirectSaleAboveThresholdInd = "true";
                }
                else
                {
                    _1099misc.e1099MISC_DetailDirectSaleAboveThresholdInd = "false";
                }
                _1099misc.e1099MISC_DetailSubstitutePaymentsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailCropInsuranceProceedsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailAttorneyGrossProceedsPaidAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                // Field23 is read for both this amount and the cash tips amount below.
                _1099misc.e1099MISC_DetailFishPurchasedForResaleAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailSection409ADeferralsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailNonqlfyDeferredCompensationAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                _1099misc.e1099MISC_DetailCashTipsAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                // As in the first overload, the codes are set only when present and are trimmed of
                // spaces only.
                if (!string.IsNullOrEmpty(current1099.Field24))
                {
                    _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1 = current1099.Field24;
                    _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1.TrimStart(' ');
                    _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd1.TrimEnd(' ');

                }
                if (!string.IsNullOrEmpty(current1099.Field25))
                {
                    _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2 = current1099.Field25;
                    _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2.TrimStart(' ');
                    _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2 = _1099misc.e1099MISC_DetailTreasuryTippedOccupationCd2.TrimEnd(' ');

                }
                _1099misc.e1099MISC_DetailOvertimeCompensationAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);


                //state
                if (current1099.Field16 != "")
                {

                    // Unlike the first overload, Field17 may be empty or null here and is copied
                    // into the state entry as is.
                    Vendor state_vd;
                    AddressInfo state_ad;
                    state_vd = dU.getVendorInfo(companyID, current1099.VendorID);
                    state_ad = dU.getAdrressInfo(state_vd.idAddressInfo, companyID);
                    _1099misc.e1099MISC_StateDetailsList = new List<Form1099StateEntry>();
                    Form1099StateEntry state = new Form1099StateEntry();

                    state.DetailStateAbbreviationCd = state_ad.state;
                    state.DetailStateidNum = current1099.Field17;
                    // Withholding and income stay unvalidated strings, matching the first
                    // overload's state entry.
                    state.DetailStateTaxWithheldAmt = current1099.Field16;
                    state.DetailStateIncomeAmt = current1099.Field18;

                    _1099misc.e1099MISC_StateDetailsList.Add(state);
                }
            }
            return _1099misc;
        }
    }
}
