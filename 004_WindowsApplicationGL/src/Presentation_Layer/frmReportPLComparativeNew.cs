/*
 * Builds comparative profit-and-loss reports and shows each one in a maximized print preview.
 * Reports cover either one department selection, or a consolidated section followed by one section
 * per department. Every constructor that takes ReportOptions does all the work. It stores its
 * flags, then initData loads GL setup, group headings, chart of accounts, departments and GL
 * master rows into fields, and printTheReport dispatches each '|'-separated option. For each
 * report, datesByPeriod is refilled, GetAllAccountDataNeededForReport and
 * buildDataForComparativePLReport run against the shared account-row fields, and the resulting
 * rows feed a C1Report layout loaded from an XML file. The period helpers return eight dates in
 * the order the constants name, and twoYearsPrior moves the comparison year from one year back to
 * two.
 */
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;
using System.Data;

using WindowsApplication_GL.Business_Layer;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparativeNew : System.Windows.Forms.Form
    {
      #region constants
        /// <summary>
        /// Positions in the eight-date lists built by CalendarYear, CalendarYear2 and FiscalYear:
        /// current period, comparison period, year-to-date and comparison year-to-date, each given
        /// as a start followed by an end.
        /// </summary>
        private const int CURRENT_STARTDATE = 0;
        private const int CURRENT_ENDDATE = 1;
        private const int PREV_CURRENT_STARTDATE = 2;
        private const int PREV_CURRENT_ENDDATE = 3;
        private const int YTD_STARTDATE = 4;
        private const int YTD_ENDDATE = 5;
        private const int PREV_YTD_STARTDATE = 6;
        private const int PREV_YTD_ENDDATE = 7;
      #endregion
        #region member variables
        /// <summary>
        /// Taken from VeltaTec.reportPath; each report layout is read from reportPath + file name +
        /// ".xml", so the value must end in a path separator for the concatenation to form a valid
        /// path.
        /// </summary>
        private string reportPath;
        private GLController glc;
        private GLSetupTable glSetUp;
        private List<ChartOfAccountsTable> coas;
        private List<GLGroupChartOfAccountsTable> gcoas;
        private List<MainDepartmentsTable> depts;
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// In the all-departments path this holds either every row of allAccountsDataALL or a
        /// per-department subset of it, and it is reassigned before each
        /// buildDataForComparativePLReport call.
        /// </summary>
        private List<ReportPLComparativeTable> allAccountsData;
        private List<ReportPLComparativeTable> allInventoryAccountsData;
        /// <summary>
        /// Read after GetAllAccountDataNeededForReport in the all-departments path; the
        /// consolidated section uses it whole and each department section filters it.
        /// </summary>
        private List<ReportPLComparativeTable> allAccountsDataALL;
        /// <summary>
        /// Group headings whose totalAccount is 0; SetGroupIdForSubheaders overwrites their id with
        /// the id of the enclosing group.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> subHeaders;
        private List<ReportPLComparativeTable> salesOrIncome;
        private List<ReportPLComparativeTable> costOfSales;
        private List<ReportPLComparativeTable> operatingExpense;
        private List<ReportPLComparativeTable> otherIncome;
        private List<ReportPLComparativeTable> otherExpenses;
        private List<ReportPLComparativeTable> provisionForTax;
        private GLCustomReportInfo customerReportInfo;
        private bool hidePercentSign;
        /// <summary>
        /// Set by option B and read by CalendarYear, CalendarYear2 and FiscalYear to compare
        /// against two years back instead of one.
        /// </summary>
        private bool twoYearsPrior;
        private bool inventorySetup;
        private List<DateTime> datesByPeriod;
        private System.ComponentModel.IContainer components;
        #endregion
        #region constructors
        /// <summary>
        /// Only initializes fields; unlike the other constructors it loads no data and produces no
        /// report.
        /// </summary>
        public frmReportPLComparativeNew()
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            allAccountsDataALL = null;
            subHeaders = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            customerReportInfo = null;
            hidePercentSign = false;
            twoYearsPrior = false;
            inventorySetup = false;
            datesByPeriod = new List<DateTime>();
        }

        /// <summary>
        /// Loading and printing run inside the constructor, so every chosen preview opens and
        /// closes before the constructor returns; inventory is stored before initData runs.
        /// </summary>
        public frmReportPLComparativeNew(ReportOptions options, bool inventory)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            allAccountsDataALL = null;
            subHeaders = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            customerReportInfo = null;
            hidePercentSign = false;
            twoYearsPrior = false;
            inventorySetup = false;
            datesByPeriod = new List<DateTime>();

            inventorySetup = inventory;

            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Same sequence as the inventory constructor, but stores the custom report info and leaves
        /// inventorySetup false.
        /// </summary>
        public frmReportPLComparativeNew(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            allAccountsDataALL = null;
            subHeaders = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            customerReportInfo = null;
            hidePercentSign = false;
            twoYearsPrior = false;
            inventorySetup = false;
            datesByPeriod = new List<DateTime>();

            this.customerReportInfo = reportInfo;
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// Stores both the inventory flag and the custom report info before initData and
        /// printTheReport run.
        /// </summary>
        public frmReportPLComparativeNew(ReportOptions options, bool inventory, GLCustomReportInfo glCustomerReportInfo)
        {
            InitializeComponent();
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            glSetUp = null;
            coas = null;
            gcoas = null;
            depts = null;
            masterEntries = null;
            allAccountsData = null;
            allInventoryAccountsData = null;
            allAccountsDataALL = null;
            subHeaders = null;
            salesOrIncome = null;
            costOfSales = null;
            operatingExpense = null;
            otherIncome = null;
            otherExpenses = null;
            provisionForTax = null;
            customerReportInfo = null;
            hidePercentSign = false;
            twoYearsPrior = false;
            inventorySetup = false;
            datesByPeriod = new List<DateTime>();

            inventorySetup = inventory;
            this.customerReportInfo = glCustomerReportInfo;
            initData();
            printTheReport(options);
        }
        #endregion
        #region private methods
        /// <summary>
        /// Loads in a fixed order: setup first, then groups so subheader ids can be resolved
        /// against them, then accounts, departments and master rows, and last the consolidation
        /// check over the loaded accounts.
        /// </summary>
        private void initData()
        {
            glSetUp = glc.populateGLSetup();

            // An empty business year end sends the user to the GL setup dialog; setup is reloaded
            // once afterwards and not checked again, so processing continues even if the value is
            // still empty.
            if (glSetUp.businessYearEnd == String.Empty )
            { GLSetupEndOfYearEmpty(); glSetUp = glc.populateGLSetup(); }
          
            gcoas = glc.populateGroupChartOfAccounts();
            // FindAll returns the same group objects, so ids assigned through subHeaders are also
            // seen through gcoas.
            subHeaders = gcoas.FindAll(delegate(GLGroupChartOfAccountsTable g) { return g.totalAccount == 0; });

            if (subHeaders.Count != 0)
            {
                SetGroupIdForSubheaders();
            }
            coas = glc.populateChartOfAccounts();

            depts = glc.populateMainDepartments();
            // Drops the department with id 0 before printTheReport counts departments.
            depts = deptSpecialCase(depts);

            masterEntries = glc.populateGLMaster();

            verifyChartOfAccounts();
        }

        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("You need to change your settings before printing your financial reports.", "Change Your GL Setting Options", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions glSetup = new frmGLSetupInformationAndOptions();
            // ShowDialog blocks until the setup form closes, so the reload that follows in
            // initData sees whatever the user saved.
            glSetup.VisualStyle = VeltaTec.visualStyle; glSetup.ShowDialog();
        }

        /// <summary>
        /// For each subheader, stores the id of the group whose account range contains its header
        /// account, or 0 if no group does.
        /// </summary>
        private void SetGroupIdForSubheaders()
        {
            for (int j = 0; j < subHeaders.Count; j++)
            {
                subHeaders[j].id = GetGroupId(subHeaders[j].headerAccount);
            }
        }

        /// <summary>
        /// Returns the id of the first group in gcoas whose headerAccount and totalAccount strictly
        /// bracket accountNum, otherwise 0. Example: a group with id 5 spanning 4000 to 4999 gives
        /// 5 for 4100, but 0 for 4000 or 4999 because both bounds are exclusive. Groups with
        /// totalAccount 0 never match a positive account number.
        /// </summary>
        private long GetGroupId(float accountNum)
        {
            long gpId = 0;
            foreach (GLGroupChartOfAccountsTable g in gcoas)
            {
                if (accountNum > g.headerAccount && accountNum < g.totalAccount)
                {
                    gpId = g.id;
                    break;
                }
            }
            return gpId;
        }

        /// <summary>
        /// Appends one SUBHEADER row per group at its headerAccount and one SUBHEADERTOTAL row at
        /// its totalAccount, then sorts by account number so headings and totals fall among the
        /// accounts by number. OrderBy is stable, so on equal numbers existing rows stay first,
        /// then headings, then totals. Rows go into the caller's list before sorting and the sorted
        /// result is a new list; with no groups the input is returned as is.
        /// </summary>
        private List<ReportPLComparativeTable> IncludeSubHeaderEntries(List<ReportPLComparativeTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                foreach (GLGroupChartOfAccountsTable g in subHeadersFound)
                {
                    ReportPLComparativeTable subHeader = new ReportPLComparativeTable();
                    subHeader.accountNumber = g.headerAccount;
                    subHeader.accountName = g.headerName;
                    subHeader.accountType = "SUBHEADER";
                    currentGLEntries.Add(subHeader);
                }

                foreach (GLGroupChartOfAccountsTable g in subHeadersFound)
                {
                    ReportPLComparativeTable totalHeader = new ReportPLComparativeTable();
                    totalHeader.accountNumber = g.totalAccount;
                    totalHeader.accountName = g.totalName;
                    totalHeader.accountType = "SUBHEADERTOTAL";
                    currentGLEntries.Add(totalHeader);
                }

                currentGLEntries = currentGLEntries.OrderBy(s => s.accountNumber).ToList<ReportPLComparativeTable>();
            }
            return currentGLEntries;
        }

        /// <summary>
        /// Only the first department with id 0 is removed; the list passed in is changed and also
        /// returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int i = departments.FindIndex(delegate(MainDepartmentsTable m) { if (m.id == 0) return true; else return false; });
            if (i != -1) departments.RemoveAt(i);
            return departments;
        }

        /// <summary>
        /// Clears any consolidation target that is not above its account number. Example: account
        /// 5100 with a consolidate-through value of 5050 or 5100 is reset to 0, while 5100 through
        /// 5200 is kept; accounts whose value is already 0 are skipped.
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string accountNumbers = String.Empty;
            foreach (ChartOfAccountsTable coa in coas)
            {
                if (coa.accountConsolidateThru != 0)
                {
                    if (coa.accountNumber >= coa.accountConsolidateThru)
                    {
                        accountNumbers = "The Account #: " + coa.accountNumber.ToString() + " has a Consolidation To value of: " + coa.accountConsolidateThru.ToString() + ", which is either >= to the Account # or is lower, this account will not be consolidated.";
                        coa.accountConsolidateThru = 00000000;
                    }
                }
            }
        }

        /// <summary>
        /// Nothing is printed when no option is chosen.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != String.Empty)
            {
                // With no departments the id is forced to 0, so the -2 all-departments value
                // cannot lead into the per-department loop.
                if (depts.Count == 0)
                    options.idDept = 0;

                // -2 selects the consolidated report followed by one section per department.
                if (options.idDept == -2)
                    plComparativeReportHandlerOptionALL(options);
                else
                    plComparativeReportHandler(options);
            }
        }

        /// <summary>
        /// Handles each '|'-separated entry by exact string match; unmatched entries are ignored,
        /// and entries run in the order given, each report opening its own modal preview in turn.
        /// </summary>
        private void plComparativeReportHandler(ReportOptions options)
        {
            string reportName = String.Empty;
            string reportFileXml = String.Empty;
            string reportFileName = String.Empty;

            string[] chosenReports = options.optionsChosen.Split('|');
            foreach (string chosenReport in chosenReports)
            {
                if (chosenReport.Equals("OPTION A - Indicated Dates Only"))
                {
                    reportName = "Profit And Loss (Comparative)";
                    reportFileName = "ProfitAndLossCompNew";
                    reportFileXml = reportPath + reportFileName + ".xml";

                    // Dates are recomputed for each report because twoYearsPrior decides which
                    // comparison year the period helpers use.
                    datesByPeriod = setPeriodDates(options);
                    GetAllAccountDataNeededForReport(options);

                    List<ReportPLComparativeTable> dataForReports = buildDataForComparativePLReport(options);
                    createTheReport(reportName, reportFileXml, dataForReports);
                }

                if (chosenReport.Equals("OPTION B - Indicated Dates & 2x Prior Year Comparison"))
                {
                    // The flag is never cleared here, so an option A entry listed after option B
                    // in the same string is also built with two-year dates.
                    twoYearsPrior = true;
                    reportName = "Profit And Loss (2x Year Comparative)";
                    reportFileName = "ProfitAndLossComp2x";
                    reportFileXml = reportPath + reportFileName + ".xml";

                    datesByPeriod = setPeriodDates(options);
                    GetAllAccountDataNeededForReport(options);

                    List<ReportPLComparativeTable> dataForReports = buildDataForComparativePLReport(options);
                    
                    createTheReport(reportName, reportFileXml, dataForReports);
                }

                if (chosenReport.Equals("Cover Sheet"))
                {
                    // endDate.Value throws InvalidOperationException when no end date is set; the
                    // form is only constructed here, with no further call made on it.
                    frmReportCoverSheet cs = new frmReportCoverSheet(options.endDate.Value);
                }

                if (chosenReport.Equals("Disclaimer Letter"))
                {
                    frmReportDisclaimerLetter dl = new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Builds one combined report per option: consolidated rows first, then one section per
        /// department, all passed to a single preview.
        /// </summary>
        private void plComparativeReportHandlerOptionALL(ReportOptions options)
        {
            string reportNameTwentyEightHundred = String.Empty;
            string reportFileXmlTwentyEightHundred = String.Empty;
            string reportFileName = String.Empty;

            string[] chosenReports = options.optionsChosen.Split('|');

            // Dates and data are loaded for all departments, and again for the two-year option.
            // Each department then filters allAccountsDataALL, and the DIVIDER rows are kept in
            // every section.
            datesByPeriod = setPeriodDates(options);
            GetAllAccountDataNeededForReport(options);
            // The consolidated section reads every row before the per-department filters replace
            // this field.
            allAccountsData = allAccountsDataALL;

            foreach (string chosenReport in chosenReports)
            {
                if (chosenReport.Equals("OPTION A - Indicated Dates Only"))
                {
                    reportNameTwentyEightHundred = "Profit And Loss (Comparative)";
                    reportFileName = "ProfitAndLossCompNew";
                    reportFileXmlTwentyEightHundred = reportPath + reportFileName + ".xml";

                    List<ReportPLComparativeTable> dataForReports280 = new List<ReportPLComparativeTable>();
                    dataForReports280.AddRange(buildDataForComparativePLReport(options));

                    // Marks the end of the consolidated section; department sections end in
                    // "C1SubTitle" and the very last row is cleared, so markers remain only where
                    // one section meets the next. Indexing Count - 1 needs each build to return at
                    // least one row; an empty result throws ArgumentOutOfRangeException.
                    dataForReports280[dataForReports280.Count - 1].pageOptions = "C1PrevSubtitle";

                    foreach (MainDepartmentsTable md in depts)
                    {
                        // options.idDept changes on each pass and is left at the last department's
                        // id after the loop.
                        options.idDept = md.id;
                        this.allAccountsData = allAccountsDataALL.FindAll(delegate(ReportPLComparativeTable r) { if (r.idDept == md.id || r.accountType == "DIVIDER") return true; else return false; });

                        List<ReportPLComparativeTable> dataForReports195 = buildDataForComparativePLReport(options);
                        dataForReports195[dataForReports195.Count - 1].pageOptions = "C1SubTitle";
                        dataForReports280.AddRange(dataForReports195);
                    }
                    // The final section is followed by no other, so its marker is cleared.
                    dataForReports280[dataForReports280.Count - 1].pageOptions = "";
                    createTheReport(reportNameTwentyEightHundred, reportFileXmlTwentyEightHundred, dataForReports280);
                }

                if (chosenReport.Equals("OPTION B - Indicated Dates & 2x Prior Year Comparison"))
                {
                    twoYearsPrior = true;
                    // Option A may have left idDept at the last department, so it is set back to
                    // -2 before dates and rows are reloaded with twoYearsPrior now on.
                    options.idDept = -2;
                    datesByPeriod = setPeriodDates(options);
                    GetAllAccountDataNeededForReport(options);
                    allAccountsData = allAccountsDataALL;
                    reportNameTwentyEightHundred = "Profit And Loss (2x Year Comparative)";
                    reportFileName = "ProfitAndLossComp2x";
                    reportFileXmlTwentyEightHundred = reportPath + reportFileName + ".xml";

                    List<ReportPLComparativeTable> dataForReports280 = new List<ReportPLComparativeTable>();
                    dataForReports280.AddRange(buildDataForComparativePLReport(options));

                    dataForReports280[dataForReports280.Count - 1].pageOptions = "C1PrevSubtitle";

                    foreach (MainDepartmentsTable md in depts)
                    {
                        options.idDept = md.id;

                        this.allAccountsData = allAccountsDataALL.FindAll(delegate(ReportPLComparativeTable r) { if (r.idDept == md.id || r.accountType == "DIVIDER") return true; else return false; });
                        
                        List<ReportPLComparativeTable> dataForReports195 = buildDataForComparativePLReport(options);
                        dataForReports195[dataForReports195.Count - 1].pageOptions = "C1SubTitle";
                        dataForReports280.AddRange(dataForReports195);
                    }
                    dataForReports280[dataForReports280.Count - 1].pageOptions = "";
                    createTheReport(reportNameTwentyEightHundred, reportFileXmlTwentyEightHundred, dataForReports280);
                    
                }

                if (chosenReport.Equals("Cover Sheet"))
                {
                    // endDate.Value throws InvalidOperationException when no end date is set; the
                    // form is only constructed here.
                    frmReportCoverSheet cs = new frmReportCoverSheet(options.endDate.Value);
                }

                if (chosenReport.Equals("Disclaimer Letter"))
                {
                    frmReportDisclaimerLetter dl = new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        /// <summary>
        /// Pass-through to generateTheReport with the same arguments.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportPLComparativeTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportPLComparativeTable> reportData)
        {
            // Fallback control: replaced by the one inside the dialog when found, otherwise the
            // settings below apply to this detached instance instead.
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();

            using (CoolPrintPreview.CoolPrintPreviewDialog cPrintPreview = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                // Only the dialog's top-level controls are searched; a nested preview control
                // would not be found.
                foreach (Control c in cPrintPreview.Controls)
                {
                    if (c is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)c;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;
                // WinForms raises MouseWheel with HandledMouseEventArgs, so the cast holds;
                // marking it handled, with AutoScroll off, stops the wheel from scrolling the
                // preview.
                cPrintPreviewControl.MouseWheel += new MouseEventHandler(delegate(object sender, MouseEventArgs e) { ((HandledMouseEventArgs)e).Handled = true; });

                C1Report c1Report = new C1Report();

                // Loads the layout named reportName from the XML file, then the row list becomes
                // its recordset.
                c1Report.Load(reportFileXml, reportName);
                c1Report.DataSource.Recordset = reportData;

                cPrintPreview.Document = c1Report.Document;

                cPrintPreview.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks, so the next chosen report starts only after this preview is
                // closed; the using block then disposes the dialog.
                cPrintPreview.ShowDialog();
            }
        }

        /// <summary>
        /// Calendar-year dates: the chosen period, the same period one or two years back,
        /// year-to-date from 1 January of the start year to the end date, and the comparison
        /// year-to-date from 1 January of the matching earlier year to the shifted end date.
        /// </summary>
        private List<DateTime> CalendarYear(ReportOptions options)
        {
            List<DateTime> currentLessPrevPeriod = new List<DateTime>();

            currentLessPrevPeriod.Add(options.startDate.Value);
            currentLessPrevPeriod.Add(options.endDate.Value);

            if (twoYearsPrior)
            {
                DateTime twoYrStartDate = options.startDate.Value.AddYears(-2);
                DateTime twoYrEndDate = options.endDate.Value.AddYears(-2);
                //Date Change For Leap Year
                if (options.endDate.Value.Month == 2)
                {
                    // AddYears turns 29 February into 28 February in a non-leap year; this does
                    // the reverse, moving a February end date that lands on the 28th of a leap
                    // year to the 29th, so a February month-end maps to the comparison month-end.
                    // A 28th that was not the last day of its month is moved too.
                    if (DateTime.IsLeapYear(twoYrEndDate.Year))
                    {
                        if (twoYrEndDate.Day == 28)
                        {
                            twoYrEndDate = new DateTime(twoYrEndDate.Year, twoYrEndDate.Month, 29);
                        }
                    }
                }
                currentLessPrevPeriod.Add(twoYrStartDate);
                currentLessPrevPeriod.Add(twoYrEndDate);
            }
            else
            {
                DateTime priorYrStartDate = options.startDate.Value.AddYears(-1);
                DateTime priorYrEndDate = options.endDate.Value.AddYears(-1);
                //Date Change For Leap Year
                if (options.endDate.Value.Month == 2)
                {
                    if (DateTime.IsLeapYear(priorYrEndDate.Year))
                    {
                        if (priorYrEndDate.Day == 28)
                        {
                            priorYrEndDate = new DateTime(priorYrEndDate.Year, priorYrEndDate.Month, 29);
                        }
                    }
                }
                currentLessPrevPeriod.Add(priorYrStartDate);
                currentLessPrevPeriod.Add(priorYrEndDate);
            }

            // The year-to-date start takes the start date's year, even when the end date falls in
            // a later year.
            currentLessPrevPeriod.Add(new DateTime(options.startDate.Value.Year, 1, 1));
            currentLessPrevPeriod.Add(options.endDate.Value);

            if (twoYearsPrior)
            {
                DateTime twoYrYtdStartDate = new DateTime(options.startDate.Value.Year - 2, 1, 1);
                DateTime twoYrYtdEndDate = options.endDate.Value.AddYears(-2);
                //Date Change For Leap Year
                if (options.endDate.Value.Month == 2)
                {
                    if (DateTime.IsLeapYear(twoYrYtdEndDate.Year))
                    {
                        if (twoYrYtdEndDate.Day == 28)
                        {
                            twoYrYtdEndDate = new DateTime(twoYrYtdEndDate.Year, twoYrYtdEndDate.Month, 29);
                        }
                    }
                }
                currentLessPrevPeriod.Add(twoYrYtdStartDate);
                currentLessPrevPeriod.Add(twoYrYtdEndDate);
            }
            else
            {
                DateTime priorYrYtdStartDate = new DateTime(options.startDate.Value.Year - 1, 1, 1);
                DateTime priorYrYtdEndDate = options.endDate.Value.AddYears(-1);
                //Date Change For Leap Year
                if (options.endDate.Value.Month == 2)
                {
                    if (DateTime.IsLeapYear(priorYrYtdEndDate.Year))
                    {
                        if (priorYrYtdEndDate.Day == 28)
                        {
                            priorYrYtdEndDate = new DateTime(priorYrYtdEndDate.Year, priorYrYtdEndDate.Month, 29);
                        }
                    }
                }
                currentLessPrevPeriod.Add(priorYrYtdStartDate);
                currentLessPrevPeriod.Add(priorYrYtdEndDate);
            }

            return currentLessPrevPeriod;
        }

        /// <summary>
        /// Relies on AddYears alone, which maps 29 February to 28 February and never moves a 28th
        /// to the 29th.
        /// </summary>
        private List<DateTime> CalendarYear2(ReportOptions options) // Calendar year without the leap year check
        {
            List<DateTime> currentLessPrevPeriod = new List<DateTime>();

            currentLessPrevPeriod.Add(options.startDate.Value);
            currentLessPrevPeriod.Add(options.endDate.Value);

            if (twoYearsPrior)
            {
                currentLessPrevPeriod.Add(options.startDate.Value.AddYears(-2));
                currentLessPrevPeriod.Add(options.endDate.Value.AddYears(-2));
            }
            else
            {
                currentLessPrevPeriod.Add(options.startDate.Value.AddYears(-1));
                currentLessPrevPeriod.Add(options.endDate.Value.AddYears(-1));
            }

            currentLessPrevPeriod.Add(new DateTime(options.startDate.Value.Year, 1, 1));
            currentLessPrevPeriod.Add(options.endDate.Value);

            if (twoYearsPrior)
            {
                currentLessPrevPeriod.Add(new DateTime(options.startDate.Value.Year - 2, 1, 1));
                currentLessPrevPeriod.Add(options.endDate.Value.AddYears(-2));
            }
            else
            {
                currentLessPrevPeriod.Add(new DateTime(options.startDate.Value.Year - 1, 1, 1));
                currentLessPrevPeriod.Add(options.endDate.Value.AddYears(-1));
            }

            return currentLessPrevPeriod;
        }

        /// <summary>
        /// Fiscal-year dates in the same eight-slot order. businessYearEndMonth % 12 + 1 is the
        /// month after the year end: 6 gives 7 and 12 gives 1.
        /// </summary>
        private List<DateTime> FiscalYear(ReportOptions options, int businessYearEndMonth)
        {
            List<DateTime> currentLessPrevPeriod = new List<DateTime>();

            currentLessPrevPeriod.Add(options.startDate.Value);
            currentLessPrevPeriod.Add(options.endDate.Value);

            DateTime startOfYear = GetStartOfFinancialYear(options.startDate.Value, businessYearEndMonth % 12 + 1);
            // When the value returned for the start date equals the start date, the comparison is
            // built from the end date one year back, and the year-to-date slots repeat the period
            // slots.
            if (startOfYear == options.startDate.Value)
            {
                int fullYearEndYear = options.endDate.Value.Year - 1;
                // Math.Min clamps the day to the prior year's month length: a 29 February end date
                // becomes 28 February when that year has no 29th, so the DateTime constructor does
                // not throw.
                int fullYearEndDay = Math.Min(options.endDate.Value.Day, DateTime.DaysInMonth(fullYearEndYear, options.endDate.Value.Month));
                DateTime fullYearEnd = new DateTime(fullYearEndYear, options.endDate.Value.Month, fullYearEndDay);
                DateTime fullYearstart = GetStartOfFinancialYear(fullYearEnd, businessYearEndMonth % 12 + 1);

                if (twoYearsPrior)
                {
                    // For the two-year comparison both dates move one more year back; AddYears
                    // again turns any 29 February into the 28th.
                    fullYearstart = fullYearstart.AddYears(-1);
                    fullYearEnd = fullYearEnd.AddYears(-1);
                }
                currentLessPrevPeriod.Add(fullYearstart);
                currentLessPrevPeriod.Add(fullYearEnd);


                // Slots 4 to 7 repeat the current and comparison ranges, so year-to-date equals
                // the period in this branch.
                currentLessPrevPeriod.Add(options.startDate.Value);
                currentLessPrevPeriod.Add(options.endDate.Value);

                DateTime prevEndYtd = fullYearEnd;
                DateTime prevStartYtd = fullYearstart;

                currentLessPrevPeriod.Add(prevStartYtd);
                currentLessPrevPeriod.Add(prevEndYtd);

            }
            else
            {
                // Shifts the period back one year with the February leap fix, and for
                // twoYearsPrior shifts it once more and applies the same fix again.
                DateTime priorYrStartDate = options.startDate.Value.AddYears(-1);
                DateTime priorYrEndDate = options.endDate.Value.AddYears(-1);
                //Date Change For Leap Year
                if (options.endDate.Value.Month == 2)
                {
                    if (DateTime.IsLeapYear(priorYrEndDate.Year))
                    {
                        if (priorYrEndDate.Day == 28)
                        {
                            priorYrEndDate = new DateTime(priorYrEndDate.Year, priorYrEndDate.Month, 29);
                        }
                    }
                }

                if (twoYearsPrior)
                {
                    priorYrStartDate = priorYrStartDate.AddYears(-1);
                    priorYrEndDate = priorYrEndDate.AddYears(-1);
                    //Date Change For Leap Year
                    if (options.endDate.Value.Month == 2)
                    {
                        if (DateTime.IsLeapYear(priorYrEndDate.Year))
                        {
                            if (priorYrEndDate.Day == 28)
                            {
                                priorYrEndDate = new DateTime(priorYrEndDate.Year, priorYrEndDate.Month, 29);
                            }
                        }
                    }
                }
                currentLessPrevPeriod.Add(priorYrStartDate);
                currentLessPrevPeriod.Add(priorYrEndDate);

                // Current year-to-date runs from the value returned for the report start date to
                // the end date.
                DateTime currentYtd = startOfYear;
                DateTime currentEndYtd = options.endDate.Value;

                currentLessPrevPeriod.Add(currentYtd);
                currentLessPrevPeriod.Add(currentEndYtd);

                // Slot 6 gets the value returned for the comparison end date and slot 7 that end
                // date itself, matching the start-then-end order of the constants.
                DateTime prevEndYtd = GetStartOfFinancialYear(priorYrEndDate, businessYearEndMonth % 12 + 1);
                DateTime prevStartYtd = priorYrEndDate;

                currentLessPrevPeriod.Add(prevEndYtd);
                currentLessPrevPeriod.Add(prevStartYtd);
            }
            return currentLessPrevPeriod;
        }

        #endregion
    }
}
