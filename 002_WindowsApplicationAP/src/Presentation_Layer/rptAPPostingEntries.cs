/*
 * Turns a list of AP posting entries into flat report rows and shows them in a maximized print
 * preview built from a C1Report XML layout. The two-argument constructor drives the whole path: it
 * loads the GL setup, stores the report options, builds the rows, then loads the layout from the
 * shared report folder and binds the rows as its recordset. Each entry becomes one debit or one
 * credit row. A separator row and two total rows follow, and every row is stamped with the same
 * header and footer fields.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class rptAPPostingEntries : Form
    {
        APController apc = new APController();
        /// <summary>
        /// Set by InitData. buildDataForReport reads preparedBy and closingStatement from it for
        /// every row, so it must be loaded before rows are built.
        /// </summary>
        GLSetup glSetup = null;
        ReportOptions options = null;
        string reportPath = APGlobalVariables.reportPath;
        private System.ComponentModel.IContainer components = null;

        public rptAPPostingEntries()
        {
            InitializeComponent();
        }

        public void InitData()
        {
            glSetup = apc.populateGLSetup();
        }

        /// <summary>
        /// Constructing the form with data shows the report. The preview opens modally inside this
        /// constructor, so it returns only after the dialog closes. InitData and the options
        /// assignment must come before printTheReport because row building reads both glSetup and
        /// options.
        /// </summary>
        public rptAPPostingEntries(List<APPostInfo> apPostInfoEntries, ReportOptions reportOptions)
        {
            InitializeComponent();
            InitData();

            options = reportOptions;

            printTheReport(apPostInfoEntries);
        }

        private void printTheReport(List<APPostInfo> apPostInfoEntries)
        {
            string reportName = String.Empty;
            reportName = "report_AP_PostingEntries";

            string reportFile = String.Empty;
            string fileName = String.Empty;

            fileName = "report_AP_PostingEntries";
            // The path is built by plain concatenation, so it resolves only when reportPath
            // already ends with a directory separator.
            reportFile = reportPath + fileName + ".xml";
    
            createTheReport(reportName, reportFile, buildDataForReport(apPostInfoEntries));
        }

        /// <summary>
        /// Produces "name [ id ] " from the main business record, or an empty string when no record
        /// comes back.
        /// </summary>
        private string GetCompanyName()
        {
            MainBusinessInfo mbInfo = apc.populateMainBusinessInfo();
            if (mbInfo != null)
                return mbInfo.businessName + " [ " + mbInfo.businessID + " ] ";
            else
                return String.Empty;
        }

        private List<PostedToGL> buildDataForReport(List<APPostInfo> apPostInfoEntries)
        {
            List<PostedToGL> pstedToGL = new List<PostedToGL>(); 

            PostedToGL istGL = null;

            string businessName = GetCompanyName();

            decimal debitsum = 0.0M;
            decimal creditSum = 0.0M;

            // An entry with idDebit above zero becomes a debit row even if idCredit is also set.
            // Entries with neither id positive produce no row.
            foreach (APPostInfo i in apPostInfoEntries)
            {
                if (i.idDebit > 0)
                {
                    istGL = new PostedToGL();
                    istGL.debitAccountStr = i.debit;
                    istGL.debitAmount = i.debitAmount;
                    // The format adds a dollar sign, thousands separators and two decimals, e.g.
                    // 1234.5 becomes "$1,234.50".
                    istGL.amountStr = i.debitAmount.ToString("$#,##0.00");
                    istGL.datePosted = i.invoiceDate;
                    istGL.depts = i.department;
                    istGL.checkNo = i.checkNo;

                    istGL.description = i.description;
                    pstedToGL.Add(istGL);
                }
                else if (i.idCredit > 0)
                {
                    istGL = new PostedToGL();
                    istGL.creditAccountStr = i.credit;
                    istGL.creditAmount = i.creditAmount;
                    istGL.amountStr = i.creditAmount.ToString("$#,##0.00");
                    istGL.datePosted = i.invoiceDate;

                    istGL.depts = i.department;
                    istGL.description = i.description;
                    istGL.checkNo = i.checkNo;
                    pstedToGL.Add(istGL);
                }
            }

            // The sums are taken before the separator and total rows are appended, so those rows
            // never count toward the totals. For example, debits of 100 and 50 give a debit total
            // of "$150.00".
            debitsum = pstedToGL.Sum(i => i.debitAmount);
            creditSum = pstedToGL.Sum(i => i.creditAmount);

            // This row carries only underscores in the amount column, drawn as a rule above the
            // totals.
            pstedToGL.Add(new PostedToGL { amountStr = "_______________" });

            var picCredit = new PostedToGL();
            
            picCredit.checkNo = "Total of AP Entries"; 

            picCredit.amountStr = debitsum.ToString("$#,##0.00");
            pstedToGL.Add(picCredit);

            var picDebit = new PostedToGL();
            
            picDebit.checkNo = "Total ofAP Entries"; 
 
            picDebit.amountStr = creditSum.ToString("$#,##0.00");
            pstedToGL.Add(picDebit);

            // This loop runs after the totals are appended, so the separator and total rows also
            // carry the date range, business name and footer text.
            for (int i = 0; i < pstedToGL.Count; i++)
            {
                pstedToGL[i].startDate = options.startDate;
                pstedToGL[i].endDate = options.endDate;
                pstedToGL[i].businessName = businessName;
                pstedToGL[i].preparedBy = glSetup.preparedBy;
                pstedToGL[i].closingStatement = glSetup.closingStatement;
            }

            return pstedToGL; 
        }

        private void createTheReport(string reportName, string reportFileXml, List<PostedToGL> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<PostedToGL> reportData)
        {
            CoolPrintPreview.CoolPrintPreviewControl printPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();

            using (CoolPrintPreview.CoolPrintPreviewDialog ppd = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report cr = new C1.C1Report.C1Report();
                // The named report definition is loaded from the XML file, which must contain a
                // report called reportName.
                cr.Load(reportFileXml, reportName);
                cr.DataSource.Recordset = reportData;
                ppd.Document = cr.Document;
                ppd.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the user closes the preview, and the using block then
                // disposes the dialog.
                ppd.ShowDialog();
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
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "rptAPPostingEntries";
        }

    }
}
