/*
 * Turns dividend (DIV) 1099 rows into DivFormData groups for filing. Each row is a Main1099 whose
 * numbered string fields hold the boxes. The groups built are per-recipient detail groups,
 * single-form total groups, file-wide totals and per-state totals. Rows come from DataUtilities,
 * either all DIV rows for a company and tax year or one corrected entry for a vendor. Detail and
 * single-form builders pass each amount through FormValidator.Get1099AmountValue with the caller's
 * error list by ref, while the summing builders parse with decimal.TryParse and treat unreadable
 * text as zero. For corrected filings, two flags make the builders emit zero amounts in place of
 * the row's values.
 */
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    /// <summary>
    /// Apart from the helpers dU and validator, the methods read no instance state and build a new
    /// result on each call, so they can be called repeatedly and in any order.
    /// </summary>
    class Dividend1099Processor
    {
        /// <summary>
        /// None of the methods below fill data, genData or state_list. ProcessDIVTotalGrp and
        /// Process1099DIVTotalState declare a local named data that hides this field, so their
        /// results reach callers only through the return value.
        /// </summary>
        public DivFormData data = new DivFormData();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        WELSANOR.MainSecurityManager amdDal = new WELSANOR.MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        /// <summary>
        /// Data access helper that supplies the DIV rows for Process1099DIV and the single
        /// corrected row for Process1099DivCorrectedEntry.
        /// </summary>
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// Formats and checks amounts for the detail and single-form total builders, and converts
        /// state tax text to decimal in Process1099DIVTotalState.
        /// </summary>
        FormValidator validator = new FormValidator();
        public List<Main1099> Process1099DIV(string company_id, string taxYear)
        {
            List<Main1099> _1099DIVlist = new List<Main1099>();
            // The empty list made above is replaced by whatever populate1099byFrmType returns for
            // the "DIV" form type, and that result is passed back unchanged.
            _1099DIVlist = dU.populate1099byFrmType(company_id, "DIV", taxYear);
            return _1099DIVlist;
        }

        /// <summary>
        /// Builds the detail group for one row when no correction flags apply: indicator boxes
        /// become "1" or "0", amount boxes go through the validator, and up to two state entries
        /// are added. Every validator call shares the caller's errorlist. Unlike the overload that
        /// takes correction flags, state tax withheld here is copied as raw text from Field19 and
        /// Field22 and never passed through the validator.
        /// </summary>
        public DivFormData Process1099DIVDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            DivFormData _1099DivDetGrp = new DivFormData();
            // Only an exact "X" sets an indicator to "1"; empty text, a lowercase "x" or anything
            // else gives "0". The same rule applies to Field1 just below.
            if (current1099.Field23 == "X") //FATCA filing ind
            {
                _1099DivDetGrp.e1099DIV_DetailFATCAFilingRequirementInd = "1";
            }
            else
            {
                _1099DivDetGrp.e1099DIV_DetailFATCAFilingRequirementInd = "0";
            }
            if (current1099.Field1 == "X") //second TIN notice
            {
                _1099DivDetGrp.e1099DIV_DetailSecondTINNoticeInd = "1";
            }
            else
            {
                _1099DivDetGrp.e1099DIV_DetailSecondTINNoticeInd = "0";
            }
            // Every box below shares one errorlist and is checked in this order, so the list order
            // follows the box order.
            _1099DivDetGrp.e1099DIV_DetailTotalOrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailQualifiedDividendsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailTotalCapitalDistributionsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailUnrecapturedSection1250GainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailCapitalGainSect1202Amt = validator.Get1099AmountValue(current1099.Field25, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailCollectibles28PercentGainAmt = validator.Get1099AmountValue(current1099.Field26, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailSection897OrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailSection897CapitalGainAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailNondividendDistributionsAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailSection199ADividendsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            // The foreign country or possession code is text, not an amount, so it is copied as is
            // without validation.
            _1099DivDetGrp.e1099DIV_DetailForeignCountryOrUSPossessionCd = current1099.Field12;    
            _1099DivDetGrp.e1099DIV_DetailCashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailNoncashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailExemptInterestDividendsAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
            _1099DivDetGrp.e1099DIV_DetailPrivateActivityBondIntDivAmt = validator.Get1099AmountValue(current1099.Field24, companyID, ref errorlist);
            // The first state slot (abbreviation Field17, id Field18, tax Field19) creates the
            // state list. An empty abbreviation skips the slot entirely, so no entry is added with
            // a blank state. When both slots are empty, this method never assigns the list.
            if (current1099.Field17 != "") //staabb1
            {
                _1099DivDetGrp.e1099DIVDetailStateList = new List<Form1099StateEntry>();
                Form1099StateEntry _1099DivStateDet = new Form1099StateEntry();
                _1099DivStateDet.DetailStateAbbreviationCd = current1099.Field17;
                _1099DivStateDet.DetailStateidNum = current1099.Field18;
                _1099DivStateDet.DetailStateTaxWithheldAmt = current1099.Field19;
                _1099DivDetGrp.e1099DIVDetailStateList.Add(_1099DivStateDet);
            }
            if (current1099.Field20 != "") //staABB2
            {
                // The list is created here only if the first slot did not already create it;
                // creating it again would drop the first state. Example: Field17 "" and Field20
                // "NY" gives a list with NY alone, while Field17 "CA" and Field20 "NY" gives CA
                // then NY.
                if(current1099.Field17 == "")
                {
                    _1099DivDetGrp.e1099DIVDetailStateList = new List<Form1099StateEntry>();
                }
                Form1099StateEntry _1099DivStateDet = new Form1099StateEntry();
                _1099DivStateDet.DetailStateAbbreviationCd = current1099.Field20;
                _1099DivStateDet.DetailStateidNum = current1099.Field21;
                _1099DivStateDet.DetailStateTaxWithheldAmt = current1099.Field22;
                _1099DivDetGrp.e1099DIVDetailStateList.Add(_1099DivStateDet);
            }
            return _1099DivDetGrp;
        }

        /// <summary>
        /// Sums each amount box over all rows into file-wide totals. Each value is parsed with
        /// decimal.TryParse, so empty or unreadable text counts as 0 and nothing goes through the
        /// validator or records an error. Example: Field2 values "100.25", "", "abc" and "50" total
        /// "150.25". An empty list gives "0" for every total. decimal keeps the larger scale when
        /// adding, so "10.5" and "2.25" give "12.75". Parsing and ToString both follow the current
        /// culture.
        /// </summary>
        public DivFormData ProcessDIVTotalGrp(List<Main1099> _1099DIVlist)
        {
            DivFormData data = new DivFormData();
            // Each line applies the same parse-or-zero lambda to one box. The field number for
            // each total matches the one the detail builders use for the same box.
            data.e1099DIV_TotalFederalIncomeTaxWithheldAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field9, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalTotalOrdinaryDividendsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field2, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalQualifiedDividendsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field3, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalTotalCapitalDistributionsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field4, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalUnrecapturedSection1250GainAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field5, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalCapitalGainSect1202Amt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field25, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalCollectibles28PercentGainAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field26, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalSection897OrdinaryDividendsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field6, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalSection897CapitalGainAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field7, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalNondividendDistributionsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field8, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalSection199ADividendsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field10, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalInvestmentExpenseAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field11, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalForeignTaxesPaidAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field13, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalCashLiquidationDistriAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field14, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalNoncashLiquidationDistriAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field15, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalExemptInterestDividendsAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field16, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_TotalPrivateActivityBondIntDivAmt = _1099DIVlist.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field24, out amt) ? amt : 0M; }).Sum().ToString();			
            return data;
        }

        /// <summary>
        /// Totals for one state, taken over rows whose first or second state slot equals state.
        /// Matching is exact string equality, so "ca" does not match "CA". A row naming the state
        /// in both slots is kept once by Where, so its federal and other boxes count once.
        /// </summary>
        public DivFormData Process1099DIVTotalState(List<Main1099> _1099List, string state)
        {
            DivFormData data = new DivFormData();
            List<Main1099> state_1099 = _1099List.Where(i => i.Field17 == state || i.Field20 == state).ToList();
            // The form count is the number of matching rows. For example, three rows with CA in
            // either slot give "3".
            data.e1099DIV_StateTotalTotalReportedRcpntFormCnt = state_1099.Count.ToString();
            data.e1099DIV_StateTotalFederalIncomeTaxWithheldAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field9, out amt) ? amt : 0M; }).Sum().ToString();
            // State tax takes Field19 only from rows whose first slot matches and Field22 only
            // from rows whose second slot matches, so a two-state row adds only this state's tax.
            // Example for CA: row A has slot1 CA with 10, row B has slot2 CA with 5, and row C has
            // slot1 NY with 7 and slot2 CA with 4. The total is 10 + 5 + 4 = 19. Conversion uses
            // validator.ToDec rather than TryParse.
            data.e1099DIV_StateTotalStateTaxWithheldAmt = (state_1099.Where(i => i.Field17 == state).Sum(i => validator.ToDec(i.Field19)) + state_1099.Where(i => i.Field20 == state).Sum(i => validator.ToDec(i.Field22))).ToString();
            // The remaining boxes are whole-row sums. A row that lists two states adds its full
            // dividend amounts to both states' totals; for example, row C in the case above counts
            // toward NY and CA.
            data.e1099DIV_StateTotalTotalOrdinaryDividendsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field2, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalQualifiedDividendsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field3, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalTotalCapitalDistributionsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field4, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalUnrecapturedSection1250GainAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field5, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalCapitalGainSect1202Amt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field25, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalCollectibles28PercentGainAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field26, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalSection897OrdinaryDividendsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field6, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalSection897CapitalGainAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field7, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalNondividendDistributionsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field8, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalSection199ADividendsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field10, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalStatenvestmentExpenseAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field11, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalForeignTaxesPaidAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field13, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalCashLiquidationDistriAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field14, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalNoncashLiquidationDistriAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field15, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalExemptInterestDividendsAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field16, out amt) ? amt : 0M; }).Sum().ToString();
            data.e1099DIV_StateTotalPrivateActivityBondIntDivAmt = state_1099.Select(i => { decimal amt = 0M; return decimal.TryParse(i.Field24, out amt) ? amt : 0M; }).Sum().ToString();
            return data;
        }

        /*Incorrect Entry*/
        public Main1099 Process1099DivCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            // Fetches the single corrected row for the vendor selected in the grid, for the DIV
            // form type, and returns it unchanged.
            Main1099 details1099Corrected = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "DIV");
            return details1099Corrected;
        }

        /// <summary>
        /// Builds the total group for a single form. If either correction flag is set, every amount
        /// is the literal "0.00" and the validator is never called, so this path adds nothing to
        /// errorlist. Otherwise each box is validated in the same order as the detail builders.
        /// State totals follow the form's two state slots, and the reported form count is "0" in
        /// both branches.
        /// </summary>
        public DivFormData Process1099DivTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            DivFormData _1099DivTotGrp = new DivFormData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                _1099DivTotGrp.e1099DIV_TotalFederalIncomeTaxWithheldAmt = "0.00"; //trans9
                _1099DivTotGrp.e1099DIV_TotalTotalOrdinaryDividendsAmt = "0.00"; //trans2
                _1099DivTotGrp.e1099DIV_TotalQualifiedDividendsAmt = "0.00"; //trans3
                _1099DivTotGrp.e1099DIV_TotalTotalCapitalDistributionsAmt = "0.00"; //trans4
                _1099DivTotGrp.e1099DIV_TotalUnrecapturedSection1250GainAmt = "0.00"; //trans5
                _1099DivTotGrp.e1099DIV_TotalCapitalGainSect1202Amt = "0.00"; //trans25
                _1099DivTotGrp.e1099DIV_TotalCollectibles28PercentGainAmt = "0.00"; //trans26
                _1099DivTotGrp.e1099DIV_TotalSection897OrdinaryDividendsAmt = "0.00"; //trans6
                _1099DivTotGrp.e1099DIV_TotalSection897CapitalGainAmt = "0.00"; //trans7
                _1099DivTotGrp.e1099DIV_TotalNondividendDistributionsAmt = "0.00"; //trans8
                _1099DivTotGrp.e1099DIV_TotalSection199ADividendsAmt = "0.00"; //trans10
                _1099DivTotGrp.e1099DIV_TotalInvestmentExpenseAmt = "0.00"; //trans11
                _1099DivTotGrp.e1099DIV_TotalForeignTaxesPaidAmt = "0.00"; //trans13
                _1099DivTotGrp.e1099DIV_TotalCashLiquidationDistriAmt = "0.00"; //trans14
                _1099DivTotGrp.e1099DIV_TotalNoncashLiquidationDistriAmt = "0.00"; //trans15
                _1099DivTotGrp.e1099DIV_TotalExemptInterestDividendsAmt = "0.00"; //trans16
                _1099DivTotGrp.e1099DIV_TotalPrivateActivityBondIntDivAmt = "0.00"; //trans24
                // In the zeroed branch each state total keeps its abbreviation, while its count
                // and tax are set to zero.
                if (current1099.Field17 != "") //staABB1
                {
                    _1099DivTotGrp.e1099DIVTotalStateList = new List<DivFormData>();
                    DivFormData Total_IV_State_Grp = new DivFormData();
                    // This new DivFormData replaces the one created on the line above; only this
                    // second object is filled and added.
                    Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp.e1099DIV_StateTotalStateAbbreviationCd = current1099.Field17;
                    Total_IV_State_Grp.e1099DIV_StateTotalTotalReportedRcpntFormCnt = "0"; //trans1
                    Total_IV_State_Grp.e1099DIV_StateTotalStateTaxWithheldAmt = "0.00"; //trans19
                    _1099DivTotGrp.e1099DIVTotalStateList.Add(Total_IV_State_Grp);
                }
                if (current1099.Field20 != "") //staABB2
                {
                    // Same guard as in the detail builders: the list is created here only when the
                    // first slot is empty, so a CA-and-NY form keeps both entries.
                    if (current1099.Field17 == "")
                    {
                        _1099DivTotGrp.e1099DIVTotalStateList = new List<DivFormData>();
                    }
                    DivFormData Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp.e1099DIV_StateTotalStateAbbreviationCd = current1099.Field20;
                    Total_IV_State_Grp.e1099DIV_StateTotalTotalReportedRcpntFormCnt = "0"; //trans1
                    Total_IV_State_Grp.e1099DIV_StateTotalStateTaxWithheldAmt = "0.00"; //trans22
                    _1099DivTotGrp.e1099DIVTotalStateList.Add(Total_IV_State_Grp);
                }
            }
            else
            {
                // Amounts are validated in a fixed box order with one shared errorlist, so the
                // order of any recorded errors follows the box order.
                _1099DivTotGrp.e1099DIV_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalTotalOrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalQualifiedDividendsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalTotalCapitalDistributionsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalUnrecapturedSection1250GainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalCapitalGainSect1202Amt = validator.Get1099AmountValue(current1099.Field25, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalCollectibles28PercentGainAmt = validator.Get1099AmountValue(current1099.Field26, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalSection897OrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalSection897CapitalGainAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalNondividendDistributionsAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalSection199ADividendsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalCashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalNoncashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalExemptInterestDividendsAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                _1099DivTotGrp.e1099DIV_TotalPrivateActivityBondIntDivAmt = validator.Get1099AmountValue(current1099.Field24, companyID, ref errorlist);
                if (current1099.Field17 != "") //staabb1
                {
                    _1099DivTotGrp.e1099DIVTotalStateList = new List<DivFormData>();
                    DivFormData Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp.e1099DIV_StateTotalStateAbbreviationCd = current1099.Field17;
                    // The form count stays "0" even on this unzeroed path; only the state tax
                    // comes from the row.
                    Total_IV_State_Grp.e1099DIV_StateTotalTotalReportedRcpntFormCnt = "0"; //trans1
                    // Unlike the three-argument detail overload, state tax here goes through the
                    // validator and shares errorlist.
                    Total_IV_State_Grp.e1099DIV_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field19, companyID, ref errorlist);
                    _1099DivTotGrp.e1099DIVTotalStateList.Add(Total_IV_State_Grp);
                }
                if (current1099.Field20 != "") //staABB2
                {
                    if (current1099.Field17 == "")
                    {
                        _1099DivTotGrp.e1099DIVTotalStateList = new List<DivFormData>();
                    }
                    DivFormData Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp = new DivFormData();
                    Total_IV_State_Grp.e1099DIV_StateTotalStateAbbreviationCd = current1099.Field20;
                    Total_IV_State_Grp.e1099DIV_StateTotalTotalReportedRcpntFormCnt = "0"; //trans1
                    Total_IV_State_Grp.e1099DIV_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field22, companyID, ref errorlist);
                    _1099DivTotGrp.e1099DIVTotalStateList.Add(Total_IV_State_Grp);
                }
            }

            return _1099DivTotGrp;
        }

        /// <summary>
        /// Overload of Process1099DIVDetails that also handles corrected forms. With either flag
        /// set, both indicators are "0" and all amounts are "0.00" without any validator call,
        /// while state entries keep their abbreviations and id numbers. The foreign country code is
        /// not set on that path. With neither flag set, it matches the three-argument overload,
        /// except that state tax withheld is also validated.
        /// </summary>
        public DivFormData Process1099DIVDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            DivFormData _1099DivDetGrp = new DivFormData();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                // On the zeroed path the indicators are "0" whatever Field23 and Field1 hold.
                _1099DivDetGrp.e1099DIV_DetailFATCAFilingRequirementInd = "0";
                _1099DivDetGrp.e1099DIV_DetailSecondTINNoticeInd = "0";
                _1099DivDetGrp.e1099DIV_DetailTotalOrdinaryDividendsAmt = "0.00"; //trans2
                _1099DivDetGrp.e1099DIV_DetailQualifiedDividendsAmt = "0.00"; //trans3
                _1099DivDetGrp.e1099DIV_DetailTotalCapitalDistributionsAmt = "0.00"; //trans4
                _1099DivDetGrp.e1099DIV_DetailUnrecapturedSection1250GainAmt = "0.00"; //trans5
                _1099DivDetGrp.e1099DIV_DetailCapitalGainSect1202Amt = "0.00"; //trans25
                _1099DivDetGrp.e1099DIV_DetailCollectibles28PercentGainAmt = "0.00"; //trans26
                _1099DivDetGrp.e1099DIV_DetailSection897OrdinaryDividendsAmt = "0.00"; //trans6
                _1099DivDetGrp.e1099DIV_DetailSection897CapitalGainAmt = "0.00"; //trans7
                _1099DivDetGrp.e1099DIV_DetailNondividendDistributionsAmt = "0.00"; //trans8
                _1099DivDetGrp.e1099DIV_DetailFederalIncomeTaxWithheldAmt = "0.00"; //trans9
                _1099DivDetGrp.e1099DIV_DetailSection199ADividendsAmt = "0.00"; //trans10
                _1099DivDetGrp.e1099DIV_DetailInvestmentExpenseAmt = "0.00"; //trans11
                _1099DivDetGrp.e1099DIV_DetailForeignTaxesPaidAmt = "0.00"; //trans13
                _1099DivDetGrp.e1099DIV_DetailCashLiquidationDistriAmt = "0.00"; //trans14
                _1099DivDetGrp.e1099DIV_DetailNoncashLiquidationDistriAmt = "0.00"; //trans15
                _1099DivDetGrp.e1099DIV_DetailExemptInterestDividendsAmt = "0.00"; //trans16
                _1099DivDetGrp.e1099DIV_DetailPrivateActivityBondIntDivAmt = "0.00"; //trans24
                // The state list is built the same way as on the unzeroed path: the first
                // non-empty slot creates it and the second slot appends, but both tax amounts are
                // zero.
                if (current1099.Field17 != "") //staabb1
                {
                    _1099DivDetGrp.e1099DIVDetailStateList = new List<Form1099StateEntry>();
                    Form1099StateEntry _1099DivStateDet = new Form1099StateEntry();
                    _1099DivStateDet.DetailStateAbbreviationCd = current1099.Field17;
                    // The state id number is still copied from the row even though the tax is
                    // zeroed.
                    _1099DivStateDet.DetailStateidNum = current1099.Field18;
                    _1099DivStateDet.DetailStateTaxWithheldAmt = "0.00"; //trans19
                    _1099DivDetGrp.e1099DIVDetailStateList.Add(_1099DivStateDet);
                }
                if (current1099.Field20 != "") //staABB2
                {
                    if (current1099.Field17 == "")
                    {
                        // The list is created here only when the first slot left it unset, so an
                        // existing first-state entry is kept.
                        _1099DivDetGrp.e1099DIVDetailStateList = new List<Form1099StateEntry>();
                    }

                    Form1099StateEntry _1099DivStateDet = new Form1099StateEntry();
                    _1099DivStateDet.DetailStateAbbreviationCd = current1099.Field20;
                    _1099DivStateDet.DetailStateidNum = current1099.Field21;
                    _1099DivStateDet.DetailStateTaxWithheldAmt = "0.00"; //trans22
                    _1099DivDetGrp.e1099DIVDetailStateList.Add(_1099DivStateDet);
                }
            }
            else
            {
                if (current1099.Field23 == "X") //FATCA filing ind
                {
                    _1099DivDetGrp.e1099DIV_DetailFATCAFilingRequirementInd = "1";
                }
                else
                {
                    _1099DivDetGrp.e1099DIV_DetailFATCAFilingRequirementInd = "0";
                }

                if (current1099.Field1 == "X") //second TIN notice
                {
                    _1099DivDetGrp.e1099DIV_DetailSecondTINNoticeInd = "1";
                }
                else
                {
                    _1099DivDetGrp.e1099DIV_DetailSecondTINNoticeInd = "0";
                }

                // The boxes are validated in the same order as the three-argument overload, so the
                // order of entries in errorlist is the same on both paths.
                _1099DivDetGrp.e1099DIV_DetailTotalOrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailQualifiedDividendsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailTotalCapitalDistributionsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailUnrecapturedSection1250GainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailCapitalGainSect1202Amt = validator.Get1099AmountValue(current1099.Field25, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailCollectibles28PercentGainAmt = validator.Get1099AmountValue(current1099.Field26, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailSection897OrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailSection897CapitalGainAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailNondividendDistributionsAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailSection199ADividendsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                // The country code is copied as raw text, because it is not an amount.
                _1099DivDetGrp.e1099DIV_DetailForeignCountryOrUSPossessionCd = current1099.Field12;
                _1099DivDetGrp.e1099DIV_DetailCashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailNoncashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailExemptInterestDividendsAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                _1099DivDetGrp.e1099DIV_DetailPrivateActivityBondIntDivAmt = validator.Get1099AmountValue(current1099.Field24, companyID, ref errorlist);
                // State slots follow the same rules as elsewhere: an empty abbreviation skips its
                // slot, the first non-empty slot creates the list, and the second slot appends to
                // it.
                if (current1099.Field17 != "") //staabb1
                {
                    _1099DivDetGrp.e1099DIVDetailStateList = new List<Form1099StateEntry>();
                    Form1099StateEntry _1099DivStateDet = new Form1099StateEntry();
                    _1099DivStateDet.DetailStateAbbreviationCd = current1099.Field17;
                    _1099DivStateDet.DetailStateidNum = current1099.Field18;
                    // State tax goes through the validator with the shared errorlist. The
                    // three-argument overload copies the raw Field19 text instead.
                    _1099DivStateDet.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field19, companyID, ref errorlist);
                    _1099DivDetGrp.e1099DIVDetailStateList.Add(_1099DivStateDet);
                }
                if (current1099.Field20 != "") //staABB2
                {
                    // Guard against replacing a list that the first slot already created; without
                    // it, a two-state form would lose its first state.
                    if (current1099.Field17 == "")
                    {
                        _1099DivDetGrp.e1099DIVDetailStateList = new List<Form1099StateEntry>();
                    }
                    Form1099StateEntry _1099DivStateDet = new Form1099StateEntry();
                    _1099DivStateDet.DetailStateAbbreviationCd = current1099.Field20;
                    _1099DivStateDet.DetailStateidNum = current1099.Field21;
                    // The second slot's tax is validated in the same way, after the first slot's,
                    // so any errors for the two state amounts appear in slot order.
                    _1099DivStateDet.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field22, companyID, ref errorlist);
                    _1099DivDetGrp.e1099DIVDetailStateList.Add(_1099DivStateDet);
                }
            }
            return _1099DivDetGrp;
        }
    }
}
