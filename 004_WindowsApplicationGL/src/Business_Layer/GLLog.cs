/*
 * Appends timestamped text lines to a log file whose path is copied from a shared static setting
 * when the logger is built.
 */
using System;
using System.IO;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    class GLLog
    {
        private string glFileName;

        public GLLog()
        {
            glFileName = string.Empty;
            glFileName = VeltaTec.glLogPath;
        }

        public void writeLog(string errorLog)
        {
            StreamWriter log;
            // The StreamWriter constructor creates a missing file, while an existing file is
            // opened for appending, so its earlier lines are kept.
            if (!File.Exists(glFileName))
            {
                log = new StreamWriter(glFileName);
            }
            else
            {
                try
                {
                    log = File.AppendText(glFileName);
                }
                catch (Exception ex)
                {
                    throw ex;
                }
            }
            // For example, "Save failed" is written as "Save failed - " followed by the current
            // local time.
            errorLog = errorLog + " - " + DateTime.Now.ToString();
            // Write to the file:
           
            log.WriteLine(errorLog);

            // Close the stream:
            log.Close();
        }
    }
}
