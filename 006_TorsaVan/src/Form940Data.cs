/*
 * Holds the values of one return as plain public fields, with every single value kept as a string,
 * so amounts, flags and dates get no parsing or type checking here. Callers fill and read the
 * fields directly. Four lists hold repeated entries, and the constructor creates them empty. No
 * member validates or computes anything, so totals must be set consistently by whoever fills the
 * object.
 */
using System.Collections.Generic;

namespace TorsaVan
{
	internal class Form940Data
	{
		public string strCompanyId;

		public string strDocumentCount;

		public string strContentLocation;

		public string ReturnHeader94xstrDocumentId;

		public string IRS940strDocumentId;

		public string IRSScheduleAstrDocumentId;

		public string strElectronicPostmark;

		public string strTaxPeriodEndDate;

		public string strDisasterRelief;

		public string strISPNumber;

		public string strPreparerEIN;

		public string strPreparerBusinessName1;

		public string strPreparerBusinessName2;

		public string strPreparerAddress1;

		public string strPreparerAddress2;

		public string strPreparerCity;

		public string strPreparerState;

		public string strPreparerZipCode;

		public string strSoftwareId;

		public string strReturnType;

		public string strBusinessEIN;

		public string strBusinessName1;

		public string strBusinessName2;

		public string strBusinessNameControl;

		public string strBusinessAddressLine1;

		public string strBusinessAddressLine2;

		public string strBusinessCity;

		public string strBusinessState;

		public string strBusinessZipCode;

		public string strBusinessAddressChange;

		public string strPreparerName;

		public string strPreparerSSN;

		public string strPreparerPhone;

		public string strPreparerEmailAddress;

		public string strSelfEmployed;

		public string strSignerName;

		public string strSignerTitle;

		public string strSignerPhone;

		public string strSignerEmailAddress;

		public string strSignerSignature;

		public string strSignerDateSigned;

		public string strAuthorizeThirdParty;

		public string strDesigneeName;

		public string strDesigneePhone;

		public string strDPIN;

		public string strAmendedReturn;

		public string strSuccessorEmployer;

		public string strNoPayments;

		public string strFinalReturn;

		public string strSingleStateCode;

		public string strMultiStateContribution;

		public string strCreditReduction;

		/// <summary>
		/// Amount fields are strings, so any number format is kept exactly as assigned, and
		/// arithmetic needs parsing by the caller.
		/// </summary>
		public string strTotalWages;

		public string strExemptWagesAmt;

		public string strFringeBenefits;

		public string strGroupTermLifeIns;

		public string strRetirementPension;

		public string strDependentCare;

		public string strOtherExemption;

		public string strWagesOverLimitAmt;

		public string strTotalExemptWagesAmt;

		public string strTotalTaxableWagesAmt;

		public string strFUTATaxBeforeAdjustmentsAmt;

		public string strMaximumCreditAmt;

		public string strFUTAWagesBefore01July2011;

		public string strFUTATaxBefore01July2011;

		public string strFUTAWagesAfter30June2011;

		public string strFUTATaxAfter30June2011;

		public string strAdjustmentAmt;

		public string strFUTAAdjustmentAmt;

		public string strCreditReductionAmt;

		public string strFUTATaxAfterAdjustments;

		public string strTotalTaxDepositedAmt;

		public string strBalanceDue;

		public string strOverpaymentAmt;

		public string strCreditElect;

		public string strApplyToNextReturn;

		public string strRefund;

		public string strQuarter1LiabilityAmt;

		public string strQuarter2LiabilityAmt;

		public string strQuarter3LiabilityAmt;

		public string strQuarter4LiabilityAmt;

		/// <summary>
		/// This total is not derived from the four quarter fields above; it holds only what the
		/// caller assigns.
		/// </summary>
		public string strTotalYearLiabilityAmt;

		/// <summary>
		/// Each list starts empty rather than null, so callers can add entries without checking
		/// first.
		/// </summary>
		public List<string> MultiStateCode;

		/// <summary>
		/// Nothing here keeps this list and the two below the same length, so index-based pairing
		/// between them depends on the code that fills them.
		/// </summary>
		public List<string> CreditReductionStateCode;

		public List<string> CreditReductionWagesAmt;

		public List<string> CreditReductionAmt;

		/// <summary>
		/// This total is set separately and is not summed from the CreditReductionAmt entries.
		/// </summary>
		public string strTotalCreditReductionAmt;

		public string strTotalCreditReductionWages;

		public string IpAddress;

		public string routing_number;

		public string account_number;

		/// <summary>
		/// The constructor allocates only the four lists, so every string field stays null until
		/// assigned, and readers must handle null.
		/// </summary>
		public Form940Data()
        {
			MultiStateCode = new List<string>();
			CreditReductionStateCode = new List<string>();
			CreditReductionWagesAmt = new List<string>();
			CreditReductionAmt = new List<string>();
		}
	}
}
