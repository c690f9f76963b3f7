/*
 * Writes the XML for 1098-T, 1099-A, 1099-B and 1099-C: one totals group per form and one
 * history-totals element per recipient record. Each detail method gets the shared payee data and
 * the form's own values from processor objects, then writes the shared fields first through
 * ComposeFrmDetailsGeneric, followed by the form fields. An amount equal to the ten-zero string is
 * left out, while indicators are always written. The A and C total methods load their record lists
 * into fields as they run; the B total methods read form1099BRecords as already filled. Each
 * method opens and closes only its own elements, so the writer must already be placed where they
 * belong.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using System.Xml;

namespace TorsaVan
{
    partial class XML1099
    {
        /// <summary>
        /// NoInlining keeps this method, like each writer method below, out of JIT inlining, so it
        /// shows as its own frame in stack traces.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1098TDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic_Data = new GenericFormData();
            // Both processors take m_err by ref and may record into it. Nothing here checks it, so
            // the element is written either way.
            generic_Data = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1098TData _1098tData = new Form1098TData();
            _1098tData = tuitionProcessor.Process1098TDetails(strCompanyID, current1099, ref m_err);

            //1098 T Details 
            xmlWriter.WriteStartElement("IRS1098THistoryTotals");
            // The shared payee and record fields go first inside the element, before the tax year.
            ComposeFrmDetailsGeneric(ref xmlWriter, generic_Data, recordID);

            // The tax year comes from the strTaxYear field, not from the record.
            xmlWriter.WriteElementString("TaxYr", strTaxYear);

            // An amount equal to the ten-zero string counts as an empty box and is skipped. Any
            // other text, such as "0000012500", is written as is. The match is exact, so a zero of
            // any other width is written.
            if (_1098tData.e1098T_DetailPaymentsReceivedQlfyExpnssAmt != "0000000000")
                xmlWriter.WriteElementString("PymtsRcvdForQlfyExpns", _1098tData.e1098T_DetailPaymentsReceivedQlfyExpnssAmt);

            if (_1098tData.e1098T_DetailPriorYearAdjustmentsAmt != "0000000000")
                xmlWriter.WriteElementString("PriorYrAdjAmt", _1098tData.e1098T_DetailPriorYearAdjustmentsAmt);

            if (_1098tData.e1098T_DetailGrantsOrScholarshipsAmt != "0000000000")
                xmlWriter.WriteElementString("GrantsOrScholarshipsAmt", _1098tData.e1098T_DetailGrantsOrScholarshipsAmt);

            if (_1098tData.e1098T_DetailPYAdjGrantsOrScholarshipsAmt != "0000000000")
                xmlWriter.WriteElementString("PYAdjGrantsOrScholarshpsAmt", _1098tData.e1098T_DetailPYAdjGrantsOrScholarshipsAmt);

            // These three indicators are written on every call, whatever their value.
            xmlWriter.WriteElementString("PymtRcvdInAmtInclSpclPeriodInd", _1098tData.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd);
            xmlWriter.WriteElementString("HalfTmStudentInd", _1098tData.e1098T_DetailHalfTimeStudentInd);
            xmlWriter.WriteElementString("GrdStudentInd", _1098tData.e1098T_DetailGraduateStudentInd);

            // This amount is written after the indicators. The writer emits elements in call
            // order, so moving this check changes the file.
            if (_1098tData.e1098T_DetailInsReimbursementOrRefundAmt != "0000000000")
                xmlWriter.WriteElementString("InsReimbursementOrRefundAmt", _1098tData.e1098T_DetailInsReimbursementOrRefundAmt);

            // Closes IRS1098THistoryTotals, so every element above, the shared fields included, is
            // its child.
            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099ATotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1099AData _1099aData = new Form1099AData();
            // Loads the year's 1099-A records into the form1099ARecords field using the companyID
            // argument, replacing what was there. The totals are built from that list.
            form1099ARecords = _1099a.Process1099A(companyID, strTaxYear);
            _1099aData = _1099a.ProcesTotalAmtGrp(form1099ARecords);

            //1099A Totals - PricipalBalanceDueAmt, FairMarketValueAmt 
            xmlWriter.WriteStartElement("A1099Totals");

            if (_1099aData.e1099A_TotalPrincipalBalanceDueAmt != "0000000000")
                xmlWriter.WriteElementString("PrincipalBalanceDueAmt", _1099aData.e1099A_TotalPrincipalBalanceDueAmt);

            if (_1099aData.e1099A_TotalFairMarketValueAmt != "0000000000")
                xmlWriter.WriteElementString("FairMarketValueAmt", _1099aData.e1099A_TotalFairMarketValueAmt);

            // Closes A1099Totals. The element is written even when both amounts are zero, and then
            // it holds no children.
            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099ADetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic_Data = new GenericFormData();
            generic_Data = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099AData _1099aData = new Form1099AData();
            // The detail values use the strCompanyID field, not a parameter.
            _1099aData = _1099a.ProcessADetails(strCompanyID, current1099, ref m_err);

            //1099A Details 
            xmlWriter.WriteStartElement("IRS1099AHistoryTotals");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic_Data, recordID);

            // Dates and descriptions are text, so they are skipped when null or empty rather than
            // by the zero test.
            if (!string.IsNullOrEmpty(_1099aData.e1099A_DetailAbandonmentOrAcquisitionDt)) {
                xmlWriter.WriteElementString("AbandonmentOrAcquisitionDt", _1099aData.e1099A_DetailAbandonmentOrAcquisitionDt);
            }

            if (_1099aData.e1099A_DetailPrincipalBalanceDueAmt != "0000000000")
                xmlWriter.WriteElementString("PrincipalBalanceDueAmt", _1099aData.e1099A_DetailPrincipalBalanceDueAmt);

            if (_1099aData.e1099A_DetailFairMarketValueAmt != "0000000000")
                xmlWriter.WriteElementString("FairMarketValueAmt", _1099aData.e1099A_DetailFairMarketValueAmt);

            // PersonallyLiableInd is written on every call, between the amounts and the
            // description.
            xmlWriter.WriteElementString("PersonallyLiableInd", _1099aData.e1099A_DetailPersonallyLiableInd);

            if (!string.IsNullOrEmpty(_1099aData.e1099A_DetailPropertyDesc1)) {
                xmlWriter.WriteElementString("PropertyDesc1", _1099aData.e1099A_DetailPropertyDesc1);
            }

            xmlWriter.WriteEndElement();
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099BTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // Unlike the A and C totals, this method loads nothing and does not use companyID.
            // form1099BRecords is read as it stands, so it must be filled before this call.
            Form1099BData _1099bData = _1099b.Process1099BTotalGrp(form1099BRecords);

            //1099B Totals 
            xmlWriter.WriteStartElement("B1099Totals");

            // Federal withholding is written as FedTaxWithheldAmt here, while the detail record
            // uses FederalIncomeTaxWithheldAmt.
            if (_1099bData.e1099B_TotalFederalIncomeTaxWithheldAmt != "0000000000")
                xmlWriter.WriteElementString("FedTaxWithheldAmt", _1099bData.e1099B_TotalFederalIncomeTaxWithheldAmt);

            if (_1099bData.e1099B_TotalProceedsAmt != "0000000000")
                xmlWriter.WriteElementString("ProceedsAmt", _1099bData.e1099B_TotalProceedsAmt);
            if (_1099bData.e1099B_TotalCostOrOtherBasisAmt != "0000000000")
                xmlWriter.WriteElementString("CostOrOtherBasisAmt", _1099bData.e1099B_TotalCostOrOtherBasisAmt);
            if (_1099bData.e1099B_TotalAccruedMarketDiscountAmt != "0000000000")
                xmlWriter.WriteElementString("AccruedMarketDiscountAmt", _1099bData.e1099B_TotalAccruedMarketDiscountAmt);
            if (_1099bData.e1099B_TotalNondeductibleWashSaleLossAmt != "0000000000")
                xmlWriter.WriteElementString("NondeductibleWashSaleLossAmt", _1099bData.e1099B_TotalNondeductibleWashSaleLossAmt);
            if (_1099bData.e1099B_TotalTYClosedContractProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("TYClosedContractProfitLossAmt", _1099bData.e1099B_TotalTYClosedContractProfitLossAmt);
            if (_1099bData.e1099B_TotalPriorYrOpenCntrctProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("PriorYrOpenCntrctProfitLossAmt", _1099bData.e1099B_TotalPriorYrOpenCntrctProfitLossAmt);
            if (_1099bData.e1099B_TotalCYOpenCntrctProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("CYOpenCntrctProfitLossAmt", _1099bData.e1099B_TotalCYOpenCntrctProfitLossAmt);
            if (_1099bData.e1099B_TotalCntrctAggregateProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("CntrctAggregateProfitLossAmt", _1099bData.e1099B_TotalCntrctAggregateProfitLossAmt);
            // The blank lines do not break the if; it still governs the BarterAmt write that
            // follows.
            if (_1099bData.e1099B_TotalBarterAmt != "0000000000")

                xmlWriter.WriteElementString("BarterAmt", _1099bData.e1099B_TotalBarterAmt);

            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099BTotalStateTaxGrp(ref XmlTextWriter xmlWriter, List<string> stateList)
        {
            // stateList.Count is read first, so the list must not be null. An empty list writes
            // nothing.
            if (stateList.Count > 0)
            {
                for(int i =0;i< stateList.Count; i++)
                {
                    // Each state's totals are computed over the whole form1099BRecords list, so
                    // the work grows with the number of states times the number of records.
                    _1099BStateData _1099bStateData = _1099b.Process1099BTotalStateGrp(form1099BRecords, stateList[i]);
                    xmlWriter.WriteStartElement("StateTaxTotals");
                    // Unlike the federal totals, every state element is written in this fixed
                    // order, zero amounts included.
                    xmlWriter.WriteElementString("StateAbbreviationCd", stateList[i]);
                    xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", _1099bStateData.e1099B_StateTotalTotalReportedRcpntFormCnt);
                    xmlWriter.WriteElementString("FedTaxWithheldAmt", _1099bStateData.e1099B_StateTotalFederalIncomeTaxWithheldAmt);
                    xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099bStateData.e1099B_StateTotalStateTaxWithheldAmt);
                    xmlWriter.WriteElementString("ProceedsAmt", _1099bStateData.e1099B_StateTotalProceedsAmt);
                    xmlWriter.WriteElementString("CostOrOtherBasisAmt", _1099bStateData.e1099B_StateTotalCostOrOtherBasisAmt);
                    xmlWriter.WriteElementString("AccruedMarketDiscountAmt", _1099bStateData.e1099B_StateTotalAccruedMarketDiscountAmt);
                    xmlWriter.WriteElementString("NondeductibleWashSaleLossAmt", _1099bStateData.e1099B_StateTotalNondeductibleWashSaleLossAmt);
                    xmlWriter.WriteElementString("TYClosedContractProfitLossAmt", _1099bStateData.e1099B_StateTotalTYClosedContractProfitLossAmt);
                    xmlWriter.WriteElementString("PriorYrOpenCntrctProfitLossAmt", _1099bStateData.e1099B_StateTotalPriorYrOpenCntrctProfitLossAmt);
                    xmlWriter.WriteElementString("CYOpenCntrctProfitLossAmt", _1099bStateData.e1099B_StateTotalCYOpenCntrctProfitLossAmt);
                    xmlWriter.WriteElementString("CntrctAggregateProfitLossAmt", _1099bStateData.e1099B_StateTotalCntrctAggregateProfitLossAmt);
                    xmlWriter.WriteElementString("BarterAmt", _1099bStateData.e1099B_StateTotalBarterAmt);
                    // Closes this state's StateTaxTotals, so the states come out as siblings.
                    xmlWriter.WriteEndElement();
                }
            }
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099BDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic_Data = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            // Both builders use the strCompanyID field and can record into m_err; the element is
            // written regardless.
            Form1099BData _1099bData = _1099b.Process1099BDetails(strCompanyID, current1099, ref m_err);

            //1099B Details 
            xmlWriter.WriteStartElement("IRS1099BHistoryTotals");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic_Data, recordID);

            // The two indicators are always written, right after the shared fields.
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099bData.e1099B_DetailSecondTINNoticeInd);

            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099bData.e1099B_DetailFATCAFilingRequirementInd);
            
            // The code, description and dates are written only when present; a null or empty value
            // leaves the element out.
            if (!string.IsNullOrEmpty(_1099bData.e1099B_DetailForm8949ApplicableCheckboxCd)) {
                xmlWriter.WriteElementString("Form8949ApplicableCheckboxCd", _1099bData.e1099B_DetailForm8949ApplicableCheckboxCd);
            }
            if (!string.IsNullOrEmpty(_1099bData.e1099B_DetailPropertyDesc)) {
                xmlWriter.WriteElementString("PropertyDesc", _1099bData.e1099B_DetailPropertyDesc);
            }
            if (!string.IsNullOrEmpty(_1099bData.e1099B_DetailAcquiredDt)) {
                xmlWriter.WriteElementString("AcquiredDt", _1099bData.e1099B_DetailAcquiredDt);
            }

            if (!string.IsNullOrEmpty(_1099bData.e1099B_DetailSoldOrDisposedDt)) {
                xmlWriter.WriteElementString("SoldOrDisposedDt", _1099bData.e1099B_DetailSoldOrDisposedDt);
            }

            if (_1099bData.e1099B_DetailProceedsAmt != "0000000000")
                xmlWriter.WriteElementString("ProceedsAmt", _1099bData.e1099B_DetailProceedsAmt);
            if (_1099bData.e1099B_DetailCostOrOtherBasisAmt != "0000000000")
                xmlWriter.WriteElementString("CostOrOtherBasisAmt", _1099bData.e1099B_DetailCostOrOtherBasisAmt);
            if (_1099bData.e1099B_DetailAccruedMarketDiscountAmt != "0000000000")
                xmlWriter.WriteElementString("AccruedMarketDiscountAmt", _1099bData.e1099B_DetailAccruedMarketDiscountAmt);
            if (_1099bData.e1099B_DetailNondeductibleWashSaleLossAmt != "0000000000")
                xmlWriter.WriteElementString("NondeductibleWashSaleLossAmt", _1099bData.e1099B_DetailNondeductibleWashSaleLossAmt);

            // The five gain and kind indicators are written on every call, in this order.
            xmlWriter.WriteElementString("ShortTermGainLossInd", _1099bData.e1099B_DetailShortTermGainLossInd);

            xmlWriter.WriteElementString("LongTermGainLossInd", _1099bData.e1099B_DetailLongTermGainLossInd);

            xmlWriter.WriteElementString("OrdinaryInd", _1099bData.e1099B_DetailOrdinaryInd);

            xmlWriter.WriteElementString("CollectiblesInd", _1099bData.e1099B_DetailCollectiblesInd);

            xmlWriter.WriteElementString("QOFInd", _1099bData.e1099B_DetailQOFInd);

            // In the detail record, federal withholding comes after the indicators. In the totals
            // group it comes first.
            if (_1099bData.e1099B_DetailFederalIncomeTaxWithheldAmt != "0000000000")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099bData.e1099B_DetailFederalIncomeTaxWithheldAmt);

            // The four proceeds and loss indicators are always written.
            xmlWriter.WriteElementString("NoncoveredSecurityInd", _1099bData.e1099B_DetailNoncoveredSecurityInd);

            xmlWriter.WriteElementString("GrossProceedsInd", _1099bData.e1099B_DetailGrossProceedsInd);

            xmlWriter.WriteElementString("NetProceedsInd", _1099bData.e1099B_DetailNetProceedsInd);

            xmlWriter.WriteElementString("LossNotAllowedInd", _1099bData.e1099B_DetailLossNotAllowedInd);

            if (_1099bData.e1099B_DetailTYClosedContractProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("TYClosedContractProfitLossAmt", _1099bData.e1099B_DetailTYClosedContractProfitLossAmt);
            if (_1099bData.e1099B_DetailPriorYrOpenCntrctProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("PriorYrOpenCntrctProfitLossAmt", _1099bData.e1099B_DetailPriorYrOpenCntrctProfitLossAmt);
            if (_1099bData.e1099B_DetailCYOpenCntrctProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("CYOpenCntrctProfitLossAmt", _1099bData.e1099B_DetailCYOpenCntrctProfitLossAmt);
            if (_1099bData.e1099B_DetailCntrctAggregateProfitLossAmt != "0000000000")
                xmlWriter.WriteElementString("CntrctAggregateProfitLossAmt", _1099bData.e1099B_DetailCntrctAggregateProfitLossAmt);

            xmlWriter.WriteElementString("BasisReportedInd", _1099bData.e1099B_DetailBasisReportedInd);

            if (_1099bData.e1099B_DetailBarterAmt != "0000000000")
                xmlWriter.WriteElementString("BarterAmt", _1099bData.e1099B_DetailBarterAmt);

            // A null state list writes no state groups, and the record is still closed below.
            if(_1099bData.e1099B_DetailsStateList != null)
            {
                // The count is read once, so the loop covers only the entries present at this
                // point.
                int stateListLength = _1099bData.e1099B_DetailsStateList.Count;
                for (int idx = 0; idx < stateListLength; idx++)
                {
                    // Each state becomes a StateTaxWithholdingGrp. It holds the state code and a
                    // nested StateReportingPayerGrp with the ID and the withheld amount, which is
                    // written even when it is zero.
                    xmlWriter.WriteStartElement("StateTaxWithholdingGrp");
                    xmlWriter.WriteElementString("StateAbbreviationCd", _1099bData.e1099B_DetailsStateList[idx].DetailStateAbbreviationCd);
                    xmlWriter.WriteStartElement("StateReportingPayerGrp");
                    xmlWriter.WriteElementString("StateIdNum", _1099bData.e1099B_DetailsStateList[idx].DetailStateidNum);
                    xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099bData.e1099B_DetailsStateList[idx].DetailStateTaxWithheldAmt);
                    // Closes StateReportingPayerGrp, then StateTaxWithholdingGrp. The two ends
                    // must pair with the two starts in this order, or later elements land at the
                    // wrong depth.
                    xmlWriter.WriteEndElement();
                    xmlWriter.WriteEndElement();
                }
            }

            // Closes IRS1099BHistoryTotals after the state loop, so the state groups are its
            // children.
            xmlWriter.WriteEndElement();
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099CTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // Loads the year's 1099-C records into form1099CRecords from the companyID argument.
            // The totals are then built from that list.
            form1099CRecords = _1099c.Process1099C(companyID, strTaxYear);
            _1099Cdata _1099cData = _1099c.Process1099cTotalGrp(form1099CRecords);

            //1099C Totals 
            xmlWriter.WriteStartElement("C1099Totals");

            // Each total is written only when it differs from the ten-zero string, and the group
            // is closed even when it is empty.
            if (_1099cData.e1099C_TotalDebtDischargeAmt != "0000000000")
                xmlWriter.WriteElementString("DebtDischargeAmt", _1099cData.e1099C_TotalDebtDischargeAmt);

            if (_1099cData.e1099C_TotalInterestAmt != "0000000000")
                xmlWriter.WriteElementString("InterestAmt", _1099cData.e1099C_TotalInterestAmt);

            if (_1099cData.e1099C_TotalFairMarketValueAmt != "0000000000")
                xmlWriter.WriteElementString("FairMarketValueAmt", _1099cData.e1099C_TotalFairMarketValueAmt);

            xmlWriter.WriteEndElement();
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099CDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic_Data = new GenericFormData();
            generic_Data = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            // The detail values use the strCompanyID field and may record into m_err without
            // stopping the write.
            _1099Cdata _1099cData = _1099c.Process1099CDetails(strCompanyID, current1099, ref m_err);

            //1099C Details 
            xmlWriter.WriteStartElement("IRS1099CHistoryTotals");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic_Data, recordID);

            // The event date is written only when it is present.
            if (!string.IsNullOrEmpty(_1099cData.e1099C_DetailIdentifiableEventDt))
                xmlWriter.WriteElementString("IdentifiableEventDt", _1099cData.e1099C_DetailIdentifiableEventDt);

            if (_1099cData.e1099C_DetailDebtDischargeAmt != "0000000000")
                xmlWriter.WriteElementString("DebtDischargeAmt", _1099cData.e1099C_DetailDebtDischargeAmt);
            if (_1099cData.e1099C_DetailInterestAmt != "0000000000")
                xmlWriter.WriteElementString("InterestAmt", _1099cData.e1099C_DetailInterestAmt);

            if (!string.IsNullOrEmpty(_1099cData.e1099C_DetailDebtDesc)) {
                xmlWriter.WriteElementString("DebtDesc", _1099cData.e1099C_DetailDebtDesc);
            }

            // The liability indicator and the event code are written on every call, whatever their
            // value.
            xmlWriter.WriteElementString("DebtorLiableDebtRepaymentInd", _1099cData.e1099C_DetailDebtorLiableDebtRepaymentInd);

            xmlWriter.WriteElementString("IdentifiableEventCd", _1099cData.e1099C_DetailIdentifiableEventCd);

            // Fair market value comes last in the detail record, after the event code, while it is
            // the third element of the C totals group.
            if (_1099cData.e1099C_DetailFairMarketValueAmt != "0000000000")
                xmlWriter.WriteElementString("FairMarketValueAmt", _1099cData.e1099C_DetailFairMarketValueAmt);

            xmlWriter.WriteEndElement();
        }
    }
}
