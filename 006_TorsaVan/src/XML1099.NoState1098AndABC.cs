/*
 * Builds the XML elements for Forms 1098, 1098-E, 1098-T, 1099-A, 1099-B and 1099-C, writing them
 * into an XmlTextWriter that the caller passes by reference. Each totals method loads the
 * company's records for strTaxYear into a list field of the class, reduces that list to one totals
 * object and writes a Totals element. Each details method fetches generic data and form data for
 * one Main1099 record. It opens a Detail element, writes the shared part through
 * ComposeFrmDetailsGeneric and then the form's own fields. Every method closes the element it
 * opens, so the caller only needs the writer positioned inside the parent element. The processors
 * share the m_err field by reference and the strCompanyID and strTaxYear fields.
 */
using System.Xml;
using System.Windows.Forms;
using WELSANOR;

// reference to c1zip.ua assembly
using C1.C1Zip;

namespace TorsaVan
{
    partial class XML1099
    {
        #region "Compose Form 1098"

        /// <summary>
        /// Composition of 1098 Details Group
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1098Details(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            Form1098Data data1098 = new Form1098Data();
            GenericFormData generic1099Info = new GenericFormData();

            // Both processors read the company from the strCompanyID field, not a parameter, and
            // take m_err by reference, so any error they record lands in the shared field; this
            // method writes the element whether or not m_err was set.
            generic1099Info = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            data1098 = Form1098Handler.Process1098Details(strCompanyID, current1099, ref m_err);

            // Opens IRS1098Detail, which every branch below leaves open until the final
            // WriteEndElement, so the element stays balanced whichever branches run; the generic
            // part shared by all forms comes first.
            xmlWriter.WriteStartElement("IRS1098Detail");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099Info, recordID);
            // The interest, principal, refund, premium and points amounts are written
            // unconditionally, with no "0.00" omission as in the 1099 methods; the origination
            // date is written only when non-empty.
            xmlWriter.WriteElementString("MortgageInterestReceivedAmt", data1098.e1098_DetailMortgageInterestReceivedAmt);
            xmlWriter.WriteElementString("OutstandingMortgPrincipalAmt", data1098.e1098_DetailOutstandingMortgPrincipalAmt);
            if (!string.IsNullOrEmpty(data1098.e1098_DetailMortgageOriginationDt))
            {
                xmlWriter.WriteElementString("MortgageOriginationDt", data1098.e1098_DetailMortgageOriginationDt);
            }
            xmlWriter.WriteElementString("OverpaidInterestRefundAmt", data1098.e1098_DetailOverpaidInterestRefundAmt);
            xmlWriter.WriteElementString("MortgageInsurancePremiumsAmt", data1098.e1098_DetailMortgageInsurancePremiumsAmt);
            xmlWriter.WriteElementString("PrincipalResidencePurchasePointsPaidAmt", data1098.e1098_DetailPrinResPurchasePointsPaidAmt);
            // The indicator picks the property layout: "X" writes the indicator and an optional
            // PropertyDesc; an empty string writes an empty indicator followed by an address or
            // description; any other value, including null (null == "" is false), writes neither
            // the indicator nor any property data.
            if (data1098.e1098_DetailPropAddrSameBorrowerAddrInd == "X")
            {
                xmlWriter.WriteElementString("PropAddrSameBorrowerAddrInd", data1098.e1098_DetailPropAddrSameBorrowerAddrInd);
                if (!string.IsNullOrEmpty(data1098.e1098_DetailPropertyDesc))
                {
                    xmlWriter.WriteElementString("PropertyDesc", data1098.e1098_DetailPropertyDesc);
                }
            }
            else if (data1098.e1098_DetailPropAddrSameBorrowerAddrInd  == "")
            {
                xmlWriter.WriteElementString("PropAddrSameBorrowerAddrInd", data1098.e1098_DetailPropAddrSameBorrowerAddrInd);
                if (!string.IsNullOrEmpty(data1098.e1098_DetailPropAddressLine1))
                {
                    xmlWriter.WriteStartElement("IRS1098PropertyAddress");
                    xmlWriter.WriteStartElement("USAddress");
                    xmlWriter.WriteElementString("AddressLine1Txt", data1098.e1098_DetailPropAddressLine1);
                    if (!string.IsNullOrEmpty(data1098.e1098_DetailPropAddressLine2))
                    {
                        xmlWriter.WriteElementString("AddressLine2Txt", data1098.e1098_DetailPropAddressLine2);
                    }
                    xmlWriter.WriteElementString("CityNm", data1098.e1098_DetailPropCityNm);
                    xmlWriter.WriteElementString("StateAbbreviationCd", data1098.e1098_DetailPropStateAbbreviationCd);
                    xmlWriter.WriteElementString("ZIPCd", data1098.e1098_DetailPropZIPCd);
                    // These two end calls close USAddress and then IRS1098PropertyAddress;
                    // dropping either would nest the following elements inside the address.
                    xmlWriter.WriteEndElement();
                    xmlWriter.WriteEndElement();
                }
                else if (!string.IsNullOrEmpty(data1098.e1098_DetailPropertyDesc))
                {
                    xmlWriter.WriteElementString("PropertyDesc", data1098.e1098_DetailPropertyDesc);
                }
            }
            // The mortgage property count and the free text are optional and are written only when
            // non-empty.
            if (!string.IsNullOrEmpty(data1098.e1098_DetailPropertiesSecuringMortgageCnt))
            {
                xmlWriter.WriteElementString("PropertiesSecuringMortgageCnt", data1098.e1098_DetailPropertiesSecuringMortgageCnt);
            }
            if (!string.IsNullOrEmpty(data1098.e1098_DetailOtherTxt))
            {
                xmlWriter.WriteElementString("OtherTxt", data1098.e1098_DetailOtherTxt);
            }
            xmlWriter.WriteEndElement();
        }

        #endregion "Compose Form 1098"
        #region "Compose Form 1098-E"

        /// <summary>
        /// Composition of 1098-E Total Group
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1098ETotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1098EData total1098EData = new Form1098EData();

            // The Form1098EList field is replaced with this company's records for strTaxYear, and
            // the totals are then computed from that same list, so the two calls must stay in this
            // order.
            Form1098EList = form1098E.Process1098E(companyID, strTaxYear);
            total1098EData = form1098E.Process1098ETotalGrp(Form1098EList);

            // The single totals amount is written as returned, with no zero check.
            xmlWriter.WriteStartElement("IRS1098ETotals");
            xmlWriter.WriteElementString("TotalStudentLoanIntRcvdByLenderAmt", total1098EData.e1098E_TotalStudentLoanIntRcvdByLenderAmt);
            xmlWriter.WriteEndElement();
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1098EDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic1099Info = new GenericFormData();
            // Unlike the totals method, the details use the strCompanyID field rather than a
            // companyID argument, and they report errors through m_err.
            generic1099Info = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1098EData data1098E = new Form1098EData();
            data1098E = form1098E.Process1098EDetails(strCompanyID, current1099, ref m_err);

            // Inside the detail wrapper, the generic part precedes the lender interest amount and
            // the indicator, and both are written unconditionally.
            xmlWriter.WriteStartElement("IRS1098EDetail");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099Info, recordID);
            xmlWriter.WriteElementString("StudentLoanIntRcvdByLenderAmt", data1098E.e1098E_DetailStudentLoanIntRcvdByLenderAmt);
            xmlWriter.WriteElementString("NotLoanOrigFeeOrCapInterestInd", data1098E.e1098E_DetailNotLoanOrigFeeOrCapInterestInd);
            xmlWriter.WriteEndElement();
        }

        #endregion "Compose Form 1098-E"
        #region "Compose Form 1098-T"

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1098TTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1098TData total1098TData = new Form1098TData();

            // Same load-then-total order as 1098-E: Form1098TList is overwritten for strTaxYear,
            // and Process1098TotalGrp builds the totals from it.
            Form1098TList = form1098T.Process1098T(companyID, strTaxYear);
            total1098TData = form1098T.Process1098TotalGrp(Form1098TList);

            // All five totals amounts are written even when they are zero or empty.
            xmlWriter.WriteStartElement("IRS1098TTotals");
            xmlWriter.WriteElementString("TotalPaymentsReceivedQlfyExpnssAmt", total1098TData.e1098T_TotalPaymentsReceivedQlfyExpnssAmt);
            xmlWriter.WriteElementString("TotalPriorYearAdjustmentsAmt", total1098TData.e1098T_TotalPriorYearAdjustmentsAmt);
            xmlWriter.WriteElementString("TotalGrantsOrScholarshipsAmt", total1098TData.e1098T_TotalGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("TotalPYAdjGrantsOrScholarshipsAmt", total1098TData.e1098T_TotalPYAdjGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("TotalInsReimbursementOrRefundAmt", total1098TData.e1098T_TotalInsReimbursementOrRefundAmt);

            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1098TDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic1099Info = new GenericFormData();
            // Fetches generic data and 1098-T data for one record, with errors going to the shared
            // m_err field.
            generic1099Info = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1098TData data1098T = new Form1098TData();
            data1098T = form1098T.Process1098TDetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1098TDetail");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099Info, recordID);
            xmlWriter.WriteElementString("StudentNm", "");
            // The eight amounts and indicators from here on are written without empty or "0.00"
            // checks, in this fixed order.
            xmlWriter.WriteElementString("PaymentsReceivedQlfyExpnssAmt", data1098T.e1098T_DetailPaymentsReceivedQlfyExpnssAmt);
            xmlWriter.WriteElementString("PriorYearAdjustmentsAmt", data1098T.e1098T_DetailPriorYearAdjustmentsAmt);
            xmlWriter.WriteElementString("GrantsOrScholarshipsAmt", data1098T.e1098T_DetailGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("PYAdjGrantsOrScholarshipsAmt", data1098T.e1098T_DetailPYAdjGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("PymtRcvdIncldAmtSpcfdPeriodInd", data1098T.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd);
            xmlWriter.WriteElementString("HalfTimeStudentInd", data1098T.e1098T_DetailHalfTimeStudentInd);
            xmlWriter.WriteElementString("GraduateStudentInd", data1098T.e1098T_DetailGraduateStudentInd);
            xmlWriter.WriteElementString("InsReimbursementOrRefundAmt", data1098T.e1098T_DetailInsReimbursementOrRefundAmt);
            xmlWriter.WriteEndElement();
        }

        #endregion "Compose Form 1098-T"
        #region "Compose Form 1099-A"

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099ATotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1099AData total1099AData = new Form1099AData();

            // Form1099AList is refilled for the company and strTaxYear before ProcesTotalAmtGrp
            // computes totals from it, so these calls must keep their order.
            Form1099AList = abandonmentProcessor.Process1099A(companyID, strTaxYear);
            total1099AData = abandonmentProcessor.ProcesTotalAmtGrp(Form1099AList);

            xmlWriter.WriteStartElement("IRS1099ATotals");
            // A total is skipped only when it equals the text "0.00", since the comparison is on
            // strings: "0", "0.0" or null would still be written. For example, a principal of
            // "1500.00" with a fair market value of "0.00" writes only
            // TotalPrincipalBalanceDueAmt, and with both "0.00" an empty IRS1099ATotals element
            // remains.
            if (total1099AData.e1099A_TotalPrincipalBalanceDueAmt != "0.00") xmlWriter.WriteElementString("TotalPrincipalBalanceDueAmt", total1099AData.e1099A_TotalPrincipalBalanceDueAmt);
            if (total1099AData.e1099A_TotalFairMarketValueAmt != "0.00") xmlWriter.WriteElementString("TotalFairMarketValueAmt", total1099AData.e1099A_TotalFairMarketValueAmt);
            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099ADetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic1099Info = new GenericFormData();
            // Fetches generic data and abandonment data for one record, using strCompanyID and
            // m_err.
            generic1099Info = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099AData data1099A = new Form1099AData();
            data1099A = abandonmentProcessor.ProcessADetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099ADetail");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099Info, recordID);
            // The date is optional and is checked for emptiness; the two amounts below instead use
            // the "0.00" string rule.
            if (!string.IsNullOrEmpty(data1099A.e1099A_DetailAbandonmentOrAcquisitionDt))
            {
                xmlWriter.WriteElementString("AbandonmentOrAcquisitionDt", data1099A.e1099A_DetailAbandonmentOrAcquisitionDt);
            }
            if (data1099A.e1099A_DetailPrincipalBalanceDueAmt != "0.00") xmlWriter.WriteElementString("PrincipalBalanceDueAmt", data1099A.e1099A_DetailPrincipalBalanceDueAmt);
            if (data1099A.e1099A_DetailFairMarketValueAmt != "0.00") xmlWriter.WriteElementString("FairMarketValueAmt", data1099A.e1099A_DetailFairMarketValueAmt);

            // The Personally Liable indicator is always written
            xmlWriter.WriteElementString("PersonallyLiableInd", data1099A.e1099A_DetailPersonallyLiableInd);

            // The property description is written only when non-empty, after the liability
            // indicator.
            if (!string.IsNullOrEmpty(data1099A.e1099A_DetailPropertyDesc1))
            {
                xmlWriter.WriteElementString("PropertyDesc1", data1099A.e1099A_DetailPropertyDesc1);
            }
            xmlWriter.WriteEndElement();
        }

        #endregion "Compose Form 1099-A"
        #region "Compose Form 1099-B"

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099BTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // Form1099BList is overwritten with the broker records for strTaxYear, and the totals
            // object is derived from that list immediately afterwards.
            Form1099BList = brokerProcessor.Process1099B(companyID, strTaxYear);
            Form1099BData total1099BData = brokerProcessor.Process1099BTotalGrp(Form1099BList);

            xmlWriter.WriteStartElement("IRS1099BTotals");
            // Each of the ten totals is dropped when its text is exactly "0.00". The order of
            // these lines fixes the element order in the output, so a new total must be inserted
            // at its intended position.
            if (total1099BData.e1099B_TotalFederalIncomeTaxWithheldAmt != "0.00") xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", total1099BData.e1099B_TotalFederalIncomeTaxWithheldAmt);
            if (total1099BData.e1099B_TotalProceedsAmt != "0.00") xmlWriter.WriteElementString("TotalProceedsAmt", total1099BData.e1099B_TotalProceedsAmt);
            if (total1099BData.e1099B_TotalCostOrOtherBasisAmt != "0.00") xmlWriter.WriteElementString("TotalCostOrOtherBasisAmt", total1099BData.e1099B_TotalCostOrOtherBasisAmt);
            if (total1099BData.e1099B_TotalAccruedMarketDiscountAmt != "0.00") xmlWriter.WriteElementString("TotalAccruedMarketDiscountAmt", total1099BData.e1099B_TotalAccruedMarketDiscountAmt);
            if (total1099BData.e1099B_TotalNondeductibleWashSaleLossAmt != "0.00") xmlWriter.WriteElementString("TotalNondeductibleWashSaleLossAmt", total1099BData.e1099B_TotalNondeductibleWashSaleLossAmt);
            if (total1099BData.e1099B_TotalTYClosedContractProfitLossAmt != "0.00") xmlWriter.WriteElementString("TotalTYClosedContractProfitLossAmt", total1099BData.e1099B_TotalTYClosedContractProfitLossAmt);
            if (total1099BData.e1099B_TotalPriorYrOpenCntrctProfitLossAmt != "0.00") xmlWriter.WriteElementString("TotalPriorYrOpenCntrctProfitLossAmt", total1099BData.e1099B_TotalPriorYrOpenCntrctProfitLossAmt);
            if (total1099BData.e1099B_TotalCYOpenCntrctProfitLossAmt != "0.00") xmlWriter.WriteElementString("TotalCYOpenCntrctProfitLossAmt", total1099BData.e1099B_TotalCYOpenCntrctProfitLossAmt);
            if (total1099BData.e1099B_TotalCntrctAggregateProfitLossAmt != "0.00") xmlWriter.WriteElementString("TotalCntrctAggregateProfitLossAmt", total1099BData.e1099B_TotalCntrctAggregateProfitLossAmt);
            if (total1099BData.e1099B_TotalBarterAmt != "0.00") xmlWriter.WriteElementString("TotalBarterAmt", total1099BData.e1099B_TotalBarterAmt);
            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099BDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            // Declares and fills the data objects in one step, calling the same generic and broker
            // processors used elsewhere in this file.
            GenericFormData generic1099Info = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099BData data1099B = brokerProcessor.Process1099BDetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099BDetail");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099Info, recordID);
            // These two indicators are written unconditionally; the checkbox code, description and
            // both dates that follow appear only when non-empty.
            xmlWriter.WriteElementString("SecondTINNoticeInd", data1099B.e1099B_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", data1099B.e1099B_DetailFATCAFilingRequirementInd);
            if (!string.IsNullOrEmpty(data1099B.e1099B_DetailForm8949ApplicableCheckboxCd))
            {
                xmlWriter.WriteElementString("Form8949ApplicableCheckboxCd", data1099B.e1099B_DetailForm8949ApplicableCheckboxCd);
            }
            if (!string.IsNullOrEmpty(data1099B.e1099B_DetailPropertyDesc))
            {
                xmlWriter.WriteElementString("PropertyDesc", data1099B.e1099B_DetailPropertyDesc);
            }
            if (!string.IsNullOrEmpty(data1099B.e1099B_DetailAcquiredDt))
            {
                xmlWriter.WriteElementString("AcquiredDt", data1099B.e1099B_DetailAcquiredDt);
            }
            if (!string.IsNullOrEmpty(data1099B.e1099B_DetailSoldOrDisposedDt))
            {
                xmlWriter.WriteElementString("SoldOrDisposedDt", data1099B.e1099B_DetailSoldOrDisposedDt);
            }
            // The amounts use the "0.00" omission rule while the indicators between them do not,
            // so a record with zero proceeds still writes every Ind element in sequence.
            if (data1099B.e1099B_DetailProceedsAmt != "0.00") xmlWriter.WriteElementString("ProceedsAmt", data1099B.e1099B_DetailProceedsAmt);
            if (data1099B.e1099B_DetailCostOrOtherBasisAmt != "0.00") xmlWriter.WriteElementString("CostOrOtherBasisAmt", data1099B.e1099B_DetailCostOrOtherBasisAmt);
            if (data1099B.e1099B_DetailAccruedMarketDiscountAmt != "0.00") xmlWriter.WriteElementString("AccruedMarketDiscountAmt", data1099B.e1099B_DetailAccruedMarketDiscountAmt);
            if (data1099B.e1099B_DetailNondeductibleWashSaleLossAmt != "0.00") xmlWriter.WriteElementString("NondeductibleWashSaleLossAmt", data1099B.e1099B_DetailNondeductibleWashSaleLossAmt);
            // The five gain and loss type indicators are written regardless of their values.
            xmlWriter.WriteElementString("ShortTermGainLossInd", data1099B.e1099B_DetailShortTermGainLossInd);
            xmlWriter.WriteElementString("LongTermGainLossInd", data1099B.e1099B_DetailLongTermGainLossInd);
            xmlWriter.WriteElementString("OrdinaryInd", data1099B.e1099B_DetailOrdinaryInd);
            xmlWriter.WriteElementString("CollectiblesInd", data1099B.e1099B_DetailCollectiblesInd);
            xmlWriter.WriteElementString("QOFInd", data1099B.e1099B_DetailQOFInd);

            // The withholding amount is skipped at "0.00"; the four indicators after it are
            // written unconditionally.
            if (data1099B.e1099B_DetailFederalIncomeTaxWithheldAmt != "0.00") xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", data1099B.e1099B_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("NoncoveredSecurityInd", data1099B.e1099B_DetailNoncoveredSecurityInd);
            xmlWriter.WriteElementString("GrossProceedsInd", data1099B.e1099B_DetailGrossProceedsInd);
            xmlWriter.WriteElementString("NetProceedsInd", data1099B.e1099B_DetailNetProceedsInd);
            xmlWriter.WriteElementString("LossNotAllowedInd", data1099B.e1099B_DetailLossNotAllowedInd);
            // The four contract profit or loss amounts follow the same "0.00" omission rule.
            if (data1099B.e1099B_DetailTYClosedContractProfitLossAmt != "0.00") xmlWriter.WriteElementString("TYClosedContractProfitLossAmt", data1099B.e1099B_DetailTYClosedContractProfitLossAmt);
            if (data1099B.e1099B_DetailPriorYrOpenCntrctProfitLossAmt != "0.00") xmlWriter.WriteElementString("PriorYrOpenCntrctProfitLossAmt", data1099B.e1099B_DetailPriorYrOpenCntrctProfitLossAmt);
            if (data1099B.e1099B_DetailCYOpenCntrctProfitLossAmt != "0.00") xmlWriter.WriteElementString("CYOpenCntrctProfitLossAmt", data1099B.e1099B_DetailCYOpenCntrctProfitLossAmt);
            if (data1099B.e1099B_DetailCntrctAggregateProfitLossAmt != "0.00") xmlWriter.WriteElementString("CntrctAggregateProfitLossAmt", data1099B.e1099B_DetailCntrctAggregateProfitLossAmt);
            // BasisReportedInd is written unconditionally, before the optional barter amount that
            // ends the detail.
            xmlWriter.WriteElementString("BasisReportedInd", data1099B.e1099B_DetailBasisReportedInd);
            if (data1099B.e1099B_DetailBarterAmt != "0.00") xmlWriter.WriteElementString("BarterAmt", data1099B.e1099B_DetailBarterAmt);
            // Write Final 
            xmlWriter.WriteEndElement();
        }

        #endregion "Compose Form 1099-B"
        #region "Compose Form 1099-C"

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099CTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // Form1099CList is refilled for the company and strTaxYear, and Process1099cTotalGrp
            // derives the totals from that list, so the load must come first.
            Form1099CList = cancelledDebtProcessor.Process1099C(companyID, strTaxYear);
            Form1099CData total1099CData = cancelledDebtProcessor.Process1099cTotalGrp(Form1099CList);

            // The debt, interest and fair market value totals are each omitted when their text is
            // "0.00"; if all three are zero, an empty IRS1099CTotals element is still written and
            // closed.
            xmlWriter.WriteStartElement("IRS1099CTotals");
            if (total1099CData.e1099C_TotalDebtDischargeAmt != "0.00") xmlWriter.WriteElementString("TotalDebtDischargeAmt", total1099CData.e1099C_TotalDebtDischargeAmt);
            if (total1099CData.e1099C_TotalInterestAmt != "0.00") xmlWriter.WriteElementString("TotalInterestAmt", total1099CData.e1099C_TotalInterestAmt);
            if (total1099CData.e1099C_TotalFairMarketValueAmt != "0.00") xmlWriter.WriteElementString("TotalFairMarketValueAmt", total1099CData.e1099C_TotalFairMarketValueAmt);
            xmlWriter.WriteEndElement();
        }
        #endregion "Compose Form 1099-C"
    }
}
