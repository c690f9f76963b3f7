/*
 * Builds a one-record cover sheet and shows it in a maximized, modal print preview while the form
 * is being constructed. The record comes ready-made from the second constructor. Otherwise the
 * first constructor reads a saved cover-sheet XML file if one exists, or assembles a record from
 * business and address records plus a report-settings file. The record is wrapped in a single-item
 * list and bound as the recordset of a C1Report loaded from a definition file under reportPath.
 * The report's document is then handed to the preview dialog. Because the preview blocks inside
 * the constructor, construction finishes only after the user closes it.
 */
using C1.C1Report;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Xml;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportCoverSheet : Form
    {
        /// <summary>
        /// 
        /// This is the report path module-level object.
        /// reportPath contains the name of the
        /// directory where the print
        /// reports are stored.
        /// 
        /// </summary>
        /// 

        private string reportPath = VeltaTec.reportPath;

        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// The reportDate argument is formatted as MM/dd/yyyy, which gives a zero-padded month and
        /// day and a four-digit year.
        /// </summary>
        public frmReportCoverSheet(DateTime reportDate)
        {
            InitializeComponent();

            CoverSheetTable coverSheet = null;

            string filePathName = VeltaTec.bankRecPath + " Cover_Sheet.xml";
            if (System.IO.File.Exists(filePathName))
            {
                coverSheet = readFile(filePathName);
                // A saved date is kept unless it is empty or the "0/0/0000" value, in which case
                // the argument's date replaces it.
                if (coverSheet.reportDate == String.Empty || coverSheet.reportDate == "0/0/0000")
                    coverSheet.reportDate = reportDate.ToString("MM/dd/yyyy");
            }
            else
            {
                coverSheet = coverSheetFillInfo();
                coverSheet.coverSheetTitle = "General Ledger";
                coverSheet.reportDate = reportDate.ToString("MM/dd/yyyy");
            }

            printTheReport(coverSheet);
        }

        /// <summary>
        /// 
        /// Fills info form controls in coverSheet and returns it
        /// to the caller.
        /// 
        /// </summary>
        /// 

        private CoverSheetTable coverSheetFillInfo()
        {
            GLController consoleController = new GLController();

            MainBusinessInfoTable businessInformation = consoleController.populateMainBusinessInfo();
            string fileNameReportSettings = VeltaTec.programPath + @"ReportSettings.Xml";

            CoverSheetTable coverSheet = new CoverSheetTable();
            // When no business record is returned, the sheet comes back empty and the caller only
            // adds the title and date.
            if (businessInformation != null)
            {
                coverSheet.companyName = businessInformation.businessName;

                // An idAddressInfo of 0 skips the address lookup, so companyAddress and
                // companyCityStateZip stay unset.
                if (businessInformation.idAddressInfo != 0)
                {
                    MainAddressInfoTable companyAddressInfomation = consoleController.populateMainAddresInfo(businessInformation.idAddressInfo);
                    if (companyAddressInfomation != null)
                    {
                        // update the form with the information the user filled in
                        coverSheet.companyAddress = companyAddressInfomation.address1;
                        // create City, State and Zip
                        coverSheet.companyCityStateZip = companyAddressInfomation.city + ", " +
                                                         companyAddressInfomation.state + " " +
                                                         companyAddressInfomation.zip;
                    }
                }

                // update the form the user data in the ReportSetting.xml
                if (System.IO.File.Exists(fileNameReportSettings))
                {
                    // Only preparedBy is copied from the settings file; the other fields read
                    // there are ignored.
                    CoverSheetTable reportForm = readXmlFile(fileNameReportSettings);
                    coverSheet.preparedBy = reportForm.preparedBy;
                }
            }
            return coverSheet;
        }

        /// <summary>
        /// A caller-built sheet is printed as given, with no date defaulting.
        /// </summary>
        public frmReportCoverSheet(CoverSheetTable coverSheet)
        {
            InitializeComponent();
            printTheReport(coverSheet);
        }

        private CoverSheetTable readXmlFile(string fileName)
        {
            CoverSheetTable coverSheet = new CoverSheetTable();

            string preparedByFirstName = string.Empty;
            string preparedByLastName = string.Empty;

            XmlDocument xmlDoc = new XmlDocument();
            xmlDoc.Load(fileName);
            XmlNodeList nodes = xmlDoc.SelectNodes("forms/coverSheet");
            // If several coverSheet nodes match, the values from the last one win.
            foreach (XmlNode node in nodes)
            {
                preparedByFirstName = node["preparedByFirstName"].InnerText;
                preparedByLastName = node["preparedByLastName"].InnerText;
            }
            // When no node matches, both parts stay empty and preparedBy becomes a single space.
            coverSheet.preparedBy = preparedByFirstName + " " + preparedByLastName;
            return coverSheet;

        }

        private CoverSheetTable readFile(string fileName)
        {
            // Deserialize throws InvalidOperationException if the file's XML does not match the
            // CoverSheetTable layout.
            System.Xml.Serialization.XmlSerializer reader = new System.Xml.Serialization.XmlSerializer(typeof(CoverSheetTable));

            System.IO.FileStream file = new System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read);
            var coverSheetFinancialStatements = (CoverSheetTable)reader.Deserialize(file);
            file.Close();
            return coverSheetFinancialStatements;
        }

        private void printTheReport(CoverSheetTable coverSheet)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            string reportFileName = string.Empty;

            // reportName selects a report by name inside the definition file; it is not a path on
            // disk.
            reportName = "cover_sheet.xml";
            reportFileName = @"Report_Financial_Statements";
            // The definition file is resolved as reportPath followed by
            // "Report_Financial_Statements.xml".
            reportFileXml = reportPath + reportFileName + ".xml";

            createTheReport(reportName, reportFileXml, buildDataForCoverSheetReport(coverSheet));
        }

        private List<CoverSheetTable> buildDataForCoverSheetReport(CoverSheetTable coverSheet)
        {
            List<CoverSheetTable> lstCoverSheet = new List<CoverSheetTable>();
            // The report engine expects a collection, so the single sheet becomes a one-element
            // list and the report renders one record.
            lstCoverSheet.Add(coverSheet);
            return lstCoverSheet;
        }

        private void createTheReport(string reportName, string reportFileXml, List<CoverSheetTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);  // show the report in preview
        }

        private void generateTheReport(string reportName, string reportFileXml, List<CoverSheetTable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog preview = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1Report report = new C1Report();
                // Load must come before the Recordset is assigned, because loading replaces the
                // report's definition and data source.
                report.Load(reportFileXml, reportName);
                report.DataSource.Recordset = reportData;

                // show the form modally in preview
                preview.Document = report.Document;
                preview.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the preview closes, and the using block then disposes
                // the dialog.
                preview.ShowDialog();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The form gets no controls; it serves only as the host that triggers the preview.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Text = "frmReportCoverSheet";
        }
    }
}
