/*
 * Builds the database connection strings and holds process-wide settings: module codes, theme
 * colours, the visual style name and form-mode flags. getCompanyConnStr fills the
 * "[myAppFileDirectory]" placeholder in a configured connection string with a folder derived from
 * the assembly location. getAMEConnStr fills "{ExeDirectory}" with the application base directory.
 * Every member is static, so one copy is shared across the whole process.
 */
using System;
using System.Configuration;
using System.Data.SqlServerCe;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Presentation_Layer;

namespace WindowsApplication_GL.Business_Layer
{
    public static class VeltaTec
    {
        public static string moduleGL = "GL";
        public static string moduleAP = "AP";
        public static string moduleAR = "AR";
        public static string moduleIV = "IV";
        public static string errFileName = "";

        public static Color orange8 = ColorTranslator.FromHtml("#DD9133");
        public static Color externalForm = ColorTranslator.FromHtml("#DD9133");
        public static Color internalForm = ColorTranslator.FromHtml("#C55F1F");

        public static Color flxBackground = ColorTranslator.FromHtml("#FFF4EA");
        public static Color flxForeground = ColorTranslator.FromHtml("#753C11");

        /// <summary>
        /// Static mode flags keep their value between form instances until some code resets them.
        /// </summary>
        public static bool adding = false;
        public static bool adding2 = false;
        public static bool editing = false;
        public static bool editing2 = false;
        public static bool forViewing = false;
        public static bool isLastTab = false;
        public static bool checkingBatchNumber = false;
        public static bool goToAPModule = false;
        public static string navButton = string.Empty;
        public static bool GlobalSettings = false;

        public static string getCompanyConnStr()
        {
            // Reads the config entry named by AMEGLCompanyInfoTable.connStrKey, not by this
            // class's own connStrKey property.
            ConnectionStringSettings con = ConfigurationManager.ConnectionStrings[AMEGLCompanyInfoTable.connStrKey];
            string a = con.ConnectionString;
            // CodeBase is a file URI, so the directory begins with "file:\". For example,
            // "file:\C:\App\bin\Debug" becomes "C:\App\" once both Replace calls run.
            var b = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase);
            string c = b.Replace(@"file:\", "");
            string d = c.Replace(@"bin\Debug", "");
            string e = a.Replace("[myAppFileDirectory]", d);
            return e;
        }

        public static string visualStyle { get; } = "VS2013Blue";

        /// <summary>
        /// Any "{ExeDirectory}" in the configured string is replaced by
        /// AppDomain.CurrentDomain.BaseDirectory. A string without the placeholder comes back
        /// unchanged.
        /// </summary>
        public static string getAMEConnStr()
        {
            // Retrieve the connection string from the App.config file
            ConnectionStringSettings con = ConfigurationManager.ConnectionStrings[AppConstants.DB_CONN_PREMISE];
            string connectionString = con.ConnectionString;

            // Get the correct path to the executable's folder
            string exeDirectory = AppDomain.CurrentDomain.BaseDirectory;

            connectionString = connectionString.Replace("{ExeDirectory}", exeDirectory);

            return connectionString;
        }

        public static string connStrKey { get; set; }
    }
}
