/*
 * Gives the rest of the program one object through which to read, write, update, delete and check
 * every general-ledger table and its related tables (vendors, departments, checking accounts,
 * budgets, assets, signatures). Every public method forwards its arguments unchanged to one method
 * of a DBase instance and returns that method's result, so none of the queries, persistence or
 * report logic lives in this file. The controller creates that DBase once and reuses it for every
 * call. Many operations come in pairs: one form takes a connection string and one does not, so a
 * caller can point a call at a particular database or leave the choice to DBase.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using ErikEJ.SqlCe;

// GL controller class - to access data in GL relate tables

namespace WindowsApplication_GL.Business_Layer {
  /// <summary>
  /// Groups its members into emptiness checks, primary-key resets, populate reads, save writes,
  /// update calls and delete calls. Each body is one forwarding statement with no try/catch, so any
  /// exception thrown by DBase reaches the caller unchanged, and null or out-of-range arguments
  /// reach DBase exactly as given.
  /// </summary>
  class GLController {
    /// <summary>
    /// The only field. It is assigned in the constructor and never reassigned, so every call on one
    /// controller goes to the same DBase object, and anything that object keeps between calls is
    /// shared by all of them.
    /// </summary>
    private DBase database;

    /// <summary>
    /// Each new GLController builds its own DBase, so two controllers never share one. Construction
    /// does nothing beyond creating that object, so any connection or query work happens only when
    /// a member below is called.
    /// </summary>
    public GLController()
    {
      database = new DBase();
    }
    /// <summary>
    /// The NoInlining attribute on this wrapper and on the other marked ones stops the JIT from
    /// inlining it into its caller. The wrapper therefore keeps its own frame in stack traces and
    /// in anything that looks at the calling method. The returned year is DBase's int, passed back
    /// as is.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public int getLowestYear()
    {
      return database.getLowestYear();
    }
    /// <summary>
    /// The return type is DateTime?, so a caller must handle null whenever DBase has no date to
    /// give. This wrapper supplies no default value.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public DateTime? getSmallestDate()
    {
      return database.getSmallestDate();
    }
    /// <summary>
    /// This is the counterpart of getSmallestDate. A caller that feeds the pair into a range read
    /// such as populateLedger(startDate, endDate) must unwrap both nullables first. Nothing here
    /// makes sure the smaller date comes first.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public DateTime? getBiggestDate()
    {
      return database.getBiggestDate();
    }
    /// <summary>
    /// Like every Empty check in this class, this returns DBase's bool unchanged and caches
    /// nothing. Each call goes to DBase again, so the answer reflects the data at the moment of the
    /// call.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glSysInfoEmpty()
    {
      return database.glSysInfoEmpty();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glYearEndCloseEmpty()
    {
      return database.glYearEndCloseEmpty();
    }
    /// <summary>
    /// The string overload hands its connection string straight to DBase. The parameterless
    /// overload above leaves the connection to DBase, so the two forms may check different
    /// databases.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glYearEndCloseEmpty(string strConn)
    {
      return database.glYearEndCloseEmpty(strConn);
    }
    /// <summary>
    /// This check has no connection-string form, so it always runs against whatever connection
    /// DBase uses by default.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glRoaEmpty() {
      return database.glRoaEmpty();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glCOAEmpty()
    {
      return database.glCOAEmpty();
    }
    /// <summary>
    /// This mirrors the glYearEndCloseEmpty pair: the string is passed on untouched, and an empty
    /// or malformed string is left for DBase to handle.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glCOAEmpty(string connString)
    {
      return database.glCOAEmpty(connString);
    }
    /// <summary>
    /// Forwards to glMastersEmpty, whose name differs from this wrapper's. Among the Empty checks
    /// it is the only one offered solely in connection-string form.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glMasterEmpty(string connString) // detect empty gl_master
    {
        return database.glMastersEmpty(connString);
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glJournalEmpty()
    {
      return database.glJournalEmpty();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glEntriesEmpty()
    {
      return database.glEntriesEmpty();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool glSetupEmpty()
    {
      return database.glSetupEmpty();
    }
    /// <summary>
    /// The method takes no key, so DBase alone decides which setup rows are removed. Nothing here
    /// calls glSetupEmpty first or asks for confirmation before deleting.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void deleteGLSetupEntry()
    {
      database.deleteGLSetupEntry();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void deleteJournalEntries()
    {
      database.deleteJournalEntries();
    }
    /// <summary>
    /// The connection-string overload of deleteJournalEntries. The deletion runs on the database
    /// that string names, not on DBase's default.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void deleteJournalEntries(string strConn)
    {
      database.deleteJournalEntries(strConn);
    }
    /// <summary>
    /// The GL and PR reserved-account checks are separate calls. This controller never combines
    /// their results, so a caller needing both must call both.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool reservedAccountsGLEmpty()
    {
      return database.reservedAccountsGLEmpty();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public bool reservedAccountsPREmpty()
    {
      return database.reservedAccountsPREmpty();
    }
    /// <summary>
    /// Like getLowestYear, this returns an int year straight from DBase through a separate call.
    /// The controller neither compares nor relates the two values.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public int getOldestYear()
    {
      return database.getOldestYear();
    }
    /// <summary>
    /// The resetPK methods return nothing and take at most a connection string, so DBase fixes
    /// which table and key each one resets. Their only visible outcome is in later writes or in an
    /// exception.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKtoGLGroupChartOfAccounts()
    {
      database.resetPKtoGLGroupChartOfAccounts();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKtoGLGroupChartOfAccounts(string strConn)
    {
      database.resetPKtoGLGroupChartOfAccounts(strConn);
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKRecurringEntries()
    {
      database.resetPKRecurringEntries();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKGLLedger()
    {
      database.resetPKGLLedger();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKGLLedgerDetails()
    {
      database.resetPKGLLedgerDetails();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKMainCheckRegister()
    {
      database.resetPKMainCheckRegister();
    }
    /// <summary>
    /// Unlike the other resetPK calls, the journal reset exists only with a connection string, so a
    /// caller must always name the target database.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void resetPKGLJournal(string strConn)
    {
      database.resetPKGLJournal(strConn);
    }
    /// <summary>
    /// Returns void and takes no options. Whatever it prepares shows up only through the report
    /// reads that follow it or through an exception.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void initDataForReports()
    {
      database.initDataForReports();
    }
    /// <summary>
    /// Forwards to DBase.getAll and returns List&lt;object&gt;. Callers must check or cast each
    /// element's type themselves.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public List<object> populateAll()
    {
      return database.getAll();
    }
    /// <summary>
    /// The single-entry and list overloads of SaveMainDeleteHistory both call
    /// WriteMainDeleteHistory. The compiler picks which overload runs from the argument's static
    /// type.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void SaveMainDeleteHistory(MainDeleteHistoryTable deleteEntry)
    {
      database.WriteMainDeleteHistory(deleteEntry);
    }
    /// <summary>
    /// The caller's list object itself is passed on, not a copy, so changes DBase makes to the list
    /// are visible to the caller afterwards.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void SaveMainDeleteHistory(List<MainDeleteHistoryTable> deleteEntries)
    {
      database.WriteMainDeleteHistory(deleteEntries);
    }
    /// <summary>
    /// Unlike populateMainBusinessInfo, saving business info has no parameterless form. The
    /// connection string is required and passed through as given.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void saveMainBusinessInfo(MainBusinessInfoTable mainBusinessInfo, string strConnection)
    {
      database.writeMainBusinessInfo(mainBusinessInfo, strConnection);
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void saveGLSysInfo(GLSysInfoTable glSysInfoTable)
    {
      database.writeGLSysInfo(glSysInfoTable);
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void saveGLYearEndClose(GLYearEndCloseTable yearEndClose)
    {
      database.writeGLYearEndClose(yearEndClose);
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public void saveGLYearEndClose(GLYearEndCloseTable yearEndClose, string strConn)
    {
      database.writeGLYearEndClose(yearEndClose, strConn);
    }
    /// <summary>
    /// Returns account numbers as List&lt;float&gt;, the same numeric type used by
    /// populateChartOfAccounts(float, float) and the delete-by-accountNum methods.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public List<float> convertReservedAccountsGLtoList()
    {
      return database.convertReservedAccountsGLtoList();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public List<float> convertReservedAccountsPRtoList()
    {
      return database.convertReservedAccountsPRtoList();
    }
    /// <summary>
    /// Returns full ChartOfAccountsTable rows rather than bare numbers. The GL and PR variants call
    /// separate DBase methods and are never merged here.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public List<ChartOfAccountsTable> convertReservedAccountsGLtoCOA() {
      return database.convertReservedAccountsGLtoCOA();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public List<ChartOfAccountsTable> convertReservedAccountsPRtoCOA() {
      return database.convertReservedAccountsPRtoCOA();
    }

    /// <summary>
    /// Returns a single ReservedAccountsGLTable rather than a list. The overload further down does
    /// the same read against an explicit connection string.
    /// </summary>
    public ReservedAccountsGLTable populateReservedAccountsGL() {
      return database.readReservedAccountsGL();
    }

    /// <summary>
    /// Passes startDate, endDate and idCOA to DBase in that order. Nothing checks that startDate is
    /// earlier than endDate or that idCOA refers to an existing account.
    /// </summary>
    public List< EndOfMonthBalancesTable > populateEndOfMonthBalances( DateTime startDate, DateTime endDate, long idCOA ) {
      return database.readEndOfMonthBalances( startDate, endDate, idCOA );
    }

    public ReservedAccountsGLTable populateReservedAccountsGL(string connectionString)
    {
      return database.readReservedAccountsGL(connectionString);
    }

    public ReservedAccountsPRTable populateReservedAccountsPR(string connectionString) {
      return database.readReservedAccountsPR(connectionString);
    }
    public ReservedAccountsPRTable populateReservedAccountsPR() {
      return database.readReservedAccountsPR();
    }

    /// <summary>
    /// Receivable, payable and inventory accounts come back as List&lt;String&gt; from three
    /// separate DBase reads. Note that the payable and inventory DBase method names differ in form
    /// from this one.
    /// </summary>
    public List<String> populateReservedAccountsReceivable() {
      return database.readReservedAccountsReceivable();
    }
    public List<String> populateReservedAccountsPayable() {
      return database.readReservedAccountPayables();
    }
    public List<String> populateReservedAccountsInventory() {
      return database.readReservedAccountInventory();
    }
    /// <summary>
    /// The populateBudget overloads differ only in parameters. For example, populateBudget(year,
    /// month) passes both ints unchanged, so a month of 13 reaches DBase as 13.
    /// </summary>
    public List<BudgetTable> populateBudget() {
      return database.readBudget();
    }
    public List<BudgetTable> populateBudget(int year) {
      return database.readBudget(year);
    }

    /// <summary>
    /// PopulateBudget with a capital P is a different member from populateBudget, because C# names
    /// are case-sensitive. It forwards to ReadBudget with the two dates in order.
    /// </summary>
    public List<BudgetTable> PopulateBudget( DateTime startDate, DateTime endDate ) {
      return database.ReadBudget( startDate, endDate );
    }

    public List<BudgetTable> populateBudget(int year, int month) {
      return database.readBudget(year, month);
    }
    /// <summary>
    /// Budget filtered by year, chart-of-accounts id and department id, passed in that order.
    /// Because idCOA and idDept are both long, swapping them still compiles.
    /// </summary>
    public List<BudgetTable> populateBudget(int year, long idCOA, long idDept) {
      return database.readBudget(year, idCOA, idDept);
    }
    /// <summary>
    /// The two populateGLEntries overloads are chosen by the static type of the options argument.
    /// Options returns GLEntriesTable rows, while GLFilterOptions (below) returns GLFilterTable
    /// rows.
    /// </summary>
    public List<GLEntriesTable> populateGLEntries(Options options) {
      return database.readGLEntries(options);
    }

    /// <summary>
    /// A separate name rather than an overload, because it takes the same Options type as
    /// populateGLEntries. It forwards to readGLEntriesAll.
    /// </summary>
    public List<GLEntriesTable> populateGLEntriesAll( Options options ) {
      return database.readGLEntriesAll( options );
    }

    public List<GLFilterTable> populateGLEntries(GLFilterOptions options) {
      return database.readGLEntries(options);
    }
    /// <summary>
    /// The report readers from here on each take a ReportOptions and return a list of their own row
    /// type. Any filtering the options describe is applied inside DBase.
    /// </summary>
    public List<ReportCashFlowStamentTable> populateCashFlowStatementEntries(ReportOptions options) {
      return database.readCashFlowStatementEntries(options);
    }
    public List<ReportCashFlowStatementComparativeTable> populateCashFlowStatementComparativeEntries(ReportOptions options) {
      return database.readCashFlowStatementComparativeEntries(options);
    }
    public List<ReportBSComparativeTable> populateBSComparativeEntries(ReportOptions options) {
      return database.readBSComparativeEntries(options);
    }
    public List<ReportData> populateGLReport(ReportOptions options) {
      return database.readGLReport(options);
    }
    public List<InventoryTable> populateInventoryEntries(ReportOptions options) {
      return database.readInventoryEntries(options);
    }
    public List<ReportAccountActivityTable> populateAccountActivityTable(ReportOptions options) {
      return database.readAccountActivityEntries(options);
    }
    /// <summary>
    /// Returns DBase's int for AP entries not posted to the GL. The AR and PR methods that follow
    /// work the same way, each with its own DBase call.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public int APEntriesNotPostedToGL() {
      return database.APEntriesNotPostedToGL();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public int AREntriesNotPostedToGL() {
      return database.AREntriesNotPostedToGL();
    }
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public int PREntriesNotPostedToGL() {
      return database.PREntriesNotPostedToGL();
    }
    public List<ReportDepreciationOfAssetsTable> populateDepreciationAssetsTable(ReportOptions options) {
      return database.readDepreciationAssetEntries(options);
    }
    public List<ReportVendorLedgerTable> populateVendorLedgerTable(ReportOptions options) {
      return database.readVendorLedgerEntries(options);
    }
    public List<ReportVendorActivityTable> populateVendorActivityTable(ReportOptions options) {
      return database.readVendorActivityEntries(options);
    }
    /// <summary>
    /// With idJournal, the ledger journal report is read for one journal. The overload below omits
    /// the id and leaves selection to the options alone.
    /// </summary>
    public List<ReportLedgerJournalTable> populateLedgerJournalTable(ReportOptions options, long idJournal) {
      return database.readLedgerJournalEntries(options, idJournal);
    }
    public List<ReportLedgerJournalTable> populateLedgerJournalTable(ReportOptions options) {
      return database.readLedgerJournalEntries(options);
    }
    public List<ReportPLTable> populatePLTable(ReportOptions options) {
      return database.readPLTable(options);
    }
    public List<ReportPL12MonthTable> populatePL12MonthTable(ReportOptions options) {
      return database.readPL12MonthTable(options);
    }
    public List<ReportBSTable> populateBSTable(ReportOptions options) {
      return database.readBSTable(options);
    }
    public List<YearEndCloseOutTable> populateYearEndCloseOutTable(Options options) {
      return database.readYearEndCloseOutTable(options);
    }
    public List<ReportChkRegisterTable> populateChkRegisterTable(ReportOptions options) {
      return database.readChkRegisterTable(options);
    }

    public List<ReportTrialBalanceTable> populateTrialBalanceTable(ReportOptions options) {
      return database.readTrialBalanceTable(options);
    }

    public List<ReportCashReceiptsTable> populateCashReceiptsTable(ReportOptions options) {
      return database.readCashReceiptsTable(options);
    }

    public List<ReportBudgetComparativeTable> populateComparativeBudgetReport(ReportOptions options) {
      return database.readGLForComparativeBudgetReport(options);
    }

    public List<ReportPLComparativeTable> populateComparativePLReport(ReportOptions options) {
      return database.readGLForComparativePLreport(options);
    }

    public List<JournalTable> populateJournal() {
      return database.readGLJournal();
    }

    /// <summary>
    /// Looks up a single delete-history record by its id. The method name is used as it stands and
    /// forwards to ReadMainDeleteHistory.
    /// </summary>
    public MainDeleteHistoryTable PopulateMainDelteHistory( long idMainDeleteHistory ) {
      return database.ReadMainDeleteHistory( idMainDeleteHistory );
    }

    public List<JournalTable> populateJournal(string strConn) {
      return database.readGLJournal(strConn);
    }

    public MainBusinessInfoTable populateMainBusinessInfo() {
      return database.readMainBusinessInfo();
    }

    /// <summary>
    /// Connection-string form of populateMainBusinessInfo. The string is passed unchanged to
    /// readMainBusinessInfo.
    /// </summary>
    public MainBusinessInfoTable populateMainBusinessInfo(string stringConnection)
    {
      return database.readMainBusinessInfo(stringConnection);
    }

    public List<MainVendorDetailsTable> populateMainVendorDetails() { 
      return database.readMainVendorDetails();
    }
    /// <summary>
    /// Passing an id returns a list of vendor-detail rows. PopulateMainVendorDetailsById, just
    /// below, returns one row for a detail id.
    /// </summary>
    public List<MainVendorDetailsTable> populateMainVendorDetails(long id) {
      return database.readMainVendorDetails(id);
    }

    public MainVendorDetailsTable PopulateMainVendorDetailsById(long idVendorDetails) {
      return database.ReadMainVendorDetailsById(idVendorDetails);
    }

    /// <summary>
    /// Returns one GLYearEndCloseTable, not a list. The overload below does the same read on the
    /// database named by its connection string.
    /// </summary>
    public GLYearEndCloseTable populateGLYearEndClose() {
      return database.readGLYearEndClose();
    }
    public GLYearEndCloseTable populateGLYearEndClose(string strConn)
    {
      return database.readGLYearEndClose(strConn);
    }
    /// <summary>
    /// With an id, DBase reads that GLSysInfo row. Without one, the overload below leaves the
    /// choice of row to DBase.
    /// </summary>
    public GLSysInfoTable populateGLSysInfo(long id) {
      return database.readGLSysInfo(id);
    }
    public GLSysInfoTable populateGLSysInfo() {
      return database.readGLSysInfo();
    }

    /// <summary>
    /// Whether an id is passed decides the result shape: one GLAssetsTable with an id, a list
    /// without one.
    /// </summary>
    public GLAssetsTable populateGLAssets(long id) {
      return database.readGLAssets(id);
    }
    public List<GLAssetsTable> populateGLAssets() {
      return database.readGLAssets();
    }

    /// <summary>
    /// Separate name for the asset read that DBase joins with departments. It returns a list, like
    /// the parameterless populateGLAssets.
    /// </summary>
    public List<GLAssetsTable> PopulateGLAssetsWithDepts() {
      return database.ReadGLAssetsWithDepts();
    }

    public List<GLRecurringEntriesTable> populateGLRecurringEntries() {
      return database.readGLRecurringEntries();
    }

    /// <summary>
    /// The id overload returns one recurring entry. PopulateGLRecurringEntriesByIdLedger below
    /// finds one by ledger id instead, so the two longs mean different keys.
    /// </summary>
    public GLRecurringEntriesTable populateGLRecurringEntries(long id) {
      return database.readGLRecurringEntries(id);
    }

    public GLRecurringEntriesTable PopulateGLRecurringEntriesByIdLedger(long idLedger) {
      return database.ReadGLRecurringEntriesByIdLedger(idLedger);
    }

    public List<GLRecurringEntriesDetailsTable> populateGLRecurringEntriesDetails() {
      return database.readGLRecurringEntriesDetails();
    }

    /// <summary>
    /// Detail rows for one recurring entry id, returned as a list. The parameterless overload above
    /// returns every detail row DBase gives back.
    /// </summary>
    public List<GLRecurringEntriesDetailsTable> populateGLRecurringEntriesDetails(long id) {
      return database.readGLRecurringEntriesDetails(id);
    }

    public MainCheckRegisterTable populateMainCheckRegister(long id) {
      return database.readMainCheckRegister(id);
    }
    /// <summary>
    /// Same read as populateMainCheckRegister(long), but sent through the connection string the
    /// caller supplies.
    /// </summary>
    public MainCheckRegisterTable populateMainCheckRegister(long id, string strConn)
    {
      return database.readMainCheckRegister(id, strConn);
    }

    /// <summary>
    /// A long argument returns one address row, while the string overload below treats its argument
    /// as a connection string and returns a list. The argument type therefore decides the result
    /// shape.
    /// </summary>
    public MainAddressInfoTable populateMainAddresInfo(long id) {
      return database.readMainAddressInfo(id);
    }
    public List<MainAddressInfoTable> populateMainAddresInfo( string strConn ) {
      return database.readMainAddressInfo( strConn );
    }

    /// <summary>
    /// The LedgerTable reads here and the GL_Ledger reads below return different row types. A
    /// caller must use the matching save or Fast method when writing them back.
    /// </summary>
    public List<LedgerTable> populateLedger() {
      return database.readGLLedger();
    }

    public List<LedgerTable> PopulateFixedAssetsFromGLLedger() {
      return database.ReadFixedAssetsFromGLLedger();
    }

    /// <summary>
    /// Returns DBase's long for the last ledger entry id. This class does not change it or add one
    /// to it.
    /// </summary>
    public long populateGLLedgerLastIdEntry(string strConn) {
      return database.readGLLedgerLastIdEntry(strConn);
    }

    /// <summary>
    /// Date-bounded GL_Ledger read: connection string, then start and end date, all passed
    /// unchanged.
    /// </summary>
    public List<GL_Ledger> populateGL_Ledger(string connString, DateTime startDate, DateTime endDate) {
      return database.readGL_Ledger(connString, startDate, endDate);
    }

    public List<GL_Ledger> populateGL_Ledger(string connString) {
      return database.readGL_Ledger(connString);
    }

    public List<LedgerTable> populateLedger(string connString)
    {
      return database.readGLLedger(connString);
    }
    public List<LedgerTable> populateLedger(string connString, DateTime startDate, DateTime endDate)
    {
      return database.readGLLedger(connString, startDate, endDate);
    }
    /// <summary>
    /// Passing a long returns one LedgerTable. The date and connection-string overloads around it
    /// return lists.
    /// </summary>
    public LedgerTable populateLedger(long id) {
      return database.readGLLedger(id);
    }
    public List<LedgerTable> populateLedger(DateTime startDate, DateTime endDate) {
      return database.readGLLedger(startDate, endDate);
    }

    /// <summary>
    /// Consolidated ledger reads exist only with a connection string. The second overload adds a
    /// date range in start-then-end order.
    /// </summary>
    public List<LedgerConsolidateTable> populateLedgerConsolidate(string strConn) {
      return database.readGLLedgerConsolidated(strConn);
    }

    public List<LedgerConsolidateTable> populateLedgerConsolidate(string strConn, DateTime startDate, DateTime endDate) {
      return database.readGLLedgerConsolidated(strConn, startDate, endDate);
    }

    public List<MainDepartmentsTable> populateMainDepartments() {
      return database.readMainDepartments();
    }
    public List<MainDepartmentsTable> populateMainDepartments(string strConnection) {
      return database.readMainDepartments(strConnection);
    }
    /// <summary>
    /// Among the populateMainDepartments overloads, the long id returns one row, while the string
    /// is a connection string and returns a list.
    /// </summary>
    public MainDepartmentsTable populateMainDepartments(long id) {
      return database.readMainDepartments(id);
    }

    public List<MainVendorTable> populateMainVendors() {
      return database.readMainVendors();
    }
    /// <summary>
    /// Passing an id returns one MainVendorTable. The string overload below returns a list from the
    /// given connection.
    /// </summary>
    public MainVendorTable populateMainVendors(long id) {
      return database.readMainVendors(id);
    }
    public List<MainVendorTable> populateMainVendors(string strConnection) {
      return database.readMainVendors(strConnection);
    }

    /// <summary>
    /// Passing an id returns one JournalTable. The parameterless and string overloads above return
    /// lists.
    /// </summary>
    public JournalTable populateJournal(long id) {
      return database.readGLJournal(id);
    }

    /// <summary>
    /// Forwards to readgGLGroupChartOfAccounts, whose name differs in form from the list readers
    /// below. Like them, it reads group chart-of-accounts data.
    /// </summary>
    public GLGroupChartOfAccountsTable populateGroupChartOfAccounts(long id) {
      return database.readgGLGroupChartOfAccounts(id);
    }
    public List<GLGroupChartOfAccountsTable> populateGroupChartOfAccounts() {
      return database.readGLGroupChartOfAccounts();
    }
    public List<GLGroupChartOfAccountsTable> populateGroupChartOfAccounts(string dbConnection) {
      return database.readGLGroupChartOfAccounts(dbConnection);
    }

    public List<ChartOfAccountsTable> populateChartOfAccounts() {
      return database.readGLChartOfAccounts();
    }

    public List<ChartOfAccountsTable> populateChartOfAccounts(string connection) {
      return database.readGLChartOfAccounts(connection);
    }
    public ChartOfAccountsTable populateChartOfAccounts(long id) {
      return database.readGLChartOfAccounts(id);
    }
    /// <summary>
    /// The two COA lookups go to readCOA overloads picked by argument type: a string name here, an
    /// int account type below. Each returns a single row.
    /// </summary>
    public ChartOfAccountsTable populateCOAbyName(string accountName) {
      return database.readCOA(accountName);
    }
    public ChartOfAccountsTable populateCOAbyAcctType(int accountType) 
    {
      return database.readCOA(accountType);
    }
    /// <summary>
    /// The legacy lookup by account type returns a list, unlike populateCOAbyAcctType, which
    /// returns one row.
    /// </summary>
    public List<ChartOfAccountsTable> populateCOALegacybyAcctType(int accountType) {
      return database.readCOALegacy(accountType);
    }
    /// <summary>
    /// Account numbers are floats. For example, populateChartOfAccounts(1000f, 1999.5f) passes both
    /// bounds unchanged, and nothing checks that the start is not above the end.
    /// </summary>
    public List<ChartOfAccountsTable> populateChartOfAccounts(float startAccountNum, float endAccountNum) {
      return database.readGLChartOfAccounts(startAccountNum, endAccountNum);
    }

    public List<LedgerDetailsTable> PopulateGLLedgerDetailsNoDepartment() {
      return database.ReadGLLedgerDetailsNoDepartments();
    }

    /// <summary>
    /// min and max are passed as given along with the connection string. Their order is not checked
    /// here.
    /// </summary>
    public List<LedgerDetailsTable> populateLedgerDetails(long min, long max, string strConn) {
      return database.readGLLedgerDetails(min, max, strConn);
    }

    public List<LedgerDetailsConsolidateTable> populateLedgerDetailsConsolidate(long min, long max, string strConn) {
      return database.readGLLedgerDetailsConsolidate(min, max, strConn);
    }

    /// <summary>
    /// Reads ledger details by an id range with no connection string. This is the parameterless
    /// counterpart of populateLedgerDetails(min, max, strConn).
    /// </summary>
    public List<LedgerDetailsTable> PopulateGLLedgerDetailsByIdRange(long idStart, long idEnd) {
      return database.ReadGLLedgerDetailsByIdRange(idStart, idEnd);
    }

    public List<LedgerDetailsTable> populateLedgerDetails(string connString) {
      return database.readGLLedgerDetails(connString);
    }

    public List<LedgerDetailsTable> populateLedgerDetailsByIdLedger(long idLedger) {
      return database.readGLLedgerDetailsByIdLedger(idLedger);
    }

    public List<LedgerDetailsTable> populateLedgerDetailsByIdLedger(long idLedger, string strConn) {
      return database.readGLLedgerDetailsByIdLedger(idLedger, strConn);
    }

    /// <summary>
    /// Returns GL_LedgerDetails rather than LedgerDetailsTable. These rows fit
    /// saveLedgerDetailsFast, not saveLedgerDetails.
    /// </summary>
    public List<GL_LedgerDetails> populateGL_LedgerDetailsByIdLedger(long idLedger, string strConn) {
      return database.readGL_LedgerDetailsByIdLedger(idLedger, strConn);
    }

    public List<GL_LedgerDetails> populateGL_LedgerDetails( long min, long max, string strConn ) {
      return database.readGL_LedgerDetails(min, max, strConn);
    }

    public List<LedgerDetailsTable> populateLedgerDetailsByIdAccount(long idAccount) {
      return database.readGLLedgerDetailsByIdAccount(idAccount);
    }

    public List<LedgerDetailsTable> populateLedgerDetailsByIdDepartment(long idDepartment) {
      return database.readGLLedgerDetailsByIdDepartment(idDepartment);
    }

    public GLSetupTable populateGLSetup(long id) {
      return database.readGLSetup(id);
    }

    /// <summary>
    /// With a vendor id this returns one Main1099Table row. Without an argument, the overload below
    /// returns a list.
    /// </summary>
    public Main1099Table PopulateMain1099Table(long idVendor) {
      return database.ReadMain1099Table(idVendor);
    }

    public List< Main1099Table > PopulateMain1099Table() {
      return database.ReadMain1099Table();
    }

    public GLSetupTable populateGLSetup(string strConn) {
      return database.readGLSetup(strConn);
    }
    /// <summary>
    /// Returns DBase.getYearEnd's string unchanged. Any parsing into a date is up to the caller.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public string getYearEndFromGLSetupTable()
    {
      return database.getYearEnd();
    }
    public GLSetupTable populateGLSetup() {
      return database.readGLSetup();
    }
    /// <summary>
    /// The three bank-reconciliation reads take the same Options type, so they need distinct names:
    /// All, the plain form, and NotCleared.
    /// </summary>
    public List<BankRecTable> populateBankReconcilationAll(Options options) {
      return database.readBankReconcilationAll(options);
    }
    public List<BankRecTable> populateBankReconcilation(Options options) {
      return database.readBankReconcilation(options);
    }
    public List<BankRecTable> populateBankReconcilationNotCleared( Options options ) {
      return database.readBankReconcilationNotCleared( options );
    }
    /// <summary>
    /// PopulateGLMaster with a capital P, keyed by idCOA, is a separate member from the
    /// populateGLMaster overloads below.
    /// </summary>
    public List<GLMasterTable> PopulateGLMaster( long idCOA ) {
      return database.ReadGLMaster( idCOA );
    }

    public List<GLMasterTable> populateGLMaster() {
      return database.readGLMaster();
    }
    public List<GLMasterTable> populateGLMaster(String strConn) {
      return database.readGLMaster(strConn);
    }
    /// <summary>
    /// startYear and endYear are passed in that order with the connection string. Nothing checks
    /// that the range is reversed or empty.
    /// </summary>
    public List<GLMasterTable> populateGLMaster(int startYear, int endYear, string strConn) {
      return database.readGLMaster(startYear, endYear, strConn);
    }
    public List<GLMasterConsolidateTable> populateGLMasterConsolidateTable(string strConn) {
      return database.readGLMasterConsolidate(strConn);
    }
    public List<GLMasterConsolidateTable> populateGLMasterConsolidateTable(int startYear, int endYear, string strConn) {
      return database.readGLMasterConsolidate(startYear, endYear, strConn);
    }
    /// <summary>
    /// This overload takes a non-nullable department id. The GL-master variant below accepts long?,
    /// so null can be passed to it.
    /// </summary>
    public decimal populateOpeningBalance(int year, long idCOA, long idDept){
      return database.readOpeningBalances(year, idCOA, idDept);
    }

    public decimal populateOpeningBalanceFromGLMaster(int year, long idCOA, long? idDept) {
      return database.readGLMasterOpeningBalance(year, idCOA, idDept);
    }

    /// <summary>
    /// Calls the same DBase method as populateMainAddresInfo(long). The two names differ only in
    /// spelling.
    /// </summary>
    public MainAddressInfoTable populateMainAddressInfo(long id) {
      return database.readMainAddressInfo(id);
    }

    public List<GLMasterTable> populateGLMasterByYear(int year) {
      return database.readGLMasterByYear(year);
    }

    /// <summary>
    /// The year parameter is a float, so an int year converts implicitly. For example, 12 reaches
    /// DBase as 12f.
    /// </summary>
    public GLMasterTable populateGLMaster(long idChartOfAccounts, float year) {
      return database.readGLMaster( idChartOfAccounts, year );
    }

    /// <summary>
    /// Returns the checking-account id DBase finds for a chart-of-accounts id, as a long. The value
    /// is passed back unchanged.
    /// </summary>
    public long populateMainCheckingAccountsID(long idChartOfAccounts) {
      return database.readMainCheckingAccountsID(idChartOfAccounts);
    }
    public List<MainCheckingAccountsTable> populateMainCheckingAccounts() {
      return database.readMainCheckingAccounts();
    }
    public List<MainCheckingAccountsTable> populateMainCheckingAccounts(string strConn)
    {
      return database.readMainCheckingAccounts(strConn);
    }
    public MainCheckingAccountsTable populateMainCheckingAccounts(long id) {
      return database.readMainCheckingAccounts(id);
    }

    /// <summary>
    /// Save methods forward the caller's object or list itself to DBase, not a copy. Single-item
    /// and list overloads are picked by the static argument type.
    /// </summary>
    public void saveReservedAccountsGL(ReservedAccountsGLTable reservedAccountsGL) {
      database.writeReservedAccountsGL(reservedAccountsGL);
    }

    public void saveReservedAccountsPR(ReservedAccountsPRTable reservedAccountsPR) {
      database.writeReservedAccountsPR(reservedAccountsPR);
    }
    public void saveBudget(List<BudgetTable> budgetEntries) {
      database.writeBudget(budgetEntries);
    }

    public void saveMainVendorDetails(MainVendorDetailsTable mainVendorDetail) {
      database.writeMainVendorDetails(mainVendorDetail);
    }
    public void saveMainVendorDetails(List<MainVendorDetailsTable> mainVendorDetails) {
      database.writeMainVendorDetails(mainVendorDetails);
    }

    public void saveGLAssets(GLAssetsTable asset) {
      database.writeGLAssets(asset);
    }

    public void saveGLAssets(List<GLAssetsTable> assets) {
      database.writeGLAssets(assets);
    }

    public void saveMainVendors(MainVendorTable mainVendorTable) {
      database.writeMainVendors(mainVendorTable);
    }
    /// <summary>
    /// Saving a vendor list requires a connection string. A single vendor is saved only through the
    /// default form above.
    /// </summary>
    public void saveMainVendors(List<MainVendorTable> mainVendors, string strConn) {
      database.writeMainVendors(mainVendors, strConn);
    }

    public void saveMainAddressInfo(MainAddressInfoTable mainAdressInfo) {
      database.writeMainAddressInfo(mainAdressInfo);
    }
    public void saveMainAddressInfo(MainAddressInfoTable mainAdressInfo, string strConn) {
      database.writeMainAddressInfo(mainAdressInfo, strConn);
    }
    public void saveGLRecurringEntries(GLRecurringEntriesTable glRecurringEntry) {
      database.writeGLRecurringEntries(glRecurringEntry);
    }
    public void saveGLRecurringEntries(List<GLRecurringEntriesTable> glRecurringEntries) {
      database.writeGLRecurringEntries(glRecurringEntries);
    }

    public void saveGLRecurringEntriesDetails(GLRecurringEntriesDetailsTable glRecurringEntryDetailTable) {
      database.writeGLRecurringEntriesDetails(glRecurringEntryDetailTable);
    }
    public void saveGLRecurringEntriesDetails(List<GLRecurringEntriesDetailsTable> glRecurringEntriesDetails) {
      database.writeGLRecurringEntriesDetails(glRecurringEntriesDetails);
    }

    public void saveMainCheckRegister(MainCheckRegisterTable mainCheckRegisterTable) {
      database.writeMainCheckRegister(mainCheckRegisterTable);
    }

    public void saveMainCheckRegister(List<MainCheckRegisterTable> mainCheckRegisterEntries) {
      database.writeMainCheckRegister(mainCheckRegisterEntries);
    }

    public void saveGLChartOfAccounts(ChartOfAccountsTable chartOfAccountsTable) {
      database.writeGLChartOfAccounts(chartOfAccountsTable);
    }
    public void saveGLChartOfAccounts(List<ChartOfAccountsTable> COAs) {
      database.writeGLChartOfAccounts(COAs);
    }
    public void saveGLChartOfAccounts(List<ChartOfAccountsTable> coas, string connectionString) {
      database.writeGLChartOfAccounts(coas, connectionString);
    }

    public void saveGLGroupChartOfAccounts(GLGroupChartOfAccountsTable groupChartOfAccountsTable)
    {
      database.writeGLGroupChartOfAccounts(groupChartOfAccountsTable);
    }

    public void saveGLGroupChartOfAccounts(List<GLGroupChartOfAccountsTable> groupChartOfAccountsTable)
    {
      database.writeGLGroupChartOfAccounts(groupChartOfAccountsTable);
    }
    public void saveGLGroupChartOfAccounts(List<GLGroupChartOfAccountsTable> gcoas, string connectionString) {
      database.writeGLGroupChartOfAccounts(gcoas, connectionString);
    }

    public void saveJournal(JournalTable journalTable) {
      database.writeGLJournal(journalTable);
    }
    public void saveJournal(List<JournalTable> journals) {
      database.writeGLJournal(journals);
    }
    public void saveJournal(List<JournalTable> journals, string strConn) {
      database.writeGLJournal(journals, strConn);
    }
    public void saveLedger(LedgerTable ledgerTable) {
      database.writeGLLedger(ledgerTable);
    }

    public void saveLedger(LedgerTable ledgerTable, string connString) {
      database.writeGLLedger(ledgerTable, connString);
    }

    public void saveLedger(List<LedgerTable> ledgers) {
      database.writeGLLedger(ledgers);
    }

    /// <summary>
    /// The Fast writers take GL_Ledger and Main_CheckRegister rows instead of the Table classes.
    /// They are separate entry points in DBase.
    /// </summary>
    public void saveLedgerFast( List<GL_Ledger> glLedgers ) {
      database.writeGLLedgerFast( glLedgers );
    }

    public void saveLedgerFast( List<GL_Ledger> glLedgers, string strConn ) {
      database.writeGLLedgerFast( glLedgers, strConn );
    }

    public void saveMainCheckRegisterFast( List<Main_CheckRegister> mainCheckRegisterEntries ) {
      database.writeMainCheckRegisterFast( mainCheckRegisterEntries);
    }
    
    /// <summary>
    /// The three saveLedgerDetails overloads differ by single row, list, or list plus connection
    /// string. The compiler picks one from the arguments.
    /// </summary>
    public void saveLedgerDetails(LedgerDetailsTable ledgerDetailsTable) {
      database.writeGLLedgerDetails(ledgerDetailsTable);
    }

    public void saveLedgerDetails(List<LedgerDetailsTable> ledgerDetailsTable) {
      database.writeGLLedgerDetails(ledgerDetailsTable);
    }

    public void saveLedgerDetails(List<LedgerDetailsTable> ledgerDetailsTable, string connString) {
      database.writeGLLedgerDetails(ledgerDetailsTable, connString);
    }

    public void saveLedgerDetailsFast(List<GL_LedgerDetails> glLedgerDetails) {
      database.writeGLLedgerDetailsFast(glLedgerDetails);
    }

    public void saveLedgerDetailsFast(List<GL_LedgerDetails> glLedgerDetails, string strConn) {
      database.writeGLLedgerDetailsFast(glLedgerDetails, strConn);
    }

    public void saveMainDepartments(MainDepartmentsTable mainDepartmentsTable) {
      database.writeMainDepartments(mainDepartmentsTable);
    }

    /// <summary>
    /// Saving a department list requires a connection string, while a single department uses the
    /// default form.
    /// </summary>
    public void saveMainDepartments(List<MainDepartmentsTable> depts, string strConn) {
      database.writeMainDepartments( depts, strConn );
    }

    public void saveGLSetup(GLSetupTable glSetup) {
      database.writeGLSetup(glSetup);
    }

    /// <summary>
    /// The single and list GLMaster saves have no connection string. The third overload writes the
    /// list to the named database.
    /// </summary>
    public void saveGLMaster(GLMasterTable masterTable) {
      database.writeGLMaster(masterTable);
    }

    public void saveGLMaster(List<GLMasterTable> masters) {
      database.writeGLMaster(masters);
    }
    public void saveGLMaster(List<GLMasterTable> masters, string strConn) {
      database.writeGLMaster(masters, strConn);
    }
    public void updateBudget(List<BudgetTable> budgetEntries) {
      database.updateBudget(budgetEntries);
    }

    public void updateGLAssets(GLAssetsTable glAssetsTable) {
      database.updateGLAssets(glAssetsTable);
    }
    public void updateMainVendorDetails(MainVendorDetailsTable mainVendorDetail) {
      database.updateMainVendorDetails(mainVendorDetail);
    }
    public void updateMainVendorDetails(List<MainVendorDetailsTable> mainVendorDetails) {
      database.updateMainVendorDetails(mainVendorDetails);
    }

    public void updateLedger(LedgerTable ledgerTable) {
      database.updateGLLedger(ledgerTable);
    }

    /// <summary>
    /// Forwards to updateReservedAccounstGL, whose name is used as it stands.
    /// </summary>
    public void updateReservedAccountsGL(ReservedAccountsGLTable reservedAccountsGL) {
      database.updateReservedAccounstGL(reservedAccountsGL);
    }

    public void updateReservedAccountsPR(ReservedAccountsPRTable reservedAccountsPR) {
      database.updateReservedAccountsPR(reservedAccountsPR);
    }

    public void updateGLSysInfo(GLSysInfoTable glSysInfoTable) {
      database.updateGLSysInfo(glSysInfoTable);
    }

    public void updateGLRecurringEntries(GLRecurringEntriesTable glRecurringEntriesTable) {
      database.updateGLRecurringEntries(glRecurringEntriesTable);
    }

    public void updateGLRecurringEntriesDetails(GLRecurringEntriesDetailsTable glRecurringEntryDatailTable) {
      database.updateGLRecurringEntriesDetails(glRecurringEntryDatailTable);
    }

    public void updateMainCheckRegister(MainCheckRegisterTable mainCheckRegisterTable) {
      database.updateMainCheckRegister(mainCheckRegisterTable);
    }

    public void updateMainAddressInfo(MainAddressInfoTable mainAddressInfoTable) {
      database.updateMainAddressInfo(mainAddressInfoTable);
    }

    public void updateMainVendors(MainVendorTable mainVendorsTable) {
      database.updateMainVendors(mainVendorsTable);
    }

    public void updateGLRecurringEntriesDetails(List<GLRecurringEntriesDetailsTable> glRecurringEntriesDetails) {
      database.updateGLRecurringEntriesDetails(glRecurringEntriesDetails);
    }

    public void updateLedgerDetails(LedgerDetailsTable ledgerDetailTable) {
      database.updateGLLedgerDetails(ledgerDetailTable);
    }
    public void updateLedgerDetails(List<LedgerDetailsTable> ledgerDetailList) {
      database.updateGLLedgerDetails(ledgerDetailList);
    }
    /// <summary>
    /// This overload is chosen when the list holds BankRecTable rows. It updates ledger details
    /// from reconciliation entries rather than from LedgerDetailsTable rows.
    /// </summary>
    public void updateLedgerDetails(List<BankRecTable> bankReconcilationEntries) {
      database.updateGLLedgerDetails(bankReconcilationEntries);
    }

    public void updateGroupChartOFAccounts(GLGroupChartOfAccountsTable groupChartOfAccountsTable) {
      database.updateGroupChartOfAccounts(groupChartOfAccountsTable);
    }

    public void updateChartOfAccounts(ChartOfAccountsTable chartOfAccountsTable) {
      database.updateChartOfAccounts(chartOfAccountsTable);
    }

    public void updateJournal(JournalTable journalTable) {
      database.updateGLJournal(journalTable);
    }

    public void updateMainDepartments(MainDepartmentsTable mainDepartmentsTable) {
      database.updateMainDepartments(mainDepartmentsTable);
    }

    /// <summary>
    /// The only update here that returns a value. The int from DBase is passed back unchanged for
    /// the caller to interpret.
    /// </summary>
    public int updateGLSetup(GLSetupTable glSetup) {
      return database.updateGLSetup(glSetup);
    }

    public void updateGLYearEndClose(GLYearEndCloseTable yearEndClose) {
      database.updateGLYearEndClose(yearEndClose);
    }
    /// <summary>
    /// Connection-string form of updateGLYearEndClose. It mirrors the saveGLYearEndClose pair.
    /// </summary>
    public void updateGLYearEndClose(GLYearEndCloseTable yearEndClose, string strConn)
    {
      database.updateGLYearEndClose(yearEndClose, strConn);
    }
    public void updateGLMaster(GLMasterTable masterTable) {
      database.updateGLMaster(masterTable);
    }

    public void updateGLMaster(List<GLMasterTable> masters) {
      database.updateGLMaster(masters);
    }
    public void updateGLMaster(List<GLMasterTable> masters, string strConn) {
      database.updateGLMaster(masters, strConn);
    }
    /// <summary>
    /// Takes a checking-account id and a chart-of-accounts id in that order. Both are long, so
    /// swapping them compiles without error.
    /// </summary>
    public void updateMainCheckingAccounts(long idCheckingAccount, long idChartOfAccount) {
      database.updateMainCheckingAccount(idCheckingAccount, idChartOfAccount);
    }
    public void updateMainCheckingAccounts(MainCheckingAccountsTable mainCheckingAccountsTable) {
      database.updateMainCheckingAccount(mainCheckingAccountsTable);
    }
    public void updateMainCheckingAccounts(List<MainCheckingAccountsTable> mcaEntries) {
      database.updateMainCheckingAccounts(mcaEntries);
    }
    /// <summary>
    /// Takes no arguments, so DBase alone defines which accounts are emptied.
    /// </summary>
    public void emptyGLRangeOfAccounts() {
      database.emptyGLRangeOfAccounts();
    }

    public void deleteGLAssets(long id) {
      database.deleteGLAssets(id);
    }

    public void deleteGroupChartOfAccounts(long id) {
      database.deleteGLGroupChartOfAccounts(id);
    }
    public void deleteMainAddressInfo( long id ) {
      database.deleteMainAddressInfo( id );
    }

    /// <summary>
    /// Deleting by float account number and deleting by long id are separate methods. Calling
    /// deleteGroupChartOfAccounts(1000) therefore uses id 1000, never account number 1000.
    /// </summary>
    public void deleteGroupChartOfAccountsEntry(float accountNum) {
      database.deleteGLGroupChartOfAccountsEntry(accountNum);
    }

    public void deleteChartOfAccounts(long id) {
      database.deleteGLChartOfAccounts(id);
    }

    public void deleteChartOfAccountsEntry(float accountNum) {
      database.deleteGLChartOfAccountsEntry(accountNum);
    }

    public void deleteMainCheckRegister(long id) {
      database.deleteMainCheckRegister(id);
    }

    public void deleteGLRecurringEntries(long id) {
      database.deleteGLRecurringEntries(id);
    }

    public void deleteGLRecurringEntriesDetails(long id) {
      database.deleteGLRecurringEntriesDetails(id);
    }

    public void deleteGLRecurringEntriesDetailsById(long idRecurringDetailsEntry) {
      database.deleteGLRecurringEntriesDetailsById(idRecurringDetailsEntry);
    }

    /// <summary>
    /// Deletes ledger rows for the year range startYear to endYear, as DBase interprets it.
    /// deleteLedger, below, removes a single ledger by id.
    /// </summary>
    public void deleteGLLedger(int startYear, int endYear) {
      database.deleteGLLedger(startYear, endYear);
    }

    public void deleteLedger(long id) {
      database.deleteGLLedger(id);
    }

    /// <summary>
    /// Forwards to deleteGLLedgerEntries, whose name differs from this wrapper's.
    /// </summary>
    public void deleteLedgerDetails(long id) {
      database.deleteGLLedgerEntries(id);
    }

    public void deleteGLLedgerDetailsById(long idLedgerDetails) {
      database.deleteGLLedgerDetailsById(idLedgerDetails);
    }

    public void deleteJournal(long id) {
      database.deleteGLJournal(id);
    }
    public void deleteMainVendors(long id) {
      database.deleteMainVendors(id);
    }

    public void deleteMainVendorDetails(long id) {
      database.deleteMainVendorDetails(id);
    }
    public void deleteMainDepartments(long id) { 
      database.deleteMainDepartments(id);
    }
    /// <summary>
    /// Here the string is a connection string, not a department name. The long overload above
    /// deletes a single department by id.
    /// </summary>
    public void deleteMainDepartments(string strConn) {
      database.deleteMainDepartments(strConn);
    }
    public void deleteMainCheckingAccounts(long id) {
      database.deleteMainCheckingAccounts(id);
    }
    public void deleteGLSetup(long id) {
      database.deleteGLSetup(id);
    }
    /// <summary>
    /// The list overload hands the caller's GLMaster rows to DBase. deleteGLMasterEntry removes one
    /// row by id.
    /// </summary>
    public void deleteGLMaster( List<GLMasterTable> masters ) {
      database.deleteGLMaster( masters );
    }
    public void deleteGLMasterEntry( long id ) {
      database.deleteGLMasterEntry( id );
    }
    public void deleteBudget(List<BudgetTable> budgetEntries)
    {
      database.deleteBudget(budgetEntries);
    }
    public List<MainSignatureTable> populateSignatures() {
      return database.readSignature();
    }
    public MainSignatureTable populateSignatures(long id) {
      return database.readSignature(id);
    }
    /// <summary>
    /// The Image, name and selected flag pass straight to writeSignature. This method never
    /// disposes the Image, so it is not released here.
    /// </summary>
    public void saveSignature(System.Drawing.Image signatureIn, string signatureName, bool selected) {
      database.writeSignature(signatureIn, signatureName, selected);
    }
  }
}
