namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>Yes/no texts of the report rows.</summary>
    public static class Const
    {
        public const string YES = "Yes";
    }
}
