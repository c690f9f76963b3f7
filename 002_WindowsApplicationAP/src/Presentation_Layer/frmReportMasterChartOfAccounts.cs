/*
 * Builds chart-of-accounts listings and account-balance reports and shows each in a maximized
 * print preview. The options constructor loads every data set through the controller into the
 * form's fields, picks one of six layouts from options.optionsChosen, and shows the report before
 * the constructor returns. Each layout is a flat list of ReportCOATable rows: group header and
 * total rows mixed with account rows, either by account-number sort or in group blocks sorted by
 * name, with spacer rows added. The balance layouts use opening balances from the master table,
 * and the month-ending ones add GL activity; all filter by a department code where 0 means all, -1
 * means none, and any other value is one department. The builders read the shared fields without
 * null checks, so initData must run before any of them.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmReportMasterChartOfAccounts : Form
    {
        /// <summary>
        /// Folder prefix for the report definition files. It is joined directly to a file name, so
        /// it has to end with a path separator.
        /// </summary>
        String reportPath;
        /// <summary>
        /// Controller that loads every data set this form reads, including the second setup lookup
        /// in getPreparedBy.
        /// </summary>
        WindowsApplication_AP.Business_Layer.APController apc;
        /// <summary>
        /// Account groups. Their order sets the order of group blocks in the by-name layouts, and
        /// in fromGroupChartOfAccounts it decides which groups count as Active: the first twelve.
        /// </summary>
        List<WindowsApplication_AP.Business_Layer.GroupChartOfAccounts> gcoas;
        /// <summary>
        /// Business record used for the company heading. It may stay null, in which case
        /// getCompanyName returns an empty string.
        /// </summary>
        WindowsApplication_AP.Business_Layer.MainBusinessInfo mainBusinessInfo;
        /// <summary>
        /// GL setup. It supplies the prepared-by text, the closing statement and the business year
        /// end that decides the start date of the month-ending reports.
        /// </summary>
        WindowsApplication_AP.Business_Layer.GLSetup glSetUp;
        /// <summary>
        /// Accounts. Every layout is built from this list, and the month-ending builders take the
        /// account range from its first and last entries.
        /// </summary>
        List<WindowsApplication_AP.Business_Layer.ChartOfAccounts> coas;
        /// <summary>
        /// Opening-balance rows. Only getOpeningBalancesFromMaster reads them.
        /// </summary>
        List<WindowsApplication_AP.Business_Layer.GLMasterTable> masterEntries;
        /// <summary>
        /// Departments. They are searched by id to label a report run for a single department.
        /// </summary>
        List<WindowsApplication_AP.Business_Layer.MainDepartments> depts;

        /// <summary>
        /// Builds the form with every data list null and loads nothing. An instance made this way
        /// shows no report, and initData has to be called before any builder reads the fields.
        /// </summary>
        public frmReportMasterChartOfAccounts()
        {
            reportPath = WindowsApplication_AP.Business_Layer.APGlobalVariables.reportPath;
            apc = new WindowsApplication_AP.Business_Layer.APController();
            gcoas = null;
            mainBusinessInfo = null;
            glSetUp = null;
            coas = null;
            masterEntries = null;
            depts = null;
            components = null;
            InitializeComponent();
        }

        /// <summary>
        /// Loads all six data sets from the controller, replacing anything loaded before. Every
        /// builder below reads these fields directly, so this must run before printTheReport.
        /// </summary>
        public void initData()
        {
            glSetUp = apc.populateGLSetup();
            mainBusinessInfo = apc.populateMainBusinessInfo();
            gcoas = apc.PopulateGroupChartOfAccounts();
            coas = apc.populateChartOfAccounts();
            depts = apc.populateMainDepartments();
            masterEntries = apc.PopulateGLMaster();
        }


        /// <summary>
        /// Builds the form, loads the data and runs the report in one step. printTheReport opens a
        /// modal preview, so this constructor does not return until the user closes that preview.
        /// </summary>
        public frmReportMasterChartOfAccounts(WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            reportPath = WindowsApplication_AP.Business_Layer.APGlobalVariables.reportPath;
            apc = new WindowsApplication_AP.Business_Layer.APController();
            gcoas = null;
            mainBusinessInfo = null;
            glSetUp = null;
            coas = null;
            masterEntries = null;
            depts = null;
            components = null;
            InitializeComponent();
            //populate the data
            initData();
            // This call has to follow initData because every builder reads the loaded lists.
            printTheReport(options);

        }

        /// <summary>
        /// Maps options.optionsChosen to a title, a definition file and a data builder. The match
        /// is exact and case-sensitive, so a value outside the six keys falls through every branch
        /// and shows nothing. The title is handed on as the report name that C1Report.Load looks up
        /// inside the XML file, so a changed title needs a matching report name in that file.
        /// </summary>
        private void printTheReport(WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            String title = String.Empty;
            String reportFileName = String.Empty;
            String xlmFile = String.Empty;
            if (options.optionsChosen.Equals("COA NAMES AND ACCOUNTS"))
            {
                title = "List of Chart of Accounts and Accounts";
                xlmFile = @"rptChartOfAccountsByAccountAndName";
                reportFileName = reportPath + xlmFile + ".xml";
                // Lists group rows and every account, ordered by account number, with no amounts.
                createTheReport(title, reportFileName, buildDataForCOANamesAndAccountReport());
              
                return;
            }
            else if (options.optionsChosen.Equals("COA NAMES AND ACCOUNTS ACCT NAME"))
            {
                title = "List of Chart of Accounts and Accounts Sorted by Account Name";
                xlmFile = @"rptChartOfAccountsByAccountAndNameSortedByAccName";
                reportFileName = reportPath + xlmFile + ".xml";
                // Lists group blocks with accounts sorted by name inside each block. Accounts
                // whose group id matches no group do not appear.
                createTheReport(title, reportFileName, buildDataForCOANamesAndAccountSortedByAcctNameReport());
                return;
            }
            else if (options.optionsChosen.Equals("ACCOUNT BALANCES AS OF MONTH ENDING"))
            {
                title = "Account Balances as of Month Ending";
                xlmFile = @"rptChartOfAccountsBalancesAsOfMonthEnding";
                reportFileName = reportPath + xlmFile + ".xml";
                // This builder writes the account range into options and, for a year end other
                // than jan, the start date. The caller's options object is changed too.
                createTheReport(title, reportFileName, buildDataAccountBalancesMonthEndingReport(options));              
                return;
            }
            else if (options.optionsChosen.Equals("ACCOUNT BALANCES AS OF MONTH ENDING ACCT NAME"))
            {
                title = "Account Balances as of Month Ending Sorted by Account Name";
                xlmFile = @"rptChartOfAccountsBalancesAsOfMonthEndingSortedByAccName";
                reportFileName = reportPath + xlmFile + ".xml";
                // Gives the same balances as the previous branch, laid out in group blocks with
                // accounts sorted by name.
                createTheReport(title, reportFileName, buildDataAccountBalancesMonthEndingSortedByAcctNameReport(options));
                return;
            }
            else if (options.optionsChosen.Equals("ACCOUNT BALANCES AS OF BEG. OF YR."))
            {
                title = "Account Balances as of End of Year Ending";
                xlmFile = @"rptChartOfAccountsBalancesAsOfBeginningYear";
                reportFileName = reportPath + xlmFile + ".xml";
                // Gives opening balances only, with no GL activity. The year comes from
                // options.startDate exactly as the caller set it.
                createTheReport(title, reportFileName, builDataAccountBalancesBeginningYearReport(options));
                return;
            }
            else if (options.optionsChosen.Equals("ACCOUNT BALANCES AS OF BEG. OF YR. ACCT NAME"))
            {
                title = "Account Balances as of End of Beginning Year Ending Sorted by Account Name";
                xlmFile = @"rptChartOfAccountsBalancesAsOfBeginningYearSortedByAccName";
                reportFileName = reportPath + xlmFile + ".xml";
                // Gives opening balances only, laid out in group blocks with accounts sorted by
                // name.
                createTheReport(title, reportFileName, builDataAccountBalancesBeginningYearSortedByAcctNameReport(options));
                return;
            }
        }

        /// <summary>
        /// Loads the named report from the XML definition file, binds the row list as its
        /// recordset, and shows the rendered document in a maximized modal preview. The using block
        /// disposes the preview dialog once the user closes it.
        /// </summary>
        private void generateTheReport(String reportName , String reportFileXml, List<WindowsApplication_AP.Business_Layer.ReportCOATable> reportData)
        {
            using (CoolPrintPreview.CoolPrintPreviewDialog frm = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
                report1.Load(reportFileXml, reportName);
                // The list itself becomes the recordset, so the report reads its fields from the
                // ReportCOATable rows in list order, spacer rows included.
                report1.DataSource.Recordset = reportData;                
                frm.Document = report1.Document;
                frm.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the preview closes. This is what holds up the
                // constructor that started the report.
                frm.ShowDialog();
            }
        }

        /// <summary>
        /// Passes its arguments straight to generateTheReport. All six branches of printTheReport
        /// go through it.
        /// </summary>
        private void createTheReport( String reportName , String reportFileXml, List<WindowsApplication_AP.Business_Layer.ReportCOATable> dataForReports)
        {

            generateTheReport(reportName, reportFileXml, dataForReports);

        }

        /// <summary>
        /// Builds one balance row for each account, in the order of coas, with no group rows. Each
        /// total is the account's GL activity plus its opening balance for the year of
        /// options.startDate and the chosen department, so options.startDate must have a value.
        /// Example: GL rows of credit 40 with debit 0 and credit 0 with debit 150 give 190, and an
        /// opening balance of 1000 makes 1190.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> setEntriesMonthEnding(List<WindowsApplication_AP.Business_Layer.ReportData> glAccounts, WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null;
            foreach (WindowsApplication_AP.Business_Layer.ChartOfAccounts coa in coas)
            {
                entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                entry.accountName = coa.accountName;
                entry.accountNumber = coa.accountNumber;
                entry.idChartOfAccounts = coa.id;
                entry.accountCashFlow = coa.accountCashFlow;
                entry.accountConsolidateThru = coa.accountConsolidateThru;
                // The Inactive value here also marks the row for a spacer in the number-ordered
                // builders.
                entry.accountType = coa.accountActive ? "Active" : "Inactive";

                entry.accountNumberStr = coa.accountNumber.ToString();
                // A consolidate-through value of 0 prints as blank instead of 0.
                if (coa.accountConsolidateThru == 0)
                    entry.accountConsolidateThruStr = String.Empty;
                else
                    entry.accountConsolidateThruStr = coa.accountConsolidateThru.ToString();
                entry.accountCashFlowStr = coa.accountCashFlow.ToString();
                // GL rows are matched by account number, not by id. Credit and debit are added
                // together, so a credit's sign is whatever the GL data stores. An account with no
                // GL rows sums to 0.
                entry.accountTotal = glAccounts.FindAll(i => i.accountNumber == coa.accountNumber).Sum(i => i.credit + i.debit); 
                // For a year end other than jan, the builders have already moved options.startDate
                // to the first day of the financial year. That makes this the year in which the
                // financial year began.
                entry.accountTotal += getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);
                
                // The "c" format uses the current culture's currency symbol and number of
                // decimals.
                entry.accountTotalStr = entry.accountTotal.ToString("c");
                entriesData.Add(entry);
            }
         
            return entriesData;
        }

        /// <summary>
        /// Returns the first day of the financial year that contains the date, given the month the
        /// year begins in. Example with start month 7: a date in March gives July 1 of the previous
        /// year, and a date in July or later gives July 1 of the same year. A month outside 1 to 12
        /// throws ArgumentException before any date is built.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Month must be between January (1) and December (12)", "startMonthOfFinancialYear");

            // This is day 1 of the start month in the input's calendar year. The input's day and
            // time of day are dropped.
            DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // If the date is before this year's start of financial year, then move the start of financial year 1 year back
            if (date.Month < startMonthOfFinancialYear)
            {
                // Subtract 1 year from start of financial year
                startOfFinancialYear = startOfFinancialYear.AddYears(-1);
            }

            return startOfFinancialYear;
        }

        /// <summary>
        /// Builds the same rows as setEntriesMonthEnding, but each total is only the opening
        /// balance from the master table and no GL data is read. options.startDate must have a
        /// value, because its year picks the balances.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> setEntriesBeginningOfYear( WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null;
            foreach (WindowsApplication_AP.Business_Layer.ChartOfAccounts coa in coas)
            {
                entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                entry.accountName = coa.accountName;
                entry.accountNumber = coa.accountNumber;
                entry.idChartOfAccounts = coa.id;
                entry.accountCashFlow = coa.accountCashFlow;
                entry.accountConsolidateThru = coa.accountConsolidateThru;
                entry.accountType = coa.accountActive ? "Active" : "Inactive";

                entry.accountNumberStr = coa.accountNumber.ToString();
                if (coa.accountConsolidateThru == 0)
                    entry.accountConsolidateThruStr = String.Empty;
                else
                    entry.accountConsolidateThruStr = coa.accountConsolidateThru.ToString();
                entry.accountCashFlowStr = coa.accountCashFlow.ToString();
                
                entry.accountTotal = getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);

                entry.accountTotalStr = entry.accountTotal.ToString("c");
                entriesData.Add(entry);
            }

            return entriesData;
        }

        /// <summary>
        /// Sums the opening balances of one account for one beginning year. idDept 0 takes every
        /// department, -1 takes only rows with department 0, and any other value takes only that
        /// department. When no row matches, the result is 0. Example: rows of 300 in department 0
        /// and 200 in department 5 give 500 for idDept 0, 300 for -1 and 200 for 5.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            decimal balance = 0;
            #region all departments
            if (idDept == 0)
            {
                balance = masterEntries.FindAll(i => i.beginningYear == year
                && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance); //returns one value
            }
            #endregion
            #region no departments

            else if (idDept == -1)
            {
                balance = masterEntries.FindAll(i => i.beginningYear == year
                && i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0).Sum(i => i.openingBalance); //returns one value

            }
            #endregion
            #region the selected department
            else
            {

                balance = masterEntries.FindAll(i => i.beginningYear == year
                 && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0).Sum(i => i.openingBalance); //returns one value

            }

            #endregion
            return balance;
        }

        /// <summary>
        /// Builds one group block for the name-sorted listing. It takes the group's accounts, sorts
        /// them by name, puts the header row first and appends the total row. A group with no
        /// accounts still gives its header and total rows. Those two rows get only a printed
        /// number, a name and a type.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> setCoaGroupName(WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null;

            // An account belongs to the group when its idGroup equals the group's id.
            List<WindowsApplication_AP.Business_Layer.ChartOfAccounts> coaGroup = coas.FindAll(i => i.idGroup == gcoa.id).ToList<WindowsApplication_AP.Business_Layer.ChartOfAccounts>();
             if (coaGroup.Count > 0)
             {
                 foreach (WindowsApplication_AP.Business_Layer.ChartOfAccounts coa in coaGroup)
                 {
                     entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                     // The name is trimmed before the three-space indent. Every child then has the
                     // same prefix, so the sort below orders them by the trimmed name.
                     entry.accountName = "   " + coa.accountName.Trim();
                     entry.accountNumber = coa.accountNumber;
                     entry.accountNumberStr = coa.accountNumber.ToString();
                     entry.accountCashFlow = coa.accountCashFlow;
                     entry.accountCashFlowStr = coa.accountCashFlow.ToString();
                     entry.accountConsolidateThru = coa.accountConsolidateThru;
                     if (coa.accountConsolidateThru == 0)
                         entry.accountConsolidateThruStr = String.Empty;
                     else
                         entry.accountConsolidateThruStr = coa.accountConsolidateThru.ToString();
                     entry.accountType = coa.accountActive ? "Active" : "Inactive";
                     entriesData.Add(entry);
                 }
            }
            // The sort runs before the header and total are added, so those two rows stay at the
            // ends of the block.
            entriesData = entriesData.OrderBy(i => i.accountName).ToList();
            entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            entry.accountNumberStr = gcoa.headerAccount.ToString();
            entry.accountName = gcoa.headerName;
            // Here Active depends on the group id being 1 to 12. fromGroupChartOfAccounts decides
            // by the group's position in the list instead.
            if (gcoa.id >=1 && gcoa.id <= 12)
                entry.accountType = "Active";
            else
                entry.accountType = "Inactive";
            // Inserting at 0 shifts the sorted accounts down by one place.
            entriesData.Insert(0, entry);
            entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            entry.accountNumberStr = gcoa.totalAccount.ToString();
            entry.accountName = gcoa.totalName;
            if (gcoa.id >= 1 && gcoa.id <= 12)
                entry.accountType = "Active";
            else
                entry.accountType = "Inactive";
            entriesData.Add(entry);
            return entriesData;
        }

        /// <summary>
        /// Builds the same block as the other overloads. Each account total is the GL activity from
        /// the already filtered rows plus the opening balance, as in setEntriesMonthEnding. The
        /// header and total rows get no amount.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> setCoaGroupName(WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa, List<WindowsApplication_AP.Business_Layer.ReportData> glAccounts, WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null; 
     
            List<WindowsApplication_AP.Business_Layer.ChartOfAccounts> coaGroup = coas.FindAll(i => i.idGroup == gcoa.id).ToList<WindowsApplication_AP.Business_Layer.ChartOfAccounts>();
            if (coaGroup.Count > 0)
            {
                foreach (WindowsApplication_AP.Business_Layer.ChartOfAccounts coa in coaGroup)
                {
                    entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                    entry.accountName = "   " + coa.accountName.Trim();
                    entry.accountNumber = coa.accountNumber;

                    entry.idChartOfAccounts = coa.id;
                    entry.accountCashFlow = coa.accountCashFlow;
                    entry.accountConsolidateThru = coa.accountConsolidateThru;
                    entry.accountType = coa.accountActive ? "Active" : "Inactive";

                    entry.accountNumberStr = coa.accountNumber.ToString();
                    if (coa.accountConsolidateThru == 0)
                        entry.accountConsolidateThruStr = String.Empty;
                    else
                        entry.accountConsolidateThruStr = coa.accountConsolidateThru.ToString();
                    entry.accountCashFlowStr = coa.accountCashFlow.ToString();
                    entry.accountTotal = glAccounts.FindAll(i => i.accountNumber == coa.accountNumber).Sum(i => i.credit + i.debit); // amount from gl is in credit and debit
                    // options.startDate has already been moved to the start of the financial year
                    // by the month-ending builder that calls this.
                    entry.accountTotal += getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);
                   
                    entry.accountTotalStr = entry.accountTotal.ToString("c");
                    entriesData.Add(entry);
                }
            }
            // The sort is on names only, so the amounts just computed do not affect the order.
            entriesData = entriesData.OrderBy(i => i.accountName).ToList();
            entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            entry.accountNumberStr = gcoa.headerAccount.ToString();
            entry.accountName = gcoa.headerName;
            if (gcoa.id >= 1 && gcoa.id <= 12)
                entry.accountType = "Active";
            else
                entry.accountType = "Inactive";
            entriesData.Insert(0, entry);
            entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            entry.accountNumberStr = gcoa.totalAccount.ToString();
            entry.accountName = gcoa.totalName;
            if (gcoa.id >= 1 && gcoa.id <= 12)
                entry.accountType = "Active";
            else
                entry.accountType = "Inactive";
            entriesData.Add(entry);
            return entriesData;
        }

        /// <summary>
        /// Builds the same block again, with each account total being only the opening balance for
        /// the year of options.startDate and the chosen department.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> setCoaGroupName(WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa, WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null;

            List<WindowsApplication_AP.Business_Layer.ChartOfAccounts> coaGroup = coas.FindAll(i => i.idGroup == gcoa.id).ToList<WindowsApplication_AP.Business_Layer.ChartOfAccounts>();
            if (coaGroup.Count > 0)
            {
                foreach (WindowsApplication_AP.Business_Layer.ChartOfAccounts coa in coaGroup)
                {
                    entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                    entry.accountName = "   " + coa.accountName.Trim();
                    entry.accountNumber = coa.accountNumber;

                    entry.idChartOfAccounts = coa.id;
                    entry.accountCashFlow = coa.accountCashFlow;
                    entry.accountConsolidateThru = coa.accountConsolidateThru;
                    entry.accountType = coa.accountActive ? "Active" : "Inactive";

                    entry.accountNumberStr = coa.accountNumber.ToString();
                    if (coa.accountConsolidateThru == 0)
                        entry.accountConsolidateThruStr = String.Empty;
                    else
                        entry.accountConsolidateThruStr = coa.accountConsolidateThru.ToString();
                    entry.accountCashFlowStr = coa.accountCashFlow.ToString();

                    // No GL rows are read, so this amount is the whole total.
                    entry.accountTotal = getOpeningBalancesFromMaster(coa.id, options.startDate.Value.Year, options.idDept);

                    entry.accountTotalStr = entry.accountTotal.ToString("c");
                    entriesData.Add(entry);
                }
            }
            entriesData = entriesData.OrderBy(i => i.accountName).ToList();
            entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            entry.accountNumberStr = gcoa.headerAccount.ToString();
            entry.accountName = gcoa.headerName;
            if (gcoa.id >= 1 && gcoa.id <= 12)
                entry.accountType = "Active";
            else
                entry.accountType = "Inactive";
            entriesData.Insert(0, entry);
            entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            entry.accountNumberStr = gcoa.totalAccount.ToString();
            entry.accountName = gcoa.totalName;
            if (gcoa.id >= 1 && gcoa.id <= 12)
                entry.accountType = "Active";
            else
                entry.accountType = "Inactive";
            entriesData.Add(entry);
            return entriesData;
        }

        /// <summary>
        /// Builds a flat listing sorted by account number. It holds all group header and total rows
        /// plus every account, indented six spaces, so each account lands between the group rows
        /// whose numbers bracket it. After the sort, every row gets the company heading and setup
        /// text, and each Inactive row is followed by a spacer.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> buildDataForCOANamesAndAccountReport()
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> anualData = null;
            // One spacer object is created and inserted as many times as needed, so every spacer
            // in the list is the same instance.
            WindowsApplication_AP.Business_Layer.ReportCOATable spaceRow = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            anualData = fromGroupChartOfAccounts();
            anualData.AddRange(fromChartOfAccounts());
            // OrderBy is stable. Rows with equal numbers keep the order they were added in: group
            // headers, then group totals, then accounts.
            anualData = anualData.OrderBy(i => i.accountNumber).ToList();
          
            // The bound rereads Count on every pass, so the loop also reaches the rows it inserts.
            // A spacer inserted at i + 1 is visited next and gets the heading fields too.
            for (int i = 0; i < anualData.Count; i++)
            {
                
                anualData[i].businessName = getCompanyName();
                anualData[i].preparedBy = glSetUp.preparedBy;
                anualData[i].closingStatement = glSetUp.closingStatement;
                // Inactive rows are the groups from the thirteenth on and the accounts not marked
                // active.
                if (anualData[i].accountType == "Inactive")
                    anualData.Insert(i + 1, spaceRow);
            }

            return anualData;
        }

        /// <summary>
        /// Builds one block per group, in the order of gcoas, and computes no amounts. Afterwards
        /// every row gets the company heading and setup text, the shared spacer included.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> buildDataForCOANamesAndAccountSortedByAcctNameReport()
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> anualData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable spaceRow = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> monthData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();

            // Every group is read in turn, and every block except the last is followed by the
            // shared spacer row.
            foreach (WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa in gcoas)
            {
                // Testing Count puts a spacer before every block except the first. Each block has
                // at least its header and total rows, so the list is never empty after the first
                // group.
                if (anualData.Count > 0) anualData.Add(spaceRow);
                monthData = setCoaGroupName(gcoa);
                anualData.AddRange(monthData);
            }
            for (int i = 0; i < anualData.Count; i++)
            {
                anualData[i].businessName = getCompanyName();
                anualData[i].preparedBy = glSetUp.preparedBy;
                anualData[i].closingStatement = glSetUp.closingStatement;
            }

            return anualData;
        }

        /// <summary>
        /// Builds month-ending balances sorted by account number. First it writes the account range
        /// and, for a year end other than jan, the start date into options, and only then requests
        /// the GL data. The GL rows are filtered with the same department rule as the opening
        /// balances, and every row is labelled with the end date and the department.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> buildDataAccountBalancesMonthEndingReport(WindowsApplication_AP.Business_Layer.ReportOptions options)
        {

            if (coas.Count > 0)
            {
                // The range runs from the first to the last account in the loaded list. It covers
                // all accounts only if that list is ordered by account number, and an empty list
                // leaves the caller's range unchanged.
                options.startAccountNumber = coas[0].accountNumber;
                options.endAccountNumber = coas[coas.Count()-1].accountNumber;
            }
            // build end of month data
            List<WindowsApplication_AP.Business_Layer.ReportData> endOfMonthdata = null;
            
            DateTime startDate;
            int retainedYear = 0;
            // With the value jan, the caller's start date is kept. Any other value must parse as
            // an integer, or int.Parse throws FormatException.
            if (glSetUp.businessYearEnd.Equals("jan"))
            {
                options.startDate = options.startDate;
            }
            else
            {
                // The financial year starts in the month after the year-end month. For example, a
                // year end of 6 gives a start month of 7, and an end date in March then starts the
                // year on July 1 of the previous year. A stored value of 12 wraps round to a start
                // month of 1.
                retainedYear = int.Parse(glSetUp.businessYearEnd);
                // options.endDate must have a value. With a year end of 6 and an end date in
                // March, the start date becomes July 1 of the previous year. setEntriesMonthEnding
                // then reads the opening balances of that previous year.
                startDate = GetStartOfFinancialYear(options.endDate.Value, retainedYear % 12 + 1);
                options.startDate = startDate;
            }
            
            // The controller receives the changed options, so the GL query uses the computed start
            // date and the account range set above.
            endOfMonthdata = apc.PopulateGLReport(options);

            // For 0, every GL row is kept.
            if (options.idDept == 0)
            {

            }
            else if (options.idDept == -1)
            {
                // For -1, only rows with department 0 are kept.
                endOfMonthdata = endOfMonthdata.FindAll(i => i.idDept == 0);
                
            }
            else
            {
                endOfMonthdata = endOfMonthdata.FindAll(i => i.idDept ==options.idDept);
            }
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> anualData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();

            // Adds one row per account with totals, then the group header and total rows with no
            // amounts, and sorts everything by account number.
            anualData = setEntriesMonthEnding(endOfMonthdata, options);
            anualData.AddRange(fromGroupChartOfAccounts());
            anualData = anualData.OrderBy(i => i.accountNumber).ToList();
            WindowsApplication_AP.Business_Layer.MainDepartments dept = null; 
            String deptName = String.Empty;
            // With idDept 0, the label reads ALL DEPARTMENTS only when departmentId is the string
            // -1. Otherwise it stays empty.
            if (options.idDept == 0)
            {
                if (options.departmentId == "-1")
                    deptName = "ALL DEPARTMENTS ";
            }
            else if (options.idDept == -1)
            {
                deptName = "NO DEPARTMENTS ";
            }
            else
            {
                // An id not found in depts leaves the label empty. Example: a name of Sales and an
                // ID of S1 give "Sales ( S1)".
                dept = depts.Find(i => i.id == options.idDept);
                if (dept != null)
                    deptName = dept.departmentName + " ( " + dept.departmentID + ")";
            }
            // ToShortDateString formats the date in the current culture.
            String reportDate = "As of " + options.endDate.Value.ToShortDateString() + " for " + deptName;
            String title = getCompanyName();
            WindowsApplication_AP.Business_Layer.ReportCOATable spaceRow = new WindowsApplication_AP.Business_Layer.ReportCOATable();

             // As in the number-ordered listing, the loop reaches each inserted spacer, which also
             // receives the heading fields and the date label.
             for (int i = 0; i < anualData.Count; i++)
            {
                anualData[i].businessName = title;
                anualData[i].preparedBy = glSetUp.preparedBy;
                anualData[i].closingStatement = glSetUp.closingStatement;
                anualData[i].endDate = reportDate;
                if (anualData[i].accountType == "Inactive")
                    anualData.Insert(i + 1, spaceRow);
            }

            return anualData;
        }

        /// <summary>
        /// Follows the same data steps as buildDataAccountBalancesMonthEndingReport, including the
        /// changes to options, but lays the rows out as one block per group with accounts sorted by
        /// name. The only spacers are the ones between blocks, and accounts whose group id matches
        /// no group do not appear.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> buildDataAccountBalancesMonthEndingSortedByAcctNameReport(WindowsApplication_AP.Business_Layer.ReportOptions options)
        {

            if (coas.Count > 0)
            {
                options.startAccountNumber = coas[0].accountNumber;
                options.endAccountNumber = coas[coas.Count()-1].accountNumber;
            }
            // build end of month data
            List<WindowsApplication_AP.Business_Layer.ReportData> endOfMonthdata = null;

            
            DateTime startDate; 
            int retainedYear = 0;
            if (glSetUp.businessYearEnd.Equals("jan"))
            {
                options.startDate = options.startDate;
            }
            else
            {
                retainedYear = int.Parse(glSetUp.businessYearEnd);
                // This is the same start-date rule as the number-ordered month-ending report, so
                // both layouts give the same totals for the same options.
                startDate = GetStartOfFinancialYear(options.endDate.Value, retainedYear % 12 + 1);
                options.startDate = startDate;
            }

            endOfMonthdata = apc.PopulateGLReport(options);

            if (options.idDept == 0)
            {

            }
            else if (options.idDept == -1)
            {
                endOfMonthdata = endOfMonthdata.FindAll(i => i.idDept == 0);

            }
            else
            {
                endOfMonthdata = endOfMonthdata.FindAll(i => i.idDept == options.idDept);
            }
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> anualData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();

            WindowsApplication_AP.Business_Layer.ReportCOATable spaceRow = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> monthData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            // Every group is read in turn, the same as the listing built by name. The GL rows are
            // already filtered by department before they are passed in.
            foreach (WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa in gcoas)
            {
                if (anualData.Count > 0) anualData.Add(spaceRow);
                // The filtered GL rows and the changed options go to every block, so all groups
                // share one department and one date range.
                monthData = setCoaGroupName(gcoa, endOfMonthdata, options);
                anualData.AddRange(monthData);
            }
            
            WindowsApplication_AP.Business_Layer.MainDepartments dept = null;
            String deptName = String.Empty;
            if (options.idDept == 0)
            {
                if (options.departmentId == "-1")
                    deptName = "ALL DEPARTMENTS ";
            }
            else if (options.idDept == -1)
            {
                deptName = "NO DEPARTMENTS ";
            }
            else
            {
                dept = depts.Find(i => i.id == options.idDept);
                if (dept != null)
                    deptName = dept.departmentName + " ( " + dept.departmentID + ")";
            }
            String reportDate = "As of " + options.endDate.Value.ToShortDateString() + " for " + deptName;
            String title = getCompanyName();


            for (int i = 0; i < anualData.Count; i++)
            {
                anualData[i].businessName = title;
                anualData[i].preparedBy = glSetUp.preparedBy;
                anualData[i].closingStatement = glSetUp.closingStatement;
                anualData[i].endDate = reportDate;
            }
            return anualData;
        }

        /// <summary>
        /// Builds an opening-balance report sorted by account number. Balances use the year of
        /// options.startDate as the caller set it, because no year-end adjustment runs here. The
        /// label prints the year of options.endDate, so both dates must have values.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> builDataAccountBalancesBeginningYearReport(WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> anualData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            anualData = setEntriesBeginningOfYear(options);
            anualData.AddRange(fromGroupChartOfAccounts());
            anualData = anualData.OrderBy(i => i.accountNumber).ToList();

            WindowsApplication_AP.Business_Layer.MainDepartments dept = null;
            String deptName = String.Empty;
            if (options.idDept == 0)
            {
                if (options.departmentId == "-1")
                    deptName = "ALL DEPARTMENTS ";
            }
            else if (options.idDept == -1)
            {
                deptName = "NO DEPARTMENTS ";
            }
            else
            {
                dept = depts.Find(i => i.id == options.idDept);
                if (dept != null)
                    deptName = dept.departmentName + " ( " + dept.departmentID + ")";
            }
            
            String reportDate = "As of beginning of year, starting " + options.endDate.Value.Year.ToString() + " for " + deptName;
            String title = getCompanyName();
            WindowsApplication_AP.Business_Layer.ReportCOATable spaceRow = new WindowsApplication_AP.Business_Layer.ReportCOATable();

            // Inserts spacers after Inactive rows in the same way as the other number-ordered
            // layouts.
            for (int i = 0; i < anualData.Count; i++)
            {
                anualData[i].businessName = title;
                anualData[i].preparedBy = glSetUp.preparedBy;
                anualData[i].closingStatement = glSetUp.closingStatement;
                anualData[i].endDate = reportDate;
                if (anualData[i].accountType == "Inactive")
                    anualData.Insert(i + 1, spaceRow);
            }

            return anualData;
        }

        /// <summary>
        /// Builds opening balances in group blocks, with accounts sorted by name inside each block.
        /// The year rule and the label follow builDataAccountBalancesBeginningYearReport.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> builDataAccountBalancesBeginningYearSortedByAcctNameReport(WindowsApplication_AP.Business_Layer.ReportOptions options)
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> anualData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> monthData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable spaceRow = new WindowsApplication_AP.Business_Layer.ReportCOATable();
            // Every group is read in turn. The balances depend only on options, because no GL
            // rows are read for this report.
            foreach (WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa in gcoas)
            {
                if (anualData.Count > 0) anualData.Add(spaceRow);
                // Only options is passed because this overload reads no GL rows.
                monthData = setCoaGroupName(gcoa, options);
                anualData.AddRange(monthData);
            }

            WindowsApplication_AP.Business_Layer.MainDepartments dept = null;
            String deptName = String.Empty;
            if (options.idDept == 0)
            {
                if (options.departmentId == "-1")
                    deptName = "ALL DEPARTMENTS ";
            }
            else if (options.idDept == -1)
            {
                deptName = "NO DEPARTMENTS ";
            }
            else 
            {
                dept = depts.Find(i => i.id == options.idDept);
                if (dept != null)
                    deptName = dept.departmentName + " ( " + dept.departmentID + ")";
            }
            String reportDate = "As of beginning of year, starting " + options.endDate.Value.Year.ToString() + " for " + deptName;
            String title = getCompanyName();

            for (int i = 0; i < anualData.Count; i++)
            {
                anualData[i].businessName = title;
                anualData[i].preparedBy = glSetUp.preparedBy;
                anualData[i].closingStatement = glSetUp.closingStatement;
                anualData[i].endDate = reportDate;
            }
         
            return anualData;
        }

        /// <summary>
        /// Builds one row per account, in coas order, with no amounts. The name is indented six
        /// spaces without trimming. Only the number-ordered listing uses these rows.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> fromChartOfAccounts()
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null;
            foreach (WindowsApplication_AP.Business_Layer.ChartOfAccounts coa in coas)
            {
                entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                entry.accountName ="      " + coa.accountName;
                entry.accountNumber = coa.accountNumber;
                entry.accountNumberStr = coa.accountNumber.ToString();
                entry.accountCashFlow = coa.accountCashFlow;
                entry.accountCashFlowStr = coa.accountCashFlow.ToString();
                entry.accountConsolidateThru = coa.accountConsolidateThru;
                if (coa.accountConsolidateThru == 0)
                    entry.accountConsolidateThruStr = String.Empty;

                else
                    entry.accountConsolidateThruStr = coa.accountConsolidateThru.ToString();
                entry.accountType = coa.accountActive ? "Active" : "Inactive";
                entriesData.Add(entry);
            }

            return entriesData;
        }

        /// <summary>
        /// Makes two rows per group: first the header rows of all groups, then the total rows, each
        /// carrying the group's consolidate-through value. The type is Active for the first twelve
        /// groups by position in gcoas and Inactive after that. Example: with 14 groups, the
        /// headers and totals of groups 13 and 14 are Inactive and each is followed by a spacer in
        /// the number-ordered layouts.
        /// </summary>
        private List<WindowsApplication_AP.Business_Layer.ReportCOATable> fromGroupChartOfAccounts()
        {
            List<WindowsApplication_AP.Business_Layer.ReportCOATable> entriesData = new List<WindowsApplication_AP.Business_Layer.ReportCOATable>();
            WindowsApplication_AP.Business_Layer.ReportCOATable entry = null;

            // i counts list positions. It is reset before the second pass so the totals use the
            // same positions as the headers.
            int i= 0;
            foreach (WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa in gcoas)
            {
                entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                entry.accountName = gcoa.headerName;
                entry.accountNumber = gcoa.headerAccount;
                entry.accountNumberStr = gcoa.headerAccount.ToString();
                // This formats the row's own total, which nothing here assigns, so the printed
                // amount is whatever a new row holds.
                entry.accountTotalStr = entry.accountTotal.ToString("c");
                if (i >= 0 && i < 12)
                    entry.accountType = "Active";
                else
                    entry.accountType = "Inactive";
                i++;

                entry.accountConsolidateThru = gcoa.consolidateThru;
                if (gcoa.consolidateThru == 0)
                    entry.accountConsolidateThruStr = String.Empty;
                else
                    entry.accountConsolidateThruStr = gcoa.consolidateThru.ToString();
                entriesData.Add(entry);

            }

            i= 0;
            foreach (WindowsApplication_AP.Business_Layer.GroupChartOfAccounts gcoa in gcoas)
            {
                entry = new WindowsApplication_AP.Business_Layer.ReportCOATable();
                entry.accountName = gcoa.totalName;
                entry.accountNumber = gcoa.totalAccount;
                entry.accountNumberStr = gcoa.totalAccount.ToString();
                entry.accountTotalStr = entry.accountTotal.ToString("c");
                if (i >= 0 && i < 12)
                    entry.accountType = "Active";
                else
                    entry.accountType = "Inactive";
                
                i++;

                entry.accountConsolidateThru = gcoa.consolidateThru;
                if (gcoa.consolidateThru == 0)
                    entry.accountConsolidateThruStr = String.Empty;
                else
                    entry.accountConsolidateThruStr = gcoa.consolidateThru.ToString();
                entriesData.Add(entry);

            }
            return entriesData;
        }

        /// <summary>
        /// Gives the heading as name(ID) with no space. Example: a name of Store and an ID of 12
        /// give Store(12). When the business record was not loaded, it returns an empty string.
        /// </summary>
        private String getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + "(" + mainBusinessInfo.businessID + ")";
            else
                return String.Empty;
        }

        /// <summary>
        /// Reads the prepared-by text from a new call to the controller's PopulateGLSetup instead
        /// of the glSetUp field. When that call returns null, the result is an empty string.
        /// </summary>
        private String getPreparedBy()
        {
            WindowsApplication_AP.Business_Layer.GLSetup glSetup = apc.PopulateGLSetup();
            if (glSetup != null)
                return glSetup.preparedBy;
            else
                return String.Empty;
        }

    }
}
