/*
 * Turns 1099 data into XML on a writer the caller supplies, for two kinds of returns: per-payee
 * interest records and payment-card records with their overall and per-state totals. Each method
 * first asks a processor object for the figures and then writes one element per value, so the
 * output order is exactly the order of the calls. Amounts equal to Resources.no_value_amt and null
 * or empty strings are left out, while indicator fields are always written. The detail methods
 * read the company ID from the shared strCompanyID field and pass the shared m_err by reference,
 * while the total methods read the shared form1099KRecords field.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Xml;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Data.Linq;

namespace TorsaVan
{
    internal partial class XML1099
    {
        /// <summary>
        /// Writes one complete Record element for a single interest return: the generic details
        /// first, then the interest-specific fields, then zero or more state groups. The writer is
        /// only written to and never reassigned, so the ref passes the caller's own writer along.
        /// NoInlining keeps this method as its own frame, for example in stack traces.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099INTDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData data = new GenericFormData();
            // The processor gets the company ID from the strCompanyID field rather than from a
            // parameter, and gets m_err by reference, which lets it update the shared error field.
            data = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            // The interest processor returns a record whose string fields feed every write below,
            // and nothing in this method changes them.
            Form1099IntRecord _1099int_data = interestProcessor.Process1099INTDetails(strCompanyID, current1099, ref m_err);

            // Everything written from here up to the final WriteEndElement nests inside this
            // Record element. Every start below is paired with its own end, so the writer is back
            // at the caller's nesting level when the method returns.
            xmlWriter.WriteStartElement(Resources.strRecord);
            // The generic fields are written first so they come before the interest-specific
            // elements. The 1099-K detail record calls the same helper in the same position.
            ComposeFrmDetailsGeneric(ref xmlWriter, data, recordID);
            // These two indicators are written whatever their value, unlike the optional fields
            // that follow.
            xmlWriter.WriteElementString(Resources.strSecondTINNoticeInd, _1099int_data.e1099INT_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString(Resources.strFATCAFilingRequirementInd, _1099int_data.e1099INT_DetailFATCAFilingRequirementInd);
            // Optional text fields are tested for emptiness, so a null or empty routing number
            // produces no element at all.
            if (!String.IsNullOrEmpty(_1099int_data.e1099INT_DetailPayerRoutingTransitNum))
                xmlWriter.WriteElementString(Resources.strRoutingTransitNum, _1099int_data.e1099INT_DetailPayerRoutingTransitNum);
            // Amounts use a different test: one is dropped only when its text equals
            // Resources.no_value_amt under string comparison. For example, if only the interest
            // income and the federal withholding differ from no_value_amt, the record holds just
            // those two amount elements between the indicators and the state groups.
            if (_1099int_data.e1099INT_DetailInterestIncomeAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strInterestIncAmt, _1099int_data.e1099INT_DetailInterestIncomeAmt);
            if (_1099int_data.e1099INT_DetailEarlyWithdrawalPenaltyAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strEarlyWithdrawalPenAmt, _1099int_data.e1099INT_DetailEarlyWithdrawalPenaltyAmt);
            if (_1099int_data.e1099INT_DetailUSSavingsBondsTreasObligIntAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strUsSvgsBondTrsryObligIntAmt, _1099int_data.e1099INT_DetailUSSavingsBondsTreasObligIntAmt);
            if (_1099int_data.e1099INT_DetailFederalIncomeTaxWithheldAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strFedIncTaxWhldAmt, _1099int_data.e1099INT_DetailFederalIncomeTaxWithheldAmt);
            if (_1099int_data.e1099INT_DetailInvestmentExpenseAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strInvestmentExpenseAmt, _1099int_data.e1099INT_DetailInvestmentExpenseAmt);
            if (_1099int_data.e1099INT_DetailForeignTaxesPaidAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strForeignTaxPaidAmt, _1099int_data.e1099INT_DetailForeignTaxesPaidAmt);
            // Like the routing number, the country code is skipped when null or empty. Its
            // position between the foreign tax amount and the tax-exempt interest fixes where it
            // appears.
            if (!String.IsNullOrEmpty(_1099int_data.e1099INT_DetailForeignCountryOrUSPossessionCd))
                xmlWriter.WriteElementString(Resources.strCntryOrUSTerritoryCd, _1099int_data.e1099INT_DetailForeignCountryOrUSPossessionCd);
            if (_1099int_data.e1099INT_DetailTaxExemptInterestAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strTaxExemptIntAmt, _1099int_data.e1099INT_DetailTaxExemptInterestAmt);
            if (_1099int_data.e1099INT_DetailSpcfdPrvtActyBondInterestAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strPrvActBondIntAmt, _1099int_data.e1099INT_DetailSpcfdPrvtActyBondInterestAmt);
            if (_1099int_data.e1099INT_DetailMarketDiscountAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strMarketDiscntAmt, _1099int_data.e1099INT_DetailMarketDiscountAmt);
            if (_1099int_data.e1099INT_DetailBondPremiumAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strBondPremiumAmt, _1099int_data.e1099INT_DetailBondPremiumAmt);
            if (_1099int_data.e1099INT_DetailTreasuryObligBondPremiumAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strT_OBondPremiumAmt, _1099int_data.e1099INT_DetailTreasuryObligBondPremiumAmt);
            if (_1099int_data.e1099INT_DetailTaxExemptBondPremiumAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strTaxExBondPremiumAmt, _1099int_data.e1099INT_DetailTaxExemptBondPremiumAmt);
            if (!String.IsNullOrEmpty(_1099int_data.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum))
                xmlWriter.WriteElementString(Resources.strTaxExBondCusipNum, _1099int_data.e1099INT_DetailTaxExemptTaxCreditBondCUSIPNum);
            // A null state list writes no state groups, and an empty list gives the same result
            // because the loop never runs.
            if (_1099int_data.e1099INT_DetailState != null)
            {
                for (int i=0;i<_1099int_data.e1099INT_DetailState.Count;i++)
                {
                    // Each state entry produces its own StateTaxInfoGrp, in list order. The state
                    // code, ID and withheld amount inside it are written unconditionally.
                    xmlWriter.WriteStartElement(Resources.strStateTaxInfoGrp);
                    xmlWriter.WriteElementString(Resources.strStateAssignedByPayerCd, _1099int_data.e1099INT_DetailState[i].DetailStateAbbreviationCd);
                    // The payer state ID and withheld amount nest inside this inner element. It
                    // must be closed before the outer group, which is why the two end calls below
                    // come in that order.
                    xmlWriter.WriteStartElement(Resources.strPayerStateTaxNum);
                    xmlWriter.WriteElementString(Resources.strStatePayeridNum, _1099int_data.e1099INT_DetailState[i].DetailStateidNum);
                    xmlWriter.WriteElementString(Resources.strStateTaxWhldAmt, _1099int_data.e1099INT_DetailState[i].DetailStateTaxWithheldAmt);
                    xmlWriter.WriteEndElement(); //Closure of State/Local income tax reporting program info tag
                    xmlWriter.WriteEndElement(); //Closure of StateTaxInfoGrp
                }
            }
            xmlWriter.WriteEndElement(); //Closure of Record tag
        }

        /// <summary>
        /// Writes one TotalGrp element with payment-card totals from the processor, which works on
        /// the shared form1099KRecords field. The totals therefore reflect whatever that field
        /// holds at the time of the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099KTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            PaymentCard1099Data _1099kdata = new PaymentCard1099Data();
            // Unlike the detail methods, this call passes neither a company ID nor the error
            // field.
            _1099kdata = paymentCardProcessor.Process1099KTotalGrp(form1099KRecords);

            //Write the _1099K_TotalGrp group to xml
            xmlWriter.WriteStartElement(Resources.strTotalGrp);
            // Here federal withholding is written first, before the gross amount. The detail
            // record instead writes it after the tip, code and count fields, because the order of
            // these calls is the element order.
            if (_1099kdata.e1099K_TotalFederalIncomeTaxWithheldAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strFedIncTaxWhldAmt, _1099kdata.e1099K_TotalFederalIncomeTaxWithheldAmt);
            if (_1099kdata.e1099K_TotalGrossAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strGrossAmt, _1099kdata.e1099K_TotalGrossAmt);
            if (_1099kdata.e1099K_TotalCardNotPresentTransAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strCardNotPresentTransAmt, _1099kdata.e1099K_TotalCardNotPresentTransAmt);
            if (_1099kdata.e1099K_TotalCashTipsAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strCashTipsAmt, _1099kdata.e1099K_TotalCashTipsAmt);
            // The twelve monthly amounts follow in calendar order, and each is skipped on its own.
            // If February equals no_value_amt, for example, the January and March elements end up
            // adjacent.
            if (_1099kdata.e1099K_TotalJanuaryAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strJanAmt, _1099kdata.e1099K_TotalJanuaryAmt);
            if (_1099kdata.e1099K_TotalFebruaryAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strFebAmt, _1099kdata.e1099K_TotalFebruaryAmt);
            if (_1099kdata.e1099K_TotalMarchAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strMarAmt, _1099kdata.e1099K_TotalMarchAmt);
            if (_1099kdata.e1099K_TotalAprilAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strAprAmt, _1099kdata.e1099K_TotalAprilAmt);
            if (_1099kdata.e1099K_TotalMayAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strMayAmt, _1099kdata.e1099K_TotalMayAmt);
            if (_1099kdata.e1099K_TotalJuneAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strJunAmt, _1099kdata.e1099K_TotalJuneAmt);
            if (_1099kdata.e1099K_TotalJulyAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strJulAmt, _1099kdata.e1099K_TotalJulyAmt);
            if (_1099kdata.e1099K_TotalAugustAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strAugAmt, _1099kdata.e1099K_TotalAugustAmt);
            if (_1099kdata.e1099K_TotalSeptemberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strSepAmt, _1099kdata.e1099K_TotalSeptemberAmt);
            if (_1099kdata.e1099K_TotalOctoberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strOctAmt, _1099kdata.e1099K_TotalOctoberAmt);
            if (_1099kdata.e1099K_TotalNovemberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strNovAmt, _1099kdata.e1099K_TotalNovemberAmt);
            if (_1099kdata.e1099K_TotalDecemberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strDecAmt, _1099kdata.e1099K_TotalDecemberAmt);
            // Closes TotalGrp. If every amount equals no_value_amt, the group is still written,
            // just with no children.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one StateTotal element per entry of stateList. Each holds totals that the
        /// processor computes from form1099KRecords for that one state.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099KStateTotal(ref XmlTextWriter xmlWriter, List<string> stateList)
        {
            // A null list writes nothing. Duplicates are not filtered, so a state listed twice
            // produces two StateTotal groups.
            if (stateList != null)
            {
                for (int i = 0; i < stateList.Count; i++)
                {
                    // The processor is called once per state, so N states mean N separate calls
                    // over the same records.
                    PaymentCardStateData _1099kstatedata = paymentCardProcessor.Process1099K_StateTotal(form1099KRecords, stateList[i]);

                    //Write the _1099K_StateTotal group to xml
                    xmlWriter.WriteStartElement(Resources.strStateTotal);
                    // The state code is written exactly as it appears in the list, always, and
                    // always ahead of the amounts.
                    xmlWriter.WriteElementString(Resources.strStateCd, stateList[i]);
                    // The amounts follow the same rule and order as in TotalGrp: each is omitted
                    // when it equals no_value_amt.
                    if (_1099kstatedata.e1099K_StateTotalFederalIncomeTaxWithheldAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strFedIncTaxWhldAmt, _1099kstatedata.e1099K_StateTotalFederalIncomeTaxWithheldAmt);
                    if (_1099kstatedata.e1099K_StateTotalGrossAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strGrossAmt, _1099kstatedata.e1099K_StateTotalGrossAmt);
                    if (_1099kstatedata.e1099K_StateTotalCardNotPresentTransAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strCardNotPresentTransAmt, _1099kstatedata.e1099K_StateTotalCardNotPresentTransAmt);
                    if (_1099kstatedata.e1099K_StateTotalCashTipsAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strCashTipsAmt, _1099kstatedata.e1099K_StateTotalCashTipsAmt);
                    if (_1099kstatedata.e1099K_StateTotalJanuaryAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strJanAmt, _1099kstatedata.e1099K_StateTotalJanuaryAmt);
                    if (_1099kstatedata.e1099K_StateTotalFebruaryAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strFebAmt, _1099kstatedata.e1099K_StateTotalFebruaryAmt);
                    if (_1099kstatedata.e1099K_StateTotalMarchAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strMarAmt, _1099kstatedata.e1099K_StateTotalMarchAmt);
                    if (_1099kstatedata.e1099K_StateTotalAprilAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strAprAmt, _1099kstatedata.e1099K_StateTotalAprilAmt);
                    if (_1099kstatedata.e1099K_StateTotalMayAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strMayAmt, _1099kstatedata.e1099K_StateTotalMayAmt);
                    if (_1099kstatedata.e1099K_StateTotalJuneAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strJunAmt, _1099kstatedata.e1099K_StateTotalJuneAmt);
                    if (_1099kstatedata.e1099K_StateTotalJulyAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strJulAmt, _1099kstatedata.e1099K_StateTotalJulyAmt);
                    if (_1099kstatedata.e1099K_StateTotalAugustAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strAugAmt, _1099kstatedata.e1099K_StateTotalAugustAmt);
                    if (_1099kstatedata.e1099K_StateTotalSeptemberAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strSepAmt, _1099kstatedata.e1099K_StateTotalSeptemberAmt);
                    if (_1099kstatedata.e1099K_StateTotalOctoberAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strOctAmt, _1099kstatedata.e1099K_StateTotalOctoberAmt);
                    if (_1099kstatedata.e1099K_StateTotalNovemberAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strNovAmt, _1099kstatedata.e1099K_StateTotalNovemberAmt);
                    if (_1099kstatedata.e1099K_StateTotalDecemberAmt != Resources.no_value_amt)
                        xmlWriter.WriteElementString(Resources.strDecAmt, _1099kstatedata.e1099K_StateTotalDecemberAmt);
                    // Closes this state's group before the next iteration opens another, so the
                    // StateTotal elements are siblings rather than nested.
                    xmlWriter.WriteEndElement();
                }
            }
        }

        /// <summary>
        /// Writes one Record element for a single payment-card return, following the interest
        /// record's pattern: generic details, then the 1099-K fields, then any state groups. The
        /// generic helper must run right after the Record start so its fields come first.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099KDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            //Retrieve the generic record data
            GenericFormData data = new GenericFormData();
            // As in the interest record, both processors use strCompanyID and receive the shared
            // m_err by reference.
            data = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            // The returned object carries both the detail fields and the per-state list that is
            // written at the end.
            PaymentCard1099Data _1099kdata = paymentCardProcessor.Process1099KDetails(strCompanyID, current1099, ref m_err);

            
            xmlWriter.WriteStartElement(Resources.strRecord);
            ComposeFrmDetailsGeneric(ref xmlWriter, data, recordID);
            // These four indicators, plus the second TIN notice indicator below, are written
            // unconditionally.
            xmlWriter.WriteElementString(Resources.strPSEInd, _1099kdata.e1099K_DetailPSEInd);
            xmlWriter.WriteElementString(Resources.strEPFOrOtherThirdPartyInd, _1099kdata.e1099K_DetailEPFOrOtherThirdPartyInd);
            xmlWriter.WriteElementString(Resources.strPaymentCardInd, _1099kdata.e1099K_DetailPaymentCardInd);
            xmlWriter.WriteElementString(Resources.strThirdPartyNetworkInd, _1099kdata.e1099K_DetailThirdPartyNetworkInd);
            // The PSE name and phone are each omitted independently when null or empty, so one can
            // appear without the other.
            if (!String.IsNullOrEmpty(_1099kdata.e1099K_DetailPSENm))
            {
                xmlWriter.WriteElementString(Resources.strPSENm, _1099kdata.e1099K_DetailPSENm);
            }
            if (!String.IsNullOrEmpty(_1099kdata.e1099K_DetailPSEPhoneNum))
            {
                xmlWriter.WriteElementString(Resources.strPSEPhoneNum, _1099kdata.e1099K_DetailPSEPhoneNum);
            }
            // Because it is written after the optional name and phone, this indicator directly
            // follows the four indicators when both of those are absent.
            xmlWriter.WriteElementString(Resources.strSecondTINNoticeInd, _1099kdata.e1099K_DetailSecondTINNoticeInd);
            if (_1099kdata.e1099K_DetailGrossAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strGrossAmt, _1099kdata.e1099K_DetailGrossAmt);
            if (_1099kdata.e1099K_DetailCardNotPresentTransAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strCardNotPresentTransAmt, _1099kdata.e1099K_DetailCardNotPresentTransAmt);
            if (_1099kdata.e1099K_DetailCashTipsAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strCashTipsAmt, _1099kdata.e1099K_DetailCashTipsAmt);
            // The two occupation codes are tested separately, so code 2 can be written without
            // code 1.
            if (!String.IsNullOrEmpty(_1099kdata.e1099K_DetailTreasuryTippedOccupationCd1))
            {
                xmlWriter.WriteElementString(Resources.strTreasuryTippedOccupationCd1, _1099kdata.e1099K_DetailTreasuryTippedOccupationCd1);
            }
            if (!String.IsNullOrEmpty(_1099kdata.e1099K_DetailTreasuryTippedOccupationCd2))
            {
                xmlWriter.WriteElementString(Resources.strTreasuryTippedOccupationCd2, _1099kdata.e1099K_DetailTreasuryTippedOccupationCd2);
            }
            if (!String.IsNullOrEmpty(_1099kdata.e1099K_DetailMerchantCategoryCd))
            {
                xmlWriter.WriteElementString(Resources.strMerchantCategoryCd, _1099kdata.e1099K_DetailMerchantCategoryCd);
            }
            // The transaction count is text and is tested for emptiness rather than against
            // no_value_amt. Any non-empty count is therefore written, including one that matches
            // no_value_amt.
            if (!String.IsNullOrEmpty(_1099kdata.e1099K_DetailPaymentTransactionCnt))
            {
                xmlWriter.WriteElementString(Resources.strNoPaymentTransactions, _1099kdata.e1099K_DetailPaymentTransactionCnt);
            }
            // In the detail record, federal withholding sits after the codes and count and before
            // the monthly amounts.
            if (_1099kdata.e1099K_DetailFederalIncomeTaxWithheldAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strFedIncTaxWhldAmt, _1099kdata.e1099K_DetailFederalIncomeTaxWithheldAmt);
            if (_1099kdata.e1099K_DetailJanuaryAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strJanAmt, _1099kdata.e1099K_DetailJanuaryAmt);
            if (_1099kdata.e1099K_DetailFebruaryAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strFebAmt, _1099kdata.e1099K_DetailFebruaryAmt);
            if (_1099kdata.e1099K_DetailMarchAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strMarAmt, _1099kdata.e1099K_DetailMarchAmt);
            if (_1099kdata.e1099K_DetailAprilAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strAprAmt, _1099kdata.e1099K_DetailAprilAmt);
            if (_1099kdata.e1099K_DetailMayAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strMayAmt, _1099kdata.e1099K_DetailMayAmt);
            if (_1099kdata.e1099K_DetailJuneAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strJunAmt, _1099kdata.e1099K_DetailJuneAmt);
            if (_1099kdata.e1099K_DetailJulyAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strJulAmt, _1099kdata.e1099K_DetailJulyAmt);
            if (_1099kdata.e1099K_DetailAugustAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strAugAmt, _1099kdata.e1099K_DetailAugustAmt);
            if (_1099kdata.e1099K_DetailSeptemberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strSepAmt, _1099kdata.e1099K_DetailSeptemberAmt);
            if (_1099kdata.e1099K_DetailOctoberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strOctAmt, _1099kdata.e1099K_DetailOctoberAmt);
            if (_1099kdata.e1099K_DetailNovemberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strNovAmt, _1099kdata.e1099K_DetailNovemberAmt);
            if (_1099kdata.e1099K_DetailDecemberAmt != Resources.no_value_amt)
                xmlWriter.WriteElementString(Resources.strDecAmt, _1099kdata.e1099K_DetailDecemberAmt);
            // The state groups use the same layout and nesting as in the interest record. A null
            // list writes none, and the entries are written in list order.
            if (_1099kdata.e1099K_StateDetailList != null)
            {
                for (int i = 0; i < _1099kdata.e1099K_StateDetailList.Count; i++)
                {
                    xmlWriter.WriteStartElement(Resources.strStateTaxInfoGrp);
                    xmlWriter.WriteElementString(Resources.strStateAssignedByPayerCd, _1099kdata.e1099K_StateDetailList[i].DetailStateAbbreviationCd);
                    xmlWriter.WriteStartElement(Resources.strPayerStateTaxNum);
                    xmlWriter.WriteElementString(Resources.strStatePayeridNum, _1099kdata.e1099K_StateDetailList[i].DetailStateidNum);
                    xmlWriter.WriteElementString(Resources.strStateTaxWhldAmt, _1099kdata.e1099K_StateDetailList[i].DetailStateTaxWithheldAmt);
                    xmlWriter.WriteEndElement(); //Closure of State/Local income tax reporting program info tag
                    xmlWriter.WriteEndElement(); //Closure of StateTaxInfoGrp
                }
            }
            xmlWriter.WriteEndElement(); //Closure of Record tag
        }
    }
}
