/*
 * Loads custom general ledger report descriptions from an XML file and checks dates against stored
 * limits. GetGLCustomReportXmlInfo calls GetGLReportXmlInfoEntries, which builds the file path and
 * has ReadGLReportsXmlFile deserialize the file. The resulting list is kept in a field, so a later
 * call made while the file is missing returns the earlier list. The year checks compare a year
 * with the expiration date or with today. yearEndClose first makes sure a year-end close row
 * exists, then rejects dates in a later year, telling the user why in a message box.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Windows.Forms;
using System.IO;
using System.Xml.Serialization;
using System.Xml;

using WindowsApplication_GL.Properties;
using WindowsApplication_GL;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Business_Layer
{
    public class AlneRel
    {
        private string glCustomReportsXmlFile;

        private List<GLCustomReportInfo> glCustomReportInfoEntries;
        /// <summary>
        /// queries the xml file based on the index of report and returns the found result
        /// </summary>
        /// <param name="indexReport"></param>
        /// <returns></returns>
        public GLCustomReportInfo GetGLCustomReportXmlInfo(int indexReport)
        { 
            // Stays null when the list is null or no entry has the requested index, so callers
            // must handle a null result.
            GLCustomReportInfo info = null;
            List<GLCustomReportInfo> localGLReportInfoEntries ;
            
            //call function to read xml file and place it in a list
            localGLReportInfoEntries = GetGLReportXmlInfoEntries();
            
            //find the entry with the given report index
            if (localGLReportInfoEntries != null)
            {
                // Find returns the first match in file order, so if two entries share an index the
                // later one is never returned.
                info = localGLReportInfoEntries.Find(i => i.reportIndex == indexReport);
                if (info != null)
                {
                    return info;
                }
            }
           
            return info; 
        }
        /// <summary>
        /// reads the entire xml gl custom reports file and places it on a list
        /// </summary>
        /// <returns></returns>
        public List<GLCustomReportInfo> GetGLReportXmlInfoEntries()
        {
            //read the xml file
            glCustomReportsXmlFile = VeltaTec.bankRecPath + Constants.GL_CUSTOM_REPORTS_XML_FILENAME;
            // When the file is missing the field is left as it was: null before any successful
            // read, otherwise the list from the last read.
            if (File.Exists(glCustomReportsXmlFile))
            {
                glCustomReportInfoEntries = ReadGLReportsXmlFile(glCustomReportsXmlFile);
            }

            //return the list
            return glCustomReportInfoEntries; 
        }
        /// <summary>
        /// reads the designated xml filename and places it on a list
        /// </summary>
        /// <param name="fileName"></param>
        /// <returns></returns>
        public List<GLCustomReportInfo> ReadGLReportsXmlFile(string fileName)
        {
            XmlSerializer deserializer = new XmlSerializer(typeof(List<GLCustomReportInfo>));
            // The stream is opened before the try, so a missing or locked file throws here and
            // nothing needs closing; after this point the finally block closes it even if
            // deserialization throws.
            FileStream readFileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);

            List<GLCustomReportInfo> result;
            try
            {
                // DTDs are ignored and no resolver is set, so the reader does not fetch anything
                // the document refers to outside itself.
                XmlReaderSettings settings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Ignore, XmlResolver = null };
                using (XmlReader reader = XmlReader.Create(readFileStream, settings))
                {
                    // The root element must match the XmlSerializer shape for a List of
                    // GLCustomReportInfo, ArrayOfGLCustomReportInfo by default; otherwise
                    // Deserialize throws InvalidOperationException, which reaches the caller.
                    result = (List<GLCustomReportInfo>)deserializer.Deserialize(reader);
                }
            }
            finally
            {
                readFileStream.Close();
            }
            return result;
        }

        /// <summary>
        /// Starts with an empty path and no list; the list is filled only when the XML file is
        /// first read.
        /// </summary>
        public AlneRel()
        {
            glCustomReportsXmlFile = String.Empty;
            glCustomReportInfoEntries = null;
        }

        /// <summary>
        /// True only for a year strictly after the expiration year; with expiration 2025-06-30,
        /// 2025 gives false and 2026 gives true. expirationDate must have a value, or reading
        /// .Value throws.
        /// </summary>
        public bool checkExpirationDate(int currentYearEntered)
        {
            if (currentYearEntered > VeltaTec.expirationDate.Value.Year)
            {
                return true;
            }
            return false;

        }

        /// <summary>
        /// True only for a year strictly before the current calendar year; the current year itself
        /// gives false.
        /// </summary>
        public bool isDateBefore(int currentYearEntered)
        {
            if (currentYearEntered < DateTime.Today.Year)
                return true;
            else return false;
        }

        public bool yearEndClose(DateTime userDateTime)
        {
            GLController glServices = new GLController();
            GLYearEndCloseTable gl = glServices.populateGLYearEndClose();
            string glPeriod = string.Empty, ye;
            int gl_fiscal;

            // With no stored row, one is saved for December 31 of the current year and then read
            // back, so gl reflects the stored row.
            if (gl == null)
            {
                GLYearEndCloseTable glYe = new GLYearEndCloseTable()
                {
                    date = new DateTime(DateTime.Today.Year, 12,
                    DateTime.DaysInMonth(DateTime.Today.Year, 12))
                };

                glServices.saveGLYearEndClose(glYe);
                gl = glServices.populateGLYearEndClose();
            }
            glPeriod = string.Empty;
            ye = glServices.getYearEndFromGLSetupTable();
            gl_fiscal = 0;
          
            // An empty year-end setting counts as month 12; any other value must parse as an
            // integer or int.Parse throws.
            if (ye == string.Empty)
                gl_fiscal = 12; else
                gl_fiscal = int.Parse(ye);

            if (gl_fiscal == 12) 
                glPeriod = "Calendar Year"; else 
                glPeriod = "Fiscal Year";

            // Both periods run the same check and differ only in the message text. With a stored
            // date of 2024-12-31, a date of 2025-01-05 shows the message and returns false, while
            // 2024-06-01 falls through to true.
            if (glPeriod == "Calendar Year")
            {
                if (userDateTime.Year > gl.date.Value.Year)
                {
                    MessageBox.Show("The date you selected: " + userDateTime.ToShortDateString() + "\r\n\r\n" +
                               "The General Ledger settings is " + glPeriod +
                               ", only year " + gl.date.Value.ToShortDateString() + " will remain editable.",
                                "General Ledger Payment with Confirmation Editor",
                                 MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk);
                    return false;
                }
            }
            else if (glPeriod == "Fiscal Year")
            {
                if (userDateTime.Year > gl.date.Value.Year)
                {
                    MessageBox.Show("The date you selected: " + userDateTime.ToShortDateString() + "\r\n\r\n" +
                               "The General Ledger settings is " + glPeriod +
                               ", only year " + gl.date.Value.ToShortDateString() + " will remain editable.",
                                "General Ledger Payment with Confirmation Editor",
                                 MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk);
                    return false;
                }
            }
            // Reached when the selected year is not after the stored year-end year.
            return true;
        }
    }
}
