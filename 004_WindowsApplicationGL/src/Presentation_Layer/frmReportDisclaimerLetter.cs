using System;
using System.Collections.Generic;
using System.IO;
using System.Xml;
using System.Xml.Serialization;
using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportDisclaimerLetter : System.Windows.Forms.Form
    {
        GLController glc = new GLController();
        GLSetupTable glSetup = null;
        string reportPath = VeltaTec.reportPath;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Constructor that is conditional if the reconciliation file was created
        /// </summary>
        /// <param name="reportDate"></param>
        public frmReportDisclaimerLetter(DateTime reportDate)
        {
            // InitializeComponent and InitData must run before the letter is handled, because
            // setupDates reads glSetup.
            InitializeComponent();
            InitData();
            DisclaimerLetter dl = disclaimerLetterHandler(reportDate);
            printTheReport(dl);
        }

        /// <summary>
        /// Constructor takes in a disclaimer letter from the DisclaimerLetterEditor form
        /// </summary>
        /// <param name="disclaimerLetter"></param>
        /// <param name="reportDate"></param>
        public frmReportDisclaimerLetter(DisclaimerLetter disclaimerLetter, DateTime reportDate)
        {
            InitializeComponent();
            InitData();
            // A letter passed in from the editor skips the BankRec.xml check and only gets its
            // date placeholders filled.
            disclaimerLetter = disclaimerLetterHandler(disclaimerLetter, reportDate);
            printTheReport(disclaimerLetter);
        }

        /// <summary>
        /// Gets the Year End information
        /// </summary>
        private void InitData()
        {
            // Loads the GL setup once per form. Its businessYearEnd value decides how the month
            // count is calculated.
            glSetup = glc.populateGLSetup();
        }

        /// <summary>
        /// Handles if the BankRec.xml file was created or not.
        /// 
        /// If the file was created, this is the BankRec module flow.
        /// If the file was not created, then this is a stand alone module/process flow.
        /// </summary>
        private DisclaimerLetter disclaimerLetterHandler(DateTime reportDate)
        {
            DisclaimerLetter dl = new DisclaimerLetter();
            string path = VeltaTec.bankRecPath + "/BankRec.xml";
            string path2 = VeltaTec.programPath + "/disclaimerLetter.xml";

            // If BankRec.xml exists, its stored letter is used as is and only the date
            // placeholders are filled. If it does not exist, the letter is built from the business
            // records.
            if (File.Exists(path))
            {
                dl = readFile(path);
                dl = setupDates(dl, reportDate);
            }
            else
            {
                dl = disclaimerLetterFillInfo(reportDate);
            }
            return dl;
        }

        /// <summary>
        /// Fills the disclaimer letter with the business information
        /// </summary>
        /// <returns></returns>
        private DisclaimerLetter disclaimerLetterFillInfo(DateTime reportDate)
        {
            GLController glc = new GLController();
            MainBusinessInfoTable mbit = glc.populateMainBusinessInfo();
            string path = VeltaTec.bankRecPath + "/BankRec.xml";
            string path2 = VeltaTec.programPath + "/disclaimerLetter.xml";
            DisclaimerLetter dl = new DisclaimerLetter();
            DisclaimerLetterTable dlt = new DisclaimerLetterTable();

            // Every field starts as Constants.MINIMA, so any field not overwritten below still has
            // a value when the paragraph is built.
            dlt = setDisclaimerLetterDefaultValues();

            // If there is no business record, the whole letter is built from the defaults, and
            // disclaimerLetter.xml is not read.
            if (mbit != null)
            {
                dlt.companyName = mbit.businessName;
                // An idAddressInfo of 0 means no address is linked, so the address lines keep
                // their defaults.
                if (mbit.idAddressInfo != 0)
                {
                    MainAddressInfoTable mait = glc.populateMainAddresInfo(mbit.idAddressInfo);
                    if (mait != null)
                    {
                        dlt.companyAddress = mait.address1;
                        // Produces "city state,zip" using the SPACE and COMMA constants.
                        dlt.companyStateCityZipCode = mait.city + ApplicationConstants.SPACE + mait.state + ApplicationConstants.COMMA + mait.zip;
                    }
                }

                // disclaimerLetter.xml must exist and be readable here, or Load throws and the
                // letter is not built.
                DisclaimerLetterTable ml = readXmlFile(path2);
                dlt.preparerName = ml.preparerName;
                dlt.preparerTitle = ml.preparerTitle;

            }
            dl.paragraph = buildDisclaimerLetterParagraph(dlt);
            // The paragraph is built first and then passed through setupDates, so any placeholders
            // it contains are replaced just like those in a stored letter.
            dl = setupDates(dl, reportDate);

            return dl;
        }

        private DisclaimerLetter disclaimerLetterHandler(DisclaimerLetter disclaimerLetter, DateTime reportDate)
        {
            string path2 = VeltaTec.programPath + "/disclaimerLetter.xml";
            disclaimerLetter = setupDates(disclaimerLetter, reportDate);
            return disclaimerLetter;
        }

        /// <summary>
        /// Given an integer month, get its corresponding month as a string.
        /// If 1, return January, if 2, return February, etc.
        /// </summary>
        /// <param name="month"></param>
        /// <returns></returns>
        private string GetTheMonthInString(int month)
        {
            string convertedMonth = string.Empty;

            if (month == 1)
                convertedMonth = Strings.STR_JANUARY;
            else if (month == 2)
                convertedMonth = Strings.STR_FEBRAURY;
            else if (month == 3)
                convertedMonth = Strings.STR_MARCH;
            else if (month == 4)
                convertedMonth = Strings.STR_APRIL;
            else if (month == 5)
                convertedMonth = Strings.STR_MAY;
            else if (month == 6)
                convertedMonth = Strings.STR_JUNE;
            else if (month == 7)
                convertedMonth = Strings.STR_JULY;
            else if (month == 8)
                convertedMonth = Strings.STR_AUGUST;
            else if (month == 9)
                convertedMonth = Strings.STR_SEPTEMBER;
            else if (month == 10)
                convertedMonth = Strings.STR_OCTOBER;
            else if (month == 11)
                convertedMonth = Strings.STR_NOVEMBER;
            else if (month == 12)
                convertedMonth = Strings.STR_DECEMBER;

            return convertedMonth;
        }

        /// <summary>
        /// Returns the month as a string given an integer
        /// </summary>
        /// <param name="month"></param>
        /// <returns></returns>
        private string GetMonthString(int month)
        {
            if (month == 1)
                return Strings.STR_JAN;
            else if (month == 2)
                return Strings.STR_FEB;
            else if (month == 3)
                return Strings.STR_MAR;
            else if (month == 4)
                return Strings.STR_APR;
            else if (month == 5)
                return Strings.STR_MAY;
            else if (month == 6)
                return Strings.STR_JUN;
            else if (month == 7)
                return Strings.STR_JUL;
            else if (month == 8)
                return Strings.STR_AUG;
            else if (month == 9)
                return Strings.STR_SEP;
            else if (month == 10)
                return Strings.STR_OCT;
            else if (month == 11)
                return Strings.STR_NOV;
            else if (month == 12)
                return Strings.STR_DEC;
            else
                return string.Empty;
        }

        /// <summary>
        /// Handles creating the month list (calendar list).
        /// </summary>
        /// <returns></returns>
        private List<string> BuildMonthslist()
        {
            List<string> calendarMonths = new List<string>();
            calendarMonths = new List<string>();

            calendarMonths.Add(Strings.STR_JAN);
            calendarMonths.Add(Strings.STR_FEB);
            calendarMonths.Add(Strings.STR_MAR);
            calendarMonths.Add(Strings.STR_APR);
            calendarMonths.Add(Strings.STR_MAY);
            calendarMonths.Add(Strings.STR_JUN);
            calendarMonths.Add(Strings.STR_JUL);
            calendarMonths.Add(Strings.STR_AUG);
            calendarMonths.Add(Strings.STR_SEP);
            calendarMonths.Add(Strings.STR_OCT);
            calendarMonths.Add(Strings.STR_NOV);
            calendarMonths.Add(Strings.STR_DEC);

            return calendarMonths;
        }

        /// <summary>
        /// Gets the number of months between fiscal year and 
        /// the current month
        /// </summary>
        /// <param name="fiscalMonth"></param>
        /// <param name="endMonth"></param>
        /// <returns></returns>
        private int GetNumOfMonthsFiscal(string fiscalMonth, int endMonth)
        {
            // Counts how many months of the fiscal year have passed up to and including endMonth.
            // With a year end of 6 and endMonth 9, Sep sits at index 2, so the result is 3.
            int monthCounter = 0;
            List<string> months = SetUpMonths(fiscalMonth);
            int i = 0;

            // endMonth must be 1 to 12. Otherwise GetMonthString returns an empty string, the loop
            // never finds a match, and months[i] eventually throws ArgumentOutOfRangeException.
            string monthInString = GetMonthString(endMonth);

            while (months[i] != monthInString)
            {
                i++;
                monthCounter++;
            }
            // Adds one so the reporting month itself is counted. A match at index 0 gives 1, not
            // 0.
            monthCounter++;
            return monthCounter;
        }

        /// <summary>
        /// Initializes the fiscal year 
        /// </summary>
        private List<string> SetUpMonths(string yearEnd)
        {
            List<string> months = BuildMonthslist();

            // A business year end equal to this constant is treated as a calendar year, so the
            // months stay January to December and no parsing is done.
            if (yearEnd.Equals(ApplicationConstants.FIRST_MONTH_STRING)) // calendar year
            {
                return months;
            }
            else
            {
                // get the year end as an integer
                int yearEndValue = int.Parse(yearEnd);

                // get collections of month
                List<string> firstPart = months.GetRange(yearEndValue, (months.Count - yearEndValue));
                firstPart.AddRange(months.GetRange(0, yearEndValue));

                return firstPart;
            }
        }

        /// <summary>
        /// Replaces the letter holders in the XML file with the corresponding actual dates
        /// </summary>
        /// <param name="dl"></param>
        /// <param name="rptDate"></param>
        /// <returns></returns>
        private DisclaimerLetter setupDates(DisclaimerLetter dl, DateTime rptDate)
        {

            //  Start - Current date set up //
            if (dl.paragraph.Contains(Constants.LETTER_CURRENT_DATE))
            {
                // The current date always comes from the machine clock, not from rptDate.
                string tempCurrentDate = DateTime.Today.ToString(ApplicationConstants.DATE_FORMAT_MMDDYYYY);
                dl.paragraph = dl.paragraph.Replace(Constants.LETTER_CURRENT_DATE, tempCurrentDate);
            }
            //  End - Current date set up	//

            //  Start - Report date set up	//
            if (dl.paragraph.Contains(Constants.LETTER_REPORT_DATE))
            {
                dl.paragraph = dl.paragraph.Replace(Constants.LETTER_REPORT_DATE, rptDate.ToString(ApplicationConstants.DATE_FORMAT_MMMM_d_yyyy));
            }
            //  End - Report date set up	//

            //  Start - num of months set up	//
            if (dl.paragraph.Contains(Constants.NUM_OF_MONTHS))
            {
                // glSetup is read only on this branch, so InitData must have run before any
                // paragraph that has the month-count placeholder.
                int monthOfTheYearOfReportingMonth = rptDate.Month;
                int numOfMonth = 0;

                // In a calendar year, the number of elapsed months is the month number itself. A
                // March report gives 3.
                if (glSetup.businessYearEnd == ApplicationConstants.FIRST_MONTH_STRING)
                {
                    // get the default value, thatt is, the first month of the calendar year
                    numOfMonth = monthOfTheYearOfReportingMonth;
                }
                else
                {
                    numOfMonth = GetNumOfMonthsFiscal(glSetup.businessYearEnd, monthOfTheYearOfReportingMonth);
                }

                // The month count is written into the letter as a number.
                string numOfMonthString = numOfMonth.ToString();

                dl.paragraph = dl.paragraph.Replace(Constants.NUM_OF_MONTHS, numOfMonthString);
            }
            //  End - num of months     set up	//

            return dl;
        }

        /// <summary>
        /// Builds the paragraph part of the XML file
        /// </summary>
        /// <param name="dlt"></param>
        /// <returns></returns>
        private string buildDisclaimerLetterParagraph(DisclaimerLetterTable dlt)
        {
            string paragraph = dlt.preparerCompanyName + ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.preparerCompanyAddress + ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.preparerCompanyCityStateZipCode + ApplicationConstants.NEWLINE;
            paragraph += ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.companyName + ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.companyAddress + ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.companyStateCityZipCode + ApplicationConstants.NEWLINE;
            paragraph += ApplicationConstants.NEWLINE;
            paragraph += ApplicationConstants.NEWLINE;
            // The line after Constants.DEAR uses the currenDate field, which at this point holds
            // whatever setDisclaimerLetterDefaultValues put there.
            paragraph = paragraph + Constants.DEAR + ApplicationConstants.SPACE + dlt.currenDate + ApplicationConstants.NEWLINE;

            paragraph += ApplicationConstants.NEWLINE;

            paragraph = paragraph + Constants.DEAR_SENTENCE_2 + dlt.companyName + Constants.COLON + ApplicationConstants.NEWLINE;

            paragraph += ApplicationConstants.NEWLINE;

            // This sentence takes the report date and month count as they stand in dlt. Later date
            // filling happens only through the placeholders in setupDates.
            paragraph = paragraph + Strings.STR_WE_HAVE_NOT_BEEN_ENGAGED +
                        dlt.companyName + Constants.PERIOD_ENDING +
                        ApplicationConstants.SPACE +
                        dlt.reportDate + Constants.COMMA + dlt.numOfMonths + Constants.CLOSE_THE_ACCOUNTS;
            paragraph += ApplicationConstants.NEWLINE;
            paragraph += Constants.TEXT_LETTER_4_BASED_ON_REPORT_FROM;
            paragraph += ApplicationConstants.NEWLINE;
            paragraph += Constants.TEXT_LETTER_4_YOUR_MINIMA;
            paragraph += ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.preparerName + ApplicationConstants.NEWLINE;
            paragraph = paragraph + dlt.preparerTitle + ApplicationConstants.NEWLINE;

            return paragraph;
        }

        /// <summary>
        /// Initializes the letter
        /// </summary>
        /// <returns></returns>
        private DisclaimerLetterTable setDisclaimerLetterDefaultValues()
        {
            DisclaimerLetterTable disclaimerLetterTableTmp = new DisclaimerLetterTable();
            disclaimerLetterTableTmp.preparerCompanyName = Constants.MINIMA;
            disclaimerLetterTableTmp.preparerCompanyAddress = Constants.MINIMA;
            disclaimerLetterTableTmp.preparerCompanyCityStateZipCode = Constants.MINIMA;
            disclaimerLetterTableTmp.companyName = Constants.MINIMA;
            disclaimerLetterTableTmp.companyAddress = Constants.MINIMA;
            disclaimerLetterTableTmp.companyStateCityZipCode = Constants.MINIMA;
            disclaimerLetterTableTmp.reportDate = Constants.MINIMA;
            disclaimerLetterTableTmp.currenDate = Constants.MINIMA;
            disclaimerLetterTableTmp.numOfMonths = Constants.MINIMA;
            disclaimerLetterTableTmp.preparerName = Constants.MINIMA;
            disclaimerLetterTableTmp.preparerTitle = Constants.MINIMA;

            return disclaimerLetterTableTmp;
        }

        /// <summary>
        /// Parses the XML file
        /// </summary>
        /// <param name="fileName">file path</param>
        /// <returns></returns>
        private DisclaimerLetterTable readXmlFile(string fileName)
        {
            DisclaimerLetterTable disclaimerLetterTable = new DisclaimerLetterTable();

            XmlDocument xmlDocument = new XmlDocument();
            // With no resolver, Load does not fetch external DTDs or entities that the file refers
            // to.
            xmlDocument.XmlResolver = null;
            xmlDocument.Load(fileName);

            // Only a root element named disclaimerLetter matches. If there is none, the returned
            // table keeps null preparer fields.
            XmlNodeList nodeList = xmlDocument.SelectNodes("disclaimerLetter");

            foreach (XmlNode node in nodeList)
            {
                // If the element lacks either child, the indexer returns null and InnerText throws
                // NullReferenceException. If several elements match, the last one wins.
                disclaimerLetterTable.preparerName = node[Constants.PREPARERNAME].InnerText;
                disclaimerLetterTable.preparerTitle = node[Constants.PREPARERTITLE].InnerText;
            }
            return disclaimerLetterTable;
        }

        /// <summary>
        /// Reads an XML file and deserializes it into a disclaimer letter.
        /// </summary>
        /// <param name="fileName"></param>
        private DisclaimerLetter readFile(string fileName)
        {
            // BankRec.xml must deserialize as a DisclaimerLetter, or Deserialize throws
            // InvalidOperationException.
            XmlSerializer serializer = new XmlSerializer(typeof(DisclaimerLetter));
            FileStream readStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            DisclaimerLetter disclaimerLetter = (DisclaimerLetter)serializer.Deserialize(readStream);
            readStream.Close();
            return disclaimerLetter;
        }

        /// <summary>
        /// Handles printing the report
        /// </summary>
        /// <param name="disclaimerLetter"></param>
        private void printTheReport(DisclaimerLetter disclaimerLetter)
        {
            string filePath = string.Empty;
            string printPath = string.Empty;
            string reportFile = string.Empty;

            filePath = Constants.REPORT_ADDRESS_FOR_DISCLAIMER_POST_RECONCILIATION;
            reportFile = Constants.REPORT_FILE_FOR_OVERVIEW;

            // The report definition file is reportPath + REPORT_FILE_FOR_OVERVIEW + XML_EXT. The
            // definition name inside that file comes from
            // REPORT_ADDRESS_FOR_DISCLAIMER_POST_RECONCILIATION.
            printPath = reportPath
                        + reportFile
                        + Constants.XML_EXT;

            createTheReport(filePath, printPath, buildDataForCoverSheetReport(disclaimerLetter));
        }

        private void createTheReport(string reportName, string reportFileXml, List<DisclaimerLetter> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Returns a recordset for the overview report
        /// </summary>
        /// <param name="disclaimerLetter"></param>
        /// <returns></returns>
        private List<DisclaimerLetter> buildDataForCoverSheetReport(DisclaimerLetter disclaimerLetter)
        {
            // The report's recordset is a one-item list, so exactly one letter is rendered.
            List<DisclaimerLetter> letters = new List<DisclaimerLetter>();
            letters.Add(disclaimerLetter);
            return letters;
        }

        /// <summary>
        /// Generates the report
        /// </summary>
        /// <param name="reportName"></param>
        /// <param name="reportFileXml"></param>
        /// <param name="reportData"></param>
        private void generateTheReport(string reportName, string reportFileXml, List<DisclaimerLetter> reportData)
        {
            // The using block disposes the preview dialog after it closes.
            using (CoolPrintPreviewDialog f = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1r = new global::C1.C1Report.C1Report();
                // Load takes the definition file first and then the report name inside it, the
                // reverse of this method's parameter order.
                c1r.Load(reportFileXml, reportName);

                c1r.DataSource.Recordset = reportData;

                f.Document = c1r.Document;
                f.WindowState = System.Windows.Forms.FormWindowState.Maximized;
                // ShowDialog blocks until the preview is closed. Because both constructors call
                // this, building the form does not return until then.
                f.ShowDialog();
            }
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing"></param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// This method is required for Windows Forms designer support.
        /// Do not modify the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportDisclaimerLetter";
        }
    }
}
