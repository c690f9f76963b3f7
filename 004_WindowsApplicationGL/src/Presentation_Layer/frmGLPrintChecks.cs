/*
 * Prints a batch of checks from a list of check rows. The list constructor loads the GL setup and
 * then hands the list to printTheReport, which turns the first row's checkFormat into a C1Report
 * XML layout name. createTheReport passes the rows to GenerateTheReport, which binds them as the
 * recordset, applies a top margin from a per-company printer settings file, stamps the main
 * signature image into the detail section, and then either previews or prints. The form's fields
 * carry state between these calls: the report folder, the signature id chosen by printTheReport
 * and the setup flags read at print time.
 */
using System;
using System.Reflection;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using System.Xml.Serialization;
using C1.C1Report;
using CoolPrintPreview;
using System.Diagnostics;
using System.Data;
using WindowsApplication_GL.Business_Layer;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLPrintChecks : Form
    {
        /// <summary>
        /// Folder that holds the report layout files; layout names are appended to it directly, so
        /// it needs its own trailing separator.
        /// </summary>
        private string            reportPath;
        /// <summary>
        /// Id of the signature image to stamp on the checks; 0 means no signature, and
        /// printTheReport only replaces it with a non-zero id from the first row.
        /// </summary>
        private long            idMainSignature;
        /// <summary>
        /// GL setup whose previewChecksOnTheScreen flag picks preview or direct printing; it stays
        /// null until the list constructor loads it.
        /// </summary>
        private GLSetupTable      glSetup;
        /// <summary>
        /// Sets up the form without printing anything; glSetup stays null here, so only the list
        /// constructor prepares the state the print path reads.
        /// </summary>
        public frmGLPrintChecks()
        {
            InitializeComponent();
            reportPath   = VeltaTec.reportPath;
            idMainSignature = 0;
            glSetup = null;
        }
        /// <summary>
        /// Builds the form and prints the given checks at once, before the caller ever shows the
        /// form.
        /// </summary>
        public frmGLPrintChecks(List<GLPrintChecksTable> printChecks)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;

            idMainSignature = 0;

            glSetup = null;

            GLController glController = new GLController();
            // The setup has to be loaded before printTheReport, because GenerateTheReport reads
            // glSetup.previewChecksOnTheScreen at the end of the print run.
            glSetup = glController.populateGLSetup();

            printTheReport(printChecks);
        }
        /// <summary>
        /// Chooses the layout from the first row only, so the whole batch prints in one format with
        /// one signature; the list must hold at least one row. Formats 0 and 4 take a RAW layout
        /// when VeltaTec.osVersion is 11; formats 1, 5, 2, 6, 3, 7, 9, 11, 10 and 12 each map to
        /// one fixed file. Any other format value prints nothing. For example, format 6 loads
        /// PRINTCHECKSQS2VL.xml from reportPath.
        /// </summary>
        private void printTheReport(List<GLPrintChecksTable> printChecks)
        {
            string reportName           = string.Empty;
            string reportFileXml        = string.Empty;
            if (printChecks[0].checkFormat == 0)
            {
                if (VeltaTec.osVersion == 11)
                {
                    reportName = "PRINTCHECKSLASERAW.xml";
                }
                else
                {
                    reportName = "PRINTCHECKSLASER.xml";
                }
                // The layout name serves twice: as part of the file path and as the report name
                // looked up inside that file.
                reportFileXml = reportPath + reportName + "";
                // A row with signature id 0 leaves the field at its earlier value, which is 0
                // unless it was set before.
                if(printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature ;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 4)
            {
                if (VeltaTec.osVersion == 11)
                {
                    reportName = "PRINTCHECKSVERTLASERRAW.xml";
                }
                else
                {
                    reportName = "PRINTCHECKSVERTLASER.xml";
                }
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 1)
            {
                reportName = "PRINTCHECKSNOSTUB.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 5)
            {
                reportName = "PRINTCHECKSNOSTUBVL.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 2)
            {
                reportName = "PRINTCHECKSQS2.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 6)
            {
                reportName = "PRINTCHECKSQS2VL.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 3)
            {
                reportName = "PRINTCHECKSQS3.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 7)
            {
                reportName = "PRINTCHECKSQS3VL.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 9)
            {
                reportName = "PRINTCHECKSQS5.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 11)
            {
                reportName = "PRINTCHECKSQS5VL.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 10)
            {
                reportName = "PRINTCHECKSQS9.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
            else if (printChecks[0].checkFormat == 12)
            {
                reportName = "PRINTCHECKSQS9VL.xml";
                reportFileXml = reportPath + reportName + "";
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;
                createTheReport(reportName, reportFileXml, builDataForGLPrintChecks(printChecks));
                return;
            }
        }
        /// <summary>
        /// Loads CheckInformation.xml from the company's data folder, if the file exists, and
        /// visits only those CheckRow elements whose strCheck child text equals "strCheck", reading
        /// their strValue and hHeight values.
        /// </summary>
        private void GetAdjustCheckInformation()
        {
            string strCheck = "";

            string fileName = VeltaTec.dataPath + VeltaTec.companyId + "/CheckInformation.xml";
            strCheck = "strCheck";
            if (File.Exists(fileName))
            {
                XDocument appConfig = XDocument.Load(fileName);
                IEnumerable<XElement> cl = appConfig.Descendants("CheckRow").Where(c => c.Element("strCheck").Value == strCheck);

                foreach (XElement p in cl)
                {
                    string v = p.Element("strValue").Value;
                    string h = p.Element("hHeight").Value;
                }
            }
        }
        /// <summary>
        /// Returns the same list object it was given, so the report binds to the caller's rows
        /// directly.
        /// </summary>
        private List<GLPrintChecksTable> builDataForGLPrintChecks(List<GLPrintChecksTable> checks)
        {
            return checks;
        }
        /// <summary>
        /// Sends the print run to GenerateTheReport, the variant that applies printer margins and
        /// null-checks the signature.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> checks)
        {
            GenerateTheReport(reportName, reportFileXml, checks);
        }
        /// <summary>
        /// Loads the layout, binds the rows and, when idMainSignature is non-zero, puts the
        /// looked-up signature image into the pSignatureImage field of the detail section, then
        /// previews or prints according to glSetup.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> reportData)
        {
            using (CoolPrintPreviewDialog previewDlg = new CoolPrintPreviewDialog())
            {
                C1Report theReport = new C1Report();
                theReport.Load(reportFileXml, reportName);
                theReport.DataSource.Recordset = reportData;
                //generate the Main Signature
                if (idMainSignature != 0)
                {
                    GLController glController = new GLController();
                    MainSignatureTable mainSignature = glController.populateSignatures(idMainSignature);

                    Section contentsection = theReport.Sections[SectionTypeEnum.Detail];

                    FieldCollection fields = contentsection.Fields;
                    
                    Field picturefield = contentsection.Fields["pSignatureImage"];
                    picturefield.Picture = mainSignature.signatureImage;
                }
                if (glSetup.previewChecksOnTheScreen)
                {
                    previewDlg.Document = theReport.Document;
                    previewDlg.WindowState = FormWindowState.Maximized;
                    previewDlg.ShowDialog(this);
                    previewDlg.Document = theReport.Document;
                }
                else
                {
                    theReport.Print();
                }
            }
        }
        /// <summary>
        /// Returns null when the company has no GLPrinterSettings.xml; callers treat null as
        /// meaning the report keeps its own margins.
        /// </summary>
        private GLPrinterSettings ReadGLPrinterSettings()
        {
            GLPrinterSettings printerSettings = null;
            string fileName = VeltaTec.dataPath + VeltaTec.companyId + "/GLPrinterSettings.xml";
            if (File.Exists(fileName))
            {
                printerSettings = new GLPrinterSettings();
                XmlSerializer reader = new XmlSerializer(typeof(GLPrinterSettings));
                // The file is opened read-only with shared read, so other readers of the settings
                // file are not blocked.
                FileStream file = new FileStream(fileName,
                                                FileMode.Open,
                                                FileAccess.Read, FileShare.Read);
                printerSettings = (GLPrinterSettings)reader.Deserialize(file);
                file.Close();
            }
            return printerSettings;
        }
        /// <summary>
        /// Main print path: loads the layout, binds the rows, applies the saved top margin, adds
        /// the signature, then previews or prints. The signature is added only for a positive id
        /// that resolves to a signature row.
        /// </summary>
        private void GenerateTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> reportData)
        {
            bool setPrinterMargins = false;
            GLPrinterSettings   printerSettings = null;
            using (CoolPrintPreviewDialog previewDlg = new CoolPrintPreviewDialog())
            {
                C1Report theReport = new C1Report();
                theReport.Load(reportFileXml, reportName);
                theReport.DataSource.Recordset = reportData;

                // The page setup dialog is never shown; it is used only to reach the report
                // document's page settings.
                PageSetupDialog     pageSetupDialog = new PageSetupDialog();
                printerSettings = ReadGLPrinterSettings();

                if (printerSettings != null)
                {
                    setPrinterMargins = true;
                    // Setting Document makes the dialog's PageSettings the document's
                    // DefaultPageSettings, so the next line changes the top margin of the report
                    // document itself, in hundredths of an inch.
                    pageSetupDialog.Document = theReport.Document;
                    pageSetupDialog.PageSettings.Margins.Top = printerSettings.topMargin;
                }

                // generate the Main Signature
                if (this.idMainSignature > 0)
                {
                    GLController glController = new GLController();
                    MainSignatureTable mainSignature = glController.populateSignatures(idMainSignature);
                    if (mainSignature != null)
                    {
                        // The layout must contain a field named pSignatureImage in its detail
                        // section to receive the image.
                        Section contentsection = theReport.Sections[SectionTypeEnum.Detail];

                        FieldCollection fields = contentsection.Fields;

                        Field picturefield = contentsection.Fields["pSignatureImage"];
                        picturefield.Picture = mainSignature.signatureImage;
                    }
                }
                if (glSetup.previewChecksOnTheScreen)
                {
                    // pageSetupDialog.Document is the same object as theReport.Document, so both
                    // branches show the same document; only the margin change differs.
                    if (setPrinterMargins)
                        previewDlg.Document = pageSetupDialog.Document;
                    else
                        previewDlg.Document = theReport.Document;
                    previewDlg.WindowState = FormWindowState.Maximized;
                    previewDlg.ShowDialog(this);
                }
                else
                {
                    if (setPrinterMargins)
                        previewDlg.Document = pageSetupDialog.Document;
                    else
                        previewDlg.Document = theReport.Document;
                    // Shows the name of the printer the document will go to before it prints,
                    // because no print dialog is shown here.
                    MessageBox.Show("Printer being used: " + previewDlg.Document.PrinterSettings.PrinterName + ".","Printer",MessageBoxButtons.OK, MessageBoxIcon.Information);
                    previewDlg.Document.Print();
                }
            }
        }
        /// <summary>
        /// Builds a DataTable with one column per public property of T and one row per list item.
        /// Nullable property types are unwrapped because DataTable columns cannot be
        /// Nullable&lt;T&gt;, so an int? property becomes an int column. An empty list gives a
        /// table with columns and no rows.
        /// </summary>
        public System.Data.DataTable ToDataTable<T>(List<T> list)
        {
            System.Data.DataTable dataTable = new System.Data.DataTable();

            // Get the properties of the class T (your class type)
            foreach (var prop in typeof(T).GetProperties())
            {
                // Add a column to the DataTable for each property in the class
                dataTable.Columns.Add(prop.Name, Nullable.GetUnderlyingType(prop.PropertyType) ?? prop.PropertyType);
            }

            // Loop through each object in the list
            foreach (var item in list)
            {
                // Create a new DataRow for the DataTable
                DataRow row = dataTable.NewRow();

                // Loop through the properties of the object and assign to corresponding DataColumn
                foreach (var prop in typeof(T).GetProperties())
                {
                    // A null property value is stored as DBNull.Value, which DataTable uses for a
                    // missing value.
                    row[prop.Name] = prop.GetValue(item) ?? DBNull.Value;
                }

                // Add the row to the DataTable
                dataTable.Rows.Add(row);
            }

            return dataTable;
        }
        /// <summary>
        /// Renders the checks to a PDF at a fixed path and opens it. Any file left from an earlier
        /// run is deleted first, the rows are bound as a DataTable, and each rendered page is drawn
        /// as an image filling one PDF page. Any exception is shown in a message box instead of
        /// being thrown.
        /// </summary>
        private void convertReportToPDF(string reportName, string reportFileXml, List<GLPrintChecksTable> reportData)
        {
            try
            {
                // Check if the file exists
                if (System.IO.File.Exists("G:\\F\\TEMP\\Checks.Pdf"))
                {
                    // Delete the file
                    System.IO.File.Delete("G:\\F\\TEMP\\Checks.Pdf");
                }

                C1Report theReport = new C1Report();
                theReport.Load(reportFileXml, reportName);
                DataTable d = ToDataTable(reportData);
                theReport.DataSource.Recordset = d;

                // Render has to run before the page count and page images are read in the loop.
                theReport.Render();
                // Create a PDF document object
                C1.C1Pdf.C1PdfDocument pdfDoc = new C1.C1Pdf.C1PdfDocument();
                
                // Clears the new document so the first report page lands on the document's first
                // page.
                pdfDoc.Clear();

                // Iterate through the pages of the C1Report
                for (int i = 0; i < theReport.GetPageCount(); i++)
                {
                    // Get the image of the current page
                    Image pageImage = theReport.GetPageImage(i);

                    // Draw the image onto the PDF document
                    pdfDoc.DrawImage(pageImage, pdfDoc.PageRectangle);

                    // If it's not the last page, add a new page to the PDF document
                    if (i < theReport.GetPageCount() - 1)
                    {
                        // A new page is added only between pages, so nothing blank follows the
                        // last one; a 3-page report adds new pages after pages 0 and 1 only.
                        pdfDoc.NewPage();
                    }
                }

                // Save the PDF document to a file
                pdfDoc.Save("G:\\F\\TEMP\\Checks.Pdf");
                // The PDF is saved before it is opened, so the viewer sees the finished file.
                OpenPdf("G:\\F\\TEMP\\Checks.Pdf");
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }

        }
        /// <summary>
        /// Opens the file with whatever application the operating system has associated with its
        /// type.
        /// </summary>
        public void OpenPdf(string pdfPath)
        {
            // To view a PDF (Finding assoc. exe - aka, the actual reader)
            ProcessStartInfo pi = new ProcessStartInfo {FileName = pdfPath, UseShellExecute = true};

            // UseShellExecute must be true for a document path to be started through its
            // associated application rather than run as a program.
            Process.Start(pi);
        }
        /// <summary>
        /// Container for the form's designer components; it is null until InitializeComponent
        /// creates it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Disposes the designer components only on an explicit dispose, then lets the base Form
        /// release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #region Windows Form Designer generated code
        /// <summary>
        /// Adds no controls; it only creates the component container, sets font-based scaling and
        /// sets the form caption.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmGLPrintChecks";
        }
        #endregion
    }
}
