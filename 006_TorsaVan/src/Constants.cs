namespace TorsaVan
{
    /// <summary>
    /// Report types that frmYear hands to frmTransmitter; the comment names the return each one
    /// files.
    /// </summary>
    static class Constants
    {
        public static class ReportType
        {
            public const string FORM_941 = "941";      // federal 941, quarterly
            public const string FORM_940 = "940";      // federal 940, annual
            public const string FORM_943 = "943";      // federal 943, annual
            public const string FORM_DE9 = "DE9";      // California DE9, quarterly
            public const string FORM_DE7 = "DE7";      // California DE7, annual
            public const string FORM_941_SCH_B = "941SB";
            public const string FORM_CADE9 = "CADE9";
            public const string FORM_CALIFORNIA941 = "CA941";
            public const string FORM_CALIFORNIA941_SCH_B = "CA941SB";
            public const string CASUTA = "CASUTA";
            public const string CASUTA940 = "CASUTA940";
        }
    }
}
