/*
 * Builds income statement (profit and loss) reports from general ledger data. The constructors
 * that take ReportOptions call initData and then printTheReport. initData loads the setup, chart
 * of accounts, group headers, departments and business info into fields that the report builders
 * read later. plReportHandler loads account entries once, then for each layout code in the options
 * string picks a template and hands a data set to createTheReport. The layout flags are form
 * fields, so a value set for one layout is still set when later layouts in the same pass are
 * built.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows.Forms;
    using C1.Win.C1Command;
    using C1.Win.C1FlexGrid;

    using System.Drawing.Printing;

    using C1.C1Report;
    using C1.C1Preview;
    using C1.C1Pdf;

    using WELSANOR;
    using WindowsApplication_GL.Business_Layer;

    public partial class frmReportPLNew : Form
    {
        #region Private Variables
        /// <summary>
        /// Read once when the form is created; every template path in plReportHandler is built by
        /// appending to this value.
        /// </summary>
        private string reportPath = VeltaTec.reportPath;
        private GLController glc = new GLController();
        private GLSetupTable glSetUp = null;
        private GLLog glErrorLog = null;

        private List<ReportPLTable> acctEntriesYTDAsOfALL = null;
        private List<ReportPLTable> acctEntriesFromToALL = null;
        private List<ReportPLTable> inventoryEntriesYTDALL = null;
        private List<GLMasterTable> masterEntriesALL = null;

        private List<ReportPLTable> acctEntriesYTDAsOf = null;
        private List<ReportPLTable> acctEntriesFromTo = null;
        private List<ReportPLTable> inventoryEntriesYTD = null;
        private List<GLMasterTable> masterEntries = null;

        private List<ChartOfAccountsTable> coas = null;
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        private List<GLGroupChartOfAccountsTable> subHeaders = null;
        private List<MainDepartmentsTable> depts = null;

        private List<ReportPLTable> salesOrIncome = null;
        private List<ReportPLTable> costOfSales = null;
        private List<ReportPLTable> operatingExpense = null;
        private List<ReportPLTable> otherIncome = null;
        private List<ReportPLTable> otherExpenses = null;
        private List<ReportPLTable> provisionForTax = null;
        private MainBusinessInfoTable mainBusinessInfo = null;
        private GLCustomReportInfo customerReportInfo = null;

        private bool hidePercentSign = false;
        private bool inventorySetup = false;
        private bool includeAccountNumbers = false;

        /// <summary>
        /// Stays empty unless the setup's page-break string is made only of digits (see initData).
        /// </summary>
        private List<float> pageBreakAcctNumbers = new List<float>();
        private string yearEndMonth = string.Empty;

        private System.ComponentModel.IContainer components = null;

        #endregion

        #region Constructors

        /// <summary>
        /// Designer-only path: it loads no data and prints nothing.
        /// </summary>
        public frmReportPLNew()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Loads the data and prints during construction, so creating the form produces the report;
        /// customerReportInfo stays null here.
        /// </summary>
        public frmReportPLNew(ReportOptions options, bool inventory)
        {
            inventorySetup = inventory;

            InitializeComponent();
            initData();
            printTheReport(options);
        }

        /// <summary>
        /// inventorySetup keeps its default of false in this overload.
        /// </summary>
        public frmReportPLNew(ReportOptions options, GLCustomReportInfo reportInfo)
        {
            customerReportInfo = reportInfo;

            InitializeComponent();
            initData();
            printTheReport(options);
        }

        public frmReportPLNew(ReportOptions options, bool inventory, GLCustomReportInfo glCustomerReportInfo)
        {
            inventorySetup = inventory;
            customerReportInfo = glCustomerReportInfo;

            InitializeComponent();
            initData();
            printTheReport(options);
        }
        #endregion

        #region  Public functions

        #region initData
        private void initData()
        {
            initGLLog();

            // The setup has to be loaded before anything else, because both the year-end check and
            // the page-break check read it.
            glSetUp = glc.populateGLSetup();
            // The setup dialog is shown and the setup is read again. If the year end is still
            // empty after the dialog closes, no report is built.
            if (glSetUp.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup();
                if (glSetUp.businessYearEnd == string.Empty)
                    return;
            }
            // Consolidation ranges in these accounts are checked and corrected at the end of
            // initData, after everything else has loaded.
            coas = glc.populateChartOfAccounts();

            gcoas = glc.populateGroupChartOfAccounts();
            // Group entries with a positive totalAccount are treated as sub-headers covering
            // headerAccount to totalAccount. FindAll returns a new list holding the same objects,
            // so ids assigned through subHeaders also change the matching entries in gcoas.
            subHeaders = gcoas.FindAll(x => x.totalAccount > 0);
            if (subHeaders.Count != 0)
            {
                SetGroupIdForSubheaders();
            }

            depts = glc.populateMainDepartments();
            // The department list is changed in place; only the first entry that matches is
            // removed.
            depts = deptSpecialCase(depts);

            mainBusinessInfo = glc.populateMainBusinessInfo();

            yearEndMonth = glc.getYearEndFromGLSetupTable();

            // An empty string skips the check. All would return true for an empty string, so
            // without this guard an empty value would be read as valid.
            if (glSetUp.pageBreakAfterAccounts != string.Empty)
            {
                // One non-digit character rejects the whole value. For example, "4000" passes, but
                // "4000,5000" or "4000.5" fails and pageBreakAcctNumbers stays empty.
                bool prob = glSetUp.pageBreakAfterAccounts.All(c => c >= '0' && c <= '9');
                if (prob)
                    pageBreakAcctNumbers = GetPageBreakAcctNumbers();
            }

            // Runs last, after coas has been filled above.
            verifyChartOfAccounts();
        }

        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("You must define the end of the first fiscal year before proceeding.", "End of first fiscal year empty", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions f = new frmGLSetupInformationAndOptions();
            f.VisualStyle = VeltaTec.visualStyle;
            f.ShowDialog();
        }

        private void SetGroupIdForSubheaders()
        {
            for (int i = 0; i < subHeaders.Count; i++)
            {
                // Overwrites the sub-header's own id with the id of the group that encloses its
                // header account, or with 0 if no group encloses it.
                subHeaders[i].id = GetGroupId(subHeaders[i].headerAccount);
            }
        }

        /// <summary>
        /// Returns the first group in gcoas order whose range strictly contains accountNum. Because
        /// the comparisons are strict, a group never matches its own header. For example, 4100
        /// inside a group spanning 4000 to 4999 returns that group's id, while 4000 itself does not
        /// match that group. With nested ranges, whichever group is listed first wins.
        /// </summary>
        private long GetGroupId(float accountNum)
        {
            long result = 0;
            foreach (GLGroupChartOfAccountsTable item in gcoas)
            {
                if (accountNum > item.headerAccount && accountNum < item.totalAccount)
                {
                    result = item.id;
                    break;
                }
            }

            return result;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Both conditions must hold, and the name comparison is case-sensitive, so "General"
            // with id 1 is kept.
            int removeIndex = departments.FindIndex(x => x.id == 1 && x.departmentName == "GENERAL");
            if (removeIndex != -1)
                departments.RemoveAt(removeIndex);

            return departments;
        }



        #endregion

        #region initGLLog
        private void initGLLog()
        {
            glErrorLog = new GLLog();
        }
        #endregion

        #region verifyChartOfAccounts
        /// <summary>
        /// This function check to see if the account consolidation fields are valid
        /// </summary>
        private void verifyChartOfAccounts()
        {
            string tempString = string.Empty;
            //check for valid account to be consolidated 
            foreach (ChartOfAccountsTable item in coas)
            {
                if (item.accountConsolidateThru != 0)
                {
                    // A consolidate-through value must be above the account number. For example,
                    // account 5100 with a through value of 5199 is kept, while 5000 or 5100 is
                    // reset to 0, which means no consolidation.
                    if (item.accountNumber >= item.accountConsolidateThru)
                    {
                        item.accountConsolidateThru = 0;
                    }
                }
            }
        }
        #endregion

        #region plReportHandler
        /// <summary>
        /// This function handles the income statement and passes each chosen layout to createTheReport
        /// </summary>
        /// <param name="options"></param>
        private void plReportHandler(ReportOptions options)
        {
            string reportLayout = string.Empty;
            string fileName = string.Empty;
            string templateName = string.Empty;
            // single select, compare to, running total, BDD, horizontal
            string[] reportOptions = options.optionsChosen.Split('|');

            // Entries are loaded once before the loop, so every layout in this pass is built from
            // the same loaded data.
            GetAllAccountEntries(options);

            foreach (var item in reportOptions)
            {
                if (item.Equals("IS1"))
                {
                    // includeAccountNumbers chooses between the template with account numbers and
                    // the "b" template without them.
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISSLVAN";
                        templateName = "IncomeStatementSLV1.c1r";
                    }
                    else
                    {
                        reportLayout = "ISSLV";
                        templateName = "IncomeStatementSLV1b.c1r";
                    }
                    // For example, IS1 without account numbers gives reportPath +
                    // "IncomeStatementSLV1b.c1r/IncomeStatementSLV1.c1r". The part after the slash
                    // is the same for both variants of a layout.
                    fileName = reportPath + templateName + "/" + "IncomeStatementSLV1.c1r";
                    // The data set is rebuilt for every layout selected instead of being shared
                    // between layouts.
                    createTheReport(reportLayout, fileName, buildDataForPLReport(options));
                }

                if (item.Equals("IS2"))
                {
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISCTVAN";
                        templateName = "IncomeStatementCTV1.c1r";
                    }
                    else
                    {
                        reportLayout = "ISCTV";
                        templateName = "IncomeStatementCTV1b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementCTV1.c1r";
                    createTheReport(reportLayout, fileName, buildDataForPLReport(options));
                }

                if (item.Equals("IS3"))
                {
                    // This flag is set for IS3, IS4, IS7 and IS8, and this method never clears it.
                    // A layout listed after one of these in the same options string is built with
                    // the flag still true.
                    hidePercentSign = true;
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISS2LAN";
                        templateName = "IncomeStatementSLV2.c1r";
                    }
                    else
                    {
                        reportLayout = "ISS2L";
                        templateName = "IncomeStatementSLV2b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementSLV2.c1r";
                    createTheReport(reportLayout, fileName, buildDataForPLReport(options));
                }

                if (item.Equals("IS4"))
                {
                    hidePercentSign = true;
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISCTV2AN";
                        templateName = "IncomeStatementCTV2.c1r";
                    }
                    else
                    {
                        reportLayout = "ISCTV2";
                        templateName = "IncomeStatementCTV2b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementCTV2.c1r";
                    createTheReport(reportLayout, fileName, buildDataForPLReport(options));
                }

                if (item.Equals("IS5"))
                {
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISSLSPN";
                        templateName = "IncomeStatementSLSupV1.c1r";
                    }
                    else
                    {
                        reportLayout = "ISSLSP";
                        templateName = "IncomeStatementSLSupV1b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementSLSupV1.c1r";
                    // IS5 to IS8 use the supporting-schedule data builder, while IS1 to IS4 use
                    // buildDataForPLReport.
                    createTheReport(reportLayout, fileName, buildDataForPLSupportingScheduleReport(options));
                }

                if (item.Equals("IS6"))
                {
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISCTSPN";
                        templateName = "IncomeStatementCTSV1.c1r";
                    }
                    else
                    {
                        reportLayout = "ISCTSP";
                        templateName = "IncomeStatementCTSV1b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementCTSV1.c1r";
                    createTheReport(reportLayout, fileName, buildDataForPLSupportingScheduleReport(options));
                }



                if (item.Equals("IS7"))
                {
                    hidePercentSign = true;
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISS2SPN";
                        templateName = "IncomeStatementSLSupV2.c1r";
                    }
                    else
                    {
                        reportLayout = "ISS2SP";
                        templateName = "IncomeStatementSLSupV2b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementSLSupV2.c1r";
                    createTheReport(reportLayout, fileName, buildDataForPLSupportingScheduleReport(options));
                }


                if (item.Equals("IS8"))
                {
                    hidePercentSign = true;
                    if (includeAccountNumbers)
                    {
                        reportLayout = "ISCTSP2AN";
                        templateName = "IncomeStatementCTSV2.c1r";
                    }
                    else
                    {
                        reportLayout = "ISCTSP2";
                        templateName = "IncomeStatementCTSV2b.c1r";
                    }
                    fileName = reportPath + templateName + "/" + "IncomeStatementCTSV2.c1r";
                    createTheReport(reportLayout, fileName, buildDataForPLSupportingScheduleReport(options));
                }

                if (item.Equals("CS"))
                {
                    // Reading endDate.Value throws InvalidOperationException if the nullable end
                    // date has no value. The form is only constructed here; this method does not
                    // show it or keep a reference to it.
                    frmReportCoverSheet coverSheet = new frmReportCoverSheet(options.endDate.Value);
                }

                if (item.Equals("DL"))
                {
                    // The same rule applies as for the cover sheet: endDate must have a value when
                    // DL is chosen.
                    frmReportDisclaimerLetter disclaimerLetter = new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }
        #endregion

        #endregion
    }
}
