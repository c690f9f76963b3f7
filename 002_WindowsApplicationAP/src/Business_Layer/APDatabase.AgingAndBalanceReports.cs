/*
 * Reads and deletes accounts payable ledger data, opening a new MyDatabaseContext from
 * connectionString on each call and storing it in the shared db field. The aging and projection
 * reads pick unpaid ledger rows due on or before, or on or after, the as-of date, so a row due
 * exactly on that date appears in both. The balance read joins ledger rows to their detail rows
 * within an invoice date range and names vendors from the vendors list it loads first, which the
 * private vendor lookups depend on. Database errors show a message box instead of being thrown, so
 * callers get null or an empty list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Windows.Forms;
using WindowsApplication_AP.Properties;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        public void DeleteAPLedgerDetailsByAPLedgerID(long idAPLedger)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                var list = from x in db.AP_LedgerDetails
                           where x.IdAPLedger == idAPLedger
                           select x;

                if (list != null)
                {

                    // Marks every detail row for the given ledger id for deletion; with no
                    // matching rows the submit changes nothing.
                    db.AP_LedgerDetails.DeleteAllOnSubmit(list);
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while deleting APLedger detail");
            }
        }

        public List<AgingRpt> readAgingEntries(AgingReportOptions options)
        {
            List<AgingRpt> list = null;

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Both bounds are the as-of date, so overdue entries are those due on it or
                // earlier.
                var agingList = from a in db.AP_Ledger
                                where a.Paid == false && a.DueDate <= options.asOfDate
                                select a;

                // When IdVendor is null the vendor name falls back to the free-text
                // VendorItemDesc.
                list = agingList.Select(x => new AgingRpt
                {
                    amountDue = (decimal)x.Balance,
                    dueDate = x.DueDate,
                    invoiceDate = x.InvoiceDate,
                    invoiceNo = x.InvoiceNum,
                    vendorId = x.Main_Vendors.VendorID,
                    vendorName = x.IdVendor != null ? x.Main_Vendors.VendorName : x.VendorItemDesc,
                    asOfDate = options.asOfDate

                }).ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Aging Entries");
            }

            // Stays null if the query failed, so callers must check before use.
            return list;
        }

        public List<AgingRpt> readProjectionEntries(AgingReportOptions options)
        {
            List<AgingRpt> list = null;

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Uses >= where the aging read uses <=, so the two lists overlap on the as-of date
                // itself.
                var agingList = from a in db.AP_Ledger
                                where a.Paid == false && a.DueDate >= options.asOfDate
                                select a;

                list = agingList.Select(x => new AgingRpt
                {
                    amountDue = (decimal)x.Balance,
                    dueDate = x.DueDate,
                    invoiceDate = x.InvoiceDate,
                    invoiceNo = x.InvoiceNum,
                    vendorId = x.Main_Vendors.VendorID,
                    vendorName = x.IdVendor != null ? x.Main_Vendors.VendorName : x.VendorItemDesc,
                    asOfDate = options.asOfDate

                }).ToList();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Projection Entries");
            }

            return list;
        }

        public List<BalanceRpt> ReadBalanceFromAPLedgerByInvoiceDate(BalanceReportOptions options)
        {
            List<BalanceRpt> list = new List<BalanceRpt>();

            // Fills the vendors cache that GetVendorName reads during the projection below; it
            // runs outside the try, so its failures are not reported by this method's handler.
            vendors = readMainVendors();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // a.Id is cast to long? to match the nullable IdAPLedger. Each detail row yields
                // its own report row, so a ledger with three details gives three rows sharing one
                // invoice number. Both date bounds are inclusive.
                var tblBalance = from a in db.AP_Ledger
                                 join b in db.AP_LedgerDetails on (long?)a.Id equals b.IdAPLedger
                                 where a.InvoiceDate >= options.startDate && a.InvoiceDate <= options.endDate
                                 select new { apLedger = a, apLedgerDetails = b };

                list = tblBalance.Select(x => new BalanceRpt
                {
                    idAPLedger = x.apLedger.Id,
                    debitAmount = (decimal)x.apLedgerDetails.Amount,
                    invoiceNo = x.apLedger.InvoiceNum,
                    invoiceDate = x.apLedger.InvoiceDate,
                    entryDate = x.apLedger.EntryDate,
                    vendor = GetVendorName(x.apLedger.IdVendor, x.apLedger.VendorItemDesc)
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Balance Entries");
            }

            return list;
        }

        /// <summary>
        /// Returns an empty string for a null or zero id, or when no cached vendor matches.
        /// </summary>
        private string GetVendorId(long? idVendor)
        {
            if (idVendor == 0 || idVendor == null)
                return string.Empty;

            var query = vendors.Find(m => m.id == idVendor);
            if (query != null)
                return query.vendorID;

            return string.Empty;
        }
        private string GetVendorName(long? idVendor)
        {
            if (idVendor == 0 || idVendor == null)
                return string.Empty;

            var query = vendors.Find(m => m.id == idVendor);
            if (query != null)
                return query.vendorName;

            return string.Empty;
        }
        /// <summary>
        /// Unlike the one-argument overload, zero is not treated specially: it is searched for and
        /// yields an empty string when no vendor has that id.
        /// </summary>
        private string GetVendorName(long? idVendor, string vendorItemDescription)
        {
            if(idVendor == null)
                return vendorItemDescription;

            var query = vendors.Find(m => m.id == idVendor);
            if (query != null)
                return query.vendorName;

            return string.Empty;
        }

        /// <summary>
        /// Looks the vendor up through readMainVendors(long) on every call rather than in the
        /// cached vendors list.
        /// </summary>
        private string getVendorName(long? idVendor, string vendorItemDescription)
        {
            if (idVendor == null)
                return vendorItemDescription;

            // idVendor is known to be non-null here, so the conversion just unwraps its value.
            MainVendor vendor = readMainVendors(Convert.ToInt64(idVendor));

            if (vendor != null)
                return vendor.vendorName;

            return string.Empty;
        }
    }
}
