/*
 * Writes the 1099-MISC and 1099-NEC parts of an XML return through an XmlTextWriter that the
 * caller owns and passes by ref. Each form type has three writers. A federal total group is built
 * from a form-record field. A per-state total is built for each state that the validator reports
 * for a list of Main1099 records. A per-record detail element writes shared generic fields first,
 * then form amounts, then one state group per state entry. All values arrive as ready-made strings
 * from the processor objects, so these methods only decide which elements appear and in what
 * order.
 */
namespace TorsaVan
{
    using System.Collections.Generic;
    using System.Linq;
    using System.Xml;

    internal partial class XML1099
    {
        #region COMPOSE 1099MISC

        /// <summary>
        /// Totals come from the form1099MiscRecords field, not from a parameter, so that field must
        /// be filled before this runs. Each amount element is left out only when its string is
        /// exactly "0" (an ordinal string comparison). Any other text, such as "0.00", is written
        /// as is. The order of the if statements sets the order of the child elements.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099MISCTotalGrp(ref XmlTextWriter xmlWriter, string companyID, bool dontIncludeUnder)
        {
            _1099MISCdata MISCdata = new _1099MISCdata();
            // The processor does all the summing over the MISC records. This method only compares
            // its string results with "0" and writes them.
            MISCdata = miscProcessor.Process1099MISCTotalGrp(form1099MiscRecords);
            // <IRS1099MISCTotalGrp>
            xmlWriter.WriteStartElement("IRS1099MISCTotalGrp");
            {
                // <FederalIncomeTaxWithheldAmt>
                if(MISCdata.e1099MISC_TotalFederalIncomeTaxWithheldAmt != "0")
                    xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", MISCdata.e1099MISC_TotalFederalIncomeTaxWithheldAmt);
                // <CashTipsAmt>
                if(MISCdata.e1099MISC_TotalCashTipsAmt != "0")
                    xmlWriter.WriteElementString("CashTipsAmt", MISCdata.e1099MISC_TotalCashTipsAmt);
                // <RentAmt>
                if(MISCdata.e1099MISC_TotalRentAmt != "0")
                    xmlWriter.WriteElementString("RentAmt", MISCdata.e1099MISC_TotalRentAmt);
                // <RoyaltyAmt>
                if(MISCdata.e1099MISC_TotalRoyaltyAmt != "0")
                    xmlWriter.WriteElementString("RoyaltyAmt", MISCdata.e1099MISC_TotalRoyaltyAmt);
                // <OtherIncomeAmt>
                if(MISCdata.e1099MISC_TotalOtherIncomeAmt != "0")
                    xmlWriter.WriteElementString("OtherIncomeAmt", MISCdata.e1099MISC_TotalOtherIncomeAmt);
                // <FishingBoatProceedsAmt>
                if(MISCdata.e1099MISC_TotalFishingBoatProceedsAmt != "0")
                    xmlWriter.WriteElementString("FishingBoatProceedsAmt", MISCdata.e1099MISC_TotalFishingBoatProceedsAmt);
                // <MedicalHealthCarePaymentsAmt>
                if(MISCdata.e1099MISC_TotalMedicalHealthCarePaymentsAmt != "0")
                    xmlWriter.WriteElementString("MedicalHealthCarePaymentsAmt", MISCdata.e1099MISC_TotalMedicalHealthCarePaymentsAmt);
                // <SubstitutePaymentsAmt>
                if(MISCdata.e1099MISC_TotalSubstitutePaymentsAmt != "0")
                    xmlWriter.WriteElementString("SubstitutePaymentsAmt", MISCdata.e1099MISC_TotalSubstitutePaymentsAmt);
                // <CropInsuranceProceedsAmt>
                if(MISCdata.e1099MISC_TotalCropInsuranceProceedsAmt != "0")
                    xmlWriter.WriteElementString("CropInsuranceProceedsAmt", MISCdata.e1099MISC_TotalCropInsuranceProceedsAmt);
                // <AttorneyGrossProceedsPaidAmt>
                if(MISCdata.e1099MISC_TotalAttorneyGrossProceedsPaidAmt != "0")
                    xmlWriter.WriteElementString("AttorneyGrossProceedsPaidAmt", MISCdata.e1099MISC_TotalAttorneyGrossProceedsPaidAmt);
                // <FishPurchasedForResaleAmt>
                if(MISCdata.e1099MISC_TotalFishPurchasedForResaleAmt != "0")
                    xmlWriter.WriteElementString("FishPurchasedForResaleAmt", MISCdata.e1099MISC_TotalFishPurchasedForResaleAmt);
                // <Section409ADeferralsAmt>
                if(MISCdata.e1099MISC_TotalSection409ADeferralsAmt != "0")
                    xmlWriter.WriteElementString("Section409ADeferralsAmt", MISCdata.e1099MISC_TotalSection409ADeferralsAmt);
                // <OvertimeCompensationAmt>
                if(MISCdata.e1099MISC_TotalOvertimeCompensationAmt != "0")
                    xmlWriter.WriteElementString("OvertimeCompensationAmt", MISCdata.e1099MISC_TotalOvertimeCompensationAmt);
                // <NonqlfyDeferredCompensationAmt>
                if(MISCdata.e1099MISC_TotalNonqlfyDeferredCompensationAmt != "0")
                    xmlWriter.WriteElementString("NonqlfyDeferredCompensationAmt", MISCdata.e1099MISC_TotalNonqlfyDeferredCompensationAmt);
            }
            // Closes IRS1099MISCTotalGrp, so the writer is back at the depth it had on entry.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099MISCStateTotal per state item from the validator. Unlike the federal
        /// total group, every amount here is written even when it is "0". If the validator returns
        /// null, no state total element is written at all.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099MISCStateTotal(ref XmlTextWriter xmlWriter, string companyID, List<Main1099> tempList)
        {
            // Only the EmployeeDemoID values go to the validator, while the whole tempList goes to
            // the processor for each state. Select keeps duplicates, so a repeated record yields a
            // repeated id.
            List<long> empIDList = tempList.Select(p => p.EmployeeDemoID).ToList();
            // The validator decides which states get a total and in what order. The output follows
            // that order.
            var state_emp = validator.getStateList(companyID, empIDList);

            // A null result skips the loop entirely. An empty collection has the same effect.
            if(state_emp != null)
            {
                // Each state item is read through Keys, and its first key is written as
                // StateAbbreviationCd. An item with no keys would make First throw after the start
                // element is already written.
                foreach(var stateItem in state_emp)
                {
                    // The processor gets the company id, the whole record list and the current
                    // state item, so all per-state filtering and summing happens there. A new data
                    // object is built for every state.
                    _1099MISCStateData MISCData = miscProcessor.Process1099MISC_StateTotal(companyID, tempList, stateItem);

                    // <IRS1099MISCStateTotal>

                    xmlWriter.WriteStartElement("IRS1099MISCStateTotal");
                    {
                        // <StateAbbreviationCd>
                        xmlWriter.WriteElementString("StateAbbreviationCd", stateItem.Keys.First());
                        // <TotalReportedRcpntFormCnt>
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", MISCData.e1099MISC_StateTotalTotalReportedRcpntFormCnt);
                        // <FederalIncomeTaxWithheldAmt>
                        xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", MISCData.e1099MISC_StateTotalFederalIncomeTaxWithheldAmt);
                        // <StateTaxWithheldAmt>
                        xmlWriter.WriteElementString("StateTaxWithheldAmt", MISCData.e1099MISC_StateTotalStateTaxWithheldAmt);
                        // <RentAmt>
                        xmlWriter.WriteElementString("RentAmt", MISCData.e1099MISC_StateTotalRentAmt);
                        // <RoyaltyAmt>
                        xmlWriter.WriteElementString("RoyaltyAmt", MISCData.e1099MISC_StateTotalRoyaltyAmt);
                        // <OtherIncomeAmt>
                        xmlWriter.WriteElementString("OtherIncomeAmt", MISCData.e1099MISC_StateTotalOtherIncomeAmt);
                        // <FishingBoatProceedsAmt>
                        xmlWriter.WriteElementString("FishingBoatProceedsAmt", MISCData.e1099MISC_StateTotalFishingBoatProceedsAmt);
                        // <MedicalHealthCarePaymentsAmt>
                        xmlWriter.WriteElementString("MedicalHealthCarePaymentsAmt", MISCData.e1099MISC_StateTotalMedicalHealthCarePaymentsAmt);
                        // <SubstitutePaymentsAmt>
                        xmlWriter.WriteElementString("SubstitutePaymentsAmt", MISCData.e1099MISC_StateTotalSubstitutePaymentsAmt);
                        // <CropInsuranceProceedsAmt>
                        xmlWriter.WriteElementString("CropInsuranceProceedsAmt", MISCData.e1099MISC_StateTotalCropInsuranceProceedsAmt);
                        // <AttorneyGrossProceedsPaidAmt>
                        xmlWriter.WriteElementString("AttorneyGrossProceedsPaidAmt", MISCData.e1099MISC_StateTotalAttorneyGrossProceedsPaidAmt);
                        // <FishPurchasedForResaleAmt>
                        xmlWriter.WriteElementString("FishPurchasedForResaleAmt", MISCData.e1099MISC_StateTotalFishPurchasedForResaleAmt);
                        // <Section409ADeferralsAmt>
                        xmlWriter.WriteElementString("Section409ADeferralsAmt", MISCData.e1099MISC_StateTotalSection409ADeferralsAmt);
                        // <CashTipsAmt>
                        xmlWriter.WriteElementString("CashTipsAmt", MISCData.e1099MISC_StateTotalCashTipsAmt);
                        // <OvertimeCompensationAmt>
                        xmlWriter.WriteElementString("OvertimeCompensationAmt", MISCData.e1099MISC_StateTotalOvertimeCompensationAmt);
                        // <NonqlfyDeferredCompensationAmt>
                        xmlWriter.WriteElementString("NonqlfyDeferredCompensationAmt", MISCData.e1099MISC_StateTotalNonqlfyDeferredCompensationAmt);
                    }
                    // Closes this state's element before the next state starts, so the states come
                    // out as sibling elements.
                    xmlWriter.WriteEndElement();
                }
            }
        }

        #region MISC Details

        /// <summary>
        /// Uses the strCompanyID field rather than a company parameter. Both processors share m_err
        /// by ref, so either can set it, and the generic one runs first. SecondTINNoticeInd,
        /// FATCAFilingRequirementInd and DirectSalesOver5000Ind are written whatever their value,
        /// while most amounts are skipped when they are "0".
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099MISCDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData tmpdatagen = new GenericFormData();
            // Generic recipient and payer data is built first because ComposeFrmDetailsGeneric
            // writes it ahead of the MISC-specific fields.
            tmpdatagen = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            _1099MISCdata tmpdatamisc = new _1099MISCdata();
            // MISC-specific amounts and the state detail list for this one record come from the
            // MISC processor.
            tmpdatamisc = miscProcessor.Process1099MISCDetails(strCompanyID, current1099, ref m_err);

            // <IRS1099MISC>
            xmlWriter.WriteStartElement("IRS1099MISC");
            {
                // The generic children go directly under IRS1099MISC before SecondTINNoticeInd.
                // The recordID is passed through unchanged.
                ComposeFrmDetailsGeneric(ref xmlWriter, tmpdatagen, recordID);

                // <SecondTINNoticeInd>
                xmlWriter.WriteElementString("SecondTINNoticeInd", tmpdatamisc.e1099MISC_DetailSecondTINNoticeInd);
                // <FATCAFilingRequirementInd>
                xmlWriter.WriteElementString("FATCAFilingRequirementInd", tmpdatamisc.e1099MISC_DetailFATCAFilingRequirementInd);
                // <RentAmt>
                if(tmpdatamisc.e1099MISC_DetailRentAmt != "0")
                    xmlWriter.WriteElementString("RentAmt", tmpdatamisc.e1099MISC_DetailRentAmt);
                // <RoyaltyAmt>
                if(tmpdatamisc.e1099MISC_DetailRoyaltyAmt != "0")
                    xmlWriter.WriteElementString("RoyaltyAmt", tmpdatamisc.e1099MISC_DetailRoyaltyAmt);
                // <OtherIncomeAmt>
                if(tmpdatamisc.e1099MISC_DetailOtherIncomeAmt != "0")
                    xmlWriter.WriteElementString("OtherIncomeAmt", tmpdatamisc.e1099MISC_DetailOtherIncomeAmt);
                // <FederalIncomeTaxWithheldAmt>
                if(tmpdatamisc.e1099MISC_DetailFederalIncomeTaxWithheldAmt != "0")
                    xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", tmpdatamisc.e1099MISC_DetailFederalIncomeTaxWithheldAmt);
                // <FishingBoatProceedsAmt>
                if(tmpdatamisc.e1099MISC_DetailFishingBoatProceedsAmt != "0")
                    xmlWriter.WriteElementString("FishingBoatProceedsAmt", tmpdatamisc.e1099MISC_DetailFishingBoatProceedsAmt);
                // <MedicalHealthCarePaymentsAmt>
                if(tmpdatamisc.e1099MISC_DetailMedicalHealthCarePaymentsAmt != "0")
                    xmlWriter.WriteElementString("MedicalHealthCarePaymentsAmt", tmpdatamisc.e1099MISC_DetailMedicalHealthCarePaymentsAmt);
                // <DirectSalesOver5000Ind>
                xmlWriter.WriteElementString("DirectSalesOver5000Ind", tmpdatamisc.e1099MISC_DetailDirectSaleAboveThresholdInd);
                // <SubstitutePaymentsAmt>
                if(tmpdatamisc.e1099MISC_DetailSubstitutePaymentsAmt != "0")
                    xmlWriter.WriteElementString("SubstitutePaymentsAmt", tmpdatamisc.e1099MISC_DetailSubstitutePaymentsAmt);
                // <CropInsuranceProceedsAmt>
                if(tmpdatamisc.e1099MISC_DetailCropInsuranceProceedsAmt != "0")
                    xmlWriter.WriteElementString("CropInsuranceProceedsAmt", tmpdatamisc.e1099MISC_DetailCropInsuranceProceedsAmt);
                // <AttorneyGrossProceedsPaidAmt>
                if(tmpdatamisc.e1099MISC_DetailAttorneyGrossProceedsPaidAmt != "0")
                    xmlWriter.WriteElementString("AttorneyGrossProceedsPaidAmt", tmpdatamisc.e1099MISC_DetailAttorneyGrossProceedsPaidAmt);
                // <FishPurchasedForResaleAmt>
                if(tmpdatamisc.e1099MISC_DetailFishPurchasedForResaleAmt != "0")
                    xmlWriter.WriteElementString("FishPurchasedForResaleAmt", tmpdatamisc.e1099MISC_DetailFishPurchasedForResaleAmt);
                // <Section409ADeferralsAmt>
                if(tmpdatamisc.e1099MISC_DetailSection409ADeferralsAmt != "0")
                    xmlWriter.WriteElementString("Section409ADeferralsAmt", tmpdatamisc.e1099MISC_DetailSection409ADeferralsAmt);
                // <CashTipsAmt>
                if(tmpdatamisc.e1099MISC_DetailCashTipsAmt != "0")
                    xmlWriter.WriteElementString("CashTipsAmt", tmpdatamisc.e1099MISC_DetailCashTipsAmt);
                // <TreasuryTippedOccupationCd1>
                if(!string.IsNullOrEmpty(tmpdatamisc.e1099MISC_DetailTreasuryTippedOccupationCd1))
                {
                    {
                        // The tip occupation codes use a null-or-empty test rather than the "0"
                        // test used for amounts. A missing code therefore drops the element, while
                        // an empty amount string would still be written.
                        xmlWriter.WriteElementString("TreasuryTippedOccupationCd1", tmpdatamisc.e1099MISC_DetailTreasuryTippedOccupationCd1);
                    }
                }
                // <TreasuryTippedOccupationCd2>
                if(!string.IsNullOrEmpty(tmpdatamisc.e1099MISC_DetailTreasuryTippedOccupationCd2))
                {
                    // Cd2 is checked on its own, so it can appear without Cd1.
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd2", tmpdatamisc.e1099MISC_DetailTreasuryTippedOccupationCd2);
                }
                // <OvertimeCompensationAmt>
                if(tmpdatamisc.e1099MISC_DetailOvertimeCompensationAmt != "0")
                    xmlWriter.WriteElementString("OvertimeCompensationAmt", tmpdatamisc.e1099MISC_DetailOvertimeCompensationAmt);
                // <NonqlfyDeferredCompensationAmt>
                if(tmpdatamisc.e1099MISC_DetailNonqlfyDeferredCompensationAmt != "0")
                    xmlWriter.WriteElementString("NonqlfyDeferredCompensationAmt", tmpdatamisc.e1099MISC_DetailNonqlfyDeferredCompensationAmt);

                #region DETAILS STATE GROUP

                // A null list writes no IRS1099MISCState element. An empty list gives the same
                // output through a zero loop count.
                if(tmpdatamisc.e1099MISC_StateDetailsList != null)
                {
                    // The count is read once, so the loop bound is fixed from this point.
                    int stateListCount = tmpdatamisc.e1099MISC_StateDetailsList.Count;

                    // Entries are written in list order, one IRS1099MISCState per entry. Each one
                    // holds an abbreviation and exactly one StateIncomeTaxGrp.
                    for(int i = 0 ; i < stateListCount ; i++)
                    {
                        // <IRS1099MISCState>

                        xmlWriter.WriteStartElement("IRS1099MISCState");
                        {
                            // <StateAbbreviationCd>
                            xmlWriter.WriteElementString("StateAbbreviationCd", tmpdatamisc.e1099MISC_StateDetailsList[i].DetailStateAbbreviationCd);

                            // <StateIncomeTaxGrp>
                            {
                                // StateIncomeTaxGrp is nested inside IRS1099MISCState. Its three
                                // children are written whatever their value, with no "0" test.
                                xmlWriter.WriteStartElement("StateIncomeTaxGrp");

                                // <StateIdNum>
                                xmlWriter.WriteElementString("StateIdNum", tmpdatamisc.e1099MISC_StateDetailsList[i].DetailStateidNum);
                                // <StateTaxWithheldAmt>
                                xmlWriter.WriteElementString("StateTaxWithheldAmt", tmpdatamisc.e1099MISC_StateDetailsList[i].DetailStateTaxWithheldAmt);
                                // <StateIncomeAmt>
                                xmlWriter.WriteElementString("StateIncomeAmt", tmpdatamisc.e1099MISC_StateDetailsList[i].DetailStateIncomeAmt);
                                // Closes StateIncomeTaxGrp first. WriteEndElement always closes
                                // the innermost open element, so this call must come before the
                                // one that closes IRS1099MISCState.
                                xmlWriter.WriteEndElement();
                            }
                        }
                        // Closes the current IRS1099MISCState, so the next entry starts as a
                        // sibling element.
                        xmlWriter.WriteEndElement();
                    }
                }
                #endregion DETAILS STATE GROUP
            }
            // Closes IRS1099MISC. The state groups end up as its last children, after every amount
            // and indicator.
            xmlWriter.WriteEndElement();
        }

        #endregion MISC Details

        #endregion COMPOSE 1099MISC

        #region COMPOSE 1099NEC

        /// <summary>
        /// Totals come from the form1099NecRecords field. Unlike the MISC total group, all five
        /// amounts are written without a "0" test, so a zero total still produces an element.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099NECTotalGrp(ref XmlTextWriter xmlWriter, string companyID, bool dontIncludeUnder)
        {
            _1099NECdata NECdata = new _1099NECdata();
            // The NEC processor does the summing. This method writes its string results unchanged.
            NECdata = necProcessor.Process1099NECTotalGrp(form1099NecRecords);
            // <IRS1099NECTotalGrp>
            xmlWriter.WriteStartElement("IRS1099NECTotalGrp");
            {
                // <FederalIncomeTaxWithheldAmt>
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", NECdata.e1099NEC_TotalFederalIncomeTaxWithheldAmt);
                // <NonemployeeCompensationAmt>
                xmlWriter.WriteElementString("NonemployeeCompensationAmt", NECdata.e1099NEC_TotalNonemployeeCompensationAmt);
                // <CashTipsAmt>
                xmlWriter.WriteElementString("CashTipsAmt", NECdata.e1099NEC_TotalCashTipsAmt);
                // <OvertimeCompensationAmt>
                xmlWriter.WriteElementString("OvertimeCompensationAmt", NECdata.e1099NEC_TotalOvertimeCompensationAmt);
                // <ExcessParachutePaymentAmt>
                xmlWriter.WriteElementString("ExcessParachutePaymentAmt", NECdata.e1099NEC_TotalExcessParachutePaymentAmt);
            }
            // Closes IRS1099NECTotalGrp and returns the writer to the depth it had on entry.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Follows the MISC state-total method, with one IRS1099NECStateTotal per validator state
        /// item. Here, though, the processor gets only the record list and the state item, not the
        /// company id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099NECStateTotalGrp(ref XmlTextWriter xmlWriter, string companyID, List<Main1099> tempList)
        {
            // Only the ids are used to ask the validator for states. Duplicates in tempList are
            // kept in the id list.
            List<long> empIDList = tempList.Select(p => p.EmployeeDemoID).ToList();
            // The validator's result sets both which states are written and in what order.
            var state_emp = validator.getStateList(companyID, empIDList);

            // A null state collection means no IRS1099NECStateTotal elements are written.
            if(state_emp != null)
            {
                // The first key of each state item becomes StateAbbreviationCd. An item with no
                // keys would make First throw after the element has been opened.
                foreach(var stateItem in state_emp)
                {
                    // Per-state counts and amounts are computed inside the processor from the
                    // whole list. Every one of them is written here, including zeros.
                    _1099NECStateData NECData = necProcessor.Process1099NEC_StateTotal(tempList, stateItem);

                    // <IRS1099NECStateTotal>

                    xmlWriter.WriteStartElement("IRS1099NECStateTotal");
                    {
                        // <StateAbbreviationCd>
                        xmlWriter.WriteElementString("StateAbbreviationCd", stateItem.Keys.First());
                        // <TotalReportedRcpntFormCnt>
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", NECData.e1099NEC_StateTotalTotalReportedRcpntFormCnt);
                        // <FederalIncomeTaxWithheldAmt>
                        xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", NECData.e1099NEC_StateTotalFederalIncomeTaxWithheldAmt);
                        // <StateTaxWithheldAmt>
                        xmlWriter.WriteElementString("StateTaxWithheldAmt", NECData.e1099NEC_StateTotalStateTaxWithheldAmt);
                        // <NonemployeeCompensationAmt>
                        xmlWriter.WriteElementString("NonemployeeCompensationAmt", NECData.e1099NEC_StateTotalNonemployeeCompensationAmt);
                        // <CashTipsAmt>
                        xmlWriter.WriteElementString("CashTipsAmt", NECData.e1099NEC_StateTotalCashTipsAmt);
                        // <OvertimeCompensationAmt>
                        xmlWriter.WriteElementString("OvertimeCompensationAmt", NECData.e1099NEC_StateTotalOvertimeCompensationAmt);
                        // <ExcessParachutePaymentAmt>
                        xmlWriter.WriteElementString("ExcessParachutePaymentAmt", NECData.e1099NEC_StateTotalExcessParachutePaymentAmt);
                    }
                    // Closes this state's total, so the states come out as siblings in validator
                    // order.
                    xmlWriter.WriteEndElement();
                }
            }
        }

        #region NEC Details

        /// <summary>
        /// Writes one IRS1099NEC element per record. Apart from the two tip occupation codes, every
        /// field, including each amount, is written unconditionally. FederalIncomeTaxWithheldAmt
        /// comes last here, whereas the MISC detail writes it among the other amounts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099NECDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData tmpdatagen = new GenericFormData();
            // The generic data is built first and shares m_err with the NEC processor call that
            // follows.
            tmpdatagen = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            _1099NECdata tmpdatanec = new _1099NECdata();
            // NEC amounts and the state detail list for this record come from the NEC processor,
            // which is given the strCompanyID field.
            tmpdatanec = necProcessor.Process1099NECDetails(strCompanyID, current1099, ref m_err);

            // <IRS1099NEC>
            xmlWriter.WriteStartElement("IRS1099NEC");
            {
                // The shared generic children are written first inside IRS1099NEC, ahead of
                // SecondTINNoticeInd.
                ComposeFrmDetailsGeneric(ref xmlWriter, tmpdatagen, recordID);

                // <SecondTINNoticeInd>
                xmlWriter.WriteElementString("SecondTINNoticeInd", tmpdatanec.e1099NEC_DetailSecondTINNoticeInd);
                // <NonemployeeCompensationAmt>
                xmlWriter.WriteElementString("NonemployeeCompensationAmt", tmpdatanec.e1099NEC_DetailNonemployeeCompensationAmt);
                // <CashTipsAmt>
                xmlWriter.WriteElementString("CashTipsAmt", tmpdatanec.e1099NEC_DetailCashTipsAmt);
                // <TreasuryTippedOccupationCd1>
                if(!string.IsNullOrEmpty(tmpdatanec.e1099NEC_DetailTreasuryTippedOccupationCd1))
                {
                    {
                        // The element is written only when the code is non-null and non-empty. A
                        // missing code leaves no element.
                        xmlWriter.WriteElementString("TreasuryTippedOccupationCd1", tmpdatanec.e1099NEC_DetailTreasuryTippedOccupationCd1);
                    }
                }
                // <TreasuryTippedOccupationCd2>
                if(!string.IsNullOrEmpty(tmpdatanec.e1099NEC_DetailTreasuryTippedOccupationCd2))
                {
                    {
                        // Cd2 is tested on its own, so it can appear without Cd1.
                        xmlWriter.WriteElementString("TreasuryTippedOccupationCd2", tmpdatanec.e1099NEC_DetailTreasuryTippedOccupationCd2);
                    }
                }
                // <OvertimeCompensationAmt>
                xmlWriter.WriteElementString("OvertimeCompensationAmt", tmpdatanec.e1099NEC_DetailOvertimeCompensationAmt);
                // <DirectSalesOver5000Ind>
                xmlWriter.WriteElementString("DirectSalesOver5000Ind", tmpdatanec.e1099NEC_DetailDirectSaleAboveThresholdInd);
                // <ExcessParachutePaymentAmt>
                xmlWriter.WriteElementString("ExcessParachutePaymentAmt", tmpdatanec.e1099NEC_DetailExcessParachutePaymentAmt);
                // <FederalIncomeTaxWithheldAmt>
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", tmpdatanec.e1099NEC_DetailFederalIncomeTaxWithheldAmt);

                #region DETAILS STATE GROUP

                // A null state list means no IRS1099NECState elements. An empty list produces none
                // either.
                if(tmpdatanec.e1099NEC_StateDetailsList != null)
                {
                    // The count is taken once before the loop, and entries are visited by index in
                    // list order.
                    int stateListCount = tmpdatanec.e1099NEC_StateDetailsList.Count;

                    // Each entry becomes one IRS1099NECState holding exactly one
                    // StateIncomeTaxGrp.
                    for(int i = 0 ; i < stateListCount ; i++)
                    {
                        // <IRS1099NECState>

                        xmlWriter.WriteStartElement("IRS1099NECState");
                        {
                            // The abbreviation comes first inside IRS1099NECState, before the
                            // nested group.
                            xmlWriter.WriteElementString("StateAbbreviationCd", tmpdatanec.e1099NEC_StateDetailsList[i].DetailStateAbbreviationCd);

                            // Opens the nested group that holds the state id, tax withheld and
                            // income for this entry.
                            xmlWriter.WriteStartElement("StateIncomeTaxGrp");
                            {
                                // All three state values are written without a "0" or empty test.
                                xmlWriter.WriteElementString("StateIdNum", tmpdatanec.e1099NEC_StateDetailsList[i].DetailStateidNum);
                                xmlWriter.WriteElementString("StateTaxWithheldAmt", tmpdatanec.e1099NEC_StateDetailsList[i].DetailStateTaxWithheldAmt);
                                xmlWriter.WriteElementString("StateIncomeAmt", tmpdatanec.e1099NEC_StateDetailsList[i].DetailStateIncomeAmt);
                            }
                            // Closes StateIncomeTaxGrp. It must come before the next
                            // WriteEndElement, since each call closes the innermost open element.
                            xmlWriter.WriteEndElement();
                        }
                        // Closes IRS1099NECState, so the next state entry becomes a sibling
                        // element.
                        xmlWriter.WriteEndElement();
                    }
                }

                #endregion DETAILS STATE GROUP
            }
            // Closes IRS1099NEC. The state groups are its last children, after all the amounts.
            xmlWriter.WriteEndElement();
        }

        #endregion NEC Details

        #endregion COMPOSE 1099NEC
    }
}
