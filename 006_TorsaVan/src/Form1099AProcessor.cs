/*
 * Maps 1099-A records from DataUtilities into Form1099AData objects. Process1099A loads a
 * company's records for a tax year, and ProcesTotalAmtGrp sums principal balance and fair market
 * value across them. The ProcessADetails overloads turn one record into detail values, using
 * FormValidator to convert the Field1 date and the amounts and adding any problems to the caller's
 * error list. The overloads with correction flags zero the amounts and liability flag when either
 * flag is set, and Process1099ATotalGrp_Correction does the same for a single record's totals.
 * Vendor info is used only to name the vendor in date errors.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;

namespace TorsaVan
{
    class Form1099AProcessor
    {
        public Form1099AData data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        WELSANOR.MainSecurityManager amdDal;
        PublicVariables pb;
        DataUtilities dU;
        FormValidator validator;

        public Form1099AProcessor()
        {
            data = new Form1099AData();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new WELSANOR.MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

        //process 1099A
        public List<Main1099> Process1099A(string company_id, string taxYear)
        {
            List<Main1099> a_1099 = new List<Main1099>();

            a_1099 = dU.populate1099byFrmType(company_id, "1099A", taxYear);

            return a_1099;
        }

        //get total amount group
        public Form1099AData ProcesTotalAmtGrp(List<Main1099> current1099)
        {
            Form1099AData current1099_data = new Form1099AData();
            // Each total is summed separately, and unparseable text counts as 0 without any error.
            // For example, Field2 values "1000", "", "250.75" give "1250.75", and an empty list
            // gives "0".
            current1099_data.e1099A_TotalPrincipalBalanceDueAmt = current1099.Select(i => decimal.TryParse(i.Field2, out decimal value) ? value : 0m).Sum().ToString();
            current1099_data.e1099A_TotalFairMarketValueAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal value) ? value : 0m).Sum().ToString();
            return current1099_data;
        }

        //get 1099-A details
        public Form1099AData ProcessADetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099AData running1099Data = new Form1099AData();
            // The vendor is fetched on every call, although vend is read only when the date check
            // fails.
            Vendor vend = dU.getVendorInfo(companyID, current1099.VendorID);


            // A null or empty Field1 skips the date entirely, which leaves the output date null
            // rather than empty.
            if (!string.IsNullOrEmpty(current1099.Field1))
            {
                string dateString = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                // A converted string containing "01010001" is treated as an invalid date. The
                // output date is set to empty, and an error is added that names the vendor and
                // quotes the converted text from its third character on. Processing then continues
                // with the amounts.
                if (dateString.Contains("01010001"))
                {
                    running1099Data.e1099A_DetailAbandonmentOrAcquisitionDt = "";
                    ErrorUtilities newerror = new ErrorUtilities();
                    newerror.strBusinessID = companyID;
                    newerror.Error = "1099A - Vendor " + vend.VendorID +
                        " - Box1 (Date of Lender's Acquisition or Knowledge of Abandonment) - " +
                        "date was invalid - " + dateString.Substring(2) + " - please correct";
                    errorlist.Add(newerror);
                }
                else
                {
                    running1099Data.e1099A_DetailAbandonmentOrAcquisitionDt = dateString;
                }
            }

            running1099Data.e1099A_DetailPrincipalBalanceDueAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            running1099Data.e1099A_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

            //check personally liable
            if (current1099.Field5 == "X")
            {
                // Only an exact "X" in Field5 marks personal liability; anything else, including
                // null, gives "0".
                running1099Data.e1099A_DetailPersonallyLiableInd = "1";
            }
            else
            {
                running1099Data.e1099A_DetailPersonallyLiableInd = "0";
            }

            // Fields 6, 7 and 8 are joined with single spaces into the first description line,
            // with nulls joining as empty text. Only trailing spaces are removed: "Lot", "12", ""
            // gives "Lot 12 " and then "Lot 12", and three empty fields give "".
            running1099Data.e1099A_DetailPropertyDesc1 = current1099.Field6 + " " + current1099.Field7 + " " + current1099.Field8;

            //trim last space
            running1099Data.e1099A_DetailPropertyDesc1 = running1099Data.e1099A_DetailPropertyDesc1.TrimEnd(' ');

            return running1099Data;
        }

        //get 1099-A corrected details
        public Form1099AData ProcessADetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        { 
            Form1099AData running1099Data = new Form1099AData();

            // When the form was filed in error or sent to the wrong recipient, only the two
            // amounts and the liability flag are set. The date and description stay null, and no
            // vendor lookup or validation happens.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                running1099Data.e1099A_DetailPrincipalBalanceDueAmt = "0.00";
                running1099Data.e1099A_DetailFairMarketValueAmt = "0.00";
                running1099Data.e1099A_DetailPersonallyLiableInd = "0";
            }
            else
            {
                Vendor vend = dU.getVendorInfo(companyID, current1099.VendorID);

                if (!string.IsNullOrEmpty(current1099.Field1))
                {
                    string dateString = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                    if (dateString.Contains("01010001"))
                    {
                        running1099Data.e1099A_DetailAbandonmentOrAcquisitionDt = "";
                        ErrorUtilities newerror = new ErrorUtilities();
                        newerror.strBusinessID = companyID;
                        newerror.Error = "1099A - Vendor " + vend.VendorID +
                            " - Box1 (Date of Lender's Acquisition or Knowledge of Abandonment) - " +
                            "date was invalid - " + dateString.Substring(2) + " - please correct";
                        errorlist.Add(newerror);
                    }
                    else
                    {
                        running1099Data.e1099A_DetailAbandonmentOrAcquisitionDt = dateString;
                    }
                }

                running1099Data.e1099A_DetailPrincipalBalanceDueAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                running1099Data.e1099A_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

                //check personally liable
                if (current1099.Field5 == "X")
                {
                    running1099Data.e1099A_DetailPersonallyLiableInd = "1";
                }
                else
                {
                    running1099Data.e1099A_DetailPersonallyLiableInd = "0";
                }

                // The description is built when any of Fields 6, 7 and 8 is non-empty, and both
                // ends are trimmed: "", "Main St", "" gives " Main St " and then "Main St". If all
                // three are empty, the description stays null.
                if (!(string.IsNullOrEmpty(current1099.Field6) && string.IsNullOrEmpty(current1099.Field7)) ||
                    !string.IsNullOrEmpty(current1099.Field8))
                {
                    running1099Data.e1099A_DetailPropertyDesc1 = current1099.Field6 + " " + current1099.Field7 + " " + current1099.Field8;

                    //trim leading and trailing spaces
                    running1099Data.e1099A_DetailPropertyDesc1 = running1099Data.e1099A_DetailPropertyDesc1.TrimStart(' ');
                    running1099Data.e1099A_DetailPropertyDesc1 = running1099Data.e1099A_DetailPropertyDesc1.TrimEnd(' ');
                }
                
            }

            return running1099Data;
        }

        //get 1099-A corrected group level
        public Form1099AData Process1099ATotalGrp_Correction(string companyID, Main1099 correctEntry,
            bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099AData running1099Data = new Form1099AData();

            // Works on one corrected record rather than summing a list, so amounts are validated
            // and errors are reported, unlike ProcesTotalAmtGrp. Either correction flag zeroes
            // both totals.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                running1099Data.e1099A_TotalPrincipalBalanceDueAmt = "0.00";
                running1099Data.e1099A_TotalFairMarketValueAmt = "0.00";
            }
            else
            {
                running1099Data.e1099A_TotalPrincipalBalanceDueAmt = validator.Get1099AmountValue(correctEntry.Field2, companyID, ref errorlist);
                running1099Data.e1099A_TotalFairMarketValueAmt = validator.Get1099AmountValue(correctEntry.Field4, companyID, ref errorlist);
            }
            return running1099Data;
        }
    }
}
