using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The Comparative Cash Flow Statement: the Cash Flow Statement as of the date chosen, beside
    /// the same statement one year earlier. Both columns are built by frmReportCashFlowStament;
    /// the report previews at once, from the constructor, like the other report viewers.
    /// </summary>
    public class frmReportCashFlowStatementComparative : Form
    {
        private string reportPath = VeltaTec.reportPath;

        public frmReportCashFlowStatementComparative(ReportOptions options) : this(options, null)
        {
        }

        public frmReportCashFlowStatementComparative(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            this.Name = "frmReportCashFlowStatementComparative";
            this.Text = "Comparative Cash Flow Statement Report";
            ReportOptions priorOptions = new ReportOptions();
            priorOptions.endDate = options.endDate.Value.AddYears(-1);
            priorOptions.optionsChosen = options.optionsChosen;
            List<ReportCashFlowStamentTable> current = frmReportCashFlowStament.BuildStatement(options, reportInfo);
            List<ReportCashFlowStamentTable> prior = frmReportCashFlowStament.BuildStatement(priorOptions, reportInfo);
            generateTheReport("CashFlowStatementComparative", reportPath + "RepCashFlowStatementComparative.xml",
                buildDataForComparativeReport(options, priorOptions, current, prior));
        }

        /// <summary>
        /// One row for each row of the current statement, with the amount of the row of the same
        /// account (or the same caption, "Cash as of" with the prior date) in the prior year's
        /// statement as the second column. A statement row holds its figure in col1 (detail
        /// lines) or col2 (totals), never in both.
        /// </summary>
        private List<ReportCashFlowStatementComparativeTable> buildDataForComparativeReport(ReportOptions options, ReportOptions priorOptions,
            List<ReportCashFlowStamentTable> current, List<ReportCashFlowStamentTable> prior)
        {
            List<ReportCashFlowStatementComparativeTable> rows = new List<ReportCashFlowStatementComparativeTable>();
            string dateAndTime = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();
            for (int i = 0; i < current.Count; i++)
            {
                ReportCashFlowStamentTable entry = current[i];
                ReportCashFlowStamentTable before = i < prior.Count && prior[i].accountName == entry.accountName ? prior[i]
                    : prior.Find(p => p.accountName == entry.accountName.Replace(options.endDate.Value.ToString("MM/dd/yyyy"), priorOptions.endDate.Value.ToString("MM/dd/yyyy")) && p.accountNumber == entry.accountNumber);
                ReportCashFlowStatementComparativeTable row = new ReportCashFlowStatementComparativeTable();
                row.accountNumber = entry.accountNumber;
                row.accountName = entry.accountName;
                row.accountType = entry.accountType;
                row.businessName = entry.businessName;
                row.deptStr = entry.deptStr;
                row.preparedBy = entry.preparedBy;
                row.closingStatement = entry.closingStatement;
                row.asOfDate = "As of " + options.endDate.Value.ToString("MM/dd/yyyy") + " and " + priorOptions.endDate.Value.ToString("MM/dd/yyyy");
                row.col1DateStr = options.endDate.Value.ToString("MM/dd/yyyy");
                row.col2DateStr = priorOptions.endDate.Value.ToString("MM/dd/yyyy");
                row.col1AccountAmount = entry.col1AccountAmount + entry.col2AccountAmount;
                row.col1AccountAmountStr = entry.col1AccountAmountStr + entry.col2AccountAmountStr;
                if (before != null)
                {
                    row.col2AccountAmount = before.col1AccountAmount + before.col2AccountAmount;
                    row.col2AccountAmountStr = before.col1AccountAmountStr + before.col2AccountAmountStr;
                }
                row.reportName = "Comparative Statement of Cash Flows";
                row.dateAndTime = dateAndTime;
                row.showPageCount = entry.showPageCount;
                rows.Add(row);
            }
            return rows;
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportCashFlowStatementComparativeTable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog cppDlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report rpt = new C1.C1Report.C1Report();
                rpt.Load(reportFileXml, reportName);
                rpt.DataSource.Recordset = reportData;
                cppDlg.Document = rpt.Document;
                cppDlg.WindowState = FormWindowState.Maximized;
                cppDlg.ShowDialog();
            }
        }
    }
}
