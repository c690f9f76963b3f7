/*
 * Builds the XML for IRS 1099-C, 1099-DIV and 1099-INT returns on a shared XmlTextWriter, one form
 * element per call. Each detail method gathers the common form data and the form-specific record
 * from processor objects, opens the form element, lets ComposeFrmDetailsGeneric write the shared
 * fields first, then appends the form's own fields and closes the element. The two total-group
 * methods reload the company's full list for strTaxYear into a class field and write one summary
 * element built from that list. Amount strings are skipped only when they are exactly "0", so the
 * output depends on how the processors format zero.
 */
using System;
using System.Data.SqlClient;
using System.Xml;
using System.Windows.Forms;
using C1.C1Zip;
using System.Runtime.CompilerServices;

namespace TorsaVan
{
    internal partial class XML1099
    {
        /// <summary>
        /// NoInlining keeps this method as its own stack frame, so it is never merged into its
        /// caller by the JIT and shows by name in stack traces.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099CDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData genericData = new GenericFormData();
            // The common form data and the 1099-C record below both come from the class-level
            // strCompanyID and the same current1099, and both share m_err by reference. Nothing
            // here reads m_err afterwards, so the XML is written even if a processor recorded an
            // error.
            genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            // The form-specific values arrive as strings, and the checks below compare them as
            // text rather than as numbers.
            Form1099CData _1099cdata = cancelledDebtProcessor.Process1099CDetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099C");
            ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
            // The event date is written only when it is non-empty; a null or "" date leaves the
            // element out entirely instead of writing an empty tag.
            if (!String.IsNullOrEmpty(_1099cdata.e1099C_DetailIdentifiableEventDt))
                xmlWriter.WriteElementString("IdentifiableEventDt", _1099cdata.e1099C_DetailIdentifiableEventDt);
            // Only the exact string "0" suppresses an amount: "1500.00" is written, "0" is
            // omitted, but "0.00" or "" would still be written as an element.
            if (_1099cdata.e1099C_DetailDebtDischargeAmt != "0")
                xmlWriter.WriteElementString("DebtDischargeAmt", _1099cdata.e1099C_DetailDebtDischargeAmt);
            if (_1099cdata.e1099C_DetailInterestAmt != "0")
                xmlWriter.WriteElementString("InterestAmt", _1099cdata.e1099C_DetailInterestAmt);
            // The debt description is written only when one was entered
            if (!String.IsNullOrEmpty(_1099cdata.e1099C_DetailDebtDesc))
            {
                xmlWriter.WriteElementString("DebtDesc", _1099cdata.e1099C_DetailDebtDesc);
            }
            // Unlike the amounts, the two indicator or code fields are written unconditionally, so
            // an empty value still produces an element in the output.
            xmlWriter.WriteElementString("DebtorLiableDebtRepaymentInd", _1099cdata.e1099C_DetailDebtorLiableDebtRepaymentInd);
            xmlWriter.WriteElementString("IdentifiableEventCd", _1099cdata.e1099C_DetailIdentifiableEventCd);
            // The fair market value check sits after the two unconditional writes, so its element,
            // when present, is always last inside IRS1099C.
            if (_1099cdata.e1099C_DetailFairMarketValueAmt != "0")
                xmlWriter.WriteElementString("FairMarketValueAmt", _1099cdata.e1099C_DetailFairMarketValueAmt);
            // Closes IRS1099C, leaving the writer at the same depth it had on entry so the caller
            // can write the next record.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the dividend summary for one company, using the companyID argument rather than
        /// the strCompanyID field that the detail methods use.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099DIVTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            DivFormData _1099divdata = new DivFormData();
            // Overwrites the class field Form1099DivList with this company's records for
            // strTaxYear. Any other code that reads that field afterwards sees this list, so
            // calling this method changes shared state, not just the XML.
            Form1099DivList = dividendProcessor.Process1099DIV(companyID, strTaxYear);
            // The totals are derived from the list just loaded, so they cover exactly the records
            // Process1099DIV returned for this company and year.
            _1099divdata = dividendProcessor.ProcessDIVTotalGrp(Form1099DivList);

            // The element order written here differs from the detail method, with withheld tax
            // first. The writer emits elements in call order and does not reorder them, so moving
            // a line changes the output.
            xmlWriter.WriteStartElement("IRS1099DIVTotal");
            // Every total follows the same rule as the detail amounts: skipped only on the literal
            // "0", so a summed value formatted as "0.00" would still appear.
            if (_1099divdata.e1099DIV_TotalFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099divdata.e1099DIV_TotalFederalIncomeTaxWithheldAmt);
            if (_1099divdata.e1099DIV_TotalTotalOrdinaryDividendsAmt != "0")
                xmlWriter.WriteElementString("TotalOrdinaryDividendsAmt", _1099divdata.e1099DIV_TotalTotalOrdinaryDividendsAmt);
            if (_1099divdata.e1099DIV_TotalQualifiedDividendsAmt != "0")
                xmlWriter.WriteElementString("QualifiedDividendsAmt", _1099divdata.e1099DIV_TotalQualifiedDividendsAmt);
            if (_1099divdata.e1099DIV_TotalTotalCapitalDistributionsAmt != "0")
                xmlWriter.WriteElementString("TotalCapitalDistributionsAmt", _1099divdata.e1099DIV_TotalTotalCapitalDistributionsAmt);
            if (_1099divdata.e1099DIV_TotalUnrecapturedSection1250GainAmt != "0")
                xmlWriter.WriteElementString("UnrecapturedSection1250GainAmt", _1099divdata.e1099DIV_TotalUnrecapturedSection1250GainAmt);
            if (_1099divdata.e1099DIV_TotalCapitalGainSect1202Amt != "0")
                xmlWriter.WriteElementString("CapitalGainSect1202Amt", _1099divdata.e1099DIV_TotalCapitalGainSect1202Amt);
            if (_1099divdata.e1099DIV_TotalCollectibles28PercentGainAmt != "0")
                xmlWriter.WriteElementString("Collectibles28PercentGainAmt", _1099divdata.e1099DIV_TotalCollectibles28PercentGainAmt);
            if (_1099divdata.e1099DIV_TotalSection897OrdinaryDividendsAmt != "0")
                xmlWriter.WriteElementString("Section897OrdinaryDividendsAmt", _1099divdata.e1099DIV_TotalSection897OrdinaryDividendsAmt);
            if (_1099divdata.e1099DIV_TotalSection897CapitalGainAmt != "0")
                xmlWriter.WriteElementString("Section897CapitalGainAmt", _1099divdata.e1099DIV_TotalSection897CapitalGainAmt);
            if (_1099divdata.e1099DIV_TotalNondividendDistributionsAmt != "0")
                xmlWriter.WriteElementString("NondividendDistributionsAmt", _1099divdata.e1099DIV_TotalNondividendDistributionsAmt);
            if (_1099divdata.e1099DIV_TotalSection199ADividendsAmt != "0")
                xmlWriter.WriteElementString("Section199ADividendsAmt", _1099divdata.e1099DIV_TotalSection199ADividendsAmt);
            if (_1099divdata.e1099DIV_TotalInvestmentExpenseAmt != "0")
                xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099divdata.e1099DIV_TotalInvestmentExpenseAmt);
            if (_1099divdata.e1099DIV_TotalForeignTaxesPaidAmt != "0")
                xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099divdata.e1099DIV_TotalForeignTaxesPaidAmt);
            if (_1099divdata.e1099DIV_TotalCashLiquidationDistriAmt != "0")
                xmlWriter.WriteElementString("CashLiquidationDistriAmt", _1099divdata.e1099DIV_TotalCashLiquidationDistriAmt);
            if (_1099divdata.e1099DIV_TotalNoncashLiquidationDistriAmt != "0")
                xmlWriter.WriteElementString("NoncashLiquidationDistriAmt", _1099divdata.e1099DIV_TotalNoncashLiquidationDistriAmt);
            if (_1099divdata.e1099DIV_TotalExemptInterestDividendsAmt != "0")
                xmlWriter.WriteElementString("ExemptInterestDividendsAmt", _1099divdata.e1099DIV_TotalExemptInterestDividendsAmt);
            if (_1099divdata.e1099DIV_TotalPrivateActivityBondIntDivAmt != "0")
                xmlWriter.WriteElementString("PrivateActivityBondIntDivAmt", _1099divdata.e1099DIV_TotalPrivateActivityBondIntDivAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099DIV element for a single payee record, following the same sequence as
        /// the 1099-C method: generic fields, then form fields, then the closing tag.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099DIVDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData genericData = new GenericFormData();
            genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            // The dividend detail record is fetched with the class-level strCompanyID, the same
            // company used for the generic data on the line above.
            DivFormData div = dividendProcessor.Process1099DIVDetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099DIV");
            ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
            // Both indicators are always written, FATCA before the second TIN notice. The INT
            // detail method writes the same two in the opposite order.
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", div.e1099DIV_DetailFATCAFilingRequirementInd);
            xmlWriter.WriteElementString("SecondTINNoticeInd", div.e1099DIV_DetailSecondTINNoticeInd);
            // Each amount in the block is written only when its string is not exactly "0", and the
            // sequence of checks fixes the element order inside IRS1099DIV.
            if (div.e1099DIV_DetailTotalOrdinaryDividendsAmt != "0")
                xmlWriter.WriteElementString("TotalOrdinaryDividendsAmt", div.e1099DIV_DetailTotalOrdinaryDividendsAmt);
            if (div.e1099DIV_DetailQualifiedDividendsAmt != "0")
                xmlWriter.WriteElementString("QualifiedDividendsAmt", div.e1099DIV_DetailQualifiedDividendsAmt);
            if (div.e1099DIV_DetailTotalCapitalDistributionsAmt != "0")
                xmlWriter.WriteElementString("TotalCapitalDistributionsAmt", div.e1099DIV_DetailTotalCapitalDistributionsAmt);
            if (div.e1099DIV_DetailUnrecapturedSection1250GainAmt != "0")
                xmlWriter.WriteElementString("UnrecapturedSection1250GainAmt", div.e1099DIV_DetailUnrecapturedSection1250GainAmt);
            if (div.e1099DIV_DetailCapitalGainSect1202Amt != "0")
                xmlWriter.WriteElementString("CapitalGainSect1202Amt", div.e1099DIV_DetailCapitalGainSect1202Amt);
            if (div.e1099DIV_DetailCollectibles28PercentGainAmt != "0")
                xmlWriter.WriteElementString("Collectibles28PercentGainAmt", div.e1099DIV_DetailCollectibles28PercentGainAmt);
            if (div.e1099DIV_DetailSection897OrdinaryDividendsAmt != "0")
                xmlWriter.WriteElementString("Section897OrdinaryDividendsAmt", div.e1099DIV_DetailSection897OrdinaryDividendsAmt);
            if (div.e1099DIV_DetailSection897CapitalGainAmt != "0")
                xmlWriter.WriteElementString("Section897CapitalGainAmt", div.e1099DIV_DetailSection897CapitalGainAmt);
            if (div.e1099DIV_DetailNondividendDistributionsAmt != "0")
                xmlWriter.WriteElementString("NondividendDistributionsAmt", div.e1099DIV_DetailNondividendDistributionsAmt);
            if (div.e1099DIV_DetailFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", div.e1099DIV_DetailFederalIncomeTaxWithheldAmt);
            if (div.e1099DIV_DetailSection199ADividendsAmt != "0")
                xmlWriter.WriteElementString("Section199ADividendsAmt", div.e1099DIV_DetailSection199ADividendsAmt);
            if (div.e1099DIV_DetailInvestmentExpenseAmt != "0")
                xmlWriter.WriteElementString("InvestmentExpenseAmt", div.e1099DIV_DetailInvestmentExpenseAmt);
            if (div.e1099DIV_DetailForeignTaxesPaidAmt != "0")
                xmlWriter.WriteElementString("ForeignTaxesPaidAmt", div.e1099DIV_DetailForeignTaxesPaidAmt);
            // The country or possession code is a text field, so it is tested for null or empty
            // rather than against "0"; an empty code omits the element.
            if (!String.IsNullOrEmpty(div.e1099DIV_DetailForeignCountryOrUSPossessionCd))
            {
                xmlWriter.WriteElementString("ForeignCountryOrUSPossessionCd", div.e1099DIV_DetailForeignCountryOrUSPossessionCd);
            }
            if (div.e1099DIV_DetailCashLiquidationDistriAmt != "0")
                xmlWriter.WriteElementString("CashLiquidationDistriAmt", div.e1099DIV_DetailCashLiquidationDistriAmt);
            if (div.e1099DIV_DetailNoncashLiquidationDistriAmt != "0")
                xmlWriter.WriteElementString("NoncashLiquidationDistriAmt", div.e1099DIV_DetailNoncashLiquidationDistriAmt);
            if (div.e1099DIV_DetailExemptInterestDividendsAmt != "0")
                xmlWriter.WriteElementString("ExemptInterestDividendsAmt", div.e1099DIV_DetailExemptInterestDividendsAmt);
            if (div.e1099DIV_DetailPrivateActivityBondIntDivAmt != "0")
                xmlWriter.WriteElementString("PrivateActivityBondIntDivAmt", div.e1099DIV_DetailPrivateActivityBondIntDivAmt);
            // Closes IRS1099DIV; the writer returns to the depth it had before the StartElement
            // call.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Counterpart of the dividend total group for interest, again taking the company as a
        /// parameter instead of reading strCompanyID.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099INTTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1099IntRecord _1099intdata = new Form1099IntRecord();
            // Replaces the class field Form1099IntList with this company's interest records for
            // strTaxYear, so later readers of that field see this company's data.
            Form1099IntList = form1099Int.Process1099INT(companyID, strTaxYear);
            // The summary record is computed only from the list loaded on the previous line, so
            // the two calls must stay in this order.
            _1099intdata = form1099Int.Process1099INTTotalGrp(Form1099IntList);

            xmlWriter.WriteStartElement("IRS1099INTTotal");
            // Interest income comes first and the tax-exempt bond premium last; the element order
            // follows the order of these checks exactly.
            if (_1099intdata.e1099INT_TotalInterestIncomeAmt != "0")
                xmlWriter.WriteElementString("InterestIncomeAmt", _1099intdata.e1099INT_TotalInterestIncomeAmt);
            if (_1099intdata.e1099INT_TotalEarlyWithdrawalPenaltyAmt != "0")
                xmlWriter.WriteElementString("EarlyWithdrawalPenaltyAmt", _1099intdata.e1099INT_TotalEarlyWithdrawalPenaltyAmt);
            if (_1099intdata.e1099INT_TotalUSSavingsBondsTreasObligIntAmt != "0")
                xmlWriter.WriteElementString("USSavingsBondsTreasObligIntAmt", _1099intdata.e1099INT_TotalUSSavingsBondsTreasObligIntAmt);
            if (_1099intdata.e1099INT_TotalFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099intdata.e1099INT_TotalFederalIncomeTaxWithheldAmt);
            if (_1099intdata.e1099INT_TotalInvestmentExpenseAmt != "0")
                xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099intdata.e1099INT_TotalInvestmentExpenseAmt);
            if (_1099intdata.e1099INT_TotalForeignTaxesPaidAmt != "0")
                xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099intdata.e1099INT_TotalForeignTaxesPaidAmt);
            if (_1099intdata.e1099INT_TotalTaxExemptInterestAmt != "0")
                xmlWriter.WriteElementString("TaxExemptInterestAmt", _1099intdata.e1099INT_TotalTaxExemptInterestAmt);
            if (_1099intdata.e1099INT_TotalSpcfdPrvtActyBondInterestAmt != "0")
                xmlWriter.WriteElementString("SpcfdPrvtActyBondInterestAmt", _1099intdata.e1099INT_TotalSpcfdPrvtActyBondInterestAmt);
            if (_1099intdata.e1099INT_TotalMarketDiscountAmt != "0")
                xmlWriter.WriteElementString("MarketDiscountAmt", _1099intdata.e1099INT_TotalMarketDiscountAmt);
            if (_1099intdata.e1099INT_TotalBondPremiumAmt != "0")
                xmlWriter.WriteElementString("BondPremiumAmt", _1099intdata.e1099INT_TotalBondPremiumAmt);
            if (_1099intdata.e1099INT_TotalTreasuryObligBondPremiumAmt != "0")
                xmlWriter.WriteElementString("TreasuryObligBondPremiumAmt", _1099intdata.e1099INT_TotalTreasuryObligBondPremiumAmt);
            if (_1099intdata.e1099INT_TotalTaxExemptBondPremiumAmt != "0")
                xmlWriter.WriteElementString("TaxExemptBondPremiumAmt", _1099intdata.e1099INT_TotalTaxExemptBondPremiumAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099INT element for a single payee, with generic fields first and interest
        /// fields after them.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099INTDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData genericData = new GenericFormData();
            genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            
            // The interest detail record shares m_err with the generic data call; neither result
            // is checked before writing.
            Form1099IntRecord _1099intdata = form1099Int.Process1099INTDetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099INT");
            ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
            // Second TIN notice is written before FATCA here, the reverse of the dividend detail
            // method, and both are written even when empty.
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099intdata.e1099INT_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099intdata.e1099INT_DetailFATCAFilingRequirementInd);
            // The routing transit number and the other identifier strings below use a
            // null-or-empty test, so a missing number omits its element rather than writing an
            // empty tag.
            if (!String.IsNullOrEmpty(_1099intdata.e1099INT_DetailPayerRoutingTransitNum))
                xmlWriter.WriteElementString("PayerRoutingTransitNum", _1099intdata.e1099INT_DetailPayerRoutingTransitNum);
            if (_1099intdata.e1099INT_DetailInterestIncomeAmt != "0")
                xmlWriter.WriteElementString("InterestIncomeAmt", _1099intdata.e1099INT_DetailInterestIncomeAmt);
            if (_1099intdata.e1099INT_DetailEarlyWithdrawalPenaltyAmt != "0")
                xmlWriter.WriteElementString("EarlyWithdrawalPenaltyAmt", _1099intdata.e1099INT_DetailEarlyWithdrawalPenaltyAmt);
            if (_1099intdata.e1099INT_DetailUSSavingsBondsTreasObligIntAmt != "0")
                xmlWriter.WriteElementString("USSavingsBondsTreasObligIntAmt", _1099intdata.e1099INT_DetailUSSavingsBondsTreasObligIntAmt);
            if (_1099intdata.e1099INT_DetailFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099intdata.e1099INT_DetailFederalIncomeTaxWithheldAmt);
            if (_1099intdata.e1099INT_DetailInvestmentExpenseAmt != "0")
                xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099intdata.e1099INT_DetailInvestmentExpenseAmt);
            if (_1099intdata.e1099INT_DetailForeignTaxesPaidAmt != "0")
                xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099intdata.e1099INT_DetailForeignTaxesPaidAmt);
            if (!String.IsNullOrEmpty(_1099intdata.e1099INT_DetailForeignCountryOrUSPossessionCd))
                xmlWriter.WriteElementString("ForeignCountryOrUSPossessionCd", _1099intdata.e1099INT_DetailForeignCountryOrUSPossessionCd);
            if (_1099intdata.e1099INT_DetailTaxExemptInterestAmt != "0")
                xmlWriter.WriteElementString("TaxExemptInterestAmt", _1099intdata.e1099INT_DetailTaxExemptInterestAmt);
            if (_1099intdata.e1099INT_DetailSpcfdPrvtActyBondInterestAmt != "0")
                xmlWriter.WriteElementString("SpcfdPrvtActyBondInterestAmt", _1099intdata.e1099INT_DetailSpcfdPrvtActyBondInterestAmt);
            if (_1099intdata.e1099INT_DetailMarketDiscountAmt != "0")
                xmlWriter.WriteElementString("MarketDiscountAmt", _1099intdata.e1099INT_DetailMarketDiscountAmt);
            if (_1099intdata.e1099INT_DetailBondPremiumAmt != "0")
                xmlWriter.WriteElementString("BondPremiumAmt", _1099intdata.e1099INT_DetailBondPremiumAmt);
            if (_1099intdata.e1099INT_DetailTreasuryObligBondPremiumAmt != "0")
                xmlWriter.WriteElementString("TreasuryObligBondPremiumAmt", _1099intdata.e1099INT_DetailTreasuryObligBondPremiumAmt);
            if (_1099intdata.e1099INT_DetailTaxExemptBondPremiumAmt != "0")
                xmlWriter.WriteElementString("TaxExemptBondPremiumAmt", _1099intdata.e1099INT_DetailTaxExemptBondPremiumAmt);
            // The CUSIP number is the last optional field; when it is null or empty, the element
            // is left out and IRS1099INT ends with whichever amount was written last.
            if (!String.IsNullOrEmpty(_1099intdata.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum))
                xmlWriter.WriteElementString("TaxExemptTaxCreditBondCUSIPNum", _1099intdata.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum);
            // Closes IRS1099INT, returning the writer to its entry depth for the caller's next
            // record.
            xmlWriter.WriteEndElement();
        }
    }
}
