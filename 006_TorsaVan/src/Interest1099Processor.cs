/*
 * Builds 1099-INT filing data from Main1099 records, whose amounts arrive as strings in numbered
 * fields. Process1099INT loads the records for a company and tax year through DataUtilities and
 * returns a List<Main1099>, the same type the list-based total methods accept. Those methods sum
 * the amounts into a file-level total or a per-state total. The other methods map one record into
 * a detail or total record, with up to two state entries taken from Field16 and Field19. The
 * corrected-return overloads write every amount as "0" when either of their two flags is set, and
 * keep the identifying fields; otherwise single-record amounts go through
 * FormValidator.Get1099AmountValue, which receives the caller's error list by reference.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    /// <summary>
    /// Holds no state between calls other than the fields set in the constructor, so each method's
    /// result depends only on its arguments and those helpers.
    /// </summary>
    class Interest1099Processor
    {
        /// <summary>
        /// Created empty by the constructor and public, so callers can read or replace it; no
        /// method below reads or writes it.
        /// </summary>
        public Form1099IntRecord data;
        public GenericFormData genData;
        /// <summary>
        /// Starts as an empty list from the constructor; the methods below build their own state
        /// lists instead of adding to this one.
        /// </summary>
        public List<Form1099StateEntry> state_list;
        private WELSANOR.MainSecurityManager amdDal;
        private PublicVariables pb;
        /// <summary>
        /// Loads record lists and corrected entries; every data-access method here calls through
        /// it, so it must be non-null, which the constructor guarantees.
        /// </summary>
        private DataUtilities dU;
        /// <summary>
        /// Converts single-record amount strings; its Get1099AmountValue takes the company id and
        /// the error list by ref, so one list can gather entries across many calls.
        /// </summary>
        private FormValidator validator;

        /// <summary>
        /// Passes the form type as the literal "1099INT", so only the company id and tax year vary
        /// between calls.
        /// </summary>
        public List<Main1099> Process1099INT(string company_id, string taxYear)
        {
            List<Main1099> _1099INTList = new List<Main1099>();

            // The empty list created above is discarded and replaced by whatever the loader
            // returns, so the result is exactly the loader's list.
            _1099INTList = dU.populate1099byFrmType(company_id, "1099INT", taxYear);

            return _1099INTList;
        }

        /*1099INT*/
        public Form1099IntRecord Process1099INTTotalGrp(List<Main1099> current1099)
        {
            // Sums every record in the list, regardless of state, into one total record. An empty
            // list yields "0.00" in every amount, and a null list throws when Select runs.
            Form1099IntRecord _1099INTtotalData = new Form1099IntRecord();

            
            // Each amount is parsed with decimal.TryParse in the current culture; null, empty or
            // unparseable text counts as zero rather than failing. For example Field3 values
            // "100.50", "abc" and "20" sum to 120.50, which N2 formats as "120.50" (with group
            // separators, so 1234.5 becomes "1,234.50" in en-US).
            _1099INTtotalData.e1099INT_TotalInterestIncomeAmt = current1099.Select(i => decimal.TryParse(i.Field3, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalEarlyWithdrawalPenaltyAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalUSSavingsBondsTreasObligIntAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalInvestmentExpenseAmt = current1099.Select(i => decimal.TryParse(i.Field7, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalForeignTaxesPaidAmt = current1099.Select(i => decimal.TryParse(i.Field8, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalTaxExemptInterestAmt = current1099.Select(i => decimal.TryParse(i.Field10, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalSpcfdPrvtActyBondInterestAmt = current1099.Select(i => decimal.TryParse(i.Field11, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalMarketDiscountAmt = current1099.Select(i => decimal.TryParse(i.Field12, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalBondPremiumAmt = current1099.Select(i => decimal.TryParse(i.Field13, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            // The treasury-bond premium total is taken from Field23 and the tax-exempt bond
            // premium from Field14, matching the field mapping used by every other method in this
            // class.
            _1099INTtotalData.e1099INT_TotalTreasuryObligBondPremiumAmt = current1099.Select(i => decimal.TryParse(i.Field23, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTtotalData.e1099INT_TotalTaxExemptBondPremiumAmt = current1099.Select(i => decimal.TryParse(i.Field14, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
    
            return _1099INTtotalData;
        }

        /// <summary>
        /// Builds the total for one state code. It selects records whose first state (Field16) or
        /// second state (Field19) equals the code, then counts and sums only those records. The
        /// abbreviation code on the result is not assigned here.
        /// </summary>
        public Form1099IntRecord Process1099INTStateTotal(List<Main1099> _1099INTList, string state)
        {
            Form1099IntRecord _1099INTStateTotalData = new Form1099IntRecord();

            // Comparison uses string equality, so it is case-sensitive and a record matching on
            // both fields appears only once in the filtered list.
            List<Main1099> StateList_1099INT = _1099INTList.Where(i => i.Field16 == state || i.Field19 == state).ToList();

            // The count is of matching records, not state entries, so a record listing the same
            // state twice counts as one form.
            _1099INTStateTotalData.e1099INT_StateTotalTotalReportedRcpntFormCnt = StateList_1099INT.Count.ToString();
            // Withholding is summed per state slot: Field18 for records matching in Field16 and
            // Field21 for those matching in Field19. Example for "CA": record A (Field16 CA,
            // Field18 10), B (Field19 CA, Field21 5), C (both CA, Field18 1, Field21 2) gives
            // count 3 and withholding 10+5+1+2 = "18.00".
            _1099INTStateTotalData.e1099INT_StateTotalStateTaxWithheldAmt = (
                StateList_1099INT.Where(i => i.Field16 == state).Sum(i => validator.ToDec(i.Field18)) + StateList_1099INT.Where(i => i.Field19 == state).Sum(i => validator.ToDec(i.Field21))
                ).ToString("N2");   
            
            // Unlike withholding, the federal-style amounts are summed in full for each matching
            // record, so a record listed under two states adds its whole interest to both states'
            // totals.
            _1099INTStateTotalData.e1099INT_StateTotalInterestIncomeAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field3, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalEarlyWithdrawalPenaltyAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field4, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalUSSavingsBondsTreasObligIntAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field5, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalFederalIncomeTaxWithheldAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field6, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalInvestmentExpenseAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field7, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalForeignTaxesPaidAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field8, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalTaxExemptInterestAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field10, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalSpcfdPrvtActyBondInterestAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field11, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalMarketDiscountAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field12, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalBondPremiumAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field13, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalTreasuryObligBondPremiumAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field23, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
            _1099INTStateTotalData.e1099INT_StateTotalTaxExemptBondPremiumAmt = StateList_1099INT.Select(i => decimal.TryParse(i.Field14, out decimal val) ? val : decimal.Zero).Sum().ToString("N2");
    
            return _1099INTStateTotalData;
        }

        /// <summary>
        /// Maps one record to a detail record for an original filing. Every amount goes through the
        /// validator with the shared error list; code fields are copied as text, and state entries
        /// are added for each non-empty state slot.
        /// </summary>
        public Form1099IntRecord Process1099INTDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099IntRecord _1099INTdetailData = new Form1099IntRecord();

            // Calls run in this order, so any entries the validator adds to the error list appear
            // in field order from Field3 through Field14.
            _1099INTdetailData.e1099INT_DetailInterestIncomeAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailUSSavingsBondsTreasObligIntAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            // The country or possession code is copied unchanged, with no trimming or validation.
            _1099INTdetailData.e1099INT_DetailForeignCountryOrUSPossessionCd = current1099.Field9;
            _1099INTdetailData.e1099INT_DetailTaxExemptInterestAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailSpcfdPrvtActyBondInterestAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            _1099INTdetailData.e1099INT_DetailTreasuryObligBondPremiumAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);

            _1099INTdetailData.e1099INT_DetailTaxExemptBondPremiumAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);

            // Only an exact "Y" sets the indicator to "X"; "y", "Yes" or null leave it empty.
            if (current1099.Field1 == "Y")
            {
                _1099INTdetailData.e1099INT_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                _1099INTdetailData.e1099INT_DetailSecondTINNoticeInd = "";
            }
            // Same rule as the second TIN notice: Field22 must be exactly "Y" for the FATCA
            // indicator to be "X".
            if (current1099.Field22 == "Y")
            {
                _1099INTdetailData.e1099INT_DetailFATCAFilingRequirementInd = "X";
            }
            else
            {
                _1099INTdetailData.e1099INT_DetailFATCAFilingRequirementInd = "";
            }

            // The check excludes only the empty string, so Field2 must be non-null here; spaces
            // are trimmed from both ends, so "  12345  " becomes "12345". An empty Field2 leaves
            // the routing number unassigned.
            if (current1099.Field2 != "")
            {
                _1099INTdetailData.e1099INT_DetailPayerRoutingTransitNum = current1099.Field2.TrimStart(' ');
                _1099INTdetailData.e1099INT_DetailPayerRoutingTransitNum = _1099INTdetailData.e1099INT_DetailPayerRoutingTransitNum.TrimEnd(' ');
            }

            // Same precondition and trimming as the routing number, applied to the CUSIP value in
            // Field15.
            if (current1099.Field15 != "")
            {
                _1099INTdetailData.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum = current1099.Field15.TrimStart(' ');
                _1099INTdetailData.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum = _1099INTdetailData.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum.TrimEnd(' ');
            }
           
            // The first state slot creates the list; its withholding is copied as raw text, unlike
            // the other amounts, which go through the validator.
            if (current1099.Field16 != "")
            {
                _1099INTdetailData.e1099INT_DetailState = new List<Form1099StateEntry>();
                Form1099StateEntry _1099StateDetailData = new Form1099StateEntry();

                _1099StateDetailData.DetailStateAbbreviationCd = current1099.Field16;
                _1099StateDetailData.DetailStateidNum = current1099.Field17;
                _1099StateDetailData.DetailStateTaxWithheldAmt = current1099.Field18;

                _1099INTdetailData.e1099INT_DetailState.Add(_1099StateDetailData);
            }

            // The second state slot appends to the list made above, or creates the list itself
            // when the first slot is empty. When both slots are empty the detail state list is not
            // assigned by this method.
            if (current1099.Field19 != "")
            {
                // Without this, a record with only a second state would call Add on a list this
                // method never created.
                if (current1099.Field16 == "")
                {
                    _1099INTdetailData.e1099INT_DetailState = new List<Form1099StateEntry>();
                }
                Form1099StateEntry _1099StateDetailData = new Form1099StateEntry();

                _1099StateDetailData.DetailStateAbbreviationCd = current1099.Field19;
                _1099StateDetailData.DetailStateidNum = current1099.Field20;
                _1099StateDetailData.DetailStateTaxWithheldAmt = current1099.Field21;

                _1099INTdetailData.e1099INT_DetailState.Add(_1099StateDetailData);
            }
            return _1099INTdetailData;
        }

        /// <summary>
        /// Fetches one record for a corrected return by company, tax year and the vendor id on the
        /// selected grid row; selectedFile must be non-null.
        /// </summary>
        public Main1099 Process1099INTCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            // The form type is fixed to "1099INT", so the grid row supplies only the vendor id.
            Main1099 current1099 = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "1099INT");
            return current1099;
        }

        /// <summary>
        /// Builds a total record from a single record for a corrected return. When either flag is
        /// set, all amounts and state totals are "0" with a form count of "0"; otherwise amounts
        /// come from the validator and each state total counts one form.
        /// </summary>
        public Form1099IntRecord Process1099INTTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
           Form1099IntRecord _1099INTDetailsData = new Form1099IntRecord();
 
            // Either flag alone is enough to zero everything; both false takes the normal branch
            // below.
            if (incorrectFormFiled == true || incorrectFrmtoRcpnt == true)
            {
                _1099INTDetailsData.e1099INT_TotalInterestIncomeAmt = "0";
                _1099INTDetailsData.e1099INT_TotalEarlyWithdrawalPenaltyAmt = "0";
                _1099INTDetailsData.e1099INT_TotalUSSavingsBondsTreasObligIntAmt = "0";
                _1099INTDetailsData.e1099INT_TotalFederalIncomeTaxWithheldAmt = "0";
                _1099INTDetailsData.e1099INT_TotalInvestmentExpenseAmt = "0";
                _1099INTDetailsData.e1099INT_TotalForeignTaxesPaidAmt = "0";
                _1099INTDetailsData.e1099INT_TotalTaxExemptInterestAmt = "0";
                _1099INTDetailsData.e1099INT_TotalSpcfdPrvtActyBondInterestAmt = "0";
                _1099INTDetailsData.e1099INT_TotalMarketDiscountAmt = "0";
                _1099INTDetailsData.e1099INT_TotalBondPremiumAmt = "0";
                _1099INTDetailsData.e1099INT_TotalTreasuryObligBondPremiumAmt = "0";
                _1099INTDetailsData.e1099INT_TotalTaxExemptBondPremiumAmt = "0";
                // Even with zeroed amounts, the state codes are kept, so each non-empty state slot
                // still produces a state total entry.
                if (current1099.Field16 != "")
                {
                    _1099INTDetailsData.e1099INT_TotalState = new List<Form1099IntRecord>();
                    Form1099IntRecord _1099StateTotalData = new Form1099IntRecord();
                    _1099StateTotalData.e1099INT_StateTotalStateAbbreviationCd = current1099.Field16;
                    _1099StateTotalData.e1099INT_StateTotalTotalReportedRcpntFormCnt = "0";
                    _1099StateTotalData.e1099INT_StateTotalStateTaxWithheldAmt = "0";
                    _1099INTDetailsData.e1099INT_TotalState.Add(_1099StateTotalData);
                }
                // Appends a second state total, creating the list only when the first slot was
                // empty, so both slots end up in one list in Field16, Field19 order.
                if (current1099.Field19 != "")
                {
                    if (current1099.Field16 == "")
                    {
                        _1099INTDetailsData.e1099INT_TotalState = new List<Form1099IntRecord>();
                    }
                    Form1099IntRecord _1099StateTotalData = new Form1099IntRecord();
                    _1099StateTotalData.e1099INT_StateTotalStateAbbreviationCd = current1099.Field19;
                    _1099StateTotalData.e1099INT_StateTotalTotalReportedRcpntFormCnt = "0";
                    _1099StateTotalData.e1099INT_StateTotalStateTaxWithheldAmt = "0";
                    _1099INTDetailsData.e1099INT_TotalState.Add(_1099StateTotalData);
                }

            }
            else
            {

                // Same field-to-amount mapping as the list-based total, but through the validator,
                // so problems are recorded in errorlist instead of being counted as zero.
                _1099INTDetailsData.e1099INT_TotalInterestIncomeAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalUSSavingsBondsTreasObligIntAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalTaxExemptInterestAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalSpcfdPrvtActyBondInterestAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalBondPremiumAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalTreasuryObligBondPremiumAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_TotalTaxExemptBondPremiumAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);

                // The state total here is built from this one record, so the count is fixed at "1"
                // and the withholding is this record's Field18.
                if (current1099.Field16 != "")
                {
                    _1099INTDetailsData.e1099INT_TotalState = new List<Form1099IntRecord>();
                    Form1099IntRecord _1099StateTotalData = new Form1099IntRecord();
                    _1099StateTotalData.e1099INT_StateTotalStateAbbreviationCd = current1099.Field16;
                    // Count is "1" per state slot; a record naming the same state in both slots
                    // yields two entries, each with count "1".
                    _1099StateTotalData.e1099INT_StateTotalTotalReportedRcpntFormCnt = "1";
                    _1099StateTotalData.e1099INT_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field18, companyID, ref errorlist);
                    _1099INTDetailsData.e1099INT_TotalState.Add(_1099StateTotalData);
                }
                // Uses Field21 for the second slot's withholding, mirroring how the list-based
                // state total pairs Field19 with Field21.
                if (current1099.Field19 != "")
                {
                    if (current1099.Field16 == "")
                    {
                        _1099INTDetailsData.e1099INT_TotalState = new List<Form1099IntRecord>();
                    }

                    Form1099IntRecord _1099StateTotalData = new Form1099IntRecord();
                    _1099StateTotalData.e1099INT_StateTotalStateAbbreviationCd = current1099.Field19;
                    _1099StateTotalData.e1099INT_StateTotalTotalReportedRcpntFormCnt = "1";
                    _1099StateTotalData.e1099INT_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);
                    _1099INTDetailsData.e1099INT_TotalState.Add(_1099StateTotalData);
                }
            }

            return _1099INTDetailsData;
        }

        /// <summary>
        /// Builds a detail record for a corrected return. With either flag set, all amounts become
        /// "0" and both indicators become empty, while the country code, routing number and state
        /// ids are kept; otherwise it maps the record like the three-argument overload, with state
        /// withholding also passing through the validator.
        /// </summary>
        public Form1099IntRecord Process1099INTDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099IntRecord _1099INTDetailsData = new Form1099IntRecord();

            // Choosing this branch skips the validator entirely, so nothing is added to errorlist
            // for a zeroed correction.
            if (incorrectFormFiled == true || incorrectFrmtoRcpnt == true)
            {
                _1099INTDetailsData.e1099INT_DetailInterestIncomeAmt = "0";
                _1099INTDetailsData.e1099INT_DetailEarlyWithdrawalPenaltyAmt = "0";
                _1099INTDetailsData.e1099INT_DetailUSSavingsBondsTreasObligIntAmt = "0";
                _1099INTDetailsData.e1099INT_DetailFederalIncomeTaxWithheldAmt = "0";
                _1099INTDetailsData.e1099INT_DetailInvestmentExpenseAmt = "0";
                _1099INTDetailsData.e1099INT_DetailForeignTaxesPaidAmt = "0";
                // Identifying text is kept so the zeroed correction still names the same country
                // or possession as the record.
                _1099INTDetailsData.e1099INT_DetailForeignCountryOrUSPossessionCd = current1099.Field9;
                _1099INTDetailsData.e1099INT_DetailTaxExemptInterestAmt = "0";
                _1099INTDetailsData.e1099INT_DetailSpcfdPrvtActyBondInterestAmt = "0";
                _1099INTDetailsData.e1099INT_DetailMarketDiscountAmt = "0";
                _1099INTDetailsData.e1099INT_DetailBondPremiumAmt = "0";
                _1099INTDetailsData.e1099INT_DetailTreasuryObligBondPremiumAmt = "0";
                _1099INTDetailsData.e1099INT_DetailTaxExemptBondPremiumAmt = "0";
                _1099INTDetailsData.e1099INT_DetailSecondTINNoticeInd = "";
                _1099INTDetailsData.e1099INT_DetailFATCAFilingRequirementInd = "";
                // In this branch the routing number is copied without trimming, so surrounding
                // spaces in Field2 are kept, unlike the trimmed value in the normal branch.
                _1099INTDetailsData.e1099INT_DetailPayerRoutingTransitNum = current1099.Field2;


                // State entries keep the code and state id but report "0" withholding, so a zeroed
                // correction lists the same states as the record.
                if (current1099.Field16 != "")
                {
                    _1099INTDetailsData.e1099INT_DetailState = new List<Form1099StateEntry>();
                    Form1099StateEntry _1099StateDetailData = new Form1099StateEntry();

                    _1099StateDetailData.DetailStateAbbreviationCd = current1099.Field16;
                    _1099StateDetailData.DetailStateidNum = current1099.Field17; //State ID num
                    _1099StateDetailData.DetailStateTaxWithheldAmt = "0";

                    _1099INTDetailsData.e1099INT_DetailState.Add(_1099StateDetailData);
                }

                // Same list-creation rule as elsewhere: create only when the first slot was empty,
                // otherwise append a second entry.
                if (current1099.Field19 != "")
                {
                    if (current1099.Field16 == "")
                    {
                        _1099INTDetailsData.e1099INT_DetailState = new List<Form1099StateEntry>();
                    }
                    Form1099StateEntry _1099StateDetailData = new Form1099StateEntry();

                    _1099StateDetailData.DetailStateAbbreviationCd = current1099.Field19;
                    _1099StateDetailData.DetailStateidNum = current1099.Field20; //State ID num
                    _1099StateDetailData.DetailStateTaxWithheldAmt = "0";

                    _1099INTDetailsData.e1099INT_DetailState.Add(_1099StateDetailData);
                }
            }
            else
            {
                // Normal branch: each amount is converted through the validator in field order,
                // sharing one error list for the whole record.
                _1099INTDetailsData.e1099INT_DetailInterestIncomeAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailUSSavingsBondsTreasObligIntAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailForeignCountryOrUSPossessionCd = current1099.Field9;
                _1099INTDetailsData.e1099INT_DetailTaxExemptInterestAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailSpcfdPrvtActyBondInterestAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailTreasuryObligBondPremiumAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                _1099INTDetailsData.e1099INT_DetailTaxExemptBondPremiumAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                
                // Indicator rule matches the original-filing overload: only an exact "Y" produces
                // "X".
                if (current1099.Field1 == "Y")
                {
                    _1099INTDetailsData.e1099INT_DetailSecondTINNoticeInd = "X";
                }
                else
                {
                    _1099INTDetailsData.e1099INT_DetailSecondTINNoticeInd = "";
                }

                if (current1099.Field22 == "Y")
                {
                    _1099INTDetailsData.e1099INT_DetailFATCAFilingRequirementInd = "X";
                }
                else
                {
                    _1099INTDetailsData.e1099INT_DetailFATCAFilingRequirementInd = "";
                }

                if (current1099.Field2 != "")
                {
                    _1099INTDetailsData.e1099INT_DetailPayerRoutingTransitNum = current1099.Field2.TrimStart(' ');
                    _1099INTDetailsData.e1099INT_DetailPayerRoutingTransitNum = _1099INTDetailsData.e1099INT_DetailPayerRoutingTransitNum.TrimEnd(' ');
                }
             
                // Here the state withholding goes through the validator, so a bad Field18 can add
                // to errorlist, whereas the three-argument overload copies Field18 as text.
                if (current1099.Field16 != "")
                {
                    _1099INTDetailsData.e1099INT_DetailState = new List<Form1099StateEntry>();
                    Form1099StateEntry _1099StateDetailData = new Form1099StateEntry();

                    _1099StateDetailData.DetailStateAbbreviationCd = current1099.Field16;
                    _1099StateDetailData.DetailStateidNum = current1099.Field17; //State ID num
                    _1099StateDetailData.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field18, companyID, ref errorlist);

                    _1099INTDetailsData.e1099INT_DetailState.Add(_1099StateDetailData);
                }

                // Second slot follows the same pattern, converting Field21 through the validator
                // and creating the list only if Field16 was empty.
                if (current1099.Field19 != "")
                {
                    if (current1099.Field16 == "")
                    {
                        _1099INTDetailsData.e1099INT_DetailState = new List<Form1099StateEntry>();
                    }
                    Form1099StateEntry _1099StateDetailData = new Form1099StateEntry();

                    _1099StateDetailData.DetailStateAbbreviationCd = current1099.Field19;
                    _1099StateDetailData.DetailStateidNum = current1099.Field20; //State ID num
                    _1099StateDetailData.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);

                    _1099INTDetailsData.e1099INT_DetailState.Add(_1099StateDetailData);
                }
            }
            return _1099INTDetailsData;
        }

        /// <summary>
        /// The only constructor; it creates every helper, so any instance can call the data and
        /// validation methods without further setup.
        /// </summary>
        public Interest1099Processor()
        {
            data = new Form1099IntRecord();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            // Created with the other helpers, though none of the methods above call it.
            amdDal = new WELSANOR.MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }
    }
}
