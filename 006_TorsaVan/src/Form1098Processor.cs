/*
 * Maps loaded form rows into Form1098Data strings in two sets: totals over a group, and per-row
 * details. Process1098 loads the rows for a company and tax year. The list overload of
 * Process1098TotalGrp sums five amount columns itself, while every other mapping passes each
 * amount through the validator with the caller's error list. Detail mapping also converts Field3
 * to a date, builds either a free-text property description or a split address from Fields 8 to
 * 12, and copies Fields 13 and 14. The overloads taking the two incorrect-form flags write fixed
 * looked-up amounts when either flag is set and skip everything else.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using WELSANOR;
using System.Runtime.CompilerServices;
using StringResources;

namespace TorsaVan
{
    class Form1098Processor
    {
        public Form1099GenericData genData;
        public List<Form1099StateData> state_list;
        private MainSecurityManager amdDal;
        private PublicVariables pb;
        private DataUtilities dU;
        private Form1099Validator validator;
        /// <summary>
        /// Every processor builds its own helper instances and starts with an empty state_list.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098Processor()
        {
            genData = new Form1099GenericData();
            state_list = new List<Form1099StateData>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new Form1099Validator();
        }
        /// <summary>
        /// Returns only rows of one fixed, looked-up form type for the company and tax year; the
        /// empty list made first is replaced by the loader's result.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public List<Main1099> Process1098(string companyID, string taxYr)
        {
            List<Main1099> main1099_list = new List<Main1099>();

            main1099_list = dU.populate1099byFrmType(companyID, StringLookup.eHJNYN113(5714), taxYr);

            return main1099_list;
        }
        /// <summary>
        /// Sums Fields 1, 2, 4, 5 and 6 separately over all rows, each with its own looked-up
        /// format, and leaves out Field3 and Fields 7 onward. A value that decimal.TryParse cannot
        /// read counts as 0, so Field2 values 1000, empty and 250.25 total 1250.25 before
        /// formatting. An empty list gives 0 in all five totals.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098Data Process1098TotalGrp(List<Main1099> current1099)
        {
            Form1098Data data = new Form1098Data();

            data.e1098_TotalMortgageInterestReceivedAmt = current1099.Select(i => decimal.TryParse(i.Field1, out var field) ? field : 0).Sum().ToString(StringLookup.eHJNYN113(5726));
            data.e1098_TotalOutstandingMortgPrincipalAmt = current1099.Select(i => decimal.TryParse(i.Field2, out var field) ? field : 0).Sum().ToString(StringLookup.eHJNYN113(5734));
            data.e1098_TotalOverpaidInterestRefundAmt = current1099.Select(i => decimal.TryParse(i.Field4, out var field) ? field : 0).Sum().ToString(StringLookup.eHJNYN113(5742));
            data.e1098_TotalMortgageInsurancePremiumsAmt = current1099.Select(i => decimal.TryParse(i.Field5, out var field) ? field : 0).Sum().ToString(StringLookup.eHJNYN113(5750));
            data.e1098_TotalPrinResPurchasePointsPaidAmt = current1099.Select(i => decimal.TryParse(i.Field6, out var field) ? field : 0).Sum().ToString(StringLookup.eHJNYN113(5758));

            return data;
        }
        /// <summary>
        /// Maps one row into detail fields. The looked-up vendor is used only for its VendorID in
        /// the date error message, yet the lookup runs for every row. Amounts go through the
        /// validator with the caller's error list in the order Field1, Field2, then Fields 4 to 6,
        /// so any errors it adds follow that order.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098Data Process1098Details(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1098Data data = new Form1098Data();
            Vendor current = dU.getVendorInfo(companyID, current1099.VendorID);

            data.e1098_DetailMortgageInterestReceivedAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            data.e1098_DetailOutstandingMortgPrincipalAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            // An empty Field3 leaves the origination date null and adds no error.
            if (current1099.Field3 != "")
            {
                string MortOrgDt = validator.convertStringToDateNoTimeZoneType(current1099.Field3);
                // When the converted text contains the looked-up marker, the date is cleared and
                // an error is added. That error carries the company, the vendor ID and the
                // converted text minus its first two characters. Mapping of the row then continues
                // as usual.
                if (MortOrgDt.Contains(StringLookup.eHJNYN113(5766)))
                {
                    data.e1098_DetailMortgageOriginationDt = "";
                    ErrorUtilities error = new ErrorUtilities();
                    error.strBusinessID = companyID;
                    error.Error = StringLookup.eHJNYN113(5772) + current.VendorID + StringLookup.eHJNYN113(5792) + MortOrgDt.Substring(2) + StringLookup.eHJNYN113(5874);
                    errorlist.Add(error);
                }
                else
                {
                    data.e1098_DetailMortgageOriginationDt = MortOrgDt;
                }
            }
            data.e1098_DetailOverpaidInterestRefundAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            data.e1098_DetailMortgageInsurancePremiumsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            data.e1098_DetailPrinResPurchasePointsPaidAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            // An exact match of Field7 sets the first indicator and joins each non-empty field
            // from Field8 to Field12 with no separator. For example, 12 Oak St and Lot 4 give 12
            // Oak StLot 4. If all five fields are empty, the description stays null.
            if (current1099.Field7 == StringLookup.eHJNYN113(5934))
            {
                data.e1098_DetailPropAddrSameBorrowerAddrInd = StringLookup.eHJNYN113(5940);
                if (!String.IsNullOrEmpty(current1099.Field8))
                {
                    data.e1098_DetailPropertyDesc = current1099.Field8;
                }
                if (!String.IsNullOrEmpty(current1099.Field9))
                {
                    data.e1098_DetailPropertyDesc += current1099.Field9;
                }
                if (!String.IsNullOrEmpty(current1099.Field10))
                {
                    data.e1098_DetailPropertyDesc += current1099.Field10;
                }
                if (!String.IsNullOrEmpty(current1099.Field11))
                {
                    data.e1098_DetailPropertyDesc += current1099.Field11;
                }
                if (!String.IsNullOrEmpty(current1099.Field12))
                {
                    data.e1098_DetailPropertyDesc += current1099.Field12;
                }
            }
            else
            {
                // Any other Field7 value, null included, sets the second indicator and then
                // chooses between the free-text description and the split address.
                data.e1098_DetailPropAddrSameBorrowerAddrInd = StringLookup.eHJNYN113(5946);
                // Free text is used when any of Field8, 10, 11 or 12 is non-empty and Field9 lacks
                // the marker, unless Field8, 9 and 10 are all set (street, second line, city/state/ZIP).
                // When this test fails because those four are all empty, Field8 is empty and the
                // structured address below is skipped. So that address is filled only when Field8
                // has text and Field9 contains the marker or Field9 and Field10 are both set.
                if ((current1099.Field8 != "" || current1099.Field10 != "" || current1099.Field11 != "" || current1099.Field12 != "") && !current1099.Field9.Contains(StringLookup.eHJNYN113(5952))
                    && !(!String.IsNullOrEmpty(current1099.Field8) && !String.IsNullOrEmpty(current1099.Field9) && !String.IsNullOrEmpty(current1099.Field10)))
                {
                    // This free-text build is the same separator-less concatenation as in the
                    // matching-Field7 branch, and no split address field is set here.
                    if (!String.IsNullOrEmpty(current1099.Field8))
                    {
                        data.e1098_DetailPropertyDesc = current1099.Field8;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field9))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field9;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field10))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field10;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field11))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field11;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field12))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field12;
                    }
                }
                else
                {
                    // Both Field8 and Field9 must hold text for the split address; otherwise no
                    // address field is written at all.
                    if (!String.IsNullOrEmpty(current1099.Field8) && !String.IsNullOrEmpty(current1099.Field9))
                    {
                        data.e1098_DetailPropAddressLine1 = current1099.Field8;
                        // A comma in Field9 makes it the source for city, state and ZIP. Without a
                        // comma those three are parsed from Field10, and Field9 adds nothing to
                        // the output.
                        if (!current1099.Field9.Contains(','))
                        {
                            data.e1098_DetailPropCityNm = validator.getCity(current1099.Field10);
                            data.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field10);
                            data.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field10);
                            // Every occurrence of the looked-up text is removed from the parsed
                            // ZIP; the ZIP stays unchanged when that text is absent.
                            data.e1098_DetailPropZIPCd = data.e1098_DetailPropZIPCd.Replace(StringLookup.eHJNYN113(5958), "");
                        }
                        else
                        {
                            data.e1098_DetailPropCityNm = validator.getCity(current1099.Field9);
                            data.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field9);
                            data.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field9);
                            data.e1098_DetailPropZIPCd = data.e1098_DetailPropZIPCd.Replace(StringLookup.eHJNYN113(5964), "");
                        }
                    }
                }
            }

            // Fields 13 and 14 are copied whichever Field7 branch ran, and only when they are not
            // empty.
            if (current1099.Field13 != "")
            {
                data.e1098_DetailPropertiesSecuringMortgageCnt = current1099.Field13;
            }
            if (current1099.Field14 != "")
            {
                data.e1098_DetailOtherTxt = current1099.Field14;
            }

            return data;
        }
        /// <summary>
        /// Single-row version of the totals. Either flag writes five fixed looked-up values without
        /// reading the row or touching the error list. Otherwise each total is that row's validated
        /// amount, not a sum.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098Data Process1098TotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref System.Collections.Generic.List<ErrorUtilities> errorlist)
        {
            Form1098Data data = new Form1098Data();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1098_TotalMortgageInterestReceivedAmt = StringLookup.eHJNYN113(5970);
                data.e1098_TotalOutstandingMortgPrincipalAmt = StringLookup.eHJNYN113(5976);
                data.e1098_TotalOverpaidInterestRefundAmt = StringLookup.eHJNYN113(5982);
                data.e1098_TotalMortgageInsurancePremiumsAmt = StringLookup.eHJNYN113(5988);
                data.e1098_TotalPrinResPurchasePointsPaidAmt = StringLookup.eHJNYN113(5994);
            }
            else
            {
                data.e1098_TotalMortgageInterestReceivedAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1098_TotalOutstandingMortgPrincipalAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1098_TotalOverpaidInterestRefundAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                data.e1098_TotalMortgageInsurancePremiumsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1098_TotalPrinResPurchasePointsPaidAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            }

            return data;
        }
        /// <summary>
        /// Detail mapping guarded by the two flags. The vendor lookup runs before the flag test, so
        /// it happens even when the row is not otherwise read. With either flag set only the five
        /// amounts are written, as fixed looked-up values, and the date, indicator, address and
        /// Fields 13 and 14 stay null.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098Data Process1098Details(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref System.Collections.Generic.List<ErrorUtilities> errorlist)
        {
            Form1098Data data = new Form1098Data();
            Vendor current = dU.getVendorInfo(companyID, current1099.VendorID);

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1098_DetailMortgageInterestReceivedAmt = StringLookup.eHJNYN113(6000);
                data.e1098_DetailOutstandingMortgPrincipalAmt = StringLookup.eHJNYN113(6006);
                data.e1098_DetailOverpaidInterestRefundAmt = StringLookup.eHJNYN113(6012);
                data.e1098_DetailMortgageInsurancePremiumsAmt = StringLookup.eHJNYN113(6018);
                data.e1098_DetailPrinResPurchasePointsPaidAmt = StringLookup.eHJNYN113(6024);
            }
            else
            {
                data.e1098_DetailMortgageInterestReceivedAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1098_DetailOutstandingMortgPrincipalAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                // Field3 is handled as in the unflagged overload: an empty value means no date,
                // and a marker in the converted text clears the date and adds an error naming the
                // vendor.
                if (current1099.Field3 != "")
                {
                    string MortOrgDt = validator.convertStringToDateNoTimeZoneType(current1099.Field3);
                    if (MortOrgDt.Contains(StringLookup.eHJNYN113(6030)))
                    {
                        data.e1098_DetailMortgageOriginationDt = "";
                        ErrorUtilities error = new ErrorUtilities();
                        error.strBusinessID = companyID;
                        error.Error = StringLookup.eHJNYN113(6036) + current.VendorID + StringLookup.eHJNYN113(6056) + MortOrgDt.Substring(2) + StringLookup.eHJNYN113(6138);
                        errorlist.Add(error);
                    }
                    else
                    {
                        data.e1098_DetailMortgageOriginationDt = MortOrgDt;
                    }
                }
                data.e1098_DetailOverpaidInterestRefundAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                data.e1098_DetailMortgageInsurancePremiumsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                data.e1098_DetailPrinResPurchasePointsPaidAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

                // When Field7 matches, this builds the same free-text description as the unflagged
                // overload.
                if (current1099.Field7 == StringLookup.eHJNYN113(6198))
                {
                    data.e1098_DetailPropAddrSameBorrowerAddrInd = StringLookup.eHJNYN113(6204);
                    if (!String.IsNullOrEmpty(current1099.Field8))
                    {
                        data.e1098_DetailPropertyDesc = current1099.Field8;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field9))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field9;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field10))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field10;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field11))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field11;
                    }
                    if (!String.IsNullOrEmpty(current1099.Field12))
                    {
                        data.e1098_DetailPropertyDesc += current1099.Field12;
                    }
                }
                else
                {
                    data.e1098_DetailPropAddrSameBorrowerAddrInd = StringLookup.eHJNYN113(6210);
                    if (current1099.Field8 != "" || current1099.Field10 != "" || current1099.Field11 != "" || current1099.Field12 != "")
                    {

                        data.e1098_DetailPropAddressLine1 = current1099.Field8;
                        // As in the unflagged overload, a comma in Field9 makes it the source for
                        // city, state and ZIP; otherwise Field10 is parsed.
                        if (!current1099.Field9.Contains(','))
                        {
                            data.e1098_DetailPropCityNm = validator.getCity(current1099.Field10);
                            data.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field10);
                            data.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field10);
                            data.e1098_DetailPropZIPCd = data.e1098_DetailPropZIPCd.Replace(StringLookup.eHJNYN113(6216), "");
                        }
                        else
                        {
                            data.e1098_DetailPropCityNm = validator.getCity(current1099.Field9);
                            data.e1098_DetailPropStateAbbreviationCd = validator.getState(current1099.Field9);
                            data.e1098_DetailPropZIPCd = validator.getZipCode(current1099.Field9);
                            data.e1098_DetailPropZIPCd = data.e1098_DetailPropZIPCd.Replace(StringLookup.eHJNYN113(6222), "");
                        }
                    }
                }
                // In this overload Fields 13 and 14 are copied only on the unflagged path.
                if (current1099.Field13 != "")
                {
                    data.e1098_DetailPropertiesSecuringMortgageCnt = current1099.Field13;
                }
                if (current1099.Field14 != "")
                {
                    data.e1098_DetailOtherTxt = current1099.Field14;
                }
            }
            return data;
        }
    }
    /// <summary>
    /// Holds both the total and the detail values; any field that a method does not set stays null.
    /// </summary>
    class Form1098Data
    {
        public string e1098_TotalMortgageInterestReceivedAmt;
        public string e1098_TotalOutstandingMortgPrincipalAmt;
        public string e1098_TotalOverpaidInterestRefundAmt;
        public string e1098_TotalMortgageInsurancePremiumsAmt;
        public string e1098_TotalPrinResPurchasePointsPaidAmt;
        public string e1098_DetailMortgageInterestReceivedAmt;
        public string e1098_DetailOutstandingMortgPrincipalAmt;
        public string e1098_DetailMortgageOriginationDt;
        public string e1098_DetailOverpaidInterestRefundAmt;
        public string e1098_DetailMortgageInsurancePremiumsAmt;
        public string e1098_DetailPrinResPurchasePointsPaidAmt;
        public string e1098_DetailPropAddrSameBorrowerAddrInd;
        public string e1098_DetailPropAddressLine1;
        public string e1098_DetailPropAddressLine2;
        public string e1098_DetailPropCityNm;
        public string e1098_DetailPropStateAbbreviationCd;
        public string e1098_DetailPropZIPCd;
        public string e1098_DetailPropertyDesc;
        public string e1098_DetailPropertiesSecuringMortgageCnt;
        public string e1098_DetailOtherTxt;
        public string e1098_DetailMortgageAcquisitionDt;
    }
}
