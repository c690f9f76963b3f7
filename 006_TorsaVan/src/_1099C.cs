/*
 * Turns stored Main1099 rows into 1099-C totals and detail values. Process1099C loads the rows for
 * a company and tax year, Process1099cTotalGrp sums three of their fields, and Process1099CDetails
 * maps one row's generic fields onto the detail fields, appending problems to a caller-owned error
 * list. The corrected path loads one corrected entry and builds totals and details from that
 * single row, zeroing amounts when either incorrect-filing flag is set. The mapping is Field1
 * event date, Field2 debt discharged, Field3 interest, Field4–6 description, Field7 event code,
 * Field8 liability flag and Field9 fair market value.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;

namespace TorsaVan
{
    class _1099C
    {

        // Objects
        public _1099Cdata data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        private MainSecurityManager amdDal;
        private PublicVariables pb;
        /// <summary>
        /// dU supplies the stored rows, vendor records and corrected entries.
        /// </summary>
        private DataUtilities dU;
        /// <summary>
        /// validator converts dates and amounts, and its amount calls may add errors to the list
        /// they are passed.
        /// </summary>
        private FormValidator validator;


        /// <summary>
        /// Each instance creates its own helpers, so the methods below need no setup call first.
        /// </summary>
        public _1099C()
        {
            data = new _1099Cdata();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();

        }

        /// <summary>
        /// The form type constant limits the query to 1099-C rows for the given company and year.
        /// </summary>
        public List<Main1099> Process1099C(string company_id, string taxYear)
        {
            List<Main1099> _1099clist = new List<Main1099>();
            _1099clist = dU.populate1099byFrmType(company_id, PublicVariables.FORM_TYP_1099C, taxYear);

            return _1099clist;
        }

        public _1099Cdata Process1099cTotalGrp(List<Main1099> _1099Clist)
        {

            _1099Cdata totalData = new _1099Cdata();

            // Unparsable or empty values count as zero without any error, unlike the detail path.
            // For example, Field2 values "100.50", "abc" and "" sum to "100.50". An empty list
            // gives "0.00", and decimal.TryParse follows the current culture.
            totalData.e1099C_TotalDebtDischargeAmt = _1099Clist.Select(i => { decimal result; return decimal.TryParse(i.Field2, out result) ? result : 0; }).Sum().ToString("0.00");
            totalData.e1099C_TotalInterestAmt = _1099Clist.Select(i => { decimal result; return decimal.TryParse(i.Field3, out result) ? result : 0; }).Sum().ToString("0.00");
            totalData.e1099C_TotalFairMarketValueAmt = _1099Clist.Select(i => { decimal result; return decimal.TryParse(i.Field9, out result) ? result : 0; }).Sum().ToString("0.00");

            return totalData;

        }

        /// <summary>
        /// The vendor is looked up even when Field1 is empty, although its name is needed only for
        /// the date error message.
        /// </summary>
        public _1099Cdata Process1099CDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            _1099Cdata details1099 = new _1099Cdata();
            Vendor current_vendor = dU.getVendorInfo(companyID, current1099.VendorID);

            // Populate the 1099C detail data
            if (current1099.Field1 != "")
            {
                string eEventDt = validator.convertStringToDateNoTimeZoneType(current1099.Field1);

                // The validator marks an unreadable date with a result containing "01/01/1000".
                // The field is then blanked and an error naming the vendor is logged instead of
                // sending that placeholder.
                if (eEventDt.Contains("01/01/1000"))
                {
                    details1099.e1099C_DetailIdentifiableEventDt = "";
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = companyID;
                    err.Error = "ID Event Date field for " + current_vendor.VendorName + " must be in MM/DD/YYYY format! A dummy value of " + eEventDt.Substring(2) + " was used.";
                    errorlist.Add(err);
                }
                else
                    details1099.e1099C_DetailIdentifiableEventDt = eEventDt;
            }
            // Each amount goes through the validator, which may append its own error to errorlist.
            details1099.e1099C_DetailDebtDischargeAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            details1099.e1099C_DetailInterestAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            // The three description parts are joined with single spaces. TrimEnd only removes the
            // trailing gap, so "Loan","","" gives "Loan", but "Loan","","X" keeps two spaces,
            // giving "Loan  X".
            details1099.e1099C_DetailDebtDesc = current1099.Field4 + " " + current1099.Field5 + " " + current1099.Field6;
            details1099.e1099C_DetailDebtDesc = details1099.e1099C_DetailDebtDesc.TrimEnd(' ');
            // A blank Field7 leaves the event code null rather than empty.
            if (current1099.Field7 != "")
            {
                details1099.e1099C_DetailIdentifiableEventCd = current1099.Field7;
            }
            // The string comparison is ordinal and case-sensitive, so only exact "true" yields
            // "1". "True", "yes" or null all yield "0".
            if (current1099.Field8 == "true")
            {
                details1099.e1099C_DetailDebtorLiableDebtRepaymentInd = "1";
            }
            else
            {
                details1099.e1099C_DetailDebtorLiableDebtRepaymentInd = "0";
            }
            details1099.e1099C_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);

            return details1099;

        }

        /// <summary>
        /// Fetches the single saved corrected entry for the chosen vendor, so the corrected path
        /// works on one row rather than a list.
        /// </summary>
        public Main1099 Process1099CCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 current1099 = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, PublicVariables.FORM_TYP_1099C);

            return current1099;
        }

        /// <summary>
        /// Totals here come from that one row instead of a sum. When either incorrect flag is set,
        /// all three amounts are forced to "0.00" and the validator is not called, so no amount
        /// errors are added.
        /// </summary>
        public _1099Cdata Process1099CTotalGrp_Corrected(string companyID, Main1099 current1099, bool incorrectFormFiled
            , bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            _1099Cdata totalData = new _1099Cdata();
            // Process Totals Grp
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                totalData.e1099C_TotalDebtDischargeAmt = "0.00";
                totalData.e1099C_TotalInterestAmt = "0.00";
                totalData.e1099C_TotalFairMarketValueAmt = "0.00";
            }
            else
            {
                totalData.e1099C_TotalDebtDischargeAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                totalData.e1099C_TotalInterestAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                totalData.e1099C_TotalFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            }
            return totalData;
        }

        /// <summary>
        /// This overload applies the same flag rule to the detail values. When flagged, only the
        /// amounts and a fixed description are set, and the date, event code and liability
        /// indicator stay null. When not flagged, it matches the non-corrected detail mapping.
        /// </summary>
        public _1099Cdata Process1099CDetails(string companyID, Main1099 current1099, bool incorrectFormFiled
            , bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            _1099Cdata details1099 = new _1099Cdata();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                details1099.e1099C_DetailDebtDischargeAmt = "0.00";
                details1099.e1099C_DetailInterestAmt = "0.00";
                details1099.e1099C_DetailDebtDesc = "File for Incorrect Form";
                details1099.e1099C_DetailFairMarketValueAmt = "0.00";
            }
            else
            {
                // Veryify dates are valid
                // Populate the 1099C detail data
                if (current1099.Field1 != "")
                {
                    // Here the vendor lookup happens only when a date is present, which is the
                    // only case that uses its name.
                    Vendor current_vendor = dU.getVendorInfo(companyID, current1099.VendorID);

                    string eEventDt = validator.convertStringToDateNoTimeZoneType(current1099.Field1);

                    if (eEventDt.Contains("01/01/1000"))
                    {
                        details1099.e1099C_DetailIdentifiableEventDt = "";
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = companyID;
                        err.Error = "ID Event Date field for " + current_vendor.VendorName + " must be in MM/DD/YYYY format! A dummy value of " + eEventDt.Substring(2) + " was used.";
                        errorlist.Add(err);
                    }
                    else
                        details1099.e1099C_DetailIdentifiableEventDt = eEventDt;
                }
                details1099.e1099C_DetailDebtDischargeAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                details1099.e1099C_DetailInterestAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                details1099.e1099C_DetailDebtDesc = current1099.Field4 + " " + current1099.Field5 + " " + current1099.Field6;
                details1099.e1099C_DetailDebtDesc = details1099.e1099C_DetailDebtDesc.TrimEnd(' ');
                if (current1099.Field7 != "")
                {
                    details1099.e1099C_DetailIdentifiableEventCd = current1099.Field7;
                }
                if (current1099.Field8 == "true")
                {
                    details1099.e1099C_DetailDebtorLiableDebtRepaymentInd = "1";
                }
                else
                {
                    details1099.e1099C_DetailDebtorLiableDebtRepaymentInd = "0";
                }
                details1099.e1099C_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            }

            return details1099;
        }

    }

    /// <summary>
    /// Totals and detail fields share one class, and each method fills only one group, leaving the
    /// other group null.
    /// </summary>
    class _1099Cdata
    {
        // Totals
        public string e1099C_TotalDebtDischargeAmt;
        public string e1099C_TotalInterestAmt;
        public string e1099C_TotalFairMarketValueAmt;

        // Detail
        public string e1099C_DetailIdentifiableEventDt;
        public string e1099C_DetailDebtDischargeAmt;
        public string e1099C_DetailInterestAmt;
        public string e1099C_DetailDebtDesc;
        public string e1099C_DetailDebtDesc1;
        public string e1099C_DetailDebtDesc2;
        public string e1099C_DetailDebtorLiableDebtRepaymentInd;
        public string e1099C_DetailIdentifiableEventCd;
        public string e1099C_DetailFairMarketValueAmt;

        public _1099Cdata()
        {

        }

        
    }

    /// <summary>
    /// This is the only public class in the file; it holds one vendor or employee row of correction
    /// choices and earlier recipient details.
    /// </summary>
    public class _1099CorrectedGrid
    {
        public string type1099;
        public long idVendor;
        public string vendorID;
        public string vendorName;
        public string companyId;
        public bool payroll;
        public string empID;
        public string empFName;
        public string empLName;
        public string empMInitial;
        public bool incorrectFormFiled;
        public bool incorrectFrmtoRcpnt;
        public bool sameRecipientInfo;
        public string prevTIN;
        public string prevPersonName;
        public string prevBusinessName;
        public bool soleProprietor;

        /// <summary>
        /// The defaults mean a new entry is an amount correction with unchanged recipient data.
        /// With both incorrect flags false, the corrected methods use the row's real amounts.
        /// </summary>
        public _1099CorrectedGrid()
        {
            // Initialize these booleans on creation
            incorrectFormFiled = false;
            incorrectFrmtoRcpnt = false;
            sameRecipientInfo = true;
        }
       
    }
}
