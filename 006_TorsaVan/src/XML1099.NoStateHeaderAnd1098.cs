/*
 * Builds the IRSSubmission1 header and the per-record IRSSubmission1Detail section of a 1099/1098
 * XML filing, all through one XmlTextWriter passed by reference. ComposeSubmission1Header writes
 * the submission identifiers, the issuer block from ComposeIssuerDetail, fixed purpose and count
 * codes, and a TotalGrp whose contents are chosen by form type. ComposeIRSubmission1Detail then
 * walks the per-form record list and writes one detail per record, and each detail's recipient
 * part comes from ComposeFrmDetailsGeneric and ComposeUSAddress. For 1098, Compose1098TotalGrp
 * loads Form1098List, so the header must be written before the detail for the same company.
 * Running state shared across calls includes m_totalRcpntCnt, totalFileSent, issuerData and the
 * m_validComp log lines.
 */
using System;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Security.Cryptography;
using System.Xml;

namespace TorsaVan
{
    internal partial class XML1099
    {
        /// <summary>
        /// Writes one complete IRSSubmission1 element for a single company and form type, opening
        /// and closing it itself so the caller only positions the writer. The recipient count is
        /// fetched once per call and used both for TotalRecordCountNum and for the running total
        /// across submissions.
        /// </summary>
        private void ComposeSubmission1Header(ref XmlTextWriter xmlWriter, System.String currentFormType, System.String companyID, Int32 submissionID)
        {
            #region Variables
            // Recipient count for this company, tax year and form type, as reported by
            // genericProcessor; it is written as the total record count below.
            var totalRcpntCnt = this.genericProcessor.totalRecepient(companyID, this.strTaxYear, currentFormType);
            // Accumulates across every header written, e.g. two submissions with 3 and 5
            // recipients leave m_totalRcpntCnt raised by 8.
            this.m_totalRcpntCnt += totalRcpntCnt;
            #endregion

            xmlWriter.WriteStartElement("IRSSubmission1");
            xmlWriter.WriteElementString("SubmissionId", submissionID.ToString());
            // The replacement identifier is written only when m_replaceSub is set, and the same
            // value is added to the m_validComp log so the replaced submission shows up in the
            // summary.
            if (this.m_replaceSub)
            {
                xmlWriter.WriteElementString("ReplacementSubmissionId", m_replaceRecieptID);
                this.m_validComp.Add("Replaced Submission ID: " + this.m_replaceRecieptID);
            }
            xmlWriter.WriteElementString("TaxYr", this.strTaxYear);
            // The issuer block must come after TaxYr and before FormTypeCd, so this call sits
            // between them; it also refreshes the issuerData field for this company.
            this.ComposeIssuerDetail(ref xmlWriter, companyID);
            // Removing "1099" turns "1099MISC" into "MISC" and "1099A" into "A", while 1098 codes
            // such as "1098T" contain no "1099" and pass through unchanged.
            xmlWriter.WriteElementString("FormTypeCd", currentFormType.Replace("1099", ""));
            // Purpose code and corrected count are fixed, so every header written here reports
            // zero corrected records regardless of the data.
            xmlWriter.WriteElementString("APurposeCd", "C");
            xmlWriter.WriteElementString("CorrectedRecordCountNum", "0");
            xmlWriter.WriteElementString("TotalRecordCountNum", totalRcpntCnt.ToString());

            // TotalGrp is opened and closed here, so each TotalGrp composer writes only its inner
            // elements; a form type that matches no branch leaves an empty TotalGrp.
            xmlWriter.WriteStartElement("TotalGrp");
            if (currentFormType == "1099A")
            {
                this.Compose1099ATotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099B")
            {
                this.Compose1099BTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099C")
            {
                this.Compose1099CTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099DIV")
            {
                this.Compose1099DIVTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099INT")
            {
                this.Compose1099INTTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099K")
            {
                this.Compose1099KTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099MISC")
            {
                // MISC and NEC are the only branches that receive m_dontIncludeUnder in addition
                // to the company.
                this.Compose1099MISCTotalGrp(ref xmlWriter, companyID, this.m_dontIncludeUnder);
            }
            else if (currentFormType == "1099NEC")
            {
                // Same extra m_dontIncludeUnder argument as the MISC branch.
                this.Compose1099NECTotalGrp(ref xmlWriter, companyID, this.m_dontIncludeUnder);
            }
            else if (currentFormType == "1099OID")
            {
                this.Compose1099OIDTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099PATR")
            {
                // Relies on IssuerDataList holding an entry whose companyID matches, since its
                // PATR_creditCd is read on the next line.
                var fetchIssuerData = IssuerDataList.Find(mystate => mystate.companyID == companyID);
                // The credit code is kept in the patrCreditCd field as well as being passed to the
                // totals composer.
                patrCreditCd = fetchIssuerData.PATR_creditCd;
                this.Compose1099PATRTotalGrp(ref xmlWriter, companyID, fetchIssuerData.PATR_creditCd);
            }
            else if (currentFormType == "1099Q")
            {
                this.Compose1099QTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099R")
            {
                this.Compose1099RTotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099S")
            {
                this.Compose1099STotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1099SA")
            {
                this.Compose1099SATotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1098")
            {
                // The 1098 composer also loads Form1098List, which ComposeIRSubmission1Detail
                // later iterates for the "1098" form type.
                this.Compose1098TotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1098E")
            {
                this.Compose1098ETotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "1098T")
            {
                this.Compose1098TTotalGrp(ref xmlWriter, companyID);
            }

            // Closes TotalGrp and then IRSSubmission1 in that order, matching the two start
            // elements opened above.
            xmlWriter.WriteEndElement(); // TotalGrp
            xmlWriter.WriteEndElement(); // IRSSubmission1
        }

        /// <summary>
        /// Loads the issuer for companyID into the issuerData field, replacing any previous issuer,
        /// and writes it as IssuerDetail. The name element depends on the TIN type code, and the
        /// optional name and address parts are omitted when blank.
        /// </summary>
        private void ComposeIssuerDetail(ref XmlTextWriter xmlWriter, System.String companyID)
        {
            issuerData = issuer.Process1099Issuer(companyID);
            xmlWriter.WriteStartElement("IssuerDetail");
            xmlWriter.WriteElementString("PaymentYr", this.strTaxYear);
            xmlWriter.WriteElementString("TIN", issuerData.IssuerTIN);
            xmlWriter.WriteElementString("TINSubmittedTypeCd", issuerData.IssuerTINSubmittedTypeCd);
            // Only "Person" and "Business" produce a name element; any other type code writes TIN
            // and type but no name at all.
            if (issuerData.IssuerTINSubmittedTypeCd == "Person")
            {
                xmlWriter.WriteStartElement("PersonName");
                xmlWriter.WriteElementString("PersonFirstName", issuerData.IssuerPersonFirstNameTxt);
                if (!string.IsNullOrWhiteSpace(issuerData.IssuerPersonMiddleNameTxt))
                {
                    xmlWriter.WriteElementString("PersonMiddleName", issuerData.IssuerPersonMiddleNameTxt);
                }
                xmlWriter.WriteElementString("PersonLastName", issuerData.IssuerPersonLastNameTxt);
                if (!string.IsNullOrWhiteSpace(issuerData.IssuerPersonSuffixNameTxt))
                {
                    xmlWriter.WriteElementString("PersonSuffixName", issuerData.IssuerPersonSuffixNameTxt);
                }
                xmlWriter.WriteEndElement(); // PersonName
            }
            else if (issuerData.IssuerTINSubmittedTypeCd == "Business")
            {
                xmlWriter.WriteStartElement("BusinessName");
                xmlWriter.WriteElementString("BusinessNameLine1Txt", issuerData.IssuerBusinessNameLine1Txt);
                xmlWriter.WriteEndElement(); // BusinessName
            }
            // The address block is written for every issuer, whichever name branch ran.
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", issuerData.IssuerAddressLine1Txt);
            if (!string.IsNullOrEmpty(issuerData.IssuerAddressLine2Txt))
            {
                xmlWriter.WriteElementString("AddressLine2Txt", issuerData.IssuerAddressLine2Txt);
            }
            xmlWriter.WriteElementString("CityNm", issuerData.IssuerCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", issuerData.IssuerStateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", issuerData.IssuerZIPCd);
            xmlWriter.WriteEndElement(); // USAddress
            xmlWriter.WriteElementString("ContactNm", issuerData.IssuerPhoneNum);
            xmlWriter.WriteEndElement(); // IssuerDetail
        }

        /// <summary>
        /// Writes the IRSSubmission1Detail element by iterating the list field matching formTypeCd
        /// and delegating each record to its form-specific composer. RecordId values restart at 1
        /// for each call, e.g. three 1099INT records get "1", "2" and "3", while totalFileSent
        /// keeps counting upward across calls.
        /// </summary>
        private void ComposeIRSubmission1Detail(ref XmlTextWriter xmlWriter, String formTypeCd, String companyID)
        {
            // Record numbering is local to this call, so each submission's records start again at
            // 1.
            System.Int32 counter = 1;
            xmlWriter.WriteStartElement("IRSSubmission1Detail");
            if (formTypeCd == "1099A")
            {
                // Iterates whatever the Form1099AList field currently holds, so it must already be
                // loaded for the same company before this call.
                foreach (Main1099 data in this.Form1099AList)
                {
                    this.Compose1099ADetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    // totalFileSent counts every record written, across all form types and
                    // submissions.
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099B")
            {
                foreach (Main1099 data in this.Form1099BList)
                {
                    this.Compose1099BDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099C")
            {
                foreach (Main1099 data in this.Form1099CList)
                {
                    this.Compose1099CDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099DIV")
            {
                foreach (Main1099 data in this.Form1099DivList)
                {
                    this.Compose1099DIVDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099INT")
            {
                foreach (Main1099 data in this.Form1099IntList)
                {
                    this.Compose1099INTDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099K")
            {
                foreach (Main1099 data in this.Form1099KList)
                {
                    this.Compose1099KDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099MISC")
            {
                foreach (Main1099 data in this.Form1099MiscList)
                {
                    this.Compose1099MISCDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099NEC")
            {
                foreach (Main1099 data in this.Form1099NecList)
                {
                    this.Compose1099NECDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099OID")
            {
                foreach (Main1099 data in this.Form1099OidList)
                {
                    this.Compose1099OIDDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099PATR")
            {
                foreach (Main1099 data in this.Form1099PatrList)
                {
                    this.Compose1099PATRDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099Q")
            {
                foreach (Main1099 data in this.Form1099QList)
                {
                    this.Compose1099QDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099R")
            {
                foreach (Main1099 data in this.Form1099RList)
                {
                    this.Compose1099RDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099S")
            {
                foreach (Main1099 data in this.Form1099SList)
                {
                    this.Compose1099SDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1099SA")
            {
                foreach (Main1099 data in this.Form1099SaList)
                {
                    this.Compose1099SADetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1098")
            {
                // Form1098List is the list assigned by Compose1098TotalGrp, which is why the
                // header has to be composed first for the same company.
                foreach (Main1099 data in this.Form1098List)
                {
                    this.Compose1098Details(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1098E")
            {
                foreach (Main1099 data in this.Form1098EList)
                {
                    this.Compose1098EDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            else if (formTypeCd == "1098T")
            {
                foreach (Main1099 data in this.Form1098TList)
                {
                    this.Compose1098TDetails(ref xmlWriter, data, counter.ToString());
                    counter++;
                    this.totalFileSent++;
                }

                counter = 1;
            }
            // An unmatched formTypeCd or an empty list still yields an empty IRSSubmission1Detail
            // element.
            xmlWriter.WriteEndElement(); // IRSSubmission1Detail
        }

        private void ComposeUSAddress(ref XmlTextWriter xmlWriter, GenericFormData current1099Gen)
        {
            xmlWriter.WriteStartElement("DetailRecipientAddressLine1");
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", current1099Gen.DetailRecepientAddressLine1);
            if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientAddressLine2))
            {
                xmlWriter.WriteElementString("AddressLine2Txt", current1099Gen.DetailRecepientAddressLine2);
            }
            xmlWriter.WriteElementString("CityNm", current1099Gen.DetailRecepientCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", current1099Gen.DetailRecepientStateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", this.validator.GetZip(current1099Gen.DetailRecepientZIPCd));
            xmlWriter.WriteEndElement(); // USAddress
            xmlWriter.WriteEndElement(); // DetailRecipientAddressLine1
        }

        /// <summary>
        /// Writes the shared record fields and the RecipientIdentification element for one
        /// recipient, and adds a log line to m_validComp when a name is written. The caller
        /// supplies recordID from its running counter, and the form-specific fields are written by
        /// the caller around this call.
        /// </summary>
        private void ComposeFrmDetailsGeneric(ref XmlTextWriter xmlWriter, GenericFormData current1099Gen, string recordID)
        {
            // TaxYr repeats the submission-level year, so every record carries the same year as
            // its header.
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            xmlWriter.WriteElementString("RecordId", recordID);
            // Corrected-record and second-TIN-notice indicators are fixed at "N", matching the
            // header's zero corrected count.
            xmlWriter.WriteElementString("CorrectedRecordInd", "N");
            xmlWriter.WriteElementString("SecondTINNoticeInd", "N");
            xmlWriter.WriteStartElement("RecipientIdentification");
            // For "Person" the TIN, type code and PersonName are written, with middle name and
            // suffix omitted when null or empty, and the record is logged by first and last name.
            if (current1099Gen.DetailRecepientTINSubmittedTypeCD == "Person")
            {
                xmlWriter.WriteElementString("TIN", current1099Gen.DetailRecepientTIN);
                xmlWriter.WriteElementString("TINSubmittedTypeCd", current1099Gen.DetailRecepientTINSubmittedTypeCD);
                xmlWriter.WriteStartElement("PersonName");
                xmlWriter.WriteElementString("PersonFirstName", current1099Gen.DetailRecepientPersonFirstNm);
                if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonMiddleNm))
                {
                    xmlWriter.WriteElementString("PersonMiddleName", current1099Gen.DetailRecepientPersonMiddleNm);
                }
                xmlWriter.WriteElementString("PersonLastName", current1099Gen.DetailRecepientPersonLastNm);
                if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonSuffxNm))
                {
                    xmlWriter.WriteElementString("PersonSuffixName", current1099Gen.DetailRecepientPersonSuffxNm);
                }
                xmlWriter.WriteEndElement(); // PersonName
                // Each logged line names the record ID so the m_validComp summary can be matched
                // to RecordId values in the XML.
                this.m_validComp.Add("Record ID: " + recordID + ", PersonFirstName: " + current1099Gen.DetailRecepientPersonFirstNm + ", PersonLastName: " + current1099Gen.DetailRecepientPersonLastNm);
            }
            else
            {
                // Non-person recipients always get TIN and type code; a name element and a log
                // line follow only for "Business".
                xmlWriter.WriteElementString("TIN", current1099Gen.DetailRecepientTIN);
                xmlWriter.WriteElementString("TINSubmittedTypeCd", current1099Gen.DetailRecepientTINSubmittedTypeCD);
                if (current1099Gen.DetailRecepientTINSubmittedTypeCD == "Person")
                {
                    xmlWriter.WriteStartElement("PersonName");
                    xmlWriter.WriteElementString("PersonFirstName", current1099Gen.DetailRecepientPersonFirstNm);
                    if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonMiddleNm))
                    {
                        xmlWriter.WriteElementString("PersonMiddleName", current1099Gen.DetailRecepientPersonMiddleNm);
                    }
                    xmlWriter.WriteElementString("PersonLastName", current1099Gen.DetailRecepientPersonLastNm);
                    if (!string.IsNullOrEmpty(current1099Gen.DetailRecepientPersonSuffxNm))
                    {
                        xmlWriter.WriteElementString("PersonSuffixName", current1099Gen.DetailRecepientPersonSuffxNm);
                    }
                    xmlWriter.WriteEndElement(); // PersonName
                    this.m_validComp.Add("Record ID: " + recordID + ", PersonFirstName: " + current1099Gen.DetailRecepientPersonFirstNm + ", PersonLastName: " + current1099Gen.DetailRecepientPersonLastNm);
                }
                else if (current1099Gen.DetailRecepientTINSubmittedTypeCD == "Business")
                {
                    // Only the first business name line is written for a business recipient.
                    xmlWriter.WriteStartElement("BusinessName");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", current1099Gen.DetailRecepientBusinessNameLineTxt1);
                    xmlWriter.WriteEndElement(); // BusinessName
                    // Business records are logged by business name instead of person names.
                    this.m_validComp.Add("Record ID: " + recordID + ", BusinessName: " + current1099Gen.DetailRecepientBusinessNameLineTxt1);
                }
            }
            // The address is written inside RecipientIdentification, so it must come before the
            // closing WriteEndElement on the next line.
            this.ComposeUSAddress(ref xmlWriter, current1099Gen);
            xmlWriter.WriteEndElement(); // RecipientIdentification
        }
        // 1098
        private void Compose1098TotalGrp(ref XmlTextWriter xmlWriter, System.String companyID)
        {
            var e1098_total = new Form1098Data();
            // Loads the company's 1098 records for the tax year into Form1098List; this shared
            // field is what the detail section iterates later, so the totals and the details
            // describe the same records.
            this.Form1098List = this.Form1098Handler.Process1098(companyID, this.strTaxYear);
            // Totals are computed from the list just loaded and returned as a Form1098Data whose
            // amounts are already strings.
            e1098_total = this.Form1098Handler.Process1098TotalGrp(this.Form1098List);

            // The five totals go into an Unclassified element, which lands inside the TotalGrp
            // opened by ComposeSubmission1Header.
            xmlWriter.WriteStartElement("Unclassified");
            // Amounts are written exactly as the totals object returns them, with no formatting
            // applied here.
            xmlWriter.WriteElementString("Case111TotalMortgageInterestReceivedAmt", e1098_total.e1098_TotalMortgageInterestReceivedAmt);
            xmlWriter.WriteElementString("Case111TotalOutstandingMortgPrincipalAmt", e1098_total.e1098_TotalOutstandingMortgPrincipalAmt);
            xmlWriter.WriteElementString("Case111TotalOverpaidInterestRefundAmt", e1098_total.e1098_TotalOverpaidInterestRefundAmt);
            xmlWriter.WriteElementString("Case111TotalMortgageInsurancePremiumsAmt", e1098_total.e1098_TotalMortgageInsurancePremiumsAmt);
            xmlWriter.WriteElementString("Case111TotalPrinResPurchasePointsPaidAmt", e1098_total.e1098_TotalPrinResPurchasePointsPaidAmt);
            xmlWriter.WriteEndElement(); // Unclassified
        }
    }
}
