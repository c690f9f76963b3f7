/*
 * Builds a budget comparative income statement and shows it in a maximized C1Report print preview.
 * The report-taking constructors run the whole flow in order: set the inventory flag and custom
 * report info, load setup, group chart, accounts, departments and master entries in initData, then
 * run printTheReport. printTheReport picks a path from options.idDept. The value -2 gives one
 * combined section plus one section per department, built by refiltering the *ALL lists. Any other
 * value gives a single report. GetAllAccountDataNeededForReport fills the shared budget, account
 * and inventory lists that the build step reads, filtered by department.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using CoolPrintPreview;
using C1.C1Report;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {
        #region Data Members
        /// <summary>
        /// Folder prefix joined with the report name and ".xml" to find the report definition file.
        /// </summary>
        private string reportPath = VeltaTec.reportPath;
        private GLController glc = new GLController();
        private GLSetupTable glSetUp = null;
        private GLLog glErrorLog = null;
        /// <summary>
        /// Loaded in initData and checked by verifyChartOfAccounts, which can reset
        /// consolidate-thru values on these objects.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        private List<MainDepartmentsTable> depts = null;
        /// <summary>
        /// Master entries for the report. In the -2 path, masterEntriesALL points at this same
        /// list, so removals from one show in the other.
        /// </summary>
        private List<GLMasterTable> masterEntries = null;
        /// <summary>
        /// The *ALL lists hold every department's rows for the -2 path. Their non-ALL partners are
        /// reassigned to per-department subsets before each build.
        /// </summary>
        private List<GLMasterTable> masterEntriesALL = null;
        private List<ReportBudgetComparativeTable> allAccountsData = null;
        private List<ReportBudgetComparativeTable> allAccountsDataALL = null;
        private List<ReportBudgetComparativeTable> allInventoryAccountsData = null;
        private List<ReportBudgetComparativeTable> allInventoryAccountsDataALL = null;
        private List<BudgetTable> budgetEntries = null;
        private List<BudgetTable> budgetEntriesALL = null;
        private List<ReportBudgetComparativeTable> salesOrIncome = null;
        private List<ReportBudgetComparativeTable> costOfSales = null;
        private List<ReportBudgetComparativeTable> operatingExpense = null;
        private List<ReportBudgetComparativeTable> otherIncome = null;
        private List<ReportBudgetComparativeTable> otherExpenses = null;
        private List<ReportBudgetComparativeTable> provisionForTax = null;
        /// <summary>
        /// Groups whose totalAccount is above 0. Their ids are rewritten in initData.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> subHeaders = null;
        private bool hidePercentSign = false;
        private bool inventorySetupOK = false;
        private GLCustomReportInfo customerReportInfo = null;
        #endregion

        #region Constructors and set up procedures
        /// <summary>
        /// Only builds the controls. No data is loaded and no report is shown.
        /// </summary>
        public frmReportBudgetComparativeIncomeStatementNew()
        {
            InitializeComponent();
        }
        /// <summary>
        /// The constructors that take options load all data and show the report (a modal dialog)
        /// before construction finishes.
        /// </summary>
        public frmReportBudgetComparativeIncomeStatementNew(ReportOptions options, Boolean inventory)
        {
            inventorySetupOK = inventory;
            InitializeComponent();
            initData();
            printTheReport(options);
        }
        public frmReportBudgetComparativeIncomeStatementNew(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            customerReportInfo = reportInfo;
            InitializeComponent();
            initData();
            printTheReport(options);
        }
        public frmReportBudgetComparativeIncomeStatementNew(ReportOptions options, Boolean inventory, GLCustomReportInfo glCustomerReportInfo)
        {
            inventorySetupOK = inventory;
            customerReportInfo = glCustomerReportInfo;
            InitializeComponent();
            initData();
            printTheReport(options);
        }

        private void initGLLog()
        {
            glErrorLog = new GLLog();
        }

        /// <summary>
        /// Must run before printTheReport, which reads depts, gcoas, glSetUp and masterEntries.
        /// </summary>
        private void initData()
        {
            glc.initDataForReports();
            initGLLog();
            glSetUp = glc.populateGLSetup();

            gcoas = glc.populateGroupChartOfAccounts();
            subHeaders = gcoas.FindAll(gaSubHeaders => gaSubHeaders.totalAccount > 0);
            if (subHeaders.Count != 0)
            {
                // FindAll returns the same group objects, so the ids rewritten here also change
                // the entries in gcoas.
                SetGroupIdForSubheaders();
            }
            coas = glc.populateChartOfAccounts();
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            masterEntries = glc.populateGLMaster();
            verifyChartOfAccounts();
        }

        private void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < subHeaders.Count; i++)
            {
                // Each sub-header takes the id of the group whose range strictly contains its
                // header account. If no group contains it, the id becomes 0.
                subHeaders[i].id = GetGroupId(subHeaders[i].headerAccount);
            }
        }

        /// <summary>
        /// Returns the id of the first group in gcoas where headerAccount &lt; accountNum &lt;
        /// totalAccount, else 0. Because both bounds are strict, a group never matches its own
        /// header. Example: 4100 inside a group spanning 4000..4999 with id 5 returns 5.
        /// </summary>
        private long GetGroupId(Single accountNum)
        {
            long idGroup = 0;

            foreach (GLGroupChartOfAccountsTable gla in gcoas)
            {
                if ((accountNum > gla.headerAccount) &&
                    (accountNum < gla.totalAccount))
                {
                    idGroup = gla.id;
                    break;
                }
            }

            return idGroup;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Exact, case-sensitive name match. Only the first department with that name is
            // removed.
            int index = departments.FindIndex(d => d.departmentName == "ALLOCATION DEPARTMENT");

            if (index != -1)
                departments.RemoveAt(index);

            // The same list object, changed in place.
            return departments;
        }

        /// <summary>
        /// Any account whose non-zero consolidate-thru is not above its own number gets a message
        /// and is reset to 0. There is one message per such account. Example: account 5000 with
        /// thru 4000 is reset, and thru 6000 is kept.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string message = String.Empty;

            foreach (ChartOfAccountsTable acct in coas)
            {
                if (acct.accountConsolidateThru != 0)
                {
                    if (acct.accountNumber >= acct.accountConsolidateThru)
                    {
                        message = "The account number " + acct.accountNumber.ToString() +
                            " has a consolidate thru value of " + acct.accountConsolidateThru.ToString() +
                            ". The consolidate thru value will be set to 0.";
                        MessageBox.Show(message, "Valiation Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        acct.accountConsolidateThru = 0;
                    }
                }
            }
        }
        #endregion

        #region Support procedures
        /// <summary>
        /// Handles one department or the consolidated view. Codes in optionsChosen run in the order
        /// given, and a repeated code runs again.
        /// </summary>
        private void budgetComparativeReportHandler(ReportOptions options)
        {
            string reportName = "BudgetComparativeIncomeStatement.xml";
            string reportFileXml = String.Empty;
            string selectedOption = String.Empty;
            string[] optionList = options.optionsChosen.Split('|');

            foreach (string option in optionList)
            {
                if (option.Equals("P"))
                {
                    selectedOption = "BudgetComparativeIncomeStatement";
                    reportFileXml = reportPath + selectedOption + ".xml";
                    // Must fill the shared lists before buildDataForBudgetComparativeReport reads
                    // them.
                    GetAllAccountDataNeededForReport(options);
                    createTheReport(reportName, reportFileXml, buildDataForBudgetComparativeReport(options));
                }
                else if (option.Equals("C"))
                {
                    // The cast of endDate throws InvalidOperationException if no end date was set.
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet((DateTime)options.endDate);
                }
                else if (option.Equals("L"))
                {
                    frmReportDisclaimerLetter disclaimer = new frmReportDisclaimerLetter((DateTime)options.endDate);
                }
            }
        }

        /// <summary>
        /// Loads all data once, then points the working lists at the full sets so the first build
        /// covers every department together.
        /// </summary>
        private void budgetComparativeReportHandlerOptionALL(ReportOptions options)
        {
            string reportName = "BudgetComparativeIncomeStatement.xml";
            string reportFileXml = String.Empty;
            string selectedOption = String.Empty;

            // With idDept -2, this fills the *ALL lists and has already dropped department-0 rows
            // from them.
            GetAllAccountDataNeededForReport(options);
            masterEntries = masterEntriesALL;
            budgetEntries = budgetEntriesALL;
            allAccountsData = allAccountsDataALL;
            allInventoryAccountsData = allInventoryAccountsDataALL;

            string[] optionList = options.optionsChosen.Split('|');
            foreach (string option in optionList)
            {
                if (option.Equals("P"))
                {
                    selectedOption = "BudgetComparativeIncomeStatementALL";
                    reportFileXml = reportPath + selectedOption + ".xml";

                    List<ReportBudgetComparativeTable> test = new List<ReportBudgetComparativeTable>();

                    test.AddRange(buildDataForBudgetComparativeReport(options));
                    // Each section's last row gets a marker in pageOptions: "1" after the combined
                    // section, "2" after each department. Each build must return at least one row,
                    // or the index -1 throws ArgumentOutOfRangeException.
                    test[test.Count - 1].pageOptions = "1";
                    foreach (MainDepartmentsTable department in depts)
                    {
                        // This changes the caller's options. After the loop, idDept holds the last
                        // department's id.
                        options.idDept = department.id;
                        masterEntries = masterEntriesALL.FindAll(
                            m => m.idDepartment == department.id);
                        budgetEntries = budgetEntriesALL.FindAll(
                            b => b.idDept == department.id);
                        allAccountsData = allAccountsDataALL.FindAll(
                            d => d.idDept == department.id);
                        // Inventory data exists only when inventory printing found an account.
                        // Otherwise the last assigned value stays.
                        if (allInventoryAccountsDataALL != null)
                            allInventoryAccountsData = allInventoryAccountsDataALL.FindAll(
                                d => d.idDept == department.id);
                        List<ReportBudgetComparativeTable> temp = buildDataForBudgetComparativeReport(options);
                        temp[temp.Count - 1].pageOptions = "2";
                        test.AddRange(temp);
                    }

                    // The final row's marker is cleared, overwriting the "2" set on the last
                    // department.
                    test[test.Count - 1].pageOptions = "";
                    createTheReport(reportName, reportFileXml, test);
                }
                else if (option.Equals("C"))
                {
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet((DateTime)options.endDate);
                }
                else if (option.Equals("L"))
                {
                    frmReportDisclaimerLetter disclaimer = new frmReportDisclaimerLetter((DateTime)options.endDate);
                }
            }
        }

        private void printTheReport(ReportOptions options)
        {
            // An empty option string produces nothing.
            if (options.optionsChosen != String.Empty)
            {
                // With no departments, the report falls back to idDept 0, which applies no
                // department filter.
                if (depts.Count == 0)
                    options.idDept = 0;

                // -2 selects the all-departments layout.
                if (options.idDept == -2)
                {
                    budgetComparativeReportHandlerOptionALL(options);
                }
                else
                {
                    budgetComparativeReportHandler(options);
                }
            }
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportBudgetComparativeTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportBudgetComparativeTable> reportData)
        {
            // A placeholder control. It is replaced by the dialog's own preview control when one
            // is found.
            CoolPrintPreviewControl cPrintPreview = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog printPreview = new CoolPrintPreviewDialog())
            {
                C1Report report1 = new C1Report();

                // The dialog's inner preview control is found so scrolling can be turned off and
                // the mouse-wheel handler attached to it. If none is found, the handler goes on
                // the placeholder, which is never shown.
                foreach (var item in printPreview.Controls)
                {
                    if (item is CoolPrintPreviewControl)
                    {
                        cPrintPreview = (CoolPrintPreviewControl)item;
                        break;
                    }
                }

                cPrintPreview.AutoScroll = false;
                cPrintPreview.MouseWheel += mouseWheelHandler;

                // reportName selects the report definition inside the XML file. Both handlers use
                // the same name but load different files.
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;
                printPreview.Document = report1.Document;
                printPreview.WindowState = FormWindowState.Maximized;
                // Modal. The using block disposes the dialog after it closes.
                printPreview.ShowDialog();
            }
        }

        /// <summary>
        /// Both ends of the account range come from fixed positions in gcoas, so gcoas must have at
        /// least 12 entries.
        /// </summary>
        private void GetAllAccountDataNeededForReport(ReportOptions options)
        {
            ReportOptions acctOptions = new ReportOptions();
            acctOptions.idDept = options.idDept;
            acctOptions.startAccountNumber = (Single)gcoas[6].headerAccount;
            acctOptions.endAccountNumber = (Single)gcoas[11].totalAccount;

            // For a December 31 year end, the year starts on January 1 of the start date's year.
            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                DateTime date = new DateTime(options.startDate.Value.Year, 1, 1);
                acctOptions.startDate = date;
            }
            else
            {
                // businessYearEnd is parsed as a month number, and the year starts the month after
                // it. Example: "6" gives 6 % 12 + 1 = 7, so a March start date becomes July 1 of
                // the year before. A non-numeric value throws FormatException.
                int endYear = int.Parse(glSetUp.businessYearEnd);
                DateTime date = GetStartOfFinancialYear(options.startDate.Value, endYear % 12 + 1);
                acctOptions.startDate = date;
            }

            acctOptions.endDate = options.endDate;

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                if (options.idDept == -2)
                {
                    // The calendar-year all-departments path loads the budget by year, not by date
                    // range. Rows with id 0 are dropped.
                    budgetEntriesALL = glc.populateBudget(options.startDate.Value.Year);
                    budgetEntriesALL.RemoveAll(x => x.id == 0);
                }
                else
                    budgetEntries = glc.PopulateBudget(acctOptions.startDate.Value, acctOptions.endDate.Value);
            }
            else
            {
                if (options.idDept == -2)
                {
                    budgetEntriesALL = glc.PopulateBudget(acctOptions.startDate.Value, acctOptions.endDate.Value);
                    budgetEntriesALL.RemoveAll(x => x.id == 0);
                }
                else
                    budgetEntries = glc.PopulateBudget(acctOptions.startDate.Value, acctOptions.endDate.Value);
            }

            if (options.idDept == -2)
            {
                // Department-0 rows are removed, so the all-departments sections leave them out.
                allAccountsDataALL = glc.populateComparativeBudgetReport(acctOptions);
                allAccountsDataALL.RemoveAll(d => d.idDept == 0);
            }
            else
            {
                allAccountsData = glc.populateComparativeBudgetReport(acctOptions);
            }

            if (glSetUp.printInventoryPL)
            {
                // Only the account for type 8 is fetched, over the same dates and department, with
                // start and end set to that one number.
                int whichAccount = 8;
                ChartOfAccountsTable result = glc.populateCOAbyAcctType(whichAccount);
                if (result != null)
                {
                    acctOptions.startAccountNumber = result.accountNumber;
                    acctOptions.endAccountNumber = result.accountNumber;
                    if (options.idDept == -2)
                        allInventoryAccountsDataALL = glc.populateComparativeBudgetReport(acctOptions);
                    else
                        allInventoryAccountsData = glc.populateComparativeBudgetReport(acctOptions);
                }
            }

            // idDept 0 keeps every row unfiltered.
            if (acctOptions.idDept == 0)
            {
            }
            else if (acctOptions.idDept == -1)
            {
                // -1 keeps only rows with no department (id 0).
                allAccountsData = allAccountsData.FindAll(all => all.idDept == 0);
                masterEntries = masterEntries.FindAll(all => all.idDepartment == 0);
                budgetEntries = budgetEntries.FindAll(all => all.idDept == 0);
                if (allInventoryAccountsData != null)
                    allInventoryAccountsData = allInventoryAccountsData.FindAll(all => all.idDept == 0);
            }
            else if (acctOptions.idDept == -2)
            {
                // Same list as masterEntries, so this RemoveAll also drops department-0 entries
                // from masterEntries.
                masterEntriesALL = masterEntries;
                masterEntriesALL.RemoveAll(all => all.idDepartment == 0);
                if (allInventoryAccountsDataALL != null)
                    allInventoryAccountsDataALL.RemoveAll(all => all.idDept == 0);
            }
            else
            {
                // A specific department keeps its own rows plus the rows with department 0.
                allAccountsData = allAccountsData.FindAll(
                    all => all.idDept == acctOptions.idDept || all.idDept == 0);
                masterEntries = masterEntries.FindAll(
                    all => all.idDepartment == acctOptions.idDept || all.idDepartment == 0);
                budgetEntries = budgetEntries.FindAll(
                    all => all.idDept == acctOptions.idDept || all.idDept == 0);
                if (allInventoryAccountsData != null)
                    allInventoryAccountsData = allInventoryAccountsData.FindAll(
                        all => all.idDept == acctOptions.idDept || all.idDept == 0);
            }
        }

        /// <summary>
        /// Returns the first day of the start month on or before date. Example: start month 7 with
        /// a September date gives July 1 of the same year, and with a March date gives July 1 of
        /// the year before.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Rejects months outside 1..12 with ArgumentException.
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid start month.", "startMonthOfFinancialYear");

            var startOfFinancialYearThisCalendarYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                startOfFinancialYearThisCalendarYear = startOfFinancialYearThisCalendarYear.AddYears(-1);
            }

            return startOfFinancialYearThisCalendarYear;
        }

        /// <summary>
        /// Returns the index of the account numbered exactly accountConsolidateThru. Otherwise it
        /// takes the first account in list order numbered at or above that value and returns the
        /// index before it. Example: accounts 4000, 4100, 4200 with thru 4150 give 1. Thru 5000
        /// finds none and returns Count, which is 3. Thru 3000 gives -1.
        /// </summary>
        private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            float accountNumber = 0;

            int nextIndex = accounts.FindIndex(acct => acct.accountNumber == accountConsolidateThru);
            if (nextIndex == -1)
            {
                foreach (ChartOfAccountsTable acct in accounts)
                {
                    if (accountConsolidateThru > acct.accountNumber)
                    {
                        continue;
                    }
                    else
                    {
                        accountNumber = acct.accountNumber;
                        break;
                    }
                }
                // When no account reached the threshold, accountNumber is still 0. This search
                // then fails unless an account numbered 0 exists.
                nextIndex = accounts.FindIndex(acct => acct.accountNumber == accountNumber);

                if (nextIndex == -1)
                    return accounts.Count();
                else
                    return nextIndex - 1;
            }
            else
                return nextIndex;
        }

        /// <summary>
        /// Sums amount over the rows for this account's id. No matching rows gives 0.
        /// </summary>
        private decimal glEntries(ChartOfAccountsTable acct, List<ReportBudgetComparativeTable> acctEntries)
        {
            decimal balance = acctEntries.FindAll(
                x => x.idChartOfAccounts == acct.id).Sum(item => item.amount);
            return balance;
        }

        private decimal setGLAmounts(ChartOfAccountsTable acct, List<ReportBudgetComparativeTable> acctEntries, ReportOptions options)
        {
            decimal openingBalance = glEntries(acct, acctEntries);
            // Adds the master opening balance for the start date's year and department. startDate
            // must be set, or .Value throws.
            openingBalance += getOpeningBalancesFromMaster(acct.id, options.startDate.Value.Year, options.idDept);
            return openingBalance;
        }
        #endregion
    }
}
