/*
 * Reads general-ledger entries, their detail lines, journals and check-register rows from the
 * database and copies them into the application's business objects. Each method creates a new
 * MyDatabaseContext from connectionString, stores it in the shared db field, runs one LINQ query
 * and maps the columns, turning most nullable ids into 0. Exceptions are caught, shown in a
 * message box with the method's title, and the method then returns the object or list it started
 * with instead of throwing.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;
using System.Collections.Generic;
using System.Data.SqlClient;
using WindowsApplication_AP.Business_Layer;



namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        public Ledger readLedger(long id)
        {
            // Returned only if the query throws; when no row matches, FirstOrDefault replaces it
            // with null, so callers get null for "not found" and an empty Ledger for "error".
            Ledger ledger = new Ledger();
            try
            {
                // Overwrites the shared db field, so after this call db refers to this method's
                // context.
                db = new MyDatabaseContext(connectionString);

                var _ledger = from c in db.GL_Ledger
                              where c.Id == id
                              select new Ledger
                              {
                                  additionalEntryDesc = c.AdditionalEntryDesc,
                                  checkNumber = c.CheckNumber,
                                  entryDate = c.EntryDate,
                                  id = c.Id,
                                  idJournal = (c.IdJournal == null ? 0 : (long)c.IdJournal),
                                  idMainCheckRegister = (c.IdMainCheckRegister == null ? 0 : (long)c.IdMainCheckRegister),
                                  idVendor = (c.IdVendor == null ? 0 : (long)c.IdVendor),
                                  invoiceDate = c.InvoiceDate,
                                  invoiceNumber = c.InvoiceNumber,
                                  ledgerTypeEntries = (c.LedgerTypeEntries == null ? (short)0 : (short)c.LedgerTypeEntries),
                                  totalAmount = (decimal)c.TotalAmount,
                                  vendorItemDesc = c.VendorItemDesc,
                                  changedDate = c.ChangedDate,
                                  createDate = c.CreateDate,
                                  postID = (c.PostID == null ? 0 : (long)c.PostID),
                                  userID = (c.UserID == null ? (short)0 : (short)c.UserID)
                              };
                // The projection runs here; at most one Ledger is materialised.
                ledger = _ledger.FirstOrDefault();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "read Ledger");

            }
            return ledger;

        }

        /// <summary>
        /// Returns every detail line whose IdLedger equals the given value, mapped the same way as
        /// readLedger.
        /// </summary>
        public List<LedgerDetails> readLedgerDetails(long? idLedger)
        {
            List<LedgerDetails> _ledgerDetails = new List<LedgerDetails>();

            try
            {
                db = new MyDatabaseContext(connectionString);


                var _ledgerDetail = from c in db.GL_LedgerDetails
                                    where c.IdLedger == idLedger
                                    select new LedgerDetails
                                    {
                                        // Amount, Cleared and Credit are cast straight from the
                                        // column, while the ids below get a null-to-0 check.
                                        amount = (decimal)c.Amount,
                                        cleared = (bool)c.Cleared,
                                        credit = (bool)c.Credit,
                                        id = c.Id,
                                        idAccount = (c.IdAccount == null ? 0 : (long)c.IdAccount),
                                        idDepartment = (c.IdDepartment == null ? 0 : (long)c.IdDepartment),
                                        idLedger = (c.IdLedger == null ? 0 : (long)c.IdLedger),
                                        postID = (c.PostID == null ? 0 : (long)c.PostID),
                                    };
                // An empty list results when the ledger has no detail lines; the same empty list
                // is also what a failure returns.
                _ledgerDetails = _ledgerDetail.ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "read LedgerDetails");

            }

            return _ledgerDetails;
        }

        /// <summary>
        /// Loads every journal with no filter or ordering; on error the caller gets an empty list.
        /// </summary>
        public List<Journal> readJournal()
        {
            List<Journal> _journal = new List<Journal>();
            try
            {
                db = new MyDatabaseContext(connectionString);

                var journal = from c in db.GL_Journal
                              select new Journal
                              {
                                  id = c.Id,
                                  journalID = c.JournalID,
                                  journalName = c.JournalName,
                              };
                _journal = journal.ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "read Journal");

            }
            return _journal;
        }

        /// <summary>
        /// Single-journal overload; like readLedger it returns null when no row has this id and an
        /// empty Journal only when the query throws.
        /// </summary>
        public Journal readJournal(long id)
        {
            Journal _journal = new Journal();
            try
            {
                db = new MyDatabaseContext(connectionString);

                var journal = from c in db.GL_Journal
                              where c.Id == id
                              select new Journal
                              {
                                  id = c.Id,
                                  journalID = c.JournalID,
                                  journalName = c.JournalName,
                              };
                _journal = journal.FirstOrDefault();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "read Journal");

            }
            return _journal;
        }

        public MainCheckRegister readMainCheckRegister(long id)
        {
            MainCheckRegister _mainCheckRegister = new MainCheckRegister();
            try
            {
                db = new MyDatabaseContext(connectionString);

                // Unlike the other reads, the whole row entity is loaded first and then copied
                // field by field below.
                var mainCheckRegister = (from c in db.Main_CheckRegister
                                        where c.Id == id
                                        select c).FirstOrDefault();
                                       
                // When no row matches, the empty MainCheckRegister is returned with its default
                // values instead of null.
                if (mainCheckRegister != null)
                {
                    _mainCheckRegister.id = mainCheckRegister.Id;
                    _mainCheckRegister.memoCheck = mainCheckRegister.MemoCheck;
                    // CheckType, CheckTotalAmount and IdCheckingAccount are read with .Value, so a
                    // null column throws; the catch then shows the message and the partly filled
                    // object is still returned.
                    _mainCheckRegister.checkType = mainCheckRegister.CheckType.Value;
                    
                    _mainCheckRegister.checkDate = mainCheckRegister.CheckDate;
                    _mainCheckRegister.checkTotalAmount = mainCheckRegister.CheckTotalAmount.Value;
                    _mainCheckRegister.idCheckingAccount = mainCheckRegister.IdCheckingAccount.Value;
                    _mainCheckRegister.oldAccountCode = mainCheckRegister.OldAccountCode;
                    // Optional columns are copied only when present; a null column leaves the
                    // object's default value in place.
                    if (mainCheckRegister.CheckVoid.HasValue)
                        _mainCheckRegister.checkVoid = mainCheckRegister.CheckVoid.Value;
                    _mainCheckRegister.createDate = mainCheckRegister.CreateDate;
                    _mainCheckRegister.changedDate = mainCheckRegister.ChangedDate;
                   
                    _mainCheckRegister.checkNumber = mainCheckRegister.CheckNumber;
                    if (mainCheckRegister.IdEmployee.HasValue)
                        _mainCheckRegister.idEmployee = mainCheckRegister.IdEmployee.Value;
                    if (mainCheckRegister.UserID.HasValue)
                        _mainCheckRegister.userID = mainCheckRegister.UserID.Value;
                    if (mainCheckRegister.PostID.HasValue)
                        _mainCheckRegister.postID = mainCheckRegister.PostID.Value;
                    if (mainCheckRegister.GLPosted.HasValue)
                        _mainCheckRegister.glPosted = mainCheckRegister.GLPosted.Value;

                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "read MainCheckRegister");

            }
            // The same instance is returned on success, when no row matches, and after a caught
            // exception.
            return _mainCheckRegister;
        }
    }
}
