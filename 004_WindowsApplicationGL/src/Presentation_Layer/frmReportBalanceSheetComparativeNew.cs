using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using System.Linq;

using WindowsApplication_GL.Business_Layer;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Apart from its title text the form has no controls; the constructors that take ReportOptions
    /// load the data and open the report preview before they return.
    /// </summary>
    public class frmReportBalanceSheetComparativeNew : Form
    {
        /// <summary>The report's name in its options.</summary>
        public const string REPORTNAME = "Balance Sheet Comparative";

        /// <summary>
        /// Folder prefix for the report definition files; the handlers append the file name to it.
        /// </summary>
        private string reportPath;
        /// <summary>
        /// Set by the handlers when any chosen option contains the text 2014. When true, column 3
        /// holds a second earlier year instead of the difference, and GetRecordsForBSReport widens
        /// its date window by one more year.
        /// </summary>
        private bool include3rdYear;
        /// <summary>
        /// Turned on only around the capital-or-equity group, so setCurrentGroup creates and fills
        /// the net profit or loss row for that group.
        /// </summary>
        private bool includeNetProfitOrLoss;
        private GLController glc;

        /// <summary>
        /// Chart of accounts, loaded in GetRecordsForBSReport; consolidation ranges are checked by
        /// verifyChartOfAccounts.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Group chart entries addressed by index: 0 to 5 bound the balance-sheet groups, and 6
        /// through 11 bound the range whose activity forms the net profit or loss.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Departments with the NOTUSED entry removed; printTheReport checks its count, and the
        /// all-departments handler builds one section per entry.
        /// </summary>
        private List<MainDepartmentsTable> depts;

        /// <summary>
        /// Row lists for each balance-sheet group, rebuilt on every call to
        /// buildDataForBSComparativeReport.
        /// </summary>
        private List<ReportBSComparativeTable> currentAssets;
        private List<ReportBSComparativeTable> fixedAssets;
        private List<ReportBSComparativeTable> otherAssets;
        private List<ReportBSComparativeTable> currentLiabilities;
        private List<ReportBSComparativeTable> longTermLiabilities;
        private List<ReportBSComparativeTable> capitalOrEquity;
        /// <summary>
        /// Single equity row holding the net profit or loss for each column, created by
        /// setCurrentGroup while includeNetProfitOrLoss is on.
        /// </summary>
        private ReportBSComparativeTable netProfitOrLoss;

        /// <summary>
        /// Entries in the profit-and-loss account range across the whole loaded date window,
        /// filtered by department in GetRecordsForBSReport.
        /// </summary>
        private List<ReportBSComparativeTable> allNetProfitOrLossEntries;
        /// <summary>
        /// Profit-and-loss entries for the all-departments run with company-wide rows (department
        /// 0) removed; each department section filters a copy from it.
        /// </summary>
        private List<ReportBSComparativeTable> allNetProfitOrLossEntriesALL;

        /// <summary>
        /// Opening-balance master rows, possibly narrowed to one department; every opening-balance
        /// helper reads this list.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// Master rows loaded for the all-departments run, without company-wide rows.
        /// </summary>
        private List<GLMasterTable> masterEntriesALL;
        /// <summary>
        /// Balance-sheet entries for the loaded date window; getEntriesFromDB narrows it per
        /// column.
        /// </summary>
        private List<ReportBSComparativeTable> allDataEntries;
        private List<ReportBSComparativeTable> allDataEntriesALL;
        private MainBusinessInfoTable mainBusinessInfoEntry;
        private GLSetupTable glSetup;
        /// <summary>
        /// Id of the beginning-inventory account, which the net profit opening-balance sums skip;
        /// it stays 0 when no such account exists.
        /// </summary>
        private long beginningInventory;
        /// <summary>
        /// Column date captions set while building the groups, then copied onto every report row.
        /// </summary>
        private string col1DateHeaderStr;
        private string col2DateHeaderStr;
        private string col3DateHeaderStr;
        /// <summary>
        /// Group chart entries marked as sub-groups; their id is overwritten with the id of the
        /// enclosing group so each balance-sheet group can find its own sub-headers.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> subHeaders;
        /// <summary>
        /// Optional overrides for report name, preparer, closing statement and timestamp, used only
        /// when its changedValues flag is set.
        /// </summary>
        private GLCustomReportInfo customerReportInfo;
        private IContainer components;

        /// <summary>
        /// Only sets up fields and the form; no data is loaded and no report is produced.
        /// </summary>
        public frmReportBalanceSheetComparativeNew()
        {
            reportPath = VeltaTec.reportPath;
            include3rdYear = false;
            includeNetProfitOrLoss = false;
            glc = new GLController();

            coas = null;
            gcoas = null;
            depts = null;

            currentAssets = null;
            fixedAssets = null;
            otherAssets = null;
            currentLiabilities = null;
            longTermLiabilities = null;
            capitalOrEquity = null;
            netProfitOrLoss = null;

            allNetProfitOrLossEntries = null;
            allNetProfitOrLossEntriesALL = null;

            masterEntries = null;
            masterEntriesALL = null;
            allDataEntries = null;
            allDataEntriesALL = null;
            mainBusinessInfoEntry = null;
            glSetup = null;
            beginningInventory = 0;
            col1DateHeaderStr = string.Empty;
            col2DateHeaderStr = string.Empty;
            col3DateHeaderStr = string.Empty;
            subHeaders = null;
            customerReportInfo = null;
            components = null;

            InitializeComponent();
        }

        /// <summary>
        /// Builds and previews the report right away using the chosen options.
        /// </summary>
        public frmReportBalanceSheetComparativeNew(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            include3rdYear = false;
            includeNetProfitOrLoss = false;
            glc = new GLController();

            coas = null;
            gcoas = null;
            depts = null;

            currentAssets = null;
            fixedAssets = null;
            otherAssets = null;
            currentLiabilities = null;
            longTermLiabilities = null;
            capitalOrEquity = null;
            netProfitOrLoss = null;

            allNetProfitOrLossEntries = null;
            allNetProfitOrLossEntriesALL = null;

            masterEntries = null;
            masterEntriesALL = null;
            allDataEntries = null;
            allDataEntriesALL = null;
            mainBusinessInfoEntry = null;
            glSetup = null;
            beginningInventory = 0;
            col1DateHeaderStr = string.Empty;
            col2DateHeaderStr = string.Empty;
            col3DateHeaderStr = string.Empty;
            subHeaders = null;
            customerReportInfo = null;
            components = null;

            InitializeComponent();
            // Departments are loaded first because printTheReport decides between company-wide and
            // department handling from their count before the full load runs.
            InitData();
            printTheReport(options);
        }

        /// <summary>
        /// Same as the options constructor, but with report overrides that
        /// buildDataForBSComparativeReport applies to the header fields.
        /// </summary>
        public frmReportBalanceSheetComparativeNew(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            reportPath = VeltaTec.reportPath;
            include3rdYear = false;
            includeNetProfitOrLoss = false;
            glc = new GLController();

            coas = null;
            gcoas = null;
            depts = null;

            currentAssets = null;
            fixedAssets = null;
            otherAssets = null;
            currentLiabilities = null;
            longTermLiabilities = null;
            capitalOrEquity = null;
            netProfitOrLoss = null;

            allNetProfitOrLossEntries = null;
            allNetProfitOrLossEntriesALL = null;

            masterEntries = null;
            masterEntriesALL = null;
            allDataEntries = null;
            allDataEntriesALL = null;
            mainBusinessInfoEntry = null;
            glSetup = null;
            beginningInventory = 0;
            col1DateHeaderStr = string.Empty;
            col2DateHeaderStr = string.Empty;
            col3DateHeaderStr = string.Empty;
            subHeaders = null;
            customerReportInfo = null;
            components = null;

            // Assigned before the report is built so the overrides are in place when rows are
            // stamped.
            customerReportInfo = reportInfo;
            InitializeComponent();
            InitData();
            printTheReport(options);
        }

        /// <summary>
        /// Loads departments without the NOTUSED placeholder.
        /// </summary>
        private void InitData()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
        }

        /// <summary>
        /// Clears any consolidation range whose end is not above its own account number, so that
        /// account is later reported on its own.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string info = string.Empty;
            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru != 0)
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        info = "ATTENTION: The consolidation range for account " + coa.accountNumber.ToString()
                             + " is incorrect. ATTENTION: Account consolidated thru set to " + coa.accountConsolidateThru.ToString()
                             + " but cannot be less than or equal to the account it is being consolidated thru. "
                             + "\r\n\r\nPlease update this account number. Consolidation of this account will be disregarded.";
                        // With an end below the start, consolidateTheseAccounts would return no
                        // rows and getConsolidateAccounts would step its index back by one,
                        // visiting the same row again on every pass; resetting to 0 takes the
                        // account out of consolidation.
                        coa.accountConsolidateThru = 0;
                    }
                }
            }
        }

        /// <summary>
        /// Sums opening balances for one account and beginning year. Department id 0 and -2 add
        /// every department's rows, -1 adds only company-wide rows (idDepartment 0), and any other
        /// id takes the first row for that department. Because masterEntries may already be
        /// filtered by department in GetRecordsForBSReport, these filters act on what is left.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable master = null;
            decimal temp = 0;

            if (idDept == 0)
                temp = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa)
                            .Sum(i => i.openingBalance);
            else if (idDept == -1)
            {
                temp = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0)
                            .Sum(i => i.openingBalance);
            }
            else if (idDept == -2)
            {
                temp = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa)
                            .Sum(i => i.openingBalance);
            }
            else
            {
                // Find returns the first match, so a second master row for the same account, year
                // and department is not added.
                master = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept);
                if (master != null)
                    temp = master.openingBalance;
            }

            return temp;
        }

        /// <summary>
        /// Variant that ignores zero balances. With id 0 and no departments it takes the first
        /// nonzero row; with id 0 and departments, or with -1, it sums every nonzero row of any
        /// department; any other id takes the first nonzero row of that department.
        /// </summary>
        private decimal getOpeningBalancesFromMaster2(long idCoa, int year, long idDept)
        {
            GLMasterTable master = null;
            decimal temp = 0;

            if (idDept == 0)
            {
                if (depts.Count == 0)
                {
                    master = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0);
                }
                else
                {
                    temp = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0)
                                .Sum(i => i.openingBalance);
                }
            }
            else
            {
                if (idDept == -1)
                    temp = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0)
                                .Sum(i => i.openingBalance);       
                else
                    master = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);
            }

            if (master != null)
                temp = master.openingBalance;

            return temp;
        }

        private decimal getOpeningBalance(long idCoa, int year)
        {
            // This takes the first master row for the account and year whatever its department.
            // The report columns use the department-aware lookup instead.
            GLMasterTable master = masterEntries.Find(i => i.idChartOfAccounts == idCoa && i.beginningYear == year);
            if (master != null)
                return master.openingBalance;
            else
                return 0;
        }

        /// <summary>
        /// Creates one report row per chart account in the range. Column 1 is the sum of
        /// debitAmount plus creditAmount over that account's entries in the column window, plus its
        /// opening balance for the start year, times signChange. For example, entries of 500 and
        /// -200 with an opening balance of 1000 and signChange -1 give -1300.
        /// </summary>
        private List<ReportBSComparativeTable> setCurrentYear(ReportOptions options, List<ChartOfAccountsTable> accounts, List<ReportBSComparativeTable> dataEntries)
        {
            // dataEntries covers all six balance-sheet groups, so this narrows it to the current
            // group before matching accounts one by one.
            List<ReportBSComparativeTable> temp = dataEntries.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportBSComparativeTable> tempCol1 = new List<ReportBSComparativeTable>();

            ReportBSComparativeTable entry = null;
            foreach (ChartOfAccountsTable coa in accounts)
            {
                entry = new ReportBSComparativeTable();
                entry.accountNumber = coa.accountNumber;
                // The three leading spaces indent detail rows under the group heading; the
                // supporting schedule trims them from its first row.
                entry.accountName = "   " + coa.accountName;
                entry.consolidateThru = coa.accountConsolidateThru;
                // Inactive accounts still get a row, but setUpTotals adds only rows typed Detail
                // Account, so they are left out of the section totals while calculateGroupTotals
                // still counts them.
                entry.accountType = coa.accountActive ? "Detail Account" : "Inactive";
                entry.idCOA = coa.id;

                entry.col1AccountAmount = temp.FindAll(i => i.accountNumber == coa.accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                // The opening-balance year follows the fiscal start date chosen in
                // setCurrentGroup. An end date in March of year Y with a fiscal start in April
                // gives a start of April 1 in year Y-1, so the year Y-1 balances are used.
                entry.col1AccountAmount += getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);
                // The sign is applied after adding the opening balance, so liabilities and equity
                // (signChange -1) flip both parts together.
                entry.col1AccountAmount = options.signChange * entry.col1AccountAmount;
                entry.col1DateHeaderStr = options.startDate.Value.ToShortDateString();
                tempCol1.Add(entry);
            }

            return tempCol1;
        }

        /// <summary>
        /// Fills column 2 in place on the rows made by setCurrentYear, matching by account number,
        /// after setNewDates has moved the window back one year.
        /// </summary>
        private List<ReportBSComparativeTable> setLastYear(ReportOptions options, List<ReportBSComparativeTable> accounts, List<ReportBSComparativeTable> dataEntries)
        {
            List<ReportBSComparativeTable> temp = dataEntries.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            for (int index = 0; index < accounts.Count; index++)
            {
                accounts[index].col2DateHeaderStr = options.startDate.Value.ToShortDateString();
                accounts[index].col2AccountAmount = temp.FindAll(i => i.accountNumber == accounts[index].accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                // options.startDate is now a year earlier, so this reads the prior year's opening
                // balance.
                accounts[index].col2AccountAmount += getOpeningBalancesFromMaster(accounts[index].idCOA, options.startDate.Value.Year, options.idDept);
                accounts[index].col2AccountAmount = options.signChange * accounts[index].col2AccountAmount;
            }

            return accounts;
        }

        /// <summary>
        /// Same as setLastYear but for column 3, after the dates have been moved back a second
        /// time.
        /// </summary>
        private List<ReportBSComparativeTable> setThreeYearsAgo(ReportOptions options, List<ReportBSComparativeTable> accounts, List<ReportBSComparativeTable> dataEntries)
        {
            List<ReportBSComparativeTable> temp = dataEntries.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            for (int index = 0; index < accounts.Count; index++)
            {
                accounts[index].col3DateHeaderStr = options.startDate.Value.ToShortDateString();
                accounts[index].col3AccountAmount = temp.FindAll(i => i.accountNumber == accounts[index].accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                accounts[index].col3AccountAmount += getOpeningBalancesFromMaster(accounts[index].idCOA, options.startDate.Value.Year, options.idDept);
                accounts[index].col3AccountAmount = options.signChange * accounts[index].col3AccountAmount;
            }

            return accounts;
        }

        /// <summary>
        /// Puts column 1 minus column 2 in column 3; for example, 1500 and 1200 give 300.
        /// </summary>
        private List<ReportBSComparativeTable> setDifference(List<ReportBSComparativeTable> accounts)
        {
            for (int i = 0; i < accounts.Count; i++)
            {
                accounts[i].col3DateHeaderStr = "DIFFERENCE";
                accounts[i].col3AccountAmount = accounts[i].col1AccountAmount - accounts[i].col2AccountAmount;
            }
            return accounts;
        }

        /// <summary>
        /// Returns chart accounts in the inclusive range sorted by account number; the
        /// consolidation and sub-header steps walk rows in this order.
        /// </summary>
        private List<ChartOfAccountsTable> getAccountsRange(float start, float end)
        {
            List<ChartOfAccountsTable> subsetOfAccounts = coas.FindAll(i => i.accountNumber >= start && i.accountNumber <= end);
            subsetOfAccounts = subsetOfAccounts.OrderBy(i => i.accountNumber).ToList();
            return subsetOfAccounts;
        }

        /// <summary>
        /// Sums debitAmount plus creditAmount of profit-and-loss entries inside the current column
        /// window; setCurrentGroup adds the signed openings to this.
        /// </summary>
        private decimal getNetProfitOrLoss(ReportOptions options)
        {
            List<ReportBSComparativeTable> temp = allNetProfitOrLossEntries.FindAll(i =>
                                        i.entryDate >= options.startDate &&
                                        i.entryDate <= options.endDate &&
                                        i.accountNumber >= gcoas[6].headerAccount &&
                                        i.accountNumber <= gcoas[11].totalAccount);
            return temp.Sum(i => i.debitAmount + i.creditAmount);
        }

        /// <summary>
        /// Filters the in-memory balance-sheet entries to the current column window and the full
        /// span of groups 0 to 5; no data store is queried here.
        /// </summary>
        private List<ReportBSComparativeTable> getEntriesFromDB(ReportOptions options)
        {
            List<ReportBSComparativeTable> temp = allDataEntries.FindAll(i => i.entryDate >= options.startDate &&
                                                                  i.entryDate <= options.endDate &&
                                                                  i.accountNumber >= gcoas[0].headerAccount &&
                                                                  i.accountNumber <= gcoas[5].totalAccount);
            return temp;
        }

        /// <summary>
        /// Moves both dates back one year. AddYears turns February 29 into February 28, and the
        /// check below turns a February 28 end into February 29 when the new year is a leap year,
        /// so the column ends on the last day of the month.
        /// </summary>
        private ReportOptions setNewDates(ReportOptions options)
        {
            options.startDate = options.startDate.Value.AddYears(-1);
            options.endDate = options.endDate.Value.AddYears(-1);
            if (options.endDate.Value.Month == 2)
            {
                if (DateTime.IsLeapYear(options.endDate.Value.Year))
                {
                    if (options.endDate.Value.Day == 28)
                    {
                        options.endDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 29);
                    }
                }
            }
            return options;
        }

        /// <summary>
        /// Sums opening balances for one account and year over every department row still in
        /// masterEntries.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year)
        {
            decimal temp = 0;
            temp = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
            return temp;
        }

        /// <summary>
        /// Builds one balance-sheet group with three columns. It sets the start date to the
        /// fiscal-year start for the end date, fills column 1, moves the dates back a year for
        /// column 2, and then either moves back again for column 3 or puts the difference there.
        /// While the net profit or loss row exists, each column also gets signed profit-and-loss
        /// openings plus that window's activity. options.startDate and options.endDate are left
        /// moved back afterwards.
        /// </summary>
        private List<ReportBSComparativeTable> setCurrentGroup(ReportOptions options)
        {
            List<ReportBSComparativeTable> currentGLEntries = null;
            List<ReportBSComparativeTable> finalGLEntries = new List<ReportBSComparativeTable>();
            List<ChartOfAccountsTable> currentCOAAccounts = getAccountsRange(options.startAccountNumber, options.endAccountNumber);

            if (includeNetProfitOrLoss)
                netProfitOrLoss = new ReportBSComparativeTable();

            if (glSetup.businessYearEnd.Equals("-1"))
            {
                // Do this if Dec-31 is the Fiscal Year. End-of-Year entries are processed by this time.
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
            }
            else
            {
                // Last Fiscal Year End
                int idxEndOfYear = int.Parse(glSetup.businessYearEnd);
                // The month after the stored year-end month starts the fiscal year: a year end of
                // 3 gives month 4, and 12 wraps to 1. int.Parse throws if the setting is not a
                // number.
                DateTime startFiscalYearDate = GetStartOfFinancialYear(options.endDate.Value, idxEndOfYear % 12 + 1);
                options.startDate = startFiscalYearDate;
            }

            decimal openingBalance = 0;
            // This sums the profit-and-loss opening balances for the year. Its upper bound is
            // group 11's totalAccount, so every account of that group is included.
            List<ChartOfAccountsTable> currentAccounts = coas.FindAll(i => i.accountNumber >= gcoas[6].headerAccount && i.accountNumber <= gcoas[11].totalAccount);
            // Column captions show the end date of each window, not its start.
            col1DateHeaderStr = options.endDate.Value.ToShortDateString();

            if (netProfitOrLoss != null)
            {
                for (int i = 0; i < currentAccounts.Count(); i++)
                {
                    // The beginning inventory account is skipped here, for the prior year and in
                    // the third-year loop below.
                    if (currentAccounts[i].id != beginningInventory)
                        openingBalance += getOpeningBalancesFromMaster(currentAccounts[i].id, options.endDate.Value.Year);
                }

                // Opening balances and activity are signed separately, then added together.
                openingBalance = options.signChange * openingBalance;
                // For example, no openings and activity of -5000 with signChange -1 gives 5000.
                // Unlike account rows, which read openings for the start date's year, these
                // openings are read for the end date's year.
                netProfitOrLoss.col1AccountAmount = openingBalance + (options.signChange * getNetProfitOrLoss(options));
            }

            // Entries are taken only after the start date has been set, so column 1 covers the
            // fiscal year to date.
            currentGLEntries = getEntriesFromDB(options);
            finalGLEntries = setCurrentYear(options, currentCOAAccounts, currentGLEntries);

            openingBalance = 0;
            // Dates now cover the same window one year earlier; col2DateHeaderStr takes the moved
            // end date.
            options = setNewDates(options);
            col2DateHeaderStr = options.endDate.Value.ToShortDateString();

            if (netProfitOrLoss != null)
            {
                for (int i = 0; i < currentAccounts.Count(); i++)
                {
                    if (currentAccounts[i].id != beginningInventory)
                        openingBalance += getOpeningBalancesFromMaster(currentAccounts[i].id, options.endDate.Value.Year);
                }

                openingBalance = options.signChange * openingBalance;
                decimal lastYearNetProfitOrLoss = options.signChange * getNetProfitOrLoss(options);

                netProfitOrLoss.col2AccountAmount = openingBalance + lastYearNetProfitOrLoss;
            }

            currentGLEntries = getEntriesFromDB(options);
            // Updates the rows from column 1 rather than making new ones, so the row order and
            // count stay the same.
            finalGLEntries = setLastYear(options, finalGLEntries, currentGLEntries);

            openingBalance = 0;
            if (include3rdYear)
            {
                // Moves back a second year; the data loaded in GetRecordsForBSReport already
                // reaches this far when include3rdYear is set.
                options = setNewDates(options);
                col3DateHeaderStr = options.endDate.Value.ToShortDateString();

                if (netProfitOrLoss != null)
                {
                    for (int i = 0; i < currentAccounts.Count(); i++)
                    {
                        if (currentAccounts[i].id != beginningInventory)
                            openingBalance += getOpeningBalancesFromMaster(currentAccounts[i].id, options.endDate.Value.Year);
                    }

                    openingBalance = options.signChange * openingBalance;
                    netProfitOrLoss.col3AccountAmount = openingBalance + (options.signChange * getNetProfitOrLoss(options));
                }

                currentGLEntries = getEntriesFromDB(options);
                finalGLEntries = setThreeYearsAgo(options, finalGLEntries, currentGLEntries);
            }
            else
            {
                // Without a third year, the net profit row gets its own difference, matching what
                // setDifference does for account rows.
                if (netProfitOrLoss != null)
                    netProfitOrLoss.col3AccountAmount = netProfitOrLoss.col1AccountAmount - netProfitOrLoss.col2AccountAmount;

                col3DateHeaderStr = "DIFFERENCE";
                finalGLEntries = setDifference(finalGLEntries);
            }

            return finalGLEntries;
        }

        /// <summary>
        /// Returns the first day of the fiscal year that contains the date. With start month 4, a
        /// date in February gives April 1 of the previous year, and a date in June gives April 1 of
        /// the same year. A month outside 1 to 12 throws ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("startMonthOfFinancialYear must be between 1 and 12 inclusive", "startMonthOfFinancialYear");

            DateTime startDate = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                startDate = startDate.AddYears(-1);
            }

            return startDate;
        }

        /// <summary>
        /// Returns the sum of debitAmount plus creditAmount over entries fetched through glc for
        /// the given options.
        /// </summary>
        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            decimal totals = 0;
            GLController controller = new GLController();
            controller.initDataForReports();
            List<ReportBSComparativeTable> result = glc.populateBSComparativeEntries(options);
            totals = result.Sum(i => i.debitAmount + i.creditAmount);
            return totals;
        }

        /// <summary>
        /// Heading row for a group name. formatGroupForDisplaying later fills its amount strings
        /// from its zero amounts, because only Blank, Header and SubTotal rows are cleared there.
        /// </summary>
        private ReportBSComparativeTable setAccountGroupName(string groupName)
        {
            ReportBSComparativeTable temp = new ReportBSComparativeTable();
            temp.accountType = "Heading";
            temp.accountName = groupName;
            temp.col1AccountAmountStr = string.Empty;
            temp.col2AccountAmountStr = string.Empty;
            temp.col3AccountAmountStr = string.Empty;
            return temp;
        }

        /// <summary>
        /// Title row for the top of each half of the sheet, with empty amount strings.
        /// </summary>
        private ReportBSComparativeTable setTitle(string titleName)
        {
            ReportBSComparativeTable temp = new ReportBSComparativeTable();
            temp.accountName = "   " + titleName;
            temp.accountType = "Title";
            temp.col1AccountAmountStr = string.Empty;
            temp.col2AccountAmountStr = string.Empty;
            temp.col3AccountAmountStr = string.Empty;
            return temp;
        }

        /// <summary>
        /// Lists every consolidation range in the current group. For each account with a
        /// consolidate-thru value, it shows the range's accounts with their signed balances
        /// (entries plus opening), drops zero members, then adds a separator, a total line and a
        /// blank line. Only column 1 totals are used, for the dates currently in options.
        /// </summary>
        private List<ReportBSComparativeTable> setDataSupportingScheduleForCurrentGroup(ReportOptions options, int sign)
        {
            List<ReportBSComparativeTable> entries = getEntriesFromDB(options);
            List<ChartOfAccountsTable> accounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportBSComparativeTable> account = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> ledger = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable temp = null;

            // Only accounts that start a range drive the loop; setNextIndex skips range starters
            // that lie inside a range already listed.
            var rangedAccounts = accounts.FindAll(i => i.accountConsolidateThru != 0);
            for (int index = 0; index < rangedAccounts.Count(); index++)
            {
                float start = rangedAccounts[index].accountNumber;
                float end = rangedAccounts[index].accountConsolidateThru;
                // The range includes its own starting account, so ledger[0] below is normally that
                // account, taken in chart order.
                List<ChartOfAccountsTable> rangeAccountList = accounts.FindAll(i => i.accountNumber >= start &&
                                                                                    i.accountNumber <= end);

                foreach (ChartOfAccountsTable coa in rangeAccountList)
                {
                    temp = new ReportBSComparativeTable();
                    temp.accountName = "   " + coa.accountName;
                    temp.col1AccountTotal = (sign) * entries.FindAll(i => i.accountNumber == coa.accountNumber)
                                .Sum(i => i.debitAmount + i.creditAmount);
                    // The sign is applied to the opening balance as well, so liability and equity
                    // schedules (sign -1) flip both parts.
                    temp.col1AccountTotal += (sign) * getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);
                    temp.col1AccountTotalStr = glSetup.useSpecialSymbols ?
                                        temp.col1AccountTotal.ToString("c2") :
                                        temp.col1AccountTotal.ToString();
                    ledger.Add(temp);
                }

                // Computed before the ledger changes, from the list of range starters and this
                // range's end.
                int nextIndex = setNextIndex(rangedAccounts, end);

                // The first row becomes the range heading, loses its indent, and is typed so the
                // zero filter below keeps it.
                ledger[0].accountName = ledger[0].accountName.TrimStart();
                ledger[0].accountType = "Ranged Account";

                // A zero heading total is shown blank rather than as 0.
                if (ledger[0].col1AccountTotal == 0)
                    ledger[0].col1AccountTotalStr = string.Empty;

                // Removes all empty entries.
                ledger.RemoveAll(i => i.col1AccountTotal == 0 && i.accountType != "Ranged Account");

                temp = new ReportBSComparativeTable();
                // Separator drawn above the range total.
                temp.col1AccountTotalStr = "         ========";
                ledger.Add(temp);

                ReportBSComparativeTable total = new ReportBSComparativeTable();
                total.accountName = "Total " + ledger[0].accountName;
                // The total adds every remaining ledger row, including the heading account's own
                // balance; the separator row adds 0.
                total.col1AccountTotalStr = glSetup.useSpecialSymbols ?
                                ledger.Sum(i => i.col1AccountTotal).ToString("c2") :
                                ledger.Sum(i => i.col1AccountTotal).ToString();
                ledger.Add(total);

                temp = new ReportBSComparativeTable();
                ledger.Add(temp);

                account.AddRange(ledger);
                // The ledger is reused for the next range, so it is emptied after its rows are
                // copied out.
                ledger.Clear();

                // The loop's increment then moves one past nextIndex, to the first range starter
                // after this range.
                index = nextIndex;
            }

            return account;
        }

        /// <summary>
        /// Finds where the next range may start. It returns the index of the range starter whose
        /// number equals the range end, or else the index just before the first starter at or
        /// beyond the end. With starters 1000 (through 1200), 1100 and 1300 and an end of 1200,
        /// none equals 1200, the first at or beyond it is 1300 at index 2, and 1 is returned. If no
        /// starter reaches the end, the list count is returned.
        /// </summary>
        private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            float consolidate = accountConsolidateThru;
            float startNumber = 0;
            int index = accounts.FindIndex(i => i.accountNumber == consolidate);
            if (index == -1)
            {
                foreach (ChartOfAccountsTable entry in accounts)
                {
                    if (consolidate > entry.accountNumber)
                        continue;
                    else
                    {
                        startNumber = entry.accountNumber;
                        break;
                    }
                }

                // startNumber stays 0 when no starter is at or beyond the end, so this lookup
                // normally fails and the count ends the caller's loop.
                index = accounts.FindIndex(i => i.accountNumber == startNumber);
                if (index == -1)
                    return accounts.Count();
                else
                    return index - 1;
            }
            return index;
        }

        /// <summary>
        /// Builds the supporting schedule for all six groups, with sign 1 for groups 0 to 2 and -1
        /// for groups 3 to 5, then stamps header fields and copies only the fields the schedule
        /// layout uses onto new rows.
        /// </summary>
        private List<ReportBSComparativeTable> buildDataForBSComparativeSupportingScheduleReport(ReportOptions options)
        {
            ReportBSComparativeTable blankLine = new ReportBSComparativeTable();
            List<ReportBSComparativeTable> accountLines = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> lines = new List<ReportBSComparativeTable>();

            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;
            List<ReportBSComparativeTable> list1 = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (list1.Count > 0)
            {
                lines.AddRange(list1);
                // The same blankLine object follows every non-empty group; the final copy gives
                // each position its own row.
                lines.Add(blankLine);
            }

            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;
            List<ReportBSComparativeTable> list2 = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (list2.Count > 0)
            {
                lines.AddRange(list2);
                lines.Add(blankLine);
            }

            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;
            List<ReportBSComparativeTable> list3 = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (list3.Count > 0)
            {
                lines.AddRange(list3);
                lines.Add(blankLine);
            }

            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;
            List<ReportBSComparativeTable> list4 = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (list4.Count > 0)
            {
                lines.AddRange(list4);
                lines.Add(blankLine);
            }

            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;
            List<ReportBSComparativeTable> list5 = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (list5.Count > 0)
            {
                lines.AddRange(list5);
                lines.Add(blankLine);
            }

            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;
            List<ReportBSComparativeTable> list6 = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (list6.Count > 0)
            {
                lines.AddRange(list6);
                lines.Add(blankLine);
            }

            accountLines.AddRange(lines);

            string department = string.Empty;
            MainDepartmentsTable deptSelected = null;
            // Department caption: nothing for 0, fixed texts for -1 and -2, and the department
            // name and code for a specific id that is found.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    department = "No Department entries are excluded for this Balance Sheet";
                else if (options.idDept == -2)
                {
                    department = "Company-wide";
                }
                else
                {
                    deptSelected = depts.Find(i => i.id == options.idDept);
                    if (deptSelected != null)
                        department = deptSelected.departmentName + "(" + deptSelected.departmentID + ") entries only";
                }
            }

            // One empty row keeps the report data non-empty, and callers can still mark the last
            // row for a page break.
            if (accountLines.Count == 0)
                accountLines.Add(new ReportBSComparativeTable());

            // showPageCount is taken from glSetup.numericSortVendors.
            bool numericSortAndPageCount = glSetup.numericSortVendors;
            for (int index = 0; index < accountLines.Count; index++)
            {
                accountLines[index].deptStr = department;
                accountLines[index].asOfDate = options.endDate.Value.ToShortDateString();
                // Uses the business name without its ID.
                accountLines[index].businessName = GetCompanyName();
                accountLines[index].preparedBy = glSetup.preparedBy;
                accountLines[index].closingStatement = glSetup.closingStatement;
                accountLines[index].showPageCount = numericSortAndPageCount;
            }

            // Fresh rows carry only the fields listed here; numeric amounts and column dates are
            // not copied.
            List<ReportBSComparativeTable> results = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable entry = null;
            for (int index = 0; index < accountLines.Count; index++)
            {
                entry = new ReportBSComparativeTable();
                entry.accountName = accountLines[index].accountName;
                entry.asOfDate = accountLines[index].asOfDate;
                entry.accountType = accountLines[index].accountType;
                entry.businessName = accountLines[index].businessName;
                entry.closingStatement = accountLines[index].closingStatement;
                entry.col1AccountTotalStr = accountLines[index].col1AccountTotalStr;
                entry.consolidateThru = accountLines[index].consolidateThru;
                entry.deptStr = accountLines[index].deptStr;
                entry.pageOptions = accountLines[index].pageOptions;
                entry.preparedBy = accountLines[index].preparedBy;
                entry.showPageCount = accountLines[index].showPageCount;
                results.Add(entry);
            }

            return results;
        }

        /// <summary>
        /// Adds a Header row at each sub-header's headerAccount and a Totals row at its
        /// totalAccount, then sorts by account number so each sub-header's accounts sit between its
        /// two marker rows. For example, sub-header 1100/1199 with accounts 1110 and 1120 gives
        /// 1100 Header, 1110, 1120, 1199 Totals.
        /// </summary>
        private List<ReportBSComparativeTable> IncludeSubHeaderEntries(List<ReportBSComparativeTable> currentGLEntries,
                                                                        List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                foreach (GLGroupChartOfAccountsTable subHeader in subHeadersFound)
                {
                    ReportBSComparativeTable entry = new ReportBSComparativeTable();
                    entry.accountNumber = subHeader.headerAccount;
                    entry.accountName = subHeader.headerName;
                    entry.accountType = "Header";
                    currentGLEntries.Add(entry);
                }

                foreach (GLGroupChartOfAccountsTable subHeader in subHeadersFound)
                {
                    ReportBSComparativeTable entry = new ReportBSComparativeTable();
                    entry.accountNumber = subHeader.totalAccount;
                    entry.accountName = subHeader.totalName;
                    entry.accountType = "Totals";
                    currentGLEntries.Add(entry);
                }

               // OrderBy is a stable sort, and it returns a new list, which is why the result is
               // reassigned.
               currentGLEntries = currentGLEntries.OrderBy(i => i.accountNumber).ToList(); 
            }

            return currentGLEntries;
        }

        /// <summary>
        /// Rewrites a sorted group list. Each Header row and the rows strictly inside its range
        /// become a HeaderR caption, the member rows, a ======== line, a TotalsR line with the
        /// member sums as text, and a blank row. Rows outside any sub-header are copied with three
        /// more spaces of indent. The separator and subtotal objects are shared by every sub-header
        /// block.
        /// </summary>
        private List<ReportBSComparativeTable> SetSubHeadersGroupEntries(List<ReportBSComparativeTable> accountEntries)
        {
            List<ReportBSComparativeTable> temp = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> entriesMet = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable entry = null;

            ReportBSComparativeTable separatorLine = new ReportBSComparativeTable();
            separatorLine.accountType = "Blank";

            ReportBSComparativeTable subTotalEntries = new ReportBSComparativeTable();
            subTotalEntries.col1AccountAmountStr = "         ========";
            subTotalEntries.col2AccountAmountStr = "         ========";
            subTotalEntries.col3AccountAmountStr = "         ========";
            subTotalEntries.accountType = "SubTotalLine";

            for (int i = 0; i < accountEntries.Count; i++)
            {
                if (accountEntries[i].accountType == "Header")
                {
                    // Looks the range up in the sub-header field by its header account number; the
                    // Header row carries that number from IncludeSubHeaderEntries.
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(x => x.headerAccount == accountEntries[i].accountNumber);

                    // Strict bounds leave out the Header and Totals marker rows themselves.
                    entriesMet = accountEntries.FindAll(x => x.accountNumber > rangeSubHeaderAccount.headerAccount &&
                                                                x.accountNumber < rangeSubHeaderAccount.totalAccount);

                    entry = new ReportBSComparativeTable();
                    entry.accountName = "   " + rangeSubHeaderAccount.headerName;
                    entry.accountType = "HeaderR";
                    temp.Add(entry);
                    temp.AddRange(entriesMet);
                    temp.Add(subTotalEntries);

                    ReportBSComparativeTable entryTotals = new ReportBSComparativeTable();
                    entryTotals.accountName = "Total " + rangeSubHeaderAccount.totalName;
                    entryTotals.accountType = "TotalsR";
                    // TotalsR keeps its sums only as strings, so calculateGroupTotals, which adds
                    // the numeric columns of every row, does not count these members twice.
                    entryTotals.col1AccountAmountStr = formatAmount(entriesMet.Sum(x => x.col1AccountAmount));
                    entryTotals.col2AccountAmountStr = formatAmount(entriesMet.Sum(x => x.col2AccountAmount));
                    entryTotals.col3AccountAmountStr = formatAmount(entriesMet.Sum(x => x.col3AccountAmount));
                    temp.Add(entryTotals);
                    temp.Add(separatorLine);

                    // Moves past the members and the Totals marker. With the header at 0 and two
                    // members, i becomes 3 (the Totals row), and the loop's increment goes to 4.
                    i += entriesMet.Count + 1;
                    continue;   // Skip Header entry.
                }
    
                entry = new ReportBSComparativeTable();
                // Member rows inside a sub-header are added as the original objects; rows outside
                // are new copies with deeper indent.
                entry.accountName = "   " + accountEntries[i].accountName;
                entry.accountNumber = accountEntries[i].accountNumber;
                entry.accountType = accountEntries[i].accountType;
                entry.col1AccountAmount = accountEntries[i].col1AccountAmount;
                entry.col1AccountAmountStr = accountEntries[i].col1AccountAmountStr;
                entry.col2AccountAmount = accountEntries[i].col2AccountAmount;
                entry.col2AccountAmountStr = accountEntries[i].col2AccountAmountStr;
                entry.col3AccountAmount = accountEntries[i].col3AccountAmount;
                entry.col3AccountAmountStr = accountEntries[i].col3AccountAmountStr;
                temp.Add(entry);

                continue;
            }

            return temp;
        }

        /// <summary>
        /// Builds the full comparative sheet: an assets half (groups 0 to 2) with its grand total,
        /// then a liabilities-and-equity half (groups 3 to 5) with the net profit or loss row and
        /// its own total. Report header fields are stamped on every row, and the rows are copied to
        /// new objects. Each group follows the same pipeline: columns, consolidation, zero-row
        /// removal, sub-headers, heading, totals and formatting.
        /// </summary>
        private List<ReportBSComparativeTable> buildDataForBSComparativeReport(ReportOptions options)
        {
            List<ReportBSComparativeTable> finalGLEntries = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> templateGLEntries = new List<ReportBSComparativeTable>();
            // Saved because setCurrentGroup moves options.endDate back; each group restores it
            // before running.
            DateTime endDate = options.endDate.Value;
            ReportBSComparativeTable footer = new ReportBSComparativeTable();

            // Top title taken from reportHeader1 in the GL setup.
            templateGLEntries.Add(setTitle(glSetup.reportHeader1));

            // Current Assets loop
            options.signChange = 1;
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;
            // setCurrentGroup also updates the three column caption fields used later.
            currentAssets = setCurrentGroup(options);
            currentAssets = getConsolidateAccounts(currentAssets);
            // A row is dropped only when all three columns are zero, including the difference
            // column.
            currentAssets.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (currentAssets.Count != 0)
            {
                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 1);
                if (list1.Count > 0)
                {
                    currentAssets = IncludeSubHeaderEntries(currentAssets, list1);
                    currentAssets = SetSubHeadersGroupEntries(currentAssets);
                }

                // Blank line, then the group heading, at the top of the group.
                currentAssets.Insert(0, blankLine());
                currentAssets.Insert(1, setAccountGroupName(gcoas[0].headerName));
                // The ======== line is added before the totals so it prints above the group total.
                currentAssets.Add(subTotalLine());
                // Heading, blank and subtotal rows carry zero amounts, so the total equals the sum
                // of the account rows.
                currentAssets = calculateGroupTotals(currentAssets);
                // The Totals row from calculateGroupTotals is renamed after the group here.
                currentAssets = formatGroupForDisplaying(currentAssets, gcoas[0].headerName);
                templateGLEntries.AddRange(currentAssets);
            }


            // Fixed Assets loop
            options.signChange = 1;
            // Restores the end date that the previous group moved back.
            options.endDate = endDate;
            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;
            fixedAssets = setCurrentGroup(options);
            fixedAssets = getConsolidateAccounts(fixedAssets);
            fixedAssets.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (fixedAssets.Count != 0)
            {
                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 2);
                if (list1.Count > 0)
                {
                    fixedAssets = IncludeSubHeaderEntries(fixedAssets, list1);
                    fixedAssets = SetSubHeadersGroupEntries(fixedAssets);
                }

                fixedAssets.Insert(0, blankLine());
                fixedAssets.Insert(1, setAccountGroupName(gcoas[1].headerName));
                fixedAssets.Add(subTotalLine());
                fixedAssets = calculateGroupTotals(fixedAssets);
                fixedAssets = formatGroupForDisplaying(fixedAssets, gcoas[1].headerName);
                templateGLEntries.AddRange(fixedAssets);
            }

            options.signChange = 1;
            options.endDate = endDate;
            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;
            otherAssets = setCurrentGroup(options);
            otherAssets = getConsolidateAccounts(otherAssets);
            otherAssets.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (otherAssets.Count != 0)
            {
                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 3);
                if (list1.Count > 0)
                {
                    otherAssets = IncludeSubHeaderEntries(otherAssets, list1);
                    otherAssets = SetSubHeadersGroupEntries(otherAssets);
                }

                otherAssets.Insert(0, blankLine());
                otherAssets.Insert(1, setAccountGroupName(gcoas[2].headerName));
                otherAssets.Add(subTotalLine());
                otherAssets = calculateGroupTotals(otherAssets);
                otherAssets = formatGroupForDisplaying(otherAssets, gcoas[2].headerName);
                templateGLEntries.AddRange(otherAssets);
            }

            // After the asset groups: a rule, a blank line, and a total over every Detail Account
            // row in the assets half, named from reportHeader2.
            templateGLEntries.Add(subTotalLine());
            templateGLEntries.Add(blankLine());
            templateGLEntries.Add(setUpTotals(templateGLEntries, glSetup.reportHeader2));
            // The footer puts fixed caption text in all three amount columns; the same footer
            // object closes both halves.
            footer.col1AccountAmountStr = "Total Assets";
            footer.col2AccountAmountStr = "Total Assets";
            footer.col3AccountAmountStr = "Total Assets";

            // The page-numbering marker rides on the footer when autoNumberVendors is set in the
            // GL setup.
            if (glSetup.autoNumberVendors)
                footer.pageOptions = "AutoNumbered, PageXofN";

            templateGLEntries.Add(footer);
            finalGLEntries.AddRange(templateGLEntries);

            finalGLEntries.Add(blankLine());
            finalGLEntries.Add(blankLine());
            // Emptied so the second setUpTotals counts only liability and equity rows.
            templateGLEntries.Clear();
            templateGLEntries.Add(setTitle(glSetup.reportHeader3));
            templateGLEntries.Add(blankLine());

            // Current Liabilities loop
            options.signChange = -1;
            options.endDate = endDate;
            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;
            currentLiabilities = setCurrentGroup(options);
            currentLiabilities = getConsolidateAccounts(currentLiabilities);
            currentLiabilities.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (currentLiabilities.Count != 0)
            {
                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 4);
                if (list1.Count > 0)
                {
                    currentLiabilities = IncludeSubHeaderEntries(currentLiabilities, list1);
                    currentLiabilities = SetSubHeadersGroupEntries(currentLiabilities);
                }

                currentLiabilities.Insert(0, blankLine());
                currentLiabilities.Insert(1, setAccountGroupName(gcoas[3].headerName));
                currentLiabilities.Add(subTotalLine());
                currentLiabilities = calculateGroupTotals(currentLiabilities);
                currentLiabilities = formatGroupForDisplaying(currentLiabilities, gcoas[3].headerName);
                // Liability and equity groups get a second rule after their formatted total.
                currentLiabilities.Add(subTotalLine());
                templateGLEntries.AddRange(currentLiabilities);
            }

            // Long Term Liabilities loop
            options.signChange = -1;
            options.endDate = endDate;
            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;
            longTermLiabilities = setCurrentGroup(options);
            longTermLiabilities = getConsolidateAccounts(longTermLiabilities);
            longTermLiabilities.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (longTermLiabilities.Count != 0)
            {
                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 5);
                if (list1.Count > 0)
                {
                    longTermLiabilities = IncludeSubHeaderEntries(longTermLiabilities, list1);
                    longTermLiabilities = SetSubHeadersGroupEntries(longTermLiabilities);
                }

                longTermLiabilities.Insert(0, blankLine());
                longTermLiabilities.Insert(1, setAccountGroupName(gcoas[4].headerName));
                longTermLiabilities.Add(subTotalLine());
                longTermLiabilities = calculateGroupTotals(longTermLiabilities);
                longTermLiabilities = formatGroupForDisplaying(longTermLiabilities, gcoas[4].headerName);
                longTermLiabilities.Add(subTotalLine());
                templateGLEntries.AddRange(longTermLiabilities);
            }

            // Capital Or Equity loop
            options.signChange = -1;
            options.endDate = endDate;
            // Turned on only for this group so setCurrentGroup creates the net profit or loss row.
            includeNetProfitOrLoss = true;
            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;
            capitalOrEquity = setCurrentGroup(options);
            capitalOrEquity = getConsolidateAccounts(capitalOrEquity);
            capitalOrEquity.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (capitalOrEquity.Count != 0)
            {
                // Added as a Detail Account so both the group total and the half total include it.
                if (netProfitOrLoss != null)
                {
                    netProfitOrLoss.accountType = "Detail Account";
                    capitalOrEquity.Add(netProfitOrLoss);
                }

                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 6);
                if (list1.Count > 0)
                {
                    capitalOrEquity = IncludeSubHeaderEntries(capitalOrEquity, list1);
                    capitalOrEquity = SetSubHeadersGroupEntries(capitalOrEquity);
                }

                capitalOrEquity.Insert(0, blankLine());
                capitalOrEquity.Insert(1, setAccountGroupName(gcoas[5].headerName));
                capitalOrEquity.Add(subTotalLine());
                capitalOrEquity = calculateGroupTotals(capitalOrEquity);
                capitalOrEquity = formatGroupForDisplaying(capitalOrEquity, gcoas[5].headerName);
                capitalOrEquity.Add(subTotalLine());
                templateGLEntries.AddRange(capitalOrEquity);
            }
            else
            {
                if (netProfitOrLoss != null)
                {
                    // With no equity rows left, the net profit or loss row still forms the group.
                    // Since setUpTotals adds only Detail Account rows, it counts toward this
                    // group's total but not toward the reportHeader4 total.
                    netProfitOrLoss.accountType = "Alone without group";
                    capitalOrEquity.Add(netProfitOrLoss);
                }

                // Include all subHeaders into the current group, provided there exist some.
                List<GLGroupChartOfAccountsTable> list1 = subHeaders.FindAll(i => i.id == 6);
                if (list1.Count > 0)
                {
                    capitalOrEquity = IncludeSubHeaderEntries(capitalOrEquity, list1);
                    capitalOrEquity = SetSubHeadersGroupEntries(capitalOrEquity);
                }

                capitalOrEquity.Insert(0, blankLine());
                capitalOrEquity.Insert(1, setAccountGroupName(gcoas[5].headerName));
                capitalOrEquity.Add(subTotalLine());
                capitalOrEquity = calculateGroupTotals(capitalOrEquity);
                capitalOrEquity = formatGroupForDisplaying(capitalOrEquity, gcoas[5].headerName);
                capitalOrEquity.Add(subTotalLine());
                templateGLEntries.AddRange(capitalOrEquity);
            }

            templateGLEntries.Add(blankLine());
            // Turned off so the next build, such as the next department section, does not start
            // with it on.
            includeNetProfitOrLoss = false;

            // Total over the liability and equity Detail Account rows, named from reportHeader4.
            templateGLEntries.Add(setUpTotals(templateGLEntries, glSetup.reportHeader4));
            templateGLEntries.Add(footer);
            finalGLEntries.AddRange(templateGLEntries);


            string department = string.Empty;
            MainDepartmentsTable deptSelected = null;
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    department = "No Department entries are excluded for this Balance Sheet";
                else if (options.idDept == -2)
                {
                    department = "CompanyWide Report";
                }
                else
                {
                    deptSelected = depts.Find(i => i.id == options.idDept);
                    if (deptSelected != null)
                        department = deptSelected.departmentName + "(" + deptSelected.departmentID + ") entries only";
                }
            }

            string reportName = "Balance Sheet Comparative";
            string preparedBy = glSetup.preparedBy;
            string closingStatement = glSetup.closingStatement;
            // Timestamp of the run, shown unless the overrides blank it.
            string dateAndTime = DateTime.Now.ToShortDateString() + "  -  " + DateTime.Now.ToLongTimeString();

            // Overrides apply only when changedValues is set; an empty override dateAndTime
            // removes the timestamp, otherwise the run timestamp stays.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    if (customerReportInfo.dateAndTime == string.Empty)
                        dateAndTime = string.Empty;
                }
            }

            // showPageCount comes from glSetup.numericSortVendors.
            bool numericSortAndPageCount = glSetup.numericSortVendors;
            for (int index = 0; index < finalGLEntries.Count; index++)
            {
                finalGLEntries[index].deptStr = department;
                finalGLEntries[index].col1DateHeaderStr = col1DateHeaderStr;
                finalGLEntries[index].col2DateHeaderStr = col2DateHeaderStr;
                finalGLEntries[index].col3DateHeaderStr = col3DateHeaderStr;
                finalGLEntries[index].businessName = GetCompanyName();
                finalGLEntries[index].reportName = reportName;
                finalGLEntries[index].preparedBy = preparedBy;
                finalGLEntries[index].closingStatement = closingStatement;
                finalGLEntries[index].dateAndTime = dateAndTime;
                finalGLEntries[index].showPageCount = numericSortAndPageCount;
            }

            // The following code is auto aligning the final result to start from the new year start
            options.endDate = endDate;
            // The all-departments handler reuses these options for the next department, which
            // starts again from this end date.
            options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);

            // The report receives new rows carrying only the listed fields; numeric amounts are
            // left behind.
            List<ReportBSComparativeTable> results = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable entry = null;
            for (int index = 0; index < finalGLEntries.Count; index++)
            {
                entry = new ReportBSComparativeTable();
                entry.col1DateHeaderStr = finalGLEntries[index].col1DateHeaderStr;
                entry.col2DateHeaderStr = finalGLEntries[index].col2DateHeaderStr;
                entry.col3DateHeaderStr = finalGLEntries[index].col3DateHeaderStr;
                entry.accountName = finalGLEntries[index].accountName;
                entry.accountType = finalGLEntries[index].accountType;
                entry.asOfDate = finalGLEntries[index].asOfDate;
                entry.businessName = finalGLEntries[index].businessName;
                entry.col1AccountAmountStr = finalGLEntries[index].col1AccountAmountStr;
                entry.col2AccountAmountStr = finalGLEntries[index].col2AccountAmountStr;
                entry.col3AccountAmountStr = finalGLEntries[index].col3AccountAmountStr;
                entry.consolidateThru = finalGLEntries[index].consolidateThru;
                entry.deptStr = finalGLEntries[index].deptStr;
                entry.pageOptions = finalGLEntries[index].pageOptions;
                entry.reportName = finalGLEntries[index].reportName;
                entry.preparedBy = finalGLEntries[index].preparedBy;
                entry.closingStatement = finalGLEntries[index].closingStatement;
                entry.dateAndTime = finalGLEntries[index].dateAndTime;
                entry.showPageCount = finalGLEntries[index].showPageCount;
                results.Add(entry);
            }
            // The footer's page option is cleared on the last row; the handlers set their own page
            // break there.
            results[results.Count - 1].pageOptions = "";

            return results;
        }

        /// <summary>
        /// Sums every opening balance for an account across all years and departments in
        /// masterEntries.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal temp = 0;
            temp = masterEntries.FindAll(i => i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
            return temp;
        }

        /// <summary>
        /// Business name with its ID in parentheses, or empty when no business info is loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfoEntry != null)
                return mainBusinessInfoEntry.businessName + " (" + mainBusinessInfoEntry.businessID + ")";
            else
                return string.Empty;
        }

        /// <summary>
        /// Business name alone; this is the form stamped on report rows.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessInfoEntry != null)
                return mainBusinessInfoEntry.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Builds a Totals row summing only Detail Account rows in the list. Inactive rows, heading
        /// rows and a stand-alone net profit row are skipped; sub-header members keep their type
        /// and are counted.
        /// </summary>
        private ReportBSComparativeTable setUpTotals(List<ReportBSComparativeTable> accounts, string totalName)
        {
            ReportBSComparativeTable temp = new ReportBSComparativeTable();
            temp.accountType = "Totals";
            temp.accountName = "Total " + totalName ;

            foreach (ReportBSComparativeTable entry in accounts)
            {
                if (entry.accountType == "Detail Account")
                {
                    temp.col1AccountAmount += entry.col1AccountAmount;
                    temp.col2AccountAmount += entry.col2AccountAmount;
                    temp.col3AccountAmount += entry.col3AccountAmount;
                }
            }

            temp.col1AccountAmountStr = formatAmount(temp.col1AccountAmount);
            temp.col2AccountAmountStr = formatAmount(temp.col2AccountAmount);
            temp.col3AccountAmountStr = formatAmount(temp.col3AccountAmount);

            return temp;
        }

        /// <summary>
        /// Fills amount strings from the numeric columns for every row except SubTotal and Totals
        /// rows. It then blanks Blank and Header rows and names the Totals row after the group.
        /// SubTotal rows keep their ======== text because the outer test skips them.
        /// </summary>
        private List<ReportBSComparativeTable> formatGroupForDisplaying(List<ReportBSComparativeTable> accounts, string groupName)
        {
            foreach (ReportBSComparativeTable entry in accounts)
            {
                if (entry.accountType != "SubTotal")
                {
                    if (entry.accountType != "Totals")
                    {
                        entry.col1AccountAmountStr = formatAmount(entry.col1AccountAmount);
                        entry.col2AccountAmountStr = formatAmount(entry.col2AccountAmount);
                        entry.col3AccountAmountStr = formatAmount(entry.col3AccountAmount);
                    }

                    if (entry.accountType == "Blank")
                    {
                        entry.col1AccountAmountStr = string.Empty;
                        entry.col2AccountAmountStr = string.Empty;
                        entry.col3AccountAmountStr = string.Empty;
                    }
                    else if(entry.accountType == "Header")
                    {
                        entry.col1AccountAmountStr = string.Empty;
                        entry.col2AccountAmountStr = string.Empty;
                        entry.col3AccountAmountStr = string.Empty;
                    }
                    else if (entry.accountType == "SubTotal")
                    {
                        entry.col1AccountAmountStr = string.Empty;
                        entry.col2AccountAmountStr = string.Empty;
                        entry.col3AccountAmountStr = string.Empty;
                    }
                    else if (entry.accountType == "Totals")
                    {
                        entry.accountName = "Total " + groupName;
                    }
                    else if (entry.accountType == "Alone Totals")
                    {
                        entry.accountName = "Total " + glSetup.BSNetProfitOrLoss;
                    }
                }
            }

            return accounts;
        }

        /// <summary>
        /// Zero prints as a fixed dash text followed by a rule; otherwise it uses currency format
        /// with two decimals under the current culture when useSpecialSymbols is set, or the plain
        /// decimal text.
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (amount == 0)
                return "$ - " + "   " + "         ========";
            else if (glSetup.useSpecialSymbols)
                return amount.ToString("c2");
            else
                return amount.ToString();
        }

        /// <summary>
        /// Blank separator row with empty amount strings; formatGroupForDisplaying keeps them
        /// empty.
        /// </summary>
        private ReportBSComparativeTable blankLine()
        {
            ReportBSComparativeTable blank = new ReportBSComparativeTable();
            blank.accountType = "Blank";
            blank.col1AccountAmountStr = string.Empty;
            blank.col2AccountAmountStr = string.Empty;
            blank.col3AccountAmountStr = string.Empty;
            return blank;
        }

        /// <summary>
        /// Rule row placed above totals; its type keeps formatGroupForDisplaying from replacing the
        /// rule text.
        /// </summary>
        private ReportBSComparativeTable subTotalLine()
        {
            ReportBSComparativeTable subTotalLine = new ReportBSComparativeTable();
            subTotalLine.accountType = "SubTotal";
            subTotalLine.col1AccountAmountStr = "         ========";
            subTotalLine.col2AccountAmountStr = "         ========";
            subTotalLine.col3AccountAmountStr = "         ========";
            return subTotalLine;
        }

        /// <summary>
        /// Appends a Totals row with the sum of every row's numeric columns; non-account rows add
        /// 0.
        /// </summary>
        private List<ReportBSComparativeTable> calculateGroupTotals(List<ReportBSComparativeTable> accounts)
        {
            ReportBSComparativeTable entry = new ReportBSComparativeTable();
            entry.accountType = "Totals";
            entry.col1AccountAmount = accounts.Sum(i => i.col1AccountAmount);
            entry.col2AccountAmount = accounts.Sum(i => i.col2AccountAmount);
            entry.col3AccountAmount = accounts.Sum(i => i.col3AccountAmount);
            entry.col1AccountAmountStr = formatAmount(entry.col1AccountAmount);
            entry.col2AccountAmountStr = formatAmount(entry.col2AccountAmount);
            entry.col3AccountAmountStr = formatAmount(entry.col3AccountAmount);
            accounts.Add(entry);

            return accounts;
        }

        /// <summary>
        /// Rows whose account number falls inside the inclusive range.
        /// </summary>
        private List<ReportBSComparativeTable> consolidateTheseAccounts(List<ReportBSComparativeTable> accounts, float startAcctNum, float endAcctNum)
        {
            return accounts.FindAll(i => i.accountNumber >= startAcctNum && i.accountNumber <= endAcctNum);
        }

        /// <summary>
        /// Merges each consolidation range into one row named after its first account. Rows 1000
        /// (through 1030), 1010, 1020 and 1040 give a 1000 row holding the sums of the first three,
        /// then 1040. This relies on the rows being sorted so that range members follow their
        /// starter.
        /// </summary>
        private List<ReportBSComparativeTable> getConsolidateAccounts(List<ReportBSComparativeTable> accounts)
        {
            List<ReportBSComparativeTable> consolidateSet = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable entry = null;

            for (int index = 0; index < accounts.Count; index++)
            {
                entry = new ReportBSComparativeTable();

                // The copied rows do not keep consolidateThru, so later steps see every row as
                // plain.
                if (accounts[index].consolidateThru != 0)
                {
                    List<ReportBSComparativeTable> temp = consolidateTheseAccounts(accounts, accounts[index].accountNumber, accounts[index].consolidateThru);
                    entry.accountNumber = accounts[index].accountNumber;
                    entry.accountName = accounts[index].accountName;
                    entry.accountType = accounts[index].accountType;
                    entry.idCOA = accounts[index].idCOA;

                    entry.col1DateHeaderStr = accounts[index].col1DateHeaderStr;
                    entry.col2DateHeaderStr = accounts[index].col2DateHeaderStr;
                    entry.col3DateHeaderStr = accounts[index].col3DateHeaderStr;

                    entry.col1AccountAmount = temp.Sum(i => i.col1AccountAmount);
                    entry.col2AccountAmount = temp.Sum(i => i.col2AccountAmount);
                    entry.col3AccountAmount = temp.Sum(i => i.col3AccountAmount);

                    consolidateSet.Add(entry);

                    // Skips the members just merged; the loop's increment lands on the first row
                    // after the range.
                    index = index + (temp.Count - 1);
                }
                else
                {
                    entry.accountNumber = accounts[index].accountNumber;
                    entry.accountName = accounts[index].accountName;
                    entry.accountType = accounts[index].accountType;
                    entry.col1AccountAmount = accounts[index].col1AccountAmount;
                    entry.col2AccountAmount = accounts[index].col2AccountAmount;
                    entry.col3AccountAmount = accounts[index].col3AccountAmount;
                    entry.idCOA = accounts[index].idCOA;

                    entry.col1DateHeaderStr = accounts[index].col1DateHeaderStr;
                    entry.col2DateHeaderStr = accounts[index].col2DateHeaderStr;
                    entry.col3DateHeaderStr = accounts[index].col3DateHeaderStr;

                    consolidateSet.Add(entry);
                }
            }

            return consolidateSet;
        }

        /// <summary>
        /// Removes the first department whose code is NOTUSED, if there is one.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "NOTUSED");
            if (index != -1)
                departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Replaces each sub-header's id with the id of the enclosing group found by GetGroupId.
        /// </summary>
        private void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < subHeaders.Count; i++)
            {
                subHeaders[i].id = GetGroupId(subHeaders[i].headerAccount);
            }
        }

        /// <summary>
        /// Returns the id of the first group whose range holds the account strictly inside its
        /// bounds, or 0 if none does. A sub-header at 1100 inside a group running from 1000 to 1999
        /// gets that group's id; strict bounds keep a sub-header from matching its own range.
        /// </summary>
        private long GetGroupId(float accountNum)
        {
            long idGroup = 0;
            foreach (GLGroupChartOfAccountsTable group in gcoas)
            {
                if (accountNum > group.headerAccount &&
                        accountNum < group.totalAccount)
                {
                    idGroup = group.id;
                    break;
                }
            }
            return idGroup;
        }

        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("GL setup - Business Year End is blank (Mandatory)!\n\nSetup window will follow...", "Attention!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions glSetupForm = new frmGLSetupInformationAndOptions();
            glSetupForm.VisualStyle = VeltaTec.visualStyle;
            glSetupForm.ShowDialog();
        }

        private void GetRecordsForBSReport(ReportOptions options)
        {
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();

            // Only the first beginning-inventory account is recorded.
            ChartOfAccountsTable account = coas.Find(i => i.accountType == (int)chartOfAccounts.inventoryBegin);
            if (account != null)
            {
                beginningInventory = account.id;
            }

            subHeaders = gcoas.FindAll(i => i.subGroup);
            if (subHeaders.Count != 0)
            {
                SetGroupIdForSubheaders();
            }

            glSetup = glc.populateGLSetup();
            // An empty Business Year End makes setCurrentGroup unable to pick a fiscal start. The
            // setup dialog is shown, and the setup is read again after it closes; if it is still
            // empty, the handlers build no report.
            if (glSetup.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetup = glc.populateGLSetup();
            }

            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            mainBusinessInfoEntry = glc.populateMainBusinessInfo();

            // Loads one date window wide enough for every column: from January 1 one year before
            // the end year, one more year back when include3rdYear is set, and one more again for
            // a non-calendar fiscal year, whose start can fall in the year before. With an end in
            // year Y, a third year and a fiscal year, the window starts January 1 of Y-3.
            ReportOptions option2 = new ReportOptions();
            option2.startAccountNumber = gcoas[0].headerAccount;
            option2.endAccountNumber = gcoas[5].totalAccount;
            option2.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
            option2.startDate = option2.startDate.Value.AddYears(-1);
            if (include3rdYear)
                option2.startDate = option2.startDate.Value.AddYears(-1);
            if (glSetup.businessYearEnd != "-1")
                option2.startDate = option2.startDate.Value.AddYears(-1);
            option2.endDate = options.endDate;

            // For the all-departments run the data goes into the ALL lists with company-wide rows
            // removed; masterEntries and allDataEntries are not reloaded on this path.
            if (options.idDept == -2)
            {
                masterEntriesALL = glc.populateGLMaster();
                allDataEntriesALL = glc.populateBSComparativeEntries(option2);
                masterEntriesALL.RemoveAll(i => i.idDepartment == 0);
                allDataEntriesALL.RemoveAll(i => i.idDept == 0);
            }
            else
            {
                masterEntries = glc.populateGLMaster();
                allDataEntries = glc.populateBSComparativeEntries(option2);
            }

            // Excluding department-entries (or not)
            if (options.idDept == 0)
            {
                // Do nothing.
            }
            else if (options.idDept == -1)
            {
                // Exclude all the dept-entries.
                allDataEntries = allDataEntries.FindAll(i => i.idDept == 0);
                // Only company-wide rows stay for -1.
                masterEntries = masterEntries.FindAll(i => i.idDepartment == 0);
            }
            else if (options.idDept == -2)
            {
                // Do nothing.
            }
            else
            {
                // Only include single dept-entries (and exclude company-wide ones).
                allDataEntries = allDataEntries.FindAll(i => i.idDept == options.idDept);
                // Only that department's rows stay, for entries and openings alike.
                masterEntries = masterEntries.FindAll(i => i.idDepartment == options.idDept);
            }

            // Auto update the netProfitOrLoss entries
            option2.startAccountNumber = gcoas[6].headerAccount;
            option2.endAccountNumber = gcoas[11].totalAccount;
            allNetProfitOrLossEntries = glc.populateBSComparativeEntries(option2);

            if (options.idDept == 0)
            {
                // Do nothing.
            }
            else if (options.idDept == -2)
            {
                // A second fetch supplies the all-departments list without company-wide rows.
                allNetProfitOrLossEntriesALL = glc.populateBSComparativeEntries(option2);
                allNetProfitOrLossEntriesALL.RemoveAll(i => i.idDept == 0);
            }
            else if (options.idDept == -1)
                allNetProfitOrLossEntries = allNetProfitOrLossEntries.FindAll(i => i.idDept == 0);
            else
                allNetProfitOrLossEntries = allNetProfitOrLossEntries.FindAll(i => i.idDept == options.idDept);

            // Runs after the chart is loaded so bad ranges are cleared before any consolidation.
            verifyChartOfAccounts();
        }

        /// <summary>
        /// Produces each report named in the pipe-separated option list, where names must match
        /// exactly. Data is loaded once and the same options are passed to every report.
        /// </summary>
        private void bsComparativeReportHandler(ReportOptions options)
        {
            string reportName = string.Empty;
            string filename = string.Empty;
            string file = string.Empty;

            string[] optionSplit = options.optionsChosen.Split('|');

            // the if statement here is to check for now (2014)
            string check2014 = optionSplit.FirstOrDefault(i => i.Contains("2014"));
            if (check2014 != null)
                include3rdYear = true;

            // These records load after include3rdYear is set from the options, so the date window
            // built there reaches a third year back when it is chosen.
            GetRecordsForBSReport(options);
            // Stops without a report when the year end is still blank after the setup dialog.
            if (glSetup.businessYearEnd == string.Empty)
                return;

            foreach (string o in optionSplit)
            {
                if (o.Equals("Balance Sheet"))
                {
                    reportName = "BSCReport";
                    file = "BSCReport.xml";
                    // The definition path is the report path, the file name, a slash and the file
                    // name again.
                    filename = reportPath + file + @"/" + "BSCReport.xml";
                    createTheReport(reportName, filename, buildDataForBSComparativeReport(options));
                }
                if (o.Equals("Supporting Schedule"))
                {
                    reportName = "BSCSupportingScheduleReport";
                    file = "BSCSupportingScheduleReport.xml";
                    filename = reportPath + file + @"/" + "BSCSupportingScheduleReport.xml";
                    createTheReport(reportName, filename, buildDataForBSComparativeSupportingScheduleReport(options));
                }
                if (o.Equals("Report Cover Sheet"))
                {
                    // The cover sheet form is constructed with the end date; it is not shown from
                    // here.
                    frmReportCoverSheet cover = new frmReportCoverSheet(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// All-departments run: a first section built from every departmental row (company-wide
        /// rows removed), then one section per department, joined into one report with page breaks
        /// between sections.
        /// </summary>
        private void bsComparativeReportHandlerOptionALL(ReportOptions options)
        {
            string reportName = string.Empty;
            string filename = string.Empty;
            string file = string.Empty;

            string[] optionSplit = options.optionsChosen.Split('|');

            // the if statement here is to check for now (2014)
            string check2014 = optionSplit.FirstOrDefault(i => i.Contains("2014"));
            if (check2014 != null)
                include3rdYear = true;

            GetRecordsForBSReport(options);
            if (glSetup.businessYearEnd == string.Empty)
                return;
            // The first section runs with idDept -2, so opening-balance lookups add every
            // department's rows.
            masterEntries = masterEntriesALL;
            allDataEntries = allDataEntriesALL;
            allNetProfitOrLossEntries = allNetProfitOrLossEntriesALL;

            foreach (string o in optionSplit)
            {
                if (o.Equals("Balance Sheet"))
                {
                    reportName = "BSCReport";
                    file = "BSCReport_c1r.xml";
                    filename = reportPath + file;

                    List<ReportBSComparativeTable> bsComparativeReport = new List<ReportBSComparativeTable>();
                    bsComparativeReport = buildDataForBSComparativeReport(options);
                    // Each section's last row requests a page break; the final one is cleared
                    // below so no blank page follows.
                    bsComparativeReport[bsComparativeReport.Count - 1].pageOptions = "PageBreak";

                    foreach (MainDepartmentsTable dept in depts)
                    {
                        // Setting the id also changes the department caption for this section.
                        options.idDept = dept.id;
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);
                        allNetProfitOrLossEntries = allNetProfitOrLossEntriesALL.FindAll(i => i.idDept == options.idDept);
                        allDataEntries = allDataEntriesALL.FindAll(i => i.idDept == options.idDept);
                        List<ReportBSComparativeTable> temp = buildDataForBSComparativeReport(options);
                        temp[temp.Count - 1].pageOptions = "PageBreak";
                        bsComparativeReport.AddRange(temp);
                    }

                    bsComparativeReport[bsComparativeReport.Count - 1].pageOptions = "";

                    createTheReport(reportName, filename, bsComparativeReport);
                }
                if (o.Equals("Supporting Schedule"))
                {
                    reportName = "BSCSupportingScheduleReport";
                    file = "BSCSupportingScheduleReport_c1r.xml";
                    filename = reportPath + file;

                    List<ReportBSComparativeTable> bsaComparativeReport = new List<ReportBSComparativeTable>();
                    bsaComparativeReport = buildDataForBSComparativeSupportingScheduleReport(options);
                    bsaComparativeReport[bsaComparativeReport.Count - 1].pageOptions = "PageBreak";
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;
                        // Reloads and filters data for this one department; since its id is not
                        // -2, the ALL lists keep their earlier contents for the filters that
                        // follow.
                        GetRecordsForBSReport(options);
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);
                        allNetProfitOrLossEntries = allNetProfitOrLossEntries.FindAll(i => i.idDept == options.idDept);
                        allDataEntries = allDataEntriesALL.FindAll(i => i.idDept == options.idDept);
                        List<ReportBSComparativeTable> x = buildDataForBSComparativeSupportingScheduleReport(options);
                        x[x.Count - 1].pageOptions = "PageBreak";
                        bsaComparativeReport.AddRange(x);
                    }

                    bsaComparativeReport[bsaComparativeReport.Count - 1].pageOptions = "";
                    createTheReport(reportName, filename, bsaComparativeReport);
                }
                if (o.Equals("Report Cover Sheet"))
                {
                    frmReportCoverSheet cover = new frmReportCoverSheet(options.endDate.Value);
                }

                options.idDept = -2; // Very important else entries will be processed as if user is not selecting All Dept option
            }
        }

        /// <summary>
        /// Does nothing when no option is chosen. Without departments it forces company-wide data
        /// (id 0); id -2 goes to the all-departments handler.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != string.Empty)
            {
                if (depts.Count == 0)  // Show company-wide entries only
                    options.idDept = 0;

                if (options.idDept == -2)
                    bsComparativeReportHandlerOptionALL(options);
                else
                    bsComparativeReportHandler(options);
            }
        }

        /// <summary>
        /// A null data list produces no report.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportBSComparativeTable> dataForReports)
        {
            if (dataForReports == null)
                return;

            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the report definition, binds the rows and shows the result in a maximized modal
        /// preview. The dialog's own preview control is found so the mouse wheel can page through
        /// the report: wheel up goes back a page, stopping at page 0, and wheel down goes forward.
        /// Scrolling is turned on only when zoom is above 1.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportBSComparativeTable> reportData)
        {
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();

            using (CoolPrintPreview.CoolPrintPreviewDialog dlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1Report report1 = new C1Report();

                // Capture zoom control for later use.
                foreach (Control ctrl in dlg.Controls)
                {
                    if (ctrl is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        // The control created above is replaced by the one inside the dialog, so
                        // the handler acts on the control that is actually displayed.
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)ctrl;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;
                cPrintPreviewControl.MouseWheel += delegate(object sender, MouseEventArgs e)
                {
                    //  position should always be (0, 0) for proper display when zoom changed
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);

                    double zoom = cPrintPreviewControl.Zoom;
                    if (zoom > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;

                    if (e.Delta > 0)
                    {
                        if (cPrintPreviewControl.StartPage > 0)
                        {
                            cPrintPreviewControl.StartPage--;
                        }
                    }
                    else
                    {
                        cPrintPreviewControl.StartPage++;
                    }

                };

                // load the report definition
                report1.Load(reportFileXml, reportName);

                // assign a data source for the report
                report1.DataSource.Recordset = reportData;

                // generate the report
                dlg.Document = report1.Document;

                // show the document's pages in the preview dialog
                dlg.WindowState = FormWindowState.Maximized;
                // The dialog is disposed when the using block ends after the preview closes.
                dlg.ShowDialog();
            }
        }

        /// <summary>
        /// Disposes the designer container, if one was created, before the base form cleanup.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates an empty component container and sets only the scale mode and title; the form
        /// has no controls.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "Form_WhatsGLReportNGoesHere";
        }
    }
}
