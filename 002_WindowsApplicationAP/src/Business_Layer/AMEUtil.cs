namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Column names of the distribution grid of the AP entry form and the texts of its
    /// delete-line prompt.
    /// </summary>
    public static class AMEUtil
    {
        public const string CHARTOFACCOUNTS_ID = "ChartOfAccountsID";
        public const string CHARTOFACCOUNTS_DESC = "Description";
        public const string AMOUNT = "Amount";
        public const string DEPARTMENTS_ID = "idDept";
        public const string APLEDGER_DETAILS_ID = "idAPLedgerDetail";
        public const string GL_LEDGER_DETAILS_ID = "idAPLedgerDetail";

        public const string NOROW = "Please select a line to delete.";
        public const string INFO = "Information";
        public const string SELECTED_ITEM = "Do you want to delete the line: ";
        public const string CONFIRM_DELETION = "Confirm Deletion";
    }
}
