/*
 * Builds the type 71 (1099-B) filing data for one company and tax year. It loads the records
 * through DataUtilities, totals the amount fields across records, and turns each record's numbered
 * fields into detail amounts, indicator flags and dates. Amounts and dates go through
 * FormValidator, and problems are added to an error list the caller passes in by ref. The
 * corrected-form methods load one corrected entry and reuse the same field mapping. When either
 * incorrect-filing flag is set, they replace every amount with zero and every indicator with "0".
 */
using WelsaNor;
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    internal class Form1099BProcessor
    {
        #region "Declarations"

        /// <summary>
        /// Each method below declares its own local named data, which hides this field. The methods
        /// return new objects and never change this instance.
        /// </summary>
        public Form1099BData data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;
        WelsaNor.MainSecurityManager amdDal;
        PublicVariables pb;
        /// <summary>
        /// Source of record and vendor lookups used by the processing methods.
        /// </summary>
        DataUtilities dU;
        /// <summary>
        /// Converts dates and amounts; the amount conversion also receives the error list and may
        /// append to it.
        /// </summary>
        FormValidator validator;
        #endregion

        #region "constructor"    
        /// <summary>
        /// Every helper is created per processor instance, so two processors share no state through
        /// these fields.
        /// </summary>
        public Form1099BProcessor()
        {
            data = new Form1099BData();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new WelsaNor.MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }
        #endregion

        #region "Process 1099B - Populate Form Type 71 specific data"
        /// <summary>
        /// Returns the records for the company and tax year that are stored under form type code
        /// "71". The same code is used for the corrected-entry lookup below.
        /// </summary>
        public List<Main1099> Process1099B(string company_id, string taxYear)
        {
            List<Main1099> list1099B = new List<Main1099>();
            list1099B = dU.populate1099byFrmType(company_id, "71", taxYear);

            return list1099B;
        }
        /// <summary>
        /// Sums each amount field over all given records into one totals object. Only the ten
        /// amount fields are filled. Indicators, dates and descriptions stay unset.
        /// </summary>
        public Form1099BData Process1099BTotalGrp(List<Main1099> current1099)
        {
            Form1099BData data = new Form1099BData();

            // A value that does not parse as a decimal, including null or "", counts as 0 and adds
            // no error. TryParse follows the current culture. For example, Field12 values
            // "100.50", "abc" and "20" give 120.50, written as "120.50". An empty list gives "0".
            data.e1099B_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => decimal.TryParse(i.Field12, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalProceedsAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalCostOrOtherBasisAmt = current1099.Select(i => decimal.TryParse(i.Field9, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalAccruedMarketDiscountAmt = current1099.Select(i => decimal.TryParse(i.Field10, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalNondeductibleWashSaleLossAmt = current1099.Select(i => decimal.TryParse(i.Field11, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalTYClosedContractProfitLossAmt = current1099.Select(i => decimal.TryParse(i.Field13, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalPriorYrOpenCntrctProfitLossAmt = current1099.Select(i => decimal.TryParse(i.Field14, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalCYOpenCntrctProfitLossAmt = current1099.Select(i => decimal.TryParse(i.Field15, out decimal number) ? number : 0).Sum().ToString();
            data.e1099B_TotalCntrctAggregateProfitLossAmt = current1099.Select(i => decimal.TryParse(i.Field16, out decimal number) ? number : 0).Sum().ToString();
            // Field17 feeds the barter total. Each total here uses the same field number as its
            // detail amount in Process1099BDetails, so totals and details stay in step.
            data.e1099B_TotalBarterAmt = current1099.Select(i => decimal.TryParse(i.Field17, out decimal number) ? number : 0).Sum().ToString();

            return data;
        }
        /// <summary>
        /// Maps one record to detail values. Date problems are reported here and amount problems
        /// are left to the validator; all of them go into the shared errorlist. Nothing is thrown,
        /// so the record is still returned when errors were added.
        /// </summary>
        public Form1099BData Process1099BDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099BData data = new Form1099BData();

            // The vendor is looked up only to put its name into the date error messages.
            Vendor v = dU.getVendorInfo(companyID, current1099.VendorID);

            //start of HeaderLevelRelatedData : 

            if (current1099.Field22 == "")
            {
                data.e1099B_DetailSecondTINNoticeInd = "0";
            }
            else
            {
                // Runs for any value other than the exact empty string. A null Field22 therefore
                // also sets the second TIN notice indicator to "1".
                data.e1099B_DetailSecondTINNoticeInd = "1";
            }
            if (current1099.Field31 == "")
            {
                data.e1099B_DetailFATCAFilingRequirementInd = "0";
            }
            else
            {
                // Same rule as Field22: anything but "" (null included) marks the FATCA
                // requirement as "1".
                data.e1099B_DetailFATCAFilingRequirementInd = "1";
            }
            //section a checkbox type
            if (current1099.Field2 != "")
            {
                // The Form 8949 checkbox code is copied as entered. When Field2 is empty, the
                // property keeps whatever default Form1099BData gives it.
                data.e1099B_DetailForm8949ApplicableCheckboxCd = current1099.Field2;
            }
            if (current1099.Field3 != "")
            {
                data.e1099B_DetailPropertyDesc = current1099.Field3;
            }
            if (current1099.Field4 != "")
            {
                // The converted text is checked for the "Date IsEmpty" marker rather than parsed.
                // Any other returned text is stored as the date.
                string temp = validator.convertStringToDateNoTimeZoneType(current1099.Field4);
                if (temp.Contains("Date IsEmpty"))
                {
                    // A date that fails to convert is stored as "" and an error is recorded.
                    // Processing continues, so the rest of the record is still filled.
                    data.e1099B_DetailAcquiredDt = "";
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = companyID;
                    // The message names the vendor so the user can find the record. It also
                    // appends the converter's text from its third character on; text holding the
                    // marker is always long enough for Substring(2).
                    err.Error = "Section A, Box 1d, Acquired Date have missing date value. <br /> View " + v.VendorName + " in Contractor Editor and insert the Acquired Date. <br>  " + temp.Substring(2)
                        + " <br>To generate a form, go to the 1099 page and select the [Generate] sub-menu option. Files will be generated and saved in the <u>Years </u>menu.";
                    errorlist.Add(err);
                }
                else
                {
                    data.e1099B_DetailAcquiredDt = temp;
                }
            }
            if (current1099.Field5 != "")
            {
                // Same handling as the acquired date, applied to the sold or disposed date in
                // Field5.
                string temp = validator.convertStringToDateNoTimeZoneType(current1099.Field5);
                if (temp.Contains("Date IsEmpty"))
                {
                    data.e1099B_DetailSoldOrDisposedDt = "";
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = companyID;
                    err.Error = "Section A, Box 1e, Sold or Disposed Date have missing date value. <br /> View " + v.VendorName + " in Contractor Editor and insert the Sold or Disposed Date. <br>  " + temp.Substring(2)
                        + " <br>To generate a form, go to the 1099 page and select the [Generate] sub-menu option. Files will be generated and saved in the <u>Years </u>menu.";
                    errorlist.Add(err);
                }
                else
                {
                    data.e1099B_DetailSoldOrDisposedDt = temp;
                }
            }

            // Detail amounts go through the validator instead of the silent TryParse used for
            // totals. A bad amount can add an error here, while the totals method would count it
            // as 0 without one. Errors are appended in call order, so date errors come before
            // amount errors.
            data.e1099B_DetailProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            data.e1099B_DetailCostOrOtherBasisAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            data.e1099B_DetailAccruedMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            data.e1099B_DetailNondeductibleWashSaleLossAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);

            //Box7 checkboxes
            if (current1099.Field30 == "True")
            {
                // Only the exact, case-sensitive string "True" sets a checkbox indicator. "true",
                // "1" or null all produce "0".
                data.e1099B_DetailShortTermGainLossInd = "1";
            }
            else
            {
                data.e1099B_DetailShortTermGainLossInd = "0";
            }
            if (current1099.Field23 == "True")
            {
                data.e1099B_DetailLongTermGainLossInd = "1";
            }
            else
            {
                data.e1099B_DetailLongTermGainLossInd = "0";
            }
            if (current1099.Field7 == "True")
            {
                data.e1099B_DetailOrdinaryInd = "1";
            }
            else
            {
                data.e1099B_DetailOrdinaryInd = "0";
            }
            if (current1099.Field33 == "True")
            {
                data.e1099B_DetailCollectiblesInd = "1";
            }
            else
            {
                data.e1099B_DetailCollectiblesInd = "0";
            }
            if (current1099.Field8 == "True")
            {
                data.e1099B_DetailQOFInd = "1";
            }
            else
            {
                data.e1099B_DetailQOFInd = "0";
            }

            //box 8 check boxes
            if (current1099.Field18 == "True")
            {
                // The box 8 indicators use the same exact "True" test as the box 7 ones.
                data.e1099B_DetailNoncoveredSecurityInd = "1";
            }
            else
            {
                data.e1099B_DetailNoncoveredSecurityInd = "0";
            }
            if (current1099.Field19 == "True")
            {
                data.e1099B_DetailGrossProceedsInd = "1";
            }
            else
            {
                data.e1099B_DetailGrossProceedsInd = "0";
            }
            if (current1099.Field20 == "True")
            {
                data.e1099B_DetailNetProceedsInd = "1";
            }
            else
            {
                data.e1099B_DetailNetProceedsInd = "0";
            }
            if (current1099.Field21 == "True")
            {
                data.e1099B_DetailLossNotAllowedInd = "1";
            }
            else
            {
                data.e1099B_DetailLossNotAllowedInd = "0";
            }
            if (current1099.Field32 == "True")
            {
                data.e1099B_DetailBasisReportedInd = "1";
            }
            else
            {
                data.e1099B_DetailBasisReportedInd = "0";
            }

            // The remaining amounts (withholding, contract profit or loss, barter) are converted
            // the same way and add to the same error list.
            data.e1099B_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
            data.e1099B_DetailTYClosedContractProfitLossAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            data.e1099B_DetailPriorYrOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            data.e1099B_DetailCYOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
            data.e1099B_DetailCntrctAggregateProfitLossAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
            data.e1099B_DetailBarterAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);

            // The returned object is new for each call; the caller collects one per record.
            return (data);
        }

        #region Corrected Forms Part
        /// <summary>
        /// Loads the stored corrected entry for the vendor picked in the grid, using the same form
        /// type code as Process1099B.
        /// </summary>
        public Main1099 Process1099BCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 correctedFile = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "71");
            return correctedFile;
        }

        /// <summary>
        /// Builds the totals group for a corrected filing from a single entry. Its amounts are
        /// converted one by one, not summed across records.
        /// </summary>
        public Form1099BData Process1099BTotalGrp_Corrected(string companyID, Main1099 correctEntry, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099BData data = new Form1099BData();

            // When either flag is set, every total is written as zero and the entry's own values
            // are ignored, so no errors can be added.
            if (incorrectFormFiled == true || incorrectFrmtoRcpnt == true)
            {
                data.e1099B_TotalFederalIncomeTaxWithheldAmt = "0";
                data.e1099B_TotalProceedsAmt = "0.00";
                data.e1099B_TotalCostOrOtherBasisAmt = "0.00";
                data.e1099B_TotalAccruedMarketDiscountAmt = "0.00";
                data.e1099B_TotalNondeductibleWashSaleLossAmt = "0.00";
                data.e1099B_TotalTYClosedContractProfitLossAmt = "0.00";
                data.e1099B_TotalPriorYrOpenCntrctProfitLossAmt = "0.00";
                data.e1099B_TotalCYOpenCntrctProfitLossAmt = "0.00";
                data.e1099B_TotalCntrctAggregateProfitLossAmt = "0.00";
                data.e1099B_TotalBarterAmt = "0.00";
            }
            else
            {
                // Unlike Process1099BTotalGrp, these totals go through the validator, so invalid
                // amounts add errors to errorlist instead of silently counting as 0.
                data.e1099B_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(correctEntry.Field12, companyID, ref errorlist);
                data.e1099B_TotalProceedsAmt = validator.Get1099AmountValue(correctEntry.Field6, companyID, ref errorlist);
                data.e1099B_TotalCostOrOtherBasisAmt = validator.Get1099AmountValue(correctEntry.Field9, companyID, ref errorlist);
                data.e1099B_TotalAccruedMarketDiscountAmt = validator.Get1099AmountValue(correctEntry.Field10, companyID, ref errorlist);
                data.e1099B_TotalNondeductibleWashSaleLossAmt = validator.Get1099AmountValue(correctEntry.Field11, companyID, ref errorlist);
                data.e1099B_TotalTYClosedContractProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field13, companyID, ref errorlist);
                data.e1099B_TotalPriorYrOpenCntrctProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field14, companyID, ref errorlist);
                data.e1099B_TotalCYOpenCntrctProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field15, companyID, ref errorlist);
                data.e1099B_TotalCntrctAggregateProfitLossAmt = validator.Get1099AmountValue(correctEntry.Field16, companyID, ref errorlist);
                data.e1099B_TotalBarterAmt = validator.Get1099AmountValue(correctEntry.Field17, companyID, ref errorlist);
            }
            return data;
        }

        /// <summary>
        /// Corrected-form version of Process1099BDetails. If neither flag is set, it produces the
        /// same output as the first overload. The else branch repeats that mapping line for line,
        /// so a field change must be made in both places.
        /// </summary>
        public Form1099BData Process1099BDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099BData data = new Form1099BData();
            // The vendor is fetched before the flags are checked, even though its name is used
            // only by the date errors in the else branch.
            Vendor v = dU.getVendorInfo(companyID, current1099.VendorID);

            if (incorrectFrmtoRcpnt == true || incorrectFormFiled == true)
            {
                // The zeroed branch sets every indicator to "0" and every amount to "0.00". It
                // leaves the Form 8949 code, property description and both dates unset.
                data.e1099B_DetailSecondTINNoticeInd = "0";
                data.e1099B_DetailFATCAFilingRequirementInd = "0";
                data.e1099B_DetailProceedsAmt = "0.00";
                data.e1099B_DetailCostOrOtherBasisAmt = "0.00";
                data.e1099B_DetailAccruedMarketDiscountAmt = "0.00";
                data.e1099B_DetailNondeductibleWashSaleLossAmt = "0.00";
                data.e1099B_DetailShortTermGainLossInd = "0";
                data.e1099B_DetailLongTermGainLossInd = "0";
                data.e1099B_DetailOrdinaryInd = "0";
                data.e1099B_DetailCollectiblesInd = "0";
                data.e1099B_DetailQOFInd = "0";
                data.e1099B_DetailNoncoveredSecurityInd = "0";
                data.e1099B_DetailGrossProceedsInd = "0";
                data.e1099B_DetailNetProceedsInd = "0";
                data.e1099B_DetailLossNotAllowedInd = "0";
                data.e1099B_DetailBasisReportedInd = "0";
                data.e1099B_DetailFederalIncomeTaxWithheldAmt = "0.00";
                data.e1099B_DetailTYClosedContractProfitLossAmt = "0.00";
                data.e1099B_DetailPriorYrOpenCntrctProfitLossAmt = "0.00";
                data.e1099B_DetailCYOpenCntrctProfitLossAmt = "0.00";
                data.e1099B_DetailCntrctAggregateProfitLossAmt = "0.00";
                data.e1099B_DetailBarterAmt = "0.00";
            }
            else
            {
                //start of HeaderLevelRelatedData : 
                if (current1099.Field22 == "")
                {
                    // From here down, each line matches the first overload field for field, with
                    // the same empty-string and "True" tests.
                    data.e1099B_DetailSecondTINNoticeInd = "0";
                }
                else
                {
                    data.e1099B_DetailSecondTINNoticeInd = "1";
                }
                if (current1099.Field31 == "")
                {
                    data.e1099B_DetailFATCAFilingRequirementInd = "0";
                }
                else
                {
                    data.e1099B_DetailFATCAFilingRequirementInd = "1";
                }
                //section a checkbox type
                if (current1099.Field2 != "")
                {
                    data.e1099B_DetailForm8949ApplicableCheckboxCd = current1099.Field2;
                }
                if (current1099.Field3 != "")
                {
                    data.e1099B_DetailPropertyDesc = current1099.Field3;
                }
                if (current1099.Field4 != "")
                {
                    // A failed date conversion records an error and stores "", just as in the
                    // first overload; the record is still returned.
                    string temp = validator.convertStringToDateNoTimeZoneType(current1099.Field4);
                    if (temp.Contains("Date IsEmpty"))
                    {
                        data.e1099B_DetailAcquiredDt = "";
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = companyID;
                        // Same message as the first overload, again naming the vendor and
                        // appending the converter text from its third character on.
                        err.Error = "Section A, Box 1d, Acquired Date have missing date value. <br /> View " + v.VendorName + " in Contractor Editor and insert the Acquired Date. <br>  " + temp.Substring(2)
                            + " <br>To generate a form, go to the 1099 page and select the [Generate] sub-menu option. Files will be generated and saved in the <u>Years </u>menu.";
                        errorlist.Add(err);
                    }
                    else
                    {
                        data.e1099B_DetailAcquiredDt = temp;
                    }
                }
                if (current1099.Field5 != "")
                {
                    string temp = validator.convertStringToDateNoTimeZoneType(current1099.Field5);
                    if (temp.Contains("Date IsEmpty"))
                    {
                        data.e1099B_DetailSoldOrDisposedDt = "";
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = companyID;
                        err.Error = "Section A, Box 1e, Sold or Disposed Date have missing date value. <br /> View " + v.VendorName + " in Contractor Editor and insert the Sold or Disposed Date. <br>  " + temp.Substring(2)
                            + " <br>To generate a form, go to the 1099 page and select the [Generate] sub-menu option. Files will be generated and saved in the <u>Years </u>menu.";
                        errorlist.Add(err);
                    }
                    else
                    {
                        data.e1099B_DetailSoldOrDisposedDt = temp;
                    }
                }

                // Amounts pass through the validator, which can add to errorlist. Date errors from
                // above already sit ahead of these in the list.
                data.e1099B_DetailProceedsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                data.e1099B_DetailCostOrOtherBasisAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
                data.e1099B_DetailAccruedMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                data.e1099B_DetailNondeductibleWashSaleLossAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);

                //Box7 checkboxes
                if (current1099.Field30 == "True")
                {
                    // As before, only the exact string "True" yields "1".
                    data.e1099B_DetailShortTermGainLossInd = "1";
                }
                else
                {
                    data.e1099B_DetailShortTermGainLossInd = "0";
                }
                if (current1099.Field23 == "True")
                {
                    data.e1099B_DetailLongTermGainLossInd = "1";
                }
                else
                {
                    data.e1099B_DetailLongTermGainLossInd = "0";
                }
                if (current1099.Field7 == "True")
                {
                    data.e1099B_DetailOrdinaryInd = "1";
                }
                else
                {
                    data.e1099B_DetailOrdinaryInd = "0";
                }
                if (current1099.Field33 == "True")
                {
                    data.e1099B_DetailCollectiblesInd = "1";
                }
                else
                {
                    data.e1099B_DetailCollectiblesInd = "0";
                }
                if (current1099.Field8 == "True")
                {
                    data.e1099B_DetailQOFInd = "1";
                }
                else
                {
                    data.e1099B_DetailQOFInd = "0";
                }

                //box 8 check boxes
                if (current1099.Field18 == "True")
                {
                    // Box 8 indicators follow the same exact-match rule as box 7.
                    data.e1099B_DetailNoncoveredSecurityInd = "1";
                }
                else
                {
                    data.e1099B_DetailNoncoveredSecurityInd = "0";
                }
                if (current1099.Field19 == "True")
                {
                    data.e1099B_DetailGrossProceedsInd = "1";
                }
                else
                {
                    data.e1099B_DetailGrossProceedsInd = "0";
                }
                if (current1099.Field20 == "True")
                {
                    data.e1099B_DetailNetProceedsInd = "1";
                }
                else
                {
                    data.e1099B_DetailNetProceedsInd = "0";
                }
                if (current1099.Field21 == "True")
                {
                    data.e1099B_DetailLossNotAllowedInd = "1";
                }
                else
                {
                    data.e1099B_DetailLossNotAllowedInd = "0";
                }
                if (current1099.Field32 == "True")
                {
                    data.e1099B_DetailBasisReportedInd = "1";
                }
                else
                {
                    data.e1099B_DetailBasisReportedInd = "0";
                }

                // The remaining amounts use the same field numbers as the first overload and the
                // corrected totals. For example, Field12 is the withholding amount in all three.
                data.e1099B_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                data.e1099B_DetailTYClosedContractProfitLossAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                data.e1099B_DetailPriorYrOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                data.e1099B_DetailCYOpenCntrctProfitLossAmt = validator.Get1099AmountValue(current1099.Field15, companyID, ref errorlist);
                data.e1099B_DetailCntrctAggregateProfitLossAmt = validator.Get1099AmountValue(current1099.Field16, companyID, ref errorlist);
                data.e1099B_DetailBarterAmt = validator.Get1099AmountValue(current1099.Field17, companyID, ref errorlist);
            }

            // Returns the new detail object for either branch. Errors, if any, reach the caller
            // only through errorlist.
            return (data);
        }
        #endregion

        #endregion
    }
}
