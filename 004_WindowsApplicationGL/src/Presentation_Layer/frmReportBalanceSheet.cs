/*
 * Builds balance sheet reports from the general ledger and shows each one in a modal print
 * preview. The constructors that take ReportOptions load the chart of accounts, the account
 * groups, the setup and the departments. They then send the request to the single-department
 * handler or the all-departments handler. Each handler loads the fiscal year's ledger rows and
 * opening balances into shared fields, and the builders turn them into flat lists of ReportBSTable
 * rows (titles, headers, indented accounts, line rows, subtotals and totals) that a C1Report
 * definition renders. The builders read those shared lists, the account range in options and the
 * netProfit flag rather than parameters, so they must run after getRecordsForBSReport and in the
 * order the callers use.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data;
using System.Data.OleDb;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using C1.C1Report;
using C1.C1Preview;
using System.ComponentModel;
using C1.Win.C1FlexGrid;
using System.Windows;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportBalanceSheet : Form
    {
        /// <summary>
        /// Base folder prefix. Each handler appends a report subfolder and a file name to it to
        /// locate the report definition file.
        /// </summary>
        string reportPath;
        GLController glc;
        /// <summary>
        /// Chart of accounts, loaded once in initData. verifyChartOfAccounts edits the
        /// consolidate-thru values of these entries in place, and every builder selects from this
        /// list by account-number range.
        /// </summary>
        List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Account groups indexed by position. Entries 0 to 5 are the six balance sheet sections,
        /// built in that order. The header of entry 6 and the total of entry 11 bound the range
        /// that gives net profit or loss, so the list must hold at least twelve entries or the
        /// builders throw.
        /// </summary>
        List<GLGroupChartOfAccountsTable> gcoas;
        MainBusinessInfoTable mainBusinessTable;
        GLSetupTable glSetUp;
        List<MainDepartmentsTable> depts;
        GLLog glErrorLog;
        /// <summary>
        /// Master rows that supply opening balances to the builders. In the all-departments path it
        /// is switched between the full list and one department's subset before each build.
        /// </summary>
        List<GLMasterTable> masterEntries;
        /// <summary>
        /// Ledger rows that the builders sum per account. Like masterEntries, it holds either every
        /// row or one department's rows at the moment a builder runs.
        /// </summary>
        List<ReportBSTable> recordsForBSReport;
        /// <summary>
        /// Unfiltered master rows, filled only when idDept is -1. Each department subset is cut
        /// from this list.
        /// </summary>
        List<GLMasterTable> masterEntriesALL;
        /// <summary>
        /// Unfiltered ledger rows, filled only when idDept is -1. The per-department working lists
        /// are cut from this list.
        /// </summary>
        List<ReportBSTable> recordsForBSReportALL;
        /// <summary>
        /// Groups flagged as sub-groups. SetGroupIdForSubheaders overwrites their id with the id of
        /// the enclosing group, and the builders select sub-headers by that value.
        /// </summary>
        List<GLGroupChartOfAccountsTable> subHeaders;
        /// <summary>
        /// Set to true only while the last group on the liabilities side is built. It makes
        /// setDataForCurrentGroup append the net profit or loss row to that group.
        /// </summary>
        bool netProfit;
        /// <summary>
        /// Recomputed at the start of every buildDataForBSReport call, so each department section
        /// gets its own figure.
        /// </summary>
        decimal netProfitOrLossTotal;
        /// <summary>
        /// initData sets this to 9 when any account has the inventoryBegin type.
        /// buildDataForBSReport compares it with 9 before it adds opening balances to net profit.
        /// </summary>
        int beginningInventory;
        /// <summary>
        /// Optional replacement values for report name, prepared-by, closing statement and
        /// timestamp. They are applied only when the object's changedValues flag is true.
        /// </summary>
        GLCustomReportInfo customerReportInfo;
        /// <summary>
        /// Account numbers parsed from the setup's page-break list. The list starts empty, so
        /// Contains finds nothing when the setup lists no accounts.
        /// </summary>
        List<float> pageBreakAcctNumbers; 
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Initializes the fields and the form only. Unlike the constructors that take options, it
        /// loads no data and shows no report.
        /// </summary>
        public frmReportBalanceSheet()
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
            beginningInventory = 0; // this will indicate if we are starting with inventory or not.
            customerReportInfo = null;
            pageBreakAcctNumbers = new List<float>(); 
            InitializeComponent();
        }
        /// <summary>
        /// Loads the data and shows the chosen reports during construction. The setup form and the
        /// previews are modal dialogs, so this constructor returns only after each one is closed.
        /// </summary>
        public frmReportBalanceSheet(ReportOptions options)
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
            beginningInventory = 0; // this will indicate if we are starting with inventory or not.
            customerReportInfo = null;
            pageBreakAcctNumbers = new List<float>(); 

            InitializeComponent();
            initGLLog();
            initData();       
            // printTheReport builds nothing when initData returned early because the business year
            // end was still empty.
            printTheReport(options);
        }

        /// <summary>
        /// Same flow as the options-only constructor. reportInfo is stored first so that
        /// buildDataForBSReport can replace the report's name, preparer, closing statement and
        /// timestamp.
        /// </summary>
        public frmReportBalanceSheet(ReportOptions options, GLCustomReportInfo reportInfo)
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
            beginningInventory = 0; // this will indicate if we are starting with inventory or not.
            customerReportInfo = null;
            pageBreakAcctNumbers = new List<float>(); 

            customerReportInfo = reportInfo;

            InitializeComponent();
            initGLLog();
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Splits the setup's page-break list on commas, trims each token and keeps the tokens that
        /// parse as float. For example, 1010, 2050, x gives 1010 and 2050, and unparseable tokens
        /// are dropped without notice. Matching later uses exact float equality against row account
        /// numbers.
        /// </summary>
        private List<float> GetPakeBreakAcctNumbers()
        {
            List<string> tokens = glSetUp.pageBreakAfterAccounts.Split(',').ToList<string>();

             List<float> fAcctNums = new List<float>();

            foreach (string token in tokens)
            {
                float acctNum;
                if (float.TryParse(token.TrimStart().TrimEnd(), out acctNum))
                    fAcctNums.Add(acctNum);
            }

            return fAcctNums;
        }

        /// <summary>
        /// Loads reference data in a fixed order: accounts, then setup. Only when the setup has a
        /// business year end does it go on to business info, groups, sub-headers, departments and
        /// page-break accounts. An early return leaves those later fields null.
        /// </summary>
        private void initData()
        {            
            coas = glc.populateChartOfAccounts();

            // Any account with the inventoryBegin type sets beginningInventory to 9.
            // buildDataForBSReport adds the opening balances of the net profit range only when
            // this value is not 9.
            ChartOfAccountsTable coa = coas.Find(i => i.accountType == (int)chartOfAccounts.inventoryBegin);

            if (coa != null)
                beginningInventory = 9;

            glSetUp = glc.populateGLSetup();

            // An empty year end would stop the start date from being derived, so the setup form is
            // shown modally and the setup is reloaded with what the user entered; if it is still
            // empty, no report is built.
            if (glSetUp.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup(); // refresh, since the user entered the data.               
                if (glSetUp.businessYearEnd == string.Empty)
                    return;
            }

            mainBusinessTable = glc.populateMainBusinessInfo();
            gcoas = glc.populateGroupChartOfAccounts();
            // Only groups marked as sub-groups are kept. With none, the id reassignment is skipped
            // and the builders' lookups by group id all come back empty.
            subHeaders = gcoas.FindAll(i => i.subGroup == true);
            if (subHeaders.Count != 0)
            {
                SetGroupIdForSubheaders();
            }

            depts = glc.populateMainDepartments();
            // Department list without the entry whose ID is 00, so the per-department loops and
            // caption lookups never use that entry.
            depts = deptSpecialCase(depts);

            // With no page-break accounts in the setup, pageBreakAcctNumbers stays the empty list
            // created in the constructor.
            if (glSetUp.pageBreakAfterAccounts != string.Empty)
            {
                pageBreakAcctNumbers = GetPakeBreakAcctNumbers();
            }           
        }

        /// <summary>
        /// Tells the user that the business year end is missing, then opens the setup form modally
        /// so the value can be entered before initData reloads the setup.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show(MessagesToClient.NO_BUSINESS_YEAR_END, MessagesToClient.RUN_FOR_ASSISTANCE,
                MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions glSetup = new frmGLSetupInformationAndOptions();
            glSetup.VisualStyle = VeltaTec.visualStyle;
            glSetup.ShowDialog();
        }

        /// <summary>
        /// Replaces each sub-header's id with the id of the group whose account range encloses its
        /// header account, or with 0 when no group encloses it. The builders later select
        /// sub-headers by that group id.
        /// </summary>
        private void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < subHeaders.Count; i++)
            {
                subHeaders[i].id = GetGroupId(subHeaders[i].headerAccount);
            }
        }

        /// <summary>
        /// Returns the id of the first group whose header and total accounts strictly enclose
        /// accountNum, or 0 when none does. For example, with groups running from 1000 to 1999 and
        /// from 2000 to 2999, 1500 maps to the first group. The bounds are exclusive, so 1000
        /// itself matches neither group.
        /// </summary>
        private long GetGroupId(float accountNum)
        {
            long groupId = 0;

            // e.g. A10 is between 1 and 2
            foreach (GLGroupChartOfAccountsTable accountRange in gcoas)
            {
                if (accountNum > accountRange.headerAccount && accountNum < accountRange.totalAccount)
                {
                    groupId = accountRange.id;
                    break;
                }
            }

            return groupId;
        }

        /// <summary>
        /// Removes only the first department whose ID is 00 and returns the same list object, now
        /// changed.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int idx = departments.FindIndex(i => i.departmentID == "00");

            if (idx != -1)
                departments.RemoveAt(idx);

            return departments;
        }

        private void initGLLog()
        {
            glErrorLog = new GLLog();
        }
        

        /// <summary>
        /// Builds each selected report for the whole business, followed by one section for each
        /// department with a non-zero total, all in one preview. Records are loaded once into the
        /// ALL lists. Before every build the working lists are pointed at the full set or at one
        /// department's rows, because the builders read those fields.
        /// </summary>
        private void bsReportHandlerOptionALL(ReportOptions options)
        {

            string reportName = string.Empty;
            string reportPath = string.Empty;
            string reportFileName = string.Empty;

            // options.idDept is -1 on this path, so this call fills recordsForBSReportALL and
            // masterEntriesALL rather than the working lists.
            getRecordsForBSReport(options);

            masterEntries = masterEntriesALL;
            recordsForBSReport = recordsForBSReportALL;

            // optionsChosen is a pipe-separated list of report codes. Each token runs the branch
            // whose code it equals.
            string[] reportsSelected = options.optionsChosen.Split(new char[] { '|' });

            foreach (string reports in reportsSelected)
            {
                if (reports.Equals(EnumReportTypes.ReportOptionALL.BS_DETAIL))
                {
                    reportName = EnumReportNames.BS_DETAILED;
                    reportFileName = EnumReportPaths.PATH_BS_DETAIL;
                    reportPath = this.reportPath + reportFileName + EnumReportFileNames.BS_DETAILED;
 
                    masterEntries = masterEntriesALL;
                    recordsForBSReport = recordsForBSReportALL;

                    List<ReportBSTable> dataForReports = new List<ReportBSTable>();
                    dataForReports.AddRange(buildDataForBSReport(options));
                   
                    // Marks the last row of the whole-business section so that a new page starts
                    // before the first department section.
                    dataForReports[dataForReports.Count - 1].pageOptions = EnumReportTypes.pageByDepartment;

                    foreach (MainDepartmentsTable dept in depts)
                    {
                        // options.idDept is changed for each department, so the net profit query
                        // and the department caption inside the builder follow the current
                        // department.
                        options.idDept = dept.id;

                        recordsForBSReport = recordsForBSReportALL.FindAll(i => i.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);

                        List<ReportBSTable> dataForGroupOfReport = buildDataForBSReport(options);

                        // A department whose rows sum to zero in the first column is left out, so
                        // no empty department section appears. The sum includes that department's
                        // net profit row.
                        if (dataForGroupOfReport.Sum(i => i.col1AccountTotal) != 0)
                        {
                            dataForGroupOfReport[dataForGroupOfReport.Count - 1].pageOptions = EnumReportTypes.pageByDepartment;
                            dataForReports.AddRange(dataForGroupOfReport);
                        }
                    }

                    // The final row loses its page marker so no page break follows the last
                    // section. buildDataForBSReport always returns at least its closing rows, so
                    // this index exists.
                    dataForReports[dataForReports.Count - 1].pageOptions = string.Empty;

                    createTheReport(reportName, reportPath, dataForReports);
                }

                if (reports.Equals(EnumReportTypes.ReportOptionALL.BS_DETAIL_SUPPORTING_SCHEDULE))
                {
                    reportName = EnumReportNames.BS_DETAILED_SUPPORTING_SCHEDULE;
                    reportFileName = EnumReportPaths.PATH_BS_DETAIL_SUPPORTING_SCHEDULE;
                    reportPath = this.reportPath + reportFileName + EnumReportFileNames.BS_DETAILED_SUPPORTING_SCHEDULE;

                    // idDept is -1 again at this point, so the records are reloaded into the ALL
                    // lists before the schedule is built.
                    getRecordsForBSReport(options);

                    masterEntries = masterEntriesALL;
                    recordsForBSReport = recordsForBSReportALL;

                    List<ReportBSTable> dataForReports = new List<ReportBSTable>();
                    dataForReports.AddRange(buildDataForBSSupportingScheduleReport(options));

                    // The whole-business schedule ends with a department page marker. An empty
                    // schedule still returns one placeholder row, so the last index exists.
                    dataForReports[dataForReports.Count - 1].pageOptions = EnumReportTypes.pageByDepartment;

                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        recordsForBSReport = recordsForBSReportALL.FindAll(i => i.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);

                        List<ReportBSTable> dataForGroupOfReport = buildDataForBSSupportingScheduleReport(options);

                        if (dataForGroupOfReport.Sum(i => i.col1AccountTotal) != 0)
                        {
                            dataForGroupOfReport[dataForGroupOfReport.Count - 1].pageOptions = EnumReportTypes.pageByDepartment;
                            dataForReports.AddRange(dataForGroupOfReport);
                        }
                    }

                    // Clears the marker on the final row so the last department schedule is not
                    // followed by a page break.
                    dataForReports[dataForReports.Count - 1].pageOptions = string.Empty;

                    createTheReport(reportName, reportPath, dataForReports);
                }

                if (reports.Equals(EnumReportTypes.ReportOptionALL.BS_COVER_SHEET))
                {
                    // The cover sheet is handled by its own form, built from the end date.
                    // options.endDate must have a value here or reading Value throws.
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet(options.endDate.Value);
                }

                // Restores the all-departments marker after a department loop left the last
                // department's id in it. Without this, the next token's getRecordsForBSReport
                // would take the single-department branch and filter by that id.
                options.idDept = -1;
            }
        }

   

        /// <summary>
        /// Handles one department, or idDept 0, which getRecordsForBSReport leaves unfiltered.
        /// Records are loaded once into the working lists, and every selected report is built from
        /// those lists.
        /// </summary>
        private void bsReportHandler(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportPath = string.Empty;
            string reportFileName = string.Empty;
            getRecordsForBSReport(options);
            string[] reports = options.optionsChosen.Split(new char[] { '|' });  

            foreach (string report in reports)
            {
                if (report.Equals(EnumReportTypes.ReportOption.BS_DETAIL))
                {
                    reportName = EnumReportNames.BS_DETAILED;
                    reportFileName = EnumReportPaths.PATH_BS_DETAIL;
                    reportPath = this.reportPath + reportFileName + EnumReportFileNames.BS_DETAILED;
                    // Each build recomputes net profit and re-reads the working lists, which stay
                    // the same between tokens on this path.
                    createTheReport(reportName, reportPath, buildDataForBSReport(options));
                }

                if (report.Equals(EnumReportTypes.ReportOption.BS_DETAIL_SUPPORTING_SCHEDULE))
                {
                    reportName = EnumReportNames.BS_DETAILED_SUPPORTING_SCHEDULE;
                    reportFileName = EnumReportPaths.PATH_BS_DETAIL_SUPPORTING_SCHEDULE;
                    reportPath = this.reportPath + reportFileName + EnumReportFileNames.BS_DETAILED_SUPPORTING_SCHEDULE;
                    createTheReport(reportName, reportPath, buildDataForBSSupportingScheduleReport(options));
                }

                if (report.Equals(EnumReportTypes.ReportOption.BS_COVER_SHEET))
                {
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Takes the all-departments path when idDept is -1 and the single path otherwise. Nothing
        /// is built when no report was chosen or when the business year end is still empty; in that
        /// case initData left the groups and departments unloaded.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != string.Empty && glSetUp.businessYearEnd != string.Empty)
            {
                if (options.idDept == -1)
                {
                    bsReportHandlerOptionALL(options);
                }
                else
                {
                    bsReportHandler(options);
                } 
            }
        }

        /// <summary>
        /// Returns a single row that carries business name, first address line, city and zip, as-of
        /// date, preparer and phone, reusing the row's report columns to hold these values.
        /// </summary>
        private List<ReportBSTable> buildDataForBSCoverSheetReport(ReportOptions options)
        {
            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            ReportBSTable reportBSTable = new ReportBSTable();
            MainBusinessInfoTable mainBusinessTable = glc.populateMainBusinessInfo();
            MainAddressInfoTable addressInfo = glc.populateMainAddresInfo(mainBusinessTable.idAddressInfo);

            if (mainBusinessTable != null)
            {
                reportBSTable.businessName = mainBusinessTable.businessName;
                reportBSTable.col1AccountTotalStr = addressInfo.address1;
                reportBSTable.col2AccountSubTotalStr = addressInfo.city + EnumGLStringGeneral.comma + EnumGLStringGeneral.space + addressInfo.zip;
                reportBSTable.asOfDate = options.endDate.Value.ToShortDateString();
                reportBSTable.preparedBy = glSetUp.preparedBy;
                reportBSTable.deptStr = addressInfo.phone;

                // A preparer equal to the placeholder element name is blanked so the placeholder
                // text is not printed.
                if (reportBSTable.preparedBy.Equals(EnumReportPlaceholders.ELEMENT_NAME))
                    reportBSTable.preparedBy = string.Empty;

                if (reportBSTable.deptStr.Equals(string.Empty))
                    reportBSTable.deptStr = string.Empty;
            }

            dataForBSReport.Add(reportBSTable);

            return dataForBSReport;
        }

        /// <summary>
        /// Loads report data for the options as they stand; buildDataForBSReport sets them to the
        /// range from group 6's header to group 11's total. It then sums debit plus credit over
        /// that data. Rows are limited to one department only when idDept names a department, not
        /// when it is 0 or -1.
        /// </summary>
        private decimal getTotalsFromNetProfitOrLoss(ReportOptions options)
        {
            List<ReportData> dataForNetProfitOrLoss = glc.populateGLReport(options);
            decimal chartOfAccountNetProfitOrLossTotal = 0;

            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    dataForNetProfitOrLoss = dataForNetProfitOrLoss.FindAll(i => i.idDept == options.idDept);
            }
            chartOfAccountNetProfitOrLossTotal = dataForNetProfitOrLoss.Sum(i => i.debit + i.credit);

            // With truncation on, the total is rounded to whole units using Math.Round's default
            // round-half-to-even rule, so 10.5 becomes 10 and 11.5 becomes 12.
            if (glSetUp.truncateCentsOnBalanceSheet)
                chartOfAccountNetProfitOrLossTotal = Math.Round(chartOfAccountNetProfitOrLossTotal, 0);

            return chartOfAccountNetProfitOrLossTotal;
        }

        /// <summary>
        /// Plain business name, written on every report row. It is empty when the business info was
        /// not loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName;

            return string.Empty;
        }

        /// <summary>
        /// Business name, then a comma separator, the business ID and a trailing space. It is empty
        /// without business info.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessTable != null)
                return mainBusinessTable.businessName + EnumGLStringGeneral.commaAndSpace + mainBusinessTable.businessID + EnumGLStringGeneral.space;

            return string.Empty;
        }

        /// <summary>
        /// Section title row, indented by four spaces and typed B_S.
        /// </summary>
        private ReportBSTable setTitle(string titleName)
        {
            ReportBSTable reportBSTable = new ReportBSTable();
            reportBSTable.accountName = EnumGLStringGeneral.fourSpaces + titleName;
            reportBSTable.accountType = EnumReportBSAccountTypes.B_S;
            return reportBSTable;
        }

        /// <summary>
        /// Section total title row, indented by three spaces and typed TITLE_TOTALS_B_S. Callers
        /// fill in its third-column total.
        /// </summary>
        private ReportBSTable setTitleTotals(string titleTotalName)
        {
            ReportBSTable reportBSTable = new ReportBSTable();
            reportBSTable.accountName = EnumGLStringGeneral.threeSpaces + titleTotalName;
            reportBSTable.accountType = EnumReportBSAccountTypes.TITLE_TOTALS_B_S;
            return reportBSTable;
        }     

        /// <summary>
        /// Clears any consolidate-thru value that is not above the account's own number, so account
        /// 1050 with thru 1040 or 1050 is treated as a single account. It changes the shared coas
        /// entries, so the change applies to every later build.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru != 0)
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        coa.accountConsolidateThru = 0;
                    }
                }                
            }
        }

        /// <summary>
        /// Returns the first day of the fiscal year that contains date. With a start month of 7, a
        /// date in March goes back to July 1 of the previous year, while a date in September gives
        /// July 1 of the same year. Start months outside 1 to 12 throw ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException(MessagesToClient.ARGUMENT_EXCEPTION_STARTING_MONTH, MessagesToClient.PARAMETER_ERROR_START_MONTH); // manual range test

            DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                startOfFinancialYear = startOfFinancialYear.AddYears(-1);
            }

            return startOfFinancialYear;
        }

        /// <summary>
        /// Sets the fiscal-year start date and the balance sheet account range on options, then
        /// loads the ledger rows and the year's master rows. Results go to the ALL lists when
        /// idDept is -1 and to the working lists otherwise. verifyChartOfAccounts runs first so
        /// consolidation ranges are normalized before any build.
        /// </summary>
        private void getRecordsForBSReport(ReportOptions options)
        {
            verifyChartOfAccounts();

            int year = 0;

            // The default year end means a calendar year, so the start is January 1 of the end
            // date's year.
            if (glSetUp.businessYearEnd.Equals(EnumSQLGLSetup.BUSINESS_YEAR_END_DEFAULT))
            {
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1); // From Jan 1st of the current Year
                year = options.endDate.Value.Year;
            }
            else
            {
                // businessYearEnd is parsed as a month number, and the month after it starts the
                // fiscal year, so 6 gives 7 and 12 wraps to 1. A non-numeric value makes int.Parse
                // throw.
                int monthFYStarts = int.Parse(glSetUp.businessYearEnd);
                DateTime currentStartDate = GetStartOfFinancialYear(options.endDate.Value, monthFYStarts % 12 + 1);
                options.startDate = currentStartDate;
                // year is the calendar year in which the fiscal year starts, and it selects which
                // master rows are loaded.
                year = currentStartDate.Year;
            }

            // The ledger query covers every balance sheet group, from group 0's header account
            // through group 5's total account.
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;


            if (options.idDept == -1)
            {
                recordsForBSReportALL = glc.populateBSTable(options);
                masterEntriesALL = glc.populateGLMasterByYear(year);
            }
            else
            {
                recordsForBSReport = glc.populateBSTable(options);
                masterEntries = glc.populateGLMasterByYear(year);
            }
        
            // idDept 0 keeps every row. A specific department id filters both working lists. -1
            // has already gone to the ALL lists and is not filtered here.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                {
                    recordsForBSReport = recordsForBSReport.FindAll(i => i.idDept == options.idDept);
                    masterEntries = masterEntries.FindAll(i => i.idDepartment == options.idDept);
                }
            }
        }

        /// <summary>
        /// Inserts a page-break row after every row whose account number equals a parsed entry of
        /// the setup list; entries that do not parse are skipped. The same pageBreak object is
        /// inserted at every match, and the inner loop reads the list's current Count, so rows
        /// added during the scan are visited too.
        /// </summary>
        private List<ReportBSTable> setPageBreakAfterAccount(List<ReportBSTable> dataForBSReport)
        {
            ReportBSTable pageBreak = new ReportBSTable();
            pageBreak.accountType = EnumReportTypes.PAGE_BREAK;
            string[] accountNumbers = glSetUp.pageBreakAfterAccounts.Split(',');

            foreach (string acctNum in accountNumbers)
            {
                for (int i = 0; i < dataForBSReport.Count; i++)
                {
                    float parsedCellValue = 0;
                    bool test = float.TryParse(acctNum, out parsedCellValue);

                    if (test)
                    {
                        if (dataForBSReport[i].accountNumber == float.Parse(acctNum))
                            dataForBSReport.Insert(i + 1, pageBreak);
                    }
                }
            }

            return dataForBSReport;
        }
        /// <summary>
        /// Sums opening balances over the master rows for one account id. It returns 0 when the
        /// account has no master rows or masterEntries holds another department's subset.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal openingBalance = 0;
            openingBalance = masterEntries.FindAll(i => i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
            return openingBalance;
        }

        /// <summary>
        /// Sums debit plus credit over the ledger rows whose account number lies in the inclusive
        /// range from this account to its consolidate-thru value.
        /// </summary>
        private decimal consolidateGLEntries(ChartOfAccountsTable coa)
        {
            return recordsForBSReport.FindAll(i => i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru).Sum(i => i.debitAmount + i.creditAmount);
        }

        /// <summary>
        /// Adds master opening balances for every account in the given list that falls in the same
        /// inclusive range. Accounts outside the list contribute nothing, even if their number is
        /// in the range.
        /// </summary>
        private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts)
        {
            decimal totals = 0;
            List<ChartOfAccountsTable> consolidatedAccounts = accounts.FindAll(i => i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru);

            foreach (ChartOfAccountsTable addAccount in consolidatedAccounts)
            {
                totals += getOpeningBalancesFromMaster(addAccount.id);
            }

            return totals;
        }        

        /// <summary>
        /// Returns the index the caller continues from after a consolidated run; the caller's loop
        /// then adds one. With accounts 1000, 1010, 1020 and 1030, thru 1020 returns 2 and the loop
        /// resumes at 1030. Thru 1025 is absent, so the first number not below it is 1030 at index
        /// 3, and 2 is returned with the same effect. A thru beyond every account leaves
        /// accountNumber at 0, which yields Count and ends the loop unless an account is numbered
        /// 0.
        /// </summary>
        private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            float accountNumber = 0;

            // try the account number = the account number
            int idAccountCnt = accounts.FindIndex(i => i.accountNumber == accountConsolidateThru);

            if (idAccountCnt == -1)
            {                
                foreach (ChartOfAccountsTable coa in accounts)
                {                   
                    if (accountConsolidateThru > coa.accountNumber)
                    {
                        continue;
                    }
                    else
                    {
                        accountNumber = coa.accountNumber;
                        break;
                    }
                }

                idAccountCnt = accounts.FindIndex(i => i.accountNumber == accountNumber);
                
                if (idAccountCnt == -1)
                    return accounts.Count();
                else
                    return idAccountCnt - 1;
            }
            else
                return idAccountCnt;
        }

        private void setAll()
        {
        }

        /// <summary>
        /// Builds one block for each consolidating account in the range. The consolidating account
        /// becomes a header, and each account from it through its thru number becomes a row with
        /// that account's own total. A line row, a total row and a blank row follow. sign turns the
        /// amounts negative for liabilities-side groups.
        /// </summary>
        private List<ReportBSTable> setDataSupportingScheduleForCurrentGroup(ReportOptions options, int sign)
        {
            List<ChartOfAccountsTable> currentGroupAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportBSTable> accountsTotals = new List<ReportBSTable>();

            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            ReportBSTable dataForBSReportBlanksRow = null;

            // Only accounts with a consolidate-thru value start a block. Accounts outside every
            // such range get no row in this schedule.
            List<ChartOfAccountsTable> coaGroup = currentGroupAccounts.FindAll(i => i.accountConsolidateThru != 0);

            for (int index = 0; index < coaGroup.Count(); index++)
            {
                float start = coaGroup[index].accountNumber;
                float end = coaGroup[index].accountConsolidateThru;


                List<ChartOfAccountsTable> currentGLEntries = currentGroupAccounts.FindAll(i => i.accountNumber >= start && i.accountNumber <= end);

                foreach (ChartOfAccountsTable coa in currentGLEntries)
                {
                    dataForBSReportBlanksRow = new ReportBSTable();
                    dataForBSReportBlanksRow.accountName = EnumGLStringGeneral.fourSpaces + coa.accountName;
                    // Each row's amount is the account's ledger activity plus its opening balance,
                    // both multiplied by sign. No truncation is applied in this schedule.
                    dataForBSReportBlanksRow.col1AccountTotal = sign * recordsForBSReport.FindAll(i => i.accountNumber == coa.accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                    dataForBSReportBlanksRow.col1AccountTotal = dataForBSReportBlanksRow.col1AccountTotal + (sign * getOpeningBalancesFromMaster(coa.id));

                    if (glSetUp.useSpecialSymbols)
                        dataForBSReportBlanksRow.col1AccountTotalStr = dataForBSReportBlanksRow.col1AccountTotal.ToString(EnumGLStringGeneral.numericFormatNoSymbols);
                    else
                        dataForBSReportBlanksRow.col1AccountTotalStr = dataForBSReportBlanksRow.col1AccountTotal.ToString(EnumGLStringGeneral.numericFormat);                    

                    accountsTotals.Add(dataForBSReportBlanksRow);
                }

                // Moves past coaGroup entries whose own numbers lie inside the block just written,
                // using the same continue-from rule as the main report. coaGroup holds only
                // consolidating accounts.
                index = setNextIndex(coaGroup, end);

                // The first row is the consolidating account itself, the lowest number in its
                // block. Its indent is removed and it is marked as the block header.
                accountsTotals[0].accountName = accountsTotals[0].accountName.TrimStart();
                accountsTotals[0].accountType = EnumReportBSAccountTypes.HEADER;

                // remove zero balances rows.
                if (accountsTotals[0].col1AccountTotal == 0)
                    accountsTotals[0].col1AccountTotalStr = string.Empty;

                // Rows with a zero total are dropped unless their type is H.
                accountsTotals.RemoveAll(i => i.col1AccountTotal == 0 && i.accountType != EnumReportBSAccountTypes.H);

                dataForBSReportBlanksRow = new ReportBSTable();
                dataForBSReportBlanksRow.col1AccountTotalStr = EnumReportBSAccountTypes.HORIZONTAL_LINE;
                accountsTotals.Add(dataForBSReportBlanksRow);

                ReportBSTable dataForBSReportRow = new ReportBSTable();
                // The total row takes its name from the row that is first after the removal. Its
                // amount sums every row still left in the block.
                dataForBSReportRow.accountName = MessagesToClient.TOTAL + accountsTotals[0].accountName;

                dataForBSReportRow.col1AccountTotalStr = glSetUp.useSpecialSymbols ?
                accountsTotals.Sum(i => i.col1AccountTotal).ToString(EnumGLStringGeneral.numericFormatNoSymbols) :
                accountsTotals.Sum(i => i.col1AccountTotal).ToString(EnumGLStringGeneral.numericFormat);

                accountsTotals.Add(dataForBSReportRow);

                dataForBSReportBlanksRow = new ReportBSTable();
                accountsTotals.Add(dataForBSReportBlanksRow);

                dataForBSReport.AddRange(accountsTotals);

                // The block list is cleared for reuse after its rows have been copied into the
                // result.
                accountsTotals.Clear();
            }

            return dataForBSReport;
        }

        /// <summary>
        /// Builds the account rows for one group range. Each account gets its ledger activity plus
        /// opening balance, times sign, rounded when truncation is on. A consolidating account
        /// absorbs every account up to its thru number, and the loop jumps past them. Rows with a
        /// zero total are left out, and the net profit row is appended when netProfit is set.
        /// </summary>
        private List<ReportBSTable> setDataForCurrentGroup(ReportOptions options, int sign)
        {
            List<ChartOfAccountsTable> currentGroupAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            ReportBSTable dataForBSReportEntry = null;

            for (int index = 0; index < currentGroupAccounts.Count(); index++)
            {
                dataForBSReportEntry = new ReportBSTable();
                dataForBSReportEntry.accountName = EnumGLStringGeneral.fourSpaces + currentGroupAccounts[index].accountName;
                dataForBSReportEntry.accountNumber = currentGroupAccounts[index].accountNumber;

                if(glSetUp.pageBreakAfterAccounts != string.Empty)
                {
                    // Accounts in the page-break list get the pageAccount option on their row.
                    bool test = pageBreakAcctNumbers.Contains(dataForBSReportEntry.accountNumber);

                    if(test)
                    {
                        dataForBSReportEntry.pageOptions = EnumReportTypes.pageAccount;
                    }
                }
                
                if (currentGroupAccounts[index].accountConsolidateThru != 0)
                {                   
                    // For example, 1000 with thru 1030 receives the ledger activity of 1000
                    // through 1030. Opening balances come only from accounts within this group's
                    // range, and setNextIndex then moves the loop to the first account after 1030.
                    dataForBSReportEntry.col1AccountTotal = sign * consolidateGLEntries(currentGroupAccounts[index]);
                    dataForBSReportEntry.col1AccountTotal = dataForBSReportEntry.col1AccountTotal + (sign * consolidateMasterEntries(currentGroupAccounts[index], currentGroupAccounts));

                    // Math.Round with no mode rounds halves to even, so 1234.5 becomes 1234 and
                    // 1235.5 becomes 1236.
                    if (glSetUp.truncateCentsOnBalanceSheet)
                        dataForBSReportEntry.col1AccountTotal = Math.Round(dataForBSReportEntry.col1AccountTotal, 0);

                    index = setNextIndex(currentGroupAccounts, currentGroupAccounts[index].accountConsolidateThru);
                }
                else
                {   
                    dataForBSReportEntry.col1AccountTotal = sign * recordsForBSReport.FindAll(i => i.accountNumber == currentGroupAccounts[index].accountNumber).Sum(i => i.debitAmount + i.creditAmount);
                    dataForBSReportEntry.col1AccountTotal = dataForBSReportEntry.col1AccountTotal + (sign * getOpeningBalancesFromMaster(currentGroupAccounts[index].id));                    

                    if (glSetUp.truncateCentsOnBalanceSheet)
                        dataForBSReportEntry.col1AccountTotal = Math.Round(dataForBSReportEntry.col1AccountTotal, 0);
                }

                dataForBSReportEntry.col1AccountTotalStr = glSetUp.useSpecialSymbols ?
                    dataForBSReportEntry.col1AccountTotal.ToString(EnumGLStringGeneral.numericFormatNoSymbols) :
                    dataForBSReportEntry.col1AccountTotal.ToString(EnumGLStringGeneral.numericFormat);
                

                // An account whose total is zero, after rounding when truncation is on, gets no
                // row, so the group shows only accounts with a balance.
                if(dataForBSReportEntry.col1AccountTotal != 0)
                    dataForBSReport.Add(dataForBSReportEntry);
            }

            // The net profit row is added even when its amount is zero, and it takes the group's
            // sign, so with sign -1 a total of 500 shows as -500.
            if (netProfit)
            {
                dataForBSReportEntry = new ReportBSTable();
                dataForBSReportEntry.accountName = EnumGLStringGeneral.fourSpaces + glSetUp.BSNetProfitOrLoss;
                dataForBSReportEntry.col1AccountTotal = sign * netProfitOrLossTotal;

                if (glSetUp.truncateCentsOnBalanceSheet)
                    dataForBSReportEntry.col1AccountTotal = Math.Round(dataForBSReportEntry.col1AccountTotal, 0);

                dataForBSReportEntry.col1AccountTotalStr = glSetUp.useSpecialSymbols ?
                    dataForBSReportEntry.col1AccountTotal.ToString(EnumGLStringGeneral.numericFormatNoSymbols) :
                    dataForBSReportEntry.col1AccountTotal.ToString(EnumGLStringGeneral.numericFormat);

                dataForBSReport.Add(dataForBSReportEntry);
            }

            return dataForBSReport;
        }

        /// <summary>
        /// Wraps a group's rows with a header row and a blank row at the top, then a line row and a
        /// subtotal row at the bottom. The subtotal's second column holds the sum of every row's
        /// first-column amount, rounded when truncation is on. The list passed in is changed and
        /// returned. For example, rows of 100 and 250.40 give 350.40, or 350 with truncation.
        /// </summary>
        private List<ReportBSTable> formatCurrentGroup(List<ReportBSTable> groupEntries, GLGroupChartOfAccountsTable groupName)
        {
            ReportBSTable dataForBSReportBlankRow = new ReportBSTable();
            ReportBSTable dataForBSReportBlanksRow = new ReportBSTable();
            dataForBSReportBlanksRow.col1AccountTotalStr = EnumGLStringGeneral.HORIZONTAL_LINE;

            ReportBSTable dataForBSReportHeaders = new ReportBSTable();
            dataForBSReportHeaders.accountName = groupName.headerName;
            dataForBSReportHeaders.accountType = EnumReportBSAccountTypes.HEADER;
            groupEntries.Insert(0, dataForBSReportHeaders);
            groupEntries.Insert(1, dataForBSReportBlankRow);

            groupEntries.Add(dataForBSReportBlanksRow);  

            ReportBSTable dataForBSReportSubTotals = new ReportBSTable();
            dataForBSReportSubTotals.accountName = groupName.totalName;

            decimal temp = groupEntries.Sum(i => i.col1AccountTotal);

            if (glSetUp.truncateCentsOnBalanceSheet)
                temp = Math.Round(temp, 0);

            dataForBSReportSubTotals.col2AccountSubTotalStr = glSetUp.useSpecialSymbols ?
                temp.ToString(EnumGLStringGeneral.numericFormatNoSymbols) :
                temp.ToString(EnumGLStringGeneral.numericFormat);

            groupEntries.Add(dataForBSReportSubTotals);

            return groupEntries;
        }


        /// <summary>
        /// Adds an SH row at each sub-header's header account number and an ST row at its total
        /// account number, then orders everything by account number. Each SH therefore lands before
        /// its accounts and each ST after them. OrderBy keeps equal numbers in their existing
        /// order, and with no sub-headers the list comes back unchanged.
        /// </summary>
        private List<ReportBSTable> IncludeSubHeaderEntries(List<ReportBSTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                foreach (GLGroupChartOfAccountsTable subAccount in subHeadersFound)
                {
                    ReportBSTable subTotalHeader = new ReportBSTable();
                    subTotalHeader.accountNumber = subAccount.headerAccount;
                    subTotalHeader.accountName = subAccount.headerName;
                    subTotalHeader.accountType = EnumReportBSAccountTypes.SH;
                    currentGLEntries.Add(subTotalHeader);
                }

                foreach (GLGroupChartOfAccountsTable subAccount in subHeadersFound)
                {
                    ReportBSTable subTotalHeader = new ReportBSTable();
                    subTotalHeader.accountNumber = subAccount.totalAccount;
                    subTotalHeader.accountName = subAccount.totalName;
                    subTotalHeader.accountType = EnumReportBSAccountTypes.ST;
                    currentGLEntries.Add(subTotalHeader);
                }

                currentGLEntries = currentGLEntries.OrderBy(i => i.accountNumber).ToList<ReportBSTable>();
            }

            return currentGLEntries;
        }

        /// <summary>
        /// Formats an amount with or without currency symbols as the setup chooses. It is used for
        /// the sub-header subtotals.
        /// </summary>
        private string formatAmount(decimal amount)
        {
            if (glSetUp.useSpecialSymbols)
                return amount.ToString(EnumGLStringGeneral.numericFormatNoSymbols);
            else
                return amount.ToString(EnumGLStringGeneral.numericFormat);
        }

        /// <summary>
        /// Rebuilds the sorted list. For each SH row it emits a header, the accounts strictly
        /// inside the sub-header's range, a line, a subtotal and a blank row, and then skips past
        /// them. Every other row is copied with four more spaces of indent.
        /// </summary>
        private List<ReportBSTable> SetSubHeadersGroupEntries(List<ReportBSTable> accountEntries)
        {
            List<ReportBSTable> complete = new List<ReportBSTable>();
            List<ReportBSTable> tempGroup = new List<ReportBSTable>();
            ReportBSTable dataForBSReportHeaders = null;

            ReportBSTable blankLine = new ReportBSTable();
            ReportBSTable blankLineTotals = new ReportBSTable();
            blankLineTotals.col1AccountTotalStr = EnumGLStringGeneral.HORIZONTAL_LINE;

            for (int i = 0; i < accountEntries.Count; i++)
            {
                if (accountEntries[i].accountType == EnumReportBSAccountTypes.SH)
                {
                    // The SH row's account number equals the sub-header's header account, which is
                    // how its definition is found.
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(x => x.headerAccount == accountEntries[i].accountNumber);
                    tempGroup = accountEntries.FindAll(x => x.accountNumber > rangeSubHeaderAccount.headerAccount && x.accountNumber < rangeSubHeaderAccount.totalAccount);    

                    dataForBSReportHeaders = new ReportBSTable();
                    dataForBSReportHeaders.accountName = EnumGLStringGeneral.fourSpaces + rangeSubHeaderAccount.headerName;
                    complete.Add(dataForBSReportHeaders);

                    complete.AddRange(tempGroup);

                    complete.Add(blankLineTotals);

                    ReportBSTable dataForBSReportSubTotals = new ReportBSTable();
                    dataForBSReportSubTotals.accountName = EnumGLStringGeneral.fourSpaces + rangeSubHeaderAccount.totalName;
                    dataForBSReportSubTotals.col1AccountTotalStr = formatAmount(tempGroup.Sum(x => x.col1AccountTotal));

                    complete.Add(dataForBSReportSubTotals);
                    complete.Add(blankLine);

                    // Trace: SH 1000, accounts 1010 and 1020, then ST 1100. tempGroup holds two
                    // rows, so i becomes 3 and the loop step makes it 4, which skips the two
                    // accounts and the ST row. This relies on a sub-header's accounts directly
                    // following its SH row in the sorted list.
                    i = i + tempGroup.Count + 1;
   
                }
                else
                {
                    // Other rows are copied into new objects with an added indent, so account
                    // names that already began with four spaces end up with eight.
                    dataForBSReportHeaders = new ReportBSTable();
                    dataForBSReportHeaders.accountName = EnumGLStringGeneral.fourSpaces + accountEntries[i].accountName;
                    dataForBSReportHeaders.accountNumber = accountEntries[i].accountNumber;
                    dataForBSReportHeaders.accountType = accountEntries[i].accountType;
                    dataForBSReportHeaders.col1AccountTotal = accountEntries[i].col1AccountTotal;
                    dataForBSReportHeaders.col1AccountTotalStr =  accountEntries[i].col1AccountTotalStr;
                    complete.Add(dataForBSReportHeaders);
                }
            }
            return complete;
        }

        /// <summary>
        /// Builds the full balance sheet as one flat list of rows. It computes net profit or loss,
        /// then three asset groups with sign 1 and their total, then three groups with sign -1 and
        /// their total, and then adds page breaks, captions and a final copy of every row. It
        /// writes both the options range and netProfit, so the groups must be built in the order
        /// written.
        /// </summary>
        private List<ReportBSTable> buildDataForBSReport(ReportOptions options)
        {
 
            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            ReportBSTable dataForBSReportBlanksRow1 = new ReportBSTable();
            dataForBSReportBlanksRow1.accountType = EnumReportTypes.BLANK;
            ReportBSTable dataForBSReportBlanksRow2 = new ReportBSTable();
            ReportBSTable dataForBSReportBlanksRow3 = new ReportBSTable();
            List<ReportBSTable> dataForBSReportEntries = new List<ReportBSTable>();
            List<ReportBSTable> dataForGroup = new List<ReportBSTable>();
            ReportBSTable dataForBSReportTitle = new ReportBSTable();
            ReportBSTable dataForBSReportTotals = new ReportBSTable();

            // Groups 6 through 11 bound the account range whose activity and opening balances make
            // up net profit or loss.
            options.startAccountNumber = gcoas[6].headerAccount;
            options.endAccountNumber = gcoas[11].totalAccount;

            netProfitOrLossTotal = getTotalsFromNetProfitOrLoss(options);

            List<ChartOfAccountsTable> chartAccounts = coas.FindAll(i => i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber);
            decimal chartOfAccountNetProfitOrLossTotal = 0;

            // Sums the opening balances of every account in that range from the current master
            // rows.
            for (int i = 0; i < chartAccounts.Count(); i++)
            {
                chartOfAccountNetProfitOrLossTotal += getOpeningBalancesFromMaster(chartAccounts[i].id);
            }

            // add to net profit loss the beginning inventory!
            
            if (beginningInventory != 9)
                netProfitOrLossTotal = netProfitOrLossTotal + chartOfAccountNetProfitOrLossTotal;

            if (glSetUp.truncateCentsOnBalanceSheet)
                netProfitOrLossTotal = Math.Round(netProfitOrLossTotal, 0);

            dataForGroup.Add(setTitle(glSetUp.reportHeader1));

            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;            

            // Group 0 with sign 1. Each group's block, including its leading blank row, is added
            // only when the group has at least one row.
            dataForBSReportEntries = setDataForCurrentGroup(options, 1);
            
            if (dataForBSReportEntries.Count > 0)
            {
                dataForGroup.Add(dataForBSReportBlanksRow2);
                
                // Sub-headers whose id equals 1 are those enclosed by the group whose id is 1, as
                // assigned by SetGroupIdForSubheaders.
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 1);
                                
                if (subHeadersFound.Count > 0)
                {
                    dataForBSReportEntries = IncludeSubHeaderEntries(dataForBSReportEntries, subHeadersFound);
                    dataForBSReportEntries = SetSubHeadersGroupEntries(dataForBSReportEntries);
                }   
  
                dataForBSReportEntries = formatCurrentGroup(dataForBSReportEntries, gcoas[0]);                
                dataForGroup.AddRange(dataForBSReportEntries); 
            }

            // assets non current
            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;

            dataForBSReportEntries = setDataForCurrentGroup(options, 1);
            if (dataForBSReportEntries.Count > 0)
            {
                dataForGroup.Add(dataForBSReportBlanksRow2);
                
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 2);
                if (subHeadersFound.Count > 0)
                {
                    dataForBSReportEntries = IncludeSubHeaderEntries(dataForBSReportEntries, subHeadersFound);
                    dataForBSReportEntries = SetSubHeadersGroupEntries(dataForBSReportEntries);
                }

                dataForBSReportEntries = formatCurrentGroup(dataForBSReportEntries, gcoas[1]);
                dataForGroup.AddRange(dataForBSReportEntries);
            }

            //assets other non current
            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;

            dataForBSReportEntries = setDataForCurrentGroup(options, 1);

            if (dataForBSReportEntries.Count > 0)
            {
                dataForGroup.Add(dataForBSReportBlanksRow2);
                
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 3);
                if (subHeadersFound.Count > 0)
                {
                    dataForBSReportEntries = IncludeSubHeaderEntries(dataForBSReportEntries, subHeadersFound);
                    dataForBSReportEntries = SetSubHeadersGroupEntries(dataForBSReportEntries);
                }

                dataForBSReportEntries = formatCurrentGroup(dataForBSReportEntries, gcoas[2]);
                dataForGroup.AddRange(dataForBSReportEntries);
            }

            dataForBSReportBlanksRow3.col2AccountSubTotalStr = EnumGLStringGeneral.DOUBLE_HORIZONTAL_LINE;
            dataForGroup.Add(dataForBSReportBlanksRow3);

            dataForBSReportTitle = setTitleTotals(glSetUp.reportHeader2);
            // The asset total sums first-column amounts over dataForGroup. Title, header, line,
            // blank and subtotal rows are built here without an amount, so only account rows and
            // copied account rows count.
            dataForBSReportTitle.col3AccountGeneralTotalStr = dataForGroup.Sum(i => i.col1AccountTotal).ToString(EnumGLStringGeneral.numericFormat);

            // Totals
            dataForBSReport.AddRange(dataForGroup);            
            dataForBSReport.Add(dataForBSReportTitle);

            dataForBSReportTotals.col3AccountGeneralTotalStr = EnumGLStringGeneral.DOUBLE_HORIZONTAL_LINE_BOLD;

            // The bold double-line row under total assets carries the page break when the setup
            // asks for one after total assets.
            if (glSetUp.pageBreakAfterTotalAssetsBS)
                dataForBSReportTotals.pageOptions = EnumReportTypes.pageByGroup;

            dataForBSReport.Add(dataForBSReportTotals);
            dataForBSReport.Add(dataForBSReportBlanksRow2);

            dataForGroup.Clear();
            dataForGroup.Add(setTitle(glSetUp.reportHeader3));

            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;

            // Liability groups use sign -1, so their ledger and opening amounts are negated before
            // display and totals.
            dataForBSReportEntries = setDataForCurrentGroup(options, -1);
            if (dataForBSReportEntries.Count > 0)
            {
                dataForGroup.Add(dataForBSReportBlanksRow2);
                
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 4);
                if (subHeadersFound.Count > 0)
                {
                    dataForBSReportEntries = IncludeSubHeaderEntries(dataForBSReportEntries, subHeadersFound);
                    dataForBSReportEntries = SetSubHeadersGroupEntries(dataForBSReportEntries);
                }
                
                dataForBSReportEntries = formatCurrentGroup(dataForBSReportEntries, gcoas[3]);
                dataForGroup.AddRange(dataForBSReportEntries); 
            }

            // liabilities non current
            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;

            dataForBSReportEntries = setDataForCurrentGroup(options, -1);
            if (dataForBSReportEntries.Count > 0)
            {
                dataForGroup.Add(dataForBSReportBlanksRow2);
                
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 5);
                if (subHeadersFound.Count > 0)
                {
                    dataForBSReportEntries = IncludeSubHeaderEntries(dataForBSReportEntries, subHeadersFound);
                    dataForBSReportEntries = SetSubHeadersGroupEntries(dataForBSReportEntries);
                }
                
                dataForBSReportEntries = formatCurrentGroup(dataForBSReportEntries, gcoas[4]);
                dataForGroup.AddRange(dataForBSReportEntries);
            }

            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;

            // netProfit is set only around group 5, so the net profit row lands in that section.
            // It is cleared afterwards so other groups and later builds do not repeat the row.
            netProfit = true;

            dataForBSReportEntries = setDataForCurrentGroup(options, -1);

            if (dataForBSReportEntries.Count > 0)
            {
                dataForGroup.Add(dataForBSReportBlanksRow2);  
                
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.id == 6);
                if (subHeadersFound.Count > 0)
                {
                    dataForBSReportEntries = IncludeSubHeaderEntries(dataForBSReportEntries, subHeadersFound);
                    dataForBSReportEntries = SetSubHeadersGroupEntries(dataForBSReportEntries);
                }                    
                
                dataForBSReportEntries = formatCurrentGroup(dataForBSReportEntries, gcoas[5]);
                dataForGroup.AddRange(dataForBSReportEntries);
            }

            dataForBSReportBlanksRow3.col2AccountSubTotalStr = EnumGLStringGeneral.HORIZONTAL_LINE;
            dataForGroup.Add(dataForBSReportBlanksRow3);
            netProfit = false;

            dataForBSReportTitle = setTitleTotals(glSetUp.reportHeader4);
            // The liabilities-side total also sums first-column amounts, so it includes the net
            // profit row appended to group 5.
            dataForBSReportTitle.col3AccountGeneralTotalStr = dataForGroup.Sum(i => i.col1AccountTotal).ToString(EnumGLStringGeneral.numericFormat);

            // Total Titles
            dataForBSReport.AddRange(dataForGroup);

            dataForBSReport.Add(dataForBSReportTitle);

            dataForBSReportTotals = new ReportBSTable();
            dataForBSReportTotals.col3AccountGeneralTotalStr = EnumGLStringGeneral.DOUBLE_HORIZONTAL_LINE_BOLD;

            dataForBSReport.Add(dataForBSReportTotals);

            // Page-break rows are inserted only when the setup lists accounts.
            if (glSetUp.pageBreakAfterAccounts != string.Empty)
                dataForBSReport = setPageBreakAfterAccount(dataForBSReport);

            MainDepartmentsTable dept = null;
            
            // A department caption is built only for an actual department id; 0 and -1 give none.
            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    dept = depts.Find(i => i.id == options.idDept);
            }

            string preparedForDepartment = string.Empty;

            if (dept != null)
                preparedForDepartment = dept.departmentName + EnumGLStringGeneral.commaAndSpace + MessagesToClient.DEPT + EnumGLStringGeneral.space + dept.departmentID + EnumGLStringGeneral.space;

            string reportName = EnumReportNames.BS;
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            // Default timestamp: today's short date and the current long time.
            string dateAndTime = DateTime.Now.ToShortDateString() + EnumGLStringGeneral.space + DateTime.Now.ToLongTimeString();

            // The custom values replace the defaults only when changedValues is true.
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

            bool test = glSetUp.numericSortVendors; // use this for the page numbering

            // Department caption, as-of date, business name and the report heading values are
            // written onto every row.
            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                dataForBSReport[i].deptStr = preparedForDepartment;  
                dataForBSReport[i].asOfDate = options.endDate.Value.ToShortDateString();
                dataForBSReport[i].businessName = GetCompanyName();
                dataForBSReport[i].reportName = reportName;
                dataForBSReport[i].preparedBy = preparedBy;
                dataForBSReport[i].closingStatement = closingStatement;
                dataForBSReport[i].dateAndTime = dateAndTime;

                dataForBSReport[i].showPageCount = test;
            }

            // Each row is copied into a new object, so positions that shared one instance, such as
            // the reused blank rows and page-break rows, become separate rows. The all-departments
            // handler can then change pageOptions on the last row without touching any other
            // position.
            List<ReportBSTable> newReport = new List<ReportBSTable>();
            ReportBSTable newRow = null;
            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                newRow = new ReportBSTable();
                newRow.accountName = dataForBSReport[i].accountName;
                newRow.accountNumber = dataForBSReport[i].accountNumber;
                newRow.accountType = dataForBSReport[i].accountType;
                newRow.asOfDate = dataForBSReport[i].asOfDate;
                newRow.businessName = dataForBSReport[i].businessName;
                newRow.col1AccountTotal = dataForBSReport[i].col1AccountTotal;
                newRow.col1AccountTotalStr = dataForBSReport[i].col1AccountTotalStr;
                newRow.col2AccountSubTotal = dataForBSReport[i].col2AccountSubTotal;
                newRow.col2AccountSubTotalStr = dataForBSReport[i].col2AccountSubTotalStr;
                newRow.col3AccountGeneralTotal = dataForBSReport[i].col3AccountGeneralTotal;
                newRow.col3AccountGeneralTotalStr = dataForBSReport[i].col3AccountGeneralTotalStr;
                newRow.consolidateThru = dataForBSReport[i].consolidateThru;
                newRow.creditAmount = dataForBSReport[i].creditAmount;
                newRow.debitAmount = dataForBSReport[i].debitAmount;
                newRow.deptStr = dataForBSReport[i].deptStr;
                newRow.idCOA = dataForBSReport[i].idCOA;
                newRow.idDept = dataForBSReport[i].idDept;
                newRow.pageOptions = dataForBSReport[i].pageOptions;
                newRow.reportName = dataForBSReport[i].reportName;
                newRow.preparedBy = dataForBSReport[i].preparedBy;
                newRow.closingStatement = dataForBSReport[i].closingStatement;
                newRow.dateAndTime = dataForBSReport[i].dateAndTime;
                newRow.showPageCount = dataForBSReport[i].showPageCount;
                newReport.Add(newRow);
            }

            return newReport;
        }

        /// <summary>
        /// Builds the supporting schedule from the six balance sheet groups, in the same order and
        /// with the same signs as the main report. One shared blank row follows each non-empty
        /// group. Heading values are then written on every row, and copies of the rows are
        /// returned.
        /// </summary>
        private List<ReportBSTable> buildDataForBSSupportingScheduleReport(ReportOptions options)
        {
            List<ReportBSTable> dataForBSReport = new List<ReportBSTable>();
            ReportBSTable dataForBSReportBlanksRow = new ReportBSTable();
            List<ReportBSTable> dataForBSReportEntries = new List<ReportBSTable>();
            List<ReportBSTable> dataForGroup = new List<ReportBSTable>();
            
            options.startAccountNumber = gcoas[0].headerAccount;
            options.endAccountNumber = gcoas[0].totalAccount;

            List<ReportBSTable> tempBS1 = setDataSupportingScheduleForCurrentGroup(options, 1);

            if (tempBS1.Count > 0)
            {
                dataForGroup.AddRange(tempBS1);
                dataForGroup.Add(dataForBSReportBlanksRow);
            }

            // assets non current
            options.startAccountNumber = gcoas[1].headerAccount;
            options.endAccountNumber = gcoas[1].totalAccount;

            List<ReportBSTable> tempBS2 = setDataSupportingScheduleForCurrentGroup(options, 1);

            if (tempBS2.Count > 0)
            {
                dataForGroup.AddRange(tempBS2);
                dataForGroup.Add(dataForBSReportBlanksRow);
            }

            //assets other non current
            options.startAccountNumber = gcoas[2].headerAccount;
            options.endAccountNumber = gcoas[2].totalAccount;

            List<ReportBSTable> tempBS3 = setDataSupportingScheduleForCurrentGroup(options, 1);

            if (tempBS3.Count > 0)
            {
                dataForGroup.AddRange(tempBS3);
                dataForGroup.Add(dataForBSReportBlanksRow);
            }

            options.startAccountNumber = gcoas[3].headerAccount;
            options.endAccountNumber = gcoas[3].totalAccount;

            List<ReportBSTable> tempBS4 = setDataSupportingScheduleForCurrentGroup(options, -1);

            if (tempBS4.Count > 0)
            {
                dataForGroup.AddRange(tempBS4);
                dataForGroup.Add(dataForBSReportBlanksRow);
            }

            // liabilities non current
            options.startAccountNumber = gcoas[4].headerAccount;
            options.endAccountNumber = gcoas[4].totalAccount;

            List<ReportBSTable> tempBS5 = setDataSupportingScheduleForCurrentGroup(options, -1);

            if (tempBS5.Count > 0)
            {
                dataForGroup.AddRange(tempBS5);
                dataForGroup.Add(dataForBSReportBlanksRow);
            }

            options.startAccountNumber = gcoas[5].headerAccount;
            options.endAccountNumber = gcoas[5].totalAccount;

            List<ReportBSTable> tempBS6 = setDataSupportingScheduleForCurrentGroup(options, -1);

            if (tempBS6.Count > 0)
            {
                dataForGroup.AddRange(tempBS6);
                dataForGroup.Add(dataForBSReportBlanksRow);
            }

            dataForBSReport.AddRange(dataForGroup);

            MainDepartmentsTable dept = null;

            if (options.idDept != 0)
            {
                if (options.idDept != -1)
                    dept = depts.Find(i => i.id == options.idDept);
            }

            string preparedForDepartment = string.Empty;

            if (dept != null)
                preparedForDepartment = dept.departmentName + EnumGLStringGeneral.commaAndSpace + MessagesToClient.DEPT + EnumGLStringGeneral.space + dept.departmentID + EnumGLStringGeneral.space;

            // An empty schedule still gets one row, so callers can always read and mark its last
            // row.
            if (dataForBSReport.Count == 0)
                dataForBSReport.Add(new ReportBSTable());

            bool test = glSetUp.numericSortVendors; // use this for the page numbering
            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                dataForBSReport[i].deptStr = preparedForDepartment;
                dataForBSReport[i].asOfDate = options.endDate.Value.ToShortDateString();
                dataForBSReport[i].businessName = GetCompanyName();
                dataForBSReport[i].preparedBy = glSetUp.preparedBy;
                dataForBSReport[i].closingStatement = glSetUp.closingStatement;
                dataForBSReport[i].showPageCount = test;
            }

            List<ReportBSTable> newReport = new List<ReportBSTable>();
            ReportBSTable newRow = null;
            for (int i = 0; i < dataForBSReport.Count; i++)
            {
                newRow = new ReportBSTable();
                newRow.accountName = dataForBSReport[i].accountName;
                newRow.accountNumber = dataForBSReport[i].accountNumber;
                newRow.accountType = dataForBSReport[i].accountType;
                newRow.asOfDate = dataForBSReport[i].asOfDate;
                newRow.businessName = dataForBSReport[i].businessName;
                newRow.closingStatement = dataForBSReport[i].closingStatement;
                newRow.col1AccountTotal = dataForBSReport[i].col1AccountTotal;
                newRow.col1AccountTotalStr = dataForBSReport[i].col1AccountTotalStr;
                newRow.col2AccountSubTotal = dataForBSReport[i].col2AccountSubTotal;
                newRow.col2AccountSubTotalStr = dataForBSReport[i].col2AccountSubTotalStr;
                newRow.col3AccountGeneralTotal = dataForBSReport[i].col3AccountGeneralTotal;
                newRow.col3AccountGeneralTotalStr = dataForBSReport[i].col3AccountGeneralTotalStr;
                newRow.consolidateThru = dataForBSReport[i].consolidateThru;
                newRow.creditAmount = dataForBSReport[i].creditAmount;
                newRow.debitAmount = dataForBSReport[i].debitAmount;
                newRow.deptStr = dataForBSReport[i].deptStr;
                newRow.idCOA = dataForBSReport[i].idCOA;
                newRow.idDept = dataForBSReport[i].idDept;
                newRow.pageOptions = dataForBSReport[i].pageOptions;
                newRow.preparedBy = dataForBSReport[i].preparedBy;
                newRow.showPageCount = test;
                newReport.Add(newRow);
            }

            return newReport;
        }

        /// <summary>
        /// A null list makes this return without doing anything. An empty list still goes on to
        /// generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportBSTable> dataForReports)
        {
            if (dataForReports == null)
                return;                        

            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the report definition named reportName from the file, binds the row list as its
        /// data source and shows the rendered document in a maximized modal preview. The preview
        /// dialog is disposed when it closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportBSTable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog preview = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;

                preview.Document = report1.Document;

                preview.WindowState = FormWindowState.Maximized;
                preview.ShowDialog();
            }
        }

        

        /// <summary>
        /// Disposes the designer components when disposing is true, then lets the base form release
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

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // frmReportBalanceSheet
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(706, 244);
            this.Name = "frmReportBalanceSheet";
            this.Text = "Balance Sheet";
            this.ResumeLayout(false);

        }

        #endregion


    }
}
