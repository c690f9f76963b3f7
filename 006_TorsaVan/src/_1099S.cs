/*
 * Turns stored 1099-S rows, whose values sit in numbered FieldN strings on Main1099, into
 * Form1099SData records. Rows are loaded per company and tax year through DataUtilities. Total
 * methods take the amount fields Field2, Field8, Field13 and Field14, and detail methods map
 * Field1 through Field14 to closing date, proceeds, property description, transferor indicators
 * and digital-asset values. Amount and date conversion goes through FormValidator, which receives
 * the caller's error list by ref, so problems pile up in one list across calls. The overloads
 * taking incorrectFormFiled and incorrectFrmtoRcpnt write zero amounts when either flag is set.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WELSANOR;

namespace TorsaVan
{
    /// <summary>
    /// Builds real-estate sale return data for one company and tax year; every method returns a
    /// fresh Form1099SData and leaves the public data field untouched.
    /// </summary>
    class _1099S
    {
        /// <summary>
        /// Each build method declares its own local data that hides this field, so their results
        /// come only from return values.
        /// </summary>
        public Form1099SData data = new Form1099SData();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        private MainSecurityManager amdDal = new MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        /// <summary>
        /// Shared by every build method for date conversion and for amount parsing that may report
        /// into the error list.
        /// </summary>
        private FormValidator validator = new FormValidator();
        public List<Main1099> Process1099S(string companyID, string taxYr)
        {
            List<Main1099> Main1099S = new List<Main1099>();
            // Rows are picked by company, the literal form type "1099-S" and tax year.
            Main1099S = dU.populate1099byFrmType(companyID, "1099-S", taxYr);            
            return Main1099S;
        }

        public Form1099SData Process1099STotalGrp(List<Main1099> current1099)
        {
            Form1099SData data = new Form1099SData();
            // A value that fails decimal.TryParse counts as 0, so blank or non-numeric fields
            // never throw. Field2 values "1000", "234.5" and "" sum to 1234.5, which "N2" formats
            // as "1,234.50" under an en-US culture. An empty list gives "0.00".
            data.e1099S_TotalGrossProceedsAmt = current1099.Select(i => decimal.TryParse(i.Field2, out var value) ? value : 0).Sum().ToString("N2");
            data.e1099S_TotalBuyerRealEstateTaxAmt = current1099.Select(i => decimal.TryParse(i.Field8, out var value) ? value : 0).Sum().ToString("N2");
            data.e1099S_TotalCashGrossProceedsAmt = current1099.Select(i => decimal.TryParse(i.Field13, out var value) ? value : 0).Sum().ToString("N2");
            data.e1099S_TotalDAGrossProceedsAmt = current1099.Select(i => decimal.TryParse(i.Field14, out var value) ? value : 0).Sum().ToString("N2");
            return data;
        }

        /// <summary>
        /// Builds one row's detail without the correction flags.
        /// </summary>
        public Form1099SData Process1099SDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099SData data = new Form1099SData();
            // The vendor is looked up only to name it in the closing-date error.
            Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            // An empty Field1 leaves the closing date null.
            if (current1099.Field1 != "")
            {
                string checkDate = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                // A converted date containing "01-01" is treated as missing: the field is blanked
                // and an error is recorded. That check guarantees at least five characters, so the
                // Substring(2) below cannot throw.
                if (checkDate.Contains("01-01"))
                {
                    data.e1099S_DetailClosingDt = "";
                    ErrorUtilities ER = new ErrorUtilities();
                    ER.strBusinessID = companyID;
                    ER.Error = "Closing Date can not be Blank for vendor: " + vendor.VendorName + ", with date " + checkDate.Substring(2) + " . This is marked as Required on the 1099.";
                    errorlist.Add(ER);
                }
                else
                {
                    data.e1099S_DetailClosingDt = checkDate;
                }
            }

            data.e1099S_DetailTotalGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            // The description is built from Field3, Field4 and Field5 joined by single spaces.
            // Here the result is not trimmed, so Field3 "" with Field4 "Lot 7" gives " Lot 7",
            // because concatenating a null string adds nothing.
            if (current1099.Field3 != "")
            {
                data.e1099S_DetailAddressOrLegalDesc = current1099.Field3;
            }
            if (current1099.Field4 != "")
            {
                data.e1099S_DetailAddressOrLegalDesc = data.e1099S_DetailAddressOrLegalDesc + " " + current1099.Field4;
            }
            if (current1099.Field5 != "")
            {
                data.e1099S_DetailAddressOrLegalDesc = data.e1099S_DetailAddressOrLegalDesc + " " + current1099.Field5;
            }
            // Only the exact text "Yes" sets the "X" mark; "yes" or "Y" produce an empty
            // indicator.
            if (current1099.Field6 == "Yes")
            {
                data.e1099S_DetailTransferorRcvdConsiderationInd = "X";
            }
            else
            { data.e1099S_DetailTransferorRcvdConsiderationInd = ""; }

            if (current1099.Field7 == "Yes")
            {
                data.e1099S_DetailTransferorForeignPersonInd = "X";
            }
            else
            { data.e1099S_DetailTransferorForeignPersonInd = ""; }
            data.e1099S_DetailBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            data.e1099S_DetailCashGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            data.e1099S_DetailDAGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            // Digital-asset type, name and quantity are copied only when present; otherwise they
            // stay null.
            if (current1099.Field9 != "")
                data.e1099S_DetailDATypeCd = current1099.Field9;
            if (current1099.Field10 != "")
                data.e1099S_DetailDANm = current1099.Field10;
            if (current1099.Field11 != "")
                data.e1099S_DetailDAUnitQty = current1099.Field11;
            if (current1099.Field12 != "")
            {
                // The acquired date is converted without the "01-01" check applied to the closing
                // date.
                data.e1099S_DetailAcquiredDt = validator.convertStringToDateNoTimeZoneType(current1099.Field12);
            }

            return data;
        }

        /// <summary>
        /// This overload reports totals from a single row, without summing. Each amount passes
        /// through the validator, so it can add errors, unlike the TryParse summing overload above.
        /// </summary>
        public Form1099SData Process1099STotalGrp(string companyID, Main1099 current1099, Boolean incorrectFormFiled
                                               , Boolean incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SData data = new Form1099SData();
            // If either correction flag is set, all four totals become the literal "0.00" and the
            // row's fields are not read, so no amount errors are raised.
            if (incorrectFormFiled || incorrectFrmtoRcpnt
                )
            {
                data.e1099S_TotalGrossProceedsAmt = "0.00";
                data.e1099S_TotalBuyerRealEstateTaxAmt = "0.00";
                data.e1099S_TotalCashGrossProceedsAmt = "0.00";
                data.e1099S_TotalDAGrossProceedsAmt = "0.00";
            }
            else
            {
                data.e1099S_TotalGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099S_TotalBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                data.e1099S_TotalCashGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                data.e1099S_TotalDAGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            }
            return data;
        }

        public Form1099SData Process1099SDetails(string companyID, Main1099 current1099, Boolean incorrectFormFiled
                                              , Boolean incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SData data = new Form1099SData();
            // The lookup runs even when the flags are set, although the vendor name is used only
            // in the closing-date error.
            Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            // With either flag set, the four amount fields (gross, cash, digital-asset and buyer
            // real estate tax) become "0.00" and both indicators are empty. Closing date,
            // description, digital-asset details and acquired date stay null.
            if (incorrectFormFiled || incorrectFrmtoRcpnt
                )
            {
                data.e1099S_DetailTotalGrossProceedsAmt = "0.00";
                data.e1099S_DetailCashGrossProceedsAmt = "0.00";
                data.e1099S_DetailDAGrossProceedsAmt = "0.00";
                data.e1099S_DetailTransferorRcvdConsiderationInd = "";
                data.e1099S_DetailTransferorForeignPersonInd = "";
                data.e1099S_DetailBuyerRealEstateTaxAmt = "0.00";
            }
            else
            {
                if (current1099.Field1 != "")
                {
                    string checkDate = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                    if (checkDate.Contains("01-01"))
                    {
                        data.e1099S_DetailClosingDt = "";
                        ErrorUtilities ER = new ErrorUtilities();
                        ER.strBusinessID = companyID;
                        ER.Error = "Closing Date can not be Blank for vendor: " + vendor.VendorName + ", with date " + checkDate.Substring(2) + " . This is marked as Required on the 1099.";
                        errorlist.Add(ER);
                    }
                    else
                    {
                        data.e1099S_DetailClosingDt = checkDate;
                    }
                }

                data.e1099S_DetailTotalGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                if (current1099.Field3 != "")
                {
                    data.e1099S_DetailAddressOrLegalDesc = current1099.Field3;
                }
                // Field4 and Field5 are each prefixed with a space when text comes before them.
                if (current1099.Field4 != "")
                {
                    // TrimStart drops the leading space when Field3 was empty, so Field3 "" and
                    // Field4 "Lot 7" give "Lot 7". It also strips any leading whitespace Field3
                    // itself carried.
                    data.e1099S_DetailAddressOrLegalDesc = (data.e1099S_DetailAddressOrLegalDesc + " " + current1099.Field4).TrimStart();
                }
                if (current1099.Field5 != "")
                {
                    data.e1099S_DetailAddressOrLegalDesc = (data.e1099S_DetailAddressOrLegalDesc + " " + current1099.Field5).TrimStart();
                }
                if (current1099.Field6 == "Yes")
                {
                    data.e1099S_DetailTransferorRcvdConsiderationInd = "X";
                }
                else
                { data.e1099S_DetailTransferorRcvdConsiderationInd = ""; }

                if (current1099.Field7 == "Yes")
                {
                    data.e1099S_DetailTransferorForeignPersonInd = "X";
                }
                else
                { data.e1099S_DetailTransferorForeignPersonInd = ""; }

                data.e1099S_DetailBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                // Field13 holds cash proceeds and Field14 digital-asset proceeds, matching the
                // fields summed in the list-based totals.
                data.e1099S_DetailCashGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                data.e1099S_DetailDAGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
                if (current1099.Field9 != "")
                    data.e1099S_DetailDATypeCd = current1099.Field9;
                if (current1099.Field10 != "")
                    data.e1099S_DetailDANm = current1099.Field10;
                if (current1099.Field11 != "")
                    data.e1099S_DetailDAUnitQty = current1099.Field11;
                if (current1099.Field12 != "")
                {
                    data.e1099S_DetailAcquiredDt = validator.convertStringToDateNoTimeZoneType(current1099.Field12);
                }
            }
            return data;
        }
    }
}
