/*
 * Builds and previews a yearly or monthly budget report from a list of budget rows. The list
 * constructor loads the account groups and accounts, then picks the yearly or monthly builder from
 * the first row's month. Each builder adds one header row and one total row per group that has an
 * account, sorts by account number, stamps shared business and setup fields on every row and adds
 * blank spacer rows. The result is bound to an XML report definition and shown in a maximized
 * modal preview. initData must run before either builder, since both read the group and account
 * fields it fills.
 */
using CoolPrintPreview;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportBudget : Form
    {
        GLController glc = new GLController();
        /// <summary>
        /// Filled by initData; converGCOAtoBudget reads both lists, so they stay null until
        /// initData runs.
        /// </summary>
        List<ChartOfAccountsTable> coas = null;
        List<GLGroupChartOfAccountsTable> gcoas = null;
        /// <summary>
        /// The file name is appended with nothing in between, so this prefix must carry its own
        /// trailing separator.
        /// </summary>
        string reportPath = VeltaTec.reportPath;
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Sets up the form only and loads no data, so calling the report builders after this
        /// constructor would hit null lists.
        /// </summary>
        public frmReportBudget()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Loads data and shows the modal preview inside the constructor, so the preview is open
        /// and closed before the caller gets the form back.
        /// </summary>
        public frmReportBudget(List<ReportBudgetTable> budgetEntries)
        {
            InitializeComponent();
            initData();
            printTheReport(budgetEntries);
        }
        public void initData()
        {

            gcoas = glc.populateGroupChartOfAccounts();
            // Needs at least twelve groups, because items 6 and 11 are read by position to bound
            // the account range.
            coas = glc.populateChartOfAccounts(gcoas[6].headerAccount, gcoas[11].totalAccount);
        }

        private void printTheReport(List<ReportBudgetTable> budgetEntries)
        {
            string reportTitle = string.Empty;
            string reportFileXml = string.Empty;
            string reportFile = string.Empty;
            // Needs a non-empty list, and only the first row decides the mode: an empty month
            // gives yearly, anything else monthly.
            if (budgetEntries[0].monthBudget.Equals(string.Empty))
            {
                reportTitle = "Budget Report Yearly";
                reportFile = "ReportBudgetYearly.xml";
                reportFileXml = reportPath + reportFile + "";
                createTheReport(reportTitle, reportFileXml, buildDataForBudgetYearly(budgetEntries));
            }
            else
            {
                reportTitle = "Budget Report Monthly";
                reportFile = "ReportBudgetMonthly.xml";
                reportFileXml = reportPath + reportFile + "";
                createTheReport(reportTitle, reportFileXml, buildDataForBudgetMonthly(budgetEntries));
            }
        }
        /// <summary>
        /// convert gcoa list to rbudget list
        /// </summary>
        /// <returns>rbudget list</returns>
        private List<ReportBudgetTable> converGCOAtoBudget()
        {
            // Two passes over the same groups so that all header rows are created before any total
            // rows; their final order comes later from sorting by account number.
            List<ReportBudgetTable> result = new List<ReportBudgetTable>();
            ReportBudgetTable itemBudget = null;
            // Counts only groups that matched an account, so skipped groups do not shift the
            // boundary. With 15 matches, the first 12 get debit types and the last 3 get credit
            // types.
            int arrowIndex = 0;
            foreach (GLGroupChartOfAccountsTable gcoa in gcoas)
            {
                ChartOfAccountsTable coa = coas.Find(i => i.idGroup == gcoa.id);
                if (coa != null)
                {
                    itemBudget = new ReportBudgetTable();
                    itemBudget.description = gcoa.headerName;
                    itemBudget.accountNumber = gcoa.headerAccount.ToString();
                    if (arrowIndex >= 0 && arrowIndex < 12)
                        itemBudget.accountType = DataType.headerAccounDebit;
                    else
                        itemBudget.accountType = DataType.headerAccountCredit;
                    arrowIndex++;
                    result.Add(itemBudget);
                }
            }
            // Reset so the totals pass applies the same 12-group boundary as the headers pass.
            arrowIndex = 0;
            foreach (GLGroupChartOfAccountsTable gcoa in gcoas)
            {
                ChartOfAccountsTable coa = coas.Find(i => i.idGroup == gcoa.id);
                if (coa != null)
                {
                    itemBudget = new ReportBudgetTable();
                    itemBudget.description = gcoa.totalName;
                    itemBudget.accountNumber = gcoa.totalAccount.ToString();
                    if (arrowIndex >= 0 && arrowIndex < 12)
                        itemBudget.accountType = DataType.totalAccountDebit;
                    else
                        itemBudget.accountType = DataType.totalAccountCredit;
                    arrowIndex++;
                    result.Add(itemBudget);
                }
            }
            return result;
        }
        /// <summary>
        /// get the business name to print
        /// </summary>
        /// <param name="mainBusinessTable">struct</param>
        /// <returns>string</returns>
        private string getCompanyName(MainBusinessInfoTable mainBusinessTable)
        {
            // Joins the name and the ID with a space; a missing record yields an empty string, so
            // the report prints no business line.
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " " + mainBusinessTable.businessID;
            return string.Empty;
        }
        private List<ReportBudgetTable> buildDataForBudgetYearly(List<ReportBudgetTable> budgetEntries)
        {
            List<ReportBudgetTable> gcoas_to_budget = converGCOAtoBudget();
            // Year and department come from the first incoming row before the group rows are
            // merged in, and are then copied to every row.
            string _year = budgetEntries[0].yearBudget;
            string _dept = budgetEntries[0].dept;
            MainBusinessInfoTable mainBusinessTable = this.glc.populateMainBusinessInfo();
            GLSetupTable glSetupTable = glc.populateGLSetup();
            // Appends to the caller's list itself before the sorted copy is made.
            budgetEntries.AddRange(gcoas_to_budget);
            // Sorts account numbers as strings, so "1000" comes before "200".
            budgetEntries = budgetEntries.OrderBy(i => i.accountNumber).ToList();
            string businessName = getCompanyName(mainBusinessTable);
            ReportBudgetTable itemSpace = new ReportBudgetTable();
            // Count is re-read on each pass, so inserted spacers are visited too. A single shared
            // spacer object is inserted after each credit header and gets the same stamped fields.
            for (int index = 0; index < budgetEntries.Count; index++)
            {
                budgetEntries[index].businessName = businessName;
                budgetEntries[index].preparedBy = glSetupTable.preparedBy;
                budgetEntries[index].closingStatement = glSetupTable.closingStatement;
                budgetEntries[index].yearBudget = _year;
                budgetEntries[index].dept = _dept;
                // The inserted spacer becomes the next row visited, so the blank line sits
                // straight after its credit header.
                if (budgetEntries[index].accountType == DataType.headerAccountCredit)
                    budgetEntries.Insert(index + 1, itemSpace);
            }
            return budgetEntries;
        }
        /// <summary>
        /// Same steps as the yearly builder, but it also copies the month to every row.
        /// </summary>
        private List<ReportBudgetTable> buildDataForBudgetMonthly(List<ReportBudgetTable> budgetEntries)
        {
            List<GLGroupChartOfAccountsTable> gcoas = glc.populateGroupChartOfAccounts();
            List<ReportBudgetTable> gcoas_to_budget = converGCOAtoBudget();
            string _year = budgetEntries[0].yearBudget;
            string _month = budgetEntries[0].monthBudget;
            string _dept = budgetEntries[0].dept;
            MainBusinessInfoTable mainBusinessTable = this.glc.populateMainBusinessInfo();
            GLSetupTable glSetupTable = glc.populateGLSetup();
            budgetEntries.AddRange(gcoas_to_budget);
            budgetEntries = budgetEntries.OrderBy(i => i.accountNumber).ToList();
            string businessName = getCompanyName(mainBusinessTable);
            ReportBudgetTable itemSpace = new ReportBudgetTable();
            for (int index = 0; index < budgetEntries.Count; index++)
            {
                budgetEntries[index].businessName = businessName;
                budgetEntries[index].preparedBy = glSetupTable.preparedBy;
                budgetEntries[index].closingStatement = glSetupTable.closingStatement;
                budgetEntries[index].yearBudget = _year;
                budgetEntries[index].monthBudget = _month;
                budgetEntries[index].dept = _dept;
                // Spacers follow only rows of type headerAccountCredit2; converGCOAtoBudget never
                // produces that type, so only incoming rows can trigger them.
                if (budgetEntries[index].accountType == DataType.headerAccountCredit2)
                    budgetEntries.Insert(index + 1, itemSpace);
            }
            return budgetEntries;
        }
        private void createTheReport(string reportName, string reportFileXml, List<ReportBudgetTable> dataForReports)
        {
            // print the report
            generateTheReport(reportName, reportFileXml, dataForReports);
        }
        /// <summary>
        /// Loads the named report from the XML definition, binds the row list as its recordset and
        /// shows the rendered document.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportBudgetTable> reportData)
        {
            // Instantiate object.
            CoolPrintPreviewControl _coolPrintPreviewControl = new CoolPrintPreviewControl();
            // The using block disposes the dialog once the modal preview is closed.
            using (CoolPrintPreviewDialog printPreviewDialog1 = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report = new C1.C1Report.C1Report();
                string template = reportFileXml;
                // load the XML report definition into the report...
                report.Load(template, reportName);
                // set the datasource
                report.DataSource.Recordset = reportData;
                // Set report's document to control's document.
                printPreviewDialog1.Document = report.Document;

                // Set dialogs size.
                printPreviewDialog1.WindowState = FormWindowState.Maximized;

                // Blocks until the user closes the preview.
                printPreviewDialog1.ShowDialog();
            }
        }
        /// <summary>
        /// Disposes designer components, then the form itself.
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
            this.Text = "frmReportBudget";
        }
    }
}
