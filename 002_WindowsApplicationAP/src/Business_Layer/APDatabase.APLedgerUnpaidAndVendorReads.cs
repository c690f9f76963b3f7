/*
 * Reads accounts-payable ledger rows whose invoice date falls in a range and turns them into
 * report objects. One method keeps only unpaid invoices and the other carries the full ledger
 * fields. Each method reloads the shared vendors field, opens a new context in the shared db
 * field, filters and orders by invoice date, and adds vendor id and name lookups to each row. On
 * any error the message is shown and an empty list is returned.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Linq;
using System.Windows;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using C1.Win.C1FlexGrid;
using C1.C1Report.Design;
using C1.C1Report;


namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        public List<InvoiceRpt> ReadAPLedgerInvoicesNotPaid(DateTime startDate, DateTime endDate)
        {
            // Starts empty so a failed query returns an empty list rather than null.
            List<InvoiceRpt> invoicesList = new List<InvoiceRpt>(); 
            // Reloaded on every call, before the query runs.
            vendors = readMainVendors();

            try
            {
                db = new MyDatabaseContext(connectionString);
                // Both date bounds are inclusive, and Paid == false keeps only unpaid rows, oldest
                // invoice first.
                IQueryable<AP_Ledger> q = from t in db.AP_Ledger where (t.InvoiceDate >= startDate) && (t.InvoiceDate <= endDate) && (t.Paid == false) orderby t.InvoiceDate select t;
                // A null vendor id becomes 0 in idVendor, while the raw nullable value is passed
                // to the vendor lookups.
                invoicesList = q.Select(t => new InvoiceRpt
                {
                    invoiceDate = t.InvoiceDate,
                    invoiceNumber = t.InvoiceNum,
                    amount = (decimal)t.OriginalAmount,
                    dueDate = t.DueDate,
                    idVendor = t.IdVendor == null ? 0 : (long)t.IdVendor,
                    vendorId = GetVendorId(t.IdVendor),
                    vendorName = GetVendorName(t.IdVendor)
                }).ToList<InvoiceRpt>();
            }
            catch (Exception e)
            {
                // The error is shown to the user and not rethrown, so callers cannot tell a
                // failure from an empty range.
                MessageBox.Show(e.Message, "Error: ReadAPLedgerInvoicesNotPaid()");
            }

            return invoicesList;
        }

        public List<APLedger> ReadAPLedgerWithVendorInfo(DateTime startDate, DateTime endDate)
        {
            vendors = readMainVendors();
            List<APLedger> APLedgerInfo = new List<APLedger>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Same inclusive range as the unpaid read but with no Paid filter, so paid and
                // unpaid rows both come back.
                IQueryable<AP_Ledger> q = from t in db.AP_Ledger where (t.InvoiceDate >= startDate) && (t.InvoiceDate <= endDate) orderby t.InvoiceDate select t;
                // Null IdVendor and IdLedger both become 0, while Balance, Paid, PostedToGL and
                // Recurring are cast straight from the row.
                APLedgerInfo = q.Select(t => new APLedger
                {
                    balance = (decimal)t.Balance,
                    originalAmount = (decimal)t.OriginalAmount,
                    dueDate = t.DueDate,
                    id = t.Id,
                    datePostedGL = t.DatePostedGL,
                    idVendor = t.IdVendor == null ? 0 : (long)t.IdVendor,
                    idLedger = t.IdLedger == null ? 0 : (long)t.IdLedger,
                    invoiceDate = t.InvoiceDate,
                    invoiceNum = t.InvoiceNum,
                    itemDescription = t.ItemDescription,
                    paid = (bool)t.Paid,
                    postedToGL = (bool)t.PostedToGL,
                    reccurring = (bool)t.Recurring,
                    referenceNo = t.ReferenceNo,
                    orderedBy = t.OrderedBy,
                    changedDate = t.ChangedDate,
                    createdDate = t.CreatedDate,
                    vendorId = GetVendorId(t.IdVendor),
                    vendorName = GetVendorName(t.IdVendor),
                    vendorItemDesc = t.VendorItemDesc
                }).ToList<APLedger>();

            }
            catch (Exception e)
            {
                // As in the unpaid read, a failure shows a message and leaves the list empty.
                MessageBox.Show(e.Message, "Error: ReadAPLedger uses 'IQeryable<>'");
            }

            return APLedgerInfo;           
        }

    }
}
