/*
 * Holds process-wide settings in static fields that any code can read once startup has filled
 * them. The static constructor gives every field an empty or default value. One of two
 * initializers then overwrites them. setPaths takes the company, connection string, style code,
 * data path and expiry text, and derives the program, report and chart-of-accounts template
 * folders from a registry value. setPathsForImportAP takes the program and data folders directly
 * and builds a log file path instead. A caller must run one of these before reading the paths,
 * since until then they are empty strings.
 */
using System;
using System.Xml;
using System.IO;

namespace WindowsApplication_AP.Business_Layer
{
    public static class APGlobalVariables
    {
        #region "class field"

        public static string dbConnectionString;
        public static string companyId;
        public static string dataPath;
        public static C1.Win.C1Ribbon.VisualStyle visualStyle;
        public static string programPath;
        public static string reportPath;
        public static string flipFlop;
        public static DateTime? expirationDate;
        public static string importAPLogPath;
        public static uint osVersion;
        public static string coaTemplatePath;
        public static string messageBoxCaption = "Accounts Payable";
        #endregion
        #region "Class Initializer"
        /// <summary>
        /// Runs once before the first use of any member, so every path reads as an empty string
        /// rather than null, and expirationDate stays null until an initializer sets it.
        /// </summary>
        static APGlobalVariables()
        {
            dbConnectionString = string.Empty;
            companyId = string.Empty;
            dataPath = string.Empty;
            visualStyle = C1.Win.C1Ribbon.VisualStyle.Office2007Blue;
            programPath = string.Empty;
            reportPath = string.Empty;
            flipFlop = string.Empty;
            expirationDate = null;
            importAPLogPath = string.Empty;
            osVersion = 0;
            coaTemplatePath = string.Empty;

        } //Class Initializer
        #endregion
        #region "class methods"
        public static void setPaths(string company_Id, string db_ConnectionString, string style, string data_Path, string dateExpired)
        {
            companyId = company_Id;
            dbConnectionString = db_ConnectionString;

            // An empty style keeps the current visualStyle; otherwise the text must parse as an
            // integer or int.Parse throws, and codes outside 1 to 7 fall back to Office2007Blue.
            if (style != String.Empty)
                visualStyle = setVisualStyle(int.Parse(style));

            // With no data path given, the value comes from the settings file; if that file is
            // absent, dataPath keeps whatever it held before.
            if (data_Path == string.Empty)
                getDataPath();
            else
                dataPath = data_Path;

            // An empty expiry text leaves expirationDate unchanged, so it stays null unless it was
            // set earlier.
            if (dateExpired != string.Empty)
                expirationDate = Convert.ToDateTime(dateExpired);

            flipFlop = "CA0006";

            // The folders are built from where AP is installed.
            programPath = getProgramPath();
            // When the registry lookup finds nothing, programPath is empty and both folders become
            // root-relative paths such as \ReportLayouts\.
            reportPath = programPath + "\\ReportLayouts\\";
            coaTemplatePath = programPath + "\\COATemplates\\";

        } //setPaths

        public static void setPathsForImportAP(string company_Id, string program_Path, string data_Path, string db_ConnectionString) 
        {
            string sty = "1";

            companyId = company_Id;
            
            programPath = program_Path;                                                            
            dataPath = data_Path;                          

            dbConnectionString = db_ConnectionString;

            // The import path always uses style code 1, which is Office2007Blue; reportPath and
            // coaTemplatePath are not set here and keep their earlier values.
            visualStyle = setVisualStyle(int.Parse(sty));

            // Plain concatenation with no separator, so dataPath must end in one: a dataPath of
            // C:\Data\ and a companyId of 01 give C:\Data\01_AR_Log.txt.
            importAPLogPath = dataPath + companyId + "_AR_Log.txt";

        } //setPathsForImportAP
        /// <summary>
        /// Returns the registry value, or an empty string when Registry.GetValue yields null
        /// because the key or the value is absent.
        /// </summary>
        public static string getProgramPath()
        {
            //locate where AP is installed
            string path = (string)Microsoft.Win32.Registry.GetValue(
                    "HKEY_LOCAL_MACHINE\\SOFTWARE\\Classes\\app.ap\\Shell\\Open\\Command\\",
                    "cmd",
                    null
               );
            if (path != null)
            {
                return path;
            }
            else
            // Probe alternative
            {
                path = (string)Microsoft.Win32.Registry.GetValue(
                    "HKEY_LOCAL_MACHINE\\SOFTWARE\\Classes\\app.ap\\Shell\\Open\\Command\\",
                     "cmd",
                     null
                );
                if (path != null)
                {
                    return path;
                }
                else
                {
                    return string.Empty;
                }
            }

        } //getProgramPath
        public static void getDataPath()
        {
            // A path that starts with a backslash resolves against the root of the current drive,
            // not the program folder.
            string sourceDirectory = "\\system_tools\\AME.backup.meta.config";
            if (File.Exists(sourceDirectory))
            {
                XmlDocument doc = new XmlDocument();
                doc.Load(sourceDirectory);

                XmlNodeList applicationSettingsNodeList = doc.DocumentElement.SelectNodes(@"/userSettings/AME.properties.Settings");


                // Each matching node overwrites dataPath, so the value from the last one is kept.
                foreach (XmlNode node in applicationSettingsNodeList)
                {
                    dataPath = node.SelectSingleNode("setting[@name='DataPath']/value").InnerText;
                }

            } //if exists

        } // getDataPath()


        /// <summary>
        /// Setter for dbConnectionString
        /// </summary>
        /// <param name="db_connectionString"></param>
        public static void setDBConnectionString(string db_connectionString)
        {
            dbConnectionString = db_connectionString;

        } //setDBConnectionString

        /// <summary>
        /// setter for the style
        /// </summary>
        /// <param name="style"></param>
        /// <returns></returns>
        public static C1.Win.C1Ribbon.VisualStyle setVisualStyle(int style)
        {
            // Example: 4 maps to Office2010Blue, while 0 or 9 match no branch and reach the
            // default return below.
            if (style == 1) { return C1.Win.C1Ribbon.VisualStyle.Office2007Blue; }

            else if (style == 2) { return C1.Win.C1Ribbon.VisualStyle.Office2007Silver; }

            else if (style == 3) { return C1.Win.C1Ribbon.VisualStyle.Custom; }

            else if (style == 4) { return C1.Win.C1Ribbon.VisualStyle.Office2010Blue; }

            else if (style == 5) { return C1.Win.C1Ribbon.VisualStyle.Office2010Silver; }

            else if (style == 6) { return C1.Win.C1Ribbon.VisualStyle.Office2007Black; }

            else if (style == 7) { return C1.Win.C1Ribbon.VisualStyle.Office2010Black; }

            return C1.Win.C1Ribbon.VisualStyle.Office2007Blue;

        } //setVisualStyle

        #endregion
    } //class
} //namespace
