/*
 * Loads General Ledger rows whose entry date falls in a given range and maps each row into a
 * LedgerConsolidateTable. It first refreshes the shared vendors field, then runs the query through
 * the shared dbMyDB context and finally closes that context's connection. Nullable IDs and codes
 * come back as zero.
 */
using C1.Win.C1Report;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Windows.Forms;
using ErikEJ.SqlCe;
using WELSANOR;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Both range ends are inclusive. If the query fails, the caller gets an empty list rather
        /// than an exception.
        /// </summary>
        public List<LedgerConsolidateTable> readGLLedgerConsolidated(string ledgerConnString, DateTime startDate, DateTime endDate)
        {
            // The shared vendors field is reloaded on every call, before the query's projection
            // calls getVendorId for each row.
            vendors = readMainVendors(ledgerConnString);
            List<LedgerConsolidateTable> ledgerConso = new List<LedgerConsolidateTable>();
            try
            {
                // The connection is opened explicitly here and closed in the finally block, so it
                // never stays open after the method returns.
                dbMyDB = new MyDatabaseContext(ledgerConnString);
                dbMyDB.Connection.Open();

                // Rows are ordered by Id, not by entry date. The null checks turn missing journal,
                // vendor, post and user IDs into 0.
                ledgerConso = (from g in dbMyDB.GL_Ledger
                               where
                                  g.EntryDate >= startDate &&
                                  g.EntryDate <= endDate
                               orderby g.Id
                               select new LedgerConsolidateTable
                               {
                                   additionalEntryDesc = g.AdditionalEntryDesc,
                                   changedDate = g.ChangedDate,
                                   checkNumber = g.CheckNumber,
                                   createDate = g.CreateDate,
                                   entryDate = g.EntryDate,
                                   id = g.Id,
                                   idJournal = ((g.IdJournal == null) ? 0 : (long)g.IdJournal),
                                   idVendor = ((g.IdVendor == null) ? 0 : (long)g.IdVendor),
                                   invoiceDate = ((g.InvoiceDate != null) ? g.InvoiceDate : null),
                                   invoiceNumber = g.InvoiceNumber,
                                   ledgerTypeEntries = ((g.LedgerTypeEntries == null) ? (short)0 : (short)g.LedgerTypeEntries),
                                   postID = ((g.PostID == null) ? 0 : (long)g.PostID),
                                   totalAmount = (decimal)g.TotalAmount,
                                   userID = ((g.UserID == null) ? (short)0 : (short)g.UserID),
                                   vendorID = getVendorId(g.IdVendor),
                                   vendorItemDesc = g.VendorItemDesc,

                               }).ToList();
            }
            catch (Exception ex)
            {
                // The error is only shown to the user. ledgerConso is assigned only after ToList
                // completes, so the method still returns the empty list made above.
                MessageBox.Show(ex.Message, "ERROR");
            }
            finally
            {
                if (dbMyDB != null)
                    dbMyDB.Connection.Close();
            }

            return ledgerConso;
        }
    }
}
