/*
 * Holds one row of report values: ledger-entry fields such as ids, account, department,
 * descriptions, entry date, check number, debit and credit, next to heading text (business name,
 * preparer, start and end dates) and account-total fields. The parameterless constructor assigns
 * every property, so a new object starts with zero numbers, empty strings and a null
 * entryDateReal.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Declared without an access modifier, so the class is internal to its assembly, unlike the
    /// public ReportOptions.
    /// </summary>
    class ReportData
    {
        public long idLedger { get; set; }
        public long idVendor { get; set; }
        public long idDept { get; set; }
        public long idChartOfAccounts { get; set; }
        public float accountNumber { get; set; }
        public string typeOfAccount { get; set; }
        public float consolidateThru { get; set; }
        public int cashFlow { get; set; }
        public string dept { get; set; }
        public string accountName { get; set; }
        public string description { get; set; }
        public string additionalDescription { get; set; }
        /// <summary>
        /// The entry date is kept twice, as text in entryDate and as a nullable DateTime in
        /// entryDateReal; nothing here links the two, so setting one leaves the other unchanged.
        /// </summary>
        public string entryDate { get; set; }
        public DateTime? entryDateReal { get; set; }
        public string checkNumber { get; set; }
        public decimal credit { get; set; }
        public decimal debit { get; set; }
        public decimal openingBalance { get; set; }
        public string startDate { get; set; }
        public string endDate { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string totalAccountName { get; set; }
        public float totalAccountNumber { get; set; }
        public decimal accountTotal { get; set; }
        /// <summary>
        /// The Str properties are text forms that sit beside the numeric accountNumber,
        /// consolidateThru, cashFlow and accountTotal; nothing here computes them from those
        /// numbers, and the constructor leaves them empty.
        /// </summary>
        public string accountNumberStr { get; set; }
        public string consolidateThruStr { get; set; }
        public string cashFlowStr { get; set; }
        public string accountTotalStr { get; set; }

        public ReportData()
        {
            idLedger = Convert.ToInt64(0);
            idVendor = Convert.ToInt64(0);
            idDept = Convert.ToInt64(0);
            idChartOfAccounts = Convert.ToInt64(0);
            accountNumber = Convert.ToSingle(0);
            typeOfAccount = "";
            consolidateThru = Convert.ToSingle(0);
            cashFlow = Convert.ToInt32(0);
            dept = "";
            accountName = "";
            description = "";
            additionalDescription = "";
            entryDate = ""; 
            entryDateReal = null; 
            checkNumber = "";
            credit = Convert.ToDecimal(0);
            debit = Convert.ToDecimal(0);
            openingBalance = Convert.ToDecimal(0);
            startDate = ""; 
            endDate = ""; 
            businessName = "";
            preparedBy = "";
            totalAccountName = "";
            totalAccountNumber = Convert.ToSingle(0);
            accountTotal = Convert.ToDecimal(0);
            accountTotalStr = "";
            accountNumberStr = "";
            consolidateThruStr = "";
            cashFlowStr = "";
        }
    }
}
