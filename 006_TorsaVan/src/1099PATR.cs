/*
 * Builds 1099-PATR data for a company and tax year. Process1099PATR loads the rows through
 * DataUtilities. Process1099PATRTotalGrp sums numeric fields across those rows into one totals
 * record. Process1099PATRDetails turns a single row into a detail record. Both methods read the
 * same row fields, Field2 to Field12, for the same amounts. Detail amounts go through
 * FormValidator, which gets the shared errorlist by reference, so errors can build up across calls
 * on one processor instance.
 */
using WelsaNor;
using TorsaVan;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class Patronage1099Processor
    {
        /// <summary>
        /// Set from the argument by Process1099PATR.
        /// </summary>
        string tax_Year = "";
        /// <summary>
        /// Set from the argument by Process1099PATR. Process1099PATRDetails takes its own companyID
        /// parameter, which hides this field inside that method.
        /// </summary>
        string companyID = "";
        public Patronage1099Data data = new Patronage1099Data();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        /// <summary>
        /// Passed by ref to every Get1099AmountValue call in Process1099PATRDetails. Nothing in
        /// this class clears it, so entries from earlier rows stay in the list.
        /// </summary>
        public List<ErrorUtilities> errorlist = new List<ErrorUtilities>();
        MainSecurityManager amdDal = new MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        DataUtilities dU = new DataUtilities();
        FormValidator validator = new FormValidator();

        /// <summary>
        /// Stores the company and year, then returns the rows that populate1099byFrmType gives for
        /// the fixed form type "1099-PATR". The empty list created first is replaced by that
        /// result.
        /// </summary>
        public List<Main1099> Process1099PATR(string company_ID, string taxYr)
        {
            List<Main1099> results = new List<Main1099>();
            tax_Year = taxYr;
            companyID = company_ID;
            results = dU.populate1099byFrmType(company_ID, "1099-PATR", taxYr);
            return results;
        }
        /// <summary>
        /// Each total is the sum of one field over every row. Any text that decimal.TryParse
        /// rejects, including null or empty, counts as 0. The sum is written back with
        /// decimal.ToString. Example: Field2 values "100.50", "abc" and "25" give 125.50, so the
        /// total is "125.50". An empty list gives "0" for every summed total. TryParse and ToString
        /// both use the current culture. Enumerable.Sum throws OverflowException if a running total
        /// goes past the decimal range.
        /// </summary>
        public Patronage1099Data Process1099PATRTotalGrp(List<Main1099> current1099)
        {
            Patronage1099Data data = new Patronage1099Data();
            // Field5 holds federal withholding, so it is set first here even though it is not
            // first in field order. Field1, Field13 and Field14 are not summed.
            data.e1099PATR_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalPatronageDividendsAmt = current1099.Select(i => decimal.TryParse(i.Field2, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalNonpatronageDistributionsAmt = current1099.Select(i => decimal.TryParse(i.Field3, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalPerUnitRetainAllocationsAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalRedeemedNonqualifiedNoticesAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalSection199AgDeductionAmt = current1099.Select(i => decimal.TryParse(i.Field7, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalSection199Ab7QualifiedPymtAmt = current1099.Select(i => decimal.TryParse(i.Field8, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalSection199AaQualifiedItemsAmt = current1099.Select(i => decimal.TryParse(i.Field9, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalSection199AaSSTBItemsAmt = current1099.Select(i => decimal.TryParse(i.Field10, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalInvestmentCreditAmt = current1099.Select(i => decimal.TryParse(i.Field11, out decimal value) ? value : 0).Sum().ToString();
            data.e1099PATR_TotalWorkOpportunityCreditAmt = current1099.Select(i => decimal.TryParse(i.Field12, out decimal value) ? value : 0).Sum().ToString();
            // These six totals are always empty strings and are not summed from any row field.
            data.e1099PATR_TotalForm8844CreditAmt = "";
            data.e1099PATR_TotalForm8896CreditAmt = "";
            data.e1099PATR_TotalForm8941CreditAmt = "";
            data.e1099PATR_TotalForm8932CreditAmt = "";
            data.e1099PATR_EPASulfurRegDeductionAmt = "";
            data.e1099PATR_Form8864CreditAmt = "";
            return data;
        }
        /// <summary>
        /// Returns a new object, so only its detail fields are set. Its totals and state-total
        /// fields stay null. The companyID argument is what the validator receives with each
        /// amount.
        /// </summary>
        public Patronage1099Data Process1099PATRDetails(string companyID, Main1099 current1099)
        {
            Patronage1099Data data = new Patronage1099Data();
            // Only the exact string "1" sets the indicator to "X". Any other value, such as null,
            // "Y" or " 1", gives an empty string.
            if (current1099.Field1 == "1")
            {
                data.e1099PATR_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                data.e1099PATR_DetailSecondTINNoticeInd = "";
            }

            // Field2 to Field12 map to the same amounts as in Process1099PATRTotalGrp. If a
            // mapping changes in one method, it must change in the other too, or totals will not
            // match the details.
            data.e1099PATR_DetailPatronageDividendsAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            data.e1099PATR_DetailNonpatronageDistributionsAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            data.e1099PATR_DetailPerUnitRetainAllocationsAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            data.e1099PATR_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            data.e1099PATR_DetailRedeemedNonqualifiedNoticesAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            data.e1099PATR_DetailSection199AgDeductionAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            data.e1099PATR_DetailSection199Ab7QualifiedPymtAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            data.e1099PATR_DetailSection199AaQualifiedItemsAmt = validator.Get1099AmountValue(current1099.Field9, companyID, ref errorlist);
            data.e1099PATR_DetailSection199AaSSTBItemsAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            data.e1099PATR_DetailInvestmentCreditAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            data.e1099PATR_DetailWorkOpportunityCreditAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
            // These detail credits are always empty strings. e1099PATR_DetailForm8864CreditAmt is
            // not assigned in this method and stays null.
            data.e1099PATR_DetailForm8844CreditAmt = "";
            data.e1099PATR_DetailForm8896CreditAmt = "";
            data.e1099PATR_DetailForm8941CreditAmt = "";
            data.e1099PATR_DetailForm8932CreditAmt = "";
            data.e1099PATR_DetailEPASulfurRegDeductionAmt = "";
            // As with Field1, only the exact string "1" in Field14 marks the row with "X".
            if (current1099.Field14 == "1")
            {
                data.e1099PATR_DetailSpecifiedCooperativeInd = "X";
            }
            else
            {
                data.e1099PATR_DetailSpecifiedCooperativeInd = "";
            }
            return data;
        }
    }
    /// <summary>
    /// Holds every value as a string, in three groups: totals, detail and state total. Every field
    /// starts as null. Each processor method that returns this type sets fields in only one group.
    /// </summary>
    class Patronage1099Data
    {
        // Totals Field
        public string e1099PATR_TotalFederalIncomeTaxWithheldAmt;
        public string e1099PATR_TotalPatronageDividendsAmt;
        public string e1099PATR_TotalNonpatronageDistributionsAmt;
        public string e1099PATR_TotalPerUnitRetainAllocationsAmt;
        public string e1099PATR_TotalRedeemedNonqualifiedNoticesAmt;
        public string e1099PATR_TotalSection199AgDeductionAmt;
        public string e1099PATR_TotalSection199Ab7QualifiedPymtAmt;
        public string e1099PATR_TotalSection199AaQualifiedItemsAmt;
        public string e1099PATR_TotalSection199AaSSTBItemsAmt;
        public string e1099PATR_TotalInvestmentCreditAmt;
        public string e1099PATR_TotalWorkOpportunityCreditAmt;
        public string e1099PATR_TotalForm8844CreditAmt;
        public string e1099PATR_TotalForm8896CreditAmt;
        public string e1099PATR_TotalForm8941CreditAmt;
        public string e1099PATR_TotalForm8932CreditAmt;
        public string e1099PATR_EPASulfurRegDeductionAmt;
        public string e1099PATR_Form8864CreditAmt;
        // Detail Record
        public string e1099PATR_DetailSecondTINNoticeInd;
        public string e1099PATR_DetailPatronageDividendsAmt;
        public string e1099PATR_DetailNonpatronageDistributionsAmt;
        public string e1099PATR_DetailPerUnitRetainAllocationsAmt;
        public string e1099PATR_DetailFederalIncomeTaxWithheldAmt;
        public string e1099PATR_DetailRedeemedNonqualifiedNoticesAmt;
        public string e1099PATR_DetailSection199AgDeductionAmt;
        public string e1099PATR_DetailSection199Ab7QualifiedPymtAmt;
        public string e1099PATR_DetailSection199AaQualifiedItemsAmt;
        public string e1099PATR_DetailSection199AaSSTBItemsAmt;
        public string e1099PATR_DetailInvestmentCreditAmt;
        public string e1099PATR_DetailWorkOpportunityCreditAmt;
        public string e1099PATR_DetailForm8844CreditAmt;
        public string e1099PATR_DetailForm8896CreditAmt;
        public string e1099PATR_DetailForm8941CreditAmt;
        public string e1099PATR_DetailForm8932CreditAmt;
        public string e1099PATR_DetailEPASulfurRegDeductionAmt;
        public string e1099PATR_DetailForm8864CreditAmt;
        /// <summary>
        /// Set to "X" when Field14 is "1", otherwise to an empty string.
        /// </summary>
        public string e1099PATR_DetailSpecifiedCooperativeInd;
        // State Total Record
        public string e1099PATR_StateTotalStateAbbreviationCd;
        public string e1099PATR_StateTotalTotalReportedRcpntFormCnt;
        public string e1099PATR_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099PATR_StateTotalStateTaxWithheldAmt;
        public string e1099PATR_StateTotalLocalTaxWithheldAmt;
        public string e1099PATR_StateTotalPatronageDividendsAmt;
        public string e1099PATR_StateTotalNonpatronageDistributionsAmt;
        public string e1099PATR_StateTotalPerUnitRetainAllocationsAmt;
        public string e1099PATR_StateTotalRedeemedNonqualifiedNoticesAmt;
        public string e1099PATR_StateTotalSection199AgDeductionAmt;
        public string e1099PATR_StateTotalSection199Ab7QualifiedPymtAmt;
        public string e1099PATR_StateTotalSection199AaQualifiedItemsAmt;
        public string e1099PATR_StateTotalSection199AaSSTBItemsAmt;
        public string e1099PATR_StateTotalInvestmentCreditAmt;
        public string e1099PATR_StateTotalWorkOpportunityCreditAmt;
        public string e1099PATR_StateTotalForm8844CreditAmt;
        public string e1099PATR_StateTotalForm8896CreditAmt;
        public string e1099PATR_StateTotalForm8941CreditAmt;
        public string e1099PATR_StateTotalForm8932CreditAmt;
        public string e1099PATR_StateTotalEPASulfurRegDeductionAmt;
        public string e1099PATR_StateTotalForm8864CreditAmt;
    }
}
