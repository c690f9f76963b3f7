/*
 * Carries the settings for an account import: a company id, a connection string and the flags ROA,
 * COA and reservedAccounts, which all start empty or false.
 */
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.SqlServerCe;

namespace WindowsApplication_AP.Business_Layer
{
    public class ImportAccountOptions
    {
        public string companyId { get; set; }
        public string connectionString { get; set; }
        public bool ROA { get; set; }
        public bool COA { get; set; }
        public bool reservedAccounts { get; set; }

        /// <summary>
        /// Strings start as empty rather than null, so a new instance can be checked with an
        /// emptiness test alone.
        /// </summary>
        public ImportAccountOptions()
        {
            this.companyId = string.Empty;
            this.connectionString = string.Empty;
            this.ROA = false;
            this.COA = false;
            this.reservedAccounts = false;
        }
    }
}
