/*
 * Builds a general-ledger journal report from selected ledger entries and shows it in a maximized
 * print preview that pages with the mouse wheel. initData loads the business info, GL setup and
 * department list into fields once. buildDataForGLEntries then fetches each ledger's detail lines
 * and emits one printed row per line with its debit or credit account, amount and department. It
 * separates ledgers with blank rows and appends a header, totals and debit and credit line counts.
 * Every row is stamped with the date range, business name and setup text before generateTheReport
 * binds the rows to the C1Report layout.
 */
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
    public class frmReportGLEntries : Form
    {
        // vars
        GLController glc;
        /// <summary>
        /// These three fields are filled by initData; the parameterless constructor leaves them
        /// null, so only the list constructor prepares them for a report.
        /// </summary>
        MainBusinessInfoTable mainBusinessTable;
        GLSetupTable glSetUp;
        List<MainDepartmentsTable> depts;
        string reportPath;
        private System.ComponentModel.IContainer components = null;

        public frmReportGLEntries()
        {
            InitializeComponent();

            glc = null;
            mainBusinessTable = null;
            glSetUp = null;
            depts = null;
            reportPath = VeltaTec.reportPath;
        }

        /// <summary>
        /// Order matters: reportPath and initData must be set before printTheReport, which reads
        /// both, and the preview is shown modally before the constructor returns.
        /// </summary>
        public frmReportGLEntries(List<GLPrintTable> glPrintEntries)
        {
            InitializeComponent();

            // init
            reportPath = VeltaTec.reportPath;
            initData();

            // go report
            printTheReport(glPrintEntries);
        }

        #region Events and Methods

        private void initData()
        {
            glc = new GLController();
            mainBusinessTable = glc.populateMainBusinessInfo();
            glSetUp = glc.populateGLSetup();
            depts = glc.populateMainDepartments();
        }

        /// <summary>
        /// Joins the business name and ID with four spaces before "ID: ", or returns an empty
        /// string when no business info was loaded.
        /// </summary>
        private string getCompanyName()
        {
            if(mainBusinessTable != null)
                return mainBusinessTable.businessName + "    ID: " + mainBusinessTable.businessID;
            else
                return string.Empty;

        }

        private void printTheReport(List<GLPrintTable> glPrintEntries)
        {
            string reportName = "GLEntries";
            string reportXmlFile = string.Empty;
            const string subFolder = @"/GLEntriesReports/";
            // Resolves to reportPath followed by "/GLEntriesReports/GLEntriesRptLayout1.xml".
            reportXmlFile = reportPath + subFolder + "GLEntriesRptLayout1.xml";
            // Create the report
            createTheReport(reportName, reportXmlFile, buildDataForGLEntries(glPrintEntries));
        }

        private void createTheReport(string reportName, string reportFileXml, List<GLPrintTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml,
            List<GLPrintTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();
            
            using (CoolPrintPreviewDialog printPreviewDialog1 = new CoolPrintPreviewDialog())
            {
                C1Report c1report = new C1Report();

                // get access to print preview control!!
                foreach (Control cntrl in printPreviewDialog1.Controls)
                {
                    if (cntrl is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)cntrl;
                        break;
                    }
                }
                cPrintPreviewControl.ZoomMode = ZoomMode.FullPage;
                // Each wheel turn resets scroll and full-page zoom, then pages. A positive delta
                // moves back one page but never below page 0, and any other delta moves forward
                // one page, e.g. wheel up from StartPage 2 shows page 1.
                cPrintPreviewControl.MouseWheel += delegate (object sender, MouseEventArgs e)
                {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    cPrintPreviewControl.ZoomMode = ZoomMode.FullPage;
                    // Scroll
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

                c1report.Load(reportFileXml, reportName);
                c1report.DataSource.Recordset = reportData;
                printPreviewDialog1.Document = c1report.Document;

                printPreviewDialog1.WindowState = FormWindowState.Maximized;
                printPreviewDialog1.ShowDialog();
            }
        }

        /// <summary>
        /// Maps a department id to its departmentID code through the list loaded by initData, or
        /// returns an empty string when it is not found.
        /// </summary>
        private string getDept(long idDept)
        {
            MainDepartmentsTable dept = depts.Find(d => d.id == idDept);
            if (dept != null)
                return dept.departmentID;
            else
                return string.Empty;
        }

        /// <summary>
        /// Rows come out in ledger order: for two ledgers with 2 and 3 detail lines, the list holds
        /// 2 rows, a blank, 3 rows and a blank, then the label, totals, blank and two count rows.
        /// </summary>
        private List<GLPrintTable> buildDataForGLEntries(List<GLPrintTable> glLedgerEntries)
        {
            // first, account
            List<ChartOfAccountsTable> accounts = glc.populateChartOfAccounts();

            List<LedgerDetailsTable> ledgersDetails = null;

            // container for rows
            List<GLPrintTable> gLPrintTables = new List<GLPrintTable>();
            GLPrintTable glPrintTable = null;
            GLPrintTable glPrintTableEmpty = null;
            int cntDebit = 0;
            int cntCredit = 0;

            // this is going to be based by ledger, a ledger has multiple rows, so ...
            for (int i = 0; i < glLedgerEntries.Count; i++)
            {
                // Detail lines are fetched per ledger, one data call for each selected entry.
                ledgersDetails = glc.populateLedgerDetailsByIdLedger(glLedgerEntries[i].idLedger);

                // For Loop all ledger details
                foreach (LedgerDetailsTable glLedgerDetail in ledgersDetails)
                {
                    // new row for each "row"
                    glPrintTable = new GLPrintTable();

                    // these columns are the same in each row !!
                    glPrintTable.description = glLedgerEntries[i].description;
                    glPrintTable.entryDate = glLedgerEntries[i].entryDate;
                    glPrintTable.checkNum = glLedgerEntries[i].checkNum;

                    // the rest
                    if (glLedgerDetail.credit == true)
                    {
                        // credit account
                        glPrintTable.creditAccount = accounts.Find(a => a.id == glLedgerDetail.idAccount).accountNumber.ToString();
                        glPrintTable.creditAmount = glLedgerDetail.amount;
                        glPrintTable.creditAmountStr = glPrintTable.creditAmount.ToString("N4");

                        // A department id of 0 skips the lookup and leaves dept unset.
                        if (glLedgerDetail.idDepartment != 0)
                            glPrintTable.dept = getDept(glLedgerDetail.idDepartment);

                        // Counts are of detail lines, not ledgers, and feed the two count rows at
                        // the end.
                        cntCredit += 1;
                    }
                    else if (glLedgerDetail.credit == false)
                    {
                        // debit account
                        glPrintTable.debitAccount = accounts.Find(a => a.id == glLedgerDetail.idAccount).accountNumber.ToString();
                        glPrintTable.debitAmount = glLedgerDetail.amount;
                        glPrintTable.debitAmountStr = glPrintTable.debitAmount.ToString("N4");

                        if (glLedgerDetail.idDepartment != 0)
                            glPrintTable.dept = getDept(glLedgerDetail.idDepartment);

                        cntDebit += 1;
                    }
                    // adding
                    gLPrintTables.Add(glPrintTable);
                }


                // adding "empty" row, to separate
                glPrintTableEmpty = new GLPrintTable();
                gLPrintTables.Add(glPrintTableEmpty);     
            }


            // finallly, add totals
            GLPrintTable glpt1 = new GLPrintTable();
            // This row only labels the amount columns of the totals row below it.
            glpt1.debitAmountStr = "Debit";
            glpt1.creditAmountStr = "Credit";
            gLPrintTables.Add(glpt1);
            GLPrintTable gLPrintTablesTotals = new GLPrintTable();
            gLPrintTablesTotals.description = "TOTAL";
            gLPrintTablesTotals.fontType = "B00";
            // Sums run over every row built so far; totals use two decimals while line amounts use
            // four, e.g. debits of 100 and 50.5 give "150.50".
            gLPrintTablesTotals.debitAmountStr = gLPrintTables.Sum(i => i.debitAmount).ToString("N2");
            gLPrintTablesTotals.creditAmountStr = gLPrintTables.Sum(i => i.creditAmount).ToString("N2");
            gLPrintTables.Add(gLPrintTablesTotals);

            // empty rows for totals
            gLPrintTables.Add(glPrintTableEmpty);
            // entries count 
            GLPrintTable gLPrintEntryCnt1 = new GLPrintTable();
            gLPrintEntryCnt1.description = "DEBIT Entries";
            gLPrintEntryCnt1.fontType = "Regular";
            // Both counts print in the debit amount column, e.g. three debit lines and two credit
            // lines print "3" and "2" on their rows.
            gLPrintEntryCnt1.debitAmountStr = cntDebit.ToString();
            gLPrintTables.Add(gLPrintEntryCnt1);

            GLPrintTable gLPrintEntryCnt2 = new GLPrintTable();
            gLPrintEntryCnt2.description = "CREDIT Entries";
            gLPrintEntryCnt2.fontType = "Regular";
            gLPrintEntryCnt2.debitAmountStr = cntCredit.ToString();
            gLPrintTables.Add(gLPrintEntryCnt2);


            // based also from business name and glsetup
            string companyName = getCompanyName();
            for (int i = 0; i < gLPrintTables.Count; i++)
            {
                // The date range is taken from the first entry, so at least one entry must be
                // passed, and the same range goes on every row.
                gLPrintTables[i].fromDate = glLedgerEntries[0].fromDate;
                gLPrintTables[i].toDate = glLedgerEntries[0].toDate;

                gLPrintTables[i].businessName = companyName;
                // glSetUp is read without a null check, so the GL setup must have loaded in
                // initData.
                gLPrintTables[i].preparedBy = glSetUp.preparedBy;
                gLPrintTables[i].closingStatement = glSetUp.closingStatement; 
            }


            // return
            return gLPrintTables;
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
            this.Text = "frmReportGLEntries";
        }
    }
}
