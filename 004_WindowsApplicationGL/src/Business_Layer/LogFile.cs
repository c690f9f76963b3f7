/*
 * Writes timestamped error reports and database-maintenance logs to one text file per company in
 * the application data folder. Each constructor fixes the file path once, and both writers use it
 * to append their lines under a header. When the data folder is missing, nothing is written and no
 * error is raised. errorLogPath returns the same path so callers can find the file.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace WindowsApplication_GL.Business_Layer
{
    class LogFile
    {
        string fileName;

        public LogFile()
        {
            fileName = "";
            // No separator is inserted, so dataPath must already end with one: a dataPath of
            // "Data\" and company id "7" give "Data\7_AppLog.txt".
            fileName = VeltaTec.dataPath + VeltaTec.companyId + "_AppLog.txt";
        }
        public LogFile(string companyId)
        {
            fileName = "";
            fileName = VeltaTec.dataPath + companyId + "_AppLog.txt";
        }

        private string errorHeader()
        {
            string header;

            header = "Exception at: " + DateTime.Now.ToString() + " company: " + VeltaTec.companyId + " ===============";
            string line = "===========================================================";

            // Header and dash rule are joined without a line break, so the log shows them as a
            // single line.
            return header + line;
        }

        private string LogHeaderDatabaseMainteance()
        {
            string header;

            header = "Database Maintenance at: " + DateTime.Now.ToString() + " company: " + VeltaTec.companyId + " ===============";

            return header;
        }

        public void Entry(List<string> maintenanceLogs, bool databaseMaintenance)
        {
            if (Directory.Exists(VeltaTec.dataPath))
            {
                // new StreamWriter(path, true) appends to the file, so each maintenance run keeps
                // the whole log, including earlier error reports for this company.
                StreamWriter stmrError = new StreamWriter(fileName, true);

                stmrError.WriteLine(LogHeaderDatabaseMainteance());

                foreach (string log in maintenanceLogs)
                {
                    stmrError.WriteLine(log);

                }
                stmrError.Close();
            }
        }

        public void entry(List<string> errors)
        {
            if (Directory.Exists(VeltaTec.dataPath))
            {
                StreamWriter stmrError;

                // Either branch adds text after any existing content: the StreamWriter creates the
                // missing file, while AppendText extends one that already exists.
                if (!File.Exists(fileName))
                    stmrError = new StreamWriter(fileName);
                else
                    stmrError = File.AppendText(fileName);

                stmrError.WriteLine(errorHeader());

                foreach (string err in errors)
                {
                    stmrError.WriteLine(err);

                }
                stmrError.Close();
            }
        }

        public string errorLogPath()
        {
            return fileName;
        }
    }
}
