namespace WELSANOR.IxroliaClass
{
    /// <summary>
    /// Values shared by the 1099 forms.
    /// </summary>
    public static class IxroliaGlobals
    {
        /// <summary>Font family of the 1099 entry forms.</summary>
        public const string g_HONG = "BankGothic Md BT";
    }
}
