using System;
using System.Data.SqlClient;
using System.Windows;
using TorsaVan;



namespace TorsaVan
{
    /// <summary>
    /// One annual return record per company, filled by CADE7.createEmployerFile. Every figure is
    /// held as already formatted text, so it can be written out as it stands.
    /// </summary>
    class CAdataDE7
    {
        public string strCompanyId; // Company ID
        public string strContentLocation; // Content Location
        public string strTaxYear; // Tax Year
        public string strQuarter; // Return Quarter
        public string strReturnType; // Return Type
        public string strStateEIN; // State EIN
        public string strBusinessName1; // Business Name1
        public string strBusinessName2; // Business Name2
        public string strAddressLine1; // Business Address Line1
        public string strAddressLine2; // Business line2
        public string strCity; // Business city 
        public string strState; // Business state
        public string strZipCode; // Business Zip Code 
        public string strPhoneNumber; // Business phone number
        public string strTotalWagesYear; // Total Wages
        public string strTotalIncomeTaxWithheld; // Total Income Withheld
        public string strUITaxableWagesYear; // UI Taxable Wages
        /// <summary>
        /// Rate fields hold at most six characters, taken from the end of the formatted rate.
        /// </summary>
        public string strUITaxRate; // UI Tax Rate
        public string strUITaxesYear; // UI Taxes
        public string strEmploymentTrainingTaxRate; //  Employment Training Tax Rate
        public string strEmploymentTrainingTaxesYear; // Employment Training Tax
        public string strDITaxableWagesYear; // DI Taxable Wages
        public string strDITaxRate; // DI Tax Rate
        public string strDITaxesYear; // DI Tax
        public string strTotalContributionYear; // Total Contributions
        public string strTotalCreditsYear; // Total Credits
        public string strWHOverpayment; // WHOverpayment
        /// <summary>
        /// Leaves every field null, so each one must be assigned before it is read.
        /// </summary>
        public CAdataDE7()
        {
        }
    }
}
