namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Field names, choices and report options of the chart-of-accounts print options form.
    /// </summary>
    public static class ApplicationConstants
    {
        // Moves the focus to the next control
        public const string gotoNextFormControl = "{TAB}";

        // Properties of MainDepartments the department combo shows
        public const string mainDepartmentIDFdName = "departmentID";
        public const string mainDepartmentNameFdName = "departmentName";

        // Department choices ahead of the departments
        public const string optionAll = "ALL";
        public const string optionConsolidated = "CONSOLIDATED";

        // Reports of the chart of accounts, as frmReportMasterChartOfAccounts tells them apart
        public const string optMasterByAcctNumberAndNames = "COA NAMES AND ACCOUNTS";
        public const string optMasterByAcctNameAndNumbers = "COA NAMES AND ACCOUNTS ACCT NAME";
        public const string optMasterByAcctNumberAndNamesMonthEnding = "ACCOUNT BALANCES AS OF MONTH ENDING";
        public const string optMasterByAcctNameAndNumbersMonthEnding = "ACCOUNT BALANCES AS OF MONTH ENDING ACCT NAME";
        public const string optMasterByAcctNumberAndNamesBeginningOfYear = "ACCOUNT BALANCES AS OF BEG. OF YR.";
        public const string optMasterByAcctNameAndNumbersBeginningOfYear = "ACCOUNT BALANCES AS OF BEG. OF YR. ACCT NAME";
    }
}
