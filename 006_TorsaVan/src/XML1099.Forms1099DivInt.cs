/*
 * Writes the 1099-DIV and 1099-INT parts of the XML output through a caller-supplied
 * XmlTextWriter, as methods of the partial class XML1099. Amounts arrive as ready-made strings
 * from the processors _1099div, interestProcessor and genericProcessor. Those processors read
 * state the class shares: the record collections form1099DivRecords and form1099IntRecords, plus
 * strCompanyID and m_err. Each method opens one element per group, record or state, writes its
 * children, then closes it, so the writer must already be inside the intended parent element. The
 * total-group and detail methods drop amounts that equal a fixed all-zero string literal, while
 * both state-total methods write every field.
 */
using System.Collections.Generic;
using System.Xml;
using System.Data.Linq;
using System.Windows.Forms;
using System.Security.Cryptography;
using WELSANOR;
using TorsaVan;


namespace TorsaVan
{
    #region user-created structures
    internal partial class XML1099
    {
        /// <summary>
        /// This method produces xml for the 1099DIV total group
        /// </summary>
        /// <param name="xmlWriter">the xml tag will be written to</param>
        /// <returns>void</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        void Compose1099DIVTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {

            // The new instance is replaced on the next line by the processor's result, so the
            // checks below only ever read the returned object.
            DivFormData grpTotal = new DivFormData();

            // The group totals are requested for the whole shared form1099DivRecords collection,
            // and each amount comes back as a string that the checks below compare against a
            // literal.
            grpTotal = _1099div.ProcessDIVTotalGrp(form1099DivRecords);
            // Opens the group element, and every child written below lands inside it until the
            // closing WriteEndElement.
            xmlWriter.WriteStartElement("DorvolioDiv1099Grp");
            // An amount is left out only when its string is exactly a dollar sign followed by
            // fifteen zeros. The test is an exact string comparison, so a zero in any other width
            // or format still passes the filter and is written.
            if (grpTotal.e1099DIV_TotalFederalIncomeTaxWithheldAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmFedIncomeTaxWthhldGrp", grpTotal.e1099DIV_TotalFederalIncomeTaxWithheldAmt);
            // Worked example: an ordinary dividends total of "$000000000000000" omits
            // AmTotOrdinaryDividendsGrp, while a string whose final digit is 5 differs from the
            // literal and so keeps the element.
            if (grpTotal.e1099DIV_TotalTotalOrdinaryDividendsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmTotOrdinaryDividendsGrp", grpTotal.e1099DIV_TotalTotalOrdinaryDividendsAmt);
            if (grpTotal.e1099DIV_TotalQualifiedDividendsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmTotQualifiedDividendsGrp", grpTotal.e1099DIV_TotalQualifiedDividendsAmt);
            
            // The order of these if statements is the order of the children in the group, so
            // moving one moves its element in the output.
            if (grpTotal.e1099DIV_TotalTotalCapitalDistributionsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmTotCapGainDistribGrp",grpTotal.e1099DIV_TotalTotalCapitalDistributionsAmt);
            if (grpTotal.e1099DIV_TotalUnrecapturedSection1250GainAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmUnrecSect1250GainGrp", grpTotal.e1099DIV_TotalUnrecapturedSection1250GainAmt);
            if (grpTotal.e1099DIV_TotalCapitalGainSect1202Amt != "$000000000000000")
                xmlWriter.WriteElementString("AmSect1202GainGrp", grpTotal.e1099DIV_TotalCapitalGainSect1202Amt);
            if (grpTotal.e1099DIV_TotalCollectibles28PercentGainAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmCollectibles28GainGrp", grpTotal.e1099DIV_TotalCollectibles28PercentGainAmt);
            // The Section 897 ordinary dividend and capital gain totals are checked separately, so
            // either can appear without the other.
            if (grpTotal.e1099DIV_TotalSection897OrdinaryDividendsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmSect897OrdinaryDivGrp", grpTotal.e1099DIV_TotalSection897OrdinaryDividendsAmt);
            if (grpTotal.e1099DIV_TotalSection897CapitalGainAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmSect897CapGainTotalGrp", grpTotal.e1099DIV_TotalSection897CapitalGainAmt);
            if (grpTotal.e1099DIV_TotalNondividendDistributionsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmNondividendDistriTotGrp", grpTotal.e1099DIV_TotalNondividendDistributionsAmt);
            if (grpTotal.e1099DIV_TotalSection199ADividendsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmSect199ADivTotalGrp", grpTotal.e1099DIV_TotalSection199ADividendsAmt);
            if (grpTotal.e1099DIV_TotalInvestmentExpenseAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmInvestmentExpenseGrp", grpTotal.e1099DIV_TotalInvestmentExpenseAmt);
            if (grpTotal.e1099DIV_TotalForeignTaxesPaidAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmForeignTaxesPaidGrp", grpTotal.e1099DIV_TotalForeignTaxesPaidAmt);
            if (grpTotal.e1099DIV_TotalCashLiquidationDistriAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmCashLiquidDistriGrp", grpTotal.e1099DIV_TotalCashLiquidationDistriAmt);
            if (grpTotal.e1099DIV_TotalNoncashLiquidationDistriAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmNoncashLiquidDistriGrp", grpTotal.e1099DIV_TotalNoncashLiquidationDistriAmt);
            // Every check in this method uses the same fifteen-zero literal, so the skip only
            // works while all group totals are formatted at that one width.
            if (grpTotal.e1099DIV_TotalExemptInterestDividendsAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmExmptintDivGrp", grpTotal.e1099DIV_TotalExemptInterestDividendsAmt);
            if (grpTotal.e1099DIV_TotalPrivateActivityBondIntDivAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmPrvtActivBondIntDivGrp", grpTotal.e1099DIV_TotalPrivateActivityBondIntDivAmt);
            // Closes DorvolioDiv1099Grp. This runs even when every amount was zero, which leaves an
            // empty group element.
            xmlWriter.WriteEndElement();
           
        }//Compose1099DIVTotalGrp

        /// <summary>
        /// This method produces xml for the 1099DIV state total group
        /// </summary>
        /// <param name="xmlWriter">the xml tag will be written to</param>
        /// <returns>void</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        void Compose1099DIVTotalState(ref XmlTextWriter xmlWriter, List<string> stateList)
        {
            // A null list writes nothing, and so does an empty one. Each state in the list gets
            // one DorvolioDiv1099State element, in list order. A duplicate entry writes that
            // state's totals twice.
            if (stateList != null)
            {
                // Count is re-read on each pass. The loop body does not change the list.
                for (int i = 0; i < stateList.Count; i++)
                {
                    // Each state's totals are requested anew from the processor, passing the
                    // shared form1099DivRecords and this state's string.
                    DivFormData DIVStateTotal = _1099div.Process1099DIVTotalState(form1099DivRecords, stateList[i]);
                    // Unlike the group totals, no zero filter applies here, so every state element
                    // carries the same full set of children, whatever their values.
                    xmlWriter.WriteStartElement("DorvolioDiv1099State");
                    // The state string from the list is written exactly as given, with no change
                    // to case or format.
                    xmlWriter.WriteElementString("AmState", stateList[i]);
                    // The reported form count is written first after the state, even when it is
                    // zero.
                    xmlWriter.WriteElementString("AmNbrRcrdFormsTransmitGrp", DIVStateTotal.e1099DIV_StateTotalTotalReportedRcpntFormCnt);
                    // In this block, federal withholding comes before state withholding and before
                    // every income amount.
                    xmlWriter.WriteElementString("AmFedTaxWthhldGrp", DIVStateTotal.e1099DIV_StateTotalFederalIncomeTaxWithheldAmt);
                    xmlWriter.WriteElementString("AmStateWithheldGrp", DIVStateTotal.e1099DIV_StateTotalStateTaxWithheldAmt);
                    xmlWriter.WriteElementString("AmTotOrdinaryDividendsGrp", DIVStateTotal.e1099DIV_StateTotalTotalOrdinaryDividendsAmt);
                    xmlWriter.WriteElementString("AmTotQualifiedDividendsGrp", DIVStateTotal.e1099DIV_StateTotalQualifiedDividendsAmt);
                    xmlWriter.WriteElementString("AmTotCapGainDistribGrp", DIVStateTotal.e1099DIV_StateTotalTotalCapitalDistributionsAmt);
                    xmlWriter.WriteElementString("AmUncaptSect1250GainGrp", DIVStateTotal.e1099DIV_StateTotalUnrecapturedSection1250GainAmt);
                    xmlWriter.WriteElementString("AmTotSect1202GainGrp", DIVStateTotal.e1099DIV_StateTotalCapitalGainSect1202Amt);
                    xmlWriter.WriteElementString("AmCollectibles28GainGrp", DIVStateTotal.e1099DIV_StateTotalCollectibles28PercentGainAmt);
                    xmlWriter.WriteElementString("AmSect897OrdinaryDivGrp", DIVStateTotal.e1099DIV_StateTotalSection897OrdinaryDividendsAmt);
                    xmlWriter.WriteElementString("AmSect897CapGainGrp", DIVStateTotal.e1099DIV_StateTotalSection897CapitalGainAmt);
                    xmlWriter.WriteElementString("AmNondividendDistriTotGrp", DIVStateTotal.e1099DIV_StateTotalNondividendDistributionsAmt);
                    xmlWriter.WriteElementString("AmSect199ADivTotalGrp", DIVStateTotal.e1099DIV_StateTotalSection199ADividendsAmt);
                    xmlWriter.WriteElementString("AmStatenvestmentExpenseGrp", DIVStateTotal.e1099DIV_StateTotalStatenvestmentExpenseAmt);
                    xmlWriter.WriteElementString("AmForeignTaxesPaidGrp", DIVStateTotal.e1099DIV_StateTotalForeignTaxesPaidAmt);
                    xmlWriter.WriteElementString("AmCashLiquidDistriGrp", DIVStateTotal.e1099DIV_StateTotalCashLiquidationDistriAmt);
                    xmlWriter.WriteElementString("AmNoncashLiquidDistriGrp", DIVStateTotal.e1099DIV_StateTotalNoncashLiquidationDistriAmt);
                    xmlWriter.WriteElementString("Am1099DivExmptintDivTotGrp", DIVStateTotal.e1099DIV_StateTotalExemptInterestDividendsAmt);
                    xmlWriter.WriteElementString("AmPrAteBondIntTotGrp", DIVStateTotal.e1099DIV_StateTotalPrivateActivityBondIntDivAmt);
                    // Closes DorvolioDiv1099State before the next state starts, so state blocks are
                    // siblings, not nested.
                    xmlWriter.WriteEndElement();

                }//for
            }//if for IsNothing

        }//Compose1099DIVTotalState

        /// <summary>
        /// This method produces xml for the 1099 DIV detail group
        /// </summary>
        /// <param name="xmlWriter">the detail group will be written to</param>
        /// <param name="current1099"></param>
        /// <param name="recordID"></param>
        /// <returns>void</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        void Compose1099DIVDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
        {
            // The empty object is replaced by ProcessGenericData's result. m_err is passed by
            // reference, so that call can assign to the class's shared error field.
            GenericFormData detailData = new GenericFormData();
            detailData = genericProcessor.ProcessGenericData(this.strCompanyID, current1099, ref m_err);
            // This call also takes m_err by reference and runs after the generic call, so whatever
            // m_err holds afterwards reflects the later call.
            DivFormData DIVDetail = _1099div.Process1099DIVDetails(strCompanyID, current1099, ref m_err);

            // Everything written until the final WriteEndElement, state blocks included, ends up
            // inside this DorvolioDiv1099Dtl element.
            xmlWriter.WriteStartElement("DorvolioDiv1099Dtl");
            // The shared detail fields, built from detailData and tagged with recordID, are
            // written first inside DorvolioDiv1099Dtl, ahead of every DIV-specific element.
            ComposeFrmDetailsGeneric(ref xmlWriter, detailData, recordID);
            // The FATCA indicator and the second TIN notice indicator are written for every
            // record, with no empty or zero check.
            xmlWriter.WriteElementString("AmFatcaFilingRequirementInd", DIVDetail.e1099DIV_DetailFATCAFilingRequirementInd);
            xmlWriter.WriteElementString("AmSecondTinNoticeInd", DIVDetail.e1099DIV_DetailSecondTINNoticeInd);

               // Detail amounts are compared with a shorter literal than the totals: a dollar sign
               // and nine zeros instead of fifteen. A zero detail amount formatted at any other
               // width would therefore be written.
               if (DIVDetail.e1099DIV_DetailTotalOrdinaryDividendsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmTotOrdinaryDividendsGrpDtl", DIVDetail.e1099DIV_DetailTotalOrdinaryDividendsAmt);
               if (DIVDetail.e1099DIV_DetailQualifiedDividendsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmTotQualifiedDividendsGrpDtl", DIVDetail.e1099DIV_DetailQualifiedDividendsAmt);
               // As in the group totals, the order of these checks fixes the order of the detail
               // children.
               if (DIVDetail.e1099DIV_DetailTotalCapitalDistributionsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmTotCapGainDistribGrpDtl", DIVDetail.e1099DIV_DetailTotalCapitalDistributionsAmt);
               if (DIVDetail.e1099DIV_DetailUnrecapturedSection1250GainAmt != "$000000000")
                    xmlWriter.WriteElementString("AmUnrecSect1250GainGrpDtl", DIVDetail.e1099DIV_DetailUnrecapturedSection1250GainAmt);
               if (DIVDetail.e1099DIV_DetailCapitalGainSect1202Amt != "$000000000")
                    xmlWriter.WriteElementString("AmSect1202GainGrpDtl", DIVDetail.e1099DIV_DetailCapitalGainSect1202Amt);
               if (DIVDetail.e1099DIV_DetailCollectibles28PercentGainAmt != "$000000000")
                    xmlWriter.WriteElementString("AmCollectibles28GainGrpDtl", DIVDetail.e1099DIV_DetailCollectibles28PercentGainAmt);
               if (DIVDetail.e1099DIV_DetailSection897OrdinaryDividendsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmSect897OrdinaryDivGrpDtl", DIVDetail.e1099DIV_DetailSection897OrdinaryDividendsAmt);
               if (DIVDetail.e1099DIV_DetailSection897CapitalGainAmt != "$000000000")
                    xmlWriter.WriteElementString("AmSect897CapGainsGrpDtl", DIVDetail.e1099DIV_DetailSection897CapitalGainAmt);
               if (DIVDetail.e1099DIV_DetailNondividendDistributionsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmNondividendDistriGrpDtl", DIVDetail.e1099DIV_DetailNondividendDistributionsAmt);
               // Here federal withholding comes after the nondividend distributions, while the
               // total group writes it first. Each method keeps its own element order.
               if (DIVDetail.e1099DIV_DetailFederalIncomeTaxWithheldAmt != "$000000000")
                   xmlWriter.WriteElementString("AmFederalIncomeTaxWthhldGrpDtl", DIVDetail.e1099DIV_DetailFederalIncomeTaxWithheldAmt);
               if (DIVDetail.e1099DIV_DetailSection199ADividendsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmSection199ADivAmtGrpDtl", DIVDetail.e1099DIV_DetailSection199ADividendsAmt);
               if (DIVDetail.e1099DIV_DetailInvestmentExpenseAmt != "$000000000")
                    xmlWriter.WriteElementString("AmInvestmentExpenseGrpDtl", DIVDetail.e1099DIV_DetailInvestmentExpenseAmt);
               if (DIVDetail.e1099DIV_DetailForeignTaxesPaidAmt != "$000000000")
                    xmlWriter.WriteElementString("AmForeignTaxesPaidGrpDtl", DIVDetail.e1099DIV_DetailForeignTaxesPaidAmt);
               // The country code uses a null-or-empty test instead of the zero literal, so the
               // element is dropped only when no code is present.
               if (!string.IsNullOrEmpty(DIVDetail.e1099DIV_DetailForeignCountryOrUSPossessionCd))
               {
                   xmlWriter.WriteElementString("AmForeignCntryCode", DIVDetail.e1099DIV_DetailForeignCountryOrUSPossessionCd);
               }
               // The liquidation and exempt-interest amounts follow the country code, using the
               // nine-zero literal again.
               if (DIVDetail.e1099DIV_DetailCashLiquidationDistriAmt != "$000000000")
                    xmlWriter.WriteElementString("AmCashLiquidDistriGrpDtl", DIVDetail.e1099DIV_DetailCashLiquidationDistriAmt);
               if (DIVDetail.e1099DIV_DetailNoncashLiquidationDistriAmt != "$000000000")
                    xmlWriter.WriteElementString("AmNoncashLiquidDistriGrpDtl", DIVDetail.e1099DIV_DetailNoncashLiquidationDistriAmt);
               if (DIVDetail.e1099DIV_DetailExemptInterestDividendsAmt != "$000000000")
                    xmlWriter.WriteElementString("AmExmptintDivGrpDtl", DIVDetail.e1099DIV_DetailExemptInterestDividendsAmt);
               if (DIVDetail.e1099DIV_DetailPrivateActivityBondIntDivAmt != "$000000000")
                    xmlWriter.WriteElementString("AmPrAteBondIntGrpDtl", DIVDetail.e1099DIV_DetailPrivateActivityBondIntDivAmt);

            // A null state list skips all state blocks, but the detail element is still closed
            // after this if statement.
            if (DIVDetail.e1099DIVDetailStateList != null)
            {
                // The count is read once before the loop, so the loop assumes the list does not
                // change while it runs.
                int ccnt = DIVDetail.e1099DIVDetailStateList.Count;

                // One DorvolioDiv1099DtlState element is written per list entry, in list order. A
                // duplicate entry repeats its block.
                for (int ix = 0; ix < ccnt; ix++)
                {
                    // Each state block sits inside the open DorvolioDiv1099Dtl element, after all
                    // of the record's amount elements.
                    xmlWriter.WriteStartElement("DorvolioDiv1099DtlState");

                        // The state abbreviation is written as stored on the list entry, and it is
                        // not compared against the caller's state list used for totals.
                        xmlWriter.WriteElementString("AmState", DIVDetail.e1099DIVDetailStateList[ix].DetailStateAbbreviationCd);
                        // AmdtStateTaxInfo nests inside the state element and holds the id and the
                        // withheld amount. The braces below only form a scope block.
                        xmlWriter.WriteStartElement("AmdtStateTaxInfo");

                        {

                            // The state id and the withheld amount are written for each state with
                            // no zero or empty filter, unlike the record's own amounts.
                            xmlWriter.WriteElementString("AmStateWithheldIdNumber", DIVDetail.e1099DIVDetailStateList[ix].DetailStateidNum);
                            xmlWriter.WriteElementString("AmStateWithheldGrpState", DIVDetail.e1099DIVDetailStateList[ix].DetailStateTaxWithheldAmt);
                           
                        }
                        // Closes AmdtStateTaxInfo, returning the writer to the level of the state
                        // element.
                        xmlWriter.WriteEndElement();
                    // Closes DorvolioDiv1099DtlState. These two end calls must stay in this order
                    // and pair up with the two starts above, or later elements land at the wrong
                    // depth.
                    xmlWriter.WriteEndElement();

                }  //for ix...
            }//DIVDetail.e1099DIVDetailStateList
            // Closes DorvolioDiv1099Dtl. It must stay after the state loop so that the state blocks
            // are children of the detail record.
            xmlWriter.WriteEndElement();
           

        }//Compose1099DIVDetails
       
        /// <summary>
        /// This method produces xml for the 1099INT total group
        /// </summary>
        /// <param name="xmlWriter">the xml tag will be written to</param>
        /// <returns>void</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        void Compose1099INTTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
        {
            // The same pattern as the DIV group: this instance is replaced by
            // Process1099INTTotalGrp's result, which is built from the shared form1099IntRecords.
            Form1099IntRecord grpTotal = new Form1099IntRecord();

            grpTotal = interestProcessor.Process1099INTTotalGrp(form1099IntRecords);
            // Opens the INT group element. Its children follow the order of the checks below, and
            // each one is optional.
            xmlWriter.WriteStartElement("DorvolioInt1099Grp");
            // Interest totals use the same exact fifteen-zero literal as the DIV totals, so a zero
            // written at another width is not skipped.
            if (grpTotal.e1099INT_TotalInterestIncomeAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmInterestIncomeGrp", grpTotal.e1099INT_TotalInterestIncomeAmt);
            if (grpTotal.e1099INT_TotalEarlyWithdrawalPenaltyAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmEarlyWithdrawalPenaltyGrp", grpTotal.e1099INT_TotalEarlyWithdrawalPenaltyAmt);
            // The savings bond and Treasury interest total goes out as AmFRCTransmitGrp, the same
            // element name the INT state totals use for that field, so both methods must be kept
            // in step.
            if (grpTotal.e1099INT_TotalUSSavingsBondsTreasObligIntAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmFRCTransmitGrp", grpTotal.e1099INT_TotalUSSavingsBondsTreasObligIntAmt);
            // Federal withholding sits fourth here, after the interest amounts, rather than first
            // as in the DIV group.
            if (grpTotal.e1099INT_TotalFederalIncomeTaxWithheldAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmFedIncomeTaxWthhldGrp", grpTotal.e1099INT_TotalFederalIncomeTaxWithheldAmt);
            if (grpTotal.e1099INT_TotalInvestmentExpenseAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmInvestmentExpenseGrp", grpTotal.e1099INT_TotalInvestmentExpenseAmt);
            if (grpTotal.e1099INT_TotalForeignTaxesPaidAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmForeignTaxesPaidGrp", grpTotal.e1099INT_TotalForeignTaxesPaidAmt);
            // Tax-exempt interest and the private activity bond interest that follows are filtered
            // separately, so either can appear alone.
            if (grpTotal.e1099INT_TotalTaxExemptInterestAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmtaxExmptintGrp", grpTotal.e1099INT_TotalTaxExemptInterestAmt);
            if (grpTotal.e1099INT_TotalSpcfdPrvtActyBondInterestAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmPrvtActivBondIntGrp", grpTotal.e1099INT_TotalSpcfdPrvtActyBondInterestAmt);
            if (grpTotal.e1099INT_TotalMarketDiscountAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmMarketDiscountGrp", grpTotal.e1099INT_TotalMarketDiscountAmt);
            // The three bond premium totals (general, Treasury obligation and tax exempt) come
            // last, in this fixed order.
            if (grpTotal.e1099INT_TotalBondPremiumAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmBondPremiumGrp", grpTotal.e1099INT_TotalBondPremiumAmt);
            if (grpTotal.e1099INT_TotalTreasuryObligBondPremiumAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmBondPremUSObligGrp", grpTotal.e1099INT_TotalTreasuryObligBondPremiumAmt);
            if (grpTotal.e1099INT_TotalTaxExemptBondPremiumAmt != "$000000000000000")
                xmlWriter.WriteElementString("AmBondPremiumTaxExmptGrp", grpTotal.e1099INT_TotalTaxExemptBondPremiumAmt);
            
            // Closes DorvolioInt1099Grp, even if no amount was written inside it.
            xmlWriter.WriteEndElement();
            
        }//Compose1099INTTotalGrp

        /// <summary>
        /// This method produces xml for the 1099INT state total group
        /// </summary>
        /// <param name="xmlWriter">the xml tag will be written to</param>
        /// <returns>void</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        void Compose1099INTStateTotal(ref XmlTextWriter xmlWriter, List<string> stateList)
        {
            // A null or empty list writes no state totals. Each listed state gets one
            // DorvolioInt1099State element, and a duplicate entry repeats it.
            if (stateList != null)
            {
                // Count is re-read on each pass. The loop does not change the list.
                for (int i = 0; i < stateList.Count; i++)
                {
                    // Each state's INT totals are requested from the processor, passing the shared
                    // form1099IntRecords and this state string.
                    Form1099IntRecord INTStateTotal = interestProcessor.Process1099INTStateTotal(form1099IntRecords, stateList[i]);
                    // No zero filter applies, so every state element has all fifteen children,
                    // AmState included, even when all amounts are zero.
                    xmlWriter.WriteStartElement("DorvolioInt1099State");
                    xmlWriter.WriteElementString("AmState", stateList[i]);
                    // The form count is written right after the state, matching the layout of the
                    // DIV state block.
                    xmlWriter.WriteElementString("AmNbrRcrdFormsTransmitGrp", INTStateTotal.e1099INT_StateTotalTotalReportedRcpntFormCnt);
                    // State withholding comes second here, before federal withholding, while the
                    // DIV state block writes federal withholding first.
                    xmlWriter.WriteElementString("AmStateWithheldGrp", INTStateTotal.e1099INT_StateTotalStateTaxWithheldAmt);
                    xmlWriter.WriteElementString("AmInterestIncomeGrp", INTStateTotal.e1099INT_StateTotalInterestIncomeAmt);
                    xmlWriter.WriteElementString("AmEarlyWithdrawalPenaltyGrp", INTStateTotal.e1099INT_StateTotalEarlyWithdrawalPenaltyAmt);
                    xmlWriter.WriteElementString("AmFRCTransmitGrp", INTStateTotal.e1099INT_StateTotalUSSavingsBondsTreasObligIntAmt);
                    // Federal withholding follows the savings bond interest, mirroring its
                    // position in the INT group totals.
                    xmlWriter.WriteElementString("AmFedIncomeTaxWthhldGrp", INTStateTotal.e1099INT_StateTotalFederalIncomeTaxWithheldAmt);
                    xmlWriter.WriteElementString("AmInvestmentExpenseGrp", INTStateTotal.e1099INT_StateTotalInvestmentExpenseAmt);
                    xmlWriter.WriteElementString("AmForeignTaxesPaidGrp", INTStateTotal.e1099INT_StateTotalForeignTaxesPaidAmt);
                    xmlWriter.WriteElementString("AmtaxExmptintGrp", INTStateTotal.e1099INT_StateTotalTaxExemptInterestAmt);
                    xmlWriter.WriteElementString("AmPrvtActivBondIntGrp", INTStateTotal.e1099INT_StateTotalSpcfdPrvtActyBondInterestAmt);
                    xmlWriter.WriteElementString("AmMarketDiscountGrp", INTStateTotal.e1099INT_StateTotalMarketDiscountAmt);
                    xmlWriter.WriteElementString("AmBondPremiumGrp", INTStateTotal.e1099INT_StateTotalBondPremiumAmt);
                    xmlWriter.WriteElementString("AmBondPremUSObligGrp", INTStateTotal.e1099INT_StateTotalTreasuryObligBondPremiumAmt);
                    xmlWriter.WriteElementString("AmBondPremiumTaxExmptGrp", INTStateTotal.e1099INT_StateTotalTaxExemptBondPremiumAmt);
                    // Closes DorvolioInt1099State before the next state starts, so state blocks
                    // are siblings at one level under the caller's current element.
                    xmlWriter.WriteEndElement();
                    
                }//for
            }//if for IsNothing
            
        }//Compose1099INTStateTotal
    }//end of class XML1099
    #endregion
}
