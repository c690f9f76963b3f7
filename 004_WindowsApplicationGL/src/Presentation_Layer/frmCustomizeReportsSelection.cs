/*
 * Lets the user pick one of eleven general ledger reports and opens a customization form for it,
 * seeded with any saved report settings. The constructor fills the combo with fixed titles. When
 * OK is clicked, the selected index picks a report type, the saved settings are read from an XML
 * file in the shared bank-rec folder, and a new customization form is shown modelessly with that
 * list and type. The path and the last loaded list are kept in fields and reused across clicks on
 * the same instance.
 */
using C1.C1Pdf;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Serialization;
using WindowsApplication_GL.Business_Layer;



namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmCustomizeReportsSelection : C1RibbonForm
    {
        /// <summary>
        /// Last list deserialized from the XML file, or null if no file has been found yet.
        /// GetGLReportXmlInfoEntries only overwrites it when the file exists, so a list loaded
        /// earlier survives a later click after the file is gone.
        /// </summary>
        private List<GLCustomReportInfo> glCustomReportInfoEntries;
        /// <summary>
        /// Full path of the settings file, rebuilt on every OK click rather than fixed at
        /// construction.
        /// </summary>
        private string glCustomReportsXmlFile;

        public frmCustomizeReportsSelection()
        {
            InitializeComponent();

            // Starting from null means the first OK click passes null to the customization form
            // when no settings file exists.
            glCustomReportInfoEntries = null;
            glCustomReportsXmlFile = String.Empty;

            // The combo must be filled here, before the form is shown, so SelectedIndex lines up
            // with the switch cases in SelectedReportHandler.
            InitCmbReportsSelection();
        }

        /// <summary>
        /// Returns the field rather than a local, so a missing file yields whatever was loaded
        /// before, which is null on the first call.
        /// </summary>
        private List<GLCustomReportInfo> GetGLReportXmlInfoEntries()
        {
            // The file name is appended to the shared folder path with a backslash; if that path
            // already ends in a separator the result holds a doubled one.
            glCustomReportsXmlFile = VeltaTec.bankRecPath + @"\GLCustomReportInfo.xml";

            // Checking first avoids a FileNotFoundException from the FileStream when no settings
            // have been saved.
            if (File.Exists(glCustomReportsXmlFile))
            {
                glCustomReportInfoEntries = ReadGLReportsXmlFile(glCustomReportsXmlFile);
            }

            return glCustomReportInfoEntries;
        }

        /// <summary>
        /// Fills the selection combo with fixed report titles whose positions 0 to 10 are the
        /// indexes SelectedReportHandler switches on. Inserting, removing or reordering a title
        /// here shifts every later index and opens the wrong report type unless the switch cases
        /// change to match.
        /// </summary>
        private void InitCmbReportsSelection()
        {
            List<string> lstReprotsSelection = new List<string>();

            lstReprotsSelection.Add("GENERAL LEDGER");
            lstReprotsSelection.Add("COMBINED GENERAL LEDGER");
            lstReprotsSelection.Add("SUMMARIZED GENERAL LEDGER");
            lstReprotsSelection.Add("GENERAL LEDGER REPORT");
            lstReprotsSelection.Add("COMBINED GENERAL LEDGER REPORT");
            lstReprotsSelection.Add("SUMMARIZED GENERAL LEDGER REPORT");
            lstReprotsSelection.Add("GENERAL LEDGER REPORT WITH SUBSIDIARY DETAIL");
            lstReprotsSelection.Add("TRIAL BALANCE REPORT");
            lstReprotsSelection.Add("SUBSIDIARY DETAIL REPORT");
            lstReprotsSelection.Add("INCOME STATEMENT REPORT");
            lstReprotsSelection.Add("BALANCE SHEET REPORT");

            // The array becomes the combo's data source, so each row's index equals its position
            // in the list above.
            this.cmbReportSelection.DataSource = lstReprotsSelection.ToArray();
        }

        
        /// <summary>
        /// Deserializes the whole file as a list of report settings. A malformed or mismatched XML
        /// file makes Deserialize throw, and the exception rises through GetGLReportXmlInfoEntries
        /// to the OK click handler.
        /// </summary>
        private List<GLCustomReportInfo> ReadGLReportsXmlFile(string fileName)
        {
            XmlSerializer xmlSerializer = new XmlSerializer(typeof(List<GLCustomReportInfo>));
            // Opens read-only and lets other readers share the file, but refuses writers while it
            // is open.
            FileStream xmlInputFileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            
            List<GLCustomReportInfo> glRecCustomReportInfoEntriesFromXml = (List<GLCustomReportInfo>)xmlSerializer.Deserialize(xmlInputFileStream);
            
            // The stream is closed before returning so the file is not kept locked.
            xmlInputFileStream.Close();

            return glRecCustomReportInfoEntriesFromXml;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            SelectedReportHandler();
        }

        /// <summary>
        /// Maps the combo index to a GLReportTypeEnum value, reloads the saved settings and shows a
        /// new customization form for that type. Each case repeats the same three steps with only
        /// the enum value changing.
        /// </summary>
        private void SelectedReportHandler()
        {
            // An index outside 0 to 10, for example when nothing is selected, matches no case, so
            // OK does nothing.
            int reportSelectionIndex = this.cmbReportSelection.SelectedIndex;
            frmCustomizeReport frmCustomizeReport = null;

            // Example: selecting "TRIAL BALANCE REPORT", the eighth title, gives index 7 and opens
            // the form with GLReportTypeEnum.TrialBalanceReport.
            switch (reportSelectionIndex)
            {

                case 0: // GENERAL LEDGER
                    // The file is read again on every click, so the form gets the file's contents
                    // as they are at that moment.
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.GeneralLedger);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.GeneralLedger);
                    

                    // The style is set before Show so the new form first appears in the
                    // application's current visual style.
                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    // Show is modeless and gets no owner, so this selection form stays usable and
                    // each further OK click opens another customization form.
                    frmCustomizeReport.Show();
                break;

                case 1: // COMBINED GENERAL LEDGER
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.CombinedGeneralLedger);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.CombinedGeneralLedger);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 2: // SUMMARIZED GENERAL LEDGER
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.SummarizedGeneralLedger);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.SummarizedGeneralLedger);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 3: // GENERAL LEDGER REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.GeneralLedgerReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.GeneralLedgerReport);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 4: // COMBINED GENERAL LEDGER REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.CombinedGeneralLedgerReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.CombinedGeneralLedgerReport);

                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 5: // SUMMARIZED GENERAL LEDGER REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.SummarizedGeneralLedgerReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.SummarizedGeneralLedgerReport);

                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                // The combo lists this title as "GENERAL LEDGER REPORT WITH SUBSIDIARY DETAIL";
                // only its position 6 ties it to this case.
                case 6: // GENERAL LEDGER WITH SUBSIDIARY DETAIL REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.GeneralLedgerWithSubsidiaryDetailReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.GeneralLedgerWithSubsidiaryDetailReport);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 7: // TRIAL BALANCE REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.TrialBalanceReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.TrialBalanceReport);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 8: // SUBSIDIARY DETAIL REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.SubsidiaryDetailReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.SubsidiaryDetailReport);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                case 9: // INCOME STATEMENT REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.IncomeStatementReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.IncomeStatementReport);


                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;

                // Index 10 is the last title in the combo, so this is the highest index that opens
                // a form.
                case 10: // BALANCE SHEET REPORT
                    glCustomReportInfoEntries = GetGLReportXmlInfoEntries();

                    if (glCustomReportInfoEntries == null)
                        frmCustomizeReport = new frmCustomizeReport(null, (int)GLReportTypeEnum.BalanceSheetReport);
                    else
                        frmCustomizeReport = new frmCustomizeReport(glCustomReportInfoEntries, (int)GLReportTypeEnum.BalanceSheetReport);

                    frmCustomizeReport.VisualStyle = VeltaTec.visualStyle;
                    frmCustomizeReport.Show();
                    break;
            }
        }

        /// <summary>
        /// Closes only this selection form; customization forms opened with Show and no owner stay
        /// open.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }


}
