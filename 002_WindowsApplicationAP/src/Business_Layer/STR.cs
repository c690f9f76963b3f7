namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Numbered texts of the Add New Account form: the sub-header kinds, cell style names, account
    /// types, prompts and messages.
    /// </summary>
    public static class STR
    {
        // Sub-header checks: which line of the sub-header panel is checked
        public const string STR0349 = CommonData.subHeaderType;
        public const string STR0811 = CommonData.subHeaderType;
        public const string STR0812 = CommonData.subHeaderType;
        public const string STR0813 = CommonData.subHeaderType;
        public const string STR0814 = CommonData.totalType;
        public const string STR0815 = CommonData.totalType;
        public const string STR0816 = CommonData.totalType;
        public const string STR0817 = CommonData.totalType;
        public const string STR0818 = CommonData.totalType;

        // Cell styles of the balance grids
        public const string STR0819 = "CellEnter";
        public const string STR0820 = "CellEnter";
        public const string STR0821 = "CellLeave";
        public const string STR0822 = "CellEnter";
        public const string STR0823 = "CellLeave";

        // Items of the type combo
        public const string STR0736 = "Active";
        public const string STR0828 = "Active";
        public const string STR0829 = "Not Active";
        public const string STR0830 = "Not Active";
        public const string STR0831 = "Not applicable";
        public const string STR0832 = "Not applicable";
        public const string STR0833 = "Cash";
        public const string STR0834 = "Cash";
        public const string STR0858 = "Not Active";
        public const string STR0859 = "Not applicable";

        public const string STR0836 = "Please enter an account number.";
        public const string STR0843 = "A sub-header can not be added while account 1000 exists.";
        public const string STR0844 = "Sub-header";

        // Kinds of entry the form works on
        public const string STR0845 = "Subheader Regular Account";
        public const string STR0853 = "Updating_SubHeader";
        public const string STR0854 = "Adding_SubHeader";

        // Moves the focus to the next control
        public const string STR0846 = "{TAB}";

        // Prompts of the sub-header panel
        public const string STR0847 = "Please enter a sub-total account for sub-header ";
        public const string STR0848 = " up to ";
        public const string STR0849 = "Please enter a sub-total account for sub-header ";
        public const string STR0850 = " up to ";
        public const string STR0851 = "Please enter a sub-total account for sub-header ";
        public const string STR0852 = " up to ";

        public const string STR0855 = "Total ";

        // Department choices of the monthly budget tab
        public const string STR0856 = "All Departments";
        public const string STR0857 = "-select a department-";
    }
}
