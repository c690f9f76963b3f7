namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>Fixed values of Accounts Payable.</summary>
    public static class StaticAP
    {
        // Department code that stands for all departments; it is not offered as a department
        public const string SpecialCaseCodeAllDepartments = "SPECIAL CASE";
    }
}
