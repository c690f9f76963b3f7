/*
 * Turns stored 1099-INT entries into Form1099IntRecord objects whose fields are all strings,
 * covering group totals, per-vendor detail and corrected filings. Entries come in as Main1099 rows
 * for one company and tax year. Group totals are summed across the whole list, while detail and
 * corrected-total records are mapped one row at a time. In those row mappings each amount goes
 * through the validator together with an error list that the caller owns and passes by reference.
 * Each method builds and returns a new record, and none of them writes to the instance fields.
 * When either of their two flags is set, the corrected overloads put "0.00" in every amount
 * instead of the stored values.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Dynamic;
using System.Linq;
using System.Windows.Forms;
using WelsaNor;

namespace TorsaVan
{
    /// <summary>
    /// Each method is independent and keeps no state from one call to the next, so the methods can
    /// be called in any order on one instance.
    /// </summary>
    class Form1099IntProcessor
    {
        public Form1099IntRecord data;
        public GenericFormData genData;
        public List<Form1099StateEntry> state_list;
        private MainSecurityManager amdDal;
        private PublicVariables pb;
        private DataUtilities dU;
        private FormValidator validator;

        /// <summary>
        /// Creates every helper up front, so each field is non-null once construction ends. The
        /// methods below depend on dU and validator already being set.
        /// </summary>
        public Form1099IntProcessor()
        {
            data = new Form1099IntRecord();
            genData = new GenericFormData();
            state_list = new List<Form1099StateEntry>();
            amdDal = new MainSecurityManager();
            pb = new PublicVariables();
            dU = new DataUtilities();
            validator = new FormValidator();
        }

        /// <summary>
        /// Passes the fixed form-type key "1099INT" along with the company and tax year, and
        /// returns the resulting list unchanged. The empty list created first is simply replaced by
        /// that result.
        /// </summary>
        public List<Main1099> Process1099INT(string company_id, string taxYear)
        {
            List<Main1099> current1099List = new List<Main1099>();

            current1099List = dU.populate1099byFrmType(company_id, "1099INT", taxYear);

            return current1099List;

        }

        /// <summary>
        /// Builds group totals by summing each amount column over every row. A value that is null,
        /// empty or not a number counts as 0 instead of failing, and an empty list gives "0" for
        /// every total. The validator is not used here, so bad amounts add nothing to any error
        /// list.
        /// </summary>
        public Form1099IntRecord Process1099INTTotalGrp(List<Main1099> current1099)
        {
            Form1099IntRecord TempData = new Form1099IntRecord();

            // TryParse uses the current culture. For example, Field3 values "10.50", "2.25", "abc"
            // and null give 10.50 + 2.25 + 0 + 0 = 12.75, which is stored as "12.75".
            TempData.e1099INT_TotalInterestIncomeAmt = current1099.Select(i => decimal.TryParse(i.Field3, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalEarlyWithdrawalPenaltyAmt = current1099.Select(i => decimal.TryParse(i.Field4, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalUSSavingsBondsTreasObligIntAmt = current1099.Select(i => decimal.TryParse(i.Field5, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalFederalIncomeTaxWithheldAmt = current1099.Select(i => decimal.TryParse(i.Field6, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalInvestmentExpenseAmt = current1099.Select(i => decimal.TryParse(i.Field7, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalForeignTaxesPaidAmt = current1099.Select(i => decimal.TryParse(i.Field8, out decimal result) ? result : 0).Sum().ToString();
            // Field9 has no total because the detail methods copy it as a country code rather than
            // an amount. Field23 feeds the Treasury-obligation premium and Field14 the tax-exempt
            // premium, which is the same pairing the detail methods use, so totals and details
            // stay aligned.
            TempData.e1099INT_TotalTaxExemptInterestAmt = current1099.Select(i => decimal.TryParse(i.Field10, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalSpcfdPrvtActyBondInterestAmt = current1099.Select(i => decimal.TryParse(i.Field11, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalMarketDiscountAmt = current1099.Select(i => decimal.TryParse(i.Field12, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalBondPremiumAmt = current1099.Select(i => decimal.TryParse(i.Field13, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalTreasuryObligBondPremiumAmt = current1099.Select(i => decimal.TryParse(i.Field23, out decimal result) ? result : 0).Sum().ToString();
            TempData.e1099INT_TotalTaxExemptBondPremiumAmt = current1099.Select(i => decimal.TryParse(i.Field14, out decimal result) ? result : 0).Sum().ToString();

            return TempData;
        }

        public Form1099IntRecord Process1099INTTotalState(List<Main1099> current1099)
        {
            Form1099IntRecord TempData = new Form1099IntRecord();

            return TempData;
        }

        /// <summary>
        /// Maps one row into vendor-level detail fields. Amounts are validated, indicators are set
        /// from exact text matches, and two identifiers are trimmed. The same error list is passed
        /// to every validator call, so the entries from all fields end up together in the caller's
        /// list.
        /// </summary>
        public Form1099IntRecord Process1099INTDetails(string companyID, Main1099 current1099, ref List<ErrorUtilities> errorlist)
        {
            Form1099IntRecord TempData = new Form1099IntRecord();
            // Each amount is the string returned by the validator for that field. The company ID
            // and the shared error list go with every call, in the field order shown.
            TempData.e1099INT_DetailInterestIncomeAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
            TempData.e1099INT_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
            TempData.e1099INT_DetailUSSavingsBondsTreasObligIntAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
            TempData.e1099INT_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
            TempData.e1099INT_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
            TempData.e1099INT_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
            // The country or possession code is copied as is, with no validation or trimming.
            TempData.e1099INT_DetailForeignCountryOrUSPossessionCd = current1099.Field9;
            TempData.e1099INT_DetailTaxExemptInterestAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
            TempData.e1099INT_DetailSpcfdPrvtActyBondInterestAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
            TempData.e1099INT_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
            TempData.e1099INT_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
            TempData.e1099INT_DetailTreasuryObligBondPremiumAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
            TempData.e1099INT_DetailTaxExemptBondPremiumAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);

            //Displays an X in the following checkbox(es), as applicable.                 
            if (current1099.Field1 == "SIGNED")
            {
                TempData.e1099INT_DetailSecondTINNoticeInd = "X";
            }
            else
            {
                TempData.e1099INT_DetailSecondTINNoticeInd = "";
            }

            // The match is exact and case-sensitive, so "signed", " SIGNED" or null all leave the
            // indicator as "".
            if (current1099.Field22 == "SIGNED")
            {
                TempData.e1099INT_DetailFATCAFilingRequirementInd = "X";
            }
            else
            {
                TempData.e1099INT_DetailFATCAFilingRequirementInd = "";
            }

            // A null or empty Field2 leaves the routing number null instead of empty.
            if (!string.IsNullOrEmpty(current1099.Field2))
            {
                // TrimStart and TrimEnd with ' ' remove only space characters. For example, "  123
                // " becomes "123", but tabs or other whitespace stay in place.
                TempData.e1099INT_DetailPayerRoutingTransitNum = current1099.Field2.TrimStart(' ');
                TempData.e1099INT_DetailPayerRoutingTransitNum = TempData.e1099INT_DetailPayerRoutingTransitNum.TrimEnd(' ');
            }

            // The CUSIP number follows the same rule as the routing number. It is trimmed of
            // spaces when present and left null when Field15 is null or empty.
            if (!string.IsNullOrEmpty(current1099.Field15))
            {
                TempData.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum = current1099.Field15.TrimStart(' ');
                TempData.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum = TempData.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum.TrimEnd(' ');
            }
            return TempData;
        }
        /// <summary>
        /// Looks up a single corrected entry using the company, tax year, the vendor ID taken from
        /// the selected grid row and the fixed key "1099INT". A null selectedFile throws before any
        /// lookup, because idVendor is read first.
        /// </summary>
        public Main1099 Process1099INTCorrectedEntry(string companyID, string taxYr, CorrectedEntryGrid selectedFile)
        {
            Main1099 current1099 = dU.getCorrectedEntry(companyID, taxYr, selectedFile.idVendor, "1099INT");
            return current1099;
        }

        /// <summary>
        /// This overload handles one corrected entry rather than a list. It uses the validator
        /// instead of TryParse, so unlike the list overload it takes part in error reporting.
        /// </summary>
        public Form1099IntRecord Process1099INTTotalGrp(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099IntRecord TempData = new Form1099IntRecord();

            // When either flag is set, every total becomes the literal "0.00" and the validator is
            // never called, so this branch adds nothing to errorlist.
            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                TempData.e1099INT_TotalInterestIncomeAmt = "0.00";
                TempData.e1099INT_TotalEarlyWithdrawalPenaltyAmt = "0.00";
                TempData.e1099INT_TotalUSSavingsBondsTreasObligIntAmt = "0.00";
                TempData.e1099INT_TotalFederalIncomeTaxWithheldAmt = "0.00";
                TempData.e1099INT_TotalInvestmentExpenseAmt = "0.00";
                TempData.e1099INT_TotalForeignTaxesPaidAmt = "0.00";
                TempData.e1099INT_TotalTaxExemptInterestAmt = "0.00";
                TempData.e1099INT_TotalSpcfdPrvtActyBondInterestAmt = "0.00";
                TempData.e1099INT_TotalMarketDiscountAmt = "0.00";
                TempData.e1099INT_TotalBondPremiumAmt = "0.00";
                TempData.e1099INT_TotalTreasuryObligBondPremiumAmt = "0.00";
                TempData.e1099INT_TotalTaxExemptBondPremiumAmt = "0.00";
            }
            else
            {
                TempData.e1099INT_TotalInterestIncomeAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                TempData.e1099INT_TotalEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                TempData.e1099INT_TotalUSSavingsBondsTreasObligIntAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                TempData.e1099INT_TotalFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                TempData.e1099INT_TotalInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                TempData.e1099INT_TotalForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                TempData.e1099INT_TotalTaxExemptInterestAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                TempData.e1099INT_TotalSpcfdPrvtActyBondInterestAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                TempData.e1099INT_TotalMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                TempData.e1099INT_TotalBondPremiumAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                TempData.e1099INT_TotalTreasuryObligBondPremiumAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                TempData.e1099INT_TotalTaxExemptBondPremiumAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);
            }

            return TempData;
        }

        /// <summary>
        /// This is the corrected-filing version of the detail mapping. When neither flag is set it
        /// fills the same fields as the first overload, except that it never sets the CUSIP number,
        /// which stays null in both branches.
        /// </summary>
        public Form1099IntRecord Process1099INTDetails(string companyID, Main1099 current1099, bool incorrectFormFiled, bool incorrectFrmtoRcpnt, ref List<ErrorUtilities> errorlist)
        {
            Form1099IntRecord TempData = new Form1099IntRecord();

            if (incorrectFormFiled || incorrectFrmtoRcpnt)
            {
                TempData.e1099INT_DetailInterestIncomeAmt = "0.00";
                TempData.e1099INT_DetailEarlyWithdrawalPenaltyAmt = "0.00";
                TempData.e1099INT_DetailUSSavingsBondsTreasObligIntAmt = "0.00";
                TempData.e1099INT_DetailFederalIncomeTaxWithheldAmt = "0.00";
                TempData.e1099INT_DetailInvestmentExpenseAmt = "0.00";
                TempData.e1099INT_DetailForeignTaxesPaidAmt = "0.00";
                // Even when the amounts are zeroed, the country code is still carried over from
                // the entry.
                TempData.e1099INT_DetailForeignCountryOrUSPossessionCd = current1099.Field9;
                TempData.e1099INT_DetailTaxExemptInterestAmt = "0.00";
                TempData.e1099INT_DetailSpcfdPrvtActyBondInterestAmt = "0.00";
                TempData.e1099INT_DetailMarketDiscountAmt = "0.00";
                TempData.e1099INT_DetailBondPremiumAmt = "0.00";
                TempData.e1099INT_DetailTreasuryObligBondPremiumAmt = "0.00";
                TempData.e1099INT_DetailTaxExemptBondPremiumAmt = "0.00";
                // Both checkbox indicators are left blank in this branch.
                TempData.e1099INT_DetailSecondTINNoticeInd = "";
                TempData.e1099INT_DetailFATCAFilingRequirementInd = "";
                // In this branch the routing number is copied without trimming, so leading and
                // trailing spaces or a null value pass through unchanged.
                TempData.e1099INT_DetailPayerRoutingTransitNum = current1099.Field2;
            }
            else
            {
                TempData.e1099INT_DetailInterestIncomeAmt = validator.Get1099AmountValue(current1099.Field3, companyID, ref errorlist);
                TempData.e1099INT_DetailEarlyWithdrawalPenaltyAmt = validator.Get1099AmountValue(current1099.Field4, companyID, ref errorlist);
                TempData.e1099INT_DetailUSSavingsBondsTreasObligIntAmt = validator.Get1099AmountValue(current1099.Field5, companyID, ref errorlist);
                TempData.e1099INT_DetailFederalIncomeTaxWithheldAmt = validator.Get1099AmountValue(current1099.Field6, companyID, ref errorlist);
                TempData.e1099INT_DetailInvestmentExpenseAmt = validator.Get1099AmountValue(current1099.Field7, companyID, ref errorlist);
                TempData.e1099INT_DetailForeignTaxesPaidAmt = validator.Get1099AmountValue(current1099.Field8, companyID, ref errorlist);
                TempData.e1099INT_DetailForeignCountryOrUSPossessionCd = current1099.Field9;
                TempData.e1099INT_DetailTaxExemptInterestAmt = validator.Get1099AmountValue(current1099.Field10, companyID, ref errorlist);
                TempData.e1099INT_DetailSpcfdPrvtActyBondInterestAmt = validator.Get1099AmountValue(current1099.Field11, companyID, ref errorlist);
                TempData.e1099INT_DetailMarketDiscountAmt = validator.Get1099AmountValue(current1099.Field12, companyID, ref errorlist);
                TempData.e1099INT_DetailBondPremiumAmt = validator.Get1099AmountValue(current1099.Field13, companyID, ref errorlist);
                TempData.e1099INT_DetailTreasuryObligBondPremiumAmt = validator.Get1099AmountValue(current1099.Field23, companyID, ref errorlist);
                TempData.e1099INT_DetailTaxExemptBondPremiumAmt = validator.Get1099AmountValue(current1099.Field14, companyID, ref errorlist);

                //Displays an X in the following checkbox(es), as applicable.                 
                if (current1099.Field1 == "SIGNED")
                {
                    TempData.e1099INT_DetailSecondTINNoticeInd = "X";
                }
                else
                {
                    TempData.e1099INT_DetailSecondTINNoticeInd = "";
                }

                if (current1099.Field22 == "SIGNED")
                {
                    TempData.e1099INT_DetailFATCAFilingRequirementInd = "X";
                }
                else
                {
                    TempData.e1099INT_DetailFATCAFilingRequirementInd = "";
                }

                if (!string.IsNullOrEmpty(current1099.Field2))
                {
                    TempData.e1099INT_DetailPayerRoutingTransitNum = current1099.Field2.TrimStart(' ');
                    TempData.e1099INT_DetailPayerRoutingTransitNum = TempData.e1099INT_DetailPayerRoutingTransitNum.TrimEnd(' ');
                }
            }

            // One record is returned from both branches. The amount fields are always set, either
            // to "0.00" or to the validator's result.
            return TempData;
        }
    }
}
