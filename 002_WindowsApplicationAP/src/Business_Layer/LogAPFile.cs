/*
 * Writes a list of error messages to a per-company log file in the data folder, under a header
 * that carries the current time and company id, and reports that file's path.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace WindowsApplication_AP.Business_Layer
{
    internal class LogAPFile
    {
        string fileName;

        public LogAPFile()
        {
            fileName = string.Empty;
            // Plain concatenation adds no separator, so any separator needed must already be part
            // of dataPath.
            fileName = APGlobalVariables.dataPath + APGlobalVariables.companyId + APSR.Files.ERROR_LOG_FILENAME;

        }

        private string ErrorHeader()
        {
            string header = APSR.Files.ERROR_LOG_FILE_CREATED_ON + DateTime.Now.ToString() + APSR.Files.ERROR_LOG_FILE_ID + APGlobalVariables.companyId + APSR.Files.ERROR_LOG_FILE_HOURS;
            string hyphenLine = APSR.Files.ERROR_LOG_FILE_DASHES;
            return header + hyphenLine;
        }

        public void Entry(List<string> errors)
        {
            // If the data folder is missing, the method writes nothing and raises no error.
            if (Directory.Exists(APGlobalVariables.dataPath))
            {
                // This StreamWriter overload overwrites an existing file, so each call replaces
                // the previous log rather than appending to it.
                StreamWriter Log = new StreamWriter(fileName);
                Log.WriteLine(ErrorHeader());
                foreach (string error in errors)
                {                   
                    Log.WriteLine(error);
                }
                Log.Close();
            }
        }

        public string ErrorLogPath()
        {
            return fileName;
        }
    }
}
