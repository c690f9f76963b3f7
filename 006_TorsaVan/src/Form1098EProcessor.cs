/*
 * Builds Form1098EData values for one company, either over a list of rows or from a single row.
 * Process1098E loads the rows of one fixed, looked-up form type for a company and tax year. The
 * list overload of Process1098ETotalGrp sums Field1 itself. Every other mapping sends Field1
 * through the validator together with the caller's error list. The overloads that take the two
 * incorrect-form flags write fixed looked-up values whenever either flag is set, and then never
 * read the row.
 */
using System.Collections.Generic;
using System.Linq;
using WELSANOR;
using System.Runtime.CompilerServices;
using StringResources;

namespace TorsaVan
{
    class Form1098EProcessor
    {
        public Form1098EData data;
        public Form1099GenericData genData;
        public List<Form1099StateData> state_list;
        private MainSecurityManager amdDal;
        private PublicVariables pb;
        private DataUtilities dU;
        private Form1099Validator validator;
        /// <summary>
        /// Each processor creates its own new helper instances and starts with an empty state_list.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098EProcessor()
        {
            data = new Form1098EData();
            genData = new Form1099GenericData();
            state_list = new List<Form1099StateData>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new Form1099Validator();
        }
        /// <summary>
        /// Delegates to populate1099byFrmType with a fixed looked-up form type, so only rows of
        /// that type for the given company and tax year are returned; the list created first is
        /// replaced by that result.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public List<Main1099> Process1098E(string companyID, string taxYr)
        {
            List<Main1099> main1099_list_1098E = new List<Main1099>();

            main1099_list_1098E = dU.populate1099byFrmType(companyID, StringLookup.eHJNYN113(6228), taxYr);

            return main1099_list_1098E;
        }
        /// <summary>
        /// Adds up Field1 across all rows, and each value that decimal.TryParse cannot read, null
        /// included, counts as 0. For example, rows holding 10.50, abc and 4 give 14.50 before
        /// formatting with the looked-up format string. An empty list yields 0, and parsing follows
        /// the current culture.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098EData Process1098ETotalGrp(List<Main1099> current1099)
        {
            Form1098EData data = new Form1098EData();

            data.e1098E_TotalStudentLoanIntRcvdByLenderAmt = current1099.Select(i => decimal.TryParse(i.Field1, out var field) ? field : 0).Sum().ToString(StringLookup.eHJNYN113(6244));

            return data;
        }
        /// <summary>
        /// Maps one row. The amount comes from the validator, which gets the shared error list by
        /// reference. The indicator is chosen by an exact match of Field2 against a looked-up
        /// value, so null or any other text takes the second value.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098EData Process1098EDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1098EData data = new Form1098EData();
            data.e1098E_DetailStudentLoanIntRcvdByLenderAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            if (current1099.Field2 == StringLookup.eHJNYN113(6252))
            {
                data.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = StringLookup.eHJNYN113(6258);
            }
            else
            {
                data.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = StringLookup.eHJNYN113(6264);
            }
            return data;
        }
        /// <summary>
        /// Single-row total. When either flag is set, the amount is a fixed looked-up value and
        /// Field1 is neither read nor validated. Otherwise the total is just this row's validated
        /// Field1, not a sum.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098EData Process1098ETotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1098EData data = new Form1098EData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1098E_TotalStudentLoanIntRcvdByLenderAmt = StringLookup.eHJNYN113(6270);
            }
            else
            {
                data.e1098E_TotalStudentLoanIntRcvdByLenderAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            }
            return data;
        }
        /// <summary>
        /// Same mapping as the three-argument Process1098EDetails, except that either flag replaces
        /// both fields with fixed looked-up values and skips validation entirely.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Form1098EData Process1098EDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref System.Collections.Generic.List<ErrorUtilities> errorlist)
        {
            Form1098EData data = new Form1098EData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1098E_DetailStudentLoanIntRcvdByLenderAmt = StringLookup.eHJNYN113(6276);
                data.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = StringLookup.eHJNYN113(6282);
            }
            else
            {
                data.e1098E_DetailStudentLoanIntRcvdByLenderAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                if (current1099.Field2 == StringLookup.eHJNYN113(6288))
                {
                    data.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = StringLookup.eHJNYN113(6294);
                }
                else
                {
                    data.e1098E_DetailNotLoanOrigFeeOrCapInterestInd = StringLookup.eHJNYN113(6300);
                }
            }
            return data;
        }
    }
    /// <summary>
    /// Plain holder whose fields stay null unless one of the methods above sets them.
    /// </summary>
    class Form1098EData
    {
        public string e1098E_TotalStudentLoanIntRcvdByLenderAmt;
        public string e1098E_DetailStudentLoanIntRcvdByLenderAmt;
        public string e1098E_DetailNotLoanOrigFeeOrCapInterestInd;
    }
}
