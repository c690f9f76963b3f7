/*
 * Writes the form-specific TotalGrp and Details elements for 1099-K, 1099-MISC, 1099-NEC and
 * 1099-OID into an XML document that the caller is already writing with an XmlTextWriter. Each
 * totals method asks a form processor for a company's records for strTaxYear, stores that list in
 * a class field, reduces it to one totals object and writes that object as a TotalGrp element.
 * Each details method takes one Main1099 record, fetches its generic data and its form-specific
 * data, and writes one Details element whose generic children come first through
 * ComposeFrmDetailsGeneric. All values arrive as strings and are written without conversion, so
 * their formatting is set by the processors. Some elements are skipped when their string is
 * exactly "0", or null or empty, while others are always written.
 */
using System;
using System.Xml;
using System.Data.Linq;
using System.Windows.Forms;
using RalnoTec;
using TaxSolution;
using C1.C1Zip;


namespace TorsaVan
{
    partial class XML1099
    {
        /// <summary>
        /// Builds the 1099-K TotalGrp element. NoInlining stops the JIT from inlining this method,
        /// as on every method here. The caller must have the writer inside the enclosing element;
        /// the single start element is closed before return, so the writer ends at the depth it
        /// started.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099KTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // create class instance holders
            Form1099KData _1099kDataTotals = new Form1099KData();

            // Process Data Record
            Form1099KList = form1099K.Process1099K(companyID, strTaxYear);
            // The list goes into the Form1099KList field rather than a local, so it stays
            // available to other members of the class after this call; the totals call receives
            // only this list.
            _1099kDataTotals = form1099K.Process1099KTotalGrp(Form1099KList);

            // Start 1099K totals group
            xmlWriter.WriteStartElement("TotalGrp");

            // Write record totals xml group data
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099kDataTotals.e1099K_TotalFederalIncomeTaxWithheldAmt);
            // Every 1099-K total is written unconditionally, zero or not, including all twelve
            // monthly totals, unlike the MISC and OID totals, which drop values equal to "0".
            // Elements appear in the order of these lines, so moving a line moves the element in
            // the output.
            xmlWriter.WriteElementString("TotalGrossAmt", _1099kDataTotals.e1099K_TotalGrossAmt);
            xmlWriter.WriteElementString("TotalCardNotPresentTransAmt", _1099kDataTotals.e1099K_TotalCardNotPresentTransAmt);
            xmlWriter.WriteElementString("TotalJanuaryAmt", _1099kDataTotals.e1099K_TotalJanuaryAmt);
            xmlWriter.WriteElementString("TotalFebruaryAmt", _1099kDataTotals.e1099K_TotalFebruaryAmt);
            xmlWriter.WriteElementString("TotalMarchAmt", _1099kDataTotals.e1099K_TotalMarchAmt);
            xmlWriter.WriteElementString("TotalAprilAmt", _1099kDataTotals.e1099K_TotalAprilAmt);
            xmlWriter.WriteElementString("TotalMayAmt", _1099kDataTotals.e1099K_TotalMayAmt);
            xmlWriter.WriteElementString("TotalJuneAmt", _1099kDataTotals.e1099K_TotalJuneAmt);
            xmlWriter.WriteElementString("TotalJulyAmt", _1099kDataTotals.e1099K_TotalJulyAmt);
            xmlWriter.WriteElementString("TotalAugustAmt", _1099kDataTotals.e1099K_TotalAugustAmt);
            xmlWriter.WriteElementString("TotalSeptemberAmt", _1099kDataTotals.e1099K_TotalSeptemberAmt);
            xmlWriter.WriteElementString("TotalOctoberAmt", _1099kDataTotals.e1099K_TotalOctoberAmt);
            xmlWriter.WriteElementString("TotalNovemberAmt", _1099kDataTotals.e1099K_TotalNovemberAmt);
            xmlWriter.WriteElementString("TotalDecemberAmt", _1099kDataTotals.e1099K_TotalDecemberAmt);

            //end Form1099k Total Grp
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one 1099-K Details element for current1099. Company data comes from the
        /// strCompanyID field, not a parameter, so that field must be set before this is called;
        /// recordID is only passed on to ComposeFrmDetailsGeneric.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099KDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            // create class instance holders
            GenericFormData generic1099Kdata = new GenericFormData();
            // Both processor calls share the m_err field by reference, so the second call can
            // overwrite what the first left there; this method never reads m_err and writes the
            // element regardless of its value.
            generic1099Kdata = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099KData _1099kData = form1099K.Process1099KDetails(strCompanyID, current1099, ref m_err);

            // start Form1099K Details group
            xmlWriter.WriteStartElement("Details");

            // Compose generic details (ie. Payer Tin, Vendor info, etc)
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099Kdata, recordID);

            // Write form specific Details Data
            xmlWriter.WriteElementString("PSEInd", _1099kData.e1099K_DetailPSEInd);
            // The four indicator elements are written for every record, even when empty, unlike
            // the name, phone, category and count elements below.
            xmlWriter.WriteElementString("EPFOrOtherThirdPartyInd", _1099kData.e1099K_DetailEPFOrOtherThirdPartyInd);
            xmlWriter.WriteElementString("PaymentCardInd", _1099kData.e1099K_DetailPaymentCardInd);
            xmlWriter.WriteElementString("ThirdPartyNetworkInd", _1099kData.e1099K_DetailThirdPartyNetworkInd);

            // IsNullOrEmpty skips only null and "" values; a string of spaces still passes.
            // Example: a PSENm of null writes nothing, while a PSENm of " " writes a PSENm element
            // holding one space.
            if (!String.IsNullOrEmpty(_1099kData.e1099K_DetailPSENm))
            {
                xmlWriter.WriteElementString("PSENm", _1099kData.e1099K_DetailPSENm);
            }
            if (!String.IsNullOrEmpty(_1099kData.e1099K_DetailPSEPhoneNum))
            {
                xmlWriter.WriteElementString("PSEPhoneNum", _1099kData.e1099K_DetailPSEPhoneNum);
            }
            
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099kData.e1099K_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("GrossAmt", _1099kData.e1099K_DetailGrossAmt);
            xmlWriter.WriteElementString("CardNotPresentTransAmt", _1099kData.e1099K_DetailCardNotPresentTransAmt);
           
            // MerchantCategoryCd and PaymentTransactionCnt follow the same empty test, and when
            // present they sit between CardNotPresentTransAmt and FederalIncomeTaxWithheldAmt.
            if (!String.IsNullOrEmpty(_1099kData.e1099K_DetailMerchantCategoryCd))
            {
                xmlWriter.WriteElementString("MerchantCategoryCd", _1099kData.e1099K_DetailMerchantCategoryCd);
            }
            if (!String.IsNullOrEmpty(_1099kData.e1099K_DetailPaymentTransactionCnt))
            {
                xmlWriter.WriteElementString("PaymentTransactionCnt", _1099kData.e1099K_DetailPaymentTransactionCnt);
            }

            // Withholding and the twelve monthly amounts are always written, so a record with no
            // January activity still gets a JanuaryAmt holding whatever string the processor
            // produced.
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099kData.e1099K_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("JanuaryAmt", _1099kData.e1099K_DetailJanuaryAmt);
            xmlWriter.WriteElementString("FebruaryAmt", _1099kData.e1099K_DetailFebruaryAmt);
            xmlWriter.WriteElementString("MarchAmt", _1099kData.e1099K_DetailMarchAmt);
            xmlWriter.WriteElementString("AprilAmt", _1099kData.e1099K_DetailAprilAmt);
            xmlWriter.WriteElementString("MayAmt", _1099kData.e1099K_DetailMayAmt);
            xmlWriter.WriteElementString("JuneAmt", _1099kData.e1099K_DetailJuneAmt);
            xmlWriter.WriteElementString("JulyAmt", _1099kData.e1099K_DetailJulyAmt);
            xmlWriter.WriteElementString("AugustAmt", _1099kData.e1099K_DetailAugustAmt);
            xmlWriter.WriteElementString("SeptemberAmt", _1099kData.e1099K_DetailSeptemberAmt);
            xmlWriter.WriteElementString("OctoberAmt", _1099kData.e1099K_DetailOctoberAmt);
            xmlWriter.WriteElementString("NovemberAmt", _1099kData.e1099K_DetailNovemberAmt);
            xmlWriter.WriteElementString("DecemberAmt", _1099kData.e1099K_DetailDecemberAmt);
           
            // end Form1099K details
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Builds the 1099-MISC TotalGrp element. dontIncludeUnder is only forwarded to
        /// Process1099MISC, which decides what enters Form1099MiscList; this method uses the flag
        /// for nothing else. The company comes from the companyID parameter, while the details
        /// method uses the strCompanyID field.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099MISCTotalGrp(ref XmlTextWriter xmlWriter, string companyID, bool dontIncludeUnder)
        {
            // create class instance holders
            MiscFormData _1099miscDataTotals = new MiscFormData();

            // Process Data Record
            Form1099MiscList = form1099Misc.Process1099MISC(companyID, strTaxYear, dontIncludeUnder);
            // The totals are computed from the list just stored in Form1099MiscList, so totals and
            // the stored records come from the same fetch.
            _1099miscDataTotals = form1099Misc.Process1099MISCTotalGrp(Form1099MiscList);

            // Start 1099MISC totals group
            xmlWriter.WriteStartElement("TotalGrp");

            // Write record totals xml group data
            if (_1099miscDataTotals.e1099MISC_TotalFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099miscDataTotals.e1099MISC_TotalFederalIncomeTaxWithheldAmt);
            // Like the withholding test above, each total is compared with "0" by ordinal string
            // equality, not as a number. Example: "0" skips TotalCashTipsAmt, but "0.00" does not
            // equal "0" and is written, and a null value also passes the test. Whether a zero
            // total is dropped therefore depends on how Process1099MISCTotalGrp formats it.
            if (_1099miscDataTotals.e1099MISC_TotalCashTipsAmt != "0")
                xmlWriter.WriteElementString("TotalCashTipsAmt", _1099miscDataTotals.e1099MISC_TotalCashTipsAmt);
            if (_1099miscDataTotals.e1099MISC_TotalRentAmt != "0")
                xmlWriter.WriteElementString("TotalRentAmt", _1099miscDataTotals.e1099MISC_TotalRentAmt);
            if (_1099miscDataTotals.e1099MISC_TotalRoyaltyAmt != "0")
                xmlWriter.WriteElementString("TotalRoyaltyAmt", _1099miscDataTotals.e1099MISC_TotalRoyaltyAmt);
            if (_1099miscDataTotals.e1099MISC_TotalOtherIncomeAmt != "0")
                xmlWriter.WriteElementString("TotalOtherIncomeAmt", _1099miscDataTotals.e1099MISC_TotalOtherIncomeAmt);
            if (_1099miscDataTotals.e1099MISC_TotalFishingBoatProceedsAmt != "0")
                xmlWriter.WriteElementString("TotalFishingBoatProceedsAmt", _1099miscDataTotals.e1099MISC_TotalFishingBoatProceedsAmt);
            if (_1099miscDataTotals.e1099MISC_TotalMedicalHealthCarePaymentsAmt != "0")
                xmlWriter.WriteElementString("TotalMedicalHealthCarePaymentsAmt", _1099miscDataTotals.e1099MISC_TotalMedicalHealthCarePaymentsAmt);
            if (_1099miscDataTotals.e1099MISC_TotalSubstitutePaymentsAmt != "0")
                xmlWriter.WriteElementString("TotalSubstitutePaymentsAmt", _1099miscDataTotals.e1099MISC_TotalSubstitutePaymentsAmt);
            if (_1099miscDataTotals.e1099MISC_TotalCropInsuranceProceedsAmt != "0")
                xmlWriter.WriteElementString("TotalCropInsuranceProceedsAmt", _1099miscDataTotals.e1099MISC_TotalCropInsuranceProceedsAmt);
            if (_1099miscDataTotals.e1099MISC_TotalAttorneyGrossProceedsPaidAmt != "0")
                xmlWriter.WriteElementString("TotalAttorneyGrossProceedsPaidAmt", _1099miscDataTotals.e1099MISC_TotalAttorneyGrossProceedsPaidAmt);
            if (_1099miscDataTotals.e1099MISC_TotalFishPurchasedForResaleAmt != "0")
                xmlWriter.WriteElementString("TotalFishPurchasedForResaleAmt", _1099miscDataTotals.e1099MISC_TotalFishPurchasedForResaleAmt);
            if (_1099miscDataTotals.e1099MISC_TotalSection409ADeferralsAmt != "0")
                xmlWriter.WriteElementString("TotalSection409ADeferralsAmt", _1099miscDataTotals.e1099MISC_TotalSection409ADeferralsAmt);
            if (_1099miscDataTotals.e1099MISC_TotalOvertimeCompensationAmt != "0")
                xmlWriter.WriteElementString("TotalOvertimeCompensationAmt", _1099miscDataTotals.e1099MISC_TotalOvertimeCompensationAmt);
            if (_1099miscDataTotals.e1099MISC_TotalNonqlfyDeferredCompensationAmt != "0")
                xmlWriter.WriteElementString("TotalNonqlfyDeferredCompensationAmt", _1099miscDataTotals.e1099MISC_TotalNonqlfyDeferredCompensationAmt);

            // Start and end are unconditional, so if every total equals "0" an empty TotalGrp is
            // still written.
            xmlWriter.WriteEndElement();
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099MISCDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            // create class instance holders
            GenericFormData generic1099MISCdata = new GenericFormData();
            // Generic data is fetched first, and ComposeFrmDetailsGeneric runs right after Details
            // opens, so generic children always precede the MISC-specific ones.
            generic1099MISCdata = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            MiscFormData _1099miscData = new MiscFormData();
            _1099miscData = form1099Misc.Process1099MISCDetails(strCompanyID, current1099, ref m_err);

            // start Form1099MISC Details group
            xmlWriter.WriteStartElement("Details");

            // Compose generic details (ie. Payer Tin, Vendor info, etc)
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099MISCdata, recordID);

            // Write form specific Details Data
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099miscData.e1099MISC_DetailSecondTINNoticeInd);
            // SecondTINNoticeInd, FATCAFilingRequirementInd and, further down,
            // DirectSaleAboveThresholdInd are written for every record; the amounts around them
            // are written only when not exactly "0".
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099miscData.e1099MISC_DetailFATCAFilingRequirementInd);
            // The amount order here differs from the totals group: withholding follows the income
            // amounts and CashTipsAmt comes near the end, so each group's order has to be kept
            // separately.
            if (_1099miscData.e1099MISC_DetailRentAmt != "0")
                xmlWriter.WriteElementString("RentAmt", _1099miscData.e1099MISC_DetailRentAmt);
            if (_1099miscData.e1099MISC_DetailRoyaltyAmt != "0")
                xmlWriter.WriteElementString("RoyaltyAmt", _1099miscData.e1099MISC_DetailRoyaltyAmt);
            if (_1099miscData.e1099MISC_DetailOtherIncomeAmt != "0")
                xmlWriter.WriteElementString("OtherIncomeAmt", _1099miscData.e1099MISC_DetailOtherIncomeAmt);
            if (_1099miscData.e1099MISC_DetailFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099miscData.e1099MISC_DetailFederalIncomeTaxWithheldAmt);
            if (_1099miscData.e1099MISC_DetailFishingBoatProceedsAmt != "0")
                xmlWriter.WriteElementString("FishingBoatProceedsAmt", _1099miscData.e1099MISC_DetailFishingBoatProceedsAmt);
            if (_1099miscData.e1099MISC_DetailMedicalHealthCarePaymentsAmt != "0")
                xmlWriter.WriteElementString("MedicalHealthCarePaymentsAmt", _1099miscData.e1099MISC_DetailMedicalHealthCarePaymentsAmt);

            // This unconditional indicator sits between the health care amount and the substitute
            // payments amount, splitting the conditional amounts into two runs.
            xmlWriter.WriteElementString("DirectSaleAboveThresholdInd", _1099miscData.e1099MISC_DetailDirectSaleAboveThresholdInd);

            if (_1099miscData.e1099MISC_DetailSubstitutePaymentsAmt != "0")
                xmlWriter.WriteElementString("SubstitutePaymentsAmt", _1099miscData.e1099MISC_DetailSubstitutePaymentsAmt);
            if (_1099miscData.e1099MISC_DetailCropInsuranceProceedsAmt != "0")
                xmlWriter.WriteElementString("CropInsuranceProceedsAmt", _1099miscData.e1099MISC_DetailCropInsuranceProceedsAmt);
            if (_1099miscData.e1099MISC_DetailAttorneyGrossProceedsPaidAmt != "0")
                xmlWriter.WriteElementString("AttorneyGrossProceedsPaidAmt", _1099miscData.e1099MISC_DetailAttorneyGrossProceedsPaidAmt);
            if (_1099miscData.e1099MISC_DetailFishPurchasedForResaleAmt != "0")
                xmlWriter.WriteElementString("FishPurchasedForResaleAmt", _1099miscData.e1099MISC_DetailFishPurchasedForResaleAmt);
            if (_1099miscData.e1099MISC_DetailSection409ADeferralsAmt != "0")
                xmlWriter.WriteElementString("Section409ADeferralsAmt", _1099miscData.e1099MISC_DetailSection409ADeferralsAmt);
            if (_1099miscData.e1099MISC_DetailCashTipsAmt != "0")
                xmlWriter.WriteElementString("CashTipsAmt", _1099miscData.e1099MISC_DetailCashTipsAmt);
            // Unlike the amounts, the occupation code is tested with IsNullOrEmpty, so a code of
            // "0" is written while null or "" is skipped; when present it lands between
            // CashTipsAmt and OvertimeCompensationAmt.
            if (!String.IsNullOrEmpty(_1099miscData.e1099MISC_DetailTreasuryTippedOccupationCd))
            {
                xmlWriter.WriteElementString("TreasuryTippedOccupationCd", _1099miscData.e1099MISC_DetailTreasuryTippedOccupationCd);
            }
            if (_1099miscData.e1099MISC_DetailOvertimeCompensationAmt != "0")
                xmlWriter.WriteElementString("OvertimeCompensationAmt", _1099miscData.e1099MISC_DetailOvertimeCompensationAmt);
            if (_1099miscData.e1099MISC_DetailNonqlfyDeferredCompensationAmt != "0")
                xmlWriter.WriteElementString("NonqlfyDeferredCompensationAmt", _1099miscData.e1099MISC_DetailNonqlfyDeferredCompensationAmt);
            
            // end Form1099MISC details
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Builds the 1099-NEC TotalGrp element; dontIncludeUnder is handed to Process1099NEC, and
        /// the resulting list is kept in Form1099NecList before totals are taken from it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099NECTotalGrp(ref XmlTextWriter xmlWriter, string companyID, bool dontIncludeUnder)
        {
            // create class instance holders
            Form1099NecData _1099necDataTotals = new Form1099NecData();

            // Process Data Record
            Form1099NecList = form1099Nec.Process1099NEC(companyID, strTaxYear, dontIncludeUnder);
            _1099necDataTotals = form1099Nec.Process1099NECTotalGrp(Form1099NecList);

            // Start 1099NEC totals group
            xmlWriter.WriteStartElement("TotalGrp");

            // Write record totals xml group data
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099necDataTotals.e1099NEC_TotalFederalIncomeTaxWithheldAmt);
            // NEC totals have no "0" test: all three are written on every run, zero or not.
            xmlWriter.WriteElementString("TotalNonemployeeCompensationAmt", _1099necDataTotals.e1099NEC_TotalNonemployeeCompensationAmt);
            xmlWriter.WriteElementString("TotalExcessParachutePaymentAmt", _1099necDataTotals.e1099NEC_TotalExcessParachutePaymentAmt);

            xmlWriter.WriteEndElement();
        }
        
        /// <summary>
        /// Writes one 1099-NEC Details element: generic children from ComposeFrmDetailsGeneric,
        /// then five NEC children written for every record with no empty or zero checks.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099NECDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            // create class instance holders
            GenericFormData generic1099NECdata = new GenericFormData();
            // As with K and MISC, both calls take company data from strCompanyID and share m_err
            // by reference.
            generic1099NECdata = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099NecData _1099necData = new Form1099NecData();
            _1099necData = form1099Nec.Process1099NECDetails(strCompanyID, current1099, ref m_err);

            // start Form1099NEC Details group
            xmlWriter.WriteStartElement("Details");

            // Compose generic details (ie. Payer Tin, Vendor info, etc)
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099NECdata, recordID);

            // Write form specific Details Data
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099necData.e1099NEC_DetailSecondTINNoticeInd);
            // Values go out as the processor formatted them, so a zero compensation amount appears
            // in whatever string form Process1099NECDetails returned.
            xmlWriter.WriteElementString("NonemployeeCompensationAmt", _1099necData.e1099NEC_DetailNonemployeeCompensationAmt);
            xmlWriter.WriteElementString("DirectSaleAboveThresholdInd", _1099necData.e1099NEC_DetailDirectSaleAboveThresholdInd);
            xmlWriter.WriteElementString("ExcessParachutePaymentAmt", _1099necData.e1099NEC_DetailExcessParachutePaymentAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099necData.e1099NEC_DetailFederalIncomeTaxWithheldAmt);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Builds the 1099-OID TotalGrp element from a list stored in Form1099OidList. The
        /// processor here is oidProcessor, and Process1099OID takes no dontIncludeUnder flag, so no
        /// such choice reaches it from this method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void Compose1099OIDTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // create class instance holders
            OidFormData _1099oidDataTotals = new OidFormData();

            // Process Data Record
            Form1099OidList = oidProcessor.Process1099OID(companyID, strTaxYear);
            _1099oidDataTotals = oidProcessor.Process1099OIDTotalGrp(Form1099OidList);

            // Start 1099OID totals group
            xmlWriter.WriteStartElement("TotalGrp");

            // Write record totals xml group data
            if (_1099oidDataTotals.e1099OID_TotalFederalIncomeTaxWithheldAmt != "0")
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099oidDataTotals.e1099OID_TotalFederalIncomeTaxWithheldAmt);
            // Every OID total follows the MISC rule: the exact string "0" suppresses the element,
            // while any other string, including "0.00" or null, is written. Example: a
            // TotalMarketDiscountAmt of "125.50" yields an element with text 125.50, while "0"
            // yields none.
            if (_1099oidDataTotals.e1099OID_TotalOriginalIssueDiscountAmt != "0")
                xmlWriter.WriteElementString("TotalOriginalIssueDiscountAmt", _1099oidDataTotals.e1099OID_TotalOriginalIssueDiscountAmt);
            if (_1099oidDataTotals.e1099OID_TotalOtherPeriodicInterestAmt != "0")
                xmlWriter.WriteElementString("TotalOtherPeriodicInterestAmt", _1099oidDataTotals.e1099OID_TotalOtherPeriodicInterestAmt);
            if (_1099oidDataTotals.e1099OID_TotalEarlyWithdrawalPenaltyAmt != "0")
                xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099oidDataTotals.e1099OID_TotalEarlyWithdrawalPenaltyAmt);
            if (_1099oidDataTotals.e1099OID_TotalMarketDiscountAmt != "0")
                xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099oidDataTotals.e1099OID_TotalMarketDiscountAmt);
            if (_1099oidDataTotals.e1099OID_TotalAcquisitionPremiumAmt != "0")
                xmlWriter.WriteElementString("TotalAcquisitionPremiumAmt", _1099oidDataTotals.e1099OID_TotalAcquisitionPremiumAmt);
            if (_1099oidDataTotals.e1099OID_TotalTreasuryObligationOIDAmt != "0")
                xmlWriter.WriteElementString("TotalTreasuryObligationOIDAmt", _1099oidDataTotals.e1099OID_TotalTreasuryObligationOIDAmt);
            if (_1099oidDataTotals.e1099OID_TotalInvestmentExpenseAmt != "0")
                xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099oidDataTotals.e1099OID_TotalInvestmentExpenseAmt);
            if (_1099oidDataTotals.e1099OID_TotalBondPremiumAmt != "0")
                xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099oidDataTotals.e1099OID_TotalBondPremiumAmt);
            if (_1099oidDataTotals.e1099OID_TotalTaxExemptOIDAmt != "0")
                xmlWriter.WriteElementString("TotalTaxExemptOIDAmt", _1099oidDataTotals.e1099OID_TotalTaxExemptOIDAmt);

            // Closes TotalGrp so the writer returns to the caller's depth; an all-"0" result still
            // leaves an empty TotalGrp in the output.
            xmlWriter.WriteEndElement();
        }
    }
}
