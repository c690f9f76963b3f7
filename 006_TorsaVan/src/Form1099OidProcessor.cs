/*
 * Turns stored 1099-OID records into string-valued OidFormData groups. Process1099OID loads a
 * company's records for a tax year through DataUtilities. The first Process1099OIDTotalGrp
 * overload sums ten amount fields across a whole list. The other methods build a total or detail
 * group for one record, converting each amount through the shared FormValidator, which receives
 * the caller's error list by reference. The overloads that take the two "incorrect" flags set
 * every amount and indicator to "G" when either flag is true, and otherwise build the same result
 * as the simpler path.
 */
using WelsaNor;
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class Form1099OidProcessor
    {
        /// <summary>
        /// Both start empty. Every method here takes its own companyID parameter, which hides this
        /// field inside that method.
        /// </summary>
        string tax_Year = "", companyID = "";
        public Form1099IntRecord data = new Form1099IntRecord();
        public GenericFormData genData = new GenericFormData();
        public List<Form1099StateEntry> state_list = new List<Form1099StateEntry>();
        MainSecurityManager amdDal = new MainSecurityManager();
        PublicVariables pb = new PublicVariables();
        DataUtilities dU = new DataUtilities();
        /// <summary>
        /// One validator instance serves every amount conversion in the class, so all of them pass
        /// through the same object.
        /// </summary>
        FormValidator validator = new FormValidator();

        /// <summary>
        /// Returns the records that DataUtilities.populate1099byFrmType yields for the given
        /// company and tax year, with the form type fixed as "1099OID".
        /// </summary>
        public List<Main1099> Process1099OID(string company_ID, string taxYear)
        {
            List<Main1099> li = new List<Main1099>();
            // The empty list created above is replaced by the returned list, so the caller gets
            // whatever object populate1099byFrmType returns.
            li = dU.populate1099byFrmType(company_ID, "1099OID", taxYear);
            return li;
        }

        /// <summary>
        /// Builds a totals group for the whole list by summing ten amount fields. Each field is
        /// parsed with decimal.TryParse, so a null, empty or unparsable value adds 0 rather than
        /// throwing. An empty list gives "0" in every total. No validator call is made and no
        /// errors are collected here.
        /// </summary>
        public OidFormData Process1099OIDTotalGrp(List<Main1099> _1099List)
        {
            OidFormData totalGrp = new OidFormData();
            // Example: Field4 values "10.50", "2" and "abc" parse to 10.50, 2 and 0, and the
            // result is "12.50". Parsing uses the current culture's number format.
            totalGrp.e1099OID_TotalFederalIncomeTaxWithheldAmt = _1099List.Select(i => { decimal.TryParse(i.Field4, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalOriginalIssueDiscountAmt = _1099List.Select(i => { decimal.TryParse(i.Field1, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalOtherPeriodicInterestAmt = _1099List.Select(i => { decimal.TryParse(i.Field2, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalEarlyWithdrawalPenaltyAmt = _1099List.Select(i => { decimal.TryParse(i.Field3, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalMarketDiscountAmt = _1099List.Select(i => { decimal.TryParse(i.Field5, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalAcquisitionPremiumAmt = _1099List.Select(i => { decimal.TryParse(i.Field6, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalTreasuryObligationOIDAmt = _1099List.Select(i => { decimal.TryParse(i.Field10, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalInvestmentExpenseAmt = _1099List.Select(i => { decimal.TryParse(i.Field11, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalBondPremiumAmt = _1099List.Select(i => { decimal.TryParse(i.Field20, out decimal val); return val; }).Sum().ToString();
            totalGrp.e1099OID_TotalTaxExemptOIDAmt = _1099List.Select(i => { decimal.TryParse(i.Field21, out decimal val); return val; }).Sum().ToString();
            return totalGrp;
        }

        /// <summary>
        /// Builds a detail group for one record with no correction handling. Amounts go through the
        /// validator, and CUSIP text is built from Field7 to Field9.
        /// </summary>
        public OidFormData Process1099OIDDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            OidFormData detailGrp = new OidFormData();

            // Only the exact string "1" gives "X". Any other value, including null, "0" or "Y",
            // gives an empty string.
            if (current1099.Field18 == "1")
            {
                detailGrp.e1099OID_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                detailGrp.e1099OID_DetailSecondTINNoticeInd = "";
            }
            if (current1099.Field19 == "1")
            {
                detailGrp.e1099OID_DetailFATCAFilingRequirementInd = "X";
            }
            else
            {
                detailGrp.e1099OID_DetailFATCAFilingRequirementInd = "";
            }

            // Each amount passes through Get1099AmountValue along with companyID and the caller's
            // error list. Because the list is passed by ref, the validator can add to it or
            // replace it.
            detailGrp.e1099OID_DetailOriginalIssueDiscountAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
            detailGrp.e1099OID_DetailOtherPeriodicInterestAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
            detailGrp.e1099OID_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            detailGrp.e1099OID_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            detailGrp.e1099OID_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            detailGrp.e1099OID_DetailAcquisitionPremiumAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

            // The description is set only when Field7 is not empty. A null Field7 also passes this
            // test, because string concatenation treats null as empty. When Field7 is "", the
            // field stays null even if Field8 or Field9 hold text.
            if (current1099.Field7 != "")
            {
                detailGrp.e1099OID_DetailCUSIPNumberOrObligationDesc = current1099.Field7 + current1099.Field8 + current1099.Field9;
                // Only trailing spaces are removed. For example, "ABC 123  " + "" + "" becomes
                // "ABC 123", and leading spaces are kept.
                detailGrp.e1099OID_DetailCUSIPNumberOrObligationDesc = detailGrp.e1099OID_DetailCUSIPNumberOrObligationDesc.TrimEnd(' ');
            }

            detailGrp.e1099OID_DetailTreasuryObligationOIDAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            detailGrp.e1099OID_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            detailGrp.e1099OID_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field20, companyID, ref errorlist);
            detailGrp.e1099OID_DetailTaxExemptOIDAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);

            return detailGrp;
        }

        /// <summary>
        /// Per-record totals group. With neither flag set, each total is the validator's conversion
        /// of that single record's field, not a sum across records.
        /// </summary>
        public OidFormData Process1099OIDTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            OidFormData totalGrp = new OidFormData();

            // If either flag is true, every total becomes "G" and the validator is never called,
            // so errorlist is left as it was passed in.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                totalGrp.e1099OID_TotalFederalIncomeTaxWithheldAmt = "G";
                totalGrp.e1099OID_TotalOriginalIssueDiscountAmt = "G";
                totalGrp.e1099OID_TotalOtherPeriodicInterestAmt = "G";
                totalGrp.e1099OID_TotalEarlyWithdrawalPenaltyAmt = "G";
                totalGrp.e1099OID_TotalMarketDiscountAmt = "G";
                totalGrp.e1099OID_TotalAcquisitionPremiumAmt = "G";
                totalGrp.e1099OID_TotalTreasuryObligationOIDAmt = "G";
                totalGrp.e1099OID_TotalInvestmentExpenseAmt = "G";
                totalGrp.e1099OID_TotalBondPremiumAmt = "G";
                totalGrp.e1099OID_TotalTaxExemptOIDAmt = "G";
            }
            else
            {
                // Calls run in the order Field4, 1, 2, 3, 5, 6, 10, 11, 20, 21. If the validator
                // records problems in errorlist, they arrive in that order.
                totalGrp.e1099OID_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                totalGrp.e1099OID_TotalOriginalIssueDiscountAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                totalGrp.e1099OID_TotalOtherPeriodicInterestAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                totalGrp.e1099OID_TotalEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                totalGrp.e1099OID_TotalMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                totalGrp.e1099OID_TotalAcquisitionPremiumAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                totalGrp.e1099OID_TotalTreasuryObligationOIDAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                totalGrp.e1099OID_TotalInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                totalGrp.e1099OID_TotalBondPremiumAmt = validator.Get1099AmountValue(current1099.Field20, companyID, ref errorlist);
                totalGrp.e1099OID_TotalTaxExemptOIDAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);
            }
            return totalGrp;
        }

        /// <summary>
        /// Detail group for one record that honours the two incorrect-filing flags. When neither
        /// flag is set, the result matches the three-argument Process1099OIDDetails overload.
        /// </summary>
        public OidFormData Process1099OIDDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            OidFormData detailGrp = new OidFormData();

            // In this branch both indicators and all ten amounts are set to "G". The CUSIP
            // description is not assigned and stays null, and the validator is not called.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                detailGrp.e1099OID_DetailSecondTINNoticeInd = "G";
                detailGrp.e1099OID_DetailFATCAFilingRequirementInd = "G";
                detailGrp.e1099OID_DetailOriginalIssueDiscountAmt = "G";
                detailGrp.e1099OID_DetailOtherPeriodicInterestAmt = "G";
                detailGrp.e1099OID_DetailEarlyWithdrawalPenaltyAmt = "G";
                detailGrp.e1099OID_DetailFederalIncomeTaxWithheldAmt = "G";
                detailGrp.e1099OID_DetailMarketDiscountAmt = "G";
                detailGrp.e1099OID_DetailAcquisitionPremiumAmt = "G";
                detailGrp.e1099OID_DetailTreasuryObligationOIDAmt = "G";
                detailGrp.e1099OID_DetailInvestmentExpenseAmt = "G";
                detailGrp.e1099OID_DetailBondPremiumAmt = "G";
                detailGrp.e1099OID_DetailTaxExemptOIDAmt = "G";
            }
            else
            {
                // The same rule applies as in the simpler overload: only "1" gives "X", and every
                // other value gives "".
                if (current1099.Field18 == "1")
                {
                    detailGrp.e1099OID_DetailSecondTINNoticeInd = "X";
                }
                else
                {
                    detailGrp.e1099OID_DetailSecondTINNoticeInd = "";
                }
                if (current1099.Field19 == "1")
                {
                    detailGrp.e1099OID_DetailFATCAFilingRequirementInd = "X";
                }
                else
                {
                    detailGrp.e1099OID_DetailFATCAFilingRequirementInd = "";
                }

                detailGrp.e1099OID_DetailOriginalIssueDiscountAmt = validator.Get1099AmountValue(current1099.Field1, companyID, ref errorlist);
                detailGrp.e1099OID_DetailOtherPeriodicInterestAmt = validator.Get1099AmountValue(current1099.Field2, companyID, ref errorlist);
                detailGrp.e1099OID_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                detailGrp.e1099OID_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                detailGrp.e1099OID_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                detailGrp.e1099OID_DetailAcquisitionPremiumAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);

                // This applies the same Field7 gate, concatenation and trailing-space trim as the
                // simpler overload.
                if (current1099.Field7 != "")
                {
                    detailGrp.e1099OID_DetailCUSIPNumberOrObligationDesc = current1099.Field7 + current1099.Field8 + current1099.Field9;
                    detailGrp.e1099OID_DetailCUSIPNumberOrObligationDesc = detailGrp.e1099OID_DetailCUSIPNumberOrObligationDesc.TrimEnd(' ');
                }

                detailGrp.e1099OID_DetailTreasuryObligationOIDAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                detailGrp.e1099OID_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                detailGrp.e1099OID_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field20, companyID, ref errorlist);
                detailGrp.e1099OID_DetailTaxExemptOIDAmt = validator.Get1099AmountValue(current1099.Field21, companyID, ref errorlist);
            }
            return detailGrp;
        }
    }
}
