/*
 * Holds one return's worth of values as a bag of public, mutable fields, with every scalar kept as
 * a string and each daily-liability series kept as a list of strings. Nothing here parses,
 * validates, formats or totals anything, so a total matches its parts only if the code that fills
 * the object makes it match. Callers create an instance, assign fields in any order and read them
 * back. The only setup is the constructor creating the three lists.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    class Form941Data
    {
        /// <summary>
        /// Amount and count fields are plain strings, so a value like "1234.56" is kept exactly as
        /// assigned. A field left unset stays null, not "0", so readers must handle null and parse
        /// the text themselves.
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
        /// <summary>
        /// Flag-like fields here and below are strings too. Their accepted spellings are whatever
        /// the code that fills them and the code that reads them agree on; this class imposes none.
        /// </summary>
        public string LessThan2500;
        public string DepositStateCode;
        public string MonthlyDepositorGroup;
        public string SemiweeklyScheduleDepositor;
        public string Month1Liability;
        public string Month2Liability;
        public string Month3Liability;
        public string TotalMonthLiabity;
        public string TotalAdjustmentsAmount;
        public string AdvanceEarnedIncomeCreditPymts;
        public string BalanceDue941;
        public string OverpaymentAmount;
        public string CreditElect;
        public string Refund;
        /// <summary>
        /// Bank details are held as text, which keeps any leading zeros that a numeric type would
        /// drop.
        /// </summary>
        public string routing_number;
        public string account_number;
        public string QualifiedSmallBusinessPRTaxCreditResearch;
        /// <summary>
        /// Fields with the str prefix are ordinary string fields like the ones above; the prefix
        /// changes no behavior.
        /// </summary>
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
        /// These three lists are the only fields given a non-null value at construction. Nothing
        /// here enforces their length or what each index means, so a caller that appends 31
        /// entries, or none, gets exactly that back.
        /// </summary>
        public List<string> lstDailyLiabilityMonth1;
        public List<string> lstDailyLiabilityMonth2;
        public List<string> lstDailyLiabilityMonth3;
        /// <summary>
        /// These monthly totals are stored separately from the lists above, and nothing recomputes
        /// them when list entries change.
        /// </summary>
        public string strTotalMonth1Liability;
        public string strTotalMonth2Liability;
        public string strTotalMonth3Liability;
        public string TotalQuarterLiability;
        public string OwnerName;
        /// <summary>
        /// These names compile only because of the leading underscore, since a C# identifier cannot
        /// begin with a digit. Suffixes such as _1 give a box a second field, and each is assigned
        /// separately.
        /// </summary>
        public string _2020Box1;
        public string _2020Box2;
        public string _2020Box3;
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
        /// <summary>
        /// CheckBox fields are strings rather than bools, so "checked" is whatever text the caller
        /// stores, and unset means null.
        /// </summary>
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
        /// The constructor allocates the three lists so callers can call Add on them at once
        /// without a null check. All other fields start as null.
        /// </summary>
        public Form941Data()
        {
            lstDailyLiabilityMonth1 = new List<string>();
            lstDailyLiabilityMonth2 = new List<string>();
            lstDailyLiabilityMonth3 = new List<string>();
        }
    }
}
