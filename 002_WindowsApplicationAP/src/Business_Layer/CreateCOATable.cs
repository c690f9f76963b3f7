/*
 * Carries a business's identifier, its name and a connection string as one settable bundle; the
 * constructor starts all three as empty strings.
 */
using Microsoft.VisualBasic;

namespace WindowsApplication_AP.Business_Layer
{
    class CreateCOATable
    {
        public string BusinessID { get; set; }
        public string BusinessName { get; set; }

        public string connectionString { get; set; }

        public CreateCOATable()
        {
            BusinessID = string.Empty;
            BusinessName = string.Empty;
            connectionString = string.Empty;
        }

    }
}
