using System;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP
{
    internal static class Program
    {
        /// <summary>
        /// Windows Forms needs a single-threaded apartment.
        /// </summary>
        [STAThread]
        private static void Main(string[] args)
        {
            string homePath = String.Empty;
            string connString = String.Empty;
            string appConnString = String.Empty;
            string userProfile = String.Empty;
            string adBasePath = String.Empty;
            string company = String.Empty;

            // Any non-empty argument list must hold at least six values, or the indexing below
            // throws; with no arguments the form receives empty strings throughout.
            if (args.Count() != 0)
            {
                homePath = args[0];
                connString = args[1];
                appConnString = args[2];
                userProfile = args[3];
                adBasePath = args[4];
                company = args[5];
            }

            Application.EnableVisualStyles();
            // This must run before any window is created, or it throws.
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new frmAPMain(homePath, connString, appConnString, userProfile, adBasePath, company));
        }
    }
}
