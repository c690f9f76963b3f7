/*
 * Builds and shows a check register report for a range of accounts and dates, either as a plain
 * list of checks or with a running balance on each line. The constructor that takes report options
 * does all the work. First, initData loads setup, chart of accounts, master, group chart and
 * business data through a GLController, and fetches check rows from the start of the calendar or
 * fiscal year through the end date. Then printTheReport picks a report template and a row builder.
 * Each builder computes a starting cash balance from opening balances plus earlier checks in the
 * year, stamps header and summary values on every row, and the rows are bound to a C1Report
 * template shown in a maximized print preview dialog.
 */
#region Using directives

using System;
using System.Data;
using ErikEJ.SqlCe;
using CoolPrintPreview;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.C1Report;
using C1.C1Preview;
using System.Data.SqlServerCe;


#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// InitializeComponent gives this form no controls; the report appears in a separate preview
    /// dialog opened by generateTheReport.
    /// </summary>
    public class frmReportChkRegister : System.Windows.Forms.Form
    {
        /// <summary>
        /// Folder prefix for report templates, read at construction; printTheReport appends the
        /// template file name and the XML suffix to it.
        /// </summary>
        private string reportPath;
        /// <summary>
        /// Check rows from the year start through the requested end date, sorted by check date.
        /// Both row builders and the prior-period totals filter this list, so initData must fill it
        /// first.
        /// </summary>
        private List<ReportChkRegisterTable> allDataForChecks;
        /// <summary>
        /// Master rows searched by chart-of-accounts id and beginning year to get opening balances.
        /// </summary>
        private List<GLMasterTable> masterTable;
        /// <summary>
        /// Group chart entries; the entries at index 3 and index 5 bound the account span whose
        /// totals are negated, so the list must hold at least six entries or indexing throws.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Chart of accounts, filtered by account number for the selected range and searched by id
        /// in getAccountNumber.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// After initData, businessYearEnd is not empty: "0" means a calendar year, and any other
        /// value must parse as the closing month number.
        /// </summary>
        private GLSetupTable glSetUp;
        private MainBusinessInfoTable mainBusinessTable;
        /// <summary>
        /// Created in initData and also used while building rows, to load ledger details for each
        /// check.
        /// </summary>
        private GLController glc;
        private GLCustomReportInfo customerReportInfo;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;
        /// <summary>
        /// Leaves every data field null, so none of the report methods can run until initData has
        /// been called.
        /// </summary>
        public frmReportChkRegister()
        {
            //
            // Required for Windows Form Designer support
            //
            reportPath = VeltaTec.reportPath;
            allDataForChecks = null;
            masterTable = null;
            gcoas = null;
            coas = null;
            glSetUp = null;
            mainBusinessTable = null;
            glc = null;
            customerReportInfo = null;
            InitializeComponent();
        }

        /// <summary>
        /// Loads the data and shows the preview before the constructor returns; this constructor
        /// does not show the form itself.
        /// </summary>
        public frmReportChkRegister(ReportOptions options)
        {
            //
            // Required for Windows Form Designer support
            //
            reportPath = VeltaTec.reportPath;
            allDataForChecks = null;
            masterTable = null;
            gcoas = null;
            coas = null;
            glSetUp = null;
            mainBusinessTable = null;
            glc = null;
            customerReportInfo = null;
            InitializeComponent();
            // initData must run first, because printTheReport and both builders read glSetUp,
            // coas, gcoas, masterTable and allDataForChecks, which it fills.
            initData(options);
            printTheReport(options);
        }

        /// <summary>
        /// Returns the first day of the fiscal year that contains date. Example: 15 Mar 2023 with
        /// start month 7 builds 1 Jul 2023; March is before July, so a year is subtracted, giving 1
        /// Jul 2022. For 20 Aug 2023 the result is 1 Jul 2023.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Months outside 1..12 are rejected here, before the DateTime constructor could throw
            // its own out-of-range error.
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Kindly insert a value, between 1 and 12", nameof(startMonthOfFinancialYear));

            DateTime financialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            if (date.Month < startMonthOfFinancialYear)
            {
                financialYear = financialYear.AddYears(-1);
            }
            return financialYear;
        }

        /// <summary>
        /// Loads every table the report needs, and fetches check rows from the start of the year so
        /// that checks before the requested start date are available for the starting balance.
        /// </summary>
        public void initData(ReportOptions options)
        {
            glc = new GLController();
            glc.initDataForReports();
            // A separate options object keeps the caller's start date unchanged, because the
            // builders still filter the report body by that original date.
            ReportOptions optionsTemp = new ReportOptions();
            glSetUp = glc.populateGLSetup();
            // The setup is read again after the dialog so a year end entered there is used. If it
            // is still empty, the report is built for a calendar year.
            if (glSetUp.businessYearEnd == string.Empty)
            {
                //handles the case where glSetUp.businessYearEnd == string.Empty
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup();
                if (glSetUp.businessYearEnd == string.Empty)
                    glSetUp.businessYearEnd = "0";
            }
            coas = glc.populateChartOfAccounts();
            masterTable = glc.populateGLMaster();
            gcoas = glc.populateGroupChartOfAccounts();
            mainBusinessTable = glc.populateMainBusinessInfo();
            if (glSetUp.businessYearEnd.Equals("0"))
            {
                // Calendar year: checks are fetched from 1 January of the start date's year.
                optionsTemp.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
            }
            else
            {
                // int.Parse throws on a non-numeric value, so the setup year end must be a plain
                // month number.
                int month = int.Parse(glSetUp.businessYearEnd);
                // businessYearEnd holds the closing month, so the fiscal year opens the month
                // after it. Example: "6" gives a start month of 7, and "12" wraps round to 1.
                DateTime holdStartDate = GetStartOfFinancialYear(options.startDate.Value, month % 12 + 1);
                optionsTemp.startDate = holdStartDate;
            }
            // Only the start date is widened; the end date and the account range pass through
            // unchanged.
            optionsTemp.endDate = options.endDate;
            optionsTemp.startAccountNumber = options.startAccountNumber;
            optionsTemp.endAccountNumber = options.endAccountNumber;
            allDataForChecks = glc.populateChkRegisterTable(optionsTemp);
            // Date order is the default row order for both builders; the plain register may
            // re-sort by check number.
            allDataForChecks = allDataForChecks.OrderBy(i => i.checkDate).ToList();

        }

        /// <summary>
        /// Warns that the year end is missing, then opens the setup form modally. Control returns
        /// to initData only after that form is closed, which is why initData reads the setup again.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("The general ledger's year end date has not been entered into the system. "
                                             + "The annual end of year turn over will not occur. Please enter a valid year end date to continue. "
                                             + "Person to receive this potential annual rollover responsibility is: "
                                             + "A person with sufficient accounting knowledge and senior to other financial staff."
                                             + " When complete, close this message and the Setup windows.", "YEAR END NOT SET",
                                             MessageBoxButtons.OK, MessageBoxIcon.Hand);
            frmGLSetupInformationAndOptions frmSetup = new frmGLSetupInformationAndOptions();
            frmSetup.VisualStyle = VeltaTec.visualStyle;
            frmSetup.ShowDialog();
        }

        /// <summary>
        /// Chooses the template and row builder from optionsChosen; any other option value shows
        /// nothing. Both templates are loaded under the same report name, which selects the report
        /// definition inside the XML file.
        /// </summary>
        public void printTheReport(ReportOptions options)
        {
            //set the report details for both the full report and the summary report
            string reportName = "chkRegisterReport";
            string reportXml = string.Empty;
            string reportFile = string.Empty;
            if (options.optionsChosen.Equals(config.REPORT_OPTION_NORMAL_FORMAT))
            {
                reportFile = config.REPORT_CHK_REGISTER_1;
                // The path prefix, template file name and XML suffix are joined with no separator
                // inserted between them.
                reportXml = ((reportPath + reportFile) + config.REPORT_XML);
                createTheReport(reportName, reportXml, buildDataForChkRegisterReport(options));
            }
            else if (options.optionsChosen.Equals(config.REPORT_OPTION_WITH_RUNNING_BALANCE))
            {
                reportFile = config.REPORT_CHK_REGISTER_WITH_RUNNING_BALANCE_2;
                reportXml = ((reportPath + reportFile) + config.REPORT_XML);
                createTheReport(reportName, reportXml, buildDataForChkRegisterRunningBalanceReport(options));
            }
        }

        /// <summary>
        /// A null date gives an empty string. Example: 5 March 2024 gives "3/5/2024"; in a custom
        /// format the slash is replaced by the current culture's date separator.
        /// </summary>
        private String getDate(DateTime? holdDate)
        {
            if (holdDate.HasValue)
            {
                string stringFormat = "M/d/yyyy";
                return holdDate.Value.ToString(stringFormat);
            }
            else
                return string.Empty;
        }

        /// <summary>
        /// Computes the cash balance at the start of the requested period: opening balances for the
        /// year plus the signed check totals from the year start up to the day before the start
        /// date. Example: calendar year with start 10 Mar 2024 uses opening balances for 2024 plus
        /// checks from 1 Jan to 9 Mar 2024.
        /// </summary>
        private decimal getCurrentBalance(ReportOptions options)
        {
            DateTime dateForBalance;
            decimal _accountTotal = 0.0M;
            decimal allCheckTotals = 0.0M;
            if (glSetUp.businessYearEnd.Equals("0"))  // calendar year
            {
                dateForBalance = new DateTime(options.startDate.Value.Year, 1, 1);
                _accountTotal = getOpeningBalances(options, dateForBalance.Year);
                // On 1 January no earlier checks in the year can exist, so the opening balance is
                // returned alone; the other two branches do the same addition.
                if (options.startDate.Value.Month == 1)
                {
                    if (options.startDate.Value.Day == 1)
                        return _accountTotal; // no entries from prior year, only opening balance
                    else
                    {
                        allCheckTotals = getAccountTotalsFromGLEntries(options, dateForBalance);
                        return _accountTotal + allCheckTotals; // add opening and earlier checks  
                    }
                }
                else
                {
                    allCheckTotals = getAccountTotalsFromGLEntries(options, dateForBalance);
                    return _accountTotal + allCheckTotals; // add opening and earlier checks  
                }
            }
            else
            {
                int month = int.Parse(glSetUp.businessYearEnd);
                // Opening balances are looked up by the year of the fiscal start. Example: a June
                // year end with a start date in March 2023 gives a fiscal start of 1 Jul 2022, so
                // beginning year 2022 is used.
                DateTime testHoldStartDate = GetStartOfFinancialYear(options.startDate.Value, month % 12 + 1);
                dateForBalance = testHoldStartDate;
                _accountTotal = getOpeningBalances(options, dateForBalance.Year);
                // The shortcut applies when the start date is the first day of the month after the
                // year end month. When the start date equals the fiscal start, the entries range
                // would be empty anyway and would add zero.
                if (options.startDate.Value.Month == month + 1)
                {
                    if (options.startDate.Value.Day == 1)
                        return _accountTotal; // no entries from prior year, only opening balance
                    else
                    {
                        allCheckTotals = getAccountTotalsFromGLEntries(options, dateForBalance);
                        return _accountTotal + allCheckTotals; // add opening and earlier checks  
                    }
                }
                else
                {
                    allCheckTotals = getAccountTotalsFromGLEntries(options, dateForBalance);
                    return _accountTotal + allCheckTotals; // add opening and earlier checks  
                }
            }
        }

        /// <summary>
        /// Sums master opening balances for the given beginning year over every account whose
        /// number lies in the selected range.
        /// </summary>
        private decimal getOpeningBalances(ReportOptions options, int year)
        {
            decimal openBalanceSum = 0.0M;
            decimal _accountTotal = 0.0M;
            List<ChartOfAccountsTable> tempCOAs = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            foreach (ChartOfAccountsTable item in tempCOAs)
            {
                _accountTotal = getOpeningBalanceFromGLMaster(item.id, year);
                // Accounts from the header account of group index 3 through the total account of
                // group index 5 have their balance negated before summing; the non-short-circuit &
                // evaluates both comparisons but gives the same result as &&.
                if (item.accountNumber >= gcoas[3].headerAccount
                    & item.accountNumber <= gcoas[5].totalAccount)
                    _accountTotal = -1.0M * _accountTotal;
                openBalanceSum += _accountTotal;
            }
            return openBalanceSum;
        }

        private decimal GetAccountTotalsFromGLEntries(ReportOptions options, DateTime startDate)
        {
            decimal _accountTotal = 0.0M;//to hold figures for each check          
            decimal total = 0.0M;
            DateTime endDate = options.startDate.Value.AddDays(-1);
            List<ReportChkRegisterTable> tempChkRegisterTables = new List<ReportChkRegisterTable>();
            List<ReportChkRegisterTable> tempChkRegisterTables2 = new List<ReportChkRegisterTable>();
            List<ChartOfAccountsTable> tempCOAs = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            tempChkRegisterTables = allDataForChecks.FindAll(i => (i.checkDate >= startDate) && (i.checkDate <= endDate));
            foreach (ChartOfAccountsTable chartOfAccount in tempCOAs)
            {
                tempChkRegisterTables2 = tempChkRegisterTables.FindAll(i => i.debitAcctNum == chartOfAccount.accountNumber);
                if (tempChkRegisterTables2.Count != 0)
                {
                    _accountTotal = tempChkRegisterTables2.Sum(i => i.debitAmount + i.creditAmount);
                    if (chartOfAccount.accountNumber >= gcoas[3].headerAccount
                    & chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                        _accountTotal = -1.0M * _accountTotal;
                    total += _accountTotal;
                }
            }
            return total;
        }

        /// <summary>
        /// Sums check amounts dated from startDate through the day before the requested start, for
        /// each account in the selected range. A check counts toward an account when its debit
        /// account number equals that account's number, adding debit plus credit amount, negated
        /// for the same account span as the opening balances. It only sees allDataForChecks, which
        /// begins at the year start set in initData.
        /// </summary>
        private decimal getAccountTotalsFromGLEntries(ReportOptions options, DateTime startDate)
        {
            decimal _accountTotal = 0.0M;//to hold figures for each check          
            decimal total = 0.0M;
            // Example: a start date of 10 March gives an end of 9 March, so checks on the start
            // date itself belong to the report body and not to the prior total.
            DateTime endDate = options.startDate.Value.AddDays(-1);
            List<ReportChkRegisterTable> tempChkRegisterTables = new List<ReportChkRegisterTable>();
            List<ReportChkRegisterTable> tempChkRegisterTables2 = new List<ReportChkRegisterTable>();
            List<ChartOfAccountsTable> tempCOAs = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            tempChkRegisterTables = allDataForChecks.FindAll(i => (i.checkDate >= startDate) && (i.checkDate <= endDate));
            foreach (ChartOfAccountsTable chartOfAccount in tempCOAs)
            {
                tempChkRegisterTables2 = tempChkRegisterTables.FindAll(i => i.debitAcctNum == chartOfAccount.accountNumber);
                if (tempChkRegisterTables2.Count != 0)
                {
                    _accountTotal = tempChkRegisterTables2.Sum(i => i.debitAmount + i.creditAmount);
                    if (chartOfAccount.accountNumber >= gcoas[3].headerAccount & chartOfAccount.accountNumber <= gcoas[5].totalAccount)
                        _accountTotal = -1.0M * _accountTotal;
                    total += _accountTotal;
                }
            }
            return total;
        }

        /// <summary>
        /// Adds every opening balance recorded for this account id and beginning year; no matching
        /// rows, or only zero balances, give 0.
        /// </summary>
        private decimal getOpeningBalanceFromGLMaster(Int64 idChartOfAccounts, int year)
        {
            List<GLMasterTable> gemasForOpeningBalances;
            gemasForOpeningBalances = masterTable.FindAll(i => i.idChartOfAccounts == idChartOfAccounts && i.beginningYear == year);
            decimal total = 0.0M;
            if (gemasForOpeningBalances.Count != 0)
            {
                foreach (GLMasterTable item in gemasForOpeningBalances)
                {
                    if (item.openingBalance != 0.0M)
                    {
                        total += item.openingBalance;
                    }
                }
            }
            return total;
        }

        /// <summary>
        /// Loads the ledger's detail lines through the controller on every call. Returns the
        /// account number of the first non-credit line, or an empty string when there is no such
        /// line or its account is not in the chart.
        /// </summary>
        private string getAccountNumber(Int64 idLedger)
        {
            List<LedgerDetailsTable> tempLDs = glc.populateLedgerDetailsByIdLedger(idLedger);
            LedgerDetailsTable ledgerDetail = null;
            if (tempLDs.Count != 0)
                ledgerDetail = tempLDs.Find(i => i.credit == false);
            if (ledgerDetail != null)
            {
                ChartOfAccountsTable chartOfAccount = coas.Find(i => i.id == ledgerDetail.idAccount);
                if (chartOfAccount != null)
                    return chartOfAccount.accountNumber.ToString();
            }
            return string.Empty;
        }

        /// <summary>
        /// Builds the rows for the plain register: one row per qualifying check, then a total row
        /// and a count row, with header and summary values copied onto every row.
        /// </summary>
        private List<ReportChkRegisterTable> buildDataForChkRegisterReport(ReportOptions options)
        {
            string preparedReportDateAndTime = DateTime.Now.ToShortDateString()
                + " " + DateTime.Now.ToLongTimeString();
            List<ReportChkRegisterTable> reportChkRegisterTables = new List<ReportChkRegisterTable>();
            List<ReportChkRegisterTable> holdReportChkRegisterTables = allDataForChecks.FindAll(i => (i.checkDate >= options.startDate && i.checkDate <= options.endDate));
            if (options.plSortByCheckNumber)
                holdReportChkRegisterTables = holdReportChkRegisterTables.OrderBy(i => i.checkNumber).ToList();
            ChartOfAccountsTable chartOfAccountsTable = coas.Find(i => i.accountNumber == options.startAccountNumber);
            ReportChkRegisterTable temp = null;
            decimal cashBalanceStart = 0.0M;
            decimal plusDeposits = 0.0M;
            decimal minusTotalChecks = 0.0M;
            decimal cashBalanceEnd = 0.0M;
            int voidCheckTotal = 0;
            foreach (ReportChkRegisterTable item in holdReportChkRegisterTables)
            {
                // With suppressDeptCodesOnGL set, every row in the period is listed as "Check";
                // otherwise only rows with a negative credit amount are listed, as "CK". Either
                // way the amount is the negated credit, so a credit of -125.50 shows as 125.50.
                if (glSetUp.suppressDeptCodesOnGL)
                {
                    temp = new ReportChkRegisterTable();
                    temp.typeStr = "Check";
                    temp.debitAcctNumStr = item.debitAcctNum.ToString();

                    temp.debitAcctNumStr2 = getAccountNumber(item.idLedger);

                    temp.checkDateStr = getDate(item.checkDate);
                    temp.payableTo = item.nameOrDescription;
                    temp.cleared = item.cleared;
                    temp.checkNumber = item.checkNumber;
                    temp.amount = (-1M) * item.creditAmount;
                    temp.amountStr = temp.amount.ToString("#,##0.00");
                    // Counts the rows actually listed; the count row below takes its figure from
                    // this counter.
                    voidCheckTotal += 1;
                    reportChkRegisterTables.Add(temp);
                }
                else
                {
                    if (item.creditAmount < 0.0M)
                    {
                        temp = new ReportChkRegisterTable();
                        temp.typeStr = "CK";
                        temp.debitAcctNumStr = item.debitAcctNum.ToString();

                        temp.debitAcctNumStr2 = getAccountNumber(item.idLedger);

                        temp.checkDateStr = getDate(item.checkDate);
                        temp.payableTo = item.nameOrDescription;
                        temp.cleared = item.cleared;
                        temp.checkNumber = item.checkNumber;
                        temp.amount = (-1M) * item.creditAmount;
                        temp.amountStr = temp.amount.ToString("#,##0.00");
                        voidCheckTotal += 1;
                        reportChkRegisterTables.Add(temp);
                    }
                }
            }
            // This row holds the sum of the listed amounts, with an empty check number and type.
            ReportChkRegisterTable blankLine = new ReportChkRegisterTable();
            blankLine.checkNumber = "";
            blankLine.typeStr = "";
            if (holdReportChkRegisterTables.Count != 0)
            {
                blankLine.amount = reportChkRegisterTables.Sum(i => i.amount);
                blankLine.amountStr = blankLine.amount.ToString("#,##0.00");
            }
            else
                blankLine.amountStr = "0.00";
            // Count row, marked "***". When no checks fall in the period, both summary rows show
            // zero text and keep a zero amount.
            ReportChkRegisterTable volChecks = new ReportChkRegisterTable();
            volChecks.checkNumber = "***";
            volChecks.typeStr = "Number of Checks";
            if (holdReportChkRegisterTables.Count != 0)
            {
                volChecks.amount = voidCheckTotal;
                volChecks.amountStr = volChecks.amount.ToString();
            }
            else
                volChecks.amountStr = "0";
            reportChkRegisterTables.Add(blankLine);
            reportChkRegisterTables.Add(volChecks);
            // Summary figures use every check row in the period, including rows not listed when
            // suppressDeptCodesOnGL is off. Example: a start of 1,000.00, deposits of 250.00 and
            // credits summing to -400.00 give an end balance of 850.00.
            cashBalanceStart = getCurrentBalance(options);
            plusDeposits = holdReportChkRegisterTables.Sum(i => i.debitAmount);
            minusTotalChecks = Math.Abs(holdReportChkRegisterTables.Sum(i => i.creditAmount));
            cashBalanceEnd = cashBalanceStart + plusDeposits - minusTotalChecks;
            bool printTheReport = false;
            // When start and end account are the same, the end account number is left blank in the
            // header.
            if (options.startAccountNumber == options.endAccountNumber)
                printTheReport = true;
            // showPageCount takes its value from the numericSortVendors setup flag.
            bool showPageCount2 = glSetUp.numericSortVendors;
            // Every row, including the two summary rows, receives the same header and summary
            // values.
            for (int i = 0; i < reportChkRegisterTables.Count; i++)
            {
                reportChkRegisterTables[i].headerAcctNumberStartStr = options.startAccountNumber.ToString();
                if (chartOfAccountsTable != null) reportChkRegisterTables[i].headerAccNameStr = chartOfAccountsTable.accountName;
                if (printTheReport)
                {
                    reportChkRegisterTables[i].headerAcctNumberEndStr = "";
                }
                else
                {
                    reportChkRegisterTables[i].headerAcctNumberEndStr = options.endAccountNumber.ToString();
                }
                reportChkRegisterTables[i].startDateStr = options.startDate.Value.ToShortDateString();
                reportChkRegisterTables[i].endDateStr = options.endDate.Value.ToShortDateString();
                reportChkRegisterTables[i].businessName = GetCompanyName();
                reportChkRegisterTables[i].preparedBy = glSetUp.preparedBy;
                reportChkRegisterTables[i].closingStatement = glSetUp.closingStatement;
                reportChkRegisterTables[i].cashBalanceStartStr = cashBalanceStart.ToString("#,##0.00");
                reportChkRegisterTables[i].plusDepositsStr = plusDeposits.ToString("#,##0.00");
                reportChkRegisterTables[i].minusTotalChecksStr = minusTotalChecks.ToString("#,##0.00");
                reportChkRegisterTables[i].cashBalanceEndStr = cashBalanceEnd.ToString("#,##0.00");
                reportChkRegisterTables[i].showPageCount = showPageCount2;
                reportChkRegisterTables[i].dateAndTime = preparedReportDateAndTime;
            }
            return reportChkRegisterTables;
        }

        /// <summary>
        /// Builds the running-balance register. For each check in the period, it adds one row per
        /// ledger detail line posted to an account other than the check's own, and each row adjusts
        /// a running balance that starts at getCurrentBalance.
        /// </summary>
        private List<ReportChkRegisterTable> buildDataForChkRegisterRunningBalanceReport(ReportOptions options)
        {
            string preparedReportDateAndTime = DateTime.Now.ToShortDateString()
                + " " + DateTime.Now.ToLongTimeString();
            List<LedgerDetailsTable> holdLedgerDetailsTable = null;
            List<ReportChkRegisterTable> reportChkRegisterTables = new List<ReportChkRegisterTable>();
            List<ReportChkRegisterTable> holdReportChkRegisterTables = new List<ReportChkRegisterTable>();
            List<ReportChkRegisterTable> allCheckRTs = allDataForChecks.FindAll(i => (i.checkDate >= options.startDate && i.checkDate <= options.endDate));
            ChartOfAccountsTable chartOfAccountsTable = coas.Find(i => i.accountNumber == options.startAccountNumber);
            List<ReportChkRegisterTable> chkRegReportData = new List<ReportChkRegisterTable>();
            ReportChkRegisterTable reportChkRegisterTable = new ReportChkRegisterTable();
            decimal cashBalanceStart = 0.0M;
            decimal plusDeposits = 0.0M;
            decimal minusTotalChecks = 0.0M;
            decimal cashBalanceEnd = 0.0M;
            decimal runningBalanceByLine = getCurrentBalance(options);// beginning balance
            cashBalanceStart = runningBalanceByLine;
            // With no checks, a single blank row is added so the report still receives a row
            // carrying the header values.
            if (allCheckRTs.Count == 0)
            {
                ReportChkRegisterTable blankChkRegisterTable = new ReportChkRegisterTable();
                holdReportChkRegisterTables.Add(blankChkRegisterTable);
            }
            else
            {
                foreach (ReportChkRegisterTable item1 in allCheckRTs)
                {
                    // Ledger details are loaded through the controller once for each check.
                    holdLedgerDetailsTable = glc.populateLedgerDetailsByIdLedger(item1.idLedger);
                    foreach (LedgerDetailsTable ledger in holdLedgerDetailsTable)
                    {
                        if (ledger.idAccount != item1.idChartOfAccounts) // effectively "is it the other account"
                        {
                            reportChkRegisterTable = new ReportChkRegisterTable();
                            reportChkRegisterTable.checkDateStr = getDate(item1.checkDate);
                            reportChkRegisterTable.nameOrDescription = item1.nameOrDescription;
                            reportChkRegisterTable.checkNumber = item1.checkNumber;
                            // Debit lines reduce the balance and credit lines increase it.
                            // Example: a running balance of 500.00 and a debit line of 120.00 give
                            // an amount of -120.00 and a balance of 380.00.
                            reportChkRegisterTable.amount = ledger.credit == false ? -1.0M * ledger.amount : ledger.amount;
                            reportChkRegisterTable.balance = runningBalanceByLine + reportChkRegisterTable.amount;
                            reportChkRegisterTable.cleared = item1.cleared;
                            runningBalanceByLine = reportChkRegisterTable.balance;
                            reportChkRegisterTable.typeStr = "CK";
                            reportChkRegisterTable.amountStr = reportChkRegisterTable.amount.ToString("#,##0.00");
                            reportChkRegisterTable.balanceStr = reportChkRegisterTable.balance.ToString("#,##0.00");
                            chkRegReportData.Add(reportChkRegisterTable);
                        }
                    }
                }
            }
            holdReportChkRegisterTables.AddRange(chkRegReportData);
            // Checks whose detail lines all point at the check's own account add no rows, so a
            // blank row is added here to keep the list non-empty.
            if (holdReportChkRegisterTables.Count == 0)
            {
                ReportChkRegisterTable blankChkRegisterTable = new ReportChkRegisterTable();
                holdReportChkRegisterTables.Add(blankChkRegisterTable);
            }
            // The end balance is derived from the check rows' debit and credit totals, not from
            // the last running balance.
            plusDeposits = allCheckRTs.Sum(i => i.debitAmount);
            minusTotalChecks = Math.Abs(allCheckRTs.Sum(i => i.creditAmount));
            cashBalanceEnd = cashBalanceStart + plusDeposits - minusTotalChecks;
            bool printTheReport = false;
            if (options.startAccountNumber == options.endAccountNumber)
                printTheReport = true;
            // The company name is read once here and reused for every row.
            string companyName = GetCompanyName();
            bool showPageCounter = glSetUp.numericSortVendors;
            for (int i = 0; i < holdReportChkRegisterTables.Count; i++)
            {
                holdReportChkRegisterTables[i].headerAcctNumberStartStr = options.startAccountNumber.ToString();
                if (chartOfAccountsTable != null) holdReportChkRegisterTables[i].headerAccNameStr = chartOfAccountsTable.accountName;
                if (printTheReport)
                {
                    holdReportChkRegisterTables[i].headerAcctNumberEndStr = ""; // only single account
                }
                else
                {
                    holdReportChkRegisterTables[i].headerAcctNumberEndStr = options.endAccountNumber.ToString();
                }
                holdReportChkRegisterTables[i].startDateStr = options.startDate.Value.ToShortDateString();
                holdReportChkRegisterTables[i].endDateStr = options.endDate.Value.ToShortDateString();
                holdReportChkRegisterTables[i].businessName = companyName;
                holdReportChkRegisterTables[i].preparedBy = glSetUp.preparedBy;
                holdReportChkRegisterTables[i].closingStatement = glSetUp.closingStatement;
                holdReportChkRegisterTables[i].cashBalanceStartStr = cashBalanceStart.ToString("#,##0.00");
                holdReportChkRegisterTables[i].plusDepositsStr = plusDeposits.ToString("#,##0.00");
                holdReportChkRegisterTables[i].minusTotalChecksStr = minusTotalChecks.ToString("#,##0.00");
                holdReportChkRegisterTables[i].cashBalanceEndStr = cashBalanceEnd.ToString("#,##0.00");
                holdReportChkRegisterTables[i].dateAndTime = preparedReportDateAndTime;
                holdReportChkRegisterTables[i].showPageCount = showPageCounter;
            }
            return holdReportChkRegisterTables;
        }

        /// <summary>
        /// Returns the business name, or an empty string when the business info was not loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;
            else
                return string.Empty;
        }

        private String getCompanyName(){
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + System.Environment.NewLine + mainBusinessTable.businessID + " - Welnovo Suite";
            return string.Empty;
        }

        #region CreateTheReport
        private void createTheReport(String reportName, String reportFileXml, List<ReportChkRegisterTable> dataForReports)
        {
            // Null row data shows nothing; an empty list is still passed on to the report.
            if (dataForReports == null)
                return;
            generateTheReport(reportName, reportFileXml, dataForReports);
            // generate the report into screen
        }
        #endregion
        #region GenerateTheReport
        private void generateTheReport(String reportName, String reportFileXml, List<ReportChkRegisterTable> reportData)
        {
            // This instance is replaced below by the dialog's own preview control, when one is
            // found among the dialog's direct children.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report rpt = new C1.C1Report.C1Report();
                
                foreach (Control c in dlg.Controls) 
                {
                    if (c is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c;
                        break;
                    }
                } 
               
                cPrintPreviewControl.ZoomMode = ZoomMode.FullPage;
                // The mouse wheel turns pages instead of scrolling. Each turn resets the scroll
                // position and zoom; wheel up moves back one page but not before the first, and
                // wheel down moves forward one page.
                cPrintPreviewControl.MouseWheel += (o, e) => {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);          
                    cPrintPreviewControl.ZoomMode = ZoomMode.FullPage; 
                    if (e.Delta > 0)
                    {                           
                        if (cPrintPreviewControl.StartPage > 0)
                        {
                            (cPrintPreviewControl.StartPage)--;
                        }
                    }
                    else
                    {
                        (cPrintPreviewControl.StartPage)++;                      
                    }
                };
                // Loads the named report definition from the XML file, then binds the row list as
                // its recordset before the document is handed to the dialog.
                rpt.Load(reportFileXml, reportName);
                rpt.DataSource.Recordset = reportData;
                dlg.Document = rpt.Document;
                dlg.WindowState = FormWindowState.Maximized;
                // The dialog is modal: the call returns when the preview is closed, and the using
                // block then disposes the dialog.
                dlg.ShowDialog();
            }
        }
        #endregion
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // The designer container is disposed only when called from Dispose, not from a
            // finalizer.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportChkRegister";
        }
        #endregion

    }
}
