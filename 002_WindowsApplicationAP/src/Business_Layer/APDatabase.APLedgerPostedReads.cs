/*
 * Reads accounts-payable ledger rows through a LINQ to SQL context and copies each row into an
 * APLedger object, ordered by invoice date. Both methods replace the shared db field with a new
 * context built from connectionString, so db holds the context from the most recent read. The
 * query is deferred, so the database is only contacted when ToList runs. Any exception from
 * creating the context through reading the rows is caught and shown in a message box, and the
 * caller gets an empty list instead of an error.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq.Mapping;
using System.Data.Linq;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Returns the ledger rows whose Id equals idAPLedger. A failed read and a read that
        /// matched nothing both return an empty list, so callers cannot tell them apart.
        /// </summary>
        public List<APLedger> ReadeAPLedgerEntries(long idAPLedger)
        {
            List<APLedger> list = new List<APLedger>();
            try
            {
                // Assigning a new context to db here replaces whatever context an earlier call
                // left in that field.
                db = new MyDatabaseContext(connectionString);
                // A null IdVendor becomes 0. A null IdLedger also becomes 0 before the cast to
                // long?, so idLedger is never null in the result. For example, a row with no
                // ledger link gives idLedger 0, not null.
                IQueryable<APLedger> Ledger = from aP_Ledger in db.AP_Ledger
                                                    where aP_Ledger.Id == idAPLedger
                                                    orderby aP_Ledger.InvoiceDate 
                                                    select new APLedger
                                                             {
                                                                 balance = (decimal)aP_Ledger.Balance,
                                                                 originalAmount = (decimal)aP_Ledger.OriginalAmount,

                                                                 dueDate = aP_Ledger.DueDate,
                                                                 entryDate = aP_Ledger.EntryDate,
                                                                 id = aP_Ledger.Id,
                                                                 datePostedGL = aP_Ledger.DatePostedGL,
                                                                 idVendor = (aP_Ledger.IdVendor == null ? 0 : (long)aP_Ledger.IdVendor),
                                                                 idLedger = (long?)((aP_Ledger.IdLedger == null ? 0 : (long)aP_Ledger.IdLedger)),
                                                                 invoiceDate = aP_Ledger.InvoiceDate,
                                                                 invoiceNum = aP_Ledger.InvoiceNum,
                                                                 itemDescription = aP_Ledger.ItemDescription,
                                                                 paid = (bool)aP_Ledger.Paid,
                                                                 postedToGL = (bool)aP_Ledger.PostedToGL,
                                                                 reccurring = (bool)aP_Ledger.Recurring,
                                                                 referenceNo = aP_Ledger.ReferenceNo,
                                                                 orderedBy = aP_Ledger.OrderedBy,
                                                                 createdDate = aP_Ledger.CreatedDate,
                                                                 changedDate = aP_Ledger.ChangedDate,
                                                                 vendorItemDesc = aP_Ledger.VendorItemDesc
                                                             };

                // The SQL is sent and the rows are projected here. Building the query above does
                // not touch the database.
                list = Ledger.ToList();

            }
            catch (Exception ex)
            {
                // If ToList throws, the assignment never happens, so the empty list created at the
                // top is what gets returned.
                MessageBox.Show(ex.Message, @"\x101065a8\x526c4f8f\x65b90001\x65b00001\x505c7701\x62698b97\x65ad4be1\x8b776559\x7bb6524d\x8297868f\x50068bc6");
            }
            return list;
        }

        /// <summary>
        /// Uses the same projection and ordering as ReadeAPLedgerEntries. Instead of matching an
        /// Id, it selects every row flagged PostedToGL, so it can return many rows, and postedToGL
        /// is true on each result.
        /// </summary>
        public List<APLedger> ReadAPLedgerPostedToGL()
        {
            List<APLedger> list = new List<APLedger>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                IQueryable<APLedger> Ledger = from aP_Ledger in db.AP_Ledger
                                              where aP_Ledger.PostedToGL == true
                                              orderby aP_Ledger.InvoiceDate
                                              select new APLedger
                                              {
                                                  balance = (decimal)aP_Ledger.Balance,
                                                  originalAmount = (decimal)aP_Ledger.OriginalAmount,

                                                  dueDate = aP_Ledger.DueDate,
                                                  entryDate = aP_Ledger.EntryDate,
                                                  id = aP_Ledger.Id,
                                                  datePostedGL = aP_Ledger.DatePostedGL,
                                                  idVendor = (aP_Ledger.IdVendor == null ? 0 : (long)aP_Ledger.IdVendor),
                                                  idLedger = (long?)((aP_Ledger.IdLedger == null ? 0 : (long)aP_Ledger.IdLedger)),
                                                  invoiceDate = aP_Ledger.InvoiceDate,
                                                  invoiceNum = aP_Ledger.InvoiceNum,
                                                  itemDescription = aP_Ledger.ItemDescription,
                                                  paid = (bool)aP_Ledger.Paid,
                                                  postedToGL = (bool)aP_Ledger.PostedToGL,
                                                  reccurring = (bool)aP_Ledger.Recurring,
                                                  referenceNo = aP_Ledger.ReferenceNo,
                                                  orderedBy = aP_Ledger.OrderedBy,
                                                  createdDate = aP_Ledger.CreatedDate,
                                                  changedDate = aP_Ledger.ChangedDate,
                                                  vendorItemDesc = aP_Ledger.VendorItemDesc
                                              };

                // Rows come back sorted by InvoiceDate, because the orderby is part of the SQL
                // sent here.
                list = Ledger.ToList();

            }
            catch (Exception ex)
            {
                // Like the read above, this path shows the message and falls through to return the
                // empty list.
                MessageBox.Show(ex.Message, @"\x101065a8\x526c4f8f\x65b90001\x65b00001\x86bc8f83\x62698b97\x65ad4be1\x8b776559\x7bb6524d\x8297868f\x50068bc6");
            }
            return list;
        }

    }
}
