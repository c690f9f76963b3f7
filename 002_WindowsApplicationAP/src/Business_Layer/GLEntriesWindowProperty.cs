namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Column names of the grid of the Unpost Selected G/L Entries form (see its ColumnInfo in
    /// frmAPUnpostSelectedGLEntries.resx).
    /// </summary>
    public static class GLEntriesWindowProperty
    {
        public const string DATE = "Date";
        public const string CHECK_NUMBER = "Check #";
        public const string TOTAL_AMOUNT = "Total Amount";
        public const string VENDOR = "Vendor";
        public const string BATCH_NUMBER = "Batch #";
        public const string STATUS = "Status";
        public const string SELECTED = "Select";
        public const string ID_LEDGER = "Id";
    }
}
