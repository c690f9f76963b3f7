namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>Messages shown when unposting G/L entries ends.</summary>
    public static class DoubleEntryMessages
    {
        public const string All_Processed = "All selected entries have been unposted.";
        public const string No_Records_Updated = "No entries were selected; nothing has been unposted.";
    }
}
