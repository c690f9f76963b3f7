/*
 * Hosts the General Ledger ribbon window and prepares a company's data before any GL screen opens.
 * The six-argument constructor reads the data root from the gl_table_dbs element of the XML
 * settings file and builds a per-company connection string. It hands the company, paths and style
 * to the static settings of both VeltaTec and the Accounts Payable APGlobalVariables. It then
 * seeds missing GL setup, journal and year-end close rows, offers to build a chart of accounts,
 * fills the status bar and regroups the bank reconciliation folders. After that, ribbon clicks
 * open child forms modelessly; most are guarded by an Application.OpenForms lookup by form name,
 * and several also by a chart-of-accounts check through GLController.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using System.Reflection;
using System.Data.SqlClient;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;
using System.Drawing.Printing;
using System.Runtime.InteropServices;
using System.Xml.Linq;

namespace WindowsApplication_GL
{
    /// <summary>
    /// Ribbon form from the C1 library whose status bar shows the selected company. Most of its
    /// state sits in static members and in VeltaTec, so values the constructor sets, such as
    /// DatabasePath, are shared with any other instance and with any code that reads them.
    /// </summary>
    public class frmGLMain : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Stays null unless initGLLog is called; that is the only method in this class that
        /// assigns it.
        /// </summary>
        GLLog glErrorLog = null;        //global class variable for error log                                                                     
        String myTest = string.Empty;

        /// <summary>
        /// Relative path, so XDocument.Load resolves it against the process's current working
        /// directory, not against the folder of the executable; the settings file must be reachable
        /// from wherever the host process was started.
        /// </summary>
        static readonly string AmeConfigPath = @"AMEConfigSettings.xml";
        static string m_CompanyId;                      
        static string m_CompanyName;
        readonly string DbPassword;
        /// <summary>
        /// Public and static, so the root data folder read from gl_table_dbs is visible to other
        /// code without a reference to this form, and the most recent constructor call decides its
        /// value.
        /// </summary>
        public static string DatabasePath;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Ribbon.C1Ribbon c1Ribbon1;
        private C1.Win.C1Ribbon.RibbonApplicationMenu ribbonApplicationMenu1;
        private C1.Win.C1Ribbon.RibbonConfigToolBar ribbonConfigToolBar1;
        private C1.Win.C1Ribbon.RibbonQat ribbonQat1;
        private C1.Win.C1Ribbon.RibbonTab ribbonTab1;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup1;
        private C1.Win.C1Ribbon.RibbonMenu rmEntries;
        private C1.Win.C1Ribbon.RibbonButton rbCheckWriting;
        private C1.Win.C1Ribbon.RibbonMenu rmChartOfAccounts;
        private C1.Win.C1Ribbon.RibbonMenu rmActivities;
        private C1.Win.C1Ribbon.RibbonMenu rmReports;
        private C1.Win.C1Ribbon.RibbonMenu rmMaintenance;
        private C1.Win.C1Ribbon.RibbonMenu rmSetup;
        private C1.Win.C1Ribbon.RibbonButton rbExit;
        private C1.Win.C1Ribbon.RibbonButton rbGLEntries;
        private C1.Win.C1Ribbon.RibbonButton rbRecurringGLEntries;
        private C1.Win.C1Ribbon.RibbonButton rbFixedAssets;
        private C1.Win.C1Ribbon.RibbonButton rbManageChartOfAccounts;
        private C1.Win.C1Ribbon.RibbonButton rbSetBeginningBalances;
        private C1.Win.C1Ribbon.RibbonMenu rmSetBudgetAmounts;
        private C1.Win.C1Ribbon.RibbonButton rbSetYearlyAccountBudgets;
        private C1.Win.C1Ribbon.RibbonButton rbSetMonthlyAccountBudgets;
        private C1.Win.C1Ribbon.RibbonMenu rmRecurringGLEntries;
        private C1.Win.C1Ribbon.RibbonButton rbPostRecurringGLEntries;
        private C1.Win.C1Ribbon.RibbonMenu rmFixedAssetsAndDepreciation;
        private C1.Win.C1Ribbon.RibbonButton rbPostDepreciationtoGL;
        private C1.Win.C1Ribbon.RibbonButton rbSetPLInventory;
        private C1.Win.C1Ribbon.RibbonMenu rmBankReconcilation;
        private C1.Win.C1Ribbon.RibbonButton rbReconcilation;
        private C1.Win.C1Ribbon.RibbonButton rbResetBankRecFlags;
        private C1.Win.C1Ribbon.RibbonMenu rmIncomeStatement;
        private C1.Win.C1Ribbon.RibbonButton rbIncomeStatementReport;
        private C1.Win.C1Ribbon.RibbonButton rbComparativeIncomeStatementReport;
        private C1.Win.C1Ribbon.RibbonButton rbBudgetComparativeIncomeStatementReport;
        private C1.Win.C1Ribbon.RibbonButton rb12MonthIncomeStatementReport;
        private C1.Win.C1Ribbon.RibbonMenu rmBalanceSheet;
        private C1.Win.C1Ribbon.RibbonButton rbBalanceSheetReport;
        private C1.Win.C1Ribbon.RibbonButton rbComparativeBalanceSheetReport;
        private C1.Win.C1Ribbon.RibbonMenu rmCashFlow;
        private C1.Win.C1Ribbon.RibbonButton rbCashFlowStatementReport;
        private C1.Win.C1Ribbon.RibbonButton rbComparativeCashFlowStatementReport;
        private C1.Win.C1Ribbon.RibbonButton rbGeneralLedgerReport;
        private C1.Win.C1Ribbon.RibbonButton rbCheckRegisterReport;
        private C1.Win.C1Ribbon.RibbonButton rbCashReceiptsReport;
        private C1.Win.C1Ribbon.RibbonButton rbAccountActivityReport;
        private C1.Win.C1Ribbon.RibbonButton rbLedgerJournalReport;
        private C1.Win.C1Ribbon.RibbonButton rbAssetsDepreciationReport;
        private C1.Win.C1Ribbon.RibbonButton rbTrialBalanceReport;
        private C1.Win.C1Ribbon.RibbonMenu rmVendor;
        private C1.Win.C1Ribbon.RibbonButton rbVendorActivityReport;
        private C1.Win.C1Ribbon.RibbonButton rbVendorLedgerReport;
        private C1.Win.C1Ribbon.RibbonButton rbDatabaseMaintenance;
        private C1.Win.C1Ribbon.RibbonButton rbPurgeGLData;
        private C1.Win.C1Ribbon.RibbonButton rbConsolidateCompanies;
        private C1.Win.C1Ribbon.RibbonMenu rmReportOptions;
        private C1.Win.C1Ribbon.RibbonButton rbGeneralOptions;
        private C1.Win.C1Ribbon.RibbonButton rbEditCoverSheet;
        private C1.Win.C1Ribbon.RibbonButton rbEditDisclaimerLetter;
        private C1.Win.C1Ribbon.RibbonButton rbRangeOfAccounts;
        private C1.Win.C1Ribbon.RibbonButton rbJournalNames;
        private C1.Win.C1Ribbon.RibbonButton rbYearEndCloseOut;
        private C1.Win.C1Ribbon.C1StatusBar c1StatusBar1;
        private C1.Win.C1Ribbon.RibbonLabel lblSelected;
        private C1.Win.C1Ribbon.RibbonLabel lblCompanyName;
        private C1.Win.C1Ribbon.RibbonButton rbPrintBlankChecks;
        private C1.Win.C1Ribbon.RibbonButton rbAccounts;
        private C1.Win.C1Ribbon.RibbonButton rbCustomizeReports;
        private C1.Win.C1Ribbon.RibbonButton rbPrintBankRec;

        public frmGLMain()
        {
            // Builds only the ribbon and status bar: no settings file is read, no paths are handed
            // to VeltaTec and no default rows are created, so screens opened from a form built
            // this way rely on whatever paths are already set.
            InitializeComponent();
        }

        /// <summary>
        /// old database handler, moved to importGLModule
        /// </summary>
        public void importGLHandler()
        {
        }

     
        /// <summary>
        /// check if path exists
        /// </summary>
        /// <param name="oldPath"></param>
        /// <returns></returns>
        public bool amePath(String oldPath)
        {
            // File.Exists returns false for a missing file and also for a null or empty path or
            // one the process cannot read, so each of those cases shows the message below and
            // returns false; the check itself never throws.
            if (File.Exists(oldPath))
                return true;
            else
            {
                // The caller decides what happens after a false result; this method only informs
                // the user and closes nothing itself.
                MessageBox.Show("Data Path incorrect. Kindly select the path of the data source. For " +
                    "example, ...\\Source Code\\WindowsApplication_GL\\tracking.FDB. Kindly close GL and restart via AME.", 
                    "Import Accounting Data Path Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                return false;
            }
        }

        /// <summary>
        /// constructor from AME main program
        /// </summary>
        /// <param name="companyId"></param>
        /// <param name="connectionString"></param>
        /// <param name="visualStyle"></param>
        /// <param name="dataPath"></param>
        /// <param name="expirationDate"></param>
        /// <param name="glVersionFromMainProgram"></param>
        public frmGLMain(String companyId, String connectionString, String visualStyle, String dataPath,
            String expirationDate, String glVersionFromMainProgram)
        {
            // Controls must exist before setStatusBar writes lblCompanyName and before
            // base.VisualStyle is set further down, so InitializeComponent runs first.
            InitializeComponent();

            //Check OS Version
            VersionInfo osVer;
            // WinVersion.GetVersion fills osVer through an out parameter; only its Major part is
            // kept, in the static VeltaTec.osVersion where other screens can read it.
            WinVersion.GetVersion(out osVer);
            VeltaTec.osVersion = osVer.Major;

            // Both incoming arguments are replaced here, so whatever the caller passes, the rest
            // of the session uses this expiration value and the Office2013Colorful style.
            expirationDate = "12/31/9999";
            visualStyle = "Office2013Colorful";

            // Only the exact, case-sensitive string GL enables setup; any other value, including
            // null, takes the else branch, which shows a message and closes the form without
            // touching paths or data.
            if (glVersionFromMainProgram == "GL")
            {
                // XDocument.Load throws if the file is missing or is not well-formed XML; nothing
                // here catches that, so the exception leaves the constructor and the form is never
                // created.
                var doc = XDocument.Load(AmeConfigPath);
                XElement xdataSourceName = doc.Root.Element("gl_table_dbs");

                // Element returns null when the root has no direct child named gl_table_dbs; that
                // case is turned into an explicit exception instead of a null reference further
                // down.
                if (xdataSourceName == null)
                {
                    throw new Exception("You have a corrupted Apex Management Enterprise Config Settings File");
                }

                // Assigned before the folder check, so DatabasePath keeps the configured root even
                // when the check below fails and throws.
                DatabasePath = xdataSourceName.Value;

                // Only the root folder is tested here, not the company subfolder or its .sdf file.
                // The root is joined to companyId by plain concatenation, so it must end with a
                // separator: a root ending in a backslash plus company 12 gives
                // <root>\12\MyDatabase.sdf, while a root without one gives
                // <root>12\MyDatabase.sdf.
                if (Directory.Exists(DatabasePath))
                {
                    connectionString = @"Data Source=" + xdataSourceName.Value + companyId + @"\MyDatabase.sdf;Password=YOUR_DB_PASSWORD";
                }
                else
                {
                    throw new Exception("There is no company folder or Database.");
                }

                // VeltaTec receives the already overwritten expiration value and style; its
                // visualStyle, read right after this call, is the style given to AP, to the main
                // form and to each child form opened from the ribbon.
                WindowsApplication_GL.Business_Layer.VeltaTec.setPaths(companyId, connectionString, visualStyle, DatabasePath, expirationDate);
                // The Accounts Payable screens GL opens (chart of accounts, GL setup, departments)
                // read the same company from AP's globals.
                WindowsApplication_AP.Business_Layer.APGlobalVariables.setPaths(companyId, connectionString, string.Empty, DatabasePath, expirationDate);
                // AP gets an empty string as its style argument in setPaths and its style is
                // copied from VeltaTec here instead, so this line has to stay after the
                // VeltaTec.setPaths call.
                WindowsApplication_AP.Business_Layer.APGlobalVariables.visualStyle = VeltaTec.visualStyle;

                // The main form takes the same style the child forms receive, since each ribbon
                // handler copies VeltaTec.visualStyle onto the form it opens.
                base.VisualStyle = VeltaTec.visualStyle;
                
                // initGLSetup has to run before initCOAs: when no chart-of-accounts group exists,
                // initCOAs loads the setup row and writes businessYearEnd on it, which would throw
                // on a null row for a company that has no setup row yet.
                initGLSetup();                                                                      //a new company has no GL setup row, journals or year end close yet
                initJournals();
                initGLYearEndClose();
                initCOAs();                                                                         //check and create if necessary the GLCOAGroup
                // Runs after the defaults are in place; when no business info row is found, the
                // company label is left as it was.
                setStatusBar();

                // Folder housekeeping comes last; a failure to create the BR folder only produces
                // a message and skips the move of old folders.
                BankReconcilationFolderHandler();

            }
            else
            {
                MessageBox.Show("You should not be here! This Module is called from Apex Management Enterprise! Press OK or close this form to exit GL.", "Error in WindowsApplication_GL");
                this.Close();
            }
        }

        /// <summary>
        /// check folder for old bank rec folder, move it to the bank rec folder
        /// </summary>
        private void BankReconcilationFolderHandler()
        {
            // bankRecPath is used as a prefix and concatenated rather than combined, so it must
            // end with a separator: <path>\ becomes <path>\BR\ here and <path>\BankRecTEMP below.
            String sourceDir = VeltaTec.bankRecPath;;      //old location
            String destinationDir = sourceDir + @"BR\";             //new location            

            //if new folder "BR" does not exist, create
            if (!Directory.Exists(destinationDir))
            {
                // If creation throws, for example for lack of write rights, a message is shown and
                // the constructor carries on; the exception is not rethrown.
                try
                {
                    Directory.CreateDirectory(destinationDir);
                }
                catch(Exception exc) 
                {
                    string logerror = exc.ToString();
                    MessageBox.Show("No folder access!! Please run GL As Administrator",
                    "Folder Access", MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            // Checked again instead of using an else, so the move also runs right after a
            // successful creation and is skipped only when the folder still does not exist.
            if (Directory.Exists(destinationDir))
            {
                MoveBankRecOldFolders(sourceDir, destinationDir);
            }
            // Print Bank Statements lists the statement folders kept in BankRecTEMP.
            Directory.CreateDirectory(sourceDir + "BankRecTEMP");
        }

        /// <summary>
        /// get old "u_company name" Bank Reconcilation folders, move them to the new Bank Reconcilation folder
        /// </summary>
        /// <param name="sourceDir"></param>
        /// <param name="destinationDir"></param>
        private void MoveBankRecOldFolders(string sourceDir, string destinationDir)
        {
            // Scans the old bank reconciliation root, the same folder that now contains BR.
            DirectoryInfo dir = new DirectoryInfo(sourceDir);
            // Only top-level folders whose names start with u_ are picked, so BR and BankRecTEMP
            // in the same folder are never moved into BR itself.
            DirectoryInfo[] dirs = dir.GetDirectories("u_*", SearchOption.TopDirectoryOnly);

            foreach (DirectoryInfo dirSubfld in dirs)
            {
                var destinationCompanyDir = Path.Combine(destinationDir, dirSubfld.Name);
                
                // When BR already holds a folder of that name, the copy in BR is kept and the old
                // one is deleted with all its contents; otherwise the whole folder is moved.
                // Directory.Move needs source and target on the same volume, which holds here
                // because BR is a subfolder of the source.
                if (Directory.Exists(destinationCompanyDir))
                {
                    Directory.Delete(sourceDir + dirSubfld.Name, true);               
                }
                else
                    Directory.Move(dirSubfld.FullName, destinationCompanyDir);
            }

        }
        /// <summary>
        /// for all entries where ledger type = 4 delete entries in mainCheckRegisterInformation
        /// except for the current month/year and all future entries. This is a one time only
        /// procedure from version 1.2.1
        /// </summary>
        private void DeleteGLEntriesForAP()
        {
            // Removes the ledger rows with ledgerTypeEntries 4 that populateLedger returns for the
            // span from a fixed early start date to the end of the current month, each together
            // with the check register row it points to.
            GLController glQuery = new GLController();
            DateTime dateFrom = DateTime.Parse("1/1/1900");
            // The end of the range is built as month/lastDay/year 23:59:59 from today: in April
            // the day part is 30, in February of a leap year 29, so the whole current month is
            // included. DateTime.Parse reads the string using the current culture's date order.
            DateTime dateTo = DateTime.Parse(DateTime.Today.Month.ToString() + "/" + DateTime.DaysInMonth(DateTime.Today.Year, DateTime.Today.Month) + "/" + DateTime.Today.Year.ToString() + " 23:59:59");
            List<LedgerTable> ledger = glQuery.populateLedger(dateFrom, dateTo);
            // The list is narrowed in memory to rows whose ledgerTypeEntries is 4; every other row
            // in the range is left alone.
            ledger = ledger.FindAll(i => i.ledgerTypeEntries == 4);
            foreach (LedgerTable l in ledger)
            {
                MainCheckRegisterTable mcr = glQuery.populateMainCheckRegister(l.idMainCheckRegister);
                // A ledger row whose linked register row is not found stays in place; when it is
                // found, the ledger row is deleted first and then the register row.
                if (mcr != null)
                {
                    glQuery.deleteLedger(l.id);
                    glQuery.deleteMainCheckRegister(mcr.id);
                }
            }
        }

        /// <summary>
        /// populate company name and id in status bar
        /// </summary>
        private void setStatusBar()
        {
            GLController glQuery = new GLController();

            // populateMainBusinessInfo may return null, in which case lblCompanyName keeps its
            // current text; otherwise the label shows the business name, its ID and a fixed
            // suffix.
            MainBusinessInfoTable mbusinessInfo = glQuery.populateMainBusinessInfo();
            if (mbusinessInfo != null)
                this.lblCompanyName.Text = mbusinessInfo.businessName + " Business ID: " + mbusinessInfo.businessID + " - Apex Management Entreprise v";
        }

        /// <summary>
        /// make sure the gl year end close table is on record
        /// </summary>
        private void initGLYearEndClose()
        {
            GLController glQuery = new GLController();

            // Inserts a row only when the table has none, so repeated starts never add a second
            // one.
            if (glQuery.glYearEndCloseEmpty())
            {
                GLYearEndCloseTable log = new GLYearEndCloseTable();
                // DaysInMonth(year, 12) is 31 in every year, so the default close date is the last
                // day of December of the current year.
                log.date = new DateTime(DateTime.Today.Year, 12, DateTime.DaysInMonth(DateTime.Today.Year, 12));
                glQuery.saveGLYearEndClose(log);
            }
        }

        /// <summary>
        /// make sure the process until & businessname record is on system, ***not used***
        /// </summary>
        private void initGLSysInfo()
        {
            GLController glQuery = new GLController();

            // Adds a row only when the table is empty, so an existing processedUntil value is
            // never replaced.
            if (glQuery.glSysInfoEmpty())
            {
                GLSysInfoTable log = new GLSysInfoTable();
                String tmonth = DateTime.Today.Month.ToString();
                String tyear = DateTime.Today.Year.ToString();
                // Stored as month/year without zero padding: month 3 gives 3/ followed by the
                // four-digit year, while month 11 gives 11/ and the year.
                log.processedUntil = tmonth + "/" + tyear;

                glQuery.saveGLSysInfo(log);
            }
        }

        /// <summary>
        /// check if there is a coa group, create new if necessary
        /// </summary>
        private void initCOAs()
        {
            GLController gl = new GLController();
            List<GLGroupChartOfAccountsTable> coaGroup = gl.populateGroupChartOfAccounts();

            // Only an empty group list triggers the prompt; a single existing group is enough to
            // skip the whole block.
            if (coaGroup.Count == 0)
            {                
                // Relies on the setup row that initGLSetup created earlier in the constructor when
                // none existed.
                GLSetupTable glSetup = gl.populateGLSetup();
                // businessYearEnd is cleared and saved before the user is asked, so it ends up
                // empty whether or not a chart is copied afterwards.
                glSetup.businessYearEnd = string.Empty;
                gl.updateGLSetup(glSetup);

                DialogResult choice = MessageBox.Show("No Accounts are set in your Chart of Accounts. When you " +
                "select Yes in the next dialog, you have the option to select standard groups (3 different numbering systems). You can also " +
                "copy all accounts from an existing database via the same dialog. If you select No, you have to manually set up a chart of accounts before you can use GL.\n\n" +
                "Select Yes if you would like to copy a chart of accounts, now.", "Group Chart of Accounts", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                // ShowDialog blocks the constructor until the options window closes, so the main
                // window appears only afterwards; choosing No leaves the company without groups,
                // and the prompt comes back on the next start if none have been created by then.
                if (choice == DialogResult.Yes)
                {
                    frmSetupCOAOptions frmSetupCOAOptions = new frmSetupCOAOptions();
                    frmSetupCOAOptions.VisualStyle = VeltaTec.visualStyle;
                    frmSetupCOAOptions.ShowDialog();
                }
            }
        }

        /// <summary>
        /// open the testing import dialog and return the selected company id, not used
        /// </summary>
        public string forTestingImport()
        {
            frmTestingImportGL f = new frmTestingImportGL();
            f.ShowDialog();
            // ShowDialog blocks until the test dialog closes; OK returns its companyId, Cancel
            // also closes this main form and returns an empty string, and any other result just
            // returns an empty string.
            if (f.DialogResult == DialogResult.OK)
            {
                return f.companyId;
            }
            else if (f.DialogResult == DialogResult.Cancel)
            {
                // Closes the main GL window as well, not only the dialog that was cancelled.
                this.Close();
                return string.Empty;
            }
            else
            {
                return string.Empty;
            }
        }

        /// <summary>
        /// dev tool, not used
        /// </summary>
        public string forTestingOnly()
        {
            // Same flow as forTestingImport, returning the dialog's test value on OK and closing
            // this form on Cancel.
            frmTestingOnly f = new frmTestingOnly();
            f.ShowDialog();
            if (f.DialogResult == DialogResult.OK)
            {
                return f.test;
            }
            else if (f.DialogResult == DialogResult.Cancel)
            {
                this.Close();
                return string.Empty;
            }
            else
            {
                return string.Empty;
            }
        }

        /// <summary>
        /// initialize the error log
        /// </summary>
        private void initGLLog()
        {
            // Creates a fresh GLLog on each call, replacing any earlier one held in glErrorLog.
            glErrorLog = new GLLog();
        }

        /// <summary>
        /// initalize GLSetup table data row
        /// </summary>
        private void initGLSetup()
        {
            GLController glQuery = new GLController();
            GLSetupTable glSetup = glQuery.populateGLSetup();

            // A missing setup row is created once with default report captions and header
            // placeholders; an existing row is left exactly as it is, so user edits to these
            // captions survive restarts.
            if (glSetup == null)
            {
                glSetup = new GLSetupTable();
                glSetup.PLSGrossProfit = "Gross Profit";
                glSetup.PLSNetOperIncome = "Net Operating Income";
                glSetup.PLSNetIncomeOrLoss = "Net Income or (Loss)";
                glSetup.BSNetProfitOrLoss = "Net Profit (or Loss) to Date";
                glSetup.reportHeader1 = "Business Name";
                glSetup.reportHeader2 = "Address";
                glSetup.reportHeader3 = "Address 2";
                glSetup.reportHeader4 = "City, State Zip";
                glSetup.businessYearEnd = string.Empty;
                glQuery.saveGLSetup(glSetup);
            }
        }

        /// <summary>
        /// initalize gljournal table data rows
        /// </summary>
        private void initJournals()
        {
            GLController gl = new GLController();
            List<JournalTable> journal = new List<JournalTable>();
            journal = gl.populateJournal();

            // Seeds the four journals only when the table has no journal at all; if some but not
            // all have been removed, nothing is added back.
            if (journal.Count == 0)
            {
                JournalTable j = new JournalTable();
                j.journalID = "CDJ";
                j.journalName = "Cash Disbursement Journal";
                gl.saveJournal(j);
                // A new JournalTable is made before each save, so each journal is a separate
                // object rather than one object saved four times with changed fields.
                j = new JournalTable();
                j.journalID = "CRJ";
                j.journalName = "Cash Receipt Journal";
                gl.saveJournal(j);
                j = new JournalTable();
                j.journalID = "GJ";
                j.journalName = "General Journal";
                gl.saveJournal(j);
                j = new JournalTable();
                j.journalID = "AJ";
                j.journalName = "Adjusting Journal";
                gl.saveJournal(j);
            }
        }

        /// <summary>
        /// check if a form is open, do not open a new form if true
        /// </summary>
        /// <param name="formName"></param>
        /// <returns></returns>
        private Form winformOpen(String formName)
        {
            // Application.OpenForms is searched by each form's Name property, so a guard finds a
            // form only when the string passed matches that Name; the indexer returns null when
            // nothing matches, which callers treat as not open.
            Form fOpen = Application.OpenForms[formName];

            return fOpen;           //null if not open,
        }

        #region ribbon event handlers

        private void rbJournalNames_Click(object sender, EventArgs e)
        {
            // Single-instance guard used by most handlers below: an open instance only triggers a
            // message; otherwise a new form is created, given VeltaTec.visualStyle and shown
            // modelessly with Show, so the ribbon stays usable while it is open.
            if (winformOpen("frmGLJournals") != null)
            {
                MessageBox.Show("Journal Name form is already open. Please close the form " +
                    "and press the button again.", "Journal Names", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLJournals frmJournal = new frmGLJournals();
            frmJournal.VisualStyle = VeltaTec.visualStyle;
            frmJournal.Show();
        }

        private void rbGLEntries_Click(object sender, EventArgs e)
        {
            // Same guard; the string has to match the Name of the form shown below, or a second
            // copy could be opened.
            if (winformOpen("frmGLEntries") != null)
            {
                MessageBox.Show("GL Entries From Other Journals form is already open. Please close the " +
                    "form and press the button again.",
                    "GL Entries From Other Journals", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLEntries frmGLEntries = new frmGLEntries();
            frmGLEntries.VisualStyle = VeltaTec.visualStyle;
            frmGLEntries.Show();
        }

        private void rbRecurringGLEntries_Click(object sender, EventArgs e)
        {
            // Recurring entries are created here and posted through a separate handler further
            // down, each with its own single-instance guard.
            if (winformOpen("frmGLRecurringEntries") != null)
            {
                MessageBox.Show("Create Recurring GL Entries form is already open. Please close the form " +
                    "and press the button again.",
                    "Create Recurring GL Entries", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLRecurringEntries frmGLRecurringEntries = new frmGLRecurringEntries();
            frmGLRecurringEntries.VisualStyle = VeltaTec.visualStyle;
            frmGLRecurringEntries.Show();
        }

        private void rbFixedAssets_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmGLFixedAssetsAndDepreciation") != null)
            {
                MessageBox.Show("Create Fixed Assets And Depreciation form is already open. Please close the " +
                    "form and press the button again.",
                    "Create Fixed Assets And Depreciation", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLFixedAssetsAndDepreciation frmGLFixedAssetsAndDepreciation = new frmGLFixedAssetsAndDepreciation();
            frmGLFixedAssetsAndDepreciation.VisualStyle = VeltaTec.visualStyle;
            frmGLFixedAssetsAndDepreciation.Show();
        }

        private void rbCheckWriting_Click(object sender, EventArgs e)
        {
            // Check writing is a top-level ribbon button rather than a menu entry, but it uses the
            // same guard as the menu items.
            if (winformOpen("frmGLCheckWriting") != null)
            {
                MessageBox.Show("Check Writing form is already open. Please close the " +
                "form and press the button again.", "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLCheckWriting frmGLCheckWriting = new frmGLCheckWriting();
            frmGLCheckWriting.VisualStyle = VeltaTec.visualStyle;
            frmGLCheckWriting.Show();
        }

        private void rbManageChartOfAccounts_Click(object sender, EventArgs e)
        {
            // Guard keyed on frmChartOfAccounts; unlike the budget screens, this form opens even
            // when no chart exists, since it is where accounts are managed.
            if (winformOpen("frmChartOfAccounts") != null)
            {
                MessageBox.Show("Charge of Accounts form is already open. Please close the form " +
                "and press the button again.", "Manage Chart of Accounts", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmChartOfAccounts frmChartOfAccounts = new frmChartOfAccounts();
            frmChartOfAccounts.VisualStyle = VeltaTec.visualStyle;
            frmChartOfAccounts.Show();
        }

        private void rbSetBeginningBalances_Click(object sender, EventArgs e)
        {
            // Beginning balances open without a chart-of-accounts check, only behind the
            // single-instance guard.
            if (winformOpen("frmSetBeginningOfYearBalances") != null)
            {
                MessageBox.Show("Set Beginning Of Year Balance form is already open. Please close the " +
                    "form and press the button again.", 
                    "Set Beginning Of Year Balances", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmSetBeginningOfYearBalances frmSetBeginningOfYearBalances = new frmSetBeginningOfYearBalances();
            frmSetBeginningOfYearBalances.VisualStyle = VeltaTec.visualStyle;
            frmSetBeginningOfYearBalances.Show();
        }

        private void rbSetMonthlyAccountBudgets_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();
            // glRoaEmpty is queried only when no budget form is open; a true result means no chart
            // exists yet, so the budget screen is withheld and the user is pointed to Setup.
            if (winformOpen("frmSetMonthlyBudgets") != null)
            {
                MessageBox.Show("Set Monthly Budgets form is already open. Please close the " +
                    "form and press the button again.", "Set Yearly Account Budgets", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            else if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("Please create your Chart of Accounts in the Setup button before beginning " +
                    "your opening balance.\n\nClick \"Select Account Numbers to Use\" under Setup.", 
                    "Set Yearly Account Budgets", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                frmSetMonthlyBudgets frmSetMonthlyBudgets = new frmSetMonthlyBudgets();
                frmSetMonthlyBudgets.VisualStyle = VeltaTec.visualStyle;
                frmSetMonthlyBudgets.Show();
            }
        }

        private void rbSetYearlyAccountBudgets_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();
            // Same two-step gate as the monthly budgets: first an already open form, then an empty
            // chart of accounts.
            if (winformOpen("frmSetYearlyBudgets") != null)
            {
                MessageBox.Show("Set Yearly Budgets form is already open. Please close the form " +
                    "and press the button again.", "Set Yearly Account Budgets", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            else if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("Please create your Chart of Accounts in the Setup button before beginning " +
                    "your opening balance.\n\n" +
                    "Click \"Select Account Numbers to Use\" under Setup.", 
                    "Set Yearly Account Budgets", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                frmSetYearlyBudgets frmSetYearlyBudgets = new frmSetYearlyBudgets();
                frmSetYearlyBudgets.VisualStyle = VeltaTec.visualStyle;
                frmSetYearlyBudgets.Show();
            }
        }

        private void rbExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void rbPostRecurringGLEntries_Click(object sender, EventArgs e)
        {
            // Posting recurring entries has only the single-instance guard, with no
            // chart-of-accounts check.
            if (winformOpen("frmPostRecurringEntriesToGL") != null)
            {
                MessageBox.Show("Post Recurring GL Entries form is already open. Please close the form " +
                    "and press the button again.", 
                    "Post Recurring GL Entries", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmPostRecurringEntriesToGL frmPostRecurringEntries = new frmPostRecurringEntriesToGL();
            frmPostRecurringEntries.VisualStyle = VeltaTec.visualStyle;
            frmPostRecurringEntries.Show();
        }

        private void rbSetPLInventory_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();

            // Three gates apply here: an open import form, an empty chart of accounts, and then
            // the three account-type records below, which must all be set before inventory data
            // can be imported.
            if (winformOpen("frmSetInventoryNew") != null)
            {
                MessageBox.Show("Import Inventory Adjustments and Cost of Goods Sold did not open. Please close the form " +
                    "and press the Import Inventory Adjustments and Cost of Goods Sold button again.",
                    "Import Inventory Adjustments and Cost of Goods Sold", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            else if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("New Inventory Balance Form was not opened. Please create your Chart of Accounts in the Setup button before beginning " +
                    "your opening balance.\n\n" +
                    "Click \"Select Account Numbers to Use\" under Setup.",
                    "Import Inventory Adjustments and Cost of Goods Sold", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            else
            {
                // Account type codes looked up in the chart of accounts; a null result from
                // populateCOAbyAcctType is treated as that type not being assigned yet.
                const Int32 acctTypeCurrentAssets = 8;
                const Int32 acctTypeAccountsPayable = 9;
                const Int32 acctTypeTradeAccount = 10;
                ChartOfAccountsTable currentAssets = glQuery.populateCOAbyAcctType(acctTypeCurrentAssets);
                ChartOfAccountsTable accountsPayable = glQuery.populateCOAbyAcctType(acctTypeAccountsPayable);
                ChartOfAccountsTable tradeAccount = glQuery.populateCOAbyAcctType(acctTypeTradeAccount);
                // If any one of the three is null, the user is asked to assign types; with all
                // three present the code goes straight on to the import form.
                if (currentAssets == null || accountsPayable == null || tradeAccount == null)
                {
                    DialogResult choice = MessageBox.Show("You need to set your Current Assets, Accounts Payable and Trade Account to their correct account types, first. " +
                        "This is done by reviewing your chart of accounts and then selecting " +
                        "Target Account Type from the list.\n\n" +
                        "Select Yes if you would like to select accounts, now.",
                        "Import Inventory Adjustments and Cost of Goods Sold", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                    if (choice == DialogResult.Yes)
                    {
                        // The three lookups are passed in as they are, including nulls for types
                        // not yet set, and the dialog is modal, so the handler waits for it to
                        // close.
                        frmSetInventoryAccounts frmSetInventoryAccounts = new frmSetInventoryAccounts(currentAssets, accountsPayable, tradeAccount);
                        frmSetInventoryAccounts.VisualStyle = VeltaTec.visualStyle;
                        DialogResult result = frmSetInventoryAccounts.ShowDialog();

                        // Only OK leads on to the import form, after an information message; any
                        // other result or a No answer returns, and the three lookups are not run
                        // again before the import form opens.
                        if (result == DialogResult.OK)
                        {
                            MessageBox.Show("You may now import spreadsheet data for Inventory Adjustments and Cost of Goods Sold journal entries.", 
                                "Import Inventory Adjustments and Cost of Goods Sold", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                        else
                            return;
                    }
                    else
                        return;
                }

                // Reached either with all three accounts already set or after the user confirmed
                // them in the dialog.
                frmSetInventoryNew frmSetInventoryNew = new frmSetInventoryNew();
                frmSetInventoryNew.VisualStyle = VeltaTec.visualStyle;
                frmSetInventoryNew.Show();
            }
        }

        private void rbReconcilation_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();

            // Reconciliation checks for an open form first and for an empty chart second, like the
            // budget handlers.
            if (winformOpen("frmBankReconcilationInfoNew") != null)
            {
                MessageBox.Show("Bank Reconciliation form is already open. Please close the form " +
                "and press the button again.", 
                "Bank Reconciliation", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            else if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("New Bank Reconciliation Form was not opened. Please create your Chart of Accounts in the Setup button before beginning " +
                    "your opening balance.\n\n" +
                    "Click \"Select Account Numbers to Use\" under Setup.", 
                    "Bank Reconciliation", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                frmBankReconcilationInfoNew frmBankReconcilationInfoNew = new frmBankReconcilationInfoNew();
                frmBankReconcilationInfoNew.VisualStyle = VeltaTec.visualStyle;
                frmBankReconcilationInfoNew.Show();                
            }
        }

        private void rbResetBankRecFlags_Click(object sender, EventArgs e)
        {
            // Here the open-form check returns before the GLController is even created; the
            // chart-of-accounts check follows only when no reset form is open.
            if (winformOpen("frmBankReconciliationResetFlagsInfo") != null)
            {
                MessageBox.Show("Bank Reconciliation Reset Flags form is already open. Please close the form " +
                    "and press the button again.", 
                    "Bank Reconciliation Reset Flags", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            GLController glQuery = new GLController();
            
            if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("Bank Reconciliation Reset Flags Form was not opened. Please create your Chart of Accounts " +
                    "in the Setup button before beginning your opening balance.\n\n" +
                    "Click \"Select Account Numbers to Use\" under Setup.", 
                    "Bank Reconciliation Reset Flags", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                frmBankReconciliationResetFlagsInfo frmBankReconciliationResetFlagsInfo = new frmBankReconciliationResetFlagsInfo();
                frmBankReconciliationResetFlagsInfo.VisualStyle = VeltaTec.visualStyle;
                frmBankReconciliationResetFlagsInfo.Show();
            }
        }

        private void rbIncomeStatementReport_Click(object sender, EventArgs e)
        {
            // Report options forms use the same single-instance guard, keyed on the Name of each
            // options form.
            if (winformOpen("frmPLReportOptionsNew") != null)
            {
                MessageBox.Show("Profit and Loss Report Options form is already open. Please close the form " +
                    "and press the button again.",
                    "Profit and Loss Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmPLReportOptionsNew frmPLReportOptions = new frmPLReportOptionsNew();
            frmPLReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmPLReportOptions.Show();
        }

        private void rbComparativeIncomeStatementReport_Click(object sender, EventArgs e)
        {
            // Comparative, budget comparative and 12-month income statements each have their own
            // options form and guard, so they can be open side by side.
            if (winformOpen("frmPLComparativeReportOptionsNew") != null)
            {
                MessageBox.Show("Profit and Loss Comparative Report Options form is already open. Please close the form " +
                    "and press the button again.", 
                    "Profit and Loss Comparative Report Options", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmPLComparativeReportOptionsNew frmPLComparativeReportOptions = new frmPLComparativeReportOptionsNew();
            frmPLComparativeReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmPLComparativeReportOptions.Show();
        }

        private void rb12MonthIncomeStatementReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmPL12MonthReportOptionsNew") != null)
            {
                MessageBox.Show("Profit and Loss 12 Month Report Options form is already open. Please close the " +
                    "form and press the button again.", 
                    "Profit and Loss 12 Month Report Options", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmPL12MonthReportOptionsNew frmPL12MonthReportOptions = new frmPL12MonthReportOptionsNew();
            frmPL12MonthReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmPL12MonthReportOptions.Show();
        }

        private void rbBalanceSheetReport_Click(object sender, EventArgs e)
        {
            // Balance sheet and comparative balance sheet use separate form names, so each one's
            // guard blocks only its own duplicate.
            if (winformOpen("frmBalanceSheetReportOptionsNew") != null)
            {
                MessageBox.Show("Balance Sheet Report Options form is already open. Please close the form " +
                    "and press the button again.",
                    "Balance Sheet Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmBalanceSheetReportOptionsNew frmBalanceSheetReportOptions = new frmBalanceSheetReportOptionsNew();
            frmBalanceSheetReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmBalanceSheetReportOptions.Show();
        }

        private void rbGeneralLedgerReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmGLReportOptionsNew") != null)
            {
                MessageBox.Show("General Ledger Report Options form is already open. Please close the " +
                    "form and press the button again.", 
                    "General Ledger Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLReportOptionsNew frmGLReportOptions = new frmGLReportOptionsNew();
            frmGLReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmGLReportOptions.Show();
        }

        private void rbCheckRegisterReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmCheckRegisterReportOptionsNew") != null)
            {
                MessageBox.Show("Check Register Report Options form is already open. Please close the form " +
                    "and press the button again.",
                    "Check Register Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmCheckRegisterReportOptionsNew frmCheckRegisterReportOptions = new frmCheckRegisterReportOptionsNew();
            frmCheckRegisterReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmCheckRegisterReportOptions.Show();
        }

        private void rbCashReceiptsReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmCashReceiptsReportOptions") != null)
            {
                MessageBox.Show("Cash Receipts Report Options form is already open. Please close the form " +
                    "and press the button again.", 
                    "Cash Receipts Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmCashReceiptsReportOptions frmCashReceiptsReportOptions = new frmCashReceiptsReportOptions();
            frmCashReceiptsReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmCashReceiptsReportOptions.Show();
        }

        private void rbGeneralOptions_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();
            // Unlike the other gated handlers, the empty-chart check comes first, so with no chart
            // the user gets that message even when the options form is already open.
            if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("You do not have a Chart of Account. To get started you need to create " +
                    "your own Chart of Accounts or copy a Chart of Accounts in the Setup button.",
                    "General Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else if (winformOpen("frmGLSetupInformationAndOptions") != null)
            {
                MessageBox.Show("General Options form is already open. Please close the form " +
                    "and press the button again.",
                    "General Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                frmGLSetupInformationAndOptions frmGLSetupInformationAndOptions = new frmGLSetupInformationAndOptions();
                frmGLSetupInformationAndOptions.VisualStyle = VeltaTec.visualStyle;
                frmGLSetupInformationAndOptions.Show();
            }
        }

        private void rbRangeOfAccounts_Click(object sender, EventArgs e)
        {
            // No open-form guard here, so each click opens another instance of
            // frmCreateYourOwnCOA; this is the screen the Select Account Numbers to Use messages
            // elsewhere point to.
            frmCreateYourOwnCOA frmCreateYourOwnCOA = new frmCreateYourOwnCOA();
            frmCreateYourOwnCOA.VisualStyle = VeltaTec.visualStyle;
            frmCreateYourOwnCOA.Show();
        }

        private void rbReservedAccountNumbers_Click(object sender, EventArgs e)
        {
            MessageBox.Show("This feature has not been implemented, yet.", 
                "Reserved Account Numbers", MessageBoxButtons.OK, MessageBoxIcon.Hand);
        }

        private void rbYearEndCloseOut_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();
            // Year end close out uses the usual order: open-form guard first, then the empty-chart
            // check.
            if (winformOpen("frmYearEndCloseOut") != null)
            {
                MessageBox.Show("Year End Close Out form is already open. Please close the form " +
                    "and press the button again.", 
                    "Year End Close Out", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            else if (glQuery.glRoaEmpty())
            {
                MessageBox.Show("Year End Close Out form was not opened. You have no Chart of Accounts. Please " +
                    "create your Chart of Accounts in Setup before beginning your Year End Close Out.",
                    "Year End Close Out", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                frmYearEndCloseOut frmYearEndCloseOut = new frmYearEndCloseOut();
                frmYearEndCloseOut.VisualStyle = VeltaTec.visualStyle;
                frmYearEndCloseOut.Show();
            }
        }

        private void frmGLMain_Load(object sender, EventArgs e)
        {

        }

        private void rbCreateNewCOA_Click(object sender, EventArgs e)
        {
            MessageBox.Show("Function not available in this version. Click OK or close this message to return to the previous screen.", 
                "Customized GL Reports", MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }

        private void rbPostDepreciationtoGL_Click(object sender, EventArgs e)
        {
            // No open-form guard, so repeated clicks open several posting windows.
            frmPostFixedAssetDepreciationToGL frmPostFixedAssetDepreciationToGL = new frmPostFixedAssetDepreciationToGL();
            frmPostFixedAssetDepreciationToGL.VisualStyle = VeltaTec.visualStyle;
            frmPostFixedAssetDepreciationToGL.Show();
        }

        private void rbUnpostDepreciationtoGL_Click(object sender, EventArgs e)
        {
            GLController glQuery = new GLController();

            string keywords = "pric";
            // Looks up vendors with the keyword pric and saves a copy of each: a new
            // MainVendorTable with the same vendorID and vendorName and a fresh empty address row.
            List<MainVendorTable> vendors = glQuery.populateMainVendors(keywords);
            MainAddressInfoTable address = null;
            MainVendorTable vendor = null;

            foreach (MainVendorTable v in vendors)
            {
                vendor = new MainVendorTable();
                vendor.vendorID = v.vendorID;
                vendor.vendorName = v.vendorName;
                address = new MainAddressInfoTable();
                // address.id is read right after saveMainAddressInfo, so the save has to fill in
                // the new row's id for the vendor to link to it.
                glQuery.saveMainAddressInfo(address);
                vendor.idAddressInfo = address.id;
                // Each found vendor yields one save of a new object; the objects in the vendors
                // list are not changed.
                glQuery.saveMainVendors(vendor);
            }
        }

        private void rbUnpostRecurringGLEntries_Click(object sender, EventArgs e)
        {
            MessageBox.Show("This utility is not yet implemented. Press OK or close this message to return to the previous step.", "Unpost recurring GL Entries", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            return;
        }

        private void rbVerifyGLEntries_Click(object sender, EventArgs e)
        {
            // Verify GL Entries uses the single-instance guard only, with no chart-of-accounts
            // check.
            if (winformOpen("frmVerifyGLEntries") != null)
            {
                MessageBox.Show("Verify GL Entries form is already opened. Please close the form and press the button again.",
                    "Verify GL Entries", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmVerifyGLEntries frmVerifyGLEntries = new frmVerifyGLEntries();
            frmVerifyGLEntries.VisualStyle = VeltaTec.visualStyle;
            frmVerifyGLEntries.Show();
        }

        private void rbAssetsDepreciationReport_Click(object sender, EventArgs e)
        {
            // Depreciation report options follow the same guard pattern as the other report
            // screens.
            if (winformOpen("frmDepreciationOfAssetsReportOptions") != null)
            {
                MessageBox.Show("Depreciation Of Assets Report Options form is already open. Please close the " +
                    "form and press the button again.", 
                    "Depreciation Of Assets Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmDepreciationOfAssetsReportOptions frmDepreciationOfAssetsReportOptions = new frmDepreciationOfAssetsReportOptions();
            frmDepreciationOfAssetsReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmDepreciationOfAssetsReportOptions.Show();
        }

        private void rbAccountActivityReport_Click(object sender, EventArgs e)
        {
            // Guard keyed on frmAccountActivityReportOptionsNew, so only one account activity
            // options window can be open at once.
            if (winformOpen("frmAccountActivityReportOptionsNew") != null)
            {
                MessageBox.Show("Account Activity Report Options form is already open. Please close the " +
                    "form and press the button again.", "Account Activity Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmAccountActivityReportOptionsNew frmAccountActivityReportOptions = new frmAccountActivityReportOptionsNew();
            frmAccountActivityReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmAccountActivityReportOptions.Show();
        }

        private void rbBudgetComparativeIncomeStatementReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmBudgetComparativeReportOptionsNew") != null)
            {
                MessageBox.Show("Profit and Loss Budget Comparative Report Options form is already open. Please close the " +
                    "form and press the button again.", "Profit and Loss Budget Comparative Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmBudgetComparativeReportOptionsNew frmBudgetComparativeReportOptions = new frmBudgetComparativeReportOptionsNew();
            frmBudgetComparativeReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmBudgetComparativeReportOptions.Show();
        }

        private void rbCashFlowStatementReport_Click(object sender, EventArgs e)
        {
            // Cash flow statement and its comparative version each have their own guard and can be
            // open together.
            if (winformOpen("frmCashFlowStatementReportOptions") != null)
            {
                MessageBox.Show("Cash Flow Statement Report Options form is already open. Please close the form " +
                    "and press the button again.",
                    "Cash Flow Statement Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmCashFlowStatementReportOptions frmCashFlowStatementReportOptions = new frmCashFlowStatementReportOptions();
            frmCashFlowStatementReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmCashFlowStatementReportOptions.Show();
        }

        private void rbComparativeCashFlowStatementReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmCashFlowStatementComparativeReportOptions") != null)
            {
                MessageBox.Show("Cash Flow Statement Comparative Report Options form is already open. Please close the " +
                    "form and press the button again.",
                    "Cash Flow Statement Comparative Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmCashFlowStatementComparativeReportOptions frmCashFlowStatementComparativeReportOptions = new frmCashFlowStatementComparativeReportOptions();
            frmCashFlowStatementComparativeReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmCashFlowStatementComparativeReportOptions.Show();
        }

        private void rbComparativeBalanceSheetReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmBalanceSheetComparativeReportOptionsNew") != null)
            {
                MessageBox.Show("Balance Sheet Comparative Report Options form is already open. Please close the " +
                "form and press the button again.",
                "Balance Sheet Comparative Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmBalanceSheetComparativeReportOptionsNew frmBalanceSheetComparativeReportOptions = new frmBalanceSheetComparativeReportOptionsNew();
            frmBalanceSheetComparativeReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmBalanceSheetComparativeReportOptions.Show();
        }

        private void rbConsolidateCompanies_Click(object sender, EventArgs e)
        {
            // No open-form guard, so each click opens another consolidation window.
            frmConsolidateBusinesses frmConsolidateBusinesses = new frmConsolidateBusinesses();
            frmConsolidateBusinesses.VisualStyle = VeltaTec.visualStyle;
            frmConsolidateBusinesses.Show();
        }

        private void rbDatabaseMaintenance_Click(object sender, EventArgs e)
        {
            // No open-form guard; database maintenance can be opened more than once.
            frmDatabaseMaintenance frmDatabaseMaintenance = new frmDatabaseMaintenance();
            frmDatabaseMaintenance.VisualStyle = VeltaTec.visualStyle;
            frmDatabaseMaintenance.Show();
        }

        private void rbEditCoverSheet_Click(object sender, EventArgs e)
        {
            // Cover sheet and disclaimer letter editors open without a guard, one new instance per
            // click.
            frmCoverSheet frmCoverSheet = new frmCoverSheet();
            frmCoverSheet.VisualStyle = VeltaTec.visualStyle;
            frmCoverSheet.Show();
        }

        private void rbEditDisclaimerLetter_Click(object sender, EventArgs e)
        {
            frmDisclaimerLetter frmDisclaimerLetter = new frmDisclaimerLetter();
            frmDisclaimerLetter.VisualStyle = VeltaTec.visualStyle;
            frmDisclaimerLetter.Show();
        }

        private void rbLedgerJournalReport_Click(object sender, EventArgs e)
        {
            // Ledger journal report options are guarded by form name like the other reports.
            if (winformOpen("frmLedgerJournalReportOptionsNew") != null)
            {
                MessageBox.Show("Ledger Journal Report Options form is already open. Please close the " +
                    "form and press the button again.", "Ledger Journal Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmLedgerJournalReportOptionsNew frmLedgerJournalReportOptions = new frmLedgerJournalReportOptionsNew();
            frmLedgerJournalReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmLedgerJournalReportOptions.Show();
        }

        private void rbSetPass_Click(object sender, EventArgs e)
        {
            MessageBox.Show("This feature has not been implemented, yet.", "Functions Not Available", 
                MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void rbSetPermissions_Click(object sender, EventArgs e)
        {
            MessageBox.Show("This feature has not been implemented, yet.", "Functions Not Available", 
                MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void rbTrialBalanceReport_Click(object sender, EventArgs e)
        {
            // Trial balance options use the same single-instance guard.
            if (winformOpen("frmTrialBalanceReportOptionsNew") != null)
            {
                MessageBox.Show("Trial Balance Report Options form is already open. Please close the " +
                    "form and press the button again.", 
                    "Trial Balance Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmTrialBalanceReportOptionsNew frmTrialBalanceReportOptions = new frmTrialBalanceReportOptionsNew();
            frmTrialBalanceReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmTrialBalanceReportOptions.Show();
        }

        private void rbVendorActivityReport_Click(object sender, EventArgs e)
        {
            // The two vendor reports each check only for their own open form.
            if (winformOpen("frmVendorActivityReportOptionsNew") != null)
            {
                MessageBox.Show("Vendor Activity Report Options form is already open. Please close the " +
                    "form and press the button again.", "Vendor Activity Report Options", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmVendorActivityReportOptionsNew frmVendorActivityReportOptions = new frmVendorActivityReportOptionsNew();
            frmVendorActivityReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmVendorActivityReportOptions.Show();
        }

        private void rbVendorLedgerReport_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmVendorLedgerReportOptions") != null)
            {
                MessageBox.Show("Vendor Ledger Report Options form is already open. Please close the " +
                    "form and press the button again.", 
                    "Vendor Ledger Report Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmVendorLedgerReportOptions frmVendorLedgerReportOptions = new frmVendorLedgerReportOptions();
            frmVendorLedgerReportOptions.VisualStyle = VeltaTec.visualStyle;
            frmVendorLedgerReportOptions.Show();
        }

        private void rbPurgeGLData_Click(object sender, EventArgs e)
        {
            // Purge GL Data is guarded only against a second open copy; no chart-of-accounts check
            // applies.
            if (winformOpen("frmPurgeGLData") != null)
            {
                MessageBox.Show("Purge GL Data form is already opened. Please close the form and press the button again.", 
                    "Purge GL Data", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmPurgeGLData frmPurgeGLData = new frmPurgeGLData();
            frmPurgeGLData.VisualStyle = VeltaTec.visualStyle;
            frmPurgeGLData.Show();
        }

        private void rbPrintBlankChecks_Click(object sender, EventArgs e)
        {
            // Blank check printing sits under Setup and uses the single-instance guard.
            if (winformOpen("frmGLPrintBlankCheckOptions") != null)
            {
                MessageBox.Show("Print Blank Check Options form is already open. Please close the form " +
                    "and press the button again.",
                    "Print Blank Check Options", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmGLPrintBlankCheckOptions frmGLPrintBlankCheckOptions = new frmGLPrintBlankCheckOptions();
            frmGLPrintBlankCheckOptions.VisualStyle = VeltaTec.visualStyle;
            frmGLPrintBlankCheckOptions.Show();
        }

        private void rbAccounts_Click(object sender, EventArgs e)
        {
            // Account selection sits under Setup and uses the same guard.
            if (winformOpen("frmAccountSelection") != null)
            {
                MessageBox.Show("Account Selection form is already open. Please close the form " +
                "and press the button again.",
                "Account Selection", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmAccountSelection frmAccountSelection = new frmAccountSelection();
            frmAccountSelection.VisualStyle = VeltaTec.visualStyle;
            frmAccountSelection.Show();
        }

        private void rbCustomizeReports_Click(object sender, EventArgs e)
        {
            // The guard string frmCustomizeReportsSelection must match the Name of the selection
            // form shown below.
            if (winformOpen("frmCustomizeReportsSelection") != null)
            {
                MessageBox.Show("Select Customized GL Report form is already open. Please close the form " +
                    "and press the button again.",
                    "Select Customized GL Report", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            frmCustomizeReportsSelection frmCustomizedReportsSelection = new frmCustomizeReportsSelection();
            frmCustomizedReportsSelection.VisualStyle = VeltaTec.visualStyle;
            frmCustomizedReportsSelection.Show();
        }

        private void rbPrintBankRec_Click(object sender, EventArgs e)
        {
            // The print form lists statement folders from BankRecTEMP, which the constructor
            // creates on start.
            if (winformOpen("frmPrintBankRecStatements") != null)
            {
                MessageBox.Show("Print Bank Statement form is already open. Please close the form " +
                "and press the button again.", 
                "Print Bank Statements", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            frmPrintBankRecStatements frmPrintBankRecStatements = new frmPrintBankRecStatements();
            frmPrintBankRecStatements.VisualStyle = VeltaTec.visualStyle;
            frmPrintBankRecStatements.Show();
        }
        #endregion

        /// <summary>
        /// When called through Dispose(), the designer container's components are released first
        /// and then the base ribbon form disposes its controls; on the finalizer path, with
        /// disposing false, only the base call runs.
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
        /// Builds the control tree: one ribbon tab with one group holding Entries, Check Writing,
        /// Chart of Accounts, Activities, Reports, Maintenance, Setup and Exit, the nested menus
        /// under them, and a status bar with a Company caption and the lblCompanyName label that
        /// setStatusBar fills. Each button's Click handler is wired here, and the BeginInit/EndInit
        /// and SuspendLayout/ResumeLayout pairs let the ribbon and status bar lay out once at the
        /// end. The form opens maximized.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLMain));
            this.c1Ribbon1 = new C1.Win.C1Ribbon.C1Ribbon();
            this.ribbonApplicationMenu1 = new C1.Win.C1Ribbon.RibbonApplicationMenu();
            this.ribbonConfigToolBar1 = new C1.Win.C1Ribbon.RibbonConfigToolBar();
            this.ribbonQat1 = new C1.Win.C1Ribbon.RibbonQat();
            this.ribbonTab1 = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonGroup1 = new C1.Win.C1Ribbon.RibbonGroup();
            this.rmEntries = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbGLEntries = new C1.Win.C1Ribbon.RibbonButton();
            this.rbRecurringGLEntries = new C1.Win.C1Ribbon.RibbonButton();
            this.rbFixedAssets = new C1.Win.C1Ribbon.RibbonButton();
            this.rbCheckWriting = new C1.Win.C1Ribbon.RibbonButton();
            this.rmChartOfAccounts = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbManageChartOfAccounts = new C1.Win.C1Ribbon.RibbonButton();
            this.rbSetBeginningBalances = new C1.Win.C1Ribbon.RibbonButton();
            this.rmActivities = new C1.Win.C1Ribbon.RibbonMenu();
            this.rmSetBudgetAmounts = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbSetYearlyAccountBudgets = new C1.Win.C1Ribbon.RibbonButton();
            this.rbSetMonthlyAccountBudgets = new C1.Win.C1Ribbon.RibbonButton();
            this.rmRecurringGLEntries = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbPostRecurringGLEntries = new C1.Win.C1Ribbon.RibbonButton();
            this.rmFixedAssetsAndDepreciation = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbPostDepreciationtoGL = new C1.Win.C1Ribbon.RibbonButton();
            this.rbSetPLInventory = new C1.Win.C1Ribbon.RibbonButton();
            this.rmBankReconcilation = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbReconcilation = new C1.Win.C1Ribbon.RibbonButton();
            this.rbResetBankRecFlags = new C1.Win.C1Ribbon.RibbonButton();
            this.rbPrintBankRec = new C1.Win.C1Ribbon.RibbonButton();
            this.rbYearEndCloseOut = new C1.Win.C1Ribbon.RibbonButton();
            this.rmReports = new C1.Win.C1Ribbon.RibbonMenu();
            this.rmIncomeStatement = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbIncomeStatementReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbComparativeIncomeStatementReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbBudgetComparativeIncomeStatementReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rb12MonthIncomeStatementReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rmBalanceSheet = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbBalanceSheetReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbComparativeBalanceSheetReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rmCashFlow = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbCashFlowStatementReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbComparativeCashFlowStatementReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbGeneralLedgerReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbCheckRegisterReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbCashReceiptsReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbAccountActivityReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbLedgerJournalReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbAssetsDepreciationReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbTrialBalanceReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rmVendor = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbVendorActivityReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbVendorLedgerReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbCustomizeReports = new C1.Win.C1Ribbon.RibbonButton();
            this.rmMaintenance = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbDatabaseMaintenance = new C1.Win.C1Ribbon.RibbonButton();
            this.rbPurgeGLData = new C1.Win.C1Ribbon.RibbonButton();
            this.rbConsolidateCompanies = new C1.Win.C1Ribbon.RibbonButton();
            this.rmSetup = new C1.Win.C1Ribbon.RibbonMenu();
            this.rmReportOptions = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbGeneralOptions = new C1.Win.C1Ribbon.RibbonButton();
            this.rbEditCoverSheet = new C1.Win.C1Ribbon.RibbonButton();
            this.rbEditDisclaimerLetter = new C1.Win.C1Ribbon.RibbonButton();
            this.rbRangeOfAccounts = new C1.Win.C1Ribbon.RibbonButton();
            this.rbJournalNames = new C1.Win.C1Ribbon.RibbonButton();
            this.rbPrintBlankChecks = new C1.Win.C1Ribbon.RibbonButton();
            this.rbAccounts = new C1.Win.C1Ribbon.RibbonButton();
            this.rbExit = new C1.Win.C1Ribbon.RibbonButton();
            this.c1StatusBar1 = new C1.Win.C1Ribbon.C1StatusBar();
            this.lblSelected = new C1.Win.C1Ribbon.RibbonLabel();
            this.lblCompanyName = new C1.Win.C1Ribbon.RibbonLabel();
            ((System.ComponentModel.ISupportInitialize)(this.c1Ribbon1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1StatusBar1)).BeginInit();
            this.SuspendLayout();
            // 
            // c1Ribbon1
            // 
            this.c1Ribbon1.ApplicationMenuHolder = this.ribbonApplicationMenu1;
            this.c1Ribbon1.ConfigToolBarHolder = this.ribbonConfigToolBar1;
            this.c1Ribbon1.Location = new System.Drawing.Point(0, 0);
            this.c1Ribbon1.Name = "c1Ribbon1";
            this.c1Ribbon1.QatHolder = this.ribbonQat1;
            this.c1Ribbon1.Size = new System.Drawing.Size(1046, 152);
            this.c1Ribbon1.Tabs.Add(this.ribbonTab1);
            // 
            // ribbonApplicationMenu1
            // 
            this.ribbonApplicationMenu1.LargeImage = global::WindowsApplication_GL.Properties.Resources.Balance;
            this.ribbonApplicationMenu1.Name = "ribbonApplicationMenu1";
            // 
            // ribbonConfigToolBar1
            // 
            this.ribbonConfigToolBar1.Name = "ribbonConfigToolBar1";
            // 
            // ribbonQat1
            // 
            this.ribbonQat1.Name = "ribbonQat1";
            this.ribbonQat1.Visible = false;
            // 
            // ribbonTab1
            // 
            this.ribbonTab1.Groups.Add(this.ribbonGroup1);
            this.ribbonTab1.Name = "ribbonTab1";
            this.ribbonTab1.Text = "General Ledger";
            // 
            // ribbonGroup1
            // 
            this.ribbonGroup1.Items.Add(this.rmEntries);
            this.ribbonGroup1.Items.Add(this.rbCheckWriting);
            this.ribbonGroup1.Items.Add(this.rmChartOfAccounts);
            this.ribbonGroup1.Items.Add(this.rmActivities);
            this.ribbonGroup1.Items.Add(this.rmReports);
            this.ribbonGroup1.Items.Add(this.rmMaintenance);
            this.ribbonGroup1.Items.Add(this.rmSetup);
            this.ribbonGroup1.Items.Add(this.rbExit);
            this.ribbonGroup1.Name = "ribbonGroup1";
            // 
            // rmEntries
            // 
            this.rmEntries.Items.Add(this.rbGLEntries);
            this.rmEntries.Items.Add(this.rbRecurringGLEntries);
            this.rmEntries.Items.Add(this.rbFixedAssets);
            this.rmEntries.LargeImage = global::WindowsApplication_GL.Properties.Resources.Cabinet;
            this.rmEntries.Name = "rmEntries";
            this.rmEntries.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmEntries.SmallImage")));
            this.rmEntries.Text = "Entries";
            // 
            // rbGLEntries
            // 
            this.rbGLEntries.Name = "rbGLEntries";
            this.rbGLEntries.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbGLEntries.SmallImage")));
            this.rbGLEntries.Text = "GL Entries";
            this.rbGLEntries.Click += new System.EventHandler(this.rbGLEntries_Click);
            // 
            // rbRecurringGLEntries
            // 
            this.rbRecurringGLEntries.Name = "rbRecurringGLEntries";
            this.rbRecurringGLEntries.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbRecurringGLEntries.SmallImage")));
            this.rbRecurringGLEntries.Text = "Recurring GL Entries";
            this.rbRecurringGLEntries.Click += new System.EventHandler(this.rbRecurringGLEntries_Click);
            // 
            // rbFixedAssets
            // 
            this.rbFixedAssets.Name = "rbFixedAssets";
            this.rbFixedAssets.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbFixedAssets.SmallImage")));
            this.rbFixedAssets.Text = "Fixed Assets";
            this.rbFixedAssets.Click += new System.EventHandler(this.rbFixedAssets_Click);
            // 
            // rbCheckWriting
            // 
            this.rbCheckWriting.LargeImage = global::WindowsApplication_GL.Properties.Resources.Check_Book;
            this.rbCheckWriting.Name = "rbCheckWriting";
            this.rbCheckWriting.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbCheckWriting.SmallImage")));
            this.rbCheckWriting.Text = "Check Writing";
            this.rbCheckWriting.Click += new System.EventHandler(this.rbCheckWriting_Click);
            // 
            // rmChartOfAccounts
            // 
            this.rmChartOfAccounts.Items.Add(this.rbManageChartOfAccounts);
            this.rmChartOfAccounts.Items.Add(this.rbSetBeginningBalances);
            this.rmChartOfAccounts.LargeImage = global::WindowsApplication_GL.Properties.Resources.Accounting;
            this.rmChartOfAccounts.Name = "rmChartOfAccounts";
            this.rmChartOfAccounts.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmChartOfAccounts.SmallImage")));
            this.rmChartOfAccounts.Text = "Chart of Accounts";
            // 
            // rbManageChartOfAccounts
            // 
            this.rbManageChartOfAccounts.Name = "rbManageChartOfAccounts";
            this.rbManageChartOfAccounts.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbManageChartOfAccounts.SmallImage")));
            this.rbManageChartOfAccounts.Text = "Manage Chart of Accounts";
            this.rbManageChartOfAccounts.Click += new System.EventHandler(this.rbManageChartOfAccounts_Click);
            // 
            // rbSetBeginningBalances
            // 
            this.rbSetBeginningBalances.Name = "rbSetBeginningBalances";
            this.rbSetBeginningBalances.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbSetBeginningBalances.SmallImage")));
            this.rbSetBeginningBalances.Text = "Set Beginning Balances";
            this.rbSetBeginningBalances.Click += new System.EventHandler(this.rbSetBeginningBalances_Click);
            // 
            // rmActivities
            // 
            this.rmActivities.Items.Add(this.rmSetBudgetAmounts);
            this.rmActivities.Items.Add(this.rmRecurringGLEntries);
            this.rmActivities.Items.Add(this.rmFixedAssetsAndDepreciation);
            this.rmActivities.Items.Add(this.rbSetPLInventory);
            this.rmActivities.Items.Add(this.rmBankReconcilation);
            this.rmActivities.Items.Add(this.rbYearEndCloseOut);
            this.rmActivities.LargeImage = global::WindowsApplication_GL.Properties.Resources.Cash_Registry;
            this.rmActivities.Name = "rmActivities";
            this.rmActivities.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmActivities.SmallImage")));
            this.rmActivities.Text = "Activities";
            // 
            // rmSetBudgetAmounts
            // 
            this.rmSetBudgetAmounts.Items.Add(this.rbSetYearlyAccountBudgets);
            this.rmSetBudgetAmounts.Items.Add(this.rbSetMonthlyAccountBudgets);
            this.rmSetBudgetAmounts.Name = "rmSetBudgetAmounts";
            this.rmSetBudgetAmounts.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmSetBudgetAmounts.SmallImage")));
            this.rmSetBudgetAmounts.Text = "Set Budget Amounts";
            // 
            // rbSetYearlyAccountBudgets
            // 
            this.rbSetYearlyAccountBudgets.Name = "rbSetYearlyAccountBudgets";
            this.rbSetYearlyAccountBudgets.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbSetYearlyAccountBudgets.SmallImage")));
            this.rbSetYearlyAccountBudgets.Text = "Set Yearly Account Budgets";
            this.rbSetYearlyAccountBudgets.Click += new System.EventHandler(this.rbSetYearlyAccountBudgets_Click);
            // 
            // rbSetMonthlyAccountBudgets
            // 
            this.rbSetMonthlyAccountBudgets.Name = "rbSetMonthlyAccountBudgets";
            this.rbSetMonthlyAccountBudgets.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbSetMonthlyAccountBudgets.SmallImage")));
            this.rbSetMonthlyAccountBudgets.Text = "Set Monthly Account Budgets";
            this.rbSetMonthlyAccountBudgets.Click += new System.EventHandler(this.rbSetMonthlyAccountBudgets_Click);
            // 
            // rmRecurringGLEntries
            // 
            this.rmRecurringGLEntries.Items.Add(this.rbPostRecurringGLEntries);
            this.rmRecurringGLEntries.Name = "rmRecurringGLEntries";
            this.rmRecurringGLEntries.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmRecurringGLEntries.SmallImage")));
            this.rmRecurringGLEntries.Text = "Recurring GL Entries";
            // 
            // rbPostRecurringGLEntries
            // 
            this.rbPostRecurringGLEntries.Name = "rbPostRecurringGLEntries";
            this.rbPostRecurringGLEntries.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbPostRecurringGLEntries.SmallImage")));
            this.rbPostRecurringGLEntries.Text = "Post Recurring GL Entries";
            this.rbPostRecurringGLEntries.Click += new System.EventHandler(this.rbPostRecurringGLEntries_Click);
            // 
            // rmFixedAssetsAndDepreciation
            // 
            this.rmFixedAssetsAndDepreciation.Items.Add(this.rbPostDepreciationtoGL);
            this.rmFixedAssetsAndDepreciation.Name = "rmFixedAssetsAndDepreciation";
            this.rmFixedAssetsAndDepreciation.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmFixedAssetsAndDepreciation.SmallImage")));
            this.rmFixedAssetsAndDepreciation.Text = "Fixed Assets and Depreciation";
            // 
            // rbPostDepreciationtoGL
            // 
            this.rbPostDepreciationtoGL.Name = "rbPostDepreciationtoGL";
            this.rbPostDepreciationtoGL.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbPostDepreciationtoGL.SmallImage")));
            this.rbPostDepreciationtoGL.Text = "Post Depreciation to GL";
            this.rbPostDepreciationtoGL.Click += new System.EventHandler(this.rbPostDepreciationtoGL_Click);
            // 
            // rbSetPLInventory
            // 
            this.rbSetPLInventory.Name = "rbSetPLInventory";
            this.rbSetPLInventory.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbSetPLInventory.SmallImage")));
            this.rbSetPLInventory.Text = "Import Inventory Adjustments";
            this.rbSetPLInventory.Click += new System.EventHandler(this.rbSetPLInventory_Click);
            // 
            // rmBankReconcilation
            // 
            this.rmBankReconcilation.Items.Add(this.rbReconcilation);
            this.rmBankReconcilation.Items.Add(this.rbResetBankRecFlags);
            this.rmBankReconcilation.Items.Add(this.rbPrintBankRec);
            this.rmBankReconcilation.Name = "rmBankReconcilation";
            this.rmBankReconcilation.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmBankReconcilation.SmallImage")));
            this.rmBankReconcilation.Text = "Bank Reconciliation";
            // 
            // rbReconcilation
            // 
            this.rbReconcilation.Name = "rbReconcilation";
            this.rbReconcilation.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbReconcilation.SmallImage")));
            this.rbReconcilation.Text = "Reconciliation";
            this.rbReconcilation.Click += new System.EventHandler(this.rbReconcilation_Click);
            // 
            // rbResetBankRecFlags
            // 
            this.rbResetBankRecFlags.Name = "rbResetBankRecFlags";
            this.rbResetBankRecFlags.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbResetBankRecFlags.SmallImage")));
            this.rbResetBankRecFlags.Text = "Reset Flags";
            this.rbResetBankRecFlags.Click += new System.EventHandler(this.rbResetBankRecFlags_Click);
            // 
            // rbPrintBankRec
            // 
            this.rbPrintBankRec.Name = "rbPrintBankRec";
            this.rbPrintBankRec.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbPrintBankRec.SmallImage")));
            this.rbPrintBankRec.Text = "Print Bank Statements";
            this.rbPrintBankRec.Click += new System.EventHandler(this.rbPrintBankRec_Click);
            // 
            // rbYearEndCloseOut
            // 
            this.rbYearEndCloseOut.Name = "rbYearEndCloseOut";
            this.rbYearEndCloseOut.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbYearEndCloseOut.SmallImage")));
            this.rbYearEndCloseOut.Text = "Year End Close Out";
            this.rbYearEndCloseOut.Click += new System.EventHandler(this.rbYearEndCloseOut_Click);
            // 
            // rmReports
            // 
            this.rmReports.Items.Add(this.rmIncomeStatement);
            this.rmReports.Items.Add(this.rmBalanceSheet);
            this.rmReports.Items.Add(this.rmCashFlow);
            this.rmReports.Items.Add(this.rbGeneralLedgerReport);
            this.rmReports.Items.Add(this.rbCheckRegisterReport);
            this.rmReports.Items.Add(this.rbCashReceiptsReport);
            this.rmReports.Items.Add(this.rbAccountActivityReport);
            this.rmReports.Items.Add(this.rbLedgerJournalReport);
            this.rmReports.Items.Add(this.rbAssetsDepreciationReport);
            this.rmReports.Items.Add(this.rbTrialBalanceReport);
            this.rmReports.Items.Add(this.rmVendor);
            this.rmReports.Items.Add(this.rbCustomizeReports);
            this.rmReports.LargeImage = global::WindowsApplication_GL.Properties.Resources.Copy;
            this.rmReports.Name = "rmReports";
            this.rmReports.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmReports.SmallImage")));
            this.rmReports.Text = "Reports";
            // 
            // rmIncomeStatement
            // 
            this.rmIncomeStatement.Items.Add(this.rbIncomeStatementReport);
            this.rmIncomeStatement.Items.Add(this.rbComparativeIncomeStatementReport);
            this.rmIncomeStatement.Items.Add(this.rbBudgetComparativeIncomeStatementReport);
            this.rmIncomeStatement.Items.Add(this.rb12MonthIncomeStatementReport);
            this.rmIncomeStatement.Name = "rmIncomeStatement";
            this.rmIncomeStatement.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmIncomeStatement.SmallImage")));
            this.rmIncomeStatement.Text = "Income Statement";
            // 
            // rbIncomeStatementReport
            // 
            this.rbIncomeStatementReport.Name = "rbIncomeStatementReport";
            this.rbIncomeStatementReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbIncomeStatementReport.SmallImage")));
            this.rbIncomeStatementReport.Text = "Income Statement";
            this.rbIncomeStatementReport.Click += new System.EventHandler(this.rbIncomeStatementReport_Click);
            // 
            // rbComparativeIncomeStatementReport
            // 
            this.rbComparativeIncomeStatementReport.Name = "rbComparativeIncomeStatementReport";
            this.rbComparativeIncomeStatementReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbComparativeIncomeStatementReport.SmallImage")));
            this.rbComparativeIncomeStatementReport.Text = "Comparative Income Statement";
            this.rbComparativeIncomeStatementReport.Click += new System.EventHandler(this.rbComparativeIncomeStatementReport_Click);
            // 
            // rbBudgetComparativeIncomeStatementReport
            // 
            this.rbBudgetComparativeIncomeStatementReport.Name = "rbBudgetComparativeIncomeStatementReport";
            this.rbBudgetComparativeIncomeStatementReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbBudgetComparativeIncomeStatementReport.SmallImage")));
            this.rbBudgetComparativeIncomeStatementReport.Text = "Budget Comparative Income Statement";
            this.rbBudgetComparativeIncomeStatementReport.Click += new System.EventHandler(this.rbBudgetComparativeIncomeStatementReport_Click);
            // 
            // rb12MonthIncomeStatementReport
            // 
            this.rb12MonthIncomeStatementReport.Name = "rb12MonthIncomeStatementReport";
            this.rb12MonthIncomeStatementReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rb12MonthIncomeStatementReport.SmallImage")));
            this.rb12MonthIncomeStatementReport.Text = "12 Month Income Statement";
            this.rb12MonthIncomeStatementReport.Click += new System.EventHandler(this.rb12MonthIncomeStatementReport_Click);
            // 
            // rmBalanceSheet
            // 
            this.rmBalanceSheet.Items.Add(this.rbBalanceSheetReport);
            this.rmBalanceSheet.Items.Add(this.rbComparativeBalanceSheetReport);
            this.rmBalanceSheet.Name = "rmBalanceSheet";
            this.rmBalanceSheet.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmBalanceSheet.SmallImage")));
            this.rmBalanceSheet.Text = "Balance Sheet";
            // 
            // rbBalanceSheetReport
            // 
            this.rbBalanceSheetReport.Name = "rbBalanceSheetReport";
            this.rbBalanceSheetReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbBalanceSheetReport.SmallImage")));
            this.rbBalanceSheetReport.Text = "Balance Sheet";
            this.rbBalanceSheetReport.Click += new System.EventHandler(this.rbBalanceSheetReport_Click);
            // 
            // rbComparativeBalanceSheetReport
            // 
            this.rbComparativeBalanceSheetReport.Name = "rbComparativeBalanceSheetReport";
            this.rbComparativeBalanceSheetReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbComparativeBalanceSheetReport.SmallImage")));
            this.rbComparativeBalanceSheetReport.Text = "Comparative Balance Sheet";
            this.rbComparativeBalanceSheetReport.Click += new System.EventHandler(this.rbComparativeBalanceSheetReport_Click);
            // 
            // rmCashFlow
            // 
            this.rmCashFlow.Items.Add(this.rbCashFlowStatementReport);
            this.rmCashFlow.Items.Add(this.rbComparativeCashFlowStatementReport);
            this.rmCashFlow.Name = "rmCashFlow";
            this.rmCashFlow.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmCashFlow.SmallImage")));
            this.rmCashFlow.Text = "Cash Flow";
            // 
            // rbCashFlowStatementReport
            // 
            this.rbCashFlowStatementReport.Name = "rbCashFlowStatementReport";
            this.rbCashFlowStatementReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbCashFlowStatementReport.SmallImage")));
            this.rbCashFlowStatementReport.Text = "Cash Flow Statement";
            this.rbCashFlowStatementReport.Click += new System.EventHandler(this.rbCashFlowStatementReport_Click);
            // 
            // rbComparativeCashFlowStatementReport
            // 
            this.rbComparativeCashFlowStatementReport.Name = "rbComparativeCashFlowStatementReport";
            this.rbComparativeCashFlowStatementReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbComparativeCashFlowStatementReport.SmallImage")));
            this.rbComparativeCashFlowStatementReport.Text = "Comparative Cash Flow Statement";
            this.rbComparativeCashFlowStatementReport.Click += new System.EventHandler(this.rbComparativeCashFlowStatementReport_Click);
            // 
            // rbGeneralLedgerReport
            // 
            this.rbGeneralLedgerReport.Name = "rbGeneralLedgerReport";
            this.rbGeneralLedgerReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbGeneralLedgerReport.SmallImage")));
            this.rbGeneralLedgerReport.Text = "General Ledger";
            this.rbGeneralLedgerReport.Click += new System.EventHandler(this.rbGeneralLedgerReport_Click);
            // 
            // rbCheckRegisterReport
            // 
            this.rbCheckRegisterReport.Name = "rbCheckRegisterReport";
            this.rbCheckRegisterReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbCheckRegisterReport.SmallImage")));
            this.rbCheckRegisterReport.Text = "Check Register";
            this.rbCheckRegisterReport.Click += new System.EventHandler(this.rbCheckRegisterReport_Click);
            // 
            // rbCashReceiptsReport
            // 
            this.rbCashReceiptsReport.Name = "rbCashReceiptsReport";
            this.rbCashReceiptsReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbCashReceiptsReport.SmallImage")));
            this.rbCashReceiptsReport.Text = "Cash Receipts";
            this.rbCashReceiptsReport.Click += new System.EventHandler(this.rbCashReceiptsReport_Click);
            // 
            // rbAccountActivityReport
            // 
            this.rbAccountActivityReport.Name = "rbAccountActivityReport";
            this.rbAccountActivityReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbAccountActivityReport.SmallImage")));
            this.rbAccountActivityReport.Text = "Account Activity";
            this.rbAccountActivityReport.Click += new System.EventHandler(this.rbAccountActivityReport_Click);
            // 
            // rbLedgerJournalReport
            // 
            this.rbLedgerJournalReport.Name = "rbLedgerJournalReport";
            this.rbLedgerJournalReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbLedgerJournalReport.SmallImage")));
            this.rbLedgerJournalReport.Text = "Ledger Journal";
            this.rbLedgerJournalReport.Click += new System.EventHandler(this.rbLedgerJournalReport_Click);
            // 
            // rbAssetsDepreciationReport
            // 
            this.rbAssetsDepreciationReport.Name = "rbAssetsDepreciationReport";
            this.rbAssetsDepreciationReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbAssetsDepreciationReport.SmallImage")));
            this.rbAssetsDepreciationReport.Text = "Depreciation of Assets";
            this.rbAssetsDepreciationReport.Click += new System.EventHandler(this.rbAssetsDepreciationReport_Click);
            // 
            // rbTrialBalanceReport
            // 
            this.rbTrialBalanceReport.Name = "rbTrialBalanceReport";
            this.rbTrialBalanceReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbTrialBalanceReport.SmallImage")));
            this.rbTrialBalanceReport.Text = "Trial Balance";
            this.rbTrialBalanceReport.Click += new System.EventHandler(this.rbTrialBalanceReport_Click);
            // 
            // rmVendor
            // 
            this.rmVendor.Items.Add(this.rbVendorActivityReport);
            this.rmVendor.Items.Add(this.rbVendorLedgerReport);
            this.rmVendor.Name = "rmVendor";
            this.rmVendor.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmVendor.SmallImage")));
            this.rmVendor.Text = "Vendor";
            // 
            // rbVendorActivityReport
            // 
            this.rbVendorActivityReport.Name = "rbVendorActivityReport";
            this.rbVendorActivityReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbVendorActivityReport.SmallImage")));
            this.rbVendorActivityReport.Text = "Vendor Activity";
            this.rbVendorActivityReport.Click += new System.EventHandler(this.rbVendorActivityReport_Click);
            // 
            // rbVendorLedgerReport
            // 
            this.rbVendorLedgerReport.Name = "rbVendorLedgerReport";
            this.rbVendorLedgerReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbVendorLedgerReport.SmallImage")));
            this.rbVendorLedgerReport.Text = "Vendor Ledger";
            this.rbVendorLedgerReport.Click += new System.EventHandler(this.rbVendorLedgerReport_Click);
            // 
            // rbCustomizeReports
            // 
            this.rbCustomizeReports.Name = "rbCustomizeReports";
            this.rbCustomizeReports.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbCustomizeReports.SmallImage")));
            this.rbCustomizeReports.Text = "Customize Reports";
            this.rbCustomizeReports.Click += new System.EventHandler(this.rbCustomizeReports_Click);
            // 
            // rmMaintenance
            // 
            this.rmMaintenance.Items.Add(this.rbDatabaseMaintenance);
            this.rmMaintenance.Items.Add(this.rbPurgeGLData);
            this.rmMaintenance.Items.Add(this.rbConsolidateCompanies);
            this.rmMaintenance.LargeImage = global::WindowsApplication_GL.Properties.Resources.Shredder;
            this.rmMaintenance.Name = "rmMaintenance";
            this.rmMaintenance.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmMaintenance.SmallImage")));
            this.rmMaintenance.Text = "Maintenance";
            // 
            // rbDatabaseMaintenance
            // 
            this.rbDatabaseMaintenance.Name = "rbDatabaseMaintenance";
            this.rbDatabaseMaintenance.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbDatabaseMaintenance.SmallImage")));
            this.rbDatabaseMaintenance.Text = "Database Maintenance";
            this.rbDatabaseMaintenance.Click += new System.EventHandler(this.rbDatabaseMaintenance_Click);
            // 
            // rbPurgeGLData
            // 
            this.rbPurgeGLData.Name = "rbPurgeGLData";
            this.rbPurgeGLData.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbPurgeGLData.SmallImage")));
            this.rbPurgeGLData.Text = "Purge GL Data";
            this.rbPurgeGLData.Click += new System.EventHandler(this.rbPurgeGLData_Click);
            // 
            // rbConsolidateCompanies
            // 
            this.rbConsolidateCompanies.Name = "rbConsolidateCompanies";
            this.rbConsolidateCompanies.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbConsolidateCompanies.SmallImage")));
            this.rbConsolidateCompanies.Text = "Consolidate Companies";
            this.rbConsolidateCompanies.Click += new System.EventHandler(this.rbConsolidateCompanies_Click);
            // 
            // rmSetup
            // 
            this.rmSetup.Items.Add(this.rmReportOptions);
            this.rmSetup.Items.Add(this.rbRangeOfAccounts);
            this.rmSetup.Items.Add(this.rbJournalNames);
            this.rmSetup.Items.Add(this.rbPrintBlankChecks);
            this.rmSetup.Items.Add(this.rbAccounts);
            this.rmSetup.LargeImage = global::WindowsApplication_GL.Properties.Resources.Contract_Settings;
            this.rmSetup.Name = "rmSetup";
            this.rmSetup.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmSetup.SmallImage")));
            this.rmSetup.Text = "Setup";
            // 
            // rmReportOptions
            // 
            this.rmReportOptions.Items.Add(this.rbGeneralOptions);
            this.rmReportOptions.Items.Add(this.rbEditCoverSheet);
            this.rmReportOptions.Items.Add(this.rbEditDisclaimerLetter);
            this.rmReportOptions.Name = "rmReportOptions";
            this.rmReportOptions.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmReportOptions.SmallImage")));
            this.rmReportOptions.Text = "Report Options";
            // 
            // rbGeneralOptions
            // 
            this.rbGeneralOptions.Name = "rbGeneralOptions";
            this.rbGeneralOptions.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbGeneralOptions.SmallImage")));
            this.rbGeneralOptions.Text = "General Options";
            this.rbGeneralOptions.Click += new System.EventHandler(this.rbGeneralOptions_Click);
            // 
            // rbEditCoverSheet
            // 
            this.rbEditCoverSheet.Name = "rbEditCoverSheet";
            this.rbEditCoverSheet.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbEditCoverSheet.SmallImage")));
            this.rbEditCoverSheet.Text = "Edit Cover Sheet";
            this.rbEditCoverSheet.Click += new System.EventHandler(this.rbEditCoverSheet_Click);
            // 
            // rbEditDisclaimerLetter
            // 
            this.rbEditDisclaimerLetter.Name = "rbEditDisclaimerLetter";
            this.rbEditDisclaimerLetter.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbEditDisclaimerLetter.SmallImage")));
            this.rbEditDisclaimerLetter.Text = "Edit Disclaimer Letter";
            this.rbEditDisclaimerLetter.Click += new System.EventHandler(this.rbEditDisclaimerLetter_Click);
            // 
            // rbRangeOfAccounts
            // 
            this.rbRangeOfAccounts.Name = "rbRangeOfAccounts";
            this.rbRangeOfAccounts.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbRangeOfAccounts.SmallImage")));
            this.rbRangeOfAccounts.Text = "Select Account Numbers to Use";
            this.rbRangeOfAccounts.Click += new System.EventHandler(this.rbRangeOfAccounts_Click);
            // 
            // rbJournalNames
            // 
            this.rbJournalNames.Name = "rbJournalNames";
            this.rbJournalNames.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbJournalNames.SmallImage")));
            this.rbJournalNames.Text = "Journal Names";
            this.rbJournalNames.Click += new System.EventHandler(this.rbJournalNames_Click);
            // 
            // rbPrintBlankChecks
            // 
            this.rbPrintBlankChecks.Name = "rbPrintBlankChecks";
            this.rbPrintBlankChecks.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbPrintBlankChecks.SmallImage")));
            this.rbPrintBlankChecks.Text = "Print Blank Checks";
            this.rbPrintBlankChecks.Click += new System.EventHandler(this.rbPrintBlankChecks_Click);
            // 
            // rbAccounts
            // 
            this.rbAccounts.Name = "rbAccounts";
            this.rbAccounts.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbAccounts.SmallImage")));
            this.rbAccounts.Text = "Accounts";
            this.rbAccounts.Click += new System.EventHandler(this.rbAccounts_Click);
            // 
            // rbExit
            // 
            this.rbExit.LargeImage = global::WindowsApplication_GL.Properties.Resources.Red_X;
            this.rbExit.Name = "rbExit";
            this.rbExit.SmallImage = ((System.Drawing.Image)(resources.GetObject("rbExit.SmallImage")));
            this.rbExit.Text = "Exit";
            this.rbExit.Click += new System.EventHandler(this.rbExit_Click);
            // 
            // c1StatusBar1
            // 
            this.c1StatusBar1.LeftPaneItems.Add(this.lblSelected);
            this.c1StatusBar1.LeftPaneItems.Add(this.lblCompanyName);
            this.c1StatusBar1.Location = new System.Drawing.Point(0, 533);
            this.c1StatusBar1.Name = "c1StatusBar1";
            this.c1StatusBar1.Size = new System.Drawing.Size(1046, 23);
            // 
            // lblSelected
            // 
            this.lblSelected.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelected.Name = "lblSelected";
            this.lblSelected.Text = "Company:";
            // 
            // lblCompanyName
            // 
            this.lblCompanyName.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompanyName.Name = "lblCompanyName";
            // 
            // frmGLMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CaptionFont = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.ClientSize = new System.Drawing.Size(1046, 556);
            this.Controls.Add(this.c1StatusBar1);
            this.Controls.Add(this.c1Ribbon1);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.Name = "frmGLMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "General Ledger";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Load += new System.EventHandler(this.frmGLMain_Load);
            ((System.ComponentModel.ISupportInitialize)(this.c1Ribbon1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1StatusBar1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }

}
