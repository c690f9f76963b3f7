/*
 * Builds Form 1099-SA output from stored 1099 records. Process1099SA loads the company's records
 * of that form type for a tax year. Each record's generic Field1 to Field7 columns are then mapped
 * into totals, either by summing across the list or by validating one record, or into
 * per-recipient details. Amounts go through FormValidator.Get1099AmountValue, which receives the
 * shared error list by ref, so errors from every call collect in the caller's list. The overloads
 * that take the two incorrect-filing flags blank the amounts instead when either flag is set.
 */
using System.Linq;
using System.Collections.Generic;
using WelsaNor;

namespace TorsaVan
{
    class Form1099SAProcessor
    {
        /// <summary>
        /// Declared with the 1099-S data type; the methods below build and return their own local
        /// Form1099SAData instead of using this field.
        /// </summary>
        public Form1099SData data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        private MainSecurityManager amdDal;
        private PublicVariables pb;
        private DataUtilities dU;
        private FormValidator validator;

        /// <summary>
        /// Creates every collaborator up front, so any method can be called right after
        /// construction with no further setup.
        /// </summary>
        public Form1099SAProcessor()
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
        /// The 1099-SA form type number is looked up from the enum and passed with the company and
        /// year; the empty list made first is replaced by the query result.
        /// </summary>
        public List<Main1099> Process1099SA(string companyID, string taxYr)
        {
            List<Main1099> list1099 = new List<Main1099>();
            list1099 = dU.populate1099byFrmType(companyID, netEFileEle.get1099FormTypeNumber(netEFileEle.form_1099_type.eform1099SA), taxYr);
            return list1099;
        }


        /// <summary>
        /// Sums Field1 (gross distribution), Field2 (excess contributions earnings) and Field4
        /// (fair market value at death) over all records. Text that decimal.TryParse rejects counts
        /// as 0, so Field1 values "100.50", "abc" and "" give a total of "100.50", and an empty
        /// list gives "0". Unlike the single-record overload, this logs no errors.
        /// </summary>
        public Form1099SAData Process1099SATotalGrp(List<Main1099> current1099)
        {
            Form1099SAData data = new Form1099SAData();
            data.e1099SA_TotalGrossDistributionAmt = current1099.Select(i => (decimal.TryParse(i.Field1, out decimal gross) ? gross : 0)).Sum().ToString();
            data.e1099SA_TotalExcessContributionsEarningsAmt = current1099.Select(i => (decimal.TryParse(i.Field2, out decimal excssContEarn) ? excssContEarn : 0)).Sum().ToString();
            data.e1099SA_TotalFMVOnDateOfDeathAmt = current1099.Select(i => (decimal.TryParse(i.Field4, out decimal fmvod) ? fmvod : 0)).Sum().ToString();
            return data;
        }
        public Form1099SAData Process1099SADetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099SAData data = new Form1099SAData();
            data.e1099SA_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1,companyID, ref errorlist);
            data.e1099SA_DetailExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field2,companyID, ref errorlist);
            // The distribution code is copied only when Field3 is not the empty string; otherwise
            // the field stays null.
            if (current1099.Field3 != "")
            { 
                data.e1099SA_DetailForm1099SADistributionCd = current1099.Field3; 
            }
            data.e1099SA_DetailFMVOnDateOfDeathAmt =  validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

            // Each of Field5 to Field7 becomes "X" only when it is exactly "1"; any other value,
            // including null or "true", gives an empty string.
            if(current1099.Field5=="1")
            {
                data.e1099SA_DetailHSAInd = "X";
            }
            else
            {
                data.e1099SA_DetailHSAInd = "";
            }

            if (current1099.Field6 == "1")
            {
                data.e1099SA_DetailArcherMSAInd =  "X";
            }
            else
            {
                data.e1099SA_DetailArcherMSAInd = "";
            }
            if (current1099.Field7 == "1")
            {
                data.e1099SA_DetailMAMSAInd = "X";
            }
            else
            {
                data.e1099SA_DetailMAMSAInd = "";
            }
            return data;
        }
        /// <summary>
        /// Per-record totals. When either incorrect-filing flag is set, all three amounts are
        /// blanked and the validator is not called, so no errors can be added for this record.
        /// </summary>
        public Form1099SAData Process1099SATotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SAData data = new Form1099SAData();
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099SA_TotalGrossDistributionAmt = "";
                data.e1099SA_TotalExcessContributionsEarningsAmt = "";
                data.e1099SA_TotalFMVOnDateOfDeathAmt = "";
            }
            else
            {          
                data.e1099SA_TotalGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099SA_TotalExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                data.e1099SA_TotalFMVOnDateOfDeathAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            }
            return data;
        }

        /// <summary>
        /// Same mapping as the three-argument Process1099SADetails. When either flag is set, the
        /// amounts and indicators become empty strings without validation, and the distribution
        /// code is left null.
        /// </summary>
        public Form1099SAData Process1099SADetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SAData data = new Form1099SAData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                data.e1099SA_DetailGrossDistributionAmt = "";
                data.e1099SA_DetailExcessContributionsEarningsAmt = "";
                data.e1099SA_DetailFMVOnDateOfDeathAmt = "";
                data.e1099SA_DetailHSAInd = "";
                data.e1099SA_DetailArcherMSAInd = "";
                data.e1099SA_DetailMAMSAInd = "";
            }
            else
            {
                data.e1099SA_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                data.e1099SA_DetailExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                if (current1099.Field3 != "")
                {
                    data.e1099SA_DetailForm1099SADistributionCd = current1099.Field3;
                }
                data.e1099SA_DetailFMVOnDateOfDeathAmt =  validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);

                if (current1099.Field5 == "1")
                {
                    data.e1099SA_DetailHSAInd = "X";
                }
                else
                {
                    data.e1099SA_DetailHSAInd = "";
                }

                if (current1099.Field6 == "1")
                {
                    data.e1099SA_DetailArcherMSAInd = "X";
                }
                else
                {
                    data.e1099SA_DetailArcherMSAInd = "";
                }
                if (current1099.Field7 == "1")
                {
                    data.e1099SA_DetailMAMSAInd = "X";
                }
                else
                {
                    data.e1099SA_DetailMAMSAInd = "";
                }
            }

            return data;
        }
    }
}
