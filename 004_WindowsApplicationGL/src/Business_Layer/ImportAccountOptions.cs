/*
 * Holds the settings for an account import: a company id, a connection string and three flags,
 * each starting empty or false until a caller sets it.
 */
namespace WindowsApplication_GL.Business_Layer
{
   public class ImportAccountOptions
    {
        public string companyId { get; set; }
        public string connectionString { get; set; }
        public bool ROA { get; set; }
        public bool COA { get; set; }
        public bool reservedAccounts { get; set; }

        public ImportAccountOptions()
        {
            companyId = string.Empty;
            connectionString = string.Empty;
            ROA = false;
            COA = false;
            reservedAccounts = false;
        }
    }
}
