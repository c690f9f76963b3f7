/*
 * Builds a fixed-asset depreciation report from a list of assets and shows it in a maximized print
 * preview. The list constructor runs the whole path. First, convert maps each asset to a report
 * row, turning its expense and contra account ids into account numbers through the chart of
 * accounts it loads into coas. Next, buildDataFixedAssets appends a spacer row and a totals row
 * and copies the business name and GL setup text onto every row. Finally, generateTheReport loads
 * the XML layout with C1Report, binds the rows and opens the preview dialog.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;
using C1.C1Report;


namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportFixedAssets : Form
    {
        // vars
        GLController glc;
        /// <summary>
        /// Chart of accounts read by getAccountNumber; it stays null until convert loads it, so
        /// account lookups are valid only after that call.
        /// </summary>
        List<ChartOfAccountsTable> coas; 
        string reportPath;
        private System.ComponentModel.IContainer components = null;

        public frmReportFixedAssets()
        {
            InitializeComponent();

            glc = new GLController();
            coas = null;
            reportPath = VeltaTec.reportPath;
        }

        public frmReportFixedAssets(List<GLAssetsTable> glPrintAssets)
        {
            InitializeComponent();

            // init
            glc = new GLController();
            coas = null;
            reportPath = VeltaTec.reportPath;

            // The preview opens modally from inside the constructor, so construction does not
            // finish until the dialog is closed.
            printTheReport(glPrintAssets);
        }

        #region Events

        private void printTheReport(List<GLAssetsTable> glPrintAssets)
        {
            string reportName = "FixedAssets";
            string reportXmlFile = string.Empty;
            const string subFolder = @"/FixedAssetsReports/";
            // The subfolder carries both of its own separators.
            reportXmlFile = reportPath + subFolder + "FixedAssetsRptLayout1.xml";

            // Create the report
            createTheReport(reportName, reportXmlFile, buildDataFixedAssets(glPrintAssets));
        }

        /// <summary>
        /// Returns the account number for an account id as text, or "-" when the id has no row in
        /// the loaded chart, which then prints in the debit or credit column.
        /// </summary>
        private string getAccountNumber(long id)
        {
            ChartOfAccountsTable coa = coas.Find(c => c.id == id);
            if (coa != null)
                return coa.accountNumber.ToString();
            else
                return "-";
        }

        private List<ReportFixedAssetsTable> convert(List<GLAssetsTable> glPrintAssets)
        {
            List<ReportFixedAssetsTable> rptfas = new List<ReportFixedAssetsTable>();
            ReportFixedAssetsTable rptfa = null;

            // Reloaded on each conversion so the lookups below see the current chart.
            coas = glc.populateChartOfAccounts();

            foreach(GLAssetsTable glPrintAsset in glPrintAssets)
            {
                rptfa = new ReportFixedAssetsTable();

                rptfa.description = glPrintAsset.assetName;
                rptfa.numberOfMonths = glPrintAsset.numberOfMonth.ToString();

                rptfa.monthlyDepreciation = Convert.ToDecimal(glPrintAsset.monthlyDepreciation);
                // A zero amount prints as "0.0000"; otherwise N4 gives four decimals with group
                // separators, e.g. 1234.5 becomes "1,234.5000" under an en-US culture.
                if (rptfa.monthlyDepreciation == 0)
                    rptfa.monthlyDepreciationStr = "0.0000";
                else
                    rptfa.monthlyDepreciationStr = rptfa.monthlyDepreciation.ToString("N4");
                
                rptfa.debitAccount = getAccountNumber(glPrintAsset.expenseAccount);
                rptfa.creditAccount = getAccountNumber(glPrintAsset.contraAccount);
                // An asset that has never been posted prints an empty date.
                rptfa.dateLastPosted = glPrintAsset.lastPosted.HasValue ? glPrintAsset.lastPosted.Value.ToShortDateString() : string.Empty;

                rptfas.Add(rptfa);
            }

            return rptfas;
        }

        private string getCompanyName()
        {
            MainBusinessInfoTable mbi = glc.populateMainBusinessInfo();
            if (mbi != null)
                return mbi.businessName + "    ID: " + mbi.businessID;
            else
                return string.Empty;
        }

        private List<ReportFixedAssetsTable> buildDataFixedAssets(List<GLAssetsTable> glPrintAssets)
        {
            decimal monthlyDepSum = 0;

            List<ReportFixedAssetsTable> rptfas = convert(glPrintAssets);

            // background for totals
            ReportFixedAssetsTable rptfaTotalsBackG = new ReportFixedAssetsTable();
            // This row sets only monthlyDepreciationStr to "-", giving the layout a separator line
            // above the totals.
            rptfaTotalsBackG.monthlyDepreciationStr = "-";
            rptfas.Add(rptfaTotalsBackG);

            // totals
            ReportFixedAssetsTable rptfaTotals = new ReportFixedAssetsTable();

            rptfaTotals.description = "Totals";
            // The sum covers every row already in the list and is taken before the totals row is
            // appended; e.g. two assets at 10.5 and 4.25 print "14.7500".
            monthlyDepSum = rptfas.Sum(i => i.monthlyDepreciation);
            if (monthlyDepSum == 0)
                rptfaTotals.monthlyDepreciationStr = "0.0000";
            else
                rptfaTotals.monthlyDepreciationStr = monthlyDepSum.ToString("N4");

            rptfas.Add(rptfaTotals);

            // setup data
            GLSetupTable glSetUps = glc.populateGLSetup();

            // business name
            string companyName = getCompanyName();

            // finally, add them
            for (int i = 0; i < rptfas.Count; i++)
            {
                // Every row, separator and totals included, carries the same business name,
                // preparer and closing statement.
                rptfas[i].businessName = companyName;
                rptfas[i].preparedBy = glSetUps.preparedBy;
                rptfas[i].closingStatement = glSetUps.closingStatement;
            }

            // return
            return rptfas;

        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportFixedAssetsTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportXml,
            List<ReportFixedAssetsTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog printPreviewDialog1 = new CoolPrintPreviewDialog())
            {
                C1Report c1report = new C1Report();

                // Load reads the named report definition from the XML file; the row list then
                // becomes its recordset, and the rendered document is handed to the preview
                // dialog.
                c1report.Load(reportXml, reportName);
                c1report.DataSource.Recordset = reportData;
                printPreviewDialog1.Document = c1report.Document;

                printPreviewDialog1.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the preview is closed, after which the using block
                // disposes the dialog.
                printPreviewDialog1.ShowDialog();
            }
        }
        #endregion

        /// <summary>
        /// Releases the component container when disposing, then lets the base form finish.
        /// </summary>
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
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportFixedAssets";
        }
    }
}
