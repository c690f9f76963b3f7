using C1.C1Report;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The class handles the Report Balance sheet Comparative. It handles two different type of reports that can be generated: "Balance Sheet Comparative"
    /// and "Balance Sheet Comparative Supporting Schedule".
    /// </summary>
    public class frmReportBalanceSheetComparative : Form
    {
        #region objects, variables and properties

        private string reportPath = VeltaTec.reportPath;
        private bool include3rdYear;
        private bool includeNetProfitOrLoss;

        // Create and object for the GLController.cs (Business Layer)
        GLController glc = new GLController();
        List<ChartOfAccountsTable> coas = null;
        List<GLGroupChartOfAccountsTable> gcoas = null;
        List<GLMasterTable> masterEntries = null;
        List<GLMasterTable> masterEntriesALL = null;
        List<MainDepartmentsTable> depts = null;
        List<ReportBSComparativeTable> currentAssets = null;
        List<ReportBSComparativeTable> fixedAssets = null;
        List<ReportBSComparativeTable> otherAssets = null;
        List<ReportBSComparativeTable> currentLiabilities = null;
        List<ReportBSComparativeTable> longTermLiabilities = null;
        List<ReportBSComparativeTable> capitalOrEquity = null;
        ReportBSComparativeTable netProfitOrLoss = null;
        List<ReportBSComparativeTable> allNetProfitOrLossEntries = null;
        List<ReportBSComparativeTable> allNetProfitOrLossEntriesALL = null;
        MainBusinessInfoTable mainBusinessInfoEntry = null;
        GLSetupTable glSetup = null;
        List<ReportBSComparativeTable> allDataEntries = null;
        List<ReportBSComparativeTable> allDataEntriesALL = null;
        string col1DateHeaderStr = string.Empty;
        string col2DateHeaderStr = string.Empty;
        string col3DateHeaderStr = string.Empty;
        List<GLGroupChartOfAccountsTable> subHeaders = null;
        GLCustomReportInfo customerReportInfo = null;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Constructor
        /// </summary>
        public frmReportBalanceSheetComparative()
        {
            InitializeComponent();
        }

        // this constructor will take care of the printing (for preview) of the report,
        // if the user is printing a fiscal report, such as Balance sheet.
        //
        /// <summary>
        /// constructor. This constructor (overloaded version) takes care of the printing of the report 
        /// The ReportOptions class() contains all the necessary attributes to print the fiscal(BS or YE) report of the user's choice.(from main menu)
        /// </summary>
        /// <param name="options"></param>
        public frmReportBalanceSheetComparative(ReportOptions options) 
        {
            InitializeComponent();
            printTheReport(options);
        }

        /// <summary>
        /// constructor. This constructor (overloaded version) takes care of the printing of the report 
        /// The ReportOptions class() contains all the necessary attributes to print the fiscal(BS or YE) report of the user's choice.(from screen's help from error controller)
        /// </summary>
        /// <param name="options"></param>
        /// <param name="reportInfo"></param>
        public frmReportBalanceSheetComparative(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            InitializeComponent();
            customerReportInfo = reportInfo;
            printTheReport(options);
        }

        #endregion

        // Verify that the userEnteredCOA > consolidateThru
        private void verifyChartOfAccounts()
        {
            string verify = string.Empty;
            foreach (var coa in coas)
            {
                if (coa.accountConsolidateThru != 0)
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        verify = "Chart of Account Number: " + coa.accountNumber.ToString() + " is > than Consolidate Thru: " + coa.accountConsolidateThru.ToString() + ". Please verify";
                        coa.accountConsolidateThru = 0;
                    }

                }

            }
        }

        /// <summary>
        /// Opening balance of one account for one beginning year, scoped by department. idDept 0
        /// with no departments takes the first non-zero row. idDept 0 with departments, or idDept
        /// -1, sums the non-zero rows of every department. Any other id takes that department's
        /// single row. Returns 0 when nothing matches.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable gLMaster = null;
            decimal openingBalance = 0;

            if (idDept == 0)
            {
                if (depts.Count == 0)
                {                    
                    gLMaster = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0);
                }
                else
                {
                    openingBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
                }               
            }
            else
            {
                if(idDept == -1)
                    openingBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
                else
                    gLMaster = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);
            }

            if(gLMaster != null)
                openingBalance = gLMaster.openingBalance;

            return openingBalance;
        }
        

        /// <summary>
        /// Takes the first master row for the account and year, whatever its department and even
        /// when its balance is zero. It returns 0 when there is none.
        /// </summary>
        private decimal getOpeningBalance(long idCoa, int year)
        {
            var masterEntry = masterEntries.Find(i => i.idChartOfAccounts == idCoa && i.beginningYear == year);

            if (masterEntry != null)
                return masterEntry.openingBalance;
            else
                return 0;
            
        }

        /// <summary>
        /// Used at opening time of the form
        /// </summary>
        /// <param name="options"></param>
        /// <param name="accounts"></param>
        /// <param name="dataEntries"></param>
        /// <returns></returns>
        private List<ReportBSComparativeTable> setCurrentYear(ReportOptions options, List<ChartOfAccountsTable> accounts, List<ReportBSComparativeTable> dataEntries)
        {
            // Only entries inside the group's account range count. Each account's amount is the
            // sum of debitAmount + creditAmount over its entries, plus the opening balance for the
            // start year.
            var accountEntries = dataEntries.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            List<ReportBSComparativeTable> tempList = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable tempEntry = null;

            // Putting the COA and GLEntries together.
            foreach (var coa in accounts)
            {
                tempEntry = new ReportBSComparativeTable()
                {
                    accountNumber = coa.accountNumber,
                    accountName =  "   " + coa.accountName,
                    consolidateThru = coa.accountConsolidateThru,
                    accountType = coa.accountActive ? GLGlobalVariables.GLaccount : GLGlobalVariables.GLAccountDeleted,
                    idCOA = coa.id,
                    col1AccountAmount = accountEntries.FindAll(i => i.accountNumber == coa.accountNumber).Sum(i => i.debitAmount + i.creditAmount)
                };

                tempEntry.col1AccountAmount = tempEntry.col1AccountAmount + getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);
                // signChange is 1 for asset groups and -1 for liability and equity groups. The
                // sign is applied after the opening balance is added, so the balance is flipped
                // too.
                tempEntry.col1AccountAmount = (decimal)options.signChange * tempEntry.col1AccountAmount;
                tempEntry.col1DateHeaderStr = options.startDate.Value.ToShortDateString();

                tempList.Add(tempEntry);
            }

            return tempList;
        }

        /// <summary>
        /// Used at opening time of the form
        /// </summary>
        /// <param name="options"></param>
        /// <param name="accounts"></param>
        /// <param name="dataEntries"></param>
        /// <returns></returns>
        private List<ReportBSComparativeTable> setLastYear(ReportOptions options, List<ReportBSComparativeTable> accounts, List<ReportBSComparativeTable> dataEntries)
        {
            var accountEntries = dataEntries.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            for (int index = 0; index < accounts.Count; ++index)
            {
                accounts[index].col2DateHeaderStr = options.startDate.Value.ToShortDateString();
                accounts[index].col2AccountAmount = accountEntries.FindAll(i => i.accountNumber == accounts[index].accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                accounts[index].col2AccountAmount = accounts[index].col2AccountAmount + getOpeningBalancesFromMaster(accounts[index].idCOA, options.startDate.Value.Year, options.idDept);
                accounts[index].col2AccountAmount = (decimal)options.signChange * accounts[index].col2AccountAmount;

            }
            
            return accounts;
        }

        /// <summary>
        /// Used at opening time of the form
        /// </summary>
        /// <param name="options"></param>
        /// <param name="accounts"></param>
        /// <param name="dataEntries"></param>
        /// <returns></returns>
        private List<ReportBSComparativeTable> setThreeYearsAgo(ReportOptions options, List<ReportBSComparativeTable> accounts, List<ReportBSComparativeTable> dataEntries)
        {
            var accountEntries = dataEntries.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            for (int index = 0; index < accounts.Count; ++index)
            {
                accounts[index].col3DateHeaderStr = options.startDate.Value.ToShortDateString();
                accounts[index].col3AccountAmount = accountEntries.FindAll(i => i.accountNumber == accounts[index].accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                accounts[index].col3AccountAmount = accounts[index].col3AccountAmount + getOpeningBalancesFromMaster(accounts[index].idCOA, options.startDate.Value.Year, options.idDept);
                accounts[index].col3AccountAmount = (decimal)options.signChange * accounts[index].col3AccountAmount;
            }

            return accounts;
        }

        /// <summary>
        /// Used at opening time of the form.
        /// The method used when the user end date doesn't contain previous year to calculate the third column (no activity or empty)
        /// </summary>
        /// <param name="accounts"></param>
        /// <returns></returns>
        private List<ReportBSComparativeTable> setDifference(List<ReportBSComparativeTable> accounts)
        {
            for (int index = 0; index < accounts.Count; ++index)
            {
                accounts[index].col3DateHeaderStr = GLGlobalVariables.noActivity;
                // This overwrites whatever setThreeYearsAgo might have put in column 3. The rule
                // is column 3 = column 1 - column 2 for every row.
                accounts[index].col3AccountAmount = accounts[index].col1AccountAmount - accounts[index].col2AccountAmount;
            }

            return accounts;
        }

        /// <summary>
        /// Use at opening time of the form.
        /// Return a filtered by range list of COAs
        /// </summary>
        /// <param name="start"></param>
        /// <param name="end"></param>
        /// <returns></returns>
        private List<ChartOfAccountsTable> getAccountsRange(float start, float end)
        {
            // The result is sorted by accountNumber. getConsolidateAccounts relies on this: after
            // a consolidating account, it skips the next entries as if they were the accounts of
            // its range.
            var coasTemp = coas.FindAll(i => i.accountNumber >= start && i.accountNumber <= end);
            coasTemp = coasTemp.OrderBy(i => i.accountNumber).ToList();

            return coasTemp;
        }

        /// <summary>
        /// Use at opening time of the form
        /// </summary>
        /// <param name="options"></param>
        /// <returns></returns>
        private decimal getNetProfitOrLoss(ReportOptions options)
        {
            // Net profit or loss is the sum of entries from the first income-statement group
            // header (gcoas[6]) through the last group total (gcoas[11]) within the current date
            // window. This assumes gcoas holds at least 12 groups in that order.
            var results = allNetProfitOrLossEntries.FindAll(i => i.entryDate >= options.startDate && i.entryDate <= options.endDate && i.accountNumber >= gcoas[6].headerAccount && i.accountNumber <= gcoas[11].totalAccount);

            // idDept 0 and -1 both mean no department filter here. Only a positive id narrows the
            // entries to that department.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    results = results.FindAll(i => i.idDept == options.idDept);
            }

            return results.Sum(i => i.debitAmount + i.creditAmount);
        }

        // Used at opening time of the form
        private List<ReportBSComparativeTable> getEntriesFromDB(ReportOptions options)
        {
            // gcoas[0] through gcoas[5] are the six balance-sheet groups: three asset groups, two
            // liability groups, then capital or equity. Together their range covers every
            // balance-sheet account.
            var temp = allDataEntries.FindAll(i => i.entryDate >= options.startDate && i.entryDate <= options.endDate && i.accountNumber >= gcoas[0].headerAccount &&
            i.accountNumber <= gcoas[5].totalAccount);

            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    temp = temp.FindAll(i => i.idDept == options.idDept);
            }

            return temp;
        }

        /// <summary>
        /// This routine will update the options.startDate and options.endDate. This is used at the opening time of the form.
        /// </summary>
        /// <param name="options"></param>
        /// <returns></returns>
        private ReportOptions setNewDates(ReportOptions options)
        {
            options.startDate = options.startDate.Value.AddYears(-1);
            options.endDate = options.endDate.Value.AddYears(-1);

            return options;
        }

        // Used at opening time of the form
        private List<ReportBSComparativeTable> setCurrentGroup(ReportOptions options)
        {
            // Builds one balance-sheet group across the columns. Column 1 is the current fiscal
            // year, column 2 is the year before, and column 3 is either the year before that or
            // column 1 minus column 2. It overwrites options.startDate and shifts options.endDate
            // back one or two years as a side effect.
            List<ReportBSComparativeTable> data = null;
            List<ReportBSComparativeTable> reportEntries = new List<ReportBSComparativeTable>();
            List<ChartOfAccountsTable> coaRange = getAccountsRange(options.startAccountNumber, options.endAccountNumber);

            // The net profit or loss row is only created while includeNetProfitOrLoss is true.
            // buildDataForBSComparativeReport sets that flag only around the capital or equity
            // group, so only that group gets the row.
            if (includeNetProfitOrLoss)
                netProfitOrLoss = new ReportBSComparativeTable();

            if (glSetup.businessYearEnd.Equals(GLGlobalVariables.calendarYear))
            {
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
            }
            else
            {
                // businessYearEnd holds the month number on which the fiscal year ends, so the
                // year starts the month after. For example, "6" (June) gives a start month of 7
                // and an end date of 2023-03-31 gives a start of 2022-07-01.
                // GetStartOfFinancialYear throws ArgumentException when the resulting month is
                // outside 1 to 12.
                int startOfYear = int.Parse(glSetup.businessYearEnd);
                DateTime startDate = GetStartOfFinancialYear(options.endDate.Value, startOfYear % 12 + 1);

                options.startDate = startDate;

            }

            // Current Year
            // Adding date to column 1 header
            col1DateHeaderStr = options.endDate.Value.ToShortDateString();
            if (netProfitOrLoss != null)
                netProfitOrLoss.col1AccountAmount = (decimal)options.signChange * getNetProfitOrLoss(options);

            // Get all the GL entries from Database
            data = getEntriesFromDB(options);
            // Rows come from the chart-of-accounts range rather than from the entries, so accounts
            // with no activity still appear here with a zero amount. They are removed later when
            // all three columns are zero.
            reportEntries = setCurrentYear(options, coaRange, data);

            // Last Year
            // Adding date to column 2 header
            options = setNewDates(options);
            col2DateHeaderStr = options.endDate.Value.ToShortDateString();
            if (netProfitOrLoss != null)
                netProfitOrLoss.col2AccountAmount = (decimal)options.signChange * getNetProfitOrLoss(options);

            // Get all the GL entries from Database
            data = getEntriesFromDB(options);
            // setLastYear and setThreeYearsAgo match existing rows by accountNumber. They never
            // add rows, so accounts that exist only in earlier years do not show up.
            reportEntries = setLastYear(options, reportEntries, data);

            // This case is when user has been using the system by 3 years, and financial data is ready available for that purpose. (See: Global Parameters and Interest)
            if (include3rdYear)
            {
                // 3 years ago, if the system has been used for 3 years.
                options = setNewDates(options);

                // Adding date to column 3 header
                col3DateHeaderStr = options.endDate.Value.ToShortDateString();
                if (netProfitOrLoss != null)
                    netProfitOrLoss.col3AccountAmount = (decimal)options.signChange * getNetProfitOrLoss(options);

                // Get all the GL entries from Database
                data = getEntriesFromDB(options);
                reportEntries = setThreeYearsAgo(options, reportEntries, data);

            }
            else
            {
                // This is the case when the system hasn't been used by three years yet.
                if (netProfitOrLoss != null)
                    netProfitOrLoss.col3AccountAmount = netProfitOrLoss.col1AccountAmount - netProfitOrLoss.col2AccountAmount;

                col3DateHeaderStr = GLGlobalVariables.noActivity;
                reportEntries = setDifference(reportEntries);
            }

            return reportEntries;
        }

        // at opening time of the form
        /// <summary>
        /// Finds the start of the Financial Year, given a Date and the Start Month of the Financial Year
        /// </summary>
        /// <param name="date">The Date from which to calculate the Financial Year</param>
        /// <param name="startMonthOfFinancialYear">The month number of the start month of the Financial Year (1 to 12)</param>
        /// <returns>The first day of the Financial Year</returns>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Months outside 1 to 12 would make the DateTime constructor fail with a less specific
            // error, so they are rejected first.
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("startMonthOfFinancialYear is less than 1 or greater than 12", nameof(startMonthOfFinancialYear));

            // Create the date the year would start according to the date passed in
            DateTime startOfFinancialYearDate = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // Start year.
            if (date.Month < startMonthOfFinancialYear)
            {
                startOfFinancialYearDate = startOfFinancialYearDate.AddYears(-1);
            }

            return startOfFinancialYearDate;
        }

        /// <summary>
        /// This return only column 1 value and it is used only when the subheader has mutiple groups.
        /// </summary>
        /// <param name="options"></param>
        /// <returns></returns>
        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            // Sums debitAmount + creditAmount over entries loaded for the given options through
            // glc. The separately created GLController is initialised, but its result is not used
            // in the sum.
            decimal group = 0;

            GLController netProfitLoss = new GLController();
            netProfitLoss.initDataForReports();

            var currentGLEntriesNetProfitLoss = glc.populateBSComparativeEntries(options);

            group = currentGLEntriesNetProfitLoss.Sum(i => i.debitAmount + i.creditAmount);

            return group;
        }

        // Used at opening time of the form
        private ReportBSComparativeTable setAccountGroupName(string groupName)
        {
            ReportBSComparativeTable tempEntry = new ReportBSComparativeTable();

            tempEntry.accountType = GLGlobalVariables.GLAccountHeader;
            tempEntry.accountName = groupName;
            tempEntry.col1AccountAmountStr = string.Empty;
            tempEntry.col2AccountAmountStr = string.Empty;
            tempEntry.col3AccountAmountStr = string.Empty;
            return tempEntry;
        }

        // Used at opening time of the form
        private ReportBSComparativeTable setTitle(string titleName)
        {
            ReportBSComparativeTable tempEntry = new ReportBSComparativeTable();

            tempEntry.accountName = "   " + titleName;
            tempEntry.accountType = GLGlobalVariables.GLStatement;
            tempEntry.col1AccountAmountStr = string.Empty;
            tempEntry.col2AccountAmountStr = string.Empty;
            tempEntry.col3AccountAmountStr = string.Empty;
            return tempEntry;
        }

        // Used at printing time only of the Supporting report schedule.
        // method call at printing time
        private List<ReportBSComparativeTable> setDataSupportingScheduleForCurrentGroup(ReportOptions options, int sign)
        {
            // Get all the GL entries from Database
            var glEntries = getEntriesFromDB(options);

            var coaRange = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            List<ReportBSComparativeTable> currentGLEntries = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> accountEntries = new List<ReportBSComparativeTable>();

            ReportBSComparativeTable tempEntry = null;

            var subHeaders = coaRange.FindAll(i => i.accountConsolidateThru != 0);
            // Inside the loop, j is reassigned by setNextIndex so that sub-headers falling inside
            // a range already listed are skipped.
            for (int j = 0; j < subHeaders.Count(); ++j)
            {
                var start = subHeaders[j].accountNumber;
                var end = subHeaders[j].accountConsolidateThru;

                var subEntries = coaRange.FindAll(i => i.accountNumber >= start && i.accountNumber <= end);

                foreach (var coa in subEntries)
                {
                    tempEntry = new ReportBSComparativeTable()
                    {
                        accountName = "   " + coa.accountName,
                        col1AccountTotal = (decimal)sign * glEntries.FindAll(i => i.accountNumber == coa.accountNumber).Sum(i => i.debitAmount + i.creditAmount)
                    };

                    // The opening balance is signed the same way as the entries, so the row total
                    // equals sign times (entries + opening balance).
                    tempEntry.col1AccountTotal = tempEntry.col1AccountTotal + ((decimal)sign * getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept));
                    tempEntry.col1AccountTotalStr = (glSetup.useSpecialSymbols) ? tempEntry.col1AccountTotal.ToString("#,##0.00;(#,##0.00)") : tempEntry.col1AccountTotal.ToString("#,##0.00"); ;
                    accountEntries.Add(tempEntry);
                }

                j = setNextIndex(subHeaders, end);

                // These values are required for calculation for the subtotal as well as the blank line
                accountEntries[0].accountName = accountEntries[0].accountName.TrimStart();
                accountEntries[0].accountType = GLGlobalVariables.GLStatement;

                if (accountEntries[0].col1AccountTotal == 0)
                    accountEntries[0].col1AccountTotalStr = string.Empty;

                // Remove all entries with 0.00 for the subtotals.
                accountEntries.RemoveAll(i => i.col1AccountTotal == 0 && i.accountType != GLGlobalVariables.GLStatement);

                // This is simulating a blank line
                var tempBlank = new ReportBSComparativeTable()
                {
                    col1AccountTotalStr = string.Empty
                };

                accountEntries.Add(tempBlank);

                // Add subtotals for the subheader group
                ReportBSComparativeTable subTotal = new ReportBSComparativeTable()
                {
                    accountName = "   TOTAL " + accountEntries[0].accountName,
                    col1AccountTotalStr = (glSetup.useSpecialSymbols) ? accountEntries.Sum(i => i.col1AccountTotal).ToString("#,##0.00;(#,##0.00)") : accountEntries.Sum(i => i.col1AccountTotal).ToString("#,##0.00")
                };

                accountEntries.Add(subTotal);

                // Add a blank line
                var tempBlank1 = new ReportBSComparativeTable();
                accountEntries.Add(tempBlank1);

                currentGLEntries.AddRange(accountEntries);
                // accountEntries is cleared and reused for the next range. AddRange has already
                // copied the row references into currentGLEntries, so clearing does not remove
                // them there.
                accountEntries.Clear();
            }

            return currentGLEntries;
        }

        /// <summary>
        /// Returns the index the caller's ++j should advance from, so that the next sub-header
        /// examined comes after accountConsolidateThru. An exact match returns that index.
        /// Otherwise it returns the index just before the first account number above the range. If
        /// no account is above the range, it returns Count, which ends the loop.
        /// </summary>
        private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            int index = 0;

            var i = accounts.FindIndex(f => f.accountNumber == accountConsolidateThru);
            if (i == -1)
            {
                float accountNumber = 0;
                // Since it cannot find account consolidate thru, try to find the next acctNumber with a close amount (greater)
                foreach (ChartOfAccountsTable coa in accounts)
                {
                    if (accountConsolidateThru < coa.accountNumber)
                    {
                        accountNumber = coa.accountNumber;
                        break;
                    }
                }

                i = accounts.FindIndex(f => f.accountNumber == accountNumber);

                // If still can't find the next, reset the loop and start again. Should return the index
                if (i == -1)
                {
                    index = accounts.Count();
                }
                else
                {
                    index = i - 1;
                }
            }
            else
            {
                index = i;
            }

            return index;
        }

        // method call at printing time
        private List<ReportBSComparativeTable> buildDataForBSComparativeSupportingScheduleReport(ReportOptions options)
        {
            ReportBSComparativeTable tempBlank = new ReportBSComparativeTable();
            List<ReportBSComparativeTable> allTheEntries = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> currentGroup = new List<ReportBSComparativeTable>();
            // Asset I
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;
            var results = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (results.Count > 0)
            {
                currentGroup.AddRange(results);
                currentGroup.Add(tempBlank);
            }

            // Asset II
            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;
            var results2 = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (results2.Count > 0)
            {
                currentGroup.AddRange(results2);
                currentGroup.Add(tempBlank);
            }

            // Asset III
            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;
            var results3 = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (results3.Count > 0)
            {
                currentGroup.AddRange(results3);
                currentGroup.Add(tempBlank);
            }

            // Liabilities IV
            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;
            // Liability and equity groups use sign -1, so their usual balances print as positive
            // figures.
            var results4 = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (results4.Count > 0)
            {
                currentGroup.AddRange(results4);
                currentGroup.Add(tempBlank);
            }

            // Liabilities V
            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;
            var results5 = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (results5.Count > 0)
            {
                currentGroup.AddRange(results5);
                currentGroup.Add(tempBlank);
            }

            // Capital/Equity
            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;
            var results6 = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (results6.Count > 0)
            {
                currentGroup.AddRange(results6);
                currentGroup.Add(tempBlank);
            }

            allTheEntries.AddRange(currentGroup);

            // Department filter
            MainDepartmentsTable dept = null;
            // idDept 0 and -1 both leave the department label empty. Only a single chosen
            // department prints its name and ID.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    dept = depts.Find(i => i.id == options.idDept);
            }

            string deptRange = string.Empty;
            if (dept != null)
                deptRange = dept.departmentName + " - Dept ID: " + dept.departmentID + ". ";

            // The report always gets at least one row, so the header and footer fields still have
            // a record to print from when no group has data.
            if (allTheEntries.Count == 0)
                allTheEntries.Add(new ReportBSComparativeTable());

            bool numericSortVendors = glSetup.numericSortVendors;
            for (int i = 0; i < allTheEntries.Count; ++i)
            {
                allTheEntries[i].deptStr = deptRange;
                allTheEntries[i].asOfDate = options.endDate.Value.ToShortDateString();
                allTheEntries[i].businessName = GetCompanyName();
                allTheEntries[i].preparedBy = glSetup.preparedBy;
                allTheEntries[i].closingStatement = glSetup.closingStatement;
                // showPageCount is driven by the numericSortVendors setting.
                allTheEntries[i].showPageCount = numericSortVendors;
            }

            // This duplication is due not be able to read the list correctly from dataset in C1 Report -- 
            List<ReportBSComparativeTable> allTheEntriesTemp = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable tempAllEntries = null;
            for (int i = 0; i < allTheEntries.Count; ++i)
            {
                tempAllEntries = new ReportBSComparativeTable()
                {
                    accountName = allTheEntries[i].accountName,
                    asOfDate = allTheEntries[i].asOfDate,
                    accountType = allTheEntries[i].accountType,
                    businessName = allTheEntries[i].businessName,
                    closingStatement = allTheEntries[i].closingStatement,
                    col1AccountTotalStr = allTheEntries[i].col1AccountTotalStr,
                    consolidateThru = allTheEntries[i].consolidateThru,
                    deptStr = allTheEntries[i].deptStr,
                    pageOptions = allTheEntries[i].pageOptions,
                    preparedBy = allTheEntries[i].preparedBy,
                    showPageCount = allTheEntries[i].showPageCount
                };

                allTheEntriesTemp.Add(tempAllEntries);
            }

            return allTheEntriesTemp;
        }

        // Used at opening time of the form
        private List<ReportBSComparativeTable> IncludeSubHeaderEntries(List<ReportBSComparativeTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                foreach (GLGroupChartOfAccountsTable subHeader in subHeadersFound)
                {
                    // Need to add the subheaders to the list. Each one is given a code for Sorting purposes only
                    ReportBSComparativeTable holdHeader = new ReportBSComparativeTable();
                    holdHeader.accountNumber = subHeader.headerAccount; // Assigning a code to keep it sorting by accountNumber
                    holdHeader.accountName = subHeader.headerName;
                    holdHeader.accountType = GLGlobalVariables.headerGroup;
                    currentGLEntries.Add(holdHeader);
                }

                foreach (GLGroupChartOfAccountsTable subHeader in subHeadersFound)
                {
                    // Need to add the subheaders to the list. Each one is given a code for Sorting purposes only
                    ReportBSComparativeTable holdHeader = new ReportBSComparativeTable();
                    holdHeader.accountNumber = subHeader.totalAccount; // Assigning a code to keep it sorting by accountNumber
                    holdHeader.accountName = subHeader.totalName;
                    holdHeader.accountType = GLGlobalVariables.totalGroup;
                    currentGLEntries.Add(holdHeader);
                }

                // Sort by accountNumber
                currentGLEntries = currentGLEntries.OrderBy(i => i.accountNumber).ToList();
            }

            return currentGLEntries;
        }

        // Used at opening time of the form
        private List<ReportBSComparativeTable> SetSubHeadersGroupEntries(List<ReportBSComparativeTable> accountEntries)
        {
            List<ReportBSComparativeTable> tempList = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> tempAccountList = new List<ReportBSComparativeTable>();

            ReportBSComparativeTable tempEntry = null;
            ReportBSComparativeTable blankLine1 = new ReportBSComparativeTable();
            blankLine1.accountType = GLGlobalVariables.blankLine;

            ReportBSComparativeTable tempSubTotal = new ReportBSComparativeTable()
            {
                col1AccountAmountStr = "__________",
                col2AccountAmountStr = "__________",
                col3AccountAmountStr = "__________",
                accountType = GLGlobalVariables.subTotal
            };

            // This doesn't find any value in the DB. The value doesn't have to be zero.
            for (int i = 0; i < accountEntries.Count; ++i)
            {
                if (accountEntries[i].accountType == GLGlobalVariables.headerGroup)
                {
                    var rangeSubHeaderAccount = subHeaders.Find(x => x.headerAccount == accountEntries[i].accountNumber);
                    // The bounds are exclusive, so the marker rows themselves are not counted
                    // among the sub-group's accounts.
                    tempAccountList = accountEntries.FindAll(x => x.accountNumber > rangeSubHeaderAccount.headerAccount && x.accountNumber < rangeSubHeaderAccount.totalAccount);

                    tempEntry = new ReportBSComparativeTable()
                    {
                        accountName = "   " + rangeSubHeaderAccount.headerName,
                        accountType = GLGlobalVariables.GLAccountHeader
                    };

                    tempList.Add(tempEntry);

                    tempList.AddRange(tempAccountList);

                    // The same underline and blank-line objects are added for every sub-group, so
                    // a change to one of them shows up at every place it appears.
                    tempList.Add(tempSubTotal);

                    ReportBSComparativeTable tempEntryTotal = new ReportBSComparativeTable()
                    {
                        accountName = "   " + rangeSubHeaderAccount.totalName,
                        accountType = GLGlobalVariables.subTotal,
                        col1AccountAmountStr = formatAmount(tempAccountList.Sum(x => x.col1AccountAmount)),
                        col2AccountAmountStr = formatAmount(tempAccountList.Sum(x => x.col2AccountAmount)),
                        col3AccountAmountStr = formatAmount(tempAccountList.Sum(x => x.col3AccountAmount))
                    };

                    tempList.Add(tempEntryTotal);

                    tempList.Add(blankLine1);

                    // jump the number of the entries read, + the other - subheader, the subtotal, adding + 1 for the additional index that was read.
                    i = i + tempAccountList.Count + 1;
                }
                else
                {
                    tempEntry = new ReportBSComparativeTable()
                    {
                        accountName = "   " + accountEntries[i].accountName,
                        accountNumber = accountEntries[i].accountNumber,
                        accountType = accountEntries[i].accountType,
                        col1AccountAmount = accountEntries[i].col1AccountAmount,
                        col1AccountAmountStr = accountEntries[i].col1AccountAmountStr,
                        col2AccountAmount = accountEntries[i].col2AccountAmount,
                        col2AccountAmountStr = accountEntries[i].col2AccountAmountStr,
                        col3AccountAmount = accountEntries[i].col3AccountAmount,
                        col3AccountAmountStr = accountEntries[i].col3AccountAmountStr
                    };

                    tempList.Add(tempEntry);
                }

            }

            return tempList;
        }

        // Used at opening time of the form
        // method call at printing time
        private List<ReportBSComparativeTable> buildDataForBSComparativeReport(ReportOptions options)
        {
            List<ReportBSComparativeTable> finalList = new List<ReportBSComparativeTable>();
            List<ReportBSComparativeTable> supportingList = new List<ReportBSComparativeTable>();

            // setCurrentGroup moves endDate back by one or two years. originalDate is kept so each
            // group, and the final reset, starts again from the date the user chose.
            System.DateTime originalDate = options.endDate.Value;

            // The report lists sections in a fixed order: the assets title, the three asset
            // groups, the assets total, the liabilities title, the two liability groups, equity
            // with net profit or loss, and finally the combined total.
            supportingList.Add(setTitle(glSetup.reportHeader1));

            // Assets I
            options.signChange = 1;
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;
            currentAssets = setCurrentGroup(options);

            // Consolidate all the accounts
            currentAssets = getConsolidateAccounts(currentAssets);

            // Removing all COA with none data. Not only setCurrentGroup is using COA. Return only COA with entries.
            // Removed "&& i.accountType != GLGlobalVariables.GLaccount" as we do not need to report them.
            currentAssets.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (currentAssets.Count != 0)
            {
                var subHeadersFound = subHeaders.FindAll(i => i.id == 1);
                if (subHeadersFound.Count > 0)
                {
                    currentAssets = IncludeSubHeaderEntries(currentAssets, subHeadersFound);
                    currentAssets = SetSubHeadersGroupEntries(currentAssets);
                }

                // The order matters. The blank line and group name go in first, then the
                // underline, then the computed total appended after the underline. Those extra
                // rows have zero amounts, so they do not change the total.
                currentAssets.Insert(0, blankLine());
                currentAssets.Insert(1, setAccountGroupName(gcoas[0].headerName));
                currentAssets.Add(subTotalLine());
                currentAssets = calculateGroupTotals(currentAssets);
                currentAssets = formatGroupForDisplaying(currentAssets, gcoas[0].headerName);
                supportingList.AddRange(currentAssets);
            }

            // Assets II
            options.signChange = 1; // Resetting endDate date as the last original one.
            options.endDate = originalDate;
            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;
            fixedAssets = setCurrentGroup(options);

            // Consolidate all the accounts
            fixedAssets = getConsolidateAccounts(fixedAssets);

            // Removing all COA with none data. Not only setCurrentGroup is using COA. Return only COA with entries.
            // Removed "&& i.accountType != GLGlobalVariables.GLaccount" as we do not need to report them.
            fixedAssets.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (fixedAssets.Count != 0)
            {
                var subHeadersFound = subHeaders.FindAll(i => i.id == 2);
                if (subHeadersFound.Count > 0)
                {
                    fixedAssets = IncludeSubHeaderEntries(fixedAssets, subHeadersFound);
                    fixedAssets = SetSubHeadersGroupEntries(fixedAssets);
                }

                fixedAssets.Insert(0, blankLine());
                fixedAssets.Insert(1, setAccountGroupName(gcoas[1].headerName));
                fixedAssets.Add(subTotalLine());
                fixedAssets = calculateGroupTotals(fixedAssets);
                fixedAssets = formatGroupForDisplaying(fixedAssets, gcoas[1].headerName);
                supportingList.AddRange(fixedAssets);
            }

            // Assets III
            options.signChange = 1; // Resetting endDate date as the last original one.
            options.endDate = originalDate;
            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;
            otherAssets = setCurrentGroup(options);

            // Consolidate all the accounts
            otherAssets = getConsolidateAccounts(otherAssets);

            // Removing all COA with none data. Not only setCurrentGroup is using COA. Return only COA with entries.
            // Removed "&& i.accountType != GLGlobalVariables.GLaccount" as we do not need to report them.
            otherAssets.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (otherAssets.Count != 0)
            {
                var subHeadersFound = subHeaders.FindAll(i => i.id == 3);
                if (subHeadersFound.Count > 0)
                {
                    otherAssets = IncludeSubHeaderEntries(otherAssets, subHeadersFound);
                    otherAssets = SetSubHeadersGroupEntries(otherAssets);
                }

                otherAssets.Insert(0, blankLine());
                otherAssets.Insert(1, setAccountGroupName(gcoas[2].headerName));
                otherAssets.Add(subTotalLine());
                otherAssets = calculateGroupTotals(otherAssets);
                otherAssets = formatGroupForDisplaying(otherAssets, gcoas[2].headerName);
                supportingList.AddRange(otherAssets);
            }

            // Adding a Total line to the group Assets.
            supportingList.Add(subTotalLine());
            supportingList.Add(blankLine());

            // Printing the total for Assets.
            supportingList.Add(setUpTotals(supportingList, glSetup.reportHeader2));
            ReportBSComparativeTable tempBlank1 = new ReportBSComparativeTable()
            {
                col1AccountAmountStr = "__________",
                col2AccountAmountStr = "__________",
                col3AccountAmountStr = "__________"
            };
            supportingList.Add(tempBlank1);

            finalList.AddRange(supportingList);
            finalList.Add(blankLine());
            finalList.Add(blankLine());
            // supportingList is cleared so that the liabilities and equity total does not include
            // the asset group totals.
            supportingList.Clear();
            supportingList.Add(setTitle(glSetup.reportHeader3));
            supportingList.Add(blankLine());

            // Liabilities IV
            options.signChange = -1;
            options.endDate = originalDate;
            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;
            currentLiabilities = setCurrentGroup(options);

            // Consolidate all the accounts
            currentLiabilities = getConsolidateAccounts(currentLiabilities);

            // Removing all COA with none data. Not only setCurrentGroup is using COA. Return only COA with entries.
            // Removed "&& i.accountType != GLGlobalVariables.GLaccount" as we do not need to report them.
            currentLiabilities.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (currentLiabilities.Count != 0)
            {
                var subHeadersFound = subHeaders.FindAll(i => i.id == 4);
                if (subHeadersFound.Count > 0)
                {
                    currentLiabilities = IncludeSubHeaderEntries(currentLiabilities, subHeadersFound);
                    currentLiabilities = SetSubHeadersGroupEntries(currentLiabilities);
                }

                currentLiabilities.Insert(0, blankLine());
                currentLiabilities.Insert(1, setAccountGroupName(gcoas[3].headerName));
                currentLiabilities.Add(subTotalLine());
                currentLiabilities = calculateGroupTotals(currentLiabilities);
                currentLiabilities = formatGroupForDisplaying(currentLiabilities, gcoas[3].headerName);
                currentLiabilities.Add(subTotalLine());
                supportingList.AddRange(currentLiabilities);
            }

            // Liabilities V
            options.signChange = -1;
            options.endDate = originalDate;
            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;
            longTermLiabilities = setCurrentGroup(options);

            // Consolidate all the accounts
            longTermLiabilities = getConsolidateAccounts(longTermLiabilities);

            // Removing all COA with none data. Not only setCurrentGroup is using COA. Return only COA with entries.
            // Removed "&& i.accountType != GLGlobalVariables.GLaccount" as we do not need to report them.
            longTermLiabilities.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (longTermLiabilities.Count != 0)
            {
                var subHeadersFound = subHeaders.FindAll(i => i.id == 5);
                if (subHeadersFound.Count > 0)
                {
                    longTermLiabilities = IncludeSubHeaderEntries(longTermLiabilities, subHeadersFound);
                    longTermLiabilities = SetSubHeadersGroupEntries(longTermLiabilities);
                }

                longTermLiabilities.Insert(0, blankLine());
                longTermLiabilities.Insert(1, setAccountGroupName(gcoas[4].headerName));
                longTermLiabilities.Add(subTotalLine());
                longTermLiabilities = calculateGroupTotals(longTermLiabilities);
                longTermLiabilities = formatGroupForDisplaying(longTermLiabilities, gcoas[4].headerName);
                longTermLiabilities.Add(subTotalLine());

                supportingList.AddRange(longTermLiabilities);
            }

            // Adding Capital or Equity
            options.signChange = -1;
            options.endDate = originalDate;
            // Turned on only for the equity group, so setCurrentGroup creates the net profit or
            // loss row here. It is turned off again at the end of this section.
            includeNetProfitOrLoss = true;
            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;
            capitalOrEquity = setCurrentGroup(options);

            // Consolidate all the accounts
            capitalOrEquity = getConsolidateAccounts(capitalOrEquity);

            // Removing all COA with none data. Not only setCurrentGroup is using COA. Return only COA with entries.
            // Removed "&& i.accountType != GLGlobalVariables.GLaccount" as we do not need to report them.
            capitalOrEquity.RemoveAll(i => i.col1AccountAmount == 0 && i.col2AccountAmount == 0 && i.col3AccountAmount == 0);

            if (capitalOrEquity.Count != 0)
            {
                // The net profit or loss row is added before calculateGroupTotals, so it is part
                // of the equity total.
                if (netProfitOrLoss != null)
                {
                    netProfitOrLoss.accountType = GLGlobalVariables.GLComment;
                    capitalOrEquity.Add(netProfitOrLoss);
                }

                var subHeadersFound = subHeaders.FindAll(i => i.id == 6);
                if (subHeadersFound.Count > 0)
                {
                    capitalOrEquity = IncludeSubHeaderEntries(capitalOrEquity, subHeadersFound);
                    capitalOrEquity = SetSubHeadersGroupEntries(capitalOrEquity);
                }

                capitalOrEquity.Insert(0, blankLine());
                capitalOrEquity.Insert(1, setAccountGroupName(gcoas[5].headerName));
                capitalOrEquity.Add(subTotalLine());
                capitalOrEquity = calculateGroupTotals(capitalOrEquity);
                capitalOrEquity = formatGroupForDisplaying(capitalOrEquity, gcoas[5].headerName);
                capitalOrEquity.Add(subTotalLine());
                supportingList.AddRange(capitalOrEquity);
            }
            else
            {
                // With no equity balances, the section still prints a heading and the net profit
                // or loss line, so the combined total still includes the period's result.
                if (netProfitOrLoss != null)
                {
                    netProfitOrLoss.accountType = GLGlobalVariables.GLaccountHeader;
                    capitalOrEquity.Add(netProfitOrLoss);
                }

                var subHeadersFound = subHeaders.FindAll(i => i.id == 6);
                if (subHeadersFound.Count > 0)
                {
                    capitalOrEquity = IncludeSubHeaderEntries(capitalOrEquity, subHeadersFound);
                    capitalOrEquity = SetSubHeadersGroupEntries(capitalOrEquity);
                }

                capitalOrEquity.Insert(0, blankLine());
                capitalOrEquity.Insert(1, setAccountGroupName(gcoas[5].headerName));
                capitalOrEquity.Add(subTotalLine());
                capitalOrEquity = calculateGroupTotals(capitalOrEquity);
                capitalOrEquity = formatGroupForDisplaying(capitalOrEquity, gcoas[5].headerName);
                capitalOrEquity.Add(subTotalLine());
                supportingList.AddRange(capitalOrEquity);
            }

            supportingList.Add(blankLine());
            includeNetProfitOrLoss = false;

            // Total Liabilities and Equity
            supportingList.Add(setUpTotals(supportingList, glSetup.reportHeader4));
            supportingList.Add(tempBlank1);

            // Adding the entire list to the datasource
            finalList.AddRange(supportingList);

            // Department section
            MainDepartmentsTable dept = null;
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    dept = depts.Find(i => i.id == options.idDept);
            }

            string deptRange = string.Empty;
            if (dept != null)
                deptRange = dept.departmentName + " - Dept ID: " + dept.departmentID + ". ";

            string reportName = GLGlobalVariables.balanceSheetComparative;
            string prepareBy = glSetup.preparedBy;
            string closingStatement = glSetup.closingStatement;
            // This is a timestamp taken at report build time. It is replaced only when custom
            // report info arrives with changedValues set.
            string dateTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues)
                {
                    reportName = customerReportInfo.reportName;
                    prepareBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateTime = customerReportInfo.dateAndTime;
                }
            }


            bool numericSortVendors = glSetup.numericSortVendors;
            for (int index = 0; index < finalList.Count; ++index)
            {
                finalList[index].deptStr = deptRange;
                finalList[index].col1DateHeaderStr = col1DateHeaderStr;
                finalList[index].col2DateHeaderStr = col2DateHeaderStr;
                finalList[index].col3DateHeaderStr = col3DateHeaderStr;
                finalList[index].businessName = GetCompanyName();
                finalList[index].reportName = reportName;
                finalList[index].preparedBy = prepareBy;
                finalList[index].closingStatement = closingStatement;
                finalList[index].dateAndTime = dateTime;
                finalList[index].showPageCount = numericSortVendors;
            }

            // options is shared with the caller, which may build the report again per department.
            // startDate is reset to the start of the calendar year of the original end date.
            options.endDate = originalDate;
            options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);

            // This duplication is due not be able to read the list correctly from dataset in C1 Report -- 
            List<ReportBSComparativeTable> rep = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable re = null;
            for (int index = 0; index < finalList.Count; ++index)
            {
                re = new ReportBSComparativeTable()
                {
                    col1DateHeaderStr = finalList[index].col1DateHeaderStr,
                    col2DateHeaderStr = finalList[index].col2DateHeaderStr,
                    col3DateHeaderStr = finalList[index].col3DateHeaderStr,
                    accountName = finalList[index].accountName,
                    accountType = finalList[index].accountType,
                    asOfDate = finalList[index].asOfDate,
                    businessName = finalList[index].businessName,
                    col1AccountAmountStr = finalList[index].col1AccountAmountStr,
                    col2AccountAmountStr = finalList[index].col2AccountAmountStr,
                    col3AccountAmountStr = finalList[index].col3AccountAmountStr,
                    consolidateThru = finalList[index].consolidateThru,
                    deptStr = finalList[index].deptStr,
                    pageOptions = finalList[index].pageOptions,
                    reportName = finalList[index].reportName,
                    preparedBy = finalList[index].preparedBy,
                    closingStatement = finalList[index].closingStatement,
                    dateAndTime = finalList[index].dateAndTime,
                    showPageCount = finalList[index].showPageCount,
                };

                rep.Add(re);
            }

            return rep;
        }

        // Used at opening time of the form
        /// <summary>
        /// retrieving the Main Company Business Information Table from the GLController.cs class.
        /// </summary>
        /// <returns>a string, representing the user's name and Business ID entered at main settings.</returns>
        private string getCompanyName()
        {
            if (mainBusinessInfoEntry != null)
                return mainBusinessInfoEntry.businessName + ". BusinessID: " + mainBusinessInfoEntry.businessID + ".";
            else
                return string.Empty;
        }

        /// <summary>
        /// retrieving the Main Company Business Information Table from the GLController.cs class.
        /// </summary>
        /// <returns>a string, representing the user's business name entered at main settings.</returns>
        private string GetCompanyName()
        {
            if (mainBusinessInfoEntry != null)
                return mainBusinessInfoEntry.businessName;
            else
                return string.Empty;
        }

        // Used at opening time of the form, 
        // Setting sub totals to BS
        /// <summary>
        /// This method setUpTotals() will calculate/update the total amount to display in the UEBS or
        /// BSComparative reports.
        /// 
        /// Calculations will update the following attributes:
        /// 
        /// col1AccountAmount
        /// col2AccountAmount
        /// col3AccountAmount
        /// accountName to totalName, which is passed from glSetupTable.(See: Glsetup Table)
        /// </summary>
        /// <param name="accounts"></param>
        /// <param name="totalName"></param>
        /// <returns></returns>
        private ReportBSComparativeTable setUpTotals(List<ReportBSComparativeTable> accounts, string totalName)
        {
            ReportBSComparativeTable tempTotal = new ReportBSComparativeTable();
            tempTotal.accountType = GLGlobalVariables.subTotal;
            tempTotal.accountName = "   " + totalName;
            // Only subTotal rows are counted. These are the group totals appended by
            // calculateGroupTotals, plus underline rows, which have zero amounts. For example,
            // group totals of 5,000.00, 2,000.00 and 300.00 give 7,300.00.
            foreach (ReportBSComparativeTable e in accounts)
            {
                // Just adding the subTotal accountType, as we read them in the C1 report.
                if (e.accountType == GLGlobalVariables.subTotal)
                {
                    tempTotal.col1AccountAmount = tempTotal.col1AccountAmount + e.col1AccountAmount;
                    tempTotal.col2AccountAmount = tempTotal.col2AccountAmount + e.col2AccountAmount;
                    tempTotal.col3AccountAmount = tempTotal.col3AccountAmount + e.col3AccountAmount;
                }
            }

            tempTotal.col1AccountAmountStr = formatAmount(tempTotal.col1AccountAmount);
            tempTotal.col2AccountAmountStr = formatAmount(tempTotal.col2AccountAmount);
            tempTotal.col3AccountAmountStr = formatAmount(tempTotal.col3AccountAmount);

            return tempTotal;
        }

        /// <summary>
        /// The method formatGroupForDisplaying() sets the display strings of the amounts of a group and
        /// the names of its total and net profit or loss lines.
        /// </summary>
        /// <param name="accounts"></param>
        /// <param name="groupName"></param>
        /// <returns></returns>
        private List<ReportBSComparativeTable> formatGroupForDisplaying(List<ReportBSComparativeTable> accounts, string groupName)
        {
            // Specific section to deal with a few balance sheet parameters
            foreach (ReportBSComparativeTable e in accounts)
            {
                // Blank lines keep their empty strings. Header-group markers keep their amount
                // strings unless they are cleared below.
                if (e.accountType != GLGlobalVariables.blankLine)
                {
                    if (e.accountType != GLGlobalVariables.headerGroup && e.col1AccountAmountStr != "__________")
                    {
                        e.col1AccountAmountStr = formatAmount(e.col1AccountAmount);
                        e.col2AccountAmountStr = formatAmount(e.col2AccountAmount);
                        e.col3AccountAmountStr = formatAmount(e.col3AccountAmount);
                    }

                    // Underline rows typed subTotal keep their rule, and headings never
                    // print amounts.
                    if (e.accountType == GLGlobalVariables.subTotal && e.col1AccountAmountStr == "__________")
                    {
                        e.col1AccountAmountStr = "__________";
                        e.col2AccountAmountStr = "__________";
                        e.col3AccountAmountStr = "__________";
                    }
                    else if (e.accountType == GLGlobalVariables.GLAccountHeader)
                    {
                        e.col1AccountAmountStr = string.Empty;
                        e.col2AccountAmountStr = string.Empty;
                        e.col3AccountAmountStr = string.Empty;
                    }
                    else if (e.accountType == GLGlobalVariables.headerGroup)
                    {
                        e.col1AccountAmountStr = string.Empty;
                        e.col2AccountAmountStr = string.Empty;
                        e.col3AccountAmountStr = string.Empty;
                    }
                    else if (e.accountType == GLGlobalVariables.totalGroup)
                    {
                        // Total-group marker rows are relabelled with the name of the group they
                        // belong to.
                        e.accountName = "   " + groupName;
                    }
                    else if (e.accountType == GLGlobalVariables.GLComment)
                    {
                        // The net profit or loss row takes its label from the GL setup, so it has
                        // no name of its own until this step.
                        e.accountName = "   " + glSetup.BSNetProfitOrLoss;
                    }

                }
            }

            return accounts;
        }

        /// <summary>
        /// Zero prints as "-". With special symbols on, negatives print in parentheses: -1234.5
        /// becomes "(1,234.50)"; otherwise it becomes "-1,234.50".
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (amount == 0)
                return "-";

            if (glSetup.useSpecialSymbols)
                return amount.ToString("#,##0.00;(#,##0.00)");
            else
                return amount.ToString("#,##0.00");
        }


        /// <summary>
        /// The method blankLine()
        /// 
        /// This will use a specific amountType=GLGlobalVariables.blankLine, in the C1Report to produce the entry
        /// in a blank line.
        /// </summary>
        /// <returns></returns>
        private ReportBSComparativeTable blankLine()
        {
            ReportBSComparativeTable tempBlank1 = new ReportBSComparativeTable()
            {
                accountType = GLGlobalVariables.blankLine,
                col1AccountAmountStr = string.Empty,
                col2AccountAmountStr = string.Empty,
                col3AccountAmountStr = string.Empty
            };

            return tempBlank1;
        }

        /// <summary>
        /// The method subTotalLine()
        /// 
        /// This will use a specific amountType=GLGlobalVariables.subTotal, in the C1Report to produce the entry
        /// in a subTotal amount per column. Column 1 is the current actual year, Column 2 is the year before that,
        /// and finally the column 3 would be the difference between column 2 and column 1.
        /// </summary>
        /// <returns></returns>
        private ReportBSComparativeTable subTotalLine()
        {
            ReportBSComparativeTable tempSubTotal = new ReportBSComparativeTable()
            {
                accountType = GLGlobalVariables.subTotal,
                col1AccountAmountStr = "__________",
                col2AccountAmountStr = "__________",
                col3AccountAmountStr = "__________"
            };

            return tempSubTotal;
        }

        // Used at opening time of the form, 
        // Setting sub totals to BS
        /// <summary>
        /// This method calculateGroupTotals() will use the numeric values of the List to produce
        /// the sum per column. This method at the same time will add the value of the sum to the
        /// current list. 
        ///  
        /// This will be used at the bottom of each group. For example at Acct Receivable, this will
        /// be used at the bottom of Current Assets, or the Fix Assets, and so on.
        /// </summary>
        /// <param name="accounts"></param>
        /// <returns>the same list of ReportBSComparativeTable with the total entry added</returns>
        private List<ReportBSComparativeTable> calculateGroupTotals(List<ReportBSComparativeTable> accounts)
        {
            ReportBSComparativeTable tempTotal = new ReportBSComparativeTable();
            tempTotal.accountType = GLGlobalVariables.subTotal;

            // Every row in the list is summed, including headings and earlier underline rows,
            // which have zero amounts. Any row carrying an amount that should not count must be
            // kept out of the list before this call.
            decimal col1 = accounts.Sum(i => i.col1AccountAmount);
            decimal col2 = accounts.Sum(i => i.col2AccountAmount);
            decimal col3 = accounts.Sum(i => i.col3AccountAmount);

            tempTotal.col1AccountAmount = col1;
            tempTotal.col2AccountAmount = col2;
            tempTotal.col3AccountAmount = col3;

            accounts.Add(tempTotal);

            return accounts;
        }

        // Used at opening time of the form
        /// <summary>
        /// This routine will consolidate accounts without printing thems. 
        /// </summary>
        /// <param name="accounts"></param>
        /// <param name="startAcctNum"></param>
        /// <param name="endAcctNum"></param>
        /// <returns></returns>
        private List<ReportBSComparativeTable> consolidateTheseAccounts(List<ReportBSComparativeTable> accounts, float startAcctNum, float endAcctNum)
        {
            // The range is inclusive at both ends, so the consolidating account's own amount is
            // part of the consolidated total.
            var removeThisEntries = accounts.FindAll(i => i.accountNumber >= startAcctNum && i.accountNumber <= endAcctNum);

            return removeThisEntries;
        }

        // Used at opening time of the form
        /// <summary>
        /// This method getConsolidateAccounts() will use the List based on the: ReportBSComparativeTable class.
        /// 
        /// What this function will do: look for the consolidateThru (See: glSetupTable) to verify if 
        /// there is value different than zero and consolidate all the account, one by one if necessary. 
        /// </summary>
        /// <param name="accounts"></param>
        /// <returns>returns a new List based on the same type: ReportBSComparativeTable</returns>
        private List<ReportBSComparativeTable> getConsolidateAccounts(List<ReportBSComparativeTable> accounts)
        {
            List<ReportBSComparativeTable> finalList = new List<ReportBSComparativeTable>();
            ReportBSComparativeTable tempEntry = null;

            for (int index = 0; index < accounts.Count; ++index)
            {
                tempEntry = new ReportBSComparativeTable();

                if (accounts[index].consolidateThru != 0)
                {
                    // We get here, meaning this account has an account range to be consolidate
                    var consolidateList = consolidateTheseAccounts(accounts, accounts[index].accountNumber, accounts[index].consolidateThru);

                    tempEntry.accountNumber = accounts[index].accountNumber;
                    tempEntry.accountName = accounts[index].accountName;
                    tempEntry.accountType = accounts[index].accountType;
                    tempEntry.idCOA = accounts[index].idCOA;

                    tempEntry.col1DateHeaderStr = accounts[index].col1DateHeaderStr;
                    tempEntry.col2DateHeaderStr = accounts[index].col2DateHeaderStr;
                    tempEntry.col3DateHeaderStr = accounts[index].col3DateHeaderStr;

                    tempEntry.col1AccountAmount = consolidateList.Sum(i => i.col1AccountAmount);
                    tempEntry.col2AccountAmount = consolidateList.Sum(i => i.col2AccountAmount);
                    tempEntry.col3AccountAmount = consolidateList.Sum(i => i.col3AccountAmount);

                    finalList.Add(tempEntry);
                    // This skips the rows just consolidated. The -1 allows for the loop's ++index,
                    // because the range includes the current row.
                    index = index + consolidateList.Count - 1;
                }
                else
                {
                    tempEntry.accountNumber = accounts[index].accountNumber;
                    tempEntry.accountName = accounts[index].accountName;
                    tempEntry.accountType = accounts[index].accountType;
                    tempEntry.col1AccountAmount = accounts[index].col1AccountAmount;
                    tempEntry.col2AccountAmount = accounts[index].col2AccountAmount;
                    tempEntry.col3AccountAmount = accounts[index].col3AccountAmount;
                    tempEntry.idCOA = accounts[index].idCOA;

                    tempEntry.col1DateHeaderStr = accounts[index].col1DateHeaderStr;
                    tempEntry.col2DateHeaderStr = accounts[index].col2DateHeaderStr;
                    tempEntry.col3DateHeaderStr = accounts[index].col3DateHeaderStr;


                    finalList.Add(tempEntry);
                }
            }

            return finalList;
        }

        // Removes the "All Departments" entry from the list of departments.
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "All Departments");

            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }


        // Assigning id to subheaders.
        private void SetGroupIdForSubheaders()
        {
            for (int index = 0; index < subHeaders.Count; ++index)
            {
                subHeaders[index].id = GetGroupId(subHeaders[index].headerAccount);
            }
        }

        // Handling Net Profit or Loss Account Group
        // This method should be used with caution.
        /// <summary>
        /// Assigning an id to a group, i.e: Cash, will get an id = 1 for sorting purposes .
        /// </summary>
        /// <param name="accountNum"></param>
        /// <returns></returns>
        private long GetGroupId(float accountNum)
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
        /// called at opening time of the form.
        /// This is a specific method that will deal with a new parameter in glSetup defaultIndx, which 
        /// is the BusinessYearEnd.
        /// 
        /// BusinessYearEnd says, what is the fiscal year End of the business.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("Please go to Parameters & Interest - GLSetup tab and define businessYearEnd. Thank you", "Empty Business Year End", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions glSetup = new frmGLSetupInformationAndOptions();
            glSetup.VisualStyle = VeltaTec.visualStyle;
            glSetup.ShowDialog();
        }

        /// <summary>
        /// This method compiles all the new Objects used by the balance sheet report. This provides the necessary attributes needed for the 
        /// in order to generate reports for user.
        /// </summary>
        /// <param name="options"></param>
        private void getRecordsForBSReport(ReportOptions options)
        {
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();
            subHeaders = gcoas.FindAll(i => i.subGroup == true);

            if (subHeaders.Count != 0)
            {
                // Get all the sub groups (Header, Total) and assign an id for sorting purposes.
                SetGroupIdForSubheaders();
            }

            glSetup = glc.populateGLSetup();

            // Verification.
            if (glSetup.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                // Call this again to pick up the new glSetup.businessYearEnd value after setting it, reading the record again.
                // If it is still empty, the handlers build no report.
                glSetup = glc.populateGLSetup();
            }

            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            mainBusinessInfoEntry = glc.populateMainBusinessInfo();

            // Set the start date for all the routines. It will pick the entries for the 3 years range if the system has been started from a 3 years ago.
            var tempOptions = new ReportOptions();

            tempOptions.startAccountNumber = gcoas[0].headerAccount;
            tempOptions.endAccountNumber = gcoas[5].totalAccount;
            // The entries are loaded once over a window wide enough for every column, and later
            // filtered by date per column. For example, with an end date of 2023-06-30, two
            // columns and a calendar year, the window starts 2022-01-01. With a third year and a
            // fiscal year it starts 2020-01-01.
            tempOptions.startDate = new DateTime(options.endDate.Value.Year, 1, 1);

            tempOptions.startDate = tempOptions.startDate.Value.AddYears(-1);
            if (include3rdYear)
                tempOptions.startDate = tempOptions.startDate.Value.AddYears(-1);

            // The fiscal year end of the business is not the calendar year end
            if (glSetup.businessYearEnd != GLGlobalVariables.calendarYear)
                tempOptions.startDate = tempOptions.startDate.Value.AddYears(-1);

            tempOptions.endDate = options.endDate;

            // For "all departments" (-1), the data goes to the *ALL fields. The caller then copies
            // them into the working fields and re-filters them per department. Every other id
            // fills the working fields directly.
            if (options.idDept == -1)
            {
                masterEntriesALL = glc.populateGLMaster();
                allDataEntriesALL = glc.populateBSComparativeEntries(tempOptions);
            }
            else
            {
                masterEntries = glc.populateGLMaster();
                allDataEntries = glc.populateBSComparativeEntries(tempOptions);
            }

            // This will be used only for the GL Entries, the filter 
            // that will use to be used since we need a wide range of numbers.
            // will be based on the gcoa[6].headerAccount to gcoa[11].totalAccount
            tempOptions.startAccountNumber = gcoas[6].headerAccount;
            tempOptions.endAccountNumber = gcoas[11].totalAccount;

            if (options.idDept == -1)
                allNetProfitOrLossEntriesALL = glc.populateBSComparativeEntries(tempOptions);
            else
                allNetProfitOrLossEntries = glc.populateBSComparativeEntries(tempOptions);


            // For a single department, both entry lists are narrowed to it once here, so later
            // filters see only that department.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                {
                    allDataEntries = allDataEntries.FindAll(i => i.idDept == options.idDept);
                    allNetProfitOrLossEntries = allNetProfitOrLossEntries.FindAll(i => i.idDept == options.idDept);
                }
            }

            // Checks if the consolidateThru is greater that accountNumber
            verifyChartOfAccounts();
        }


        /// <summary>
        /// This routine is used by the overloaded constructor to print the BS report.
        /// </summary>
        /// <param name="options"></param>
        private void bsComparativeReportHandlerOptionALL(ReportOptions options)
        {
            string reportFullName = string.Empty;
            string reportFile = string.Empty;
            string reportDescription = string.Empty;
            string[] s = null;

            // Only for this report, we need to know if the system has been used for 3 years from now to obtain certain values.
            // Must be called first.
            s = options.optionsChosen.Split(new char[] { '|' }, StringSplitOptions.None);
            var tempFullName = s.FirstOrDefault(i => i.Contains(GLGlobalVariables.balanceSheetComparativeFullName));
            if (tempFullName != null)
                include3rdYear = true;

            getRecordsForBSReport(options);
            if (glSetup.businessYearEnd == string.Empty)
                return;

            // Getting all the records for all the departments
            masterEntries = masterEntriesALL;
            allDataEntries = allDataEntriesALL;
            allNetProfitOrLossEntries = allNetProfitOrLossEntriesALL;

            foreach (string chosen in s)
            {
                if (chosen.Equals(GLGlobalVariables.balanceSheetComparativeFullName))
                {
                    reportFullName = GLGlobalVariables.balanceSheetComparative;
                    reportDescription = GLGlobalVariables.balanceSheetComparativeDescription;
                    reportFile = this.reportPath + reportDescription + GLGlobalVariables.glxmlFileExtension;

                    var supportingList = buildDataForBSComparativeReport(options);
                    // "lastItem" marks the last row of each block, whole-company or per
                    // department, for the report layout.
                    supportingList[supportingList.Count - 1].pageOptions = "lastItem"; // This is so that we won't print a blank line in the last line of the report. Not sure why it occurs.

                    foreach (var dept in depts)
                    {
                        options.idDept = dept.id;
                        // The opening balances, entries and net profit or loss entries are
                        // narrowed to this department from the full copies before each build. This
                        // way one department's data never leaks into the next.
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);

                        var allNetprofitOrLossDeptEntries = allNetProfitOrLossEntriesALL.FindAll(i => i.idDept == options.idDept);
                        var alldataDept = allDataEntriesALL.FindAll(i => i.idDept == options.idDept);

                        allNetProfitOrLossEntries = allNetprofitOrLossDeptEntries;
                        allDataEntries = alldataDept;

                        var buildDataForBSComparativeReportList = buildDataForBSComparativeReport(options);

                        buildDataForBSComparativeReportList[buildDataForBSComparativeReportList.Count - 1].pageOptions = "lastItem"; // This is so that we won't print a blank line in the last line of the report. Not sure why it occurs.

                        supportingList.AddRange(buildDataForBSComparativeReportList);
                    }

                    // The flag is cleared on the very last row only. Earlier block ends keep
                    // "lastItem".
                    supportingList[supportingList.Count - 1].pageOptions = ""; // Back to normal. Remove that "lastItem" from the system generation value.
                    createTheReport(reportFullName, reportFile, supportingList);
                }

                if (chosen.Equals(GLGlobalVariables.balanceSheetComparativeWithSupportingScheduleFullName))
                {
                    reportFullName = GLGlobalVariables.balanceSheetCompWithSuppSched;
                    reportDescription = GLGlobalVariables.balanceSheetCompWithSuppSchedDescription;
                    reportFile = this.reportPath + reportDescription + GLGlobalVariables.glxmlFileExtension;

                    var data = buildDataForBSComparativeSupportingScheduleReport(options);
                    data[data.Count - 1].pageOptions = "lastItem"; // This is so that we won't print a blank line in the last line of the report. Not sure why it occurs.

                    foreach (var dept in depts)
                    {
                        options.idDept = dept.id;

                        // This is done in an attemp to resolve the issue generating Chart of Accounts with value 0
                        getRecordsForBSReport(options);

                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);

                        var allNetprofitOrLossDeptEntries = allNetProfitOrLossEntries.FindAll(i => i.idDept == options.idDept);
                        var alldataDept = allDataEntriesALL.FindAll(i => i.idDept == options.idDept);

                        allNetProfitOrLossEntries = allNetprofitOrLossDeptEntries;
                        allDataEntries = alldataDept;

                        var buildDataForBSComparativeReportList = buildDataForBSComparativeSupportingScheduleReport(options);

                        buildDataForBSComparativeReportList[buildDataForBSComparativeReportList.Count - 1].pageOptions = "lastItem"; // This is so that we won't print a blank line in the last line of the report. Not sure why it occurs.

                        data.AddRange(buildDataForBSComparativeReportList);
                    }

                    data[data.Count - 1].pageOptions = ""; // Back to normal. Remove that "lastItem" from the system generation value.
                    createTheReport(reportFullName, reportFile, data);
                }

                if (chosen.Equals(GLGlobalVariables.glSetupFullName))
                {
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet(options.endDate.Value);
                }

                // The department is restored to "all" (-1) after each chosen option, so the next
                // option also starts from the whole company.
                options.idDept = -1;
            }
        }

        /// <summary>
        /// This routine is used by the overloaded constructor to print the BS report.
        /// </summary>
        /// <param name="options"></param>
        private void bsComparativeReportHandler(ReportOptions options)
        {
            string reportFullName = string.Empty;
            string reportFile = string.Empty;
            string reportDescription = string.Empty;

            var s = options.optionsChosen.Split(new char[] { '|' }, StringSplitOptions.None);

            // Only for this report, we need to know if the system has been used for 3 years from now to obtain certain values.
            // Must be called first.
            var tempFullName = s.FirstOrDefault(i => i.Contains(GLGlobalVariables.balanceSheetComparativeFullName));
            if (tempFullName != null)
                include3rdYear = true;

            getRecordsForBSReport(options);
            if (glSetup.businessYearEnd == string.Empty)
                return;

            foreach (string i in s)
            {
                if (i.Equals(GLGlobalVariables.balanceSheetComparativeFullName))
                {
                    reportFullName = GLGlobalVariables.balanceSheetComparative;
                    reportDescription = GLGlobalVariables.balanceSheetComparativeDescription;

                    reportFile = this.reportPath + reportDescription + GLGlobalVariables.glxmlFileExtension;

                    createTheReport(reportFullName, reportFile, buildDataForBSComparativeReport(options));
                }

                if (i.Equals(GLGlobalVariables.balanceSheetComparativeWithSupportingScheduleFullName))
                {
                    reportFullName = GLGlobalVariables.balanceSheetCompWithSuppSched;
                    reportDescription = GLGlobalVariables.balanceSheetCompWithSuppSchedDescription;

                    reportFile = this.reportPath + reportDescription + GLGlobalVariables.glxmlFileExtension;

                    createTheReport(reportFullName, reportFile, buildDataForBSComparativeSupportingScheduleReport(options));
                }

                if (i.Equals(GLGlobalVariables.glSetupFullName))
                {
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet(options.endDate.Value);
                }
            }
        }


        /// <summary>
        /// This routine is called by the overloaded constructors. It will call necessary routines to created the report
        /// upon creation of the form (frmReportBalanceSheetComparative.cs).
        /// </summary>
        /// <param name="options"></param>
        private void printTheReport(ReportOptions options) 
        {
            if (options.optionsChosen != string.Empty)
            {
                // This is da ALL Department section. 
                if (options.idDept == -1)
                {
                    bsComparativeReportHandlerOptionALL(options);
                }
                else
                {
                    bsComparativeReportHandler(options);
                }
            }
        }

        // Used at printing time only
        private void createTheReport(string reportName, string reportFileXml, List<ReportBSComparativeTable> dataForReports)
        {
            // A null list is skipped instead of opening an empty preview.
            if (dataForReports == null)
                return;

            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportBSComparativeTable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog ppv = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1Report report = new C1Report();
                // Load the report definition 
                report.Load(reportFileXml, reportName);

                // Set the data source of the report
                report.DataSource.Recordset = reportData;
                ppv.Document = report.Document;
                ppv.WindowState = FormWindowState.Maximized;
                ppv.ShowDialog();
            }
        }

        /// <summary>
        /// overridden dispose
        /// </summary>
        /// <param name="disposing"></param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Basic windows.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // frmReportBalanceSheetComparative
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(752, 244);
            this.Name = "frmReportBalanceSheetComparative";
            this.Text = "frmReportBalanceSheetComparative";
            this.ResumeLayout(false);
        }
    }
}
