/*
 * Starts the General Ledger. It reads six positional command-line values, creates the company
 * database when the connection string names a file that does not exist, then runs the main form
 * with those values. With no arguments every value stays empty and database creation is skipped.
 */
using System;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            string companyId = String.Empty;
            string connectionString = String.Empty;
            string visualStyle = String.Empty;
            string dataPath = String.Empty;
            string expirationDate = String.Empty;
            string glVersion = String.Empty;

            // Arguments are read by position, in the order frmGLMain's constructor takes them.
            if (args.Count() != 0)
            {
                companyId = args[0];
                connectionString = args[1];
                visualStyle = args[2];
                dataPath = args[3];
                expirationDate = args[4];
                glVersion = args[5];
            }

            CreateCompanyDatabase(connectionString);

            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new frmGLMain(companyId, connectionString, visualStyle, dataPath, expirationDate, glVersion));
        }

        /// <summary>
        /// Creates the company database from the data model when the file named in the connection
        /// string is absent.
        /// </summary>
        private static void CreateCompanyDatabase(string connectionString)
        {
            // An empty connection string, as when no arguments are given, leaves nothing to
            // create.
            if (connectionString == String.Empty) return;
            DbConnectionStringBuilder builder = new DbConnectionStringBuilder { ConnectionString = connectionString };
            // Without a "Data Source" entry there is no file to check for.
            if (!builder.ContainsKey("Data Source")) return;
            string file = (string)builder["Data Source"];
            if (File.Exists(file)) return;
            string folder = Path.GetDirectoryName(file);
            // A bare file name gives an empty folder, so a directory is created only when the path
            // names one.
            if (!String.IsNullOrEmpty(folder)) Directory.CreateDirectory(folder);
            using (MyDatabaseContext db = new MyDatabaseContext(connectionString))
            {
                db.CreateDatabase();
            }
        }
    }
}
