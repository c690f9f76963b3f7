/*
 * Groups a nullable date range, an account number range held as floats, a text list of account
 * numbers, the file in progress and a chart-of-accounts id.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    public class Options
    {
        public Nullable<DateTime> startDate { get; set; }
        public Nullable<DateTime> endDate { get; set; }
        public float startAccountNumber { get; set; }
        public float endAccountNumber { get; set; }
        public string accountNumbers { get; set; }
        public string fileInProgress { get; set; }
        public long idChartOfAccounts { get; set; }

        /// <summary>
        /// idChartOfAccounts is not assigned here, so it keeps the long default of zero.
        /// </summary>
        public Options()
        {
            startDate = null;
            endDate = null;
            startAccountNumber = 0;
            endAccountNumber = 0;
            accountNumbers =String.Empty;
            fileInProgress = String.Empty;
        }
    }
}
