/*
 * Builds and shows a print preview of an accounts-payable balance report. Constructing the form
 * with options runs the whole pipeline at once. Ledger and payment rows are read through
 * APController and reshaped into BalanceRpt rows with formatted amounts, followed by a separator
 * row and a bold totals row. Every row is then stamped with the date range, business name and GL
 * setup text. The rows become the recordset of a C1Report loaded from an XML definition under
 * reportPath, shown in a maximized preview dialog.
 */
using CoolPrintPreview;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

#region rptBalance implementation
namespace WindowsApplication_AP.Presentation_Layer
{
    public class rptBalance : Form
    {
        #region rptBalance.Constructor

        /// <summary>
        /// Only initializes the form; no report is built or shown.
        /// </summary>
        public rptBalance()
        {
            InitializeComponent();
        }

        APController apc = new APController();
        String reportPath = APGlobalVariables.reportPath;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// The preview opens with ShowDialog inside this constructor, so the constructor returns
        /// only after the user closes the preview.
        /// </summary>
        public rptBalance(BalanceReportOptions options)
        {
            InitializeComponent();

            printTheReport(options);
        }

        #endregion rptBalance.Constructor

        #region rptBalance.prepareThePrintedReport

        private void printTheReport(BalanceReportOptions options)
        {
            String reportName = String.Empty;
            String filename = String.Empty;
            String reportFilename = String.Empty;

            reportName = "rptApBalance";
            reportFilename = "rptApBalance";
            // The path is plain concatenation, so reportPath must already end with a directory
            // separator for the file name to land inside that folder.
            filename = reportPath + reportFilename + ".xml";
           
            createTheReport(reportName, filename, buildDataForReport(options));
        }

        #endregion rptBalance.prepareThePrintedReport

        #region rptBalance.prepareDataForTheReport

        /// <summary>
        /// Yields the business name, " ID: ", the business ID and a trailing space, or an empty
        /// string when no business info is returned.
        /// </summary>
        private String getCompanyName()
        {
            MainBusinessInfo mbi = apc.populateMainBusinessInfo();
            if (mbi != null)
                return mbi.businessName + " ID: " + mbi.businessID + " ";
            return string.Empty;
        }

        /// <summary>
        /// Lists ledger rows sorted by invoice date first, then payment rows sorted by check
        /// number. Ledger rows carry only debit values and payment rows only credit values, so each
        /// amount column of the preview holds one kind of entry.
        /// </summary>
        private List<BalanceRpt> buildDataForReport(BalanceReportOptions options)
        {
            List<BalanceRpt> reportData = new List<BalanceRpt>();
            List<BalanceRpt> newReportData = new List<BalanceRpt>();
            BalanceRpt theRow = null;

            List<BalanceRpt> ledgerData = apc.readBalanceFromAPLedger(options);
            List<BalanceRpt> paymentData = apc.readBalanceFromAPPayments(options);

            ledgerData = ledgerData.OrderBy(i => i.invoiceDate).ToList();
            paymentData = paymentData.OrderBy(i => i.checkNo).ToList();

            String sbName = getCompanyName();
            GLSetup glsetup = apc.populateGLSetup();

            foreach (BalanceRpt ld in ledgerData)
            {
                theRow = new BalanceRpt();
                theRow.invoiceDate = ld.invoiceDate;
                theRow.vendor = ld.vendor;
                theRow.invoiceNo = ld.invoiceNo;
                theRow.debitAmount = ld.debitAmount;
                // With this format, a debit of 1234.5 becomes "$ 1,234.50".
                theRow.debitAmountStr = theRow.debitAmount.ToString("$ #,##0.00");
                newReportData.Add(theRow);
            }
            reportData.AddRange(newReportData);
            // AddRange has already copied the row references into reportData, so clearing lets the
            // same list collect the payment rows.
            newReportData.Clear();

            foreach (BalanceRpt pd in paymentData)
            {
                theRow = new BalanceRpt();
                theRow.checkNo = pd.checkNo;
                theRow.vendor = pd.vendor;
                theRow.invoiceNo = pd.invoiceNo;
                theRow.invoiceDate = pd.invoiceDate;
                theRow.creditAmount = pd.creditAmount;
                theRow.creditAmountStr = theRow.creditAmount.ToString("$ #,##0.00");
                newReportData.Add(theRow);
            }

            reportData.AddRange(newReportData);

            // Separator row drawn above the totals. Its amounts are not set, so the sums below see
            // only their default values for it.
            theRow = new BalanceRpt();
            theRow.debitAmountStr = "------------";
            theRow.creditAmountStr = "------------";
            reportData.Add(theRow);

            BalanceRpt footer = new BalanceRpt();
            footer.bold = true;
            footer.invoiceNo = "Totals:";
            // Sums run over every row added so far, including the separator. Because each ledger
            // row sets only debitAmount and each payment row only creditAmount, the two totals
            // stay separate.
            footer.debitAmountStr = reportData.Sum(i => i.debitAmount).ToString("$ #,##0.00");
            footer.creditAmountStr = reportData.Sum(i => i.creditAmount).ToString("$ #,##0.00");
            reportData.Add(footer);

            if (reportData.Count == 0)
            {
                BalanceRpt priddata = new BalanceRpt();
                priddata.startDate = options.startDate;
                priddata.endDate = options.endDate;
                priddata.businessName = sbName;
                reportData.Add(priddata);
            }

            // Header and footer fields go onto every row, the separator and totals rows included,
            // so the report can read them from whichever record it is printing.
            for (int i = 0; i < reportData.Count; i++)
            {
                reportData[i].startDate = options.startDate;
                reportData[i].endDate = options.endDate;
                reportData[i].businessName = sbName;
                reportData[i].preparedBy = glsetup.preparedBy;
                reportData[i].closingStatement = glsetup.closingStatement;
            }

            return reportData;
        }

        #endregion rptBalance.prepareDataForTheReport

        #region rptBalance.preparePrintedReport

        private void createTheReport(String reportName, String reportFileXml, List<BalanceRpt> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(String reportName, String reportFileXml, List<BalanceRpt> reportData)
        {
            // This instance is replaced by the dialog's own preview control when the loop below
            // finds one, so the wheel handler acts on the control actually shown.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog printPreview = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();

                foreach (Control c in printPreview.Controls)
                {
                    if (c is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c;
                        break;
                    }
                }

                report1.Load(reportFileXml, reportName);

                cPrintPreviewControl.AutoScroll = false;
                // Mouse wheel pages through the preview. It resets the scroll position to the top
                // and enables scrolling only when zoom is above 1.0. Wheel up moves back one page
                // but not below page 0, and wheel down moves forward one page.
                cPrintPreviewControl.MouseWheel +=
                    delegate(object sender, MouseEventArgs e)
                    {
                        cPrintPreviewControl.AutoScrollPosition = new System.Drawing.Point(0, 0);

                        double fCurZoomLevel = cPrintPreviewControl.Zoom;
                        if (fCurZoomLevel > 1.00)
                            cPrintPreviewControl.AutoScroll = true;
                        else
                            cPrintPreviewControl.AutoScroll = false;

                        if (e.Delta > 0)
                        {
                            if (cPrintPreviewControl.StartPage > 0)
                            {
                                cPrintPreviewControl.StartPage -= 1;
                            }
                        }
                        else
                        {
                            cPrintPreviewControl.StartPage += 1;
                        }
                    };

                // The rows are bound after Load, so the layout read from the XML definition prints
                // these records.
                report1.DataSource.Recordset = reportData;
                printPreview.Document = report1.Document;
                printPreview.WindowState = FormWindowState.Maximized;
                printPreview.ShowDialog();
            }
        }

        #endregion rptBalance.preparePrintedReport

        #region rptBalance.Designer

        /// <summary>
        /// Disposes the designer container only on explicit disposal, then lets the base form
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

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "rptBalance";
        }

        #endregion rptBalance.Designer
    }
}
#endregion rptBalance implementation
