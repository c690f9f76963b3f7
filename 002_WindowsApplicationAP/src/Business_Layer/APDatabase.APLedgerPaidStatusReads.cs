/*
 * Two read methods of the partial APDatabase class query the AP_Ledger table and map each row to
 * an APLedger, sorted by invoice date. readAPLedgerEntries filters on the row Id, and readAPLedger
 * filters on the Paid flag. Each call replaces the shared db field with a new MyDatabaseContext
 * built from connectionString. Errors are shown in a message box rather than thrown, so callers
 * always get a list back, possibly empty.
 */
using ErikEJ.SqlCe;
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Returns list of APLedger objects for the given ledger entry id.
        /// This is built from the AP_Ledger table.
        /// </summary>
        /// <param name="id">id of the ledger entry</param>
        /// <returns>list of vendor ledger entries</returns>
        public List<APLedger> readAPLedgerEntries(long id)
        {
            // Created before the try so the method still returns an empty list, not null, if the
            // context or query fails.
            List<APLedger> lstLedgers = new List<APLedger>();

            try
            {
                // Overwrites the shared db field on every call, so any context a previous call
                // left in db is no longer the one in use.
                db = new MyDatabaseContext(connectionString);

                // The query runs only when ToList is called, and that call is inside the try.
                // Connection and conversion errors are therefore caught here too. Rows whose Id
                // matches come back oldest invoice first.
                lstLedgers = (from led in db.AP_Ledger
                              where led.Id == id
                              orderby led.InvoiceDate
                              select new APLedger
                             {
                                balance = (decimal)led.Balance,
                                originalAmount = (decimal)led.OriginalAmount,
                                dueDate = led.DueDate,
                                entryDate = led.EntryDate,
                                id = led.Id,
                                datePostedGL = led.DatePostedGL,
                                idVendor = led.IdVendor == null ? 0 : (Int64)led.IdVendor,
                                idLedger = led.IdLedger == null ? 0 : led.IdLedger ,
                                invoiceDate = led.InvoiceDate,
                                invoiceNum = led.InvoiceNum,
                                itemDescription = led.ItemDescription,
                                paid = (bool)led.Paid,
                                postedToGL = (bool)led.PostedToGL,
                                reccurring = (bool)led.Recurring,
                                referenceNo = led.ReferenceNo,
                                orderedBy = led.OrderedBy,
                                createdDate = led.CreatedDate,
                                changedDate = led.ChangedDate,
                                vendorItemDesc = led.VendorItemDesc
                            }).ToList<APLedger>();
            }
            catch (Exception exp)
            {
                // The exception is swallowed after the user is notified. The caller receives the
                // empty list created above and cannot tell a failure from a lack of matching rows.
                MessageBox.Show(exp.Message, "No AP ledger Entries");
            }

            // Never null: either the query result or the empty list created at the start.
            return lstLedgers;
        }

        /// <summary>
        /// Returns list of APLedger objects for the given paid entry status
        /// This is built from the AP_Ledger table.
        /// </summary>
        /// <param name="paid"></param>
        /// <returns>list of vendor ledger entries</returns>
        public List<APLedger> readAPLedger(bool paid)
        {
            // Like the Id read, this starts empty so that a failure still returns a usable list.
            List<APLedger> lstLedgers = new List<APLedger>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Filters on the Paid flag. For example, readAPLedger(false) yields every unpaid
                // entry, with the earliest invoice date first.
                lstLedgers = (from led in db.AP_Ledger
                              where led.Paid == paid
                              orderby led.InvoiceDate
                              select new APLedger
                              {
                                  balance = (decimal)led.Balance,
                                  originalAmount = (decimal)led.OriginalAmount,
                                  dueDate = led.DueDate,
                                  entryDate = led.EntryDate,
                                  id = led.Id,
                                  datePostedGL = led.DatePostedGL,
                                  idVendor = led.IdVendor == null ? 0 : (Int64)led.IdVendor,
                                  idLedger = led.IdLedger == null ? 0 : led.IdLedger,
                                  invoiceDate = led.InvoiceDate,
                                  invoiceNum = led.InvoiceNum,
                                  itemDescription = led.ItemDescription,
                                  paid = (bool)led.Paid,
                                  postedToGL = (bool)led.PostedToGL,
                                  reccurring = (bool)led.Recurring,
                                  referenceNo = led.ReferenceNo,
                                  orderedBy = led.OrderedBy,
                                  createdDate = led.CreatedDate,
                                  changedDate = led.ChangedDate,
                                  vendorItemDesc = led.VendorItemDesc
                              }).ToList<APLedger>();
            }
            catch (Exception exp)
            {
                // As in the Id read, an error shows a message and leaves lstLedgers empty.
                MessageBox.Show(exp.Message, "No AP ledger Entries");
            }

            return lstLedgers;
        }
    }
}
