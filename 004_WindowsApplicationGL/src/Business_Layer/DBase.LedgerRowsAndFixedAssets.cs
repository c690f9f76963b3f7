/*
 * Loads general-ledger rows through a LINQ to SQL data context into in-memory lists, in two forms:
 * every row as GL_Ledger objects ordered by Id for a caller-supplied connection string, and only
 * rows whose LedgerTypeEntries is 7 as LedgerTable rows ordered by entry date, using the class's
 * strConnString field. Both methods replace the shared dbMyDB field with a new context, open its
 * connection explicitly and close it in finally. Errors are shown in a message box instead of
 * being thrown, so callers get back a list that may be empty or, for readGL_Ledger, only partly
 * filled.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Windows.Forms;
using C1.Win.C1Input;
using System.Data.Linq;
using System.Data.Linq.Mapping;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Projects the selected columns into an anonymous type and copies them into newly
        /// constructed GL_Ledger objects, so the returned items are not the context's own entity
        /// instances.
        /// </summary>
        public List<GL_Ledger> readGL_Ledger(string companyConnString)
        {
            List<GL_Ledger> Ledgers = new List<GL_Ledger>();
            GL_Ledger newRecord = null;

            try
            {


                dbMyDB = new MyDatabaseContext(companyConnString);

                dbMyDB.Connection.Open();
                var Companies = from GL in dbMyDB.GL_Ledger
                                orderby GL.Id
                                select new
                                {
                                    GL.AdditionalEntryDesc,
                                    GL.CheckNumber,
                                    GL.EntryDate,
                                    GL.Id,
                                    GL.IdMainCheckRegister,
                                    GL.IdJournal,
                                    GL.IdVendor,
                                    GL.InvoiceDate,
                                    GL.InvoiceNumber,
                                    GL.LedgerTypeEntries,
                                    GL.TotalAmount,
                                    GL.VendorItemDesc,
                                    GL.PostID,
                                    GL.ChangedDate,
                                    GL.CreateDate,
                                    GL.UserID
                                };

                // The query runs here, during enumeration, while the connection opened above is
                // still open.
                foreach (var company in Companies)
                {
                    newRecord = new GL_Ledger();

                    newRecord.CheckNumber = company.CheckNumber;
                    newRecord.TotalAmount = company.TotalAmount;
                    newRecord.VendorItemDesc = company.VendorItemDesc;
                    newRecord.AdditionalEntryDesc = company.AdditionalEntryDesc;
                    newRecord.Id = company.Id;
                    // Null column values are skipped, so each such property keeps whatever value a
                    // new GL_Ledger starts with.
                    if (company.EntryDate != null) newRecord.EntryDate = company.EntryDate;
                    if (company.IdVendor != null) newRecord.IdVendor = company.IdVendor;
                    if (company.IdJournal != null) newRecord.IdJournal = company.IdJournal;
                    newRecord.InvoiceNumber = company.InvoiceNumber;
                    if (company.InvoiceDate != null) newRecord.InvoiceDate = company.InvoiceDate;
                    if (company.IdMainCheckRegister != null) newRecord.IdMainCheckRegister = company.IdMainCheckRegister;
                    if (company.LedgerTypeEntries != null) newRecord.LedgerTypeEntries = company.LedgerTypeEntries;
                    if (company.PostID != null) newRecord.PostID = company.PostID;
                    if (company.CreateDate != null) newRecord.CreateDate = company.CreateDate;
                    if (company.ChangedDate != null) newRecord.ChangedDate = company.ChangedDate;
                    if (company.UserID != null) newRecord.UserID = company.UserID;

                    Ledgers.Add(newRecord);

                }
            }
            catch (Exception ex)
            {
                // The exception is swallowed, and rows added before the failure stay in Ledgers
                // and are returned.
                MessageBox.Show(ex.Message, "Database Error | GL_Ledger");
            }
            finally
            {
                // Pairs with the explicit Open above, so the connection is closed whether or not
                // the read succeeded.
                dbMyDB.Connection.Close();
            }

            return Ledgers;

        }

        /// <summary>
        /// Returns only the ledger entries with type 7, oldest entry date first, and does not copy
        /// PostID or UserID.
        /// </summary>
        public List<LedgerTable> ReadFixedAssetsFromGLLedger()
        {
            List<LedgerTable> newLedgers = new List<LedgerTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Null foreign keys become 0. For example, a row with IdVendor null gets idVendor
                // 0, which looks the same as a stored 0. LedgerTypeEntries is narrowed to Int16
                // and TotalAmount is converted to decimal for LedgerTable.
                newLedgers = dbMyDB.GL_Ledger.Where(gl => gl.LedgerTypeEntries == 7)
                    .OrderBy(gl => gl.EntryDate)
                    .Select(gl => new LedgerTable
                    {
                        additionalEntryDesc = gl.AdditionalEntryDesc,
                        checkNumber = gl.CheckNumber,
                        entryDate = gl.EntryDate,
                        id = gl.Id,
                        idMainCheckRegister = (gl.IdMainCheckRegister == null) ? 0 : Convert.ToInt64(gl.IdMainCheckRegister),
                        idJournal = (gl.IdJournal == null) ? 0 : Convert.ToInt64(gl.IdJournal),
                        idVendor = (gl.IdVendor == null) ? 0 : Convert.ToInt64(gl.IdVendor),
                        invoiceDate = gl.InvoiceDate,
                        invoiceNumber = gl.InvoiceNumber,
                        ledgerTypeEntries = Convert.ToInt16(gl.LedgerTypeEntries),
                        totalAmount = Convert.ToDecimal(gl.TotalAmount),
                        vendorItemDesc = gl.VendorItemDesc,
                        changedDate = gl.ChangedDate,
                        createDate = gl.CreateDate

                    })
                    .ToList<LedgerTable>();

            }
            catch (Exception ex)
            {
                // If the query fails, the ToList assignment never happens, so the empty list
                // created above is returned.
                MessageBox.Show(ex.Message, "Database Error | ReadFixedAssetsFromGLLedger");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return newLedgers;
        }
    }
}
