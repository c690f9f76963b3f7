/*
 * Turns the raw string fields of stored 1099-R forms into Form1099RData values for output.
 * Process1099R loads a company's 1099-R forms for a tax year through DataUtilities. Its result is
 * the list that the summing Process1099RTotalGrp takes, and its items are what Process1099Details,
 * Process1099RDetails and the single-form Process1099RTotalGrp take. Amounts go through
 * FormValidator.Get1099AmountValue, percentages and the Roth year through hasInvalidChar, and the
 * payment date through the validator's date conversion. Problems are appended to the caller's
 * error list, tagged with the company ID, and the record still comes back with that field zero,
 * empty or unset.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Security.Cryptography;
using System.Data;
using WelsaNor;
using System.Data.SqlClient;


namespace TorsaVan
{
    class Form1099RProcessor
    {

        public Form1099QRecord data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        private MainSecurityManager amdDal;

        private PublicVariables pb;

        private DataUtilities dU;

        private FormValidator validator;

        /// <summary>
        /// Creates every helper up front; dU serves the form and vendor lookups and validator the
        /// amount and date conversions used by the methods below.
        /// </summary>
        public Form1099RProcessor()
        {
            data = new Form1099QRecord();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();

            validator = new FormValidator();
        }


        /// <summary>
        /// True when the input holds any character other than digits and '.', so "-5", "1,000" and
        /// " 50" all count as invalid, or when it does not parse as a number, such as "1.2.5".
        /// Callers skip empty strings before calling, and a null input would make Regex.IsMatch
        /// throw.
        /// </summary>
        private bool hasInvalidChar(String input)
        {
            // Both tests are needed: the regex alone passes "1.2.5", and TryParse alone would
            // accept "-5" or " 50".
            if (Regex.IsMatch(input, "[^0-9.]+") || !float.TryParse(input, out _))
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        


        /// <summary>
        /// Returns whatever DataUtilities.populate1099byFrmType gives for the fixed form type
        /// "1099-R"; companyID and taxYr pass through unchanged.
        /// </summary>
        public List<Main1099> Process1099R(String companyID, String taxYr)
        {

            List<Main1099> form = new List<Main1099>();
            form = dU.populate1099byFrmType(companyID, "1099-R", taxYr);

            return form;
        }


        /// <summary>
        /// Adds up each amount column over all given forms with decimal arithmetic. A value that
        /// decimal.TryParse rejects, including "" and "abc", counts as 0 and logs no error, unlike
        /// the single-form overload. For example, Field1 values "100.50", "" and "abc" give
        /// e1099R_TotalGrossDistributionAmt "100.50", and an empty list gives "0" for every total.
        /// </summary>
        public Form1099RData Process1099RTotalGrp(List<Main1099> current1099)
        {

            // This local data hides the class's public data field, so none of these methods change
            // that field.
            Form1099RData data = new Form1099RData();

            // Field6 feeds the withholding total; the sums below pair Field1, 2, 5, 7, 8, 11, 14,
            // 27 and 32 with the totals named on their left.
            data.e1099R_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            data.e1099R_TotalGrossDistributionAmt = current1099.Select(i => decimal.TryParse(i.Field1, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            data.e1099R_TotalTaxableAmt = current1099.Select(i => decimal.TryParse(i.Field2, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            data.e1099R_TotalCapitalGainAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            data.e1099R_TotalEmployeeContributionsAmt = current1099.Select(i => decimal.TryParse(i.Field7, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            data.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt = current1099.Select(i => decimal.TryParse(i.Field8, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            data.e1099R_TotalOtherDistributionAmt = current1099.Select(i => decimal.TryParse(i.Field11, out decimal result) ? result : 0)
                  .Sum()
                  .ToString();

            data.e1099R_TotalTotalEmployeeContributionsAmt = current1099.Select(i => decimal.TryParse(i.Field14, out decimal result) ? result : 0)
                  .Sum()
                  .ToString();

            data.e1099R_TotalIRRAllocatedAmt = current1099.Select(i => decimal.TryParse(i.Field27, out decimal result) ? result : 0)
                  .Sum()
                  .ToString();

            data.e1099R_TotalExcessContributionsEarningsAmt = current1099.Select(i => decimal.TryParse(i.Field32, out decimal result) ? result : 0)
                   .Sum()
                   .ToString();

            return data;
        }


        /// <summary>
        /// Converts one form into its Detail values without the incorrect-filing flags that
        /// Process1099RDetails checks. Each amount goes to Get1099AmountValue, which receives
        /// errorlist and companyID and so may add its own entries.
        /// </summary>
        public Form1099RData Process1099Details(String companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099RData data = new Form1099RData();
            // The vendor is looked up only so that error messages can name it.
            Vendor vu = dU.getVendorInfo(companyID, current1099.VendorID);


            data.e1099R_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            data.e1099R_DetailTaxableAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

            // Field3 is read the other way round from Field4, Field10 and Field29: an empty Field3
            // sets the "X" and a filled one clears it.
            if (current1099.Field3 == "")
            {
                data.e1099R_DetailTxblAmountNotDeterminedInd = "X";
            }
            else
            {
                data.e1099R_DetailTxblAmountNotDeterminedInd = "";
            }

            if (current1099.Field4 == "")
            {
                data.e1099R_DetailTotalDistributionInd = "";
            }
            else
            {
                data.e1099R_DetailTotalDistributionInd = "X";
            }

            data.e1099R_DetailCapitalGainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            data.e1099R_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            data.e1099R_DetailEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);

            data.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);

            // The distribution code is copied exactly as entered, with no check.
            data.e1099R_DetailForm1099RDistributionCd = current1099.Field9;

            if (current1099.Field10 == "")
            {
                data.e1099R_DetailIRASEPSIMPLEInd = "";
            }
            else
            {
                data.e1099R_DetailIRASEPSIMPLEInd = "X";
            }

            data.e1099R_DetailOtherDistributionAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);

            


            // The parsed other-distribution percentage is computed, checked and written to
            // e1099R_DetailRcpntOthDistributionPct.
            float fileOther;

            // An empty Field12 and one that hasInvalidChar rejects, such as "25%", both end as 0
            // and so print as a zero percentage; only the rejected case logs an error.
            if (current1099.Field12 != "")
            {
                //validation check on this value
                if (hasInvalidChar(current1099.Field12))
                {
                    fileOther = 0;

                    ErrorUtilities er = new ErrorUtilities();
                    er.strBusinessID = companyID;
                    er.Error = "1099-R for: " + vu.VendorName + " has invalid character(s). Rcpnt Other Pct: " + current1099.Field12;
                    errorlist.Add(er);
                }
                else
                {
                    // Field12 is taken as a whole-number percent, and dividing by 100 is what lets
                    // "P0" print it back: "25" becomes 0.25 and shows as "25%" (sign spacing
                    // depends on the current culture), while without the division it would show as
                    // "2,500%".
                    fileOther = float.Parse(current1099.Field12) / 100;
                }
            }
            else
            {
                fileOther = 0;
            }
            data.e1099R_DetailRcpntOthDistributionPct = fileOther.ToString("P0");


            float fileTotal;

            // Field13 follows the same rule as Field12, so "100" becomes 1.0 and prints as "100%".
            if (current1099.Field13 != "")
            {
                //validation check on this value
                if (hasInvalidChar(current1099.Field13))
                {
                    fileTotal = 0;

                    ErrorUtilities er = new ErrorUtilities();
                    er.strBusinessID = companyID;
                    er.Error = "1099-R for: " + vu.VendorName + " has invalid character(s). Rcpnt Total Pct: " + current1099.Field13;
                    errorlist.Add(er);
                }
                else
                {
                    fileTotal = float.Parse(current1099.Field13) / 100;
                }
            }
            else
            {
                fileTotal = 0;
            }
            data.e1099R_DetailRcpntTotalDistributionPct = fileTotal.ToString("P0");



            data.e1099R_DetailTotalEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);


            data.e1099R_DetailIRRAllocatedAmt = validator.Get1099AmountValue(current1099.Field27, companyID, ref errorlist);

            // The Roth first-year value is checked only for digits and dots that parse as a
            // number. "2019" is kept as entered, while an empty or rejected value leaves
            // e1099R_DetailDesignatedROTHAcctFirstYr null.
            if (current1099.Field28 != "")
            {
                //validation check on this value
                if (hasInvalidChar(current1099.Field28))
                {
                    ErrorUtilities er = new ErrorUtilities();
                    er.strBusinessID = companyID;
                    er.Error = "1099-R for: " + vu.VendorName + " has invalid character(s). Designated ROTH 1st Year: " + current1099.Field28;
                    errorlist.Add(er);
                }
                else
                {
                    data.e1099R_DetailDesignatedROTHAcctFirstYr = current1099.Field28;
                }
            }

            if (current1099.Field29 == "")
            {
                data.e1099R_DetailFATCAFilingRequirementInd = "";
            }
            else
            {
                data.e1099R_DetailFATCAFilingRequirementInd = "X";
            }

            

            // An empty Field30 leaves e1099R_DetailPaymentDt null rather than "". A conversion
            // result that contains "00-" is treated as a bad date: the field is blanked, and the
            // message quotes the result from its third character on.
            if (current1099.Field30 != "")
            {
                string dt = validator.convertStringToDateNoTimeZoneType(current1099.Field30);

                //check for the error characters
                if (dt.Contains("00-"))
                {
                    data.e1099R_DetailPaymentDt = "";

                    ErrorUtilities er = new ErrorUtilities();
                    er.strBusinessID = companyID;
                    er.Error = "1099-R for: " + vu.VendorName + " has an invalid date format: " + dt.Substring(2) + " - The date field has been left blank on the file being created. Please correct the date on the 1099 screen in AME.";
                    errorlist.Add(er);
                }
                else
                {
                    data.e1099R_DetailPaymentDt = dt;
                }
            }


            // As with Field3, an empty Field31 produces the "X" and a filled one produces "".
            if (current1099.Field31 == "")
            {
                data.e1099R_DetailTrumpAccountInd = "X";
            }
            else
            {
                data.e1099R_DetailTrumpAccountInd = "";
            }

            // This amount is written last, so every error above has already been added to
            // errorlist ahead of any that Get1099AmountValue adds for Field32.
            data.e1099R_DetailExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field32, companyID, ref errorlist);

            return data;
        }



        /// <summary>
        /// Single-form variant of the totals. When either flag is set, every total it fills is "0"
        /// and the form's values are never read, so no amount errors are logged. Otherwise each
        /// total is that form's own amount from Get1099AmountValue, using the same field pairing as
        /// the summing overload.
        /// </summary>
        public Form1099RData Process1099RTotalGrp(String companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {

            Form1099RData data = new Form1099RData();



            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099R_TotalFederalIncomeTaxWithheldAmt = "0";

                data.e1099R_TotalGrossDistributionAmt = "0";

                data.e1099R_TotalTaxableAmt = "0";

                data.e1099R_TotalCapitalGainAmt = "0";

                data.e1099R_TotalEmployeeContributionsAmt = "0";

                data.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt = "0";

                data.e1099R_TotalOtherDistributionAmt = "0";

                data.e1099R_TotalTotalEmployeeContributionsAmt = "0";

                data.e1099R_TotalIRRAllocatedAmt = "0";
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
            }

            return data;
        }


        /// <summary>
        /// Same conversion as Process1099Details plus the two flags. The vendor lookup runs before
        /// the flag check, so it happens even for a form that gets zeroed.
        /// </summary>
        public Form1099RData Process1099RDetails(String companyID, Main1099 current1099, 
            bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099RData data = new Form1099RData();
            Vendor vu = dU.getVendorInfo(companyID, current1099.VendorID);

            // A flagged form gets "0" in the listed amount and indicator fields, so its indicators
            // read "0" instead of "X" or "". The distribution code, percentages, Roth year and
            // payment date stay null, and no input is validated.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099R_DetailGrossDistributionAmt = "0";

                data.e1099R_DetailTaxableAmt = "0";

                data.e1099R_DetailTxblAmountNotDeterminedInd = "0";

                data.e1099R_DetailTotalDistributionInd = "0";

                data.e1099R_DetailCapitalGainAmt = "0";

                data.e1099R_DetailFederalIncomeTaxWithheldAmt = "0";

                data.e1099R_DetailEmployeeContributionsAmt = "0";

                data.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt = "0";

                data.e1099R_DetailIRASEPSIMPLEInd = "0";

                data.e1099R_DetailOtherDistributionAmt = "0";

                data.e1099R_DetailTotalEmployeeContributionsAmt = "0";

                data.e1099R_DetailIRRAllocatedAmt = "0";

                data.e1099R_DetailFATCAFilingRequirementInd = "0";

            }
            else
            {


                // An unflagged form is converted the same way as in Process1099Details, field by
                // field, through the payment date.
                data.e1099R_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099R_DetailTaxableAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

                if (current1099.Field3 == "")
                {
                    data.e1099R_DetailTxblAmountNotDeterminedInd = "X";
                }
                else
                {
                    data.e1099R_DetailTxblAmountNotDeterminedInd = "";
                }

                if (current1099.Field4 == "")
                {
                    data.e1099R_DetailTotalDistributionInd = "";
                }
                else
                {
                    data.e1099R_DetailTotalDistributionInd = "X";
                }

                data.e1099R_DetailCapitalGainAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1099R_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                data.e1099R_DetailEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);

                data.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);

                data.e1099R_DetailForm1099RDistributionCd = current1099.Field9;

                if (current1099.Field10 == "")
                {
                    data.e1099R_DetailIRASEPSIMPLEInd = "";
                }
                else
                {
                    data.e1099R_DetailIRASEPSIMPLEInd = "X";
                }

                data.e1099R_DetailOtherDistributionAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);




                float fileOther;

                // Empty or rejected percentages become 0 here too, with an error logged only for
                // rejected text.
                if (current1099.Field12 != "")
                {
                    //validation check on this value
                    if (hasInvalidChar(current1099.Field12))
                    {
                        fileOther = 0;

                        ErrorUtilities er = new ErrorUtilities();
                        er.strBusinessID = companyID;
                        er.Error = "1099-R for: " + vu.VendorName + " has invalid character(s). Rcpnt Other Pct: " + current1099.Field12;
                        errorlist.Add(er);
                    }
                    else
                    {
                        // The same whole-number percent conversion applies here, for example "25"
                        // becomes 0.25.
                        fileOther = float.Parse(current1099.Field12) / 100;
                    }
                }
                else
                {
                    fileOther = 0;
                }
                data.e1099R_DetailRcpntOthDistributionPct = fileOther.ToString("P0");


                float fileTotal;

                if (current1099.Field13 != "")
                {
                    //validation check on this value
                    if (hasInvalidChar(current1099.Field13))
                    {
                        fileTotal = 0;

                        ErrorUtilities er = new ErrorUtilities();
                        er.strBusinessID = companyID;
                        er.Error = "1099-R for: " + vu.VendorName + " has invalid character(s). Rcpnt Total Pct: " + current1099.Field13;
                        errorlist.Add(er);
                    }
                    else
                    {
                        fileTotal = float.Parse(current1099.Field13) / 100;
                    }
                }
                else
                {
                    fileTotal = 0;
                }
                data.e1099R_DetailRcpntTotalDistributionPct = fileTotal.ToString("P0");



                data.e1099R_DetailTotalEmployeeContributionsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);


                data.e1099R_DetailIRRAllocatedAmt = validator.Get1099AmountValue(current1099.Field27, companyID, ref errorlist);

                // The same Roth-year rule applies: an empty or rejected value leaves the field
                // null.
                if (current1099.Field28 != "")
                {
                    //validation check on this value
                    if (hasInvalidChar(current1099.Field28))
                    {
                        ErrorUtilities er = new ErrorUtilities();
                        er.strBusinessID = companyID;
                        er.Error = "1099-R for: " + vu.VendorName + " has invalid character(s). Designated ROTH 1st Year: " + current1099.Field28;
                        errorlist.Add(er);
                    }
                    else
                    {
                        data.e1099R_DetailDesignatedROTHAcctFirstYr = current1099.Field28;
                    }
                }

                if (current1099.Field29 == "")
                {
                    data.e1099R_DetailFATCAFilingRequirementInd = "";
                }
                else
                {
                    data.e1099R_DetailFATCAFilingRequirementInd = "X";
                }



                // Dates use the same "00-" rule as Process1099Details, and an empty Field30 again
                // leaves the date null.
                if (current1099.Field30 != "")
                {
                    string dt = validator.convertStringToDateNoTimeZoneType(current1099.Field30);

                    //check for the error characters
                    if (dt.Contains("00-"))
                    {
                        data.e1099R_DetailPaymentDt = "";

                        ErrorUtilities er = new ErrorUtilities();
                        er.strBusinessID = companyID;
                        er.Error = "1099-R for: " + vu.VendorName + " has an invalid date format: " + dt.Substring(2) + " - The date field has been left blank on the file being created. Please correct the date on the 1099 screen in AME.";
                        errorlist.Add(er);
                    }
                    else
                    {
                        data.e1099R_DetailPaymentDt = dt;
                    }
                }
            }



            // The record is returned even after errors were logged, so a caller has to check
            // errorlist to learn whether any field was blanked or zeroed.
            return data;
        }



    }
}
