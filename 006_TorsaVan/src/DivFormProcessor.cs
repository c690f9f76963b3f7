/*
 * Turns stored 1099-DIV records into DivFormData objects. Detail methods fill the per-recipient
 * fields and total methods fill the totals fields. Records come from DataUtilities, either every
 * 1099-DIV row for a company and tax year or one corrected entry. Amounts for a single record go
 * through FormValidator.Get1099AmountValue with the caller's error list. Totals across many
 * records are summed directly from the raw strings instead. The correction overloads take two
 * flags that, when either is set, produce nulled amounts and skip reading the record.
 */
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Windows.Forms;


namespace TorsaVan
{
    /// <summary>
    /// Holds its helpers and some public result containers as instance state; every Process method
    /// builds and returns a fresh DivFormData and does not write to the public data field.
    /// </summary>
    class DivFormProcessor
    {
        /// <summary>
        /// Public container created empty in the constructor; the Process methods in this class
        /// return their own local DivFormData instead of filling this one.
        /// </summary>
        public DivFormData data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        /// <summary>
        /// Created in the constructor alongside the other helpers; the methods shown here do not
        /// call it.
        /// </summary>
        WelsaNor.MainSecurityManager amdDal;
        PublicVariables pb;
        DataUtilities dU;
        /// <summary>
        /// Every per-record amount conversion in this class goes through this validator, which also
        /// receives the caller's error list.
        /// </summary>
        FormValidator validator;

        public DivFormProcessor()
        {
            this.data = new DivFormData();
            this.genData = new GenericFormData();
            // State Declarations .
            this.state_list = new List<Form1099StateEntry>();
            this.amdDal = new WelsaNor.MainSecurityManager();
            this.pb = new PublicVariables();
            this.dU = new DataUtilities();
            this.validator = new FormValidator();

        }

        /// <summary>
        /// Fetches every stored 1099-DIV record for one company and tax year; the form type string
        /// passed to DataUtilities selects the DIV rows.
        /// </summary>
        public List<Main1099> Process1099DIV(string company_id, string taxYear)
        {
            List<Main1099> _1099DIVlist = new List<Main1099>();
            _1099DIVlist = dU.populate1099byFrmType(company_id, "1099-DIV", taxYear);

            return _1099DIVlist;

        }

        /// <summary>
        /// Maps one record onto the detail fields. The two indicator boxes become "1"/"0" and each
        /// amount field goes through the validator. The country code is copied unchanged.
        /// </summary>
        public DivFormData Process1099DIVDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            DivFormData data = new DivFormData();
            
            // The test is an exact, case-sensitive match, so "x", " X", an empty string or null
            // all produce "0"; only the literal "X" sets the FATCA indicator to "1".
            if (current1099.Field23 == "X")
            {
                data.e1099DIV_DetailFATCAFilingRequirementInd = "1";
            }
            else
            {
                data.e1099DIV_DetailFATCAFilingRequirementInd = "0";
            }
            // Same exact "X" rule as the FATCA box, applied to Field1 for the second TIN notice
            // indicator.
            if (current1099.Field1 == "X")
            {
                data.e1099DIV_DetailSecondTINNoticeInd = "1";
            }
            else
            {
                data.e1099DIV_DetailSecondTINNoticeInd = "0";
            }

            // errorlist is passed by ref to every conversion, so any entry a conversion records,
            // or any replacement list it assigns, reaches the caller after this method returns.
            data.e1099DIV_DetailTotalOrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            data.e1099DIV_DetailQualifiedDividendsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            data.e1099DIV_DetailTotalCapitalDistributionsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            data.e1099DIV_DetailUnrecapturedSection1250GainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            data.e1099DIV_DetailCapitalGainSect1202Amt = validator.Get1099AmountValue(current1099.Field25, companyID, ref errorlist);
            data.e1099DIV_DetailCollectibles28PercentGainAmt = validator.Get1099AmountValue(current1099.Field26, companyID, ref errorlist);
            data.e1099DIV_DetailSection897OrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            data.e1099DIV_DetailSection897CapitalGainAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            data.e1099DIV_DetailNondividendDistributionsAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            data.e1099DIV_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            data.e1099DIV_DetailSection199ADividendsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            data.e1099DIV_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            // Field13 feeds foreign taxes paid while Field12 on the next line is the country code,
            // so the source field numbers do not follow the output order here.
            data.e1099DIV_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            // The country code is the only value copied as raw text without going through the
            // validator, so whatever string is stored, including null, passes straight through.
            data.e1099DIV_DetailForeignCountryOrUSPossessionCd = current1099.Field12;
            data.e1099DIV_DetailCashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            data.e1099DIV_DetailNoncashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
            data.e1099DIV_DetailExemptInterestDividendsAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
            data.e1099DIV_DetailPrivateActivityBondIntDivAmt = validator.Get1099AmountValue(current1099.Field24, companyID, ref errorlist);

            return data;


        }

        /// <summary>
        /// Builds the totals block by summing each amount field across all records. Nothing goes
        /// through the validator here, so no errors are recorded. An empty list gives "0" for every
        /// total.
        /// </summary>
        public DivFormData ProcessDIVTotalGrp(List<Main1099> _1099DIVlist)
        {
            DivFormData data = new DivFormData();

            // Each value is parsed with decimal.TryParse using the current culture; null, empty or
            // unparsable text counts as 0. Example: Field9 values "100.50", "abc" and null sum to
            // 100.50 + 0 + 0 and the total is stored as "100.50", since decimal keeps its scale
            // through the sum. A sum beyond the decimal range throws OverflowException instead of
            // returning.
            data.e1099DIV_TotalFederalIncomeTaxWithheldAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field9, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalTotalOrdinaryDividendsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field2, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalQualifiedDividendsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field3, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalTotalCapitalDistributionsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field4, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalUnrecapturedSection1250GainAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field5, out decimal value) ? value : 0).Sum().ToString();
            // Field25 and Field26 are summed into the 1202 and collectibles totals, matching the
            // same field-to-amount pairing used by the detail methods.
            data.e1099DIV_TotalCapitalGainSect1202Amt = _1099DIVlist.Select(i => decimal.TryParse(i.Field25, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalCollectibles28PercentGainAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field26, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalSection897OrdinaryDividendsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field6, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalSection897CapitalGainAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field7, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalNondividendDistributionsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field8, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalSection199ADividendsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field10, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalInvestmentExpenseAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field11, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalForeignTaxesPaidAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field13, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalCashLiquidationDistriAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field14, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalNoncashLiquidationDistriAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field15, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalExemptInterestDividendsAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field16, out decimal value) ? value : 0).Sum().ToString();
            data.e1099DIV_TotalPrivateActivityBondIntDivAmt = _1099DIVlist.Select(i => decimal.TryParse(i.Field24, out decimal value) ? value : 0).Sum().ToString();

            return data;
        }

        /// <summary>
        /// Looks up the single corrected entry for the vendor chosen in the grid; only idVendor is
        /// read from the selected row, with the company, tax year and the fixed 1099-DIV form type
        /// narrowing the lookup.
        /// </summary>
        public Main1099 Process1099DivCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 current1099 = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "1099-DIV");

            return current1099;

        }
        /// <summary>
        /// Fills the totals fields from one record rather than a list, using the validator for each
        /// amount. This serves a correction where the totals equal that single entry's values.
        /// </summary>
        public DivFormData Process1099DivTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            DivFormData data = new DivFormData();
            // When either correction flag is true, every total is set to null. In that case the
            // validator is never called, errorlist is left untouched, and current1099 is not read,
            // so a null record does not throw here.
            if (incorrectFormFiled ||  incorrectFrmtoRcpnt)
            {
                data.e1099DIV_TotalFederalIncomeTaxWithheldAmt = null;
                 data.e1099DIV_TotalTotalOrdinaryDividendsAmt = null;
                data.e1099DIV_TotalQualifiedDividendsAmt = null;
                data.e1099DIV_TotalTotalCapitalDistributionsAmt = null;
                data.e1099DIV_TotalUnrecapturedSection1250GainAmt = null;
                data.e1099DIV_TotalCapitalGainSect1202Amt = null;
                data.e1099DIV_TotalCollectibles28PercentGainAmt = null;
                 data.e1099DIV_TotalSection897OrdinaryDividendsAmt = null;
                data.e1099DIV_TotalSection897CapitalGainAmt = null;
                 data.e1099DIV_TotalNondividendDistributionsAmt = null;
                 data.e1099DIV_TotalSection199ADividendsAmt = null;
                data.e1099DIV_TotalInvestmentExpenseAmt = null;
                 data.e1099DIV_TotalForeignTaxesPaidAmt = null;
                 data.e1099DIV_TotalCashLiquidationDistriAmt = null;
                 data.e1099DIV_TotalNoncashLiquidationDistriAmt = null;
                 data.e1099DIV_TotalExemptInterestDividendsAmt = null;
                 data.e1099DIV_TotalPrivateActivityBondIntDivAmt = null;
            }
            else
            {
                // Each total in this branch uses the validator, unlike ProcessDIVTotalGrp, so a
                // bad amount here can produce an entry in errorlist rather than silently counting
                // as zero.
                data.e1099DIV_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                data.e1099DIV_TotalTotalOrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099DIV_TotalQualifiedDividendsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                data.e1099DIV_TotalTotalCapitalDistributionsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                data.e1099DIV_TotalUnrecapturedSection1250GainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1099DIV_TotalCapitalGainSect1202Amt = validator.Get1099AmountValue(current1099.Field25, companyID, ref errorlist);
                data.e1099DIV_TotalCollectibles28PercentGainAmt = validator.Get1099AmountValue(current1099.Field26, companyID, ref errorlist);
                data.e1099DIV_TotalSection897OrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                data.e1099DIV_TotalSection897CapitalGainAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                data.e1099DIV_TotalNondividendDistributionsAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                data.e1099DIV_TotalSection199ADividendsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                data.e1099DIV_TotalInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                data.e1099DIV_TotalForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                data.e1099DIV_TotalCashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                data.e1099DIV_TotalNoncashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                data.e1099DIV_TotalExemptInterestDividendsAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                data.e1099DIV_TotalPrivateActivityBondIntDivAmt = validator.Get1099AmountValue(current1099.Field24, companyID, ref errorlist);
            }
            
                
            return data;
        }
/// <summary>
/// Correction-aware version of the detail mapping. With neither flag set it matches the
/// two-argument Process1099DIVDetails field for field. With either flag set it nulls the indicators
/// and amounts without reading the record.
/// </summary>
public DivFormData Process1099DIVDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            DivFormData data = new DivFormData();

            // The flags are checked before any field of current1099 is touched, so the nulled
            // branch needs no valid record and records no errors.
            if (incorrectFormFiled ||  incorrectFrmtoRcpnt)
            {
                // The indicators become null rather than "0" here, so the output cannot tell "box
                // not checked" apart from the nulled correction case by the indicator alone.
                data.e1099DIV_DetailFATCAFilingRequirementInd = null;
               
                data.e1099DIV_DetailSecondTINNoticeInd = null;

                data.e1099DIV_DetailTotalOrdinaryDividendsAmt = null;
                data.e1099DIV_DetailQualifiedDividendsAmt = null;
                data.e1099DIV_DetailTotalCapitalDistributionsAmt = null;
                data.e1099DIV_DetailUnrecapturedSection1250GainAmt = null;
                data.e1099DIV_DetailCapitalGainSect1202Amt = null;
                data.e1099DIV_DetailCollectibles28PercentGainAmt = null;
                data.e1099DIV_DetailSection897OrdinaryDividendsAmt = null;
                data.e1099DIV_DetailSection897CapitalGainAmt = null;
                data.e1099DIV_DetailNondividendDistributionsAmt = null;
                data.e1099DIV_DetailFederalIncomeTaxWithheldAmt = null;
                data.e1099DIV_DetailSection199ADividendsAmt = null;
                data.e1099DIV_DetailInvestmentExpenseAmt = null;
                data.e1099DIV_DetailForeignTaxesPaidAmt = null;
                data.e1099DIV_DetailCashLiquidationDistriAmt = null;
                data.e1099DIV_DetailNoncashLiquidationDistriAmt = null;
                data.e1099DIV_DetailExemptInterestDividendsAmt = null;
                data.e1099DIV_DetailPrivateActivityBondIntDivAmt = null;
            }
            else
            {
                // From here the mapping repeats the two-argument overload: the indicators follow
                // the exact "X" rule and the amounts go through the validator in the same field
                // order. A change to one overload's mapping needs the same change in the other to
                // keep them consistent.
                if (current1099.Field23 == "X")
                {
                    data.e1099DIV_DetailFATCAFilingRequirementInd = "1";
                }
                else
                {
                    data.e1099DIV_DetailFATCAFilingRequirementInd = "0";
                }
                if (current1099.Field1 == "X")
                {
                    data.e1099DIV_DetailSecondTINNoticeInd = "1";
                }
                else
                {
                    data.e1099DIV_DetailSecondTINNoticeInd = "0";
                }

                data.e1099DIV_DetailTotalOrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099DIV_DetailQualifiedDividendsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                data.e1099DIV_DetailTotalCapitalDistributionsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                data.e1099DIV_DetailUnrecapturedSection1250GainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1099DIV_DetailCapitalGainSect1202Amt = validator.Get1099AmountValue(current1099.Field25, companyID, ref errorlist);
                data.e1099DIV_DetailCollectibles28PercentGainAmt = validator.Get1099AmountValue(current1099.Field26, companyID, ref errorlist);
                data.e1099DIV_DetailSection897OrdinaryDividendsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                data.e1099DIV_DetailSection897CapitalGainAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                data.e1099DIV_DetailNondividendDistributionsAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                data.e1099DIV_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                data.e1099DIV_DetailSection199ADividendsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                data.e1099DIV_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                data.e1099DIV_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                // As in the other overload, the country code is copied raw. It is assigned only in
                // this branch, so the nulled branch leaves it at whatever DivFormData starts with.
                data.e1099DIV_DetailForeignCountryOrUSPossessionCd = current1099.Field12;
                data.e1099DIV_DetailCashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                data.e1099DIV_DetailNoncashLiquidationDistriAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                data.e1099DIV_DetailExemptInterestDividendsAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                data.e1099DIV_DetailPrivateActivityBondIntDivAmt = validator.Get1099AmountValue(current1099.Field24, companyID, ref errorlist);
            }
            

            // The caller receives a new object on every call; no state of this processor is
            // changed by either branch.
            return data;


        }
    }

}
