/*
 * Turns a list of check rows into a blank-check C1Report and then either previews or prints it.
 * Only the first row decides the layout, the signature, preview versus print, and the number of
 * copies. printTheReport picks the layout and stores the signature id in a field.
 * generateTheReport loads the XML definition, binds the rows, places the signature and sends the
 * result out. The list must hold at least one row, because every step reads index 0.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLPrintBlankCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        private string reportPath = VeltaTec.reportPath;
        /// <summary>
        /// printTheReport sets this and generateTheReport reads it; zero means no signature is
        /// drawn.
        /// </summary>
        private long idMainSignature = 0;
        private GLSetupTable glSetup = null;

        public frmGLPrintBlankCheck()
        {
            InitializeComponent();
        }

        /// <summary>
        /// This one is to generate or print the blank checks
        /// </summary>
        /// <param name="printChecks"></param>
        public frmGLPrintBlankCheck(List<GLPrintChecksTable> printChecks)
        {
            InitializeComponent();

            GLController glc = new GLController();
            glSetup = glc.populateGLSetup();

            printTheReport(printChecks);
        }

        private void printTheReport(List<GLPrintChecksTable> printChecks)
        {
            string reportName = string.Empty;
            string reportFileName = string.Empty;

            // Each layout serves two format codes: 0 or 4 gives BlankCheckCH, 1 or 5 BlankCheckWF,
            // 2 or 6 BlankCheckMC, and 3 or 7 BlankCheckRei. For example, format 5 loads
            // reportPath + "BlankCheckWF.xml". Any other code matches no branch, so nothing is
            // previewed or printed.
            if (printChecks[0].checkFormat == 0 || printChecks[0].checkFormat == 4)
            {
                reportName = "BlankCheckCH";
                reportFileName = reportPath + reportName + ".xml";

                // Only a nonzero id overwrites the field, so a zero id keeps its current value.
                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;

                createTheReport(reportName, reportFileName, builDataForGLPrintChecks(printChecks));
            }
            else if(printChecks[0].checkFormat == 1 || printChecks[0].checkFormat == 5)
            {
                reportName = "BlankCheckWF";
                reportFileName = reportPath + reportName + ".xml";

                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;

                createTheReport(reportName, reportFileName, builDataForGLPrintChecks(printChecks));
            }
            else if (printChecks[0].checkFormat == 2 || printChecks[0].checkFormat == 6)
            {
                reportName = "BlankCheckMC";
                reportFileName = reportPath + reportName + ".xml";

                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;

                createTheReport(reportName, reportFileName, builDataForGLPrintChecks(printChecks));
            }
            else if (printChecks[0].checkFormat == 3 || printChecks[0].checkFormat == 7)
            {
                reportName = "BlankCheckRei";
                reportFileName = reportPath + reportName + ".xml";

                if (printChecks[0].idMainSignature != 0)
                    idMainSignature = printChecks[0].idMainSignature;

                createTheReport(reportName, reportFileName, builDataForGLPrintChecks(printChecks));
            }
        }

        private List<GLPrintChecksTable> builDataForGLPrintChecks(List<GLPrintChecksTable> checks)
        {
            // Returns the same list instance, so the check-number changes made while printing also
            // change the caller's rows.
            return checks;
        }

        private void createTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> checks)
        {

            generateTheReport(reportName, reportFileXml, checks);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<GLPrintChecksTable> reportData)
        {
            using (CoolPrintPreviewDialog ppd = new CoolPrintPreviewDialog())
            {
                C1Report c1Rpt = new C1Report();

                c1Rpt.Load(reportFileXml, reportName);
                c1Rpt.DataSource.Recordset = reportData;

                if(idMainSignature != 0)
                {
                    GLController glc = new GLController();

                    MainSignatureTable signature = glc.populateSignatures(idMainSignature);

                    // The signature is placed in the field named sigImg in the header section, so
                    // the report layout must define that field.
                    Section sec = c1Rpt.Sections[SectionTypeEnum.Header];
                    FieldCollection fds = sec.Fields;
                    var fd = sec.Fields["sigImg"];

                    fd.Picture = signature.signatureImage;
                }   

                if (reportData[0].checkPreview)
                {
                    ppd.Document = c1Rpt.Document;
                    ppd.WindowState = FormWindowState.Maximized;
                    ppd.ShowDialog();

                    ppd.Document = c1Rpt.Document;
                }
                else
                {
                    // A count of 1 prints once with no renumbering. A count of zero or less falls
                    // into the loop, which then runs no times.
                    if(reportData[0].numberOfChecks == 1)
                        c1Rpt.Print(null, true);
                    else
                    {
                        for (int i = 0; i < reportData[0].numberOfChecks; ++i)
                        {
                            c1Rpt.Print(null, true);

                            // When the check number is empty there is no renumbering, and every
                            // copy prints the same values.
                            if(reportData[0].checkNumber != string.Empty)
                            {
                                // Each pass increments the number, rebuilds the MICR text between
                                // colons, and rebinds the rows so the next Print uses them. For
                                // example, "1001" with three copies prints 1001, 1002 and 1003 and
                                // leaves the row at 1004. A non-numeric number makes int.Parse
                                // throw.
                                reportData[0].checkNumber = (int.Parse(reportData[0].checkNumber) + 1).ToString();
                                reportData[0].checkNumberMICR = "\u003A" + reportData[0].checkNumber + "\u003A";
                                c1Rpt.DataSource.Recordset = reportData;
                            }
                        }
                    }
                }
            }
        }
    }
}
