/*
 * Turns stored 1098 records into Form1098Data objects made of string values. Process1098 loads a
 * company's records for a tax year, the total methods fill the Total fields, and the detail
 * methods fill the Detail fields for one record. Each pair has two overloads: the ones taking
 * incorrectFormFiled and incorrectFrmtoRcpnt write "0.00" amounts when either flag is set.
 * Amounts, dates and city/state/ZIP text go through FormValidator, and errorlist, passed by ref,
 * collects validator and date messages. Field1, Field2 and Field4 to Field6 are amounts, Field3 a
 * date, Field7 the same-address choice, Field8 to Field12 address text, and Field13 and Field14
 * extra values.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Each method builds and returns a fresh Form1098Data and reads none of the public fields, so
    /// calls do not depend on one another's order.
    /// </summary>
    class Form1098Processor
    {
        //WS Data
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        //Class and Method Variables
        private WelsaNor.MainSecurityManager amdDal = new WelsaNor.MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        /// <summary>
        /// dU supplies the record list for Process1098 and the vendor lookup whose VendorID appears
        /// in date error messages.
        /// </summary>
        private DataUtilities dU = new DataUtilities();
        /// <summary>
        /// validator does the amount checks, date conversion and city/state/ZIP parsing used by
        /// every detail method and by the per-record total overload.
        /// </summary>
        private FormValidator validator = new FormValidator();

        /// <summary>
        /// Returns whatever populate1099byFrmType yields for form type "1098"; the empty list
        /// created just before is replaced by that result.
        /// </summary>
        public List<Main1099> Process1098(string companyID, string taxYr)
        {
            List<Main1099> list1099 = new List<Main1099>();

            //creates list with criteria for company id, 1099 form type
            list1099 = dU.populate1099byFrmType(companyID, "1098", taxYr);

            return list1099;
        }//Process1098

        //Totals
        public Form1098Data Process1098TotalGrp(List<Main1099> current1099)
        {
            // Totals over the whole list are plain sums, and the parse uses the current culture. A
            // value that decimal.TryParse rejects, including null, adds 0 and logs nothing, unlike
            // the per-record overload. For example, Field1 values "100.50", "n/a" and "200" give
            // "300.50", because decimal addition keeps the larger scale. Field3 is left out since
            // it holds a date.
            Form1098Data toSend = new Form1098Data();

            toSend.e1098_TotalMortgageInterestReceivedAmt = current1099.Select(i => decimal.TryParse(i.Field1, out decimal d) ? d : 0).Sum().ToString();
            toSend.e1098_TotalOutstandingMortgPrincipalAmt = current1099.Select(i => decimal.TryParse(i.Field2, out decimal d) ? d : 0).Sum().ToString();
            toSend.e1098_TotalOverpaidInterestRefundAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal d) ? d : 0).Sum().ToString();
            toSend.e1098_TotalMortgageInsurancePremiumsAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal d) ? d : 0).Sum().ToString();
            toSend.e1098_TotalPrinResPurchasePointsPaidAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal d) ? d : 0).Sum().ToString();

            return toSend;
        }//Process1098TotalGrp

        //Details
        public Form1098Data Process1098Details(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            // Unflagged overload: amounts are always validated, and any Detail field whose branch
            // is not reached stays null.
            Form1098Data toSend = new Form1098Data();

            // The vendor is fetched only so that its VendorID can go into the date error message.
            Vendor currVendor = dU.getVendorInfo(companyID, current1099.VendorID);

            toSend.e1098_DetailMortgageInterestReceivedAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            toSend.e1098_DetailOutstandingMortgPrincipalAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            // When Field3 is exactly empty, the origination date stays unset and nothing is
            // logged; any other text is converted and checked for the "Invalid Date" marker.
            if (current1099.Field3 != "")
            {
                string mocheck = validator.convertStringToDateNoTimeZoneType(current1099.Field3);
                if (mocheck.Contains("Invalid Date"))
                {
                    toSend.e1098_DetailMortgageOriginationDt = "";
                    // On a failed conversion the date becomes an empty string, and an error
                    // quoting the returned text from its third character onward is added to
                    // errorlist.
                    ErrorUtilities errorlog = new ErrorUtilities();
                    errorlog.strBusinessID = companyID;
                    errorlog.Error = "Vendor ID: " + currVendor.VendorID + " field value does not resolve to a proper date time type formatting: " + mocheck.Substring(2) + " replaced with empty string tag.";
                    errorlist.Add(errorlog);
                }
                else
                {
                    toSend.e1098_DetailMortgageOriginationDt = mocheck;
                }
            }
            toSend.e1098_DetailOverpaidInterestRefundAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            toSend.e1098_DetailMortgageInsurancePremiumsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            toSend.e1098_DetailPrinResPurchasePointsPaidAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            //Correct
            if (current1099.Field7 == "Property Address Same as Borrower")
            {
                // Field7 must match this exact text. The indicator becomes "X", and Fields 8 to 12
                // are joined with no separator into the description, skipping null or empty parts;
                // for example, "Lot 4" and "Block 2" give "Lot 4Block 2".
                toSend.e1098_DetailPropAddrSameBorrowerAddrInd = "X";
                if (!string.IsNullOrEmpty(current1099.Field8))
                {
                    toSend.e1098_DetailPropertyDesc = current1099.Field8;
                }
                if (!string.IsNullOrEmpty(current1099.Field9))
                {
                    toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field9;
                }
                if (!string.IsNullOrEmpty(current1099.Field10))
                {
                    toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field10;
                }
                if (!string.IsNullOrEmpty(current1099.Field11))
                {
                    toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field11;
                }
                if (!string.IsNullOrEmpty(current1099.Field12))
                {
                    toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field12;
                }
            }
            else
            {
                //Not Same Incorrect
                toSend.e1098_DetailPropAddrSameBorrowerAddrInd = "";
                //Incorrectly formed check
                if ((current1099.Field8 != "" || current1099.Field10 != "" || current1099.Field11 != "" || current1099.Field12 != "") && !current1099.Field9.Contains(",")
                    && !(!string.IsNullOrEmpty(current1099.Field8) && !string.IsNullOrEmpty(current1099.Field9) && !string.IsNullOrEmpty(current1099.Field10)))
                {
                    // This branch is reached when at least one of Fields 8, 10, 11 and 12 is not
                    // exactly "" (a null counts), Field9 has no comma, and Fields 8, 9 and 10 are
                    // not all filled. The address is then kept as free text joined into the
                    // description, with no city, state or ZIP parsed.
                    if (!string.IsNullOrEmpty(current1099.Field8))
                    {
                        toSend.e1098_DetailPropertyDesc = current1099.Field8;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field9))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field9;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field10))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field10;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field11))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field11;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field12))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field12;
                    }
                }
                else
                {
                    //correct
                    if (!string.IsNullOrEmpty(current1099.Field8) && !string.IsNullOrEmpty(current1099.Field9))
                    {
                        toSend.e1098_DetailPropAddressLine1 = current1099.Field8;
                        if (!current1099.Field9.Contains(","))
                        {
                            toSend.e1098_DetailPropCityNm = validator.getCity(current1099.Field10);
                            toSend.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field10);
                            toSend.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field10);
                            // Every "-0000" is removed from the parsed ZIP, so "62701-0000"
                            // becomes "62701"; any other suffix stays.
                            toSend.e1098_DetailPropZIPCd = toSend.e1098_DetailPropZIPCd.Replace("-0000", "");
                        }
                        else
                        {
                            toSend.e1098_DetailPropCityNm = validator.getCity(current1099.Field9);
                            toSend.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field9);
                            toSend.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field9);
                            toSend.e1098_DetailPropZIPCd = toSend.e1098_DetailPropZIPCd.Replace("-0000", "");
                        }
                    }
                    
                }
            }

            // Count and other text are copied unchanged whenever they are not exactly empty.
            if(current1099.Field13 != "")
            {
                toSend.e1098_DetailPropertiesSecuringMortgageCnt = current1099.Field13;
            }
            if(current1099.Field14 != "")
            {
                toSend.e1098_DetailOtherTxt = current1099.Field14;
            }
            return toSend;
        }//Process1098Details

        public Form1098Data Process1098TotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            // Per-record totals: if either flag is set, every total is the literal "0.00" and no
            // validation or logging runs. Otherwise each amount comes from Get1099AmountValue,
            // which can add to errorlist.
            Form1098Data toSend = new Form1098Data();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                toSend.e1098_TotalMortgageInterestReceivedAmt = "0.00";
                toSend.e1098_TotalOutstandingMortgPrincipalAmt = "0.00";
                toSend.e1098_TotalOverpaidInterestRefundAmt = "0.00";
                toSend.e1098_TotalMortgageInsurancePremiumsAmt = "0.00";
                toSend.e1098_TotalPrinResPurchasePointsPaidAmt = "0.00";
            }
            else
            {
                toSend.e1098_TotalMortgageInterestReceivedAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                toSend.e1098_TotalOutstandingMortgPrincipalAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                toSend.e1098_TotalOverpaidInterestRefundAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                toSend.e1098_TotalMortgageInsurancePremiumsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                toSend.e1098_TotalPrinResPurchasePointsPaidAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            }
            return toSend;
        }//Process1098TotalGrp

        public Form1098Data Process1098Details(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            // Flagged records get only "0.00" amounts, leaving the date, address, count and other
            // text null. The vendor is looked up in both cases, although it is read only in the
            // date error message.
            Form1098Data toSend = new Form1098Data();

            Vendor currVendor = dU.getVendorInfo(companyID, current1099.VendorID);
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                toSend.e1098_DetailMortgageInterestReceivedAmt = "0.00";
                toSend.e1098_DetailOutstandingMortgPrincipalAmt = "0.00";
                toSend.e1098_DetailOverpaidInterestRefundAmt = "0.00";
                toSend.e1098_DetailMortgageInsurancePremiumsAmt = "0.00";
                toSend.e1098_DetailPrinResPurchasePointsPaidAmt = "0.00";
            }
            else
            {
                toSend.e1098_DetailMortgageInterestReceivedAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                toSend.e1098_DetailOutstandingMortgPrincipalAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);

                if (current1099.Field3 != "")
                {
                    // Same check as the unflagged overload: a failed conversion stores an empty
                    // string and logs an error for the vendor.
                    string mocheck = validator.convertStringToDateNoTimeZoneType(current1099.Field3);
                    if (mocheck.Contains("Invalid Date"))
                    {
                        toSend.e1098_DetailMortgageOriginationDt = "";
                        ErrorUtilities errorlog = new ErrorUtilities();
                        errorlog.strBusinessID = companyID;
                        errorlog.Error = "Vendor ID: " + currVendor.VendorID + " field value does not resolve to a proper date time type formatting: " + mocheck.Substring(2) + " replaced with Invalid Date tag.";
                        errorlist.Add(errorlog);
                    }
                    else
                    {
                        toSend.e1098_DetailMortgageOriginationDt = mocheck;
                    }
                }

                toSend.e1098_DetailOverpaidInterestRefundAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                toSend.e1098_DetailMortgageInsurancePremiumsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                toSend.e1098_DetailPrinResPurchasePointsPaidAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

                //Correct
                if (current1099.Field7 == "Property Address Same as Borrower")
                {
                    toSend.e1098_DetailPropAddrSameBorrowerAddrInd = "X";
                    if (!string.IsNullOrEmpty(current1099.Field8))
                    {
                        toSend.e1098_DetailPropertyDesc = current1099.Field8;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field9))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field9;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field10))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field10;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field11))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field11;
                    }
                    if (!string.IsNullOrEmpty(current1099.Field12))
                    {
                        toSend.e1098_DetailPropertyDesc = toSend.e1098_DetailPropertyDesc + current1099.Field12;
                    }
                }
                else
                {
                    //Not Same Incorrect
                    toSend.e1098_DetailPropAddrSameBorrowerAddrInd = "";
                    if (current1099.Field8 != "" || current1099.Field10 != "" || current1099.Field11 != "" || current1099.Field12 != "")
                    {
                        toSend.e1098_DetailPropAddressLine1 = current1099.Field8;
                        if (!current1099.Field9.Contains(","))
                        {
                            toSend.e1098_DetailPropCityNm = validator.getCity(current1099.Field10);
                            toSend.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field10);
                            toSend.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field10);
                            // The "-0000" suffix is stripped the same way as in the unflagged
                            // overload.
                            toSend.e1098_DetailPropZIPCd = toSend.e1098_DetailPropZIPCd.Replace("-0000", "");
                        }
                        else
                        {
                            toSend.e1098_DetailPropCityNm = validator.getCity(current1099.Field9);
                            toSend.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field9);
                            toSend.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field9);
                            toSend.e1098_DetailPropZIPCd = toSend.e1098_DetailPropZIPCd.Replace("-0000", "");
                        }
                    }
                }

                if (current1099.Field13 != "")
                {
                    toSend.e1098_DetailPropertiesSecuringMortgageCnt = current1099.Field13;
                }
                if (current1099.Field14 != "")
                {
                    toSend.e1098_DetailOtherTxt = current1099.Field14;
                }
            }
            return toSend;
        }//Process1098Details
    }

    /// <summary>
    /// Plain string carrier: total methods set only the Total fields and detail methods only the
    /// Detail fields, so a caller reads the group it asked for, and any field no branch assigned
    /// stays null.
    /// </summary>
    class Form1098Data
    {
        //Total V
        public string e1098_TotalMortgageInterestReceivedAmt;
        public string e1098_TotalOutstandingMortgPrincipalAmt;
        public string e1098_TotalOverpaidInterestRefundAmt;
        public string e1098_TotalMortgageInsurancePremiumsAmt;
        public string e1098_TotalPrinResPurchasePointsPaidAmt;
        //Detail V
        public string e1098_DetailMortgageInterestReceivedAmt;
        public string e1098_DetailOutstandingMortgPrincipalAmt;
        public string e1098_DetailMortgageOriginationDt;
        public string e1098_DetailOverpaidInterestRefundAmt;
        public string e1098_DetailMortgageInsurancePremiumsAmt;
        public string e1098_DetailPrinResPurchasePointsPaidAmt;
        /// <summary>
        /// Holds "X" when Field7 marks the property address as the same as the borrower's,
        /// otherwise an empty string.
        /// </summary>
        public string e1098_DetailPropAddrSameBorrowerAddrInd;
        public string e1098_DetailPropAddressLine1;
        public string e1098_DetailPropAddressLine2;
        public string e1098_DetailPropCityNm;
        public string e1098_DetailPropStateAbbreviationCd;
        /// <summary>
        /// Holds the ZIP as parsed by the validator, with any "-0000" removed.
        /// </summary>
        public string e1098_DetailPropZIPCd;
        /// <summary>
        /// Fields 8 to 12 joined with no separator: set in the same-address case by both detail
        /// overloads, and also for free-text addresses by the unflagged one.
        /// </summary>
        public string e1098_DetailPropertyDesc;
        public string e1098_DetailPropertiesSecuringMortgageCnt;
        public string e1098_DetailOtherTxt;
        public string e1098_DetailMortgageAcquisitionDt;
    }
}
