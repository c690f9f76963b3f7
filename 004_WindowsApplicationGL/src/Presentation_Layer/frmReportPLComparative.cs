/*
 * Builds and previews a comparative profit-and-loss report covering the chosen period, the same
 * period a year or two earlier, year to date and the earlier year to date. A constructor that is
 * given options first runs initData, which loads setup, group chart, accounts, departments and
 * master entries through GLController. It then runs printTheReport, which splits the
 * pipe-separated option string and, for each chosen option, derives eight period dates, gathers
 * account data and shows the rows in a modal print preview. When idDept is -1, one section per
 * department is appended after a consolidated section in a single report. The handlers set
 * datesByPeriod and twoYearsPrior before they call getAllAccountDataNeededForReport and
 * buildDataForComparativePLReport.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows.Forms;
    using WindowsApplication_GL.Business_Layer;

    public partial class frmReportPLComparative : Form
    {
        /// <summary>
        /// These are positions in the eight-date list returned by setPeriodDates: 0–1 are the
        /// chosen period, 2–3 the same period shifted back, 4–5 year to date, and 6–7 the shifted
        /// year to date.
        /// </summary>
        private const int CURRENT_STARTDATE = 0;
        private const int CURRENT_ENDDATE = 1;
        private const int PREV_CURRENT_STARTDATE = 2;
        private const int PREV_CURRENT_ENDDATE = 3;
        private const int YTD_STARTDATE = 4;
        private const int YTD_ENDDATE = 5;
        private const int PREV_YTD_STARTDATE = 6;
        private const int PREV_YTD_ENDDATE = 7;
        private List<ReportPLComparativeTable> allAccountsData;
        /// <summary>
        /// In the all-departments path, allAccountsData points at this full list for the
        /// consolidated section and at per-department subsets of it afterwards.
        /// </summary>
        private List<ReportPLComparativeTable> allAccountsDataALL;
        private List<ReportPLComparativeTable> allInventoryAccountsData;
        /// <summary>
        /// Holds the eight dates in the order given by the constants above, and is replaced on each
        /// call to setPeriodDates.
        /// </summary>
        private List<DateTime> datesByPeriod;
        private List<ChartOfAccountsTable> coas;
        private IContainer components;
        private List<ReportPLComparativeTable> costOfSales;
        private List<MainDepartmentsTable> depts;
        private GLCustomReportInfo customerReportInfo;
        private GLController glc;
        private GLSetupTable glSetUp;
        private List<GLGroupChartOfAccountsTable> gcoas;
        private bool hidePercentSign;
        private bool inventorySetup;
        private List<GLMasterTable> masterEntries;
        private List<ReportPLComparativeTable> operatingExpense;
        private List<ReportPLComparativeTable> otherExpenses;
        private List<ReportPLComparativeTable> otherIncome;
        private List<ReportPLComparativeTable> provisionForTax;
        private string reportPath;
        private List<ReportPLComparativeTable> salesOrIncome;
        private List<GLGroupChartOfAccountsTable> subHeaders;
        /// <summary>
        /// When true, the prior dates move back two years instead of one. The 2CY option sets it
        /// before its dates are built, and it stays set for any option that follows in the same
        /// loop.
        /// </summary>
        private bool twoYearsPrior;

        /// <summary>
        /// This constructor only initialises fields and controls. Unlike the others, it loads no
        /// data and prints nothing.
        /// </summary>
        public frmReportPLComparative()
        {
            this.reportPath = VeltaTec.reportPath;
            this.glc = new GLController();
            this.glSetUp = null;
            this.coas = null;
            this.gcoas = null;
            this.depts = null;
            this.masterEntries = null;
            this.allAccountsData = null;
            this.allInventoryAccountsData = null;
            this.allAccountsDataALL = null;
            this.subHeaders = null;
            this.salesOrIncome = null;
            this.costOfSales = null;
            this.operatingExpense = null;
            this.otherIncome = null;
            this.otherExpenses = null;
            this.provisionForTax = null;
            this.customerReportInfo = null;
            this.hidePercentSign = false;
            this.twoYearsPrior = false;
            this.inventorySetup = false;
            this.datesByPeriod = new List<DateTime>();
            this.components = null;
            this.InitializeComponent();
        }

        /// <summary>
        /// Loads the data and shows the report during construction, so the preview dialog opens
        /// before the caller gets the form back. The inventory flag is stored before initData runs.
        /// </summary>
        public frmReportPLComparative(ReportOptions options, bool inventory)
        {
            this.reportPath = VeltaTec.reportPath;
            this.glc = new GLController();
            this.glSetUp = null;
            this.coas = null;
            this.gcoas = null;
            this.depts = null;
            this.masterEntries = null;
            this.allAccountsData = null;
            this.allInventoryAccountsData = null;
            this.allAccountsDataALL = null;
            this.subHeaders = null;
            this.salesOrIncome = null;
            this.costOfSales = null;
            this.operatingExpense = null;
            this.otherIncome = null;
            this.otherExpenses = null;
            this.provisionForTax = null;
            this.customerReportInfo = null;
            this.hidePercentSign = false;
            this.twoYearsPrior = false;
            this.inventorySetup = false;
            this.datesByPeriod = new List<DateTime>();
            this.components = null;
            this.inventorySetup = inventory;
            this.InitializeComponent();
            this.initData();
            this.printTheReport(options);
        }

        /// <summary>
        /// Runs the same sequence as the inventory constructor, storing the custom report info in
        /// customerReportInfo before anything is loaded.
        /// </summary>
        public frmReportPLComparative(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            this.reportPath = VeltaTec.reportPath;
            this.glc = new GLController();
            this.glSetUp = null;
            this.coas = null;
            this.gcoas = null;
            this.depts = null;
            this.masterEntries = null;
            this.allAccountsData = null;
            this.allInventoryAccountsData = null;
            this.allAccountsDataALL = null;
            this.subHeaders = null;
            this.salesOrIncome = null;
            this.costOfSales = null;
            this.operatingExpense = null;
            this.otherIncome = null;
            this.otherExpenses = null;
            this.provisionForTax = null;
            this.customerReportInfo = null;
            this.hidePercentSign = false;
            this.twoYearsPrior = false;
            this.inventorySetup = false;
            this.datesByPeriod = new List<DateTime>();
            this.components = null;
            this.customerReportInfo = reportInfo;
            this.InitializeComponent();
            this.initData();
            this.printTheReport(options);
        }

        /// <summary>
        /// Stores both the inventory flag and the custom report info, then runs
        /// InitializeComponent, initData and printTheReport in that order.
        /// </summary>
        public frmReportPLComparative(ReportOptions options, bool inventory, GLCustomReportInfo glCustomerReportInfo)
        {
            this.reportPath = VeltaTec.reportPath;
            this.glc = new GLController();
            this.glSetUp = null;
            this.coas = null;
            this.gcoas = null;
            this.depts = null;
            this.masterEntries = null;
            this.allAccountsData = null;
            this.allInventoryAccountsData = null;
            this.allAccountsDataALL = null;
            this.subHeaders = null;
            this.salesOrIncome = null;
            this.costOfSales = null;
            this.operatingExpense = null;
            this.otherIncome = null;
            this.otherExpenses = null;
            this.provisionForTax = null;
            this.customerReportInfo = null;
            this.hidePercentSign = false;
            this.twoYearsPrior = false;
            this.inventorySetup = false;
            this.datesByPeriod = new List<DateTime>();
            this.components = null;
            this.inventorySetup = inventory;
            this.customerReportInfo = glCustomerReportInfo;
            this.InitializeComponent();
            this.initData();
            this.printTheReport(options);
        }

        /// <summary>
        /// Used when the business year ends in December. It returns four pairs: the chosen start
        /// and end; both moved back one year, or two with twoYearsPrior; January 1 of the start
        /// year through the end; and January 1 of the shifted year through the shifted end.
        /// Example, one year back from 2025-03-01..2025-03-31: the pairs are that range, then
        /// 2024-03-01..2024-03-31, 2025-01-01..2025-03-31 and 2024-01-01..2024-03-31.
        /// </summary>
        private List<DateTime> CalendarYear(ReportOptions options)
        {
            List<DateTime> list = new List<DateTime>();
            list.Add(options.startDate.Value);
            list.Add(options.endDate.Value);
            if (this.twoYearsPrior)
            {
                DateTime time = options.startDate.Value.AddYears(-2);
                DateTime time2 = options.endDate.Value.AddYears(-2);
                // AddYears keeps a February 28 end on the 28th. If the shifted year is a leap
                // year, the end is moved to the 29th so the prior period also runs to month end.
                // Example: 2025-02-28 moved back one year gives 2024-02-28, which then becomes
                // 2024-02-29.
                if (((options.endDate.Value.Month == 2) && DateTime.IsLeapYear(time2.Year)) && (time2.Day == 28))
                {
                    time2 = new DateTime(time2.Year, time2.Month, 0x1d);
                }
                list.Add(time);
                list.Add(time2);
            }
            else
            {
                DateTime time3 = options.startDate.Value.AddYears(-1);
                DateTime time4 = options.endDate.Value.AddYears(-1);
                if (((options.endDate.Value.Month == 2) && DateTime.IsLeapYear(time4.Year)) && (time4.Day == 28))
                {
                    time4 = new DateTime(time4.Year, time4.Month, 0x1d);
                }
                list.Add(time3);
                list.Add(time4);
            }
            // In this method, year to date begins on January 1 of the start date's year whatever
            // start was chosen, and it ends on the chosen end.
            list.Add(new DateTime(options.startDate.Value.Year, 1, 1));
            list.Add(options.endDate.Value);
            if (this.twoYearsPrior)
            {
                DateTime time5 = new DateTime(options.startDate.Value.Year - 2, 1, 1);
                DateTime time6 = options.endDate.Value.AddYears(-2);
                if (((options.endDate.Value.Month == 2) && DateTime.IsLeapYear(time6.Year)) && (time6.Day == 28))
                {
                    time6 = new DateTime(time6.Year, time6.Month, 0x1d);
                }
                list.Add(time5);
                list.Add(time6);
                return list;
            }
            // The prior year to date starts on January 1 of the shifted year and ends on the
            // shifted end date, with the same February adjustment.
            DateTime item = new DateTime(options.startDate.Value.Year - 1, 1, 1);
            DateTime time8 = options.endDate.Value.AddYears(-1);
            if (((options.endDate.Value.Month == 2) && DateTime.IsLeapYear(time8.Year)) && (time8.Day == 28))
            {
                time8 = new DateTime(time8.Year, time8.Month, 0x1d);
            }
            list.Add(item);
            list.Add(time8);
            return list;
        }

        /// <summary>
        /// Returns the same eight dates as CalendarYear but without the February 29 adjustment. A
        /// shifted February 28 end therefore stays on the 28th even in a leap year.
        /// </summary>
        private List<DateTime> CalendarYear2(ReportOptions options)
        {
            List<DateTime> list = new List<DateTime>();
            list.Add(options.startDate.Value);
            list.Add(options.endDate.Value);
            if (this.twoYearsPrior)
            {
                list.Add(options.startDate.Value.AddYears(-2));
                list.Add(options.endDate.Value.AddYears(-2));
            }
            else
            {
                list.Add(options.startDate.Value.AddYears(-1));
                list.Add(options.endDate.Value.AddYears(-1));
            }
            list.Add(new DateTime(options.startDate.Value.Year, 1, 1));
            list.Add(options.endDate.Value);
            if (this.twoYearsPrior)
            {
                list.Add(new DateTime(options.startDate.Value.Year - 2, 1, 1));
                list.Add(options.endDate.Value.AddYears(-2));
                return list;
            }
            list.Add(new DateTime(options.startDate.Value.Year - 1, 1, 1));
            list.Add(options.endDate.Value.AddYears(-1));
            return list;
        }

        /// <summary>
        /// Used for any year-end month other than 12. GetStartOfFinancialYear is called for the end
        /// date with businessYearEndMonth + 1; for example, a year-end month of 6 passes 7. The
        /// layout that follows depends on whether the chosen start equals the date that call
        /// returns.
        /// </summary>
        private List<DateTime> FiscalYear(ReportOptions options, int businessYearEndMonth)
        {
            List<DateTime> list = new List<DateTime>();
            list.Add(options.startDate.Value);
            list.Add(options.endDate.Value);
            DateTime time = GetStartOfFinancialYear(options.endDate.Value, businessYearEndMonth + 1);
            // Here the chosen range already begins at that date, so the current period and year to
            // date are the same range. The prior period and prior year to date are then also the
            // same pair.
            if (time == options.startDate.Value)
            {
                // Goes back one year from the end date. AddYears moves February 29 to February 28
                // when the earlier year is not a leap year.
                DateTime time2 = options.endDate.Value.AddYears(-1);
                DateTime time3 = GetStartOfFinancialYear(time2, businessYearEndMonth + 1);
                // With twoYearsPrior, both prior dates move back one more year after the start has
                // been derived from the end date one year back.
                if (this.twoYearsPrior)
                {
                    time3 = time3.AddYears(-1);
                    time2 = time2.AddYears(-1);
                }
                list.Add(time3);
                list.Add(time2);
                DateTime item = options.startDate.Value;
                DateTime time5 = options.endDate.Value;
                list.Add(item);
                list.Add(time5);
                DateTime time6 = time3;
                DateTime time7 = time2;
                list.Add(time6);
                list.Add(time7);
            }
            else
            {
                // Otherwise, the prior period is the chosen range moved back one or two years.
                // Year to date runs from the financial-year start returned above to the end. The
                // prior year to date runs from the financial-year start of the shifted end to that
                // shifted end.
                DateTime time8 = options.startDate.Value.AddYears(-1);
                DateTime time9 = options.endDate.Value.AddYears(-1);
                if (this.twoYearsPrior)
                {
                    time8 = time8.AddYears(-1);
                    time9 = time9.AddYears(-1);
                }
                list.Add(time8);
                list.Add(time9);
                DateTime time10 = time;
                DateTime time11 = options.endDate.Value;
                list.Add(time10);
                list.Add(time11);
                DateTime time12 = GetStartOfFinancialYear(time9, businessYearEndMonth + 1);
                DateTime time13 = time9;
                list.Add(time12);
                list.Add(time13);
            }
            return list;
        }

        /// <summary>
        /// A pass-through, so every report either handler produces goes through generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportPLComparativeTable> dataForReports)
        {
            this.generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the layout named reportName from the file at reportFileXml, binds the rows as its
        /// record source and shows the result in a maximised modal preview. ShowDialog blocks, so
        /// when several options are chosen their previews open one after another. The using block
        /// disposes the dialog once it closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<ReportPLComparativeTable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog dialog = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report = new C1.C1Report.C1Report();
                report.Layout.Orientation = C1.C1Report.OrientationEnum.Auto;
                report.Load(reportFileXml, reportName);
                report.DataSource.Recordset = reportData;
                dialog.Document = report.Document;
                dialog.WindowState = FormWindowState.Maximized;
                dialog.ShowDialog();
            }
        }

        /// <summary>
        /// Order matters here: gcoas must be loaded before subheader ids are set, the departments
        /// are trimmed before any department loop reads them, and the chart check needs coas
        /// loaded.
        /// </summary>
        private void initData()
        {
            this.glSetUp = this.glc.populateGLSetup();
            // If no business year end is set, the setup form opens and then the setup is read
            // again. If the user still leaves it empty, no report is built.
            if (this.glSetUp.businessYearEnd == string.Empty)
            {
                this.GLSetupEndOfYearEmpty();
                this.glSetUp = this.glc.populateGLSetup();
                // Returning here leaves coas, depts and masterEntries null. The businessYearEnd
                // check in printTheReport is what keeps the handlers from using them.
                if (this.glSetUp.businessYearEnd == string.Empty)
                    return;
            }
            this.gcoas = this.glc.populateGroupChartOfAccounts();
            // Subheaders are the group rows flagged as headers; SetGroupIdForSubheaders overwrites
            // their ids with the id of the group that encloses them.
            this.subHeaders = this.gcoas.FindAll(p => (p.isHeader == VeltaTec.YES));
            if (this.subHeaders.Count != 0)
            {
                this.SetGroupIdForSubheaders();
            }
            this.coas = this.glc.populateChartOfAccounts();
            this.depts = this.glc.populateMainDepartments();
            // Drops the department whose id is 0 before any department loop sees the list.
            this.depts = this.deptSpecialCase(this.depts);
            this.masterEntries = this.glc.populateGLMaster();
            this.verifyChartOfAccounts();
        }

        /// <summary>
        /// Removes only the first department with id 0, changing the passed list in place and
        /// returning that same list. A list without id 0 comes back unchanged.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int num = departments.FindIndex(p => (p.id == 0L));
            if (num != -1)
            {
                departments.RemoveAt(num);
            }
            return departments;
        }

        /// <summary>
        /// Shows the warning, then opens the setup form modally; initData rereads the setup after
        /// the form closes.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("Please set the 'Business year ends' prior to running this report.", "Business Year Not Set", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            new frmGLSetupInformationAndOptions { VisualStyle = VeltaTec.visualStyle }.ShowDialog();
        }

        /// <summary>
        /// Returns the id of the first group, in gcoas order, whose header and total numbers
        /// strictly enclose accountNum, or 0 when none do. Because the bounds are exclusive, a
        /// group's own header number never matches that group. Example: with groups 4000–4999 (id
        /// 7) and 4100–4199, account 4100 matches only the first, giving 7.
        /// </summary>
        private long GetGroupId(float accountNum)
        {
            long num = 0L;
            foreach (GLGroupChartOfAccountsTable table in this.gcoas)
            {
                if ((accountNum > table.headerAccount) && (accountNum < table.totalAccount))
                {
                    num = table.id;
                    break;
                }
            }
            return num;
        }

        /// <summary>
        /// Adds one header row and one total row per subheader, carrying only number, name and
        /// type, then sorts everything by account number so each header and total sits around the
        /// accounts numbered between them. The passed list itself is extended before the sorted
        /// copy is returned. With no subheaders, the input comes back untouched.
        /// </summary>
        private List<ReportPLComparativeTable> IncludeSubHeaderEntries(List<ReportPLComparativeTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count <= 0)
            {
                return currentGLEntries;
            }
            foreach (GLGroupChartOfAccountsTable table in subHeadersFound)
            {
                ReportPLComparativeTable item = new ReportPLComparativeTable();
                item.accountNumber = table.headerAccount;
                item.accountName = table.headerName;
                item.accountType = VeltaTec.REP_PREFIX_HEADER;
                currentGLEntries.Add(item);
            }
            foreach (GLGroupChartOfAccountsTable table2 in subHeadersFound)
            {
                ReportPLComparativeTable table4 = new ReportPLComparativeTable();
                table4.accountNumber = table2.totalAccount;
                table4.accountName = table2.totalName;
                table4.accountType = VeltaTec.REP_PREFIX_TOTAL;
                currentGLEntries.Add(table4);
            }
            return (from p in currentGLEntries
                    orderby p.accountNumber
                    select p).ToList<ReportPLComparativeTable>();
        }

        /// <summary>
        /// Handles a single department. Option tokens are processed in order, and each comparative
        /// token rebuilds dates and data and opens its own preview. Choosing both CY and 2CY
        /// therefore shows two reports, the second with twoYearsPrior set.
        /// </summary>
        private void plComparativeReportHandler(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            string path = string.Empty;
            string[] strArray = options.optionsChosen.Split(new char[] { '|' });
            foreach (string str4 in strArray)
            {
                if (str4.Equals(VeltaTec.OPTION_P_L_SHOW_COMPARATIVE_CY))
                {
                    reportName = VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_REPORT;
                    path = VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_XML;
                    // The file path is reportPath + layout path + extension, and the one-year and
                    // two-year layouts take their extension from different constants.
                    reportFileXml = this.reportPath + path + VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_REPORT_EXT;
                    this.datesByPeriod = this.setPeriodDates(options);
                    this.getAllAccountDataNeededForReport(options);
                    this.createTheReport(reportName, reportFileXml, this.buildDataForComparativePLReport(options));
                }
                if (str4.Equals(VeltaTec.OPTION_P_L_SHOW_COMPARATIVE_2CY))
                {
                    this.twoYearsPrior = true;
                    reportName = VeltaTec.PROFIT_N_LOSS_2YEAR_CALENDAR_REPORT;
                    path = VeltaTec.PROFIT_N_LOSS_2YEAR_CALENDAR_XML;
                    reportFileXml = this.reportPath + path + VeltaTec.PROFIT_N_LOSS_XML_REPORT_EXT;
                    this.datesByPeriod = this.setPeriodDates(options);
                    this.getAllAccountDataNeededForReport(options);
                    this.createTheReport(reportName, reportFileXml, this.buildDataForComparativePLReport(options));
                }
                if (str4.Equals(VeltaTec.OPTION_PRINT_COVER_SHEET))
                {
                    // The cover sheet and disclaimer forms are only constructed with the end date;
                    // nothing here shows or keeps the instance.
                    new frmReportCoverSheet(options.endDate.Value);
                }
                if (str4.Equals(VeltaTec.OPTION_PRINT_DISCLAIMER))
                {
                    new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Handles all departments, which is signalled by idDept == -1. The data is fetched before
        /// the loop, and again for the two-year option.
        /// One consolidated section is built first, then one section per department from
        /// allAccountsDataALL, and all of them are concatenated into a single report.
        /// </summary>
        private void plComparativeReportHandlerOptionALL(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            string path = string.Empty;
            string[] strArray = options.optionsChosen.Split(new char[] { '|' });
            // Dates and data are fetched before the loop. The 2CY option sets twoYearsPrior and
            // fetches them again so they use two-year offsets.
            this.datesByPeriod = this.setPeriodDates(options);
            this.getAllAccountDataNeededForReport(options);
            // The consolidated section is built from the full, unfiltered list.
            this.allAccountsData = this.allAccountsDataALL;
            foreach (string str4 in strArray)
            {
                if (str4.Equals(VeltaTec.OPTION_P_L_SHOW_COMPARATIVE_CY))
                {
                    reportName = VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_REPORT;
                    path = VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_XML;
                    reportFileXml = this.reportPath + path + VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_REPORT_EXT;
                    List<ReportPLComparativeTable> collection = new List<ReportPLComparativeTable>();
                    collection.AddRange(this.buildDataForComparativePLReport(options));
                    // The last row of each section gets a pageOptions value, and the consolidated
                    // section's value differs from the one given to department sections.
                    collection[collection.Count - 1].pageOptions = VeltaTec.PROFIT_LOSS_PAGEOPTIONS_CY;
                    foreach (MainDepartmentsTable table in this.depts)
                    {
                        List<ReportPLComparativeTable> list2;
                        options.idDept = table.id;
                        // The lambda reads options.idDept when FindAll runs, so setting it first
                        // selects this department's rows by divisionNumber. Each built section
                        // must have at least one row, because its last row is indexed directly.
                        // After the loop, idDept holds the last department's id.
                        this.allAccountsData = this.allAccountsDataALL.FindAll(p => p.divisionNumber == options.idDept);
                        (list2 = this.buildDataForComparativePLReport(options))[list2.Count - 1].pageOptions = VeltaTec.PROFIT_N_LOSS_1YEAR_CALENDAR_BUFFER;
                        collection.AddRange(list2);
                    }
                    // Clearing the final row's value leaves no section marker on the report's last
                    // row.
                    collection[collection.Count - 1].pageOptions = string.Empty;
                    this.createTheReport(reportName, reportFileXml, collection);
                }
                if (str4.Equals(VeltaTec.OPTION_P_L_SHOW_COMPARATIVE_2CY))
                {
                    this.twoYearsPrior = true;
                    // idDept goes back to -1 because an earlier CY loop leaves it on the last
                    // department. Dates and data are fetched again so they use the two-year
                    // offsets.
                    options.idDept = -1L;
                    this.datesByPeriod = this.setPeriodDates(options);
                    this.getAllAccountDataNeededForReport(options);
                    this.allAccountsData = this.allAccountsDataALL;
                    reportName = VeltaTec.PROFIT_N_LOSS_2YEAR_CALENDAR_REPORT;
                    path = VeltaTec.PROFIT_N_LOSS_2YEAR_CALENDAR_XML;
                    reportFileXml = this.reportPath + path + VeltaTec.PROFIT_N_LOSS_XML_REPORT_EXT;
                    List<ReportPLComparativeTable> list3 = new List<ReportPLComparativeTable>();
                    list3.AddRange(this.buildDataForComparativePLReport(options));
                    list3[list3.Count - 1].pageOptions = VeltaTec.PROFIT_LOSS_PAGEOPTIONS_2CY;
                    foreach (MainDepartmentsTable table2 in this.depts)
                    {
                        List<ReportPLComparativeTable> list4;
                        options.idDept = table2.id;
                        this.allAccountsData = this.allAccountsDataALL.FindAll(p => p.divisionNumber == options.idDept);
                        (list4 = this.buildDataForComparativePLReport(options))[list4.Count - 1].pageOptions = VeltaTec.PROFIT_N_LOSS_2YEAR_CALENDAR_BUFFER;
                        list3.AddRange(list4);
                    }
                    list3[list3.Count - 1].pageOptions = string.Empty;
                    this.createTheReport(reportName, reportFileXml, list3);
                }
                if (str4.Equals(VeltaTec.OPTION_PRINT_COVER_SHEET))
                {
                    new frmReportCoverSheet(options.endDate.Value);
                }
                if (str4.Equals(VeltaTec.OPTION_PRINT_DISCLAIMER))
                {
                    new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Nothing runs unless an option string was given and a business year end is set, which
        /// covers initData returning early. An idDept of -1 selects the all-departments path.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != string.Empty && this.glSetUp.businessYearEnd != string.Empty)
            {
                if (options.optionsChosen != string.Empty)
                {
                    if (options.idDept == -1L)
                    {
                        this.plComparativeReportHandlerOptionALL(options);
                    }
                    else
                    {
                        this.plComparativeReportHandler(options);
                    }
                }
            }
        }

        /// <summary>
        /// Gives each subheader the id of the group that encloses its header account, found through
        /// GetGroupId; a subheader inside no group gets 0.
        /// </summary>
        private void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < this.subHeaders.Count; i++)
            {
                this.subHeaders[i].id = this.GetGroupId(this.subHeaders[i].headerAccount);
            }
        }

        private List<DateTime> setPeriodDates(ReportOptions options)
        {
            List<DateTime> list = new List<DateTime>();
            // businessYearEnd is read as the year-end month number, and a value that is not an
            // integer makes int.Parse throw FormatException. A value of 12 gives calendar-year
            // periods; any other value gives fiscal-year periods.
            int businessYearEndMonth = int.Parse(this.glSetUp.businessYearEnd);
            if (businessYearEndMonth == 12)
            {
                list = this.CalendarYear(options);
                return list;
            }
            list = this.FiscalYear(options, businessYearEndMonth);
            return list;
        }

        /// <summary>
        /// A nonzero consolidate-through value must be above the account's own number. When it is
        /// not, the value is reset to 0 on the loaded account object, so the account then looks
        /// like one with no consolidate-through value. Example: account 5100 with ConsolidateThru
        /// 5000 is reset, while accounts already at 0 are skipped.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string str = string.Empty;
            foreach (ChartOfAccountsTable table in this.coas)
            {
                if (table.accountConsolidateThru != 0f)
                {
                    if (table.accountNumber >= table.accountConsolidateThru)
                    {
                        str = "Account # " + table.accountNumber.ToString() + " has ConsolidateThru value of " + table.accountConsolidateThru.ToString() + ", which conflicts with its account #, please check to resolve";
                        table.accountConsolidateThru = 0f;
                    }
                }
            }
        }
    }
}
