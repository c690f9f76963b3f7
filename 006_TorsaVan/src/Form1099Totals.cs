/*
 * Holds one data object per 1098 and 1099 form type, plus sixteen shared decimal accumulators used
 * to build total-group values. The constructor creates every form object, so a totals method can
 * write into its target directly. Process1099MISCTotal resets the accumulators through InitTotals,
 * adds up twelve detail amounts across the given records, and writes each sum as a string into
 * data1099MISC. Because the accumulators are instance fields, every summing pass must start with a
 * reset.
 */
using System;
using System.Collections.Generic;

namespace TorsaVan
{
    class Form1099Totals
    {
        public Form1098Data data1098;
        public Form1098EData data1098E;
        public Form1098TData data1098T;
        public Form1099AData data1099A;
        public _1099Bdata data1099B;
        public _1099Cdata data1099C;
        public DivFormData data1099DIV;
        public Form1099IntRecord data1099INT;
        public _1099MISCdata data1099MISC;
        public _1099NECdata data1099NEC;
        public _1099OIDdata data1099OID;
        public _1099PATRdata data1099PATR;
        public Form1099QData data1099Q;
        public Form1099RRecord data1099R;
        public Form1099SData data1099S;
        public Form1099SAData data1099SA;

        /// <summary>
        /// Process1099MISCTotal fills total1 to total12, in the order its loop lists the MISC
        /// amounts; InitTotals also zeroes total13 to total16.
        /// </summary>
        public decimal total1 = 0;
        public decimal total2 = 0;
        public decimal total3 = 0;
        public decimal total4 = 0;
        public decimal total5 = 0;
        public decimal total6 = 0;
        public decimal total7 = 0;
        public decimal total8 = 0;
        public decimal total9 = 0;
        public decimal total10 = 0;
        public decimal total11 = 0;
        public decimal total12 = 0;
        public decimal total13 = 0;
        public decimal total14 = 0;
        public decimal total15 = 0;
        public decimal total16 = 0;

        #region 1099 MISC Total Fields
        public void Process1099MISCTotal(String TaxYear, String CompId, List<Form1099Misc> list_1099, String state1 = "", String state2 = "")
        {
            // Resetting first stops a repeat call, or a call made after another form's totals,
            // from adding onto sums left in the shared fields.
            InitTotals();
            foreach (Form1099Misc data in list_1099)
            {
                // Convert.ToDecimal turns a null amount into 0 but throws FormatException on empty
                // or non-numeric text, so each detail amount must already be numeric or null. For
                // example, rent values "100.00" and "50" give total2 = 150.00.
                total1 += Convert.ToDecimal(data.data.e1099MISC_DetailFederalIncomeTaxWithheldAmt);
                total2 += Convert.ToDecimal(data.data.e1099MISC_DetailRentAmt);
                total3 += Convert.ToDecimal(data.data.e1099MISC_DetailRoyaltyAmt);
                total4 += Convert.ToDecimal(data.data.e1099MISC_DetailOtherIncomeAmt);
                total5 += Convert.ToDecimal(data.data.e1099MISC_DetailFishingBoatProceedsAmt);
                total6 += Convert.ToDecimal(data.data.e1099MISC_DetailMedicalHealthCarePaymentsAmt);
                total7 += Convert.ToDecimal(data.data.e1099MISC_DetailSubstitutePaymentsAmt);
                total8 += Convert.ToDecimal(data.data.e1099MISC_DetailCropInsuranceProceedsAmt);
                total9 += Convert.ToDecimal(data.data.e1099MISC_DetailAttorneyGrossProceedsPaidAmt);
                total10 += Convert.ToDecimal(data.data.e1099MISC_DetailFishPurchasedForResaleAmt);
                total11 += Convert.ToDecimal(data.data.e1099MISC_DetailSection409ADeferralsAmt);
                total12 += Convert.ToDecimal(data.data.e1099MISC_DetailNonqlfyDeferredCompensationAmt);
            }

            // Each sum is written back as a decimal string that keeps the largest scale seen, so
            // 150.00 becomes "150.00", and an empty list gives "0" for every total.
            data1099MISC.e1099MISC_TotalFederalIncomeTaxWithheldAmt = total1.ToString();
            data1099MISC.e1099MISC_TotalRentAmt = total2.ToString();
            data1099MISC.e1099MISC_TotalRoyaltyAmt = total3.ToString();
            data1099MISC.e1099MISC_TotalOtherIncomeAmt = total4.ToString();
            data1099MISC.e1099MISC_TotalFishingBoatProceedsAmt = total5.ToString();
            data1099MISC.e1099MISC_TotalMedicalHealthCarePaymentsAmt = total6.ToString();
            data1099MISC.e1099MISC_TotalSubstitutePaymentsAmt = total7.ToString();
            data1099MISC.e1099MISC_TotalCropInsuranceProceedsAmt = total8.ToString();
            data1099MISC.e1099MISC_TotalAttorneyGrossProceedsPaidAmt = total9.ToString();
            data1099MISC.e1099MISC_TotalFishPurchasedForResaleAmt = total10.ToString();
            data1099MISC.e1099MISC_TotalSection409ADeferralsAmt = total11.ToString();
            data1099MISC.e1099MISC_TotalNonqlfyDeferredCompensationAmt = total12.ToString();            
        }       

        /// <summary>
        /// Sets all sixteen accumulators to zero; each summing pass calls this before it starts
        /// adding.
        /// </summary>
        private void InitTotals()
        {
            //more total variables were added, placing these variables within the method
            // so that it's easier to add them rather than changing the declaration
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
        #endregion
        /// <summary>
        /// Creating every form object here is what lets Process1099MISCTotal assign to the
        /// data1099MISC fields without any setup.
        /// </summary>
        public Form1099Totals()
        {
            data1098 = new Form1098Data();
            data1098E = new Form1098EData();
            data1098T = new Form1098TData();
            data1099A = new Form1099AData();
            data1099B = new _1099Bdata();
            data1099C = new _1099Cdata();
            data1099DIV = new DivFormData();
            data1099INT = new Form1099IntRecord();
            data1099MISC = new _1099MISCdata();
            data1099NEC = new _1099NECdata();
            data1099OID = new _1099OIDdata();
            data1099PATR = new _1099PATRdata();
            data1099Q = new Form1099QData();
            data1099R = new Form1099RRecord();
            data1099S = new Form1099SData();
            data1099SA = new Form1099SAData();
        }
    }
}
