namespace WELSANOR
{
    /// <summary>
    /// Names of company files and of their settings, as the e-file builder reads them. Qualify it
    /// (WELSANOR.Environment) or alias System.Environment where a file imports both namespaces.
    /// </summary>
    public static class Environment
    {
        /// <summary>The payroll setup file, relative to the company folder.</summary>
        public const string COMPANY_PR_SETUP_FILE = @"PR\PR_Setup.xml";

        /// <summary>Element of the payroll setup file's ReportingAgent section that says who the 940
        /// names ("Owner" or the business).</summary>
        public const string PR_MIN_STATES_PAYING_CONTRI_APPEARS = "MinStatesPayingContriAppears";
    }
}
