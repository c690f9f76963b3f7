/*
 * Holds a flat record of text values in public fields, plus three growable string lists, with no
 * logic beyond creating those lists. Every scalar value is a string, so nothing here parses,
 * checks or totals amounts. The code that fills or reads the record does all conversion and keeps
 * related fields consistent. The constructor is the only place state is set, and it sets only the
 * three lists.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    /// <summary>
    /// The class has no access modifier, so it is internal and visible only inside its own
    /// assembly. It uses public fields rather than properties, so any caller in the assembly can
    /// read or overwrite any value directly, with no checks.
    /// </summary>
    class Form941Data
    {
        /// <summary>
        /// String fields start as null until a caller assigns them, so readers must handle null as
        /// well as empty text.
        /// </summary>
        public string NumberOfEmployees;
        public string TotalWages;
        public string TotalIncomeTaxWithheld;
        public string WagesNotSubjToSSMedicareTaxes;
        public string TaxableSocialSecurityWages;
        public string TaxOnSocialSecurityWages;
        public string TaxableSocialSecurityTips;
        public string TaxOnSocialSecurityTips;
        public string TaxableMedicareWagesTips;
        public string TaxOnMedicareWagesTips;
        public string TotalSocialSecurityMedTaxes;
        public string TaxOnUnreportedTips3121q;
        public string AddedMedWagesTips;
        public string TaxOnAddedMedWagesTips;
        public string TotalTaxesBeforeAdjustmentsAmt;
        public string FractionsOfCentsAdjustment;
        public string SickPayAdjustment;
        public string TipsGroupTermLifeInsAdjAmount;
        public string TotalTaxes;
        public string NetTaxes;
        public string TotalDepositsOverpaymentForQtr;
        public string PaymentCreditTotal;
        public string BalanceDue;
        public string LessThan2500;
        public string DepositStateCode;
        public string MonthlyDepositorGroup;
        public string SemiweeklyScheduleDepositor;
        /// <summary>
        /// These per-month values and the strTotalMonth fields further down are separate storage
        /// that nothing in this class links. Assigning one leaves the other as it was, so a caller
        /// that uses both must set both.
        /// </summary>
        public string Month1Liability;
        public string Month2Liability;
        public string Month3Liability;
        public string TotalMonthLiabity;
        public string TotalAdjustmentsAmount;
        public string AdvanceEarnedIncomeCreditPymts;
        public string BalanceDue941;//"941" added to make it unique
        public string OverpaymentAmount;
        public string CreditElect;
        public string Refund;
        /// <summary>
        /// These are kept as text, so leading zeros in a digit string survive, which a numeric type
        /// would drop.
        /// </summary>
        public string routing_number;
        public string account_number;
        public string QualifiedSmallBusinessPRTaxCreditResearch;
        public string strCompanyId;
        public string strDocumentCount;
        public string strContentLocation;
        public string ReturnHeader94xstrDocumentId;
        public string IRS941strDocumentId;
        public string IRSScheduleBstrDocumentId;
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
        /// <summary>
        /// The constructor creates these lists, so after new Form941Data() a caller can Add entries
        /// without a null check. Because the fields are public, a caller can still replace a list
        /// with another list or with null.
        /// </summary>
        public List<string> lstDailyLiabilityMonth1;
        public List<string> lstDailyLiabilityMonth2;
        public List<string> lstDailyLiabilityMonth3;
        /// <summary>
        /// Nothing here sums list entries into these totals. A caller that changes a list must
        /// update the matching total itself. For example, adding "100.00" and "50.00" to
        /// lstDailyLiabilityMonth1 leaves strTotalMonth1Liability at whatever it held before, null
        /// by default.
        /// </summary>
        public string strTotalMonth1Liability;
        public string strTotalMonth2Liability;
        public string strTotalMonth3Liability;
        public string TotalQuarterLiability;

        public string OwnerName;
        /// <summary>
        /// The leading underscore is needed because a C# identifier cannot begin with a digit.
        /// Names such as _2020Box5a and _2020Box5a_1 are fully independent fields that share
        /// nothing but a prefix.
        /// </summary>
        public string _2020Box1;
        public string _2020Box2;
        public string _2020Box3;
        /// <summary>
        /// Check box values are plain strings too, so the text that marks a checked or unchecked
        /// state is chosen by the code that fills them.
        /// </summary>
        public string _2020CheckBox4;
        public string _2020Box5a;
        public string _2020Box5a_1;
        public string _2020Box5a1;
        public string _2020Box5a1_1;
        public string _2020Box5a2;
        public string _2020Box5a2_1;
        public string _2020Box5b;
        public string _2020Box5b_1;
        public string _2020Box5c;
        public string _2020Box5c_1;
        public string _2020Box5d;
        public string _2020Box5d_1;
        public string _2020Box5e;
        public string _2020Box5f;
        public string _2020Box6;
        public string _2020Box7;
        public string _2020Box8;
        public string _2020Box9;
        public string _2020Box10;
        public string _2020Box11a;
        public string _2020Box11b;
        public string _2020Box11c;
        public string _2020Box11d;
        public string _2020Box11e;
        public string _2020Box11f;
        public string _2020Box11g;
        public string _2020Box12;
        public string _2020Box13a;
        public string _2020Box13b;
        public string _2020Box13c;
        public string _2020Box13d;
        public string _2020Box13e;
        public string _2020Box13f;
        public string _2020Box13g;
        public string _2020Box13h;
        public string _2020Box13i;
        public string _2020Box14;
        public string _2020Box15;
        public string _2020CheckBox15_1;
        public string _2020CheckBox15_2;
        public string _2020CheckBox15_3;
        public string _2020CheckBox15_4;
        public string _2020CheckBox16_1;
        public string _2020CheckBox16_2;
        public string _2020Box16_1;
        public string _2020Box16_2;
        public string _2020Box16_3;
        public string _2020Box16_4;
        public string _2020CheckBox16_3;
        public string _2020CheckBox17;
        public string _2020Box17;
        public string _2020CheckBox18;
        public string _2020CheckBox18b;
        public string _2020Box19;
        public string _2020Box20;
        public string _2020Box21;
        public string _2020Box22;
        public string _2020Box23;
        public string _2020Box24;
        public string _2020Box25;
        public string _2020Box26;
        public string _2020Box27;
        public string _2020Box28;
        public string _2020IpAddress;
        /// <summary>
        /// Only the three lists get a value here; every string field keeps its default null.
        /// </summary>
        public Form941Data()
        {
            lstDailyLiabilityMonth1 = new List<string>();
            lstDailyLiabilityMonth2 = new List<string>();
            lstDailyLiabilityMonth3 = new List<string>();
        }
    }
}
