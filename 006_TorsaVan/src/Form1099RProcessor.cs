/*
 * Turns stored 1099-R rows (Main1099, whose numbered FieldN strings hold amounts, flags and codes)
 * into Form1099RRecord and StateTotalRecord objects. Process1099R loads a company's rows for a tax
 * year, and that list feeds the two aggregate builders, which sum string amounts across rows. Each
 * single row goes through a detail builder and a per-row total builder instead. The per-row
 * builders format amounts through the validator, turn "True" flags into "X", and check percents, a
 * year and a date, adding messages to the caller's errorlist passed by ref. The overloads that
 * take the two incorrect-filing flags write zeros in place of the row's amounts when either flag
 * is set.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    /// <summary>
    /// None of the methods writes to the class's fields. Each builds and returns a fresh record,
    /// and every lookup goes through dU while every amount or date check goes through validator.
    /// </summary>
    class Form1099RProcessor
    {
        public Form1099QData data = new Form1099QData();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        private WELSANOR.MainSecurityManager amdDal = new WELSANOR.MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        private FormValidator validator = new FormValidator();

        /// <summary>
        /// The input must start with an optional minus sign followed by a digit and must parse
        /// as a number, so "-3" and "12.5" pass, while a leading space, plus sign or letter fails.
        /// Returns true when the value should be reported as an error.
        /// </summary>
        private bool hasInvalidChar(string input)
        {
            // float.TryParse uses the current culture with thousands separators allowed, so
            // "1,000" can pass where comma is the group separator, while trailing text such as
            // "12a" fails. The regex anchors only the start, so an exponent form like "1e3" also
            // passes.
            if (System.Text.RegularExpressions.Regex.IsMatch(input, "^-?[0-9]") && float.TryParse(input, out _))
                return false;
            else
                return true;
        }

        /// <summary>
        /// Asks dU for rows of the fixed form type "1099-R". The returned list is the input that
        /// Process1099RTotalGrp(List) and Process1099R_StateTotalGrp expect.
        /// </summary>
        public List<Main1099> Process1099R(string companyID, string taxYr)
        {

            List<Main1099> current1099 = new List<Main1099>();
            current1099 = dU.populate1099byFrmType(companyID, "1099-R", taxYr);
            return current1099;
        }

        /// <summary>
        /// Sums ten amount fields over all rows into one totals record, with no errorlist involved.
        /// Each value goes through decimal.TryParse, so an empty or unparsable string adds 0
        /// instead of failing. Decimal keeps the largest scale among the addends: "10.50" and "2"
        /// total "12.50", while "10" and "2" give "12" with no decimals. An empty list gives "0" in
        /// every total.
        /// </summary>
        public Form1099RRecord Process1099RTotalGrp(List<Main1099> current1099)
        {
            Form1099RRecord data = new Form1099RRecord();
            // Field6 feeds federal tax withheld, Field1 gross distribution and Field2 taxable
            // amount. State and local fields such as Field15 and Field21 are not part of these
            // totals.
            data.e1099R_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => (decimal.TryParse(i.Field6, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalGrossDistributionAmt = current1099.Select(i => (decimal.TryParse(i.Field1, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalTaxableAmt = current1099.Select(i => (decimal.TryParse(i.Field2, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalCapitalGainAmt = current1099.Select(i => (decimal.TryParse(i.Field5, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalEmployeeContributionsAmt = current1099.Select(i => (decimal.TryParse(i.Field7, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt = current1099.Select(i => (decimal.TryParse(i.Field8, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalOtherDistributionAmt = current1099.Select(i => (decimal.TryParse(i.Field11, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalTotalEmployeeContributionsAmt = current1099.Select(i => (decimal.TryParse(i.Field14, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalIRRAllocatedAmt = current1099.Select(i => (decimal.TryParse(i.Field27, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_TotalExcessContributionsEarningsAmt = current1099.Select(i => (decimal.TryParse(i.Field32, out var d) ? d : 0m)).Sum().ToString();
            return data;
        }

        /// <summary>
        /// Builds one combined state-total record for every row whose VendorID appears in any of
        /// the per-state id lists. The dictionary keys are not read, so rows are not split by state
        /// and no state abbreviation is set on the result.
        /// </summary>
        public StateTotalRecord Process1099R_StateTotalGrp(List<Main1099> _1099rList,
    Dictionary<string, List<long>> stateList)
        {
            var data = new StateTotalRecord();
            // Flattening into a HashSet merges an id listed under several states, so that vendor's
            // rows are counted once, not once per state.
            var allVendorIds = new HashSet<long>(
                stateList.Values.SelectMany(ids => ids));

            // Rows for vendors absent from every list are dropped. An empty dictionary therefore
            // matches nothing and yields a count of "0" and zero sums.
            var rows = _1099rList
                .Where(m => allVendorIds.Contains(m.VendorID))
                .ToList();
            // The count is the number of matching rows, not of distinct vendors, so two rows for
            // one vendor count as 2. It is written as a plain integer string, unlike the "1.00"
            // used by the per-row total builder.
            data.e1099R_StateTotalTotalReportedRcpntFormCnt = rows.Count.ToString();
            data.e1099R_StateTotalFederalIncomeTaxWithheldAmt =
                rows.Select(i => (decimal.TryParse(i.Field6, out var d) ? d : 0m)).Sum().ToString();
            // State tax withheld comes from Field15, the same field whose non-empty value makes
            // the per-row builders create a state entry.
            data.e1099R_StateTotalStateTaxWithheldAmt =
                rows.Select(i => (decimal.TryParse(i.Field15, out var d) ? d : 0m)).Sum().ToString();
            // Local tax adds two fields per row through validator.ToDec rather than TryParse. If
            // ToDec turns Field21 "5.00" and Field24 "3.00" into 5.00 and 3.00, that row
            // contributes 8.00.
            data.e1099R_StateTotalLocalTaxWithheldAmt =
                (rows.Sum(m => validator.ToDec(m.Field21)) +
                 rows.Sum(m => validator.ToDec(m.Field24))).ToString();
            data.e1099R_StateTotalGrossDistributionAmt =
                rows.Select(i => (decimal.TryParse(i.Field1, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalTaxableAmt =
                rows.Select(i => (decimal.TryParse(i.Field2, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalCapitalGainAmt =
                rows.Select(i => (decimal.TryParse(i.Field5, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalEmployeeContributionsAmt =
                rows.Select(i => (decimal.TryParse(i.Field7, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalNetUnrlzdSecuritiesApprcnAmt =
                rows.Select(i => (decimal.TryParse(i.Field8, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalOtherDistributionAmt =
                rows.Select(i => (decimal.TryParse(i.Field11, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalTotalEmployeeContributionsAmt =
                rows.Select(i => (decimal.TryParse(i.Field14, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalIRRAllocatedAmt =
                rows.Select(i => (decimal.TryParse(i.Field27, out var d) ? d : 0m)).Sum().ToString();
            data.e1099R_StateTotalExcessContributionsEarningsAmt =
                rows.Select(i => (decimal.TryParse(i.Field32, out var d) ? d : 0m)).Sum().ToString();
            return data;
        }

        /// <summary>
        /// Builds the detail record for one row without the incorrect-filing flags. Amounts go
        /// through validator.Get1099AmountValue along with the caller's errorlist. Each bad
        /// percent, first-year value or payment date adds an ErrorUtilities entry tagged with
        /// companyID and the vendor's name.
        /// </summary>
        public Form1099RRecord Process1099Details(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099RRecord data = new Form1099RRecord();
            // Fetched first because every error message below embeds vendorInfo.VendorName.
            Vendor vendorInfo = dU.getVendorInfo(companyID, current1099.VendorID);
            data.e1099R_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            data.e1099R_DetailTaxableAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

            // The match is exact and case-sensitive: only "True" sets "X", while "true", "1" or
            // empty all give "". Field4, Field10, Field29 and Field31 follow the same rule.
            if (current1099.Field3 == "True")
            {
                data.e1099R_DetailTxblAmountNotDeterminedInd = "X";
            }
            else
            {
                data.e1099R_DetailTxblAmountNotDeterminedInd = "";
            }


            if (current1099.Field4 == "True")
            {
                data.e1099R_DetailTotalDistributionInd = "X";
            }
            else
            {
                data.e1099R_DetailTotalDistributionInd = "";
            }

            data.e1099R_DetailCapitalGainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            data.e1099R_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            data.e1099R_DetailEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            data.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            // The distribution code is copied as-is, with no check and no error.
            data.e1099R_DetailForm1099RDistributionCd = current1099.Field9;

            if (current1099.Field10 == "True")
            {
                data.e1099R_DetailIRASEPSIMPLEInd = "X";
            }
            else
            {
                data.e1099R_DetailIRASEPSIMPLEInd = "";
            }
            data.e1099R_DetailOtherDistributionAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            // Percent fields hold whole percents, which are divided by 100 and formatted with two
            // decimals: "25" becomes 0.25 and "0.25", and "33.3" becomes "0.33". Empty and invalid
            // input both give "0.00", but only invalid input adds an error.
            float val1, val2;
            if (current1099.Field12 != "")
            {
                if (hasInvalidChar(current1099.Field12))
                {
                    val1 = 0;
                    ErrorUtilities error = new ErrorUtilities();
                    error.strBusinessID = companyID;
                    error.Error = "Recipient Other Distribution Percent for " + vendorInfo.VendorName + " contains invalid character. Value: " +
                                        current1099.Field12;
                    errorlist.Add(error);
                }
                else
                    val1 = float.Parse(current1099.Field12) / 100.0f;
            }
            else
                val1 = 0;
            data.e1099R_DetailRcpntOthDistributionPct = val1.ToString("0.00");
            // Field13 takes the same steps as Field12, with its own message.
            if (current1099.Field13 != "")
            {
                if (hasInvalidChar(current1099.Field13))
                {
                    val2 = 0;
                    ErrorUtilities error = new ErrorUtilities();
                    error.strBusinessID = companyID;
                    error.Error = "Recipient Total Distribution Percent for " +
                                        vendorInfo.VendorName + " contains invalid character. Value: " + current1099.Field13;
                    errorlist.Add(error);
                }
                else
                    val2 = float.Parse(current1099.Field13) / 100.0f;
            }
            else
                val2 = 0;
            data.e1099R_DetailRcpntTotalDistributionPct = val2.ToString("0.00");
            data.e1099R_DetailTotalEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            data.e1099R_DetailIRRAllocatedAmt = validator.Get1099AmountValue(current1099.Field27, companyID, ref errorlist);
            // A value that passes hasInvalidChar is kept as the raw string, so any number is
            // accepted here, including "2019.5" or "-1". When the check fails an error is added,
            // and the property stays unassigned, as it also does when Field28 is empty.
            if (current1099.Field28 != "")
            {
                if (hasInvalidChar(current1099.Field28))
                {
                    ErrorUtilities error = new ErrorUtilities();
                    error.strBusinessID = companyID;
                    error.Error = "Designated ROTH Account First Year for " +
                                        vendorInfo.VendorName + " contains invalid character. Value: " + current1099.Field28;
                    errorlist.Add(error);
                }
                else
                    data.e1099R_DetailDesignatedROTHAcctFirstYr = current1099.Field28;
            }
            if (current1099.Field29 == "True")
            {
                data.e1099R_DetailFATCAFilingRequirementInd = "X";
            }
            else
            {
                data.e1099R_DetailFATCAFilingRequirementInd = "";
            }

            // An empty Field30 leaves the payment date unassigned, with no error.
            if (current1099.Field30 != "")
            {
                string field5 = validator.convertStringToDateNoTimeZoneType(current1099.Field30);
                // The converter's result doubles as the error signal. Any result containing
                // "Invalid" empties the date, and the message quotes that result from its third
                // character on. Such a result has at least seven characters, so Substring(2)
                // cannot run past its end.
                if (field5.Contains("Invalid"))
                {
                    data.e1099R_DetailPaymentDt = "";
                    ErrorUtilities error = new ErrorUtilities();
                    error.strBusinessID = companyID;
                    error.Error = "Payment Date for " + vendorInfo.VendorName + " has invalid date format (" + field5.Substring(2) +
                                        ").";
                    errorlist.Add(error);
                }
                else
                    data.e1099R_DetailPaymentDt = field5;
            }
            if (current1099.Field31 == "True")
            {
                data.e1099R_DetailTrumpAccountInd = "X";
            }
            else
            {
                data.e1099R_DetailTrumpAccountInd = "";
            }
            data.e1099R_DetailExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field32, companyID, ref errorlist);
            // A state entry is created only when state tax withheld (Field15) is non-empty. A row
            // with a state id or income but no state tax gets no state list, and
            // e1099R_StateDetailList stays unassigned.
            if (current1099.Field15 != "")
            {
                // The vendor is looked up again to reach its address id. The state code comes from
                // the vendor's stored address, not from the row.
                Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
                AddressInfo addressInfo = dU.getAdrressInfo(vendor.idAddressInfo, companyID);
                data.e1099R_StateDetailList = new List<Form1099StateEntry>();
                Form1099StateEntry data1 = new Form1099StateEntry();
                data1.DetailStateAbbreviationCd = addressInfo.state;
                // In this builder the state amounts are copied as raw strings without
                // Get1099AmountValue, so they are neither formatted nor reported through
                // errorlist. Field17 goes to DetailStateIncomeAmt here.
                data1.DetailStateTaxWithheldAmt = current1099.Field15;
                data1.DetailStateidNum = current1099.Field16;
                data1.DetailStateIncomeAmt = current1099.Field17;
                // There is a single local slot, filled only when local tax withheld (Field21) is
                // non-empty. Field22 and Field23 are not read otherwise.
                if (current1099.Field21 != "")
                {
                    data1.DetailStateLocalTaxWithheldAmt1 = current1099.Field21;
                    data1.DetailStateLocalName1 = current1099.Field22;
                    data1.DetailStateLocalStateDistributionAmt1 = current1099.Field23;
                }
                data.e1099R_StateDetailList.Add(data1);
            }

            return data;
        }

        /// <summary>
        /// Builds a per-row totals record, the single-row counterpart of the list overload. When
        /// either flag is set, every amount is written as "0.00" and the validator is never called,
        /// so nothing is added to errorlist. Otherwise each amount goes through Get1099AmountValue,
        /// which receives errorlist.
        /// </summary>
        public Form1099RRecord Process1099RTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099RRecord data = new Form1099RRecord();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099R_TotalFederalIncomeTaxWithheldAmt = "0.00";
                data.e1099R_TotalGrossDistributionAmt = "0.00";
                data.e1099R_TotalTaxableAmt = "0.00";
                data.e1099R_TotalCapitalGainAmt = "0.00";
                data.e1099R_TotalEmployeeContributionsAmt = "0.00";
                data.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt = "0.00";
                data.e1099R_TotalOtherDistributionAmt = "0.00";
                data.e1099R_TotalTotalEmployeeContributionsAmt = "0.00";
                data.e1099R_TotalIRRAllocatedAmt = "0.00";
                data.e1099R_TotalExcessContributionsEarningsAmt = "0.00";
                // Even when zeroed, the state total keeps the vendor's address state and a count
                // of "1.00". Local tax is set only when Field21 is non-empty, so both branches
                // produce records of the same shape.
                if (current1099.Field15 != "")
                {
                    Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo addressInfo = dU.getAdrressInfo(vendor.idAddressInfo, companyID);
                    data.e1099R_StateTotalList = new List<StateTotalRecord>();
                    StateTotalRecord data1 = new StateTotalRecord();
                    data1.e1099R_StateTotalStateAbbreviationCd = addressInfo.state;
                    data1.e1099R_StateTotalTotalReportedRcpntFormCnt = "1.00";
                    data1.e1099R_StateTotalStateTaxWithheldAmt = "0.00";
                    if (current1099.Field21 != "")
                    {
                        data1.e1099R_StateTotalLocalTaxWithheldAmt = "0.00";
                    }
                    data.e1099R_StateTotalList.Add(data1);
                }

            }
            else
            {
                data.e1099R_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                data.e1099R_TotalGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099R_TotalTaxableAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099R_TotalCapitalGainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1099R_TotalEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                data.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                data.e1099R_TotalOtherDistributionAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                data.e1099R_TotalTotalEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                data.e1099R_TotalIRRAllocatedAmt = validator.Get1099AmountValue(current1099.Field27, companyID, ref errorlist);
                data.e1099R_TotalExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field32, companyID, ref errorlist);
                // The state total here carries only the code, the count, state tax from Field15
                // and local tax from Field21. Field24 is not added, unlike in
                // Process1099R_StateTotalGrp.
                if (current1099.Field15 != "")
                {
                    Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo addressInfo = dU.getAdrressInfo(vendor.idAddressInfo, companyID);
                    data.e1099R_StateTotalList = new List<StateTotalRecord>();
                    StateTotalRecord data1 = new StateTotalRecord();
                    data1.e1099R_StateTotalStateAbbreviationCd = addressInfo.state;
                    data1.e1099R_StateTotalTotalReportedRcpntFormCnt = "1.00";
                    data1.e1099R_StateTotalStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                    if (current1099.Field21 != "")
                    {
                        data1.e1099R_StateTotalLocalTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);
                    }
                    data.e1099R_StateTotalList.Add(data1);
                }
            }
            return data;
        }

        /// <summary>
        /// Produces the same record as Process1099Details, but honours the two incorrect-filing
        /// flags. When either flag is set, amounts become "0.00" and indicators "", yet the
        /// distribution code, state id and local name are still copied. In that case the first-year
        /// and payment-date fields stay unassigned and no error can be added. Otherwise the checks
        /// and messages match Process1099Details, except that state amounts pass through the
        /// validator.
        /// </summary>
        public Form1099RRecord Process1099RDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099RRecord data = new Form1099RRecord();
            // vendorInfo is read only by the error messages in the unflagged branch.
            Vendor vendorInfo = dU.getVendorInfo(companyID, current1099.VendorID);

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099R_DetailGrossDistributionAmt = "0.00";
                data.e1099R_DetailTaxableAmt = "0.00";
                data.e1099R_DetailTxblAmountNotDeterminedInd = "";
                data.e1099R_DetailTotalDistributionInd = "";
                data.e1099R_DetailCapitalGainAmt = "0.00";
                data.e1099R_DetailFederalIncomeTaxWithheldAmt = "0.00";
                data.e1099R_DetailEmployeeContributionsAmt = "0.00";
                data.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt = "0.00";
                data.e1099R_DetailForm1099RDistributionCd = current1099.Field9;
                data.e1099R_DetailIRASEPSIMPLEInd = "";
                data.e1099R_DetailOtherDistributionAmt = "0.00";
                data.e1099R_DetailRcpntTotalDistributionPct = "0.00";
                data.e1099R_DetailTotalEmployeeContributionsAmt = "0.00";
                data.e1099R_DetailIRRAllocatedAmt = "0.00";
                data.e1099R_DetailFATCAFilingRequirementInd = "";
                data.e1099R_DetailTrumpAccountInd = "";
                data.e1099R_DetailExcessContributionsEarningsAmt = "0.00";
                data.e1099R_DetailOtherDistributionAmt = "0.00";
                data.e1099R_DetailRcpntOthDistributionPct = "0.00";
                if (current1099.Field15 != "")
                {
                    Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo addressInfo = dU.getAdrressInfo(vendor.idAddressInfo, companyID);
                    data.e1099R_StateDetailList = new List<Form1099StateEntry>();
                    Form1099StateEntry data1 = new Form1099StateEntry();
                    data1.DetailStateAbbreviationCd = addressInfo.state;
                    data1.DetailStateTaxWithheldAmt = "0.00";
                    data1.DetailStateidNum = current1099.Field16;
                    // In the zeroed branch Field17 is not read, and the state distribution amount
                    // is written as "0.00".
                    data1.DetailStateDistributionAmt = "0.00";
                    if (current1099.Field21 != "")
                    {
                        data1.DetailStateLocalTaxWithheldAmt1 = "0.00";
                        data1.DetailStateLocalName1 = current1099.Field22;
                        data1.DetailStateLocalStateDistributionAmt1 = "0.00";
                    }
                    data.e1099R_StateDetailList.Add(data1);
                }
            }
            else
            {
                data.e1099R_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099R_DetailTaxableAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

                if (current1099.Field3 == "True")
                {
                    data.e1099R_DetailTxblAmountNotDeterminedInd = "X";
                }
                else
                {
                    data.e1099R_DetailTxblAmountNotDeterminedInd = "";
                }


                if (current1099.Field4 == "True")
                {
                    data.e1099R_DetailTotalDistributionInd = "X";
                }
                else
                {
                    data.e1099R_DetailTotalDistributionInd = "";
                }

                data.e1099R_DetailCapitalGainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1099R_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                data.e1099R_DetailEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                data.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                data.e1099R_DetailForm1099RDistributionCd = current1099.Field9;

                if (current1099.Field10 == "True")
                {
                    data.e1099R_DetailIRASEPSIMPLEInd = "X";
                }
                else
                {
                    data.e1099R_DetailIRASEPSIMPLEInd = "";
                }

                // Field31 and Field32 are handled before Field11 here. Because Get1099AmountValue
                // receives errorlist each time, this call order sets the order of any entries it
                // adds.
                if (current1099.Field31 == "True")
                {
                    data.e1099R_DetailTrumpAccountInd = "X";
                }
                else
                {
                    data.e1099R_DetailTrumpAccountInd = "";
                }
                data.e1099R_DetailExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field32, companyID, ref errorlist);
                data.e1099R_DetailOtherDistributionAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                float val1, val2;
                // Same percent rule as in Process1099Details: "50" gives 0.5 and "0.50". Empty
                // input gives "0.00" without an error, and invalid input gives "0.00" with one.
                if (current1099.Field12 != "")
                {
                    if (hasInvalidChar(current1099.Field12))
                    {
                        val1 = 0;
                        ErrorUtilities error = new ErrorUtilities();
                        error.strBusinessID = companyID;
                        error.Error = "Recipient Other Distribution Percent for " +
                                            vendorInfo.VendorName + " contains invalid character. Value: " + current1099.Field12;
                        errorlist.Add(error);
                    }
                    else
                        val1 = float.Parse(current1099.Field12) / 100.0f;
                }
                else
                    val1 = 0;
                data.e1099R_DetailRcpntOthDistributionPct = val1.ToString("0.00");
                if (current1099.Field13 != "")
                {
                    if (hasInvalidChar(current1099.Field13))
                    {
                        val2 = 0;
                        ErrorUtilities error = new ErrorUtilities();
                        error.strBusinessID = companyID;
                        error.Error = "Recipient Total Distribution Percent for " + vendorInfo.VendorName + " contains invalid character. Value: " +
                                            current1099.Field13;
                        errorlist.Add(error);
                    }
                    else
                        val2 = float.Parse(current1099.Field13) / 100.0f;
                }
                else
                    val2 = 0;
                data.e1099R_DetailRcpntTotalDistributionPct = val2.ToString("0.00");

                data.e1099R_DetailTotalEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                data.e1099R_DetailIRRAllocatedAmt = validator.Get1099AmountValue(current1099.Field27, companyID, ref errorlist);
                // Same first-year rule as in Process1099Details: the raw string is kept on
                // success, and the field is left unassigned on failure or when empty.
                if (current1099.Field28 != "")
                {
                    if (hasInvalidChar(current1099.Field28))
                    {
                        ErrorUtilities error = new ErrorUtilities();
                        error.strBusinessID = companyID;
                        error.Error = "Designated ROTH Account First Year for " + vendorInfo.VendorName + " contains invalid character. Value: " +
                                            current1099.Field28;
                        errorlist.Add(error);
                    }
                    else
                        data.e1099R_DetailDesignatedROTHAcctFirstYr = current1099.Field28;
                }

                if (current1099.Field29 == "True")
                {
                    data.e1099R_DetailFATCAFilingRequirementInd = "X";
                }
                else
                {
                    data.e1099R_DetailFATCAFilingRequirementInd = "";
                }

                if (current1099.Field30 != "")
                {
                    // As in Process1099Details, a result containing "Invalid" empties the date and
                    // quotes the result from its third character on.
                    string field5 = validator.convertStringToDateNoTimeZoneType(current1099.Field30);
                    if (field5.Contains("Invalid"))
                    {
                        data.e1099R_DetailPaymentDt = "";
                        ErrorUtilities error = new ErrorUtilities();
                        error.strBusinessID = companyID;
                        error.Error = "Payment Date for " + vendorInfo.VendorName + " has invalid date format (" + field5.Substring(2) +
                                                           ").";
                        errorlist.Add(error);
                    }
                    else
                        data.e1099R_DetailPaymentDt = field5;
                }

                // Unlike Process1099Details, state and local amounts here pass through
                // Get1099AmountValue. Field17 goes to DetailStateDistributionAmt rather than
                // DetailStateIncomeAmt.
                if (current1099.Field15 != "")
                {
                    Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
                    AddressInfo addressInfo = dU.getAdrressInfo(vendor.idAddressInfo, companyID);
                    data.e1099R_StateDetailList = new List<Form1099StateEntry>();
                    Form1099StateEntry data1 = new Form1099StateEntry();
                    data1.DetailStateAbbreviationCd = addressInfo.state;
                    data1.DetailStateTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                    data1.DetailStateidNum = current1099.Field16;
                    data1.DetailStateDistributionAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);
                    // Only one local entry is built, and only when Field21 is non-empty. Its name
                    // comes from Field22 and its distribution amount from Field23.
                    if (current1099.Field21 != "")
                    {
                        data1.DetailStateLocalTaxWithheldAmt1 = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);
                        data1.DetailStateLocalName1 = current1099.Field22;
                        data1.DetailStateLocalStateDistributionAmt1 = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                    }
                    data.e1099R_StateDetailList.Add(data1);
                }
            }
            return data;
        }

    }
}
