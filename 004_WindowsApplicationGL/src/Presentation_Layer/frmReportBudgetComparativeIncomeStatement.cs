/*
 * Builds and previews a budget comparative report from general-ledger data. A constructor that
 * takes report options loads the setup, the group and account charts, the departments and the
 * ledger master rows, then runs the report straight away. printTheReport picks a path by
 * department id. An id of -1 builds a combined section followed by one section per department, and
 * any other id builds a single section. Both paths load actual amounts and budget rows for the
 * financial year ending at the chosen end date into shared fields; the all-department path later
 * swaps these fields for per-department subsets. The rows feed a C1 report layout loaded from XML
 * and shown in a modal, maximised print preview.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1Reports;
using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {
        /// <summary>
        /// Prefix joined directly with the report name and ".xml"; no separator is inserted between
        /// them.
        /// </summary>
        string reportPath;
        GLController glc;
        GLSetupTable glSetUp;
        GLLog glErrorLog;
        List<ChartOfAccountsTable> coas;
        List<GLGroupChartOfAccountsTable> gcoas;
        List<MainDepartmentsTable> depts;
        List<GLMasterTable> masterEntries;
        /// <summary>
        /// Working set read while building report rows. In the all-department path it points at the
        /// ALL lists or at per-department subsets of them.
        /// </summary>
        List<ReportBudgetComparativeTable> allAccountsData;
        List<ReportBudgetComparativeTable> allInventoryAccountsData;
        List<BudgetTable> budgetEntries;
        /// <summary>
        /// The ALL lists hold data for every department and are filled only when idDept is -1.
        /// </summary>
        List<GLMasterTable> masterEntriesALL;
        List<ReportBudgetComparativeTable> allAccountsDataALL;
        List<BudgetTable> budgetEntriesALL;
        List<ReportBudgetComparativeTable> salesOrIncome;
        List<ReportBudgetComparativeTable> costOfSales;
        List<ReportBudgetComparativeTable> operatingExpense;
        List<ReportBudgetComparativeTable> otherIncome;
        List<ReportBudgetComparativeTable> otherExpenses;
        List<ReportBudgetComparativeTable> provisionForTax;
        /// <summary>
        /// Group rows that are neither header nor total; initData overwrites their id with the id
        /// of the group that encloses them.
        /// </summary>
        List<GLGroupChartOfAccountsTable> subHeaders;
        bool hidePercentSign;
        bool inventorySetupOK;
        GLCustomReportInfo customerReportInfo;
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Only initialises fields and designer components; no data is loaded and no report is
        /// produced.
        /// </summary>
        public frmReportBudgetComparativeIncomeStatement()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            budgetEntries = null;
            masterEntriesALL = null;
            allAccountsDataALL = null;
            budgetEntriesALL = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            subHeaders = null;
            hidePercentSign = false;
            inventorySetupOK = false;
            customerReportInfo = null;
            components = null;

            InitializeComponent();
        }

        /// <summary>
        /// Loads the data and prints during construction, so the preview dialog opens and blocks
        /// before the caller can show this form.
        /// </summary>
        public frmReportBudgetComparativeIncomeStatement(ReportOptions options, bool inventory)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            budgetEntries = null;
            masterEntriesALL = null;
            allAccountsDataALL = null;
            budgetEntriesALL = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            subHeaders = null;
            hidePercentSign = false;
            inventorySetupOK = false;
            customerReportInfo = null;
            components = null;

            inventorySetupOK = inventory;

            InitializeComponent();

            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Same flow as the other printing constructors, with the custom report info stored before
        /// InitializeComponent runs.
        /// </summary>
        public frmReportBudgetComparativeIncomeStatement(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            budgetEntries = null;
            masterEntriesALL = null;
            allAccountsDataALL = null;
            budgetEntriesALL = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            subHeaders = null;
            hidePercentSign = false;
            inventorySetupOK = false;
            customerReportInfo = null;
            components = null;

            customerReportInfo = reportInfo;

            InitializeComponent();

            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Stores both the inventory flag and the custom report info, then loads the data and
        /// prints at once.
        /// </summary>
        public frmReportBudgetComparativeIncomeStatement(ReportOptions options, bool inventory, GLCustomReportInfo glCustomerReportInfo)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            budgetEntries = null;
            masterEntriesALL = null;
            allAccountsDataALL = null;
            budgetEntriesALL = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            subHeaders = null;
            hidePercentSign = false;
            inventorySetupOK = false;
            customerReportInfo = null;
            components = null;

            inventorySetupOK = inventory;
            customerReportInfo = glCustomerReportInfo;

            InitializeComponent();

            initData();
            printTheReport(options);
        }

        void initGLLog()
        {
            glErrorLog = new GLLog();
        }

        /// <summary>
        /// initDataForReports must run before any populate call. Subheader ids depend on gcoas
        /// being loaded first, and the chart of accounts is checked only after coas is filled.
        /// </summary>
        void initData()
        {
            glc.initDataForReports();
            initGLLog();

            glSetUp = glc.populateGLSetup();
            gcoas = glc.populateGroupChartOfAccounts();

            subHeaders = gcoas.FindAll(x => (x.isHeader == false && x.isTotal == false));
            if (subHeaders.Count != 0)
            {
                SetGroupIdForSubheaders();
            }


            coas = glc.populateChartOfAccounts();

            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            masterEntries = glc.populateGLMaster();

            verifyChartOfAccounts();
        }

        void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < subHeaders.Count; i++)
            {
                subHeaders[i].id = GetGroupId(subHeaders[i].headerAccount);
            }
        }

        /// <summary>
        /// Returns the id of the first group, in gcoas order, whose header and total strictly
        /// enclose the number, or 0 if none does. For example, a group running from 4000 to 4999
        /// matches 4100, but not 4000 itself.
        /// </summary>
        long GetGroupId(float accountNum)
        {
            long id = 0;
            foreach (GLGroupChartOfAccountsTable gcoa in gcoas)
            {
                if (accountNum > gcoa.headerAccount && accountNum < gcoa.totalAccount)
                {
                    id = gcoa.id;
                    break;
                }
            }
            return id;
        }

        /// <summary>
        /// Removes only the first department whose id is 1, changing the passed list in place and
        /// returning that same list. Later code treats the remaining count as the number of real
        /// departments.
        /// </summary>
        List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int deptIndex = departments.FindIndex(x => (x.id == 1));
            if (deptIndex != -1)
                departments.RemoveAt(deptIndex);

            return departments;
        }

        /// <summary>
        /// A nonzero consolidate-thru must be above the account's own number. Otherwise the user is
        /// told and the value is set to 0, which turns off consolidation for that account in the
        /// range sums below.
        /// </summary>
        void verifyChartOfAccounts()
        {
            string tempString = string.Empty;

            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru != 0f)
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        tempString = "Account " + coa.accountNumber.ToString() + " contains account " + coa.accountConsolidateThru.ToString() + ". Setting accountConsolidateThru equal to zero.";
                        MessageBox.Show(tempString, "Chart Of Accounts Verification", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        coa.accountConsolidateThru = 0f;
                    }
                }
            }
        }

        /// <summary>
        /// Loads every department's data once, then shows the combined figures followed by one
        /// section per department in a single report.
        /// </summary>
        void budgetComparativeReportHandlerOptionALL(ReportOptions options)
        {
            string reportName = "rptBudgetComparative";
            string reportFileXml = string.Empty;
            string tempPath = string.Empty;

            getAllAccountDataNeededForReport(options);

            // Points the working lists at the full data so the first block is built across all
            // departments.
            masterEntries = masterEntriesALL;
            budgetEntries = budgetEntriesALL;
            allAccountsData = allAccountsDataALL;

            // Each part must match a name exactly, including case; a space around '|' stops the
            // match.
            string[] reports = options.optionsChosen.Split(new char[] { '|' });

            foreach (string report in reports)
            {
                if (report.Equals("Budget Comparative Report"))
                {
                    tempPath = "rptBudgetComparative";
                    reportFileXml = reportPath + tempPath + ".xml";

                    List<ReportBudgetComparativeTable> reportData = new List<ReportBudgetComparativeTable>();
                    // Built while options.idDept is still -1, so this first block holds the
                    // combined figures.
                    reportData.AddRange(buildDataForBudgetComparativeReport(options));
                    // Identify the last row of data for each department and add a new page break at the end of each one
                    reportData[reportData.Count - 1].pageOptions = "@p New Page Header @e";

                    foreach (MainDepartmentsTable dept in depts)
                    {
                        // Writes into the caller's options object; after the loop, idDept holds
                        // the id of the last department, not -1.
                        options.idDept = dept.id;
                        // masterEntriesALL and the ALL lists stay whole, and each pass narrows the
                        // working lists to one department.
                        masterEntries = masterEntriesALL.FindAll(x => (x.idDepartment == options.idDept));
                        budgetEntries = budgetEntriesALL.FindAll(x => (x.idDept == options.idDept));
                        allAccountsData = allAccountsDataALL.FindAll(y => (y.idDept == options.idDept));

                        // The builder must return at least one row for each department, because
                        // the last row is indexed directly.
                        List<ReportBudgetComparativeTable> temp = buildDataForBudgetComparativeReport(options);
                        // Identify the last row of data for each department and add a new page break at the end of each one
                        temp[temp.Count - 1].pageOptions = "@p New Page Header @e";
                        reportData.AddRange(temp);
                    }
                    // Get rid of the page break on the last row
                    reportData[reportData.Count - 1].pageOptions = "";
                    createTheReport(reportName, reportFileXml, reportData);
                }

                if (report.Equals("Cover Sheet"))
                {
                    // Reads endDate.Value, so an end date must be set whenever this entry is
                    // chosen.
                    frmReportCoverSheet newCoverSheet = new frmReportCoverSheet(options.endDate.Value);
                }

                if (report.Equals("Disclaimer Letter"))
                {
                    frmReportDisclaimerLetter newDisclaimerLetter = new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Handles one department, or all departments combined when idDept is 0. Data is loaded
        /// inside the loop, once for each matching entry.
        /// </summary>
        void budgetComparativeReportHandler(ReportOptions options)
        {
            string reportName = "rptBudgetComparative";
            string reportFileXml = string.Empty;
            string tempPath = string.Empty;

            string[] reports = options.optionsChosen.Split(new char[] { '|' });

            foreach (string report in reports)
            {
                if (report.Equals("Budget Comparative Report"))
                {
                    tempPath = "rptBudgetComparative";
                    reportFileXml = reportPath + tempPath + ".xml";

                    getAllAccountDataNeededForReport(options);
                    createTheReport(reportName, reportFileXml, buildDataForBudgetComparativeReport(options));
                }

                if (report.Equals("Cover Sheet"))
                {
                    frmReportCoverSheet newCoverSheet = new frmReportCoverSheet(options.endDate.Value);
                }

                if (report.Equals("Disclaimer Letter"))
                {
                    frmReportDisclaimerLetter newDisclaimerLetter = new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// An empty selection does nothing. An id of -1 takes the per-department path, and any
        /// other id, including 0, takes the single-section path.
        /// </summary>
        void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != string.Empty)
            {
                if (options.idDept == -1)
                {
                    budgetComparativeReportHandlerOptionALL(options);
                }
                else
                {
                    budgetComparativeReportHandler(options);
                }
            }
        }

        void createTheReport(string reportName, string reportFileXml, List<ReportBudgetComparativeTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the named report definition from the XML file and binds the list as its recordset,
        /// so list order is the row order in the report.
        /// </summary>
        void generateTheReport(string reportName, string reportFileXml, List<ReportBudgetComparativeTable> reportData)
        {
            CoolPrintPreviewControl cpPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog dialog = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1report1 = new C1.C1Report.C1Report();
                c1report1.Layout.Orientation = C1.C1Report.OrientationEnum.Auto;
                c1report1.Load(reportFileXml, reportName);
                c1report1.DataSource.Recordset = reportData;

                dialog.Document = c1report1.Document;
                dialog.WindowState = FormWindowState.Maximized;
                // Modal: control returns only after the preview is closed, and the dialog is then
                // disposed by the using block.
                dialog.ShowDialog();
            }
        }

        /// <summary>
        /// Loads actual and budget data for the financial year ending at options.endDate. Results
        /// go into the ALL fields when idDept is -1, and into the working fields otherwise.
        /// </summary>
        void getAllAccountDataNeededForReport(ReportOptions options)
        {
            ReportOptions tempOptions = new ReportOptions();

            // gcoas needs at least 12 entries. The range runs from the header of entry 6 to the
            // total of entry 11, zero-based.
            tempOptions.startAccountNumber = gcoas[6].headerAccount;
            tempOptions.endAccountNumber = gcoas[11].totalAccount;

            if (glSetUp.businessYearEnd.Equals("Dec"))
            {
                // A December year end means a calendar year, so the range starts on 1 January of
                // the end date's year.
                tempOptions.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
            }
            else
            {
                // Any value other than "Dec" must parse as a month number, or int.Parse throws.
                // The year starts the month after it ends. For example, 6 gives a start month of
                // 7, so an end date in March starts the year on July 1 of the previous calendar
                // year. A value of 12 wraps round to a start month of 1.
                int endMonth = int.Parse(glSetUp.businessYearEnd);
                DateTime acStart = GetStartOfFinancialYear(options.endDate.Value, endMonth % 12 + 1);
                tempOptions.startDate = acStart;
            }
            // Only the date range and account range are set on tempOptions, and no department is
            // set, so the query returns rows for every department.
            tempOptions.endDate = options.endDate;

            if (options.idDept == -1)
                allAccountsDataALL = glc.populateComparativeBudgetReport(tempOptions);
            else
            {
                allAccountsData = glc.populateComparativeBudgetReport(tempOptions);
            }

            // The budget is loaded by calendar year when the business year ends in December, and
            // by the financial-year date range otherwise.
            if (options.idDept == -1)
            {
                if (glSetUp.businessYearEnd.Equals("Dec"))
                    budgetEntriesALL = glc.populateBudget(options.endDate.Value.Year);
                else
                    budgetEntriesALL = glc.PopulateBudget(tempOptions.startDate.Value, tempOptions.endDate.Value);
            }
            else
            {
                if (glSetUp.businessYearEnd.Equals("Dec"))
                {
                    budgetEntries = glc.populateBudget(options.endDate.Value.Year);
                }
                else
                {
                    budgetEntries = glc.PopulateBudget(tempOptions.startDate.Value, tempOptions.endDate.Value);
                }
            }

            // Copies the full master list loaded by initData; this must happen before the
            // all-department handler narrows masterEntries.
            if (options.idDept == -1)
                masterEntriesALL = masterEntries;

            // An id of 0 keeps every department combined, and -1 is split later per department, so
            // only a specific id filters here.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                {
                    allAccountsData = allAccountsData.FindAll(x => (x.idDept == options.idDept));
                    budgetEntries = budgetEntries.FindAll(x => (x.idDept == options.idDept));
                }
            }

            // Loads a single account of type 8 when inventory printing is on. It reuses
            // tempOptions' dates with a one-account range.
            if (glSetUp.printInventoryPL)
            {
                int acctTypeID = 8;
                ChartOfAccountsTable cs = glc.populateCOAbyAcctType(acctTypeID);
                if (cs != null)
                {
                    tempOptions.startAccountNumber = cs.accountNumber;
                    tempOptions.endAccountNumber = cs.accountNumber;

                    allInventoryAccountsData = glc.populateComparativeBudgetReport(tempOptions);
                }
            }
        }

        /// <summary>
        /// Example: an end date in March with a start month of 7 first gives 1 July of that year.
        /// Because 3 is less than 7, the result is 1 July of the previous year. A start month
        /// outside 1 to 12 throws.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Month must be 1-12.", "startMonthOfFinancialYear");
            DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            if (date.Month < startMonthOfFinancialYear)
            {
                startOfFinancialYear = startOfFinancialYear.AddYears(-1);   // start month is larger than current month, so the current year hasn't got there yet.
            }
            return startOfFinancialYear;
        }

        /// <summary>
        /// Assumes accounts sorted by ascending number. An exact match returns its own index.
        /// Otherwise it returns the index just before the first account at or above the limit: for
        /// 100, 200, 300 with a limit of 250, it returns 1. A limit above every account returns
        /// Count, and one below the first returns -1.
        /// </summary>
        int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            //Find the index of the item AFTER
            float accountNumber = (float)0;
            int tempIndex = accounts.FindIndex(x => x.accountNumber == accountConsolidateThru);
            if (tempIndex == -1)
            {
                foreach (ChartOfAccountsTable temp in accounts)
                {
                    if (accountConsolidateThru > temp.accountNumber)
                    {
                        continue;
                    }
                    else
                    {
                        accountNumber = temp.accountNumber;
                        break;
                    }
                }
                tempIndex = accounts.FindIndex(x => x.accountNumber == accountNumber);
                if (tempIndex == -1)
                    return accounts.Count();
                else
                    return (tempIndex - 1);
            }
            else
                return (tempIndex);
        }

        /// <summary>
        /// Sums every row whose account number equals the account's exactly; the numbers are floats
        /// compared with ==.
        /// </summary>
        decimal glEntries(ChartOfAccountsTable acct, List<ReportBudgetComparativeTable> acctEntries)
        {
            return acctEntries.FindAll(x => x.accountNumber == acct.accountNumber).Sum(x => x.amount);
        }

        /// <summary>
        /// Actual amount for one account: its ledger rows plus its opening balance for the start
        /// year.
        /// </summary>
        decimal setGLAmounts(ChartOfAccountsTable acct, List<ReportBudgetComparativeTable> acctEntries, ReportOptions options)
        {
            decimal temp = glEntries(acct, acctEntries);
            // The opening balance is taken for the year of the start date, as in
            // consolidateMasterEntries.
            temp += getOpeningBalancesFromMaster(acct.id, options.startDate.Value.Year, options.idDept);

            return temp;
        }

        /// <summary>
        /// Rows are matched on noType equal to the year. An id of 0 takes the first match when no
        /// departments remain, and otherwise sums across all departments. An id of -1 sums all
        /// matches, and a specific id takes the first match for that department. No match gives 0.
        /// </summary>
        decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable tempEntry = null;
            decimal openingBalance = 0;

            if (idDept == 0)
            {
                if (depts.Count == 0)
                {
                    tempEntry = masterEntries.Find(x => (x.idChartOfAccounts == idCoa & x.noType == year));
                }
                else
                {
                    openingBalance = masterEntries.FindAll(x => (x.idChartOfAccounts == idCoa & x.noType == year)).Sum(x => x.openingBalance);
                }
            }
            else
            {
                if (idDept == -1)
                    openingBalance = masterEntries.FindAll(x => (x.idChartOfAccounts == idCoa & x.noType == year)).Sum(x => x.openingBalance);
                else
                    tempEntry = masterEntries.Find(x => (x.idChartOfAccounts == idCoa & x.noType == year & x.idDepartment == idDept));
            }

            if (tempEntry != null)
                openingBalance = tempEntry.openingBalance;

            return openingBalance;
        }

        /// <summary>
        /// Adds the start-year opening balances of every account whose number lies between this
        /// account and its consolidate-thru, both ends included.
        /// </summary>
        decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, ReportOptions options)
        {
            decimal openingBalanceCombined = 0;

            // With consolidate-thru at 0, as verifyChartOfAccounts may set it, no positive account
            // number fits, so the sum is 0.
            List<ChartOfAccountsTable> tempAccts = accounts.FindAll(x => (x.accountNumber >= coa.accountNumber & x.accountNumber <= coa.accountConsolidateThru));

            foreach (ChartOfAccountsTable tempAcct in tempAccts)
            {
                // This uses the start date's year, as setGLAmounts does.
                openingBalanceCombined += getOpeningBalancesFromMaster(tempAcct.id, options.startDate.Value.Year, options.idDept);
            }

            return openingBalanceCombined;
        }

        /// <summary>
        /// Sums ledger amounts over the same inclusive range used for the opening balances, so the
        /// account itself is counted as well.
        /// </summary>
        decimal consolidateGLEntries(ChartOfAccountsTable coa, List<ReportBudgetComparativeTable> accountEntries)
        {
            return accountEntries.FindAll(x => (x.accountNumber >= coa.accountNumber & x.accountNumber <= coa.accountConsolidateThru)).Sum(x => x.amount);
        }

        /// <summary>
        /// Consolidated counterpart of setGLAmounts: range ledger totals plus range opening
        /// balances.
        /// </summary>
        decimal setGLAmountsConsolidated(ChartOfAccountsTable acct, List<ChartOfAccountsTable> acctGroupEntries, List<ReportBudgetComparativeTable> glEntries, ReportOptions options)
        {
            decimal temp = consolidateGLEntries(acct, glEntries);
            temp += consolidateMasterEntries(acct, acctGroupEntries, options);

            return temp;
        }

        /// <summary>
        /// Keeps rows dated from start to end inclusive. With C# lifted comparisons, a null date on
        /// either side fails both tests, so such rows are dropped, and a null start or end date
        /// gives an empty list.
        /// </summary>
        List<ReportBudgetComparativeTable> setActualGLEntries(ReportOptions options)
        {
            List<ReportBudgetComparativeTable> tempActual = allAccountsData.FindAll(x => (x.entryDate >= options.startDate & x.entryDate <= options.endDate));

            return tempActual;
        }
    }
}
