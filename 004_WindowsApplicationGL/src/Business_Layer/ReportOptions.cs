/*
 * Carries the choices for one report run: a nullable date range and saved date, department, vendor
 * and cash-account ids, an account range, option text, a sign value and two flags. It also defines
 * ReportChoice, the list of reports, and the text names of the Vendor Activity report kinds. The
 * constructor assigns most properties but leaves the year-to-date dates and accountType at their
 * language defaults.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    public class ReportOptions
    {
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        public DateTime? savedDate { get; set; }
        public string reportName { get; set; }
        public long idDept { get; set; }
        public long idVendor { get; set; }
        public long idCashAccount { get; set; }
        public string departmentId { get; set; }
        /// <summary>
        /// Each end of the account range is stored twice, as a float account number and as a long
        /// id, and the constructor sets all four to zero.
        /// </summary>
        public float startAccountNumber { get; set; }
        public long startAccountNumberId { get; set; }
        public float endAccountNumber { get; set; }
        public long endAccountNumberId { get; set; }
        public string optionsChosen { get; set; }
        public int signChange { get; set; }
        public bool specialCase { get; set; }
        public bool plSortByCheckNumber { get; set; }
        /// <summary>
        /// The year-to-date periods of the comparative income statement, and the account type its
        /// accounts are chosen by.
        /// </summary>
        public DateTime? YtdStartDate { get; set; }
        /// <summary>
        /// The constructor does not set these, so the dates stay null and accountType stays 0 until
        /// a caller assigns them.
        /// </summary>
        public DateTime? priorYtdStartDate { get; set; }
        public DateTime? priorYtdEndDate { get; set; }
        public int accountType { get; set; }

        /// <summary>The reports, in the order of their saved custom settings (reportIndex).</summary>
        public enum ReportChoice
        {
            /// <summary>
            /// Members take the values 0 to 18 in the order written, so BalanceSheet is 7;
            /// inserting or moving a member renumbers every member after it.
            /// </summary>
            BegBalReport, YearEndNetIncomeExpenseCurrent, YearEndNetIncomeExpenseReEntry, IncomeStatement,
            ComparativeIncomeStatement, BudgetComparativeIncomeStatement, Month12, BalanceSheet, BalanceSheetComparative,
            CashFlowStatement, CashFlowStatementComparative, ChartOfAccounts, GLActivityReport, BankReconcilation,
            AdjustYearEnd, VerifyAccounts, VerifyGLEntries, VerifyNetIncome, RennovikLumberCost
        }

        /// <summary>The kinds of the Vendor Activity report, as its options form names them.</summary>
        public const string REPORT_VENDOR_ACTIVITY = "Report All AP Accounts";
        public const string REPORT_VENDOR_ACTIVITY_BY_DEBITED = "Report Debit AP Account";
        public const string REPORT_VENDOR_ACTIVITY_BY_CREDITED = "Report Credit AP Account";
        public const string REPORT_VENDOR_ACTIVITY_BY_SINGLE_ACCT = "Report Selected AP Accounts";

        public ReportOptions()
        {
            startDate = null;
            endDate = null;
            savedDate = null;
            reportName = "";
            idDept = Convert.ToInt64(0);
            idVendor = Convert.ToInt64(0);
            idCashAccount = Convert.ToInt64(0);
            departmentId = "";
            startAccountNumber = Convert.ToSingle(0);
            startAccountNumberId = Convert.ToInt64(0);
            endAccountNumber = Convert.ToSingle(0);
            endAccountNumberId = Convert.ToInt64(0);
            optionsChosen = "";
            // signChange starts at 1, while every other numeric option starts at 0.
            signChange = 1;
            specialCase = false;
            plSortByCheckNumber = false;
        }
    }
}
