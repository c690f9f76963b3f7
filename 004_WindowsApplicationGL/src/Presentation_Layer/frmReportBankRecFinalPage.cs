/*
 * Builds and outputs a bank reconciliation final-page report from a list of ReportBankRecTable
 * rows. The data-taking constructors do all the work while the form is being built. initData loads
 * the GL setup and business info through GLController and stores the output choice. printTheReport
 * then stamps shared header values onto every row and hands the list to a C1Report layout loaded
 * from XML. initData must run before the build step, because the build reads glSetUp and
 * mainBusinessTable without checking them.
 */
using System;
using System.Collections.Generic;
using WindowsApplication_GL.Business_Layer;
using System.Windows.Forms;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportBankRecFinalPage : Form
    {
        private string reportPath;
        private MainBusinessInfoTable mainBusinessTable;
        private GLSetupTable glSetUp;
        private GLController glController;
        /// <summary>
        /// An empty value opens a maximized preview, "Print Action" sends the report to the
        /// printer, and any other value is used as the path of a PDF file.
        /// </summary>
        private string printAction;
        /// <summary>
        /// Optional user overrides for the header, applied only when their changedValues flag is
        /// true.
        /// </summary>
        private GLCustomReportInfo customerReportInfo;
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Leaves the form uninitialised. No report is built or shown.
        /// </summary>
        public frmReportBankRecFinalPage()
        {
            reportPath = VeltaTec.reportPath;
            mainBusinessTable = null;
            glSetUp = null;
            glController = null;
            printAction = string.Empty;
            customerReportInfo = null;
            components = null;
            InitializeComponent();
        }

        public frmReportBankRecFinalPage(List<ReportBankRecTable> bankRecEntries, string fileName)
        {
            reportPath = VeltaTec.reportPath;
            mainBusinessTable = null;
            glSetUp = null;
            glController = null;
            printAction = string.Empty;
            customerReportInfo = null;
            components = null;
            InitializeComponent();
            initData(fileName);
            printTheReport(bankRecEntries);
        }

        /// <summary>
        /// reportInfo is stored before the build so that its overrides can replace the setup values
        /// in the header.
        /// </summary>
        public frmReportBankRecFinalPage(List<ReportBankRecTable> bankRecEntries, string fileName, GLCustomReportInfo reportInfo)
        {
            reportPath = VeltaTec.reportPath;
            mainBusinessTable = null;
            glSetUp = null;
            glController = null;
            printAction = string.Empty;
            customerReportInfo = null;
            components = null;
            customerReportInfo = reportInfo;
            InitializeComponent();
            initData(fileName);
            printTheReport(bankRecEntries);
        }

        public void initData(string fileName)
        {
            printAction = fileName;
            glController = new GLController();
            glSetUp = glController.populateGLSetup();
            mainBusinessTable = glController.populateMainBusinessInfo();
        }

        private void printTheReport(List<ReportBankRecTable> bankRecEntries)
        {
            string reportName = "GL_BankRecFinalPage";
            string reportFileXml = string.Empty;
            string xx = string.Empty;
            xx = @"ReportFormBRASB.xml";
            // The path is reportPath + "ReportFormBRASB.xml" + "/GL_BankRecFinalPage.xml", so
            // reportPath must already end with a separator for the folder name to join.
            reportFileXml = reportPath + xx + @"/GL_BankRecFinalPage.xml";

            // The list is built and then passed on in one step. createTheReport skips output only
            // if it receives null.
            createTheReport(reportName, reportFileXml, buildDataForBankRecFinalPage(bankRecEntries));
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportBankRecTable> dataForReports)
        {
            if (dataForReports == null) return;
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportBankRecTable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog printPrvDlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
                // Loads the named report definition from the XML file. The prepared list then
                // becomes its record source.
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;

                // The three branches match the meanings set out on printAction.
                if (printAction == string.Empty)
                {
                    printPrvDlg.Document = report1.Document;
                    printPrvDlg.WindowState = FormWindowState.Maximized;
                    printPrvDlg.ShowDialog();
                }
                else if (printAction == "Print Action")
                {
                    report1.Print();
                }
                else
                {
                    report1.RenderToFile(printAction, C1.C1Report.FileFormatEnum.PDF);
                }
            }
        }

        private string getCompanyName()
        {
            // Produces, for example, "Name - 12 -" from the business name and ID. With no business
            // info loaded, every row gets an empty company name.
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + @" - " + mainBusinessTable.businessID + @" -";
            else
                return string.Empty;
        }

        private List<ReportBankRecTable> buildDataForBankRecFinalPage(List<ReportBankRecTable> bankRecEntries)
        {
            string reportName = @"Final Page";
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + @"  " + DateTime.Now.ToLongTimeString();

            // Overrides take effect only when both the info object exists and its changedValues
            // flag is set. Otherwise the setup values and the current date and time are used.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues == true)
                {
                    reportName = @"Final Page [User Mod]";
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateAndTime = customerReportInfo.dateAndTime;
                }
            }

            // Mutates the caller's list in place and returns that same instance. An empty list is
            // never indexed and comes back empty.
            for (int i = 0; i < bankRecEntries.Count; i++)
            {
                bankRecEntries[i].businessName = getCompanyName();
                bankRecEntries[i].reportName = reportName;
                bankRecEntries[i].preparedBy = preparedBy;
                bankRecEntries[i].closingStatement = closingStatement;
                bankRecEntries[i].dateAndTime = dateAndTime;
                // Every row takes the account number and reconciliation date of the first row, so
                // the header stays the same across all rows.
                bankRecEntries[i].accountNumber = bankRecEntries[0].accountNumber;
                bankRecEntries[i].bankRecDate = bankRecEntries[0].bankRecDate;
            }

            return bankRecEntries;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Text = "frmReportBankRecFinalPage";
        }
    }
}
