/*
 * Turns stored 1099-A rows into the string values of Form1099AData: it loads rows by form type,
 * sums two amount columns for the total group and maps single rows to detail values. Detail
 * building converts the Field1 date and reports a bad one to the shared error list, together with
 * the vendor ID from a DataUtilities lookup. It also passes amounts through the FormValidator,
 * maps the Field5 checkbox and joins Field6 to Field8 into one property description. The overloads
 * with two bool flags handle correction records and emit zeros when either flag is set.
 */
using WelsaNor;
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class Form1099AProcessor
    {
        public Form1099AData data = new Form1099AData();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        private MainSecurityManager amdDal = new MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        private FormValidator validator = new FormValidator();

        /// <summary>
        /// Loads the rows stored under form type "_1099A" for this company and tax year.
        /// </summary>
        public List<Main1099> Process1099A(string company_id, string taxYear)
        {
            List<Main1099> current1099 = new List<Main1099>();
            current1099 = dU.populate1099byFrmType(company_id, "_1099A", taxYear);
            return current1099;
        }

        /// <summary>
        /// Sums Field2 into the principal balance total and Field4 into the fair market value
        /// total. Unparsable or null entries count as 0, and an empty list gives "0".
        /// </summary>
        public Form1099AData ProcesTotalAmtGrp(List<Main1099> current1099)
        {
            Form1099AData totalAmt = new Form1099AData();

            totalAmt.e1099A_TotalPrincipalBalanceDueAmt = current1099.Select(i => decimal.TryParse(i.Field2, out decimal val) ? val : 0M).Sum().ToString();
            totalAmt.e1099A_TotalFairMarketValueAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal val) ? val : 0M).Sum().ToString();
       
            return totalAmt;
        }

        public Form1099AData ProcessADetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099AData aDetails = new Form1099AData();
            // The vendor record is fetched for every row, even when Field1 is empty, but it is
            // used only in the date error message.
            Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            if (!string.IsNullOrEmpty(current1099.Field1))
            {
                string abndt = validator.convertStringToDateNoTimeZoneType(current1099.Field1);

                // A converted date that contains this run of '#' is treated as invalid: the date
                // is stored as an empty string and an error naming the vendor is added. The match
                // guarantees at least six characters, so Substring(2) stays in range.
                if (abndt.Contains("######"))
                {
                    aDetails.e1099A_DetailAbandonmentOrAcquisitionDt = "";
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = companyID;
                    err.Error = "Abandonment or Acquisition Date must be 6 or 8 characters, Please check for TIN: " + vendor.VendorID + ", Invalid date in file: " + abndt.Substring(2) + "########/";
                    errorlist.Add(err);
                }
                else
                {
                    aDetails.e1099A_DetailAbandonmentOrAcquisitionDt = abndt;
                }
            }

            aDetails.e1099A_DetailPrincipalBalanceDueAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            aDetails.e1099A_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

            if (current1099.Field5 == "X")
            {
                aDetails.e1099A_DetailPersonallyLiableInd = "1";
            }
            else
            {
                aDetails.e1099A_DetailPersonallyLiableInd = "0";
            }

            // Joins the three description columns with single spaces and trims only trailing
            // spaces. Field6 "Lot" with Field7 and Field8 null gives "Lot  ", then "Lot". Field6
            // empty with Field7 "A" gives " A", so the leading space is kept. All three empty
            // gives "" rather than null.
            aDetails.e1099A_DetailPropertyDesc1 = current1099.Field6
                    + " "
                    + current1099.Field7
                    + " "
                    + current1099.Field8;

            aDetails.e1099A_DetailPropertyDesc1 = aDetails.e1099A_DetailPropertyDesc1.TrimEnd(' ');

            return aDetails;
        }

        public Form1099AData ProcessADetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099AData aDetails = new Form1099AData();

            // With either correction flag set, both amounts are "0" and the indicator is the text
            // "false". The date and description stay null, and no vendor lookup or validation
            // runs.
            if (incorrectFormFiled || incorrectFrmtoRcpnt) 
            {
                aDetails.e1099A_DetailPrincipalBalanceDueAmt = "0";
                aDetails.e1099A_DetailFairMarketValueAmt = "0";
                aDetails.e1099A_DetailPersonallyLiableInd = "false";                
            }
            else 
            {
                Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
                if (!string.IsNullOrEmpty(current1099.Field1))
                {
                    string abndt = validator.convertStringToDateNoTimeZoneType(current1099.Field1);

                    // This overload marks a date invalid on a run of five '#' characters, one
                    // fewer than the other overload, and Substring(2) is still in range.
                    if (abndt.Contains("#####"))
                    {
                        aDetails.e1099A_DetailAbandonmentOrAcquisitionDt = "";
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = companyID;
                        err.Error = "Abandonment or Acquisition Date must be 6 or 8 characters, Please check for TIN: " + vendor.VendorID + ", Invalid date in file: " + abndt.Substring(2) + "#######/";
                        errorlist.Add(err);
                    }
                    else
                    {
                      aDetails.e1099A_DetailAbandonmentOrAcquisitionDt = abndt;
                    }
                }

                aDetails.e1099A_DetailPrincipalBalanceDueAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                aDetails.e1099A_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

                if (current1099.Field5 == "X")
                {
                    aDetails.e1099A_DetailPersonallyLiableInd = "1";
                }
                else
                {
                    aDetails.e1099A_DetailPersonallyLiableInd = "0";
                }

                // The description is built only when at least one of Field6 to Field8 is
                // non-empty, so with all three empty it stays null. Both ends are trimmed: Field7
                // "Unit 4" with the others empty gives " Unit 4 ", then "Unit 4".
                if (!(string.IsNullOrEmpty(current1099.Field6)
                      && string.IsNullOrEmpty(current1099.Field7)
                      && string.IsNullOrEmpty(current1099.Field8)))
                {
                    aDetails.e1099A_DetailPropertyDesc1 = current1099.Field6
                            + " "
                            + current1099.Field7
                            + " " 
                            + current1099.Field8;

                    aDetails.e1099A_DetailPropertyDesc1 = aDetails.e1099A_DetailPropertyDesc1.TrimStart(' ');
                    aDetails.e1099A_DetailPropertyDesc1 = aDetails.e1099A_DetailPropertyDesc1.TrimEnd(' ');
                }
            }

            return aDetails;
        }

        /// <summary>
        /// Builds the total group for one correction record: the row's own Field2 and Field4 go
        /// through the validator. When either flag is set, both totals are "0" and no validation
        /// runs.
        /// </summary>
        public Form1099AData Process1099ATotalGrp_Correction(string companyID, Main1099 correctEntry, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099AData totalgrp = new Form1099AData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                totalgrp.e1099A_TotalPrincipalBalanceDueAmt = "0";
                totalgrp.e1099A_TotalFairMarketValueAmt = "0";
            }
            else
            {
                totalgrp.e1099A_TotalPrincipalBalanceDueAmt = validator.Get1099AmountValue(correctEntry.Field2, companyID, ref errorlist);
                totalgrp.e1099A_TotalFairMarketValueAmt = validator.Get1099AmountValue(correctEntry.Field4, companyID, ref errorlist);
            }
            return totalgrp;
        }
    }

    /// <summary>
    /// Holds 1099-A values as strings only. The methods here never set recordID,
    /// e1099A_DetailPropertyDesc2 or e1099A_DetailPropertyDesc3.
    /// </summary>
    class Form1099AData
    {
        public string recordID;
        public string e1099A_TotalPrincipalBalanceDueAmt;
        public string e1099A_TotalFairMarketValueAmt;
        public string e1099A_DetailAbandonmentOrAcquisitionDt;
        public string e1099A_DetailPrincipalBalanceDueAmt;
        public string e1099A_DetailFairMarketValueAmt;
        public string e1099A_DetailPersonallyLiableInd;
        public string e1099A_DetailPropertyDesc1;
        public string e1099A_DetailPropertyDesc2;
        public string e1099A_DetailPropertyDesc3;
    }
}
