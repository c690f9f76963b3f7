/*
 * Builds a trial balance report for one department, for the unassigned entries, or for every
 * department in turn, and shows it in a print preview. The constructors that take options load
 * setup, chart and department data through GLController in initData, then printTheReport chooses a
 * single pass or an all-departments pass. Each pass walks twelve account groups by position
 * through setTrialBalance, which fetches postings and opening balances and returns header, item,
 * footer and blank rows. The build method collects these into three subtotal blocks, adds a Net
 * Profit row and optional inventory rows, stamps heading details on every row, and hands the list
 * to a C1 report loaded from an XML definition. The zero-suppression flag, the net profit flag and
 * the master and inventory lists are fields shared between these steps, so the steps must run in
 * this order.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;
using System.Data.SqlServerCe;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Form that hosts the report. The constructors that take options build and preview the report
    /// before they return. The parameterless constructor only sets the fields and the empty
    /// designer layout.
    /// </summary>
    public class frmReportTrialBalanceNew : Form
    {
        /// <summary>
        /// Folder prefix for the report XML definition; the file name and extension are appended by
        /// plain concatenation, so it must already end with whatever separator the path needs.
        /// </summary>
        private string reportPath;
        private GLController glc;
        /// <summary>
        /// Business details from the controller; while this is null, the company name on the report
        /// rows is empty.
        /// </summary>
        private MainBusinessInfoTable mainBusinessInfo;
        /// <summary>
        /// Setup row whose businessYearEnd is either CALENDAR_YEAR_END or a month number that
        /// int.Parse can read; its flags also choose the inventory handling, the currency
        /// formatting and the page count display.
        /// </summary>
        private GLSetupTable glSetup;
        /// <summary>
        /// Every chart account; each section keeps only the accounts whose numbers fall inside its
        /// group's range.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Account groups read by position, from 0 to 11, for header and total accounts and names,
        /// so this list needs at least twelve entries.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Reloaded by each setTrialBalance call and then narrowed by department, so whatever the
        /// last call left is what getOpeningBalancesFromMaster and setInventory read.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// Departments with the unassigned one removed; used for the per-department loop and for
        /// the name in the heading.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Postings for the type 8 account and the type 10 account. The build method fills and
        /// filters both lists just before setInventory reads them.
        /// </summary>
        private List<ReportTrialBalanceTable> inventoryEntriesYTD;
        private List<ReportTrialBalanceTable> endingInventoryEntriesYTD;
        /// <summary>
        /// Set by the handlers when the options contain the suppress token; nothing shown here sets
        /// it back to false, so once set it stays on for later passes on this form.
        /// </summary>
        private bool supressZeroAccounts;
        /// <summary>
        /// True only while group 5 is built, so that section alone gets the Net Profit row carrying
        /// netProfitOrLossTotal.
        /// </summary>
        private bool netProfit;
        private decimal netProfitOrLossTotal;
        /// <summary>
        /// Only the constructor that takes an inventory argument can set this to true; it is still
        /// ignored unless glSetup.printInventoryPL is also on.
        /// </summary>
        private bool inventorySetup;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Leaves every data field null, so initData must run before printTheReport or any build
        /// method can work.
        /// </summary>
        public frmReportTrialBalanceNew()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            coas = null;
            gcoas = null;
            masterEntries = null;
            depts = null;
            inventoryEntriesYTD = null;
            endingInventoryEntriesYTD = null;
            supressZeroAccounts = false;
            netProfit = false;
            netProfitOrLossTotal = 0;
            inventorySetup = false;
            InitializeComponent();
        }

        /// <summary>
        /// Loads the data and opens the preview before the constructor returns. The preview dialog
        /// is modal, so construction blocks until the user closes it.
        /// </summary>
        public frmReportTrialBalanceNew(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            coas = null;
            gcoas = null;
            masterEntries = null;
            depts = null;
            inventoryEntriesYTD = null;
            endingInventoryEntriesYTD = null;
            supressZeroAccounts = false;
            netProfit = false;
            netProfitOrLossTotal = 0;
            inventorySetup = false;
            InitializeComponent();
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Same as the options constructor, but the caller also decides whether the computed
        /// inventory rows replace the plain inventory account rows.
        /// </summary>
        public frmReportTrialBalanceNew(ReportOptions options, bool inventory)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            coas = null;
            gcoas = null;
            masterEntries = null;
            depts = null;
            inventoryEntriesYTD = null;
            endingInventoryEntriesYTD = null;
            supressZeroAccounts = false;
            netProfit = false;
            netProfitOrLossTotal = 0;
            inventorySetup = false;
            inventorySetup = inventory;
            InitializeComponent();
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Fetches setup and reference data. When the year end is still empty after the setup
        /// dialog, it returns early and leaves the chart, group and department lists null.
        /// printTheReport repeats the same empty check, so it stops before touching them.
        /// </summary>
        private void initData()
        {
            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            // An empty year end cannot be parsed later, so the user is sent to the setup form and
            // the setup is read again after that dialog closes; if it is still empty, no report
            // is built.
            if (glSetup.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetup = glc.populateGLSetup();
                if (glSetup.businessYearEnd == string.Empty)
                    return;
            }
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();
            depts = glc.populateMainDepartments();
            // Departments are read once here and reused by both the all-departments loop and the
            // heading lookup.
            depts = deptSpecialCase(depts);
        }

        /// <summary>
        /// Removes only the first department whose departmentID equals UNASSIGN_DEPARTMENTID. It
        /// changes the passed list in place and returns that same list, so a list without that
        /// department comes back unchanged.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == VeltaTec.UNASSIGN_DEPARTMENTID);
            if (index != -1)
                departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Shows the error, then opens the setup form modally, so initData reads the setup again
        /// only after the user has closed that form.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            System.Windows.Forms.MessageBox.Show(Business_Layer.VeltaTec.gLSetupEndOfYearEmpty, Business_Layer.VeltaTec.gLSetupMessageBoxTitle, MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions frm = new frmGLSetupInformationAndOptions();
            frm.VisualStyle = VeltaTec.visualStyle;
            frm.ShowDialog();
        }

        /// <summary>
        /// With no departments, the requested department is forced to 0 so the whole ledger is
        /// reported. An idDept of -2 then selects the combined pass, which adds one block per
        /// department.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (glSetup.businessYearEnd == string.Empty)
                return;
            if (depts.Count == 0)
                options.idDept = 0;
            if (options.idDept == -2)
                trialBalanceReportHandlerOptionALL(options);
            else
                trialBalanceReportHandler(options);
        }

        /// <summary>
        /// Single pass: turns on zero suppression if any pipe-separated option token equals
        /// SUPPRESS_ZERO_ACCOUNTS, then builds rows for options.idDept and previews them. For
        /// example, an optionsChosen of A||X splits into A, an empty token and X, and the empty
        /// token is skipped.
        /// </summary>
        private void trialBalanceReportHandler(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;

            string[] otherOptions = options.optionsChosen.Split('|');
            string headerSubheaderField = string.Empty;

            foreach (string otherOn in otherOptions)
            {
                if (otherOn != string.Empty)
                {
                    if (otherOn.Equals(VeltaTec.SUPPRESS_ZERO_ACCOUNTS))
                        supressZeroAccounts = true;
                }
            }

            string reportFileName = string.Empty;

            reportFileName = VeltaTec.trialBalanceNewFileName;
            reportName = VeltaTec.trialBalanceNewReportName;
            reportFileXml = reportPath + reportFileName + VeltaTec.fileExtensionXml;
            createTheReport(reportName, reportFileXml, buildDataForTrialBalanceReport(options));
        }

        /// <summary>
        /// Combined pass: first builds a block with idDept -2, which drops department 0 rows and
        /// sums all other departments together, then appends one full block per department. The
        /// last row of each block is marked PageBreak so the layout can separate the blocks.
        /// </summary>
        private void trialBalanceReportHandlerOptionALL(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;

            string[] otherOptions = options.optionsChosen.Split('|');
            string headerSubheaderField = string.Empty;

            foreach (string otherOn in otherOptions)
            {
                if (otherOn != string.Empty)
                {
                    if (otherOn.Equals(VeltaTec.SUPPRESS_ZERO_ACCOUNTS))
                        supressZeroAccounts = true;
                }
            }

            string reportFileName = string.Empty;

            reportFileName = VeltaTec.trialBalanceNewFileName;
            reportName = VeltaTec.trialBalanceNewReportName;
            reportFileXml = reportPath + reportFileName + VeltaTec.fileExtensionXml;

            var reportData = new List<ReportTrialBalanceTable>();
            reportData.AddRange(buildDataForTrialBalanceReport(options));
            // add page break for page numbering append last record `pageOptions` field
            reportData[reportData.Count - 1].pageOptions = "PageBreak";

            // The same options object is changed on each turn, so after the loop its idDept holds
            // the last department's id rather than -2.
            foreach (var dept in depts)
            {
                options.idDept = dept.id; // reset the idDept to next department
                // Every block ends with the TOTAL SALES, EXPENSES & OTHER row, so the list is
                // never empty and its last element can always be indexed.
                var data = buildDataForTrialBalanceReport(options);
                // add page break for page numbering append last record `pageOptions` field
                data[data.Count - 1].pageOptions = "PageBreak";
                // merge all result data into single list for print
                reportData.AddRange(data);
            }
            // remove the last record `pageOptions` field of empty
            reportData[reportData.Count - 1].pageOptions = "";
            createTheReport(reportName, reportFileXml, reportData);
        }

        /// <summary>
        /// Adds debit and credit for every ledger row from the header account of group 6 to the
        /// total account of group 11. These are the same groups that later make up the TOTAL SALES,
        /// EXPENSES &amp; OTHER block. The rows are narrowed to the requested department, and the
        /// result becomes the Net Profit amount.
        /// </summary>
        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            // This overwrites the range on the shared options object; the next setTrialBalance
            // call sets the range again from its own group before it queries.
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;

            List<ReportData> data = glc.populateGLReport(options);
            decimal total = 0;

            // 0 keeps every row, -1 keeps the rows posted with department 0, and any other value
            // keeps only the rows whose idDept equals it.
            if (options.idDept == 0)
            {
                // ALL
            }
            else if (options.idDept == -1)
            {
                // UNASSIGNED
                data = data.FindAll(i => i.idDept == 0);
            }
            else
            {
                // REGULAR DEPARTMENTS
                data = data.FindAll(i => i.idDept == options.idDept);
            }


            // The two amount fields are added for each row; for example, a row with debit 500 and
            // credit -200 counts as 300.
            total = data.Sum(i => (i.debit + i.credit));
            return total;
        }

        /// <summary>
        /// Treats a missing grouped entry as zero, so an account with no postings in the period
        /// still shows its opening balance alone.
        /// </summary>
        private decimal getYTDAmounts(ReportTrialBalanceTable amountEntry)
        {
            decimal amount = 0;
            if (amountEntry != null)
                amount = amountEntry.ytdAmount;
            return amount;
        }

        /// <summary>
        /// Opening balance for one account and year. 0 and -2 add every matching master row across
        /// departments, and -1 adds only department 0 rows. Any other id returns the first matching
        /// row for that department, or zero when none exists. The list was already narrowed in
        /// setTrialBalance, so for -2 the department 0 rows are gone before the sum.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            int beginningYear = year;
            long idChartOfAccounts = idCoa;
            long idDepartment = idDept;
            GLMasterTable openingBalanceByCoa = null;
            decimal balance = 0;

            if (idDepartment == 0)
                balance = masterEntries.FindAll(i => i.beginningYear == beginningYear && i.idChartOfAccounts == idChartOfAccounts).Sum(i => i.openingBalance);
            else if (idDepartment == -1)
            {
                // UNASSIGNED
                balance = masterEntries.FindAll(i => i.beginningYear == beginningYear && i.idChartOfAccounts == idChartOfAccounts && i.idDepartment == 0).Sum(i => i.openingBalance);
            }
            else if (idDepartment == -2)
            {
                // ALL : override behaivour of data query, to sum all Master data acorss all departments
                balance = masterEntries.FindAll(i => i.beginningYear == beginningYear && i.idChartOfAccounts == idChartOfAccounts).Sum(i => i.openingBalance);
            }
            else
            {
                // by specified department only
                openingBalanceByCoa = masterEntries.Find(i => i.beginningYear == beginningYear && i.idChartOfAccounts == idChartOfAccounts && i.idDepartment == idDepartment);
                if (openingBalanceByCoa != null)
                    balance = openingBalanceByCoa.openingBalance;
            }
            return balance;
        }

        /// <summary>
        /// Returns the first day of the financial year that contains date. For example, 15 March
        /// 2023 with start month 7 first gives 1 July 2023; because March comes before July, the
        /// result steps back to 1 July 2022. 1 August 2023 gives 1 July 2023. A month outside 1 to
        /// 12 throws ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Month of start of financial year must be between 1 and 12", "startMonthOfFinancialYear");
            DateTime start = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            if (date.Month < startMonthOfFinancialYear)
            {
                start = start.AddYears(-1);
            }
            return start;
        }

        /// <summary>
        /// Builds one group's rows: a header, one indented row per chart account in the group's
        /// range, an optional Net Profit row, a footer with the section total and a blank row. Each
        /// account row holds its opening balance plus its period postings. The method also sets
        /// options.startDate and the account range and reloads masterEntries, and later steps read
        /// all three.
        /// </summary>
        private List<ReportTrialBalanceTable> setTrialBalance(ReportOptions options, int index)
        {
            int beginningYear = 0;
            // A calendar year end starts the period on 1 January of the end date's year and loads
            // that year's master rows; endDate must have a value, or .Value throws.
            if (glSetup.businessYearEnd.Equals(VeltaTec.CALENDAR_YEAR_END))
            {
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
                masterEntries = glc.populateGLMasterByYear(options.endDate.Value.Year);
                beginningYear = options.endDate.Value.Year;
            }
            else
            {
                // businessYearEnd holds the closing month, and the year starts in the month after
                // it, wrapping with %: 6 gives 7, and 12 gives 1. A value that is not a number
                // makes int.Parse throw FormatException.
                int endOfFiscalYear = int.Parse(glSetup.businessYearEnd);
                DateTime startOfFiscalYear = GetStartOfFinancialYear(options.endDate.Value, endOfFiscalYear % 12 + 1);
                options.startDate = startOfFiscalYear;
                // Master rows are loaded for the calendar year in which the fiscal year starts;
                // for example, a year running from July 2022 to June 2023 loads 2022.
                masterEntries = glc.populateGLMasterByYear(startOfFiscalYear.Year);
                beginningYear = startOfFiscalYear.Year;
            }

            // gcoas is read by position, so index must be less than its count; the header and
            // total accounts bound the section's account range.
            options.startAccountNumber = gcoas[index].headerAccount;
            options.endAccountNumber = gcoas[index].totalAccount;

            List<ReportTrialBalanceTable> entries = glc.populateTrialBalanceTable(options);
            // Postings and master rows are narrowed together, so opening balances and postings
            // come from the same departments. 0 keeps all, -1 keeps department 0, -2 drops
            // department 0, and any other id keeps only that department.
            if (options.idDept == 0)
            {
                // ALL
            }
            else if (options.idDept == -1)
            {
                // UNASSIGNED
                entries = entries.FindAll(i => i.idDept == 0);
                masterEntries = masterEntries.FindAll(i => i.idDepartment == 0);
            }
            else if (options.idDept == -2)
            {
                // ALL without UNASSIGNED
                entries.RemoveAll(i => i.idDept == 0);
                masterEntries.RemoveAll(i => i.idDepartment == 0);
            }
            else
            {
                // REGULAR DEPARTMENTS
                entries = entries.FindAll(i => i.idDept == options.idDept);
                masterEntries = masterEntries.FindAll(i => i.idDepartment == options.idDept);
            }

            // Every chart account in the inclusive range gets a row, even when it has no postings.
            List<ChartOfAccountsTable> chartOfAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportTrialBalanceTable> data = new List<ReportTrialBalanceTable>();
            List<ReportTrialBalanceTable> result = null;

            // Postings are grouped by account number, keeping the first name and id of each group
            // and adding debit plus credit across the group. For example, postings of 100 and -40
            // on one account give 60.
            result = entries.GroupBy(i => i.accountNumber).Select(accountEntries => new ReportTrialBalanceTable
                {
                    accountNumber = accountEntries.Key,
                    accountName = accountEntries.First().accountName,
                    ytdAmount = accountEntries.Sum(i => (i.debitAmount + i.creditAmount)),
                    idCOA = accountEntries.First().idCOA
                }).ToList<ReportTrialBalanceTable>();
            ReportTrialBalanceTable row = new ReportTrialBalanceTable();
            row.accountName = gcoas[index].headerName;
            row.type = VeltaTec.HEADERROW_ONLY;
            data.Add(row);
            ReportTrialBalanceTable trbItemRow = null;

            foreach (ChartOfAccountsTable coa in chartOfAccounts)
            {
                trbItemRow = new ReportTrialBalanceTable();
                trbItemRow.accountName = VeltaTec.indent6Spaces + coa.accountName;
                trbItemRow.accountNumber = coa.accountNumber;
                trbItemRow.idCOA = coa.id;
                trbItemRow.endDate = options.endDate;
                trbItemRow.ytdAmount = getOpeningBalancesFromMaster(coa.id, beginningYear, options.idDept);
                // The account's opening balance comes first, then its period postings are added;
                // for example, 1,000 plus 60 gives 1,060.
                trbItemRow.ytdAmount += getYTDAmounts(result.Find(i => i.accountNumber == coa.accountNumber));
                trbItemRow.accountNumberStr = trbItemRow.accountNumber.ToString();
                // Item rows show negatives with a minus sign, such as -1,060.00, while the totals
                // below use parentheses, such as (1,060.00).
                trbItemRow.ytdAmountStr = trbItemRow.ytdAmount.ToString("###,###,###,##0.00"); ;
                // The debit, credit and amount columns are blanked, so only the YTD column carries
                // figures in this report.
                trbItemRow.debitStr = string.Empty;
                trbItemRow.creditStr = string.Empty;
                trbItemRow.amountStr = string.Empty;
                data.Add(trbItemRow);
            }
            // The Net Profit row belongs to this section, so its amount is included in the footer
            // total computed just below.
            if (netProfit)
            {
                ReportTrialBalanceTable trbNetProfit = new ReportTrialBalanceTable();
                trbNetProfit.accountName = "Net Profit";
                trbNetProfit.ytdAmount = netProfitOrLossTotal;
                trbNetProfit.ytdAmountStr = trbNetProfit.ytdAmount.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
                data.Add(trbNetProfit);
            }
            ReportTrialBalanceTable trbRowEnd = new ReportTrialBalanceTable();
            trbRowEnd.type = VeltaTec.FOOTERROW_ONLY;
            trbRowEnd.accountName = gcoas[index].totalName;
            // The footer sums ytdAmount over every row added so far, including any Net Profit row;
            // only the footer's text is filled, and its own amount field is left unset.
            trbRowEnd.ytdAmountStr = data.Sum(i => i.ytdAmount).ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            data.Add(trbRowEnd);
            ReportTrialBalanceTable trbEmptyRow = new ReportTrialBalanceTable();
            trbEmptyRow.type = VeltaTec.EMPTYROW_ONLY;
            data.Add(trbEmptyRow);

            return data;
        }

        /// <summary>
        /// Concatenates the twelve groups in three blocks: groups 0 to 2 under TOTAL ASSETS, 3 to 5
        /// under TOTAL LIABILITIES &amp; CAPITAL, and 6 to 11 under TOTAL SALES, EXPENSES &amp;
        /// OTHER. Each block total is taken from the section rows before zero suppression removes
        /// any. Finally, every row is stamped with the heading details the report prints.
        /// </summary>
        private List<ReportTrialBalanceTable> buildDataForTrialBalanceReport(ReportOptions options)
        {
            decimal grandTotal = 0;
            List<ReportTrialBalanceTable> datas = new List<ReportTrialBalanceTable>();
            List<ReportTrialBalanceTable> data = new List<ReportTrialBalanceTable>();
            // This one empty-row object is added after each of the first two totals, so the same
            // instance appears twice in the list.
            ReportTrialBalanceTable trbEmptyRow = new ReportTrialBalanceTable();
            trbEmptyRow.type = VeltaTec.EMPTYROW_ONLY;

            data = setTrialBalance(options, 0);
            // Each total is added before suppression runs, so removing zero rows cannot change it.
            grandTotal += data.Sum(i => i.ytdAmount);

            // Suppression keeps header rows, but removes every other row whose ytdAmount is zero,
            // not only the account rows.
            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 1);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 2);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            ReportTrialBalanceTable trbRowTotalAssets = new ReportTrialBalanceTable();
            trbRowTotalAssets.type = VeltaTec.FOOTERROW_ONLY;
            trbRowTotalAssets.accountName = "TOTAL ASSETS";
            trbRowTotalAssets.ytdAmountStr = grandTotal.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            datas.Add(trbRowTotalAssets);
            datas.Add(trbEmptyRow);

            grandTotal = 0;
            trbRowTotalAssets = null;

            data = setTrialBalance(options, 3);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 4);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            // Net profit is computed from groups 6 to 11, and the flag is raised only while group
            // 5 is built. That single section gains the Net Profit row, and its amount feeds the
            // TOTAL LIABILITIES & CAPITAL figure.
            netProfitOrLossTotal = getTotalsFromNetProfitOrLoss(options);
            netProfit = true;

            data = setTrialBalance(options, 5);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            // Clearing the flag keeps the row out of later sections and out of later department
            // blocks in the combined pass.
            netProfit = false;

            trbRowTotalAssets = new ReportTrialBalanceTable();
            trbRowTotalAssets.type = VeltaTec.FOOTERROW_ONLY;
            trbRowTotalAssets.accountName = "TOTAL LIABILITIES & CAPITAL";
            trbRowTotalAssets.ytdAmountStr = grandTotal.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            datas.Add(trbRowTotalAssets);
            datas.Add(trbEmptyRow);

            grandTotal = 0;
            trbRowTotalAssets = null;

            data = setTrialBalance(options, 6);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);
            
            // Group 7 is not added to grandTotal yet; its rows are adjusted for inventory first,
            // so the total counts the final rows.
            data = setTrialBalance(options, 7);

            if (glSetup.printInventoryPL)
            {
                // Inventory reports if GLSetup defined inventory account
                if (inventorySetup)
                {
                    // The inventory queries copy only the department and the dates; startDate was
                    // already set by the setTrialBalance call for group 7.
                    ReportOptions inventoryOptions = new ReportOptions();
                    inventoryOptions.idDept = options.idDept;
                    inventoryOptions.startDate = options.startDate;
                    inventoryOptions.endDate = options.endDate;

                    // Accounts are looked up by type: type 8 supplies postings and the opening
                    // balance, 9 and 10 give the names and numbers of the two computed rows, and
                    // 10 also supplies the ending postings.
                    int invCoa = 8;
                    int beginEndCoa = 9;
                    int endingCoa = 10;
                    ChartOfAccountsTable begInv = glc.populateCOAbyAcctType(beginEndCoa);
                    ChartOfAccountsTable endInv = glc.populateCOAbyAcctType(endingCoa);

                    ChartOfAccountsTable inventoryCOA = glc.populateCOAbyAcctType(invCoa);
                    if (inventoryCOA != null)
                    {
                        inventoryOptions.startAccountNumber = inventoryCOA.accountNumber;
                        inventoryOptions.endAccountNumber = inventoryCOA.accountNumber;

                        inventoryEntriesYTD = glc.populateTrialBalanceTable(inventoryOptions);
                    }

                    ChartOfAccountsTable endingInventoryCOA = glc.populateCOAbyAcctType(endingCoa);
                    if (endingInventoryCOA != null)
                    {
                        inventoryOptions.startAccountNumber = endingInventoryCOA.accountNumber;
                        inventoryOptions.endAccountNumber = endingInventoryCOA.accountNumber;

                        endingInventoryEntriesYTD = glc.populateTrialBalanceTable(inventoryOptions);
                    }

                    // The same department rules as setTrialBalance apply to both inventory lists.
                    // For -1 the master rows are narrowed again, which changes nothing, because
                    // setTrialBalance already kept only department 0.
                    if (options.idDept == 0)
                    {
                        // ALL
                    }
                    else if (options.idDept == -1)
                    {
                        // UNASSIGNED
                        inventoryEntriesYTD = inventoryEntriesYTD.FindAll(i => i.idDept == 0);
                        endingInventoryEntriesYTD = endingInventoryEntriesYTD.FindAll(i => i.idDept == 0);
                        masterEntries = masterEntries.FindAll(i => i.idDepartment == 0);
                    }
                    else if (options.idDept == -2)
                    {
                        // ALL without UNASSIGNED
                        inventoryEntriesYTD.RemoveAll(i => i.idDept == 0);
                        endingInventoryEntriesYTD.RemoveAll(i => i.idDept == 0);
                    }
                    else
                    {
                        // REGULAR DEPARTMENTS
                        inventoryEntriesYTD = inventoryEntriesYTD.FindAll(i => i.idDept == options.idDept);
                        endingInventoryEntriesYTD = endingInventoryEntriesYTD.FindAll(i => i.idDept == options.idDept);
                    }

                    // Account rows start with VeltaTec.indent6Spaces, so their names are trimmed
                    // before matching. The plain rows for the beginning and ending accounts are
                    // dropped before the computed ones go in.
                    if (begInv != null)
                        data.RemoveAll(i => i.accountName.Trim() == begInv.accountName);
                    if (endInv != null)
                        data.RemoveAll(i => i.accountName.Trim() == endInv.accountName);

                    // Must run after both inventory lists are filled and filtered; it returns the
                    // beginning row first and the ending row second.
                    List<ReportTrialBalanceTable> inventory = setInventory(options);
                    // The beginning row goes right after the header, and the ending row goes at
                    // Count - 2, just before the footer and blank row. For example, H, A, F, E
                    // becomes H, Beg, A, F, E and then H, Beg, A, End, F, E.
                    data.Insert(1, inventory[0]);
                    data.Insert(data.Count - 2, inventory[1]);
                }
                else
                {
                    // required setup inventory is not set, any inventory report should be disabled
                    data.RemoveAll(i => i.accountName == VeltaTec.SST_INVENTORY);
                }
            }
            else
            {
                // Without inventory printing, the type 9 account row is dropped by trimmed name;
                // when no such account exists, rows named SST_COGS are dropped instead.
                ChartOfAccountsTable begInventory = null;
                int coa = 9;

                begInventory = glc.populateCOAbyAcctType(coa);

                // Exclude Required COA 
                if (begInventory != null)
                    data.RemoveAll(i => i.accountName.Trim() == begInventory.accountName);
                else
                    data.RemoveAll(i => i.accountName == VeltaTec.SST_COGS);
            }

            // Taken after the swaps, so the removed rows are not counted and the inserted
            // inventory rows are.
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            data = setTrialBalance(options, 8);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 9);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 10);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 11);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            // The last block has no blank row after it, so the list always ends on this total.
            trbRowTotalAssets = new ReportTrialBalanceTable();
            trbRowTotalAssets.type = VeltaTec.FOOTERROW_ONLY;
            trbRowTotalAssets.accountName = "TOTAL SALES, EXPENSES & OTHER";
            trbRowTotalAssets.ytdAmountStr = grandTotal.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            datas.Add(trbRowTotalAssets);

            string deptName = string.Empty;
            MainDepartmentsTable dept = null;

            // 0 prints no department name, and -1 and -2 both print UNDEFINED. Any other id prints
            // the department name followed by its departmentID in brackets, or nothing when the id
            // is not in depts.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptName = VeltaTec.UNDEFINED;
                else if (options.idDept == -2)
                {
                    deptName = VeltaTec.UNDEFINED;
                }
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptName = dept.departmentName + "(" + dept.departmentID + ")";
                }
            }

            // These values are read once, so every row carries the same name and timestamp;
            // showPageCount comes from glSetup.numericSortVendors.
            string businessName = GetCompanyName();
            bool showPageCount = glSetup.numericSortVendors;
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

            for (int i = 0; i < datas.Count; i++)
            {
                // Joins asOf, the end date as MM/dd/yyyy, dash and the department name; for
                // department 0 the text ends right after the dash.
                datas[i].asOfDate = VeltaTec.asOf + options.endDate.Value.ToString("MM/dd/yyyy") + VeltaTec.dash + deptName;
                datas[i].businessName = businessName;
                datas[i].preparedBy = glSetup.preparedBy;
                datas[i].closingStatement = glSetup.closingStatement;
                datas[i].dateAndTime = dateAndTime;
                datas[i].showPageCount = showPageCount;
            }

            return datas;
        }

        /// <summary>
        /// Computes the beginning and ending inventory rows. It reads inventoryEntriesYTD,
        /// endingInventoryEntriesYTD and masterEntries as the build method and the group 7
        /// setTrialBalance call left them, so it must run after both.
        /// </summary>
        private List<ReportTrialBalanceTable> setInventory(ReportOptions options)
        {
            List<ReportTrialBalanceTable> inventory = new List<ReportTrialBalanceTable>();

            int invCoa = 8;
            int beginEndCoa = 9;
            int endingCoa = 10;

            ChartOfAccountsTable inventoryInfo = glc.populateCOAbyAcctType(invCoa);
            ChartOfAccountsTable begInv = glc.populateCOAbyAcctType(beginEndCoa);
            ChartOfAccountsTable endInv = glc.populateCOAbyAcctType(endingCoa);

            List<ReportTrialBalanceTable> entries = null;

            ReportTrialBalanceTable inventoryRow = new ReportTrialBalanceTable();

            DateTime inventoryStartDate = DateTime.MinValue;
            DateTime inventoryEndDate = DateTime.MinValue;
            DateTime endingInventoryStartDate = DateTime.MinValue;
            decimal beginningInventory = 0m;

            decimal balance = 0m;
            // The opening balance used by both rows is that of the type 8 account, for the year of
            // startDate, in the requested department.
            balance = getOpeningBalancesFromMaster(inventoryInfo.id, options.startDate.Value.Year, options.idDept);

            inventoryRow.accountName = VeltaTec.indent6Spaces + begInv.accountName;
            inventoryRow.accountNumber = begInv.accountNumber;
            inventoryRow.accountNumberStr = inventoryRow.accountNumber.ToString();
            // For a calendar year, a period starting on 1 January uses that opening balance alone,
            // while a later day in January adds type 8 postings from the start date to the end
            // date.
            if (glSetup.businessYearEnd.Equals(VeltaTec.CALENDAR_YEAR_END))
            {
                if (options.startDate.Value.Month == 1)
                {
                    if (options.startDate.Value.Day == 1)
                        inventoryRow.ytdAmount = balance;
                    else
                    {
                        inventoryStartDate = options.startDate.Value;
                        inventoryEndDate = options.endDate.Value;

                        List<ReportTrialBalanceTable> entriesYTD = inventoryEntriesYTD.FindAll(i => i.entryDate >= inventoryStartDate && i.entryDate <= inventoryEndDate && i.accountNumber >= inventoryInfo.accountNumber && i.accountNumber <= inventoryInfo.accountNumber);
                        inventoryRow.ytdAmount = (entriesYTD.Sum(i => (i.debitAmount + i.creditAmount))) + balance;
                    }
                }
                else
                {
                    // When the start falls after January, postings from 1 January to the last day
                    // of the month before the start month are added. For example, a start of 15
                    // April 2023 covers 1 January to 31 March 2023.
                    inventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
                    inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1, DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));

                    List<ReportTrialBalanceTable> entriesYTD = inventoryEntriesYTD.FindAll(i => i.entryDate >= inventoryStartDate && i.entryDate <= inventoryEndDate && i.accountNumber >= inventoryInfo.accountNumber && i.accountNumber <= inventoryInfo.accountNumber);
                    inventoryRow.ytdAmount = (entriesYTD.Sum(i => (i.debitAmount + i.creditAmount))) + balance;

                    beginningInventory = inventoryRow.ytdAmount;
                }
            }
            else
            {
                int endOfFiscalYear = int.Parse(glSetup.businessYearEnd);

                // The start month is compared with the closing month plus one. With a year end of
                // 6, a start on 1 July gives the opening balance alone, while any other start adds
                // type 8 postings from the start date to the end date.
                if (options.startDate.Value.Month == endOfFiscalYear + 1)
                {
                    if (options.startDate.Value.Day == 1)
                        inventoryRow.ytdAmount = balance;
                    else
                    {
                        inventoryStartDate = options.startDate.Value;
                        inventoryEndDate = options.endDate.Value;

                        List<ReportTrialBalanceTable> entriesYTD = inventoryEntriesYTD.FindAll(i => i.entryDate >= inventoryStartDate && i.entryDate <= inventoryEndDate && i.accountNumber >= inventoryInfo.accountNumber && i.accountNumber <= inventoryInfo.accountNumber);
                        inventoryRow.ytdAmount = (entriesYTD.Sum(i => (i.creditAmount + i.debitAmount))) + balance;
                    }
                }
                else
                {
                    inventoryStartDate = options.startDate.Value;
                    inventoryEndDate = options.endDate.Value;

                    List<ReportTrialBalanceTable> entriesYTD = inventoryEntriesYTD.FindAll(i => i.entryDate >= inventoryStartDate && i.entryDate <= inventoryEndDate && i.accountNumber >= inventoryInfo.accountNumber && i.accountNumber <= inventoryInfo.accountNumber);
                    inventoryRow.ytdAmount = (entriesYTD.Sum(i => (i.debitAmount + i.creditAmount))) + balance;
                }
            }
            inventoryRow.ytdAmountStr = formatAmount(inventoryRow.ytdAmount);

            inventory.Add(inventoryRow);

            ReportTrialBalanceTable endingInventory = new ReportTrialBalanceTable();

            endingInventory.accountName = VeltaTec.indent6Spaces + endInv.accountName;
            endingInventory.accountNumber = endInv.accountNumber;
            endingInventory.accountNumberStr = endingInventory.accountNumber.ToString();
            // Ending inventory sums type 10 postings from the period start to the end date; in the
            // fiscal case the start is recomputed from endDate by the same rule setTrialBalance
            // used.
            if (glSetup.businessYearEnd.Equals(VeltaTec.CALENDAR_YEAR_END))
            {
                endingInventoryStartDate = options.startDate.Value;
                entries = endingInventoryEntriesYTD.FindAll(i => i.entryDate >= endingInventoryStartDate && i.entryDate <= options.endDate.Value && i.accountNumber >= endingInventory.accountNumber && i.accountNumber <= endingInventory.accountNumber);
            }
            else
            {
                int endOfFiscalYear = int.Parse(glSetup.businessYearEnd);
                DateTime startOfFiscalYear = GetStartOfFinancialYear(options.endDate.Value, endOfFiscalYear % 12 + 1);
                endingInventoryStartDate = startOfFiscalYear;
                entries = endingInventoryEntriesYTD.FindAll(i => i.entryDate >= endingInventoryStartDate && i.entryDate <= options.endDate.Value && i.accountNumber >= endingInventory.accountNumber && i.accountNumber <= endingInventory.accountNumber);
            }
            // The opening balance is subtracted from the postings; for example, postings of 5,000
            // with an opening balance of 3,000 give 2,000.
            endingInventory.ytdAmount = decimal.One *(entries.Sum(i => (i.debitAmount + i.creditAmount)) - balance);

            endingInventory.ytdAmountStr = formatAmount(endingInventory.ytdAmount);
            inventory.Add(endingInventory);

            return inventory;
        }

        /// <summary>
        /// With useSpecialSymbols, the amount uses the current culture's currency format; otherwise
        /// negatives show in parentheses, so -250 becomes (250.00).
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (glSetup.useSpecialSymbols)
                return amount.ToString("C");
            return amount.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
        }

        /// <summary>
        /// Variant of the build method without computed inventory rows. When printInventoryPL is
        /// off, it removes both the type 9 and type 10 account rows from group 7; otherwise group 7
        /// is used as built. Its heading looks up any id other than 0 and -1, including -2, in
        /// depts.
        /// </summary>
        private List<ReportTrialBalanceTable> buildDataForTrialBalanceReport2(ReportOptions options)
        {
            decimal grandTotal = 0;
            List<ReportTrialBalanceTable> datas = new List<ReportTrialBalanceTable>();
            List<ReportTrialBalanceTable> data = new List<ReportTrialBalanceTable>();
            ReportTrialBalanceTable trbEmptyRow = new ReportTrialBalanceTable();
            trbEmptyRow.type = VeltaTec.EMPTYROW_ONLY;

            data = setTrialBalance(options, 0);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 1);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 2);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            ReportTrialBalanceTable trbRowTotalAssets = new ReportTrialBalanceTable();
            trbRowTotalAssets.type = VeltaTec.FOOTERROW_ONLY;
            trbRowTotalAssets.accountName = "TOTAL ASSETS";
            trbRowTotalAssets.ytdAmountStr = grandTotal.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            datas.Add(trbRowTotalAssets);
            datas.Add(trbEmptyRow);

            grandTotal = 0;
            trbRowTotalAssets = null;

            data = setTrialBalance(options, 3);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 4);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            netProfitOrLossTotal = getTotalsFromNetProfitOrLoss(options);
            netProfit = true;

            data = setTrialBalance(options, 5);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            netProfit = false;

            trbRowTotalAssets = new ReportTrialBalanceTable();
            trbRowTotalAssets.type = VeltaTec.FOOTERROW_ONLY;
            trbRowTotalAssets.accountName = "TOTAL LIABILITIES & CAPITAL";
            trbRowTotalAssets.ytdAmountStr = grandTotal.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            datas.Add(trbRowTotalAssets);
            datas.Add(trbEmptyRow);

            grandTotal = 0;
            trbRowTotalAssets = null;

            data = setTrialBalance(options, 6);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            data = setTrialBalance(options, 7);

            if (!glSetup.printInventoryPL)
            {
                ChartOfAccountsTable begInventory = null;
                ChartOfAccountsTable endInventory = null;
                int beginEndCoa = 9;
                int endingCoa = 10;

                begInventory = glc.populateCOAbyAcctType(beginEndCoa);
                endInventory = glc.populateCOAbyAcctType(endingCoa);

                if (begInventory != null)
                    data.RemoveAll(i => i.accountName.Trim() == begInventory.accountName);

                if (endInventory != null)
                    data.RemoveAll(i => i.accountName.Trim() == endInventory.accountName);
            }

            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 8);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 9);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 10);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);


            data = setTrialBalance(options, 11);
            grandTotal += data.Sum(i => i.ytdAmount);

            if (supressZeroAccounts)
                            data.RemoveAll(i => i.ytdAmount == decimal.Zero && i.type != VeltaTec.HEADERROW_ONLY);
            datas.AddRange(data);

            trbRowTotalAssets = new ReportTrialBalanceTable();
            trbRowTotalAssets.type = VeltaTec.FOOTERROW_ONLY;
            trbRowTotalAssets.accountName = "TOTAL SALES, EXPENSES & OTHER";
            trbRowTotalAssets.ytdAmountStr = grandTotal.ToString("#,###,###,##0.00;(#,###,###,##0.00)");
            datas.Add(trbRowTotalAssets);

            string deptName = string.Empty;
            MainDepartmentsTable dept = null;

            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptName = VeltaTec.UNDEFINED;
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptName = dept.departmentName + "(" + dept.departmentID + ")";
                }
            }

            string businessName = GetCompanyName();
            bool showPageCount = glSetup.numericSortVendors;
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

            for (int i = 0; i < datas.Count; i++)
            {
                datas[i].asOfDate = VeltaTec.asOf + options.endDate.Value.ToString("MM/dd/yyyy") + VeltaTec.dash + deptName;
                datas[i].businessName = businessName;
                datas[i].preparedBy = glSetup.preparedBy;
                datas[i].closingStatement = glSetup.closingStatement;
                datas[i].dateAndTime = dateAndTime;
                datas[i].showPageCount = showPageCount;
            }

            return datas;
        }

        /// <summary>
        /// Name alone, as stamped on the report rows; empty when no business info was loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Name followed by businessID in brackets, so a name X with id 7 gives X(7); empty when no
        /// business info was loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + "(" + mainBusinessInfo.businessID + ")";
            else
                return string.Empty;
        }

        /// <summary>
        /// Passes its arguments straight to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportTrialBalanceTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the layout named reportName from the XML file, binds the row list as its recordset
        /// and shows a maximized modal preview. The using block disposes the dialog once the
        /// preview closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportTrialBalanceTable> reportData)
        {
            // This new control is replaced by the preview control found inside the dialog; it is
            // configured only when the dialog holds no such control.
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog printPreviewDialog = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report = new C1.C1Report.C1Report();
                foreach (Control ctrl in printPreviewDialog.Controls)
                {
                    if (ctrl is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)ctrl;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;
                // On each wheel step, the scroll position resets to the top-left and scrolling
                // stays on only above 100% zoom. Each wheel step moves one page, and scrolling up
                // stops at page 0.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    double zoomLevel = cPrintPreviewControl.Zoom;
                    if (zoomLevel > 1.0)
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
                report.Load(reportFileXml, reportName);
                report.DataSource.Recordset = reportData;
                printPreviewDialog.Document = report.Document;
                printPreviewDialog.WindowState = FormWindowState.Maximized;
                printPreviewDialog.ShowDialog();
            }
        }

        /// <summary>
        /// Releases the designer components created in InitializeComponent before the base form is
        /// disposed.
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
        /// Designer setup only: the form has no controls of its own, and the report appears in its
        /// own preview dialog.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportTrialBalanceNew";
        }
    }
}
