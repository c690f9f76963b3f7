/*
 * Plain data holders for balance and check-register reporting, plus a chart-of-accounts record.
 * They hold properties only and have no logic. Each constructor gives the properties it sets a
 * neutral value: null for nullable dates, empty strings rather than null for text, zero for
 * numbers and false for flags. Code reading these objects can call string members without null
 * checks, but must test each date's HasValue first.
 */
using System;
using System.Data.Sql;
using System.Data.SqlClient;

namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// The dateRange flag is stored separately from the two nullable dates, and nothing here ties
    /// them together. A caller can set dateRange to true while leaving startDate or endDate null.
    /// </summary>
    public class BalanceReportOptions
    {
        public DateTime? startDate { get; set; }

        public DateTime? endDate { get; set; }

        public bool dateRange { get; set; }

        public BalanceReportOptions()
        {
            startDate = default(DateTime?);
            endDate = default(DateTime?);
            dateRange = false;
        }
    }

    internal class ChartOfAccounts
    {
        public long id { get; set; }

        public long idGroup { set; get; }

        public bool accountActive { get; set; }

        public string accountName { get; set; }

        /// <summary>
        /// A float holds about seven significant digits, so account numbers and consolidate-thru
        /// values longer than that are stored only approximately.
        /// </summary>
        public float accountNumber { get; set; }

        public short accountCashFlow { get; set; }

        public float accountConsolidateThru { get; set; }

        public short reservedType { get; set; }

        public int accountType { get; set; }

        /// <summary>
        /// accountActive starts false, so a newly built record counts as inactive until a caller
        /// sets it.
        /// </summary>
        public ChartOfAccounts()
        {
            id = 0L;
            idGroup = 0L;
            accountActive = false;
            accountName = string.Empty;
            accountNumber = 0f;
            accountCashFlow = 0;
            accountConsolidateThru = 0f;
            reservedType = 0;
            accountType = 0;
        }
    }

    /// <summary>
    /// Holds the decimal checkAmount alongside the string fields checkAmountStr and
    /// checkTotalAmountStr. Nothing here keeps them in step, so whoever fills the object must
    /// format the strings itself.
    /// </summary>
    internal class CheckRegisterRpt
    {
        public DateTime? startDate { get; set; }

        public DateTime? endDate { get; set; }

        public DateTime? checkDate { get; set; }

        public DateTime? invoiceDate { get; set; }

        public DateTime? dueDate { get; set; }

        public string bankName { get; set; }

        public string bankAccountNumber { get; set; }

        public string payableTo { get; set; }

        public string invoiceNo { get; set; }

        public string checkNumber { get; set; }

        public decimal checkAmount { get; set; }

        public string checkAmountStr { get; set; }

        public string checkTotalAmountStr { get; set; }

        public long idVendor { get; set; }

        public long id { get; set; }

        public long idAPPayments { get; set; }

        public string businessName { get; set; }

        public string preparedBy { get; set; }

        public string closingStatement { get; set; }

        /// <summary>
        /// idAPPayments is not assigned here and keeps long's default of zero, the same value the
        /// other ids get explicitly.
        /// </summary>
        public CheckRegisterRpt()
        {
            startDate = default(DateTime?);
            endDate = default(DateTime?);
            checkDate = default(DateTime?);
            invoiceDate = default(DateTime?);
            dueDate = default(DateTime?);
            idVendor = 0L;
            id = 0L;
            bankName = string.Empty;
            bankAccountNumber = string.Empty;
            payableTo = string.Empty;
            invoiceNo = string.Empty;
            checkNumber = string.Empty;
            checkAmount = decimal.Zero;
            checkAmountStr = string.Empty;
            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            checkTotalAmountStr = string.Empty;
        }
    }

    /// <summary>
    /// idMainCheckRegister is a string, unlike the long ids in CheckRegisterRpt, and starts empty
    /// rather than zero.
    /// </summary>
    public class CheckRegisterReportOptions
    {
        public DateTime? startDate { get; set; }

        public DateTime? endDate { get; set; }

        public string bankName { get; set; }

        public string bankAcctNumber { get; set; }

        public bool checkDetails { get; set; }

        public string idMainCheckRegister { get; set; }

        public CheckRegisterReportOptions()
        {
            startDate = default(DateTime?);
            endDate = default(DateTime?);
            bankName = string.Empty;
            bankAcctNumber = string.Empty;
            checkDetails = false;
            idMainCheckRegister = string.Empty;
        }
    }
}
