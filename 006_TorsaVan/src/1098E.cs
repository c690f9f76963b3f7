/*
 * Builds Form1098EData for stored "1098-E" records in the same way as the 1098 processor.
 * Process1098E loads a company's records for a tax year, the total methods compute the student
 * loan interest total, and the detail methods set the per-record amount and indicator. The
 * overloads taking incorrectFormFiled or incorrectFrmtoRcpnt write "0.00" and a blank indicator
 * when either flag is set. The others validate Field1 through Get1099AmountValue, adding problems
 * to errorlist.
 */
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Windows.Forms;

namespace TorsaVan
{
    class Form1098EProcessor
    {
        //WS Data
        public Form1098EData data = new Form1098EData();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        //Class and Method Variables
        private WelsaNor.MainSecurityManager amdDal = new WelsaNor.MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        private FormValidator validator = new FormValidator();

        /// <summary>
        /// Returns the records DataUtilities finds for form type "1098-E"; the empty list created
        /// first is discarded.
        /// </summary>
        public List<Main1099> Process1098E(string companyID, string taxYr)
        {
            List<Main1099> list1099 = new List<Main1099>();

            //creates list with criteria for company id, 1099 form type
            list1099 = dU.populate1099byFrmType(companyID, "1098-E", taxYr);

            return list1099;
        }//Process1098E

        //Total
        public Form1098EData Process1098ETotalGrp(List<Main1099> current1099)
        {
            Form1098EData toSend = new Form1098EData();
            // Only Field1 is summed, and text that decimal.TryParse rejects counts as 0 with no
            // error; for example, "250" and "" give "250".
            toSend.e1098E_TotalStudentLoanIntRcvdByLenderAmt = current1099.Select(i => decimal.TryParse(i.Field1, out decimal d) ? d : 0).Sum().ToString();

            return toSend;
        }//Process1098ETotalGrp

        //Details
        public Form1098EData Process1098EDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1098EData toSend = new Form1098EData();
            toSend.e1098E_DetailStudentLoanIntRcvdByLenderAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            // The indicator is "X" only when Field2 equals this exact text; any other value,
            // including null, gives an empty string.
            if (current1099.Field2 == "Loan Origin Fee/Capitalized Interest")
            {
                toSend.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = "X";
            }
            else
            {
                toSend.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = "";
            }
            return toSend;
        }//Process1098EDetails

        public Form1098EData Process1098ETotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1098EData toSend = new Form1098EData();
            // Either flag sets the total to "0.00" without validating Field1, so nothing is
            // logged.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                toSend.e1098E_TotalStudentLoanIntRcvdByLenderAmt = "0.00";
            }
            else
            {
                toSend.e1098E_TotalStudentLoanIntRcvdByLenderAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            }
            return toSend;
        }//Process1098ETotalGrp

        public Form1098EData Process1098EDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1098EData toSend = new Form1098EData();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                toSend.e1098E_DetailStudentLoanIntRcvdByLenderAmt = "0.00";
                toSend.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = "";
            }
            else
            {
                toSend.e1098E_DetailStudentLoanIntRcvdByLenderAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                if (current1099.Field2 == "Loan Origin Fee/Capitalized Interest")
                {
                    toSend.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = "X";
                }
                else
                {
                    toSend.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = "";
                }
            }
            return toSend;
        }//Process1098EDetails
    }

    /// <summary>
    /// Total methods set only the Total field and detail methods only the two Detail fields;
    /// anything unassigned stays null.
    /// </summary>
    class Form1098EData
    {
        //total v
        public string e1098E_TotalStudentLoanIntRcvdByLenderAmt;
        //detail V
        public string e1098E_DetailStudentLoanIntRcvdByLenderAmt;
        public string e1098E_DetailNotLoanOrigFeeOrCapInterestInd;
    }
}
