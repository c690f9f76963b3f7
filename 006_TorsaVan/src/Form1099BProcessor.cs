/*
 * Turns stored 1099-B rows (Main1099 records whose numbered Field strings hold the form's boxes)
 * into Form1099BData objects for detail records, federal totals and per-state totals, and builds
 * corrected-return versions of those records. Process1099B loads the rows for a company and tax
 * year through DataUtilities. The totals methods take such a list, and the detail methods take one
 * row. The corrected path loads one entry with Process1099BCorrectedEntry and hands it to
 * Process1099BTotalGrp_Corrected and to the flag-taking Process1099BDetails overload, which zero
 * every amount when either correction flag is set. Totals parse box text leniently and count
 * unparsable text as zero, while detail amounts and dates go through FormValidator with a
 * caller-owned error list passed by ref.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;

namespace TorsaVan
{
    /// <summary>
    /// The building methods create a fresh result object on each call and return it; the public
    /// data, genData and state_list fields are only initialized in the constructor and are not
    /// written by any method here, so one instance can serve many rows in turn.
    /// </summary>
    class Form1099BProcessor
    {
        public Form1099BData data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;
        WELSANOR.MainSecurityManager amdDal;
        PublicVariables pb;
        /// <summary>
        /// Data access for 1099 rows, vendor lookups and corrected entries. Every method that loads
        /// data calls it directly, so it must be set, which the constructor does.
        /// </summary>
        DataUtilities dU;
        /// <summary>
        /// Used for date conversion, for per-box amount values that also receive the error list,
        /// and for the ToDec conversion in the state withholding sums.
        /// </summary>
        FormValidator validator;
       /// <summary>
       /// Asks DataUtilities for the rows of form type "1099-B" for the given company and tax year
       /// and returns them as they come. That list is the input that Process1099BTotalGrp and
       /// Process1099BTotalStateGrp expect.
       /// </summary>
       [MethodImpl(MethodImplOptions.NoInlining)]
        public List<Main1099> Process1099B(string company_id, string taxYear)
        {
            // This starting list is replaced at once by the call's result, so the caller gets
            // whatever populate1099byFrmType returns, not this empty list.
            List<Main1099> ccList = new List<Main1099>();
            ccList = dU.populate1099byFrmType(company_id, "1099-B", taxYear);
            return ccList;
        }
        /// <summary>
        /// Builds the federal totals by summing ten amount boxes across every given row. Each box
        /// is parsed with decimal.TryParse under the current culture, and text that fails to parse,
        /// including empty or null, adds zero; no error is raised and errorlist is never touched.
        /// For example, Field6 values "100.50", "", "abc" and "20" give a proceeds total of
        /// "120.50". An empty list gives "0.00" for every total, while a null list throws from
        /// LINQ.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1099BData Process1099BTotalGrp(List<Main1099> current1099)
        {
            // Only the ten Total amount properties are set here. Per-state totals are built
            // separately by Process1099BTotalStateGrp.
            Form1099BData _1099b_total = new Form1099BData();
            //list00 fed tax wthd
            _1099b_total.e1099B_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => {
                // Field12 is the federal withholding box. The same field number feeds the detail
                // and corrected builders, so moving a box to another field means changing all of
                // them.
                decimal result;
                return decimal.TryParse(i.Field12, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //proceeds
            _1099b_total.e1099B_TotalProceedsAmt = current1099.Select(i => {
                // Field6 holds proceeds. Because a failed parse counts as 0, a malformed value
                // lowers the total without any warning.
                decimal result;
                return decimal.TryParse(i.Field6, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //cost or base 
            _1099b_total.e1099B_TotalCostOrOtherBasisAmt = current1099.Select(i => {
                // Field9 holds cost or other basis. Each total walks the whole list again, so the
                // work is ten passes over the rows.
                decimal result;
                return decimal.TryParse(i.Field9, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //mkt disc 
            _1099b_total.e1099B_TotalAccruedMarketDiscountAmt = current1099.Select(i => {
                // Field10 is accrued market discount and Field11 below is the wash sale loss. Both
                // follow the same parse-or-zero rule.
                decimal result;
                return decimal.TryParse(i.Field10, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //wash sale
            _1099b_total.e1099B_TotalNondeductibleWashSaleLossAmt = current1099.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field11, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed contract 
            _1099b_total.e1099B_TotalTYClosedContractProfitLossAmt = current1099.Select(i => {
                // Fields 13 through 16 hold the four contract profit or loss boxes. Negative text
                // such as "-125.56" parses and is subtracted from the sum.
                decimal result;
                return decimal.TryParse(i.Field13, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed prior 
            _1099b_total.e1099B_TotalPriorYrOpenCntrctProfitLossAmt = current1099.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field14, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed tax year
            _1099b_total.e1099B_TotalCYOpenCntrctProfitLossAmt = current1099.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field15, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed contract profit
            _1099b_total.e1099B_TotalCntrctAggregateProfitLossAmt = current1099.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field16, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //barter
            _1099b_total.e1099B_TotalBarterAmt = current1099.Select(i => {
                // Field17 holds barter. A leading minus carries through the "0.00" format, so sums
                // of "-125.56" and "25" give "-100.56".
                decimal result;
                return decimal.TryParse(i.Field17, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            // The format string always yields two decimals, and it rounds any finer input, so
            // "1.005" and "2" sum to "3.00" or "3.01" depending on decimal's rounding of the third
            // place.
            return _1099b_total;
        }
        /// <summary>
        /// Builds totals for one state code. It first keeps the rows whose first state (Field24) or
        /// second state (Field27) equals the argument. A row that matches in both slots is counted
        /// and summed once for the box amounts, but its state withholding is taken from both slots.
        /// Example for "CA": row A has Field24 "CA" and Field26 "10", and row B has Field24 "NY",
        /// Field27 "CA" and Field29 "5". The count is "2" and the state tax withheld is "15.00";
        /// row B's NY withholding in Field26 is not included.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public _1099BStateData Process1099BTotalStateGrp(List<Main1099> _1099List, string state)
        {
            _1099BStateData _1099ba_total_state = new _1099BStateData();
            // String equality is ordinal and case-sensitive, so "ca" does not match "CA". Passing
            // an empty state selects every row whose first or second slot is empty.
            List<Main1099> myList = _1099List.Where(i => i.Field24 == state || i.Field27 == state).ToList();
            //list00 fed tax wthd
            _1099ba_total_state.e1099B_StateTotalFederalIncomeTaxWithheldAmt = myList.Select(i => {
                // Federal withholding per state uses the same parse-or-zero rule as the federal
                // totals, while state withholding uses validator.ToDec instead of TryParse.
                decimal result;
                return decimal.TryParse(i.Field12, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //count records
            _1099ba_total_state.e1099B_StateTotalTotalReportedRcpntFormCnt = myList.Count.ToString();
            //st wthd list11
            _1099ba_total_state.e1099B_StateTotalStateTaxWithheldAmt = (
                 myList.Where(i => i.Field24 == state)
     .Sum(i => validator.ToDec(i.Field26)) +
                 myList.Where(i => i.Field27 == state)
     .Sum(i => validator.ToDec(i.Field29))
                ).ToString("0.00");

            //proceeds
            _1099ba_total_state.e1099B_StateTotalProceedsAmt = myList.Select(i => {
                // The remaining boxes repeat the federal totals over the filtered rows only. A row
                // carrying two different states is therefore included in both states' totals, so
                // adding the state totals together can exceed the federal totals.
                decimal result;
                return decimal.TryParse(i.Field6, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //cost or basis
            _1099ba_total_state.e1099B_StateTotalCostOrOtherBasisAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field9, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //mkt disc 
            _1099ba_total_state.e1099B_StateTotalAccruedMarketDiscountAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field10, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //wash sale loss 
            _1099ba_total_state.e1099B_StateTotalNondeductibleWashSaleLossAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field11, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed contract 
            _1099ba_total_state.e1099B_StateTotalTYClosedContractProfitLossAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field13, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed contract prior
            _1099ba_total_state.e1099B_StateTotalPriorYrOpenCntrctProfitLossAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field14, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed contract tax year 
            _1099ba_total_state.e1099B_StateTotalCYOpenCntrctProfitLossAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field15, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //closed contract aggregate profit 
            _1099ba_total_state.e1099B_StateTotalCntrctAggregateProfitLossAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field16, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            //barter 
            _1099ba_total_state.e1099B_StateTotalBarterAmt = myList.Select(i => {
                decimal result;
                return decimal.TryParse(i.Field17, out result) ? result : default(decimal);
            })
       .Sum().ToString("0.00");
            // The state code passed in is not stored on this result; only the count and the
            // amounts are filled.
            return _1099ba_total_state;
        }
        /// <summary>
        /// Maps one stored row onto a detail record. Indicator boxes become "1" or "0", dates are
        /// converted by the validator, amounts go through Get1099AmountValue with the shared error
        /// list, and up to two state entries are attached. errorlist is passed by ref and appended
        /// to, so a caller reusing one list collects messages from every row it processes.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1099BData Process1099BDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099BData _1099b_details = new Form1099BData();
            // Looked up before any checks because the date error messages below quote VendorName.
            Vendor _vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            //secondTIN 1-2
            if (current1099.Field22 == "2")
            {
                // The second TIN notice flag is set only when Field22 is exactly "2". Any other
                // value, including "1", empty or null, yields "0".
                _1099b_details.e1099B_DetailSecondTINNoticeInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailSecondTINNoticeInd = "0";
            }
            //FATCA 0-1
            if (current1099.Field31 == "1")
            {
                // Only an exact "1" sets this flag; "Y", "true" or " 1" all give "0". Every
                // indicator below uses the same exact-"1" test.
                _1099b_details.e1099B_DetailFATCAFilingRequirementInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailFATCAFilingRequirementInd = "0";
            }
            ///checkboxCd value 0,Y
            if (current1099.Field2 != "")
            {
                // Copied as stored only when not empty. Because null != "" is true, a null Field2
                // is copied as null, while an empty Field2 leaves the property as Form1099BData
                // initializes it.
                _1099b_details.e1099B_DetailForm8949ApplicableCheckboxCd = current1099.Field2;// "0"
            }
            //Property desc MA/ A/245f string
            if (current1099.Field3 != "")
            {
                // The property description is passed through without trimming or a length check.
                _1099b_details.e1099B_DetailPropertyDesc = current1099.Field3;
            }
            //acquired dt yyyy-mm-dd - 2017-10-25
            if (current1099.Field4 != "")
            {
                // The conversion is treated as failed whenever its result contains "error"
                // anywhere in the text, so the caller needs no exception handling.
                string acq_val = validator.convertStringToDateNoTimeZoneType(current1099.Field4);
                if (acq_val.Contains("error"))
                {
                    // On failure the date is blanked and a message is added, but processing of the
                    // row goes on. The message quotes the returned text from its third character
                    // on; since that text contains "error" it is at least five characters long, so
                    // Substring(2) stays in range.
                    _1099b_details.e1099B_DetailAcquiredDt = "";
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = companyID;
                    err.Error = "1099-B for Vendor ID/Name: " + _vendor.VendorName + ". Detail ACQUIRED DATE has invalid date format. Acquired Date: " + acq_val.Substring(2) + " replaced with default (blank) value.";
                    errorlist.Add(err);
                }
                else
                {
                    _1099b_details.e1099B_DetailAcquiredDt = acq_val;
                }
            }
            //sold dt yyyy-mm-dd - 2017-10-25
            if (current1099.Field5 != "")
            {
                // The sold date follows the same convert, check and blank rule as the acquired
                // date, reusing the acq_val variable name for the sold value.
                string acq_val = validator.convertStringToDateNoTimeZoneType(current1099.Field5);
                if (acq_val.Contains("error"))
                {
                    _1099b_details.e1099B_DetailSoldOrDisposedDt = "";
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = companyID;
                    err.Error = "1099-B for Vendor ID/Name: " + _vendor.VendorName + ". Detail SOLD OR DISPOSED DT has invalid date format. Sold Or Disposed Dt: " + acq_val.Substring(2) + " replaced with default (blank) value.";
                    errorlist.Add(err);
                }
                else
                {
                    _1099b_details.e1099B_DetailSoldOrDisposedDt = acq_val;
                }
            }
            //decimal proceeds
            _1099b_details.e1099B_DetailProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);// "500.00"
            //decimal cost or base
            _1099b_details.e1099B_DetailCostOrOtherBasisAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);// "11.00"
            //decimal mkt disc
            _1099b_details.e1099B_DetailAccruedMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);// "5.50"
            //decimal wash sale loss amt
            _1099b_details.e1099B_DetailNondeductibleWashSaleLossAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);// "50"
            //1-0
            if (current1099.Field30 == "1")
            {
                // Short-term comes from Field30 and long-term from Field23, and they are set
                // independently, so both can be "1" at once.
                _1099b_details.e1099B_DetailShortTermGainLossInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailShortTermGainLossInd = "0";
            }
            //1-0
            if (current1099.Field23 == "1")
            {
                _1099b_details.e1099B_DetailLongTermGainLossInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailLongTermGainLossInd = "0";
            }
            //1-0
            if (current1099.Field7 == "1")
            {
                // Ordinary comes from Field7 and collectibles from Field33 below. The field
                // numbers do not follow the order in which the indicators are written.
                _1099b_details.e1099B_DetailOrdinaryInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailOrdinaryInd = "0";
            }
            //1-0
            if (current1099.Field33 == "1")
            {
                _1099b_details.e1099B_DetailCollectiblesInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailCollectiblesInd = "0";
            }
            //1-0
            if (current1099.Field8 == "1")
            {
                // The QOF flag is read from Field8, which sits between the proceeds and basis
                // amount fields in numbering.
                _1099b_details.e1099B_DetailQOFInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailQOFInd = "0";
            }
            //1-0
            if (current1099.Field18 == "1")
            {
                _1099b_details.e1099B_DetailNoncoveredSecurityInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailNoncoveredSecurityInd = "0";
            }
            //1-0
            if (current1099.Field19 == "1")
            {
                // The gross proceeds flag (Field19) and the net proceeds flag (Field20) are
                // independent of each other, so this code does not stop a row from setting both.
                _1099b_details.e1099B_DetailGrossProceedsInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailGrossProceedsInd = "0";
            }
            //1-0
            if (current1099.Field20 == "1")
            {
                _1099b_details.e1099B_DetailNetProceedsInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailNetProceedsInd = "0";
            }
            //1-0
            if (current1099.Field21 == "1")
            {
                _1099b_details.e1099B_DetailLossNotAllowedInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailLossNotAllowedInd = "0";
            }
            //1-0
            if (current1099.Field32 == "1")
            {
                // Basis reported comes from Field32, the last indicator field read here.
                _1099b_details.e1099B_DetailBasisReportedInd = "1";
            }
            else
            {
                _1099b_details.e1099B_DetailBasisReportedInd = "0";
            }
            //decimal fed income wthd
            _1099b_details.e1099B_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);// "16"
            //decimal closed contract tax year
            _1099b_details.e1099B_DetailTYClosedContractProfitLossAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);// "3.42"
            //decimal prior closed contract
            _1099b_details.e1099B_DetailPriorYrOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);// "4.26"
            //decimal CYclosed amt
            _1099b_details.e1099B_DetailCYOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);// "1656.56"
            //decimal closed contract profit
            _1099b_details.e1099B_DetailCntrctAggregateProfitLossAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);// "-125.56"
            //decimal barter 
            _1099b_details.e1099B_DetailBarterAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);// "6"
            //if state value exists then create state entity
            if (current1099.Field24 != "")
            {
                // The state list is created here only when the first state is present. That is why
                // the second-state block must not recreate it when Field24 is non-empty, or the
                // first entry would be lost.
                Form1099StateEntry genD = new Form1099StateEntry();
                _1099b_details.e1099B_DetailsStateList = new List<Form1099StateEntry>();
                genD.DetailStateAbbreviationCd = current1099.Field24;
                if (current1099.Field25 != "")
                    genD.DetailStateidNum = current1099.Field25;
                // State ID and state withholding are copied as raw text and do not pass through
                // Get1099AmountValue. An empty value leaves the property unset.
                if (current1099.Field26 != "")
                    genD.DetailStateTaxWithheldAmt = current1099.Field26;
                _1099b_details.e1099B_DetailsStateList.Add(genD);
            }
            //status2 cd
            if (current1099.Field27 != "")
            {
                Form1099StateEntry genD = new Form1099StateEntry();
                // This test is the exact opposite of the first block's test, so the list is
                // created once whenever either state is set. With both set, the result holds two
                // entries in Field24, Field27 order. With neither set, the state list is not
                // assigned by this method.
                if (current1099.Field24 == "")
                    _1099b_details.e1099B_DetailsStateList = new List<Form1099StateEntry>();
                genD.DetailStateAbbreviationCd = current1099.Field27;
                if (current1099.Field28 != "")
                    genD.DetailStateidNum = current1099.Field28;
                if (current1099.Field29 != "")
                    genD.DetailStateTaxWithheldAmt = current1099.Field29;
                _1099b_details.e1099B_DetailsStateList.Add(genD);
            }
            // Indicators and the ten amounts are always assigned; dates, the checkbox code, the
            // description and the state list depend on their source fields being non-empty.
            return _1099b_details;
        }

        //=================correct1099=======================

        [MethodImpl(MethodImplOptions.NoInlining)]
        public Main1099 Process1099BCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            // Fetches the single corrected entry for the selected grid row's vendor in this
            // company and tax year, passing form type "1099-B". The returned Main1099 feeds
            // Process1099BTotalGrp_Corrected and the flag-taking Process1099BDetails overload.
            Main1099 _1099correctedgrid = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "1099-B");
            return _1099correctedgrid;
        }
        /// <summary>
        /// Builds the totals block for a corrected return from one entry instead of summing a list.
        /// When either correction flag is set, every total and state amount is the literal "0.00"
        /// and each state count is "0". Otherwise the entry's own boxes are run through
        /// Get1099AmountValue, which also receives the shared error list. In both branches, state
        /// entries follow the same Field24-then-Field27 rule as the detail builders, giving zero,
        /// one or two entries.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1099BData Process1099BTotalGrp_Corrected(string companyID, Main1099 correctEntry, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099BData _1099b_Total_corrected = new Form1099BData();
            //data above states list
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            { //incorrect form filed correctedby.type=1 OR incorrect form rcpnt associated correctedby.type = 2
                // Literal strings are used instead of validator calls, so this branch never adds
                // anything to errorlist.
                _1099b_Total_corrected.e1099B_TotalFederalIncomeTaxWithheldAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalProceedsAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalCostOrOtherBasisAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalAccruedMarketDiscountAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalNondeductibleWashSaleLossAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalTYClosedContractProfitLossAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalPriorYrOpenCntrctProfitLossAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalCYOpenCntrctProfitLossAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalCntrctAggregateProfitLossAmt = "0.00";
                _1099b_Total_corrected.e1099B_TotalBarterAmt = "0.00";

                if (correctEntry.Field24 != "") //fill state list 1
                {
                    _1099b_Total_corrected.e1099B_TotalStateList = new List<_1099BStateData>();
                    _1099BStateData _1099BTStck_state = new _1099BStateData();
                    _1099BTStck_state.e1099B_StateTotalStateAbbreviationCd = correctEntry.Field24;
                    // The reported form count is "0" in both branches, whatever the entry
                    // contains.
                    _1099BTStck_state.e1099B_StateTotalTotalReportedRcpntFormCnt = "0";
                    _1099BTStck_state.e1099B_StateTotalFederalIncomeTaxWithheldAmt = "0.00";
                    _1099BTStck_state.e1099B_StateTotalStateTaxWithheldAmt = "0.00";
                    _1099b_Total_corrected.e1099B_TotalStateList.Add(_1099BTStck_state);
                }
                if (correctEntry.Field27 != "") //fill state list 2
                {
                    // The same complement test as in the detail builders keeps the list from being
                    // replaced when the first state has already created it.
                    if (correctEntry.Field24 == "")
                        _1099b_Total_corrected.e1099B_TotalStateList = new List<_1099BStateData>();
                    _1099BStateData _1099BTStck_state = new _1099BStateData();
                    _1099BTStck_state.e1099B_StateTotalStateAbbreviationCd = correctEntry.Field27;
                    _1099BTStck_state.e1099B_StateTotalTotalReportedRcpntFormCnt = "0";
                    _1099BTStck_state.e1099B_StateTotalFederalIncomeTaxWithheldAmt = "0.00";
                    _1099BTStck_state.e1099B_StateTotalStateTaxWithheldAmt = "0.00";
                    _1099b_Total_corrected.e1099B_TotalStateList.Add(_1099BTStck_state);
                }

            }
            else
            { //B appropriate
                // These totals equal the one entry's own box values, so the parse-or-zero rule of
                // Process1099BTotalGrp does not apply. Text that will not convert is left to the
                // validator, which sees errorlist.
                _1099b_Total_corrected.e1099B_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(correctEntry.Field12, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalProceedsAmt = validator.Get1099AmountValue(correctEntry.Field6, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalCostOrOtherBasisAmt = validator.Get1099AmountValue(correctEntry.Field9, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalAccruedMarketDiscountAmt = validator.Get1099AmountValue(correctEntry.Field10, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalNondeductibleWashSaleLossAmt = validator.Get1099AmountValue(correctEntry.Field11, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalTYClosedContractProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field13, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalPriorYrOpenCntrctProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field14, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalCYOpenCntrctProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field15, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalCntrctAggregateProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field16, companyID, ref errorlist);
                _1099b_Total_corrected.e1099B_TotalBarterAmt = validator.Get1099AmountValue(correctEntry.Field17, companyID, ref errorlist);

                if (correctEntry.Field24 != "") //fill state list 1
                {
                    _1099b_Total_corrected.e1099B_TotalStateList = new List<_1099BStateData>();
                    _1099BStateData _1099BTStck_state = new _1099BStateData();
                    _1099BTStck_state.e1099B_StateTotalStateAbbreviationCd = correctEntry.Field24;
                    _1099BTStck_state.e1099B_StateTotalTotalReportedRcpntFormCnt = "0";
                    // The first slot's withholding comes from Field26 and the second slot's from
                    // Field29, the same pairing Process1099BTotalStateGrp uses.
                    _1099BTStck_state.e1099B_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(correctEntry.Field26, companyID, ref errorlist);
                    _1099b_Total_corrected.e1099B_TotalStateList.Add(_1099BTStck_state);
                }
                if (correctEntry.Field27 != "") //fill state list 2
                {
                    if (correctEntry.Field24 == "")
                        _1099b_Total_corrected.e1099B_TotalStateList = new List<_1099BStateData>();
                    _1099BStateData _1099BTStck_state = new _1099BStateData();
                    _1099BTStck_state.e1099B_StateTotalStateAbbreviationCd = correctEntry.Field27;
                    _1099BTStck_state.e1099B_StateTotalTotalReportedRcpntFormCnt = "0";
                    _1099BTStck_state.e1099B_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(correctEntry.Field29, companyID, ref errorlist);
                    _1099b_Total_corrected.e1099B_TotalStateList.Add(_1099BTStck_state);
                }

            }

            return _1099b_Total_corrected;
        }
        /// <summary>
        /// Detail builder for corrected returns. With either correction flag set, it emits a zeroed
        /// record: every indicator is "0", every amount is "0.00", and state entries keep their
        /// code and ID. Dates, the property description and the 8949 checkbox code are not set in
        /// that branch. With neither flag set, it produces the same result as the overload without
        /// flags, step for step.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1099BData Process1099BDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099BData _1099b_details = new Form1099BData();
            // Looked up in both branches; only the second branch's date errors use the vendor
            // name.
            Vendor _vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            // The flags are tested in the opposite order to Process1099BTotalGrp_Corrected, but
            // with || either flag alone still selects the zeroed record.
            if (incorrectFrmtoRcpnt || incorrectFormFiled)
            { //incorrect form filed correctedby.type=1 OR incorrect form rcpnt associated correctedby.type = 2
                //secondTIN 1-2
                _1099b_details.e1099B_DetailSecondTINNoticeInd = "0";
                //FATCA 0-1
                _1099b_details.e1099B_DetailFATCAFilingRequirementInd = "0";
                //decimal proceeds
                _1099b_details.e1099B_DetailProceedsAmt = "0.00";
                //decimal cost or base
                _1099b_details.e1099B_DetailCostOrOtherBasisAmt = "0.00";
                //decimal mkt disc
                _1099b_details.e1099B_DetailAccruedMarketDiscountAmt = "0.00";
                //decimal wash sale loss amt
                _1099b_details.e1099B_DetailNondeductibleWashSaleLossAmt = "0.00";
                //1-0
                _1099b_details.e1099B_DetailShortTermGainLossInd = "0";

                //1-0
                _1099b_details.e1099B_DetailLongTermGainLossInd = "0";

                //1-0
                _1099b_details.e1099B_DetailOrdinaryInd = "0";

                //1-0
                _1099b_details.e1099B_DetailCollectiblesInd = "0";

                //1-0
                _1099b_details.e1099B_DetailQOFInd = "0";

                //1-0
                _1099b_details.e1099B_DetailNoncoveredSecurityInd = "0";

                //1-0
                _1099b_details.e1099B_DetailGrossProceedsInd = "0";
                //1-0
                _1099b_details.e1099B_DetailNetProceedsInd = "0";

                //1-0
                _1099b_details.e1099B_DetailLossNotAllowedInd = "0";

                //1-0
                _1099b_details.e1099B_DetailBasisReportedInd = "0";

                //decimal fed income wthd
                _1099b_details.e1099B_DetailFederalIncomeTaxWithheldAmt = "0.00";

                //decimal closed contract tax year
                _1099b_details.e1099B_DetailTYClosedContractProfitLossAmt = "0.00";

                //decimal prior closed contract
                _1099b_details.e1099B_DetailPriorYrOpenCntrctProfitLossAmt = "0.00";

                //decimal CYclosed amt
                _1099b_details.e1099B_DetailCYOpenCntrctProfitLossAmt = "0.00";

                //decimal closed contract profit
                _1099b_details.e1099B_DetailCntrctAggregateProfitLossAmt = "0.00";

                //decimal barter 
                _1099b_details.e1099B_DetailBarterAmt = "0.00";

                //if state value exists then create state entity
                if (current1099.Field24 != "")
                {
                    Form1099StateEntry genD = new Form1099StateEntry();
                    _1099b_details.e1099B_DetailsStateList = new List<Form1099StateEntry>();
                    genD.DetailStateAbbreviationCd = current1099.Field24;
                    if (current1099.Field25 != "")
                        genD.DetailStateidNum = current1099.Field25;
                    // An empty stored withholding stays unset rather than becoming "0.00", so the
                    // zeroed entry keeps the same state fields present as the original had.
                    if (current1099.Field26 != "")
                        genD.DetailStateTaxWithheldAmt = "0.00";
                    _1099b_details.e1099B_DetailsStateList.Add(genD);
                }
                //status2 cd
                if (current1099.Field27 != "")
                {
                    Form1099StateEntry genD = new Form1099StateEntry();
                    // As in the other builders, the list is created here only when the first state
                    // block did not already create it.
                    if (current1099.Field24 == "")
                        _1099b_details.e1099B_DetailsStateList = new List<Form1099StateEntry>();
                    genD.DetailStateAbbreviationCd = current1099.Field27;
                    if (current1099.Field28 != "")
                        genD.DetailStateidNum = current1099.Field28;
                    // The second slot follows the same rule: its withholding is zeroed only if
                    // Field29 held a value.
                    if (current1099.Field29 != "")
                        genD.DetailStateTaxWithheldAmt = "0.00";
                    _1099b_details.e1099B_DetailsStateList.Add(genD);
                }
            }
            else
            {  //B appropriate

                //secondTIN 1-2
                if (current1099.Field22 == "2")
                {
                    // From here on, the mapping repeats the overload without flags exactly, so any
                    // change to a field mapping has to be made in both copies to keep corrected
                    // and original details aligned.
                    _1099b_details.e1099B_DetailSecondTINNoticeInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailSecondTINNoticeInd = "0";
                }
                //FATCA 0-1
                if (current1099.Field31 == "1")
                {
                    _1099b_details.e1099B_DetailFATCAFilingRequirementInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailFATCAFilingRequirementInd = "0";
                }
                ///checkboxCd value 0,Y
                if (current1099.Field2 != "")
                {
                    _1099b_details.e1099B_DetailForm8949ApplicableCheckboxCd = current1099.Field2;// "0"
                }
                //Property desc MA/ A/245f string
                if (current1099.Field3 != "")
                {
                    _1099b_details.e1099B_DetailPropertyDesc = current1099.Field3;
                }
                //acquired dt yyyy-mm-dd - 2017-10-25
                if (current1099.Field4 != "")
                {
                    // The same "error"-substring test and Substring(2) message as the other
                    // overload apply to the acquired date here.
                    string acq_val = validator.convertStringToDateNoTimeZoneType(current1099.Field4);
                    if (acq_val.Contains("error"))
                    {
                        _1099b_details.e1099B_DetailAcquiredDt = "";
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = companyID;
                        err.Error = "1099-B for Vendor ID/Name: " + _vendor.VendorName + ". Detail ACQUIRED DATE has invalid date format. Acquired Date: " + acq_val.Substring(2) + " replaced with default (blank) value.";
                        errorlist.Add(err);
                    }
                    else
                    {
                        _1099b_details.e1099B_DetailAcquiredDt = acq_val;
                    }
                }
                //sold dt yyyy-mm-dd - 2017-10-25
                if (current1099.Field5 != "")
                {
                    string acq_val = validator.convertStringToDateNoTimeZoneType(current1099.Field5);
                    if (acq_val.Contains("error"))
                    {
                        _1099b_details.e1099B_DetailSoldOrDisposedDt = "";
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = companyID;
                        err.Error = "1099-B for Vendor ID/Name: " + _vendor.VendorName + ". Detail SOLD OR DISPOSED DT has invalid date format. Sold Or Disposed Dt: " + acq_val.Substring(2) + " replaced with default (blank) value.";
                        errorlist.Add(err);
                    }
                    else
                    {
                        _1099b_details.e1099B_DetailSoldOrDisposedDt = acq_val;
                    }
                }
                //decimal proceeds
                _1099b_details.e1099B_DetailProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);// "500.00"
                //decimal cost or base
                _1099b_details.e1099B_DetailCostOrOtherBasisAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);// "11.00"
                //decimal mkt disc
                _1099b_details.e1099B_DetailAccruedMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);// "5.50"
                //decimal wash sale loss amt
                _1099b_details.e1099B_DetailNondeductibleWashSaleLossAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);// "50"
                //1-0
                if (current1099.Field30 == "1")
                {
                    // The indicators use the same field numbers and exact-"1" tests as the other
                    // overload, so a corrected detail with neither flag set matches the original
                    // row's flags.
                    _1099b_details.e1099B_DetailShortTermGainLossInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailShortTermGainLossInd = "0";
                }
                //1-0
                if (current1099.Field23 == "1")
                {
                    _1099b_details.e1099B_DetailLongTermGainLossInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailLongTermGainLossInd = "0";
                }
                //1-0
                if (current1099.Field7 == "1")
                {
                    _1099b_details.e1099B_DetailOrdinaryInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailOrdinaryInd = "0";
                }
                //1-0
                if (current1099.Field33 == "1")
                {
                    _1099b_details.e1099B_DetailCollectiblesInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailCollectiblesInd = "0";
                }
                //1-0
                if (current1099.Field8 == "1")
                {
                    _1099b_details.e1099B_DetailQOFInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailQOFInd = "0";
                }
                //1-0
                if (current1099.Field18 == "1")
                {
                    _1099b_details.e1099B_DetailNoncoveredSecurityInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailNoncoveredSecurityInd = "0";
                }
                //1-0
                if (current1099.Field19 == "1")
                {
                    _1099b_details.e1099B_DetailGrossProceedsInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailGrossProceedsInd = "0";
                }
                //1-0
                if (current1099.Field20 == "1")
                {
                    _1099b_details.e1099B_DetailNetProceedsInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailNetProceedsInd = "0";
                }
                //1-0
                if (current1099.Field21 == "1")
                {
                    _1099b_details.e1099B_DetailLossNotAllowedInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailLossNotAllowedInd = "0";
                }
                //1-0
                if (current1099.Field32 == "1")
                {
                    _1099b_details.e1099B_DetailBasisReportedInd = "1";
                }
                else
                {
                    _1099b_details.e1099B_DetailBasisReportedInd = "0";
                }
                //decimal fed income wthd
                _1099b_details.e1099B_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);// "16"
                //decimal closed contract tax year
                _1099b_details.e1099B_DetailTYClosedContractProfitLossAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);// "3.42"
                //decimal prior closed contract
                _1099b_details.e1099B_DetailPriorYrOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);// "4.26"
                //decimal CYclosed amt
                _1099b_details.e1099B_DetailCYOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);// "1656.56"
                //decimal closed contract profit
                _1099b_details.e1099B_DetailCntrctAggregateProfitLossAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);// "-125.56"
                //decimal barter 
                _1099b_details.e1099B_DetailBarterAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);// "6"
                //if state value exists then create state entity
                if (current1099.Field24 != "")
                {
                    Form1099StateEntry genD = new Form1099StateEntry();
                    _1099b_details.e1099B_DetailsStateList = new List<Form1099StateEntry>();
                    genD.DetailStateAbbreviationCd = current1099.Field24;
                    if (current1099.Field25 != "")
                        genD.DetailStateidNum = current1099.Field25;
                    // As in the other overload, state withholding is copied as raw text here, not
                    // zeroed and not passed through the validator.
                    if (current1099.Field26 != "")
                        genD.DetailStateTaxWithheldAmt = current1099.Field26;
                    _1099b_details.e1099B_DetailsStateList.Add(genD);
                }
                //status2 cd
                if (current1099.Field27 != "")
                {
                    Form1099StateEntry genD = new Form1099StateEntry();
                    if (current1099.Field24 == "")
                        _1099b_details.e1099B_DetailsStateList = new List<Form1099StateEntry>();
                    genD.DetailStateAbbreviationCd = current1099.Field27;
                    if (current1099.Field28 != "")
                        genD.DetailStateidNum = current1099.Field28;
                    if (current1099.Field29 != "")
                        genD.DetailStateTaxWithheldAmt = current1099.Field29;
                    _1099b_details.e1099B_DetailsStateList.Add(genD);
                }
            }
            return _1099b_details;
        }
        /// <summary>
        /// Creates every collaborator up front. The processing methods call dU and validator with
        /// no null checks, and this is the class's only constructor, so every instance has both
        /// set.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1099BProcessor()
        {
            data = new Form1099BData();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new WELSANOR.MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

    }
}
