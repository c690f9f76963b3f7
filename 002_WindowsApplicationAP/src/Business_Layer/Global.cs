namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>Caption and shared messages of the vendor form.</summary>
    public static class Global
    {
        public const string APP_NAME = "Accounts Payable";
        public const string MESSAGE_001 = "The account number must be a number.";
    }
}
