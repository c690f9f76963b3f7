namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>Names and header lines of AP's files.</summary>
    public static class APSR
    {
        public static class Files
        {
            // Put after the data folder and company id
            public const string ERROR_LOG_FILENAME = "_APErrorLog.txt";
            public const string ERROR_LOG_FILE_CREATED_ON = "Created on: ";
            public const string ERROR_LOG_FILE_ID = "   Company: ";
            public const string ERROR_LOG_FILE_HOURS = "";
            public const string ERROR_LOG_FILE_DASHES = "\r\n--------------------------------------------------------------------------------";
        }
    }
}
