/*
 * Reads general-ledger rows from the GL_Ledger table through a freshly created MyDatabaseContext
 * and returns them to the caller. Two methods find a row by its post ID: one returns the whole row
 * as a Ledger, the other returns only its Id. A third method returns every row with a given Id as
 * a list of Ledger objects. Each method stores its context in the shared db field, reports any
 * exception in a message box instead of throwing, and returns its starting value when that
 * happens.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        public Ledger GetGLLedger(long postID)
        {
            Ledger glLedger = new Ledger();
            try
            {
                // The shared db field is overwritten on every call, so after this line it refers
                // to the context used by this query.
                db = new MyDatabaseContext(connectionString);

                // Nullable key and type columns are turned into 0 when null, so a row with no
                // journal gets idJournal 0. Only the first row whose PostID matches is used. If no
                // row matches, FirstOrDefault's default replaces the pre-built Ledger.
                glLedger = db.GL_Ledger.Where(o => o.PostID == postID).Select(o => new Ledger
                {
                    additionalEntryDesc = o.AdditionalEntryDesc,
                    checkNumber = o.CheckNumber,
                    entryDate = o.EntryDate,
                    id = o.Id,
                    idJournal = o.IdJournal == null ? 0 : (long)o.IdJournal,
                    idMainCheckRegister = o.IdMainCheckRegister == null ? 0 : (long)o.IdMainCheckRegister,
                    idVendor = o.IdVendor == null ? 0 : (long)o.IdVendor,
                    invoiceDate = o.InvoiceDate,
                    invoiceNumber = o.InvoiceNumber,
                    ledgerTypeEntries = o.LedgerTypeEntries == null ? (short)0 : (short)o.LedgerTypeEntries,
                    totalAmount = (decimal)o.TotalAmount,
                    vendorItemDesc = o.VendorItemDesc,
                    changedDate = o.ChangedDate,
                    createDate = o.CreateDate,
                    postID = o.PostID == null ? 0 : (long)o.PostID,
                    userID = o.UserID == null ? (short)0 : (short)o.UserID
                }).FirstOrDefault();


            }
            catch (Exception ex)
            {

                MessageBox.Show(ex.Message, "Problem while fetching GL entry");
            }
            // The empty Ledger created above is returned only when the query threw.
            return glLedger;
        }

        public long GetGLLedgerId(long postId)
        {
            long id = 0;

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Returns 0 both when no row matches and when an exception is caught, so callers
                // cannot tell those two cases apart.
                id = db.GL_Ledger.Where(o => o.PostID == postId).Select(o => o.Id).FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Problem while checking GL entry");
            }

            return id;
        }

        public List<Ledger> readLedgerById(long id)
        {
            List<Ledger> ledgers = new List<Ledger>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                // Uses the same column mapping as GetGLLedger, but it keeps every row whose Id
                // matches rather than only the first.
                ledgers = db.GL_Ledger.Where(o => o.Id == id).Select(o => new Ledger
                {
                    additionalEntryDesc = o.AdditionalEntryDesc,
                    checkNumber = o.CheckNumber,
                    entryDate = o.EntryDate,
                    id = o.Id,
                    idJournal = o.IdJournal == null ? 0 : (long)o.IdJournal,
                    idMainCheckRegister = o.IdMainCheckRegister == null ? 0 : (long)o.IdMainCheckRegister,
                    idVendor = o.IdVendor == null ? 0 : (long)o.IdVendor,
                    invoiceDate = o.InvoiceDate,
                    invoiceNumber = o.InvoiceNumber,
                    ledgerTypeEntries = o.LedgerTypeEntries == null ? (short)0 : (short)o.LedgerTypeEntries,
                    totalAmount = (decimal)o.TotalAmount,
                    vendorItemDesc = o.VendorItemDesc,
                    changedDate = o.ChangedDate,
                    createDate = o.CreateDate,
                    postID = o.PostID == null ? 0 : (long)o.PostID,
                    userID = o.UserID == null ? (short)0 : (short)o.UserID
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Problem while getting GL ledger");
            }

            // The list is empty when nothing matches or when the query failed.
            return ledgers;
        }
    }
}
