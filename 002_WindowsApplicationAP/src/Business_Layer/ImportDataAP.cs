/*
 * Imports accounts-payable setup, invoices and check payments from an older Access store into the
 * current system, and all of it runs inside the five-argument constructor. That constructor builds
 * Jet connections and loads charts of accounts, departments, vendors and checking accounts through
 * APController into lookup lists and dictionaries. It may ask the user to confirm the payables
 * account, then saves the setup and the ledger data. Old invoices (prepaidinfo) are joined to
 * their GL distribution rows (glinfo) and checks (checkinfo) by PostID, and ids are numbered in
 * memory before bulk saves. Rows whose vendor, department, account or checking account cannot be
 * matched are skipped and described in the errors list, which is written to a log at the end.
 */
using System;
using System.Data.OleDb;
using System.Linq;
using System.Windows.Forms;
using System.Collections.Generic;
using WindowsApplication_AP.Presentation_Layer;

namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Every method is private, so the work happens only through construction with the
    /// five-argument constructor.
    /// </summary>
    public class ImportDataAP
    {       
        /// <summary>
        /// Password text placed into each Jet connection string that connectToMSDatabase builds.
        /// </summary>
        private string flipFlop;

        /// <summary>
        /// Built from the same folder and password as the other two connections. None of the three
        /// is opened until a reader needs it.
        /// </summary>
        private OleDbConnection msConnectGL;

        /// <summary>
        /// Shared by all four readers below. Each opens it before its query and closes it
        /// afterwards, so the readers must run one after another, never nested.
        /// </summary>
        private OleDbConnection msConnectAP;

        private OleDbConnection msConnectBusiness;

        /// <summary>
        /// Supplies the current system's reference lists and receives every save. Only the
        /// five-argument constructor creates it, so the methods below depend on that constructor
        /// having run.
        /// </summary>
        private APController apc;

        /// <summary>
        /// Messages for rows that could not be mapped. A row that adds a message is left out of the
        /// saves, and ImportAP writes the list to the log when it is not empty.
        /// </summary>
        private List<string> errors;

        private LogAPFile apLog;

        /// <summary>
        /// Loaded once by InitData. The dictionaries below are built from three of them, vendors is
        /// also searched directly for names, and mainCheckingAccounts is searched for old checking
        /// ids.
        /// </summary>
        private List<ChartOfAccounts> coas;
        private List<MainDepartments> depts;
        private List<MainVendor> vendors;
        private List<MainCheckingAccounts> mainCheckingAccounts;

        /// <summary>
        /// Maps an account number to the new account id. The key is a float so that text account
        /// numbers from old GL rows, parsed with float.Parse, can match; for example "1010" and
        /// "1010.0" both give 1010f.
        /// </summary>
        private Dictionary<float, long> coaDict;
        private Dictionary<string, long> deptDict;

        /// <summary>
        /// Keys are upper-cased vendor ids, so lookups must upper-case too, as SetAPLedgerEntry
        /// does.
        /// </summary>
        private Dictionary<string, long> vendorDict;

        private string year;

        /// <summary>
        /// Cutoff used both as a #date# literal in the Access queries and through
        /// Convert.ToDateTime for GetGLLedgerPostedFromGL. Jet reads #...# literals as
        /// month/day/year, while Convert.ToDateTime follows the current culture.
        /// </summary>
        private string strStartDate;

        /// <summary>
        /// Payables account id chosen in the verification dialog. Zero leaves apSetup.idCoa as
        /// ReadSetupOld produced it.
        /// </summary>
        private long idAccountsPayable;


        /// <summary>
        /// Sets only default field values and shows the caution message. It opens no connections,
        /// creates no controller and starts no import.
        /// </summary>
        public ImportDataAP(string companyId,
                     string new_dbConnectionString,
                     string old_path)
        {
            this.flipFlop = "<ACCESS_DB_PASSWORD>";

            #region Old Path to Access DB
            this.msConnectGL = null;

            this.msConnectAP = null;

            this.msConnectBusiness = null;
            #endregion

            this.apc = null;

            this.errors = new List<string>();

            this.apLog = null;

            this.coas = null;
            this.depts = null;
            this.vendors = null;
            this.mainCheckingAccounts = null;

            this.coaDict = new Dictionary<float, long>();
            this.deptDict = new Dictionary<string, long>();
            this.vendorDict = new Dictionary<string, long>();

            this.year = string.Empty;

            this.strStartDate = "01/01/2016";

            idAccountsPayable = 0;

            MessageBox.Show("Caution. This feature will import working" +
                "data and historical data.", "Import",
                MessageBoxButtons.OK, MessageBoxIcon.Information);


        }

        /// <summary>
        /// Runs the whole import as a side effect of construction. The user may see a verification
        /// dialog, and records are written through APController before the constructor returns.
        /// </summary>
        public ImportDataAP(string companyId,
                     string programPath,
                     string dataPath,
                     string dbConnectionString,
                     string oldAmePath)
        {
            this.flipFlop = "<ACCESS_DB_PASSWORD>";

            this.msConnectGL = null;

            this.msConnectAP = null;

            this.msConnectBusiness = null;

            this.apc = null;

            this.errors = new List<string>();

            this.apLog = null;

            this.coas = null;
            this.depts = null;
            this.vendors = null;
            this.mainCheckingAccounts = null;

            this.coaDict = new Dictionary<float, long>();
            this.deptDict = new Dictionary<string, long>();

            this.vendorDict = new Dictionary<string, long>();


            this.year = string.Empty;
            // Only rows dated on or after this day are read: entryDate for prepaidinfo and glinfo,
            // datepaid for checkinfo.
            this.strStartDate = "1/1/2017";


            this.idAccountsPayable = 0;

            // Each connection points at oldAmePath\companyId\name and is only created here. A
            // reader opens it later when needed.
            this.msConnectGL = this.connectToMSDatabase(companyId, oldAmePath, "gledger", flipFlop);

            this.msConnectAP = this.connectToMSDatabase(companyId, oldAmePath, "apledger", flipFlop);

            this.msConnectBusiness = this.connectToMSDatabase(companyId, oldAmePath, "business", flipFlop);

            // Called before APController and LogAPFile are constructed, so both are created after
            // the import paths are set.
            APGlobalVariables.setPathsForImportAP(companyId, programPath, dataPath, dbConnectionString);

            this.apc = new APController();

            this.apLog = new LogAPFile();

            // Must run before VerifyAccountsPayable and ImportAP, which search coas and the
            // dictionaries.
            this.InitData();

            // Stays true when GL has no posted ledger from the cutoff date, so the import then
            // runs without asking about the payables account. When GL has one, the user's answer
            // decides.
            bool verified = true;

            // APSetupImportHandler queries this again with the same date to decide the accrual
            // setting.
            if(this.apc.GetGLLedgerPostedFromGL(Convert.ToDateTime(strStartDate)))
            {
                verified = this.VerifyAccountsPayable();
            }

            if(verified)
                this.ImportAP();
        }

        /// <summary>
        /// Shows the verification form and tells it whether an ACCOUNTS PAYABLE account exists,
        /// along with its id. Returns true and stores the form's idAccountsPayable only when the
        /// dialog closes with OK. Any other result, such as closing the window, stops the
        /// constructor from importing.
        /// </summary>
        private bool VerifyAccountsPayable()
        {
            frmImportAccountPayableVerification frmVerification = null;

            // Matching ignores case by upper-casing both sides. If several accounts share the
            // name, the first one found wins.
            ChartOfAccounts coa = this.coas.Find(i => i.accountName.ToUpper() == "ACCOUNTS PAYABLE");

            if (coa != null) // ap is defined as a chart of account entry in GL
            {
                frmVerification =
                    new frmImportAccountPayableVerification(true,
                                                             coa.id);

                frmVerification.VisualStyle = APGlobalVariables.visualStyle;

                frmVerification.ShowDialog();

                if (frmVerification.DialogResult == DialogResult.OK)
                {
                    this.idAccountsPayable = frmVerification.idAccountsPayable;

                    return true;
                }
                else
                    return false;
                    
            }

            else // not defined
            {
                // With no such account the form gets false and id 0, so the chosen id comes only
                // from what the user picks there.
                frmVerification =
                    new frmImportAccountPayableVerification(false,
                                                             0);

                frmVerification.VisualStyle = APGlobalVariables.visualStyle;

                frmVerification.ShowDialog();

                if (frmVerification.DialogResult == DialogResult.OK)
                {
                    this.idAccountsPayable = frmVerification.idAccountsPayable;

                    return true;
                }
                else
                    return false;
            }
        }

        /// <summary>
        /// Builds the connection but does not open it. For example, oldAmePath C:\Old, companyId 7
        /// and databaseName apledger give Data Source C:\Old\7\apledger with the Jet 4.0 provider.
        /// </summary>
        private OleDbConnection connectToMSDatabase(string companyId,
                                                    string oldAmePath,
                                                    string databaseName,
                                                    string password)
        {
            string location = oldAmePath + @"\"
                                + companyId +
                                    @"\" + databaseName;

            OleDbConnection result = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" +
                                                        "Jet OLEDB:Database Password=" +
                                                        password +
                                                        ";Data Source=" +
                                                        location);

            return result;
        }

        /// <summary>
        /// Setup is saved before the ledger import. Errors from both steps are reported together in
        /// one log entry and one message.
        /// </summary>
        private void ImportAP()
        {
            this.APSetupImportHandler();

            this.APLedgerImportHandler();

            if (this.errors.Count > 0)
            {
                this.apLog.Entry(errors);
                string s = "ERRORS FOUND WHILE IMPORTING: For a log of the errors, find the file: ";
                MessageBox.Show(s + this.apLog.ErrorLogPath(), "Import",
                                 MessageBoxButtons.OK, MessageBoxIcon.Information);
            }

        }

        /// <summary>
        /// Loads the four lists and builds the three dictionaries from them. The Add calls throw
        /// ArgumentException on a repeated account number, department id or upper-cased vendor id,
        /// which ends the constructor before any import.
        /// </summary>
        private void InitData()
        {
            this.coas = this.apc.populateChartOfAccounts();
            this.vendors = this.apc.populateMainVendors();
            this.depts = this.apc.populateMainDepartments();
            this.mainCheckingAccounts = this.apc.populateMainCheckingAccounts();

            this.SetCoaDictionary();
            this.SetDeptDictionary();
            this.SetVendorDictionary();
        }

        /// <summary>
        /// Copies the old Setup row into an APSetup and saves it. Accrual mode is turned off when
        /// GL has no posted ledger from the cutoff, even if the old setting asked for it. A
        /// payables account chosen in the dialog replaces the setup's account.
        /// </summary>
        private void APSetupImportHandler()
        {
            APSetup apSetup = this.ReadSetupOld();

            if(!this.apc.GetGLLedgerPostedFromGL(Convert.ToDateTime(strStartDate)))
            {
                apSetup.accrualTransaction = false;
            }

            if (idAccountsPayable != 0)
                apSetup.idCoa = idAccountsPayable;

            this.apc.saveAPSetup(apSetup);  

        }

        /// <summary>
        /// Returns the id of the first account named ACCOUNTS PAYABLE, ignoring case, or 0 when
        /// there is none.
        /// </summary>
        private long SetAccountPayable()
        {
            long result = 0;

            ChartOfAccounts coa = this.coas.Find(i => i.accountName.ToUpper() == "ACCOUNTS PAYABLE");

            if (coa != null)
                result = coa.id;

            return result;
        }

        /// <summary>
        /// Builds all AP records in memory, then saves them in four bulk calls. For each old
        /// invoice it sums and converts the matching glinfo rows into detail lines, links the GL
        /// ledger when the invoice was posted, and turns each matching checkinfo row into one
        /// payment plus one payment detail. An invoice is dropped, together with its checks, when
        /// its vendor or any detail's department or account cannot be resolved.
        /// </summary>
        private void APLedgerImportHandler()
        {
            List<GLInfoOld> glInfoEntries = this.ReadGLInfoOld();

            List<PrePaidInfoOld> prepaidInfoEntries = this.ReadPrePaidInfoOld();

            List<CheckInfoOld> checkInfoEntries = this.ReadCheckInfoOld();



            List<AP_Ledger> apLedgerEntries = new List<AP_Ledger>();
            AP_Ledger apLedgerEntry = null;

            List<AP_LedgerDetails> apLedgerDetails = new List<AP_LedgerDetails>();

            // Collects the details of every kept invoice, all saved in one call after the loop.
            List<AP_LedgerDetails> apLedgerDetailsTotes = new List<AP_LedgerDetails>();

            List<AP_Payments> apPaymentsEntries = new List<AP_Payments>();
            AP_Payments apPaymentEntry = null;

            List<AP_PaymentDetails> apPaymentDetailsEntries = new List<AP_PaymentDetails>();
            AP_PaymentDetails apPaymentDetailsEntry = null;

            // Local counters that number ledger and payment ids from 1. This local shadows the
            // field of the same name, which keeps the dialog's account id.
            long idAccountsPayable = 1;

            long idPayments = 1;

            Ledger glLedgerEntry = new Ledger();


            foreach (PrePaidInfoOld prepaidInfo in prepaidInfoEntries)
            {
                // PostID is compared as text. An invoice with no matching rows keeps amount 0.
                List<GLInfoOld> glInfoEntriesFiltered = glInfoEntries.FindAll(i => i.postID == prepaidInfo.postID);
                
                decimal amount = 0;

                // Reset on each pass. An invoice with no glinfo rows keeps this empty, non-null
                // list and is still saved.
                apLedgerDetails = new List<AP_LedgerDetails>();

                if (glInfoEntriesFiltered.Count > 0)
                    amount = glInfoEntriesFiltered.Sum(i => i.amount);

                // Returns null when the vendor id cannot be found. The invoice is then skipped,
                // and its id is not used up.
                apLedgerEntry = this.SetAPLedgerEntry(prepaidInfo, amount);

                if (apLedgerEntry != null)
                {
                    // The id is given before it is known whether the invoice will be kept. The
                    // counter moves on only when the entry is added, so a dropped invoice's id
                    // goes to the next one. For invoices A, B, C where B's department is missing,
                    // A gets 1, B is tried with 2, and C gets 2.
                    apLedgerEntry.Id = idAccountsPayable;

                    if (prepaidInfo.postedToGL)
                    {
                        // glPostID must parse as a long whenever postedToGL is true, because
                        // long.Parse throws otherwise. If no GL ledger is found, IdLedger and
                        // DatePostedGL stay unset.
                        glLedgerEntry = this.apc.GetGLLedger(long.Parse(prepaidInfo.glPostID));

                        if (glLedgerEntry != null)
                        {
                            apLedgerEntry.IdLedger = glLedgerEntry.id;
                            apLedgerEntry.DatePostedGL = glLedgerEntry.entryDate;
                        }
                            
                    }

                    if (glInfoEntriesFiltered.Count > 0)
                    {
                        // Same sum as amount above; for example, rows of 40.00 and 60.00 give an
                        // OriginalAmount of 100.00.
                        apLedgerEntry.OriginalAmount = glInfoEntriesFiltered.Sum(i => i.amount);
                        apLedgerDetails = this.SetAPLedgerDetailsEntries(glInfoEntriesFiltered, apLedgerEntry);

                        if (apLedgerDetails != null) // Note: apLedgerDetails could be null if there was an error saving the ledger detail entry
                        {
                            if(apLedgerDetails.Count > 0)
                                apLedgerDetailsTotes.AddRange(apLedgerDetails);
                        }
                    }

                    // A null detail list means a department or account lookup failed, and its
                    // message is already in errors. In that case neither the invoice nor its
                    // checks are added.
                    if(apLedgerDetails != null)
                    {
                        apLedgerEntries.Add(apLedgerEntry);
                        idAccountsPayable++;
                    }

                    if (apLedgerDetails != null) 
                    {
                        // Each check row with the same PostID becomes its own payment with its own
                        // id. An invoice paid by two checks therefore gives two payments and two
                        // payment details.
                        List<CheckInfoOld> checkInfoEntriesFiltered = checkInfoEntries.FindAll(i => i.postID == prepaidInfo.postID);

                        if (checkInfoEntriesFiltered.Count > 0)
                        {
                            foreach (CheckInfoOld checkInfoOld in checkInfoEntriesFiltered)
                            {
                                // A null payment means its checking account was not found. That
                                // check is skipped without using an id.
                                apPaymentEntry = this.SetAPPaymentsEntry(checkInfoOld, idPayments);

                                if (apPaymentEntry != null)
                                {
                                    // Kickback... Then set Ledger Id if PostedGL is true... using glId.
                                    if (checkInfoOld.postedGL)
                                    {
                                        glLedgerEntry = this.apc.GetGLLedger(long.Parse(checkInfoOld.glPostID));

                                        if (glLedgerEntry != null)
                                        {
                                            apPaymentEntry.IdLedger = glLedgerEntry.id;
                                            // The posted date is taken from the invoice's date,
                                            // replacing the datePostedGL copied from the check
                                            // row.
                                            apPaymentEntry.DatePostedGL = prepaidInfo.invoiceDate;
                                        }
                                        

                                    }

                                    // The detail points to the invoice through apLedgerEntry.Id
                                    // and to the payment through idPayments, so both must be used
                                    // before idPayments is incremented.
                                    apPaymentDetailsEntry = this.SetAPPaymentsDetailsEntry(checkInfoOld,
                                                                                           apLedgerEntry,
                                                                                           idPayments);
                                    apPaymentsEntries.Add(apPaymentEntry);
                                    apPaymentDetailsEntries.Add(apPaymentDetailsEntry);
                                    idPayments++;

                                }

                            }
                        }
                    }
                    
                    

                }
            }

            // Saves run after the loop: ledger first, then its details, which carry the ledger ids
            // numbered from 1 above; then payments and their details, after their own reset call.
            this.apc.ResetPKAPLedger();

            this.apc.SaveAPLedgerFast(apLedgerEntries);
            this.apc.SaveAPLedgerDetailsFast(apLedgerDetailsTotes);

            this.apc.ResetPKAPPayments();

            this.apc.SaveAPPaymentsFast(apPaymentsEntries);
            this.apc.SaveAPPaymentsDetailsFast(apPaymentDetailsEntries);
        }

        /// <summary>
        /// Performs the same read, mapping and bulk-save steps as APLedgerImportHandler, with the
        /// same id numbering from 1.
        /// </summary>
        private void APLedgerImportHandler2()
        {
            List<GLInfoOld> glInfoEntries = this.ReadGLInfoOld();

            List<PrePaidInfoOld> prepaidInfoEntries = this.ReadPrePaidInfoOld();

            List<CheckInfoOld> checkInfoEntries = this.ReadCheckInfoOld();



            List<AP_Ledger> apLedgerEntries = new List<AP_Ledger>();
            AP_Ledger apLedgerEntry = null;

            List<AP_LedgerDetails> apLedgerDetails = new List<AP_LedgerDetails>();

            List<AP_LedgerDetails> apLedgerDetailsTotes = new List<AP_LedgerDetails>();

            List<AP_Payments> apPaymentsEntries = new List<AP_Payments>();
            AP_Payments apPaymentEntry = null;

            List<AP_PaymentDetails> apPaymentDetailsEntries = new List<AP_PaymentDetails>();
            AP_PaymentDetails apPaymentDetailsEntry = null;

            long idAccountsPayable = 1;

            long idPayments = 1;

            Ledger glLedgerEntry = new Ledger();


            foreach (PrePaidInfoOld prepaidInfo in prepaidInfoEntries)
            {
                List<GLInfoOld> glInfoEntriesFiltered = glInfoEntries.FindAll(i => i.postID == prepaidInfo.postID);

                decimal amount = 0;

                if (glInfoEntriesFiltered.Count > 0)
                    amount = glInfoEntriesFiltered.Sum(i => i.amount);

                apLedgerEntry = this.SetAPLedgerEntry(prepaidInfo, amount);

                if (apLedgerEntry != null)
                {
                    apLedgerEntry.Id = idAccountsPayable;

                    if (prepaidInfo.postedToGL)
                    {
                        glLedgerEntry = this.apc.GetGLLedger(long.Parse(prepaidInfo.glPostID));

                        if (glLedgerEntry != null)
                        {
                            apLedgerEntry.IdLedger = glLedgerEntry.id;
                            apLedgerEntry.DatePostedGL = glLedgerEntry.entryDate;
                        }

                    }

                    if (glInfoEntriesFiltered.Count > 0)
                    {
                        apLedgerEntry.OriginalAmount = glInfoEntriesFiltered.Sum(i => i.amount);
                        apLedgerDetails = this.SetAPLedgerDetailsEntries(glInfoEntriesFiltered, apLedgerEntry);

                        if (apLedgerDetails != null) // Note: apLedgerDetails could be null if there was an error saving the ledger detail entry
                        {
                            if (apLedgerDetails.Count > 0)
                                apLedgerDetailsTotes.AddRange(apLedgerDetails);
                        }
                    }

                    if (apLedgerDetails != null)
                    {
                        apLedgerEntries.Add(apLedgerEntry);
                        idAccountsPayable++;
                    }

                    if (apLedgerDetails != null)
                    {
                        List<CheckInfoOld> checkInfoEntriesFiltered = checkInfoEntries.FindAll(i => i.postID == prepaidInfo.postID);

                        if (checkInfoEntriesFiltered.Count > 0)
                        {
                            foreach (CheckInfoOld checkInfoOld in checkInfoEntriesFiltered)
                            {
                                apPaymentEntry = this.SetAPPaymentsEntry(checkInfoOld, idPayments);

                                if (apPaymentEntry != null)
                                {
                                    // Kickback... Then set Ledger Id if PostedGL is true... using glId.
                                    if (checkInfoOld.postedGL)
                                    {
                                        glLedgerEntry = this.apc.GetGLLedger(long.Parse(checkInfoOld.glPostID));

                                        if (glLedgerEntry != null)
                                        {
                                            apPaymentEntry.IdLedger = glLedgerEntry.id;
                                            apPaymentEntry.DatePostedGL = prepaidInfo.invoiceDate;
                                        }


                                    }

                                    apPaymentDetailsEntry = this.SetAPPaymentsDetailsEntry(checkInfoOld,
                                                                                           apLedgerEntry,
                                                                                           idPayments);
                                    apPaymentsEntries.Add(apPaymentEntry);
                                    apPaymentDetailsEntries.Add(apPaymentDetailsEntry);
                                    idPayments++;

                                }

                            }
                        }
                    }



                }
            }

            this.apc.ResetPKAPLedger();

            this.apc.SaveAPLedgerFast(apLedgerEntries);
            this.apc.SaveAPLedgerDetailsFast(apLedgerDetailsTotes);

            this.apc.ResetPKAPPayments();

            this.apc.SaveAPPaymentsFast(apPaymentsEntries);
            this.apc.SaveAPPaymentsDetailsFast(apPaymentDetailsEntries);
        }

        /// <summary>
        /// Builds one payment from a group of check rows. Check number, dates, vendor and checking
        /// account come from the first row, and the amount comes from all rows. An empty list
        /// throws on the first index. The method returns null and logs an error when the checking
        /// account is unknown.
        /// </summary>
        private AP_Payments SetAPPaymentsEntries(List<CheckInfoOld> checkInfoOldEntries, long idAPPayments)
        {
            AP_Payments result = null;

            result = new AP_Payments();

            result.Id = idAPPayments;

            result.CheckNumber = checkInfoOldEntries[0].checkNumber;

            result.CheckDate = checkInfoOldEntries[0].checkDate;

            result.PostedGL = checkInfoOldEntries[0].postedGL;

            result.DatePostedGL = checkInfoOldEntries[0].datePostedGL;

            result.AmtToPay = checkInfoOldEntries[0].amountPaid;

            // The sum replaces the first row's amount; for example, rows paying 100.00 and 25.00
            // give 125.00.
            result.AmtToPay = checkInfoOldEntries.Sum(i => i.amountPaid);

            result.CreatedDate = DateTime.Today;

            result.VendorName = this.GetVendorName(checkInfoOldEntries[0].vendorID);

            // Old checking ids are matched as text against oldAccountID of the current checking
            // accounts.
            MainCheckingAccounts mainCheckingAccount = mainCheckingAccounts.Find(i => i.oldAccountID ==
                                                                                  checkInfoOldEntries[0].checkingID);

            if (mainCheckingAccount != null)
                result.CheckingAccount = mainCheckingAccount.id.ToString();

            else
            {
                string part1 = "Check Date: " + result.CheckDate.Value.ToShortDateString() + ", " +
                                   "Check#: " + result.CheckNumber + ", " + "Amount: " + result.AmtToPay.ToString();
                this.errors.Add("DATA POINT ERROR: Something wrong in parsing entry contained with: " + part1 +
                                   ". It was entered with the checking account ID: " + checkInfoOldEntries[0].checkingID +
                                   ", but we could not find a corresponding checking account in your database");
                return null;
            }

            return result;

        }

        /// <summary>
        /// Maps a single check row the same way SetAPPaymentsEntries maps a group. The amount is
        /// that row's amountPaid, and the id is the caller's counter.
        /// </summary>
        private AP_Payments SetAPPaymentsEntry(CheckInfoOld checkInfoOldEntry, long idAPPayments)
        {
            AP_Payments result = null;

            result = new AP_Payments();

            result.Id = idAPPayments;
            
            result.CheckNumber = checkInfoOldEntry.checkNumber;

            result.CheckDate = checkInfoOldEntry.checkDate;

            result.PostedGL = checkInfoOldEntry.postedGL;

            result.DatePostedGL = checkInfoOldEntry.datePostedGL;

            result.AmtToPay = checkInfoOldEntry.amountPaid;

            result.CreatedDate = DateTime.Today;

            result.VendorName = this.GetVendorName(checkInfoOldEntry.vendorID);

            MainCheckingAccounts mainCheckingAccount = mainCheckingAccounts.Find(i => i.oldAccountID ==
                                                                                  checkInfoOldEntry.checkingID);

            // CheckingAccount stores the new account id as text.
            if (mainCheckingAccount != null)
                result.CheckingAccount = mainCheckingAccount.id.ToString();

            else
            {
                // CheckDate.Value throws when the row had no CheckDate, because the reader sets
                // that field only for a non-empty column.
                string part1 = "Check Date: " + result.CheckDate.Value.ToShortDateString() + ", " +
                                   "Check#: " + result.CheckNumber + ", " + "Amount: " + result.AmtToPay.ToString();
                this.errors.Add("DATA POINT ERROR: Something wrong in parsing entry contained with: " + part1 +
                                   ". It was entered with the checking account ID: " + checkInfoOldEntry.checkingID +
                                   ", but we could not find a corresponding checking account in your database");
                return null;
            }

            return result;

        }

        /// <summary>
        /// Builds the link between one payment and one invoice. Invoice number and amounts come
        /// from the check row, and the invoice date comes from the ledger entry.
        /// </summary>
        private AP_PaymentDetails SetAPPaymentsDetailsEntry(CheckInfoOld checkInfoOldEntry, AP_Ledger apLedger, long idAPPayments)
        {
            AP_PaymentDetails result = new AP_PaymentDetails();

            result.InvoiceNumber = checkInfoOldEntry.invoiceNumber;

            result.AmtDue = checkInfoOldEntry.amountDue;

            result.AmtPaid = checkInfoOldEntry.amountPaid;

            result.AmtDiscount = checkInfoOldEntry.discount;

            result.IdAPPayments = idAPPayments;

            result.IdAPLedger = apLedger.Id;

            result.InvoiceDate = apLedger.InvoiceDate;

            return result;
        }

        /// <summary>
        /// Makes one payment detail per check row, all tied to the same payment id and invoice.
        /// Unlike SetAPPaymentsDetailsEntry, the invoice number comes from the ledger entry rather
        /// than the check row.
        /// </summary>
        private List<AP_PaymentDetails> SetAPPaymentsDetailsEntries(List<CheckInfoOld> checkInfoOldEntries, AP_Ledger apLedger,
                                                                    long idAPPayments)
        {
            List<AP_PaymentDetails> result = new List<AP_PaymentDetails>();

            AP_PaymentDetails apPaymentDetail = null;

            foreach (CheckInfoOld checkInfoOldEntry in checkInfoOldEntries)
            {

                apPaymentDetail = new AP_PaymentDetails();

                apPaymentDetail.InvoiceNumber = apLedger.InvoiceNum;

                apPaymentDetail.AmtDue = checkInfoOldEntry.amountDue;

                apPaymentDetail.AmtPaid = checkInfoOldEntry.amountPaid;

                apPaymentDetail.AmtDiscount = checkInfoOldEntry.discount;

                apPaymentDetail.IdAPPayments = idAPPayments;

                apPaymentDetail.IdAPLedger = apLedger.Id;

                apPaymentDetail.InvoiceDate = apLedger.InvoiceDate;

                result.Add(apPaymentDetail);
            }

            return result;

            
        }

        /// <summary>
        /// Returns an empty string when the vendor id is not in the list. The match is exact,
        /// without the upper-casing used for vendorDict.
        /// </summary>
        private string GetVendorName(string vendorId)
        {
            string result = string.Empty;

            MainVendor vendor = vendors.Find(i => i.vendorID == vendorId);

            if(vendor != null)
            {
                result = vendor.vendorName;
            }

            return result;
        }

        /// <summary>
        /// Copies an old invoice row into a new ledger entry. A row with a vendor id must resolve
        /// to a vendor, or the method logs an error and returns null. A row without one keeps its
        /// free-text vendor name in VendorItemDesc instead.
        /// </summary>
        private AP_Ledger SetAPLedgerEntry(PrePaidInfoOld prepaidInfo, decimal amount)
        {
            AP_Ledger result = new AP_Ledger();

            result = new AP_Ledger();

            result.InvoiceNum = prepaidInfo.invoiceNum;
            result.EntryDate = prepaidInfo.entryDate;
            result.InvoiceDate = prepaidInfo.invoiceDate;
            result.DueDate = prepaidInfo.dueDate;
            result.Balance = prepaidInfo.balance;
            result.ItemDescription = prepaidInfo.itemDescription;
            result.Paid = prepaidInfo.paid;
            result.PostedToGL = prepaidInfo.postedToGL;
            result.Recurring = prepaidInfo.reccurring;

            result.ReferenceNo = string.Empty; // always set to nil on import

            if (prepaidInfo.vendorID != string.Empty)
            {
                // Upper-cased and trimmed at the end to match the upper-cased vendorDict keys.
                long idVendor = this.GetIdVendor(prepaidInfo.vendorID.ToUpper().TrimEnd());

                result.VendorItemDesc = string.Empty;

                if (idVendor != 0)
                    result.IdVendor = idVendor;
                else
                {
                    // The amount in the message is the glinfo sum passed in by the caller, because
                    // OriginalAmount has not been set yet.
                    string part1 = "Invoice Date: " + result.InvoiceDate.Value.ToShortDateString() + ", " +
                                  "Invoice Number: " + result.InvoiceNum + ", " + "Amount: " + amount.ToString();
                    this.errors.Add("DATA POINT ERROR: Something wrong in parsing entry contained with: " + part1 + 
                                     ". It was entered with the vendor id: " + prepaidInfo.vendorID + 
                                     ", but we could not find a corresponding vendor in your database");
                    return null;

                }
            }
            else
                result.VendorItemDesc = prepaidInfo.vendorName;

            result.CreatedDate = DateTime.Today;

            return result;
        }

        /// <summary>
        /// Turns each GL row of an invoice into a detail line. A department or account is looked up
        /// only when one is given. The first row that fails either lookup makes the method return
        /// null, so no partial list is ever returned.
        /// </summary>
        private List<AP_LedgerDetails> SetAPLedgerDetailsEntries(List<GLInfoOld> glInfoOldEntries, AP_Ledger apLedger)
        {
            List<AP_LedgerDetails> result = new List<AP_LedgerDetails>();

            AP_LedgerDetails apLedgerDetailsEntry =  null;

            foreach (GLInfoOld glInfoOld in glInfoOldEntries)
            {
                apLedgerDetailsEntry = new AP_LedgerDetails();

                apLedgerDetailsEntry.IdAPLedger = apLedger.Id;

                apLedgerDetailsEntry.Amount = glInfoOld.amount;

                if (glInfoOld.departmentID != string.Empty)
                {
                    long idDept = this.GetIdDept(glInfoOld.departmentID);

                    if(idDept != 0)
                        apLedgerDetailsEntry.IdDept = idDept;
                    else
                    {
                        string part1 = "Entry Date: " + glInfoOld.entryDate.Value.ToShortDateString() + ", " +
                                       "Chart of Account #: " + glInfoOld.accountID + ", " + "Amount: " + glInfoOld.amount.ToString();
                        this.errors.Add("DATA POINT ERROR: Something wrong in parsing entry contained with: " + part1 + 
                                        ". It was entered with the department id: " + glInfoOld.departmentID + 
                                        ", but we could not find a corresponding department in your database");
                        return null;
                        
                    }

                }

                if(glInfoOld.accountID != string.Empty)
                {
                    // float.Parse throws FormatException for a non-numeric account number. The
                    // parsed value is the coaDict key.
                    long idCoa = this.GetIdCoa(float.Parse(glInfoOld.accountID)); 

                    if(idCoa != 0)
                        apLedgerDetailsEntry.IdChartOfAccounts = idCoa;
                    else
                    {
                        string part1 = "Entry Date: " + glInfoOld.entryDate.Value.ToShortDateString() + ", " +
                                       "Amount: " + glInfoOld.amount.ToString();                                   
                        this.errors.Add("DATA POINT ERROR: Something wrong in parsing entry contained with: " + part1 +
                                        ". It was entered with the chart of account id: " + glInfoOld.accountID +
                                        ", but we could not find a corresponding chart of account in your database");
                        return null;
                    }
                        
                        
                }

                apLedgerDetailsEntry.InvoiceNumber = apLedger.InvoiceNum;

                result.Add(apLedgerDetailsEntry);
            }

            return result;
        }

        /// <summary>
        /// Returns the account id for a number, or 0 when the number is absent. A stored id of 0
        /// also comes back as 0, so callers treat 0 as not found.
        /// </summary>
        private long GetIdCoa(float acctNumber)
        {
            long result = 0;

            if (this.coaDict.TryGetValue(acctNumber, out result))
            {
                if (result != 0)
                    return result;
            }

            return 0;

            
        }

        /// <summary>
        /// Returns 0 when the department id is missing or maps to 0. The id is compared exactly, so
        /// case and inner spaces must match.
        /// </summary>
        private long GetIdDept(string deptID)
        {
            long result = 0;

            if (this.deptDict.TryGetValue(deptID, out result))
            {
                if (result != 0)
                    return result;
            }

            return 0;

        }

        /// <summary>
        /// Returns 0 when the vendor id is missing or maps to 0. Callers pass upper-cased ids to
        /// match the keys.
        /// </summary>
        private long GetIdVendor(string vendorId)
        {
            long result = 0;

            if (this.vendorDict.TryGetValue(vendorId, out result))
            {
                if (result != 0)
                    return result;
            }

            return 0;

        }
        


        /// <summary>
        /// Reads checkinfo rows paid on or after the cutoff. Each column is copied only when its
        /// text is non-empty, and DBNull.ToString() gives an empty string, so null columns leave
        /// the field at its default.
        /// </summary>
        private List<CheckInfoOld> ReadCheckInfoOld()
        {
            List<CheckInfoOld> result = new List<CheckInfoOld>();
            CheckInfoOld checkInfoEntry = null;

            // The cutoff is inserted between # signs as an Access date literal.
            OleDbCommand cmd = new OleDbCommand(@"Select * From checkinfo " + 
                                                @"WHERE datepaid >= #" + this.strStartDate +
                                                @"#", this.msConnectAP);

            try
            {
                this.msConnectAP.Open();

                OleDbDataReader oleDbReaderCheckInfo = cmd.ExecuteReader();

                while (oleDbReaderCheckInfo.Read())
                {
                    checkInfoEntry = new CheckInfoOld();

                    if (oleDbReaderCheckInfo["VendorID"].ToString() != string.Empty)
                        checkInfoEntry.vendorID = oleDbReaderCheckInfo["VendorID"].ToString();

                    if (oleDbReaderCheckInfo["InvoiceNumber"].ToString() != string.Empty)
                        checkInfoEntry.invoiceNumber = oleDbReaderCheckInfo["InvoiceNumber"].ToString();

                    if (oleDbReaderCheckInfo["CheckNumber"].ToString() != string.Empty)
                        checkInfoEntry.checkNumber = oleDbReaderCheckInfo["CheckNumber"].ToString();

                    if (oleDbReaderCheckInfo["CheckDate"].ToString() != string.Empty)
                        checkInfoEntry.checkDate = Convert.ToDateTime(oleDbReaderCheckInfo["CheckDate"].ToString());

                    if (oleDbReaderCheckInfo["CheckingID"].ToString() != string.Empty)
                        checkInfoEntry.checkingID = oleDbReaderCheckInfo["CheckingID"].ToString();

                    if (oleDbReaderCheckInfo["DatePaid"].ToString() != string.Empty)
                        checkInfoEntry.datePaid = Convert.ToDateTime(oleDbReaderCheckInfo["DatePaid"].ToString());


                    if (oleDbReaderCheckInfo["Discount"].ToString() != string.Empty)
                        checkInfoEntry.discount = Convert.ToDecimal(oleDbReaderCheckInfo["Discount"].ToString());

                    if (oleDbReaderCheckInfo["AmountDue"].ToString() != string.Empty)
                        checkInfoEntry.amountDue = Convert.ToDecimal(oleDbReaderCheckInfo["AmountDue"].ToString());

                    if (oleDbReaderCheckInfo["AmountPaid"].ToString() != string.Empty)
                        checkInfoEntry.amountPaid = Convert.ToDecimal(oleDbReaderCheckInfo["AmountPaid"].ToString());

                    if (oleDbReaderCheckInfo["PostID"].ToString() != string.Empty)
                        checkInfoEntry.postID = oleDbReaderCheckInfo["PostID"].ToString();

                    if (oleDbReaderCheckInfo["GLPostID"].ToString() != string.Empty)
                        checkInfoEntry.glPostID = oleDbReaderCheckInfo["GLPostID"].ToString();

                    if (oleDbReaderCheckInfo["PostedGL"].ToString() != string.Empty)
                        checkInfoEntry.postedGL = Convert.ToBoolean(oleDbReaderCheckInfo["PostedGL"].ToString());

                    if (oleDbReaderCheckInfo["DatePostedGL"].ToString() != string.Empty)
                        checkInfoEntry.datePostedGL = Convert.ToDateTime(oleDbReaderCheckInfo["DatePostedGL"].ToString());

                    if (oleDbReaderCheckInfo["Memo"].ToString() != string.Empty)
                        checkInfoEntry.memo = oleDbReaderCheckInfo["Memo"].ToString();

                    result.Add(checkInfoEntry);


                }

                oleDbReaderCheckInfo.Close();

                this.msConnectAP.Close();
            }
            catch (OleDbException ex)
            {
                // On an OleDbException the message is shown and the exception is passed on, so
                // the import stops.
                MessageBox.Show(ex.Message, "Open OleDBConnection");
                throw;
            }


            return result;
        }

        /// <summary>
        /// Reads prepaidinfo rows entered on or after the cutoff, using the same empty-text rule as
        /// ReadCheckInfoOld. Only OleDbException is caught, so a conversion failure passes on
        /// without the message box.
        /// </summary>
        private List<PrePaidInfoOld> ReadPrePaidInfoOld()
        {
            List<PrePaidInfoOld> result = new List<PrePaidInfoOld>();
            PrePaidInfoOld prepaidInfoEntry = null;


            OleDbCommand cmd = new OleDbCommand(@"Select * From prepaidinfo WHERE " +
                                                @"entryDate >= #" + this.strStartDate +
                                                @"#", this.msConnectAP);


            try
            {
                this.msConnectAP.Open();

                OleDbDataReader oleDbReaderPrepaidInfo = cmd.ExecuteReader();

                while (oleDbReaderPrepaidInfo.Read())
                {
                    prepaidInfoEntry = new PrePaidInfoOld();

                    if (oleDbReaderPrepaidInfo["VendorId"].ToString() != string.Empty)
                        prepaidInfoEntry.vendorID = oleDbReaderPrepaidInfo["VendorId"].ToString();

                    if (oleDbReaderPrepaidInfo["VendorName"].ToString() != string.Empty)
                        prepaidInfoEntry.vendorName = oleDbReaderPrepaidInfo["VendorName"].ToString();

                    if (oleDbReaderPrepaidInfo["InvoiceNum"].ToString() != string.Empty)
                        prepaidInfoEntry.invoiceNum = oleDbReaderPrepaidInfo["InvoiceNum"].ToString();

                    if (oleDbReaderPrepaidInfo["EntryDate"].ToString() != string.Empty)
                        prepaidInfoEntry.entryDate = Convert.ToDateTime(oleDbReaderPrepaidInfo["EntryDate"].ToString());

                    if (oleDbReaderPrepaidInfo["InvoiceDate"].ToString() != string.Empty)
                        prepaidInfoEntry.invoiceDate = Convert.ToDateTime(oleDbReaderPrepaidInfo["InvoiceDate"].ToString());

                    if (oleDbReaderPrepaidInfo["DueDate"].ToString() != string.Empty)
                        prepaidInfoEntry.dueDate = Convert.ToDateTime(oleDbReaderPrepaidInfo["DueDate"].ToString());

                    if (oleDbReaderPrepaidInfo["Balance"].ToString() != string.Empty)
                        prepaidInfoEntry.balance = Convert.ToDecimal(oleDbReaderPrepaidInfo["Balance"].ToString());

                    if (oleDbReaderPrepaidInfo["ItemDescription"].ToString() != string.Empty)
                        prepaidInfoEntry.itemDescription = oleDbReaderPrepaidInfo["ItemDescription"].ToString();

                    if (oleDbReaderPrepaidInfo["PostID"].ToString() != string.Empty)
                        prepaidInfoEntry.postID = oleDbReaderPrepaidInfo["PostID"].ToString();

                    if (oleDbReaderPrepaidInfo["GLPostID"].ToString() != string.Empty)
                        prepaidInfoEntry.glPostID = oleDbReaderPrepaidInfo["GLPostID"].ToString();

                    if (oleDbReaderPrepaidInfo["Paid"].ToString() != string.Empty)
                        prepaidInfoEntry.paid = Convert.ToBoolean(oleDbReaderPrepaidInfo["Paid"].ToString());

                    if (oleDbReaderPrepaidInfo["PostedToGL"].ToString() != string.Empty)
                        prepaidInfoEntry.postedToGL = Convert.ToBoolean(oleDbReaderPrepaidInfo["PostedToGL"].ToString());

                    if (oleDbReaderPrepaidInfo["Reccurring"].ToString() != string.Empty)
                        prepaidInfoEntry.reccurring = Convert.ToBoolean(oleDbReaderPrepaidInfo["Reccurring"].ToString());

                    result.Add(prepaidInfoEntry);
                }

                oleDbReaderPrepaidInfo.Close();

                this.msConnectAP.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Open OleDBConnection");
                throw;
            }

            return result;
        }

        /// <summary>
        /// Reads glinfo rows entered on or after the cutoff. DeptNumber is trimmed before storage
        /// because it is later used as a deptDict key as is.
        /// </summary>
        private List<GLInfoOld> ReadGLInfoOld()
        {
            List<GLInfoOld> result = new List<GLInfoOld>();
            GLInfoOld glInfoEntry = null;

            OleDbCommand cmd = new OleDbCommand(@"Select * FROM glinfo WHERE" +
                                                 @" entryDate >= #" + this.strStartDate +
                                                @"#", this.msConnectAP);


            try
            {
                this.msConnectAP.Open();

                OleDbDataReader oleDbReaderGLInfo = cmd.ExecuteReader();

                while (oleDbReaderGLInfo.Read())
                {
                    glInfoEntry = new GLInfoOld();

                    if (oleDbReaderGLInfo["EntryDate"].ToString() != string.Empty)
                        glInfoEntry.entryDate = Convert.ToDateTime(oleDbReaderGLInfo["EntryDate"].ToString());

                    if (oleDbReaderGLInfo["Amount"].ToString() != string.Empty)
                        glInfoEntry.amount = Convert.ToDecimal(oleDbReaderGLInfo["Amount"].ToString());

                    if (oleDbReaderGLInfo["AcctNumber"].ToString() != string.Empty)
                        glInfoEntry.accountID = oleDbReaderGLInfo["AcctNumber"].ToString();

                    if (oleDbReaderGLInfo["DeptNumber"].ToString() != string.Empty)
                        glInfoEntry.departmentID = oleDbReaderGLInfo["DeptNumber"].ToString().Trim();

                    if (oleDbReaderGLInfo["PostID"].ToString() != string.Empty)
                        glInfoEntry.postID = oleDbReaderGLInfo["PostID"].ToString();

                    if (oleDbReaderGLInfo["PostedToGL"].ToString() != string.Empty)
                        glInfoEntry.postedToGL = Convert.ToBoolean(oleDbReaderGLInfo["PostedToGL"].ToString());

                    if (oleDbReaderGLInfo["DatePostedGL"].ToString() != string.Empty)
                        glInfoEntry.datePostedGL = Convert.ToDateTime(oleDbReaderGLInfo["DatePostedGL"].ToString());

                    result.Add(glInfoEntry);
                }

                oleDbReaderGLInfo.Close();

                this.msConnectAP.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Open OleDBConnection");
                throw;
            }


            return result;
            
        }

        /// <summary>
        /// Reads only the first row of Setup, so the table is expected to hold at least one row.
        /// Empty columns leave the APSetup defaults.
        /// </summary>
        private APSetup ReadSetupOld()
        {
            OleDbCommand cmd = new OleDbCommand(@"Select * From Setup", this.msConnectAP);
            APSetup apSetup = new APSetup();

            try
           {
                this.msConnectAP.Open();

                OleDbDataReader oleDbReaderSetup = cmd.ExecuteReader();

                oleDbReaderSetup.Read();

                if (oleDbReaderSetup["AgingInterval1"].ToString() != string.Empty)
                    apSetup.agingInterval1 = Convert.ToInt16(oleDbReaderSetup["AgingInterval1"].ToString());

                if (oleDbReaderSetup["AgingInterval2"].ToString() != string.Empty)
                    apSetup.agingInterval2 = Convert.ToInt16(oleDbReaderSetup["AgingInterval2"].ToString());

                if (oleDbReaderSetup["AgingInterval3"].ToString() != string.Empty)
                    apSetup.agingInterval3 = Convert.ToInt16(oleDbReaderSetup["AgingInterval3"].ToString());

                if (oleDbReaderSetup["AutoPrepaid"].ToString() != string.Empty)
                {
                    // AutoPrepaid maps to cash mode. When it is true, accrual keeps the APSetup
                    // default.
                    apSetup.cashTransaction = Convert.ToBoolean(oleDbReaderSetup["AutoPrepaid"].ToString());

                    if(!apSetup.cashTransaction) // 0 || false  == Accrual Transaction true
                        apSetup.accrualTransaction = true;
                }

                if (oleDbReaderSetup["ProjectInterval1"].ToString() != string.Empty)
                    apSetup.projectionInterval1 = Convert.ToInt16(oleDbReaderSetup["ProjectInterval1"].ToString());

                if (oleDbReaderSetup["ProjectInterval2"].ToString() != string.Empty)
                    apSetup.projectionInterval2 = Convert.ToInt16(oleDbReaderSetup["ProjectInterval2"].ToString());

                if (oleDbReaderSetup["ProjectInterval3"].ToString() != string.Empty)
                    apSetup.projectionInterval3 = Convert.ToInt16(oleDbReaderSetup["ProjectInterval3"].ToString());

                if (oleDbReaderSetup["ReportPeriod"].ToString() != string.Empty)
                    apSetup.retainDisplayedPeriod = Convert.ToBoolean(oleDbReaderSetup["ReportPeriod"].ToString());

                if (oleDbReaderSetup["UseCheckCont"].ToString() != string.Empty)
                    apSetup.useCheckContinuationSheet = Convert.ToBoolean(oleDbReaderSetup["UseCheckCont"].ToString());

                if (oleDbReaderSetup["UseCurrentDate"].ToString() != string.Empty)
                    apSetup.useCurrentDateForInvoiceDate = Convert.ToBoolean(oleDbReaderSetup["UseCurrentDate"].ToString());

                if (oleDbReaderSetup["UseDiscount"].ToString() != string.Empty)
                    apSetup.useDiscount = Convert.ToBoolean(oleDbReaderSetup["UseDiscount"].ToString());

                if (oleDbReaderSetup["RecordDuplicateInvoice"].ToString() != string.Empty)
                    apSetup.allowDuplicateInvoiceNumber = Convert.ToBoolean(oleDbReaderSetup["RecordDuplicateInvoice"].ToString());

                if (oleDbReaderSetup["UseVendorTermDisc"].ToString() != string.Empty)
                    apSetup.useVendorPaymentTerms = Convert.ToBoolean(oleDbReaderSetup["UseVendorTermDisc"].ToString());

                oleDbReaderSetup.Close();

                this.msConnectAP.Close();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.Message, "Open OleDBConnection");
                throw;
            }

            return apSetup;
        }


        /// <summary>
        /// Keys are float account numbers from the chart, matched later against float.Parse of the
        /// old account text.
        /// </summary>
        private void SetCoaDictionary()
        {
            foreach(ChartOfAccounts coa in coas)
            {
                this.coaDict.Add(coa.accountNumber, coa.id);
            }
        }

        /// <summary>
        /// Department ids are stored exactly as the current system holds them.
        /// </summary>
        private void SetDeptDictionary()
        {
            foreach (MainDepartments dept in depts)
            {
                this.deptDict.Add(dept.departmentID, dept.id);
            }
        }

        /// <summary>
        /// Upper-cases each vendor id so that lookups are case-insensitive when the caller
        /// upper-cases too. Ids differing only in case collide and make Add throw.
        /// </summary>
        private void SetVendorDictionary()
        {
            foreach (MainVendor vendor in vendors)
            {
                this.vendorDict.Add(vendor.vendorID.ToUpper(), vendor.id);
            }
        }
    }
}
