/*
 * Builds a general ledger report for a date range and an account-number range and shows it in a
 * maximized print preview. The options constructors run initData, which loads business,
 * department, GL setup, chart of accounts, master opening balances and GL entries from the start
 * of the financial year. They then run printTheReport, which parses the pipe-separated option
 * flags into fields and routes to a single-department handler or an all-departments handler. Both
 * handlers call buildDataForGLReport, which picks the standard or special row builder, stamps
 * header values on each row and copies the rows for C1Report. The row builders read the shared
 * masterEntries and accountGLEntries fields, which the all-departments handler reassigns before
 * each department section, and every balance step relies on yearEndMonth holding a numeric month.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;
using C1.C1Report;
using System.Xml.Serialization;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Summary description for frmReportGL.
    /// </summary>
    public class frmReportGL : System.Windows.Forms.Form
    {
        // Data Member Section
        private string reportPath = VeltaTec.reportPath;

        /// <summary>
        /// Option flags are set from the options string in the report handlers and are only ever
        /// switched on, never cleared, so they hold for the life of this form.
        /// </summary>
        private bool glReport = false;
        private bool glSpecialFormat = false;
        private bool printTotalsOnly = false;
        private bool extraEntryDescription = false;
        private bool supressCredit = false;
        private bool supressDebit = false;
        /// <summary>
        /// Account number of the cash account chosen in the options. It stays 0 when no cash
        /// account id is given or the id is not in the chart of accounts, and the suppress-debit
        /// and suppress-credit rules only apply to entries with this number.
        /// </summary>
        private float accountCashNumber = 0;

        // Stored Procedure Section
        private GLController glc = new GLController();

        // Main Business Info
        private MainBusinessInfoTable mainBusinessTable = null;

        // Main Department Info
        private List<MainDepartmentsTable> depts = null;

        // Financial Year end month
        private string yearEndMonth = string.Empty;

        // Master Entries
        private List<GLMasterTable> masterEntries = null;
        /// <summary>
        /// Filled only when idDept is -1; the all-departments handler copies from it into
        /// masterEntries for each section.
        /// </summary>
        private List<GLMasterTable> masterEntriesALL = null;

        // GL Entries
        private List<ReportData> accountGLEntries = null;
        /// <summary>
        /// Like masterEntriesALL, this is loaded only for idDept -1. It is already sorted by
        /// account number and then entry date, and it is filtered per department into
        /// accountGLEntries.
        /// </summary>
        private List<ReportData> accountGLEntriesALL = null;

        // Chart of Accounts Entries
        private List<ChartOfAccountsTable> coaEntries = null;

        // GL Setup
        private GLSetupTable glSetUp = null;

        /// <summary>
        /// Optional overrides from the caller; when changedValues is true, its report name,
        /// prepared-by and closing statement replace the GL setup values on every row.
        /// </summary>
        private GLCustomReportInfo customerReportInfo = null;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Only sets up the designer; no data is loaded and no report is shown.
        /// </summary>
        public frmReportGL()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }
        /// <summary>
        /// Loads all data and shows the preview dialog modally from inside the constructor, so the
        /// constructor returns only after the preview is closed.
        /// </summary>
        public frmReportGL(ReportOptions options)
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            initData(options);
            printTheReport(options);
        }

        /// <summary>
        /// customerReportInfo must be assigned before initData and printTheReport because
        /// buildDataForGLReport reads it while building rows.
        /// </summary>
        public frmReportGL(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            //
            // Required for Windows Form Designer support
            //
            customerReportInfo = reportInfo;
            InitializeComponent();

            initData(options);
            printTheReport(options);
        }
        

        /// <summary>
        /// Finds the chart-of-accounts row by id and keeps its account number. It needs coaEntries
        /// to be loaded first, and it leaves accountCashNumber unchanged when no row matches.
        /// </summary>
        private void SetUpCashAccount(long idCashAccount)
        {
            ChartOfAccountsTable cashAccount = coaEntries.Find(i => i.id == idCashAccount);
            if (cashAccount != null) accountCashNumber = cashAccount.accountNumber;
        }

        /// <summary>
        /// Must run before printTheReport because it sets yearEndMonth, which every balance
        /// calculation parses. It also fills either the ALL lists (idDept -1) or the single lists,
        /// depending on which handler will read them.
        /// </summary>
        private void initData(ReportOptions options)
        {
            mainBusinessTable = glc.populateMainBusinessInfo();
            depts = glc.populateMainDepartments();
            // Departments are read once here and used both for the per-department sections and for
            // the opening-balance rules that depend on whether any departments exist.
            depts = deptSpecialCase(depts);

            glSetUp = glc.populateGLSetup();
            // An empty year end would make Int32.Parse fail later. The setup form is shown modally
            // instead, and the setup is read again after it closes; if it is still empty, no
            // report is built.
            if (glSetUp.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup();
                if (glSetUp.businessYearEnd == string.Empty)
                    return;
            }
            // yearEndMonth is the month number of the financial year end as text; it is later
            // parsed with Int32.Parse, so a non-numeric value throws.
            yearEndMonth = glc.getYearEndFromGLSetupTable();

            coaEntries = glc.populateChartOfAccounts();

            // An id of 0 means no cash account, so the suppress options affect no entry.
            if(options.idCashAccount != 0) SetUpCashAccount(options.idCashAccount);

            ReportOptions newOptions = new ReportOptions();
            // The query options keep the end date and the account range but move the start date
            // back to the beginning of the financial year. Entries before the requested start are
            // therefore loaded too, and beginning balances can be summed from them.
            newOptions = changeDateToBeginningOfYear(options);
            
            // -1 selects the all-departments report, whose handler reads the ALL lists; any other
            // value, including 0, uses the single lists.
            if (options.idDept == -1)
            {
                masterEntriesALL = glc.populateGLMaster();
                accountGLEntriesALL = glc.populateGLReport(newOptions);
                // Sorting by account and then date keeps each account's entries together and in
                // date order when the row builders filter them per account.
                accountGLEntriesALL = accountGLEntriesALL.OrderBy(i => i.accountNumber).ThenBy(i => i.entryDateReal).ToList();
            }
            else
            {
                masterEntries = glc.populateGLMaster();
                accountGLEntries = glc.populateGLReport(newOptions);
                accountGLEntries = accountGLEntries.OrderBy(i => i.accountNumber).ThenBy(i => i.entryDateReal).ToList();
            }
        }
         /// <summary>
         /// Warns about the empty year end and opens the GL setup form modally; control returns
         /// only after the user closes it, and initData then reloads the setup.
         /// </summary>
         private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("There is an Error with your GLSetup Data.\nYour GL Setup End of Year Does not contain a proper value.\nGL Setup will now be opened fix the issue.", "GL SETUP BAD VALUE", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions frmGLSetupInfo = new frmGLSetupInformationAndOptions();
            frmGLSetupInfo.VisualStyle = VeltaTec.visualStyle;
            frmGLSetupInfo.ShowDialog();
        }
        /// <summary>
        /// Removes the first department whose departmentID is "0", if there is one, so it gets no
        /// section of its own; the list passed in is changed in place and also returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "0");
            if (!(index == -1)) departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Returns the first day of the financial year that contains date. For example, start month
        /// 7 with a date in March of year Y gives July 1 of year Y-1, while a date in August of
        /// year Y gives July 1 of year Y. Months outside 1..12 throw ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("startMonthOfFinancialYear must be between 1 and 12, where 1 is " +
                    "January and 12 is December.", "startMonthOfFinancialYear");

            DateTime firstDayOfFinancialYearInCalendarYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // Dates before the start month belong to the financial year that began in the previous
            // calendar year.
            if (date.Month < startMonthOfFinancialYear)
            {
                firstDayOfFinancialYearInCalendarYear = firstDayOfFinancialYearInCalendarYear.AddYears(-1);
            }

            return firstDayOfFinancialYearInCalendarYear;
        }
        /// <summary>
        /// Builds one report holding a combined section for all departments followed by one section
        /// per department, all in a single row list. The first section uses the full lists with
        /// idDept -1, and each department section filters them by department. The last row of each
        /// section carries a pageOptions marker for the report layout.
        /// </summary>
        private void glReportHandlerOptionALL(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFilePath = string.Empty;
            string reportFile = string.Empty;

            // Options arrive as a pipe-separated string, and unknown tokens are ignored.
            string[] userOptions = options.optionsChosen.Split('|');
            foreach (string option in userOptions)
            {
                if (option.Equals("glReport")) { glReport = true; }
                else if (option.Equals("glSpecialFormat")) { glSpecialFormat = true; }
                else if (option.Equals("printTotalsOnly")) { printTotalsOnly = true; }
                else if (option.Equals("extraEntryDescription")) { extraEntryDescription = true; }
                else if (option.Equals("supressDebit")) { supressDebit = true; }
                else if (option.Equals("supressCredit")) { supressCredit = true; }
            }
            // The combined section reads the unfiltered lists. buildDataForGLReport does not
            // filter when idDept is -1, and opening balances are summed across departments.
            masterEntries = masterEntriesALL;
            accountGLEntries = accountGLEntriesALL;

            if (glReport)
            {
                // File paths for the rpt files!
                reportName = "rpt_gl_report_ALL";
                reportFile = "rptGLRpt.xml";
                // Plain concatenation, so reportPath must already end with a directory separator.
                reportFilePath = reportPath + reportFile;

                List<ReportGLTable> dataForReports = new List<ReportGLTable>();

                dataForReports.AddRange(buildDataForGLReport(options));

                // buildDataForGLReport always returns at least one row, so the last index is valid
                // here and in the loop below.
                dataForReports[(dataForReports.Count - 1)].pageOptions = "EndOfPage";
                foreach (MainDepartmentsTable dept in depts)
                {
                    // This changes idDept on the caller's options object; after the loop it holds
                    // the last department's id.
                    options.idDept = dept.id;

                    // FindAll runs at once, so the lambda reads idDept for the current department
                    // only.
                    masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);
                    accountGLEntries = accountGLEntriesALL.FindAll(i => i.idDept == options.idDept);

                    List<ReportGLTable> data = buildDataForGLReport(options);
                    data[(data.Count - 1)].pageOptions = "MiddleOfPage";
                    dataForReports.AddRange(data);
                }
                // The final row of the whole report gets no marker. This replaces the MiddleOfPage
                // set on the last department section, or the EndOfPage set above when there are no
                // departments.
                dataForReports[(dataForReports.Count - 1)].pageOptions = "";

                createTheReport(reportName, reportFilePath, dataForReports);
            }
            else if (glSpecialFormat)
            {
                // File paths for the rpt files!
                reportName = "rpt_gl_special_report_ALL";
                reportFile = "rptGLAdjustingEntriesXXXXXXXKNOW.xml";
                reportFilePath = reportPath + reportFile;

                List<ReportGLTable> dataForReports = new List<ReportGLTable>();

                // Uses the same sectioning as the glReport branch, but buildDataForGLReport
                // produces special-format rows because glSpecialFormat is set.
                dataForReports.AddRange(buildDataForGLReport(options));

                dataForReports[(dataForReports.Count - 1)].pageOptions = "EndOfPage";
                foreach (MainDepartmentsTable dept in depts)
                {
                    options.idDept = dept.id;

                    masterEntries = masterEntriesALL.FindAll(i => i.idDepartment == options.idDept);
                    accountGLEntries = accountGLEntriesALL.FindAll(i => i.idDept == options.idDept);

                    List<ReportGLTable> data = buildDataForGLReport(options);
                    data[(data.Count - 1)].pageOptions = "MiddleOfPage";
                    dataForReports.AddRange(data);
                }
                dataForReports[(dataForReports.Count - 1)].pageOptions = "";

                createTheReport(reportName, reportFilePath, dataForReports);
            }
        }

        /// <summary>
        /// Builds a single-section report for one department, or for idDept 0, using the lists that
        /// initData loaded into masterEntries and accountGLEntries.
        /// </summary>
        private void glReportHandler(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFilePath = string.Empty;
            string reportFile = string.Empty;

            string[] userOptions = options.optionsChosen.Split('|');
            foreach (string option in userOptions)
            {
                if (option.Equals("glReport")) { glReport = true; }
                else if (option.Equals("glSpecialFormat")) { glSpecialFormat = true; }
                else if (option.Equals("printTotalsOnly")) { printTotalsOnly = true; }
                else if (option.Equals("extraEntryDescription")) { extraEntryDescription = true; }
                else if (option.Equals("supressDebit")) { supressDebit = true; }
                else if (option.Equals("supressCredit")) { supressCredit = true; }
            }
                
            // When both glReport and glSpecialFormat are chosen, this branch picks the template,
            // while buildDataForGLReport still builds special-format rows because it checks
            // glSpecialFormat alone. If neither flag is present, no report is shown.
            if (glReport)
            {
                // File paths for the rpt files!
                reportName = "rpt_gl_report";
                reportFile = "rptGLRpt.xml";
                reportFilePath = reportPath + reportFile;

                createTheReport(reportName, reportFilePath, buildDataForGLReport(options));
            }
            else if (glSpecialFormat)
            {
                // File paths for the rpt files!
                reportName = "rpt_gl_special_report";
                reportFile = "rptGLSpecialFormat.xml";
                reportFilePath = reportPath + reportFile;

                createTheReport(reportName, reportFilePath, buildDataForGLReport(options));
            }
        }
       
        /// <summary>
        /// Does nothing when no options were chosen or when initData returned early with an empty
        /// year end, so no later Int32.Parse sees an empty month from that path.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.optionsChosen != string.Empty && yearEndMonth != string.Empty)
            {
                if (options.idDept == -1)
                {
                    glReportHandlerOptionALL(options);
                }
                else
                {
                    glReportHandler(options);
                }
            }
        }

        /// <summary>
        /// Forwards to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportGLTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        //
        // Creation of the report.
        // Here is the use of the print preview class with the C1Report tool.
        // 
        private void generateTheReport(string reportName, string reportXml, List<ReportGLTable> reportData)
        {
            // The dialog is disposed when the using block ends, after the modal preview closes.
            using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
            {
                C1Report report = new C1Report();

                // Loads the named report definition from the XML file and binds the row list as
                // its data source.
                report.Load(reportXml, reportName);
                report.DataSource.Recordset = reportData;

                dlg.Document = report.Document;
                dlg.WindowState = FormWindowState.Maximized;
                dlg.ShowDialog();
            }
        }

        /// <summary>
        /// Returns the business name used in every row's header, or an empty string when business
        /// info was not loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessTable != null) return (mainBusinessTable.businessName);
            else return string.Empty;
        }

        /// <summary>
        /// Same as GetCompanyName but appends the business id after " - ".
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessTable != null) return (mainBusinessTable.businessName + " - " + mainBusinessTable.businessID);
            else return string.Empty;
        }
        //
        // Change the start date to the first of the year!
        //
        private ReportOptions changeDateToBeginningOfYear(ReportOptions options)
        {
            ReportOptions newOptions = new ReportOptions();
            // Throws FormatException if yearEndMonth is not a whole number.
            int check = Int32.Parse(yearEndMonth);
            if (check == 12)
            {
                newOptions.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
                newOptions.endDate = options.endDate;
                newOptions.startAccountNumber = options.startAccountNumber;
                newOptions.endAccountNumber = options.endAccountNumber;
            }
            else
            {
                DateTime newStartDate = GetStartOfFinancialYear(options.startDate.Value, check % 12 + 1);
                DateTime newEndDate = newStartDate.AddYears(1).AddDays(-1);
                newOptions.startDate = newStartDate;
                newOptions.endDate = options.endDate;
                newOptions.startAccountNumber = options.startAccountNumber;
                newOptions.endAccountNumber = options.endAccountNumber;
            }
            return newOptions;
        }

        //
        // Build the data for the "GL Report"
        //
        private List<ReportGLTable> buildDataForGLReport(ReportOptions options)
        {
            List<ReportGLTable> dataForReports = null;
            if (options.idDept != 0)
            {
                // This reassigns the shared field to the filtered list, so later reads in this
                // form see only this department's entries.
                if(options.idDept != -1) accountGLEntries = accountGLEntries.FindAll(i => i.idDept == options.idDept);
            }

            if (glSpecialFormat) dataForReports = setTheDataForGLSpecialReport(accountGLEntries, options);
            else dataForReports = setTheDataForGLReport(accountGLEntries, options);

            // An empty result still yields one blank row, so the report has a record to carry the
            // header values and callers can mark the last row.
            if(dataForReports.Count == 0)
            {
                ReportGLTable empty = new ReportGLTable();
                dataForReports.Add(empty);
            }

            MainDepartmentsTable deptInfo = null;
            string deptInfoStr = string.Empty;

            if (options.idDept != 0)
            {
                if(options.idDept != -1) deptInfo = depts.Find(i => i.id == options.idDept);
            }

            // Department text is "name - departmentID". It stays empty for idDept 0 and -1, or
            // when the id is not in depts.
            if (deptInfo != null) deptInfoStr = (deptInfo.departmentName + " - " + deptInfo.departmentID);

            string businessName = GetCompanyName();
            string reportName = options.reportName;
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            // Date and time of printing, separated by five spaces.
            string dateAndTime = DateTime.Now.ToShortDateString() + "     " + DateTime.Now.ToLongTimeString();
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues == true)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    // With overrides active, an empty dateAndTime in the override blanks the
                    // printed timestamp; any other value keeps the current time.
                    if (customerReportInfo.dateAndTime == string.Empty) dateAndTime = string.Empty;
                }
            }
            // The page-count flag is taken from the numericSortVendors setting of the GL setup.
            bool showPageCount = glSetUp.numericSortVendors;
            for (int i = 0; i < dataForReports.Count; i++)
            {
                dataForReports[i].deptInfoStr = deptInfoStr;
                dataForReports[i].businessName = businessName;
                dataForReports[i].startDate = options.startDate.Value.ToShortDateString();
                dataForReports[i].endDate = options.endDate.Value.ToShortDateString();
                dataForReports[i].reportName = reportName;
                dataForReports[i].preparedBy = preparedBy;
                dataForReports[i].closingStatement = closingStatement;
                dataForReports[i].dateAndTime = dateAndTime;
                dataForReports[i].showPageCount = showPageCount;
            }

            // Only the fields copied below reach the report. Numeric fields such as debit, credit,
            // accountNumber and accountCurrentAmount are not copied, unlike
            // accountYearToDateAmount. The copies also stop the builders' single shared blank row
            // from being one object at several places.
            List<ReportGLTable> reportsAsData = new List<ReportGLTable>();

            ReportGLTable newRow = null;
            for (int i = 0; i < dataForReports.Count; i++)
            {
                newRow = new ReportGLTable();
                newRow.businessName = dataForReports[i].businessName;
                newRow.startDate = dataForReports[i].startDate;
                newRow.endDate = dataForReports[i].endDate;
                newRow.deptInfoStr = dataForReports[i].deptInfoStr;
                newRow.accountCurrentAmountStr = dataForReports[i].accountCurrentAmountStr;
                newRow.accountNumberStr = dataForReports[i].accountNumberStr;
                newRow.deptStr = dataForReports[i].deptStr;
                newRow.accountName = dataForReports[i].accountName;
                newRow.accountEntryDate = dataForReports[i].accountEntryDate;
                newRow.checkNumber = dataForReports[i].checkNumber;
                newRow.debitStr = dataForReports[i].debitStr;
                newRow.creditStr = dataForReports[i].creditStr;
                newRow.accountYearToDateAmountStr = dataForReports[i].accountYearToDateAmountStr;
                newRow.accountType = dataForReports[i].accountType;
                newRow.pageOptions = dataForReports[i].pageOptions;

                newRow.accountYearToDateAmount = dataForReports[i].accountYearToDateAmount;
                newRow.reportName = dataForReports[i].reportName;
                newRow.preparedBy = dataForReports[i].preparedBy;
                newRow.closingStatement = dataForReports[i].closingStatement;
                newRow.dateAndTime = dataForReports[i].dateAndTime;
                newRow.showPageCount = dataForReports[i].showPageCount;
                reportsAsData.Add(newRow);
            }
            return reportsAsData;
        }

        /// <summary>
        /// Returns the master opening balance for an account and for the calendar year in which its
        /// financial year begins. idDept 0 and -1 behave the same: with no departments the first
        /// department-0 row is used, otherwise the non-zero balances of every department are
        /// summed. A real department id takes the first matching row for that department, and no
        /// match gives 0.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable master = null;
            decimal openingBalance = 0;
            if (idDept == 0)//ALL
            {
                if (depts.Count == 0) master = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0);
                else openingBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
            }
            else if (idDept == -1)//ALL - ALL
            {
                if (depts.Count == 0) master = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0);
                else openingBalance = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
            }
            else master = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);

            // master stays null on the summing paths, so the summed value is kept.
            if (master != null) openingBalance = master.openingBalance;
            return openingBalance;
        }

        /// <summary>
        /// Sums the account's entries from the start of the financial year through the day before
        /// the report start, adding the debit and credit sums into one amount. For example, a
        /// report starting on the 15th, in a financial year that began on the 1st of that month,
        /// takes entries dated the 1st through the 14th. Entries are matched by account number, not
        /// by chart-of-accounts id.
        /// </summary>
        private decimal getAccountTotalsFromGLEntries(float accountNumber, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY)
        {
            DateTime previousDate = userOptions.startDate.Value.AddDays(-1);
            List<ReportData> entries = glEntriesBOY.FindAll(i => i.accountNumber == accountNumber && i.entryDateReal >= begOfYearDate && i.entryDateReal <= previousDate);
            if(entries.Count > 0)
            {
                decimal credit = entries.Sum(i => i.credit);
                decimal debit = entries.Sum(i => i.debit);
                return debit + credit;
            }
            else return 0;
        }
        /// <summary>
        /// Returns the beginning balance of an account at the report start date. When the report
        /// starts on the first day of the financial year (January 1 for year end 12, otherwise day
        /// 1 of month yearEndMonth + 1), only the master opening balance is returned. On any other
        /// start date, the entries between the year start and the day before the report start are
        /// added. For example, with year end 6, a July 1 start uses the opening balance alone and a
        /// July 2 start adds the July 1 entries.
        /// </summary>
        private decimal GetBegBal(ChartOfAccountsTable account, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY)
        {
            int check = Int32.Parse(yearEndMonth);
            if (check == 12)
            {
                if (userOptions.startDate.Value.Month == 1)
                {
                    if (userOptions.startDate.Value.Day == 1) return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept);
                    else return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
                }
                else
                {
                    return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
                }
            }
            else
            {
                if (userOptions.startDate.Value.Month == (check + 1))
                {
                    if (userOptions.startDate.Value.Day == 1) return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept);
                    else return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
                }
                else return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
            }
        }
        /// <summary>
        /// Variant of GetBegBal. For year end 12 it always adds prior entries; otherwise it checks
        /// only the month of the start date, not the day, before leaving the entries out.
        /// </summary>
        private decimal getBegBal(ChartOfAccountsTable account, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY)
        {
            int check = Int32.Parse(yearEndMonth);
            if (check == 12)
            {
                getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
                return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
            }
            else
            {
                if (userOptions.startDate.Value.Month == (check + 1)) return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept);
                else return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
            }
        }

        /// <summary>
        /// Builds the BEGINNING BALANCE row for an account. The balance is stored in
        /// accountCurrentAmount, which callers test to skip empty accounts, and in debit, which the
        /// special-format totals use as the opening amount. Both string forms use the current
        /// culture's currency format.
        /// </summary>
        private ReportGLTable setBegBalEntry(ChartOfAccountsTable account, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY)
        {
            ReportGLTable reportGL = new ReportGLTable();
            decimal begBal = GetBegBal(account, begOfYearDate, userOptions, glEntriesBOY);
            
            reportGL.accountNumber = account.accountNumber;
            reportGL.accountCurrentAmount = begBal;
            reportGL.debit = reportGL.accountCurrentAmount;
            reportGL.accountType = "BEGINNING BALANCE";
            reportGL.accountNumberStr = account.accountNumber.ToString();
            reportGL.accountName = account.accountName;
            reportGL.accountEntryDate = " ";
            reportGL.accountCurrentAmountStr = reportGL.accountCurrentAmount.ToString("c");
            reportGL.debitStr = reportGL.accountCurrentAmountStr;
            return reportGL;
        }

        /// <summary>
        /// Reads the bank reconciliation AccountSetup.xml list and returns field3 of its first
        /// entry; a missing file or an empty list throws.
        /// </summary>
        private float GetCashAccount()
        {
            string bankRecPath = VeltaTec.bankRecPath;
            string filePath = bankRecPath + "AccountSetup.xml";
            XmlSerializer serializer = new XmlSerializer(typeof(List<AccountSetup>));
            FileStream fs = new FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read);
            List<AccountSetup> theActualObject = (List<AccountSetup>)serializer.Deserialize(fs);
            fs.Close();
            return theActualObject[0].field3;
        }

        /// <summary>
        /// Converts one GL entry into a standard-format row whose amount is credit plus debit. For
        /// the cash account with a suppress flag, it returns null (and the caller skips the entry)
        /// when the side being kept is zero. Suppress debit drops entries with no credit, suppress
        /// credit drops entries with no debit, and with both flags an entry lacking either side is
        /// dropped.
        /// </summary>
        private ReportGLTable accountEntryFormat(ReportData account)
        {
            ReportGLTable reportGL = new ReportGLTable();

            reportGL.accountNumber = account.accountNumber;
            reportGL.accountType = account.typeOfAccount;
            reportGL.idChartOfAccounts = account.idChartOfAccounts;
            reportGL.credit = account.credit;
            reportGL.debit = account.debit;
            reportGL.deptStr = account.dept;

            if (supressDebit || supressCredit)
            {
                if (account.accountNumber == accountCashNumber)
                {
                    if (supressDebit)
                    {
                        reportGL.debit = reportGL.debit;
                        reportGL.accountCurrentAmount = reportGL.credit;
                        if (reportGL.accountCurrentAmount == 0) return null;
                    }
                    if (supressCredit)
                    {
                        reportGL.credit = reportGL.credit;
                        reportGL.accountCurrentAmount = reportGL.debit;
                        if (reportGL.accountCurrentAmount == 0) return null;
                    }
                }
            }

            // For entries that survive, the amount is always credit plus debit, whatever the
            // suppress flags set above.
            reportGL.accountCurrentAmount = reportGL.credit + reportGL.debit;
            reportGL.accountName = account.description;
            reportGL.accountEntryDate = account.entryDate;
            reportGL.checkNumber = account.checkNumber;

            // A zero amount is written as the literal "$0.00" instead of going through the
            // currency format.
            if (reportGL.accountCurrentAmount != 0) reportGL.accountCurrentAmountStr = reportGL.accountCurrentAmount.ToString("c");
            else reportGL.accountCurrentAmountStr = "$0.00";

            return reportGL;
        }

        /// <summary>
        /// Converts one GL entry into a special-format row with separate debit and credit strings.
        /// For the cash account, suppress credit drops entries with zero debit and suppress debit
        /// drops entries with zero credit; if both flags are set, only the suppress-credit rule
        /// applies. A null return makes the caller skip the entry.
        /// </summary>
        private ReportGLTable accountEntrySetUpSpecialFormat(ReportData account)
        {
            ReportGLTable reportGL = new ReportGLTable();

            reportGL.accountNumber = account.accountNumber;
            reportGL.accountType = account.typeOfAccount;
            reportGL.idChartOfAccounts = account.idChartOfAccounts;
            reportGL.credit = account.credit;
            reportGL.debit = account.debit;
            reportGL.deptStr = account.dept;

            if (account.accountNumber == accountCashNumber)
            {
                if (supressCredit)
                {
                    if (reportGL.debit == 0) return null;
                    if (reportGL.debit != 0) reportGL.debitStr = reportGL.debit.ToString("c");
                }
                else if (supressDebit)
                {
                    if (reportGL.credit == 0) return null;
                    if (reportGL.credit != 0) reportGL.creditStr = reportGL.credit.ToString("c");
                }
                else
                {
                    if (reportGL.debit != 0) reportGL.debitStr = reportGL.debit.ToString("c");
                    if (reportGL.credit != 0) reportGL.creditStr = reportGL.credit.ToString("c");
                }
            }
            else
            {
                if (reportGL.debit != 0) reportGL.debitStr = reportGL.debit.ToString("c");
                if (reportGL.credit != 0) reportGL.creditStr = reportGL.credit.ToString("c");
            }

            // Whatever branch ran above, every non-zero side is formatted here, so the suppress
            // flags only decide which entries are dropped, not which columns show.
            if (reportGL.debit != 0) reportGL.debitStr = reportGL.debit.ToString("c");
            if (reportGL.credit != 0) reportGL.creditStr = reportGL.credit.ToString("c");

            reportGL.accountName = account.description;
            reportGL.accountEntryDate = account.entryDate;
            reportGL.checkNumber = account.checkNumber;

            return reportGL;
        }
        /// <summary>
        /// Builds summary rows of the debit sum and/or credit sum of the given entries according to
        /// the suppress flags; with neither flag set, it returns an empty list.
        /// </summary>
        private List<ReportGLTable> cashEntrySetUp(List<ReportData> accountsFound)
        {
            List<ReportGLTable> reportGLDAta = new List<ReportGLTable>();
            ReportGLTable reportGL = null;

            if(supressDebit && supressCredit)
            {
                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "====== DEBIT =====";
                reportGL.accountCurrentAmount = accountsFound.Sum(i => i.debit);
                reportGL.accountCurrentAmountStr = reportGL.accountCurrentAmount.ToString("c");
                reportGLDAta.Add(reportGL);

                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "====== CREDIT =====";
                reportGL.accountCurrentAmount = accountsFound.Sum(i => i.credit);
                reportGL.accountCurrentAmountStr = reportGL.accountCurrentAmount.ToString("c");
                reportGLDAta.Add(reportGL);
            }
            else if (supressDebit)
            {
                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "====== DEBIT =====";
                reportGL.accountCurrentAmount = accountsFound.Sum(i => i.debit);
                reportGL.accountCurrentAmountStr = reportGL.accountCurrentAmount.ToString("c");
                reportGLDAta.Add(reportGL);
            }
            else if (supressCredit)
            {
                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "====== CREDIT =====";
                reportGL.accountCurrentAmount = accountsFound.Sum(i => i.credit);
                reportGL.accountCurrentAmountStr = reportGL.accountCurrentAmount.ToString("c");
                reportGLDAta.Add(reportGL);
            }
            return reportGLDAta;
        }

        /// <summary>
        /// Sets the debit and credit strings on the row passed in according to the suppress flags,
        /// showing "---" for a suppressed side. It returns DEBIT/CREDIT summary rows built from
        /// that row's amounts. The passed row is changed in place, so a row already added to the
        /// report changes with it.
        /// </summary>
        private List<ReportGLTable> cashEntrySetUpSpecialFormat(ReportGLTable accountColTotal)
        {
            List<ReportGLTable> reportGLDAta = new List<ReportGLTable>();
            ReportGLTable reportGL = null;

            if(supressDebit && supressCredit)
            {
                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "=== DEBIT ===";
                reportGL.debitStr = accountColTotal.debit.ToString("c");
                accountColTotal.debitStr = "---";
                accountColTotal.creditStr = "---";
                reportGLDAta.Add(reportGL);

                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "=== CREDIT ===";
                reportGL.debitStr = accountColTotal.credit.ToString("c");
                reportGLDAta.Add(reportGL);
            }
            else if (supressDebit)
            {
                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "=== DEBIT ===";
                reportGL.debitStr = accountColTotal.debit.ToString("c");
                accountColTotal.debitStr = "---";
                accountColTotal.creditStr = accountColTotal.credit.ToString("c");
                reportGLDAta.Add(reportGL);
            }
            else if (supressCredit)
            {
                reportGL = new ReportGLTable();
                reportGL.checkNumber = string.Empty;
                reportGL.accountType = "=== CREDIT ===";
                reportGL.creditStr = accountColTotal.credit.ToString("c");
                accountColTotal.creditStr = "---";
                accountColTotal.debitStr = accountColTotal.debit.ToString("c");
                reportGLDAta.Add(reportGL);
            }
            else
            {
                accountColTotal.debitStr = accountColTotal.debit.ToString("c");
                accountColTotal.creditStr = accountColTotal.credit.ToString("c");
            }

            
            return reportGLDAta;
        }

        /// <summary>
        /// Returns the rows to add for one entry. Totals-only gives none; otherwise it gives the
        /// entry row, then an extra "[+]" description row when that option is on and the entry has
        /// an additional description. With both suppress flags set, the cash account's entry and
        /// description rows are left out, although its totals still count those entries.
        /// </summary>
        private List<ReportGLTable> optionsHandler(ReportData account, ReportGLTable reportGL)
        {
            List<ReportGLTable> data = new List<ReportGLTable>();
            if (!printTotalsOnly)
            {
                if (supressDebit && supressCredit)
                {
                    if (account.accountNumber == accountCashNumber) { }
                    else data.Add(reportGL);
                    
                }
                else data.Add(reportGL);

                if (extraEntryDescription)
                {
                    if (account.additionalDescription != string.Empty)
                    {
                        ReportGLTable extraDescription = new ReportGLTable();
                        extraDescription.accountName = "[+] " + account.additionalDescription;
                        if (supressDebit && supressCredit)
                        {
                            if (account.accountNumber == accountCashNumber) { }
                            else data.Add(extraDescription);
                        }
                        else data.Add(extraDescription);
                    }
                }
            }
            return data;
        }

        /// <summary>
        /// Builds the closing rows of one account in the special format. For the cash account it
        /// first adds DEBIT/CREDIT summary rows when suppress flags are set, then adds a row of "="
        /// separators, the "~ TOTALS" row and a blank row. firstAccountEntry is the account's
        /// beginning-balance row.
        /// </summary>
        private List<ReportGLTable> accountTotalHandlerSpecialFormat(List<ReportData> accountsFound, float accountNumber, ReportGLTable firstAccountEntry)
        {
            ReportGLTable borderInner = null;
            ReportGLTable accountColTotal = null;
            List<ReportGLTable> data = new List<ReportGLTable>();

            ReportGLTable separatorRow = new ReportGLTable();
            separatorRow.debitStr = "=============";
            separatorRow.creditStr = "=============";
            separatorRow.accountYearToDateAmountStr = "=============";

            ReportGLTable blankRow = new ReportGLTable();

            accountColTotal = new ReportGLTable();
            accountColTotal.accountType = "~ TOTALS";
            accountColTotal.debit = accountsFound.Sum(i => i.debit);
            accountColTotal.credit = accountsFound.Sum(i => i.credit);
            accountColTotal.accountCurrentAmount = accountsFound.Sum(i => i.credit + i.debit);
            if(accountNumber == accountCashNumber)
            {
                // This call rewrites the debit and credit strings of the beginning-balance row,
                // which is already in the report, according to the suppress flags; the summary
                // rows that are shown are built below.
                List<ReportGLTable> reports = cashEntrySetUpSpecialFormat(firstAccountEntry);
                if(supressDebit && supressCredit)
                {
                    borderInner = new ReportGLTable();
                    borderInner.checkNumber = string.Empty;
                    borderInner.accountType = "=== DEBIT ===";
                    borderInner.debitStr = accountColTotal.debit.ToString("c");
                    accountColTotal.debitStr = "---";
                    data.Add(borderInner);

                    borderInner = new ReportGLTable();
                    borderInner.checkNumber = string.Empty;
                    borderInner.accountType = "=== CREDIT ===";
                    borderInner.debitStr = accountColTotal.credit.ToString("c");
                    accountColTotal.creditStr = "---";
                    data.Add(borderInner);
                }
                else if (supressDebit)
                {
                    borderInner = new ReportGLTable();
                    borderInner.checkNumber = string.Empty;
                    borderInner.accountType = "=== DEBIT ===";
                    borderInner.debitStr = accountColTotal.debit.ToString("c");
                    accountColTotal.debitStr = "---";
                    accountColTotal.creditStr = accountColTotal.credit.ToString("c");
                    data.Add(borderInner);
                }
                else if (supressCredit)
                {
                    borderInner = new ReportGLTable();
                    borderInner.checkNumber = string.Empty;
                    borderInner.accountType = "=== CREDIT ===";
                    borderInner.debitStr = accountColTotal.credit.ToString("c");
                    accountColTotal.creditStr = "---";
                    accountColTotal.debitStr = accountColTotal.debit.ToString("c");
                    data.Add(borderInner);
                }
                else
                {
                    accountColTotal.debitStr = accountColTotal.debit.ToString("c");
                    accountColTotal.creditStr = accountColTotal.credit.ToString("c");
                }
            }
            else
            {
                accountColTotal.debitStr = accountColTotal.debit.ToString("c");
                accountColTotal.creditStr = accountColTotal.credit.ToString("c");
            }

            // Year-to-date is the beginning balance, carried in that row's debit, plus the period
            // debit and credit sums. For example, a beginning balance of 100 with debits of 40 and
            // credits of 25 gives 165.
            accountColTotal.accountYearToDateAmount = firstAccountEntry.debit + accountColTotal.debit + accountColTotal.credit;
            accountColTotal.accountYearToDateAmountStr = accountColTotal.accountYearToDateAmount.ToString("c");

            data.Add(separatorRow);
            data.Add(accountColTotal);
            data.Add(blankRow);
            return data;
        }
        //
        // The Actual workings of the program are here.
        // The Data that will be displayed is put together here.
        // 
        private List<ReportGLTable> setTheDataForGLReport(List<ReportData> glEntriesSinceBOY, ReportOptions userOptions)
        {
            List<ReportGLTable> dataForGLReport = new List<ReportGLTable>();
            ReportGLTable reportGL = null;
            ReportGLTable accountBalance = null;
            ReportGLTable totalCreditsAndDebits = null;
            // The same blank row object is added after every account, so a change to it shows at
            // each place until buildDataForGLReport copies the rows.
            ReportGLTable emptyRow = new ReportGLTable();
            List<ChartOfAccountsTable> chartOfAccounts = coaEntries.FindAll(i => i.accountNumber >= userOptions.startAccountNumber && i.accountNumber <= userOptions.endAccountNumber);
            // glEntriesSinceBOY starts at the financial year start. Only entries between the
            // report dates are listed, while the full list still feeds the beginning balances.
            List<ReportData> accountsFound = glEntriesSinceBOY.FindAll(i => i.entryDateReal >= userOptions.startDate && i.entryDateReal <= userOptions.endDate);

            int check = Int32.Parse(yearEndMonth);
            DateTime? begOfYearDate = null;

            // Uses the same year-start rule as changeDateToBeginningOfYear, so the balance window
            // starts where the loaded entries start.
            if (check == 12) begOfYearDate = new DateTime(userOptions.startDate.Value.Year, 1, 1);
            else begOfYearDate = GetStartOfFinancialYear(userOptions.startDate.Value, check % 12 + 1);

            List<ReportData> chartOfAccountsEnteries = new List<ReportData>();
            decimal accountYearToDateTotals = 0;
            foreach (ChartOfAccountsTable coa in chartOfAccounts)
            {
                accountBalance = setBegBalEntry(coa,(DateTime)begOfYearDate, userOptions, glEntriesSinceBOY);

                chartOfAccountsEnteries = accountsFound.FindAll(i => i.accountNumber == coa.accountNumber);

                // An account is left out only when it has no entries in the range and a zero
                // beginning balance.
                if (chartOfAccountsEnteries.Count == 0 && accountBalance.accountCurrentAmount == 0) continue;//continue to next coa
                
                dataForGLReport.Add(accountBalance);

                foreach (ReportData account in chartOfAccountsEnteries)
                {
                    reportGL = accountEntryFormat(account);
                    if (reportGL != null)
                    {
                        dataForGLReport.AddRange(optionsHandler(account, reportGL));
                    }
                }
                totalCreditsAndDebits = new ReportGLTable();
                totalCreditsAndDebits.accountType = "~ TOTALS";
                // The period total sums every entry of the account in the range, including entries
                // hidden by the suppress or totals-only options.
                totalCreditsAndDebits.accountCurrentAmount = chartOfAccountsEnteries.Sum(i => i.credit + i.debit);
                // For example, a beginning balance of 500 and period entries netting -120 give a
                // year-to-date amount of 380.
                totalCreditsAndDebits.accountYearToDateAmount = accountBalance.accountCurrentAmount + totalCreditsAndDebits.accountCurrentAmount;
                totalCreditsAndDebits.checkNumber = " ";
                totalCreditsAndDebits.accountCurrentAmountStr = totalCreditsAndDebits.accountCurrentAmount.ToString("c");
                totalCreditsAndDebits.accountYearToDateAmountStr = totalCreditsAndDebits.accountYearToDateAmount.ToString("c");
                // Running sum shown in the FINAL row.
                accountYearToDateTotals += totalCreditsAndDebits.accountYearToDateAmount;
                dataForGLReport.Add(totalCreditsAndDebits);
                dataForGLReport.Add(emptyRow);
            }
            ReportGLTable finalTotal = new ReportGLTable();
            finalTotal.accountYearToDateAmountStr = "----------------";
            dataForGLReport.Add(finalTotal);

            ReportGLTable finalTotalData = new ReportGLTable();
            finalTotalData.checkNumber = string.Empty;
            finalTotalData.accountType = "=== FINAL ===";
            finalTotalData.accountYearToDateAmountStr = accountYearToDateTotals.ToString("c"); 
            dataForGLReport.Add(finalTotalData);

            return dataForGLReport;
        }

        /// <summary>
        /// Builds the special-format rows in the same per-account pattern as setTheDataForGLReport.
        /// Here entries show separate debit and credit columns, and the totals come from
        /// accountTotalHandlerSpecialFormat. The final amount is the sum of the year-to-date
        /// amounts of the returned total rows.
        /// </summary>
        private List<ReportGLTable> setTheDataForGLSpecialReport(List<ReportData> glEntriesSinceBOY, ReportOptions userOptions)
        {
            List<ReportGLTable> dataForGLReport = new List<ReportGLTable>();
            ReportGLTable reportGL = null;
            List<ReportData> accountsFound = new List<ReportData>();
            ReportGLTable accountBalance = null;
            ReportGLTable emptyRow = new ReportGLTable();
            emptyRow.debitStr = "-------------";
            emptyRow.creditStr = "-------------";
            emptyRow.accountYearToDateAmountStr = "-------------";

            decimal finalTotal = 0;
            List<ChartOfAccountsTable> chartOfAccounts = coaEntries.FindAll(i => i.accountNumber >= userOptions.startAccountNumber && i.accountNumber <= userOptions.endAccountNumber);
            List<ReportData> chartOfAccountsEnteries = glEntriesSinceBOY.FindAll(i => i.entryDateReal >= userOptions.startDate && i.entryDateReal <= userOptions.endDate);

            ReportGLTable totalCreditsAndDebits = null;

            int check = Int32.Parse(yearEndMonth);
            DateTime? begOfYearDate = null;

            if (check == 12) begOfYearDate = new DateTime(userOptions.startDate.Value.Year, 1, 1);
            else begOfYearDate = GetStartOfFinancialYear(userOptions.startDate.Value, check % 12 + 1);
            foreach (ChartOfAccountsTable chartOfAccount in chartOfAccounts)
            {
                // Entries of this account inside the report range.
                accountsFound = chartOfAccountsEnteries.FindAll(i => i.accountNumber == chartOfAccount.accountNumber);
                accountBalance = setBegBalEntry(chartOfAccount, (DateTime)begOfYearDate, userOptions, glEntriesSinceBOY);

                // Same skip rule as in the standard format.
                if (accountsFound.Count == 0 && accountBalance.accountCurrentAmount==0) continue;//continue to next coa 

                dataForGLReport.Add(accountBalance);

                foreach (ReportData account in accountsFound)
                {
                    reportGL = accountEntrySetUpSpecialFormat(account);
                    if (reportGL != null)
                    {
                        dataForGLReport.AddRange(optionsHandler(account, reportGL));
                    }
                }

                List<ReportGLTable> tots = accountTotalHandlerSpecialFormat(accountsFound, chartOfAccount.accountNumber, accountBalance);
                // Sums accountYearToDateAmount over the returned rows, where it is set only on the
                // totals row, so each account's year-to-date balance is added once.
                finalTotal += tots.Sum(i => i.accountYearToDateAmount);
                dataForGLReport.AddRange(tots);

            }
            ReportGLTable finalTotalAdjust = new ReportGLTable();
            finalTotalAdjust.accountYearToDateAmountStr = "-------------";
            dataForGLReport.Add(finalTotalAdjust);

            ReportGLTable finalTotalData = new ReportGLTable();
            finalTotalData.checkNumber = string.Empty;
            finalTotalData.accountType = "============= FINAL =============";
            finalTotalData.accountYearToDateAmountStr = finalTotal.ToString("c");
            // The first row, normally the first account's beginning-balance row, shows its balance
            // in the debit column with the credit column blank. If no account produced rows, it is
            // the dashed row added above.
            dataForGLReport[0].debitStr = dataForGLReport[0].accountCurrentAmountStr;
            dataForGLReport[0].creditStr = string.Empty;
            dataForGLReport.Add(finalTotalData);
            return dataForGLReport;
        }

        /// <summary>
        /// Disposes the designer components when called from Dispose, then the base form.
        /// </summary>
        protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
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
            // frmReportGL
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(794, 439);
            this.Name = "frmReportGL";
            this.Text = "REPORT GL";
            this.ResumeLayout(false);
		}
		#endregion
	}
}
