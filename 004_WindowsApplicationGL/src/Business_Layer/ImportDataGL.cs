/*
 * Converts an older general-ledger data set, held in two password-protected Jet database files
 * (one for ledger data, one for business data), into the tables of the new General Ledger through
 * a GLController. The three-argument constructor drives the conversion. preImportGL reads the old
 * range-of-accounts row and chart of accounts, builds twelve header/total account groups, lets the
 * user confirm them in a dialog, and saves groups and accounts. Only if that succeeds does
 * importGL run the per-table readers and handlers in a fixed order. Those handlers share lookup
 * dictionaries built by initData that map old account numbers, department codes and vendor IDs to
 * new row ids, with 0 meaning no match; rows that fail a lookup are dropped and described in the
 * errors list, which is logged at the end.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data.OleDb;
using System.Globalization;
using System.IO;

namespace WindowsApplication_GL.Business_Layer
{
    public class ImportDataGL
    {
        /// <summary>
        /// Passed as the password argument of connectToMSDatabase for both old database files.
        /// </summary>
        string flipFlop = "Whoop";

        /// <summary>
        /// Neither connection is opened when it is created; each reader opens its connection before
        /// running its command and closes it after reading.
        /// </summary>
        OleDbConnection msConnectGL;        // gl40.dat
        OleDbConnection msConnectBusiness;  // bus40.dat

        /// <summary>
        /// Notices collected by the readers and handlers; importGL writes them to the log only when
        /// VeltaTec.errorLogImportPathExists is true, and otherwise they are not written anywhere.
        /// </summary>
        List<string> errors;
        LogFile log;
        string year;
        /// <summary>
        /// Cutoff parsed with the exact pattern MM/dd/yyyy by readLedger and readRecurringEntries;
        /// ledger and recurring rows dated before it are not read. Changing this string to another
        /// layout makes ParseExact throw a FormatException.
        /// </summary>
        string strStartDate = "01/01/2004"; // or adjust beginning of year here

        #region "GLC Old Lists"
        GLController glc;

        /// <summary>
        /// oldRangeOfAccounts holds the starting account number of each group as read from
        /// RangeofAccounts. oldChartOfAccounts holds the old accounts sorted by number.
        /// oldRoaNormalizing holds the twelve header/total groups built from both, in group order 1
        /// to 12.
        /// </summary>
        RangeOfAccountsOld oldRangeOfAccounts;
        List<ChartOfAccountsOld> oldChartOfAccounts;
        List<RoaOldTable> oldRoaNormalizing;
        #endregion

        // group of account being converted
        List<GLGroupChartOfAccountsTable> gcoaEntries;
        /// <summary>
        /// Loaded from the new database by initData, except journals, which stays null until
        /// ledgerImportHandler loads it. getIdJournal can therefore only be used from that point
        /// on, and recurringEntriesHandler runs afterwards.
        /// </summary>
        List<ChartOfAccountsTable> coas;
        List<MainDepartmentsTable> depts;
        List<MainVendorTable> vendors;
        List<JournalTable> journals;
        List<MainCheckingAccountsTable> mainCheckingAccounts;

        /// <summary>
        /// Ascending list of every account number known so far. It starts as the old chart of
        /// accounts; setGroup then adds each header and total number it creates and re-sorts, so
        /// later groups can place new numbers between existing ones.
        /// </summary>
        List<float> acctNumbersTracker = new List<float>();
        
        /// <summary>
        /// Keyed by the float account number, so a lookup must use exactly the same float value.
        /// getIdCoa returns 0 when the key is absent.
        /// </summary>
        Dictionary<float, long> coaDict = new Dictionary<float, long>();
        /// <summary>
        /// Department codes are keys exactly as stored; vendor keys are uppercased when built and
        /// uppercased again by callers before lookup.
        /// </summary>
        Dictionary<string, long> deptDict = new Dictionary<string, long>();
        Dictionary<string, long> vendorDict = new Dictionary<string,long>();

        /// <summary>
        /// Set by readGLSetup from BusinessMonthEnd and read by sysInfoHandler, so
        /// setupImportHandler must run first. sysInfoHandler falls back to "12" when it is still
        /// empty. Its int.Parse and the DateTime constructor require a month number from 1 to 12.
        /// </summary>
        string monthBusinessYearEnd = "";

        #region "All QB Conversion"

        // the directory arg is the parent directory for account id
        public ImportDataGL(string companyId, string newDBConnectionString, string oldAmePath)
        {
            // Resets every field to an empty state, then runs the whole conversion inside the
            // constructor. preImportGL builds and saves the account groups and the chart of
            // accounts; importGL moves the remaining tables only when preImportGL returned true.
            // Constructing the object is therefore the import, and nothing needs to be called
            // afterwards.
            msConnectGL = null;
            msConnectBusiness = null;

            errors = new List<string>();
            log = null;
            year = string.Empty;

            glc = null;

            oldRangeOfAccounts = null;
            oldChartOfAccounts = null;
            oldRoaNormalizing = null;

            gcoaEntries = null;
            coas = null;
            depts = null;
            vendors = null;
            journals = null;
            mainCheckingAccounts = null;

            if (preImportGL(companyId, newDBConnectionString, oldAmePath))
                importGL();
        }

        /// <summary>
        /// Sets the same empty state as the other constructor but starts no conversion; programPath
        /// and dataPath are not stored.
        /// </summary>
        public ImportDataGL(string companyId, string programPath, string dataPath, string newDBConnectionString, string oldAmePath)
        {
            msConnectGL = null;
            msConnectBusiness = null;

            errors = new List<string>();
            log = null;
            year = string.Empty;


            glc = null;

            oldRangeOfAccounts = null;
            oldChartOfAccounts = null;
            oldRoaNormalizing = null;

            gcoaEntries = null;
            coas = null;
            depts = null;
            vendors = null;
            journals = null;
            mainCheckingAccounts = null;
        }

        /// <summary>
        /// Preparation phase. It creates, without opening, the connections to GL40.dat and
        /// Bus40.dat under oldAmePath\companyId, points VeltaTec at the new database, and creates
        /// the controller and log. preImportGLHandler must succeed first. The groups must then be
        /// built before createCOAentries, because getGroupId looks each account up in gcoaEntries.
        /// Returns true only when the user confirms the dialog and the saves have been issued;
        /// false returns to the caller without importing anything.
        /// </summary>
        bool preImportGL(string companyId, string newDBConnectionString, string oldAmePath)
        {
            msConnectGL = connectToMSDatabase(companyId, oldAmePath, "GL40.dat", flipFlop);
            msConnectBusiness = connectToMSDatabase(companyId, oldAmePath, "Bus40.dat", flipFlop);


            VeltaTec.setPaths(companyId, newDBConnectionString, "", "", "");

            // create a GLC object that uses the new AME version 8.0 connectString
            glc = new GLController();    

            log = new LogFile(); 

            if (!preImportGLHandler())
            {
                // message taken care of in proc already
                // return to the QB import dialogs
                return false;
            }
            else     // have a "good" old chart of accounts file 
            {
                //// create group of account for the new GL
                gcoaEntries = createGCOAentries();

                //// create chart of account using the information collected in the prior steps.
                List<ChartOfAccountsTable> glCoa = createCOAentries();

                //// displays the group of account so the client can match them accordingly with the old chart of accounts
                WindowsApplication_GL.Presentation_Layer.frmPreImportGL f = new WindowsApplication_GL.Presentation_Layer.frmPreImportGL(gcoaEntries, glCoa);
                // The form receives the same gcoaEntries and glCoa list objects, so any changes it
                // makes to those objects are what the saves below write.
                f.VisualStyle = VeltaTec.visualStyle;
                f.ShowDialog();
                // On OK the group table key is reset before the groups are saved. The accounts are
                // then saved only when at least one detail account exists.
                if (f.DialogResult == System.Windows.Forms.DialogResult.OK)
                {
                    //// resets the PK for the table.
                    glc.resetPKtoGLGroupChartOfAccounts();

                    ////save the group of account
                    glc.saveGLGroupChartOfAccounts(gcoaEntries);

                    ////save the chart of account if it is not empty
                    if (glCoa.Count() > 0)
                        glc.saveGLChartOfAccounts(glCoa);

                    return true;
                }
                else
                {   // user clicked Cancel, go back to QB dialog
                    return false;
                }
            }
        }

        /// <summary>
        /// Runs the import steps in an order the shared state depends on. initData fills the
        /// dictionaries every later step uses, and setupImportHandler sets monthBusinessYearEnd for
        /// sysInfoHandler. journalImportHandler saves the journals that ledgerImportHandler loads
        /// back into journals, which recurringEntriesHandler then needs for getIdJournal.
        /// updateMainCheckingAccountsHandler sets idChartOfAccounts on the in-memory checking
        /// accounts that ledgerImportHandler reads through getIdMainCheckingAccounts. Reordering
        /// these calls changes which rows are matched or dropped.
        /// </summary>
        private void importGL()
        {
            initData();
            fixedAssetsImportHandler();
            setupImportHandler();
            journalImportHandler();
            budgetImportHandler();
            masterImportHandler();
            updateVendorsHandler();
            updateMainCheckingAccountsHandler();
            ledgerImportHandler();
            recurringEntriesHandler();
            sysInfoHandler();

            // Notices are written and shown only when the log path exists; otherwise they stay in
            // memory and are lost when the import ends.
            if (errors.Count > 0)
            {
                if (VeltaTec.errorLogImportPathExists)
                {
                    log.entry(errors);
                    string message = "Some of the records couldn't be imported. Please ";
                    message = message + "review the log that is located in ";
                    MessageBox.Show(message + log.errorLogPath());
                }
            }
        }

        #endregion 


        #region "originalOperations"

        /// <summary>
        /// Loads the new accounts, departments, vendors and checking accounts, then builds the
        /// three dictionaries from them. Dictionary.Add throws on a repeated key, so account
        /// numbers, department codes and uppercased vendor IDs must each be unique in the new
        /// tables.
        /// </summary>
        private void initData()
        {
            coas = glc.populateChartOfAccounts();
            depts = glc.populateMainDepartments();
            vendors = glc.populateMainVendors();
            mainCheckingAccounts = glc.populateMainCheckingAccounts();

            setCoaDictionary();
            setDeptDictionary();
            setVendorDictionary();
        }


        /// <summary>
        /// Reads the old Master rows (account, starting year, department, opening balance) and
        /// saves them only when at least one row passed the account and department lookups.
        /// </summary>
        private void masterImportHandler()
        {
            List<GLMasterTable> glMaster = readMaster();

            if (glMaster.Count > 0)
                glc.saveGLMaster(glMaster);
        }

        /// <summary>
        /// Derives the closed-period date for the year-end close from SYSINFO.PeriodDate, read as
        /// month/two-digit year. Example: "03/07" gives month 3 and year 2007. With business year
        /// end 12 the close date is 31 March 2007; with business year end 6 it is 30 June 2008, the
        /// last day of that month in the following year.
        /// </summary>
        private void sysInfoHandler()
        {
            string sysInfoDate = readSysInfo();

            string[] sysData;
            int month = 0;
            int year = 0;
            // An empty PeriodDate, which is also what readSysInfo returns after a database error,
            // falls back to today's month and year.
            if (sysInfoDate == string.Empty)
            {
                DateTime dt = DateTime.Now;
                month = dt.Month;
                year = dt.Year;
            }
            else
            {
                sysData = sysInfoDate.Split('/');
                month = int.Parse(sysData[0]);
                year = int.Parse(sysData[1]) + 2000;
            }

            if (year == 2005)
                year = DateTime.Today.Year;

            GLYearEndCloseTable glYearEndCloseEntry = new GLYearEndCloseTable();
            
            // When readGLSetup provided no year-end month, month 12 is assumed and notices are
            // added so the user checks the closing date.
            if (monthBusinessYearEnd == string.Empty)
            {   monthBusinessYearEnd = "12";
                errors.Add("Could not find business year end for setting the closed period in the General Ledger Module.");
                errors.Add("The closing date was set based on the current date on the database. ");
                errors.Add("Please verify the closing date in the General Ledger module.\n");
            }

            // A value of 12 keeps the period's own month. Any other value moves the close to the
            // last day of that month in the next year, and the period month is then not used.
            int businessYearEnd = int.Parse(monthBusinessYearEnd);
            if (businessYearEnd == 12)
                glYearEndCloseEntry.date = new DateTime(year, month, DateTime.DaysInMonth(year, month));
            else
                glYearEndCloseEntry.date = new DateTime(year + 1, businessYearEnd, DateTime.DaysInMonth(year + 1, businessYearEnd));

            glc.saveGLYearEndClose(glYearEndCloseEntry);
        }


        #endregion
            
        #region "Complementary in QB Conversion"

        /// <summary>
        /// old file: GL40.dat, new file: gl40.dat
        /// </summary>
        private void fixedAssetsImportHandler()
        {   List<GLAssetsTable> glAssets;
                        
            // The list is passed to the save as returned, even when empty. readFixedAssets has
            // already left out any asset with a failed lookup or a bad date.
            glAssets = readFixedAssets();
            glc.saveGLAssets(glAssets);
        }

        /// <summary>
        /// Replaces the journal table when the old file has any journals. If the new table is not
        /// empty, all existing journal rows are deleted and its key reset before saving.
        /// ledgerImportHandler later loads journal ids from this save. When the old file has no
        /// journals, the existing ones are kept.
        /// </summary>
        private void journalImportHandler()
        {
            List<JournalTable> glJournals ;
            glJournals = readGLJournal();    // from gl40.dat, unblanketing

            if (glJournals.Count > 0)
            {
                //// validate if exists records in the GL journal
                if (!glc.glJournalEmpty())
                {
                    //// delete all records in accts table except the new ones that will be added
                    glc.deleteJournalEntries();
                    glc.resetPKGLJournal(VeltaTec.dbConnectionString);
                }

                ////save journal
                glc.saveJournal(glJournals);
            }
        }

        /// <summary>
        /// New fields: AllowAmountEntry and CursorPosition
        /// </summary>
        private void setupImportHandler()
        {
            // readGLSetup returns null on a database error, and the existing setup row is then
            // left untouched. Otherwise the single setup row is replaced.
            GLSetupTable glSetupEntry = readGLSetup();
            if (glSetupEntry == null)
                return;

            if (!glc.glSetupEmpty())
                glc.deleteGLSetupEntry();

            glc.saveGLSetup(glSetupEntry);
        }

        /// <summary>
        /// Exceptions: No vendor 
        /// Extra fields: CreateDate
        /// </summary>
        private void budgetImportHandler()
        {   List<BudgetTable> budgetTableList = new List<BudgetTable>();
            
            // readBudget returns one row per nonzero month for each old budget line; nothing is
            // saved when it returns none.
            budgetTableList = readBudget();
            if (budgetTableList.Count > 0)
            {   
                glc.saveBudget(budgetTableList);
            }
        }

        /// <summary>
        /// Exceptions: In the old QB, this table contains the checking account info.
        /// Fields with default values: CorporateCard, CardNumber, ExpirationDate, IdGLAccount, CreateDate, ModifyDate, UserCreateId, UserModifyId
        /// </summary>
        private void updateMainCheckingAccountsHandler()
        {   
            // Links each old checking account that has a numeric GL account to the new checking
            // account imported from it, matched on oldAccountID; the old ID is uppercased when
            // read. The in-memory object gets the lookup result even when it is 0, but the
            // database is updated only for a nonzero id. getIdMainCheckingAccounts later treats 0
            // as "no GL account", and ledger checks on that account are dropped.
            List<CheckingAccountsOld> caEntries = readMainCheckingAccounts();

            foreach (CheckingAccountsOld oldcaEntry in caEntries)
            {   MainCheckingAccountsTable mainTemp = mainCheckingAccounts.Find(i => i.oldAccountID == oldcaEntry.AccountID);
                if (mainTemp != null)
                {
                    float glAcctNum;
                    if (oldcaEntry.GLAccountID != string.Empty && float.TryParse(oldcaEntry.GLAccountID, out glAcctNum))
                    {   
                        mainTemp.idChartOfAccounts = getIdCoa(glAcctNum);
                        if (mainTemp.idChartOfAccounts != 0)
                            glc.updateMainCheckingAccounts(mainTemp.id, mainTemp.idChartOfAccounts);
                    }
                }
            }
        }

        /// <summary>
        /// Returns true only when every character is an ASCII digit 0 to 9. An empty string returns
        /// true, so callers check for empty first. Example: "1200" is true; "12.5" and "12A" are
        /// false.
        /// </summary>
        private bool IsDigitsOnly(string str)
        {
            foreach (char c in str)
            {
                if (c < '0' || c > '9')
                    return false;
            }

            return true;
        }

        /// <summary>
        /// Exceptions: Entries that doesn't fall into 1100 - 2110
        /// Fields with default values: TaxIdNo, FaxNumber, InternetWebAddress, “Mail”, “MiscInfo”, CreateDate, ModifyDate, UserCreateId, UserModifyId
        /// </summary>
        private void updateVendorsHandler()
        {   MainVendorTable tempVendor = null; 
            // Links vendor detail rows to accounts. Each old vendor row with a GL account is
            // matched to the new vendor by vendorID, then to the first of that vendor's detail
            // rows with the same credit flag, and that row gets the new account id. Old accounts
            // that were not all digits arrive with an empty accountID and are skipped. All detail
            // rows are written back in one call, changed or not.
            List<VendorDetailsOld> vendorDetails = readVendorsDetails();
            List<MainVendorDetailsTable> mvdTable = glc.populateMainVendorDetails();

            foreach (VendorDetailsOld oldVendorDetail in vendorDetails)
            {
                // Find compares IDs exactly, including case, unlike getIdVendor, which uses
                // uppercased keys.
                tempVendor = vendors.Find(i => i.vendorID == oldVendorDetail.vendorID);
                if (tempVendor != null)
                {
                    int index = mvdTable.FindIndex(i => i.vendorID == tempVendor.id &&
                        i.credit == oldVendorDetail.credit);
                    if (index != -1 && oldVendorDetail.accountID != string.Empty)
                    {
                        // accountID holds only digits here (see readVendorsDetails), so
                        // float.Parse receives a plain number. An unknown account stores
                        // getIdCoa's 0.
                        mvdTable[index].chartOfAccountsId =
                            getIdCoa(float.Parse(oldVendorDetail.accountID));
                    }
                }
            }

            if (mvdTable.Count > 0)
                glc.updateMainVendorDetails(mvdTable);
        }
        
        /// <summary>
        /// Same Tables
        /// Exceptions: 
        /// Extra fields: id, MonthlyFrequency, FrecuencyDates, InvoiceNumber, InvoiceDate
        /// </summary>
        private void recurringEntriesHandler()
        {
            // Rebuilds recurring entries. Each old RecurLd row becomes an entry, and the RecurTr
            // rows with the same PostID become its details. An entry is dropped whole when any of
            // its details fails a lookup. Ids are counted from 1 and advance only for kept
            // entries, so they stay consecutive. Example: entries A, B, C where B has an unknown
            // department give A id 1 and C id 2.
            List<RecurringEntriesOld> recurringEntries = readRecurringEntries();
            List<RecurringEntriesDetailsOld> recurringDetailsEntries = readRecurringDetailEntries();

            List<GLRecurringEntriesTable> glRecurringEntries = new List<GLRecurringEntriesTable>();
            GLRecurringEntriesTable glTempEntry = null;

            List<GLRecurringEntriesDetailsTable> glDetails = new List<GLRecurringEntriesDetailsTable>();
            List<GLRecurringEntriesDetailsTable> glTempDetails = null;

            long idIterator = 1;
            bool errorFound = false;

            foreach (RecurringEntriesOld oldRecurEntry in recurringEntries)
            {   errorFound = false;
                glTempDetails = null;
                glTempEntry = setRecurringEntry(oldRecurEntry);
                // Set before the details are built, because setRecurringDetailEntries copies it
                // into every detail's idRecurringEntries.
                glTempEntry.id = idIterator;

                List<RecurringEntriesDetailsOld> recurDetailsTemp =
                    recurringDetailsEntries.FindAll(i => i.postID == oldRecurEntry.postID);

                // An entry with no detail rows is still kept, with glTempDetails left null.
                if (recurDetailsTemp.Count > 0)
                {
                    glTempDetails = setRecurringDetailEntries(recurDetailsTemp, glTempEntry);
                    if (glTempDetails.Count == 0)  // the function detected at least 1 error, so it is better to dismiss this whole entry
                        errorFound = true; 
                }

                if (!errorFound)
                {
                    glRecurringEntries.Add(glTempEntry);
                    if (glTempDetails != null)
                        glDetails.AddRange(glTempDetails);
                    idIterator++;
                }
            }

            // The key reset comes before both saves, and entries are saved before the details that
            // refer to them by id.
            glc.resetPKRecurringEntries();
            glc.saveGLRecurringEntries(glRecurringEntries);
            glc.saveGLRecurringEntriesDetails(glDetails);
        }

        /// <summary>
        /// Same Tables
        /// Exceptions: Entries marked as “VOID”
        /// Extra fields: none
        /// </summary>
        private void ledgerImportHandler()
        {   journals = glc.populateJournal();
            // journals was just loaded from the new database after journalImportHandler saved the
            // old journals, so getIdJournal resolves against them here and later in
            // setRecurringEntry. Ledger rows are only non-void rows dated from strStartDate;
            // details and check info are read in full and matched by PostID below.
            List<LedgerOld> ledgerOldEntries = readLedger();
            List<LedgerDetailsOld> ledgerDetailsOld = readLedgerDetails();

            List<CheckInfoOld> checkInfoEntries = readCheckInfo();

            List<GL_Ledger> ledgerEntries = new List<GL_Ledger>();
            List<GL_LedgerDetails> ledgerDetails = new List<GL_LedgerDetails>();
            List<GL_LedgerDetails> tempLedgerDetails = null;
            GL_Ledger glTempEntry = null;

            List<Main_CheckRegister> mainCheckRegister = new List<Main_CheckRegister>();
            Main_CheckRegister tempMainCheckRegister = null;
            List<GL_LedgerDetails> checkLedgerDetails = new List<GL_LedgerDetails>();

            // Ledger ids and check-register ids are counted separately from 1 and advance only
            // when an entry is kept. GL_LedgerDetails.IdLedger and GL_Ledger.IdMainCheckRegister
            // therefore follow the order of the kept rows in ledgerEntries and mainCheckRegister.
            // Example: kept entries plain, check, check get ledger ids 1, 2, 3 and register ids 1,
            // 2.
            long idIterator = 1;
            long idMainCheckIterator = 1;
            bool errorFound = false;

            foreach (LedgerOld oldLedgerEntry in ledgerOldEntries)
            {   errorFound = false;
                tempLedgerDetails = null;
                glTempEntry = setLedgerEntry(oldLedgerEntry);
                // Set before the details are built, because setLedgerDetailsEntries copies it into
                // each detail's IdLedger.
                glTempEntry.Id = idIterator;
                
                // process check register
                CheckInfoOld tempCheckInfo = checkInfoEntries.Find(i => i.postID == oldLedgerEntry.postID);
                if (tempCheckInfo != null)
                {
                    // null means the check's bank account has no new checking account, or that
                    // account has no GL account. The whole ledger entry is then dropped, not only
                    // its check.
                    tempMainCheckRegister = setMainCheckRegistryEntry(tempCheckInfo, glTempEntry);
                    if (tempMainCheckRegister != null)
                    {
                        glTempEntry.InvoiceNumber = tempCheckInfo.invoiceNumber;
                        if (tempCheckInfo.invoiceDate != null)
                        {
                            if (tempCheckInfo.invoiceDate != "")
                                glTempEntry.InvoiceDate = System.DateTime.Parse(tempCheckInfo.invoiceDate);
                        }
                            // Takes the id the register row will get if this entry is kept.
                            // idMainCheckIterator advances only below, so if this entry is dropped
                            // later, the same id goes to the next check entry.
                            glTempEntry.IdMainCheckRegister = idMainCheckIterator;
                        // Payroll entries keep type 2 from setLedgerEntry; plain entries that have
                        // check info become type 1.
                        if (glTempEntry.LedgerTypeEntries == 0)
                            glTempEntry.LedgerTypeEntries = 1;          // 1 = Check entry

                        // The ledger date overwrites the CheckDate that setMainCheckRegistryEntry
                        // took from the invoice date.
                        if (oldLedgerEntry.date != null)
                        {
                            tempMainCheckRegister.CheckDate = oldLedgerEntry.date;
                            tempMainCheckRegister.CreateDate = System.DateTime.Today;
                        }
                    }
                    else
                        errorFound = true;      // could not find a checking account this entry can link
                }

                // process details
                List<LedgerDetailsOld> ledgerDetailsTemp =
                    ledgerDetailsOld.FindAll(i => i.postID == oldLedgerEntry.postID);

                // Same rule as for recurring entries: any failed detail drops the whole entry, and
                // an entry with no detail rows is kept.
                if (ledgerDetailsTemp.Count > 0)
                {
                    tempLedgerDetails = setLedgerDetailsEntries(ledgerDetailsTemp, glTempEntry);
                    if (tempLedgerDetails.Count == 0)  // the function detected at least 1 error, so it is better to dismiss this whole entry
                        errorFound = true;                     
                }

                if (!errorFound)
                {
                    ledgerEntries.Add(glTempEntry);
                    if (tempLedgerDetails != null)
                        ledgerDetails.AddRange(tempLedgerDetails);
                    idIterator++;

                    // The register row is added only together with its kept ledger entry, which
                    // keeps its list position equal to the IdMainCheckRegister given above.
                    if (tempCheckInfo != null)
                    {
                        mainCheckRegister.Add(tempMainCheckRegister);
                        idMainCheckIterator++;
                    }
                }
            }

            //// process check ledger register
            glc.resetPKMainCheckRegister();
            // Register rows are saved first, then the ledger entries that refer to them, then the
            // details that refer to the ledger entries. Each save follows a key reset of its own
            // table.
            glc.saveMainCheckRegisterFast(mainCheckRegister);

            //// process ledger
            glc.resetPKGLLedger();
            glc.saveLedgerFast(ledgerEntries);

            glc.resetPKGLLedgerDetails();
            glc.saveLedgerDetailsFast(ledgerDetails);
        }
        #endregion

        #region "Read from old QB files"

        /// <summary>
        /// Exceptions: If truWithLocks, Closing Date, LastAcctUsed, LastDateEntered are anomolies, make the invoice date null
        /// New fields: IdCheckingAccount, CheckFormats
        /// </summary>
        /// <returns></returns>
        private List<CheckInfoOld> readCheckInfo()
        {
            List<CheckInfoOld> checkInfoTable = new List<CheckInfoOld>();
            CheckInfoOld checkInfoItem = null;

            string strTemp = string.Empty;

            // Reads every CHECKINFO row, newest PostID first. AccountID is uppercased to match the
            // uppercased AccountID that readMainCheckingAccounts reads from CHECKING. On a
            // database error a message is shown and the rows read so far are returned.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM CHECKINFO ORDER BY PostID DESC", msConnectGL);
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    checkInfoItem = new CheckInfoOld();

                    checkInfoItem.postID = dr["PostID"].ToString();
                    checkInfoItem.checkMemo = dr["Memo"].ToString();
                    checkInfoItem.checkingAccountID = dr["AccountID"].ToString().ToUpper();  // same account used in the checking account table

                    checkInfoItem.invoiceNumber = dr["InvoiceNo"].ToString();

                    // Kept as text; an empty string here means no invoice date to
                    // setMainCheckRegistryEntry and ledgerImportHandler.
                    checkInfoItem.invoiceDate = dr["InvoiceDate"].ToString();

                    checkInfoTable.Add(checkInfoItem);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }
            return checkInfoTable;
        }

        private void DoThisOneTime()
        {   OleDbCommand cmd = new OleDbCommand("DELETE FROM Budget WHERE (PeriodDate ISNULL)", msConnectGL);
            try
            {
                msConnectGL.Open();
                OleDbDataReader dr = cmd.ExecuteReader();
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }
        } 

        /// <summary>
        /// Exceptions: There must be only one CR range, otherwise, only the last CR range entered 
        ///     will be moved into the new GL
        /// Old Tables: Business.Info, SysInfo.dat, Company.dat
        /// Extra Fields: 
        /// </summary>
        /// <returns></returns>
        private GLSetupTable readGLSetup()
        {   OleDbCommand cmd = new OleDbCommand("SELECT * FROM GlSetup, Business.Info ", msConnectGL);
            // Reads GlSetup together with Business.Info with no join condition, and only the first
            // result row is used. Convert.ToBoolean on these fields accepts "True" or "False" text
            // in any case and throws FormatException for anything else, including an empty field.
            // That exception is not an OleDbException and is not caught here.
            GLSetupTable glSetupItem = new GLSetupTable();

            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                string strTemp = string.Empty;
                // If the query returns no row, the first field access below throws.
                dr.Read();

                glSetupItem.preparedBy = dr["PreparedBy"].ToString();
                glSetupItem.closingStatement = dr["ClosingStatement"].ToString();
                glSetupItem.businessYearEnd = dr["BusinessMonthEnd"].ToString();
                // Side effect read later by sysInfoHandler to place the year-end close.
                monthBusinessYearEnd = glSetupItem.businessYearEnd;

                glSetupItem.pageBreakAfterGrossProfitPL = Convert.ToBoolean(dr["PageBreakProfitLoss"].ToString());
                glSetupItem.pageBreakAfterOperIncomePL = Convert.ToBoolean(dr["PageBreakAfterNetOperIncomeLossPL"].ToString());
                glSetupItem.pageBreakAfterTotalAssetsBS = Convert.ToBoolean(dr["PageBreakAfterTotalAssetsBS"].ToString());
                glSetupItem.pageBreakAfterAccounts = dr["PageBreakAfter"].ToString();
                glSetupItem.pageBreakAfterAccountsSS = dr["PageBreakAfterShortened"].ToString();
                glSetupItem.printInventoryPL = Convert.ToBoolean(dr["ReplaceByBegInvAcctPlistbegindeaccts"].ToString());

                glSetupItem.yearlyBudgets = Convert.ToBoolean(dr["UsingYearlyBudget"].ToString());
                glSetupItem.useAnnualBudget = Convert.ToBoolean(dr["UseAnnualBudget"].ToString());

                glSetupItem.numericSortVendors = Convert.ToBoolean(dr["NumericSortVendors"].ToString());
                glSetupItem.autoNumberVendors = Convert.ToBoolean(dr["AutoNumberVendors"].ToString());

                glSetupItem.extraDescriptionOnJournals = Convert.ToBoolean(dr["PrintExtraDescriptionOnJournal"].ToString());

                glSetupItem.useGrossPercentage = Convert.ToBoolean(dr["UseGrossPercent"].ToString());

                glSetupItem.extraDescriptionOnGL = Convert.ToBoolean(dr["UseExtraDescOnGL"].ToString());

                glSetupItem.useSpecialSymbols = Convert.ToBoolean(dr["UseSpecialSymbols"].ToString());

                glSetupItem.separateDepositAmounts = Convert.ToBoolean(dr["SeparateDeposits"].ToString());

                glSetupItem.creditFirstByDefault = Convert.ToBoolean(dr["CreditFirstByDefault"].ToString());

                glSetupItem.EFTPSPinNumber = dr["EFTPSPinNumber"].ToString();

                glSetupItem.suppressDeptCodesOnGL = Convert.ToBoolean(dr["SuppressDeptCodesOnGL"].ToString());
                
                // The inventory, sales and cost range bounds are copied as text and not checked
                // against the chart of accounts here.
                glSetupItem.startInventoryAcctCR = dr["BeginningInventAcctRange"].ToString();
                glSetupItem.endInventoryAcctCR = dr["EndingInventAcctRange"].ToString();

                glSetupItem.startSalesAcctCR = dr["BeginningSalesAcctRange"].ToString();
                glSetupItem.endSalesAcctCR = dr["EndingSalesAcctRange"].ToString();

                glSetupItem.startCostAcctCR = dr["BeginningCostAcctRange"].ToString();
                glSetupItem.endCostAcctCR = dr["EndingCostAcctRange"].ToString();

                glSetupItem.retainedDisplayedPeriod = Convert.ToBoolean(dr["RetainedDisplayedPeriod"].ToString());

                glSetupItem.truncateCentsOnBalanceSheet = Convert.ToBoolean(dr["DeleteCents"].ToString());

                glSetupItem.previewChecksOnTheScreen = Convert.ToBoolean(dr["PreviewChecksOnScreen"].ToString());

                glSetupItem.retainedMonth = dr["RetainedMonth"].ToString();
                glSetupItem.retainedYear = dr["RetainedYear"].ToString();

                glSetupItem.open3 = dr["Open3"].ToString();
                glSetupItem.open4 = dr["Open4"].ToString();
                glSetupItem.open5 = dr["Open5"].ToString();

                //// profit and loss statement with sections defined
                glSetupItem.PLSGrossProfit = dr["PLSGrossProfit"].ToString();
                glSetupItem.PLSNetOperIncome = dr["PLSNetOperIncome"].ToString();
                glSetupItem.PLSNetIncomeOrLoss = dr["PLSNetIncomeOrLoss"].ToString();
                //// balance sheet with the new profit and loss
                glSetupItem.BSNetProfitOrLoss = dr["BSNetProfitOrLoss"].ToString();
                
                glSetupItem.checkUnpostedItems = Convert.ToBoolean(dr["CheckUnpostedItems"].ToString());
                
                glSetupItem.reportHeader1 = dr["RptAddress1"].ToString();
                glSetupItem.reportHeader2 = dr["RptAddress2"].ToString();
                glSetupItem.reportHeader3 = dr["RptAddress3"].ToString();
                glSetupItem.reportHeader4 = dr["RptAddress4"].ToString();

                glSetupItem.doNotIncrementGlEntryCheck = Convert.ToBoolean(dr["DoNotIncrementGLEntryCheck"].ToString());
                                
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
                // On a database error the connection is closed and null is returned, which tells
                // setupImportHandler to keep the existing setup.
                msConnectGL.Close();
                return null;
            }
            return glSetupItem;
        }

        private List<CheckingAccountsOld> readMainCheckingAccounts()
        {
            List<CheckingAccountsOld> checkingAccountsTable = new List<CheckingAccountsOld>();
            CheckingAccountsOld glCheckingAccountItem = null;

            string strTemp = string.Empty;

            // Reads every checking account from the business file. AccountID is uppercased so it
            // compares equal to the uppercased CHECKINFO account IDs.
            OleDbCommand cmd = new OleDbCommand("SELECT AccountID, GLAccount FROM CHECKING", msConnectBusiness);
            try
            {
                msConnectBusiness.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    glCheckingAccountItem = new CheckingAccountsOld();

                    glCheckingAccountItem.AccountID = dr["AccountID"].ToString().ToUpper();   // uppercase so it matches checkinfo account id

                    glCheckingAccountItem.GLAccountID = dr["GLAccount"].ToString();

                    checkingAccountsTable.Add(glCheckingAccountItem);
                }
                dr.Close();
                msConnectBusiness.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return checkingAccountsTable;
        }

        /// <summary>
        ///  Exceptions: Anything in the ProductSold field
        ///  Old tables: Vendors.dat
        ///  Extra fields: none
        /// </summary>
        /// <returns></returns>
        private List<VendorDetailsOld> readVendorsDetails()
        {
            List<VendorDetailsOld> vendorsDetailsTable = new List<VendorDetailsOld>();
            VendorDetailsOld glVendorDetailItem = null;

            string strTemp = string.Empty;

            // Reads all Vendors rows; a row is kept only when GLAccount is non-empty. A non-digit
            // account such as "12A" is kept with an empty accountID, so updateVendorsHandler skips
            // it. A blank Credit leaves the default credit value.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM Vendors", msConnectBusiness);
            try
            {
                msConnectBusiness.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    glVendorDetailItem = new VendorDetailsOld();

                    glVendorDetailItem.vendorID = dr["ID"].ToString();
                    strTemp = dr["Credit"].ToString();
                    if (strTemp != string.Empty)
                        glVendorDetailItem.credit = Convert.ToBoolean(strTemp);
                    strTemp = dr["GLAccount"].ToString();
                    if (strTemp != string.Empty)
                    {   if (IsDigitsOnly(strTemp))
                        {  glVendorDetailItem.accountID = strTemp.ToString(); }
                        else
                            glVendorDetailItem.accountID = string.Empty;
                        
                        vendorsDetailsTable.Add(glVendorDetailItem);
                    }
                }
                dr.Close();
                msConnectBusiness.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return vendorsDetailsTable;
        }

        /// <summary>
        /// Old tables: GL40.dat
        /// Extra fields: Available
        /// </summary>
        /// <returns></returns>
        private List<GLAssetsTable> readFixedAssets()
        {   OleDbCommand cmd = new OleDbCommand("SELECT * FROM FAXSETUP", msConnectGL);
            // Converts each FAXSETUP row into a fixed asset. All problems of the row are recorded
            // in errors before deciding, and the asset is added only when none occurred. Problems
            // are: a blank ID or name; a contra or expense account not in coaDict; a LastPosted
            // that is blank or not exactly MM/dd/yyyy; or, when the new database has departments,
            // an unknown department. Other numeric and date fields are converted when non-empty,
            // and conversion failures there are not caught here.
            List<GLAssetsTable> glAssets = new List<GLAssetsTable>();
            GLAssetsTable glAsset = null;

            bool errors_found = false;
            string temp = string.Empty;
            string date_error = string.Empty;
            string datePattern = "MM/dd/yyyy";
            bool result = false;

            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();
                string strTemp = string.Empty;
                DateTime dateTemp;
                while (dr.Read())
                {
                    errors_found = false;
                    glAsset = new GLAssetsTable();

                    temp = dr["AssetID"].ToString();
                    if (temp != string.Empty)
                        glAsset.assetID = temp;
                    else
                    {
                        errors.Add("Notice: Found at least one (1) blank Asset ID in the Fixed Assets Records. The Fixed Asset Record will not be imported. Please doiublecheck if you are missing the Fixed Assets Records in the new database.\n");
                        errors_found = true;
                    }
                    temp = dr["AssetName"].ToString();
                    if (temp != string.Empty)
                        glAsset.assetName = temp;
                    else
                    {
                        // glAsset.assetID is null here if the asset id was also blank.
                        errors.Add("Notice: Fixed Asset " + glAsset.assetID + " was not imported because the name data is missing. Please double-check if you are missing the Fixed Asset in the new Fixed Assets table.\n");
                        errors_found = true;
                    }
                    temp = dr["DatePurchased"].ToString();
                    if (temp != string.Empty)
                        glAsset.purchaseDate = System.Convert.ToDateTime(temp);
                    temp = dr["BookValue"].ToString();
                    if (temp != string.Empty)
                        glAsset.bookValue = decimal.Parse(temp);
                    temp = dr["LifeInMonths"].ToString();
                    if (temp != string.Empty)
                        glAsset.numberOfMonth = System.Convert.ToInt16(temp);
                    temp = dr["ContraAccount"].ToString();
                    if (temp != string.Empty)
                    {
                        long tempId = getIdCoa(float.Parse(temp));                        // new  
                        if (tempId != 0)
                            glAsset.contraAccount = tempId;
                        else
                        {
                            errors.Add("Notice: Fixed Asset " + glAsset.assetID + " was not imported because the Contra Account ID does not exist in the Chart of Accounts table: " + temp + ".\n");
                            errors_found = true;
                        }
                    }
                    temp = dr["ExpenseAccount"].ToString();
                    if (temp != string.Empty)
                    {
                        long tempId = getIdCoa(float.Parse(temp));                        // new
                        if (tempId != 0)
                            glAsset.expenseAccount = tempId;
                        else
                        {
                            errors.Add("Notice: Fixed Asset " + glAsset.assetID + " was not imported because the Expense Account ID does not exist in the Chart of Accounts table: " + temp + ".\n");
                            errors_found = true;
                        }
                    }
                    temp = dr["ResidualValue"].ToString();
                    if (temp != string.Empty)
                        glAsset.residualValue = decimal.Parse(temp);
                    temp = dr["AmountPerPeriod"].ToString();
                    if (temp != string.Empty)
                        glAsset.monthlyDepreciation = decimal.Parse(temp);
                    temp = dr["AccumulatedDepreciation"].ToString();
                    if (temp != string.Empty)
                        glAsset.accumDepreciation = decimal.Parse(temp);
                    temp = dr["DateDisposed"].ToString();
                    if (temp != string.Empty)
                        glAsset.saleDate = System.Convert.ToDateTime(temp);
                    temp = dr["LastPosted"].ToString();
                    if (temp != string.Empty)
                    {
                        // Example: "03/31/2007" passes; "3/31/2007" and "2007-03-31" fail the
                        // exact pattern and drop the asset. A passing value is then converted
                        // again with Convert.ToDateTime for storage.
                        result = DateTime.TryParseExact(temp, datePattern, CultureInfo.InvariantCulture, DateTimeStyles.None, out dateTemp);
                        if (result)
                            glAsset.lastPosted = System.Convert.ToDateTime(temp);
                        else
                        {
                            errors.Add("Notice: the Date Last Posted for Fixed Asset " + glAsset.assetID + " was not imported because it is a wrong formatted date: " + temp + ".\n");
                            errors_found = true;
                        }
                    }
                    else
                    {
                        errors.Add("Notice: the Date Last Posted for Fixed Asset " + glAsset.assetID + " was not imported because it is a blank date .\n");
                        errors_found = true;
                    }

                    // Departments are checked only when any exist. Otherwise the DepartmentID
                    // column is not read and departmentID stays at its default.
                    if (depts.Count > 0)
                    {
                        temp = dr["DepartmentID"].ToString();
                        if (temp != string.Empty)
                        {
                            long tempDeptId = getIdDept(temp);
                            if (tempDeptId != 0)
                                glAsset.departmentID = tempDeptId;
                            else
                            {
                                errors_found = true;
                                errors.Add("Notice: Fixed Asset " + glAsset.assetID + " was not imported because the Department ID does not match with the Department table: " + temp + ".\n");
                            }
                        }
                    }

                    if (!errors_found)
                    {
                        glAssets.Add(glAsset);
                    }

                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }
            finally
            {
                // Closes the connection even after an exception; calling Close on an already
                // closed OleDbConnection does not throw.
                msConnectGL.Close();
            }
            return glAssets;
        }
        
        /// <summary>
        /// Exceptions: Data for the current period is incorrect 
        /// Reason for the exception: an order was raised in May 2, but
        /// the initial file was backed up in May 1, while 
        /// company was formatted on April 9. 
        /// This could be a potential problem.
        /// Old tables: GL40.dat
        /// Extra fields: IsCompany
        /// </summary>
        /// <returns></returns>
        private string readSysInfo()
        {   OleDbCommand cmd = new OleDbCommand("SELECT * FROM SYSINFO", msConnectGL);
            // Returns PeriodDate of the first SYSINFO row as text, or an empty string after a
            // database error, which sysInfoHandler treats as "use today".
            string sysDate = string.Empty;
            
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                dr.Read();
                sysDate = dr["PeriodDate"].ToString();

                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }
            return sysDate;
        }
        
        /// <summary>
        /// Read Journal from old QB 
        /// Exceptions: None
        /// Old tables: GL40.dat
        /// Extra fields: CreateDate
        /// </summary>
        /// <returns></returns>
        private List<JournalTable> readGLJournal()
        {
            List<JournalTable> glJournal = new List<JournalTable>();
            JournalTable journal = null;
            
            // Orders journals by the part of JrnlID that starts at its first digit, as found by
            // PATINDEX, compared as text. Only the ID and name are read.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM Journ ORDER BY SUBSTRING(JrnlID, PATINDEX('%[0-9]%', JrnlID),LEN(JrnlID))", msConnectGL);
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    journal = new JournalTable();
                    journal.journalID = dr["JrnlID"].ToString();
                    journal.journalName = dr["JrnlName"].ToString();
                    glJournal.Add(journal);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return glJournal;
        }

        /// <summary>
        /// Same Tables
        /// Exceptions: Records prior to the start date of the new application
        /// Extra fields: None
        /// </summary>
        /// <returns></returns>
        private List<RecurringEntriesOld> readRecurringEntries()
        {
            List<RecurringEntriesOld> glRecurringEntries = new List<RecurringEntriesOld>();
            RecurringEntriesOld recurringEntry = null;

            // The single ? placeholder is positional under OLE DB, so the parameter's name plays
            // no part in matching. Vendor IDs are uppercased to match the keys of vendorDict.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM RecurLd WHERE Date >= ?", msConnectGL);
            cmd.Parameters.AddWithValue("@startDate", DateTime.ParseExact(strStartDate, "MM/dd/yyyy", CultureInfo.InvariantCulture));
            string strTemp = string.Empty;
            
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    recurringEntry = new RecurringEntriesOld();

                    recurringEntry.postID = dr["PostID"].ToString();

                    strTemp = dr["Date"].ToString();
                    if (strTemp != string.Empty)
                        recurringEntry.date = System.Convert.ToDateTime(strTemp);
                    recurringEntry.checkNumber = dr["Check"].ToString();
                    strTemp = dr["Amount"].ToString();
                    if (strTemp != string.Empty)
                        recurringEntry.totalAmount = System.Convert.ToDecimal(strTemp);
                    recurringEntry.vendorID = dr["Vendor"].ToString().ToUpper();
                    recurringEntry.vendorItemDesc = dr["Description"].ToString();
                    recurringEntry.journalID = dr["Journal"].ToString();
                    recurringEntry.additionalEntryDesc = dr["AddDesc"].ToString();

                    glRecurringEntries.Add(recurringEntry);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return glRecurringEntries;
        }

        /// <summary>
        /// Same Tables
        /// Exceptions: None
        /// Extra fields: None
        /// </summary>
        /// <returns></returns>
        private List<RecurringEntriesDetailsOld> readRecurringDetailEntries()
        {
            List<RecurringEntriesDetailsOld> glRecurringDetailEntries = new List<RecurringEntriesDetailsOld>();
            RecurringEntriesDetailsOld recurringDetailEntry = null;

            // Reads every RecurTr row. A blank GLAcct leaves accountID at 0, which
            // setRecurringDetailEntries rejects as a zero account. TrType becomes the credit flag
            // and must be "True" or "False" text for Convert.ToBoolean.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM RecurTr", msConnectGL);
            string strTemp = string.Empty;
            
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    recurringDetailEntry = new RecurringEntriesDetailsOld();

                    recurringDetailEntry.postID = dr["PostID"].ToString();
                    strTemp = dr["GLAcct"].ToString();

                    if (strTemp != string.Empty)
                        recurringDetailEntry.accountID = float.Parse(strTemp);

                    strTemp = dr["Amount"].ToString();
                    if (strTemp != string.Empty)
                        recurringDetailEntry.amount = decimal.Parse(strTemp);
                    
                    recurringDetailEntry.credit = Convert.ToBoolean(dr["TrType"].ToString());
                    recurringDetailEntry.departmentID = dr["Dept"].ToString();
                    
                    glRecurringDetailEntries.Add(recurringDetailEntry);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return glRecurringDetailEntries;
        }

        /// <summary>
        /// Exceptions: Records prior to the start date of the new application
        /// Extra fields: AllowAmountEntry, Cleared, Conciliate, ConciliationDate, CreateDate, ModifyDate, UserCreateId, UserModifyId
        /// </summary>
        /// <returns></returns>
        private List<LedgerOld> readLedger()
        {
            List<LedgerOld> ledgerEntries = new List<LedgerOld>();
            LedgerOld ledger = null;
            string strTemp = string.Empty;

            // Same positional parameter as readRecurringEntries; Void = 0 keeps voided ledgers out
            // in the query itself. Payroll rows get an empty vendorID further down.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM LEDGER WHERE Date >= ? AND Void = 0", msConnectGL);
            cmd.Parameters.AddWithValue("@startDate", DateTime.ParseExact(strStartDate, "MM/dd/yyyy", CultureInfo.InvariantCulture));
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    ledger = new LedgerOld();

                    ledger.postID = dr["PostID"].ToString();

                    strTemp = dr["Date"].ToString();
                    if (strTemp != string.Empty)
                        ledger.date = System.Convert.ToDateTime(strTemp);
                    ledger.checkNumber = dr["Check"].ToString();
                    strTemp = dr["Amount"].ToString();
                    if (strTemp != string.Empty)
                        ledger.totalAmount = System.Convert.ToDecimal(strTemp);
                    ledger.journalID = dr["Journal"].ToString();
                    ledger.additionalEntryDesc = dr["AddDesc"].ToString();
                    strTemp = dr["Payroll"].ToString();
                    if (strTemp != string.Empty)
                        ledger.payroll = Convert.ToBoolean(strTemp);
                    ledger.vendorID = dr["Vendor"].ToString().ToUpper();
                    if (ledger.payroll)
                        ledger.vendorID = string.Empty;
                    ledger.vendorItemDesc = dr["Description"].ToString();

                    ledgerEntries.Add(ledger);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return ledgerEntries;
        }

        /// <summary>
        /// Exceptions: Records prior to the start date of the new application
        /// Extra fields: Cleared (dr["Cleared"].ToString())
        /// </summary>
        /// <returns></returns>
        private List<LedgerDetailsOld> readLedgerDetails()
        {
            List<LedgerDetailsOld> ledgerDetails = new List<LedgerDetailsOld>();
            LedgerDetailsOld ledgerDetail = null;

            // Reads every LEDGTRAN row regardless of date. Rows are attached to ledgers by PostID,
            // so details of ledgers outside the date filter are never matched.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM LEDGTRAN", msConnectGL);
            string strTemp = string.Empty;
            
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    ledgerDetail = new LedgerDetailsOld();

                    ledgerDetail.postID = dr["PostID"].ToString();
                    strTemp = dr["GLAcct"].ToString();

                    if (strTemp != string.Empty)
                        ledgerDetail.accountID = float.Parse(strTemp);

                    strTemp = dr["Amount"].ToString();
                    if (strTemp != string.Empty)
                        ledgerDetail.amount = decimal.Parse(strTemp);

                    ledgerDetail.credit = Convert.ToBoolean(dr["TrType"].ToString());
                    ledgerDetail.cleared = Convert.ToBoolean(dr["Cleared"].ToString());
                    ledgerDetail.departmentID = dr["Dept"].ToString();
                    ledgerDetail.departmentID = ledgerDetail.departmentID.Trim();   // trim it but keep it

                    ledgerDetails.Add(ledgerDetail);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return ledgerDetails;
        }

        /// <summary>
        /// Exceptions: None
        ///     If there is no match between the old data and the items query, set the same value
        ///     Example: in the details records for one (1) entry, there are 2 departments, but in the old data
        ///     it was just entered one department. Must use a string parser
        /// Extra fields: IdVendor, PayrollMonth, PayrollYear, TotalPayroll
        /// </summary>
        /// <returns></returns>
        private List<GLMasterTable> readMaster()
        {
            // Builds one master row per Master record. A record is dropped when its account number
            // or department code has no new id. A blank GLAcct skips the account lookup and leaves
            // idChartOfAccounts unset, and a blank StartYear becomes 0.
            List<GLMasterTable> masterTable = new List<GLMasterTable>();
            GLMasterTable master = null;
            bool errorFound = false;

            OleDbCommand cmd = new OleDbCommand("SELECT * FROM Master", msConnectGL);
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {   errorFound = false;
                    
                    master = new GLMasterTable();

                    string strTemp = dr["GLAcct"].ToString();
                    string acctNum = strTemp;  // used for error log
                    if (strTemp != string.Empty)
                    {
                        master.idChartOfAccounts = getIdCoa(float.Parse(strTemp));  
                        if (master.idChartOfAccounts == 0)
                        {
                            errors.Add("Notice: Account #" + strTemp + " was not imported because this account number doesn't exist in the new Chart of Accounts table.\n");
                            errorFound = true;
                        }
                    }

                    strTemp = dr["StartYear"].ToString();
                    master.beginningYear = (strTemp == string.Empty) ? 0 : int.Parse(strTemp);

                    strTemp = dr["DeptMstr"].ToString();
                    if (strTemp != string.Empty)
                    {
                        //// validate if the department code can be assigned to the account
                        master.idDepartment = getIdDept(strTemp);
                        // getIdDept returns 0 for codes that are not in the new Departments table.
                        if (master.idDepartment == 0)
                        {
                            errors.Add("Notice: Account #" + acctNum + " was not imported because this account number was assigned to the inventorial department code: " + strTemp + ".\n");
                            errorFound = true;
                        }
                    }
                    
                    strTemp = dr["Balance"].ToString();
                    if (strTemp != string.Empty)
                        master.openingBalance = System.Convert.ToDecimal(strTemp);

                    if (!errorFound)
                        masterTable.Add(master);
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }
            return masterTable;
        }

        /// <summary>
        /// Exceptions: Departments whose  budget numbers are zero or liabilities
        /// Exceptions: ID numbers lover than 500 are districts and shouldn't import
        /// Extra fields: IdVendor, IdJournal, CreateDate
        /// </summary>
        /// <returns></returns>
        private List<BudgetTable> readBudget()
        {   // assumption: all the accounts are from the same group
            // gcoaEntries is built in group order, so index 6 is group 7, the sales-income group.
            // Only budget rows whose account is at or above that header number are read.
            float startAccount = gcoaEntries[6].headerAccount;

            List<BudgetTable> budgetTableList = new List<BudgetTable>();
            BudgetTable budTemp = null;
            BudgetTable newBudTemp = null;
            bool errorFound = false;
            bool insertedMoreThanOnce = false;
            // Each old row carries twelve monthly columns and is expanded into one BudgetTable per
            // nonzero month. Example: Jan 100, Feb 0, Mar 50 gives two rows, month 1 with 100 and
            // month 3 with 50, both carrying the row's account, department, year and LastYrBudget.
            // A row whose months are all blank or zero gives one row with no month. When the
            // account or department lookup fails, monthBudget returns null for every month and
            // nothing from the row is kept.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM Budget WHERE GLAcct >= ? ORDER BY GLAcct", msConnectGL);
            cmd.Parameters.AddWithValue("@startAccount", startAccount);
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();
                
                string strTemp = string.Empty;

                while (dr.Read())
                {
                    errorFound = false;
                    // insertedMoreThanOnce turns true once any month row is added; it decides
                    // whether the month-less fallback row is needed.
                    insertedMoreThanOnce = false;

                    newBudTemp = new BudgetTable();
                    strTemp = dr["Year"].ToString();
                    newBudTemp.year = (strTemp == string.Empty) ? 0 : int.Parse(strTemp);

                    //// business logic
                    strTemp = dr["GLAcct"].ToString();  // old acct number
                    string oldAcctNum = strTemp;      // used for error log
                    if (strTemp != string.Empty)
                    {
                        newBudTemp.idCoa = getIdCoa(float.Parse(strTemp));
                        if (newBudTemp.idCoa == 0)
                        {
                            errors.Add("Notice: Budget entry with account id #" + strTemp + " was not imported because this account id does not exist in the new Chart of Accounts table.\n");
                            errorFound = true;
                        }
                    }

                    strTemp = dr["DeptID"].ToString();  // old dept ID
                    if (strTemp != string.Empty)
                    {
                        newBudTemp.idDept = getIdDept(strTemp);
                        if (newBudTemp.idDept == 0)
                        {
                            errors.Add("Notice: Budget entry with account id #" + oldAcctNum + " was not imported because this account id is not assigned to the department code: " + strTemp + ".\n");
                            errorFound = true;
                        }
                    }

                    strTemp = dr["LastYrBudget"].ToString();
                    if (strTemp != string.Empty)
                        newBudTemp.yearlyAmount = decimal.Parse(strTemp);

                    strTemp = dr["Jan"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 1, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Feb"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 2, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Mar"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 3, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Apr"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 4, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["May"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 5, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Jun"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 6, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Jul"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 7, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Aug"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 8, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Sep"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 9, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Oct"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 10, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    strTemp = dr["Nov"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 11, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }
                    strTemp = dr["Dec"].ToString();
                    budTemp = monthBudget(strTemp, newBudTemp, 12, errorFound);
                    if (budTemp != null)
                    {
                        budgetTableList.Add(budTemp);
                        insertedMoreThanOnce = true;
                    }

                    if (!errorFound)
                        if (!insertedMoreThanOnce)
                            budgetTableList.Add(newBudTemp);
                    
                }
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Technical Error");
            }

            return budgetTableList;
        }

        #endregion

    
        #region "Return id methods auxiliaries"

        /// <summary>
        /// Vendor IDs are uppercased as keys, so two vendors whose IDs differ only in case collide
        /// and make Add throw.
        /// </summary>
        private void setVendorDictionary()
        {
            foreach (MainVendorTable vendor in vendors)
            {
                vendorDict.Add(vendor.vendorID.ToUpper(), vendor.id);  
            }
        }

        /// <summary>
        /// A repeated account number in the new chart makes Add throw.
        /// </summary>
        private void setCoaDictionary()
        {
            foreach (ChartOfAccountsTable coa in coas)
            {
                coaDict.Add(coa.accountNumber, coa.id);
            }
        }

        private void setDeptDictionary()
        {
            foreach (MainDepartmentsTable dept in depts)
            {
                deptDict.Add(dept.departmentID, dept.id);   
            }
        }
        
        /// <summary>
        /// Linear search of journals by exact journal ID, returning 0 when there is none. journals
        /// must already have been loaded by ledgerImportHandler.
        /// </summary>
        private long getIdJournal(string journalId)
        {
            JournalTable temp = journals.Find(i => i.journalID == journalId);
            if (temp != null)
                return temp.id;
            else
                return 0;
        }

        /// <summary>
        /// This function has an exception because the QB company files can have 
        /// multiple accounts entries. In such case, a déjà vu variable should be used to control
        /// if the account was already assigned to other bank account using the oldAccountID 
        /// and return 0 or -1, which means that it should be assign the same account
        /// </summary>
        /// <param name="oldAccountId"></param>
        /// <returns></returns>
        private long getIdMainCheckingAccounts(string oldAccountId)
        {
            // Three outcomes: the new checking account id; -1 when the account exists but has no
            // linked chart-of-accounts id, with a notice added here; or 0 when no new checking
            // account came from this old ID. setMainCheckRegistryEntry drops the check in both
            // non-positive cases.
            MainCheckingAccountsTable temp = mainCheckingAccounts.Find(i => i.oldAccountID == oldAccountId);
            if (temp != null)
            {
                if (temp.idChartOfAccounts == 0)
                {
                    errors.Add("Notice: Checking account "+ temp.bankName +" didn't have an account number assigned, so a chart of account entry wasn't assigned. You can manually assign it on the Main Checking Accounts module (Main-->Checking Accounts).\n");
                    return -1;
                }
                else
                    return temp.id;
            }
            else
                return 0;
        }

        /// <summary>
        /// Returns 0 both when the key is missing and when it maps to id 0, so callers can treat 0
        /// as the single "no match" value.
        /// </summary>
        private long getIdVendor(string vendorId)
        {
            long val = 0;

            if (vendorDict.TryGetValue(vendorId, out val))
            {
                if (val != 0)
                    return val;
            }

            return 0;
        }

        /// <summary>
        /// Same lookup as getIdVendor over coaDict; keys are compared as exact float values.
        /// </summary>
        private long getIdCoa(float acctNumber)
        {
            long val = 0;

            if (coaDict.TryGetValue(acctNumber, out val))
            {
                if (val != 0)
                    return val;
            }

            return 0;
        }

        /// <summary>
        /// Department codes are compared exactly, including case and spaces. readLedgerDetails
        /// trims its codes first; the other callers pass them as read.
        /// </summary>
        private long getIdDept(string deptID)
        {
            long val = 0;

            if (deptDict.TryGetValue(deptID, out val))
            {
                if (val != 0)
                    return val;
            }

            return 0;
        }

        /// <summary>
        /// Copies the header fields of a recurring entry. Vendor and journal ids are 0 when there
        /// is no match, and the entry is still kept, because only detail failures drop it. The
        /// caller sets id.
        /// </summary>
        private GLRecurringEntriesTable setRecurringEntry(RecurringEntriesOld oldEntry)
        {
            GLRecurringEntriesTable newEntry = new GLRecurringEntriesTable();

            newEntry.idVendor = getIdVendor(oldEntry.vendorID.ToUpper());
            newEntry.idJournal = getIdJournal(oldEntry.journalID);
            newEntry.checkNumber = oldEntry.checkNumber;
            newEntry.totalAmount = oldEntry.totalAmount;
            newEntry.vendorItemDesc = oldEntry.vendorItemDesc;
            newEntry.additionalEntryDesc = oldEntry.additionalEntryDesc;
            newEntry.entryDate = oldEntry.date;

            return newEntry;
        }

        /// <summary>
        /// The vendor is looked up only when the item description is non-empty, and the journal
        /// only when the journal ID is non-empty; unmatched ones leave the properties at their
        /// defaults. Payroll entries get type 2 and no PostID. Other entries get type 0 and a
        /// PostID parsed with long.Parse, which needs numeric text. CreateDate is today's date.
        /// </summary>
        private GL_Ledger setLedgerEntry(LedgerOld oldLedger)
        {
            GL_Ledger newLedger = new GL_Ledger();

            if (oldLedger.vendorItemDesc != string.Empty)
            {
                long tempIdVendor = getIdVendor(oldLedger.vendorID.ToUpper());
                if (tempIdVendor != 0)
                    newLedger.IdVendor = tempIdVendor;
            }
            if (oldLedger.journalID != string.Empty)
            {
                long tempIdJournal = getIdJournal(oldLedger.journalID);
                if (tempIdJournal != 0)
                    newLedger.IdJournal = tempIdJournal;
            }

            newLedger.CheckNumber = oldLedger.checkNumber;
            newLedger.TotalAmount = oldLedger.totalAmount;
            newLedger.VendorItemDesc = oldLedger.vendorItemDesc;
            newLedger.AdditionalEntryDesc = oldLedger.additionalEntryDesc;
            newLedger.EntryDate = oldLedger.date;
            newLedger.CreateDate = System.DateTime.Today;
            
            if (oldLedger.payroll == true)
                newLedger.LedgerTypeEntries = 2;        // 2 = Payroll entry
            else
            {
                //// we don't need to register this in the Main_CheckRegister table;
                newLedger.PostID = long.Parse(oldLedger.postID);
                newLedger.LedgerTypeEntries = 0;        // 0 = by default (Ledger Entry)
            }
           
            return newLedger;
        }

        Main_CheckRegister setMainCheckRegistryEntry(CheckInfoOld oldCheckInfoEntry, GL_Ledger ledger)
        {
            // Builds the register row for a check. The bank account is resolved first, and null is
            // returned, making the caller drop the ledger entry, when it resolves to -1 or 0. An
            // empty bank account ID skips the lookup and leaves IdCheckingAccount at its default.
            // Amount and number come from the converted ledger entry; CheckDate comes from a
            // non-empty invoice date, which the caller may then overwrite with the ledger date.
            Main_CheckRegister tempMainCheckRegister = new Main_CheckRegister();

            if (oldCheckInfoEntry.checkingAccountID != string.Empty)
            {
                tempMainCheckRegister.IdCheckingAccount = getIdMainCheckingAccounts(oldCheckInfoEntry.checkingAccountID);
                if (tempMainCheckRegister.IdCheckingAccount == -1)
                    return null;
                if (tempMainCheckRegister.IdCheckingAccount == 0)              
                {   // checking account id isn't set in the Checking table or was removed
                    string strMessage = "Check entry " + ledger.EntryDate.Value.ToShortDateString() + " of " + ledger.TotalAmount.ToString() + " wasn't assigned to any checking account in the Main Checking Accounts table";
                    errors.Add("Notice: " + strMessage + " because the bank account " + oldCheckInfoEntry.checkingAccountID + " wasn't assigned to any Checking account entry, but it is still recorded on the QB check info table.\n");
                    return null;
                }
            }
            if (oldCheckInfoEntry.invoiceDate != string.Empty)
                tempMainCheckRegister.CheckDate = System.Convert.ToDateTime(oldCheckInfoEntry.invoiceDate);

            tempMainCheckRegister.CheckTotalAmount = ledger.TotalAmount;
            tempMainCheckRegister.MemoCheck = oldCheckInfoEntry.checkMemo;
            tempMainCheckRegister.CheckType = 1;  // new field: 1 = is a check 2 = is a deposit
            tempMainCheckRegister.CheckNumber = ledger.CheckNumber;
            tempMainCheckRegister.CheckVoid = false;

            // filtered items: PostID, Sale

            return tempMainCheckRegister;
        }

        /// <summary>
        /// This methods verify if an exceprtions was found. If it was, all the entries
        /// created in this method are removed and removed is verified if the details 
        /// is not empty then the parent should be dismissed as well. As well as the
        /// log file is filled with these exceptions.
        /// </summary>
        /// <param name="oldRecurDetailsEntries"></param>
        /// <param name="recurEntry"></param>
        /// <returns>
        /// Returns an empty list of GLRecurringEntriesDetailsTable if errors was found. The caller
        /// function should verify if this list is empty, then a err control variable should be set
        /// in the caller function.
        /// </returns>
        List<GLRecurringEntriesDetailsTable> setRecurringDetailEntries(
            List<RecurringEntriesDetailsOld> oldRecurDetailsEntries, GLRecurringEntriesTable recurEntry)
        {
            // All-or-nothing conversion of one entry's details. errorFound is never reset inside
            // the loop, so after the first failure no later detail is added, and the list is
            // cleared at the end. Each detail needs a known department when one is given, and a
            // nonzero, known account; a blank account read as 0 always fails. Every failing detail
            // adds its own notice. Example: three details where the second has a department code
            // missing from deptDict; detail 1 is added, 2 and 3 are not, then the list is cleared
            // and the caller drops the entry.
            List<GLRecurringEntriesDetailsTable> glRecurringEntriesDetailsTable = new List<GLRecurringEntriesDetailsTable>();
            GLRecurringEntriesDetailsTable glRecurringEntriesDetailsTemp = null;

            bool errorFound = false;

            foreach (RecurringEntriesDetailsOld recurEntryDetail in oldRecurDetailsEntries)
            {
                glRecurringEntriesDetailsTemp = new GLRecurringEntriesDetailsTable();

                glRecurringEntriesDetailsTemp.amount = recurEntryDetail.amount;
                glRecurringEntriesDetailsTemp.credit = recurEntryDetail.credit;
                glRecurringEntriesDetailsTemp.idRecurringEntries = recurEntry.id;

                if (recurEntryDetail.departmentID != string.Empty)
                {
                    // The notice labels the line DEBIT or CREDIT from its credit flag.
                    string credDeb = string.Empty;

                    if (glRecurringEntriesDetailsTemp.credit == false)
                        credDeb = "DEBIT";
                    else
                        credDeb = "CREDIT";

                    glRecurringEntriesDetailsTemp.idDepartment = getIdDept(recurEntryDetail.departmentID);  // dept code in the gl40 recur details table
                    if (glRecurringEntriesDetailsTemp.idDepartment == 0)
                    {     // the department code isn't set in the Department table or was removed
                        string strMessage = "Recurring entry of " + recurEntry.entryDate.Value.ToShortDateString() + " of " + recurEntry.totalAmount.ToString() + " with account ID " + recurEntryDetail.accountID.ToString();
                        errors.Add("Notice: " + credDeb + " item of " + strMessage + " wasn't assigned to any department code in the Departments table because the department code isn't present in the Departments table - " +  recurEntryDetail.departmentID + " -  .\n");
                        errorFound = true;
                    }
                }

                ////they could be list of departments but no account id, it was found on the real company files.

                if (recurEntryDetail.accountID != 0)
                {
                    // getIdCoa returns 0 for an account number that is not in the new chart.
                    glRecurringEntriesDetailsTemp.idAccount = getIdCoa(recurEntryDetail.accountID);
                    if (glRecurringEntriesDetailsTemp.idAccount == 0)
                    {
                        string credDeb = string.Empty;

                        if (glRecurringEntriesDetailsTemp.credit == false)
                            credDeb = "DEBIT";
                        else
                            credDeb = "CREDIT";

                        //// the account id isn't set in the Chart of Account table or was removed  
                       
                        string strMessage = "Recurring entry of " + recurEntry.entryDate.Value.ToShortDateString() + " of " + recurEntry.totalAmount.ToString();
                        errors.Add("Notice: " + credDeb + " item of " + strMessage +  " wasn't assigned to any account ID because the account ID is not present in the Chart of Accounts table - " + recurEntryDetail.accountID.ToString() + " - .\n");
                        errorFound = true;

                    }
                }
                else
                {
                    string credDeb = string.Empty;

                    if (glRecurringEntriesDetailsTemp.credit == false)
                        credDeb = "DEBIT";
                    else
                        credDeb = "CREDIT";

                    //// the account id isn't set in the Chart of Account table or was removed  
                    string strMessage = "Recurring entry of " + recurEntry.entryDate.Value.ToShortDateString() + " of " + recurEntry.totalAmount.ToString(); ;
                    errors.Add("Notice: " + credDeb + " item of " + strMessage + " wasn't assigned to any account ID because was a zero account ID - " + recurEntryDetail.accountID.ToString() + " -.\n");
                    errorFound = true;
                
                }

                if (!errorFound)
                    glRecurringEntriesDetailsTable.Add(glRecurringEntriesDetailsTemp);
            }

            if (errorFound)
                glRecurringEntriesDetailsTable.Clear();

            return glRecurringEntriesDetailsTable;
        }


        /// <summary>
        /// This methods verify if an exceprtions was found. If it was, all the entries
        /// created in this method are removed and removed is verified if the details 
        /// is not empty then the parent should be dismissed as well. As well as the
        /// log file is filled with these exceptions.
        /// </summary>
        /// <param name="oldLedgerDetails"></param>
        /// <param name="ledger"></param>
        /// <returns>
        /// Returns an empty list of GL_LedgerDetails if errors was found. The caller
        /// function should verify if this list is empty, then a err control variable should be set
        /// in the caller function.
        /// </returns>
        List<GL_LedgerDetails> setLedgerDetailsEntries(
            List<LedgerDetailsOld> oldLedgerDetails, GL_Ledger ledger)
        {
            // Same all-or-nothing rule as setRecurringDetailEntries, applied to one ledger's
            // LEDGTRAN rows. Each kept detail gets IdLedger from the ledger's pre-assigned Id and
            // keeps the old Cleared flag. Notices include the ledger date and total so the user
            // can find the entry.
            List<GL_LedgerDetails> glLedgerDetailsTable = new List<GL_LedgerDetails>();
            GL_LedgerDetails glLedgerDetailsTemp = null;

            bool errorFound = false;

            foreach (LedgerDetailsOld ledgerDetail in oldLedgerDetails)
            {
                glLedgerDetailsTemp = new GL_LedgerDetails();

                glLedgerDetailsTemp.Amount = ledgerDetail.amount;
                glLedgerDetailsTemp.Cleared = ledgerDetail.cleared;
                glLedgerDetailsTemp.Credit = ledgerDetail.credit;
                glLedgerDetailsTemp.IdLedger = ledger.Id;

                if (ledgerDetail.departmentID != string.Empty)
                {
                    string credDeb = string.Empty;

                    if (glLedgerDetailsTemp.Credit == false)
                        credDeb = "DEBIT";
                    else
                        credDeb = "CREDIT";

                    glLedgerDetailsTemp.IdDepartment = getIdDept(ledgerDetail.departmentID);  // dept code in the ledger tran table
                    if (glLedgerDetailsTemp.IdDepartment == 0)
                    {     // the department code isn't set in the Department table or was removed
                        string strMessage = "Journal entry of " + ledger.EntryDate.Value.ToShortDateString() + " of " + ledger.TotalAmount.ToString() + " with account ID " + ledgerDetail.accountID.ToString();
                        errors.Add("Notice: " + credDeb + " item of " + strMessage + " wasn't assigned to any department code in the Departments table because the department code isn't present in the Departments table - " + ledgerDetail.departmentID + " - .\n");
                        errorFound = true;
                    }
                }

                ////they could be list of departments but no account id, it was found on the real company files.

                if (ledgerDetail.accountID != 0)
                {
                    glLedgerDetailsTemp.IdAccount = getIdCoa(ledgerDetail.accountID);
                    if (glLedgerDetailsTemp.IdAccount == 0)
                    {
                        string credDeb = string.Empty;

                        if (glLedgerDetailsTemp.Credit == false)
                            credDeb = "DEBIT";
                        else
                            credDeb = "CREDIT";

                        //// the account id isn't set in the Chart of Account table or was removed  
                        string strMessage = "Journal entry of " + ledger.EntryDate.Value.ToShortDateString() + " of " + ledger.TotalAmount.ToString();
                        errors.Add("Notice: " + credDeb + " item of " + strMessage + " wasn't assigned to any account ID because the account ID is not present in the Chart of Accounts table - " + ledgerDetail.accountID.ToString() + " - .\n");
                        errorFound = true;

                        
                    }
                }
                else
                {
                    string credDeb = string.Empty;

                    if (glLedgerDetailsTemp.Credit == false)
                        credDeb = "DEBIT";
                    else
                        credDeb = "CREDIT";

                    //// the account id isn't set in the Chart of Account table or was removed  
                    string strMessage = "Journal entry of " + ledger.EntryDate.Value.ToShortDateString() + " of " + ledger.TotalAmount.ToString();
                    errors.Add("Notice: " + credDeb + " item of " + strMessage + " wasn't assigned to any account ID because was a zero account ID - " + ledgerDetail.accountID.ToString() + " -.\n");
                    errorFound = true;

                }


                if (!errorFound)
                    glLedgerDetailsTable.Add(glLedgerDetailsTemp);
            }

            if (errorFound)
                glLedgerDetailsTable.Clear();

            return glLedgerDetailsTable;
        }

        /// <summary>
        /// Copies only account, department, year and yearly amount; the caller then sets its own
        /// month and monthly amount on the copy.
        /// </summary>
        private BudgetTable getBudgetInfo(BudgetTable temp)
        {
            BudgetTable newTemp = new BudgetTable();

            newTemp.idCoa = temp.idCoa;
            newTemp.idDept = temp.idDept;
            newTemp.year = temp.year;
            newTemp.yearlyAmount = temp.yearlyAmount;

            return newTemp;
        }

        /// <summary>
        /// Returns a new month row only for a non-empty, nonzero amount when errorFound is false,
        /// and null otherwise. decimal.Parse throws on non-numeric text. Example: "" or "0" gives
        /// null; "250.00" with month 4 gives a row with month 4 and monthlyAmount 250.00.
        /// </summary>
        private BudgetTable monthBudget(string temp, BudgetTable budgetTemp, int month, bool errorFound)
        {
            BudgetTable newTemp = null;

            decimal monthAmount = new decimal();

            if (temp != string.Empty)
            {
                monthAmount = decimal.Parse(temp);
                if (monthAmount != decimal.Zero)
                {
                    if (!errorFound)
                    {
                        newTemp = new BudgetTable();
                        newTemp = getBudgetInfo(budgetTemp);
                        newTemp.month = month;
                        newTemp.monthlyAmount = monthAmount;
                    }
                }
            }
            return newTemp;
        }
        #endregion

        #region "Helper methods"

        /// <summary>
        /// Removes old accounts numbered below the first group's header or above the twelfth
        /// group's total, so createCOAentries only sees accounts inside the group ranges. Must run
        /// after setHeadersAndTotals, because it reads oldRoaNormalizing[0] and [11]. Removal
        /// matches by account number, so every account with a removed number goes.
        /// </summary>
        private void removeOldCoaOutOfRangeEntries()
        {   
            List<ChartOfAccountsOld> oldCoaEntries = oldChartOfAccounts.FindAll(i =>
                i.acctNumber < oldRoaNormalizing[0].hAcctNum ||
                i.acctNumber > oldRoaNormalizing[11].tAcctNum);

            if (oldCoaEntries.Count() > 0)
            {
                oldChartOfAccounts.RemoveAll(r => oldCoaEntries.Any(i => i.acctNumber == r.acctNumber));
            }
        }

        /// <summary>
        /// Renames each given group to the fixed name for its groupIndex, which is 1-based, so its
        /// list position is groupIndex − 1. Example: two groups both named "Expenses" in groups 9
        /// and 11 become "OPERATING EXPENSES" and "OTHER EXPENSES".
        /// </summary>
        private void updateRoaEntries(List<RoaOldTable> updateEntries)
        {
            foreach (RoaOldTable roaEntry in updateEntries)
            {
                oldRoaNormalizing[roaEntry.groupIndex-1].hAcctName = getHeaderName(roaEntry.groupIndex);
            }
        }

        /// <summary>
        /// Index 0 is not a group; 1 to 12 follow the order in which setHeadersAndTotals builds the
        /// groups, with group 1 named "Total". Any index above 12 throws IndexOutOfRangeException.
        /// </summary>
        private string getHeaderName(int grpIndex)
        {
            string[] groups = new string[13];

            groups[0] = "";
            groups[1] = "Total";
            groups[2] = "FIXED ASSETS";
            groups[3] = "OTHER ASSETS";
            groups[4] = "CURRENT LIABILITIES";
            groups[5] = "M-T LIABILITIES";
            groups[6] = "CAPITAL/EQUITY";
            groups[7] = "SALES INCOME";
            groups[8] = "COST OF SALES";
            groups[9] = "OPERATING EXPENSES";
            groups[10] = "OTHER INCOME";
            groups[11] = "OTHER EXPENSES";
            groups[12] = "TAX INCOME/MISC INC/EXP";

            return groups[grpIndex];
        }

        /// <summary>
        /// Groups the normalized groups by lower-cased header name and collects entries whose name
        /// occurs more than once. Example: headers "Sales" and "SALES" share the key "sales", and
        /// their entries are returned for renaming.
        /// </summary>
        private List<RoaOldTable> findRepetitions()
        {
            List<RoaOldTable> duplicatedEntries = new List<RoaOldTable>();


            var duplicates = from x in oldRoaNormalizing
                             group x by x.hAcctName.ToLower() into g
                             where g.Count() > 1
                             select g.Key;

            List<RoaOldTable> tempRoa = new List<RoaOldTable>();

            foreach (string duplicate in duplicates)
            {
                duplicatedEntries = oldRoaNormalizing.FindAll(i => i.hAcctName.ToLower() == duplicate);
            }

            return duplicatedEntries;
        }

        /// <summary>
        /// Reads the old range row and chart, and an empty chart ends the import. When the range
        /// numbers pass verifyOldROAs, the groups are built directly. Otherwise frmErrorPreImportGL
        /// receives oldRangeOfAccounts by ref, and after OK the groups are built from whatever that
        /// variable then holds. Both paths run the same steps in the same order: the tracker first,
        /// because setGroup reads it; then the groups, the duplicate-name fixes, and finally the
        /// removal of out-of-range accounts, which needs the finished groups.
        /// </summary>
        private bool preImportGLHandler()
        {
            //// read old file
            oldRangeOfAccounts = readOldRangeOfAccounts();
            oldChartOfAccounts = readOldChartOfAccounts();

            //// validate if the chart of account file didn't come back with zero items
            //// stop the entire process in that case
            //// this check should be performed before the verification 
            if (oldChartOfAccounts.Count == 0)
                return false;
            else
            {
                //// looking for errors (zeros or greater than)
                if (verifyOldROAs(oldRangeOfAccounts))
                {
                    setAcctNumbersTracker();
                    oldRoaNormalizing = setHeadersAndTotals(oldRangeOfAccounts);
                    
                    List<RoaOldTable> roaTable =  findRepetitions();
                    if (roaTable.Count > 0)
                        updateRoaEntries(roaTable);

                    removeOldCoaOutOfRangeEntries();
                }
                else
                {
                    WindowsApplication_GL.Presentation_Layer.frmErrorPreImportGL ferror = new WindowsApplication_GL.Presentation_Layer.frmErrorPreImportGL(ref oldRangeOfAccounts, oldChartOfAccounts);
                    ferror.VisualStyle = VeltaTec.visualStyle;
                    ferror.ShowDialog();
                    if (ferror.DialogResult == System.Windows.Forms.DialogResult.OK)
                    {
                        setAcctNumbersTracker();
                        oldRoaNormalizing = setHeadersAndTotals(oldRangeOfAccounts);
                        
                        List<RoaOldTable> roaTable = findRepetitions();
                        if (roaTable.Count > 0)
                            updateRoaEntries(roaTable);

                        removeOldCoaOutOfRangeEntries();
                    }
                    else
                    {   // user clicked Cancel, go back to QB dialog

                        return false;
                    }
                }

                return true;   // success, can continue to GLP import form
            }
        }

        /// <summary>
        /// Seeds acctNumbersTracker with the old account numbers in the chart's ascending order.
        /// The list is not cleared, so a second call would add the numbers again.
        /// </summary>
        public void setAcctNumbersTracker()
        {
            foreach (ChartOfAccountsOld accounts in oldChartOfAccounts)
                acctNumbersTracker.Add(accounts.acctNumber);
        }

        /// <summary>
        /// Picks a number for a header that the old chart lacks, just below currAccNumber. If
        /// currAccNumber is the first number in the list or not in it, the result is currAccNumber
        /// − 1. Otherwise a gap above 1 to the previous number also gives currAccNumber − 1, and a
        /// gap of 1 or less gives the midpoint rounded to 2 decimals. Example: tracker [1000, 1400,
        /// 1500] and 1500 gives 1499; tracker [1000, 1001] and 1001 gives 1000.5.
        /// </summary>
        float createHeaderAccNumber(float currAccNumber)
        {
            float newAcct = 0;
            int currAccIndex = acctNumbersTracker.IndexOf(currAccNumber);
            
            if (currAccIndex == 0)
            {   //// QB didn't create a header because it is the fist account on the list
                newAcct = currAccNumber - 1;
            }

            else if (currAccIndex > 0)
            {
                    if (currAccNumber - acctNumbersTracker[currAccIndex-1] <= 1)
                    {
                        newAcct = acctNumbersTracker[currAccIndex - 1] + ((currAccNumber - acctNumbersTracker[currAccIndex - 1]) / 2);
                        newAcct = (float)Math.Round((double)newAcct, 2);
                    }
                    else if (currAccNumber - acctNumbersTracker[currAccIndex - 1] > 1)
                        newAcct = currAccNumber - 1;
            }

            else if (currAccIndex == -1)
            {
                newAcct = currAccNumber - 1;
            }

            return newAcct;
        }

        /// <summary>
        /// Picks a total number just below the next group's start, for groups whose header number
        /// has decimals. The last number in the list gives currAccNumber − 1, and a previous number
        /// within 1 gives the midpoint rounded to 2 decimals. A number not in the list gives
        /// currAccNumber − 1, moved up by 0.5 when that number is already taken.
        /// </summary>
        float createTotalAccNumber(float currAccNumber, float totalHeader)
        {
            float newAcct = 0;
            int currAccIndex = acctNumbersTracker.IndexOf(currAccNumber);

            if (currAccIndex == acctNumbersTracker.Count - 1)  // last account
            {
                newAcct = currAccNumber - 1;
            }

            else if (currAccIndex >= 0)
            {
                if (currAccNumber - acctNumbersTracker[currAccIndex - 1] <= 1)
                {
                    newAcct = acctNumbersTracker[currAccIndex - 1] + ((currAccNumber - acctNumbersTracker[currAccIndex-1]) / 2);
                    newAcct = (float)Math.Round((double)newAcct, 2);
                }
                else if (currAccNumber - acctNumbersTracker[currAccIndex - 1] > 1)
                {
                    // setGroup calls this overload only with a header number that prints with a
                    // decimal point, so totalHeader is nonzero there and one unit of the last
                    // decimal place is subtracted.
                    if (totalHeader != 0)
                        newAcct = GetSubstractNumberDecimal(currAccNumber);
                    else
                        newAcct = GetSubstractNumber(currAccNumber);
                }
            }

            else if (currAccIndex == -1)
            {   
                // there is no account with num = currAccNumber
                newAcct = currAccNumber - 1;
                // Avoids taking an existing number. Example: with 1999 already tracked and 2000
                // not, the total becomes 1999.5.
                int temp = acctNumbersTracker.IndexOf(newAcct);
                if (temp >= 0)
                    newAcct = newAcct + 0.5f;
            }

            return newAcct;
        }

        /// <summary>
        /// Same as the two-argument overload, except that a gap above 1 always uses
        /// GetSubstractNumber, which takes 1 off whole numbers. Example: tracker [..., 1450, 1500]
        /// and 1500 gives 1499.
        /// </summary>
        float createTotalAccNumber(float currAccNumber)
        {
            float newAcct = 0;
            int currAccIndex = acctNumbersTracker.IndexOf(currAccNumber);

            if (currAccIndex == acctNumbersTracker.Count - 1)  // last account
            {
                newAcct = currAccNumber - 1;
            }

            else if (currAccIndex >= 0)
            {
                if (currAccNumber - acctNumbersTracker[currAccIndex - 1] <= 1)
                {
                    newAcct = acctNumbersTracker[currAccIndex - 1] + ((currAccNumber - acctNumbersTracker[currAccIndex - 1]) / 2);
                    newAcct = (float)Math.Round((double)newAcct, 2);
                }
                else if (currAccNumber - acctNumbersTracker[currAccIndex - 1] > 1)
                {
                    newAcct = GetSubstractNumber(currAccNumber);
                }

            }
            else if (currAccIndex == -1)
            {
                // there is no account with num = currAccNumber
                newAcct = currAccNumber - 1;

                int temp = acctNumbersTracker.IndexOf(newAcct);
                if (temp >= 0)
                    newAcct = newAcct + 0.5f;


            }

            return newAcct;
        }

        /// <summary>
        /// Subtracts one unit of the last decimal place as printed by ToString: 12.5 gives about
        /// 12.4, 12.25 about 12.24, and 1.125 about 1.124. Whole numbers and values printed with
        /// more than three decimals come back unchanged.
        /// </summary>
        float GetSubstractNumberDecimal(float acctNumber)
        {
            int dotIndex = 0;
            string[] easySplit = acctNumber.ToString().Split('.');
            if (easySplit.Count() > 1)
                dotIndex = easySplit[1].Length;
            if (dotIndex == 1)
                acctNumber = acctNumber - 0.1f;
            else if (dotIndex == 2)
                acctNumber = acctNumber - 0.01f;
            else if (dotIndex == 3)
                acctNumber = acctNumber - 0.001f;

            return acctNumber;
        }

        /// <summary>
        /// Same as GetSubstractNumberDecimal, except that a whole number loses 1. Example: 1500
        /// gives 1499 and 1500.5 gives about 1500.4.
        /// </summary>
        float GetSubstractNumber(float acctNumber)
        {
            int dotIndex = 0;
            string[] easySplit = acctNumber.ToString().Split('.');
            if (easySplit.Count() > 1)
                dotIndex = easySplit[1].Length;
            if (dotIndex == 0)
                acctNumber = acctNumber - 1;
            else if (dotIndex == 1)
                acctNumber = acctNumber - 0.1f;
            else if (dotIndex == 2)
                acctNumber = acctNumber - 0.01f;
            else if (dotIndex == 3)
                acctNumber = acctNumber - 0.001f;

            return acctNumber;
        }

        /// <summary>
        /// One group row per normalized entry, in group order, with id equal to groupIndex (1 to
        /// 12); readBudget and getGroupId rely on this order.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> createGCOAentries()
        {
            List<GLGroupChartOfAccountsTable> glGroups = new List<GLGroupChartOfAccountsTable>();
            GLGroupChartOfAccountsTable glGroup = null;

            foreach (RoaOldTable roaEntry in oldRoaNormalizing)
            {
                glGroup = new GLGroupChartOfAccountsTable();
                glGroup.headerAccount = roaEntry.hAcctNum;
                glGroup.headerName = roaEntry.hAcctName;
                glGroup.totalAccount = roaEntry.tAcctNum;
                glGroup.totalName = roaEntry.tAcctName;
                glGroup.id = roaEntry.groupIndex;

                glGroups.Add(glGroup);
            }

            return glGroups;
        }

        /// <summary>
        /// accountActive is false only for the exact type text "Bank", compared case-sensitively;
        /// every other type is active.
        /// </summary>
        private bool getAccountType(ChartOfAccountsOld oldCoaEntry)
        {
            if (oldCoaEntry.acctType == "Bank")
                return false;
            else
                return true;
        }

        /// <summary>
        /// Converts the old detail accounts, meaning every type except "..Header" and "..Total",
        /// whose role the groups now play, into new chart rows. gcoaEntries must already exist,
        /// because getGroupId assigns each account the group whose header-to-total range contains
        /// its number. cashFlow is cast from float to short, dropping any decimals.
        /// </summary>
        private List<ChartOfAccountsTable> createCOAentries()
        {
            List<ChartOfAccountsTable> glCoa = new List<ChartOfAccountsTable>();

            ChartOfAccountsTable newCoaEntry = new ChartOfAccountsTable();

            List<ChartOfAccountsOld> detailedCoaEntries = oldChartOfAccounts.FindAll(i =>
                i.acctType != "..Header" &&
                i.acctType != "..Total"); 

            foreach (ChartOfAccountsOld oldCoaEntry in detailedCoaEntries)
            {
                newCoaEntry = new ChartOfAccountsTable();

                newCoaEntry.accountActive = getAccountType(oldCoaEntry);
                newCoaEntry.accountCashFlow = (short)oldCoaEntry.cashFlow;
                newCoaEntry.accountConsolidateThru = oldCoaEntry.consolidateThru;
                newCoaEntry.accountName = oldCoaEntry.acctName;
                newCoaEntry.accountNumber = oldCoaEntry.acctNumber;
                newCoaEntry.idGroup = getGroupId(oldCoaEntry.acctNumber);

                glCoa.Add(newCoaEntry);
            }

            return glCoa;
        }

        /// <summary>
        /// True when no letter is lowercase; digits, spaces and symbols are ignored. Example:
        /// "FIXED ASSETS" and "M-T LIABILITIES" get the prefix "TOTAL ", while "Other Assets" gets
        /// "Total ".
        /// </summary>
        private bool IsAllUpper(string input)
        {
            for (int i = 0; i < input.Length; i++)
            {
                if (Char.IsLetter(input[i]) && !Char.IsUpper(input[i]))
                    return false;
            }
            return true;
        }



        /// <summary>
        /// Returns the id of the first group, scanning in order, that is not a sub-group and whose
        /// header-to-total range includes the number. Example: with group 1 spanning 1000 to 1499
        /// and group 2 from 1500, account 1200 gets id 1.
        /// </summary>
        private long getGroupId(float accountNumber)
        {
            int i = 0;
            for (i = 0; i < gcoaEntries.Count; i++)
            {
                if (accountNumber >= gcoaEntries[i].headerAccount
                    && accountNumber <= gcoaEntries[i].totalAccount
                    && gcoaEntries[i].subGroup == false)
                {
                    break;
                }
            }

            return gcoaEntries[i].id;
        }

        private void createDir()
        {
            // adds new directory       
            string strPath = VeltaTec.dataPath + VeltaTec.companyId;

            Directory.CreateDirectory(strPath);

            string sourcePath = VeltaTec.dataPath + "Good" + @"\QB.mdf";
            string targetPath = strPath + @"\QB.mdf";
            System.IO.File.Copy(sourcePath, targetPath, true);

        }

        /// <summary>
        /// Looks for an existing "..Total" account exactly one unit of acctNumber's last printed
        /// decimal place below it. Example: 1500 looks for 1499, and 150.5 looks for about 150.4.
        /// An account of another type at that number, or no account, gives null, and setGroup then
        /// creates a total number.
        /// </summary>
        private ChartOfAccountsOld FindAvailableAccountForTotalheader(float acctNumber)
        {
            ChartOfAccountsOld found = null;
            int decimalChars = 0;
            string[] easySplit = acctNumber.ToString().Split('.');
            if (easySplit.Count() > 1)
                decimalChars = easySplit[1].Length;
            if (decimalChars == 0)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 1);
            else if (decimalChars == 1)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 0.1);
            else if (decimalChars == 2)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 0.01);
            else if (decimalChars == 3)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 0.001);

            if (found != null)
            {
                if (found.acctType == "..Total")
                    return found;
            }

            return null;
        }

        /// <summary>
        /// Decimal places are counted from the header number tHeader, not from acctNumber, and the
        /// account found is returned whatever its type. A header printed without decimals gives
        /// null. Example: header 10.05 and next start 11 look for 10.99.
        /// </summary>
        private ChartOfAccountsOld FindAvailableAccountForTotalheaderDecimal(float acctNumber, float tHeader)
        {
            ChartOfAccountsOld found = null;

            int decimals = 0;
            string[] easySplit = tHeader.ToString().Split('.');
            if (easySplit.Count() > 1)
                decimals = easySplit[1].Length;

            if (decimals == 1)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 0.1);
            else if (decimals == 2)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 0.01);
            else if (decimals == 3)
                found = oldChartOfAccounts.Find(i => i.acctNumber == acctNumber - 0.001);

            return found;
        }

        /// <summary>
        /// This methods performs a few tasks:
        ///     1) Checks if header entries exists in the Chart of Accounts file, 
        ///     because fixed assets don't have header entries, and will return null if 
        ///     it is dealing with fixed assets. Consequently, a hear acct name 
        ///     will be created.
        /// </summary>
        /// <param name="header"></param>
        /// <param name="total"></param>
        /// <param name="groupIndex"></param>
        /// <param name="groupName"></param>
        /// <returns></returns>
        private RoaOldTable setGroup(float header, float total, int groupIndex, string groupName)
        {
            // Builds one group. The header is a "..Header" account at the range start when one
            // exists; otherwise a number is made up, just before the first account if the start is
            // an ordinary account, or the start itself if no account has that number. The total is
            // a matching account just below the next range start, otherwise a made-up number. Each
            // made-up number is added to acctNumbersTracker and sorted in, so later groups avoid
            // it. Groups named "Total" and "Taxes" use those fixed names instead of the old
            // account names.
            RoaOldTable roas = new RoaOldTable();

            // actual stays 0 unless a real "..Header" account was found; its number then decides
            // how the total is searched for.
            float actual = 0;
            ChartOfAccountsOld headerRecord = oldChartOfAccounts.Find(i =>  i.acctNumber == header);

            if (headerRecord != null)
            {
                if (headerRecord.acctType == "..Header")
                {
                    //// QB created a header at all times
                    if (groupName == "Total" || groupName == "Taxes")
                        roas.hAcctName = groupName;     // total entries
                    else
                        roas.hAcctName = headerRecord.acctName;

                    roas.hAcctNum = headerRecord.acctNumber;
                    actual = roas.hAcctNum;

                    roas.groupIndex = groupIndex;

                }
                else
                {
                    //// fixed assets Group doesn't have a header entry
                    //// we must creat it and fix the prior Group
                    roas.hAcctName = groupName;

                    //// create header based on the acct number from the first account
                    roas.hAcctNum = createHeaderAccNumber(headerRecord.acctNumber);
                    roas.groupIndex = groupIndex;

                    acctNumbersTracker.Add(roas.hAcctNum);
                    acctNumbersTracker.Sort();
                }
            }
            else
            {
                roas.hAcctName = groupName;
                roas.hAcctNum = header;
                roas.groupIndex = groupIndex;

                acctNumbersTracker.Add(roas.hAcctNum);
                acctNumbersTracker.Sort();
            }

            //// will always return null on fized assets, the caller function knows how to deal with
            //// this "problemon"
            ChartOfAccountsOld totalRecord = null;
            // Example: a real header 100.05 prints with ".0", so the total is searched with the
            // header's two decimal places. A made-up header leaves actual at 0, and the whole-unit
            // search is used.
            if (actual.ToString().Contains(".0"))
                totalRecord = FindAvailableAccountForTotalheaderDecimal(total, actual);
            else
                totalRecord = FindAvailableAccountForTotalheader(total);

            if (totalRecord != null)
            {
                if (groupName == "Total" || groupName == "Taxes")
                    roas.tAcctName = "Total " + groupName;   // total entries
                else
                    roas.tAcctName = totalRecord.acctName;

                roas.tAcctNum = totalRecord.acctNumber;
                roas.groupIndex = groupIndex;
            }
            else
            {
                if (actual.ToString().Contains("."))    // we are dealing with consecutive total and header accounts under 1.000 number
                    roas.tAcctNum = createTotalAccNumber(total, actual);
                else
                    roas.tAcctNum = createTotalAccNumber(total);

                // Example: header "FIXED ASSETS" gives the total name "TOTAL FIXED ASSETS".
                if (IsAllUpper(roas.hAcctName))
                    roas.tAcctName = "TOTAL " + roas.hAcctName;
                else
                    roas.tAcctName = "Total " + roas.hAcctName;

                roas.groupIndex = groupIndex;
                
                acctNumbersTracker.Add(roas.tAcctNum);
                acctNumbersTracker.Sort();
            }

            return roas;
        }

        /// <summary>
        /// This function indexes QB's chart of account
        /// </summary>
        /// <param name="oldRoa">Must be supplied after performing all the validations steps</param>
        /// <returns></returns>
        private List<RoaOldTable> setHeadersAndTotals(RangeOfAccountsOld oldRoa)
        {
            // Builds the twelve groups in fixed order, each running from its range start up to
            // just below the next group's start. oldRoa must already be valid, with no zero starts
            // and strictly increasing starts. The last group ends at lastAccount, recomputed
            // below, and reviseEntries then adjusts the result.
            List<RoaOldTable> roas = new List<RoaOldTable>();

            // Current Asset group
            roas.Add(setGroup(oldRoa.currentAssets, oldRoa.fixedAssets, 1, "Total"));

            // Fixed Asset group
            roas.Add(setGroup(oldRoa.fixedAssets, oldRoa.otherAssets, 2, "FIXED ASSETS"));
            
            // Other Assets group
            roas.Add(setGroup(oldRoa.otherAssets, oldRoa.currentLiabilities, 3, "OTHER ASSETS"));
            
            // Current Liabilities group
            roas.Add(setGroup(oldRoa.currentLiabilities, oldRoa.longLiabilities, 4, "CURRENT LIABILITIES"));

            // Long Term Liabilities group
            roas.Add(setGroup(oldRoa.longLiabilities, oldRoa.capitalEquity, 5, "M-T LIABILITIES"));

            // Capital Equity group
            roas.Add(setGroup(oldRoa.capitalEquity, oldRoa.salesIncome, 6, "CAPITAL/EQUITY"));

            // Sales Income group
            roas.Add(setGroup(oldRoa.salesIncome, oldRoa.costSales, 7, "SALES INCOME"));

            // Cost Sales group
            roas.Add(setGroup(oldRoa.costSales, oldRoa.operatingExpenses, 8, "COST OF SALES"));

            // Operations Expenses group
            roas.Add(setGroup(oldRoa.operatingExpenses, oldRoa.otherIncome, 9, "OPERATING EXPENSES"));

            // Other Income group
            roas.Add(setGroup(oldRoa.otherIncome, oldRoa.otherExpenses, 10, "OTHER INCOME"));

            // Other Expenses group
            roas.Add(setGroup(oldRoa.otherExpenses, oldRoa.taxMisc, 11, "OTHER EXPENSES"));

            // Counts printed characters of taxMisc. Example: 9000 prints as "9000", four
            // characters, so lastAccount becomes 9999. Lengths outside 3 to 6 keep lastAccount as
            // read from the file.
            string strNumChars = oldRoa.taxMisc.ToString();
            if (strNumChars.Count() == 3)
                oldRoa.lastAccount = 999;
            else if (strNumChars.Count() == 4)
                oldRoa.lastAccount = 9999;
            else if (strNumChars.Count() == 5)
                oldRoa.lastAccount = 99999;
            else if (strNumChars.Count() == 6)
                oldRoa.lastAccount = 999999;

            // Total Tax/ Misc group
            roas.Add(setGroup(oldRoa.taxMisc, oldRoa.lastAccount, 12, "Taxes"));

            roas = reviseEntries(roas);

            return roas;
        }

        /// <summary>
        /// A group whose total equals its header gets a total of header + 0.5, and the twelfth
        /// group's total is always raised by 100. Example: a last total of 9998 becomes 10098,
        /// which widens the range that removeOldCoaOutOfRangeEntries keeps.
        /// </summary>
        private List<RoaOldTable> reviseEntries(List<RoaOldTable> roaEntries)
        {
            for (int i = 0; i < roaEntries.Count; i++)
            {
                if (roaEntries[i].hAcctNum == roaEntries[i].tAcctNum)
                {
                    roaEntries[i].tAcctNum = roaEntries[i].hAcctNum + 0.5f;    
                }

                // last account
                if (i == 11)
                    roaEntries[11].tAcctNum = roaEntries[11].tAcctNum + 100;
            }

            return roaEntries;
        }

        private List<RoaOldTable> reviseLastEntry(List<RoaOldTable> roaEntries)
        {
             if (roaEntries[11].hAcctNum == roaEntries[11].tAcctNum)
             {
                roaEntries[11].tAcctNum = roaEntries[11].tAcctNum + 100;    
             }

            return roaEntries;
        }

        /// <summary>
        /// Entry point to the validation phase
        /// </summary>
        /// <param name="roa"></param>
        /// <returns></returns>
        public bool verifyOldROAs(RangeOfAccountsOld roa)
        {
            if (checkForZero(roa))
                return false;
            else if (checkGreaterThan(roa))
                return false;
            else if (DiffGreaterThanOne(roa))
                return false;
            else
                return true;
        }
         
        /// <summary>
        /// Functions that determines if the new accounts should have more digits than the old 
        /// this is good, in cases which the client want to expand her chart of account.
        /// </summary>
        /// <param name="roa"></param>
        /// <returns></returns>
        public bool differentNumOfDigits(RangeOfAccountsOld roa)
        {
            // Compares the digit count of the integer part of the fixed-assets start with that of
            // the highest old account, the chart being sorted ascending. Example: 1500 against
            // 12500 compares 4 with 5 and returns true. A zero start or an empty chart counts as 0
            // digits.
            int numOfDigits = 0;
            int oldNumOfDigits = 0;

            if (roa.fixedAssets != 0)
                numOfDigits = (int)Math.Truncate(roa.fixedAssets).ToString().Length;
            if (oldChartOfAccounts.Count != 0)
                oldNumOfDigits = (int)Math.Truncate(oldChartOfAccounts[oldChartOfAccounts.Count - 1].acctNumber).ToString().Length;
            
            if (numOfDigits != oldNumOfDigits)
            {
                return true;
            }
            
            return false;
        }

        /// <summary>
        /// Returns true at the first of the twelve group starts that is 0; lastAccount is not
        /// checked.
        /// </summary>
        public bool checkForZero(RangeOfAccountsOld roa)
        {
            if (roa.currentAssets == 0)
            { return true; }
            else if (roa.fixedAssets == 0)
            {  return true; }
            else if (roa.otherAssets == 0)
            { return true; }
            else if (roa.currentLiabilities == 0)
            { return true; }
            else if (roa.longLiabilities == 0)
            { return true; }
            else if (roa.capitalEquity == 0)
            { return true; }
            else if (roa.salesIncome == 0)
            { return true; }
            else if (roa.costSales == 0)
            { return true; }
            else if (roa.operatingExpenses == 0)
            { return true; }
            else if (roa.otherIncome == 0)
            { return true; }
            else if (roa.otherExpenses == 0)
            { return true; }
            else if (roa.taxMisc == 0)
            { return true; }

            return false;
        }

        /// <summary>
        /// Returns true when a group start is not below the next one. Example: fixedAssets 1500 and
        /// otherAssets 1500.
        /// </summary>
        public bool checkGreaterThan(RangeOfAccountsOld roa)
        {
            if (roa.currentAssets >= roa.fixedAssets)
            { return true; }
            else if (roa.fixedAssets >= roa.otherAssets)
            { return true; }
            else if (roa.otherAssets >= roa.currentLiabilities)
            { return true; }
            else if (roa.currentLiabilities >= roa.longLiabilities)
            { return true; }
            else if (roa.longLiabilities >= roa.capitalEquity)
            { return true; }
            else if (roa.capitalEquity >= roa.salesIncome)
            {  return true; }
            else if (roa.salesIncome >= roa.costSales)
            { return true; }
            else if (roa.costSales >= roa.operatingExpenses)
            { return true; }
            else if (roa.operatingExpenses >= roa.otherIncome)
            { return true; }
            else if (roa.otherIncome >= roa.otherExpenses)
            { return true;}
            else if (roa.otherExpenses >= roa.taxMisc)
            { return true; }
            else if (roa.taxMisc >= roa.lastAccount)
            { return false; }

            return false;
        }

        public bool DiffGreaterThanOne(RangeOfAccountsOld roa)
        {
            // Returns true when any start is exactly 1 below the next. Example: currentAssets 1000
            // and fixedAssets 1001.
            if (roa.currentAssets - roa.fixedAssets == -1)
            { return true; }
            else if (roa.fixedAssets - roa.otherAssets == -1)
            { return true; }
            else if (roa.otherAssets - roa.currentLiabilities == -1)
            { return true; }
            else if (roa.currentLiabilities - roa.longLiabilities == -1)
            { return true; }
            else if (roa.longLiabilities - roa.capitalEquity == -1)
            { return true; }
            else if (roa.capitalEquity - roa.salesIncome == -1)
            { return true; }
            else if (roa.salesIncome - roa.costSales == -1)
            { return true; }
            else if (roa.costSales - roa.operatingExpenses == -1)
            { return true; }
            else if (roa.operatingExpenses - roa.otherIncome == -1)
            { return true; }
            else if (roa.otherIncome - roa.otherExpenses == -1)
            { return true; }
            else if (roa.otherExpenses - roa.taxMisc == -1)
            { return true; }
            return false;
        }

        #endregion
        
        #region "Read old QB Chart of Account"

        private OleDbConnection connectToMSDatabase(string companyId, string oldAmePath, string databaseName, string password)
        {
            // Builds a Jet 4.0 OLE DB connection to oldAmePath\companyId\databaseName with the
            // given database password; nothing is opened here. The path and password are
            // concatenated into the connection string exactly as given.
            string dataSource = oldAmePath + "\\" + companyId + "\\" + databaseName;
                        
            OleDbConnection cnt = new OleDbConnection(@"Provider=Microsoft.Jet.OLEDB.4.0; Password=" + password + "; Data Source=" + dataSource);

            return cnt; 
        }

        private RangeOfAccountsOld readOldRangeOfAccounts()
        {
            // Reads the first RangeofAccounts row through DigitVerification, so blank or
            // unparsable values become 0. On a database error the message goes only to the console
            // and every field stays 0. Either case makes checkForZero fire and routes the user to
            // the correction dialog.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM RangeofAccounts", msConnectGL);
            RangeOfAccountsOld roal = new RangeOfAccountsOld();
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                dr.Read();
                roal.currentAssets = DigitVerification(dr["CASSETS"].ToString());
                roal.fixedAssets = DigitVerification(dr["FXASSETS"].ToString());
                roal.otherAssets = DigitVerification(dr["OASSETS"].ToString());
                roal.currentLiabilities = DigitVerification(dr["CLIAB"].ToString());
                roal.longLiabilities = DigitVerification(dr["LIAB"].ToString());
                roal.capitalEquity = DigitVerification(dr["CPTLEQTY"].ToString());
                roal.salesIncome = DigitVerification(dr["SALESINC"].ToString());
                roal.costSales = DigitVerification(dr["COS"].ToString());
                roal.operatingExpenses = DigitVerification(dr["OPENSES"].ToString());
                roal.otherIncome = DigitVerification(dr["OINC"].ToString());
                roal.otherExpenses = DigitVerification(dr["OTHEREXPN"].ToString());
                roal.taxMisc = DigitVerification(dr["INCEXP"].ToString());
                roal.lastAccount = DigitVerification(dr["LASTRECORD"].ToString());
                dr.Close();
                msConnectGL.Close();
            }
            catch (OleDbException ex)
            {
                Console.WriteLine("Error Generated. Details: {0}",ex.Errors[0].Message);
            }
            return roal;
        }

        private float DigitVerification(string temp)
        {
            // Returns the parsed float, or 0 for empty or unparsable text, because TryParse sets
            // its out value to 0 when it fails. Example: "1500" gives 1500 and "15A0" gives 0.
            float numTemp = 0;

            if (temp != string.Empty)
            {
                bool flag = float.TryParse(temp, out numTemp);
                if (flag)
                    return  numTemp;
                else
                    return numTemp;
            }

            return numTemp;
        }
        
        private List<ChartOfAccountsOld> readOldChartOfAccounts()
        {
            // Reads every ChartofAccounts row and sorts by account number ascending, the order
            // setAcctNumbersTracker and differentNumOfDigits rely on. acctType is kept verbatim
            // and later compared with "..Header", "..Total" and "Bank". An empty result stops the
            // import in preImportGLHandler.
            OleDbCommand cmd = new OleDbCommand("SELECT * FROM ChartofAccounts", msConnectGL);
            List<ChartOfAccountsOld> chartOfAccounts = new List<ChartOfAccountsOld>();
            try
            {
                msConnectGL.Open();

                OleDbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    ChartOfAccountsOld chart = new ChartOfAccountsOld();
                    
                    chart.acctNumber = DigitVerification(dr["AcctNumber"].ToString());
                    chart.acctName = dr["AcctName"].ToString();
                    chart.acctType = dr["AcctType"].ToString();
                    chart.cashFlow = DigitVerification(dr["CashFlowCat"].ToString()); 
                    chart.consolidateThru = DigitVerification(dr["ConsolidateThru"].ToString());
                    chartOfAccounts.Add(chart);
                }
                dr.Close();
                msConnectGL.Close();

                chartOfAccounts = chartOfAccounts.OrderBy(i => i.acctNumber).ToList();
            }
            catch (OleDbException ex)
            {
                Console.WriteLine("Error Generated. Details: {0}",  ex.Errors[0].Message);
            }
            return chartOfAccounts.ToList();
        }

        #endregion
    }
}
