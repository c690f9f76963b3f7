/*
 * Passes requests for accounts payable and general ledger data straight through to one APDatabase
 * instance, so callers work against this object instead of the data layer. Every public method
 * other than the constructor is a one-line forwarder: arguments go to the matching APDatabase
 * member unchanged, and its result comes back unchanged, including any null or empty list. The
 * controller keeps no state beyond the apDB reference set in the constructor. It catches nothing,
 * so any exception from the data layer reaches the caller. No method checks prior state or
 * enforces an order of calls.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;

namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// No access modifier is given, so the class is internal and only code in this assembly can
    /// create a controller. Each instance owns its own APDatabase, so two controllers share nothing
    /// at this level.
    /// </summary>
    class APController
    {
        #region Atributos
        /// <summary>
        /// Set once in the constructor and never reassigned here; every public method dereferences
        /// it, so it must not become null.
        /// </summary>
        private APDatabase apDB;
        #endregion

        /// <summary>
        /// The data-layer object is built eagerly, so whatever APDatabase's constructor does runs
        /// when the controller is created, not on first use.
        /// </summary>
        public APController()
        {
            apDB = new APDatabase();
        }


        ///////////
        // SAVE //
        /////////
        #region APLedger

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool gcoaEmpty()
        {
            // The bool comes back exactly as APDatabase.gcoaEmpty decides it; nothing is cached,
            // so each call reaches the data layer again.
            return apDB.gcoaEmpty();
        }

        /// <summary>
        /// NoInlining, repeated on every member, stops the JIT from folding these tiny forwarders
        /// into their callers, so each one stays its own frame in stack traces and profiler output.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public DateTime? GetSmallestDate()
        {
            // The result is nullable, and a null from the data layer is returned as null, so
            // callers must check HasValue before using the date.
            return apDB.GetSmallestDate();
        }

        /// <summary>
        /// No confirmation or guard sits in front of this call; it passes straight through to
        /// APDatabase.EmptyGLRangeOfAccounts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void EmptyGLRangeOfAccounts()
        {
            apDB.EmptyGLRangeOfAccounts();
        }

        /// <summary>
        /// Takes no arguments and returns nothing, so the caller's only signal of success is that
        /// no exception was thrown.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void ResetPKtoGLGroupChartOfAccounts()
        {
            apDB.ResetPKtoGLGroupChartOfAccounts();
        }

        /// <summary>
        /// List overload. The single-item overload further down reaches a different
        /// WriteGLGroupChartOfAccounts overload. The list is a reference type, so any change the
        /// data layer makes to its items is visible to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveGLGroupChartOfAccounts(List<GroupChartOfAccounts> groupChartOfAccountsTable)
        {
            apDB.WriteGLGroupChartOfAccounts(groupChartOfAccountsTable);
        }

        /// <summary>
        /// Batch counterpart of SaveGLChartOfAccounts(ChartOfAccounts); overload resolution on the
        /// argument type decides which WriteGLChartOfAccounts runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveGLChartOfAccounts(List<ChartOfAccounts> COAs)
        {
            apDB.WriteGLChartOfAccounts(COAs);
        }

        /// <summary>
        /// Reaches ReadGLSetup. The lower-case populateGLSetup below reaches readGLSetup, a
        /// separate member, because C# names are case-sensitive.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLSetup PopulateGLSetup()
        {
            return apDB.ReadGLSetup();
        }

        /// <summary>
        /// Returns the GLYearEndCloseTable produced by ReadGLYearEndClose; a null from there
        /// reaches the caller as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLYearEndCloseTable PopulateGLYearEndClose()
        {
            return apDB.ReadGLYearEndClose();
        }

        /// <summary>
        /// Write counterpart of PopulateGLYearEndClose; the same table type flows both ways.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveGLYearEndClose(GLYearEndCloseTable yearEndClose)
        {
            apDB.WriteGLYearEndClose(yearEndClose);
        }
     

        /// <summary>
        /// The int from APDatabase.UpdateGLSetup is returned unchanged; its meaning is defined
        /// there.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public int UpdateGLSetup(GLSetup glSetup)
        {
            return apDB.UpdateGLSetup(glSetup);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public int SaveGLSetup(GLSetup glSetup)
        {
            // Insert path for the GL setup; an existing setup goes through UpdateGLSetup.
            return apDB.WriteGLSetup(glSetup);
        }


        /// <summary>
        /// Both dates are forwarded as given. ReadAPLedgerInvoices decides whether the range is
        /// inclusive and what happens when startDate is after endDate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<InvoiceRpt> PopulatedAPLedgerInvoices(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPLedgerInvoices(startDate, endDate);
        }

        /// <summary>
        /// Same date-range contract as PopulatedAPLedgerInvoices, but forwarded to
        /// ReadAPLedgerInvoicesNotPaid, so the two lists come from separate data-layer methods.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<InvoiceRpt> PopulatedAPLedgerInvoicesNotPaid(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPLedgerInvoicesNotPaid(startDate, endDate);
        }

        #endregion


        /// <summary>
        /// Passes the caller's connection string through. The parameterless
        /// populateMainBusinessInfo reaches the separate readMainBusinessInfo.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainBusinessInfo PopulateMainBusinessInfo(string stringConnection)
        {
            return apDB.ReadMainBusinessInfo(stringConnection);
        }



        //GLGroupChartOfAccounts

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<GroupChartOfAccounts> PopulateGroupChartOfAccounts(string dbConnection)
        {
            // Connection-string overload; the parameterless PopulateGroupChartOfAccounts below
            // reaches ReadGLGroupChartOfAccounts without one.
            return apDB.ReadGLGroupChartOfAccounts(dbConnection);
        }

        //GLChartOfAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<ChartOfAccounts> PopulateChartOfAccounts(string connection)
        {
            // Capital-P overload that takes a connection string. The lower-case
            // populateChartOfAccounts overloads reach readChartOfAccounts instead of
            // ReadGLChartOfAccounts.
            return apDB.ReadGLChartOfAccounts(connection);
        }


        /// <summary>
        /// No-argument overload; compare the string overload above, which forwards dbConnection to
        /// the same-named data-layer method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<GroupChartOfAccounts> PopulateGroupChartOfAccounts()
        {
            return apDB.ReadGLGroupChartOfAccounts();
        }




        /// <summary>
        /// The bool comes straight from APDatabase.GlEntriesEmpty; nothing is cached, so each call
        /// reaches the data layer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool GlEntriesEmpty()
        {
            return apDB.GlEntriesEmpty();
        }

        /// <summary>
        /// The account id is a long, and the list from ReadAPLedgerDetailsByIdCOA is returned as
        /// produced, whether empty, null or filled.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedgerDetails> PopulateAPLedgerDetailsByIdCOA(long idAccount)
        {
            return apDB.ReadAPLedgerDetailsByIdCOA(idAccount);
        }

        //GetGLLedgerDetailsByIdAcct
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<LedgerDetails> PopulateLedgerDetailsByIdAccount(long idAccount)
        {
            // Same id type as PopulateAPLedgerDetailsByIdCOA, but returns general-ledger
            // LedgerDetails rather than APLedgerDetails.
            return apDB.ReadGLLedgerDetailsByIdAccount(idAccount);
        }


        //GetGLMaster
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLMasterTable PopulateGLMaster(long idChartOfAccounts, float year)
        {
            // The year is a float and is forwarded without conversion; an int year widens
            // implicitly, e.g. 2020 becomes 2020f. This overload returns a single GLMasterTable,
            // while the parameterless one returns a list.
            return apDB.ReadGLMaster(idChartOfAccounts, year);
        }


        //DeleteGLMasterEntry
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteGLMasterEntry(long id)
        {
            // There is no existence check here; DeleteGLMasterEntry in the data layer decides
            // whether a missing id is ignored or raises.
            apDB.DeleteGLMasterEntry(id);
        }

        //DeleteGLChartOfAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteChartOfAccounts(long id)
        {
            // The public name drops the GL prefix but reaches DeleteGLChartOfAccounts. No check
            // for related rows is made at this level.
            apDB.DeleteGLChartOfAccounts(id);
        }

        //DeleteGLGroupChartOfAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteGroupChartOfAccounts(long id)
        {
            // Likewise reaches DeleteGLGroupChartOfAccounts, with no check for related rows at
            // this level.
            apDB.DeleteGLGroupChartOfAccounts(id);
        }


        /// <summary>
        /// Pairs with SaveGLSetup and UpdateGLSetup: the bool lets a caller choose between them,
        /// though nothing here makes that choice.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool GlSetupEmpty()
        {
            return apDB.GlSetupEmpty();
        }

        //GetYearEndFromGLSetupTable
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public string GetYearEndFromGLSetupTable()
        {
            // The year end comes back as a string, not a date, exactly as GetYearEnd produces it;
            // any parsing is the caller's job.
            return apDB.GetYearEnd();
        }



        //GetLowestYear
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public int GetLowestYear()
        {
            // Returns an int year from GetLowestYear. GetOldestYear further down reaches a
            // different data-layer method with the same return type.
            return apDB.GetLowestYear();
        }




        // SAVE BUDGET
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveBudget(List<BudgetTable> budgetEntries)
        {
            // The whole list goes to WriteBudget in one call; an empty list is passed through
            // rather than short-circuited here.
            apDB.WriteBudget(budgetEntries);
        }

        /// <summary>
        /// Budget save, update and delete each take a list. The controller does not split a mixed
        /// list into inserts and updates.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateBudget(List<BudgetTable> budgetEntries)
        {
            apDB.UpdateBudget(budgetEntries);
        }

        /// <summary>
        /// Deletes by BudgetTable objects, not by id; APDatabase.DeleteBudget decides which fields
        /// identify the rows.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteBudget(List<BudgetTable> budgetEntries)
        {
            apDB.DeleteBudget(budgetEntries);
        }

        /// <summary>
        /// Single-row overload of the list version near the top of the class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveGLChartOfAccounts(ChartOfAccounts chartOfAccountsTable)
        {
            apDB.WriteGLChartOfAccounts(chartOfAccountsTable);
        }

        /// <summary>
        /// Single-row overload of the list SaveGLGroupChartOfAccounts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveGLGroupChartOfAccounts(GroupChartOfAccounts groupChartOfAccountsTable)
        {
            apDB.WriteGLGroupChartOfAccounts(groupChartOfAccountsTable);
        }


        
        //UpdateGLChartOfAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateChartOfAccounts(ChartOfAccounts chartOfAccountsTable)
        {
            // Reaches APDatabase.UpdateChartOfAccounts. UpdateCOA in the edit region takes the
            // same argument type but reaches a separate UpdateCOA.
            apDB.UpdateChartOfAccounts(chartOfAccountsTable);
        }

        //UpdateGLGroupChartOfAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateGroupChartOFAccounts(GroupChartOfAccounts groupChartOfAccountsTable)
        {
            // Forwards the whole group object; UpdateGroupChartOfAccounts decides which fields are
            // written.
            apDB.UpdateGroupChartOfAccounts(groupChartOfAccountsTable);
        }


        //GetOpeningBalance
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public decimal PopulateOpeningBalance(int year, long idCOA, long idDept)
        {
            // Returns a decimal, so balances keep exact base-ten amounts. The year here is an int,
            // while PopulateGLMaster takes a float year.
            return apDB.ReadOpeningBalances(year, idCOA, idDept);
        }

        //GetEndOfMonthBalances
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<EndOfMonthBalancesTable> PopulateEndOfMonthBalances(DateTime startDate, DateTime endDate, long idCOA)
        {
            // Filters by a date range and one account id; unlike PopulateOpeningBalance, no
            // department id is passed.
            return apDB.ReadEndOfMonthBalances(startDate, endDate, idCOA);
        }

        //GetBudgetByYear
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<BudgetTable> PopulateBudget(int year, long idCOA, long idDept)
        {
            // Takes the same year, account and department triple as PopulateOpeningBalance, so a
            // caller can fetch both for one account with matching arguments.
            return apDB.ReadBudget(year, idCOA, idDept);
        }

        //GetGLMaster
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<GLMasterTable> PopulateGLMaster()
        {
            // Parameterless overload that returns a list, while the (long, float) overload returns
            // a single GLMasterTable.
            return apDB.ReadGLMaster();
        }
        
        //GetGLLedgerbyDateRange
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<Ledger> PopulateLedger(DateTime startDate, DateTime endDate)
        {
            // Reaches ReadGLLedger with both dates as given; the AP-posted variant below takes the
            // same argument pair.
            return apDB.ReadGLLedger(startDate, endDate);
        }

        //GetGLLedgerPostedFromAP
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<Ledger> PopulateGLLedgerPostedFromAP(DateTime startDate, DateTime endDate)
        {
            // Takes the same date pair as PopulateLedger but forwards it to
            // ReadGLLedgerPostedFromAP, so the two results can be set side by side for one period.
            return apDB.ReadGLLedgerPostedFromAP(startDate, endDate);
        }

        //GetGLReportTable
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<ReportData> PopulateGLReport(ReportOptions options)
        {
            // All filters travel inside the ReportOptions object. This wrapper reads none of its
            // fields, so new filters need no change here.
            return apDB.ReadGLReport(options);
        }




        #region SAVE Methods

        /// <summary>
        /// Inserts through WriteMainAddressInfo; edits go through UpdateMainAddressInfo in the edit
        /// region.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveMainAddressInfo(MainAddressInfo mainAdressInfo)
        {
            apDB.WriteMainAddressInfo(mainAdressInfo);
        }

        /// <summary>
        /// The vendor and its details are written by separate calls here, and nothing at this level
        /// ties them into one transaction.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveMainVendors(MainVendor mainVendorTable)
        {
            apDB.WriteMainVendors(mainVendorTable);
        }

        /// <summary>
        /// The list of detail rows goes in one call; populateMainVendorDetails reads them back by
        /// vendor id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveMainVendorDetails(List<MainVendorDetails> mainVendorDetails)
        {
            apDB.WriteMainVendorDetails(mainVendorDetails);
        }
        
        
        //DeleteLedgerDetails
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteGLLedgerDetailsById(long idLedgerDetails)
        {
            // Deletes one GL ledger detail row by id, although it sits in the SAVE region.
            apDB.DeleteGLLedgerDetailsById(idLedgerDetails);
        }

        #endregion


        /// <summary>
        /// Read back through populateMainDepartments, which has a single-id overload and a list
        /// overload.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveMainDepartments(MainDepartments mainDepartmentsTable)
        {
            apDB.WriteMainDepartments(mainDepartmentsTable);
        }



        /// <summary>
        /// Compare GetLowestYear: both return int years but come from different data-layer methods,
        /// so pick the one whose source is needed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public int GetOldestYear()
        {
            return apDB.GetOldestYear();
        }




        /// <summary>
        /// Emptiness checks like this one are plain bools with no caching, so a value read before a
        /// save can be stale after it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool apLedgerEmpty()
        {
            return apDB.apLedgerEmpty();
        }

        /// <summary>
        /// Same pattern for checking accounts; true or false is exactly what the data layer
        /// returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool mainCheckingAccountsEmpty()
        {
            return apDB.mainCheckingAccountsEmpty();
        }

        /// <summary>
        /// Pairs with saveAPSetup and UpdateAPSetup, the way GlSetupEmpty pairs with the GL setup
        /// save and update.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool apSetupEmpty()
        {
            return apDB.apSetupEmpty();
        }

        /// <summary>
        /// Pairs with saveAPSysInfo and updateAPSysInfo.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool apSysInfoEmpty()
        {
            return apDB.apSysInfoEmpty();
        }

        /// <summary>
        /// Reaches apReservedAccountsEmpty, the plural data-layer name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool apReservedAccountEmpty()
        {
            return apDB.apReservedAccountsEmpty();
        }

        /// <summary>
        /// Looks up by account name rather than id. accountInCOAs decides matching details such as
        /// case or trimming.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool accountInCOA(string accountName)
        {
            return apDB.accountInCOAs(accountName);
        }

        #region MIGRATION
        /// <summary>
        /// No order between the key resets and the Fast writers is enforced here; any sequence a
        /// migration needs is up to its caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void ResetPKAPLedger()
        {
            apDB.ResetPKAPLedger();
        }

        /// <summary>
        /// Takes AP_Ledger objects, a different type from the APLedger used by saveAPLedger, so
        /// migrated rows and regular entries go through separate writers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveAPLedgerFast(List<AP_Ledger> apLedgers)
        {
            apDB.WriteAPLedgerFast(apLedgers);
        }

        /// <summary>
        /// Migration path for details; its element type AP_LedgerDetails differs from the
        /// APLedgerDetails used by saveAPLedgerDetails.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveAPLedgerDetailsFast(List<AP_LedgerDetails> apLedgerDetails)
        {
            apDB.WriteAPLedgerDetailsFast(apLedgerDetails);
        }


        /// <summary>
        /// Payments counterpart of ResetPKAPLedger, likewise taking no arguments and returning
        /// nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void ResetPKAPPayments()
        {
            apDB.ResetPKAPPayments();
        }

        /// <summary>
        /// Migration writer for AP_Payments lists, separate from
        /// saveAPPayments(List&lt;APPayments&gt;).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveAPPaymentsFast(List<AP_Payments> apPayments)
        {
            apDB.WriteAPPaymentsFast(apPayments);
        }

        /// <summary>
        /// Migration writer for payment details, taking AP_PaymentDetails rather than
        /// APPaymentDetails.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveAPPaymentsDetailsFast(List<AP_PaymentDetails> apPaymentsDetails)
        {
            apDB.WriteAPPaymentsDetailsFast(apPaymentsDetails);
        }
        
        #endregion





        /// <summary>
        /// Returns the long from writeAPLedger without inspecting it. Nothing here stores it, so
        /// callers that need it must keep it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public long saveAPLedger(APLedger apLedger)
        {
            return apDB.writeAPLedger(apLedger);
        }

        /// <summary>
        /// The detail list goes in one call. No header link is set here, so each detail must
        /// already carry whatever reference writeAPLedgerDetails expects.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPLedgerDetails(List<APLedgerDetails> apLedgerDetails)
        {
            apDB.writeAPLedgerDetails(apLedgerDetails);
        }

        /// <summary>
        /// This lower-case save reaches writeChartOfAccounts, separate from SaveGLChartOfAccounts,
        /// which reaches WriteGLChartOfAccounts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveChartOfAccounts(ChartOfAccounts coa)
        {
            apDB.writeChartOfAccounts(coa);
        }

        /// <summary>
        /// One of three payment writers. This list form and the single-object form below both reach
        /// writeAPPayments, while SaveAPPayments with a capital S reaches WriteAPPayments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPPayments(List<APPayments> apPayments)
        {
            apDB.writeAPPayments(apPayments);
        }

        //SaveAPPayments
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void SaveAPPayments(APPayments apPayment)
        {
            // Only the case of the first letter separates this from saveAPPayments(APPayments),
            // and it reaches a different data-layer member.
            apDB.WriteAPPayments(apPayment);
        }


        /// <summary>
        /// Single-object overload of saveAPPayments; the compiler picks it over the list form by
        /// argument type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPPayments(APPayments apPayment)
        {
            apDB.writeAPPayments(apPayment);
        }


        /// <summary>
        /// Single-row form; the list overload below reaches the list overload of
        /// writeAPPaymentDetails.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPPaymentDetails(APPaymentDetails apPaymentDetail)
        {
            apDB.writeAPPaymentDetails(apPaymentDetail);
        }

        /// <summary>
        /// List form of saveAPPaymentDetails; an empty list is forwarded unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPPaymentDetails(List<APPaymentDetails> apPaymentDetails)
        {
            apDB.writeAPPaymentDetails(apPaymentDetails);
        }

        /// <summary>
        /// Insert side of the AP setup; UpdateAPSetup in the edit region is the matching edit call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPSetup(APSetup setup)
        {
            apDB.writeAPSetup(setup);
        }

        /// <summary>
        /// Insert side of the AP system info; updateAPSysInfo is the matching edit call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveAPSysInfo(APSysInfo sysInfo)
        {
            apDB.writeAPSysInfo(sysInfo);
        }


        /// <summary>
        /// Returns the long from writeGLLedger unchanged. saveGLLedgerDetails also returns a long
        /// in both its single and list forms.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public long saveGLLedger(Ledger ledger)
        {
            return apDB.writeGLLedger(ledger);
        }

        /// <summary>
        /// Single detail row; its long result is passed back untouched.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public long saveGLLedgerDetails(LedgerDetails ledgerDetail)
        {
            return apDB.writeGLLedgerDetails(ledgerDetail);
        }

        /// <summary>
        /// The list form still returns one long, not one per row; writeGLLedgerDetails defines what
        /// that value holds for a batch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public long saveGLLedgerDetails(List<LedgerDetails> ledgerDetails)
        {
            return apDB.writeGLLedgerDetails(ledgerDetails);
        }

        /// <summary>
        /// Check register rows are deleted through DeleteMainCheckRegister or
        /// deleteMainCheckRegister, which reach different data-layer members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void saveMainCheckRegister(MainCheckRegister mainCheckRegister)
        {
            apDB.writeMainCheckRegister(mainCheckRegister);
        }


        #region populate

        /// <summary>
        /// Reaches ReadRegisterUnregisterVendorsByInvoiceDate. The controller name leaves out the
        /// invoice-date part, so look there to see how the dates apply.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<MainVendor> populateRegisteredUnregisteredVendors(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadRegisterUnregisterVendorsByInvoiceDate(startDate, endDate);
        }

        /// <summary>
        /// Takes no filter arguments; the list from GetAllInvoiceNumbers is returned as is.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<string> PopulateAPLedgerInvoiceNumbers()
        {
            return apDB.GetAllInvoiceNumbers();
        }


        //ReadGLSetup
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLSetup populateGLSetup()
        {
            // Lower-case twin of PopulateGLSetup. Both return GLSetup, but this one reaches
            // readGLSetup and the other reaches ReadGLSetup.
            return apDB.readGLSetup();
        }

        /// <summary>
        /// Returns a single group by id via readgGroupChartOfAccounts; the list versions are the
        /// capital-P PopulateGroupChartOfAccounts overloads.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GroupChartOfAccounts populateGroupChartOfAccounts(long id)
        {
            return apDB.readgGroupChartOfAccounts(id);
        }

        //readChartOfAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<ChartOfAccounts> populateChartOfAccounts(float startAcct, float endAcct)
        {
            // Range ends are floats, so an int account such as 1000 converts implicitly to 1000f.
            // Integers above 16,777,216 may not convert exactly. readChartOfAccounts decides
            // whether the ends are inclusive.
            return apDB.readChartOfAccounts(startAcct, endAcct);
        }

        //readGLReservedAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLReservedAccounts populateGLReservedAccounts()
        {
            // Returns a single GLReservedAccounts object, not a list; a null from the data layer
            // reaches the caller as null.
            return apDB.readGLReservedAccounts();
        }

        /// <summary>
        /// Read side of saveAPSetup and UpdateAPSetup.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APSetup populateAPSetup()
        {
            return apDB.readAPSetup();
        }

        /// <summary>
        /// Read side of saveAPSysInfo and updateAPSysInfo.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APSysInfo populateAPSysInfo()
        {
            return apDB.readApSysInfo();
        }

        /// <summary>
        /// One of four lower-case populateAPLedger overloads. Only this one returns a single
        /// APLedger; the bool, no-argument and date-pair overloads return lists.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APLedger populateAPLedger(long id)
        {
            return apDB.readAPLedger(id);
        }

        /// <summary>
        /// The bool is forwarded as given; nothing here treats false as meaning all rows.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerByRecurringEntry(bool recurringEntry)
        {
            return apDB.ReadAPLedgerByRecurringEntry(recurringEntry);
        }

        /// <summary>
        /// Reaches readAPLedgerEntries with one id. The capital-P PopulateAPLedgerEntries with one
        /// id reaches ReadeAPLedgerEntries, and its two-id overload reaches
        /// readAPLedgerEntries(start, end).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> populateAPLedgerEntries(long id)
        {
            return apDB.readAPLedgerEntries(id);
        }

        /// <summary>
        /// Reaches the same ReadAPLedgerPostedToGL as PopulateAPLedgerPostedToGL further down, so
        /// the two return the same list from the same call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> populateAPLedgerPostingToGL()
        {
            return apDB.ReadAPLedgerPostedToGL();
        }

        /// <summary>
        /// The date range goes to ReadAPLedgerByInvoiceDateNoPostedToGL; compare
        /// PopulateAPLedger(startDate, endDate, postedToGL), which takes the posted flag as an
        /// argument.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerByInvoicedDateNoPostedToGL(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPLedgerByInvoiceDateNoPostedToGL(startDate, endDate);
        }

        /// <summary>
        /// The paid flag is forwarded unchanged to readAPLedger(bool).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> populateAPLedger(bool paid)
        {
            return apDB.readAPLedger(paid);
        }
        /// <summary>
        /// Returns a bool rather than entries and takes only a start date; the answer is whatever
        /// ReadGLLedgerPostedFromGL computes for that date.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public bool GetGLLedgerPostedFromGL(DateTime startDate)
        {
            return apDB.ReadGLLedgerPostedFromGL(startDate);
        }

        /// <summary>
        /// Looks up by postId rather than by ledger id; GetGLLedgerId below returns just the long
        /// id for the same argument.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public Ledger GetGLLedger(long postId)
        {
            return apDB.GetGLLedger(postId);
        }

        /// <summary>
        /// Companion of GetGLLedger: it takes the same postId but returns only the id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public long GetGLLedgerId(long postId)
        {
            return apDB.GetGLLedgerId(postId);
        }
         
        /// <summary>
        /// No-filter overload; the full list from readAPLedger() is returned, with no paging here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> populateAPLedger()
        {
            return apDB.readAPLedger();
        }

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerEntries(long idAPLedger)
        {
            // Reaches ReadeAPLedgerEntries, not readAPLedgerEntries, even though the lower-case
            // populateAPLedgerEntries(long) takes the same argument type.
            return apDB.ReadeAPLedgerEntries(idAPLedger);
        }

        /// <summary>
        /// Both ends of the id range go to readAPLedgerEntries, which decides what happens when
        /// start is greater than end.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerEntries(long idAPLedgerStart, long idAPLedgerEnd)
        {
            return apDB.readAPLedgerEntries(idAPLedgerStart, idAPLedgerEnd);
        }

        /// <summary>
        /// The range is over GL ledger ids, not AP ledger ids; the single-id overload further down
        /// returns one APLedger.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerByIDLedger(long idGLLedgerStart, long idGLLedgerEnd)
        {
            return apDB.ReadAPLedgerEntriesByIdGLLedger(idGLLedgerStart, idGLLedgerEnd);
        }


        /// <summary>
        /// Same data-layer call as populateAPLedgerPostingToGL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerPostedToGL()
        {
            return apDB.ReadAPLedgerPostedToGL();
        }

        /// <summary>
        /// The date range goes to ReadAPLedgerWithVendorInfo; the controller does no vendor lookup
        /// of its own.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerWithVendorInfo(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPLedgerWithVendorInfo(startDate, endDate);
        }

        /// <summary>
        /// Lower-case date-range overload that reaches readAPLedger(DateTime, DateTime).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> populateAPLedger(DateTime startDate, DateTime endDate)
        {
            return apDB.readAPLedger(startDate, endDate);
        }

        /// <summary>
        /// The postedToGL flag is forwarded as given, alongside the two dates.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedger(DateTime startDate, DateTime endDate, bool postedToGL)
        {
            return apDB.ReadAPLedger(startDate, endDate, postedToGL);
        }

        /// <summary>
        /// Returns a single APLedger by GL ledger id; the range overload earlier takes two GL
        /// ledger ids and returns a list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APLedger PopulateAPLedgerByIDLedger(long idLedger)
        {
            return apDB.ReadAPLedgerByIDLedger(idLedger);
        }
        // END

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerPaidEntries(DateTime startDate, DateTime endDate)
        {
            // The date pair goes to ReadAPLedgerPaidEntries; compare populateAPLedger(bool paid),
            // which selects by the flag with no dates.
            return apDB.ReadAPLedgerPaidEntries(startDate, endDate);
        }

        /// <summary>
        /// Same date pair, but sent to ReadAPLedgerDatePosted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedger> PopulateAPLedgerDatePosted(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPLedgerDatePosted(startDate, endDate);
        }
        // END

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedgerDetails> populateApLedgerDetails(long idApLedger)
        {
            // Returns a list for one AP ledger id. PopulateApLedgerDetails with a capital P takes
            // the same argument but returns a single APLedgerDetails.
            return apDB.readAPLedgerDetails(idApLedger);
        }

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APLedgerDetails> PopulateAPLedgerDetails(long idStart, long idEnd)
        {
            // The two-id range is forwarded to ReadAPLedgerDetails(long, long).
            return apDB.ReadAPLedgerDetails(idStart, idEnd);
        }

        /// <summary>
        /// Differs from populateApLedgerDetails only in the case of its first letter and in
        /// returning one row rather than a list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APLedgerDetails PopulateApLedgerDetails(long idApLedger)
        {
            return apDB.ReadAPLedgerDetails(idApLedger);
        }
        // END




        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> populateAPPayments()
        {
            // Full payment list with no filter. Its overloads take either a date range with a bank
            // name or a single id.
            return apDB.readAPPayments();
        }

        /// <summary>
        /// The range is over payment ids; compare PopulateAPPaymentsByIDLedgerEntries, which takes
        /// a range of GL ledger ids.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> PopulateAPPayments(long idAPPaymentStart, long idAPPaymentEnd)
        {
            return apDB.ReadAPPayments(idAPPaymentStart, idAPPaymentEnd);
        }

        /// <summary>
        /// The range of GL ledger ids is forwarded to ReadAPPaymentsByIdLedgerEntries(long, long).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> PopulateAPPaymentsByIDLedgerEntries(long idGLLedgerStart, long idGLLedgerEnd)
        {
            return apDB.ReadAPPaymentsByIdLedgerEntries(idGLLedgerStart, idGLLedgerEnd);
        }


        /// <summary>
        /// Takes a single GL ledger id but still returns a list; PopulateAPPaymentsByIdLedger below
        /// returns one APPayments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> PopulateAPPaymentsByIDLedgerEntries(long idLedger)
        {
            return apDB.ReadAPPaymentsByIdLedgerEntries(idLedger);
        }

        /// <summary>
        /// Takes a long?, so a null id can be passed; it reaches ReadAPPaymentsByIdLedger as null,
        /// with no default substituted here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APPayments PopulateAPPaymentsByIdLedger(long? idLedger)
        {
            return apDB.ReadAPPaymentsByIdLedger(idLedger);
        }

        /// <summary>
        /// Reaches ReadAPPaymentsPostedToGL with no date filter, unlike PopulateAPPaymentsUnposted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> PopulateAPPaymentsPostedToGL()
        {
            return apDB.ReadAPPaymentsPostedToGL();
        }

        /// <summary>
        /// The date range is forwarded to ReadAPPaymentsUnposted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> PopulateAPPaymentsUnposted(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPPaymentsUnposted(startDate, endDate);
        }




        /// <summary>
        /// Adds a bank name to the date range. A null or empty bankName is passed through as is, so
        /// readAPPayments decides what it means.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> populateAPPayments(DateTime startDate, DateTime endDate, string bankName)
        {
            return apDB.readAPPayments(startDate, endDate, bankName);
        }



        /// <summary>
        /// The date pair goes to ReadAPPaymentsByPostingDate, a separate method from the date-range
        /// readAPPayments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPayments> PopulateAPPaymentsByPostingDate(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPPaymentsByPostingDate(startDate, endDate);
        }

        // END
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APPayments populateAPPayments(long idAPPayment)
        {
            // Returns a single APPayments by id; argument types choose among this, the no-argument
            // overload and the date-range overload.
            return apDB.readAPPayments(idAPPayment);
        }

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPaymentDetails> PopulateAPPaymentDetails(long idApPaymentStart, long idApPaymentEnd)
        {
            // The payment-id range is forwarded to ReadAPPaymentDetails(long, long).
            return apDB.ReadAPPaymentDetails(idApPaymentStart, idApPaymentEnd);
        }

        /// <summary>
        /// Date-range overload of PopulateAPPaymentDetails; the two overloads differ only in
        /// parameter types, long versus DateTime.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPaymentDetails> PopulateAPPaymentDetails(DateTime startDate, DateTime endDate)
        {
            return apDB.ReadAPPaymentDetails(startDate, endDate);
        }

        /// <summary>
        /// Returns one APPaymentDetails for an AP ledger id, while
        /// populateAPPaymentsDetailsByIdAPLedger returns all of them as a list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public APPaymentDetails populateSingleAPPaymentsDetailsByIdAPLedger(long idAPLedger)
        {
            return apDB.readSingleAPPaymentDetailsByIdAPLedger(idAPLedger);
        }
        // END

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPaymentDetails> populateAPPaymentsDetailsByIdAPLedger(long idAPLedger)
        {
            // List form keyed by AP ledger id.
            return apDB.readAPPaymentDetailsByIdAPLedger(idAPLedger);
        }

        /// <summary>
        /// Keyed by payment id rather than AP ledger id, and reaches
        /// readAPPaymentDetailsByIdAPPayments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<APPaymentDetails> populateAPPaymentsDetailsByIdAPPayments(long idAPPayments)
        {
            return apDB.readAPPaymentDetailsByIdAPPayments(idAPPayments);
        }




        /// <summary>
        /// Read side of SaveMainAddressInfo and UpdateMainAddressInfo.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainAddressInfo populateMainAddressInfo(long id)
        {
            return apDB.readMainAddressInfo(id);
        }

        /// <summary>
        /// Returns a single vendor by id; the parameterless overload returns every vendor.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainVendor populateMainVendors(long id)
        {
            return apDB.readMainVendors(id);
        }

        /// <summary>
        /// No-filter vendor list from readMainVendors().
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<MainVendor> populateMainVendors()
        {
            return apDB.readMainVendors();
        }

        /// <summary>
        /// Returns the details for one vendor id; this is the read side of SaveMainVendorDetails
        /// and UpdateMainVendorDetails.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<MainVendorDetails> populateMainVendorDetails(long idVendor)
        {
            return apDB.readMainVendorDetails(idVendor);
        }

        /// <summary>
        /// Parameterless form; PopulateMainBusinessInfo with a connection string reaches
        /// ReadMainBusinessInfo instead.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainBusinessInfo populateMainBusinessInfo()
        {
            return apDB.readMainBusinessInfo();
        }

        /// <summary>
        /// Returns a single chart-of-accounts row by id, via readChartOfAccounts(long).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public ChartOfAccounts populateChartOfAccounts(long id)
        {
            return apDB.readChartOfAccounts(id);
        }

        /// <summary>
        /// Full list via readChartOfAccounts(). The three lower-case populateChartOfAccounts
        /// overloads are chosen by argument: none, a long id or a float range.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<ChartOfAccounts> populateChartOfAccounts()
        {
            return apDB.readChartOfAccounts();
        }

        /// <summary>
        /// Returns a single Ledger by id; populateLedgerById below takes the same id type but
        /// returns a list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public Ledger populateLedger(long id)
        {
            return apDB.readLedger(id);
        }

        //ReadLedgerById
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<Ledger> populateLedgerById(long id)
        {
            // Returns a list for one id, unlike populateLedger.
            return apDB.readLedgerById(id);
        }

        /// <summary>
        /// Accepts a long? ledger id; a null passes through to readLedgerDetails unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<LedgerDetails> populateLedgerDetails(long? idLedger)
        {
            return apDB.readLedgerDetails(idLedger);
        }

        /// <summary>
        /// Journal reads come in a single-by-id form and a no-filter list form; neither writes
        /// anything.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public Journal populateJournal(long id)
        {
            return apDB.readJournal(id);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<Journal> populateJournal()
        {
            return apDB.readJournal();
        }

        /// <summary>
        /// Returns a single check register row by id; see the two delete forms in the delete
        /// region.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainCheckRegister populateMainCheckRegister(long id)
        {
            return apDB.readMainCheckRegister(id);
        }

        /// <summary>
        /// Returns a single department by id; the overload below returns all departments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainDepartments populateMainDepartments(long id)
        {
            return apDB.readMainDepartments(id);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<MainDepartments> populateMainDepartments()
        {
            return apDB.readMainDepartments();
        }



        //readMainCheckingAccounts
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<MainCheckingAccounts> populateMainCheckingAccounts()
        {
            // List form; the long overload below returns one checking account.
            return apDB.readMainCheckingAccounts();
        }

        /// <summary>
        /// Read side of updateMainCheckingAccount.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainCheckingAccounts populateMainCheckingAccounts(long id)
        {
            return apDB.readMainCheckingAccounts(id);
        }


        #endregion

        #region Edit

        /// <summary>
        /// No id is passed separately, so the object itself must carry whatever identity the data
        /// layer uses to find the row. The same holds for every Update method below.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateMainAddressInfo(MainAddressInfo mainAddressInfoTable)
        {
            apDB.UpdateMainAddressInfo(mainAddressInfoTable);
        }

        /// <summary>
        /// Updates the vendor only; its details go through UpdateMainVendorDetails, with no shared
        /// transaction at this level.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateMainVendors(MainVendor mainVendorsTable)
        {
            apDB.UpdateMainVendors(mainVendorsTable);
        }

        /// <summary>
        /// The whole detail list is updated in one call; nothing here deletes rows that were
        /// dropped from the list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateMainVendorDetails(List<MainVendorDetails> mainVendorDetails)
        {
            apDB.UpdateMainVendorDetails(mainVendorDetails);
        }



        /// <summary>
        /// Separate from UpdateChartOfAccounts, although both take a ChartOfAccounts; each reaches
        /// its own data-layer method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateCOA(ChartOfAccounts coa)
        {
            apDB.UpdateCOA(coa);
        }

        /// <summary>
        /// Lower-case update for the AP system info.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void updateAPSysInfo(APSysInfo sysInfo)
        {
            apDB.updateAPSysInfo(sysInfo);
        }

        /// <summary>
        /// Edit side of saveAPSetup.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateAPSetup(APSetup setup)
        {
            apDB.UpdateAPSetup(setup);
        }

        /// <summary>
        /// Updates the AP ledger object only; detail rows go through UpdateAPLedgerDetails.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateAPLedger(APLedger apLedger)
        {
            apDB.UpdateAPLedger(apLedger);
        }

        /// <summary>
        /// The controller name is singular and the data-layer UpdateAPPayments is plural; one
        /// payment object is passed either way.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateAPPayment(APPayments apPayment)
        {
            apDB.UpdateAPPayments(apPayment);
        }

        /// <summary>
        /// The list of AP ledger details is updated in one call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void UpdateAPLedgerDetails(List<APLedgerDetails> apLedgerDetails)
        {
            apDB.UpdateAPLedgerDetails(apLedgerDetails);
        }

        /// <summary>
        /// Updates the GL ledger; its details go through the updateGLLedgerDetails overloads.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void updateGLLedger(Ledger ledger)
        {
            apDB.updateGLLedger(ledger);
        }

        /// <summary>
        /// List overload of updateGLLedgerDetails.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void updateGLLedgerDetails(List<LedgerDetails> ledgerDetails)
        {
            apDB.updateGLLedgerDetails(ledgerDetails);
        }

        /// <summary>
        /// Single-row overload, which the compiler picks when one LedgerDetails is passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void updateGLLedgerDetails(LedgerDetails ledgerDetail)
        {
            apDB.updateGLLedgerDetails(ledgerDetail);
        }

        /// <summary>
        /// Edit side of the checking-account reads.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void updateMainCheckingAccount(MainCheckingAccounts mainCheckingAccount)
        {
            apDB.updateMainCheckingAccount(mainCheckingAccount);
        }
        #endregion

        #region Delete
        /// <summary>
        /// Deletes a payment by id. Its detail rows have their own delete, deleteAPPaymentDetails,
        /// which nothing here calls first.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void deleteAPPayments(long id)
        {
            apDB.deleteAPPayments(id);
        }

        /// <summary>
        /// Takes one id and passes it to deleteAPPaymentDetails, which decides which rows it
        /// matches.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void deleteAPPaymentDetails(long id)
        {
            apDB.deleteAPPaymentDetails(id);
        }


        //DeleteMainCheckRegister
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteMainCheckRegister(long id, bool avoid)
        {
            // The avoid flag is passed through untouched, and its effect lives in
            // APDatabase.DeleteMainCheckRegister. The one-argument deleteMainCheckRegister reaches
            // a different member.
            apDB.DeleteMainCheckRegister(id, avoid);
        }

        /// <summary>
        /// Lower-case, one-argument delete; no avoid flag is supplied.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void deleteMainCheckRegister(long id)
        {
            apDB.deleteMainCheckRegister(id);
        }

        /// <summary>
        /// Deletes an AP ledger by id. DeleteAPLedgerEntry below also takes one id but reaches a
        /// different data-layer member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void deleteAPLedger(long id)
        {
            apDB.deleteAPLedger(id);
        }

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteAPLedgerEntry(long id)
        {
            // Capital-D variant; see deleteAPLedger.
            apDB.DeleteAPLedgerEntry(id);
        }

        /// <summary>
        /// Deletes one AP ledger detail by its own id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteAPLedgerDetails(long idAPLedgerDetails)
        {
            apDB.DeleteAPLedgerDetails(idAPLedgerDetails);
        }
        //DeleteAPLedgerDetailsByAPledgerID
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteAPLedgerDetailsByAPledgerID(long idAPLedger)
        {
            // Deletes details by their AP ledger id rather than by detail id, reaching
            // DeleteAPLedgerDetailsByAPLedgerID.
            apDB.DeleteAPLedgerDetailsByAPLedgerID(idAPLedger);
        }
        // END



        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void DeleteGLLedger(long id, bool avoid)
        {
            // Same two-argument shape as DeleteMainCheckRegister, with the avoid flag forwarded as
            // is.
            apDB.DeleteGLLedger(id, avoid);
        }

        /// <summary>
        /// One-argument lower-case form that reaches deleteGLLedger.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public void deleteGLLedger(long id)
        {
            apDB.deleteGLLedger(id);
        }
        #endregion


        #region POSTINGTOGL

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<PostedToGL> readPostedToGLFromAPLedger(PostedToGLReportOptions options)
        {
            // Report rows are filtered entirely by the options object, and this wrapper reads none
            // of its fields.
            return apDB.readPostedToGLFromAPLedger(options);
        }
        // END


        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<PostedToGL> readPostedToGLFromAPPayments(PostedToGLReportOptions options)
        {
            // Payments counterpart that takes the same options type, so one
            // PostedToGLReportOptions instance can drive both reports.
            return apDB.readPostedToGLFromAPPayments(options);
        }
        // END

        #endregion


        #region BALANCE 

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<BalanceRpt> readBalanceFromAPLedger(BalanceReportOptions options)
        {
            // The controller name leaves out ByInvoiceDate, but the data-layer method it reaches
            // carries it.
            return apDB.ReadBalanceFromAPLedgerByInvoiceDate(options);
        }
        // END

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<BalanceRpt> readBalanceFromAPPayments(BalanceReportOptions options)
        {
            // Takes the same options type as readBalanceFromAPLedger, so one BalanceReportOptions
            // can feed both.
            return apDB.ReadBalanceFromAPPaymentsByInvoiceDate(options);
        }
        // END

        #endregion


        #region HISTORY

        // START
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<HistoryRpt> readHistory(HistoryReportOptions options)
        {
            // Reaches ReadHistoryByInvoiceDate with the options as given.
            return apDB.ReadHistoryByInvoiceDate(options);
        }
        // END
        #endregion

        #region AGING

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<AgingRpt> readAgingEntries(AgingReportOptions options)
        {
            // Returns aging report rows from readAgingEntries with the options untouched.
            return apDB.readAgingEntries(options);
        }

        /// <summary>
        /// Shares AgingReportOptions with readAgingEntries but reaches readProjectionEntries, so
        /// one options object yields both lists.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<AgingRpt> readProjectionEntries(AgingReportOptions options)
        {
            return apDB.readProjectionEntries(options);
        }

        #endregion


        #region CHECK_REGISTER


        /// <summary>
        /// Check register report via readCheckRegister; readCheckRegisterDetails takes the same
        /// options type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<CheckRegisterRpt> readCheckRegister(CheckRegisterReportOptions options)
        {
            return apDB.readCheckRegister(options);
        }

        /// <summary>
        /// Details form, taking the same CheckRegisterReportOptions.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<CheckRegisterRpt> readCheckRegisterDetails(CheckRegisterReportOptions options)
        {
            return apDB.readCheckRegisterDetails(options);
        }

        #endregion

        #region VENDOR_HISTORY

        /// <summary>
        /// Invoice side of vendor history, reaching the ByInvoiceDate method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<VendorHistoryRpt> readVendorHistoryInvoices(VendorHistoryReportOptions options)
        {
            return apDB.ReadVendorHistoryInvoicesByInvoiceDate(options);
        }

        /// <summary>
        /// Payment side, sharing VendorHistoryReportOptions with readVendorHistoryInvoices.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<VendorHistoryRpt> readVendorHistoryInvoicePayments(VendorHistoryReportOptions options)
        {
            return apDB.ReadVendorHistoryInvoicePaymentsByInvoiceDate(options);
        }
        #endregion

        /// <summary>
        /// Reaches readSignature for one id; a null from there comes back as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MainSignature populateSignatures(long id)
        {
            return apDB.readSignature(id);
        }

    }
}
