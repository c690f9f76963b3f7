/*
 * Every reader here except the opening-balance, budget and delete-history methods goes through the
 * readPostings query, which joins each ledger detail line to its entry and its account, applies
 * the date and account-number bounds, and returns Posting objects in date order. The public
 * methods then only project those postings into their row types, sometimes after a further
 * in-memory filter by account, vendor, journal or cleared flag. Whether a row gets signed or
 * positive amounts depends only on which Posting property it copies. The opening-balance and
 * budget readers filter lists from other readers by year instead of querying. readPostings and
 * WriteMainDeleteHistory each put a new context into the shared dbMyDB field and close its
 * connection in finally, reporting errors in a message box instead of throwing.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// The readers GLController forwards to for the GL entries, the reports, the bank
    /// reconciliation and the opening balances. Each reads GL_LedgerDetails with its GL_Ledger
    /// entry and its GL_ChartOfAccounts account (readPostings), limited to the dates and the
    /// account-number range asked for, and shapes the rows the way its callers read them: the
    /// report rows carry debits as positive debitAmount and credits as negative creditAmount, so
    /// that debitAmount + creditAmount is the net amount; the listing rows (journals, activities,
    /// vendors, entries) carry both as positive amounts. Departments are filtered by the callers.
    /// </summary>
    partial class DBase
    {
        /// <summary>One GL_LedgerDetails row with its entry and its account.</summary>
        private class Posting
        {
            /// <summary>
            /// Id of the GL_Ledger entry; every detail line of one entry shares it, which is what
            /// the GL filter groups on.
            /// </summary>
            public long idLedger;
            /// <summary>
            /// Id of this single GL_LedgerDetails line, unique per posting, used by the bank
            /// reconciliation and GL filter rows to point at one line.
            /// </summary>
            public long idLedgerDetails;
            public DateTime? entryDate;
            public string checkNumber;
            public string description;
            public string additionalEntryDesc;
            public long idVendor;
            public long idJournal;
            /// <summary>
            /// Entry-level value copied from GL_Ledger; 0 when the column is null.
            /// </summary>
            public short ledgerTypeEntries;
            /// <summary>
            /// The whole entry's total from GL_Ledger, the same for every line of the entry, unlike
            /// amount, which belongs to this one line.
            /// </summary>
            public decimal totalAmount;
            public decimal amount;
            /// <summary>
            /// A null Credit column becomes false, so such a line is treated as a debit by every
            /// property below.
            /// </summary>
            public bool credit;
            /// <summary>
            /// A null Cleared column becomes false, so such a line counts as not cleared in
            /// readBankReconcilationNotCleared.
            /// </summary>
            public bool cleared;
            public long idAccount;
            /// <summary>
            /// The line's department, 0 when none is set; department filtering is left to the
            /// callers.
            /// </summary>
            public long idDept;
            /// <summary>
            /// Account number narrowed to float from the chart of accounts; 0 when the account has
            /// none.
            /// </summary>
            public float accountNumber;
            public string accountName;
            public int accountType;
            public float consolidateThru;
            public short cashFlow;
            public bool accountActive;

            /// <summary>
            /// Signed pair: a credit of 50 gives debitAmount 0 and creditAmount -50, so their sum
            /// -50 is the line's net effect; a debit of 50 gives 50 and 0.
            /// </summary>
            public decimal debitAmount { get { return credit ? 0 : amount; } }
            public decimal creditAmount { get { return credit ? -amount : 0; } }
            /// <summary>
            /// Same value as debitAmount; it exists so the listing readers can pair it with
            /// creditPositive.
            /// </summary>
            public decimal debitPositive { get { return credit ? 0 : amount; } }
            /// <summary>
            /// Unsigned credit: a credit of 50 gives 50 here, against -50 from creditAmount.
            /// </summary>
            public decimal creditPositive { get { return credit ? amount : 0; } }
        }

        /// <summary>
        /// The postings whose entry date lies within startDate..endDate (a missing bound is open)
        /// and whose account number lies within startAccount..endAccount (0..0 means every
        /// account), ordered by date and entry.
        /// </summary>
        private List<Posting> readPostings(DateTime? startDate, DateTime? endDate, float startAccount, float endAccount)
        {
            // Stays empty, and is returned empty, when the query fails before any row is read.
            List<Posting> list = new List<Posting>();
            // initDataForReports runs only when either cache is still null, and before the query,
            // so the vendor lookups made later on these postings come after that call.
            if (vendors == null || depts == null)
                initDataForReports();
            try
            {
                // Each call replaces the context held in the shared dbMyDB field, so two calls
                // that overlapped would share and close the same field.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var rows = from d in dbMyDB.GL_LedgerDetails
                           join l in dbMyDB.GL_Ledger on d.IdLedger equals (long?)l.Id
                           join c in dbMyDB.GL_ChartOfAccounts on d.IdAccount equals (long?)c.Id
                           select new { d, l, c };
                // Each bound is added only when given, so a null startDate or endDate leaves that
                // side open; both bounds are inclusive and compare the full DateTime, time of day
                // included.
                if (startDate.HasValue)
                    rows = rows.Where(r => r.l.EntryDate >= startDate.Value);
                if (endDate.HasValue)
                    rows = rows.Where(r => r.l.EntryDate <= endDate.Value);
                // Only 0 and 0 together skip the account filter; 1000 with 0 gives the range
                // 1000..0, which no account number satisfies, so callers must pass both bounds or
                // neither.
                if (startAccount != 0 || endAccount != 0)
                {
                    // The float bounds are copied into double locals, and the query's lambda
                    // captures these locals instead of the parameters.
                    double start = startAccount, end = endAccount;
                    rows = rows.Where(r => r.c.AccountNumber >= start && r.c.AccountNumber <= end);
                }
                // ToList fetches every row before the loop, so the null defaults below are applied
                // in memory; the three sort keys give a fixed order even for lines on the same
                // date, with ledger id and then detail id breaking ties.
                foreach (var r in rows.OrderBy(r => r.l.EntryDate).ThenBy(r => r.l.Id).ThenBy(r => r.d.Id).ToList())
                {
                    // Every nullable column is given a default here (0, false or empty string), so
                    // the report code downstream never sees a null except entryDate.
                    list.Add(new Posting
                    {
                        idLedger = r.l.Id,
                        idLedgerDetails = r.d.Id,
                        entryDate = r.l.EntryDate,
                        checkNumber = r.l.CheckNumber ?? string.Empty,
                        description = r.l.VendorItemDesc ?? string.Empty,
                        additionalEntryDesc = r.l.AdditionalEntryDesc ?? string.Empty,
                        idVendor = r.l.IdVendor ?? 0,
                        idJournal = r.l.IdJournal ?? 0,
                        ledgerTypeEntries = r.l.LedgerTypeEntries ?? 0,
                        totalAmount = r.l.TotalAmount ?? 0,
                        amount = r.d.Amount ?? 0,
                        credit = r.d.Credit ?? false,
                        cleared = r.d.Cleared ?? false,
                        idAccount = r.c.Id,
                        idDept = r.d.IdDepartment ?? 0,
                        accountNumber = (float)(r.c.AccountNumber ?? 0),
                        accountName = r.c.AccountName ?? string.Empty,
                        accountType = r.c.AccountType ?? 0,
                        consolidateThru = (float)(r.c.AccountConsolidateThru ?? 0),
                        cashFlow = r.c.AccountCashFlow ?? 0,
                        accountActive = r.c.AccountActive ?? false
                    });
                }
            }
            catch (Exception e)
            {
                // After a failure the caller gets the list as it stood, normally empty because the
                // rows are fetched by ToList before any is added, and cannot tell that from a
                // range with no postings.
                MessageBox.Show(e.Message, "readPostings");
            }
            finally
            {
                // The connection is closed whether or not the query succeeded.
                dbMyDB.Connection.Close();
            }
            return list;
        }

        /// <summary>
        /// Forwards the report options' dates and account range unchanged; 0 and 0 account numbers
        /// mean every account.
        /// </summary>
        private List<Posting> readPostings(ReportOptions options)
        {
            return readPostings(options.startDate, options.endDate, options.startAccountNumber, options.endAccountNumber);
        }

        /// <summary>
        /// Linear search of the cached vendor list; an id with no match, including 0 unless a
        /// vendor has id 0, gives an empty name instead of null.
        /// </summary>
        private string vendorName(long idVendor)
        {
            MainVendorTable vendor = vendors.Find(v => v.id == idVendor);
            return vendor == null ? string.Empty : vendor.vendorName;
        }

        #region GL entries

        /// <summary>Debits and credits (both positive) of the accounts and dates in options.</summary>
        public List<GLEntriesTable> readGLEntries(Options options)
        {
            // One row per detail line, not per entry, with both amounts positive, so a credit of
            // 50 appears as creditAmount 50.
            return readPostings(options.startDate, options.endDate, options.startAccountNumber, options.endAccountNumber)
                .Select(p => new GLEntriesTable
                {
                    idChartOfAccounts = p.idAccount,
                    entryDate = p.entryDate,
                    debitAmount = p.debitPositive,
                    creditAmount = p.creditPositive
                }).ToList();
        }

        /// <summary>As readGLEntries, for every account within the dates.</summary>
        public List<GLEntriesTable> readGLEntriesAll(Options options)
        {
            // Passing 0 and 0 disables the account filter, so every account's lines within the
            // dates come back.
            return readPostings(options.startDate, options.endDate, 0, 0)
                .Select(p => new GLEntriesTable
                {
                    idChartOfAccounts = p.idAccount,
                    entryDate = p.entryDate,
                    debitAmount = p.debitPositive,
                    creditAmount = p.creditPositive
                }).ToList();
        }

        /// <summary>
        /// The GL entries (one row for each entry) that match the filter of the GL Entries list:
        /// dates, accounts debited and credited with their departments, vendor, journal, check
        /// number, entry amount and "ALL CHECKS" / "NON CHECKS". Zero or empty criteria are not
        /// applied.
        /// </summary>
        public List<GLFilterTable> readGLEntries(GLFilterOptions options)
        {
            // The account range is applied to the lines before grouping, so lines of an entry
            // outside the range are dropped and cannot supply the first or debit line chosen
            // below.
            List<Posting> postings = readPostings(options.startDate, options.endDate, options.startAcctNum, options.endAcctNum);
            List<GLFilterTable> list = new List<GLFilterTable>();
            // GroupBy keeps the order in which each ledger id first appears, so the entries come
            // out in the date order of readPostings.
            foreach (var entry in postings.GroupBy(p => p.idLedger))
            {
                // Entry-level fields (date, check number, vendor, journal, total) are the same on
                // every line of an entry, so they are read from its first line.
                Posting first = entry.First();
                // The debit-account test passes when at least one debit line of the entry uses
                // that account; the credit test below does the same for credit lines, and the two
                // department tests match department ids the same way.
                if (options.idDebitCAO != 0 && !entry.Any(p => !p.credit && p.idAccount == options.idDebitCAO)) continue;
                if (options.idCreditCAO != 0 && !entry.Any(p => p.credit && p.idAccount == options.idCreditCAO)) continue;
                if (options.idDebitDept != 0 && !entry.Any(p => !p.credit && p.idDept == options.idDebitDept)) continue;
                if (options.idCreditDept != 0 && !entry.Any(p => p.credit && p.idDept == options.idCreditDept)) continue;
                if (options.idVendor != 0 && first.idVendor != options.idVendor) continue;
                if (options.idJournal != 0 && first.idJournal != options.idJournal) continue;
                if (!string.IsNullOrEmpty(options.checkNum) && first.checkNumber != options.checkNum) continue;
                // Compares the entry total exactly, so 100.00 matches only an entry whose total is
                // that same decimal value.
                if (options.amount != 0 && first.totalAmount != options.amount) continue;
                // "ALL CHECKS" keeps entries with a check number and "NON CHECKS" keeps entries
                // without one; any other status value filters nothing.
                if (options.checkStatus == "ALL CHECKS" && string.IsNullOrEmpty(first.checkNumber)) continue;
                if (options.checkStatus == "NON CHECKS" && !string.IsNullOrEmpty(first.checkNumber)) continue;
                // The row shows the entry's first debit line; an entry whose only lines left are
                // credits, for example when its debit account lies outside the range, shows its
                // first line instead.
                Posting debit = entry.FirstOrDefault(p => !p.credit) ?? first;
                list.Add(new GLFilterTable
                {
                    entryDate = first.entryDate,
                    checkNumber = first.checkNumber,
                    description = first.description,
                    ledgerAmount = first.totalAmount,
                    cleared = debit.cleared,
                    credit = debit.credit,
                    acctNum = debit.accountNumber,
                    ledgerTypeEntries = first.ledgerTypeEntries,
                    idLedger = first.idLedger,
                    idLedgerDetails = debit.idLedgerDetails,
                    idChartOfAccounts = debit.idAccount,
                    idJournal = first.idJournal,
                    idVendor = first.idVendor,
                    idDept = debit.idDept
                });
            }
            // One row per entry that passed every test; an entry failing any test is skipped
            // without a row.
            return list;
        }

        /// <summary>Debits and credits (both positive) of one account within the dates.</summary>
        public List<EndOfMonthBalancesTable> readEndOfMonthBalances(DateTime startDate, DateTime endDate, long idCOA)
        {
            // Reads every account within the dates and keeps only idCOA in memory, so the whole
            // period's postings are fetched for one account.
            return readPostings(startDate, endDate, 0, 0).FindAll(p => p.idAccount == idCOA)
                .Select(p => new EndOfMonthBalancesTable
                {
                    entryDate = p.entryDate,
                    debitAmount = p.debitPositive,
                    creditAmount = p.creditPositive,
                    idCOA = p.idAccount,
                    idDept = p.idDept
                }).ToList();
        }

        /// <summary>Net postings (credits negative) of the accounts and dates to close out.</summary>
        public List<YearEndCloseOutTable> readYearEndCloseOutTable(Options options)
        {
            // Uses the signed amounts, so debitAmount + creditAmount of a row is its net effect on
            // the account, for example 0 + -50 for a credit of 50.
            return readPostings(options.startDate, options.endDate, options.startAccountNumber, options.endAccountNumber)
                .Select(p => new YearEndCloseOutTable
                {
                    entryDate = p.entryDate,
                    debitAmount = p.debitAmount,
                    creditAmount = p.creditAmount,
                    idCoa = p.idAccount,
                    idDept = p.idDept
                }).ToList();
        }

        #endregion

        #region Statements (credits negative)

        /// <summary>
        /// fromToAccountTotal and ytdAccountTotal get the same net value, debitAmount +
        /// creditAmount, from the one line.
        /// </summary>
        public List<ReportPLTable> readPLTable(ReportOptions options)
        {
            // The income statement matches these rows to an account by its id, kept here in
            // accountNumber, and adds up their net amount (credits negative).
            return readPostings(options).Select(p => new ReportPLTable
            {
                accountNumber = p.idAccount,
                accountNumberString = p.accountNumber.ToString(),
                fromToAccountTotal = p.debitAmount + p.creditAmount,
                ytdAccountTotal = p.debitAmount + p.creditAmount,
                accountName = p.accountName,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount,
                idDept = p.idDept,
                consolidateThru = p.consolidateThru,
                entryDate = p.entryDate
            }).ToList();
        }

        public List<ReportPL12MonthTable> readPL12MonthTable(ReportOptions options)
        {
            // startDateEntered and endDateEntered copy the requested range onto every row, so the
            // report can place each entryDate within it.
            return readPostings(options).Select(p => new ReportPL12MonthTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                consolidateThru = p.consolidateThru,
                startDateEntered = options.startDate,
                endDateEntered = options.endDate,
                entryDate = p.entryDate,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idChartOfAccounts = p.idAccount,
                idDept = p.idDept
            }).ToList();
        }

        public List<ReportBSTable> readBSTable(ReportOptions options)
        {
            // Unlike the statements that carry entryDate, these rows have no date; the reading
            // range alone decides what falls into the balance.
            return readPostings(options).Select(p => new ReportBSTable
            {
                accountNumber = p.accountNumber,
                accountNumberString = p.accountNumber.ToString(),
                accountName = p.accountName,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount,
                idDept = p.idDept,
                consolidateThru = p.consolidateThru
            }).ToList();
        }

        public List<ReportBSComparativeTable> readBSComparativeEntries(ReportOptions options)
        {
            // Carries entryDate so the comparative balance sheet can split the rows between its
            // periods.
            return readPostings(options).Select(p => new ReportBSComparativeTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount,
                idDept = p.idDept,
                consolidateThru = p.consolidateThru,
                entryDate = p.entryDate
            }).ToList();
        }

        public List<ReportCashFlowStamentTable> readCashFlowStatementEntries(ReportOptions options)
        {
            // accountCashFlow carries the account's cash-flow classification, 0 when the account
            // has none.
            return readPostings(options).Select(p => new ReportCashFlowStamentTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                accountCashFlow = p.cashFlow,
                consolidateThru = p.consolidateThru,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount
            }).ToList();
        }

        public List<ReportCashFlowStatementComparativeTable> readCashFlowStatementComparativeEntries(ReportOptions options)
        {
            // Same projection as readCashFlowStatementEntries; the two differ only in their row
            // type.
            return readPostings(options).Select(p => new ReportCashFlowStatementComparativeTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                accountCashFlow = p.cashFlow,
                consolidateThru = p.consolidateThru,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount
            }).ToList();
        }

        public List<InventoryTable> readInventoryEntries(ReportOptions options)
        {
            // The only statement row with accountType, kept as the raw integer from the chart of
            // accounts.
            return readPostings(options).Select(p => new InventoryTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                accountType = p.accountType,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount,
                idDept = p.idDept,
                consolidateThru = p.consolidateThru
            }).ToList();
        }

        public List<ReportTrialBalanceTable> readTrialBalanceTable(ReportOptions options)
        {
            // endDate copies the requested end onto every row; a null end stays null here.
            return readPostings(options).Select(p => new ReportTrialBalanceTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idCOA = p.idAccount,
                idDept = p.idDept,
                entryDate = p.entryDate,
                endDate = options.endDate
            }).ToList();
        }

        public List<ReportBudgetComparativeTable> readGLForComparativeBudgetReport(ReportOptions options)
        {
            // Same fields as readPL12MonthTable, in the budget-comparison row type.
            return readPostings(options).Select(p => new ReportBudgetComparativeTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                consolidateThru = p.consolidateThru,
                startDateEntered = options.startDate,
                endDateEntered = options.endDate,
                entryDate = p.entryDate,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idChartOfAccounts = p.idAccount,
                idDept = p.idDept
            }).ToList();
        }

        public List<ReportPLComparativeTable> readGLForComparativePLreport(ReportOptions options)
        {
            // Same fields again, in the comparative income statement row type.
            return readPostings(options).Select(p => new ReportPLComparativeTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                consolidateThru = p.consolidateThru,
                startDateEntered = options.startDate,
                endDateEntered = options.endDate,
                entryDate = p.entryDate,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idChartOfAccounts = p.idAccount,
                idDept = p.idDept
            }).ToList();
        }

        /// <summary>
        /// The postings of the cash accounts in options (credits negative), one row each, with
        /// the check number and the payee or description of its entry.
        /// </summary>
        public List<ReportChkRegisterTable> readChkRegisterTable(ReportOptions options)
        {
            // amount is the line's unsigned amount, beside the signed debitAmount and
            // creditAmount; nameOrDescription and payableTo get the same text, and cleared becomes
            // "C" or an empty string.
            return readPostings(options).Select(p => new ReportChkRegisterTable
            {
                startDate = options.startDate,
                endDate = options.endDate,
                checkDate = p.entryDate,
                debitAcctNum = p.accountNumber,
                debitAcctName = p.accountName,
                nameOrDescription = getDescription(p.idVendor, p.description),
                payableTo = getDescription(p.idVendor, p.description),
                cleared = p.cleared ? "C" : string.Empty,
                checkNumber = p.checkNumber,
                amount = p.amount,
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                idLedger = p.idLedger,
                idChartOfAccounts = p.idAccount,
                idDept = p.idDept
            }).ToList();
        }

        #endregion

        #region Listings (amounts positive)

        /// <summary>
        /// Keeps the credit flag with both amounts positive, so a debit of 50 gives 50 and 0 and a
        /// credit of 50 gives 0 and 50.
        /// </summary>
        public List<ReportCashReceiptsTable> readCashReceiptsTable(ReportOptions options)
        {
            return readPostings(options).Select(p => new ReportCashReceiptsTable
            {
                startDate = options.startDate,
                endDate = options.endDate,
                checkDate = p.entryDate,
                credit = p.credit,
                creditAcctNum = p.accountNumber,
                idChartOfAccounts = p.idAccount,
                idLedger = p.idLedger,
                debitAmount = p.debitPositive,
                creditAmount = p.creditPositive,
                sourceDescription = getDescription(p.idVendor, p.description),
                referenceNumStr = p.checkNumber,
                creditAcctNameStr = p.accountName
            }).ToList();
        }

        public List<ReportAccountActivityTable> readAccountActivityEntries(ReportOptions options)
        {
            // The account activity options name one account, in startAccountNumber.
            float endAccount = options.endAccountNumber == 0 ? options.startAccountNumber : options.endAccountNumber;
            // With startAccountNumber 1010 and endAccountNumber 0 the range becomes 1010..1010;
            // with both 0 it stays 0..0, which readPostings treats as every account.
            return readPostings(options.startDate, options.endDate, options.startAccountNumber, endAccount).Select(p => new ReportAccountActivityTable
            {
                accountNumber = p.accountNumber,
                accountName = p.accountName,
                dateEntry = p.entryDate,
                checkNumber = p.checkNumber,
                description = getDescription(p.idVendor, p.description),
                idDept = p.idDept,
                deptStr = getDept(p.idDept),
                debitAmount = p.debitPositive,
                creditAmount = p.creditPositive
            }).ToList();
        }

        public List<ReportLedgerJournalTable> readLedgerJournalEntries(ReportOptions options)
        {
            // Each line fills only one side: a credit line to account 2000 gives
            // debitAccountNumber 0 and creditAccountNumber 2000, a debit line the reverse.
            return readPostings(options).Select(p => new ReportLedgerJournalTable
            {
                idLedger = p.idLedger,
                idDept = p.idDept,
                idJournal = p.idJournal,
                dateEntry = p.entryDate,
                description = getDescription(p.idVendor, p.description),
                additionalEntryDesc = p.additionalEntryDesc,
                checkNumber = p.checkNumber,
                debitAccountNumber = p.credit ? 0 : p.accountNumber,
                debitAmount = p.debitPositive,
                creditAccountNumber = p.credit ? p.accountNumber : 0,
                creditAmount = p.creditPositive,
                deptStr = getDept(p.idDept)
            }).ToList();
        }

        /// <summary>
        /// Reads every journal's rows for the options and keeps the one journal in memory; journal
        /// id 0 keeps only lines whose entry has no journal.
        /// </summary>
        public List<ReportLedgerJournalTable> readLedgerJournalEntries(ReportOptions options, long idJournal)
        {
            return readLedgerJournalEntries(options).FindAll(j => j.idJournal == idJournal);
        }

        /// <summary>The postings of the entries made for a vendor (options.idVendor, or all).</summary>
        public List<ReportVendorActivityTable> readVendorActivityEntries(ReportOptions options)
        {
            // Ignores the options' account range and reads every account within the dates; lines
            // whose entry has no vendor are dropped, and idVendor 0 in the options keeps all
            // vendors.
            return readPostings(options.startDate, options.endDate, 0, 0)
                .FindAll(p => p.idVendor != 0 && (options.idVendor == 0 || p.idVendor == options.idVendor))
                .Select(p => new ReportVendorActivityTable
                {
                    vendorId = getVendorId(p.idVendor),
                    vendorName = vendorName(p.idVendor),
                    accountDebited = p.credit ? 0 : p.accountNumber,
                    accountCredited = p.credit ? p.accountNumber : 0,
                    idDept = p.idDept,
                    idVendor = p.idVendor,
                    dept = getDept(p.idDept),
                    dateEntry = p.entryDate,
                    checkNumber = p.checkNumber,
                    debitAmount = p.debitPositive,
                    creditAmount = p.creditPositive,
                    vendorType1099 = GetVendorType1099(p.idVendor)
                }).ToList();
        }

        /// <summary>The amounts credited (paid) in the entries made for a vendor.</summary>
        public List<ReportVendorLedgerTable> readVendorLedgerEntries(ReportOptions options)
        {
            // Keeps only credit lines of entries with a vendor, within the options' account range,
            // and reports the unsigned amount, so a credit of 75 appears as 75.
            return readPostings(options)
                .FindAll(p => p.credit && p.idVendor != 0 && (options.idVendor == 0 || p.idVendor == options.idVendor))
                .Select(p => new ReportVendorLedgerTable
                {
                    vendorId = getVendorId(p.idVendor),
                    vendorName = vendorName(p.idVendor),
                    creditAmount = p.amount,
                    dateEntry = p.entryDate,
                    idVendor = p.idVendor,
                    idLedger = p.idLedger,
                    idCOA = p.idAccount
                }).ToList();
        }

        #endregion

        #region Bank reconciliation (credits negative)

        /// <summary>
        /// Shared by the three reconciliation readers so they all produce the same signed rows,
        /// with the account number formatted from its float value.
        /// </summary>
        private List<BankRecTable> toBankRec(IEnumerable<Posting> postings)
        {
            return postings.Select(p => new BankRecTable
            {
                entryDate = p.entryDate,
                checkNumber = p.checkNumber,
                vendorDescription = getDescription(p.idVendor, p.description),
                debitAmount = p.debitAmount,
                creditAmount = p.creditAmount,
                cleared = p.cleared,
                idLedger = p.idLedger,
                idLedgerDetails = p.idLedgerDetails,
                idChartOfAccounts = p.idAccount,
                acctNumber = p.accountNumber.ToString()
            }).ToList();
        }

        /// <summary>Every posting of the accounts in options, whatever its date.</summary>
        public List<BankRecTable> readBankReconcilationAll(Options options)
        {
            // Both dates null, so every line of the accounts is returned regardless of date.
            return toBankRec(readPostings(null, null, options.startAccountNumber, options.endAccountNumber));
        }

        /// <summary>The postings of the accounts and dates in options, cleared or not.</summary>
        public List<BankRecTable> readBankReconcilation(Options options)
        {
            // The cleared flag is copied onto each row, not used to filter.
            return toBankRec(readPostings(options.startDate, options.endDate, options.startAccountNumber, options.endAccountNumber));
        }

        /// <summary>The postings of the accounts in options up to its end date not yet cleared.</summary>
        public List<BankRecTable> readBankReconcilationNotCleared(Options options)
        {
            // The start date is left open so lines from any earlier period still outstanding are
            // included; the cleared test runs in memory after the query.
            return toBankRec(readPostings(null, options.endDate, options.startAccountNumber, options.endAccountNumber).FindAll(p => !p.cleared));
        }

        #endregion

        #region Opening balances, budgets, delete history

        /// <summary>GL_Master opening balances for one beginning year.</summary>
        public List<GLMasterTable> readGLMasterByYear(int year)
        {
            // Loads every opening balance through readGLMaster and keeps one year in memory.
            return readGLMaster().FindAll(m => m.beginningYear == year);
        }

        /// <summary>GL_Master opening balances for the beginning years startYear..endYear.</summary>
        public List<GLMasterTable> readGLMaster(int startYear, int endYear, string strConn)
        {
            // Both years inclusive: 2020 to 2022 keeps rows of 2020, 2021 and 2022.
            return readGLMaster(strConn).FindAll(m => m.beginningYear >= startYear && m.beginningYear <= endYear);
        }

        /// <summary>The first GL_Master row of an account for a beginning year, or null.</summary>
        public GLMasterTable readGLMaster(long idChartOfAccounts, float year)
        {
            // The year is truncated to int before comparing, so 2021.9 looks up 2021; with several
            // rows for the account and year, the first one in the list is returned.
            return readGLMaster().Find(m => m.idChartOfAccounts == idChartOfAccounts && m.beginningYear == (int)year);
        }

        /// <summary>
        /// An account's opening balance for a beginning year: of one department, or of all
        /// departments together when idDept is 0.
        /// </summary>
        public decimal readOpeningBalances(int year, long idCOA, long idDept)
        {
            // idDept 0 adds up every department's row for the account; with no matching row the
            // sum is 0, not an error.
            return readGLMasterByYear(year)
                .FindAll(m => m.idChartOfAccounts == idCOA && (idDept == 0 || m.idDepartment == idDept))
                .Sum(m => m.openingBalance);
        }

        public List<BudgetTable> readBudget(int year)
        {
            // Filters in memory the full list returned by readBudget().
            return readBudget().FindAll(b => b.year == year);
        }

        public List<BudgetTable> readBudget(int year, int month)
        {
            return readBudget().FindAll(b => b.year == year && b.month == month);
        }

        public List<BudgetTable> readBudget(int year, long idCOA, long idDept)
        {
            // idDept is compared exactly, so 0 matches only rows stored with department 0, unlike
            // readOpeningBalances where 0 means all departments.
            return readBudget().FindAll(b => b.year == year && b.idCoa == idCOA && b.idDept == idDept);
        }

        public void WriteMainDeleteHistory(MainDeleteHistoryTable deleteEntry)
        {
            // The entry is wrapped in a one-item list, so its id is written back onto the caller's
            // object.
            WriteMainDeleteHistory(new List<MainDeleteHistoryTable> { deleteEntry });
        }

        /// <summary>Keeps a record of deleted rows in Main_DeleteHistory.</summary>
        public void WriteMainDeleteHistory(List<MainDeleteHistoryTable> deleteEntries)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                // ToList fixes the order of rows to match deleteEntries, which the loop below
                // relies on to pair them by index.
                var rows = deleteEntries.Select(entry => new Main_DeleteHistory
                {
                    Description = entry.description,
                    TableName = entry.tableName,
                    ModuleID = entry.moduleID,
                    DeleteDate = entry.deleteDate,
                    UserID = entry.userID,
                    OldID = entry.oldID,
                    OldDate = entry.oldDate,
                    OldAmount = entry.oldAmount
                }).ToList();
                // Every row is queued and then submitted together in one SubmitChanges call.
                dbMyDB.Main_DeleteHistory.InsertAllOnSubmit(rows);
                dbMyDB.SubmitChanges();
                // Copies each inserted row's Id back onto the entry at the same index; when
                // SubmitChanges throws, this loop is skipped and the entries keep their earlier
                // ids.
                for (int i = 0; i < rows.Count; i++)
                    deleteEntries[i].id = rows[i].Id;
            }
            catch (Exception e)
            {
                // The error is shown but not rethrown, so the caller cannot tell from the return
                // whether the history was written.
                MessageBox.Show(e.Message, "WriteMainDeleteHistory");
            }
            finally
            {
                // The connection is closed after both the insert path and the error path.
                dbMyDB.Connection.Close();
            }
        }

        #endregion
    }
}
