/*
 * Holds California payroll return data as plain string fields with no logic of their own. CAdata
 * carries the quarterly return header, employer, contact and totals fields, plus a list of
 * EmployeeInfo records, one per employee. CADE7.createXML builds one CAdataDE7 for each company
 * ID. It fills the DE7 fields from that quarter's DE9 file and from the company's business and
 * address records.
 */
using System.Collections.Generic;

namespace TorsaVan
{
    class CAdata
    {
        /// <summary>
        /// Created empty by the constructor, so code that adds employees needs no null check unless
        /// this public field is replaced.
        /// </summary>
        public List<EmployeeInfo> strEmpList;
        public string strCompanyId;
        public string strDocumentCount;
        public string strContentLocation;
        public string strDocumentId;
        public string strElectronicPostmark;
        public string strTaxPeriodBeginDate;
        public string strTaxPeriodEndDate;
        public string strPreparerBusinessName;
        public string strPreparerAddressLine;
        public string strPreparerCity;
        public string strPreparerStateOrProvince;
        public string strPreparerZipCode;
        public string strPreparerPhoneNumber;
        public string strPreparerTIN;
        public string strPreparerTypeTIN;
        public string strReturnQuarter;
        public string strTaxyear;
        public string strSoftwareId;
        public string strReturnType;
        public string strAction;
        public string strReason;

        public string strTypeStateEIN;
        public string strStateEIN;
        public string strStateEINExtension;

        public string strBusinessName1;
        public string strBusinessName2;
        public string strAddressLine1;
        public string strAddressLine2;
        public string strCity;
        public string strZipCode;
        public string strPhoneNumber;
        public string strAddressChangeElec;

        public string strTaxType;

        public string strTINType;
        public string strTINValue;

        public string strContactFirstName;
        public string strContactMiddleName;
        public string strContactLastName;
        public string strContactStreetAddress;
        public string strContactCity;
        public string strContactStateOrProvince;
        public string strContactZipCode;
        public string strContactPhoneNumber;
        public string strContactPhone;
        public string strContactFax;
        public string strContactEmailAddress;

        public string strFinalReturnElect;
        public string strDateFinalWagesPaid;
        public string strNumberOfEmployees;
        public string strNoPayrollElect;

        public string strWHTotalWages;
        public string strTotalIncomeTaxWithheld;
        public string strWHTaxableWages;

        public string strMonth1Employees;
        public string strMonth2Employees;
        public string strMonth3Employees;
        public CAdata()
        {
            strEmpList = new List<EmployeeInfo>();
        }
        /// <summary>
        /// A struct, so an element read from strEmpList is a copy; changing it leaves the list
        /// entry unchanged until it is written back.
        /// </summary>
        public struct EmployeeInfo
        {
            //SSN
            public string strSSN;
            public string strFirstName;
            public string strMiddleName;
            public string strLastName;
            public string strTotalWages;
            public string strTaxableWages;
            public string strTaxWithheld;
            public string strWagePlan;
            public string strStreetAddress;
            public string strCity;
            public string strStateOrProvince;
            public string strZipCode;
            public string strPhoneNumber;
            public string strEmpID;
        }
    }
    class CAdataDE7
    {
        public string strCompanyId;
        public string strContentLocation;
        public string strTaxYear;
        /// <summary>
        /// CADE7 writes "1" to "3" for Q1 to Q3, and "4" for any other quarter string.
        /// </summary>
        public string strQuarter;
        public string strReturnType;
        /// <summary>
        /// Spaces and hyphens are removed; a value that is then not numeric is stored as empty.
        /// </summary>
        public string strStateEIN;
        /// <summary>
        /// Commas and periods are dropped and &amp; becomes &amp;amp;, so the name can go straight
        /// into XML text.
        /// </summary>
        public string strBusinessName1;
        public string strBusinessName2;
        public string strAddressLine1;
        public string strAddressLine2;
        public string strCity;
        public string strState;
        /// <summary>
        /// Digits only, cut to the first five; for example "94105-1234" becomes "94105", and a
        /// non-numeric value becomes empty.
        /// </summary>
        public string strZipCode;
        public string strPhoneNumber;
        /// <summary>
        /// Money amounts are written with two decimals, and a missing DE9 value becomes "0.00".
        /// </summary>
        public string strTotalWagesYear;
        public string strTotalIncomeTaxWithheld;
        public string strUITaxableWagesYear;
        /// <summary>
        /// The DE9 percentage divided by 100, keeping only the last six characters; "1.5" becomes
        /// "0.015". The training and DI rates follow the same rule.
        /// </summary>
        public string strUITaxRate;
        public string strUITaxesYear;
        public string strEmploymentTrainingTaxRate;
        public string strEmploymentTrainingTaxesYear;
        public string strDITaxableWagesYear;
        public string strDITaxRate;
        public string strDITaxesYear;
        public string strTotalContributionYear;
        /// <summary>
        /// A negative DE9 credits amount is stored as "0.00".
        /// </summary>
        public string strTotalCreditsYear;
        public string strWHOverpayment;
    }
}
