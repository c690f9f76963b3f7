/*
 * Reads the general-ledger rows whose entry date falls within a date range from the database named
 * by a connection string, and turns each row into a LedgerTable. The method opens its own database
 * context, which it keeps in the shared dbMyDB field. It copies nullable columns only when they
 * hold a value and labels each entry with a module name taken from its ledger type. Errors are
 * shown to the user in a warning box instead of being thrown.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data.Linq;
using System.Linq;
namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {

        //GL LEDGER FUNCTIONS
        //*****************************
        public List<LedgerTable> readGLLedger(string ledgerConnString, DateTime startDate, DateTime endDate)
        {
            LedgerTable gl = null;
            List<LedgerTable> glL = new List<LedgerTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(ledgerConnString);
                dbMyDB.Connection.Open();
                // Both bounds are inclusive, so an entry dated exactly at startDate or endDate is
                // returned. The query runs only when the foreach below enumerates it.
                var results = from p in dbMyDB.GL_Ledger
                              where p.EntryDate >= startDate && p.EntryDate <= endDate
                              select new
                              {
                                  p.AdditionalEntryDesc,
                                  p.CheckNumber,
                                  p.EntryDate,
                                  p.Id,
                                  p.IdMainCheckRegister,
                                  p.IdJournal,
                                  p.IdVendor,
                                  p.InvoiceDate,
                                  p.InvoiceNumber,
                                  p.LedgerTypeEntries,
                                  p.TotalAmount,
                                  p.VendorItemDesc,
                                  p.PostID,
                                  p.ChangedDate,
                                  p.CreateDate,
                                  p.UserID
                              };


                foreach (var g in results)
                {
                    gl = new LedgerTable();
                    gl.checkNumber = g.CheckNumber;
                    gl.totalAmount = (decimal)g.TotalAmount;
                    gl.vendorItemDesc = g.VendorItemDesc;
                    gl.additionalEntryDesc = g.AdditionalEntryDesc;
                    gl.id = g.Id;

                    // When a column is null it is skipped, so that field keeps whatever default
                    // LedgerTable gives it.
                    if (g.EntryDate != null) gl.entryDate = g.EntryDate.Value;
                    if (g.IdVendor != null) gl.idVendor = g.IdVendor.Value;
                    if (g.IdJournal != null) gl.idJournal = g.IdJournal.Value;
                    gl.invoiceNumber = g.InvoiceNumber;
                    if (g.InvoiceDate != null) gl.invoiceDate = g.InvoiceDate.Value;
                    if (g.IdMainCheckRegister != null) gl.idMainCheckRegister = g.IdMainCheckRegister.Value;

                    if (g.LedgerTypeEntries != null)
                    {
                        gl.ledgerTypeEntries = g.LedgerTypeEntries.Value;
                        // fromModule is set only here, so an entry with no ledger type gets no
                        // module name.
                        gl.fromModule = getModuleName(gl.ledgerTypeEntries);
                    }

                    if (g.PostID != null) gl.postID = g.PostID.Value;
                    if (g.CreateDate != null) gl.createDate = g.CreateDate;
                    if (g.ChangedDate != null) gl.changedDate = g.ChangedDate;
                    if (g.UserID != null) gl.userID = g.UserID.Value;

                    glL.Add(gl);
                }
            }
            catch (Exception e) { MessageBox.Show(e.Message, "Warning"); }
            finally { dbMyDB.Connection.Close(); }
            // If an exception stops the loop partway, the rows mapped before it are still
            // returned, so a caller cannot tell a partial list from a complete one by the result
            // alone.
            return glL;
        }
    }
}
