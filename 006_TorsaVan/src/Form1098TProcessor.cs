/*
 * Turns 1098-T records loaded through DataUtilities into Form1098TData objects that hold amounts
 * and indicators as strings. Process1098T fetches a company's records for a tax year.
 * Process1098TotalGrp sums a list of records into a total group. Process1098TDetails maps one
 * record to a detail group, converting amounts through FormValidator and appending any problems to
 * the caller's error list. The overloads that take two correction flags work on a single record
 * the same way, but emit zeros when either flag is set. Each call builds a new Form1098TData, so
 * results are never shared between calls.
 */
using WELSANOR;
using System.Collections.Generic;
using System.Data;
using System.Data.Linq;
using System.Data.SqlClient;
using System.Linq;
using System.Xml.XPath;

namespace TorsaVan
{
    class Form1098TProcessor
    {
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;

        WELSANOR.MainSecurityManager amdDal;
        PublicVariables pb;
        DataUtilities dU;
        FormValidator validator;

        /// <summary>
        /// Each processor owns fresh helper instances. The methods below use dU only to load
        /// records and validator only to convert amounts.
        /// </summary>
        public Form1098TProcessor()
        {
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new WELSANOR.MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

        //get 1098T
        public List<Main1099> Process1098T(string companyID, string taxYr)
        {
            List<Main1099> main1098T = new List<Main1099>();

            // Loads the records whose form type is "1098T" for this company and year; the empty
            // list created above is simply replaced by the call's result.
            main1098T = dU.populate1099byFrmType(companyID, "1098T", taxYr);

            return main1098T;
        }

        //get total grp
        public Form1098TData Process1098TotalGrp(List<Main1099> current1099)
        {
            Form1098TData current1098T = new Form1098TData();
            // Each column is summed on its own, and text that decimal.TryParse rejects counts as 0
            // without adding any error. For example, Field1 values "100.50", "abc", "25" give
            // "125.50", and an empty list gives "0". Fields 1, 4, 5, 6 and 10 feed the five
            // totals, the same fields the detail mapping uses.
            current1098T.e1098T_TotalPaymentsReceivedQlfyExpnssAmt = current1099.Select(i => decimal.TryParse(i.Field1, out decimal value) ? value : 0M).Sum().ToString();
            current1098T.e1098T_TotalPriorYearAdjustmentsAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal value) ? value : 0M).Sum().ToString();
            current1098T.e1098T_TotalGrantsOrScholarshipsAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal value) ? value : 0M).Sum().ToString();
            current1098T.e1098T_TotalPYAdjGrantsOrScholarshipsAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal value) ? value : 0M).Sum().ToString();
            current1098T.e1098T_TotalInsReimbursementOrRefundAmt = current1099.Select(i => decimal.TryParse(i.Field10, out decimal value) ? value : 0M).Sum().ToString();

            return current1098T;
        }

        // get 1098T details
        public Form1098TData Process1098TDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1098TData running1098Data = new Form1098TData();

            // Amounts go through the validator, which may add entries to errorlist for this
            // company. The same list is passed to all four calls here and to the Field10 call
            // below, so one record can add several errors.
            running1098Data.e1098T_DetailPaymentsReceivedQlfyExpnssAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            running1098Data.e1098T_DetailPriorYearAdjustmentsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            running1098Data.e1098T_DetailGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            running1098Data.e1098T_DetailPYAdjGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

            // Indicator boxes are compared exactly and case-sensitively: only "P" gives "1", while
            // "p", blank or null give "0". Fields 8 and 9 follow the same rule with "H" and "G".
            if (current1099.Field7 == "P")
            {
                running1098Data.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "1";
            }
            else
            {
                running1098Data.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "0";

            }

            if (current1099.Field8 == "H")
            {
                running1098Data.e1098T_DetailHalfTimeStudentInd = "1";
            }
            else
            {
                running1098Data.e1098T_DetailHalfTimeStudentInd = "0";

            }

            if (current1099.Field9 == "G")
            {
                running1098Data.e1098T_DetailGraduateStudentInd = "1";
            }
            else
            {
                running1098Data.e1098T_DetailGraduateStudentInd = "0";

            }

            running1098Data.e1098T_DetailInsReimbursementOrRefundAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);

            return running1098Data;
        }

        //process correction form 1098T total group
        public Form1098TData Process1098TTotalGrp(string companyID, Main1099 current1099,
            bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            // Unlike Process1098TotalGrp, this handles a single record and reports bad amounts
            // through the validator instead of silently counting them as zero.
            Form1098TData running1098Data = new Form1098TData();

            // If the form was filed in error or sent to the wrong recipient, every total is forced
            // to "0.00". In that case the record's fields are never read, so no validation errors
            // can be added.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                running1098Data.e1098T_TotalPaymentsReceivedQlfyExpnssAmt = "0.00";
                running1098Data.e1098T_TotalPriorYearAdjustmentsAmt = "0.00";
                running1098Data.e1098T_TotalGrantsOrScholarshipsAmt = "0.00";
                running1098Data.e1098T_TotalPYAdjGrantsOrScholarshipsAmt = "0.00";
                running1098Data.e1098T_TotalInsReimbursementOrRefundAmt = "0.00";
            }
            else
            {
                // Each amount is validated in turn and may add its own error entry to the shared
                // list.
                running1098Data.e1098T_TotalPaymentsReceivedQlfyExpnssAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                running1098Data.e1098T_TotalPriorYearAdjustmentsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                running1098Data.e1098T_TotalGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                running1098Data.e1098T_TotalPYAdjGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                running1098Data.e1098T_TotalInsReimbursementOrRefundAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            }

            return running1098Data;
        }

        //process correction form 1098T
        public Form1098TData Process1098TDetails(string companyID, Main1099 current1099,
            bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1098TData running1098Data = new Form1098TData();

            // Same zeroing rule as the correction total group: the four amounts and the Field10
            // amount become "0.00", the three indicators become "0", and current1099 is not
            // touched.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                running1098Data.e1098T_DetailPaymentsReceivedQlfyExpnssAmt = "0.00";
                running1098Data.e1098T_DetailPriorYearAdjustmentsAmt = "0.00";
                running1098Data.e1098T_DetailGrantsOrScholarshipsAmt = "0.00";
                running1098Data.e1098T_DetailPYAdjGrantsOrScholarshipsAmt = "0.00";
                running1098Data.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "0";
                running1098Data.e1098T_DetailHalfTimeStudentInd = "0";
                running1098Data.e1098T_DetailGraduateStudentInd = "0";
                running1098Data.e1098T_DetailInsReimbursementOrRefundAmt = "0.00";
            }
            else
            {
                // Otherwise the mapping matches the non-correction Process1098TDetails field for
                // field, including the exact-match indicator checks.
                running1098Data.e1098T_DetailPaymentsReceivedQlfyExpnssAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                running1098Data.e1098T_DetailPriorYearAdjustmentsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                running1098Data.e1098T_DetailGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                running1098Data.e1098T_DetailPYAdjGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

                if (current1099.Field7 == "P")
                {
                    running1098Data.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "1";
                }
                else
                {
                    running1098Data.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "0";

                }

                if (current1099.Field8 == "H")
                {
                    running1098Data.e1098T_DetailHalfTimeStudentInd = "1";
                }
                else
                {
                    running1098Data.e1098T_DetailHalfTimeStudentInd = "0";

                }

                if (current1099.Field9 == "G")
                {
                    running1098Data.e1098T_DetailGraduateStudentInd = "1";
                }
                else
                {
                    running1098Data.e1098T_DetailGraduateStudentInd = "0";

                }

                running1098Data.e1098T_DetailInsReimbursementOrRefundAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            }

            return running1098Data;
        }
    }

    /// <summary>
    /// Carries one 1098-T total group or detail group. Each processor method fills only one group's
    /// fields, so the other group's fields stay null. Amounts are strings that come from the
    /// validator, from a summed decimal's ToString, or from the literal "0.00". Indicators are "1"
    /// or "0".
    /// </summary>
    class Form1098TData
    {
        //1098T data
        //1098T total amt grp
        public string e1098T_TotalPaymentsReceivedQlfyExpnssAmt;
        public string e1098T_TotalPriorYearAdjustmentsAmt;
        public string e1098T_TotalGrantsOrScholarshipsAmt;
        public string e1098T_TotalPYAdjGrantsOrScholarshipsAmt;
        public string e1098T_TotalInsReimbursementOrRefundAmt;

        //1098T detail amt grp
        public string e1098T_DetailStudentTINSolicitationInd;
        public string e1098T_DetailPaymentsReceivedQlfyExpnssAmt;
        public string e1098T_DetailPriorYearAdjustmentsAmt;
        public string e1098T_DetailGrantsOrScholarshipsAmt;
        public string e1098T_DetailPYAdjGrantsOrScholarshipsAmt;
        public string e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd;
        public string e1098T_DetailHalfTimeStudentInd;
        public string e1098T_DetailGraduateStudentInd;
        public string e1098T_DetailInsReimbursementOrRefundAmt;

    }
}
