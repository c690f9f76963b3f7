/*
 * Reads general ledger rows for a date range, and recurring entry rows either by linked ledger id
 * or by their own id, copying the columns into LedgerTable and GLRecurringEntriesTable objects.
 * Each method puts a new MyDatabaseContext built from strConnString into the shared dbMyDB field,
 * opens its connection, runs one LINQ query and closes the connection in finally. Exceptions are
 * shown in a message box rather than thrown, so a caller gets back whatever was filled before the
 * failure. Nullable columns are copied only when they hold a value; otherwise the target keeps its
 * defaults.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data;
using System.Data.Linq.Mapping;
using System.Data.Linq;
using System.Xml.Serialization;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    { 
        /// <summary>
        /// Both bounds are inclusive and compare full date-times, so an endDate of midnight on a
        /// day leaves out entries later that same day.
        /// </summary>
        public List<LedgerTable> readGLLedger(DateTime startDate, DateTime endDate)
        {
            LedgerTable v;
            List<LedgerTable> _list = new List<LedgerTable>();
            
            try
            {
               
                dbMyDB = new MyDatabaseContext(strConnString); 
                dbMyDB.Connection.Open();
                
                // Projecting into an anonymous type means only these columns are selected from
                // GL_Ledger.
                var query = from x in dbMyDB.GL_Ledger 
                            where (x.EntryDate >= startDate) &&
                                  (x.EntryDate <= endDate)
                            select new { x.AdditionalEntryDesc, x.CheckNumber, x.EntryDate, x.Id,
                            x.IdMainCheckRegister,x.IdJournal,x.IdVendor,x.InvoiceDate,
                            x.InvoiceNumber,x.LedgerTypeEntries, x.TotalAmount, x.VendorItemDesc, x.PostID,
                            x.ChangedDate, x.CreateDate, x.UserID  };

                // The query runs only when enumerated here, which is why the connection must still
                // be open at this point.
                foreach (var row in query)
                {
                    v = new LedgerTable();

                    v.checkNumber = row.CheckNumber;
                    // TotalAmount is copied with .Value and no HasValue check, so a null amount
                    // throws; the catch then reports it and the returned list holds only the rows
                    // added before that one.
                    v.totalAmount = row.TotalAmount.Value;

                    v.vendorItemDesc = row.VendorItemDesc;
                    v.additionalEntryDesc = row.AdditionalEntryDesc;
                    v.id = row.Id;

                    if (row.EntryDate.HasValue)
                        v.entryDate = row.EntryDate.Value;

                    if (row.IdVendor.HasValue)
                        v.idVendor = row.IdVendor.Value;

                    if (row.IdJournal.HasValue)
                        v.idJournal = row.IdJournal.Value;

                    v.invoiceNumber = row.InvoiceNumber;

                    if (row.InvoiceDate.HasValue)
                        v.invoiceDate = row.InvoiceDate.Value;


                    if (row.IdMainCheckRegister.HasValue)
                        v.idMainCheckRegister = row.IdMainCheckRegister.Value;

                    if (row.LedgerTypeEntries.HasValue)
                    {
                        v.ledgerTypeEntries = row.LedgerTypeEntries.Value;
                        // fromModule is derived from the entry type code, so it stays unset
                        // whenever LedgerTypeEntries is null.
                        v.fromModule = getModuleName(v.ledgerTypeEntries);
                    }

                    if (row.PostID.HasValue)
                        v.postID = row.PostID.Value;

                    // createDate and changedDate take the nullable value itself rather than
                    // .Value.
                    if (row.CreateDate.HasValue)
                        v.createDate = row.CreateDate;

                    if (row.ChangedDate.HasValue)
                        v.changedDate = row.ChangedDate;

                    if (row.UserID.HasValue)
                        v.userID = row.UserID.Value;


                    _list.Add(v);
                }
            }
            catch (Exception exc)
            {
                // The error is shown to the user and swallowed; the method still returns _list,
                // which may be empty or partial.
                MessageBox.Show(exc.Message, "Database Connect Error");
            }
            finally
            {
                dbMyDB.Connection.Close(); 
            }

            return _list;


        }

        /// <summary>
        /// Returns the first recurring entry whose IdLedger matches; with no ordering, which row
        /// comes first among several matches is not fixed here. With no match, a new
        /// GLRecurringEntriesTable with default fields is returned, so callers see an unset id
        /// rather than null.
        /// </summary>
        public GLRecurringEntriesTable ReadGLRecurringEntriesByIdLedger(long idLedger)
        {
            GLRecurringEntriesTable v = new GLRecurringEntriesTable();
            try
            {

                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_RecurringEntries row = dbMyDB.GL_RecurringEntries.Where(x => x.IdLedger == idLedger).FirstOrDefault();

                if (row != null)
                {
                    v.id = row.Id;
                    v.checkNumber = row.CheckNumber;

                    if (row.EntryDate.HasValue)
                        v.entryDate = row.EntryDate.Value;

                    // A null TotalAmount throws here, leaving v with only id, checkNumber and
                    // entryDate set when it is returned.
                    v.totalAmount = row.TotalAmount.Value;

                    v.vendorItemDesc = row.VendorItemDesc;
                    v.additionalEntryDesc = row.AdditionalEntryDesc;

                    if (row.IdVendor.HasValue)
                        v.idVendor = row.IdVendor.Value;

                    if (row.IdJournal.HasValue)
                        v.idJournal = row.IdJournal.Value;

                }//end if
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Database Connect Error");
            }
            finally
            {
                dbMyDB.Connection.Close(); 
            }

            return v;
        }

        /// <summary>
        /// Same mapping as ReadGLRecurringEntriesByIdLedger, but the row is matched on its own Id
        /// instead of IdLedger.
        /// </summary>
        public GLRecurringEntriesTable readGLRecurringEntries(Int64 id)
        {
            GLRecurringEntriesTable v = new GLRecurringEntriesTable();
            try
            {
                
                dbMyDB = new MyDatabaseContext(strConnString); 
                dbMyDB.Connection.Open();
                
                GL_RecurringEntries row = dbMyDB.GL_RecurringEntries.Where(x => x.Id == id).FirstOrDefault();

                if (row != null)
                {
                    v.id = row.Id;
                    v.checkNumber = row.CheckNumber;

                    if (row.EntryDate.HasValue)
                        v.entryDate = row.EntryDate.Value;

                    v.totalAmount = row.TotalAmount.Value;

                    v.vendorItemDesc = row.VendorItemDesc;
                    v.additionalEntryDesc = row.AdditionalEntryDesc;

                    if (row.IdVendor.HasValue)
                        v.idVendor = row.IdVendor.Value;

                    if (row.IdJournal.HasValue)
                        v.idJournal = row.IdJournal.Value;

                }//end if
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Database Connect Error");
            }
            finally
            {
                dbMyDB.Connection.Close(); 
            }

            return v;
        }


    }//end class DBase
}//end namespace WindowsApplication_GL.Business_Layer
