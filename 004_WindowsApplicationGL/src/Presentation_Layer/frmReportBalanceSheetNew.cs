/*
 * Builds a balance sheet and its supporting schedule from the general ledger and shows them in a
 * print preview. A constructor that takes ReportOptions first loads the chart of accounts, the
 * account groups, the setup and the departments. printTheReport then picks a single-department
 * path or an all-departments path. Both paths load ledger rows and opening balances for the fiscal
 * year ending at options.endDate into fields that the row builders read. buildDataForBSReport runs
 * the first six account groups through setDataForCurrentGroup, optional sub-group handling and
 * formatCurrentGroup, and adds a net profit or loss line taken from groups 6 to 11;
 * buildDataForBSSupportingScheduleReport lists each consolidated range account by account. State
 * moves through fields and through the shared options object, whose account range and department
 * are rewritten between calls, so the order of calls matters.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using CoolPrintPreview;
using System.Drawing;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// A host form whose option-taking constructors do all the work; InitializeComponent adds no
    /// controls to it.
    /// </summary>
    public class frmReportBalanceSheetNew : Form
    {
        /// <summary>
        /// Folder that report layout XML files are read from; the report handlers append the file
        /// name and extension.
        /// </summary>
        private string reportPath;
        /// <summary>
        /// Business-layer gateway used for every database read in this form.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Chart of accounts, loaded once; verifyChartOfAccounts edits consolidation ranges on
        /// these objects in place before each report is built.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Account groups read by fixed index: entries 0 to 5 are the balance sheet sections, and
        /// entries 6 to 11 give the account range whose totals become the net profit or loss line.
        /// With fewer than twelve entries the indexing throws.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Business info used for the name stamped on every row; when it is null the name is left
        /// blank.
        /// </summary>
        private MainBusinessInfoTable mainBusinessTable;
        /// <summary>
        /// Setup values: fiscal year end, page-break and rounding options, section header texts,
        /// preparer and closing statement.
        /// </summary>
        private GLSetupTable glSetUp;
        /// <summary>
        /// Departments without the one whose ID is '9999'; if the list is empty, printTheReport
        /// turns any department choice into company wide.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        private GLLog glErrorLog;
        /// <summary>
        /// Opening balances for the fiscal year, filtered to the department being printed;
        /// getOpeningBalancesFromMaster reads them.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// Ledger rows for the balance sheet account range, filtered to the department being
        /// printed; the row builders sum their debit and credit amounts.
        /// </summary>
        private List<ReportBSTable> recordsForBSReport;
        /// <summary>
        /// Unfiltered lists for the all-departments path, with department 0 rows removed;
        /// masterEntries and recordsForBSReport are filtered again from these for each department.
        /// </summary>
        private List<GLMasterTable> masterEntriesALL;
        private List<ReportBSTable> recordsForBSReportALL;
        /// <summary>
        /// Groups flagged as sub-groups; after SetGroupIdForSubheaders their id holds the id of the
        /// enclosing group, not their own.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> subHeaders;
        /// <summary>
        /// When true, setDataForCurrentGroup appends the net profit or loss row;
        /// buildDataForBSReport sets it only around the call for the last group.
        /// </summary>
        private bool netProfit;
        /// <summary>
        /// Net profit or loss amount, computed by buildDataForBSReport before the liability
        /// sections are built.
        /// </summary>
        private decimal netProfitOrLossTotal;
        /// <summary>
        /// Holds the chart-of-accounts id, not an account number, of the beginning inventory
        /// account, or 0 when there is none; that account's opening balance is left out of the net
        /// profit total.
        /// </summary>
        private long beginningInventory;

        /// <summary>
        /// Set from options.specialCase; selects the layouts that show account numbers and fills
        /// accountNumberString.
        /// </summary>
        private bool includeAccountNumbers;

        /// <summary>
        /// Optional overrides for report name, preparer, closing statement and timestamp, applied
        /// only when its changedValues flag is set.
        /// </summary>
        private GLCustomReportInfo customerReportInfo;
        /// <summary>
        /// Account numbers after which setDataForCurrentGroup marks a page break; stays empty
        /// unless the setup string passes the digits-and-commas check in initData.
        /// </summary>
        private List<float> pageBreakAcctNumbers;

        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Only initializes fields; it loads no data and prints nothing, so after this constructor
        /// alone the builders would find glSetUp and coas null.
        /// </summary>
        public frmReportBalanceSheetNew()
        {
            reportPath = VeltaTec.reportPath;
            
            glc = new GLController();
            coas = null;
            gcoas = null;
            mainBusinessTable = null;
            glSetUp = null;
            depts = null;
            glErrorLog = null;
            masterEntries = null;
            recordsForBSReport = null;
            masterEntriesALL = null;
            recordsForBSReportALL = null;
            subHeaders = null;
            netProfit = false;
            netProfitOrLossTotal = 0;
            beginningInventory = 0;
            includeAccountNumbers = false;
            customerReportInfo = null;
            pageBreakAcctNumbers = new List<float>();
            components = null;
            InitializeComponent();
        }

        /// <summary>
        /// Runs the log setup, then the data load, then printing, and each chosen report opens in a
        /// modal preview before the constructor returns. initData must run before printTheReport
        /// because printTheReport reads glSetUp and depts.
        /// </summary>
        public frmReportBalanceSheetNew(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;

            glc = new GLController();
            coas = null;
            gcoas = null;
            mainBusinessTable = null;
            glSetUp = null;
            depts = null;
            glErrorLog = null;
            masterEntries = null;
            recordsForBSReport = null;
            masterEntriesALL = null;
            recordsForBSReportALL = null;
            subHeaders = null;
            netProfit = false;
            netProfitOrLossTotal = 0;
            beginningInventory = 0;
            includeAccountNumbers = false;
            customerReportInfo = null;
            pageBreakAcctNumbers = new List<float>();
            components = null;

            InitializeComponent();
            initGLLog();
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Same sequence as the options-only constructor, but customerReportInfo is set before
        /// printing so that buildDataForBSReport can apply its overrides.
        /// </summary>
        public frmReportBalanceSheetNew(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            reportPath = VeltaTec.reportPath;

            glc = new GLController();
            coas = null;
            gcoas = null;
            mainBusinessTable = null;
            glSetUp = null;
            depts = null;
            glErrorLog = null;
            masterEntries = null;
            recordsForBSReport = null;
            masterEntriesALL = null;
            recordsForBSReportALL = null;
            subHeaders = null;
            netProfit = false;
            netProfitOrLossTotal = 0;
            beginningInventory = 0;
            includeAccountNumbers = false;
            customerReportInfo = null;
            pageBreakAcctNumbers = new List<float>();
            components = null;

            customerReportInfo = reportInfo;

            InitializeComponent();
            initGLLog();
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Splits the comma-separated page-break setting into numbers, trimming each piece and
        /// skipping pieces that fail to parse, so '1010,,2000' yields 1010 and 2000.
        /// </summary>
        private List<float> GetPakeBreakAcctNumbers()
        {
            List<string> pbAfterStrAcnt = glSetUp.pageBreakAfterAccounts.Split(',').ToList();
            List<float> pbAfterFloatAcnt = new List<float>();
            foreach (string ac in pbAfterStrAcnt ) {
                float acNumFloat;
                if (float.TryParse(ac.TrimStart().TrimEnd(), out acNumFloat))
                    pbAfterFloatAcnt.Add(acNumFloat);
            }
            return pbAfterFloatAcnt;
        }

        /// <summary>
        /// Loads everything the builders need. If the fiscal year end is still empty after the
        /// setup form, it returns early and leaves mainBusinessTable, gcoas, subHeaders and depts
        /// null; printTheReport then does nothing, because it checks the same field first.
        /// </summary>
        private void initData()
        {
            coas = glc.populateChartOfAccounts();
            // Takes the first account whose type is the beginning-inventory type; only its id is
            // kept.
            ChartOfAccountsTable beginningInv = coas.Find(x => x.accountType == (int)chartOfAccounts.inventoryBegin);
            if (beginningInv != null)
            {
                beginningInventory = beginningInv.id;
            }
            glSetUp = glc.populateGLSetup();

            // Reporting needs the fiscal year end, so the user is sent to the setup form and the
            // setup is read again afterwards; if it is still empty, no report is built.
            if(glSetUp.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup();
                if (glSetUp.businessYearEnd == string.Empty)
                    return;
            }
            mainBusinessTable = glc.populateMainBusinessInfo();
            gcoas = glc.populateGroupChartOfAccounts();

            // FindAll returns the same group objects that gcoas holds, so the id rewrite that
            // follows changes those entries in gcoas too.
            subHeaders = gcoas.FindAll(i => i.subGroup == true);

            if (subHeaders.Count != 0)
            {
                SetGroupIdForSubheaders();
            }

            depts = glc.populateMainDepartments();
            // Removes the excluded department before any department loop or lookup uses the list.
            depts = deptSpecialCase(depts);

            // The empty check comes first because All returns true for an empty string. Only a
            // setting made of digits and commas is used here; a single space or decimal point
            // makes this step skip the whole setting.
            if (glSetUp.pageBreakAfterAccounts != string.Empty)
            {
                bool formatIsValid = glSetUp.pageBreakAfterAccounts.All(c => char.IsDigit(c) || c == ',');
                if (formatIsValid) pageBreakAcctNumbers = GetPakeBreakAcctNumbers();
            }
            
        }

        /// <summary>
        /// Shows an error and opens the setup form modally so the user can enter the year end; the
        /// caller then reads the setup again.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("You need to enter information in field Business End Of Year. Please do so before printing your Balance Sheet.", "Enter Business Year End", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions frmGLS = new frmGLSetupInformationAndOptions();
            frmGLS.VisualStyle = VeltaTec.visualStyle;
            frmGLS.ShowDialog();
        }

        /// <summary>
        /// Replaces each sub-group's own id with the id of the group whose range encloses its
        /// header account. buildDataForBSReport then matches sub-groups to sections by the ids 1 to
        /// 6.
        /// </summary>
        private void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < subHeaders.Count; ++i)
            {
                subHeaders[i].id = GetGroupId(subHeaders[i].headerAccount);
            }
        }

        /// <summary>
        /// Returns the id of the first group whose header and total accounts strictly enclose
        /// accountNum, or 0 if no group does. For a group from 1000 to 1999, 1100 matches but 1000
        /// does not, so a sub-group never matches its own entry.
        /// </summary>
        private long GetGroupId(float accountNum)
        {
            long groupId = 0;
            foreach (GLGroupChartOfAccountsTable gCoa in gcoas)
            {
                if (accountNum > gCoa.headerAccount && accountNum < gCoa.totalAccount)
                {
                    groupId = gCoa.id;
                    break;
                }
            }
            return groupId;
        }

        //We need to remove Auto from the list of departments.  No reporting on Balance Sheet by Auto Department.
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Removes only the first department with that ID; the list passed in is changed and
            // also returned.
            int autoDeptIndex = departments.FindIndex(i => i.departmentID == "9999");
            if (autoDeptIndex != -1)
                departments.RemoveAt(autoDeptIndex);
            return departments;
        }

        private void initGLLog()
        {
            glErrorLog = new GLLog();
        }

        /// <summary>
        /// Handles one department, company wide, or unassigned rows: records are loaded and
        /// filtered once, then each token of the pipe-separated optionsChosen selects a report. A
        /// token that matches no known name is ignored, and a repeated token shows that report
        /// again.
        /// </summary>
        private void bsReportHandler(ReportOptions options)
        {

            string reportFileName = string.Empty;
            string reportFilePath = string.Empty;
            string reportFile = string.Empty;

            getRecordsForBSReport(options);


            string[] reports = options.optionsChosen.Split('|');

            foreach(string report in reports)
            {
                if(report.Equals(AMEStrings.balanceSheetMainReport))
                {
                    if (includeAccountNumbers)
                    {
                        reportFileName = AMEStrings.reportXmlBalanceSheetWithAccounts;
                        reportFile = AMEStrings.fileNameForBalanceSheetWithAccountsNumbers;
                    }
                    else
                    {
                        reportFileName = AMEStrings.reportXmlBalanceSheet;
                        reportFile = AMEStrings.fileNameForBalanceSheet;
                    }
                    // The layout path is reportPath plus file name plus XML extension;
                    // reportFileName names the report definition inside that file.
                    reportFilePath = reportPath + reportFile + AMEStrings.reportExtensionXml;
                    createTheReport(reportFileName, reportFilePath, buildDataForBSReport(options));
                }

                if (report.Equals(AMEStrings.balanceSheetSupportingScheduleReport))
                {
                    if (includeAccountNumbers)
                    {
                        reportFileName = AMEStrings.reportXmlBalanceSheetSuppScheduleWithAccounts;
                        reportFile = AMEStrings.fileNameForBalanceSheetSupportingScheduleWithAccountsNumbers;
                    }
                    else
                    {
                        reportFileName = AMEStrings.reportXmlBalanceSheetSupportingSchedule;
                        reportFile = AMEStrings.fileNameForBalanceSheetSupportingSchedule;
                    }

                    reportFilePath = reportPath + reportFile + AMEStrings.reportExtensionXml;
                    createTheReport(reportFileName, reportFilePath, buildDataForBSSupportingScheduleReport(options));
                }

                if (report.Equals(AMEStrings.balanceSheetCoverSheetReport))
                {
                    // The cover sheet form is only constructed; nothing here shows it or keeps the
                    // reference.
                    frmReportCoverSheet frmCover = new frmReportCoverSheet(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Handles options.idDept == -2. It builds one combined report for all departments except
        /// department 0, followed by one report per department, all joined into a single preview
        /// with page breaks between them.
        /// </summary>
        private void bsReportHandlerOptionALL(ReportOptions options)
        {
            string reportFileName = string.Empty;
            string reportFilePath = string.Empty;
            string reportFile = string.Empty;

            getRecordsForBSReport(options);

            // The first pass uses the combined lists, so its figures cover every department except
            // 0.
            masterEntries = masterEntriesALL;
            recordsForBSReport = recordsForBSReportALL;

            string[] reports = options.optionsChosen.Split('|');

            foreach (string report in reports)
            {
                if (report.Equals(AMEStrings.balanceSheetMainReport))
                {
                    if (includeAccountNumbers)
                    {
                        reportFileName = AMEStrings.reportXmlBalanceSheetWithAccounts;
                        reportFile = AMEStrings.fileNameForBalanceSheetWithAccountsNumbers;
                    }
                    else
                    {
                        reportFileName = AMEStrings.reportXmlBalanceSheet;
                        reportFile = AMEStrings.fileNameForBalanceSheet;
                    }
                    reportFilePath = reportPath + reportFile + AMEStrings.reportExtensionXml;
                    List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
                    dataForBSReport.AddRange(buildDataForBSReport(options));
                    // buildDataForBSReport always returns its title and total rows, so the list is
                    // never empty and the last index is valid.
                    dataForBSReport[dataForBSReport.Count - 1].pageOptions = "With Page Break";
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        // options.idDept is rewritten for each department, so the net profit
                        // records are filtered for that department and its name is printed.
                        options.idDept = dept.id;
                        // The filter has to be applied before the build because the row builders
                        // read these fields instead of taking them as parameters.
                        recordsForBSReport = recordsForBSReportALL.FindAll(i => i.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);
                        List<ReportBSTable> d = buildDataForBSReport(options);
                        d[d.Count - 1].pageOptions = "With Page Break"; 
                        dataForBSReport.AddRange(d);
                    }
                    // Clears the break on the final row so that no break follows the last
                    // department.
                    dataForBSReport[dataForBSReport.Count - 1].pageOptions = "";
                    createTheReport(reportFileName, reportFilePath, dataForBSReport);
                }

                if (report.Equals(AMEStrings.balanceSheetSupportingScheduleReport))
                {
                    // This branch always uses the layout without account numbers, whatever
                    // includeAccountNumbers is.
                    reportFileName = AMEStrings.reportXmlBalanceSheetSupportingSchedule;
                    reportFile = AMEStrings.fileNameForBalanceSheetSupportingSchedule;

                    reportFilePath = reportPath + reportFile + AMEStrings.reportExtensionXml;
                    // Reloading restores the combined lists, because the main report branch can
                    // leave masterEntries and recordsForBSReport filtered to the last department.
                    getRecordsForBSReport(options);

                    masterEntries = masterEntriesALL;
                    recordsForBSReport = recordsForBSReportALL;

                    List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
                    dataForBSReport.AddRange(buildDataForBSSupportingScheduleReport(options));
                    // The schedule builder adds a blank row when it finds nothing, so indexing the
                    // last row is valid here too.
                    dataForBSReport[dataForBSReport.Count - 1].pageOptions = "With Page Break";
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;
                        recordsForBSReport = recordsForBSReportALL.FindAll(i => i.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);
                        List<ReportBSTable> d = buildDataForBSSupportingScheduleReport(options);
                        d[d.Count - 1].pageOptions = "With Page Break";
                        dataForBSReport.AddRange(d);
                    }
                    dataForBSReport[dataForBSReport.Count - 1].pageOptions = "";
                    createTheReport(reportFileName, reportFilePath, dataForBSReport);
                }

                if (report.Equals(AMEStrings.balanceSheetCoverSheetReport))
                {
                    frmReportCoverSheet frmCover = new frmReportCoverSheet(options.endDate.Value);
                }
                // Resets the all-departments marker so the next report token starts again with the
                // combined pass.
                options.idDept = -2;
            }
        }

        /// <summary>
        /// Chooses the path from options.idDept: -2 means all departments one after another, and
        /// any other value means one filtered report. Nothing is built when no report was chosen or
        /// the year end is still empty, which also keeps the null depts left by an early return in
        /// initData from being touched.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.specialCase)
                includeAccountNumbers = true;

            if (options.optionsChosen != string.Empty && glSetUp.businessYearEnd != string.Empty)
            {
                //If departments list is empty, then all departments printed is the same as Option 0 (Company Wide)
                if (depts.Count == 0) options.idDept = 0;
                
                if (options.idDept == -2)
                    bsReportHandlerOptionALL(options);
                else
                    bsReportHandler(options);
            }
        }

        /// <summary>
        /// Builds the single row of a cover sheet and reuses generic columns: the address line goes
        /// in col1AccountTotalStr, city and zip in col2AccountSubTotalStr, and the phone number in
        /// deptStr.
        /// </summary>
        private List<ReportBSTable> buildDataForBSCoverSheetReport(ReportOptions options)
        {
            List<ReportBSTable> data = new List<ReportBSTable>();

            ReportBSTable record47 = new ReportBSTable();

            MainBusinessInfoTable businessInfo = glc.populateMainBusinessInfo();

            MainAddressInfoTable address = glc.populateMainAddresInfo(businessInfo.idAddressInfo);

            if (businessInfo != null)
            {
                record47.businessName = businessInfo.businessName;
                record47.col1AccountTotalStr = address.address1;
                record47.col2AccountSubTotalStr = address.city + ", " + address.zip;
                record47.asOfDate = options.endDate.Value.ToShortDateString();
                record47.preparedBy = glSetUp.preparedBy;
                record47.deptStr = address.phone;

                if (record47.preparedBy.Equals(""))
                    record47.preparedBy = string.Empty;
                if (record47.deptStr.Equals(string.Empty))
                    record47.deptStr = string.Empty;
            }

            data.Add(record47);

            return data;
        }

        /// <summary>
        /// Sums debit plus credit of the report rows for the current options. It first filters by
        /// department with the same codes as getRecordsForBSReport: 0 keeps all rows, -1 keeps only
        /// department 0, -2 drops department 0, and any other value keeps that department.
        /// </summary>
        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            List<ReportData> records = glc.populateGLReport(options);
            decimal sum = 0;

            if (options.idDept == 0)
            {
                //No need to do anything.  It is company wide.
            }
            else if (options.idDept == -1)
            {
                records = records.FindAll(i => i.idDept == 0);
            }
            else if (options.idDept == -2)
            {
                records.RemoveAll(i => i.idDept == 0);
            }
            else
            {
                records = records.FindAll(i => i.idDept == options.idDept);
            }

            sum = records.Sum(i => i.debit + i.credit);

            // Math.Round to zero decimals rounds half to even, so 1234.50 becomes 1234, 1235.50
            // becomes 1236, and 12.60 becomes 13 rather than 12.
            if (glSetUp.truncateCentsOnBalanceSheet)
                sum = Math.Round(sum, 0);
            
            return sum;
        }

        /// <summary>
        /// Business name alone, as stamped on every row; getCompanyName below adds the business ID
        /// and a title instead.
        /// </summary>
        private string GetCompanyName()
        {

            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Returns the business name, its ID and ' - Balance Sheet', or an empty string when
        /// business info was not loaded.
        /// </summary>
        private string getCompanyName()
        {

            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + " " + mainBusinessTable.businessID + " - Balance Sheet";
            else
                return string.Empty;
        }

        /// <summary>
        /// Section title row: the name is prefixed with sixteen spaces and the row is typed TITLE.
        /// </summary>
        private ReportBSTable setTitle(string titleName)
        {
            ReportBSTable record48 = new ReportBSTable();
            record48.accountName = "                " + titleName;
            record48.accountType = "TITLE";
            return record48;
        }

        /// <summary>
        /// Section total row, prefixed with fifteen spaces and typed TITLE-TOTALS; the caller fills
        /// col3AccountGeneralTotalStr.
        /// </summary>
        private ReportBSTable setTitleTotals(string titleTotalName)
        {
            ReportBSTable record48 = new ReportBSTable();
            record48.accountName = "               " + titleTotalName;
            record48.accountType = "TITLE-TOTALS";
            return record48;
        }

        /// <summary>
        /// Clears any consolidation range that does not reach past its own account, for example
        /// 1200 consolidating through 1150 or through 1200, so the builders treat that account as a
        /// plain one. The change is made on the shared coas objects and lasts for the life of the
        /// form.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string message = string.Empty;
            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru == 0) continue;
                else
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        // Put the field accountConsolidateThru to Zero
                        coa.accountConsolidateThru = 0;
                    }
                }
            }
        }
        
        /// <summary>
        /// Returns the first day of the fiscal year that contains date, for a year starting in the
        /// given month. A date in March with start month 7 gives 1 July of the previous calendar
        /// year; a month outside 1 to 12 throws ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date,
                                        int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("The start month must be between 1 and 12.", "startMonthOfFinancialYear");

            DateTime start = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            if (date.Month < startMonthOfFinancialYear)
            {
                start = start.AddYears(-1);
            }
            return start;
        }
    
        /// <summary>
        /// Sets options.startDate to the start of the fiscal year that options.endDate falls in,
        /// then loads ledger rows and opening balances for the balance sheet range, filtered by
        /// department. For -2 the rows go into the ALL lists, and the method returns without
        /// touching the per-department lists.
        /// </summary>
        private void getRecordsForBSReport(ReportOptions options)
        {
            verifyChartOfAccounts();

            int year = 0; 

            // A setting equal to Globals.endDateDec31 means a calendar fiscal year, starting on 1
            // January of the end date's year.
            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
                year = options.endDate.Value.Year;
            }
            else
            {
                // Otherwise the setting is read as the closing month number, and int.Parse throws
                // on anything else. The year starts the next month: 6 gives 7, and 12 wraps to 1
                // through month % 12 + 1. Master entries are loaded for the calendar year in which
                // the fiscal year starts.
                int month = int.Parse(glSetUp.businessYearEnd);
                DateTime startDate = GetStartOfFinancialYear(options.endDate.Value, month % 12 + 1);
                options.startDate = startDate;
               
                year = startDate.Year;
            }

            // The loaded range runs from the header of group 0 to the total of group 5.
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;

            if (options.idDept == -2)
            {
                recordsForBSReportALL = glc.populateBSTable(options);
                masterEntriesALL = glc.populateGLMasterByYear(year);
                // Department 0 rows are excluded from the all-departments figures.
                recordsForBSReportALL.RemoveAll(i => i.idDept == 0);
                masterEntriesALL.RemoveAll(i => i.idDepartment == 0);
            }
            else
            {
                recordsForBSReport = glc.populateBSTable(options);
                masterEntries = glc.populateGLMasterByYear(year);
            }

            if (options.idDept == 0)
            {
                //No need to do anything.  It is company wide.
            }
            else if (options.idDept == -1)
            {
                recordsForBSReport = recordsForBSReport.FindAll(i => i.idDept == 0);
                masterEntries = masterEntries.FindAll(i => i.idDepartment == 0);
            }
            else if (options.idDept == -2)
            {
                return;
            }
            else
            {
                recordsForBSReport = recordsForBSReport.FindAll(i => i.idDept == options.idDept);
                masterEntries = masterEntries.FindAll(i => i.idDepartment == options.idDept);
            }
        }

        /// <summary>
        /// Inserts a PageBreak row after every row whose account number matches an entry in the
        /// comma-separated setting, and the same instance is inserted at each match. Each insertion
        /// shifts later rows down by one; the loop bound is read again on each pass, so those rows
        /// are still visited. This step does not require the digits-and-commas format, and pieces
        /// that fail to parse are skipped.
        /// </summary>
        private List<ReportBSTable> setPageBreakAfterAccount(List<ReportBSTable> dataForBSReport)
        {
            ReportBSTable record404 = new ReportBSTable();
            record404.accountType = "PageBreak";

            string[] accounts = glSetUp.pageBreakAfterAccounts.Split(',');

            foreach (string account in accounts)
            {
                for (int i = 0; i < dataForBSReport.Count; i++)
                {
                    float accountNumber = 0;
                    bool success = float.TryParse(account, out accountNumber);

                    if (success)
                    {
                        if (dataForBSReport[i].accountNumber == float.Parse(account))
                            dataForBSReport.Insert(i + 1, record404);
                    }
                }
            }
            return dataForBSReport;

        }

        /// <summary>
        /// Sum of the opening balances in masterEntries for one chart-of-accounts id; 0 when the
        /// account has no entry.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal sum;
            sum = 0;

            sum = masterEntries.FindAll(i => i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);

            return sum;
        }

        /// <summary>
        /// Sums debit plus credit of every ledger row whose account number falls in the inclusive
        /// range from coa.accountNumber to coa.accountConsolidateThru, so a range from 1000 through
        /// 1300 counts both 1000 and 1300.
        /// </summary>
        private decimal consolidateGLEntries(ChartOfAccountsTable coa)
        {
            return recordsForBSReport.FindAll(i => i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru).Sum(i => i.debitAmount + i.creditAmount);
        }

        /// <summary>
        /// Adds the opening balances of each account in the given list that falls in the same
        /// inclusive range. Accounts outside the list are not counted, even when their numbers fall
        /// in the range.
        /// </summary>
        private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts)
        {
            decimal sum;
            sum = 0;
            List<ChartOfAccountsTable> entriesInRange = accounts.FindAll(i => i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru);

            foreach (ChartOfAccountsTable rangeAccounts in entriesInRange)
            {
                sum += getOpeningBalancesFromMaster(rangeAccounts.id);
            }

            return sum;
        }

        /// <summary>
        /// Finds where a consolidated range ends in accounts, relying on ascending account order.
        /// It returns the index of the account numbered exactly accountConsolidateThru; failing
        /// that, the index just before the first account numbered above it; and if no account
        /// reaches it and none is numbered 0, accounts.Count. With 1000, 1100, 1200 and 1300, the
        /// value 1150 gives 1, 1200 gives 2 and 1400 gives 4.
        /// </summary>
        private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            // Get the default index assuming the user did enter the account's accountConsolidateThru equal to the last account number in the Chart Of Accounts
            int index = accounts.FindIndex(i => i.accountNumber == accountConsolidateThru);
            if (index == -1)
            {
                float accountNumber = 0;
                foreach (ChartOfAccountsTable child in accounts) {
                    if (accountConsolidateThru > child.accountNumber) continue;
                    else
                    {
                        accountNumber = child.accountNumber;
                        break;
                    }
                }
                index = accounts.FindIndex(i => i.accountNumber == accountNumber);
                if (index == -1) return accounts.Count();
                else return index - 1;
            }
            else return index;
        }

        private void setAll()
        { 
        }

        /// <summary>
        /// Builds the supporting schedule for one group. For each consolidating account in the
        /// range it lists every account in the consolidated range with its own balance, followed by
        /// a dashed line, a total and a blank spacer row. The caller passes sign as 1 for the first
        /// three groups and -1 for the rest.
        /// </summary>
        private List<ReportBSTable> setDataSupportingScheduleForCurrentGroup(ReportOptions options, int sign)
        {
            List<ChartOfAccountsTable> coasInRange = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            
            List<ReportBSTable> dataForCurrentGroup = new List<ReportBSTable>();
            List<ReportBSTable> result = new List<ReportBSTable>();
            ReportBSTable groupName = null;

            List<ChartOfAccountsTable> assetGroup = coasInRange.FindAll(i => i.accountConsolidateThru != 0);
            
            int index = 0;

            // The loop walks only the consolidating accounts, and setNextIndex plus index++ skip
            // any consolidating account nested inside the current range. With 1000 (through 1300),
            // 1150 (through 1180) and 1400, the range ending at 1300 gives index 1, and index++
            // goes straight to 1400.
            while (index < assetGroup.Count())
            {
                
                float start = assetGroup[index].accountNumber;
                float end = assetGroup[index].accountConsolidateThru;

                List<ChartOfAccountsTable> currentGroupAccounts = coasInRange.FindAll(i => (i.accountNumber >= start) && (i.accountNumber <= end));

                foreach (ChartOfAccountsTable coa in currentGroupAccounts)
                {
                    groupName = new ReportBSTable();
                    groupName.accountName = "    " + coa.accountName;
                    groupName.accountNumber = coa.accountNumber;

                    // Each listed account shows its own ledger total plus opening balance, not a
                    // consolidated figure; the truncate setting is not applied in the schedule.
                    groupName.col1AccountTotal = sign * recordsForBSReport.FindAll(j => j.accountNumber == coa.accountNumber).Sum(j => j.debitAmount + j.creditAmount);
                    
                    groupName.col1AccountTotal += sign * getOpeningBalancesFromMaster(coa.id);

                    // With special symbols a negative amount prints in parentheses, so -200 shows
                    // as (200.00); otherwise it shows as -200.00.
                    groupName.col1AccountTotalStr = glSetUp.useSpecialSymbols ? groupName.col1AccountTotal.ToString("#,##0.00;(#,##0.00)") : groupName.col1AccountTotal.ToString("#,##0.00");

                    dataForCurrentGroup.Add(groupName);
                }
                index = setNextIndex(assetGroup, assetGroup[index].accountConsolidateThru);
                // The first account of the range becomes the schedule title, so its leading spaces
                // are trimmed. The range always contains at least the consolidating account
                // itself, so index 0 exists.
                dataForCurrentGroup[0].accountName = dataForCurrentGroup[0].accountName.TrimStart();
                dataForCurrentGroup[0].accountType = "TITLE";
                // A zero title amount prints blank, but the title's amount still counts in the
                // total below.
                if (dataForCurrentGroup[0].col1AccountTotal == 0)
                    dataForCurrentGroup[0].col1AccountTotalStr = string.Empty;

                // Allow only accounts with amounts which are not Zero.
                dataForCurrentGroup.RemoveAll(i => i.col1AccountTotal == 0 && i.accountType != "TITLE-SUB-TOTAL" && i.accountType != "TITLE");

                groupName = new ReportBSTable();
                groupName.col1AccountTotalStr = "-------------";
                dataForCurrentGroup.Add(groupName);

                ReportBSTable groupGrandTotal = new ReportBSTable();
                groupGrandTotal.accountName = "      Total" + " " + dataForCurrentGroup[0].accountName;
                // The total sums what remains after zero rows are removed: a title at 0 with 1010
                // at 500 and 1030 at -200 prints 300.00.
                groupGrandTotal.col1AccountTotalStr = glSetUp.useSpecialSymbols ? dataForCurrentGroup.Sum(i => i.col1AccountTotal).ToString("#,##0.00;(#,##0.00)") : dataForCurrentGroup.Sum(i => i.col1AccountTotal).ToString("#,##0.00");
                dataForCurrentGroup.Add(groupGrandTotal);

                ReportBSTable rb = new ReportBSTable();
                dataForCurrentGroup.Add(rb);

                result.AddRange(dataForCurrentGroup);
                dataForCurrentGroup.Clear();

                index++;
            }

            return result;
        }

        /// <summary>
        /// Builds the detail rows for one group range. Each row is the account's ledger debit plus
        /// credit and opening balance, times sign, and a consolidating account folds its whole
        /// range into a single row. Rows with a zero amount are dropped, and when netProfit is set
        /// a net profit or loss row is appended, even if its amount is zero.
        /// </summary>
        private List<ReportBSTable> setDataForCurrentGroup(ReportOptions options, int sign)
        {
            List<ChartOfAccountsTable> coasInRange = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportBSTable> dataForCurrentGroup = new List<ReportBSTable>();
            ReportBSTable groupName = null;

            for (int i = 0; i < coasInRange.Count();i++ )
            {
                groupName = new ReportBSTable();
                groupName.accountName = "    " + coasInRange[i].accountName;
                
                groupName.accountNumber = coasInRange[i].accountNumber;

                if (glSetUp.pageBreakAfterAccounts != string.Empty)
                {
                    // The account number is compared as a float with the parsed setting, so
                    // account 1010 matches the entry '1010'.
                    bool flag = pageBreakAcctNumbers.Contains(groupName.accountNumber);
                    if (flag) groupName.pageOptions = "With Page Break";
                }

                // A consolidating account absorbs every account in its range, and setNextIndex
                // moves i to the last account of that range so the for loop's i++ resumes after
                // it. Accounts 1000 (through 1200), 1100, 1200 and 1300 give one row for 1000 to
                // 1200, then one for 1300.
                if (coasInRange[i].accountConsolidateThru != 0)
                {
                    groupName.col1AccountTotal = sign * consolidateGLEntries(coasInRange[i]);
                    groupName.col1AccountTotal += sign * consolidateMasterEntries(coasInRange[i], coasInRange);
                    
                    if (glSetUp.truncateCentsOnBalanceSheet)
                        groupName.col1AccountTotal = Math.Round(groupName.col1AccountTotal, 0);

                    i = setNextIndex(coasInRange, coasInRange[i].accountConsolidateThru);
                }
                else
                {
                    groupName.col1AccountTotal = sign * recordsForBSReport.FindAll(j => j.accountNumber == coasInRange[i].accountNumber).Sum(j => j.debitAmount + j.creditAmount);

                    groupName.col1AccountTotal += sign * getOpeningBalancesFromMaster(coasInRange[i].id);

                    if (glSetUp.truncateCentsOnBalanceSheet)
                        groupName.col1AccountTotal = Math.Round(groupName.col1AccountTotal, 0);
                }
                groupName.col1AccountTotalStr = glSetUp.useSpecialSymbols ? groupName.col1AccountTotal.ToString("#,##0.00;(#,##0.00)") : groupName.col1AccountTotal.ToString("#,##0.00");
                if(groupName.col1AccountTotal != 0)
                    dataForCurrentGroup.Add(groupName);
                
            }

            // netProfitOrLossTotal is multiplied by sign like the other rows of the group.
            if (netProfit)
            {
                groupName = new ReportBSTable();
                groupName.accountName = "    " + glSetUp.BSNetProfitOrLoss;
                groupName.col1AccountTotal = sign * netProfitOrLossTotal;
                if (glSetUp.truncateCentsOnBalanceSheet)
                    groupName.col1AccountTotal = Math.Round(groupName.col1AccountTotal, 0);
                groupName.col1AccountTotalStr = glSetUp.useSpecialSymbols ? groupName.col1AccountTotal.ToString("#,##0.00;(#,##0.00)") : groupName.col1AccountTotal.ToString("#,##0.00");
                dataForCurrentGroup.Add(groupName);

            }

            return dataForCurrentGroup;
        }

        /// <summary>
        /// Wraps a group's rows with a TITLE header and a blank row at the top, and a dashed row
        /// and total row at the bottom. The total sums col1AccountTotal, where sub-group title and
        /// total rows set only their amount strings. It is placed in col2AccountSubTotalStr, so it
        /// stays out of the section sums built from col1AccountTotal.
        /// </summary>
        private List<ReportBSTable> formatCurrentGroup(List<ReportBSTable> groupEntries, GLGroupChartOfAccountsTable groupName)
        {
            
            ReportBSTable record14 = new ReportBSTable();
            ReportBSTable aux = new ReportBSTable(); 

            aux.col1AccountTotalStr = "-------------";
            
            ReportBSTable record15 = new ReportBSTable();

            record15.accountName = groupName.headerName;
            record15.accountNumber = groupName.headerAccount;
            record15.accountType = "TITLE";
            groupEntries.Insert(0, record15);
            groupEntries.Insert(1, record14);
            groupEntries.Add(aux);
            
            ReportBSTable record16 = new ReportBSTable();
            record16.accountName = groupName.totalName;

            decimal temp_total = groupEntries.Sum(i => i.col1AccountTotal);
            if (glSetUp.truncateCentsOnBalanceSheet)
                temp_total = Math.Round(temp_total, 0);

            record16.col2AccountSubTotalStr = glSetUp.useSpecialSymbols ? temp_total.ToString("#,##0.00;(#,##0.00)") : temp_total.ToString("#,##0.00");

            groupEntries.Add(record16);
            return groupEntries;
        }

        /// <summary>
        /// Adds a SUBHEADER marker at each sub-group's header account and a SUBTOTAL marker at its
        /// total account, then sorts all rows by account number so each sub-group's accounts sit
        /// between its two markers for SetSubHeadersGroupEntries. OrderBy is stable, so rows with
        /// equal numbers keep their order.
        /// </summary>
        private List<ReportBSTable> IncludeSubHeaderEntries(List<ReportBSTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            //add the headers and the totals only for subHeaders
            if (subHeadersFound.Count > 0)
            {
                foreach (var subHeader in subHeadersFound)
                {
                    ReportBSTable r = new ReportBSTable();
                    r.accountNumber = subHeader.headerAccount;
                    r.accountName = subHeader.headerName;
                    r.accountType = "SUBHEADER";
                    currentGLEntries.Add(r);
                }
                foreach (var subTotal in subHeadersFound)
                {
                    ReportBSTable r = new ReportBSTable();
                    r.accountNumber = subTotal.totalAccount;
                    r.accountName = subTotal.totalName;
                    r.accountType = "SUBTOTAL";
                    currentGLEntries.Add(r);
                }

                currentGLEntries = currentGLEntries.OrderBy(i => i.accountNumber).ToList();
            }
            return currentGLEntries;
        }  

        /// <summary>
        /// Formats with thousands separators and two decimals, and shows negatives in parentheses
        /// when special symbols are on.
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (glSetUp.useSpecialSymbols)
                return amount.ToString("#,##0.00;(#,##0.00)");
            else
                return amount.ToString("#,##0.00");
        }

        /// <summary>
        /// Turns the sorted rows into indented output. Each SUBHEADER marker becomes a title, then
        /// the accounts strictly between its header and total, a dashed line, a Total row and a
        /// blank row. Rows outside sub-groups are copied with four more spaces of indent. The
        /// dashed and blank rows are single instances added for every sub-group.
        /// </summary>
        private List<ReportBSTable> SetSubHeadersGroupEntries(List<ReportBSTable> accountEntries)
        {
            List<ReportBSTable> tempCurrentGroupEntries = new List<ReportBSTable>();
            List<ReportBSTable> subGroupEntries = new List<ReportBSTable>();
            ReportBSTable tempCurrentGroupTotal = null;
            ReportBSTable aux1 = new ReportBSTable();
            ReportBSTable aux2 = new ReportBSTable();
            aux2.col1AccountTotalStr = "-------------";

            ReportBSTable subTotalName = new ReportBSTable();
            subTotalName.col1AccountTotalStr = "-------------";

            for (int i = 0; i < accountEntries.Count; ++i)
            {
                if (accountEntries[i].accountType == "SUBHEADER")
                {
                    // The marker's number was taken from a sub-group header account, so this
                    // lookup finds that sub-group.
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(x => x.headerAccount == accountEntries[i].accountNumber);
                    // Rows strictly between header and total are the sub-group's accounts; the
                    // SUBTOTAL marker sits on the total account and is therefore left out. These
                    // rows are added unchanged and keep the indent from setDataForCurrentGroup.
                    subGroupEntries = (accountEntries.FindAll(x => x.accountNumber > rangeSubHeaderAccount.headerAccount && x.accountNumber < rangeSubHeaderAccount.totalAccount));

                    tempCurrentGroupTotal = new ReportBSTable();
                    tempCurrentGroupTotal.accountName = "    " + rangeSubHeaderAccount.headerName;
                    tempCurrentGroupTotal.accountType = "TITLE";
                    tempCurrentGroupTotal.accountNumber = rangeSubHeaderAccount.headerAccount;
                    tempCurrentGroupEntries.Add(tempCurrentGroupTotal);
                    tempCurrentGroupEntries.AddRange(subGroupEntries);

                    tempCurrentGroupEntries.Add(subTotalName);

                    ReportBSTable subHeaderTotal = new ReportBSTable();
                    subHeaderTotal.accountName = "      Total " + rangeSubHeaderAccount.totalName;
                    subHeaderTotal.accountNumber = rangeSubHeaderAccount.headerAccount;
                    subHeaderTotal.accountType = "TITLE-SUB-TOTAL";

                    // Only the string is set, so when formatCurrentGroup sums col1AccountTotal
                    // this subtotal adds nothing and the accounts are not counted twice.
                    subHeaderTotal.col1AccountTotalStr = formatAmount(subGroupEntries.Sum(x => x.col1AccountTotal));

                    tempCurrentGroupEntries.Add(subHeaderTotal);
                    tempCurrentGroupEntries.Add(aux1);

                    // Skips the collected accounts and, with the loop's ++i, the SUBTOTAL marker.
                    // With the marker at 3 and accounts at 4 and 5, i becomes 6 and the next pass
                    // starts at 7, after the SUBTOTAL at 6.
                    i = i + subGroupEntries.Count + 1;
                }
                else
                {
                    tempCurrentGroupTotal = new ReportBSTable();

                    tempCurrentGroupTotal.accountName = "    " + accountEntries[i].accountName;
                    tempCurrentGroupTotal.accountNumber = accountEntries[i].accountNumber;
                    tempCurrentGroupTotal.accountType = accountEntries[i].accountType;

                    tempCurrentGroupTotal.col1AccountTotal = accountEntries[i].col1AccountTotal;
                    tempCurrentGroupTotal.col1AccountTotalStr = accountEntries[i].col1AccountTotalStr;
                    tempCurrentGroupEntries.Add(tempCurrentGroupTotal);
                }
            }

            return tempCurrentGroupEntries;
        }

        /// <summary>
        /// Builds the main balance sheet rows. It first computes the net profit or loss from groups
        /// 6 to 11, then builds asset sections from groups 0 to 2 and liability sections from
        /// groups 3 to 5, each side with its own header and grand total. It then stamps header
        /// fields and copies every row into a new object. It rewrites options.startAccountNumber
        /// and endAccountNumber along the way and leaves them at group 5's range.
        /// </summary>
        private List<ReportBSTable> buildDataForBSReport(ReportOptions options)
        {

            ReportBSTable record5 = new ReportBSTable();
            record5.accountType = "HEADER2";

            // record2 is one blank spacer instance added before every non-empty group.
            ReportBSTable record2 = new ReportBSTable();
            ReportBSTable record3 = new ReportBSTable();
            ReportBSTable record235 = new ReportBSTable();
            ReportBSTable record236 = new ReportBSTable();
            ReportBSTable record4 = new ReportBSTable();

            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            List<ReportBSTable> sectionRows = new List<ReportBSTable>();
            List<ReportBSTable> assetsGroup = new List<ReportBSTable>();
            List<ReportBSTable> liabilitiesGroup = new List<ReportBSTable>();

            ReportBSTable undefinedTotalGroup = new ReportBSTable();

            // options carries this range into getTotalsFromNetProfitOrLoss, so groups 6 to 11 are
            // set first and each section below resets the range.
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;

            netProfitOrLossTotal = getTotalsFromNetProfitOrLoss(options);

            List<ChartOfAccountsTable> coasInRange = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            decimal openingBalancesInventory = 0;
           
            // Opening balances of every account in that range, except the beginning-inventory
            // account, are added to the net profit figure; beginningInventory holds an id, so it
            // is compared with the account id.
            for(int i = 0; i < coasInRange.Count();i++)
            {
                if (coasInRange[i].id != beginningInventory)
                    openingBalancesInventory += getOpeningBalancesFromMaster(coasInRange[i].id);
            }
            netProfitOrLossTotal += openingBalancesInventory;
            if (glSetUp.truncateCentsOnBalanceSheet)
                netProfitOrLossTotal = Math.Round(netProfitOrLossTotal, 0);

            //begin assets portion of the report after getting the total from P&L
            sectionRows.Add(setTitle(glSetUp.reportHeader1));
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;
            assetsGroup = setDataForCurrentGroup(options, 1);  //currentGroup DR - CR = balance

            // An empty group is left out entirely, title and total included.
            if (assetsGroup.Count > 0)
            {
                sectionRows.Add(record2);
                // Sub-groups whose enclosing group id is 1 belong to gcoas[0]; the sections below
                // use ids 2 to 6 for gcoas[1] to gcoas[5], so the group ids have to follow that
                // order.
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 1);
                if (subHeadersFound.Count > 0)
                {

                    assetsGroup = IncludeSubHeaderEntries(assetsGroup, subHeadersFound);
                    //order header accounts and total accounts
                    assetsGroup = SetSubHeadersGroupEntries(assetsGroup);
                }
                //this format adds total at the end also
                assetsGroup = formatCurrentGroup(assetsGroup, gcoas[0]);

                sectionRows.AddRange(assetsGroup);
            }


            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;
            assetsGroup = setDataForCurrentGroup(options, 1);  //currentGroup DR - CR = balance
            if (assetsGroup.Count > 0)
            {
                sectionRows.Add(record2);
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 2);
                if (subHeadersFound.Count > 0)
                {

                    assetsGroup = IncludeSubHeaderEntries(assetsGroup, subHeadersFound);
                    //order header accounts and total accounts
                    assetsGroup = SetSubHeadersGroupEntries(assetsGroup);

                }
                assetsGroup = formatCurrentGroup(assetsGroup, gcoas[1]);
                sectionRows.AddRange(assetsGroup);
            }

            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;
            assetsGroup = setDataForCurrentGroup(options, 1);  //currentGroup DR - CR = balance
            if (assetsGroup.Count > 0)
            {
                sectionRows.Add(record2);
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 3);
                if (subHeadersFound.Count > 0)
                {

                    assetsGroup = IncludeSubHeaderEntries(assetsGroup, subHeadersFound);
                    //order header accounts and total accounts
                    assetsGroup = SetSubHeadersGroupEntries(assetsGroup);

                }
                assetsGroup = formatCurrentGroup(assetsGroup, gcoas[2]);
                sectionRows.AddRange(assetsGroup);
            }

            record235.col2AccountSubTotalStr = "-------------";
            sectionRows.Add(record235);

            undefinedTotalGroup = setTitleTotals(glSetUp.reportHeader2);
            // Sums col1AccountTotal over every row of the section, which counts only the account
            // amounts because group totals sit in col2. It ignores the truncate and special-symbol
            // settings and always formats as #,##0.00.
            undefinedTotalGroup.col3AccountGeneralTotalStr = sectionRows.Sum(i => i.col1AccountTotal).ToString("#,##0.00");
            dataForBSReport.AddRange(sectionRows);
            dataForBSReport.Add(undefinedTotalGroup);

            record236.col3AccountGeneralTotalStr = "-------------";
            // A page break after total assets is set on the dashed row that follows the total.
            if (glSetUp.pageBreakAfterTotalAssetsBS)
                record236.pageOptions = "With Page Break";
            dataForBSReport.Add(record236);
            dataForBSReport.Add(record2);

            sectionRows.Clear();

            //Title for liabilities
            sectionRows.Add(setTitle(glSetUp.reportHeader3)); 
            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;
            liabilitiesGroup = setDataForCurrentGroup(options, -1);  //currentGroup DR - CR = balance
            if (liabilitiesGroup.Count > 0)
            {
                sectionRows.Add(record2);
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 4);
                if (subHeadersFound.Count > 0)
                {

                    liabilitiesGroup = IncludeSubHeaderEntries(liabilitiesGroup, subHeadersFound);
                    //order header accounts and total accounts
                    liabilitiesGroup = SetSubHeadersGroupEntries(liabilitiesGroup);

                }
                liabilitiesGroup = formatCurrentGroup(liabilitiesGroup, gcoas[3]);
                sectionRows.AddRange(liabilitiesGroup);
            }


            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;
            liabilitiesGroup = setDataForCurrentGroup(options, -1);  //currentGroup DR - CR = balance
            if (liabilitiesGroup.Count > 0)
            {
                sectionRows.Add(record2);
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 5);
                if (subHeadersFound.Count > 0)
                {

                    liabilitiesGroup = IncludeSubHeaderEntries(liabilitiesGroup, subHeadersFound);
                    //order header accounts and total accounts
                    liabilitiesGroup = SetSubHeadersGroupEntries(liabilitiesGroup);

                }
                liabilitiesGroup = formatCurrentGroup(liabilitiesGroup, gcoas[4]);
                sectionRows.AddRange(liabilitiesGroup);
            }


            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;
            // Only the last group gets the net profit or loss row. The flag is cleared right after
            // this group, so later builds, such as the next department in
            // bsReportHandlerOptionALL, do not add it to other groups.
            netProfit = true;
            liabilitiesGroup = setDataForCurrentGroup(options, -1);  //currentGroup DR - CR = balance
            if (liabilitiesGroup.Count > 0)
            {
                sectionRows.Add(record2);

                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 6);
                if (subHeadersFound.Count > 0)
                {

                    liabilitiesGroup = IncludeSubHeaderEntries(liabilitiesGroup, subHeadersFound);
                    //order header accounts and total accounts
                    liabilitiesGroup = SetSubHeadersGroupEntries(liabilitiesGroup);

                }
                liabilitiesGroup = formatCurrentGroup(liabilitiesGroup, gcoas[5]);                
                sectionRows.AddRange(liabilitiesGroup);
            }


            record3.col2AccountSubTotalStr = "-------------";
            sectionRows.Add(record3);

            netProfit = false;
            
            undefinedTotalGroup = setTitleTotals(glSetUp.reportHeader4);
            // The liabilities total includes the net profit or loss row, whose amount is in
            // col1AccountTotal.
            undefinedTotalGroup.col3AccountGeneralTotalStr = sectionRows.Sum(i => i.col1AccountTotal).ToString("#,##0.00"); 

            dataForBSReport.AddRange(sectionRows);
            dataForBSReport.Add(undefinedTotalGroup);

            record4.col3AccountGeneralTotalStr = "=============";
            dataForBSReport.Add(record4);

            // Page-break rows are inserted here in addition to the page-break flags set in
            // setDataForCurrentGroup.
            if (glSetUp.pageBreakAfterAccounts != string.Empty)
                dataForBSReport = setPageBreakAfterAccount(dataForBSReport);

            //Name of the Departments we are using is a set of if statements
            string deptStr = string.Empty;
            MainDepartmentsTable dept = null;
            if (options.idDept != 0) // if its NOT CompanyWide print department name
            {
                if (options.idDept == -1) // -1 for all Departments is Not Applicable
                    deptStr = "Department: N/A";
                else if (options.idDept == -2)
                {
                    deptStr = "All Departments Printing...";
                }
                else
                {
                    // A department id that is not in depts leaves the name blank.
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptStr = dept.departmentName + " ID(" + dept.departmentID + ")";
                }
            }

            string reportName = "Balance Sheet";

            //pagination
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;

            // Computed once before the loop, so every row shows the same timestamp.
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();

            // Custom values replace the defaults only when changedValues is set. An empty
            // dateAndTime among them blanks the timestamp; any other value keeps the current time.
            if(customerReportInfo != null)
            {
                if(customerReportInfo.changedValues == true)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;

                    if (customerReportInfo.dateAndTime == string.Empty)
                        dateAndTime = string.Empty;
                }
            }

            // Whether page counts show is taken from the setup's numericSortVendors flag.
            bool showPageCount = glSetUp.numericSortVendors;

            // Every row gets the same header fields, spacer rows included; a row added several
            // times is simply set several times.
            for(int i = 0; i < dataForBSReport.Count; i++)
            {
                dataForBSReport[i].deptStr = deptStr;
                dataForBSReport[i].asOfDate = options.endDate.Value.ToShortDateString();
                dataForBSReport[i].businessName = GetCompanyName();
                //pagination
                dataForBSReport[i].reportName = reportName;
                dataForBSReport[i].preparedBy = preparedBy;
                dataForBSReport[i].closingStatement = closingStatement;
                dataForBSReport[i].dateAndTime = dateAndTime;
                dataForBSReport[i].showPageCount = showPageCount;
            }

            List<ReportBSTable> dataToReport = new List<ReportBSTable>();
            ReportBSTable singleRecord = null;

            // Copies each row into a new object. The list above holds some instances more than
            // once, so a later change to one printed row, such as the page-break flag
            // bsReportHandlerOptionALL sets on the last row, affects only that row.
            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                singleRecord = new ReportBSTable();
                singleRecord.accountName = dataForBSReport[i].accountName;
                singleRecord.accountNumber = dataForBSReport[i].accountNumber;
                singleRecord.accountType = dataForBSReport[i].accountType;

                // DETAIL rows show the bare account number and all other rows show 'Account
                // Number: n', and a zero number shows nothing in either case. A float account
                // number such as 1010 prints as '1010'.
                if (includeAccountNumbers)
                {
                    if (dataForBSReport[i].accountType == "DETAIL")
                    {
                        singleRecord.accountNumberString = dataForBSReport[i].accountNumber.ToString();
                        if (singleRecord.accountNumberString == "0") singleRecord.accountNumberString = string.Empty;
                    }
                    else
                    {
                        singleRecord.accountNumberString = "Account Number: " + dataForBSReport[i].accountNumber.ToString();
                    }
                    if (singleRecord.accountNumberString == "Account Number: 0") singleRecord.accountNumberString = string.Empty;
                }

                singleRecord.asOfDate = dataForBSReport[i].asOfDate;
                singleRecord.businessName = dataForBSReport[i].businessName;

                singleRecord.col1AccountTotal = dataForBSReport[i].col1AccountTotal;
                singleRecord.col1AccountTotalStr = dataForBSReport[i].col1AccountTotalStr;
                singleRecord.col2AccountSubTotal = dataForBSReport[i].col2AccountSubTotal;
                singleRecord.col2AccountSubTotalStr = dataForBSReport[i].col2AccountSubTotalStr;
                singleRecord.col3AccountGeneralTotal = dataForBSReport[i].col3AccountGeneralTotal;
                singleRecord.col3AccountGeneralTotalStr = dataForBSReport[i].col3AccountGeneralTotalStr;
                singleRecord.consolidateThru = dataForBSReport[i].consolidateThru;
                singleRecord.creditAmount = dataForBSReport[i].creditAmount;
                singleRecord.debitAmount = dataForBSReport[i].debitAmount;
                singleRecord.deptStr = dataForBSReport[i].deptStr;
                singleRecord.idCOA = dataForBSReport[i].idCOA;
                singleRecord.idDept = dataForBSReport[i].idDept;
                singleRecord.pageOptions = dataForBSReport[i].pageOptions;

                //pagination
                singleRecord.reportName = dataForBSReport[i].reportName;
                singleRecord.preparedBy = dataForBSReport[i].preparedBy;
                singleRecord.closingStatement = dataForBSReport[i].closingStatement;
                singleRecord.dateAndTime = dataForBSReport[i].dateAndTime;

                singleRecord.showPageCount = dataForBSReport[i].showPageCount;

                dataToReport.Add(singleRecord);
            }

            return dataToReport;
        }
        
        /// <summary>
        /// Builds the supporting schedule from groups 0 to 5, using sign 1 for the first three and
        /// -1 for the rest, with the shared blank row after each non-empty group.
        /// customerReportInfo is not applied here, and reportName and dateAndTime are not stamped.
        /// </summary>
        private List<ReportBSTable> buildDataForBSSupportingScheduleReport(ReportOptions options)
        {
            ReportBSTable record2 = new ReportBSTable();
            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            List<ReportBSTable> group = new List<ReportBSTable>();
            List<ReportBSTable> dataForCurrentGroup = new List<ReportBSTable>();

            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;
            dataForCurrentGroup = setDataSupportingScheduleForCurrentGroup(options,1); 
            if (dataForCurrentGroup.Count > 0)
            {
                group.AddRange(dataForCurrentGroup);
                group.Add(record2);
            }


            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;
            dataForCurrentGroup = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (dataForCurrentGroup.Count > 0)
            {
                group.AddRange(dataForCurrentGroup);
                group.Add(record2);
            }

            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;
            dataForCurrentGroup = setDataSupportingScheduleForCurrentGroup(options, 1);
            if (dataForCurrentGroup.Count > 0)
            {
                group.AddRange(dataForCurrentGroup);
                group.Add(record2);
            }

            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;
            dataForCurrentGroup = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (dataForCurrentGroup.Count > 0)
            {
                group.AddRange(dataForCurrentGroup);
                group.Add(record2);
            }

            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;
            dataForCurrentGroup = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (dataForCurrentGroup.Count > 0)
            {
                group.AddRange(dataForCurrentGroup);
                group.Add(record2);
            }

            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;
            dataForCurrentGroup = setDataSupportingScheduleForCurrentGroup(options, -1);
            if (dataForCurrentGroup.Count > 0)
            {
                group.AddRange(dataForCurrentGroup);
                group.Add(record2);
            }

            dataForBSReport.AddRange(group);

            //Name of the Departments we are using is a set of if statements
            string deptStr = string.Empty;
            MainDepartmentsTable dept = null;
            if(options.idDept != 0) // if its NOT CompanyWide print department name
            {
                if(options.idDept == -1) // -1 for all Departments is Not Applicable
                    deptStr = "Department: N/A";
                else if (options.idDept == -2)
                {
                    deptStr = "All Departments Printing...";
                }
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);
                    if(dept != null)
                        deptStr = dept.departmentName + " ID(" + dept.departmentID + ")";
                }
            }

            // A single blank row is added when no group has a consolidated account, so the report
            // always has a record and the all-departments path can mark the last row.
            if (dataForBSReport.Count == 0)
                dataForBSReport.Add(new ReportBSTable());

            bool showPageCount = glSetUp.numericSortVendors;

            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                dataForBSReport[i].deptStr = deptStr;
                dataForBSReport[i].asOfDate = options.endDate.Value.ToShortDateString();
                dataForBSReport[i].businessName = GetCompanyName();

                //pagination
                dataForBSReport[i].preparedBy = glSetUp.preparedBy;
                dataForBSReport[i].closingStatement = glSetUp.closingStatement;

                dataForBSReport[i].showPageCount = showPageCount;
            }

            List<ReportBSTable> dataToReport = new List<ReportBSTable>();
            ReportBSTable singleRecord = null;

            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                singleRecord = new ReportBSTable();
                singleRecord.accountName = dataForBSReport[i].accountName;
                singleRecord.accountNumber = dataForBSReport[i].accountNumber;
                singleRecord.accountType = dataForBSReport[i].accountType;

                // Unlike the main report, every row of any type gets the 'Account Number:' prefix,
                // and a zero number shows nothing.
                if (includeAccountNumbers)
                {
                    singleRecord.accountNumberString = "Account Number: " + dataForBSReport[i].accountNumber.ToString();
                    if (singleRecord.accountNumberString == "Account Number: 0") singleRecord.accountNumberString = string.Empty;
                }

                singleRecord.asOfDate = dataForBSReport[i].asOfDate;
                singleRecord.businessName = dataForBSReport[i].businessName;
                singleRecord.closingStatement = dataForBSReport[i].closingStatement;

                singleRecord.col1AccountTotal = dataForBSReport[i].col1AccountTotal;
                singleRecord.col1AccountTotalStr = dataForBSReport[i].col1AccountTotalStr;
                singleRecord.col2AccountSubTotal = dataForBSReport[i].col2AccountSubTotal;
                singleRecord.col2AccountSubTotalStr = dataForBSReport[i].col2AccountSubTotalStr;
                singleRecord.col3AccountGeneralTotal = dataForBSReport[i].col3AccountGeneralTotal;
                singleRecord.col3AccountGeneralTotalStr = dataForBSReport[i].col3AccountGeneralTotalStr;
                singleRecord.consolidateThru = dataForBSReport[i].consolidateThru;
                singleRecord.creditAmount = dataForBSReport[i].creditAmount;
                singleRecord.debitAmount = dataForBSReport[i].debitAmount;
                singleRecord.deptStr = dataForBSReport[i].deptStr;
                singleRecord.idCOA = dataForBSReport[i].idCOA;
                singleRecord.idDept = dataForBSReport[i].idDept;
                singleRecord.pageOptions = dataForBSReport[i].pageOptions;

                //pagination
                singleRecord.preparedBy = dataForBSReport[i].preparedBy;

                singleRecord.showPageCount = showPageCount;

                dataToReport.Add(singleRecord);
            }

            return dataToReport;
        }

        /// <summary>
        /// A null list is ignored; otherwise the report is generated and shown.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportBSTable> dataForReports)
        {
            if (dataForReports == null) return;
            

            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Shows the rows in a maximized modal print preview: the C1Report definition named
        /// reportName is loaded from the XML file and the list is bound as its recordset. The
        /// dialog is disposed when the user closes it, so several chosen reports appear one after
        /// another.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportBSTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog pd = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report rc = new C1.C1Report.C1Report();

                // The preview control found inside the dialog replaces the one created above.
                foreach (Control k in pd.Controls)
                {
                    if (k is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)k;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;
                // The mouse wheel turns pages instead of scrolling. The view returns to the top,
                // scrolling is enabled only when zoom is above 1, wheel up goes to the previous
                // page but not below page 0, and wheel down goes to the next page.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new System.Drawing.Point(0, 0);
                    double zoomValue = cPrintPreviewControl.Zoom;
                    if (zoomValue > 1)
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



                rc.Load(reportFileXml, reportName);
                rc.DataSource.Recordset = reportData;

                pd.Document = rc.Document;
                pd.WindowState = FormWindowState.Maximized;

                pd.Text = AMEStrings.textReportViewer;

                pd.ShowDialog();
            }
        }

        /// <summary>
        /// Disposes the designer container when InitializeComponent created one, then the form.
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
        /// Creates the component container and sets the title and font scaling; no controls are
        /// added.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportBalanceSheetNew";
        }

    }
}
