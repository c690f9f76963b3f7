/*
 * Holds the values of one Form 940 return as plain public fields, grouped by the return's
 * sections: header and document identifiers, preparer, filer, signer and designee details, summary
 * checkboxes and amounts, quarterly liability, state schedules, an IP address and bank details.
 * Every scalar value, amounts and flags included, is kept as a string, so no parsing, formatting
 * or range check happens here. Other code fills and reads the fields directly. The constructor is
 * the only logic, and it creates the four list fields.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    /// <summary>
    /// No properties, validation or methods guard the fields, so any caller can set any field to
    /// any string, including null or empty. Nothing here keeps a total consistent with the amounts
    /// around it.
    /// </summary>
    internal class Form940Data
    {
        // Basic properties
        public string strCompanyId;
        public string strDocumentCount;
        public string strContentLocation;
        
        // Document identifiers
        public string ReturnHeader94xstrDocumentId;
        public string IRS940strDocumentId;
        public string IRSScheduleAstrDocumentId;
        
        // Postmark information
        public string strElectronicPostmark;
        public string strTaxPeriodEndDate;
        public string strDisasterRelief;
        public string strISPNumber;

        // Preparer information
        public string strPreparerEIN;
        public string strPreparerBusinessName1;
        public string strPreparerBusinessName2;
        public string strPreparerAddress1;
        public string strPreparerAddress2;
        public string strPreparerCity;
        public string strPreparerState;
        public string strPreparerZipCode;
        
        // Filer information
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
        
        // Signer information
        public string strSignerName;
        public string strSignerTitle;
        public string strSignerPhone;
        public string strSignerEmailAddress;
        public string strSignerSignature;
        public string strSignerDateSigned;
        
        // Designee information
        public string strAuthorizeThirdParty;
        public string strDesigneeName;
        public string strDesigneePhone;
        public string strDPIN;
        
        // Report Summary - checkboxes
        public string strAmendedReturn;
        public string strSuccessorEmployer;
        public string strNoPayments;
        public string strFinalReturn;
        public string strSingleStateCode;
        public string strMultiStateContribution;
        public string strCreditReduction;
        public string strTotalWages;
        
        // Report Summary - amounts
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
        
        // Quarterly liability
        public string strQuarter1LiabilityAmt;
        public string strQuarter2LiabilityAmt;
        public string strQuarter3LiabilityAmt;
        public string strQuarter4LiabilityAmt;
        public string strTotalYearLiabilityAmt;
        
        // Special schedules
        public List<string> MultiStateCode;
        public List<string> CreditReductionStateCode;
        /// <summary>
        /// Nothing here keeps CreditReductionStateCode, CreditReductionWagesAmt and
        /// CreditReductionAmt the same length. If they are read index by index, callers must add
        /// entries to all three in step.
        /// </summary>
        public List<string> CreditReductionWagesAmt;
        public List<string> CreditReductionAmt;
        /// <summary>
        /// These totals are stored separately and are not computed from the lists, so changing a
        /// list entry does not update them.
        /// </summary>
        public string strTotalCreditReductionAmt;
        public string strTotalCreditReductionWages;
        
        // IP information
        public string _2020IpAddress;
        
        // Banking details for payment
        public string routing_number;
        public string account_number;

        /// <summary>
        /// Only the four list fields are created here. Every string field keeps its default null
        /// until a caller sets it.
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
