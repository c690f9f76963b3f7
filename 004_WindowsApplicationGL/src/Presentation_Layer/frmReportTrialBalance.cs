/*
 * Builds a trial balance report from the general ledger and shows it in a print preview dialog.
 * The constructor that takes options does all the work: initData loads the business info, GL
 * setup, chart of accounts, account groups and departments, then printTheReport reads the option
 * flags and passes the rows from buildDataForTrialBalanceReport to the C1 report engine.
 * buildDataForTrialBalanceReport calls setTrialBalance for group positions 0 through 11 in order
 * and keeps a running subtotal for three sections: groups 0–2, 3–5 and 6–11. setTrialBalance
 * reloads masterEntries on each call and reads the netProfit and netProfitOrLossTotal fields,
 * which the builder sets only around group 5. The parameterless constructor only initializes
 * fields and builds no report.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Data.Linq;
using System.Linq;
using C1.C1Pdf;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.C1Report;
using C1.Win.C1Command;
using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportTrialBalance : Form
    {
        /// <summary>
        /// Folder prefix for report layout files; printTheReport appends the layout file name to it
        /// directly, so it must end with a path separator.
        /// </summary>
        private string reportPath;

        private GLController glc;
        private MainBusinessInfoTable mainBusinessInfo;
        private GLSetupTable glSetup;
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Account groups addressed by position; the report code reads positions 0 through 11, so
        /// the list needs at least twelve entries.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Opening balance rows for one fiscal year; setTrialBalance replaces this list on every
        /// call, and getOpeningBalancesFromMaster reads it.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Set to true by printTheReport when the matching option flag is present; the builder then
        /// drops zero-amount rows other than group totals.
        /// </summary>
        private bool supressZeroAccounts;
        /// <summary>
        /// When true, setTrialBalance adds a Net Profit/Loss row carrying netProfitOrLossTotal; the
        /// builder sets it only around the call for group 5.
        /// </summary>
        private bool netProfit;
        private decimal netProfitOrLossTotal;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Initializes fields only; no data is loaded and no report is shown.
        /// </summary>
        public frmReportTrialBalance()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            coas = null;
            gcoas = null;
            masterEntries = null;
            depts = null;
            supressZeroAccounts = false;
            netProfit = false;
            netProfitOrLossTotal = 0m;

            InitializeComponent();
        }

        /// <summary>
        /// Runs the whole workflow inside the constructor, so the modal preview opens and closes
        /// before the constructor returns.
        /// </summary>
        public frmReportTrialBalance(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            coas = null;
            gcoas = null;
            masterEntries = null;
            depts = null;
            supressZeroAccounts = false;
            netProfit = false;
            netProfitOrLossTotal = 0m;

             InitializeComponent();

             // Must run before printTheReport, which reads glSetup and the lists loaded here.
             initData();
             printTheReport(options);
        }

        private void initData()
        {
            mainBusinessInfo = glc.populateMainBusinessInfo();

            glSetup = glc.populateGLSetup();
            // When the fiscal year end has never been set, the user must set it in the settings
            // dialog and the setup is reloaded. If it is still empty afterwards, no report is
            // built.
            if (glSetup.businessYearEnd == string.Empty)
            {
                // Shows the settings dialog modally; the setup is read again only after the user
                // closes it.
                GLSetupEndOfYearEmpty();
                glSetup = glc.populateGLSetup();
                if (glSetup.businessYearEnd == string.Empty)
                    return;
            }

            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();
            depts = glc.populateMainDepartments();
        }

        /// <summary>
        /// Warns the user, then opens the GL settings window as a modal dialog using the
        /// application's visual style.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("Please enter the proper business / fiscal year in the GL Settings window.", "End of Year Must be Set", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            frmGLSetupInformationAndOptions fglsio = new frmGLSetupInformationAndOptions();
            fglsio.VisualStyle = VeltaTec.visualStyle;
            fglsio.ShowDialog();
        }

        #region Main Methods

        private void printTheReport(ReportOptions options)
        {
            // Matches the early return in initData: when the year end is still empty, coas, gcoas
            // and depts were never loaded, so building the report here would have no data to work
            // on.
            if (glSetup.businessYearEnd == string.Empty)
                return;
            // Setup variables for printing
            string reportName = string.Empty;
            string reportFileXml = string.Empty;

            // Setup Parameters for report
            string[] generalLedgerOptions = options.optionsChosen.Split('|');
            string queryString = string.Empty;
            foreach (string g in generalLedgerOptions)
            {
                if (g != string.Empty)
                {
                    if (g.Equals("Supress-Zero-Accounts"))
                        supressZeroAccounts = true;
                }
            }
            string titleOfReport = string.Empty;
            titleOfReport = "GLTrialBalance";

            reportName = "Trial_Balance_Report";
            // The layout file name is reportPath followed by "GLTrialBalance_layout.xml";
            // reportName picks the report definition inside that file.
            reportFileXml = reportPath + titleOfReport + "_layout.xml";
            createTheReport(reportName, reportFileXml, buildDataForTrialBalanceReport(options));
        }

        /// <summary>
        /// Overwrites the account range in options with group 6's header account through group 11's
        /// total account, then sums debit plus credit over every returned row, after the optional
        /// department filter. For example, rows with debit+credit of 100+0 and 0+25 give 125.
        /// setTrialBalance later sets the range again, so this change does not carry into the
        /// report groups.
        /// </summary>
        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;
            List<ReportData> list = glc.populateGLReport(options);

            decimal total;
            total = 0m;
            
            // If department is selected filter the list
            if (options.idDept != 0)
                list = list.FindAll(i => i.idDept == options.idDept);

            total = list.Sum(i => i.debit + i.credit);
            return total;
        }

        /// <summary>
        /// Returns 0 when the account has no grouped transaction entry, so accounts without
        /// activity show only their opening balance.
        /// </summary>
        private decimal getYTDAmounts(ReportTrialBalanceTable amountEntry)
        {
            decimal amount = 0m;
            if (amountEntry != null)
                amount = amountEntry.ytdAmount;
            return amount;
        }

        /// <summary>
        /// With no department, sums the nonzero opening balances of every master row for the
        /// account and year, across all departments. With a department, it takes only the first
        /// matching row. For example, rows of 500 and 300 give 800 for department 0 and 300 when
        /// only the 300 row matches the department. masterEntries must already be loaded by
        /// setTrialBalance.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable glMaster = null;
            decimal amount = 0m;

            // If department not chose, it's zero therefore don't get department
            //  to do the match up
            if (idDept == 0)
                amount = masterEntries.FindAll(i => i.beginningYear == year 
                    && i.idChartOfAccounts == idCoa
                    && i.openingBalance != 0).Sum(i => i.openingBalance);
            else
                glMaster= masterEntries.Find(i => i.beginningYear == year
                    && i.idChartOfAccounts == idCoa
                    && i.idDepartment == idDept
                    && i.openingBalance != 0);

            // Get the opening amount, default to zero if doesn't
            //  exist in the master.
            if (glMaster != null)
                amount = glMaster.openingBalance;

            return amount;
        }

        /// <summary>
        /// Returns the first day of the fiscal year that contains the date. With start month 7, a
        /// date in March falls before July 1 of its own year, so the result is July 1 of the
        /// previous year; a date in September gives July 1 of its own year. Throws
        /// ArgumentException for months outside 1–12.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {

            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid startMonthOfFinancialYear. Valid values are 1 to 12.", nameof(startMonthOfFinancialYear));

            // Construct a date by using the year from the given date, the month from startMonthOfFinancialYear and the first day.

            DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // If the month of the given date is less than startMonthOfFinancialYear then the correct date is 
            // the start date created minus one year.
            if (date.Month < startMonthOfFinancialYear)
            {
                startOfFinancialYear = startOfFinancialYear.AddYears(-1);
            }

            return startOfFinancialYear;
        }

        /// <summary>
        /// Builds the rows for one account group: it chooses the fiscal start date, loads that
        /// year's opening balances, queries the group's transactions, and then writes one row per
        /// chart account in the group's number range. It changes options (startDate and account
        /// range), and those values stay set on the caller's object.
        /// </summary>
        private List<ReportTrialBalanceTable> setTrialBalance(ReportOptions options, int index)
        {
            int beginningYear = 0;

            // If year-end is just calendar year just get / populate by passed-in ending year
            if (glSetup.businessYearEnd.Equals("0"))
            {
                // A setup value of "0" means a calendar year, so the period starts on January 1 of
                // the end date's year.
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
                masterEntries = glc.populateGLMasterByYear(options.endDate.Value.Year);
                beginningYear = options.endDate.Value.Year;
            }
            else
            {
                // If non-calendar year is set for a year-end then let's process the
                // dates and years accordingly
                int yearEnd = int.Parse(glSetup.businessYearEnd);
                // businessYearEnd is the month the fiscal year ends, so the start is the following
                // month: 6 gives 6 % 12 + 1 = 7 (July), and 12 gives 12 % 12 + 1 = 1 (January).
                // int.Parse throws if the setting is not numeric.
                DateTime beginningDate = GetStartOfFinancialYear(options.endDate.Value, yearEnd % 12 + 1);
                options.startDate = beginningDate;
                // Opening balances are keyed by the fiscal start year, which is the previous
                // calendar year when the fiscal year began before January.
                masterEntries = glc.populateGLMasterByYear(beginningDate.Year);
                beginningYear = beginningDate.Year;
            }

            options.startAccountNumber = gcoas[index].headerAccount;
            options.endAccountNumber = gcoas[index].totalAccount;
            List<ReportTrialBalanceTable> entries = glc.populateTrialBalanceTable(options);

            // If department is selected filter the list
            if (options.idDept != 0)
                entries = entries.FindAll(i => i.idDept == options.idDept);

            // Every chart account in the range gets a row even without activity, which is why zero
            // rows exist unless suppression removes them later.
            List<ChartOfAccountsTable> coasSelected = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportTrialBalanceTable> data = new List<ReportTrialBalanceTable>();

            ReportTrialBalanceTable rtbt;
            ReportTrialBalanceTable reportRow;

            // Nets each account as the sum of debit minus credit over its entries; for example,
            // debits of 200 and 50 with a credit of 30 give 220. The name and idCOA come from the
            // account's first entry.
            var accounts = (from accountEntries in entries
                            group accountEntries by accountEntries.accountNumber into bySubAcct
                            select new ReportTrialBalanceTable
                            {
                                accountNumber = bySubAcct.Key,
                                accountName = bySubAcct.First().accountName,
                                ytdAmount = bySubAcct.Sum(i => i.debitAmount - i.creditAmount),
                                idCOA = bySubAcct.First().idCOA,
                            }).ToList();


            reportRow = new ReportTrialBalanceTable();
            reportRow.accountName = gcoas[index].headerName;
            // The header row carries only the group name; no amount is assigned.
            reportRow.type = "H";
            data.Add(reportRow);

            foreach (ChartOfAccountsTable coa in coasSelected)
            {
                rtbt = new ReportTrialBalanceTable();
                // Names are indented by three spaces for display, which is why the inventory
                // filters in the builder trim names before comparing.
                rtbt.accountName = "   " + coa.accountName;
                rtbt.accountNumber = coa.accountNumber;
                rtbt.idCOA = coa.id;
                rtbt.endDate = options.endDate;
                // The year-to-date figure is the opening balance plus net activity; an opening
                // balance of 1,000 and activity of 220 give 1,220, formatted as "1,220.00".
                rtbt.ytdAmount = getOpeningBalancesFromMaster(coa.id, beginningYear, options.idDept);
                rtbt.ytdAmount += getYTDAmounts(accounts.Find(i => i.accountNumber == coa.accountNumber));
                rtbt.accountNumberStr = rtbt.accountNumber.ToString();
                // The pattern "##,###,##0.00" always shows two decimals and at least one integer
                // digit: 1234.5 becomes "1,234.50" and 0 becomes "0.00".
                rtbt.ytdAmountStr = rtbt.ytdAmount.ToString("##,###,##0.00");
                rtbt.debitStr = string.Empty;
                rtbt.creditStr = string.Empty;
                rtbt.amountStr = string.Empty;
                data.Add(rtbt);
            }

            // Net Profit/Loss goes to retained earnings so post it 
            // manually through the trial balance
            if (netProfit)
            {
                // This row has no account number and is counted in the group total computed below.
                ReportTrialBalanceTable netProfitLossRow = new ReportTrialBalanceTable();
                netProfitLossRow.accountName = "Net Profit/Loss";
                netProfitLossRow.ytdAmount = netProfitOrLossTotal;
                netProfitLossRow.ytdAmountStr = netProfitLossRow.ytdAmount.ToString("##,###,##0.00");
                data.Add(netProfitLossRow);
            }


            ReportTrialBalanceTable totalLine1 = new ReportTrialBalanceTable();
            totalLine1.type = "T";
            totalLine1.accountName = gcoas[index].totalName;
            // The group total sums ytdAmount over every row added so far, including the Net
            // Profit/Loss row. Only the string form is set on the total row.
            totalLine1.ytdAmountStr = data.Sum(i => i.ytdAmount).ToString("##,###,##0.00");
            data.Add(totalLine1);

            ReportTrialBalanceTable spaceRow = new ReportTrialBalanceTable();
            // A spacer row ends each group block.
            spaceRow.type = "S";
            data.Add(spaceRow);

            return data;
        }

        /// <summary>
        /// Puts together the full report: twelve group blocks in fixed order, with an "ST" subtotal
        /// row after groups 2, 5 and 11. The running total is reset after each subtotal. Every row
        /// then receives the shared header fields.
        /// </summary>
        private List<ReportTrialBalanceTable> buildDataForTrialBalanceReport(ReportOptions options)
        {
            decimal total = 0m;

            List<ReportTrialBalanceTable> dataForReport = new List<ReportTrialBalanceTable>();
            List<ReportTrialBalanceTable> data = new List<ReportTrialBalanceTable>();

            // The same spacer object is added after the first and second subtotals, so the header
            // loop at the end writes to it twice.
            ReportTrialBalanceTable spaceRow = new ReportTrialBalanceTable();
            spaceRow.type = "S";

            #region Income

            #region Sales

            data = setTrialBalance(options, 0);

            // Looking for inventory option, slide it out of this mess.
            if (!glSetup.printInventoryPL)
            {
                // Account type 8 is looked up in the chart of accounts, and any Sales row whose
                // trimmed name equals that account's name is removed before totaling.
                int inventoryAcctType = 8;
                ChartOfAccountsTable inventory = glc.populateCOAbyAcctType(inventoryAcctType);
                if (inventory != null)
                    data.RemoveAll(i => i.accountName.Trim() == inventory.accountName);


            }

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            // Only rows of type "T" are protected; any other row whose ytdAmount equals zero is
            // dropped.
            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);


            #endregion Sales

            #region Cost of Sales

            data = setTrialBalance(options, 1);

            // Keep a running total of all rows...
            total +=  data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            #endregion Cost of Sales

            #region Gross Profit/Loss

            data = setTrialBalance(options, 2);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);
            #region Subtotals

            // This subtotal covers groups 0 through 2.
            ReportTrialBalanceTable subtotalLine = new ReportTrialBalanceTable();
            subtotalLine.type = "ST";
            subtotalLine.accountName = "Subtotal";
            subtotalLine.ytdAmountStr = total.ToString("##,###,##0.00");
            dataForReport.Add(subtotalLine);

            #endregion Subtotals

            dataForReport.Add(spaceRow);
            #endregion Gross Profit/Loss

            // The running total restarts for groups 3 through 5.
            total = 0;
            #region Operating Expenses

            data = setTrialBalance(options, 3);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            data = setTrialBalance(options, 4);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            // The net figure must be computed and the flag set before group 5 is built, and the
            // flag is cleared right after so no other group gets the extra row.
            netProfitOrLossTotal = getTotalsFromNetProfitOrLoss(options);
            netProfit = true;
            data = setTrialBalance(options, 5);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);
            netProfit = false;

            #region Subtotals

            ReportTrialBalanceTable subtotalLine2 = new ReportTrialBalanceTable();
            subtotalLine2.type = "ST";
            subtotalLine2.accountName = "Subtotal";
            subtotalLine2.ytdAmountStr = total.ToString("##,###,##0.00");
            dataForReport.Add(subtotalLine2);

            #endregion Subtotals

            dataForReport.Add(spaceRow);

            #endregion Operating Expenses

            // The running total restarts for groups 6 through 11.
            total = 0;
            #region Other / Non-Operating Income and Expense

            data = setTrialBalance(options, 6);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            data = setTrialBalance(options, 7);
            // Remove inventory accounts if not using them
            if (!glSetup.printInventoryPL)
            {
                // Account types 9 and 10 are looked up the same way, and rows matching their names
                // are removed from group 7 before totaling, so they are left out of the subtotal.
                int begInvAcctType = 9;
                int endInvAcctType = 10;
                ChartOfAccountsTable begInv = glc.populateCOAbyAcctType(begInvAcctType);
                ChartOfAccountsTable endInv = glc.populateCOAbyAcctType(endInvAcctType);

                if (begInv != null)
                    data.RemoveAll(i => i.accountName.Trim() == begInv.accountName);
                if (endInv != null)
                    data.RemoveAll(i => i.accountName.Trim() == endInv.accountName);
            }

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            data = setTrialBalance(options, 8);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            data = setTrialBalance(options, 9);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            data = setTrialBalance(options, 10);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            data = setTrialBalance(options, 11);

            // Keep a running total of all rows...
            total += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts) data.RemoveAll(i => i.ytdAmount == 0 && i.type != "T");
            dataForReport.AddRange(data);

            #region Subtotals

            ReportTrialBalanceTable subtotalLine3 = new ReportTrialBalanceTable();
            subtotalLine3.type = "ST";
            subtotalLine3.accountName = "Subtotal";
            subtotalLine3.ytdAmountStr = total.ToString("##,###,##0.00");
            dataForReport.Add(subtotalLine3);

            #endregion Subtotals
            #endregion Other / Non-Operating Income and Expense

            #endregion Income

            MainDepartmentsTable department = null;
            // The department is looked up only for the heading text, which becomes "Name / ID "
            // followed by a space, or stays empty.
            if (options.idDept != 0)
                department = depts.Find(i => i.id == options.idDept);

            string departmentStr = string.Empty;
            if (department != null)
                departmentStr = department.departmentName + " / " + department.departmentID + " ";

            // The heading uses the business name without the ID suffix that getCompanyName adds.
            string companyName = GetCompanyName();

            bool numericSortVendor = glSetup.numericSortVendors;
            // The timestamp is taken once, so every row carries the same value.
            string dateAndTime = DateTime.Now.ToShortDateString() + "   " + DateTime.Now.ToLongTimeString();

            // Every row carries the heading fields because the report layout reads them from the
            // record set.
            for (int i = 0; i < dataForReport.Count; i++)
            {

                // "MMMM yyyy" gives the full month name and four-digit year in the current
                // culture.
                dataForReport[i].asOfDate = "For the time period ending " + options.endDate.Value.ToString("MMMM yyyy") + " " + departmentStr;
                dataForReport[i].businessName = companyName;
                dataForReport[i].preparedBy = glSetup.preparedBy;
                dataForReport[i].closingStatement = glSetup.closingStatement;
                dataForReport[i].dateAndTime = dateAndTime;
                // showPageCount is driven by the numericSortVendors setup flag.
                dataForReport[i].showPageCount = numericSortVendor;
            }

            return dataForReport;
        }

        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Returns the business name followed by "   -   ID: " and the business ID, or an empty
        /// string when business info is not loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + "   -   ID: " + mainBusinessInfo.businessID + " ";
            else
                return string.Empty;
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportTrialBalanceTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the named report definition from the XML layout, binds the row list as its record
        /// set, and shows a maximized preview modally; the dialog is disposed when it closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportTrialBalanceTable> reportData)
        {
            using (CoolPrintPreviewDialog printPreview = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1report = new C1.C1Report.C1Report();
                // Auto orientation leaves the choice of page orientation to the report engine.
                c1report.Layout.Orientation = OrientationEnum.Auto;
                c1report.Load(reportFileXml, reportName);
                c1report.DataSource.Recordset = reportData;
                printPreview.Document = c1report.Document;
                printPreview.WindowState = FormWindowState.Maximized;
                printPreview.ShowDialog();
            }
        }
        #endregion




        #region Dispose Method
        /// <summary>
        /// Disposes the designer component container when disposing is true, then the base form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "Print Trial Balance";
        }
        #endregion
    }

}
