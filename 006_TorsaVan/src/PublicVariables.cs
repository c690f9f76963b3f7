using System.IO;

namespace TorsaVan
{
    /// <summary>
    /// Paths of one run: the data folder (registry DataPath, else the ini file in the program
    /// folder), each company's folder under it and the company database in that folder.
    /// </summary>
    class PublicVariables
    {
        public const string FORM_TYP_1099C = "1099-C";

        /// <summary>
        /// Key of the text encryption of TINs and SSNs, the one the 1099 program saves them with.
        /// </summary>
        public string flipFlop = "Bayview Call Center (DORVOLIO)";

        private string m_companyId = "";

        public PublicVariables()
        {
        }

        public PublicVariables(string cmpId)
        {
            m_companyId = cmpId;
        }

        /// <summary>
        /// The data folder, ending with a backslash. The registry value wins; without it the
        /// DataPath of the ini file in the program folder (registry Origin) is used.
        /// </summary>
        public string GetDataPath()
        {
            WinRegistry registry = new WinRegistry();
            string dataPath = "";
            registry.readRegistry(ref dataPath);
            if (dataPath == "")
            {
                string progPath = "";
                registry.readRegistryProg(ref progPath);
                if (!string.IsNullOrEmpty(progPath))
                    dataPath = registry.readDataPath(progPath);
            }
            if (dataPath != "" && !dataPath.EndsWith("\\") && !dataPath.EndsWith("/"))
                dataPath = dataPath + "\\";
            return dataPath;
        }

        public string GetCompanyPath()
        {
            return GetDataPath() + m_companyId + "\\";
        }

        /// <summary>
        /// Connection string of the company database, or "" when the company has none.
        /// </summary>
        public string GetPath()
        {
            string database = GetCompanyPath() + "MyDatabase.sdf";
            if (m_companyId == "" || !File.Exists(database))
                return "";
            return "Data Source=" + database;
        }

        /// <summary>
        /// Folder of the preparer files (W2EFOutput.xml, Descartes1099EFOutput.xml).
        /// </summary>
        public string GetPreparerPath()
        {
            return GetDataPath();
        }

        /// <summary>
        /// Folder where the PIN request and its archive are written.
        /// </summary>
        public string GetEfileLogPath1()
        {
            string path = GetDataPath() + "EFileLog\\";
            Directory.CreateDirectory(path);
            return path;
        }
    }
}
