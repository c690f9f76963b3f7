/*
 * Writes the per-record part of a 1099/1098 submission XML, plus the 1098, 1098-E and 1098-T total
 * groups, through one shared XmlTextWriter. ComposeIRSubmission1Detail picks the record list for a
 * form code and hands each record to a form-specific composer. That composer opens a RecordGrp,
 * calls ComposeFrmDetailsGeneric for the common header and recipient (which calls
 * ComposeUSAddress), then adds its own amounts. The three 1098-family total-group methods also
 * load the record lists (mortgageRecords, studentLoanRecords, tuitionRecords) that the detail pass
 * later iterates, so for those forms the total group has to be written first. Amounts are dropped
 * when their string is exactly "0", and optional text when null or empty.
 */
using System.Runtime.CompilerServices;
using System.Xml;

namespace TorsaVan
{
    internal partial class XML1099
    {
        /// <summary>
        /// Writes one IRSubmission1Detail holding a RecordGrp for every record of the given form
        /// type. The match on formTypeCd is exact and case-sensitive, on the stored keys
        /// ("1099-MISC", "1098-E"). Any other code writes an empty IRSubmission1Detail element.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void ComposeIRSubmission1Detail(ref XmlTextWriter xmlWriter, string formTypeCd, string companyID)
        {
            // RecordID numbering restarts at 1 on each call, so IDs are unique only within one
            // IRSubmission1Detail; e.g. three 1099-INT records get RecordIDs "1", "2" and "3".
            int recordNumber = 1;
            xmlWriter.WriteStartElement("IRSubmission1Detail");
            // Each branch reads its own record list field as it stands at call time, so that list
            // must already hold the records to send.
            if (formTypeCd == "1099-A")
            {
                foreach (Main1099 record in form1099ARecords)
                {
                    Compose1099ADetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    // totalFileSent is a class field that this method never resets, so across
                    // calls it keeps adding one per RecordGrp written, over every form type.
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-B")
            {
                foreach (Main1099 record in form1099BRecords)
                {
                    Compose1099BDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-C")
            {
                foreach (Main1099 record in form1099CRecords)
                {
                    Compose1099CDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-DIV")
            {
                foreach (Main1099 record in form1099DivRecords)
                {
                    Compose1099DIVDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-INT")
            {
                foreach (Main1099 record in form1099IntRecords)
                {
                    Compose1099INTDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-K")
            {
                foreach (Main1099 record in form1099KRecords)
                {
                    Compose1099KDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-MISC")
            {
                foreach (Main1099 record in form1099MiscRecords)
                {
                    Compose1099MISCDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-NEC")
            {
                foreach (Main1099 record in form1099NecRecords)
                {
                    Compose1099NECDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-OID")
            {
                foreach (Main1099 record in form1099OidRecords)
                {
                    Compose1099OIDDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-PATR")
            {
                foreach (Main1099 record in form1099PatrRecords)
                {
                    Compose1099PATRDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-Q")
            {
                foreach (Main1099 record in form1099QRecords)
                {
                    Compose1099QDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-R")
            {
                foreach (Main1099 record in form1099RRecords)
                {
                    Compose1099RDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-S")
            {
                foreach (Main1099 record in form1099SRecords)
                {
                    Compose1099SDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1099-SA")
            {
                foreach (Main1099 record in form1099SaRecords)
                {
                    Compose1099SADetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1098")
            {
                // mortgageRecords is assigned by Compose1098TotalGrp. If that has not run for this
                // company and year, this loop walks whatever the field held before.
                foreach (Main1099 record in mortgageRecords)
                {
                    Compose1098Details(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1098-E")
            {
                // studentLoanRecords is filled by Compose1098ETotalGrp, so that must run before
                // this branch.
                foreach (Main1099 record in studentLoanRecords)
                {
                    Compose1098EDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            else if (formTypeCd == "1098-T")
            {
                // tuitionRecords is filled by Compose1098TTotalGrp, so that must run before this
                // branch.
                foreach (Main1099 record in tuitionRecords)
                {
                    Compose1098TDetails(ref xmlWriter, record, recordNumber.ToString());
                    recordNumber++;
                    totalFileSent++;
                }
                recordNumber = 1;
            }
            // A matched code with an empty record list also leaves IRSubmission1Detail with no
            // RecordGrp inside.
            xmlWriter.WriteEndElement();
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void ComposeUSAddress(ref XmlTextWriter xmlWriter, GenericFormData current1099Gen)
        {
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteStartElement("RecipientUSAddressGrp");
            xmlWriter.WriteElementString("AddressLine1Txt", current1099Gen.DetailRecepientAddressLine1);
            if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientAddressLine2))
            {
                xmlWriter.WriteElementString("AddressLine2Txt", current1099Gen.DetailRecepientAddressLine2);
            }

            xmlWriter.WriteElementString("CityNm", current1099Gen.DetailRecepientCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", current1099Gen.DetailRecepientStateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", validator.GetZip(current1099Gen.DetailRecepientZIPCd));
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
        }
        /// <summary>
        /// Writes the elements common to every RecordGrp into the element the caller already
        /// opened. It does not open or close RecordGrp itself, so the caller's form-specific
        /// elements follow AccountNum. TaxYr comes from the strTaxYear field, not from the record.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void ComposeFrmDetailsGeneric(ref XmlTextWriter xmlWriter, GenericFormData current1099Gen, string recordID)
        {
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            xmlWriter.WriteElementString("RecordID", recordID);
            // Every record goes out as an original, non-correction record, because the lineage
            // code "O" and ErrorCorrectionInd "false" are constants here.
            xmlWriter.WriteElementString("OriginalLineageCd", "O");
            xmlWriter.WriteElementString("ErrorCorrectionInd", "false");
            xmlWriter.WriteStartElement("Recipient");
            // For TIN type "I" this branch writes TIN, TINSubmitted and the person
            // name.
            if (current1099Gen.DetailRecepientTINSubmittedTypeCD == "I")
            {
                xmlWriter.WriteElementString("TIN", current1099Gen.DetailRecepientTIN);
                xmlWriter.WriteElementString("TINSubmitted", current1099Gen.DetailRecepientTINSubmittedTypeCD);
                xmlWriter.WriteStartElement("RecipientPersonNm");
                xmlWriter.WriteElementString("PersonFirstNm", current1099Gen.DetailRecepientPersonFirstNm);
                if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonMiddleNm))
                {
                    xmlWriter.WriteElementString("PersonMiddleNm", current1099Gen.DetailRecepientPersonMiddleNm);
                }

                xmlWriter.WriteElementString("PersonLastNm", current1099Gen.DetailRecepientPersonLastNm);
                if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonSuffxNm))
                {
                    xmlWriter.WriteElementString("PersonSuffixNm", current1099Gen.DetailRecepientPersonSuffxNm);
                }

                xmlWriter.WriteEndElement();
                // Each named recipient adds one m_validComp line. For example, recordID "2" with
                // first name Ann and last name Ray gives "DetailRecord:2; PersonFirstName Ann;
                // PersonLastName Ray".
                m_validComp.Add("DetailRecord:" + recordID + "; PersonFirstName " + current1099Gen.DetailRecepientPersonFirstNm + "; PersonLastName " + current1099Gen.DetailRecepientPersonLastNm);
            }
            else
            {
                // Here TIN is written ahead of TINSubmitted, then the person name of an SSN or the
                // business name of an EIN, the types the recipient processor sets.
                xmlWriter.WriteElementString("TIN", current1099Gen.DetailRecepientTIN);
                xmlWriter.WriteElementString("TINSubmitted", current1099Gen.DetailRecepientTINSubmittedTypeCD);
                // Type "SSN" produces the same person-name output and m_validComp line as type
                // "I". Any TINSubmitted value other than "I", "SSN" or "EIN" leaves Recipient with
                // only TIN and TINSubmitted, with no name group and no m_validComp entry.
                if (current1099Gen.DetailRecepientTINSubmittedTypeCD == "SSN")
                {
                    xmlWriter.WriteStartElement("RecipientPersonNm");
                    xmlWriter.WriteElementString("PersonFirstNm", current1099Gen.DetailRecepientPersonFirstNm);
                    if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonMiddleNm))
                    {
                        xmlWriter.WriteElementString("PersonMiddleNm", current1099Gen.DetailRecepientPersonMiddleNm);
                    }

                    xmlWriter.WriteElementString("PersonLastNm", current1099Gen.DetailRecepientPersonLastNm);
                    if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonSuffxNm))
                    {
                        xmlWriter.WriteElementString("PersonSuffixNm", current1099Gen.DetailRecepientPersonSuffxNm);
                    }

                    xmlWriter.WriteEndElement();
                    m_validComp.Add("DetailRecord:" + recordID + "; PersonFirstName " + current1099Gen.DetailRecepientPersonFirstNm + "; PersonLastName " + current1099Gen.DetailRecepientPersonLastNm);
                }
                else if (current1099Gen.DetailRecepientTINSubmittedTypeCD == "EIN")
                {
                    // EIN recipients get only the first business-name line. The person name fields
                    // are not written for them.
                    xmlWriter.WriteStartElement("RecipientBusinessNameGrp");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", current1099Gen.DetailRecepientBusinessNameLineTxt1);
                    xmlWriter.WriteEndElement();
                    m_validComp.Add("DetailRecord:" + recordID + "; BusinessNameLine1Txt " + current1099Gen.DetailRecepientBusinessNameLineTxt1);
                }
            }

            // The address is written inside Recipient, which closes right after, so AccountNum
            // lands directly under RecordGrp.
            ComposeUSAddress(ref xmlWriter, current1099Gen);
            xmlWriter.WriteEndElement();
            xmlWriter.WriteElementString("AccountNum", current1099Gen.DetailRecipientAccountNum);
        }
        /// <summary>
        /// Loads the company's 1098 records for strTaxYear into the mortgageRecords field, which
        /// ComposeIRSubmission1Detail later iterates for code "1098", then writes their totals as a
        /// TotalGrp. Each total is skipped only when its string is exactly "0", so a value such as
        /// "0.00" or an empty string is still written.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1098TotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1098Data mortgageData = new Form1098Data();
            mortgageRecords = mortgageProcessor.Process1098(companyID, strTaxYear);
            mortgageData = mortgageProcessor.Process1098TotalGrp(mortgageRecords);
            xmlWriter.WriteStartElement("TotalGrp");
            if (mortgageData.e1098_TotalMortgageInterestReceivedAmt != "0")
                xmlWriter.WriteElementString("MortgageInterestReceivedAmt", mortgageData.e1098_TotalMortgageInterestReceivedAmt);
            if (mortgageData.e1098_TotalOutstandingMortgPrincipalAmt != "0")
                xmlWriter.WriteElementString("OutstandingMortgPrincipalAmt", mortgageData.e1098_TotalOutstandingMortgPrincipalAmt);
            if (mortgageData.e1098_TotalOverpaidInterestRefundAmt != "0")
                xmlWriter.WriteElementString("OverpaidInterestRefundAmt", mortgageData.e1098_TotalOverpaidInterestRefundAmt);
            if (mortgageData.e1098_TotalMortgageInsurancePremiumsAmt != "0")
                xmlWriter.WriteElementString("MortgageInsurancePremiumsAmt", mortgageData.e1098_TotalMortgageInsurancePremiumsAmt);
            if (mortgageData.e1098_TotalPrinResPurchasePointsPaidAmt != "0")
                xmlWriter.WriteElementString("PrinResPurchasePointsPaidAmt", mortgageData.e1098_TotalPrinResPurchasePointsPaidAmt);
            xmlWriter.WriteEndElement();
        }
        /// <summary>
        /// Builds one RecordGrp for a 1098 record. The generic recipient data and the 1098 amounts
        /// both come from processors keyed by the strCompanyID field rather than a parameter. Both
        /// calls receive the same m_err by reference, and both run before any XML for the record is
        /// written.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1098Details(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            Form1098Data mortgageData = new Form1098Data();
            GenericFormData current1099Gen = new GenericFormData();
            current1099Gen = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            mortgageData = mortgageProcessor.Process1098Details(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("RecordGrp");
            // ComposeFrmDetailsGeneric writes into this RecordGrp, so the 1098 elements below
            // follow the header and AccountNum in the same group.
            ComposeFrmDetailsGeneric(ref xmlWriter, current1099Gen, recordID);
            // This uses the same rule as the totals: only the exact string "0" suppresses an
            // amount.
            if (mortgageData.e1098_DetailMortgageInterestReceivedAmt != "0")
                xmlWriter.WriteElementString("MortgageInterestReceivedAmt", mortgageData.e1098_DetailMortgageInterestReceivedAmt);
            if (mortgageData.e1098_DetailOutstandingMortgPrincipalAmt != "0")
                xmlWriter.WriteElementString("OutstandingMortgPrincipalAmt", mortgageData.e1098_DetailOutstandingMortgPrincipalAmt);
            if (!string.IsNullOrEmpty(mortgageData.e1098_DetailMortgageOriginationDt))
            {
                xmlWriter.WriteElementString("MortgageOriginationDt", mortgageData.e1098_DetailMortgageOriginationDt);
            }

            if (mortgageData.e1098_DetailOverpaidInterestRefundAmt != "0")
                xmlWriter.WriteElementString("OverpaidInterestRefundAmt", mortgageData.e1098_DetailOverpaidInterestRefundAmt);
            if (mortgageData.e1098_DetailMortgageInsurancePremiumsAmt != "0")
                xmlWriter.WriteElementString("MortgageInsurancePremiumsAmt", mortgageData.e1098_DetailMortgageInsurancePremiumsAmt);
            if (mortgageData.e1098_DetailPrinResPurchasePointsPaidAmt != "0")
                xmlWriter.WriteElementString("PrinResPurchasePointsPaidAmt", mortgageData.e1098_DetailPrinResPurchasePointsPaidAmt);
            if (mortgageData.e1098_DetailPropAddrSameBorrowerAddrInd == "true")
            {
                xmlWriter.WriteElementString("PropAddrSameBorrowerAddrInd", mortgageData.e1098_DetailPropAddrSameBorrowerAddrInd);
                if (!string.IsNullOrEmpty(mortgageData.e1098_DetailPropertyDesc))
                {
                    xmlWriter.WriteElementString("PropertyDesc", mortgageData.e1098_DetailPropertyDesc);
                }
            }
            else if (mortgageData.e1098_DetailPropAddrSameBorrowerAddrInd == "false")
            {
                xmlWriter.WriteElementString("PropAddrSameBorrowerAddrInd", mortgageData.e1098_DetailPropAddrSameBorrowerAddrInd);
                if (!string.IsNullOrEmpty(mortgageData.e1098_DetailPropAddressLine1))
                {
                    // The property address is written as PropertyAddress/USAddress, without the
                    // RecipientUSAddressGrp wrapper that ComposeUSAddress adds. Its ZIP is written
                    // as stored and is not passed through validator.GetZip.
                    xmlWriter.WriteStartElement("PropertyAddress");
                    xmlWriter.WriteStartElement("USAddress");
                    xmlWriter.WriteElementString("AddressLine1Txt", mortgageData.e1098_DetailPropAddressLine1);
                    if (!string.IsNullOrEmpty(mortgageData.e1098_DetailPropAddressLine2))
                    {
                        xmlWriter.WriteElementString("AddressLine2Txt", mortgageData.e1098_DetailPropAddressLine2);
                    }

                    xmlWriter.WriteElementString("CityNm", mortgageData.e1098_DetailPropCityNm);
                    xmlWriter.WriteElementString("StateAbbreviationCd", mortgageData.e1098_DetailPropStateAbbreviationCd);
                    xmlWriter.WriteElementString("ZIPCd", mortgageData.e1098_DetailPropZIPCd);
                    xmlWriter.WriteEndElement();
                    xmlWriter.WriteEndElement();
                }
                else if (!string.IsNullOrEmpty(mortgageData.e1098_DetailPropertyDesc))
                {
                    xmlWriter.WriteElementString("PropertyDesc", mortgageData.e1098_DetailPropertyDesc);
                }
            }

            // The property count and other text are optional and always come after the property
            // block.
            if (!string.IsNullOrEmpty(mortgageData.e1098_DetailPropertiesSecuringMortgageCnt))
            {
                xmlWriter.WriteElementString("PropertiesSecuringMortgageCnt", mortgageData.e1098_DetailPropertiesSecuringMortgageCnt);
            }

            if (!string.IsNullOrEmpty(mortgageData.e1098_DetailOtherTxt))
            {
                xmlWriter.WriteElementString("OtherTxt", mortgageData.e1098_DetailOtherTxt);
            }

            xmlWriter.WriteEndElement();
        }
        /// <summary>
        /// Reloads studentLoanRecords for the company and strTaxYear; this is the list the "1098-E"
        /// detail pass iterates. It then writes a TotalGrp with a single lender-interest total.
        /// When that total is exactly "0", the TotalGrp element is still written, but empty.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1098ETotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1098EData studentLoanData = new Form1098EData();
            studentLoanRecords = studentLoanProcessor.Process1098E(companyID, strTaxYear);
            studentLoanData = studentLoanProcessor.Process1098ETotalGrp(studentLoanRecords);
            xmlWriter.WriteStartElement("TotalGrp");
            if (studentLoanData.e1098E_TotalStudentLoanIntRcvdByLenderAmt != "0")
                xmlWriter.WriteElementString("StudentLoanIntRcvdByLenderAmt", studentLoanData.e1098E_TotalStudentLoanIntRcvdByLenderAmt);
            xmlWriter.WriteEndElement();
        }
        /// <summary>
        /// Writes one 1098-E RecordGrp: first the common header from ComposeFrmDetailsGeneric, then
        /// the interest amount under the "0" rule.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1098EDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData genericData = new GenericFormData();
            genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1098EData studentLoanData = new Form1098EData();
            studentLoanData = studentLoanProcessor.Process1098EDetails(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("RecordGrp");
            ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
            if (studentLoanData.e1098E_DetailStudentLoanIntRcvdByLenderAmt != "0")
                xmlWriter.WriteElementString("StudentLoanIntRcvdByLenderAmt", studentLoanData.e1098E_DetailStudentLoanIntRcvdByLenderAmt);
            // This indicator is written unconditionally, unlike the amount above, even when the
            // processor leaves it null or empty.
            xmlWriter.WriteElementString("NotLoanOrigFeeOrCapInterestInd", studentLoanData.e1098E_DetailNotLoanOrigFeeOrCapInterestInd);
            xmlWriter.WriteEndElement();
        }
        /// <summary>
        /// Fills tuitionRecords for the "1098-T" detail pass and writes up to five totals, which
        /// come from tuitionProcessor.Process1098TotalGrp. Each total is left out when its string
        /// is exactly "0", so when all five are "0" the TotalGrp is written empty.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1098TTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1098TData tuitionData = new Form1098TData();
            tuitionRecords = tuitionProcessor.Process1098T(companyID, strTaxYear);
            tuitionData = tuitionProcessor.Process1098TotalGrp(tuitionRecords);
            xmlWriter.WriteStartElement("TotalGrp");
            if (tuitionData.e1098T_TotalPaymentsReceivedQlfyExpnssAmt != "0")
                xmlWriter.WriteElementString("TotalPaymentsReceivedQlfyExpnssAmt", tuitionData.e1098T_TotalPaymentsReceivedQlfyExpnssAmt);
            if (tuitionData.e1098T_TotalPriorYearAdjustmentsAmt != "0")
                xmlWriter.WriteElementString("TotalPriorYearAdjustmentsAmt", tuitionData.e1098T_TotalPriorYearAdjustmentsAmt);
            if (tuitionData.e1098T_TotalGrantsOrScholarshipsAmt != "0")
                xmlWriter.WriteElementString("TotalGrantsOrScholarshipsAmt", tuitionData.e1098T_TotalGrantsOrScholarshipsAmt);
            if (tuitionData.e1098T_TotalPYAdjGrantsOrScholarshipsAmt != "0")
                xmlWriter.WriteElementString("TotalPYAdjGrantsOrScholarshipsAmt", tuitionData.e1098T_TotalPYAdjGrantsOrScholarshipsAmt);
            if (tuitionData.e1098T_TotalInsReimbursementOrRefundAmt != "0")
                xmlWriter.WriteElementString("TotalInsReimbursementOrRefundAmt", tuitionData.e1098T_TotalInsReimbursementOrRefundAmt);
            xmlWriter.WriteEndElement();
        }
    }
}
