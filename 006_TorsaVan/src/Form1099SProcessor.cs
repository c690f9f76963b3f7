/*
 * Builds Form 1099-S output from stored 1099 records, following the same pattern as the 1099-SA
 * processor. Process1099S loads a company's 1099-S records for a tax year. Totals come either from
 * summing Field2, Field8, Field13 and Field14 across the list or from validating one record, and
 * details map Field1 to Field14 of a single record. Detail methods look up the vendor first
 * because its name goes into the closing-date error text. Amount validation and date errors all
 * append to the caller's error list, which is passed by ref.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using WelsaNor;

namespace TorsaVan
{
    class Form1099SProcessor
    {
        public Form1099SData data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        private MainSecurityManager amdDal;
        private PublicVariables pb;
        private DataUtilities dU;
        private FormValidator validator;

        public Form1099SProcessor()
        {
            data = new Form1099SData();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

        /// <summary>
        /// Same lookup as the 1099-SA loader, but with the 1099-S form type number.
        /// </summary>
        public List<Main1099> Process1099S(string companyID, string taxYr)
        {
            List<Main1099> list1099 = new List<Main1099>();
            list1099 = dU.populate1099byFrmType(companyID, netEFileEle.get1099FormTypeNumber(netEFileEle.form_1099_type.eform1099S),taxYr);
            return list1099;

        }


        /// <summary>
        /// Each sum treats text that decimal.TryParse rejects as 0, so records with "250000" and ""
        /// in Field2 give a gross total of "250000". An empty list yields "0" for all four totals.
        /// The results use the current culture's number format.
        /// </summary>
        public Form1099SData Process1099STotalGrp(List<Main1099> current1099)
        {
            Form1099SData data = new Form1099SData();
            data.e1099S_TotalGrossProceedsAmt = current1099.Select(i => (decimal.TryParse(i.Field2, out decimal gross) ? gross : 0)).Sum().ToString();
            data.e1099S_TotalBuyerRealEstateTaxAmt = current1099.Select(i => (decimal.TryParse(i.Field8, out decimal retax) ? retax : 0)).Sum().ToString();
            data.e1099S_TotalCashGrossProceedsAmt = current1099.Select(i => (decimal.TryParse(i.Field13, out decimal cashgp) ? cashgp : 0)).Sum().ToString();
            data.e1099S_TotalDAGrossProceedsAmt = current1099.Select(i => (decimal.TryParse(i.Field14, out decimal dagp) ? dagp : 0)).Sum().ToString();

            return data;
        }


        public Form1099SData Process1099SDetails(string companyID,Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099SData data = new Form1099SData();
            // The vendor is fetched even when no error occurs; it is only used to name the
            // recipient in the closing-date message.
            Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            if (current1099.Field1 != "")
            {
                // Runs only when Field1 is not the empty string, otherwise the closing date stays
                // null. A null Field1 passes this check and goes to the converter.
                string dateCheck = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                // A converted date whose year starts with "00" is treated as too old: the closing date is left
                // empty and an error is logged, but the rest of the record is still filled.
                if (dateCheck.StartsWith("00"))
                {
                    data.e1099S_DetailClosingDt = "";

                    ErrorUtilities errutil = new ErrorUtilities();
                    errutil.strBusinessID = companyID;
                    // The message shows the converted text without its first two characters, that
                    // is, without the "00" prefix that triggered it.
                    errutil.Error = "FORM 1099-S - " + "<strong>" + "Name of Recipient" + "</strong> <br>" + vendor.VendorName + "<br>Closing Date " + "<br>" + dateCheck.Substring(2) + "<br> " +
                        "Form not generated - Date Format is too old. Please check. This field was not reported.";
                    errorlist.Add(errutil);
                }
                else
                {
                    data.e1099S_DetailClosingDt = dateCheck;
                }
            }
            data.e1099S_DetailTotalGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field2,companyID, ref errorlist);
            // The three parts are concatenated to test for emptiness, so the address is set when
            // any part has text. Empty parts still leave their commas: "12 Main St", "" and
            // "Springfield" give "12 Main St,,Springfield".
            if (current1099.Field3 + current1099.Field4 + current1099.Field5 != "")
            {
                data.e1099S_DetailAddressOrLegalDesc = current1099.Field3 + "," + current1099.Field4 + "," + current1099.Field5;
            }
            // Field6 and Field7 become "X" only when they are exactly "1"; anything else,
            // including null, yields an empty string.
            if (current1099.Field6 == "1")
            {
                data.e1099S_DetailTransferorRcvdConsiderationInd = "X";
            }
            else
            {
                data.e1099S_DetailTransferorRcvdConsiderationInd = "";
            }
            if(current1099.Field7 =="1")
            {
                data.e1099S_DetailTransferorForeignPersonInd = "X";
            }
            else
            {
                data.e1099S_DetailTransferorForeignPersonInd = "";
            }
            data.e1099S_DetailBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8,companyID, ref errorlist);
            data.e1099S_DetailCashGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field13,companyID, ref errorlist);
            data.e1099S_DetailDAGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field14,companyID, ref errorlist);

            // The digital-asset type, name and unit quantity are copied as they are, without
            // validation, and only when non-null and non-empty.
            if (!string.IsNullOrEmpty(current1099.Field9))
                data.e1099S_DetailDATypeCd = current1099.Field9;

            if(!string.IsNullOrEmpty(current1099.Field10))
                data.e1099S_DetailDANm = current1099.Field10;
            
            if(!string.IsNullOrEmpty(current1099.Field11))
                data.e1099S_DetailDAUnitQty = current1099.Field11;

            // Unlike the closing date, the acquired date is converted without the "00" check, so
            // no error is logged for it.
            if (!string.IsNullOrEmpty(current1099.Field12))
            {
                data.e1099S_DetailAcquiredDt = validator.convertStringToDateNoTimeZoneType(current1099.Field12);
            }

            return data;
        }

        /// <summary>
        /// Only the gross proceeds and buyer real estate tax totals are set here, in both branches;
        /// the cash and digital-asset totals stay null. Setting either flag blanks these two totals
        /// and skips validation.
        /// </summary>
        public Form1099SData Process1099STotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SData data = new Form1099SData();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099S_TotalGrossProceedsAmt = "";
                data.e1099S_TotalBuyerRealEstateTaxAmt = "";
            }
            else
            {
                data.e1099S_TotalGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099S_TotalBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            }
            return data;
        }

        /// <summary>
        /// When either flag is set, the gross proceeds and indicators are blanked, but the buyer
        /// real estate tax is still validated, so errors can still be added. The closing date and
        /// address stay null.
        /// </summary>
        public Form1099SData Process1099SDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SData data = new Form1099SData();
            Vendor vendor = dU.getVendorInfo(companyID, current1099.VendorID);
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099S_DetailTotalGrossProceedsAmt = "";
                data.e1099S_DetailTransferorRcvdConsiderationInd = "";
                data.e1099S_DetailTransferorForeignPersonInd = "";
                data.e1099S_DetailBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            }
            else
            {

                if (current1099.Field1 != "")
                {
                    string dateCheck = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                    if (dateCheck.StartsWith("00"))
                    {
                        data.e1099S_DetailClosingDt = "";
                        ErrorUtilities errutil = new ErrorUtilities();
                        errutil.strBusinessID = companyID;
                        errutil.Error = "FORM 1099-S - " + "<strong>" + "Name of Recipient" + "</strong> <br>" + vendor.VendorName + "<br>Closing Date " + "<br>" + dateCheck.Substring(2) + "<br> " +
                            "Form not generated - Date Format is too old. Please check. This field was not reported.";
                        errorlist.Add(errutil);

                    }
                    else
                    {
                        data.e1099S_DetailClosingDt = dateCheck;
                    }
                    
                }
                data.e1099S_DetailTotalGrossProceedsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                if (current1099.Field3 + current1099.Field4 + current1099.Field5 != "")
                {
                    // As in the overload above, Field3 to Field5 are joined with commas, but unlike it
                    // the digital-asset, cash proceeds and acquired-date fields are not filled
                    // here.
                    data.e1099S_DetailAddressOrLegalDesc = current1099.Field3 + "," + current1099.Field4 + "," + current1099.Field5;
                }
                if (current1099.Field6 == "1")
                {
                    data.e1099S_DetailTransferorRcvdConsiderationInd = "X";
                }
                else
                {
                    data.e1099S_DetailTransferorRcvdConsiderationInd = "";
                }
                if (current1099.Field7 == "1")
                {
                    data.e1099S_DetailTransferorForeignPersonInd = "X";
                }
                else
                {
                    data.e1099S_DetailTransferorForeignPersonInd = "";
                }
                data.e1099S_DetailBuyerRealEstateTaxAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                
                }

            return data;
        }
    }
}
