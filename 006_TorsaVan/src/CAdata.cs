using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Windows.Forms;
using TorsaVan;


namespace TorsaVan
{
    /// <summary>
    /// Holds one company's return data as text. Amounts and dates are stored as strings, so any
    /// arithmetic on them needs parsing first.
    /// </summary>
    class CAdata
    {
        /// <summary>
        /// Holds EmployeeInfo values, which are copied in and out; duplicate employees are not
        /// rejected.
        /// </summary>
        public List<EmployeeInfo> strEmpList; // CA Employee SSN
        public string strCompanyId; // Company ID
        public string strDocumentCount; // Document Count
        public string strContentLocation; // Content Location
        public string strDocumentId; // Document ID
        public string strElectronicPostmark; // Electronic Postmark
        public string strTaxPeriodBeginDate; // Tax Period Begin Date
        public string strTaxPeriodEndDate; // Tax Period End Date
        public string strPreparerBusinessName; // Preparer Business Name
        public string strPreparerAddressLine; // Preparer Address Line
        public string strPreparerCity; // Preparer City
        public string strPreparerStateOrProvince; // Preparer State or Province
        public string strPreparerZipCode; // Preparer Zip Code
        public string strPreparerPhoneNumber; // Preparer Telephone
        public string strPreparerTIN; // Preparer TIN  
        public string strPreparerTypeTIN; // Preparer Type of TIN  
        public string strReturnQuarter; // Return Quarter
        public string strTaxyear; // Tax Year
        public string strSoftwareId; // Software ID
        public string strReturnType; // Return Type
        public string strAction; // Document Action Code
        public string strReason; // Reason
        public string strTypeStateEIN; // Type of StateEIN
        public string strStateEIN; // State EIN
        public string strStateEINExtension; // State EIN Extension
        public string strBusinessName1; // Business Name1
        public string strBusinessName2; // Business Name2
        public string strAddressLine1; // Business Address Line1
        public string strAddressLine2; // Business line2
        public string strCity; // Business city 
        public string strZipCode; // Business Zip Code 
        public string strPhoneNumber; // Business phone number
        public string strAddressChangeElec; // Address change indicator 
        public string strTaxType; // Tax type for the TIN
        public string strTINType; // TIN type SSN or ITIN
        public string strTINValue; // TIN
        public string strContactFirstName; // Contact first name
        public string strContactMiddleName; // Contact middle name
        public string strContactLastName; // Contact last name
        public string strContactStreetAddress; //  Contact street Addresss
        public string strContactCity; // Contact city 
        public string strContactStateOrProvince; // Contact state or province
        public string strContactZipCode; // Contact zip
        public string strContactPhoneNumber; // Contact phone
        public string strContactPhone; // Contact telephone
        public string strContactFax; // Contact fax
        public string strContactEmailAddress; // Contact email
        public string strFinalReturnElect; // Final Return elect flag
        public string strDateFinalWagesPaid; // Date final wages paid
        public string strNumberOfEmployees; // Number of employees
        public string strNoPayrollElect; // No payroll elect flag
        public string strWHTotalWages; // Wages paid during the quarter subject to withholding
        public string strTotalIncomeTaxWithheld; // Total income tax withheld
        public string strWHTaxableWages; // Wages paid during the quarter subject to withholding
        public string strMonth1Employees; // Month1 Employees
        public string strMonth2Employees; // Month2 Employees
        public string strMonth3Employees; // Month3 Employees
        /// <summary>
        /// The list is created here, so a new instance starts with an empty, non-null employee
        /// list. Every string field stays null until assigned.
        /// </summary>
        public CAdata()
        {
            strEmpList = new List<EmployeeInfo>();
        }
        /// <summary>
        /// Because this is a struct, an element read from strEmpList is a copy. Changing its fields
        /// has no effect on the list until the changed copy is stored back at its index.
        /// </summary>
        public struct EmployeeInfo
        {
            public string strSSN; // CA Employee SSN
            public string strFirstName; // CA Employee First Name
            public string strMiddleName; // CA Employee Middle Name
            public string strLastName; // CA Employee Last Name
            public string strTotalWages; // CA Employee Total Wages
            public string strTaxableWages; // CA Employee Taxable Wages
            public string strTaxWithheld; // CA Employee Tax Withheld
            public string strWagePlan; // intquart_CA_WagePlan
            public string strStreetAddress; // CA Employee Adddress
            public string strCity; // CA Employee City
            public string strStateOrProvince; // CA Employee State
            public string strZipCode; // CA Employee Zip
            public string strPhoneNumber; // CA Employee Phone
            public string strEmpID; // CA Employee ID
        }
    }
}
