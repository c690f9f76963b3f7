using System;
using System.IO;

namespace TorsaVan
{
    /// <summary>
    /// Reads "key=value" lines under "[section]" headers of an ini file.
    /// </summary>
    class iniFile
    {
        private string m_path;

        public iniFile(string path)
        {
            m_path = path;
        }

        /// <summary>
        /// The value of key in section, "" when the file, section or key is missing.
        /// </summary>
        public string IniReadValue(string section, string key)
        {
            if (!File.Exists(m_path))
                return "";
            bool inSection = false;
            foreach (string raw in File.ReadAllLines(m_path))
            {
                string line = raw.Trim();
                if (line.StartsWith("[") && line.EndsWith("]"))
                {
                    inSection = string.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase);
                    continue;
                }
                int equals = line.IndexOf('=');
                if (inSection && equals > 0 && string.Equals(line.Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase))
                    return line.Substring(equals + 1).Trim();
            }
            return "";
        }
    }
}
