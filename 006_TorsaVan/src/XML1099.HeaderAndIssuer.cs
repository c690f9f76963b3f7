/*
 * Writes one SubmissionDetail element for a single company and form type, plus the Issuer block
 * nested inside it, onto an XmlTextWriter the caller has already opened. ComposeSubmission1Header
 * counts recipients, writes the common header fields and calls ComposeIssuerDetail. It then
 * branches on the form type to load that form's records through a processor, set a state-reporting
 * flag and hand off to per-form total helpers. Several results stay in class fields after the
 * call: the record lists, stateList, issuerData, patrCreditCd, the running m_totalRcpntCnt and the
 * m_validComp entries.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;
using System.Xml;

namespace TorsaVan
{
    partial class XML1099
    {
        /// <summary>
        /// The attribute stops the JIT from inlining this method into its callers. Child elements
        /// appear in the XML in the order they are written here, so reordering calls reorders the
        /// output.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void ComposeSubmission1Header(ref XmlTextWriter xmlWriter, string currentFormType, string companyID, int submissionID)
        {            
            // The zero is overwritten right away by the count that totalRecepient returns for this
            // company, tax year and form type.
            int recipientCount = 0;

            recipientCount = genericProcessor.totalRecepient(companyID, strTaxYear, currentFormType);

            // The count is added to a running field rather than assigned to it, so after headers
            // for 3 and 5 recipients the field holds 8 across submissions.
            m_totalRcpntCnt += recipientCount;

            // This element stays open through the whole method and is closed by the second end
            // call at the bottom.
            xmlWriter.WriteStartElement("SubmissionDetail");

            xmlWriter.WriteElementString("SubmissionId", submissionID.ToString());

            // When m_replaceSub is set, the submission names the receipt it replaces. The same
            // value is also logged into m_validComp under a prefixed key.
            if (m_replaceSub)
            {
                xmlWriter.WriteElementString("OriginalUniqueTransmitterReceiptId", m_replaceRecieptID);
                m_validComp.Add("OriginalUniqueTransmitterReceiptId__" + m_replaceRecieptID);
            }

            xmlWriter.WriteElementString("TaxYr", strTaxYear);

            // The issuer block is written between TaxYr and ReturnTypeCd, so it must come before
            // the form-specific fields.
            ComposeIssuerDetail(ref xmlWriter, companyID);
            // Replace removes every occurrence of the tax-year text from the form type. A value
            // such as "Form1099A" has no year in it and is written unchanged.
            xmlWriter.WriteElementString("ReturnTypeCd", currentFormType.Replace(strTaxYear, ""));
            xmlWriter.WriteElementString("BinderAttachmentFileCnt", "0");


            #region Formed2016
            // Form type is matched by exact string. A and SA write a FormType code and no state
            // flag.
            if (currentFormType == "Form1099A")
            {                
                xmlWriter.WriteElementString("FormType", "A");
                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                // The total group is opened here and left open, so the helper's output lands
                // inside it. It is closed by the first end call after the branches.
                xmlWriter.WriteStartElement("Form1099ATotalGrp");
                Compose1099ATotalGrp(ref xmlWriter, companyID);

            }
            else if (currentFormType == "Form1099B")
            {
                // The record list and stateList are kept in fields, so they keep this submission's
                // values after the method returns.
                form1099BRecords = _1099b.Process1099B(companyID, strTaxYear);

                //State
                stateList = form1099BRecords.SelectMany(x => x.State)
                            .Where(x => !string.IsNullOrEmpty(x))
                            .Distinct()
                            .ToList();

                // The flag is "1" when at least one non-blank state remains, else "0". It is
                // written before RecipientCountNum.
                if (stateList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099BTotalGrp");
                Compose1099BTotalGrp(ref xmlWriter, companyID);

                // The state totals are written after the federal totals and inside the still-open
                // Form1099BTotalGrp element.
                Compose1099BTotalStateTaxGrp(ref xmlWriter, stateList);

            }
            else if (currentFormType == "Form1099C")
            {
                //Check FATCA for Form1099C
                xmlWriter.WriteElementString("FATCA_filingReqInd", "0");

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099CTotalGrp");
                Compose1099CTotalGrp(ref xmlWriter, companyID);

            }
            else if (currentFormType == "Form1099DIV")
            {
                // The same steps as the B branch: load records, collect distinct non-blank states,
                // write the flag, then totals and state totals.
                form1099DivRecords = _1099div.Process1099DIV(companyID, strTaxYear);

                //State
                stateList = form1099DivRecords.SelectMany(x => x.State)
                            .Where(x => !string.IsNullOrEmpty(x))
                            .Distinct()
                            .ToList();

                if (stateList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099DIVTotalGrp");
                Compose1099DIVTotalGrp(ref xmlWriter, companyID);

                Compose1099DIVTotalState(ref xmlWriter, stateList);

            }
            else if (currentFormType == "Form1099INT")
            {
                // Interest records follow the same distinct-state rule as B and DIV.
                form1099IntRecords = interestProcessor.Process1099INT(companyID, strTaxYear);

                //State
                stateList = form1099IntRecords.SelectMany(x => x.State)
                            .Where(x => !string.IsNullOrEmpty(x))
                            .Distinct()
                            .ToList();

                if (stateList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099INTTotalGrp");
                Compose1099INTTotalGrp(ref xmlWriter, companyID);

                Compose1099INTStateTotal(ref xmlWriter, stateList);                             
               

            }
            else if (currentFormType == "Form1099K")
            {
                // Form 1099K also derives stateList from each record's State strings, and
                // stateList then drives both the flag and the state total group.
                form1099KRecords = paymentCardProcessor.Process1099K(companyID, strTaxYear);

                //State
                stateList = form1099KRecords.SelectMany(x => x.State)
                            .Where(x => !string.IsNullOrEmpty(x))
                            .Distinct()
                            .ToList();

                if (stateList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099KTotalGrp");
                Compose1099KTotalGrp(ref xmlWriter, companyID);

                Compose1099KStateTotal(ref xmlWriter, stateList);                

            }
            else if (currentFormType == "Form1099MISC")
            {
                // MISC passes m_dontIncludeUnder to the processor and again to the totals helper,
                // so both work on the same filtered set of recipients.
                form1099MiscRecords = miscProcessor.Process1099MISC(companyID, strTaxYear, m_dontIncludeUnder);
                // Below List conatain all recipients havying state informaton
                List<Main1099> _1099miscStatWiseTotalList = form1099MiscRecords.Where(x => x.State_Income != null).ToList();

                if (_1099miscStatWiseTotalList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099MISCTotalGrp");
                Compose1099MISCTotalGrp(ref xmlWriter, companyID, m_dontIncludeUnder);

                if (_1099miscStatWiseTotalList != null)
                {
                    Compose1099MISCStateTotal(ref xmlWriter, companyID, _1099miscStatWiseTotalList);
                }

            }
            else if (currentFormType == "Form1099NEC")
            {
                form1099NecRecords = necProcessor.Process1099NEC(companyID, strTaxYear, m_dontIncludeUnder);

                //Below List conatain all recipients havying state informaton
                List<Main1099> _1099necStatWiseTotalList = form1099NecRecords.Where(x => x.State_Income != null).ToList();

                if (_1099necStatWiseTotalList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099NECTotalGrp");
                Compose1099NECTotalGrp(ref xmlWriter, companyID, m_dontIncludeUnder);

                if (_1099necStatWiseTotalList != null)
                {
                    Compose1099NECStateTotalGrp(ref xmlWriter, companyID, _1099necStatWiseTotalList);
                }


            }
            else if (currentFormType == "Form1099OID")
            {
                // OID uses the distinct non-blank State strings, like B, DIV, INT and K.
                form1099OidRecords = OidProcessor.Process1099OID(companyID, strTaxYear);

                //State
                stateList = form1099OidRecords.SelectMany(x => x.State)
                            .Where(x => !string.IsNullOrEmpty(x))
                            .Distinct()
                            .ToList();

                if (stateList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099OIDTotalGrp");
                Compose1099OIDTotalGrp(ref xmlWriter, companyID);

                Compose1099OID_StateTotal(ref xmlWriter, stateList);

            }
            else if (currentFormType == "Form1099PATR")
            {
                // The issuer is looked up in _1099issuerList by matching its EIN to companyID. Its
                // PATR credit code is both stored in patrCreditCd and passed to the totals helper.
                IssuerData ud = _1099issuerList.Find(x => x.EIN == companyID);
                patrCreditCd = ud.PATR_creditCd;

                // Unlike the other branches, this one writes no RecipientCountNum and opens no
                // total group before calling its helper.
                Compose1099PATRTotalGrp(ref xmlWriter, companyID, ud.PATR_creditCd);
         
            }
            else if (currentFormType == "Form1099Q")
            {
                //Check FATCA for Form1099Q
                xmlWriter.WriteElementString("FATCA_filingReqInd", "0");

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());
                                
                xmlWriter.WriteStartElement("Form1099QTotalGrp");
                Compose1099QTotalGrp(ref xmlWriter, companyID);

            }
            else if (currentFormType == "Form1099R")
            {
                form1099RRecords = RProcessor.Process1099R(companyID, strTaxYear);

                // For R, a record counts toward state reporting when its State is non-null. That
                // filtered list goes to the state totals helper.
                List<Main1099> _1099rStatWiseTotalList = form1099RRecords.Where(x => x.State != null).ToList();

                if (_1099rStatWiseTotalList.Count > 0)
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "1");
                }
                else
                {
                    xmlWriter.WriteElementString("StateReporting_Ind", "0");
                }

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099RTotalGrp");
                Compose1099RTotalGrp(ref xmlWriter, companyID);                

                Compose1099R_StateTotalGrp(ref xmlWriter, companyID, _1099rStatWiseTotalList);

            }
            else if (currentFormType == "Form1099S")
            {
                //Check FATCA for Form1099S
                xmlWriter.WriteElementString("FATCA_filingReqInd", "0");

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());
                                                
                xmlWriter.WriteStartElement("Form1099STotalGrp");
                Compose1099STotalGrp(ref xmlWriter, companyID);

            }
            else if (currentFormType == "Form1099SA")
            {
                // SA, like A, writes a literal FormType code before the recipient count.
                xmlWriter.WriteElementString("FormType", "SA");
                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1099SATotalGrp");
                Compose1099SATotalGrp(ref xmlWriter, companyID);

            }
            else if (currentFormType == "Form1098")
            {
                //Check FATCA for Form 1098
                xmlWriter.WriteElementString("FATCA_filingReqInd", "0");

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1098TotalGrp");
                Compose1098TotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "Form1098E")
            {
                //Check FATCA for Form 1098E
                xmlWriter.WriteElementString("FATCA_filingReqInd", "0");

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1098ETotalGrp");
                Compose1098ETotalGrp(ref xmlWriter, companyID);
            }
            else if (currentFormType == "Form1098T")
            {
                //Check FATCA for Form 1098T
                xmlWriter.WriteElementString("FATCA_filingReqInd", "0");

                xmlWriter.WriteElementString("RecipientCountNum", recipientCount.ToString());

                xmlWriter.WriteStartElement("Form1098TTotalGrp");
                Compose1098TTotalGrp(ref xmlWriter, companyID);
            }
            #endregion


            // Most branches leave a total group open. This call closes it, and the next one closes
            // SubmissionDetail.
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();

        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void ComposeIssuerDetail(ref XmlTextWriter xmlWriter, string companyID)
        {

            // issuerData is a field, so the issuer loaded here remains available after this
            // method. The write calls below read from it.
            issuerData = issuer.Process1099Issuer(companyID);

            xmlWriter.WriteStartElement("Issuer");
            // A fixed literal is written as TIN, and the issuer's own number goes into the EIN
            // element.
            xmlWriter.WriteElementString("TIN", "___SixTwoFive");
            xmlWriter.WriteElementString("EIN", issuerData.IssuerTIN);
            xmlWriter.WriteElementString("TINSubmittedTypeCd", issuerData.IssuerTINSubmittedTypeCd);
            // The TIN type code picks the name element: "I" gives a PersonName, "B" gives a
            // BusinessName, and any other code gives no name element at all.
            if (issuerData.IssuerTINSubmittedTypeCd == "I")
            {
                xmlWriter.WriteStartElement("PersonName");
                xmlWriter.WriteElementString("FirstNameTxt", issuerData.IssuerPersonFirstNameTxt);                
                // Middle name and suffix are left out when null, empty or whitespace only. First
                // and last name are always written, even if empty.
                if (!string.IsNullOrWhiteSpace(issuerData.IssuerPersonMiddleNameTxt))
                {
                    xmlWriter.WriteElementString("MiddleNameTxt", issuerData.IssuerPersonMiddleNameTxt);
                }
                xmlWriter.WriteElementString("LastNameTxt", issuerData.IssuerPersonLastNameTxt);
                if (!string.IsNullOrWhiteSpace(issuerData.IssuerPersonSuffixNameTxt))
                {
                    xmlWriter.WriteElementString("SuffixNameTxt", issuerData.IssuerPersonSuffixNameTxt);
                }
                xmlWriter.WriteEndElement();
            }
            else if (issuerData.IssuerTINSubmittedTypeCd == "B")
            {
                xmlWriter.WriteStartElement("BusinessName");
                // Only the first business name line is written.
                xmlWriter.WriteElementString("BusinessNameLine1Txt", issuerData.IssuerBusinessNameLine1Txt);                
                xmlWriter.WriteEndElement();
            }
            xmlWriter.WriteStartElement("USAddress");
            // City, state and ZIP are written inside AddressLine, not as siblings of it, so the
            // two end calls below close AddressLine and then USAddress.
            xmlWriter.WriteStartElement("AddressLine");
            xmlWriter.WriteElementString("AddressLine1Txt", issuerData.IssuerAddressLine1Txt);
            if (!string.IsNullOrEmpty(issuerData.IssuerAddressLine2Txt))
            {
                xmlWriter.WriteElementString("AddressLine2Txt", issuerData.IssuerAddressLine2Txt);
            }

            xmlWriter.WriteElementString("CityNm", issuerData.IssuerCityNm);

            xmlWriter.WriteElementString("USStateCd", issuerData.IssuerStateAbbreviationCd);

            xmlWriter.WriteElementString("USZIPCd", issuerData.IssuerZIPCd);            

            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
            // The phone number is written after USAddress closes, so it is a child of Issuer. The
            // last end call then closes Issuer.
            xmlWriter.WriteElementString("ContactPhoneNum", issuerData.IssuerPhoneNum);            
            xmlWriter.WriteEndElement();

        }

    }
}
