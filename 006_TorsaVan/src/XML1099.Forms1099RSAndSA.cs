/*
 * Writes the 1099-R, 1099-S and 1099-SA parts of an XML filing through a shared XmlTextWriter, as
 * part of the partial XML1099 class. Each details method works the same way. It gets the common
 * recipient data from genericProcessor and the form's values from RProcessor, _1099s or _1099sa.
 * It then opens a details element, lets ComposeFrmDetailsGeneric write the shared fields, adds the
 * form fields and closes the element. The S and SA total methods reload their records for the
 * company and strTaxYear into form1099SRecords or form1099SaRecords before totalling, while the R
 * state totals use a list the caller passes in. Optional amounts are left out when they equal a
 * one-letter marker string, and optional codes and dates are left out when null or empty.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml;

namespace TorsaVan
{
    partial class XML1099
    {
        /// <summary>
        /// Writes one StateTotal element for each entry that validator.getStateList returns for the
        /// company and the recipient IDs in tempList. If that call returns null, nothing is
        /// written. RProcessor computes each entry's amounts from the whole tempList together with
        /// that entry. Unlike the details methods, every amount element here is written without a
        /// marker check.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099R_StateTotalGrp(ref XmlTextWriter xmlWriter, string companyID, List<Main1099> tempList)
        {
            // Casts each record's RecipientsId to long to match the parameter of getStateList.
            // ToList keeps tempList's order and any duplicate IDs.
            var recordIDs = tempList.Select(x => (long)x.RecipientsId).ToList();
            var stateList = validator.getStateList(companyID, recordIDs);
            if (stateList != null)
            {
                foreach (var kvp in stateList)
                {
                    var result = RProcessor.Process1099R_StateTotalGrp(tempList, kvp);
                    xmlWriter.WriteStartElement("StateTotal");
                    // Only the first key of each entry becomes the state abbreviation. First
                    // throws InvalidOperationException if an entry has no keys.
                    xmlWriter.WriteElementString("StateAbbreviationCd", kvp.Keys.First());
                    xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", result.e1099R_StateTotalTotalReportedRcpntFormCnt);
                    xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", result.e1099R_StateTotalFederalIncomeTaxWithheldAmt);
                    xmlWriter.WriteElementString("StateTaxWithheldAmt", result.e1099R_StateTotalStateTaxWithheldAmt);
                    xmlWriter.WriteElementString("LocalTaxWithheldAmt", result.e1099R_StateTotalLocalTaxWithheldAmt);
                    xmlWriter.WriteElementString("GrossDistributionAmt", result.e1099R_StateTotalGrossDistributionAmt);
                    xmlWriter.WriteElementString("TaxableAmt", result.e1099R_StateTotalTaxableAmt);
                    xmlWriter.WriteElementString("CapitalGainAmt", result.e1099R_StateTotalCapitalGainAmt);
                    xmlWriter.WriteElementString("EmployeeContributionsAmt", result.e1099R_StateTotalEmployeeContributionsAmt);
                    xmlWriter.WriteElementString("NetUnrlzdSecuritiesApprcnAmt", result.e1099R_StateTotalNetUnrlzdSecuritiesApprcnAmt);
                    xmlWriter.WriteElementString("ExcessContributionsEarningsAmt", result.e1099R_StateTotalExcessContributionsEarningsAmt);
                    xmlWriter.WriteElementString("OtherDistributionAmt", result.e1099R_StateTotalOtherDistributionAmt);
                    xmlWriter.WriteElementString("TotalEmployeeContributionsAmt", result.e1099R_StateTotalTotalEmployeeContributionsAmt);
                    xmlWriter.WriteElementString("IRRAllocatedAmt", result.e1099R_StateTotalIRRAllocatedAmt);
                    xmlWriter.WriteEndElement();
                }
            }
        }

        /// <summary>
        /// Builds one Form1099RDetails element for a single recipient record. Both processor calls
        /// use the class field strCompanyID rather than a parameter, and both receive m_err by
        /// reference. The shared generic fields are written first, then the R amounts, codes,
        /// indicators and per-state distribution groups, in the order below.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099RDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            GenericFormData generic1099 = new GenericFormData();
            generic1099 = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);

            Form1099RRecord detail = new Form1099RRecord();
            detail = RProcessor.Process1099Details(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("Form1099RDetails");
            // Writes the shared recipient fields inside Form1099RDetails, so they come before
            // every 1099-R specific element.
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099, recordID);
            // Each amount is compared with its own one-letter marker, and the element is omitted
            // only on an exact match. Any other value, including empty or null, is written. For
            // example, a gross distribution of "1500.00" is written, and "T" writes nothing.
            if (detail.e1099R_DetailGrossDistributionAmt != "T")
                xmlWriter.WriteElementString("GrossDistributionAmt", detail.e1099R_DetailGrossDistributionAmt);
            if (detail.e1099R_DetailTaxableAmt != "U")
                xmlWriter.WriteElementString("TaxableAmt", detail.e1099R_DetailTaxableAmt);
            // Indicators have no marker check and are written for every record.
            xmlWriter.WriteElementString("TxblAmountNotDeterminedInd", detail.e1099R_DetailTxblAmountNotDeterminedInd);
            xmlWriter.WriteElementString("TotalDistributionInd", detail.e1099R_DetailTotalDistributionInd);
            if (detail.e1099R_DetailCapitalGainAmt != "g")
                xmlWriter.WriteElementString("CapitalGainAmt", detail.e1099R_DetailCapitalGainAmt);
            if (detail.e1099R_DetailFederalIncomeTaxWithheldAmt != "k")
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", detail.e1099R_DetailFederalIncomeTaxWithheldAmt);
            if (detail.e1099R_DetailEmployeeContributionsAmt != "S")
                xmlWriter.WriteElementString("EmployeeContributionsAmt", detail.e1099R_DetailEmployeeContributionsAmt);
            if (detail.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt != "U")
                xmlWriter.WriteElementString("NetUnrlzdSecuritiesApprcnAmt", detail.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt);
            // A null or empty distribution code leaves the element out entirely rather than
            // writing an empty one.
            if (!string.IsNullOrEmpty(detail.e1099R_DetailForm1099RDistributionCd))
            {
                xmlWriter.WriteElementString("Form1099RDistributionCd", detail.e1099R_DetailForm1099RDistributionCd);
            }
            xmlWriter.WriteElementString("IRASEPSIMPLEInd", detail.e1099R_DetailIRASEPSIMPLEInd);
            xmlWriter.WriteElementString("TrumpAccountInd", detail.e1099R_DetailTrumpAccountInd);
            if (detail.e1099R_DetailExcessContributionsEarningsAmt != "x")
                xmlWriter.WriteElementString("ExcessContributionsEarningsAmt", detail.e1099R_DetailExcessContributionsEarningsAmt);
            if (detail.e1099R_DetailOtherDistributionAmt != "n")
                xmlWriter.WriteElementString("OtherDistributionAmt", detail.e1099R_DetailOtherDistributionAmt);
            // The two percentages are checked separately, so either can appear without the other.
            if (!string.IsNullOrEmpty(detail.e1099R_DetailRcpntOthDistributionPct))
            {
                xmlWriter.WriteElementString("RcpntOthDistributionPct", detail.e1099R_DetailRcpntOthDistributionPct);
            }
            if (!string.IsNullOrEmpty(detail.e1099R_DetailRcpntTotalDistributionPct))
            {
                xmlWriter.WriteElementString("RcpntTotalDistributionPct", detail.e1099R_DetailRcpntTotalDistributionPct);
            }
            if (detail.e1099R_DetailTotalEmployeeContributionsAmt != "p")
                xmlWriter.WriteElementString("TotalEmployeeContributionsAmt", detail.e1099R_DetailTotalEmployeeContributionsAmt);
            if (detail.e1099R_DetailIRRAllocatedAmt != "b")
                xmlWriter.WriteElementString("IRRAllocatedAmt", detail.e1099R_DetailIRRAllocatedAmt);
            // The first-year value is written only when non-empty, placed between the IRR amount
            // and the FATCA indicator.
            if (!string.IsNullOrEmpty(detail.e1099R_DetailDesignatedROTHAcctFirstYr))
                xmlWriter.WriteElementString("DesignatedROTHAcctFirstYr", detail.e1099R_DetailDesignatedROTHAcctFirstYr);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", detail.e1099R_DetailFATCAFilingRequirementInd);
            if (!string.IsNullOrEmpty(detail.e1099R_DetailPaymentDt))
            {
                xmlWriter.WriteElementString("PaymentDt", detail.e1099R_DetailPaymentDt);
            }
            // A null state list writes no StateDistributionDetails, and an empty list likewise
            // writes none.
            if (detail.e1099R_StateDetailList != null)
            {
                // k holds the count read when the loop starts and i walks from 0 up to it, so
                // states are written in list order.
                for (int k = detail.e1099R_StateDetailList.Count, i = 0; i < k; i++)
                {
                    xmlWriter.WriteStartElement("StateDistributionDetails");
                    xmlWriter.WriteElementString("DetailStateAbbreviationCd", detail.e1099R_StateDetailList[i].DetailStateAbbreviationCd);
                    // The state ID and the state tax withheld are wrapped in their own
                    // DetailStateIdNumGrp. That group is closed before any locality group opens.
                    xmlWriter.WriteStartElement("DetailStateIdNumGrp");
                    xmlWriter.WriteElementString("DetailStateidNum", detail.e1099R_StateDetailList[i].DetailStateidNum);
                    xmlWriter.WriteElementString("DetailStateTaxWithheldAmt", detail.e1099R_StateDetailList[i].DetailStateTaxWithheldAmt);
                    xmlWriter.WriteEndElement();
                    // Each state has at most two locality groups, one per slot. A slot is written
                    // only when its local tax withheld amount is non-empty, and its name and
                    // distribution amount are then written even if empty. For example, Amt1
                    // "12.00" with Amt2 "" gives one DetailLocalityGrp.
                    if (!string.IsNullOrEmpty(detail.e1099R_StateDetailList[i].DetailStateLocalTaxWithheldAmt1))
                    {
                        xmlWriter.WriteStartElement("DetailLocalityGrp");
                        xmlWriter.WriteElementString("DetailStateLocalTaxWithheldAmt", detail.e1099R_StateDetailList[i].DetailStateLocalTaxWithheldAmt1);
                        xmlWriter.WriteElementString("DetailStateLocalName", detail.e1099R_StateDetailList[i].DetailStateLocalName1);
                        xmlWriter.WriteElementString("DetailStateLocalStateDistributionAmt", detail.e1099R_StateDetailList[i].DetailStateLocalStateDistributionAmt1);
                        xmlWriter.WriteEndElement();
                    }
                    if (!string.IsNullOrEmpty(detail.e1099R_StateDetailList[i].DetailStateLocalTaxWithheldAmt2))
                    {
                        xmlWriter.WriteStartElement("DetailLocalityGrp");
                        xmlWriter.WriteElementString("DetailStateLocalTaxWithheldAmt", detail.e1099R_StateDetailList[i].DetailStateLocalTaxWithheldAmt2);
                        xmlWriter.WriteElementString("DetailStateLocalName", detail.e1099R_StateDetailList[i].DetailStateLocalName2);
                        xmlWriter.WriteElementString("DetailStateLocalStateDistributionAmt", detail.e1099R_StateDetailList[i].DetailStateLocalStateDistributionAmt2);
                        xmlWriter.WriteEndElement();
                    }
                    // If at least one locality group was written, a StateDistributionAmt of "0"
                    // follows the groups. A state with neither local amount gets no
                    // StateDistributionAmt element.
                    if (!string.IsNullOrEmpty(detail.e1099R_StateDetailList[i].DetailStateLocalTaxWithheldAmt1) || !string.IsNullOrEmpty(detail.e1099R_StateDetailList[i].DetailStateLocalTaxWithheldAmt2))
                    {
                        xmlWriter.WriteElementString("StateDistributionAmt", "0");
                    }

                    // Closes StateDistributionDetails for this state. The close after the loop
                    // ends Form1099RDetails.
                    xmlWriter.WriteEndElement();
                }
            }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Loads every 1099-S record for companyID and strTaxYear into form1099SRecords, where they
        /// stay after the call. It then has _1099s total them and writes one Form1099STotalGrp
        /// element. The total is built from that fresh load, not from any list passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099STotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1099SData total1099 = new Form1099SData();
            form1099SRecords = _1099s.Process1099S(companyID, strTaxYear);
            total1099 = _1099s.Process1099STotalGrp(form1099SRecords);

            xmlWriter.WriteStartElement("Form1099STotalGrp");
            // Each total is left out when it exactly equals its one-letter marker. Any other value
            // is written, so the group can be empty if all four totals match their markers.
            if (total1099.e1099S_TotalGrossProceedsAmt != "y")
                xmlWriter.WriteElementString("TotalGrossProceedsAmt", total1099.e1099S_TotalGrossProceedsAmt);
            if (total1099.e1099S_TotalCashGrossProceedsAmt != "h")
                xmlWriter.WriteElementString("TotalCashGrossProceedsAmt", total1099.e1099S_TotalCashGrossProceedsAmt);
            if (total1099.e1099S_TotalDAGrossProceedsAmt != "j")
                xmlWriter.WriteElementString("TotalDAGrossProceedsAmt", total1099.e1099S_TotalDAGrossProceedsAmt);
            if (total1099.e1099S_TotalBuyerRealEstateTaxAmt != "k")
                xmlWriter.WriteElementString("TotalBuyerRealEstateTaxAmt", total1099.e1099S_TotalBuyerRealEstateTaxAmt);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Builds one Form1099SDetails element for a single record. It fetches generic and 1099-S
        /// data with strCompanyID and m_err, writes the shared fields, then the sale fields in the
        /// order below.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099SDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            Form1099SData detail = new Form1099SData();
            GenericFormData generic = new GenericFormData();
            generic = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            detail = _1099s.Process1099SDetails(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099SDetails");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic, recordID);

            // The closing date comes right after the generic fields and is written only when
            // non-null and non-empty.
            if (!string.IsNullOrEmpty(detail.e1099S_DetailClosingDt))
            {
                xmlWriter.WriteElementString("ClosingDt", detail.e1099S_DetailClosingDt);
            }
            // Each gross proceeds amount is omitted only on an exact match with its marker. Empty
            // or null values are still written.
            if (detail.e1099S_DetailTotalGrossProceedsAmt != "t")
                xmlWriter.WriteElementString("TotalGrossProceedsAmt", detail.e1099S_DetailTotalGrossProceedsAmt);
            if (detail.e1099S_DetailCashGrossProceedsAmt != "y")
                xmlWriter.WriteElementString("CashGrossProceedsAmt", detail.e1099S_DetailCashGrossProceedsAmt);
            if (detail.e1099S_DetailDAGrossProceedsAmt != "s")
                xmlWriter.WriteElementString("DAGrossProceedsAmt", detail.e1099S_DetailDAGrossProceedsAmt);
            // The address or legal description is optional text, skipped when null or empty.
            if (!string.IsNullOrEmpty(detail.e1099S_DetailAddressOrLegalDesc))
                xmlWriter.WriteElementString("AddressOrLegalDesc", detail.e1099S_DetailAddressOrLegalDesc);
            if (detail.e1099S_DetailBuyerRealEstateTaxAmt != "m")
                xmlWriter.WriteElementString("BuyerRealEstateTaxAmt", detail.e1099S_DetailBuyerRealEstateTaxAmt);
            // Both transferor indicators are written for every record without a check.
            xmlWriter.WriteElementString("TransferorRcvdConsiderationInd", detail.e1099S_DetailTransferorRcvdConsiderationInd);
            xmlWriter.WriteElementString("TransferorForeignPersonInd", detail.e1099S_DetailTransferorForeignPersonInd);
            // The four digital-asset fields (type code, name, unit quantity, acquired date) are
            // each optional and checked separately, so any subset can appear.
            if (!string.IsNullOrEmpty(detail.e1099S_DetailDATypeCd)) xmlWriter.WriteElementString("DATypeCd", detail.e1099S_DetailDATypeCd);
            if (!string.IsNullOrEmpty(detail.e1099S_DetailDANm)) xmlWriter.WriteElementString("DANm", detail.e1099S_DetailDANm);
            if (!string.IsNullOrEmpty(detail.e1099S_DetailDAUnitQty)) xmlWriter.WriteElementString("DAUnitQty", detail.e1099S_DetailDAUnitQty);
            if (!string.IsNullOrEmpty(detail.e1099S_DetailAcquiredDt)) xmlWriter.WriteElementString("AcquiredDt", detail.e1099S_DetailAcquiredDt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Reloads all 1099-SA records for companyID and strTaxYear into form1099SaRecords. It has
        /// _1099sa total them and writes a Form1099SATotalGrp element holding up to three totals.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099SATotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            Form1099SAData total1099 = new Form1099SAData();
            form1099SaRecords = _1099sa.Process1099SA(companyID, strTaxYear);
            total1099 = _1099sa.Process1099SATotalGrp(form1099SaRecords);

            xmlWriter.WriteStartElement("Form1099SATotalGrp");
            // Each of the three totals is written unless it equals its own one-letter marker.
            if (total1099.e1099SA_TotalGrossDistributionAmt != "w")
                xmlWriter.WriteElementString("TotalGrossDistributionAmt", total1099.e1099SA_TotalGrossDistributionAmt);
            if (total1099.e1099SA_TotalExcessContributionsEarningsAmt != "x")
                xmlWriter.WriteElementString("TotalExcessContributionsEarningsAmt", total1099.e1099SA_TotalExcessContributionsEarningsAmt);
            if (total1099.e1099SA_TotalFMVOnDateOfDeathAmt != "j")
                xmlWriter.WriteElementString("TotalFMVOnDateOfDeathAmt", total1099.e1099SA_TotalFMVOnDateOfDeathAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Builds one Form1099SADetails element for a single record. The shared generic fields come
        /// first, then the distribution amounts, the optional distribution code and the
        /// account-type indicators.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Compose1099SADetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            Form1099SAData detail = new Form1099SAData();
            GenericFormData generic1099 = new GenericFormData();
            generic1099 = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
            detail = _1099sa.Process1099SADetails(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("Form1099SADetails");
            ComposeFrmDetailsGeneric(ref xmlWriter, generic1099, recordID);
            if (detail.e1099SA_DetailGrossDistributionAmt != "W")
                xmlWriter.WriteElementString("GrossDistributionAmt", detail.e1099SA_DetailGrossDistributionAmt);
            if (detail.e1099SA_DetailExcessContributionsEarningsAmt != "X")
                xmlWriter.WriteElementString("ExcessContributionsEarningsAmt", detail.e1099SA_DetailExcessContributionsEarningsAmt);
            // The distribution code is written only when non-null and non-empty, between the
            // excess contributions and FMV amounts.
            if (!string.IsNullOrEmpty(detail.e1099SA_DetailForm1099SADistributionCd))
            {
                xmlWriter.WriteElementString("Form1099SADistributionCd", detail.e1099SA_DetailForm1099SADistributionCd);
            }
            if (detail.e1099SA_DetailFMVOnDateOfDeathAmt != "h")
                xmlWriter.WriteElementString("FMVOnDateOfDeathAmt", detail.e1099SA_DetailFMVOnDateOfDeathAmt);
            // The three account-type indicators are each written from their own field for every
            // record, whatever their values.
            xmlWriter.WriteElementString("HSAInd", detail.e1099SA_DetailHSAInd);
            xmlWriter.WriteElementString("ArcherMSAInd", detail.e1099SA_DetailArcherMSAInd);
            xmlWriter.WriteElementString("MAMSAInd", detail.e1099SA_DetailMAMSAInd);
            xmlWriter.WriteEndElement();
        }

    }
}
