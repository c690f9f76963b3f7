namespace welsaFen2020.APP_GLOBAL
{
    /// <summary>Texts shown when the default chart of accounts has been created.</summary>
    internal sealed class CAPStrings
    {
        public static CAPStrings Default { get; } = new CAPStrings();

        public string defaultCOACreated => "The default chart of accounts has been created.\n\nDo you want to enter the G/L setup information now?";

        public string confirmMsg => "Chart of Accounts Created";
    }
}
