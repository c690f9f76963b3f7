/*
 * Reads accounts-payable ledger rows that fall in a date window and turns each into an APLedger
 * object, selected either by invoice date or by the date the row was posted to the general ledger.
 * Both methods create a new MyDatabaseContext from connectionString and store it in the shared db
 * field. Each then runs one filtered and sorted query, loads the results, and copies every column
 * across, replacing nulls with defaults. Any exception is shown in a message box titled with the
 * method name and is not rethrown, so callers still get a list back, which may be empty or partly
 * filled.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// read all AP records whose invoice date lies between start and end date
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <returns></returns>
        public List<APLedger> readAPLedger(DateTime startDate, DateTime endDate)
        {
            // Created before the try so the method can still return it, empty or partly filled,
            // when the query or the mapping throws.
            List<APLedger> list = new List<APLedger>();

            try
            {
                // Replaces whatever context db held before; the new context stays in the field
                // after this method returns.
                db = new MyDatabaseContext(connectionString);

                // Both bounds are inclusive, but times still count: if endDate is at midnight, an
                // invoice dated later that same day with a time part falls outside the range.
                // ToList runs the query once, so the copy loop below works on rows already in
                // memory.
                var rslt = (from a in db.AP_Ledger
                            where a.InvoiceDate >= startDate && a.InvoiceDate <= endDate
                            orderby a.InvoiceDate
                           select new
                           {
                               a.Balance,
                               a.OriginalAmount,
                               a.DueDate,
                               a.Id,
                               a.DatePostedGL, 
                               a.IdVendor, 
                               a.IdLedger,
                               a.InvoiceDate, 
                               a.InvoiceNum, 
                               a.ItemDescription, 
                               a.Paid, 
                               a.PostedToGL,
                               a.Recurring, 
                               a.ReferenceNo,
                               a.OrderedBy,
                               a.ChangedDate,
                               a.CreatedDate,
                               a.VendorItemDesc
                           }).ToList();

                // Each projected row becomes one APLedger, in the same invoice-date order as the
                // query.
                foreach (var item in rslt)
                {
                    APLedger ledger = new APLedger();

                    // A null balance or amount maps to 0 and a null flag to false, so every row
                    // in the range is kept.
                    ledger.balance = item.Balance ?? 0;
                    ledger.originalAmount = item.OriginalAmount ?? 0;
                    ledger.dueDate = item.DueDate;
                    ledger.id = item.Id;
                    ledger.datePostedGL = item.DatePostedGL;
                    // A missing vendor or ledger ID becomes 0, so callers cannot tell it apart
                    // from a stored 0.
                    ledger.idVendor = item.IdVendor ?? 0;
                    ledger.idLedger = item.IdLedger ?? 0;
                    ledger.invoiceDate = item.InvoiceDate;
                    ledger.invoiceNum = item.InvoiceNum;
                    ledger.itemDescription = item.ItemDescription;
                    ledger.paid = item.Paid ?? false;
                    ledger.postedToGL = item.PostedToGL ?? false;
                    ledger.reccurring = item.Recurring ?? false;
                    ledger.referenceNo = item.ReferenceNo;
                    ledger.orderedBy = item.OrderedBy;
                    ledger.changedDate = item.ChangedDate;
                    ledger.createdDate = item.CreatedDate;
                    ledger.vendorItemDesc = item.VendorItemDesc;

                    list.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                // Rows added before the failure stay in the list returned below.
                MessageBox.Show(ex.Message, "AP_system " + System.Reflection.MethodBase.GetCurrentMethod().Name);
            }

            return list;
        }
        /// <summary>
        /// read AP records posted (DatePostedGL) between start and end date
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <returns></returns>
        public List<APLedger> ReadAPLedgerDatePosted(DateTime startDate, DateTime endDate)
        {
            // Same flow as readAPLedger; only the filter and sort column differ.
            List<APLedger> list = new List<APLedger>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // A row whose DatePostedGL is null fails both comparisons, so unposted invoices
                // are left out. For example, a range from March 1 to March 31 returns the rows
                // posted in March, sorted by posting date, whatever their invoice date.
                var rslt = (from a in db.AP_Ledger
                            where a.DatePostedGL >= startDate && a.DatePostedGL <= endDate
                            orderby a.DatePostedGL
                            select new
                            {
                                a.Balance,
                                a.OriginalAmount,
                                a.DueDate,
                                a.Id,
                                a.DatePostedGL,
                                a.IdVendor,
                                a.IdLedger,
                                a.InvoiceDate,
                                a.InvoiceNum,
                                a.ItemDescription,
                                a.Paid,
                                a.PostedToGL,
                                a.Recurring,
                                a.ReferenceNo,
                                a.OrderedBy,
                                a.ChangedDate,
                                a.CreatedDate,
                                a.VendorItemDesc
                            }).ToList();

                foreach (var item in rslt)
                {
                    APLedger ledger = new APLedger();

                    // Same null-to-default mapping as readAPLedger, so both readers produce
                    // objects with the same defaults.
                    ledger.balance = item.Balance ?? 0;
                    ledger.originalAmount = item.OriginalAmount ?? 0;
                    ledger.dueDate = item.DueDate;
                    ledger.id = item.Id;
                    ledger.datePostedGL = item.DatePostedGL;
                    ledger.idVendor = item.IdVendor ?? 0;
                    ledger.idLedger = item.IdLedger ?? 0;
                    ledger.invoiceDate = item.InvoiceDate;
                    ledger.invoiceNum = item.InvoiceNum;
                    ledger.itemDescription = item.ItemDescription;
                    ledger.paid = item.Paid ?? false;
                    ledger.postedToGL = item.PostedToGL ?? false;
                    ledger.reccurring = item.Recurring ?? false;
                    ledger.referenceNo = item.ReferenceNo;
                    ledger.orderedBy = item.OrderedBy;
                    ledger.changedDate = item.ChangedDate;
                    ledger.createdDate = item.CreatedDate;
                    ledger.vendorItemDesc = item.VendorItemDesc;

                    list.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                // Reported the same way as in readAPLedger, but the title carries this method's
                // name.
                MessageBox.Show(ex.Message, "AP_system " + System.Reflection.MethodBase.GetCurrentMethod().Name);
            }

            return list;
        }
    }
}
