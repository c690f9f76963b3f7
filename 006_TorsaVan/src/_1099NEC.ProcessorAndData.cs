/*
 * Turns 1099-NEC rows (Main1099) into Form1099NecData string fields. Field2 maps to nonemployee
 * compensation, Field3 to federal withholding and Field4 to excess parachute payments, while
 * Field1 and Field11 hold "X" flags for the second TIN notice and the direct sale indicator. The
 * list overload of Process1099NECTotalGrp sums the amounts with decimal parsing and does not
 * report errors. Each other method passes the amounts through validator.Get1099AmountValue with
 * the caller's errorlist. The overloads that take incorrectFormFiled and incorrectFrmtoRcpnt write
 * "0" to every field when either flag is true.
 */
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Xml.Linq;
using WelsaNor;
namespace TorsaVan
{
    /// <summary>
    /// Each method returns a new Form1099NecData and fills only the Total fields or only the Detail
    /// fields, so the caller has to combine the results.
    /// </summary>
    class Form1099NecProcessor
    {
        // data => 1099-INT
        public Form1099IntRecord data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;
     
        private MainSecurityManager amdDal;
        private PublicVariables pb;
        /// <summary>
        /// dU loads the rows that Process1099NEC returns.
        /// </summary>
        private DataUtilities dU;
        /// <summary>
        /// validator converts every single-record amount, and it receives errorlist by reference so
        /// that its calls can add entries.
        /// </summary>
        private FormValidator validator;

        public Form1099NecProcessor()
        {
            data = new Form1099IntRecord();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

        /// <summary>
        /// Delegates to dU with the form type fixed to "1099-NEC"; company_id, taxYear and
        /// dontIncludeUnder are passed through unchanged.
        /// </summary>
        public List<Main1099> Process1099NEC(string company_id, string taxYear, bool dontIncludeUnder)
        {
            List<Main1099> fromTable = new List<Main1099>();
            fromTable = dU.populate1099byFrmType(company_id, "1099-NEC", taxYear, dontIncludeUnder);
            return fromTable;
        }
        /// <summary>
        /// Each amount is summed on its own over the whole list; an empty list gives "0" for all
        /// three totals.
        /// </summary>
        public Form1099NecData Process1099NECTotalGrp(List<Main1099> _1099List)
        {
            Form1099NecData RETURN = new Form1099NecData();

            // A value that fails TryParse counts as 0, so Field3 values "100.50", "" and "abc"
            // total "100.50"; a sum beyond the decimal range throws OverflowException.
            RETURN.e1099NEC_TotalFederalIncomeTaxWithheldAmt = _1099List.Select(i => decimal.TryParse(i.Field3, out decimal field3) ? field3 : 0m).Sum().ToString();
            RETURN.e1099NEC_TotalNonemployeeCompensationAmt = _1099List.Select(i => decimal.TryParse(i.Field2, out decimal field2) ? field2 : 0m).Sum().ToString();
            RETURN.e1099NEC_TotalExcessParachutePaymentAmt = _1099List.Select(i => decimal.TryParse(i.Field4, out decimal field4) ? field4 : 0m).Sum().ToString();

            return RETURN;
        }

        /// <summary>
        /// Only an exact, case-sensitive "X" sets an indicator to "1", so "x", null or any other
        /// text gives "0".
        /// </summary>
        public Form1099NecData Process1099NECDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099NecData RETURN = new Form1099NecData();
            if (current1099.Field1 == "X")
            {
                RETURN.e1099NEC_DetailSecondTINNoticeInd = "1"; // SecondTINNoticeInd 
            }
            else
            {
                RETURN.e1099NEC_DetailSecondTINNoticeInd = "0";
            }

            if (current1099.Field11 == "X")
            {
                RETURN.e1099NEC_DetailDirectSaleAboveThresholdInd = "1"; // DirectSaleAboveThresholdInd 
            }
            else
            {
                RETURN.e1099NEC_DetailDirectSaleAboveThresholdInd = "0";
            }

            // The amounts are converted in the order Field2, Field4, Field3, which fixes the order
            // of any entries the validator adds to errorlist.
            RETURN.e1099NEC_DetailNonemployeeCompensationAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            RETURN.e1099NEC_DetailExcessParachutePaymentAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            RETURN.e1099NEC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);

            return RETURN;
        }

        /// <summary>
        /// Converts one record's amounts into the Total fields instead of summing a list, so a
        /// caller building totals from it has to add the results itself.
        /// </summary>
        public Form1099NecData Process1099NECTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099NecData RETURN = new Form1099NecData();
            // With either flag set, the validator is never called, so a zeroed record adds nothing
            // to errorlist.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                RETURN.e1099NEC_TotalFederalIncomeTaxWithheldAmt = "0";
                RETURN.e1099NEC_TotalNonemployeeCompensationAmt = "0";
                RETURN.e1099NEC_TotalExcessParachutePaymentAmt = "0";
            }
            else
            {
                RETURN.e1099NEC_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                RETURN.e1099NEC_TotalNonemployeeCompensationAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                RETURN.e1099NEC_TotalExcessParachutePaymentAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            }
            return RETURN;
        }

        /// <summary>
        /// Uses the same mapping as the shorter Process1099NECDetails overload, with the same
        /// zeroing rule as the flagged Process1099NECTotalGrp overload.
        /// </summary>
        public Form1099NecData Process1099NECDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099NecData RETURN = new Form1099NecData();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                /*
                 * It has been made known to Transmitter that the recipient of the form is incorrect. Therefore,
                 * all data is going to be zeroed out and then filed.
                 */
                RETURN.e1099NEC_DetailSecondTINNoticeInd = "0";
                RETURN.e1099NEC_DetailDirectSaleAboveThresholdInd = "0"; // DirectSaleAboveThresholdInd 
                RETURN.e1099NEC_DetailNonemployeeCompensationAmt = "0";
                RETURN.e1099NEC_DetailExcessParachutePaymentAmt = "0";
                RETURN.e1099NEC_DetailFederalIncomeTaxWithheldAmt = "0";
            }
            else
            {
                if (current1099.Field1 == "X")
                {
                    RETURN.e1099NEC_DetailSecondTINNoticeInd = "1"; // SecondTINNoticeInd 
                }
                else
                {
                    RETURN.e1099NEC_DetailSecondTINNoticeInd = "0";
                }

                if (current1099.Field11 == "X")
                {
                    RETURN.e1099NEC_DetailDirectSaleAboveThresholdInd = "1"; // DirectSaleAboveThresholdInd 
                }
                else
                {
                    RETURN.e1099NEC_DetailDirectSaleAboveThresholdInd = "0";
                }

                RETURN.e1099NEC_DetailNonemployeeCompensationAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                RETURN.e1099NEC_DetailExcessParachutePaymentAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                RETURN.e1099NEC_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            }
            return RETURN;
        }
    }

    /// <summary>
    /// The Total and Detail fields are filled by the processor above; the StateTotal fields are not
    /// set by any method in this file, so they stay null unless other code fills them.
    /// </summary>
    class Form1099NecData
    {
        public string e1099NEC_TotalFederalIncomeTaxWithheldAmt;
        public string e1099NEC_TotalNonemployeeCompensationAmt;
        public string e1099NEC_TotalExcessParachutePaymentAmt;

        public string e1099NEC_DetailSecondTINNoticeInd;
        public string e1099NEC_DetailNonemployeeCompensationAmt;
        public string e1099NEC_DetailDirectSaleAboveThresholdInd;
        public string e1099NEC_DetailExcessParachutePaymentAmt;
        public string e1099NEC_DetailFederalIncomeTaxWithheldAmt;

        /// <summary>
        /// Unlike the MISC class, the NEC data has a single state abbreviation field and a separate
        /// state tax withheld amount.
        /// </summary>
        public string e1099NEC_StateTotalStateAbbreviationCd;
        public string e1099NEC_StateTotalTotalReportedRcpntFormCnt;
        public string e1099NEC_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099NEC_StateTotalStateTaxWithheldAmt;
        public string e1099NEC_StateTotalLocalTaxWithheldAmt;
        public string e1099NEC_StateTotalNonemployeeCompensationAmt;
        public string e1099NEC_StateTotalExcessParachutePaymentAmt;

    }
}
