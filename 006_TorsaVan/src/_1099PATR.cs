/*
 * Turns stored PATR rows into the strings filed for Form 1099-PATR. Process1099PATR loads a
 * company's rows for a tax year and remembers both keys. Process1099PATRTotalGrp sums the rows
 * into one totals object, and Process1099PATRDetails maps a single row into a detail object. Each
 * amount comes from a fixed numbered Field on Main1099, the same slot in totals and details, so
 * remapping a field means changing both methods. Detail amounts pass through the validator, whose
 * findings collect in errorlist across calls on this instance.
 */
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class _1099PATR
    {
        /// <summary>
        /// Both keys stay empty until Process1099PATR runs and stores them.
        /// </summary>
        private string tax_Year = "";
        private string companyID = "";
        public _1099PATRdata data = new _1099PATRdata();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        /// <summary>
        /// This list is passed by reference to the validator for every detail amount, so findings
        /// from all rows handled by one instance pile up here.
        /// </summary>
        public List<ErrorUtilities> errorlist = new List<ErrorUtilities>();
        private WELSANOR.MainSecurityManager amdDal = new WELSANOR.MainSecurityManager();
        private PublicVariables pb = new PublicVariables();
        private DataUtilities dU = new DataUtilities();
        private FormValidator validator = new FormValidator();

        public List<Main1099> Process1099PATR(string company_ID, string taxYr)
        {
            // The empty list made here is replaced by the data layer's result.
            List<Main1099> currentList = new List<Main1099>();
            tax_Year = taxYr;
            companyID = company_ID;

            // Get main 1099 table
            currentList = dU.populate1099byFrmType(company_ID, "PATR", taxYr);

            return currentList;
        }

        /// <summary>
        /// Sums each amount column over all given rows. Text that fails decimal.TryParse counts as
        /// 0, so an empty list or an all-blank column gives "0". Sum keeps decimal scale: "10.50",
        /// "abc" and "2" give 12.50, written as "12.50". Unlike the detail path, bad values are not
        /// reported anywhere.
        /// </summary>
        public _1099PATRdata Process1099PATRTotalGrp(List<Main1099> current1099)
        {
            _1099PATRdata totalData = new _1099PATRdata();
            
            // Calculate total Federal Income Tax Withheld Amount
            totalData.e1099PATR_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => {
                decimal val;
                // Field5 holds federal tax withheld in both the totals and the details.
                return decimal.TryParse(i.Field5, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Patronage Dividends Amount
            totalData.e1099PATR_TotalPatronageDividendsAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field2, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Nonpatronage Distributions Amount
            totalData.e1099PATR_TotalNonpatronageDistributionsAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field3, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Per-Unit Retain Allocations Amount
            totalData.e1099PATR_TotalPerUnitRetainAllocationsAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field4, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Redeemed Nonqualified Notices Amount
            totalData.e1099PATR_TotalRedeemedNonqualifiedNoticesAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field6, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Section 199A(g) Deduction Amount
            totalData.e1099PATR_TotalSection199AgDeductionAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field7, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Section 199A(b)(7) Qualified Payment Amount
            totalData.e1099PATR_TotalSection199Ab7QualifiedPymtAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field8, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Section 199A(a) Qualified Items Amount
            totalData.e1099PATR_TotalSection199AaQualifiedItemsAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field9, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Section 199A(a) SSTB Items Amount
            totalData.e1099PATR_TotalSection199AaSSTBItemsAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field10, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Investment Credit Amount
            totalData.e1099PATR_TotalInvestmentCreditAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field11, out val) ? val : 0;
            }).Sum().ToString();

            // Calculate total Work Opportunity Credit Amount
            totalData.e1099PATR_TotalWorkOpportunityCreditAmt = current1099.Select(i => {
                decimal val;
                return decimal.TryParse(i.Field12, out val) ? val : 0;
            }).Sum().ToString();

            // Remaining credit amounts are left empty
            totalData.e1099PATR_TotalForm8844CreditAmt = "";
            totalData.e1099PATR_TotalForm8896CreditAmt = "";
            totalData.e1099PATR_TotalForm8941CreditAmt = "";
            totalData.e1099PATR_TotalForm8932CreditAmt = "";
            totalData.e1099PATR_EPASulfurRegDeductionAmt = "";
            totalData.e1099PATR_Form8864CreditAmt = "";
            
            return totalData;
        }

        /// <summary>
        /// Builds one recipient's detail from a single row. The companyID used here is the
        /// parameter, not the field stored by Process1099PATR.
        /// </summary>
        public _1099PATRdata Process1099PATRDetails(string companyID, Main1099 current1099)
        {
            _1099PATRdata detailData = new _1099PATRdata();
            
            // Process second TIN notice indicator
            if (current1099.Field1 == "Second TIN Notice")
            {
                // Only the exact text "Second TIN Notice" sets the flag. The comparison is ordinal
                // and case-sensitive, so "second tin notice" yields blank.
                detailData.e1099PATR_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                detailData.e1099PATR_DetailSecondTINNoticeInd = "";
            }

            // Process detail amounts using validator
            detailData.e1099PATR_DetailPatronageDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            detailData.e1099PATR_DetailNonpatronageDistributionsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            detailData.e1099PATR_DetailPerUnitRetainAllocationsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            detailData.e1099PATR_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            detailData.e1099PATR_DetailRedeemedNonqualifiedNoticesAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            detailData.e1099PATR_DetailSection199AgDeductionAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            detailData.e1099PATR_DetailSection199Ab7QualifiedPymtAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            detailData.e1099PATR_DetailSection199AaQualifiedItemsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            detailData.e1099PATR_DetailSection199AaSSTBItemsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            detailData.e1099PATR_DetailInvestmentCreditAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            detailData.e1099PATR_DetailWorkOpportunityCreditAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
            
            // Set other credit amounts to empty
            detailData.e1099PATR_DetailForm8844CreditAmt = "";
            detailData.e1099PATR_DetailForm8896CreditAmt = "";
            detailData.e1099PATR_DetailForm8941CreditAmt = "";
            detailData.e1099PATR_DetailForm8932CreditAmt = "";
            detailData.e1099PATR_DetailEPASulfurRegDeductionAmt = "";

            // Specified Cooperative indicator
            if (current1099.Field14 == "Cooperative")
            {
                // Field14 must equal "Cooperative" exactly to give "X". Any other value, including
                // null, gives blank.
                detailData.e1099PATR_DetailSpecifiedCooperativeInd = "X";
            }
            else
            {
                detailData.e1099PATR_DetailSpecifiedCooperativeInd = "";
            }
            
            return detailData;
        }
    }
}
