/*
 * Turns Main1099 rows of form type "1099SA" into Form1099SAData objects. Process1099SA loads the
 * rows for one company and tax year through DataUtilities. Totals are built either by summing a
 * whole list or from a single record, and detail values are built per record. Per-record amounts
 * pass through the shared Form1099Validator along with the caller's error list. The overloads that
 * take incorrectFormFiled and incorrectFrmtoRcpnt zero or blank their output when either flag is
 * set.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;

namespace TorsaVan
{
    class Form1099SAProcessor
    {
        /// <summary>
        /// Each method declares its own local variable named data, so none of them fills or returns
        /// this field.
        /// </summary>
        public Form1099SData data = new Form1099SData();
        public Form1099GenericData genData = new Form1099GenericData();
        public List<Form1099StateData> state_list = new List<Form1099StateData>();
        WELSANOR.MainSecurityManager amdDal = new WELSANOR.MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// Shared by every detail and single-record total method; each amount goes through
        /// Get1099AmountValue with the company ID and the caller's error list.
        /// </summary>
        Form1099Validator validator = new Form1099Validator();
        /***
 * Process All 1099 SA Forms 
 * ***/
        public List<Main1099> Process1099SA(String companyID, String taxYr)
        {
            List<Main1099> all1099SA = new List<Main1099>();
            // The list created above is replaced by the one DataUtilities returns, so the result
            // is exactly what that call yields for the 1099SA form type.
            all1099SA = dU.populate1099byFrmType(companyID, "1099SA", taxYr);

            return all1099SA;
        }

        /***
        * Process the Total Group level data
        * ***/
        public Form1099SAData Process1099SATotalGrp(List<Main1099> current1099)
        {
            // Field1, Field2 and Field4 feed gross distribution, excess contributions earnings and
            // FMV on date of death; Field3 carries the distribution code and is not summed.
            Form1099SAData data = new Form1099SAData();
            // Unparseable or null text counts as 0 instead of throwing. For example, Field1 values
            // "12.50", "abc" and "7" sum to 19.50, which is stored as "19.50"; an empty list gives
            // "0".
            data.e1099SA_TotalGrossDistributionAmt = current1099.Select(i => { decimal x; return decimal.TryParse(i.Field1, out x) ? x : 0M; }).Sum().ToString();
            data.e1099SA_TotalExcessContributionsEarningsAmt = current1099.Select(i => { decimal x; return decimal.TryParse(i.Field2, out x) ? x : 0M; }).Sum().ToString();
            data.e1099SA_TotalFMVOnDateOfDeathAmt = current1099.Select(i => { decimal x; return decimal.TryParse(i.Field4, out x) ? x : 0M; }).Sum().ToString();


            return data;
        }

        /***
* Process the Detail level data
* ***/
        public Form1099SAData Process1099SADetails(String companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099SAData data = new Form1099SAData();
            // errorlist is passed by reference to each amount call, so the validator may extend or
            // replace the caller's list; the calls run in the order Field1, Field2, Field4.
            data.e1099SA_DetailGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            data.e1099SA_DetailExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            // A null Field3 also passes this test and is copied. Only an empty string leaves the
            // distribution code at its default of null.
            if (current1099.Field3 != "") {
                data.e1099SA_DetailForm1099SADistributionCd = current1099.Field3;
            }
            data.e1099SA_DetailFMVOnDateOfDeathAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            // The match is exact and case-sensitive: "y", " Y" or null all give an empty
            // indicator, and only "Y" gives "X".
            if (current1099.Field5 == "Y")
            {
                data.e1099SA_DetailHSAInd = "X";
            }
            else { data.e1099SA_DetailHSAInd = String.Empty; }
            if (current1099.Field6 == "Y")
            {
                data.e1099SA_DetailArcherMSAInd = "X";
            }
            else { data.e1099SA_DetailArcherMSAInd = String.Empty; }
            if (current1099.Field7 == "Y")
            {
                data.e1099SA_DetailMAMSAInd = "X";
            }
            else { data.e1099SA_DetailMAMSAInd = String.Empty; }
            return data;
        }

        /// <summary>
        /// Builds the totals from one record rather than a list. If either flag is set, all three
        /// amounts are "0"; otherwise each is the validator's value for Field1, Field2 or Field4,
        /// the same fields the list overload sums.
        /// </summary>
        public Form1099SAData Process1099SATotalGrp(String companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SAData data = new Form1099SAData();
            // On this path neither the validator nor errorlist is touched, so no errors are
            // recorded for a record flagged as an incorrect filing.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {                
                data.e1099SA_TotalGrossDistributionAmt = "0";
                data.e1099SA_TotalExcessContributionsEarningsAmt = "0";
                data.e1099SA_TotalFMVOnDateOfDeathAmt = "0";
            }
            else
            {
               data.e1099SA_TotalGrossDistributionAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
               data.e1099SA_TotalExcessContributionsEarningsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
               data.e1099SA_TotalFMVOnDateOfDeathAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            }
            return data;
        }
       

        /***
*  Recipent Data
* ***/
        public Form1099SAData Process1099SADetails(String companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099SAData data = new Form1099SAData();           
            // If either flag is set, the three amounts and three indicators become "" and the
            // distribution code stays null; otherwise every value matches the overload without
            // flags, field for field.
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
                data.e1099SA_DetailFMVOnDateOfDeathAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                if (current1099.Field5 == "Y")
                {
                    data.e1099SA_DetailHSAInd = "X";
                }
                else { data.e1099SA_DetailHSAInd = String.Empty; }
                if (current1099.Field6 == "Y")
                {
                    data.e1099SA_DetailArcherMSAInd = "X";
                }
                else { data.e1099SA_DetailArcherMSAInd = String.Empty; }
                if (current1099.Field7 == "Y")
                {
                    data.e1099SA_DetailMAMSAInd = "X";
                }
                else { data.e1099SA_DetailMAMSAInd = String.Empty; }
            }
          
            return data;
        }
    }
}
