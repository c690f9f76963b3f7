/*
 * Builds and shows a print preview of the bank-checks report. The constructor that takes a
 * signature id and a check list runs the whole chain while the form is being built. printTheReport
 * forms the report file path, and builDataForGLPrintChecks appends one extra row that carries the
 * signature image looked up by idMainSignature. generateTheReport then loads the C1 report
 * definition, binds the list, sets the header "image" picture when the id is nonzero, and shows a
 * maximized modal preview. The parameterless constructor only initializes the form.
 */
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using CoolPrintPreview;
using C1.C1Report;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmPrintTest : Form
    {
        string reportPath;
        /// <summary>
        /// Id passed to populateSignatures; a value of 0 skips setting the header picture.
        /// </summary>
        long idMainSignature;
        private System.ComponentModel.IContainer components = null;

        public frmPrintTest()
        {
            reportPath = VeltaTec.reportPath;
            idMainSignature = 0;
            InitializeComponent();
        }
        public frmPrintTest(long idSignature, List<GLPrintChecksTable> printChecks)
        {
            reportPath = VeltaTec.reportPath;
            idMainSignature = 0;
            // Must be set before printTheReport, because both the data build and the header
            // picture read it.
            idMainSignature = idSignature;
            
            InitializeComponent();

            // The preview is shown modally from inside the constructor, so construction returns
            // only after the dialog closes.
            printTheReport(printChecks);
        }
        private void printTheReport(List<GLPrintChecksTable> printChecks)
        {
            string reportName = string.Empty;
            string c1reportFile = string.Empty;

            reportName = "BankChecks";
            // Plain concatenation, so reportPath must already end with a directory separator to
            // yield a path ending in "BankChecks.xml".
            c1reportFile = reportPath + reportName + ".xml";
            createTheReport(reportName, c1reportFile, builDataForGLPrintChecks(printChecks));
        }
        private List<GLPrintChecksTable> builDataForGLPrintChecks(List<GLPrintChecksTable> checks)
        {
            // The appended row has only image set, and the caller's list is modified in place and
            // returned.
            GLPrintChecksTable data = new GLPrintChecksTable();
            GLController gController = new GLController();
            MainSignatureTable codeTable = gController.populateSignatures(idMainSignature);
            data.image = codeTable.signatureImage;
            checks.Add(data);
            return checks;
        }
        private void createTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> checks)
        {
            generateTheReport(reportName, reportFileXml, checks);
        }
        public Image ByteArrayToImage(byte[] byteArrayIn)
        {
            // Decodes the bytes into an Image through a MemoryStream.
            using (var ms = new MemoryStream(byteArrayIn))
            {
                return Image.FromStream(ms);
            }
        }
        private void generateTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> reportData)
        {
            CoolPrintPreviewControl dlg2 = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report = new C1.C1Report.C1Report();

                // Reads the definition named reportName from inside the XML file.
                report.Load(reportFileXml, reportName);
                report.DataSource.Recordset = reportData;

                if (idMainSignature != 0)
                {
                    GLController gController = new GLController();
                    MainSignatureTable table = gController.populateSignatures(idMainSignature);

                    // Looks up the field named "image" in the Header section and sets its picture,
                    // scaled to fit the field.
                    Section sec = report.Sections[SectionTypeEnum.Header];
                    FieldCollection fieldCol = sec.Fields;

                    Field fld = sec.Fields[@"image"];
                    fld.PictureScale = C1.C1Report.PictureScaleEnum.Scale;
                    fld.Picture = table.signatureImage;
                }

                dlg.Document = report.Document;
                dlg.WindowState = System.Windows.Forms.FormWindowState.Maximized;
                // Blocks until the user closes the preview; the using block then disposes the
                // dialog.
                dlg.ShowDialog();
                dlg.Document = report.Document;
            }
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmPrintChecks";
        }
    }
}
