/*
 * Writes the 1099-OID, 1099-PATR, 1099-Q and 1099-R parts of an XML return through one
 * XmlTextWriter, taking every element name by number from StringResources.XmlStringTable. Each
 * form has a totals method, which gets summed values from a form processor and writes one totals
 * group, and a details method, which writes one group per form record. That details group starts
 * with the shared elements from ComposeFrmDetailsGeneric. OID also gets one totals group per
 * state. The PATR, Q and R totals methods load their records into instance fields before summing
 * them, but the OID totals method reads form1099OidRecords as it already stands. Each method
 * closes every element it opens, so callers can place these groups inside an element they hold
 * open.
 */
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows.Forms;
using System.Xml;

namespace TorsaVan
{
	internal partial class XML1099
	{
		/// <summary>
		/// Sums the stored OID records into one totals group. It relies on form1099OidRecords being
		/// filled before the call, because unlike the PATR, Q and R totals it does not load records
		/// itself. The companyID argument is not read here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099OIDTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
		{
			_1099OIDdata oidData = new _1099OIDdata();
			// The instance built on the line above is replaced at once by the processor's result.
			// Only that result's fields are written.
			oidData = OidProcessor.Process1099OIDTotalGrp(form1099OidRecords);
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(138024));
			// Each amount is compared as text, using ordinal string equality, with its own table
			// entry. If the two match, the element is left out of the group entirely. Any other
			// text, including the same number formatted differently, is written. Each amount has
			// its own sentinel and element indexes, so pairs must not be swapped when fields are
			// added.
			if (oidData.e1099OID_TotalFederalIncomeTaxWithheldAmt != StringResources.XmlStringTable.GetString(138072))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138084), oidData.e1099OID_TotalFederalIncomeTaxWithheldAmt);
			}
			if (oidData.e1099OID_TotalOriginalIssueDiscountAmt != StringResources.XmlStringTable.GetString(138142))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138154), oidData.e1099OID_TotalOriginalIssueDiscountAmt);
			}
			if (oidData.e1099OID_TotalOtherPeriodicInterestAmt != StringResources.XmlStringTable.GetString(138206))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138218), oidData.e1099OID_TotalOtherPeriodicInterestAmt);
			}
			if (oidData.e1099OID_TotalEarlyWithdrawalPenaltyAmt != StringResources.XmlStringTable.GetString(138270))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138282), oidData.e1099OID_TotalEarlyWithdrawalPenaltyAmt);
			}
			if (oidData.e1099OID_TotalMarketDiscountAmt != StringResources.XmlStringTable.GetString(138336))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138348), oidData.e1099OID_TotalMarketDiscountAmt);
			}
			if (oidData.e1099OID_TotalAcquisitionPremiumAmt != StringResources.XmlStringTable.GetString(138386))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138398), oidData.e1099OID_TotalAcquisitionPremiumAmt);
			}
			if (oidData.e1099OID_TotalTreasuryObligationOIDAmt != StringResources.XmlStringTable.GetString(138444))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138456), oidData.e1099OID_TotalTreasuryObligationOIDAmt);
			}
			if (oidData.e1099OID_TotalInvestmentExpenseAmt != StringResources.XmlStringTable.GetString(138508))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138520), oidData.e1099OID_TotalInvestmentExpenseAmt);
			}
			if (oidData.e1099OID_TotalBondPremiumAmt != StringResources.XmlStringTable.GetString(138564))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138576), oidData.e1099OID_TotalBondPremiumAmt);
			}
			// This is the last conditional amount. The group can close with no child elements if
			// every amount matched its sentinel.
			if (oidData.e1099OID_TotalTaxExemptOIDAmt != StringResources.XmlStringTable.GetString(138608))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138620), oidData.e1099OID_TotalTaxExemptOIDAmt);
			}
			// Closes the totals group opened before the first amount, whatever was written inside
			// it.
			xmlWriter.WriteEndElement();
		}

		/// <summary>
		/// Writes one OID state totals group for each state code in stateList, in list order.
		/// Unlike the national totals, all 13 child elements of a state group are always written,
		/// with no sentinel check.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099OID_StateTotal(ref XmlTextWriter xmlWriter, List<string> stateList)
		{
			// An empty list writes nothing and returns. A null list would throw at Count before
			// this check could help.
			if (stateList.Count <= 0)
			{
				return;
			}
			// Example: a list of two codes runs this loop twice. That gives two sibling groups,
			// each holding the code and then twelve values computed for that code alone.
			for (int i = 0; i < stateList.Count; i++)
			{
				// Each pass asks the processor to re-scan all of form1099OidRecords for a single
				// state. A code listed twice therefore produces two identical groups.
				_1099OIDStateData obj = OidProcessor.Process1099OID_StateTotalGrp(form1099OidRecords, stateList[i]);
				xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(138654));
				// The state code is written as given in the list, not taken from the processor's
				// result.
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138710), stateList[i]);
				// The form count and amounts come from the processor as strings and are written
				// as-is. The child order here sets the element order in the XML.
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138752), obj.e1099OID_StateTotalTotalReportedRcpntFormCnt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138806), obj.e1099OID_StateTotalFederalIncomeTaxWithheldAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138864), obj.e1099OID_StateTotalStateTaxWithheldAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138906), obj.e1099OID_StateTotalOriginalIssueDiscountAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(138958), obj.e1099OID_StateTotalOtherPeriodicInterestAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139010), obj.e1099OID_StateTotalEarlyWithdrawalPenaltyAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139064), obj.e1099OID_StateTotaMarketDiscountAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139102), obj.e1099OID_StateTotalAcquisitionPremiumAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139148), obj.e1099OID_StateTotalTreasuryObligationOIDAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139200), obj.e1099OID_StateTotalInvestmentExpenseAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139244), obj.e1099OID_StateTotalBondPremiumAmt);
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139276), obj.e1099OID_StateTotalTaxExemptOIDAmt);
				// Closes this state's group before the next pass, so the groups stay siblings and
				// do not nest.
				xmlWriter.WriteEndElement();
			}
		}

		/// <summary>
		/// Writes one OID detail group for a single form record. Shared payer and payee elements
		/// come first, then the OID-specific fields, then zero or more nested state blocks. It uses
		/// the strCompanyID field, not a parameter, and both processors record problems in the
		/// shared m_err through ref.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099OIDDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
		{
			GenericFormData genericData = new GenericFormData();
			// ProcessGenericData and Process1099OIDDetails are both called before any XML is
			// written for this record. Anything they add to m_err is therefore already there when
			// writing starts.
			genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
			_1099OIDdata oidData = new _1099OIDdata();
			oidData = OidProcessor.Process1099OIDDetails(strCompanyID, current1099, ref m_err);
			// The detail element opens first, so everything ComposeFrmDetailsGeneric writes
			// becomes its child, placed ahead of the OID fields.
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(139310));
			ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
			// The second-TIN and FATCA indicators are written whatever their value. Only the
			// amounts below are checked against sentinels.
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139348), oidData.e1099OID_DetailSecondTINNoticeInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139388), oidData.e1099OID_DetailFATCAFilingRequirementInd);
			// The amounts use the same rule as the totals group: if the value equals its table
			// entry, the element is skipped.
			if (oidData.e1099OID_DetailOriginalIssueDiscountAmt != StringResources.XmlStringTable.GetString(139442))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139454), oidData.e1099OID_DetailOriginalIssueDiscountAmt);
			}
			if (oidData.e1099OID_DetailOtherPeriodicInterestAmt != StringResources.XmlStringTable.GetString(139506))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139518), oidData.e1099OID_DetailOtherPeriodicInterestAmt);
			}
			if (oidData.e1099OID_DetailEarlyWithdrawalPenaltyAmt != StringResources.XmlStringTable.GetString(139570))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139582), oidData.e1099OID_DetailEarlyWithdrawalPenaltyAmt);
			}
			if (oidData.e1099OID_DetailFederalIncomeTaxWithheldAmt != StringResources.XmlStringTable.GetString(139636))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139648), oidData.e1099OID_DetailFederalIncomeTaxWithheldAmt);
			}
			if (oidData.e1099OID_DetailMarketDiscountAmt != StringResources.XmlStringTable.GetString(139706))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139718), oidData.e1099OID_DetailMarketDiscountAmt);
			}
			if (oidData.e1099OID_DetailAcquisitionPremiumAmt != StringResources.XmlStringTable.GetString(139756))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139768), oidData.e1099OID_DetailAcquisitionPremiumAmt);
			}
			// The CUSIP or obligation description has no sentinel. It is left out only when it is
			// null or empty, so a blank of spaces would still be written.
			if (!string.IsNullOrEmpty(oidData.e1099OID_DetailCUSIPNumberOrObligationDesc))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139814), oidData.e1099OID_DetailCUSIPNumberOrObligationDesc);
			}
			if (oidData.e1099OID_DetailTreasuryObligationOIDAmt != StringResources.XmlStringTable.GetString(139872))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139884), oidData.e1099OID_DetailTreasuryObligationOIDAmt);
			}
			if (oidData.e1099OID_DetailInvestmentExpenseAmt != StringResources.XmlStringTable.GetString(139936))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(139948), oidData.e1099OID_DetailInvestmentExpenseAmt);
			}
			if (oidData.e1099OID_DetailBondPremiumAmt != StringResources.XmlStringTable.GetString(139992))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140004), oidData.e1099OID_DetailBondPremiumAmt);
			}
			if (oidData.e1099OID_DetailTaxExemptOIDAmt != StringResources.XmlStringTable.GetString(140036))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140048), oidData.e1099OID_DetailTaxExemptOIDAmt);
			}
			// A null state list means no state blocks. An empty list gives the same result through
			// the loop.
			if (oidData.e1099OID_StateDetailsList != null)
			{
				// The count is read once, so the loop covers the entries present when it starts.
				int count = oidData.e1099OID_StateDetailsList.Count;
				for (int i = 0; i < count; i++)
				{
					// Each state block opens an outer element that holds the state code.
					xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(140082));
					xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140118), oidData.e1099OID_StateDetailsList[i].DetailStateAbbreviationCd);
					// Inside it, a second element wraps the state ID number and the state tax
					// withheld. This makes the structure outer → code, inner → (ID, amount).
					xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(140160));
					xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140186), oidData.e1099OID_StateDetailsList[i].DetailStateidNum);
					xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140210), oidData.e1099OID_StateDetailsList[i].DetailStateTaxWithheldAmt);
					// The first WriteEndElement closes the inner element and the second closes the
					// outer one. Dropping either one would nest the next state inside this one and
					// leave the detail element unbalanced.
					xmlWriter.WriteEndElement();
					xmlWriter.WriteEndElement();
				}
			}
			// Closes the detail element opened at the start, after any state blocks.
			xmlWriter.WriteEndElement();
		}

		/// <summary>
		/// Reloads the PATR records for companyID and strTaxYear into form1099PatrRecords,
		/// replacing what that field held, then writes their totals. The patrCreditCd parameter is
		/// not read here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099PATRTotalGrp(ref XmlTextWriter xmlWriter, string companyID, string patrCreditCd)
		{
			_1099PATRdata patrData = new _1099PATRdata();
			form1099PatrRecords = PatrProcessor.Process1099PATR(companyID, strTaxYear);
			// The totals are computed from the records just loaded. Calling this twice reloads and
			// recomputes each time.
			patrData = PatrProcessor.Process1099PATRTotalGrp(form1099PatrRecords);
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(140242));
			// Unlike the OID, Q and R totals, every PATR total amount is written with no sentinel
			// check, so all eleven elements always appear.
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140292), patrData.e1099PATR_TotalFederalIncomeTaxWithheldAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140350), patrData.e1099PATR_TotalPatronageDividendsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140396), patrData.e1099PATR_TotalNonpatronageDistributionsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140456), patrData.e1099PATR_TotalPerUnitRetainAllocationsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140514), patrData.e1099PATR_TotalRedeemedNonqualifiedNoticesAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140578), patrData.e1099PATR_TotalSection199AgDeductionAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140630), patrData.e1099PATR_TotalSection199Ab7QualifiedPymtAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140692), patrData.e1099PATR_TotalSection199AaQualifiedItemsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140754), patrData.e1099PATR_TotalSection199AaSSTBItemsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140806), patrData.e1099PATR_TotalInvestmentCreditAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140848), patrData.e1099PATR_TotalWorkOpportunityCreditAmt);
			// These six elements are always written with empty content. No value from patrData
			// feeds them.
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140900), "");
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140938), "");
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(140976), "");
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141014), "");
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141052), "");
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141104), "");
			// Closes the PATR totals group after all seventeen child elements.
			xmlWriter.WriteEndElement();
		}

		/// <summary>
		/// Writes one PATR detail group: the generic payer and payee elements, then every PATR
		/// field in a fixed order with no sentinel filtering. Unlike the OID and Q detail calls,
		/// Process1099PATRDetails does not receive m_err.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099PATRDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
		{
			GenericFormData genericData = new GenericFormData();
			genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
			_1099PATRdata patrData = new _1099PATRdata();
			patrData = PatrProcessor.Process1099PATRDetails(strCompanyID, current1099);
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(141142));
			ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
			// The values are written in this exact order. Reordering these calls reorders the XML
			// children.
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141182), patrData.e1099PATR_DetailSecondTINNoticeInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141222), patrData.e1099PATR_DetailPatronageDividendsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141268), patrData.e1099PATR_DetailNonpatronageDistributionsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141328), patrData.e1099PATR_DetailPerUnitRetainAllocationsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141386), patrData.e1099PATR_DetailFederalIncomeTaxWithheldAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141444), patrData.e1099PATR_DetailRedeemedNonqualifiedNoticesAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141508), patrData.e1099PATR_DetailSection199AgDeductionAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141560), patrData.e1099PATR_DetailSection199Ab7QualifiedPymtAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141622), patrData.e1099PATR_DetailSection199AaQualifiedItemsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141684), patrData.e1099PATR_DetailSection199AaSSTBItemsAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141736), patrData.e1099PATR_DetailInvestmentCreditAmt);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141778), patrData.e1099PATR_DetailWorkOpportunityCreditAmt);
			// The specified-cooperative indicator is the last child before the group closes.
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141830), patrData.e1099PATR_DetailSpecifiedCooperativeInd);
			xmlWriter.WriteEndElement();
		}

		/// <summary>
		/// Reloads the Q records into form1099QRecords for companyID and strTaxYear, then sums
		/// them. Only three totals exist, and each is dropped when it equals its own table entry.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099QTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
		{
			Form1099QData qData = new Form1099QData();
			form1099QRecords = QProcessor.Process1099Q(companyID, strTaxYear);
			qData = QProcessor.Process1099QTotalGrp(form1099QRecords);
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(141880));
			// Example: if the earnings total matches its sentinel but the other two do not, the
			// group holds two children, gross distribution and basis, in that order.
			if (qData.e1099Q_TotalGrossDistributionAmt != StringResources.XmlStringTable.GetString(141924))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141936), qData.e1099Q_TotalGrossDistributionAmt);
			}
			if (qData.e1099Q_TotalEarningsAmt != StringResources.XmlStringTable.GetString(141980))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(141992), qData.e1099Q_TotalEarningsAmt);
			}
			if (qData.e1099Q_TotalBasisAmt != StringResources.XmlStringTable.GetString(142018))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142030), qData.e1099Q_TotalBasisAmt);
			}
			xmlWriter.WriteEndElement();
		}

		/// <summary>
		/// Writes one Q detail group. The three amounts are filtered against sentinels, while the
		/// six indicators that follow are always written.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099QDetails(ref XmlTextWriter xmlWriter, Main1099 current1099, string recordID)
		{
			GenericFormData genericData = new GenericFormData();
			genericData = genericProcessor.ProcessGenericData(strCompanyID, current1099, ref m_err);
			Form1099QData qData = new Form1099QData();
			// The Q detail processor also records into m_err. Its result supplies both the amounts
			// and the indicator values.
			qData = QProcessor.Process1099QDetails(strCompanyID, current1099, ref m_err);
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(142050));
			ComposeFrmDetailsGeneric(ref xmlWriter, genericData, recordID);
			// The earnings value is read from e1099Q_EarningsAmt, which is named unlike its two
			// sibling detail fields. Each amount is still checked against its own sentinel entry.
			if (qData.e1099Q_DetailGrossDistributionAmt != StringResources.XmlStringTable.GetString(142084))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142096), qData.e1099Q_DetailGrossDistributionAmt);
			}
			if (qData.e1099Q_EarningsAmt != StringResources.XmlStringTable.GetString(142140))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142152), qData.e1099Q_EarningsAmt);
			}
			if (qData.e1099Q_DetailBasisAmt != StringResources.XmlStringTable.GetString(142178))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142190), qData.e1099Q_DetailBasisAmt);
			}
			// The six indicators are written whatever they hold. Their order here fixes their
			// order in the output.
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142210), qData.e1099Q_DetailTrusteeToTrusteeTransferInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142268), qData.e1099Q_DetailQTPToRothIRATransferInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142318), qData.e1099Q_DetailDistriFromPrivateQTPInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142368), qData.e1099Q_DetailDistriFromStateQTPInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142414), qData.e1099Q_DetailDistriFromCoverdellESAInd);
			xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142468), qData.e1099Q_DetailNotDesignatedBeneficiaryInd);
			xmlWriter.WriteEndElement();
		}

		/// <summary>
		/// Reloads the 1099-R records into form1099RRecords for companyID and strTaxYear, then
		/// writes a totals group. Its ten amounts are each left out when they equal their own table
		/// entry.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void Compose1099RTotalGrp(ref XmlTextWriter xmlWriter, string companyID)
		{
			Form1099RRecord rData = new Form1099RRecord();
			form1099RRecords = RProcessor.Process1099R(companyID, strTaxYear);
			// The processor returns a Form1099RRecord that carries the summed totals. The values
			// are used as returned, with no further arithmetic.
			rData = RProcessor.Process1099RTotalGrp(form1099RRecords);
			xmlWriter.WriteStartElement(StringResources.XmlStringTable.GetString(142526));
			// This uses the same ordinal text comparison as the other totals. Only the exact
			// sentinel string suppresses an element.
			if (rData.e1099R_TotalFederalIncomeTaxWithheldAmt != StringResources.XmlStringTable.GetString(142570))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142582), rData.e1099R_TotalFederalIncomeTaxWithheldAmt);
			}
			if (rData.e1099R_TotalGrossDistributionAmt != StringResources.XmlStringTable.GetString(142640))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142652), rData.e1099R_TotalGrossDistributionAmt);
			}
			if (rData.e1099R_TotalTaxableAmt != StringResources.XmlStringTable.GetString(142696))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142708), rData.e1099R_TotalTaxableAmt);
			}
			if (rData.e1099R_TotalCapitalGainAmt != StringResources.XmlStringTable.GetString(142732))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142744), rData.e1099R_TotalCapitalGainAmt);
			}
			if (rData.e1099R_TotalEmployeeContributionsAmt != StringResources.XmlStringTable.GetString(142776))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142788), rData.e1099R_TotalEmployeeContributionsAmt);
			}
			if (rData.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt != StringResources.XmlStringTable.GetString(142840))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142852), rData.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt);
			}
			if (rData.e1099R_TotalExcessContributionsEarningsAmt != StringResources.XmlStringTable.GetString(142912))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(142924), rData.e1099R_TotalExcessContributionsEarningsAmt);
			}
			if (rData.e1099R_TotalOtherDistributionAmt != StringResources.XmlStringTable.GetString(142988))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(143000), rData.e1099R_TotalOtherDistributionAmt);
			}
			// This is a second employee-contributions total, separate from the one above, with its
			// own sentinel and element name.
			if (rData.e1099R_TotalTotalEmployeeContributionsAmt != StringResources.XmlStringTable.GetString(143044))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(143056), rData.e1099R_TotalTotalEmployeeContributionsAmt);
			}
			if (rData.e1099R_TotalIRRAllocatedAmt != StringResources.XmlStringTable.GetString(143118))
			{
				xmlWriter.WriteElementString(StringResources.XmlStringTable.GetString(143130), rData.e1099R_TotalIRRAllocatedAmt);
			}
			// Closes the 1099-R totals group, which may be empty if every amount matched its
			// sentinel.
			xmlWriter.WriteEndElement();
		}
	}
}
