/*
 * Holds the fixed texts used when a chart of accounts is created: the default names of the group
 * headers and of the accounts placed in them, the word that turns a group name into its total
 * line, and the captions and messages of the checks on the starting account numbers. Every member
 * is a const string, so its value is compiled into each assembly that uses it, and a change takes
 * effect there only after that assembly is rebuilt.
 */
namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Names of the default chart-of-accounts groups and accounts, keywords and messages used when
    /// a chart of accounts is created.
    /// </summary>
    public static class Constants
    {
        /// <summary>
        /// Header names are all upper case, while the account names below use mixed case.
        /// </summary>
        public static class COAName
        {
            // Default group (header) names, in the order of the twelve default groups
            public const string CASH_HEADER_DEFAULT = "CASH";
            public const string ACCOUNTS_RECEIVABLE_DEFAULT = "ACCOUNTS RECEIVABLE";
            public const string INVENTORY_DEFAULT = "INVENTORY";
            public const string FIXED_ASSETS_DEFAULT = "FIXED ASSETS";
            public const string ACCUM_DEPRECIATION_DEFAULT = "ACCUMULATED DEPRECIATION";
            public const string OTHER_ASSETS_DEFAULT = "OTHER ASSETS";
            public const string ACCOUNTS_PAYABLE_DEFAULT = "ACCOUNTS PAYABLE";
            public const string SALES_DEFAULT = "SALES";
            public const string COG_DEFAULT = "COST OF GOODS SOLD";
            public const string PR_MAIN_GROUP_EXPENSE_DEFAULT = "PAYROLL EXPENSES";
            public const string IT_MAIN_GROUP_EXPENSE_DEFAULT = "INCOME TAX EXPENSES";
            public const string WHT_MAIN_GROUP_EXPENSE_DEFAULT = "WITHHOLDING TAX EXPENSES";

            // Default accounts
            public const string CASH_GENERAL = "Cash - General";
            /// <summary>
            /// INVENTORY differs from INVENTORY_DEFAULT only in case, so a case-insensitive
            /// comparison would treat the account and the group as the same name.
            /// </summary>
            public const string INVENTORY = "Inventory";
            public const string ACCOUNTS_PAYABLE_GENERAL = "Accounts Payable - General";
            public const string GOODS_IN_TRANSIT = "Goods in Transit";
            public const string CUSTOMER_POS_BALANCE = "Customers - Positive Balance";
            public const string CUSTOMER_NEG_BALANCE = "Customers - Negative Balance";
            public const string NON_TRADE_TAX_WITHHOLDING_RECEIVABLE = "Non-Trade Tax Withholding Receivable";
            public const string OTHER_ASSETS = "Other Assets";
            public const string VAT_COLLECTED = "VAT Collected";
            public const string PAYROLL_AUTOMATIC_OFFSET = "Payroll Automatic Offset";
            public const string ACCRUED_PAYROLL = "Accrued Payroll";
            public const string VAT_WITHHELD = "VAT Withheld";
            public const string TAX_WITH_HOLDING_ON_COMPENSATION = "Tax Withholding on Compensation";
            public const string TAX_WITH_HOLDING_ON_LITIGATION_FEE = "Tax Withholding on Litigation Fee";
            public const string VAT_MANPOWER = "VAT Manpower";
            public const string WITHHOLDING_ON_MANPOWER = "Withholding on Manpower";
            public const string PAGIBIG_PAYABLE = "Pag-IBIG Payable";
            public const string PHILHEALTH_PAYABLE = "PhilHealth Payable";
            public const string SSS_PAYABLE = "SSS Payable";
            public const string SSS_EC_PAYABLE = "SSS EC Payable";
            public const string PAGIBIG_LOAN_PAYABLE = "Pag-IBIG Loan Payable";
            public const string SSS_LOAN_CALAMITY_PAYABLE = "SSS Calamity Loan Payable";
            public const string PAGIBIG_MPL_PAYABLE = "Pag-IBIG MPL Payable";
            public const string SSS_SALARY_PAYABLE = "SSS Salary Loan Payable";
        }

        /// <summary>
        /// TOTAL ends with a space, so joining it to a header name gives, for example, "TOTAL CASH"
        /// from CASH_HEADER_DEFAULT; without the space the words would run together.
        /// </summary>
        public static class Keywords
        {
            // Put before a group's header name to name its total line
            public const string TOTAL = "TOTAL ";
        }

        /// <summary>
        /// Most messages come in pairs, a _MESSAGE text and a _TITLE caption with the same stem;
        /// ONLY_INTEGERS_MESSAGE and GENERATE_COA_COMPLETE have no title here.
        /// </summary>
        public static class Message
        {
            public const string SET_ACCOUNT_NAME_MESSAGE = "Please enter a name for every account group.";
            public const string SET_ACCOUNT_NAME_TITLE = "Account Name Required";
            public const string ACCOUNT_NUMBER_EMPTY_MESSAGE = "Please enter a starting account number for every account group.";
            public const string ACCOUNT_NUMBER_EMPTY_TITLE = "Account Number Required";
            public const string ACCOUNT_NUMBER_INCORRECT_RANGE_MESSAGE = "The starting account numbers are out of range.";
            public const string ACCOUNT_NUMBER_INCORRECT_RANGE_TITLE = "Account Number Out of Range";
            /// <summary>
            /// Stated rule as a worked case: starting numbers 1000 then 1100 are in order, while
            /// 1100 then 1000 or 1000 then 1000 are not, since each must be strictly greater.
            /// </summary>
            public const string ACCOUNT_NUMBERS_ASCENDING_ORDER_MESSAGE = "Each starting account number must be greater than the one above it.";
            public const string ACCOUNT_NUMBERS_ASCENDING_ORDER_TITLE = "Account Numbers Not in Order";
            public const string ONLY_INTEGERS_MESSAGE = "Please enter whole numbers only.";
            /// <summary>
            /// The text ends in a question, so it fits a yes/no dialog;
            /// CAPStrings.defaultCOACreated asks the same thing in other words.
            /// </summary>
            public const string GENERATE_COA_COMPLETE = "The chart of accounts has been created. Do you want to continue with the G/L setup information?";
        }
    }
}
