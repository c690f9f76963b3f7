/*
 * Reads AP_Ledger rows whose InvoiceDate falls in an inclusive date range and projects them into
 * APLedger or InvoiceRpt lists. Each method assigns a new MyDatabaseContext, built from
 * connectionString, to the shared db field, then runs a LINQ query ordered by InvoiceDate. On any
 * exception it shows a message box and returns the empty list it started with. The invoice read
 * reloads the shared vendors field before querying and re-sorts its result by invoice number.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    internal partial class APDatabase
    {
        /// <summary>
        /// Keeps only paid rows whose PostedToGL is false or null, with both range ends inclusive;
        /// an invoice stamped later in the day than endDate's own time is left out.
        /// </summary>
        public List<APLedger> ReadAPLedgerPaidEntries(DateTime startDate, DateTime endDate)
        // Read Paid AP Ledger records in specified date range & not posted yet to GL
        {
            // Starting from an empty list means a failed query returns an empty list rather than
            // null.
            var apLedgerEntries = new List<APLedger>();
            try
            {
                // A new context goes into the shared db field on each call, so later uses of db in
                // this class see this one.
                db = new MyDatabaseContext(connectionString);
                apLedgerEntries = (from x in db.AP_Ledger
                                   where ((x.InvoiceDate >= startDate) &&
                                            (x.InvoiceDate <= endDate) &&
                                            (x.Paid == true) &&
                                            ((x.PostedToGL == false) || (x.PostedToGL == null)))
                                   orderby x.InvoiceDate
                                   select new APLedger
                                   {
                                       // Nullable Paid and Recurring are cast straight to bool;
                                       // a null PostedToGL reads as false, but a null Recurring
                                       // makes the query throw, and the message box shows instead
                                       // of any rows.
                                       balance = (decimal)x.Balance,
                                       originalAmount = (decimal)x.OriginalAmount,
                                       dueDate = x.DueDate,
                                       id = x.Id,
                                       datePostedGL = x.DatePostedGL,
                                       idVendor = (long)(x.IdVendor == null ? 0 : x.IdVendor),
                                       idLedger = (x.IdLedger == null ? 0 : x.IdLedger),
                                       invoiceDate = x.InvoiceDate,
                                       invoiceNum = x.InvoiceNum,
                                       itemDescription = x.ItemDescription,
                                       paid = (bool)x.Paid,
                                       postedToGL = (bool)(x.PostedToGL == null ? false : x.PostedToGL),
                                       reccurring = (bool)x.Recurring,
                                       referenceNo = x.ReferenceNo,
                                       orderedBy = x.OrderedBy,
                                       changedDate = x.ChangedDate,
                                       createdDate = x.CreatedDate,
                                       vendorItemDesc = x.VendorItemDesc,
                                   }).ToList<APLedger>();
            }
            catch (Exception e)
            {
                // The exception is not rethrown, so callers get an empty list and cannot tell a
                // failure from a range with no matches.
                MessageBox.Show(e.Message, "Exception - ReadAPLedger");
            }
            return apLedgerEntries;
        }

        public List<InvoiceRpt> ReadAPLedgerInvoices(DateTime startDate, DateTime endDate)
        // Read AP Ledger invoices in specified date range
        {
            var invoices = new List<InvoiceRpt>();
            // The vendor list is refreshed on every call, before the query and outside the try, so
            // a failure here is not caught by this method.
            vendors = readMainVendors();
            try
            {
                db = new MyDatabaseContext(connectionString);
                invoices = (from x in db.AP_Ledger
                            where ((x.InvoiceDate >= startDate) &&
                                     (x.InvoiceDate <= endDate))
                            orderby x.InvoiceDate
                            select new InvoiceRpt
                            {
                                // Null IdVendor and Id fall back to 0, and the vendor id and name
                                // lookups receive the raw, possibly null IdVendor.
                                invoiceDate = x.InvoiceDate,
                                invoiceNumber = x.InvoiceNum,
                                amount = (decimal)x.OriginalAmount,
                                dueDate = x.DueDate,
                                idVendor = (long)(x.IdVendor == null ? 0 : x.IdVendor),
                                vendorId = GetVendorId(x.IdVendor),
                                vendorName = GetVendorName(x.IdVendor),
                                idAPLedger = (x.Id == null ? 0 : x.Id),
                                paid = (bool)(x.Paid == null ? false : x.Paid),
                            }).ToList<InvoiceRpt>();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "ERROR - ReadAPLedgerInvoices");
            }
            // Replaces the query's date order with invoice number order; OrderBy is stable, so
            // invoices sharing a number stay in date order.
            invoices = invoices.OrderBy(x => x.invoiceNumber).ToList();
            return invoices;
        }
    }
}
