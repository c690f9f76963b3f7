namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Texts and grid column names of the Add New Account form: month names, grid columns of the
    /// monthly budget and end-of-month tabs, the two sub-header kinds and the validation messages.
    /// </summary>
    public static class CommonData
    {
        // Months, in calendar order
        public const string january = "January";
        public const string february = "February";
        public const string march = "March";
        public const string april = "April";
        public const string may = "May";
        public const string june = "June";
        public const string july = "July";
        public const string august = "August";
        public const string september = "September";
        public const string october = "October";
        public const string november = "November";
        public const string december = "December";

        // A year end given as this value keeps the months in calendar order
        public const string yearEndMonthDefault = "12";

        // Grid columns of the month and balance grids
        public const string columnName = "Months";
        public const string columnIndex = "Months";
        public const string accountTotal = "Total";

        // Header texts of the month grids
        public const string monthlyBudgetLength = "Fiscal Months";
        public const string endOfMonthLength = "Month Ending";

        // The two parts of a sub-header: the sub-header line and its sub-total line
        public const string subHeaderType = "ASSETS";
        public const string totalType = "EXPENSES";

        public const string cash = "Cash";

        // Pieces of messages and texts
        public const string space = " ";
        public const string and = "and";
        public const string consolCommaSpace = ", ";
        public const string consolDashSpace = " - ";
        public const string regexParentheses = @"^[a-zA-Z0-9_\s\-\.,&'/#\(\)]*$";

        // Messages
        public const string error = "Error";
        public const string accountIDRange = "The account number must be between";
        public const string accountIDInvalidCharacters = "The account number may hold digits only.";
        public const string consolThruTooLow = "The consolidate-through account must be greater than account ";
        public const string consolThruNotInRange = "The consolidate-through account must be within the group ";
        public const string error32 = "Please enter an account number.";
        public const string error63 = "Please enter the sub-header account number.";
        public const string error64 = "Please enter the sub-total account number.";
        public const string error65 = "Please enter the sub-header account name.";
        public const string error66 = "Please enter the sub-total account name.";
        public const string error67 = "The sub-total account number must not be greater than ";
        public const string error68 = " is already used as a sub-header account number.";
        public const string error69 = " is already used as a sub-total account number.";
        public const string error69A = " is already used as a sub-header account name.";
        public const string error69B = " is already used as a sub-total account name.";
        public const string error70 = "The account number may hold digits only.";
        public const string error71 = "Please enter an account name.";
        public const string error72 = "The account name holds characters that are not allowed.";
    }
}
