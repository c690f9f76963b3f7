/*
 * Gathers the values of a Form 943 filing as flat public string fields: filing metadata, preparer,
 * business, signer, designee, tax amounts, refund choice, depositor schedule and twelve monthly
 * liabilities. Amounts, counts and indicator flags are all stored as text, so this class does no
 * parsing, formatting or arithmetic. A list of _943ScheduleA entries adds per-month liabilities
 * held as decimals keyed by string.
 */
using System.Collections.Generic;
namespace TorsaVan
{
    /// <summary>
    /// There is no constructor, so every string field and scheduleA start null, unlike
    /// _943ScheduleA, which initializes its members; code filling this object must set each value
    /// it needs.
    /// </summary>
    class Form943Data
    {
        public string             strCompanyId;
        /// <summary>
        /// Kept as a string; nothing here checks that it holds a number or matches any actual count
        /// of documents.
        /// </summary>
        public string             strDocumentCount;
        public string             strContentLocation;
        public string             ReturnHeader94xstrDocumentId;
        public string             IRS943strDocumentId;
        public string             IRSScheduleAstrDocumentId;
        public string             strElectronicPostmark;
        public string             strTaxPeriodEndDate;
        public string             strDisasterRelief;
        public string             strISPNumber;
        public string             strPreparerEIN;
        public string             strPreparerBusinessName1;
        public string             strPreparerBusinessName2;
        public string             strPreparerAddress1;
        public string             strPreparerAddress2;
        public string             strPreparerCity;
        public string             strPreparerState;
        public string             strPreparerZipCode;
        public string             strPreparerName;
        public string             strPreparerSSN;
        public string             strPreparerPhone;
        public string             strPreparerEmailAddress;
        public string             strSelfEmployed;
        public string             strSoftwareId;
        public string             strReturnType;
        public string             strBusinessEIN;
        public string             strBusinessName1;
        public string             strBusinessName2;
        public string             strBusinessNameControl;
        public string             strBusinessAddressLine1;
        public string             strBusinessAddressLine2;
        public string             strBusinessCity;
        public string             strBusinessState;
        public string             strBusinessZipCode;
        public string             strBusinessAddressChange;
        public string             strSignerName;
        public string             strSignerTitle;
        public string             strSignerPhone;
        public string             strSignerEmailAddress;
        public string             strSignerSignature;
        public string             strSignerDateSigned;
        public string             strAuthorizeThirdParty;
        public string             strDesigneeName;
        public string             strDesigneePhone;
        public string             strDPIN;
        /// <summary>
        /// Indicator fields are plain strings, so any value, including null or empty, is accepted
        /// without checking.
        /// </summary>
        public string             SpanishLanguageInd;
        public string             PriorAddressInd;
        public string FutureFilingNotRequiredInd;
        public string EmployeeCnt;
        public string SocialSecurityTaxCashWagesAmt;
        public string SocialSecurityTaxAmt;
        public string MedicareTaxCashWagesAmt;
        public string MedicareTaxWithheldAmt;
        public string TotMedcrTaxCashWagesAddnlWhAmt;
        public string AddnlMedicareTaxWithholdingAmt;
        public string FederalIncomeTaxWithheldAmt;
        public string TotalTaxBeforeAdjustmentAmt;
        public string CurrentYearAdjustmentAmt;
        public string TotalTaxAfterAdjustmentAmt;
        public string PayrollTaxCreditAmt;
        public string TotalTaxAmt;
        public string TotalTaxDepositAmt;
        public string BalanceDueAmt;
        public string OverpaidAmt;
        public string ApplyOverpaymentNextReturnInd;
        public string RefundOverpaymentInd;
        public string RoutingTransitNum;
        public string CheckingAccountInd;
        public string SavingsAccountInd;
        public string DepositorAccountNum;
        public string SemiweeklyScheduleDepositorInd;
        public string MonthlyScheduleDepositorInd;
        /// <summary>
        /// A single month code at form level, separate from the MonthCd carried by each schedule
        /// entry below.
        /// </summary>
        public string MonthCd;
        /// <summary>
        /// Twelve fixed monthly fields, January through December, all text; the scheduleA list
        /// carries monthly liability data as decimals instead.
        /// </summary>
        public string TaxLiabilityAmtJan;
        public string TaxLiabilityAmtFeb;
        public string TaxLiabilityAmtMar;
        public string TaxLiabilityAmtApr;
        public string TaxLiabilityAmtMay;
        public string TaxLiabilityAmtJun;
        public string TaxLiabilityAmtJul;
        public string TaxLiabilityAmtAug;
        public string TaxLiabilityAmtSep;
        public string TaxLiabilityAmtOct;
        public string TaxLiabilityAmtNov;
        public string TaxLiabilityAmtDec;
        /// <summary>
        /// Stored separately as text, so nothing here makes it equal the sum of the twelve monthly
        /// fields.
        /// </summary>
        public string TotalTaxLiabilityForYearAmt;

        /// <summary>
        /// The leading underscore is needed because a C# identifier cannot begin with a digit.
        /// </summary>
        public string _2020IpAddress;
        /// <summary>
        /// Starts null, so a List must be assigned before Add is called, or the call throws
        /// NullReferenceException.
        /// </summary>
        public List<_943ScheduleA> scheduleA;
    }

    /// <summary>
    /// The leading underscore is required because a C# identifier cannot start with a digit.
    /// </summary>
    class _943ScheduleA
    {
        public string MonthCd { get; set; }
        /// <summary>
        /// Keys use the default string comparer, which is ordinal and case-sensitive, so keys that
        /// differ only in case are separate entries; reading a missing key with the indexer throws
        /// KeyNotFoundException, and Add with an existing key throws ArgumentException.
        /// </summary>
        public Dictionary<string, decimal> TaxLiabilityAmt { get; set; }

        /// <summary>
        /// Both members start non-null, so entries can be added to TaxLiabilityAmt right after
        /// construction.
        /// </summary>
        public _943ScheduleA()
        {
            this.MonthCd = string.Empty;
            this.TaxLiabilityAmt = new Dictionary<string, decimal>();
        }
    }
}
