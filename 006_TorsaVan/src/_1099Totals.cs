/*
 * Adds up the amounts of a list of 1099-MISC records box by box and writes the sums, formatted
 * with two decimals, into the MISC totals object. The same sums are copied into the state totals
 * when a state code is given. The totals are public fields kept on the instance and reset at the
 * start of each run, so after a call they still hold that run's sums. Objects for the other form
 * types are created with the instance, but only the MISC one is filled here.
 */
using System;
using System.Collections.Generic;

namespace TorsaVan
{
    class _1099Totals
    {

        /// <summary>
        /// Created with the instance and reused, so repeated calls write over the same totals
        /// objects.
        /// </summary>
        public Form1098Data data1098 = new Form1098Data();
        public Form1098EData data1098E = new Form1098EData();
        public Form1098TData data1098T = new Form1098TData();
        public Form1099AData data1099A = new Form1099AData();
        public Form1099BData data1099B = new Form1099BData();
        public Form1099CData data1099C = new Form1099CData();
        public DivFormData data1099DIV = new DivFormData();
        public Form1099IntRecord data1099INT = new Form1099IntRecord();
        public MiscFormData data1099MISC = new MiscFormData();
        public Form1099NecData data1099NEC = new Form1099NecData();
        public OidFormData data1099OID = new OidFormData();
        public Patronage1099Data data1099PATR = new Patronage1099Data();
        public Form1099QData data1099Q = new Form1099QData();
        public Form1099RData data1099R = new Form1099RData();
        public Form1099SData data1099S = new Form1099SData();
        public Form1099SAData data1099SA = new Form1099SAData();

        /// <summary>
        /// Running sums, one for each box. Process1099MISCTotal uses total1 to total12; total13 to
        /// total16 are only ever reset.
        /// </summary>
        public decimal total1;
        public decimal total2;
        public decimal total3;
        public decimal total4;
        public decimal total5;
        public decimal total6;
        public decimal total7;
        public decimal total8;
        public decimal total9;
        public decimal total10;
        public decimal total11;
        public decimal total12;
        public decimal total13;
        public decimal total14;
        public decimal total15;
        public decimal total16;

        /// <summary>
        /// state1 and state2 default to empty, which skips the state block.
        /// </summary>
        public void Process1099MISCTotal(string TaxYear, string CompId, List<Form1099MiscProcessor> list_1099,  string state1 = "", string state2 = "")
        {
            // Reset first, so that a second call on the same instance does not add onto the
            // previous list's sums.
            InitTotals();
            foreach (Form1099MiscProcessor t in list_1099)
            {
                // Each record's box value is converted to decimal and added; an empty list leaves
                // every total at 0, which is written as "0.00".
                total1 +=  Convert.ToDecimal( t.data.e1099MISC_DetailFederalIncomeTaxWithheldAmt);
                total2 +=  Convert.ToDecimal( t.data.e1099MISC_DetailRentAmt);      
                total3 +=  Convert.ToDecimal( t.data.e1099MISC_DetailRoyaltyAmt); 
	            total4 +=  Convert.ToDecimal( t.data.e1099MISC_DetailOtherIncomeAmt);       
                total5 +=  Convert.ToDecimal( t.data.e1099MISC_DetailFishingBoatProceedsAmt); 
	            total6 +=  Convert.ToDecimal( t.data.e1099MISC_DetailMedicalHealthCarePaymentsAmt);    
                total7 +=  Convert.ToDecimal( t.data.e1099MISC_DetailSubstitutePaymentsAmt);   
                total8 +=  Convert.ToDecimal( t.data.e1099MISC_DetailCropInsuranceProceedsAmt);
                total9 +=  Convert.ToDecimal( t.data.e1099MISC_DetailAttorneyGrossProceedsPaidAmt);
                total10 +=  Convert.ToDecimal( t.data.e1099MISC_DetailFishPurchasedForResaleAmt);      
                total11 +=  Convert.ToDecimal( t.data.e1099MISC_DetailSection409ADeferralsAmt);       
                total12 +=  Convert.ToDecimal( t.data.e1099MISC_DetailNonqlfyDeferredCompensationAmt) ;  
            }


            // Sums are written as text with two decimals, so 1500.5 becomes "1500.50".
            data1099MISC.e1099MISC_TotalFederalIncomeTaxWithheldAmt = total1.ToString("0.00");
            data1099MISC.e1099MISC_TotalRentAmt = total2.ToString("0.00");
            data1099MISC.e1099MISC_TotalRoyaltyAmt = total3.ToString("0.00");
            data1099MISC.e1099MISC_TotalOtherIncomeAmt = total4.ToString("0.00");
            data1099MISC.e1099MISC_TotalFishingBoatProceedsAmt = total5.ToString("0.00");
            data1099MISC.e1099MISC_TotalMedicalHealthCarePaymentsAmt = total6.ToString("0.00");
            data1099MISC.e1099MISC_TotalSubstitutePaymentsAmt = total7.ToString("0.00");
            data1099MISC.e1099MISC_TotalCropInsuranceProceedsAmt = total8.ToString("0.00");
            data1099MISC.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = total9.ToString("0.00");
            data1099MISC.e1099MISC_TotalFishPurchasedForResaleAmt = total10.ToString("0.00");
            data1099MISC.e1099MISC_TotalSection409ADeferralsAmt = total11.ToString("0.00");
            data1099MISC.e1099MISC_TotalNonqlfyDeferredCompensationAmt = total12.ToString("0.00");

            // State totals are filled only when at least one state code is given. An empty code
            // leaves its field as it was, so a value from an earlier call can remain.
            if (state1 != "" || state2 !="")
            {
                if (state1 != "")
                    data1099MISC.e1099MISC_StateTotalStateAbbreviationCd1 = state1;
                if (state2 != "")
                    data1099MISC.e1099MISC_StateTotalStateAbbreviationCd2 = state2;
                // The reported form count is the fixed text "1" and the local tax withheld is the
                // fixed "0.00"; the other state amounts repeat the federal sums.
                data1099MISC.e1099MISC_StateTotalTotalReportedRcpntFormCnt = "1";
                data1099MISC.e1099MISC_StateTotalFederalIncomeTaxWithheldAmt = total1.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalLocalTaxWithheldAmt = "0.00";
                data1099MISC.e1099MISC_StateTotalRentAmt = total2.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalRoyaltyAmt = total3.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalOtherIncomeAmt = total4.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalFishingBoatProceedsAmt = total5.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalMedicalHealthCarePaymentsAmt = total6.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalSubstitutePaymentsAmt = total7.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalCropInsuranceProceedsAmt = total8.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalAttorneyGrossProceedsPaidAmt = total9.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalFishPurchasedForResaleAmt = total10.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalSection409ADeferralsAmt = total11.ToString("0.00");
                data1099MISC.e1099MISC_StateTotalNonqlfyDeferredCompensationAmt = total12.ToString("0.00");
            }
        }
        
        /// <summary>
        /// Sets all sixteen totals to zero, including the four that the MISC run never adds to.
        /// </summary>
        private void InitTotals()
        {
            total1 = 0;
            total2 = 0;
            total3 = 0;
            total4 = 0;
            total5 = 0;
            total6 = 0;
            total7 = 0;
            total8 = 0;
            total9 = 0;
            total10 = 0;
            total11 = 0;
            total12 = 0;
            total13 = 0;
            total14 = 0;
            total15 = 0;
            total16 = 0;
        }
    }
}
