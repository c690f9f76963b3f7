/*
 * Turns stored 1098-T rows into the string values of Form1098TData. Process1098T loads a company's
 * rows for a tax year, and Process1098TotalGrp sums five amount columns across all of them. The
 * per-record methods take one row, pass its amounts through the FormValidator, which can add
 * entries to the error list passed by ref, and map three checkbox columns to indicator strings.
 * The overloads taking two bool flags handle correction records: when either flag is set they
 * ignore the row and emit zeros, otherwise they read it like the plain methods. Each call returns
 * a new Form1098TData, so totals and details are filled into separate objects.
 */
using WelsaNor;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class Form1098TProcessor
    {
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();

        private MainSecurityManager amdDal = new MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        private FormValidator validator = new FormValidator();

        /// <summary>
        /// Fetches the company's rows for the tax year under form type "_1098T". The empty list
        /// built first is replaced, so the result is whatever populate1099byFrmType returns.
        /// </summary>
        public List<Main1099> Process1098T(string companyID, string taxYr)
        {
            List<Main1099> current1099 = new List<Main1099>();
            current1099 = dU.populate1099byFrmType(companyID, "_1098T", taxYr);  
            return current1099;
        }

        /// <summary>
        /// Sums Field1, Field4, Field5, Field6 and Field10 over every row, in the order of the five
        /// Total fields. A value that decimal.TryParse rejects, including null or "abc", counts as
        /// 0 instead of failing. For Field1 values "100.50", "abc" and null, the total is "100.50",
        /// and an empty list gives "0". Parsing and ToString both use the current culture. Unlike
        /// the detail methods, nothing is reported to an error list here.
        /// </summary>
        public Form1098TData Process1098TotalGrp(List<Main1099> current1099)
        {
            Form1098TData data = new Form1098TData();

            data.e1098T_TotalPaymentsReceivedQlfyExpnssAmt = current1099.Select(i => decimal.TryParse(i.Field1, out decimal val) ? val : 0M).Sum().ToString();
            data.e1098T_TotalPriorYearAdjustmentsAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal val) ? val : 0M).Sum().ToString();
            data.e1098T_TotalGrantsOrScholarshipsAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal val) ? val : 0M).Sum().ToString();
            data.e1098T_TotalPYAdjGrantsOrScholarshipsAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal val) ? val : 0M).Sum().ToString();
            data.e1098T_TotalInsReimbursementOrRefundAmt = current1099.Select(i => decimal.TryParse(i.Field10, out decimal val) ? val : 0M).Sum().ToString();

            return data;
        }

        /// <summary>
        /// Builds the detail group for one row. Each amount goes through Get1099AmountValue with
        /// the error list by ref, so the order of these calls sets the order of any errors recorded
        /// against companyID. Field2 and Field3 are not read, and
        /// e1098T_DetailStudentTINSolicitationInd is left null.
        /// </summary>
        public Form1098TData Process1098TDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1098TData details = new Form1098TData();

            details.e1098T_DetailPaymentsReceivedQlfyExpnssAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            details.e1098T_DetailPriorYearAdjustmentsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            details.e1098T_DetailGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            details.e1098T_DetailPYAdjGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

            // A checkbox column counts as ticked only when it is exactly "X", so "x", " X" or null
            // all give "0". Field8 and Field9 below follow the same rule.
            if (current1099.Field7 == "X")
            {
                details.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "1";
            }
            else 
            {
                details.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "0"; 
            }

            if (current1099.Field8 == "X")
            {
                details.e1098T_DetailHalfTimeStudentInd = "1"; 
            }
            else 
            {
                details.e1098T_DetailHalfTimeStudentInd = "0"; 
            }

            if (current1099.Field9 == "X")
            {
                details.e1098T_DetailGraduateStudentInd = "1";
            }
            else
            {
                details.e1098T_DetailGraduateStudentInd = "0";
            }

            details.e1098T_DetailInsReimbursementOrRefundAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);

            return details;
        }         

        /// <summary>
        /// Builds the total group for a correction record from this single row rather than from a
        /// sum. If either flag is set, the five totals are the literal "0" and the validator is not
        /// called, so this row adds no errors.
        /// </summary>
        public Form1098TData Process1098TTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1098TData totalamountgrp = new Form1098TData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt) 
            {
                totalamountgrp.e1098T_TotalPaymentsReceivedQlfyExpnssAmt = "0";
                totalamountgrp.e1098T_TotalPriorYearAdjustmentsAmt = "0";                
                totalamountgrp.e1098T_TotalGrantsOrScholarshipsAmt = "0";
                totalamountgrp.e1098T_TotalPYAdjGrantsOrScholarshipsAmt = "0";                   
                totalamountgrp.e1098T_TotalInsReimbursementOrRefundAmt = "0";                 
            }
            else
            {
                totalamountgrp.e1098T_TotalPaymentsReceivedQlfyExpnssAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                totalamountgrp.e1098T_TotalPriorYearAdjustmentsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                totalamountgrp.e1098T_TotalGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                totalamountgrp.e1098T_TotalPYAdjGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);              
                totalamountgrp.e1098T_TotalInsReimbursementOrRefundAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            }

            return totalamountgrp;
        }

        /// <summary>
        /// Correction variant of the detail builder. With either flag set, every amount is "0" and
        /// the three indicators are the text "false" instead of "0" or "1". Otherwise the row is
        /// mapped exactly as in the three-argument overload.
        /// </summary>
        public Form1098TData Process1098TDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1098TData additional_details = new Form1098TData();

            if (incorrectFormFiled || incorrectFrmtoRcpnt) 
            {
                additional_details.e1098T_DetailPaymentsReceivedQlfyExpnssAmt = "0";
                additional_details.e1098T_DetailPriorYearAdjustmentsAmt = "0";
                additional_details.e1098T_DetailGrantsOrScholarshipsAmt = "0";
                additional_details.e1098T_DetailPYAdjGrantsOrScholarshipsAmt = "0";
                additional_details.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "false";
                additional_details.e1098T_DetailHalfTimeStudentInd = "false";
                additional_details.e1098T_DetailGraduateStudentInd = "false";
                additional_details.e1098T_DetailInsReimbursementOrRefundAmt = "0";                
            }
            else
            {
                additional_details.e1098T_DetailPaymentsReceivedQlfyExpnssAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                additional_details.e1098T_DetailPriorYearAdjustmentsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                additional_details.e1098T_DetailGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                additional_details.e1098T_DetailPYAdjGrantsOrScholarshipsAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

                if (current1099.Field7 == "X")
                {
                    additional_details.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "1";
                }
                else
                {
                    additional_details.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd = "0";
                }

                if (current1099.Field8 == "X")
                {
                    additional_details.e1098T_DetailHalfTimeStudentInd = "1";
                }
                else
                {
                    additional_details.e1098T_DetailHalfTimeStudentInd = "0";
                }

                if (current1099.Field9 == "X")
                {
                    additional_details.e1098T_DetailGraduateStudentInd = "1";
                }
                else
                {
                    additional_details.e1098T_DetailGraduateStudentInd = "0";
                }

                additional_details.e1098T_DetailInsReimbursementOrRefundAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);                
            }
            
            return additional_details;
        }    
    }

    /// <summary>
    /// Holds every 1098-T value as a string. The total-group methods fill the Total fields and the
    /// detail methods fill the Detail fields, and any field a method does not set stays null.
    /// </summary>
    class Form1098TData
    {
        public string e1098T_TotalPaymentsReceivedQlfyExpnssAmt;
        public string e1098T_TotalPriorYearAdjustmentsAmt;
        public string e1098T_TotalGrantsOrScholarshipsAmt;
        public string e1098T_TotalPYAdjGrantsOrScholarshipsAmt;
        public string e1098T_TotalInsReimbursementOrRefundAmt;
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
