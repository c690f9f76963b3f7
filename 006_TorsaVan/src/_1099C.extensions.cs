/*
 * Builds 1099-C values for a company and tax year. It loads entries under the form code "7780",
 * sums three amount fields across all entries into totals, and maps a single entry into detail
 * values. Validation problems are appended to a list that the caller owns. For corrected filings,
 * the overloads that take the two incorrect-filing flags return blank amounts when either flag is
 * set. Every processing method returns a new Form1099CData; the only state that passes between
 * calls is the error list handed in by ref.
 */
using System;
using System.Data;
using System.Data.Linq;
using System.Collections.Generic;
using System.Windows.Forms;
using WelsaNor;
using System.Linq;

namespace TorsaVan
{
    class Form1099CProcessor
    {
        public Form1099CData data = new Form1099CData();        
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>(); // list of all states and their state-specific boxes and values
        MainSecurityManager amdDal = new MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        /// <summary>
        /// Does the data lookups: loading entries, fetching vendor details and fetching corrected
        /// entries.
        /// </summary>
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// Converts the date field and turns each amount field into its output string, recording
        /// problems through the error list.
        /// </summary>
        FormValidator validator = new FormValidator();

        /// <summary>
        /// Returns exactly the list the lookup produces for this company, year and form code.
        /// </summary>
        public List<Main1099> Process1099C(string company_id, string taxYear)
        {
            List<Main1099> _1099Clist = new List<Main1099>();

            _1099Clist = dU.populate1099byFrmType(company_id, "7780", taxYear);
  
            return _1099Clist;
        }

        /// <summary>
        /// Parses Field2, Field3 and Field9 with decimal.TryParse, so an empty or unparseable value
        /// counts as 0 and no error is recorded. For example, Field2 values "100.50", "", "abc" and
        /// "25" give "125.50", and an empty list gives "0". Parsing and ToString both follow the
        /// current culture.
        /// </summary>
        public Form1099CData Process1099cTotalGrp(List<Main1099> _1099Clist)
        {
            Form1099CData data = new Form1099CData();

            data.e1099C_TotalDebtDischargeAmt = _1099Clist.Select(i => decimal.TryParse(i.Field2, out var em) ? em : 0).Sum().ToString();
            data.e1099C_TotalInterestAmt = _1099Clist.Select(i => decimal.TryParse(i.Field3, out var em) ? em : 0).Sum().ToString();
            data.e1099C_TotalFairMarketValueAmt = _1099Clist.Select(i => decimal.TryParse(i.Field9, out var em) ? em : 0).Sum().ToString();

            return data;
        }

        public Form1099CData Process1099CDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099CData data = new Form1099CData();
            // The vendor is fetched on every call, even though its name is used only in the date
            // error message.
            Vendor v = dU.getVendorInfo(companyID, current1099.VendorID);
           

            // Only an exact empty string skips the date; a null Field1 still reaches the
            // converter.
            if (current1099.Field1 != "") { //Identifiable Event Date
                string temp = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                // This is a substring test: any converted value containing "000" is rejected, and
                // the message quotes the converted text from its third character onward.
                if (temp.Contains("000"))
                {                   
                    data.e1099C_DetailIdentifiableEventDt = "";
                    ErrorUtilities error = new ErrorUtilities();
                    error.strBusinessID = companyID;
                    error.Error = "Invalid Box 1. Identifiable Event Date for: " + v.VendorName + ". The IRS requires a 'YYYY' format. Your entry is less than 1000: " + temp.Substring(2) + ".";
                    errorlist.Add(error);
                }
                else
                {
                    data.e1099C_DetailIdentifiableEventDt = temp;
                }                
            }

            // The error list is passed through so the validator can add its own entries for bad
            // amounts.
            data.e1099C_DetailDebtDischargeAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist); //Debit Discharge Amount
            data.e1099C_DetailInterestAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist); //Interest Amount 

            // The three parts are always joined with single spaces, and TrimEnd removes only
            // trailing spaces. "Loan", "", "" becomes "Loan", while "", "B", "" becomes " B"
            // because leading and inner gaps remain.
            data.e1099C_DetailDebtDesc = current1099.Field4 + " " + current1099.Field5 + " " + current1099.Field6; //field 4=desc 1, field5 = description 2, field6=description 3
            data.e1099C_DetailDebtDesc = data.e1099C_DetailDebtDesc.TrimEnd(' ');

            // When Field7 is empty, the event code stays null rather than "", unlike the liability
            // indicator below.
            if (current1099.Field7 != "") { //Debt Cancellation Event Code
                data.e1099C_DetailIdentifiableEventCd = current1099.Field7;
            }

            // The match is exact and case-sensitive, so "yes" or "YES" gives "".
            if (current1099.Field8 == "Yes") { //debtor was personally liable for repayment of the debt
                data.e1099C_DetailDebtorLiableDebtRepaymentInd = "X";
            } else {
                data.e1099C_DetailDebtorLiableDebtRepaymentInd = "";
            }

            data.e1099C_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist); //Fair Market Value

            return data;
        }

        /// <summary>
        /// Looks up the corrected entry by the grid row's numeric vendor id, under the same form
        /// code used for loading.
        /// </summary>
        public Main1099 Process1099CCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 _1099CorributaryEntry = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "7780");
           
            return _1099CorributaryEntry;

        }

        /// <summary>
        /// Unlike Process1099cTotalGrp, these totals come from a single entry and go through the
        /// validator instead of being summed. Either incorrect-filing flag blanks all three totals.
        /// </summary>
        public Form1099CData Process1099CTotalGrp_Corrected(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099CData data = new Form1099CData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt) {

                data.e1099C_TotalDebtDischargeAmt = "";
                data.e1099C_TotalInterestAmt = "";
                data.e1099C_TotalFairMarketValueAmt = "";

            } else {            
                data.e1099C_TotalDebtDischargeAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist); //Debit Discharge Amount
                data.e1099C_TotalInterestAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist); //Interest Amount
                data.e1099C_TotalFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist); //Fair Market Value
            }

            return data;
        }

        /// <summary>
        /// When either flag is set, only the four amount and description fields are blanked, and
        /// the date, event code and indicator stay null. Otherwise the output matches the
        /// non-corrected overload, except that here the vendor is fetched only when Field1 is
        /// non-empty.
        /// </summary>
        public Form1099CData Process1099CDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099CData data = new Form1099CData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt) {

                data.e1099C_DetailDebtDischargeAmt = "";
                data.e1099C_DetailInterestAmt = "";
                data.e1099C_DetailDebtDesc = "";
                data.e1099C_DetailFairMarketValueAmt = "";

            } else {
                if (current1099.Field1 != "") { //Identifiable Event Date
                    Vendor v = dU.getVendorInfo(companyID, current1099.VendorID);

                    string temp = validator.convertStringToDateNoTimeZoneType(current1099.Field1);
                    if (temp.Contains("000"))
                    {
                        data.e1099C_DetailIdentifiableEventDt = "";
                        ErrorUtilities error = new ErrorUtilities();
                        error.strBusinessID = companyID;
                        error.Error = "Invalid Box 1. Identifiable Event Date for: " + v.VendorName + ". The IRS requires a 'YYYY' format. Your entry is less than 1000: " + temp.Substring(2) + ".";
                        errorlist.Add(error);
                    }
                    else
                    {
                        data.e1099C_DetailIdentifiableEventDt = temp;
                    }
                }
                data.e1099C_DetailDebtDischargeAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist); //Debit Discharge Amount
                data.e1099C_DetailInterestAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist); //Interest Amount 

                data.e1099C_DetailDebtDesc = current1099.Field4 + " " + current1099.Field5 + " " + current1099.Field6; //field 4=desc 1, field5 = description 2, field6=description 3
                data.e1099C_DetailDebtDesc = data.e1099C_DetailDebtDesc.TrimEnd(' ');

                if (current1099.Field7 != "") { //Debt Cancellation Event Code
                    data.e1099C_DetailIdentifiableEventCd = current1099.Field7;
                }

                if (current1099.Field8 == "Yes") { //debtor was personally liable for repayment of the debt
                    data.e1099C_DetailDebtorLiableDebtRepaymentInd = "X";
                } else {
                    data.e1099C_DetailDebtorLiableDebtRepaymentInd = "";
                }

                data.e1099C_DetailFairMarketValueAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist); //Fair Market Value
            }

            return data;
        }


    }

}
