/*
 * Builds and previews a twelve-month profit and loss report as a Windows form. Each constructor
 * that takes options runs initData to load setup, chart, department, business and master data from
 * GLController. It then runs printTheReport, which loads ledger entries for a twelve-month window
 * and turns them into a flat list of rows. The rows are grouped into six sections, with optional
 * inventory rows, subtotals and computed profit lines, and the list is bound to a C1Report layout
 * shown in a modal preview. The group lists and last12Months are shared state: the totals,
 * inventory and column-name helpers read them after buildDataForPL12MonthReport fills them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.C1Report;
using CoolPrintPreview;
using WindowsApplication_GL.Presentation_Layer;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportPL12Month : Form
    {
        #region Private Variables

        /// <summary>
        /// Folder that holds the report layout XML files. printTheReport appends the layout file
        /// name to it.
        /// </summary>
        private string reportPath;
        /// <summary>
        /// Data-access controller. Every chart, setup, master and ledger query in this form goes
        /// through it.
        /// </summary>
        private GLController glc;
        
        /// <summary>
        /// Setup row loaded in initData. It supplies the inventory flag, captions, number-format
        /// choice and footer text.
        /// </summary>
        private GLSetupTable glSetUp;
        private GLLog glErrorLog;

        /// <summary>
        /// Master rows carrying yearly opening balances per chart account and department. They are
        /// read only by getOpeningBalancesFromMaster.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// Chart of accounts. verifyChartOfAccounts may change consolidation values on it, and
        /// setTheAccountsByRange builds report rows from it.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Group chart entries. Indexes 6 through 11 supply the header/total account ranges and
        /// names of the six report sections, in the order they are built.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Ledger entries for the whole account span of all six sections over the twelve-month
        /// window. When a single department is chosen, it is cut to that department.
        /// </summary>
        private List<ReportPL12MonthTable> allAccountsData;
        /// <summary>
        /// Entries for the beginning-inventory account from January 1 of the window's start year.
        /// They are loaded only when the setup asks to print inventory.
        /// </summary>
        private List<ReportPL12MonthTable> allInventoryAccountsData;
        /// <summary>
        /// Entries for the ending-inventory account, loaded with the same dates as the
        /// beginning-inventory data.
        /// </summary>
        private List<ReportPL12MonthTable> allEndingInventoryAccountsData;

        /// <summary>
        /// Section row lists after layout formatting. The gross-profit, operating and net-income
        /// methods find each list's "T" total row in them.
        /// </summary>
        private List<ReportPL12MonthTable> salesGroup;
        private List<ReportPL12MonthTable> costOfSalesGroup;
        private List<ReportPL12MonthTable> operatingExpenseGroup;
        private List<ReportPL12MonthTable> otherIncomeGroup;
        private List<ReportPL12MonthTable> otherExpensesGroup;
        private List<ReportPL12MonthTable> provisionForTaxGroup;


        /// <summary>
        /// Twelve consecutive calendar months of the report window. It is filled by
        /// setRangeDateForEachMonth and indexed 0–11 by the column, inventory and name helpers, so
        /// those must run after it is set.
        /// </summary>
        private List<MonthRange> last12Months = new List<MonthRange>();

        private MainBusinessInfoTable mainBusinessTable;
        /// <summary>
        /// Chosen by the constructor. When true, and the setup also asks for it, computed beginning
        /// and ending inventory rows are added to cost of sales.
        /// </summary>
        private bool inventorySetup = false;
        /// <summary>
        /// Optional caption overrides. They are applied only when its changedValues flag is set.
        /// </summary>
        private GLCustomReportInfo customerReportInfo;

        private System.ComponentModel.IContainer components = null;

        #endregion

        #region Constructors

        /// <summary>
        /// Leaves all data fields null. The constructors that take options fill them through
        /// initData before anything reads them.
        /// </summary>
        public frmReportPL12Month()
        {
            InitializeComponent();

            reportPath = VeltaTec.reportPath;
            glc = new GLController();

            glSetUp = null;
            glErrorLog = null;

            masterEntries = null;
            coas = null;
            gcoas = null;
            depts = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            allEndingInventoryAccountsData = null;

            salesGroup = null;
            costOfSalesGroup = null;
            operatingExpenseGroup = null;
            otherIncomeGroup = null;
            otherExpensesGroup = null;
            provisionForTaxGroup = null;

            mainBusinessTable = null;
            inventorySetup = false;

            customerReportInfo = null;
        }

        /// <summary>
        /// Loads the data and shows the report during construction. ShowDialog in generateTheReport
        /// blocks until the preview is closed, so the constructor returns only afterwards.
        /// </summary>
        public frmReportPL12Month(ReportOptions options, bool inventory)
            : this()
        {
            inventorySetup = inventory;
            initData();

            printTheReport(options);
        }

        /// <summary>
        /// Same flow as the inventory overload, but inventorySetup stays false, so no computed
        /// inventory rows are added. Custom captions may replace the default title fields.
        /// </summary>
        public frmReportPL12Month(ReportOptions options, GLCustomReportInfo reportInfo)
            : this()
        {
            customerReportInfo = reportInfo;
            initData();

            printTheReport(options);
        }

        /// <summary>
        /// Combines both options: computed inventory rows when enabled, and custom caption
        /// overrides.
        /// </summary>
        public frmReportPL12Month(ReportOptions options, bool inventory, GLCustomReportInfo glCustomerReportInfo)
            : this()
        {
            inventorySetup = inventory;
            customerReportInfo = glCustomerReportInfo;

            initData();

            printTheReport(options);
        }

        #endregion

        #region Report creation helpers

        /// <summary>
        /// Creates a new log object each time initData runs.
        /// </summary>
        private void initGLLog()
        {
            glErrorLog = new GLLog();
        }

        /// <summary>
        /// Load order matters only in that departments must be filtered before use and the chart
        /// must be loaded before verifyChartOfAccounts adjusts it. Everything loaded here is cached
        /// for the whole report build.
        /// </summary>
        private void initData()
        {
            initGLLog();

            glSetUp = glc.populateGLSetup();

            gcoas = glc.populateGroupChartOfAccounts();

            coas = glc.populateChartOfAccounts();

            depts = glc.populateMainDepartments();
            // Drops the department whose ID is "0000" so it never counts as a real department in
            // the opening-balance rules or the title lookup.
            depts = deptSpecialCase(depts);

            mainBusinessTable = glc.populateMainBusinessInfo();

            masterEntries = glc.populateGLMaster();

            verifyChartOfAccounts();
        }

        /// <summary>
        /// Only the first department with ID "0000" is removed. The list is changed in place and
        /// the same list is returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int departmentIndex = departments.FindIndex(i => i.departmentID == "0000");

            if (departmentIndex != -1)
                departments.RemoveAt(departmentIndex);

            return departments;
        }

        /// <summary>
        /// Clears a consolidation range that does not end above its own account number. For
        /// example, account 4000 consolidating through 3999 or 4000 becomes 0, while 4000 through
        /// 4050 is kept. setTheAccountsByRange relies on this, so a consolidated account always
        /// falls inside its own block.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            // Assigned here but not read by the loop.
            string accountNumberRange = string.Empty;

            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru != 0)
                {
                    bool check = (coa.accountNumber >= coa.accountConsolidateThru);

                    if (check == true)
                        coa.accountConsolidateThru = 0;
                }
            }
        }

        #endregion
        #region Print Report

        /// <summary>
        /// Only option value "12" produces output. With any other value, no data is loaded and no
        /// preview is shown.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            string reportName = "Rpt_GL_PL";
            string reportFileXml = string.Empty;
            string elementValue = string.Empty;

            // 12 Month Report
            if (options.optionsChosen == "12")
            {
                // The leading backslash joins the file name onto reportPath. Reports name the
                // layout "Rpt_GL_PL" inside that XML file.
                elementValue = "\\GL_RPT_PL12Month";
                reportFileXml = reportPath + elementValue + ".xml";

                // Must run before the build step, because the build reads allAccountsData and the
                // inventory lists loaded here and the dates it writes into options.
                getAllAccountDataNeededForReport(options);

                // Create the report...
                createTheReport(reportName, reportFileXml, buildDataForPL12MonthReport(options));
            }
        }

        /// <summary>
        /// Rewrites the options to cover every section at once and to span a whole twelve-month
        /// window, then loads the matching ledger entries. Inventory account data is loaded as well
        /// when the setup enables inventory printing.
        /// </summary>
        private void getAllAccountDataNeededForReport(ReportOptions options)
        {
            // get all data for entries by range and company
            options.startAccountNumber = gcoas[6].headerAccount;
            // The span runs from the first section's header account (index 6) to the last
            // section's total account (index 11), so one query covers all six sections.
            options.endAccountNumber = gcoas[11].totalAccount;

            // Steps back eleven months so the window holds twelve months including the end month.
            // For example, an end date in mid-March starts the window on the 1st of the previous
            // April and ends it on March 31.
            DateTime newStartDate = options.endDate.Value.AddMonths(-11);
            string newMonth = newStartDate.Month.ToString();

            options.startDate = new DateTime(newStartDate.Year, newStartDate.Month, 1);
            // Extends the end to the last day of its month. DaysInMonth handles February and leap
            // years.
            options.endDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, DateTime.DaysInMonth(options.endDate.Value.Year, options.endDate.Value.Month));

            allAccountsData = glc.populatePL12MonthTable(options);

            // idDept 0 and -1 keep every department's rows. Any other value keeps only
            // rows whose idDept matches.
            if (options.idDept != 0 && options.idDept != -1)
                allAccountsData = allAccountsData.FindAll(i => i.idDept == options.idDept);

            // check if inventory needs to be added
            if (glSetUp.printInventoryPL == true)
            {
                // Separate options object for the inventory accounts, so the main options keep the
                // section span.
                ReportOptions new1Options = new ReportOptions();
                int acctTypeBegInventory = 8; // Beginning Inventory
                int acctTypeEndInventory = 10; // Ending Inventory

                ChartOfAccountsTable accountBegInventory = glc.populateCOAbyAcctType(acctTypeBegInventory);
                ChartOfAccountsTable accountEndInventory = glc.populateCOAbyAcctType(acctTypeEndInventory);

                if (accountBegInventory != null)
                {
                    new1Options.startAccountNumber = accountBegInventory.accountNumber;
                    new1Options.endAccountNumber = accountBegInventory.accountNumber;
                    // Beginning inventory is read from January 1 of the window's start year rather
                    // than from the window start. This lets setBegInventoryAmtByMonth add the
                    // activity of the months before the window to the opening balance.
                    new1Options.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
                    new1Options.endDate = options.endDate;
                    new1Options.idDept = options.idDept;
                    new1Options.signChange = options.signChange;

                    allInventoryAccountsData = glc.populatePL12MonthTable(new1Options);
                }

                if (accountEndInventory != null)
                {
                    // Reuses new1Options, so the ending-inventory query keeps the same dates,
                    // department and sign as the beginning-inventory query and only the account
                    // changes.
                    new1Options.startAccountNumber = accountEndInventory.accountNumber;
                    new1Options.endAccountNumber = accountEndInventory.accountNumber;

                    allEndingInventoryAccountsData = glc.populatePL12MonthTable(new1Options);
                }
            }
        }

        /// <summary>
        /// Three placeholder "C" rows with the gross profit, net operating income and net income
        /// captions and "0.00" in every month. The build uses them when no section has any rows, so
        /// the report still prints.
        /// </summary>
        private List<ReportPL12MonthTable> emptyEntries()
        {
            List<ReportPL12MonthTable> entries = new List<ReportPL12MonthTable>();

            // adding empty entry
            ReportPL12MonthTable emptyEntry1 = new ReportPL12MonthTable();

            emptyEntry1.accountName = glSetUp.PLSGrossProfit;
            emptyEntry1.accountType = "C";
            emptyEntry1.month1AmountStr = "0.00";
            emptyEntry1.month2AmountStr = "0.00";
            emptyEntry1.month3AmountStr = "0.00";
            emptyEntry1.month4AmountStr = "0.00";
            emptyEntry1.month5AmountStr = "0.00";
            emptyEntry1.month6AmountStr = "0.00";
            emptyEntry1.month7AmountStr = "0.00";
            emptyEntry1.month8AmountStr = "0.00";
            emptyEntry1.month9AmountStr = "0.00";
            emptyEntry1.month10AmountStr = "0.00";
            emptyEntry1.month11AmountStr = "0.00";
            emptyEntry1.month12AmountStr = "0.00";

            entries.Add(emptyEntry1);

            ReportPL12MonthTable emptyEntry2 = new ReportPL12MonthTable();
            emptyEntry2.accountName = glSetUp.PLSNetOperIncome;
            emptyEntry2.accountType = "C";
            emptyEntry2.month1AmountStr = "0.00";
            emptyEntry2.month2AmountStr = "0.00";
            emptyEntry2.month3AmountStr = "0.00";
            emptyEntry2.month4AmountStr = "0.00";
            emptyEntry2.month5AmountStr = "0.00";
            emptyEntry2.month6AmountStr = "0.00";
            emptyEntry2.month7AmountStr = "0.00";
            emptyEntry2.month8AmountStr = "0.00";
            emptyEntry2.month9AmountStr = "0.00";
            emptyEntry2.month10AmountStr = "0.00";
            emptyEntry2.month11AmountStr = "0.00";
            emptyEntry2.month12AmountStr = "0.00";

            entries.Add(emptyEntry2);

            ReportPL12MonthTable emptyEntry3 = new ReportPL12MonthTable();
            emptyEntry3.accountName = glSetUp.PLSNetIncomeOrLoss;
            emptyEntry3.accountType = "C";
            emptyEntry3.month1AmountStr = "0.00";
            emptyEntry3.month2AmountStr = "0.00";
            emptyEntry3.month3AmountStr = "0.00";
            emptyEntry3.month4AmountStr = "0.00";
            emptyEntry3.month5AmountStr = "0.00";
            emptyEntry3.month6AmountStr = "0.00";
            emptyEntry3.month7AmountStr = "0.00";
            emptyEntry3.month8AmountStr = "0.00";
            emptyEntry3.month9AmountStr = "0.00";
            emptyEntry3.month10AmountStr = "0.00";
            emptyEntry3.month11AmountStr = "0.00";
            emptyEntry3.month12AmountStr = "0.00";

            entries.Add(emptyEntry3);

            return entries;
        }

        /// <summary>
        /// Returns the opening balance for one chart account and year. Zero balances are excluded
        /// from the match, and the result is 0 when nothing matches. idDept 0 and -1 sum across
        /// departments, except that 0 with no departments takes the single matching row. Any other
        /// idDept takes only that department's row.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable masterEntry = null;
            decimal balance = 0;

            if (idDept == 0)
            {
                if (depts.Count == 0)
                {
                    // no departments, only one entry
                    masterEntry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0);
                }
                else
                {
                    // departments, more than one entry - add them all together
                    balance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
                }
            }
            else
            {
                if (idDept == -1)
                {
                    // exisiting departments, but no department was choosen - add them all together
                    balance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
                }
                else
                {
                    // exisiting departments, and a specific department was choosen - only choose that department
                    masterEntry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);
                }
            }

            // Only the single-row branches set masterEntry. The summing branches have already
            // written balance and leave masterEntry null.
            if (masterEntry != null)
                balance = masterEntry.openingBalance;

            return balance;
        }

        /// <summary>
        /// Fills the beginning-inventory row with the balance at the start of each window month.
        /// Month 1 holds the balance at the window start, and each later month adds the previous
        /// month's activity. For example, an opening balance of 500, 100 of activity before the
        /// window and 30 in the first month give month 1 = 600 and month 2 = 630.
        /// </summary>
        private void setBegInventoryAmtByMonth(ReportPL12MonthTable inventory, ReportOptions options, decimal openingBalance)
        {
            ReportOptions inventoryOptions = options;

            decimal beginInventory = 0;
            DateTime inventoryStartDate = new DateTime(inventoryOptions.startDate.Value.Year, 1, 1);

            // A window that starts in January needs no catch-up, since the opening balance is
            // already the year's starting figure.
            if (inventoryOptions.startDate.Value.Month == 1)
                beginInventory = openingBalance;
            else
            {
                // The catch-up runs from January 1 to the last day of the month before the window
                // starts. Month - 1 is at least 1 here because January took the other branch.
                DateTime inventoryEndDate = new DateTime(inventoryOptions.startDate.Value.Year, inventoryOptions.startDate.Value.Month - 1, DateTime.DaysInMonth(inventoryOptions.startDate.Value.Year, inventoryOptions.startDate.Value.Month - 1));

                // Both account bounds compare with startAccountNumber. setInventory sets start and
                // end to the same beginning-inventory account, so the filter matches that one
                // account.
                List<ReportPL12MonthTable> inventoryEntries = allInventoryAccountsData.FindAll(i => i.entryDate >= inventoryStartDate && i.entryDate <= inventoryEndDate && i.accountNumber >= inventoryOptions.startAccountNumber && i.accountNumber <= inventoryOptions.startAccountNumber);

                beginInventory = openingBalance + inventoryEntries.Sum(i => i.debitAmount + i.creditAmount);
            }

            inventory.month1Amount = beginInventory;
            // Month k adds the activity of window month k-1 (last12Months index k-2). The last
            // window month's activity is therefore never added.
            inventory.month2Amount = inventory.month1Amount + getBegInventoryGLEntries(last12Months[0], inventoryOptions);
            inventory.month3Amount = inventory.month2Amount + getBegInventoryGLEntries(last12Months[1], inventoryOptions);
            inventory.month4Amount = inventory.month3Amount + getBegInventoryGLEntries(last12Months[2], inventoryOptions);
            inventory.month5Amount = inventory.month4Amount + getBegInventoryGLEntries(last12Months[3], inventoryOptions);
            inventory.month6Amount = inventory.month5Amount + getBegInventoryGLEntries(last12Months[4], inventoryOptions);
            inventory.month7Amount = inventory.month6Amount + getBegInventoryGLEntries(last12Months[5], inventoryOptions);
            inventory.month8Amount = inventory.month7Amount + getBegInventoryGLEntries(last12Months[6], inventoryOptions);
            inventory.month9Amount = inventory.month8Amount + getBegInventoryGLEntries(last12Months[7], inventoryOptions);
            inventory.month10Amount = inventory.month9Amount + getBegInventoryGLEntries(last12Months[8], inventoryOptions);
            inventory.month11Amount = inventory.month10Amount + getBegInventoryGLEntries(last12Months[9], inventoryOptions);
            inventory.month12Amount = inventory.month11Amount + getBegInventoryGLEntries(last12Months[10], inventoryOptions);
        }

        /// <summary>
        /// Fills the ending-inventory row cumulatively. Month 1 is the activity from January 1 of
        /// the start year through the end of the first window month, minus the opening balance
        /// passed in. Each later month adds that month's own activity, so every month through index
        /// 11 is included, unlike the beginning row.
        /// </summary>
        private void setEndInventoryAmtByMonth(ReportPL12MonthTable inventory, ReportOptions options, decimal openingBalance)
        {
            ReportOptions inventoryOptions = options;

            decimal endInventory = 0;
            DateTime inventoryStartDate = new DateTime(inventoryOptions.startDate.Value.Year, 1, 1);
            List<ReportPL12MonthTable> inventoryEntries = allEndingInventoryAccountsData.FindAll(i => i.entryDate >= inventoryStartDate && i.entryDate <= last12Months[0].endDate && i.accountNumber >= inventoryOptions.startAccountNumber && i.accountNumber <= inventoryOptions.endAccountNumber);

            // The subtracted openingBalance is the one setInventory looked up for the
            // beginning-inventory account.
            endInventory = (inventoryEntries.Sum(i => i.debitAmount + i.creditAmount)) - openingBalance;

            inventory.month1Amount = endInventory;
            inventory.month2Amount = inventory.month1Amount + getEndInventoryGLEntries(last12Months[1], inventoryOptions);
            inventory.month3Amount = inventory.month2Amount + getEndInventoryGLEntries(last12Months[2], inventoryOptions);
            inventory.month4Amount = inventory.month3Amount + getEndInventoryGLEntries(last12Months[3], inventoryOptions);
            inventory.month5Amount = inventory.month4Amount + getEndInventoryGLEntries(last12Months[4], inventoryOptions);
            inventory.month6Amount = inventory.month5Amount + getEndInventoryGLEntries(last12Months[5], inventoryOptions);
            inventory.month7Amount = inventory.month6Amount + getEndInventoryGLEntries(last12Months[6], inventoryOptions);
            inventory.month8Amount = inventory.month7Amount + getEndInventoryGLEntries(last12Months[7], inventoryOptions);
            inventory.month9Amount = inventory.month8Amount + getEndInventoryGLEntries(last12Months[8], inventoryOptions);
            inventory.month10Amount = inventory.month9Amount + getEndInventoryGLEntries(last12Months[9], inventoryOptions);
            inventory.month11Amount = inventory.month10Amount + getEndInventoryGLEntries(last12Months[10], inventoryOptions);
            inventory.month12Amount = inventory.month11Amount + getEndInventoryGLEntries(last12Months[11], inventoryOptions);
        }

        /// <summary>
        /// Sums debit plus credit amounts of the beginning-inventory entries dated inside one month
        /// and inside the options' account range. It returns 0 when none match.
        /// </summary>
        private decimal getBegInventoryGLEntries(MonthRange month, ReportOptions options)
        {
            List<ReportPL12MonthTable> temp1 = allInventoryAccountsData.FindAll(i => i.entryDate >= month.startDate && i.entryDate <= month.endDate && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            return temp1.Sum(i => i.debitAmount + i.creditAmount);
        }

        /// <summary>
        /// Same as the beginning helper, but reads the ending-inventory entries.
        /// </summary>
        private decimal getEndInventoryGLEntries(MonthRange month, ReportOptions options)
        {
            List<ReportPL12MonthTable> temp1 = allEndingInventoryAccountsData.FindAll(i => i.entryDate >= month.startDate && i.entryDate <= month.endDate && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            return temp1.Sum(i => i.debitAmount + i.creditAmount);
        }

        /// <summary>
        /// Builds the two computed inventory rows for cost of sales: a beginning row labelled "Item
        /// 1: " and an ending row labelled "Item 2: ". All three account types are read without
        /// null checks, so each must exist in the chart when inventory printing is on.
        /// </summary>
        private List<ReportPL12MonthTable> setInventory(ReportOptions options)
        {
            List<ReportPL12MonthTable> newInventoryEntries = new List<ReportPL12MonthTable>();
            int acctTypeBegInventory = 8; // Beginning Inventory
            int acctTypeNetPurchase = 9; // Net Purchase
            int acctTypeEndInventory = 10; // Ending Inventory

            ChartOfAccountsTable accountBegInventory = glc.populateCOAbyAcctType(acctTypeBegInventory);
            ChartOfAccountsTable accountNetPurchase = glc.populateCOAbyAcctType(acctTypeNetPurchase);
            ChartOfAccountsTable accountEndInventory = glc.populateCOAbyAcctType(acctTypeEndInventory);

            ReportOptions newOptions = new ReportOptions();
            newOptions.startAccountNumber = accountBegInventory.accountNumber;
            newOptions.endAccountNumber = accountBegInventory.accountNumber;
            newOptions.departmentId = options.departmentId;
            newOptions.signChange = options.signChange;
            newOptions.startDate = options.startDate;
            newOptions.endDate = options.endDate;
            newOptions.idDept = options.idDept;

            // setup beginning inventory
            ReportPL12MonthTable inventoryBeg = new ReportPL12MonthTable();

            // The beginning row carries the net-purchase account's name and number. That number
            // decides where the build's sort places the row among the cost-of-sales accounts.
            inventoryBeg.accountName = "Item 1: " + accountNetPurchase.accountName;
            inventoryBeg.accountNumber = accountNetPurchase.accountNumber;
            
            // The opening balance uses the beginning-inventory account and the year of the window
            // start, with the same department rules as the rest of the report.
            decimal openingBalances = getOpeningBalancesFromMaster(accountBegInventory.id, options.startDate.Value.Year, options.idDept);

            setBegInventoryAmtByMonth(inventoryBeg, newOptions, openingBalances);

            newInventoryEntries.Add(inventoryBeg);

            // setup ending inventory
            ReportPL12MonthTable inventoryEnd = new ReportPL12MonthTable();

            inventoryEnd.accountName = "Item 2: " + accountEndInventory.accountName;
            inventoryEnd.accountNumber = accountEndInventory.accountNumber;

            // Only the account changes for the ending row. Dates, department and sign stay as set
            // for the beginning row.
            newOptions.startAccountNumber = accountEndInventory.accountNumber;
            newOptions.endAccountNumber = accountEndInventory.accountNumber;

            setEndInventoryAmtByMonth(inventoryEnd, newOptions, openingBalances);

            newInventoryEntries.Add(inventoryEnd);

            return newInventoryEntries;
        }

        #endregion

        #region Build Report

        /// <summary>
        /// Builds the full row list for the report. It sets the month window, then builds each of
        /// the six sections from the group chart ranges in a fixed order, with a sign flip for the
        /// income sections. It adds the computed profit lines and blank spacer rows, and finally
        /// stamps title and column-name fields on every row.
        /// </summary>
        private List<ReportPL12MonthTable> buildDataForPL12MonthReport(ReportOptions options)
        {
            List<ReportPL12MonthTable> dataToReturnToCreateReport = new List<ReportPL12MonthTable>();

            // Must come first: groupTheAccountsByRange, the inventory helpers and setMonthColumns
            // all index into last12Months.
            last12Months = setRangeDateForEachMonth(options);

            // A sign of -1 makes sales show as positive. For example, entries whose debit plus
            // credit sum to -1500 show as 1500. Other income uses the same flip, and the expense
            // sections use 1.
            options.signChange = -1;
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[6].totalAccount;

            salesGroup = groupTheAccountsByRange(options);
            // Rows with no activity in any month are dropped before totals, so they neither print
            // nor affect the section total.
            salesGroup = removeZeroAccounts(salesGroup);

            // Totals and layout are added only to non-empty sections. The later assembly tests
            // Count to decide which sections and profit lines to print.
            if (salesGroup.Count != 0)
            {
                salesGroup = calculateTotals(salesGroup);
                salesGroup = formatDataToDisplayInReport(salesGroup, gcoas[6].headerName);
            }

            options.signChange = 1;
            options.startAccountNumber = gcoas[7].headerAccount;
            options.endAccountNumber = gcoas[7].totalAccount;

            costOfSalesGroup = groupTheAccountsByRange(options);
            costOfSalesGroup = removeZeroAccounts(costOfSalesGroup);

            // The computed inventory rows need both the setup flag and the flag the constructor
            // chose.
            if (glSetUp.printInventoryPL == true)
            {
                if (inventorySetup == true)
                {
                    // add new entries to cost of sales
                    List<ReportPL12MonthTable> inventory = setInventory(options);

                    // removing the old "Ending Inventory" to add in our new entries (for second part of the report)
                    int acctTypeEndInventory = 10; // Ending Inventory
                    ChartOfAccountsTable endInventory = glc.populateCOAbyAcctType(acctTypeEndInventory);

                    // The chart's own Ending Inventory line is dropped by name, because the
                    // computed ending row replaces it. The comparison adds the "Item 9: " prefix
                    // that report-side names carry, and trims both sides.
                    costOfSalesGroup.RemoveAll(i => i.accountName.Trim() == ("Item 9: " + endInventory.accountName).Trim());

                    // inserting into second part of the report
                    costOfSalesGroup.Insert(0, inventory[0]); // beginning inventory
                    // Sorting puts the beginning row among the other accounts by the net-purchase
                    // account number it carries. The ending row is appended after the sort so it
                    // stays last before the total.
                    costOfSalesGroup = costOfSalesGroup.OrderBy(i => i.accountNumber).ToList();
                    costOfSalesGroup.Add(inventory[1]);
                }
            }

            if (costOfSalesGroup.Count != 0)
            {
                costOfSalesGroup = calculateTotals(costOfSalesGroup);
                costOfSalesGroup = formatDataToDisplayInReport(costOfSalesGroup, gcoas[7].headerName);
            }

            options.signChange = 1;
            options.startAccountNumber = gcoas[8].headerAccount;
            options.endAccountNumber = gcoas[8].totalAccount;

            operatingExpenseGroup = groupTheAccountsByRange(options);
            operatingExpenseGroup = removeZeroAccounts(operatingExpenseGroup);

            if (operatingExpenseGroup.Count != 0)
            {
                operatingExpenseGroup = calculateTotals(operatingExpenseGroup);
                operatingExpenseGroup = formatDataToDisplayInReport(operatingExpenseGroup, gcoas[8].headerName);
            }

            options.signChange = -1;
            options.startAccountNumber = gcoas[9].headerAccount;
            options.endAccountNumber = gcoas[9].totalAccount;

            otherIncomeGroup = groupTheAccountsByRange(options);
            otherIncomeGroup = removeZeroAccounts(otherIncomeGroup);

            if (otherIncomeGroup.Count != 0)
            {
                otherIncomeGroup = calculateTotals(otherIncomeGroup);
                otherIncomeGroup = formatDataToDisplayInReport(otherIncomeGroup, gcoas[9].headerName);
            }

            options.signChange = 1;
            options.startAccountNumber = gcoas[10].headerAccount;
            options.endAccountNumber = gcoas[10].totalAccount;

            otherExpensesGroup = groupTheAccountsByRange(options);
            otherExpensesGroup = removeZeroAccounts(otherExpensesGroup);

            if (otherExpensesGroup.Count != 0)
            {
                otherExpensesGroup = calculateTotals(otherExpensesGroup);
                otherExpensesGroup = formatDataToDisplayInReport(otherExpensesGroup, gcoas[10].headerName);
            }

            options.signChange = 1;
            options.startAccountNumber = gcoas[11].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;

            provisionForTaxGroup = groupTheAccountsByRange(options);
            provisionForTaxGroup = removeZeroAccounts(provisionForTaxGroup);

            if (provisionForTaxGroup.Count != 0)
            {
                provisionForTaxGroup = calculateTotals(provisionForTaxGroup);
                provisionForTaxGroup = formatDataToDisplayInReport(provisionForTaxGroup, gcoas[11].headerName);
            }


            // +++++++ add to report data ++++++++++++++++++++++++
            ReportPL12MonthTable emptyTable = new ReportPL12MonthTable();

            if (salesGroup.Count != 0)
            {
                dataToReturnToCreateReport.AddRange(salesGroup);
                dataToReturnToCreateReport.Add(emptyTable);
            }

            if (costOfSalesGroup.Count != 0)
            {
                dataToReturnToCreateReport.AddRange(costOfSalesGroup);
                dataToReturnToCreateReport.Add(emptyTable);

                // add "Gross Profit"
                dataToReturnToCreateReport.Add(setGrossProfitTotals(glSetUp.PLSGrossProfit));

                // add empty column after totals
                dataToReturnToCreateReport.Add(emptyTable);
            }

            // The lower part prints when any of the four later sections has rows. The
            // operating-expense list is added even when empty, which adds nothing but its spacer.
            if (operatingExpenseGroup.Count != 0 || otherIncomeGroup.Count != 0 || otherExpensesGroup.Count != 0 || provisionForTaxGroup.Count != 0)
            {
                dataToReturnToCreateReport.AddRange(operatingExpenseGroup);
                dataToReturnToCreateReport.Add(emptyTable);

                // check to see if the report should sub-total Net operating income before calculating with other income and expenses
                // when there is no Other Income/Other Expenses
                if (otherIncomeGroup.Count != 0 || otherExpensesGroup.Count != 0 || provisionForTaxGroup.Count != 0)
                {
                    dataToReturnToCreateReport.Add(setNetOperatingIncomeTotals(glSetUp.PLSNetOperIncome));
                    dataToReturnToCreateReport.Add(emptyTable);

                    dataToReturnToCreateReport.AddRange(otherIncomeGroup);
                    dataToReturnToCreateReport.Add(emptyTable);

                    dataToReturnToCreateReport.AddRange(otherExpensesGroup);
                    dataToReturnToCreateReport.Add(emptyTable);

                    dataToReturnToCreateReport.AddRange(provisionForTaxGroup);
                    dataToReturnToCreateReport.Add(emptyTable);

                    // NetIncome or Loss - in dataToReturnToCreateReport
                    dataToReturnToCreateReport.Add(setNetIncomeOrLossTotals(glSetUp.PLSNetIncomeOrLoss));

                    // add empty column after totals
                    dataToReturnToCreateReport.Add(emptyTable);
                }
                else
                {
                    // With no other income, other expenses or tax, the net operating income figure
                    // is the final result, so it is printed under the net-income-or-loss caption.
                    dataToReturnToCreateReport.Add(setNetOperatingIncomeTotals(glSetUp.PLSNetIncomeOrLoss));

                    // add empty column after totals
                    dataToReturnToCreateReport.Add(emptyTable);
                }
            }

            // need to add empty entries
            if (dataToReturnToCreateReport.Count == 0)
            {
                dataToReturnToCreateReport.AddRange(emptyEntries());
            }

            // ++++++++  setup the title bar in report ( to return ) ++++++++++++++++
            MainDepartmentsTable mainDepartmentTable = null;

            // idDept 0 means all departments and gets a blank department name. Any other value
            // that matches no department id also gives a blank name.
            if (options.idDept != 0)
            {
                mainDepartmentTable = depts.Find(i => i.id == options.idDept);
            }

            string deptName;

            if (mainDepartmentTable != null)
            {
                deptName = mainDepartmentTable.departmentName + " (" + mainDepartmentTable.departmentID + ")";
            }
            else
                deptName = string.Empty;

            // The report's end date is printed as day, full month name and four-digit year.
            string endDate = options.endDate.Value.ToString("dd MMMM yyyy");
            string reportName = "Profit and Loss Statement - 12 months";

            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            // Default timestamp of when the report was built, as short date plus long time.
            string dateAndTime = System.DateTime.Now.ToShortDateString() + " at " + System.DateTime.Now.ToLongTimeString();

            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues == true)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateAndTime = customerReportInfo.dateAndTime;
                }
            }

            // Copied to every row's showPageCount field, which the report layout reads.
            bool showSortCount = glSetUp.numericSortVendors;

            // place every account in a report entry
            for (int k = 0; k < dataToReturnToCreateReport.Count; k++)
            {
                // The layout binds directly to the row list, so every row, spacers included,
                // carries the same title, footer and month-name fields.
                dataToReturnToCreateReport[k].deptStr = deptName;
                dataToReturnToCreateReport[k].endingDateStr = endDate;
                dataToReturnToCreateReport[k].businessName = GetCompanyName();
                dataToReturnToCreateReport[k].reportName = reportName;
                dataToReturnToCreateReport[k].dateAndTime = dateAndTime;
                dataToReturnToCreateReport[k].preparedBy = preparedBy;
                dataToReturnToCreateReport[k].closingStatement = closingStatement;
                dataToReturnToCreateReport[k].month1Name = setMonthColumns(1);
                dataToReturnToCreateReport[k].month2Name = setMonthColumns(2);
                dataToReturnToCreateReport[k].month3Name = setMonthColumns(3);
                dataToReturnToCreateReport[k].month4Name = setMonthColumns(4);
                dataToReturnToCreateReport[k].month5Name = setMonthColumns(5);
                dataToReturnToCreateReport[k].month6Name = setMonthColumns(6);
                dataToReturnToCreateReport[k].month7Name = setMonthColumns(7);
                dataToReturnToCreateReport[k].month8Name = setMonthColumns(8);
                dataToReturnToCreateReport[k].month9Name = setMonthColumns(9);
                dataToReturnToCreateReport[k].month10Name = setMonthColumns(10);
                dataToReturnToCreateReport[k].month11Name = setMonthColumns(11);
                dataToReturnToCreateReport[k].month12Name = setMonthColumns(12);
                dataToReturnToCreateReport[k].showPageCount = showSortCount;
            }

            return dataToReturnToCreateReport;
        }

        /// <summary>
        /// Maps column 1–12 to the month name of the matching window month. For example, a window
        /// starting in April gives "April" for column 1 and "March" for column 12.
        /// </summary>
        private string setMonthColumns(int index)
        {
            MonthRange month = last12Months[index - 1];

            return monthName(month.startDate.Value.Month);
        }

        /// <summary>
        /// Plain business name used in the report title, or an empty string when no business info
        /// was loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Variant that appends the business ID in parentheses.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " (" + mainBusinessTable.businessID + ")";
            else
                return string.Empty;
        }

        /// <summary>
        /// Appends one "T" row whose monthly totals are the sums of the monthly amounts of every
        /// row already in the list. The total row's own amounts are not set, and it is added after
        /// summing, so it is not counted in itself.
        /// </summary>
        private List<ReportPL12MonthTable> calculateTotals(List<ReportPL12MonthTable> accounts)
        {
            ReportPL12MonthTable total = new ReportPL12MonthTable();

            total.accountType = "T";

            total.month1Totals = accounts.Sum(i => i.month1Amount);
            total.month2Totals = accounts.Sum(i => i.month2Amount);
            total.month3Totals = accounts.Sum(i => i.month3Amount);
            total.month4Totals = accounts.Sum(i => i.month4Amount);
            total.month5Totals = accounts.Sum(i => i.month5Amount);
            total.month6Totals = accounts.Sum(i => i.month6Amount);
            total.month7Totals = accounts.Sum(i => i.month7Amount);
            total.month8Totals = accounts.Sum(i => i.month8Amount);
            total.month9Totals = accounts.Sum(i => i.month9Amount);
            total.month10Totals = accounts.Sum(i => i.month10Amount);
            total.month11Totals = accounts.Sum(i => i.month11Amount);
            total.month12Totals = accounts.Sum(i => i.month12Amount);
            
            accounts.Add(total);

            return accounts;
        }

        /// <summary>
        /// Wraps a section for display and turns all amounts into strings. Starting from [A, B, T],
        /// the steps give [header N, blank, A, B, zero footer, Total]. The total row is renamed
        /// "Total  " plus the group name, and its strings come from the totals rather than the
        /// amounts.
        /// </summary>
        private List<ReportPL12MonthTable> formatDataToDisplayInReport(List<ReportPL12MonthTable> accounts, string groupName)
        {
            ReportPL12MonthTable headerTable = new ReportPL12MonthTable();

            headerTable.accountName = groupName;
            headerTable.accountType = "N";

            ReportPL12MonthTable settingEmptyHeader = new ReportPL12MonthTable();
            ReportPL12MonthTable settingEmptyFooter = new ReportPL12MonthTable();

            settingEmptyFooter.month1AmountStr = "0.00";
            settingEmptyFooter.month2AmountStr = "0.00";
            settingEmptyFooter.month3AmountStr = "0.00";
            settingEmptyFooter.month4AmountStr = "0.00";
            settingEmptyFooter.month5AmountStr = "0.00";
            settingEmptyFooter.month6AmountStr = "0.00";
            settingEmptyFooter.month7AmountStr = "0.00";
            settingEmptyFooter.month8AmountStr = "0.00";
            settingEmptyFooter.month9AmountStr = "0.00";
            settingEmptyFooter.month10AmountStr = "0.00";
            settingEmptyFooter.month11AmountStr = "0.00";
            settingEmptyFooter.month12AmountStr = "0.00";

            foreach (ReportPL12MonthTable rel in accounts)
            {
                // amounts
                rel.month1AmountStr = formatAmount(rel.month1Amount);
                rel.month2AmountStr = formatAmount(rel.month2Amount);
                rel.month3AmountStr = formatAmount(rel.month3Amount);
                rel.month4AmountStr = formatAmount(rel.month4Amount);
                rel.month5AmountStr = formatAmount(rel.month5Amount);
                rel.month6AmountStr = formatAmount(rel.month6Amount);
                rel.month7AmountStr = formatAmount(rel.month7Amount);
                rel.month8AmountStr = formatAmount(rel.month8Amount);
                rel.month9AmountStr = formatAmount(rel.month9Amount);
                rel.month10AmountStr = formatAmount(rel.month10Amount);
                rel.month11AmountStr = formatAmount(rel.month11Amount);
                rel.month12AmountStr = formatAmount(rel.month12Amount);

                // Total rows are formatted twice: first from their unset amounts, then overwritten
                // from their monthly totals.
                if (rel.accountType.Equals("T") == true)
                {
                    rel.month1AmountStr = formatAmount(rel.month1Totals);
                    rel.month2AmountStr = formatAmount(rel.month2Totals);
                    rel.month3AmountStr = formatAmount(rel.month3Totals);
                    rel.month4AmountStr = formatAmount(rel.month4Totals);
                    rel.month5AmountStr = formatAmount(rel.month5Totals);
                    rel.month6AmountStr = formatAmount(rel.month6Totals);
                    rel.month7AmountStr = formatAmount(rel.month7Totals);
                    rel.month8AmountStr = formatAmount(rel.month8Totals);
                    rel.month9AmountStr = formatAmount(rel.month9Totals);
                    rel.month10AmountStr = formatAmount(rel.month10Totals);
                    rel.month11AmountStr = formatAmount(rel.month11Totals);
                    rel.month12AmountStr = formatAmount(rel.month12Totals);
                }
            }

            // add the header and settings etc...
            // building the other, first accounts
            accounts.Insert(0, headerTable);

            // change the name of the group
            accounts[accounts.Count - 1].accountName = "Total  " + groupName;

            accounts.Insert(1, settingEmptyHeader);
            // Inserted just before the last element, so the zero footer sits directly above the
            // total row.
            accounts.Insert(accounts.Count - 1, settingEmptyFooter);

            return accounts;
        }

        /// <summary>
        /// Formats one amount by the setup's symbol choice. With special symbols, 1234.5 becomes
        /// "1,235" and -1234.5 becomes "-1,235". Otherwise they become "1,234.50" and "(1,234.50)".
        /// Zero is "0.00" in both.
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (glSetUp.useSpecialSymbols == true)
            {
                return amount.ToString("#,##0;-#,##0;0.00");
            }
            else
            {
                string formatStr = "#,##0.00;\\(#,##0.00\\);0.00";
                return amount.ToString(formatStr);
            }
        }

        /// <summary>
        /// Builds one row per account or consolidation block in the options' range, then fills the
        /// twelve month columns. Each month range goes to setDataForColumns with a 1-based column
        /// index in window order.
        /// </summary>
        private List<ReportPL12MonthTable> groupTheAccountsByRange(ReportOptions options)
        {
            List<ReportPL12MonthTable> accounts = new List<ReportPL12MonthTable>();

            accounts = setTheAccountsByRange(options);

            // Fresh options carry the account span and sign, and only the dates change per month.
            // The department is not passed because allAccountsData is already filtered.
            ReportOptions newOptions = new ReportOptions();
            newOptions.startAccountNumber = options.startAccountNumber;
            newOptions.endAccountNumber = options.endAccountNumber;
            newOptions.signChange = options.signChange;

            int index = 0;
            foreach (MonthRange month in last12Months)
            {
                index++;
                newOptions.startDate = month.startDate;
                newOptions.endDate = month.endDate;

                setDataForColumns(accounts, newOptions, month.startDate.Value.Month, index);
            }

            return accounts;
        }

        /// <summary>
        /// Returns twelve month ranges starting at options.startDate. Each range ends on the last
        /// day of its month, and later months start on the same day number as the first. Starting
        /// from the 1st of April gives ranges for April through March of the next year.
        /// </summary>
        private List<MonthRange> setRangeDateForEachMonth(ReportOptions options)
        {
            List<MonthRange> months = new List<MonthRange>();

            MonthRange month = null;
            DateTime date = new DateTime();

            date = options.startDate.Value;

            // adding first entry
            month = new MonthRange();
            month.startDate = date;
            month.endDate = new DateTime(month.startDate.Value.Year, month.startDate.Value.Month, DateTime.DaysInMonth(month.startDate.Value.Year, month.startDate.Value.Month));

            months.Add(month);

            // adding the other eleven months
            for (int k = 0; k < 11; k++)
            {
                // AddMonths clamps to the month's length, so a start on the 31st can shift to the
                // 30th or 28th. The window start set earlier is always the 1st.
                date = date.AddMonths(1);

                month = new MonthRange();
                month.startDate = date;
                month.endDate = new DateTime(month.startDate.Value.Year, month.startDate.Value.Month, DateTime.DaysInMonth(month.startDate.Value.Year, month.startDate.Value.Month));

                months.Add(month);
            }

            return months;
        }

        /// <summary>
        /// Turns the chart accounts in range into report rows in account-number order. A
        /// consolidated account yields one row for its whole block, and the accounts inside the
        /// block are skipped. For example, 4000 (through 4020), 4010, 4020 and 4100 give rows 4000
        /// and 4100. Rows are labelled "Item 9: " plus the name and typed "B" when active,
        /// otherwise "A".
        /// </summary>
        private List<ReportPL12MonthTable> setTheAccountsByRange(ReportOptions options)
        {
            List<ChartOfAccountsTable> accounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            accounts = accounts.OrderBy(i => i.accountNumber).ToList();

            List<ReportPL12MonthTable> accountsFromRange = new List<ReportPL12MonthTable>();
            ReportPL12MonthTable account = null;

            for (int index = 0; index < accounts.Count; index++)
            {
                account = new ReportPL12MonthTable();

                account.accountNumber = accounts[index].accountNumber;
                account.accountName = "Item 9: " + accounts[index].accountName;
                account.consolidateThru = accounts[index].accountConsolidateThru;
                account.accountType = accounts[index].accountActive ? "B" : "A";

                if (account.consolidateThru != 0)
                {
                    // The block always contains at least the account itself, because
                    // verifyChartOfAccounts leaves only consolidation ends above the account
                    // number. The block is limited to accounts inside the section range.
                    List<ChartOfAccountsTable> consolidatedAccounts = accounts.FindAll(i => i.accountNumber >= accounts[index].accountNumber && i.accountNumber <= accounts[index].accountConsolidateThru);

                    // Jumps to the last account in the block. The loop's increment then moves to
                    // the first account after it.
                    index = accounts.FindIndex(i => i.accountNumber == consolidatedAccounts[consolidatedAccounts.Count - 1].accountNumber);
                }

                accountsFromRange.Add(account);
            }

            return accountsFromRange;
        }


        /// <summary>
        /// Sets column colNumber of every row to the signed sum of debit plus credit for that
        /// month's entries in the section range. Consolidated rows sum every entry from their
        /// account number through consolidateThru. Rows with no entries in the month keep their
        /// current column value.
        /// </summary>
        private void setDataForColumns(List<ReportPL12MonthTable> accountsData, ReportOptions options, int month, int colNumber)
        {
            List<ReportPL12MonthTable> accountsToEvaluateForData = new List<ReportPL12MonthTable>();

            // The month's entries are filtered once and then split per row, instead of scanning
            // the whole ledger for each row.
            List<ReportPL12MonthTable> dataByRange = allAccountsData.FindAll(i => i.entryDate >= options.startDate && i.entryDate <= options.endDate && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            for (int index = 0; index < accountsData.Count; index++)
            {
                if (accountsData[index].consolidateThru != 0)
                    accountsToEvaluateForData = dataByRange.FindAll(i => i.accountNumber >= accountsData[index].accountNumber && i.accountNumber <= accountsData[index].consolidateThru);
                else
                    accountsToEvaluateForData = dataByRange.FindAll(i => i.accountNumber == accountsData[index].accountNumber);

                if (accountsToEvaluateForData.Count != 0)
                {
                    if (colNumber == 1)
                        accountsData[index].month1Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 2)
                        accountsData[index].month2Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 3)
                        accountsData[index].month3Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 4)
                        accountsData[index].month4Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 5)
                        accountsData[index].month5Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 6)
                        accountsData[index].month6Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 7)
                        accountsData[index].month7Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 8)
                        accountsData[index].month8Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 9)
                        accountsData[index].month9Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 10)
                        accountsData[index].month10Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 11)
                        accountsData[index].month11Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                    else if (colNumber == 12)
                        accountsData[index].month12Amount = (options.signChange) * accountsToEvaluateForData.Sum(i => i.debitAmount + i.creditAmount);
                }
            }
        }

        /// <summary>
        /// Removes rows whose twelve monthly amounts are all zero. Matching is by account number,
        /// so the first row with that number is removed for each zero row found.
        /// </summary>
        private List<ReportPL12MonthTable> removeZeroAccounts(List<ReportPL12MonthTable> accounts)
        {
            // Collected first and removed afterwards, because removing from the list while the
            // foreach is enumerating it would throw.
            List<ReportPL12MonthTable> zeroAccounts = new List<ReportPL12MonthTable>();

            ReportPL12MonthTable newAccount = null;

            // find accounts that have limited activity
            foreach (ReportPL12MonthTable rel in accounts)
            {
                if ((rel.month1Amount == 0) && (rel.month2Amount == 0) && (rel.month3Amount == 0) && (rel.month4Amount == 0) && (rel.month5Amount == 0) && (rel.month6Amount == 0) && (rel.month7Amount == 0) && (rel.month8Amount == 0) && (rel.month9Amount == 0) && (rel.month10Amount == 0) && (rel.month11Amount == 0) && (rel.month12Amount == 0))
                {
                    newAccount = new ReportPL12MonthTable();

                    newAccount.accountNumber = rel.accountNumber;

                    zeroAccounts.Add(newAccount);
                }
            }

            // remove the limited activity accounts
            foreach (ReportPL12MonthTable removeThisAccount in zeroAccounts)
            {
                int index = accounts.FindIndex(i => i.accountNumber == removeThisAccount.accountNumber);

                accounts.RemoveAt(index);
            }

            return accounts;
        }


        /// <summary>
        /// Gross profit is the sales total row minus the cost-of-sales total row, using the row
        /// type's subtraction operator. A missing total counts as a blank row. The result is typed
        /// "D" and its month totals are formatted into the display strings.
        /// </summary>
        private ReportPL12MonthTable setGrossProfitTotals(string totalName)
        {
            ReportPL12MonthTable sales = salesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable costOfSales = costOfSalesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable returnValue = new ReportPL12MonthTable();

            if (sales == null)
                sales = new ReportPL12MonthTable();

            if (costOfSales == null)
                costOfSales = new ReportPL12MonthTable();

            returnValue = sales - costOfSales;
            returnValue.accountName = totalName;
            returnValue.accountType = "D";

            returnValue = convertToString(returnValue);

            return returnValue;
        }

        /// <summary>
        /// Net operating income is sales minus cost of sales minus operating expenses, each
        /// section's "T" row or a blank row when missing. The result is typed "E".
        /// </summary>
        private ReportPL12MonthTable setNetOperatingIncomeTotals(string totalName)
        {
            ReportPL12MonthTable sales = salesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable costOfSales = costOfSalesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable expenses = operatingExpenseGroup.Find(i => i.accountType == "T");

            if (sales == null)
                sales = new ReportPL12MonthTable();

            if (costOfSales == null)
                costOfSales = new ReportPL12MonthTable();

            if (expenses == null)
                expenses = new ReportPL12MonthTable();

            ReportPL12MonthTable returnValue = new ReportPL12MonthTable();

            returnValue = sales - costOfSales - expenses;
            returnValue.accountName = totalName;
            returnValue.accountType = "E";

            returnValue = convertToString(returnValue);

            return returnValue;
        }

        /// <summary>
        /// Net income or loss adds other income and subtracts the other-expense and
        /// provision-for-tax totals from the operating figures. Missing sections count as blank
        /// rows, and the result is typed "F".
        /// </summary>
        private ReportPL12MonthTable setNetIncomeOrLossTotals(string totalName)
        {
            ReportPL12MonthTable sales = salesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable costOfSales = costOfSalesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable expenses = operatingExpenseGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable otherIncomeExpense = otherIncomeGroup.Find(i => i.accountType == "T");
            // The value named taxExpense comes from the other expenses group. The
            // provision-for-tax group is subtracted separately.
            ReportPL12MonthTable taxExpense = otherExpensesGroup.Find(i => i.accountType == "T");
            ReportPL12MonthTable provisionForTax = provisionForTaxGroup.Find(i => i.accountType == "T");

            if (sales == null)
                sales = new ReportPL12MonthTable();

            if (costOfSales == null)
                costOfSales = new ReportPL12MonthTable();

            if (expenses == null)
                expenses = new ReportPL12MonthTable();

            if (otherIncomeExpense == null)
                otherIncomeExpense = new ReportPL12MonthTable();

            if (taxExpense == null)
                taxExpense = new ReportPL12MonthTable();

            if (provisionForTax == null)
                provisionForTax = new ReportPL12MonthTable();

            ReportPL12MonthTable returnValue = new ReportPL12MonthTable();
            returnValue = sales - costOfSales - expenses + otherIncomeExpense - taxExpense - provisionForTax;
            returnValue.accountName = totalName;
            returnValue.accountType = "F";

            returnValue = convertToString(returnValue);

            return returnValue;
        }

        /// <summary>
        /// Fills the twelve display strings from the monthly totals, not the amounts, which suits
        /// the computed profit rows built from total rows. It changes the row passed in and returns
        /// the same object.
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
        /// Returns the English month name for 1–12 and an empty string for any other value.
        /// </summary>
        private string monthName(int month)
        {
            if (month == 1)
                return "January"; // 1

            else if (month == 2)
                return "February"; // 2

            else if (month == 3)
                return "March"; // 3

            else if (month == 4)
                return "April"; // 4

            else if (month == 5)
                return "May"; // 5

            else if (month == 6)
                return "June"; // 6

            else if (month == 7)
                return "July"; // 7

            else if (month == 8)
                return "August"; // 8

            else if (month == 9)
                return "September"; // 9

            else if (month == 10)
                return "October"; // 10

            else if (month == 11)
                return "November"; // 11

            else if (month == 12)
                return "December"; // 12

            else
                return string.Empty;
        }

        /// <summary>
        /// Builds rows like setTheAccountsByRange, but fills only month 1 with the signed sum over
        /// the whole options date range. Each row takes its account type from the first matching
        /// entry, and rows with no entries are kept with the type unset.
        /// </summary>
        private List<ReportPL12MonthTable> getCurrentPeriod(ReportOptions options)
        {
            List<ChartOfAccountsTable> accountsByRange = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            accountsByRange = accountsByRange.OrderBy(i => i.accountNumber).ToList();

            List<ReportPL12MonthTable> dataByRange = allAccountsData.FindAll(i => i.entryDate >= options.startDate && i.entryDate <= options.endDate && i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            List<ReportPL12MonthTable> accountsByZeroRange = new List<ReportPL12MonthTable>();
            ReportPL12MonthTable account = null;
            List<ReportPL12MonthTable> dataToWorkWith = null;

            // create a list that shows all accounts...that "match" between the consolidated accounts
            for (int index = 0; index < accountsByRange.Count; index++)
            {
                account = new ReportPL12MonthTable();
                account.accountNumber = accountsByRange[index].accountNumber;
                account.accountName = "Item 9: " + accountsByRange[index].accountName;
                account.consolidateThru = accountsByRange[index].accountConsolidateThru;

                if (accountsByRange[index].accountConsolidateThru != 0)
                {
                    List<ChartOfAccountsTable> consolidatedAccounts = accountsByRange.FindAll(i => i.accountNumber >= accountsByRange[index].accountNumber && i.accountNumber <= accountsByRange[index].accountConsolidateThru);

                    dataToWorkWith = dataByRange.FindAll(i => i.accountNumber >= accountsByRange[index].accountNumber && i.accountNumber <= accountsByRange[index].accountConsolidateThru);

                    // jump to the end of the list for the next entry
                    index = accountsByRange.FindIndex(i => i.accountNumber == consolidatedAccounts[consolidatedAccounts.Count - 1].accountNumber);

                }
                else
                {
                    // there actually is a match
                    dataToWorkWith = dataByRange.FindAll(i => i.accountNumber == accountsByRange[index].accountNumber);
                }

                if (dataToWorkWith.Count != 0)
                {
                    account.accountType = dataToWorkWith[0].accountType;
                    account.month1Amount = ((options.signChange) * (dataToWorkWith.Sum(i => i.debitAmount + i.creditAmount)));
                }

                accountsByZeroRange.Add(account);
            }

            return accountsByZeroRange;
        }

        #endregion

        #region Generate Report Show/Print

        /// <summary>
        /// Passes straight through to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportPL12MonthTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }


        /// <summary>
        /// Loads the named layout from the XML file and binds the row list as its recordset, so
        /// each list item becomes one report record. It then shows the rendered document in a
        /// maximized modal preview. The using block disposes the dialog after it closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportPL12MonthTable> reportData)
        {
            using (CoolPrintPreviewDialog ppd = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();

                // Auto orientation lets the report component choose the page orientation.
                report1.Layout.Orientation = C1.C1Report.OrientationEnum.Auto;

                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;

                ppd.Document = report1.Document;
                ppd.WindowState = FormWindowState.Maximized;
                ppd.ShowDialog();
            }
        }

        #endregion

        #region Miscellaneous

        /// <summary>
        /// Disposes the designer container when disposing, then the base form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Minimal designer setup: a component container, font-based scaling and a window caption.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportPL12Month";

        }

        #endregion
    }
}
