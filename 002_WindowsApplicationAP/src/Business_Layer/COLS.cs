namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Names of the columns of the distribution grid of the AP entry form (see the grid's
    /// ColumnInfo in frmAddNewAPEntries.resx).
    /// </summary>
    public static class COLS
    {
        public const string acctName = "Description";
        public const string acctID = "Accounts";
        public const string amount = "Amount";
        public const string deptID = "Department";
        public const string descID = "ChartOfAccountsID";
        public const string deptName = "idDept";
        public const string description = "Description";
        public const string key = "idAPLedgerDetail";
    }
}
