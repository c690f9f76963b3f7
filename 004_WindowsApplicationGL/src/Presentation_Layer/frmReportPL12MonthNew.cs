/*
 * Builds and previews a twelve-month profit and loss statement from general ledger data, with one
 * column per calendar month ending at the chosen end date. A constructor that receives report
 * options loads the setup, group chart, chart of accounts, departments and master balances through
 * GLController. printTheReport then picks either a single report or one report split into
 * department blocks. Both paths fetch ledger rows into the form's fields.
 * buildDataForPL12MonthReport turns each of six account groups into formatted rows, adds subtotal
 * rows and stamps every row with header text, and the rows are bound to a C1Report layout shown in
 * a maximized print preview. Many methods read and replace the shared lists and last12Months, so
 * they only work when called in that order.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using C1.C1Report;
using WindowsApplication_GL.Business_Layer;
using System.Drawing;
using System.Drawing.Printing;
using CoolPrintPreview;


namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL12MonthNew : Form
    {
        /// <summary>
        /// Folder prefix for report layout files; the handlers append the file name and ".xml"
        /// directly, so the prefix has to end with a path separator.
        /// </summary>
        private string reportPath;
        /// <summary>
        /// Every chart, master and ledger query in this form goes through this controller.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Setup record that supplies the inventory switch, the subtotal captions, the preparer,
        /// the closing statement and the page count flag used while rows are built.
        /// </summary>
        private GLSetupTable glSetUp;
        private GLLog glErrorLog;
        /// <summary>
        /// Chart of accounts; verifyChartOfAccounts may clear consolidateThru values on these
        /// objects in place, and the grouping methods read account numbers, names and consolidation
        /// ranges from it.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Group chart entries are read by position: items 6 through 11 give the header account,
        /// total account and header name of the six report groups, so the list must hold at least
        /// twelve entries.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Departments with the "GEN" entry removed; when the list is empty, printTheReport forces
        /// the department choice to zero.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Ledger rows that the group builders currently sum; replaced by filtered subsets for the
        /// department choice and, in the per-department path, reset for each department.
        /// </summary>
        private List<ReportPL12MonthTable> allAccountsData;
        /// <summary>
        /// Per-department ledger source with department 0 rows removed; filled only when idDept is
        /// MINUS_TWO_LONG.
        /// </summary>
        private List<ReportPL12MonthTable> allAccountsDataALL;
        /// <summary>
        /// Master records read by getOpeningBalancesFromMaster; narrowed by department the same way
        /// as allAccountsData.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// Second fetch of the master records, from which the per-department path narrows a subset
        /// for each department.
        /// </summary>
        private List<GLMasterTable> masterEntriesDEPTS;
        /// <summary>
        /// Ledger rows of the beginning and ending inventory accounts; they stay null unless
        /// printInventoryPL is set and the matching account is found, and the null checks before
        /// each filter depend on that.
        /// </summary>
        private List<ReportPL12MonthTable> allInventoryAccountsData;
        private List<ReportPL12MonthTable> allEndingInventoryAccountsData;
        /// <summary>
        /// Per-department sources for the two inventory lists, filled and trimmed the same way as
        /// allAccountsDataALL.
        /// </summary>
        private List<ReportPL12MonthTable> allInventoryAccountsDataDEPTS;
        private List<ReportPL12MonthTable> allEndingInventoryAccountsDataDEPTS;
        /// <summary>
        /// Rows of the six report groups, kept as fields so the subtotal methods can read each
        /// group's last X6 totals row after all groups are built.
        /// </summary>
        private List<ReportPL12MonthTable> salesGroup;
        private List<ReportPL12MonthTable> costOfSalesGroup;
        private List<ReportPL12MonthTable> operatingExpenseGroup;
        private List<ReportPL12MonthTable> otherIncomeGroup;
        private List<ReportPL12MonthTable> otherExpensesGroup;
        private List<ReportPL12MonthTable> provisionForTaxGroup;
        /// <summary>
        /// Twelve consecutive calendar-month ranges; index 0 is the first column, and the list is
        /// rebuilt at the start of each buildDataForPL12MonthReport call.
        /// </summary>
        private List<MonthRange> last12Months = new List<MonthRange>();
        private MainBusinessInfoTable mainBusinessTable;
        /// <summary>
        /// When true, cost of sales gets computed beginning and ending inventory rows in place of
        /// the ledger rows for those accounts; it takes effect only when glSetUp.printInventoryPL
        /// is also set.
        /// </summary>
        private bool inventorySetup;
        /// <summary>
        /// Custom header values; when non-null with changedValues set, its report name, preparer
        /// and closing statement replace the setup values.
        /// </summary>
        private GLCustomReportInfo customerReportInfo;

        /// <summary>
        /// Only builds the form and resets the state fields; this constructor loads no data and
        /// shows no report.
        /// </summary>
        public frmReportPL12MonthNew()
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            allAccountsData = null;
            allAccountsDataALL = null;
            masterEntries = null;
            masterEntriesDEPTS = null;
            allInventoryAccountsData = null;
            allEndingInventoryAccountsData = null;
            allInventoryAccountsDataDEPTS = null;
            allEndingInventoryAccountsDataDEPTS = null;
            salesGroup = null;
            costOfSalesGroup = null;
            operatingExpenseGroup = null;
            otherIncomeGroup = null;
            otherExpensesGroup = null;
            provisionForTaxGroup = null;
            last12Months = new List<MonthRange>();
            mainBusinessTable = null;
            inventorySetup = false;
            customerReportInfo = null;
        }

        //Constructor for Inventory
        public frmReportPL12MonthNew(ReportOptions options, bool inventory)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            allAccountsData = null;
            allAccountsDataALL = null;
            masterEntries = null;
            masterEntriesDEPTS = null;
            allInventoryAccountsData = null;
            allEndingInventoryAccountsData = null;
            allInventoryAccountsDataDEPTS = null;
            allEndingInventoryAccountsDataDEPTS = null;
            salesGroup = null;
            costOfSalesGroup = null;
            operatingExpenseGroup = null;
            otherIncomeGroup = null;
            otherExpensesGroup = null;
            provisionForTaxGroup = null;
            last12Months = new List<MonthRange>();
            mainBusinessTable = null;
            inventorySetup = false;
            customerReportInfo = null;
            // The flag has to be set before initData and printTheReport, because
            // buildDataForPL12MonthReport reads it while the rows are built.
            inventorySetup = inventory;
            initData();
            // The report runs inside the constructor; for a screen preview the modal dialog is
            // shown here, so construction returns only after it is closed.
            printTheReport(options);
        }

        //Constructor for Custom
        public frmReportPL12MonthNew(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            allAccountsData = null;
            allAccountsDataALL = null;
            masterEntries = null;
            masterEntriesDEPTS = null;
            allInventoryAccountsData = null;
            allEndingInventoryAccountsData = null;
            allInventoryAccountsDataDEPTS = null;
            allEndingInventoryAccountsDataDEPTS = null;
            salesGroup = null;
            costOfSalesGroup = null;
            operatingExpenseGroup = null;
            otherIncomeGroup = null;
            otherExpensesGroup = null;
            provisionForTaxGroup = null;
            last12Months = new List<MonthRange>();
            mainBusinessTable = null;
            inventorySetup = false;
            customerReportInfo = null;
            // Assigned after the null reset above so the header override is in place before the
            // report is built.
            customerReportInfo = reportInfo;
            initData();
            printTheReport(options);
        }

        //Constructor for Custom with Inventory
        public frmReportPL12MonthNew(ReportOptions options, bool inventory, GLCustomReportInfo glCustomerReportInfo)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            glErrorLog = null;
            coas = null;
            gcoas = null;
            depts = null;
            allAccountsData = null;
            allAccountsDataALL = null;
            masterEntries = null;
            masterEntriesDEPTS = null;
            allInventoryAccountsData = null;
            allEndingInventoryAccountsData = null;
            allInventoryAccountsDataDEPTS = null;
            allEndingInventoryAccountsDataDEPTS = null;
            salesGroup = null;
            costOfSalesGroup = null;
            operatingExpenseGroup = null;
            otherIncomeGroup = null;
            otherExpensesGroup = null;
            provisionForTaxGroup = null;
            last12Months = new List<MonthRange>();
            mainBusinessTable = null;
            inventorySetup = false;
            customerReportInfo = null;
            // Both the inventory flag and the custom header are set before the data load and the
            // report run that read them.
            inventorySetup = inventory;
            customerReportInfo = glCustomerReportInfo;
            initData();
            printTheReport(options);
        }

        private void initGLLog()
        {
            // Each data load creates a new log object.
            glErrorLog = new GLLog();
        }

        /// <summary>
        /// Loads everything that does not depend on the report options. The master records are
        /// fetched twice, so the per-department path has its own list to narrow while masterEntries
        /// is narrowed separately. verifyChartOfAccounts runs last because it edits the accounts
        /// just loaded.
        /// </summary>
        private void initData()
        {
            initGLLog();
            glSetUp = glc.populateGLSetup();
            gcoas = glc.populateGroupChartOfAccounts();
            coas = glc.populateChartOfAccounts();
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            mainBusinessTable = glc.populateMainBusinessInfo();
            masterEntries = glc.populateGLMaster();
            masterEntriesDEPTS = glc.populateGLMaster();
            verifyChartOfAccounts();
        }

        /// <summary>
        /// Removes the first department whose departmentID is "GEN" from the list in place and
        /// returns the same list; if none matches, the list comes back unchanged.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "GEN");
            if (index != -1) departments.RemoveAt(index);
            return departments;
        }


        /// <summary>
        /// Clears any consolidate-through value that is not above the account's own number. After
        /// this pass every remaining consolidated range starts at its own account and ends later.
        /// The grouping code relies on that: a range from 4000 through 3000 would match no account,
        /// not even its own. The changes are made to the shared account objects.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string s = string.Empty;

            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru != NumberConstants.ZERO_FLOAT)
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        coa.accountConsolidateThru = NumberConstants.ZERO_FLOAT;
                    }
                }
            }
        }

        /// <summary>
        /// Does nothing when no output choice was made. With no departments on file, the department
        /// choice is forced to zero, which applies no department filter. MINUS_TWO_LONG selects the
        /// per-department report, and any other value a single report.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != String.Empty)
            {
                if (depts.Count == 0)
                    options.idDept = NumberConstants.ZERO_LONG;

                if (options.idDept == NumberConstants.MINUS_TWO_LONG) pl12MonthReportDEPTSHandler(options);
                else pl12MonthReportHandler(options);
            }
        }

        /// <summary>
        /// Single report path. The data is always fetched, but only the "Screen Preview" choice
        /// builds rows and opens the preview; other choices produce no output here.
        /// </summary>
        private void pl12MonthReportHandler(ReportOptions options)
        {
            string reportName = "PL12MonthNew";
            string fileName = String.Empty;
            string path = String.Empty;

            
            // Must run before buildDataForPL12MonthReport, which reads the start date it sets and
            // the ledger and master lists it fills.
            getAllAccountDataNeededForReport(options);
            if (options.optionsChosen == "Screen Preview")
            {
                fileName = "PL12MonthNew";
                path = reportPath + fileName + ".xml";

                createTheReport(reportName, path, buildDataForPL12MonthReport(options));
            }


        }

        /// <summary>
        /// Per-department path. It builds a summary block for all departments first, then one block
        /// per department, all appended to one list that is shown as a single report. The final row
        /// of each block carries a pageOptions tag that marks which kind of block it ends.
        /// </summary>
        private void pl12MonthReportDEPTSHandler(ReportOptions options)
        {
            string reportName = "PL12MonthNew";
            string fileName = String.Empty;
            string path = String.Empty;
            
            List<ReportPL12MonthTable> dataForOneDepartment = new List<ReportPL12MonthTable>();
            // With idDept at MINUS_TWO_LONG, this call fills the ALL and DEPTS lists with
            // department 0 rows removed.
            getAllAccountDataNeededForReport(options);
            // Switches the working lists to the department sources, so the first block covers all
            // departments together.
            allAccountsData = allAccountsDataALL;
            allInventoryAccountsData = allInventoryAccountsDataDEPTS;
            allEndingInventoryAccountsData = allEndingInventoryAccountsDataDEPTS;
            masterEntries = masterEntriesDEPTS;

            if (options.optionsChosen == "Screen Preview")
            {
                fileName = "PL12MonthNew";
                path = reportPath + fileName + ".xml";

                // idDept is still MINUS_TWO_LONG here, so opening balances for this summary block
                // are summed across departments.
                dataForOneDepartment.AddRange(buildDataForPL12MonthReport(options));

                // The last row of every block is the blank lastEntry row that
                // buildDataForPL12MonthReport always appends, so the list is never empty here and
                // tagging that row changes no printed amount.
                dataForOneDepartment[dataForOneDepartment.Count - 1].pageOptions = "LastSummaryPageAccounts";

                foreach (MainDepartmentsTable dept in depts)
                {
                    // options.idDept is overwritten for each department. It drives the header
                    // label and the opening balance lookup in the build call, and it is left at
                    // the last department's id afterwards.
                    options.idDept = dept.id;
                    // Each filter starts from the DEPTS source, not from the previous department's
                    // subset, so departments never narrow each other.
                    allAccountsData = allAccountsDataALL.FindAll((i => i.idDept == options.idDept));
                    // A null inventory list means no inventory rows were fetched, and it stays
                    // null for every department.
                    if(allInventoryAccountsData != null)
                        allInventoryAccountsData = allInventoryAccountsDataDEPTS.FindAll((i => i.idDept == options.idDept));
                    if(allEndingInventoryAccountsData != null)
                        allEndingInventoryAccountsData = allEndingInventoryAccountsDataDEPTS.FindAll((i => i.idDept == options.idDept));
                    masterEntries = masterEntriesDEPTS.FindAll((i => i.idDepartment == options.idDept));
                    List<ReportPL12MonthTable> curDept = buildDataForPL12MonthReport(options);
                    curDept[curDept.Count - 1].pageOptions = "NoSummaryPageAccounts";
                    dataForOneDepartment.AddRange(curDept);
                }

                // The very last row, which ends the final department block, has its tag cleared to
                // an empty string.
                dataForOneDepartment[dataForOneDepartment.Count - 1].pageOptions = "";
                createTheReport(reportName, path, dataForOneDepartment);
            }
        }

        /// <summary>
        /// Widens options to the whole profit and loss account range and to twelve full calendar
        /// months, fetches the ledger rows and, if enabled, the inventory account rows, and then
        /// narrows or prepares them for the department choice. It changes options in place, and
        /// later code relies on the new startDate and endDate.
        /// </summary>
        private void getAllAccountDataNeededForReport(ReportOptions options)
        {
            // The range runs from the header of group 6 to the total of group 11, which spans all
            // six report groups, so one query covers every group.
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;

            //This will gather the entries for the whole year up to the ending date
            DateTime startDate12Months = options.endDate.Value.AddMonths(-11);
            string currentMonth = startDate12Months.Month.ToString();
            // Example: an end date of 15 March gives a start of 1 April of the year before and, on
            // the next line, an end of 31 March, which makes twelve whole months.
            options.startDate = new DateTime(startDate12Months.Year, startDate12Months.Month, 1);
            options.endDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, DateTime.DaysInMonth(options.endDate.Value.Year, options.endDate.Value.Month));

            // Fetched for every choice; the department branches below filter this list.
            allAccountsData = glc.populatePL12MonthTable(options);
            // Inventory rows are fetched from 1 January of the start year, not from the report
            // start, so the months before the first column are available for the opening inventory
            // figure.
            if (glSetUp.printInventoryPL)
            {
                ReportOptions ropt = new ReportOptions();

                // Accounts of types 8 and 10 are looked up here; when either account is missing,
                // its inventory lists stay null.
                int begInvInt = 8;
                int endInvInt = 10;

                ChartOfAccountsTable beginningInventoryInfo = glc.populateCOAbyAcctType(begInvInt);
                ChartOfAccountsTable endingInventoryInfo = glc.populateCOAbyAcctType(endInvInt);

                if (beginningInventoryInfo != null)
                {
                    ropt.startAccountNumber = beginningInventoryInfo.accountNumber;
                    ropt.endAccountNumber = beginningInventoryInfo.accountNumber;
                    ropt.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
                    ropt.endDate = options.endDate;
                    ropt.idDept = options.idDept;
                    ropt.signChange = options.signChange;
                    allInventoryAccountsData = glc.populatePL12MonthTable(ropt);
                    // A second call fills the per-department source that the MINUS_TWO_LONG branch
                    // trims with RemoveAll.
                    allInventoryAccountsDataDEPTS = glc.populatePL12MonthTable(ropt);
                }

                if (endingInventoryInfo != null)
                {
                    // ropt is reused and only its account range changes, so the dates, department
                    // and sign match the beginning inventory query.
                    ropt.startAccountNumber = endingInventoryInfo.accountNumber;
                    ropt.endAccountNumber = endingInventoryInfo.accountNumber;
                    allEndingInventoryAccountsData = glc.populatePL12MonthTable(ropt);
                    allEndingInventoryAccountsDataDEPTS = glc.populatePL12MonthTable(ropt);
                }
            }
            //should never go here unless no departments are registered
            if (options.idDept == NumberConstants.ZERO_LONG)
            {
                //empty on purpose
            }
            else if (options.idDept == NumberConstants.MINUS_ONE_LONG)
            {
                // MINUS_ONE_LONG keeps only the ledger rows and master records that have
                // department 0.
                allAccountsData = allAccountsData.FindAll((i => i.idDept == NumberConstants.ZERO_LONG));
                masterEntries = masterEntries.FindAll((i => i.idDepartment == NumberConstants.ZERO_LONG));
                if(allInventoryAccountsData != null)
                    allInventoryAccountsData = allInventoryAccountsData.FindAll((i => i.idDept == NumberConstants.ZERO_LONG));
                if(allEndingInventoryAccountsData != null)
                    allEndingInventoryAccountsData = allEndingInventoryAccountsData.FindAll((i => i.idDept == NumberConstants.ZERO_LONG));
            }
            else if (options.idDept == NumberConstants.MINUS_TWO_LONG)
            {
                // MINUS_TWO_LONG refetches the ledger into the ALL source and strips department 0
                // rows from every department source. allAccountsData keeps the full fetch until
                // the handler replaces it.
                allAccountsDataALL = glc.populatePL12MonthTable(options);
                allAccountsDataALL.RemoveAll((i => i.idDept == NumberConstants.ZERO_LONG));
                masterEntriesDEPTS.RemoveAll((i => i.idDepartment == NumberConstants.ZERO_LONG));
                if(allInventoryAccountsDataDEPTS != null)
                    allInventoryAccountsDataDEPTS.RemoveAll((i => i.idDept == NumberConstants.ZERO_LONG));
                if(allEndingInventoryAccountsDataDEPTS != null)
                    allEndingInventoryAccountsDataDEPTS.RemoveAll((i => i.idDept == NumberConstants.ZERO_LONG));
            }
            else
            {
                // Any other value is a department id, and only that department's rows and master
                // records are kept.
                allAccountsData = allAccountsData.FindAll((i => i.idDept == options.idDept));
                masterEntries = masterEntries.FindAll((i => i.idDepartment == options.idDept));
                if(allInventoryAccountsData != null)
                    allInventoryAccountsData = allInventoryAccountsData.FindAll((i => i.idDept == options.idDept));
                if(allEndingInventoryAccountsData != null)
                    allEndingInventoryAccountsData = allEndingInventoryAccountsData.FindAll((i => i.idDept == options.idDept));
            }
        }

        //this is for 'zero entries' reports
        private List<ReportPL12MonthTable> emptyEntries()
        {
            // Builds three placeholder subtotal rows of types X1, X2 and X3, captioned with the
            // setup's gross profit, net operating income and net income texts, with every month
            // shown as "$ --".
            List<ReportPL12MonthTable> emptyList = new List<ReportPL12MonthTable>();
            ReportPL12MonthTable grossProfit = new ReportPL12MonthTable();
            grossProfit.accountName = glSetUp.PLSGrossProfit;
            grossProfit.accountType = "X1";
            grossProfit.month1AmountStr = "$ --";
            grossProfit.month2AmountStr = "$ --";
            grossProfit.month3AmountStr = "$ --";
            grossProfit.month4AmountStr = "$ --";
            grossProfit.month5AmountStr = "$ --";
            grossProfit.month6AmountStr = "$ --";
            grossProfit.month7AmountStr = "$ --";
            grossProfit.month8AmountStr = "$ --";
            grossProfit.month9AmountStr = "$ --";
            grossProfit.month10AmountStr = "$ --";
            grossProfit.month11AmountStr = "$ --";
            grossProfit.month12AmountStr = "$ --";

            emptyList.Add(grossProfit);

            ReportPL12MonthTable operIncome = new ReportPL12MonthTable();
            operIncome.accountName = glSetUp.PLSNetOperIncome;
            operIncome.accountType = "X2";
            operIncome.month1AmountStr = "$ --";
            operIncome.month2AmountStr = "$ --";
            operIncome.month3AmountStr = "$ --";
            operIncome.month4AmountStr = "$ --";
            operIncome.month5AmountStr = "$ --";
            operIncome.month6AmountStr = "$ --";
            operIncome.month7AmountStr = "$ --";
            operIncome.month8AmountStr = "$ --";
            operIncome.month9AmountStr = "$ --";
            operIncome.month10AmountStr = "$ --";
            operIncome.month11AmountStr = "$ --";
            operIncome.month12AmountStr = "$ --";

            emptyList.Add(operIncome);

            ReportPL12MonthTable netIncome = new ReportPL12MonthTable();
            netIncome.accountName = glSetUp.PLSNetIncomeOrLoss;
            netIncome.accountType = "X3";
            netIncome.month1AmountStr = "$ --";
            netIncome.month2AmountStr = "$ --";
            netIncome.month3AmountStr = "$ --";
            netIncome.month4AmountStr = "$ --";
            netIncome.month5AmountStr = "$ --";
            netIncome.month6AmountStr = "$ --";
            netIncome.month7AmountStr = "$ --";
            netIncome.month8AmountStr = "$ --";
            netIncome.month9AmountStr = "$ --";
            netIncome.month10AmountStr = "$ --";
            netIncome.month11AmountStr = "$ --";
            netIncome.month12AmountStr = "$ --";

            emptyList.Add(netIncome);

            return emptyList;
        }

        /// <summary>
        /// Returns the opening balance of one account for one year from masterEntries. Zero and
        /// MINUS_TWO_LONG sum the records of every department, MINUS_ONE_LONG sums only department
        /// 0 records, and any other value takes the first record of that department. No match gives
        /// 0. Example: records of 100 for department 3 and 50 for department 0 give 150 for zero,
        /// 50 for MINUS_ONE_LONG and 100 for department 3.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            decimal begBalance;
            begBalance = 0;

            if (idDept == NumberConstants.ZERO_LONG)
                begBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
            else if (idDept == NumberConstants.MINUS_ONE_LONG)
                begBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == NumberConstants.ZERO_LONG).Sum(i => i.openingBalance);
            else if (idDept == NumberConstants.MINUS_TWO_LONG)
                begBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
            else
            {
                entry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept);
                if (entry != null)
                    begBalance = entry.openingBalance;
            }
            

            return begBalance;
        }

        /// <summary>
        /// Variant that ignores records whose opening balance is zero. Zero with no departments,
        /// and any specific department id, take the first nonzero record. Zero with departments,
        /// and MINUS_ONE_LONG, sum the nonzero records across all departments. MINUS_TWO_LONG
        /// matches only records whose department id is MINUS_TWO_LONG itself.
        /// </summary>
        private decimal getOpeningBalancesFromMaster2(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            decimal begBalance;
            begBalance = 0;

            if (idDept == NumberConstants.ZERO_LONG)
            {
                if (depts.Count == 0)
                {
                    entry = masterEntries.Find(i=> i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != NumberConstants.ZERO_DECIMAL);
                }
                else 
                {
                    begBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != NumberConstants.ZERO_DECIMAL).Sum(i => i.openingBalance);
                }       
            }
            else if (idDept == NumberConstants.MINUS_ONE_LONG)
                begBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != NumberConstants.ZERO_DECIMAL).Sum(i => i.openingBalance);
            else
            {
                if (idDept == NumberConstants.MINUS_TWO_LONG)
                    entry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != NumberConstants.ZERO_DECIMAL);
                else
                    entry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != NumberConstants.ZERO_DECIMAL);
            }


            // Only the single-record branches set entry, so a found record replaces the zero
            // balance. The summing branches leave entry null and keep their sum.
            if(entry != null)
                begBalance = entry.openingBalance;

            return begBalance;
        }

        /// <summary>
        /// Opening inventory before the first report month: the balance passed in plus the summed
        /// debit and credit amounts of this account from 1 January of the start year through the
        /// last day of the month before the start month. Example: an opening balance of 100 and
        /// entries of 20 and -5 in those months give 115.
        /// </summary>
        private decimal GetBeginingInventoryBalances(ReportPL12MonthTable inventoryInfo, MonthRange monthEntry, ReportOptions options, decimal openingBalances)
        {
            DateTime inventoryStartDate;
            DateTime inventoryEndDate;
            decimal total;
            total = NumberConstants.ZERO_DECIMAL;

            inventoryStartDate = new DateTime(options.startDate.Value.Year, NumberConstants.FIRST_MONTH, NumberConstants.FIRST_DAY);
            inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month-1, DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month-1));


            List<ReportPL12MonthTable> inventoryData = allInventoryAccountsData.FindAll((i => i.entryDate >= inventoryStartDate
                                                            && i.entryDate <= inventoryEndDate
                                                            && i.idChartOfAccounts == inventoryInfo.idChartOfAccounts));

                total = inventoryData.Sum(i => i.debitAmount + i.creditAmount) + openingBalances;

            return total;
        }

        /// <summary>
        /// Sums the ending inventory account's entries within one month and subtracts the amount
        /// passed in, which InventoryHandler supplies as that month's beginning figure. Example:
        /// month entries of 150 against a beginning figure of 120 give 30.
        /// </summary>
        private decimal GetEndingInventoryBalances(ReportPL12MonthTable inventoryInfo, MonthRange monthEntry, ReportOptions options, decimal openingBalances)
        {
            decimal total;
            total = NumberConstants.ZERO_DECIMAL;

            List<ReportPL12MonthTable> inventoryData = allEndingInventoryAccountsData.FindAll((i => i.entryDate >= monthEntry.startDate
                                                            && i.entryDate <= monthEntry.endDate
                                                            && i.idChartOfAccounts == inventoryInfo.idChartOfAccounts));


                total = inventoryData.Sum(i => i.debitAmount + i.creditAmount) - openingBalances;


            return total;
        }

        /// <summary>
        /// Fills twelve cumulative beginning inventory figures. The first column is the opening
        /// balance plus all entries from 1 January up to the day before the first report month, and
        /// each later column adds the previous month's entries to the previous column. Example:
        /// opening 100, earlier entries of 20 and first-month entries of 5 give 120 for month 1 and
        /// 125 for month 2.
        /// </summary>
        private void setBegInventoryAmtByMonth(ReportPL12MonthTable inventory, ReportOptions options, decimal openingBalance)
        {
            DateTime inventoryStartDate;
            DateTime inventoryEndDate;
            decimal total;
            total = NumberConstants.ZERO_DECIMAL;
            inventoryStartDate = new DateTime(options.startDate.Value.Year, NumberConstants.FIRST_MONTH, NumberConstants.FIRST_DAY);
            // When the report starts in January, this end date falls before the start date,
            // nothing matches, and month 1 equals the opening balance.
            inventoryEndDate = last12Months[0].startDate.Value.AddDays(-1);

            // Both account bounds use startAccountNumber, so only the single account that
            // setInventory put in the range is summed.
            List<ReportPL12MonthTable> inventoryData = allInventoryAccountsData.FindAll((i => i.entryDate >= inventoryStartDate
                                                            && i.entryDate <= inventoryEndDate
                                                            && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.startAccountNumber));

            total = openingBalance + inventoryData.Sum(i => (i.debitAmount + i.creditAmount));

            inventory.month1Amount = total;
            // Column n adds the entries of month n-1, so each column reflects inventory as it
            // stood when that month began.
            inventory.month2Amount = inventory.month1Amount + getBegInventoryGLEntries(last12Months[0], options);
            inventory.month3Amount = inventory.month2Amount + getBegInventoryGLEntries(last12Months[1], options);
            inventory.month4Amount = inventory.month3Amount + getBegInventoryGLEntries(last12Months[2], options);
            inventory.month5Amount = inventory.month4Amount + getBegInventoryGLEntries(last12Months[3], options);
            inventory.month6Amount = inventory.month5Amount + getBegInventoryGLEntries(last12Months[4], options);
            inventory.month7Amount = inventory.month6Amount + getBegInventoryGLEntries(last12Months[5], options);
            inventory.month8Amount = inventory.month7Amount + getBegInventoryGLEntries(last12Months[6], options);
            inventory.month9Amount = inventory.month8Amount + getBegInventoryGLEntries(last12Months[7], options);
            inventory.month10Amount = inventory.month9Amount + getBegInventoryGLEntries(last12Months[8], options);
            inventory.month11Amount = inventory.month10Amount + getBegInventoryGLEntries(last12Months[9], options);
            inventory.month12Amount = inventory.month11Amount + getBegInventoryGLEntries(last12Months[10], options);

        }

        /// <summary>
        /// Fills twelve cumulative ending inventory figures. Month 1 is the ending account's
        /// entries from 1 January through the end of the first report month, minus the opening
        /// balance passed in, and each later column adds that month's own entries. Example: entries
        /// of 130 through month 1 and an opening balance of 100 give 30, and 10 more in month 2
        /// give 40.
        /// </summary>
        private void setEndInventoryAmtByMonth(ReportPL12MonthTable inventory, ReportOptions options, decimal openingBalance)
        {
            DateTime inventoryStartDate;
            decimal total;
            total = NumberConstants.ZERO_DECIMAL;
            inventoryStartDate = new DateTime(options.startDate.Value.Year, NumberConstants.FIRST_MONTH, NumberConstants.FIRST_DAY);

            List<ReportPL12MonthTable> inventoryData = allEndingInventoryAccountsData.FindAll((i => i.entryDate >= inventoryStartDate
                                                            && i.entryDate <= last12Months[0].endDate
                                                            && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber));


            total = inventoryData.Sum(i => (i.debitAmount + i.creditAmount)) - 1 * openingBalance;

            inventory.month1Amount = total;
            // Unlike the beginning row, column n adds month n's own entries, using indexes 1
            // through 11.
            inventory.month2Amount = inventory.month1Amount + getEndInventoryGLEntries(last12Months[1], options);
            inventory.month3Amount = inventory.month2Amount + getEndInventoryGLEntries(last12Months[2], options);
            inventory.month4Amount = inventory.month3Amount + getEndInventoryGLEntries(last12Months[3], options);
            inventory.month5Amount = inventory.month4Amount + getEndInventoryGLEntries(last12Months[4], options);
            inventory.month6Amount = inventory.month5Amount + getEndInventoryGLEntries(last12Months[5], options);
            inventory.month7Amount = inventory.month6Amount + getEndInventoryGLEntries(last12Months[6], options);
            inventory.month8Amount = inventory.month7Amount + getEndInventoryGLEntries(last12Months[7], options);
            inventory.month9Amount = inventory.month8Amount + getEndInventoryGLEntries(last12Months[8], options);
            inventory.month10Amount = inventory.month9Amount + getEndInventoryGLEntries(last12Months[9], options);
            inventory.month11Amount = inventory.month10Amount + getEndInventoryGLEntries(last12Months[10], options);
            inventory.month12Amount = inventory.month11Amount + getEndInventoryGLEntries(last12Months[11], options);

        }

        /// <summary>
        /// Sums debit plus credit of the beginning inventory rows dated inside one month and within
        /// the account range of the options.
        /// </summary>
        private decimal getBegInventoryGLEntries(MonthRange month, ReportOptions options)
        {
            List<ReportPL12MonthTable> inventory = allInventoryAccountsData.FindAll((i => i.entryDate >= month.startDate
                                                                                        && i.entryDate <= month.endDate
                                                                                        && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber));
            return inventory.Sum(i => (i.debitAmount + i.creditAmount));
        }

        /// <summary>
        /// The same month sum taken over the ending inventory rows.
        /// </summary>
        private decimal getEndInventoryGLEntries(MonthRange month, ReportOptions options)
        {
            List<ReportPL12MonthTable> inventory = allEndingInventoryAccountsData.FindAll((i => i.entryDate >= month.startDate
                                                                                && i.entryDate <= month.endDate
                                                                                && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber));
            return inventory.Sum(i => (i.debitAmount + i.creditAmount));

        }

        /// <summary>
        /// Alternative chain that links the two inventory rows month by month. Each beginning
        /// figure is the negated ending figure of the month before, and each ending figure is that
        /// month's entries minus the beginning figure. Example: a beginning of 120 and month 1
        /// entries of 150 give an ending of 30, so month 2 begins at -30.
        /// </summary>
        private void InventoryHandler(ReportPL12MonthTable begInventory, ReportPL12MonthTable endInventory, ReportOptions options)
        {
            decimal begOpeningBalance;
            begOpeningBalance = NumberConstants.ZERO_DECIMAL;
            decimal begOpeningBalanceCY;
            begOpeningBalanceCY = NumberConstants.ZERO_DECIMAL;
            int startDateYear = last12Months[0].startDate.Value.Year;
            int endDateYear = last12Months[11].startDate.Value.Year;

            if(startDateYear != endDateYear)
                begOpeningBalanceCY = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, endDateYear, options.idDept);

            // The opening balance is taken for the year of the first report month.
            begOpeningBalance = getOpeningBalancesFromMaster(begInventory.idChartOfAccounts, last12Months[0].startDate.Value.Year, options.idDept);

            begInventory.month1Amount = GetBeginingInventoryBalances(begInventory, last12Months[0], options, begOpeningBalance);
            endInventory.month1Amount = GetEndingInventoryBalances(endInventory, last12Months[0], options, begInventory.month1Amount);
            begInventory.month2Amount = -1 * endInventory.month1Amount;
            endInventory.month2Amount = GetEndingInventoryBalances(endInventory, last12Months[1], options, begInventory.month2Amount);

            begInventory.month3Amount = -1 * endInventory.month2Amount;
            endInventory.month3Amount = GetEndingInventoryBalances(endInventory, last12Months[2], options, begInventory.month3Amount);

            begInventory.month4Amount = -1 * endInventory.month3Amount;
            endInventory.month4Amount = GetEndingInventoryBalances(endInventory, last12Months[3], options, begInventory.month4Amount);

            begInventory.month5Amount = -1 * endInventory.month4Amount;
            endInventory.month5Amount = GetEndingInventoryBalances(endInventory, last12Months[4], options, begInventory.month5Amount);

            begInventory.month6Amount = -1 * endInventory.month5Amount;
            endInventory.month6Amount = GetEndingInventoryBalances(endInventory, last12Months[5], options, begInventory.month6Amount);

            begInventory.month7Amount = -1 * endInventory.month6Amount;
            endInventory.month7Amount = GetEndingInventoryBalances(endInventory, last12Months[6], options, begInventory.month7Amount);

            begInventory.month8Amount = -1 * endInventory.month7Amount;
            endInventory.month8Amount = GetEndingInventoryBalances(endInventory, last12Months[7], options, begInventory.month8Amount);

            begInventory.month9Amount = -1 * endInventory.month8Amount;
            endInventory.month9Amount = GetEndingInventoryBalances(endInventory, last12Months[8], options, begInventory.month9Amount);

            begInventory.month10Amount = -1 * endInventory.month9Amount;
            endInventory.month10Amount = GetEndingInventoryBalances(endInventory, last12Months[9], options, begInventory.month10Amount);

            begInventory.month11Amount = -1 * endInventory.month10Amount;
            endInventory.month11Amount = GetEndingInventoryBalances(endInventory, last12Months[10], options, begInventory.month11Amount);

            begInventory.month12Amount = -1 * endInventory.month11Amount;
            endInventory.month12Amount = GetEndingInventoryBalances(endInventory, last12Months[11], options, begInventory.month12Amount);
        }

//for the inventory formula
        private List<ReportPL12MonthTable> setInventory(ReportOptions options)
        {
            // Builds the two computed inventory rows for cost of sales. Accounts of types 8, 9 and
            // 10 are looked up. The type 9 account supplies the beginning row's name and number,
            // which decide where the row sorts in the group, while the type 8 account supplies its
            // id, its ledger range and its opening balance.
            List<ReportPL12MonthTable> inventory = new List<ReportPL12MonthTable>();
            int begInvInt = 8;
            int begInvNameInt = 9;
            int endInvInt = 10;
            ChartOfAccountsTable beginningInventoryInfo = glc.populateCOAbyAcctType(begInvInt);
            ChartOfAccountsTable beginningInventoryNameInfo = glc.populateCOAbyAcctType(begInvNameInt);
            ChartOfAccountsTable endingInventoryInfo = glc.populateCOAbyAcctType(endInvInt);

//options for begining inventory
            ReportOptions ropt = new ReportOptions();
            // ropt runs from 1 January of the start year so the months before the first column are
            // covered, and it takes its department and sign from the caller.
            ropt.startAccountNumber = beginningInventoryInfo.accountNumber;
            ropt.endAccountNumber = beginningInventoryInfo.accountNumber;
            ropt.departmentId = options.departmentId;
            ropt.startDate = new DateTime(options.startDate.Value.Year, NumberConstants.FIRST_MONTH, NumberConstants.FIRST_DAY);
            ropt.endDate = options.endDate;
            ropt.idDept = options.idDept;
            ropt.signChange = options.signChange;

            // The same opening balance is passed to both rows: it is added to the beginning row
            // and subtracted from the ending row.
            decimal openingBalances = getOpeningBalancesFromMaster(beginningInventoryInfo.id, options.startDate.Value.Year, options.idDept);
//start of begInventory
            ReportPL12MonthTable begInventory = new ReportPL12MonthTable();
            begInventory.accountName = "Beginning: " + beginningInventoryNameInfo.accountName;
            begInventory.accountNumber = beginningInventoryNameInfo.accountNumber;
            begInventory.idChartOfAccounts = beginningInventoryInfo.id;
            setBegInventoryAmtByMonth(begInventory, ropt, openingBalances);
            inventory.Add(begInventory);

//start of endInventory
            ReportPL12MonthTable endInventory = new ReportPL12MonthTable();
            endInventory.accountName = "Ending: " + endingInventoryInfo.accountName;
            endInventory.accountNumber = endingInventoryInfo.accountNumber;
            endInventory.idChartOfAccounts = endingInventoryInfo.id;
            // Only the account range is switched before the ending row; the rest of ropt is shared
            // with the beginning row.
            ropt.startAccountNumber = endingInventoryInfo.accountNumber;
            ropt.endAccountNumber = endingInventoryInfo.accountNumber;
            setEndInventoryAmtByMonth(endInventory, ropt, openingBalances);
            inventory.Add(endInventory);

            // Index 0 holds the beginning row and index 1 the ending row, and
            // buildDataForPL12MonthReport relies on that order.
            return inventory;
        }

        private List<ReportPL12MonthTable> buildDataForPL12MonthReport(ReportOptions options)
        {
            // Builds the rows of one report: each of the six groups in order with its own sign,
            // then the subtotal lines, then header fields on every row. It rewrites
            // options.signChange and the account range for each group, and it reads the ledger and
            // master lists set by the caller, so a different department needs those lists replaced
            // first.
            List<ReportPL12MonthTable> allDataForPLReport = new List<ReportPL12MonthTable>();
            // Twelve month ranges starting at options.startDate; every column below is indexed
            // into this list.
            last12Months = setRangeDateForEachMonth(options);

            // Sales and other income use sign -1, so their summed ledger amounts are shown with
            // the sign reversed; the other four groups keep the ledger sign.
            options.signChange = NumberConstants.MINUS_ONE_INT;
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[6].totalAccount;
            salesGroup = groupTheAccountsByRange(options);
            // Accounts with nothing in all twelve months are dropped before totals, so a group
            // with no activity ends up empty.
            salesGroup = removeZeroAccounts(salesGroup);
            // An empty group gets no totals row, header or formatting, and is skipped when the
            // report is assembled.
            if (salesGroup.Count != NumberConstants.ZERO_INT)
            {
                salesGroup = calculateTotals(salesGroup);
                salesGroup = formatDataToDisplayInReport(salesGroup, gcoas[6].headerName);
            }

            options.signChange = NumberConstants.ONE_INT;
            options.startAccountNumber = gcoas[7].headerAccount;
            options.endAccountNumber = gcoas[7].totalAccount;
            costOfSalesGroup = groupTheAccountsByRange(options);
            costOfSalesGroup = removeZeroAccounts(costOfSalesGroup);
            // With inventory printing on and the inventory flag set, the ledger rows of the type 9
            // and type 10 accounts are replaced by the computed rows from setInventory.
            if (glSetUp.printInventoryPL)
            {
                if (inventorySetup == true)
                {
                    List<ReportPL12MonthTable> inventoryCalc = new List<ReportPL12MonthTable>();
                    inventoryCalc = setInventory(options);
                    int begInvInt = 9;
                    int endInvInt = 10;
                    ChartOfAccountsTable begInventory = glc.populateCOAbyAcctType(begInvInt);
                    ChartOfAccountsTable endInventory = glc.populateCOAbyAcctType(endInvInt);

                    // Row names carry a four-space indent, so they are trimmed before being
                    // compared with the chart names.
                    if (begInventory != null)
                        costOfSalesGroup.RemoveAll(i => i.accountName.Trim() == begInventory.accountName);
                    if (endInventory != null)
                        costOfSalesGroup.RemoveAll(i => i.accountName.Trim() == endInventory.accountName);
                    // Inserted first and then sorted by account number, the beginning row lands at
                    // its own account number's position, and OrderBy is stable so equal numbers
                    // keep their order. The ending row is appended after sorting, so it always
                    // ends the group.
                    costOfSalesGroup.Insert(0, inventoryCalc[0]);
                    costOfSalesGroup = costOfSalesGroup.OrderBy(i => i.accountNumber).ToList();
                    costOfSalesGroup.Add(inventoryCalc[1]);
                }

            }
            else
            {
                // Without inventory printing, only the type 9 account's ledger row is removed and
                // the type 10 account is left as ledger data.
                int begInvInt = 9;
                ChartOfAccountsTable beginningInventoryInfo = glc.populateCOAbyAcctType(begInvInt);

                if (beginningInventoryInfo != null)
                    costOfSalesGroup.RemoveAll(i => i.accountName.Trim() == beginningInventoryInfo.accountName);
            }
            // Totals are computed after the inventory rows are in place, so they include them.
            if (costOfSalesGroup.Count != NumberConstants.ZERO_INT)
            {
                costOfSalesGroup = calculateTotals(costOfSalesGroup);
                costOfSalesGroup = formatDataToDisplayInReport(costOfSalesGroup, gcoas[7].headerName);
            }


            options.signChange = NumberConstants.ONE_INT;
            options.startAccountNumber = gcoas[8].headerAccount;
            options.endAccountNumber = gcoas[8].totalAccount;
            operatingExpenseGroup = groupTheAccountsByRange(options);
            operatingExpenseGroup = removeZeroAccounts(operatingExpenseGroup);
            if (operatingExpenseGroup.Count != NumberConstants.ZERO_INT)
            {
                operatingExpenseGroup = calculateTotals(operatingExpenseGroup);
                operatingExpenseGroup = formatDataToDisplayInReport(operatingExpenseGroup, gcoas[8].headerName);
            }

            options.signChange = NumberConstants.MINUS_ONE_INT;
            options.startAccountNumber = gcoas[9].headerAccount;
            options.endAccountNumber = gcoas[9].totalAccount;
            otherIncomeGroup = groupTheAccountsByRange(options);
            otherIncomeGroup = removeZeroAccounts(otherIncomeGroup);
            if (otherIncomeGroup.Count != NumberConstants.ZERO_INT)
            {
                otherIncomeGroup = calculateTotals(otherIncomeGroup);
                otherIncomeGroup = formatDataToDisplayInReport(otherIncomeGroup, gcoas[9].headerName);
            }

            options.signChange = NumberConstants.ONE_INT;
            options.startAccountNumber = gcoas[10].headerAccount;
            options.endAccountNumber = gcoas[10].totalAccount;
            otherExpensesGroup = groupTheAccountsByRange(options);
            otherExpensesGroup = removeZeroAccounts(otherExpensesGroup);
            if (otherExpensesGroup.Count != NumberConstants.ZERO_INT)
            {
                otherExpensesGroup = calculateTotals(otherExpensesGroup);
                otherExpensesGroup = formatDataToDisplayInReport(otherExpensesGroup, gcoas[10].headerName);
            }

            options.signChange = NumberConstants.ONE_INT;
            options.startAccountNumber = gcoas[11].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;
            provisionForTaxGroup = groupTheAccountsByRange(options);
            provisionForTaxGroup = removeZeroAccounts(provisionForTaxGroup);
            if (provisionForTaxGroup.Count != NumberConstants.ZERO_INT)
            {
                provisionForTaxGroup = calculateTotals(provisionForTaxGroup);
                provisionForTaxGroup = formatDataToDisplayInReport(provisionForTaxGroup, gcoas[11].headerName);
            }

            // One blank row object is added at every gap, so all those list entries share it, and
            // the header loop below writes to it repeatedly.
            ReportPL12MonthTable addEmpytLine = new ReportPL12MonthTable();

            if (salesGroup.Count != NumberConstants.ZERO_INT)
            {
                allDataForPLReport.AddRange(salesGroup);
                allDataForPLReport.Add(addEmpytLine);
            }

            if (costOfSalesGroup.Count != NumberConstants.ZERO_INT)
            {
                allDataForPLReport.AddRange(costOfSalesGroup);
                allDataForPLReport.Add(addEmpytLine);
                // Gross profit appears only when cost of sales has rows, after that group and a
                // blank line.
                allDataForPLReport.Add(setGrossProfitTotals(glSetUp.PLSGrossProfit));
                allDataForPLReport.Add(addEmpytLine);
            }

            if (operatingExpenseGroup.Count != NumberConstants.ZERO_INT)
            {
                allDataForPLReport.AddRange(operatingExpenseGroup);
                allDataForPLReport.Add(addEmpytLine);

                // Separate net operating income and net income lines appear only when other income
                // or other expenses has rows; the provision for tax group is printed only in this
                // case.
                if (otherIncomeGroup.Count != NumberConstants.ZERO_INT || otherExpensesGroup.Count != NumberConstants.ZERO_INT)
                {
                    allDataForPLReport.Add(setNetOperatingIncomeTotals(glSetUp.PLSNetOperIncome));
                    allDataForPLReport.Add(addEmpytLine);

                    // An empty group adds nothing through AddRange, but a blank line still follows
                    // it.
                    allDataForPLReport.AddRange(otherIncomeGroup);
                    allDataForPLReport.Add(addEmpytLine);

                    allDataForPLReport.AddRange(otherExpensesGroup);
                    allDataForPLReport.Add(addEmpytLine);

                    allDataForPLReport.AddRange(provisionForTaxGroup);
                    allDataForPLReport.Add(addEmpytLine);

                    allDataForPLReport.Add(setNetIncomeOrLossTotals(glSetUp.PLSNetIncomeOrLoss));
                    allDataForPLReport.Add(addEmpytLine);
                }
                else
                {
                    // Without other income or expenses, the operating income figure is the final
                    // line, printed under the net income or loss caption.
                    allDataForPLReport.Add(setNetOperatingIncomeTotals(glSetUp.PLSNetIncomeOrLoss));
                    allDataForPLReport.Add(addEmpytLine);
                }
            }

            // A separate closing row that is always added; the per-department handler tags this
            // row's pageOptions, which affects only this row because it is not the shared blank
            // row.
            ReportPL12MonthTable lastEntry = new ReportPL12MonthTable();

            allDataForPLReport.Add(lastEntry);

            if (allDataForPLReport.Count == 0)
            {
                allDataForPLReport.AddRange(emptyEntries());
            }

            // Department label for the header: empty for 0, fixed text for MINUS_ONE_LONG and
            // MINUS_TWO_LONG, otherwise the department name with its code in parentheses, or empty
            // when the id is not in depts.
            string dept = string.Empty;
            MainDepartmentsTable foundDept = null;

            if (options.idDept != NumberConstants.ZERO_LONG)
            {
                if(options.idDept == NumberConstants.MINUS_ONE_LONG)
                    dept = "Consolidated Departments";
                else if (options.idDept == NumberConstants.MINUS_TWO_LONG)
                {
                    dept = "Departments By Page";
                }
                else
                {
                    foundDept = depts.Find(i => i.id == options.idDept);
                    if (foundDept != null)
                        dept = foundDept.departmentName + " (" + foundDept.departmentID + ")";
                }
            }

            // Example: the last day of March formats as "March, 31" followed by the year.
            string endingCalDate = options.endDate.Value.ToString("MMMM, dd yyyy");
            string reportName = "Profit and Loss Statement";
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            string dateAndTime = DateTime.Now.ToShortDateString() + "  :  " + DateTime.Now.ToLongTimeString();

            // Custom values apply only when changedValues is set. The date and time line is
            // blanked only when the custom dateAndTime is an empty string; otherwise the current
            // time is kept.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues == true)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    if (customerReportInfo.dateAndTime == String.Empty)
                        dateAndTime = String.Empty;
                }
            }

            // The setup's numericSortVendors flag is copied into showPageCount on every row.
            bool numericSort = glSetUp.numericSortVendors;

            // Header values and month column names are repeated on every row, blank ones included.
            // The names come from last12Months, so they follow the report's start month.
            for (int i = 0; i < allDataForPLReport.Count; i++)
            {
                allDataForPLReport[i].deptStr = dept;
                allDataForPLReport[i].endingDateStr = endingCalDate;
                allDataForPLReport[i].businessName = GetCompanyName();
                allDataForPLReport[i].reportName = reportName;
                allDataForPLReport[i].dateAndTime = dateAndTime;
                allDataForPLReport[i].preparedBy = preparedBy;
                allDataForPLReport[i].closingStatement = closingStatement;
                allDataForPLReport[i].month1Name = setMonthColumns(NumberConstants.FIRST_MONTH);
                allDataForPLReport[i].month2Name = setMonthColumns(NumberConstants.SECOND_MONTH);
                allDataForPLReport[i].month3Name = setMonthColumns(NumberConstants.THIRD_MONTH);
                allDataForPLReport[i].month4Name = setMonthColumns(NumberConstants.FOURTH_MONTH);
                allDataForPLReport[i].month5Name = setMonthColumns(NumberConstants.FIFTH_MONTH);
                allDataForPLReport[i].month6Name = setMonthColumns(NumberConstants.SIXTH_MONTH);
                allDataForPLReport[i].month7Name = setMonthColumns(NumberConstants.SEVENTH_MONTH);
                allDataForPLReport[i].month8Name = setMonthColumns(NumberConstants.EIGHT_MONTH);
                allDataForPLReport[i].month9Name = setMonthColumns(NumberConstants.NINTH_MONTH);
                allDataForPLReport[i].month10Name = setMonthColumns(NumberConstants.TENTH_MONTH);
                allDataForPLReport[i].month11Name = setMonthColumns(NumberConstants.ELEVENTH_MONTH);
                allDataForPLReport[i].month12Name = setMonthColumns(NumberConstants.TWELVTH_MONTH);
                allDataForPLReport[i].showPageCount = numericSort;
            }

            return allDataForPLReport;
        }

        /// <summary>
        /// Maps a column number that counts from 1 to the short name of that column's month, with
        /// column 1 read from last12Months[0]. Example: with a start in April, column 10 gives
        /// "Jan".
        /// </summary>
        private string setMonthColumns(int index)
        {
            string monthColName;
            MonthRange temp;
            temp = last12Months[index - 1];
            monthColName = monthName(temp.startDate.Value.Month);
            return monthColName;
        }

        /// <summary>
        /// Returns the business name alone, or an empty string when no business record was loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Returns the business name followed by its id in parentheses, or an empty string without
        /// a business record.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " (" + mainBusinessTable.businessID + ")";
            else
                return string.Empty;
        }

        /// <summary>
        /// Appends a totals row of type X6 whose monthNTotals fields hold the sum of every row's
        /// monthNAmount; its own monthNAmount fields are not set here. The same list is changed and
        /// returned. Example: rows with 100 and 40 in month 1 give 140.
        /// </summary>
        private List<ReportPL12MonthTable> calculateTotals(List<ReportPL12MonthTable> accounts)
        {
            ReportPL12MonthTable summingTotal = new ReportPL12MonthTable();
            summingTotal.accountType = "X6";

            summingTotal.month1Totals = accounts.Sum(i => i.month1Amount);
            summingTotal.month2Totals = accounts.Sum(i => i.month2Amount);
            summingTotal.month3Totals = accounts.Sum(i => i.month3Amount);
            summingTotal.month4Totals = accounts.Sum(i => i.month4Amount);
            summingTotal.month5Totals = accounts.Sum(i => i.month5Amount);
            summingTotal.month6Totals = accounts.Sum(i => i.month6Amount);
            summingTotal.month7Totals = accounts.Sum(i => i.month7Amount);
            summingTotal.month8Totals = accounts.Sum(i => i.month8Amount);
            summingTotal.month9Totals = accounts.Sum(i => i.month9Amount);
            summingTotal.month10Totals = accounts.Sum(i => i.month10Amount);
            summingTotal.month11Totals = accounts.Sum(i => i.month11Amount);
            summingTotal.month12Totals = accounts.Sum(i => i.month12Amount);

            accounts.Add(summingTotal);

            return accounts;
        }

        /// <summary>
        /// Fills the display strings of every row, then frames the group: the X4 header row first,
        /// a blank line second, a "$ --" row just before the totals row, and the last row renamed
        /// "Total " plus the group name. It expects the totals row from calculateTotals to be last.
        /// For a group of two accounts the result is header, blank, two accounts, "$ --" row,
        /// total.
        /// </summary>
        private List<ReportPL12MonthTable> formatDataToDisplayInReport(List<ReportPL12MonthTable> accounts, string groupName)
        {
            ReportPL12MonthTable topPageLabel = new ReportPL12MonthTable();
            topPageLabel.accountName = groupName;
            topPageLabel.accountType = "X4";

            //This is just create an empty object to insert in the list above and
            //below the header and trailer covering the job of blank lines.
            ReportPL12MonthTable emptyLine = new ReportPL12MonthTable();
            ReportPL12MonthTable bottomPageLabel = new ReportPL12MonthTable();
            bottomPageLabel.month1AmountStr = "$ --";
            bottomPageLabel.month2AmountStr = "$ --";
            bottomPageLabel.month3AmountStr = "$ --";
            bottomPageLabel.month4AmountStr = "$ --";
            bottomPageLabel.month5AmountStr = "$ --";
            bottomPageLabel.month6AmountStr = "$ --";
            bottomPageLabel.month7AmountStr = "$ --";
            bottomPageLabel.month8AmountStr = "$ --";
            bottomPageLabel.month9AmountStr = "$ --";
            bottomPageLabel.month10AmountStr = "$ --";
            bottomPageLabel.month11AmountStr = "$ --";
            bottomPageLabel.month12AmountStr = "$ --";


            foreach (ReportPL12MonthTable account in accounts)
            {
                // Every row is first formatted from its monthly amounts; the X6 totals row is then
                // overwritten from its totals fields.
                account.month1AmountStr = formatAmount(account.month1Amount);
                account.month2AmountStr = formatAmount(account.month2Amount);
                account.month3AmountStr = formatAmount(account.month3Amount);
                account.month4AmountStr = formatAmount(account.month4Amount);
                account.month5AmountStr = formatAmount(account.month5Amount);
                account.month6AmountStr = formatAmount(account.month6Amount);
                account.month7AmountStr = formatAmount(account.month7Amount);
                account.month8AmountStr = formatAmount(account.month8Amount);
                account.month9AmountStr = formatAmount(account.month9Amount);
                account.month10AmountStr = formatAmount(account.month10Amount);
                account.month11AmountStr = formatAmount(account.month11Amount);
                account.month12AmountStr = formatAmount(account.month12Amount);

                if (account.accountType.Equals("X6"))
                {
                    account.month1AmountStr = formatAmount(account.month1Totals);
                    account.month2AmountStr = formatAmount(account.month2Totals);
                    account.month3AmountStr = formatAmount(account.month3Totals);
                    account.month4AmountStr = formatAmount(account.month4Totals);
                    account.month5AmountStr = formatAmount(account.month5Totals);
                    account.month6AmountStr = formatAmount(account.month6Totals);
                    account.month7AmountStr = formatAmount(account.month7Totals);
                    account.month8AmountStr = formatAmount(account.month8Totals);
                    account.month9AmountStr = formatAmount(account.month9Totals);
                    account.month10AmountStr = formatAmount(account.month10Totals);
                    account.month11AmountStr = formatAmount(account.month11Totals);
                    account.month12AmountStr = formatAmount(account.month12Totals);
                }
            }

            accounts.Insert(0, topPageLabel);
            // The rename happens before the inserts, and the totals row stays last both before and
            // after them.
            accounts[accounts.Count - 1].accountName = "Total " + groupName;
            accounts.Insert(1, emptyLine);
            // Inserted at Count - 1, so it lands directly above the totals row.
            accounts.Insert(accounts.Count - 1, bottomPageLabel);

            return accounts;
        }

        /// <summary>
        /// Formats with the standard "C" currency specifier, which takes its symbol, decimal places
        /// and negative pattern from the current culture.
        /// </summary>
        private string formatAmount(decimal amount)
        {
            string amountStr;

            //if true uses special symbols on report to denote certain ammounts, such as parentheses for negative numbers
            if (glSetUp.useSpecialSymbols)
                amountStr = amount.ToString("C");
            else
                amountStr = amount.ToString("C");

            return amountStr;
        }

        /// <summary>
        /// Builds one row per account or consolidated range, then fills the twelve month columns
        /// one month at a time. A separate ReportOptions carries each month's dates, so the
        /// caller's startDate and endDate stay unchanged for later groups and for the inventory
        /// rows.
        /// </summary>
        private List<ReportPL12MonthTable> groupTheAccountsByRange(ReportOptions options)
        {
            List<ReportPL12MonthTable> accountsByRangeSingleOrConsolidated = new List<ReportPL12MonthTable>();//variable for storing single accounts or consolidated accounts

            accountsByRangeSingleOrConsolidated = setTheAccountsByRange(options);

            ReportOptions saveMonthOptions = new ReportOptions();
            saveMonthOptions.startAccountNumber = options.startAccountNumber;
            saveMonthOptions.endAccountNumber = options.endAccountNumber;
            saveMonthOptions.signChange = options.signChange;

            int startDateIndex = 0;
            foreach (MonthRange month in last12Months)
            {
                startDateIndex++;
                saveMonthOptions.startDate = month.startDate;
                saveMonthOptions.endDate = month.endDate;
                // Columns are chosen by position in last12Months, counting from 1, so the first
                // report month is always column 1 whatever calendar month it is.
                setDataForColumns(accountsByRangeSingleOrConsolidated, saveMonthOptions, month.startDate.Value.Month, startDateIndex);
            }
            return accountsByRangeSingleOrConsolidated;
        }

        /// <summary>
        /// Produces consecutive month ranges, each running from its start date to the last day of
        /// that month. The first starts at options.startDate, which
        /// getAllAccountDataNeededForReport already set to day 1, and AddMonths keeps day 1 for the
        /// rest. Example: a start of 1 November gives November through the following October.
        /// </summary>
        private List<MonthRange> setRangeDateForEachMonth(ReportOptions options)
        {
            List<MonthRange> monthRange = new List<MonthRange>();
            MonthRange mRange = null;
            DateTime startingDate;
            startingDate = NumberConstants.ZERO_DATE;
            startingDate = options.startDate.Value;
            mRange = new MonthRange();
            mRange.startDate = startingDate;

            mRange.endDate = new DateTime(mRange.startDate.Value.Year, mRange.startDate.Value.Month, DateTime.DaysInMonth(mRange.startDate.Value.Year, mRange.startDate.Value.Month));

            monthRange.Add(mRange);

            // ELEVENTH_MONTH further ranges follow the first, giving the twelve ranges that the
            // rest of the form indexes 0 through 11.
            for (int i = 0; i < NumberConstants.ELEVENTH_MONTH; i++)
            {
                startingDate = startingDate.AddMonths(NumberConstants.ONE_INT);
                mRange = new MonthRange();
                mRange.startDate = startingDate;
                mRange.endDate = new DateTime(mRange.startDate.Value.Year, mRange.startDate.Value.Month, DateTime.DaysInMonth(mRange.startDate.Value.Year, mRange.startDate.Value.Month));
                monthRange.Add(mRange);
            }


            return monthRange;
        }

        /// <summary>
        /// Shortens names longer than TWENTY_INT characters to that length; shorter names pass
        /// through unchanged.
        /// </summary>
        private string GetFirstChars(string input)
        {
            return input.Length > NumberConstants.TWENTY_INT ? input.Substring(0, NumberConstants.TWENTY_INT) : input;
        }

        /// <summary>
        /// Turns the chart accounts in the range, sorted by number, into report rows. An account
        /// with a consolidate-through value absorbs every account up to that number into its own
        /// row, and the loop resumes after the last absorbed account. Example: 4000 consolidated
        /// through 4030, with accounts 4000, 4010, 4030 and 4040, gives two rows, 4000 and 4040.
        /// </summary>
        private List<ReportPL12MonthTable> setTheAccountsByRange(ReportOptions options)
        {
            List<ChartOfAccountsTable> accounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            accounts = accounts.OrderBy(i=> i.accountNumber).ToList();
            List<ReportPL12MonthTable> accountsByRange = new List<ReportPL12MonthTable>();
            ReportPL12MonthTable accountBuilder = null;

            for (int index = 0; index < accounts.Count;)
            {
                accountBuilder = new ReportPL12MonthTable();
                accountBuilder.accountNumber = accounts[index].accountNumber;
                // Four leading spaces indent account rows under the group header; the cost of
                // sales code trims them before matching names.
                accountBuilder.accountName = "    " + GetFirstChars(accounts[index].accountName);                
                accountBuilder.consolidateThru = accounts[index].accountConsolidateThru;
                // Active accounts get "X5" and inactive ones "X7"; "X6" is kept for the totals row,
                // whose month totals fields formatDataToDisplayInReport prints.
                accountBuilder.accountType = accounts[index].accountActive ? "X5" : "X7";
                if (accountBuilder.consolidateThru == NumberConstants.ZERO_FLOAT)
                {
                    index++;
                }
                else
                {
                    //find all the consolidated accounts up to the final account specified in the consolidateThru variable;
                    List<ChartOfAccountsTable> consolidatedAccounts = accounts.FindAll(i => i.accountNumber >= accounts[index].accountNumber && i.accountNumber <= accounts[index].accountConsolidateThru);
                    // The index of the last absorbed account is found and then moved one past it,
                    // so none of the absorbed accounts get rows of their own.
                    index = accounts.FindIndex(i => i.accountNumber == consolidatedAccounts[consolidatedAccounts.Count - 1].accountNumber);
                    index++;
                }
                accountsByRange.Add(accountBuilder);
            }

            return accountsByRange;
        }

        /// <summary>
        /// Sets one month column on each row. It filters the month's ledger rows to the group
        /// range, sums debit plus credit for the row's account or consolidated range, and
        /// multiplies by the sign. Rows without entries are left untouched. Example: entries
        /// summing to -500 with sign -1 give 500.
        /// </summary>
        private void setDataForColumns(List<ReportPL12MonthTable> accountsData, ReportOptions options, int month, int colNumber)
        {
            List<ReportPL12MonthTable> dataByDate = null;
            List<ReportPL12MonthTable> accountsDataNotConsolidated = allAccountsData.FindAll((i => i.entryDate >= options.startDate
                                                                                                && i.entryDate <= options.endDate
                                                                                                && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber));

            // Consolidated rows sum the whole range from their own number to consolidateThru,
            // which matches the accounts setTheAccountsByRange absorbed into them.
            for (int index = 0; index < accountsData.Count; index++)
            {
                //find all the consolidated accounts in the accountsDataNotConsolidated list up to the final account specified in the consolidateThru variable.
                if (accountsData[index].consolidateThru != NumberConstants.ZERO_FLOAT)
                    dataByDate = accountsDataNotConsolidated.FindAll(i => i.accountNumber >= accountsData[index].accountNumber && i.accountNumber <= accountsData[index].consolidateThru);
                else
                    dataByDate = accountsDataNotConsolidated.FindAll(i => i.accountNumber == accountsData[index].accountNumber);

                if (dataByDate.Count != NumberConstants.ZERO_INT)
                {
                    // colNumber picks the column to write; a value outside 1 to 12 sets nothing.
                    switch (colNumber)
                    {
                        case NumberConstants.FIRST_MONTH:
                            accountsData[index].month1Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.SECOND_MONTH:
                            accountsData[index].month2Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.THIRD_MONTH:
                            accountsData[index].month3Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.FOURTH_MONTH:
                            accountsData[index].month4Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.FIFTH_MONTH:
                            accountsData[index].month5Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.SIXTH_MONTH:
                            accountsData[index].month6Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.SEVENTH_MONTH:
                            accountsData[index].month7Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.EIGHT_MONTH:
                            accountsData[index].month8Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.NINTH_MONTH:
                            accountsData[index].month9Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.TENTH_MONTH:
                            accountsData[index].month10Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.ELEVENTH_MONTH:
                            accountsData[index].month11Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                        case NumberConstants.TWELVTH_MONTH:
                            accountsData[index].month12Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Drops rows whose twelve monthly amounts are all zero and returns the same list. Zero
        /// rows are gathered first and removed in a second loop, because removing from a list while
        /// a foreach walks it throws. Each gathered number removes the first row that has that
        /// number.
        /// </summary>
        private List<ReportPL12MonthTable> removeZeroAccounts(List<ReportPL12MonthTable> accounts)
        {
            List<ReportPL12MonthTable> removeZeroAccounts = new List<ReportPL12MonthTable>();
            ReportPL12MonthTable zeroEntry = null;

            foreach (ReportPL12MonthTable account in accounts)
            {
                if (account.month1Amount == NumberConstants.ZERO_INT && account.month2Amount == NumberConstants.ZERO_INT && account.month3Amount == NumberConstants.ZERO_INT && account.month4Amount == NumberConstants.ZERO_INT
                    && account.month5Amount == NumberConstants.ZERO_INT && account.month6Amount == NumberConstants.ZERO_INT && account.month7Amount == NumberConstants.ZERO_INT && account.month8Amount == NumberConstants.ZERO_INT
                    && account.month9Amount == NumberConstants.ZERO_INT && account.month10Amount == NumberConstants.ZERO_INT && account.month11Amount == NumberConstants.ZERO_INT && account.month12Amount == NumberConstants.ZERO_INT)
                {
                    zeroEntry = new ReportPL12MonthTable();
                    zeroEntry.accountNumber = account.accountNumber;
                    removeZeroAccounts.Add(zeroEntry);
                }

            }

            foreach (ReportPL12MonthTable removeThisAccount in removeZeroAccounts)
            {
                int index = accounts.FindIndex(i => i.accountNumber == removeThisAccount.accountNumber);
                accounts.RemoveAt(index);
            }

            return accounts;
        }

        /// <summary>
        /// Subtracts the cost of sales group from the sales group by the subtraction operator on
        /// ReportPL12MonthTable, using each group's last "X6" row, its total. A missing group is treated as
        /// an empty row.
        /// </summary>
        private ReportPL12MonthTable setGrossProfitTotals(string totalName)
        {
            ReportPL12MonthTable salesGroupTemp = salesGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable costOfSalesGroupTemp = costOfSalesGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable grossProfitTotals = new ReportPL12MonthTable();
            if (salesGroupTemp == null)
                salesGroupTemp = new ReportPL12MonthTable();

            if (costOfSalesGroupTemp == null)
                costOfSalesGroupTemp = new ReportPL12MonthTable();

            grossProfitTotals = salesGroupTemp - costOfSalesGroupTemp;
            grossProfitTotals.accountName = totalName;
            grossProfitTotals.accountType = "X1";
            // convertToString formats the monthNTotals fields of the result, so the displayed
            // gross profit comes from those fields.
            grossProfitTotals = convertToString(grossProfitTotals);

            return grossProfitTotals;
        }

        /// <summary>
        /// Sales total minus cost of sales total minus operating expense total, each taken from its
        /// group's last X6 row, or from an empty row when missing. Example: 1000, 400 and 300 give
        /// 300. The row is typed X2 and carries the caption passed in.
        /// </summary>
        private ReportPL12MonthTable setNetOperatingIncomeTotals(string totalName)
        {
            ReportPL12MonthTable salesGroupTemp = salesGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable costOfSalesGroupTemp = costOfSalesGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable operatingExpenseGroupTemp = operatingExpenseGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable netOperatingIncomeTotals = new ReportPL12MonthTable();
            if (salesGroupTemp == null)
                salesGroupTemp = new ReportPL12MonthTable();

            if (costOfSalesGroupTemp == null)
                costOfSalesGroupTemp = new ReportPL12MonthTable();

            if (operatingExpenseGroupTemp == null)
                operatingExpenseGroupTemp = new ReportPL12MonthTable();

            netOperatingIncomeTotals = salesGroupTemp - costOfSalesGroupTemp - operatingExpenseGroupTemp;
            netOperatingIncomeTotals.accountName = totalName;
            netOperatingIncomeTotals.accountType = "X2";
            netOperatingIncomeTotals = convertToString(netOperatingIncomeTotals);

            return netOperatingIncomeTotals;
        }

        /// <summary>
        /// Extends net operating income with the other groups: sales minus cost of sales minus
        /// operating expenses plus other income minus other expenses, evaluated left to right.
        /// Example: 1000, 400, 300, 50 and 20 give 330. Missing totals count as empty rows, and the
        /// result is typed X3.
        /// </summary>
        private ReportPL12MonthTable setNetIncomeOrLossTotals(string totalName)
        {
            ReportPL12MonthTable salesGroupTemp = salesGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable costOfSalesGroupTemp = costOfSalesGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable operatingExpenseGroupTemp = operatingExpenseGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable otherIncomeGroupTemp = otherIncomeGroup.FindLast(i => i.accountType == "X6");
            ReportPL12MonthTable otherExpensesGroupTemp = otherExpensesGroup.FindLast(i => i.accountType == "X6");

            if (salesGroupTemp == null)
                salesGroupTemp = new ReportPL12MonthTable();

            if (costOfSalesGroupTemp == null)
                costOfSalesGroupTemp = new ReportPL12MonthTable();

            if (operatingExpenseGroupTemp == null)
                operatingExpenseGroupTemp = new ReportPL12MonthTable();

            if (otherIncomeGroupTemp == null)
                otherIncomeGroupTemp = new ReportPL12MonthTable();

            if (otherExpensesGroupTemp == null)
                otherExpensesGroupTemp = new ReportPL12MonthTable();

            ReportPL12MonthTable netIncomeTotals = new ReportPL12MonthTable();
            netIncomeTotals = salesGroupTemp - costOfSalesGroupTemp - operatingExpenseGroupTemp + otherIncomeGroupTemp - otherExpensesGroupTemp;
            netIncomeTotals.accountName = totalName;
            netIncomeTotals.accountType = "X3";
            netIncomeTotals = convertToString(netIncomeTotals);

            return netIncomeTotals;
        }

        /// <summary>
        /// Fills the twelve display strings from the monthNTotals fields, not from the monthNAmount
        /// fields, and returns the same object.
        /// </summary>
        private ReportPL12MonthTable convertToString(ReportPL12MonthTable nameOfObject)
        {

            nameOfObject.month1AmountStr = formatAmount(nameOfObject.month1Totals);
            nameOfObject.month2AmountStr = formatAmount(nameOfObject.month2Totals);
            nameOfObject.month3AmountStr = formatAmount(nameOfObject.month3Totals);
            nameOfObject.month4AmountStr = formatAmount(nameOfObject.month4Totals);
            nameOfObject.month5AmountStr = formatAmount(nameOfObject.month5Totals);
            nameOfObject.month6AmountStr = formatAmount(nameOfObject.month6Totals);
            nameOfObject.month7AmountStr = formatAmount(nameOfObject.month7Totals);
            nameOfObject.month8AmountStr = formatAmount(nameOfObject.month8Totals);
            nameOfObject.month9AmountStr = formatAmount(nameOfObject.month9Totals);
            nameOfObject.month10AmountStr = formatAmount(nameOfObject.month10Totals);
            nameOfObject.month11AmountStr = formatAmount(nameOfObject.month11Totals);
            nameOfObject.month12AmountStr = formatAmount(nameOfObject.month12Totals);

            return nameOfObject;
        }

        /// <summary>
        /// Gives the three-letter English abbreviation for a month number from 1 to 12; any other
        /// number gives an empty string, which leaves that column unnamed.
        /// </summary>
        private string monthName(int month)
        {
            switch (month)
            {
                case NumberConstants.JANUARY:
                    return "Jan";
                case NumberConstants.FEBRUARY:
                    return "Feb";
                case NumberConstants.MARCH:
                    return "Mar";
                case NumberConstants.APRIL:
                    return "Apr";
                case NumberConstants.MAY:
                    return "May";
                case NumberConstants.JUNE:
                    return "Jun";
                case NumberConstants.JULY:
                    return "Jul";
                case NumberConstants.AUGUST:
                    return "Aug";
                case NumberConstants.SEPTEMBER:
                    return "Sep";
                case NumberConstants.OCTOBER:
                    return "Oct";
                case NumberConstants.NOVEMBER:
                    return "Nov";
                case NumberConstants.DECEMBER:
                    return "Dec";
                default:
                    return string.Empty;
            } // End of the switch.
        }

        /// <summary>
        /// Builds one row per account or consolidated range with a single amount for the whole
        /// options period, stored in month1Amount and signed by options.signChange. The row takes
        /// its accountType from the first matching ledger row and leaves it unset when there is
        /// none.
        /// </summary>
        private List<ReportPL12MonthTable> getCurrentPeriod(ReportOptions options)
        {
            //grab all the accounts by range
            List<ChartOfAccountsTable> accountsByRange = coas.FindAll((i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber));
            accountsByRange = accountsByRange.OrderBy(i=> i.accountNumber).ToList();
            //taking all the entries found in the 12 months period in the report
            List<ReportPL12MonthTable> entryData = allAccountsData.FindAll((i => i.entryDate >= options.startDate && i.entryDate <= options.endDate
                                                                              && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber));

            //setting the data into the appropiate groups also using the temp variable for later group totals
            List<ReportPL12MonthTable> currentPeriodData = new List<ReportPL12MonthTable>();
            ReportPL12MonthTable currentBalance = null;
            List<ReportPL12MonthTable> dataByDate = null;
            for (int index = 0; index < accountsByRange.Count; index++)
            {
                currentBalance = new ReportPL12MonthTable();
                currentBalance.accountNumber = accountsByRange[index].accountNumber;
                currentBalance.accountName = "    " + accountsByRange[index].accountName;
                currentBalance.consolidateThru = accountsByRange[index].accountConsolidateThru;

                //If these variables are set to zero than the specified begin and end accounts do not have consolidated accounts after the starting account
                if (accountsByRange[index].accountConsolidateThru != NumberConstants.ZERO_FLOAT)
                {
                    //find all the consolidated accounts up to the final account specified in the consolidateThru variable;
                    List<ChartOfAccountsTable> consolidatedAccounts = accountsByRange.FindAll(i => i.accountNumber >= accountsByRange[index].accountNumber && i.accountNumber <= accountsByRange[index].accountConsolidateThru);
                    // Consolidated ranges sum every ledger row between this account and
                    // consolidateThru. The index is then moved to the last absorbed account, so
                    // the loop's increment resumes after it.
                    dataByDate = entryData.FindAll((i => i.accountNumber >= accountsByRange[index].accountNumber && i.accountNumber <= accountsByRange[index].accountConsolidateThru));
                    //find where the looping index stopped at in the looping statement counting all the consolidated accounts
                    index = accountsByRange.FindIndex(i => i.accountNumber == consolidatedAccounts[consolidatedAccounts.Count - 1].accountNumber);
                }
                else
                {
                    dataByDate = entryData.FindAll((i => i.accountNumber == accountsByRange[index].accountNumber));
                }

                if (dataByDate.Count != NumberConstants.ZERO_INT)
                {
                    currentBalance.accountType = dataByDate[NumberConstants.ZERO_INT].accountType;
                    currentBalance.month1Amount = options.signChange * dataByDate.Sum(i => i.debitAmount + i.creditAmount);
                }
                currentPeriodData.Add(currentBalance);
            }

            return currentPeriodData;
        }

        /// <summary>
        /// Passes its arguments straight through to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportPL12MonthTable> dataForReports)
        {
                generateTheReport(reportName, reportFileXml, dataForReports);
        }

       
        /// <summary>
        /// Loads the named report definition from the XML file, binds the rows as its recordset and
        /// shows the rendered document in a maximized modal preview; the using block disposes the
        /// dialog once it closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportPL12MonthTable> reportData)
        {
            // Fallback instance: if the dialog holds no CoolPrintPreviewControl, the settings and
            // the wheel handler below go to this unattached control instead.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog ppdlg = new CoolPrintPreviewDialog())
            {
                C1Report c1report1 = new C1Report();

                foreach (Control c in ppdlg.Controls)
                {
                    if (c is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c;
                        break;
                    }
                }

                // Scrolling starts off, and the wheel handler turns it on only while the zoom is
                // above 1.
                cPrintPreviewControl.AutoScroll = false;

                // The mouse wheel pages instead of scrolling. Wheel up moves to the previous start
                // page but not below 0, wheel down moves to the next one, and the scroll position
                // is reset to the top on each turn.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);

                    double zoom = cPrintPreviewControl.Zoom;

                    if (zoom > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;

                    if (e.Delta > 0)
                    {
                        if (cPrintPreviewControl.StartPage > NumberConstants.ZERO_INT)
                        {
                            cPrintPreviewControl.StartPage--;
                        }
                    }
                    else
                    {
                        cPrintPreviewControl.StartPage++;
                    }
                };

                // reportName selects which report definition inside the XML file is loaded.
                c1report1.Load(reportFileXml, reportName);
                // The row list is bound directly as the recordset, so its order is the report's
                // row order.
                c1report1.DataSource.Recordset = (System.Collections.IList)reportData;

                ppdlg.Document = c1report1.Document;
                ppdlg.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the preview closes, which is why the constructors that
                // run a report return only afterwards.
                ppdlg.ShowDialog();
            }
        }
    }
}
