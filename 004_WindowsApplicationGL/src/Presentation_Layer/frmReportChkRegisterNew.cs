/*
 * Builds and previews check-register reports from general-ledger data. When constructed with
 * ReportOptions, initData loads the setup, accounts, departments and register rows through one
 * GLController, and filters them by department into the form's fields. printTheReport then picks
 * either one section or one combined section plus one section per department. It turns the rows
 * into a flat list of ReportChkRegisterTable records: detail rows, totals, spacer rows and
 * cash-balance rows, with every row also carrying the header values. That list is bound to a
 * C1Report template in a modal print preview. initData must run before printTheReport, because
 * every builder reads the lists and setup it stores.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Data.SqlServerCe;
using System.Data;
using CoolPrintPreview;
using System.Drawing;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportChkRegisterNew : Form
    {
        /// <summary>
        /// Base folder for the report templates; each handler appends a "/Report_Templates/..."
        /// file name to it.
        /// </summary>
        private string reportPath = VeltaTec.reportPath;

        /// <summary>
        /// Register rows from the fiscal-year start through the report end date, filtered by
        /// department in initData. In the per-department mode it is reassigned to each department's
        /// subset before every section is built.
        /// </summary>
        List<ReportChkRegisterTable> checkRegisterEntries = null;

        /// <summary>
        /// Filled only when idDept is -2: a second load of the register rows with every
        /// department-0 row removed, sorted by check date.
        /// </summary>
        List<ReportChkRegisterTable> checkRegisterDeptsOptionEntries = null;

        /// <summary>
        /// GL master rows for the fiscal-start year (reloaded in initData), used only to sum
        /// opening balances per account.
        /// </summary>
        List<GLMasterTable> masterEntries = null;
        /// <summary>
        /// Per-department counterpart of masterEntries, loaded only for idDept -2 with department-0
        /// rows removed.
        /// </summary>
        List<GLMasterTable> masterEntriesALL = null;

        /// <summary>
        /// Only the entries at index 3 and 5 are read: the account range from
        /// gcoas[3].headerAccount to gcoas[5].totalAccount has its balances sign-flipped. The list
        /// therefore needs at least six entries, or indexing throws.
        /// </summary>
        List<GLGroupChartOfAccountsTable> gcoas = null;

        List<ChartOfAccountsTable> coas = null;

        /// <summary>
        /// Departments with the special departmentID removed by deptSpecialCase; used for labels
        /// and for the per-department loop.
        /// </summary>
        List<MainDepartmentsTable> depts = null;

        /// <summary>
        /// businessYearEnd holds the fiscal year-end month as text, and "0" means a calendar year.
        /// The setup also supplies preparedBy, closingStatement and the flags read by the builders.
        /// </summary>
        GLSetupTable glSetUp = null;

        MainBusinessInfoTable mainBusinessTable = null;

        GLController glc = null;

        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Leaves every data field null, so initData must be called before printTheReport, which
        /// reads depts straight away.
        /// </summary>
        public frmReportChkRegisterNew()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Runs the whole pipeline during construction. The preview is shown modally, so the
        /// constructor returns only after the user closes it.
        /// </summary>
        public frmReportChkRegisterNew(ReportOptions options)
        {
            InitializeComponent();

            initData(options);

            printTheReport(options);
        }

        /// <summary>
        /// Example: date 2023-03-15 with start month 7 gives 2023-07-01 first; March is before
        /// July, so the result is 2022-07-01. A date in August 2023 keeps 2023-07-01.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Validate input for valid month values
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid month value. Please provide a valid month (1-12).", "startMonthOfFinancialYear");

            // Create a DateTime object for the start month in the given year
            DateTime financialStart = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // If the given date is before this month in the calendar year, subtract one year from financialStart.
            if (date.Month < startMonthOfFinancialYear)
            {
                financialStart = financialStart.AddYears(-1);
            }

            return financialStart; // This is the start date of the financial year.
        }

        public void initData(ReportOptions options)
        {
            // One controller instance serves all later calls in the form, including the per-row
            // ledger lookups in getAccountNumber and the running-balance builder.
            glc = new GLController();

            glc.initDataForReports();

            // A separate options object is used so the caller's startDate is left unchanged. The
            // query is widened back to the fiscal-year start, which lets getCurrentBalance add the
            // entries that fall before the report start date.
            ReportOptions Newoptions = new ReportOptions();

            glSetUp = glc.populateGLSetup();

            // When no year end is set, the user is shown the setup dialog and the setup is read
            // again. If it is still empty, "0" (calendar year) is used so the later parsing and
            // comparisons do not fail.
            if (glSetUp.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();

                glSetUp = glc.populateGLSetup();
                if (glSetUp.businessYearEnd == string.Empty)
                    glSetUp.businessYearEnd = "0";
            }

            coas = glc.populateChartOfAccounts();

            masterEntries = glc.populateGLMaster();

            gcoas = glc.populateGroupChartOfAccounts();

            depts = glc.populateMainDepartments();

            // Replaces depts with the same list minus the one special department, before anything
            // reads it.
            depts = deptSpecialCase(depts);

            mainBusinessTable = glc.populateMainBusinessInfo();

            if (glSetUp.businessYearEnd.Equals("0"))
            {
                // With a calendar year, the fetch starts on January 1 of the report start year.
                Newoptions.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
            }
            else
            {
                // The stored year-end month is turned into the month after it: year end 6 gives
                // start month 7, and year end 12 gives 12 % 12 + 1 = 1. int.Parse throws on text
                // that is not a whole number.
                int startMonth = int.Parse(glSetUp.businessYearEnd);

                DateTime newStart = GetStartOfFinancialYear(options.startDate.Value, startMonth % 12 + 1);

                Newoptions.startDate = newStart;
            }

            Newoptions.endDate = options.endDate;

            Newoptions.startAccountNumber = options.startAccountNumber;

            Newoptions.endAccountNumber = options.endAccountNumber;

            checkRegisterEntries = glc.populateChkRegisterTable(Newoptions);

            // Replaces the master list loaded above with the rows for the year in which the fiscal
            // year starts.
            masterEntries = glc.populateGLMasterByYear(Newoptions.startDate.Value.Year);

            // idDept 0 keeps every row unfiltered. -1 keeps only department-0 rows, and a positive
            // id keeps that department only. -2 leaves these two lists whole and loads separate
            // copies without department 0 for the per-department handler.
            if (options.idDept == 0)
            {
            }
            else if (options.idDept == -1)
            {
                checkRegisterEntries = checkRegisterEntries.FindAll(delegate (ReportChkRegisterTable i) { return i.idDept == 0; });
                masterEntries = masterEntries.FindAll(delegate (GLMasterTable i) { return i.idDepartment == 0; });
            }
            else if (options.idDept == -2)
            {
                // Loaded again rather than copied, so the RemoveAll calls below change only these
                // lists and not checkRegisterEntries or masterEntries.
                checkRegisterDeptsOptionEntries = glc.populateChkRegisterTable(Newoptions);
                masterEntriesALL = glc.populateGLMasterByYear(Newoptions.startDate.Value.Year);

                checkRegisterDeptsOptionEntries.RemoveAll(delegate (ReportChkRegisterTable i) { return i.idDept == 0; });
                masterEntriesALL.RemoveAll(delegate (GLMasterTable i) { return i.idDepartment == 0; });
            }
            else
            {
                checkRegisterEntries = checkRegisterEntries.FindAll(delegate (ReportChkRegisterTable i) { return i.idDept == options.idDept; });
                masterEntries = masterEntries.FindAll(delegate (GLMasterTable i) { return i.idDepartment == options.idDept; });
            }

            // Check-date order is the default row order for both layouts; the Cash Book builder
            // may re-sort by check number.
            if (checkRegisterEntries != null)
                checkRegisterEntries = checkRegisterEntries.OrderBy(i => i.checkDate).ToList();

            if (checkRegisterDeptsOptionEntries != null)
                checkRegisterDeptsOptionEntries = checkRegisterDeptsOptionEntries.OrderBy(i => i.checkDate).ToList();
        }

        /// <summary>
        /// Removes only the first department whose departmentID equals the literal, changing the
        /// passed list in place and returning that same list. A list without a match comes back
        /// unchanged.
        /// </summary>
        List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "12345");
            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Blocks on the error box and then on the setup form; initData reads the setup again once
        /// the form closes.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("Business fiscal year end is not set up!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            //if it's empty open the Change options by default and set it
            frmGLSetupInformationAndOptions gliao = new frmGLSetupInformationAndOptions();
            gliao.VisualStyle = Business_Layer.VeltaTec.visualStyle;
            gliao.ShowDialog();
        }

        private void GetAllAccountEntries(ReportOptions options)
        {
        }

        /// <summary>
        /// Builds one section from every non-zero department combined, then one section per
        /// department, joined into a single report. The last row of each section gets pageOptions
        /// "^p" plus a newline, and the marker is cleared on the final row so nothing follows the
        /// last section. Indexing Count - 1 is within range because both builders always append
        /// totals rows.
        /// </summary>
        private void CheckRegisterReportHandlerOptionDepts(ReportOptions options)
        {
            string reportName = "CheckRegister";
            string reportFileXml = string.Empty;
            string filePath = string.Empty;

            // The first, combined section uses the lists that exclude department-0 rows, with
            // options.idDept still -2.
            masterEntries = masterEntriesALL;
            checkRegisterEntries = checkRegisterDeptsOptionEntries;

            if (options.optionsChosen.Equals("Cash Book"))
            {
                filePath = "/Report_Templates/Deposit_And_Check_Register_Report.xml";
                reportFileXml = reportPath + filePath;

                List<ReportChkRegisterTable> depositReportData = new List<ReportChkRegisterTable>();

                depositReportData.AddRange(buildDataForChkRegisterReport(options));
                depositReportData[depositReportData.Count - 1].pageOptions = "^p" + "\r\n";

                foreach (MainDepartmentsTable dept in depts)
                {
                    // Overwrites the caller's options.idDept on each pass, so after the loop it
                    // holds the last department's id. The builders read it to label the section.
                    options.idDept = dept.id;

                    checkRegisterEntries = checkRegisterDeptsOptionEntries.FindAll(delegate (ReportChkRegisterTable i) { return i.idDept == options.idDept; });
                    masterEntries = masterEntriesALL.FindAll(delegate (GLMasterTable i) { return i.idDepartment == options.idDept; });

                    List<ReportChkRegisterTable> tempList = buildDataForChkRegisterReport(options);
                    tempList[tempList.Count - 1].pageOptions = "^p" + "\r\n";
                    depositReportData.AddRange(tempList);
                    
                }

               // Clears the marker on the final row, which is the last department's last row, or
               // the combined section's when depts is empty.
               depositReportData[depositReportData.Count - 1].pageOptions = "";

                createTheReport(reportName, reportFileXml, depositReportData);
            }
            else if (options.optionsChosen.Equals("Check Register"))
            {
                filePath = "/Report_Templates/Check_Register_Report_New_Running_Balance.xml";
                reportFileXml = reportPath + filePath;

                List<ReportChkRegisterTable> checkReportData = new List<ReportChkRegisterTable>();
                checkReportData.AddRange(buildDataForChkRegisterRunningBalanceReport(options));
                checkReportData[checkReportData.Count - 1].pageOptions = "^p" + "\r\n";

                foreach (MainDepartmentsTable dept in depts)
                {
                    options.idDept = dept.id;

                    checkRegisterEntries = checkRegisterDeptsOptionEntries.FindAll(delegate (ReportChkRegisterTable i) { return i.idDept == options.idDept; });
                    masterEntries = masterEntriesALL.FindAll(delegate (GLMasterTable i) { return i.idDepartment == options.idDept; });

                    List<ReportChkRegisterTable> tempList = buildDataForChkRegisterRunningBalanceReport(options);
                    tempList[tempList.Count - 1].pageOptions = "^p" + "\r\n";
                    checkReportData.AddRange(tempList);
                }
                checkReportData[checkReportData.Count - 1].pageOptions = "";

                createTheReport(reportName, reportFileXml, checkReportData);
            }
        }

        /// <summary>
        /// Single-section path. An optionsChosen value other than "Cash Book" or "Check Register"
        /// builds and shows nothing.
        /// </summary>
        private void CheckRegisterReportHandler(ReportOptions options)
        {
            string reportName = "CheckRegister";
            string reportFileXml = string.Empty;
            string filePath = string.Empty;

            if (options.optionsChosen.Equals("Cash Book"))
            {
                filePath = "/Report_Templates/Deposit_And_Check_Register_Report.xml";
                reportFileXml = reportPath + filePath;
                createTheReport(reportName, reportFileXml, buildDataForChkRegisterReport(options));
            }
            else if (options.optionsChosen.Equals("Check Register"))
            {
                filePath = "/Report_Templates/Check_Register_Report_New_Running_Balance.xml";
                reportFileXml = reportPath + filePath;
                createTheReport(reportName, reportFileXml, buildDataForChkRegisterRunningBalanceReport(options));
            }
        }

        public void printTheReport(ReportOptions options)
        {
            // By this point initData has already filtered with the original idDept. Forcing 0 only
            // changes which handler runs and the department label, so with no departments and
            // idDept -2 the single handler uses the unfiltered lists.
            if (depts.Count == 0)
                options.idDept = 0;

            // Special Case
            if (options.idDept == -2)
            {
                CheckRegisterReportHandlerOptionDepts(options);
            }
            else
            {
                CheckRegisterReportHandler(options);
            }
        }

        /// <summary>
        /// Formats with the fixed pattern MM/dd/yyyy and returns an empty string for a null date.
        /// </summary>
        private string getDate(DateTime? holdDate)
        {
            DateTime checkDate = new DateTime();

            if (holdDate.HasValue)
            {
                string dateFormat = "MM/dd/yyyy";
                checkDate = holdDate.Value;
                return checkDate.ToString(dateFormat);
            }
            else
                return string.Empty;
        }

        /// <summary>
        /// Balance at the start of the report: opening balances from the GL master plus net
        /// register activity from the fiscal-year start to the day before options.startDate.
        /// Example: year end "6" and start 2023-09-10 give fiscal start 2023-07-01. The month is
        /// not 7, so entries from 2023-07-01 to 2023-09-09 are added to the opening balances.
        /// </summary>
        private decimal getCurrentBalance(ReportOptions options)
        {
            DateTime startDate;
            decimal openingBalances = 0;
            decimal accountTotals = 0;

            if (glSetUp.businessYearEnd.Equals("0"))
            {
                // get the current gl master balances
                startDate = new DateTime(options.startDate.Value.Year, 1, 1);

                // The opening balances come from masterEntries, which initData loaded for the
                // fiscal-start year.
                openingBalances = getOpeningBalances(options, startDate.Year);

                if (options.startDate.Value.Month == 1)
                {


                    // On January 1 the window before the start date would be empty, so the opening
                    // balances are returned directly.
                    if (options.startDate.Value.Day == 1)
                        return openingBalances;
                    else
                    {
                        //get all the entries between the start date and the first of the year
                        accountTotals = getAccountTotalsFromGLEntries(options, startDate);

                        return openingBalances + accountTotals;
                    }

                }
                else
                {
                    // get all the entries between the start date and the first of the year
                    accountTotals = getAccountTotalsFromGLEntries(options, startDate);

                    return openingBalances + accountTotals;
                }
            }
            else
            {
                int startMonth = int.Parse(glSetUp.businessYearEnd);

                DateTime newStart = GetStartOfFinancialYear(options.startDate.Value, startMonth % 12 + 1);

                startDate = newStart;

                openingBalances = getOpeningBalances(options, startDate.Year);

                // With year end 12, startMonth + 1 is 13 and never matches. The sum then runs from
                // January 1 to December 31 of the previous year, an empty window, so the result
                // equals the opening balances anyway.
                if (options.startDate.Value.Month == startMonth + 1)
                {

                    if (options.startDate.Value.Day == 1)
                        return openingBalances;
                    else
                    {
                        //get all the entries between the start date and the first of the year
                        accountTotals = getAccountTotalsFromGLEntries(options, startDate);

                        return openingBalances + accountTotals;
                    }

                }
                else
                {
                    // get all the entries between the start date and the first of the year
                    accountTotals = getAccountTotalsFromGLEntries(options, startDate);

                    return openingBalances + accountTotals;
                }
            }
        }

        /// <summary>
        /// Sums the master opening balances of every account between the start and end account
        /// numbers. Accounts in the range gcoas[3].headerAccount to gcoas[5].totalAccount are
        /// negated before being added. An empty account range gives 0.
        /// </summary>
        private decimal getOpeningBalances(ReportOptions options, int year)
        {
            decimal holdBalance = 0;
            decimal totalBalances = 0;

            List<ChartOfAccountsTable> chartOfAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            foreach (ChartOfAccountsTable chartOfAccount in chartOfAccounts)
            {
                holdBalance = getOpeningBalancesFromMaster(chartOfAccount.id);

                /* need to flip values of negative coas */
                if (chartOfAccount.accountNumber >= gcoas[3].headerAccount & chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                    holdBalance = -1 * holdBalance;

                totalBalances = totalBalances + holdBalance;
            }

            return totalBalances;
        }

        /// <summary>
        /// Nets the register rows dated from startDate through the day before the report start,
        /// matching each row to an account by debitAcctNum. Per account it adds debitAmount and
        /// creditAmount together, so a row with debit 0 and credit -250 contributes -250. The same
        /// range flip as the opening balances then applies.
        /// </summary>
        private decimal getAccountTotalsFromGLEntries(ReportOptions options, DateTime startDate)
        {
            decimal holdBalance = 0;
            decimal totalBalances = 0;
            DateTime endDate = options.startDate.Value.AddDays(-1);

            List<ReportChkRegisterTable> holdReportData = new List<ReportChkRegisterTable>();

            List<ReportChkRegisterTable> testData = new List<ReportChkRegisterTable>();

            List<ChartOfAccountsTable> chartOfAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            //only use dates requested
            holdReportData = checkRegisterEntries.FindAll(i => i.checkDate >= startDate && i.checkDate <= endDate);

            foreach (ChartOfAccountsTable chartOfAccount in chartOfAccounts)
            {
                testData = holdReportData.FindAll(i => i.debitAcctNum == chartOfAccount.accountNumber);

                if (testData.Count != 0)
                {
                    holdBalance = testData.Sum(i => i.debitAmount + i.creditAmount);

                    //need to flip any negatives because of the way they are handled
                    if (chartOfAccount.accountNumber >= gcoas[3].headerAccount & chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                        holdBalance = -1 * holdBalance;

                    totalBalances = totalBalances + holdBalance;
                }

            }

            return totalBalances;
        }

        private decimal GetAccountTotalsFromGLEntries(ReportOptions options, DateTime startDate)
        {
            decimal holdBalance = 0;
            decimal totalBalances = 0;
            DateTime endDate = options.startDate.Value.AddDays(-1);

            List<ReportChkRegisterTable> holdReportData = new List<ReportChkRegisterTable>();

            List<ReportChkRegisterTable> testData = new List<ReportChkRegisterTable>();

            List<ChartOfAccountsTable> chartOfAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);

            //only use dates requested
            holdReportData = checkRegisterEntries.FindAll(i => i.checkDate >= startDate && i.checkDate <= endDate);

            foreach (ChartOfAccountsTable chartOfAccount in chartOfAccounts)
            {
                testData = holdReportData.FindAll(i => i.debitAcctNum == chartOfAccount.accountNumber);

                if (testData.Count != 0)
                {
                    holdBalance = testData.Sum(i => i.debitAmount + i.creditAmount);

                    //need to flip any negatives because of the way they are handled
                    if (chartOfAccount.accountNumber >= gcoas[3].headerAccount & chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                        holdBalance = -1 * holdBalance;

                    totalBalances = totalBalances + holdBalance;
                }

            }

            return totalBalances;
        }

        /// <summary>
        /// Adds the openingBalance of every master row for the account, whatever its department or
        /// year within the loaded list; no rows give 0.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal totalBalances = 0;

            totalBalances = masterEntries.FindAll(i => i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);

            return totalBalances;
        }

        private decimal getOpeningBalanceFromGLMaster(long idChartOfAccounts, int year)
        {
            List<GLMasterTable> glmList = null;

            glmList = masterEntries.FindAll(i => i.idChartOfAccounts == idChartOfAccounts && i.beginningYear == year);

            decimal startBalance = 0;

            if (glmList.Count != 0)
            {
                foreach (GLMasterTable glm in glmList)
                {
                    if (glm.openingBalance != 0)
                    {
                        startBalance += glm.openingBalance;
                    }
                }
            }
            return startBalance;
        }

        /// <summary>
        /// Makes one controller call per register row. It takes the first non-credit ledger line
        /// and returns its account number as text, or an empty string when there is no such line or
        /// no matching account.
        /// </summary>
        private string getAccountNumber(long idLedger) //ledgerDetails.idLedger
        {
            List<LedgerDetailsTable> ledgerDetails = glc.populateLedgerDetailsByIdLedger(idLedger);

            LedgerDetailsTable ledgerDetail = null;
            if (ledgerDetails.Count != 0)
                ledgerDetail = ledgerDetails.Find(i => i.credit == false);
            if (ledgerDetail != null)
            {
                ChartOfAccountsTable chartOfAccount = coas.Find(i => i.id == ledgerDetail.idAccount);
                if (chartOfAccount != null)
                    return chartOfAccount.accountNumber.ToString();
            }

            return string.Empty;
        }

        /// <summary>
        /// Cash Book layout. It lists the register rows dated inside the report range, then adds
        /// two totals rows, two blank spacer rows and four cash-balance rows, and finally stamps
        /// the header and footer values on every row. typeStr tells the template which kind each
        /// row is.
        /// </summary>
        private List<ReportChkRegisterTable> buildDataForChkRegisterReport(ReportOptions options)
        {
            // Print time stamp, taken once so every row shows the same value.
            string date = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();

            List<ReportChkRegisterTable> reportData = new List<ReportChkRegisterTable>();

            // Inclusive on both ends; a row with a null checkDate fails the lifted comparisons and
            // is left out.
            List<ReportChkRegisterTable> holdReportData = checkRegisterEntries.FindAll(i => i.checkDate >= options.startDate && i.checkDate <= options.endDate);

            // checkNumber is compared as text, so "10" sorts before "9".
            if(options.plSortByCheckNumber)
                holdReportData = holdReportData.OrderBy(i => i.checkNumber).ToList();

            // The header account name comes from the start account only, and stays blank when that
            // number is not in the chart.
            ChartOfAccountsTable holdCoa = coas.Find(x => x.accountNumber == options.startAccountNumber);

            ReportChkRegisterTable holdRecord = null;

            decimal currentBalanceStart = 0;
            decimal totalDeposits = 0;
            decimal totalChecks = 0;
            decimal curentBalance = 0;

            int checkCount = 0;

            foreach (var item in holdReportData)
            {
                // Gets excluded if department code on checks is disabled
                if (glSetUp.suppressDeptCodesOnGL)
                {
                    holdRecord = new ReportChkRegisterTable();

                    holdRecord.typeStr = "Deposits";
                    holdRecord.debitAcctNumStr = item.debitAcctNum.ToString();
                    holdRecord.debitAcctNumStr2 = getAccountNumber(item.idLedger);
                    holdRecord.checkDateStr = getDate(item.checkDate);
                    holdRecord.payableTo = item.nameOrDescription;
                    holdRecord.cleared = item.cleared;
                    holdRecord.checkNumber = item.checkNumber;
                    holdRecord.amount = -1 * item.creditAmount; // changed so that you don't have to mess with negatives the creditAmount
                    holdRecord.amountStr = holdRecord.amount.ToString("F");

                    // Counts listed rows only; it becomes the Total Checks figure.
                    checkCount++;

                    reportData.Add(holdRecord);
                }
                else
                {
                    if (item.creditAmount != 0)
                    {
                        holdRecord = new ReportChkRegisterTable();

                        holdRecord.typeStr = "Deposits";
                        holdRecord.debitAcctNumStr = item.debitAcctNum.ToString();
                        holdRecord.debitAcctNumStr2 = getAccountNumber(item.idLedger);
                        holdRecord.checkDateStr = getDate(item.checkDate);
                        holdRecord.payableTo = item.nameOrDescription;
                        holdRecord.cleared = item.cleared;
                        holdRecord.checkNumber = item.checkNumber;
                        holdRecord.amount = -1 * item.creditAmount; // changed so that you don't have to mess with negatives the creditAmount
                        holdRecord.amountStr = holdRecord.amount.ToString("F");

                        checkCount++;

                        reportData.Add(holdRecord);
                    }
                }
            }

            ReportChkRegisterTable totalDepositsRecord = new ReportChkRegisterTable();

            totalDepositsRecord.checkNumber = "";
            totalDepositsRecord.typeStr = "Deposits Total";

            // At this point reportData holds only detail rows, so the sum is the total of the
            // listed amounts. An empty range shows "0.00" and leaves amount at 0.
            if (holdReportData.Count != 0)
            {
                totalDepositsRecord.amount = reportData.Sum(i => i.amount);
                totalDepositsRecord.amountStr = totalDepositsRecord.amount.ToString("#,0.00");
            }
            else
                totalDepositsRecord.amountStr = "0.00";

            ReportChkRegisterTable totalChecksCountRecord = new ReportChkRegisterTable();

            totalChecksCountRecord.checkNumber = "";
            totalChecksCountRecord.typeStr = "Total Checks";

            if (holdReportData.Count != 0)
            {
                totalChecksCountRecord.amount = checkCount;
                totalChecksCountRecord.amountStr = totalChecksCountRecord.amount.ToString();
            }
            else
                totalChecksCountRecord.amountStr = "0";


            reportData.Add(totalDepositsRecord);
            reportData.Add(totalChecksCountRecord);

            // The start balance uses every loaded row from the fiscal-year start, while the totals
            // below use only rows inside the report range, including any the flag skipped above.
            currentBalanceStart = getCurrentBalance(options); // The Current balance for Start date

            totalDeposits = holdReportData.Sum(i => i.debitAmount);

            // The credit total is made positive so it can be subtracted. Example: start 1,000.00,
            // deposits 500.00 and credits summing to -200.00 give 1,000.00 + 500.00 - 200.00 =
            // 1,300.00.
            totalChecks = Math.Abs(holdReportData.Sum(i => i.creditAmount));

            curentBalance = currentBalanceStart + totalDeposits - totalChecks; // Current balance for the End date


            bool oneAccount = false;
            if (options.startAccountNumber == options.endAccountNumber)
                oneAccount = true;

            bool numericVendorSort = glSetUp.numericSortVendors;

            // Add spaces to fix the report for Totals
            ReportChkRegisterTable space = new ReportChkRegisterTable();
            // The same empty instance is added twice, so the header loop below writes to that one
            // object twice with the same values.
            reportData.Add(space);
            reportData.Add(space);

            ReportChkRegisterTable cashBookStart = new ReportChkRegisterTable();
            cashBookStart.typeStr = "CashBalanceStart";
            cashBookStart.title = "Cash Balance: " + options.startDate.Value.ToShortDateString();
            cashBookStart.titleAmountStr = currentBalanceStart.ToString("#,0.00");
            reportData.Add(cashBookStart);

            ReportChkRegisterTable cashBookDeposits = new ReportChkRegisterTable();
            cashBookDeposits.typeStr = "CashBalancePlusDeposits";
            cashBookDeposits.title = "Plus Total Deposits";
            cashBookDeposits.titleAmountStr = totalDeposits.ToString("#,0.00");
            reportData.Add(cashBookDeposits);

            ReportChkRegisterTable cashBookChecks = new ReportChkRegisterTable();
            cashBookChecks.typeStr = "CashBalanceMinusChecks";
            cashBookChecks.title = "Minus Total Checks";
            cashBookChecks.titleAmountStr = totalChecks.ToString("#,0.00");
            reportData.Add(cashBookChecks);

            ReportChkRegisterTable cashBookEnd = new ReportChkRegisterTable();
            cashBookEnd.typeStr = "CashBalanceCurrent";
            cashBookEnd.title = "Cash Balance: " + options.endDate.Value.ToShortDateString();
            cashBookEnd.titleAmountStr = curentBalance.ToString("#,0.00");
            reportData.Add(cashBookEnd);

            // Need to add all the values filter by name
            string deptID = string.Empty;
            MainDepartmentsTable dept = null;
            // The label is empty for 0, "N/A" for -1 and "All Depts" for -2. Otherwise it is "name
            // (departmentID)", or empty when the id is not in depts.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptID = "N/A";
                else if (options.idDept == -2)
                {
                    deptID = "All Depts";
                }
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptID = dept.departmentName + " (" + dept.departmentID + ")";
                }
            }
            // Every row, including totals, spacers and balance rows, gets the same header and
            // footer values.
            for (int i = 0; i < reportData.Count; i++)
            {
                reportData[i].headerAcctNumberStartStr = options.startAccountNumber.ToString();
                if (holdCoa != null)
                    reportData[i].headerAccNameStr = holdCoa.accountName;
                // if both accounts are the same it should be blank
                if (oneAccount)
                {
                    reportData[i].headerAcctNumberEndStr = "";
                }
                else
                {
                    reportData[i].headerAcctNumberEndStr = options.endAccountNumber.ToString();
                }
                reportData[i].startDateStr = options.startDate.Value.ToShortDateString();
                reportData[i].endDateStr = options.endDate.Value.ToShortDateString();
                reportData[i].deptStr = deptID;
                // GetCompanyName is called once per row here, returning the same name each time.
                reportData[i].businessName = GetCompanyName();
                reportData[i].preparedBy = glSetUp.preparedBy;
                reportData[i].closingStatement = glSetUp.closingStatement;
                reportData[i].cashBalanceStartStr = currentBalanceStart.ToString("#,0.00");
                reportData[i].plusDepositsStr = totalDeposits.ToString("#,0.00");
                reportData[i].minusTotalChecksStr = totalChecks.ToString("#,0.00");
                reportData[i].cashBalanceEndStr = curentBalance.ToString("#,0.00");
                // The page-count flag takes the setup's numericSortVendors value.
                reportData[i].showPageCount = numericVendorSort;

                reportData[i].dateAndTime = date;
            }
            return reportData;
        }

        /// <summary>
        /// Check Register layout with a running balance. Register rows in the range are reduced to
        /// one per ledger. For each ledger, every ledger line whose account differs from that row's
        /// account becomes a Detail row: debit lines are negated, credit lines kept, and each is
        /// added to the balance. Example: start balance 1,000.00, a credit line of 200.00 gives
        /// 1,200.00, then a debit line of 50.00 gives 1,150.00.
        /// </summary>
        private List<ReportChkRegisterTable> buildDataForChkRegisterRunningBalanceReport(ReportOptions options)
        {
            string date = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();

            List<LedgerDetailsTable> ledgerDetails = null;

            List<ReportChkRegisterTable> reportData = new List<ReportChkRegisterTable>();

            List<ReportChkRegisterTable> holdReportDataAll = checkRegisterEntries.FindAll(i => i.checkDate >= options.startDate && i.checkDate <= options.endDate);

            // holdReportData keeps one row per ledger, and the loop below goes over it.
            List<ReportChkRegisterTable> holdReportData = holdReportDataAll.GroupBy(x => x.idLedger).Select(x => x.First()).ToList();

            ChartOfAccountsTable holdCoa = coas.Find(x => x.accountNumber == options.startAccountNumber);

            List<ReportChkRegisterTable> holdAllRecord = new List<ReportChkRegisterTable>();

            ReportChkRegisterTable holdRecord = new ReportChkRegisterTable();

            decimal currentBalanceStart = 0;
            decimal totalDeposits = 0;
            decimal totalChecks = 0;
            decimal currentBalanceEnd = 0;

            // The running balance starts from the balance computed for the report start date and
            // is carried from row to row.
            decimal balance = getCurrentBalance(options);

            currentBalanceStart = balance;

            // With no rows in range, a single blank row is added in place of detail rows.
            if (holdReportDataAll.Count == 0)
            {
                ReportChkRegisterTable space = new ReportChkRegisterTable();
                reportData.Add(space);
            }
            else
            {
                foreach (ReportChkRegisterTable item in holdReportData)
                {
                    // One controller call per ledger, in the same order as the grouped rows.
                    ledgerDetails = glc.populateLedgerDetailsByIdLedger(item.idLedger);

                    foreach (LedgerDetailsTable ld in ledgerDetails)
                    {
                        if (ld.idAccount != item.idChartOfAccounts)
                        {

                            holdRecord = new ReportChkRegisterTable();

                            holdRecord.checkDateStr = getDate(item.checkDate);
                            holdRecord.nameOrDescription = item.nameOrDescription;
                            holdRecord.checkNumber = item.checkNumber;
                            holdRecord.amount = ld.credit == false ? -1m * ld.amount : ld.amount;
                            // Each detail row's balance is the previous balance plus this amount;
                            // the next line continues from it.
                            holdRecord.balance = balance + holdRecord.amount;
                            holdRecord.cleared = item.cleared;

                            balance = holdRecord.balance;

                            holdRecord.typeStr = "Detail";
                            holdRecord.amountStr = holdRecord.amount.ToString("F");
                            holdRecord.balanceStr = holdRecord.balance.ToString("#,0.00");

                            holdAllRecord.Add(holdRecord);
                        }
                    }
                }
            }

            reportData.AddRange(holdAllRecord);

            // Covers a range whose ledgers produced no Detail rows, so at least one row still
            // comes before the spacers and balance rows.
            if (reportData.Count == 0)
            {
                ReportChkRegisterTable photon = new ReportChkRegisterTable();//do not remove
                reportData.Add(photon);//do not remove
            }

            //calc the change from the beginning balance to the current balance based on the current report data.
            totalDeposits = holdReportDataAll.Sum(i => i.debitAmount);

            totalChecks = Math.Abs(holdReportDataAll.Sum(i => i.creditAmount));

            currentBalanceEnd = currentBalanceStart + totalDeposits - totalChecks;

            bool oneAccount = false;
            if (options.startAccountNumber == options.endAccountNumber)
                oneAccount = true;

            string businessName = GetCompanyName();

            bool numericVendorSort = glSetUp.numericSortVendors;

            // Add spaces to fix the report for Totals
            ReportChkRegisterTable space0 = new ReportChkRegisterTable();


            // Three references to one empty instance act as spacer rows before the balance block.
            reportData.Add(space0);
            reportData.Add(space0);
            reportData.Add(space0);



            ReportChkRegisterTable cashBookStart = new ReportChkRegisterTable();
            cashBookStart.typeStr = "CashBalanceStart";
            cashBookStart.nameOrDescription = "Cash Balance: " + options.startDate.Value.ToShortDateString();
            // In this layout the balance rows reuse the detail columns: the label goes in
            // nameOrDescription and the formatted amount in checkNumber.
            cashBookStart.checkNumber = currentBalanceStart.ToString("#,0.00");
            reportData.Add(cashBookStart);


            ReportChkRegisterTable cashBookDeposits = new ReportChkRegisterTable();
            cashBookDeposits.typeStr = "CashBalancePlusDeposits";
            cashBookDeposits.nameOrDescription = "Plus Total Deposits";
            cashBookDeposits.checkNumber = totalDeposits.ToString("#,0.00");
            reportData.Add(cashBookDeposits);

            ReportChkRegisterTable cashBookChecks = new ReportChkRegisterTable();
            cashBookChecks.typeStr = "CashBalanceMinusChecks";
            cashBookChecks.nameOrDescription = "Minus Total Checks";
            cashBookChecks.checkNumber = totalChecks.ToString("#,0.00");
            reportData.Add(cashBookChecks);

            ReportChkRegisterTable cashBookEnd = new ReportChkRegisterTable();
            cashBookEnd.typeStr = "CashBalanceCurrent";
            cashBookEnd.nameOrDescription = "Cash Balance: " + options.endDate.Value.ToShortDateString();
            cashBookEnd.checkNumber = currentBalanceEnd.ToString("#,0.00");
            reportData.Add(cashBookEnd);


            // Need to add all the values filter by name
            string deptID = string.Empty;
            MainDepartmentsTable dept = null;
            // Unlike the Cash Book builder, -2 is not special here; depts.Find(-2) finds nothing,
            // so the combined section gets an empty label.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptID = "N/A";
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptID = dept.departmentName + " (" + dept.departmentID + ")";
                }
            }
            for (int i = 0; i < reportData.Count; i++)
            {
                reportData[i].headerAcctNumberStartStr = options.startAccountNumber.ToString();
                if (holdCoa != null)
                    reportData[i].headerAccNameStr = holdCoa.accountName;
                // if both accounts are the same it should be blank
                if (oneAccount)
                {
                    reportData[i].headerAcctNumberEndStr = "";
                }
                else
                {
                    reportData[i].headerAcctNumberEndStr = options.endAccountNumber.ToString();
                }
                reportData[i].startDateStr = options.startDate.Value.ToShortDateString();
                reportData[i].endDateStr = options.endDate.Value.ToShortDateString();
                reportData[i].deptStr = deptID;
                reportData[i].businessName = businessName;
                reportData[i].preparedBy = glSetUp.preparedBy;
                reportData[i].closingStatement = glSetUp.closingStatement;

                // Deposit and Check Register variables
                reportData[i].closingStatement = glSetUp.closingStatement;
                // In this layout titleAmountStr carries the start balance on every row.
                reportData[i].titleAmountStr = currentBalanceStart.ToString("#,0.00");
                reportData[i].plusDepositsStr = totalDeposits.ToString("#,0.00");
                reportData[i].minusTotalChecksStr = totalChecks.ToString("#,0.00");
                reportData[i].cashBalanceEndStr = currentBalanceEnd.ToString("#,0.00");

                reportData[i].dateAndTime = date;

                reportData[i].showPageCount = numericVendorSort;
            }

            return reportData;
        }

        /// <summary>
        /// Returns the business name only, or an empty string when no business info was loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;
            else
                return string.Empty;
        }

        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " - " + mainBusinessTable.businessID;
            else
                return string.Empty;
        }

        /// <summary>
        /// A null list returns without opening any preview.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportChkRegisterTable> dataForReports)
        {
            if (dataForReports == null)
                return;
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the named report from the XML template, binds the row list as its recordset and
        /// shows it in a maximized modal preview, which is disposed on return. The wheel handler
        /// resets the scroll position and turns AutoScroll on only above 100% zoom. Wheel up moves
        /// StartPage back, stopping at 0, and wheel down moves it forward.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportChkRegisterTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog PrintPreview = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1Report = new C1.C1Report.C1Report();

                // The dialog's own preview control replaces the instance created above. If none is
                // found, the settings and wheel handler go to that unattached control instead.
                foreach (Control control in PrintPreview.Controls)
                {
                    if (control is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)control;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;

                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    // Set the initial position to 0, 0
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
                // reportName selects the report definition inside the template file, and the
                // Recordset must be set before the Document is handed to the preview.
                c1Report.Load(reportFileXml, reportName);
                c1Report.DataSource.Recordset = reportData;
                PrintPreview.Document = c1Report.Document;
                PrintPreview.WindowState = FormWindowState.Maximized;
                PrintPreview.ShowDialog();
            }
        }

        /// <summary>
        /// Disposes the designer container when disposing is true, then lets the base Form release
        /// its own resources.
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
        /// Sets up only the container, the font-based scaling and the caption; the form adds no
        /// controls of its own.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportChkRegisterNew";
        }
    }
}
