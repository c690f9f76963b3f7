/*
 * Turns rows of 1099-OID recipient data (Main1099 records whose numbered Field properties hold
 * text amounts and codes) into the _1099OIDdata objects that a producer fills in. Process1099OID
 * loads the rows for a company and year. The list overload of Process1099OIDTotalGrp and
 * Process1099OID_StateTotalGrp sum the amount fields across rows, overall and for one state. The
 * Process1099OIDDetails overloads and the record overload of Process1099OIDTotalGrp map one row at
 * a time. Per-row methods pass every amount through the shared validator with one errorlist
 * reference, while the summing methods parse with decimal.TryParse and count text that does not
 * parse as zero.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using WELSANOR;

namespace TorsaVan
{
    class Oid1099Processor
    {
        //store our tax_year and company ID
        string tax_Year = "";
        string companyID = "";

        public Form1099IntRecord data = new Form1099IntRecord();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        
        WELSANOR.MainSecurityManager amdDal = new WELSANOR.MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// One validator instance serves every call on this processor: the per-row methods use it
        /// for amount values and the state total uses its ToDec.
        /// </summary>
        FormValidator validator = new FormValidator();

        /// <summary>
        /// Returns whatever dU.populate1099byFrmType yields, with the form-type argument fixed to
        /// "1099OID" and the company and year passed through unchanged; the companyID and tax_Year
        /// fields are not set here.
        /// </summary>
        public List<Main1099> Process1099OID(string company_ID, string taxYear)
        {
            List<Main1099> _1099sForCompany = new List<Main1099>();

            _1099sForCompany = dU.populate1099byFrmType(company_ID, "1099OID", taxYear);

            return _1099sForCompany;
        }

        /// <summary>
        /// Sums ten amount fields across every row. Each value is parsed with decimal.TryParse
        /// under the current culture, so blank, null or non-numeric text adds 0 instead of
        /// throwing. Example for Field4 over rows "12.50", "abc" and "7": 12.50 + 0 + 7 = 19.50,
        /// stored as the string "19.50". An empty list gives "0" for every total. Only the totals
        /// are set; the state total list keeps whatever the new object holds.
        /// </summary>
        public _1099OIDdata Process1099OIDTotalGrp(List<Main1099> _1099List)
        {
            _1099OIDdata _1099TotalGroupdata = new _1099OIDdata();

            // The field-to-total mapping (Field4 withheld, Field1 discount, Field2 interest,
            // Field3 penalty, then Field5, Field6, Field10, Field11, Field20, Field21) is the same
            // in the state, detail and per-row total methods, so a change here must be mirrored
            // there.
            _1099TotalGroupdata.e1099OID_TotalFederalIncomeTaxWithheldAmt = (_1099List.Select(i => decimal.TryParse(i.Field4, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalOriginalIssueDiscountAmt = (_1099List.Select(i => decimal.TryParse(i.Field1, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalOtherPeriodicInterestAmt = (_1099List.Select(i => decimal.TryParse(i.Field2, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalEarlyWithdrawalPenaltyAmt = (_1099List.Select(i => decimal.TryParse(i.Field3, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalMarketDiscountAmt = (_1099List.Select(i => decimal.TryParse(i.Field5, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalAcquisitionPremiumAmt = (_1099List.Select(i => decimal.TryParse(i.Field6, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalTreasuryObligationOIDAmt = (_1099List.Select(i => decimal.TryParse(i.Field10, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalInvestmentExpenseAmt = (_1099List.Select(i => decimal.TryParse(i.Field11, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalBondPremiumAmt = (_1099List.Select(i => decimal.TryParse(i.Field20, out decimal value) ? value : 0m).Sum().ToString());

            _1099TotalGroupdata.e1099OID_TotalTaxExemptOIDAmt = (_1099List.Select(i => decimal.TryParse(i.Field21, out decimal value) ? value : 0m).Sum().ToString());

            return _1099TotalGroupdata;
        }
        /// <summary>
        /// Builds totals for one state code from the rows whose first state slot (Field12) or
        /// second state slot (Field15) equals it. A row that names the state in either slot adds
        /// its federal and other amounts once.
        /// </summary>
        public _1099OIDStateData Process1099OID_StateTotalGrp(List<Main1099> _1099oidList, string state)
        {
            _1099OIDStateData stateTotalGroupData = new _1099OIDStateData();

            // Matching is plain string equality, so "ca" does not match "CA" and a padded code
            // does not match. A row that holds the state in both slots still appears only once in
            // this list.
            List<Main1099> _1099sForState = _1099oidList.Where(i => i.Field12 == state || i.Field15 == state).ToList();

            // The form count is the number of matching rows, e.g. three rows naming the state in
            // any slot give "3".
            stateTotalGroupData.e1099OID_StateTotalTotalReportedRcpntFormCnt = _1099sForState.Count.ToString();

            stateTotalGroupData.e1099OID_StateTotalFederalIncomeTaxWithheldAmt = _1099sForState.Select(i => decimal.TryParse(i.Field4, out decimal value) ? value : 0m).Sum().ToString();

            // State tax withheld is the only total that depends on the slot. Field14 is summed for
            // rows whose first state matches and Field17 for rows whose second state matches, both
            // through validator.ToDec. Example: row A with Field12 = state and Field14 "100", and
            // row B with Field15 = state and Field17 "40", give 140. A row with the state in both
            // slots adds both its Field14 and its Field17.
            stateTotalGroupData.e1099OID_StateTotalStateTaxWithheldAmt = (_1099sForState.Where(i => i.Field12 == state).Sum(i => validator.ToDec(i.Field14)) +
                                                                          _1099sForState.Where(i => i.Field15 == state).Sum(i => validator.ToDec(i.Field17)))
                                                                          .ToString();
            
            // The remaining amounts use the same TryParse-or-zero rule and field mapping as the
            // overall totals, limited to the matching rows.
            stateTotalGroupData.e1099OID_StateTotalOriginalIssueDiscountAmt = _1099sForState.Select(i => decimal.TryParse(i.Field1, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalOtherPeriodicInterestAmt = _1099sForState.Select(i => decimal.TryParse(i.Field2, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalEarlyWithdrawalPenaltyAmt = _1099sForState.Select(i => decimal.TryParse(i.Field3, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotaMarketDiscountAmt = _1099sForState.Select(i => decimal.TryParse(i.Field5, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalAcquisitionPremiumAmt = _1099sForState.Select(i => decimal.TryParse(i.Field6, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalTreasuryObligationOIDAmt = _1099sForState.Select(i => decimal.TryParse(i.Field10, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalInvestmentExpenseAmt = _1099sForState.Select(i => decimal.TryParse(i.Field11, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalBondPremiumAmt = _1099sForState.Select(i => decimal.TryParse(i.Field20, out decimal value) ? value : 0m).Sum().ToString();

            stateTotalGroupData.e1099OID_StateTotalTaxExemptOIDAmt = _1099sForState.Select(i => decimal.TryParse(i.Field21, out decimal value) ? value : 0m).Sum().ToString();

            return stateTotalGroupData;
        }
        /// <summary>
        /// Maps one row to detail data without any blanking. The indicators come from Field18 and
        /// Field19, every amount goes through the validator, and up to two state entries are built
        /// from Field12–14 and Field15–17. The else branch of the strict overload below repeats
        /// this body step for step, so an edit here usually needs the same edit there.
        /// </summary>
        public _1099OIDdata Process1099OIDDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)//passes in the column data for 1 recipient, returns the data structure to be used in the producer
        {
            _1099OIDdata _1099detaildata = new _1099OIDdata();//create the data structure to pass to the producer to be filled

            // Only the exact value "C" sets the second notice indicator to "X"; any other value,
            // including lowercase, empty or null, leaves it empty.
            if (current1099.Field18 == "C")
            {
                _1099detaildata.e1099OID_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                _1099detaildata.e1099OID_DetailSecondTINNoticeInd = "";
            }

            // Field19 equal to "X" gives "0X0" and every other value, including empty, gives
            // "0X2", so this indicator is never blank in this method.
            if (current1099.Field19 == "X")
            {
                _1099detaildata.e1099OID_DetailFATCAFilingRequirementInd = "0X0";
            }
            else
            {
                _1099detaildata.e1099OID_DetailFATCAFilingRequirementInd = "0X2";
            }

            // Every amount passes through validator.Get1099AmountValue with the same companyID and
            // the same errorlist reference, so whatever the validator records builds up in the
            // order of these calls.
            _1099detaildata.e1099OID_DetailOriginalIssueDiscountAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailOtherPeriodicInterestAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailAcquisitionPremiumAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            // The description is set only when Field7 is not the empty string; otherwise it keeps
            // whatever the new object holds. C# treats null operands of + as empty, and TrimEnd
            // removes only trailing spaces, so "AB " + "12" + "  " gives "AB 12".
            if (current1099.Field7 != "")
            {      //if field7 not null, field 8 and 9 may be null
                _1099detaildata.e1099OID_DetailCUSIPNumberOrObligationDesc = current1099.Field7 + current1099.Field8 + current1099.Field9;
                _1099detaildata.e1099OID_DetailCUSIPNumberOrObligationDesc = _1099detaildata.e1099OID_DetailCUSIPNumberOrObligationDesc.TrimEnd(' ');
            }
            _1099detaildata.e1099OID_DetailTreasuryObligationOIDAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field20, companyID, ref errorlist);
            _1099detaildata.e1099OID_DetailTaxExemptOIDAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);

            // State entries copy the code, ID number and withheld text as given, without the
            // validator. The list is created only when at least one state code is present.
            if (current1099.Field12 != "")
            {
                _1099detaildata.e1099OID_StateDetailsList = new List<Form1099StateEntry>();

                Form1099StateEntry stateData1 = new Form1099StateEntry();

                stateData1.DetailStateAbbreviationCd = current1099.Field12;
                stateData1.DetailStateidNum = current1099.Field13;
                stateData1.DetailStateTaxWithheldAmt = current1099.Field14;

                _1099detaildata.e1099OID_StateDetailsList.Add(stateData1);
            }

            // The second entry is added after the first, so the list order is first state, then
            // second. The inner check creates the list only when the first block skipped it;
            // creating it unconditionally would discard the first entry.
            if (current1099.Field15 != "")
            {                                                            
                if (current1099.Field12 == "")//if the first state object is null create the list here before the second adds itself
                {
                    _1099detaildata.e1099OID_StateDetailsList = new List<Form1099StateEntry>();
                }

                Form1099StateEntry stateData2 = new Form1099StateEntry();

                stateData2.DetailStateAbbreviationCd = current1099.Field15;
                stateData2.DetailStateidNum = current1099.Field16;
                stateData2.DetailStateTaxWithheldAmt = current1099.Field17;

                _1099detaildata.e1099OID_StateDetailsList.Add(stateData2);
            }

            return _1099detaildata;//return and pass to the producer to be filled in
        }

        //strict version of TOTAL GROUP - this will blank any values that should be blank
        public _1099OIDdata Process1099OIDTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)//passes in the column data for 1 recippient, returns the data structure to be used in the producer
        {
            // Builds a total group for a single row. When incorrectFormFiled or
            // incorrectFrmtoRcpnt is true, all ten amounts are set to "" and each state that is
            // present gets an entry holding only its code. Otherwise the amounts go through the
            // validator, and each state that is present is reported with a form count of "1" and
            // its own withheld text.
            _1099OIDdata _1099totalgroupdata = new _1099OIDdata();//create the data structure to pass to the producer to be filled

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                _1099totalgroupdata.e1099OID_TotalFederalIncomeTaxWithheldAmt = "";
                _1099totalgroupdata.e1099OID_TotalOriginalIssueDiscountAmt = "";
                _1099totalgroupdata.e1099OID_TotalOtherPeriodicInterestAmt = "";
                _1099totalgroupdata.e1099OID_TotalEarlyWithdrawalPenaltyAmt = "";
                _1099totalgroupdata.e1099OID_TotalMarketDiscountAmt = "";
                _1099totalgroupdata.e1099OID_TotalAcquisitionPremiumAmt = "";
                _1099totalgroupdata.e1099OID_TotalTreasuryObligationOIDAmt = "";
                _1099totalgroupdata.e1099OID_TotalInvestmentExpenseAmt = "";
                _1099totalgroupdata.e1099OID_TotalBondPremiumAmt = "";
                _1099totalgroupdata.e1099OID_TotalTaxExemptOIDAmt = "";

                // The state codes are kept through the blanking, so the entries still show which
                // states the row names. Their count and withheld values are empty strings, not
                // "0".
                if (current1099.Field12 != "")
                {
                    _1099totalgroupdata.e1099OID_StateTotalList = new List<_1099OIDStateData>();

                    _1099OIDStateData stateData1 = new _1099OIDStateData();

                    stateData1.e1099OID_StateTotalStateAbbreviationCd = current1099.Field12;
                    stateData1.e1099OID_StateTotalTotalReportedRcpntFormCnt = "";
                    stateData1.e1099OID_StateTotalStateTaxWithheldAmt = "";

                    _1099totalgroupdata.e1099OID_StateTotalList.Add(stateData1);
                }

                if (current1099.Field15 != "")
                {
                    if (current1099.Field12 == "")//if the first state object is null create the list here before the second adds itself
                    {
                        _1099totalgroupdata.e1099OID_StateTotalList = new List<_1099OIDStateData>();
                    }
                    _1099OIDStateData stateData2 = new _1099OIDStateData();

                    stateData2.e1099OID_StateTotalStateAbbreviationCd = current1099.Field15;
                    stateData2.e1099OID_StateTotalTotalReportedRcpntFormCnt = "";
                    stateData2.e1099OID_StateTotalStateTaxWithheldAmt = "";

                    _1099totalgroupdata.e1099OID_StateTotalList.Add(stateData2);
                }
            }
            else
            {
                // Unlike the list overload, which parses sums with TryParse, these totals are
                // whatever the validator returns for each single field of this row, with companyID
                // and errorlist threaded through.
                _1099totalgroupdata.e1099OID_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalOriginalIssueDiscountAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalOtherPeriodicInterestAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalAcquisitionPremiumAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalTreasuryObligationOIDAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalBondPremiumAmt = validator.Get1099AmountValue(current1099.Field20, companyID, ref errorlist);
                _1099totalgroupdata.e1099OID_TotalTaxExemptOIDAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);

                if (current1099.Field12 != "")
                {
                    _1099totalgroupdata.e1099OID_StateTotalList = new List<_1099OIDStateData>();

                    _1099OIDStateData stateData1 = new _1099OIDStateData();

                    stateData1.e1099OID_StateTotalStateAbbreviationCd = current1099.Field12;
                    // Each state slot stands for this one row, so its count is fixed at "1". A row
                    // whose two slots name the same state gives two entries, each with count "1".
                    stateData1.e1099OID_StateTotalTotalReportedRcpntFormCnt = "1";
                    // The withheld value is copied as raw text without the validator, unlike the
                    // amounts above.
                    stateData1.e1099OID_StateTotalStateTaxWithheldAmt = current1099.Field14;

                    _1099totalgroupdata.e1099OID_StateTotalList.Add(stateData1);
                }

                if (current1099.Field15 != "")
                {
                    if (current1099.Field12 == "")//if the first state object is null create the list here before the second adds itself
                    {
                        _1099totalgroupdata.e1099OID_StateTotalList = new List<_1099OIDStateData>();
                    }

                    _1099OIDStateData stateData2 = new _1099OIDStateData();

                    stateData2.e1099OID_StateTotalStateAbbreviationCd = current1099.Field15;
                    stateData2.e1099OID_StateTotalTotalReportedRcpntFormCnt = "1";
                    stateData2.e1099OID_StateTotalStateTaxWithheldAmt = current1099.Field17;

                    _1099totalgroupdata.e1099OID_StateTotalList.Add(stateData2);
                }
            }
            return _1099totalgroupdata;//return and pass to the producer to be filled in

        }

        //strict version of DETAIL - this will blank any values that should be blank
        public _1099OIDdata Process1099OIDDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)//passes in the column data for 1 recippient, returns the data structure to be used in the producer
        {
            // Strict detail mapping. With either flag set, both indicators and all amounts become
            // "" and state entries keep only their code and ID number. Otherwise it gives the same
            // result as the non-strict overload. The CUSIP description is not set in the blanked
            // branch.
            _1099OIDdata _1099detaildata = new _1099OIDdata();//create the data structure to pass to the producer to be filled

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                // Both indicators are "" here, so the "0X2" value that the other branch gives for
                // a missing Field19 does not apply.
                _1099detaildata.e1099OID_DetailSecondTINNoticeInd = "";
                _1099detaildata.e1099OID_DetailFATCAFilingRequirementInd = "";
                _1099detaildata.e1099OID_DetailOriginalIssueDiscountAmt = "";
                _1099detaildata.e1099OID_DetailOtherPeriodicInterestAmt = "";
                _1099detaildata.e1099OID_DetailEarlyWithdrawalPenaltyAmt = "";
                _1099detaildata.e1099OID_DetailFederalIncomeTaxWithheldAmt = "";
                _1099detaildata.e1099OID_DetailMarketDiscountAmt = "";
                _1099detaildata.e1099OID_DetailAcquisitionPremiumAmt = "";
                _1099detaildata.e1099OID_DetailTreasuryObligationOIDAmt = "";
                _1099detaildata.e1099OID_DetailInvestmentExpenseAmt = "";
                _1099detaildata.e1099OID_DetailBondPremiumAmt = "";
                _1099detaildata.e1099OID_DetailTaxExemptOIDAmt = "";

                if (current1099.Field12 != "")
                {
                    _1099detaildata.e1099OID_StateDetailsList = new List<Form1099StateEntry>();

                    Form1099StateEntry stateData1 = new Form1099StateEntry();

                    stateData1.DetailStateAbbreviationCd = current1099.Field12;
                    stateData1.DetailStateidNum = current1099.Field13;
                    // The state ID number from Field13 is kept while the withheld amount is
                    // blanked; the second slot below does the same with Field16.
                    stateData1.DetailStateTaxWithheldAmt = "";

                    _1099detaildata.e1099OID_StateDetailsList.Add(stateData1);
                }

                if (current1099.Field15 != "")
                {
                    if (current1099.Field12 == "")//if the first state object is null create the list here before the second adds itself
                    {
                        _1099detaildata.e1099OID_StateDetailsList = new List<Form1099StateEntry>();
                    }

                    Form1099StateEntry stateData2 = new Form1099StateEntry();

                    stateData2.DetailStateAbbreviationCd = current1099.Field15;
                    stateData2.DetailStateidNum = current1099.Field16;
                    stateData2.DetailStateTaxWithheldAmt = "";

                    _1099detaildata.e1099OID_StateDetailsList.Add(stateData2);
                }
            }

            else
            {
                // From here on the branch repeats the non-strict overload step for step, including
                // the "C" and "X" checks and the validator calls.
                if (current1099.Field18 == "C")
                {
                    _1099detaildata.e1099OID_DetailSecondTINNoticeInd = "X";
                }
                else
                {
                    _1099detaildata.e1099OID_DetailSecondTINNoticeInd = "";
                }

                if (current1099.Field19 == "X")
                {
                    _1099detaildata.e1099OID_DetailFATCAFilingRequirementInd = "0X0";
                }
                else
                {
                    _1099detaildata.e1099OID_DetailFATCAFilingRequirementInd = "0X2";
                }

                _1099detaildata.e1099OID_DetailOriginalIssueDiscountAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailOtherPeriodicInterestAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailAcquisitionPremiumAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                if (current1099.Field7 != "")
                {      //if field7 not null, field 8 and 9 may be null
                    _1099detaildata.e1099OID_DetailCUSIPNumberOrObligationDesc = current1099.Field7 + current1099.Field8 + current1099.Field9;
                    _1099detaildata.e1099OID_DetailCUSIPNumberOrObligationDesc = _1099detaildata.e1099OID_DetailCUSIPNumberOrObligationDesc.TrimEnd(' ');
                }
                _1099detaildata.e1099OID_DetailTreasuryObligationOIDAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field20, companyID, ref errorlist);
                _1099detaildata.e1099OID_DetailTaxExemptOIDAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);

                // As in the non-strict overload, state entries carry the raw Field14 and Field17
                // text, and the list exists only if a state code is present.
                if (current1099.Field12 != "")
                {
                    _1099detaildata.e1099OID_StateDetailsList = new List<Form1099StateEntry>();

                    Form1099StateEntry stateData1 = new Form1099StateEntry();

                    stateData1.DetailStateAbbreviationCd = current1099.Field12;
                    stateData1.DetailStateidNum = current1099.Field13;
                    stateData1.DetailStateTaxWithheldAmt = current1099.Field14;

                    _1099detaildata.e1099OID_StateDetailsList.Add(stateData1);
                }

                if (current1099.Field15 != "")
                {
                    if (current1099.Field12 == "")//if the first state object is null create the list here before the second adds itself
                    {
                        _1099detaildata.e1099OID_StateDetailsList = new List<Form1099StateEntry>();
                    }

                    Form1099StateEntry stateData2 = new Form1099StateEntry();

                    stateData2.DetailStateAbbreviationCd = current1099.Field15;
                    stateData2.DetailStateidNum = current1099.Field16;
                    stateData2.DetailStateTaxWithheldAmt = current1099.Field17;

                    _1099detaildata.e1099OID_StateDetailsList.Add(stateData2);
                }
            }

            // A new object is built on every call, and nothing is written to the processor's own
            // fields, so calls for different rows do not affect one another through this class.
            return _1099detaildata;//return and pass to the producer to be filled in
        }
    }
}
