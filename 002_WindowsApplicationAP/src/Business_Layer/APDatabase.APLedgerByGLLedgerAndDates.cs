/*
 * Reads accounts-payable ledger rows into APLedger objects, either one row by ledger id or a list
 * filtered by invoice date range and GL-posted state. Each call replaces the shared db field with
 * a new context built from connectionString, queries AP_Ledger and copies the columns into
 * APLedger, turning a null vendor or ledger id into 0. Any exception is shown in a message box
 * rather than thrown, so callers get the method's default value back instead.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Properties;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Returns the first row whose IdLedger matches. When none matches, FirstOrDefault yields
        /// null and that null replaces the preset instance, so the caller gets null; only an
        /// exception leaves the empty new APLedger to be returned.
        /// </summary>
        public APLedger ReadAPLedgerByIDLedger(long idLedger)
        {
            APLedger aPLedger = new APLedger();
            try
            {
                db = new MyDatabaseContext(connectionString);
                var result = (from i in db.AP_Ledger
                              where i.IdLedger == idLedger
                              select new APLedger
                              {
                                  balance = (decimal)i.Balance,
                                  originalAmount = (decimal)i.OriginalAmount,
                                  dueDate = i.DueDate,
                                  entryDate = i.EntryDate,
                                  id = i.Id,
                                  datePostedGL = i.DatePostedGL,
                                  idVendor = i.IdVendor == null ? 0 : (long)i.IdVendor,
                                  idLedger = i.IdLedger == null ? 0 : i.IdLedger,
                                  invoiceDate = i.InvoiceDate,
                                  invoiceNum = i.InvoiceNum,
                                  itemDescription = i.ItemDescription,
                                  paid = (bool)i.Paid,
                                  postedToGL = (bool)i.PostedToGL,
                                  reccurring = (bool)i.Recurring,
                                  referenceNo = i.ReferenceNo,
                                  orderedBy = i.OrderedBy,
                                  changedDate = i.ChangedDate,
                                  createdDate = i.CreatedDate,
                                  vendorItemDesc = i.VendorItemDesc
                              }).FirstOrDefault();
                aPLedger = result;
            }
            catch (Exception ex)
            {
                // After the message box, execution falls through to return the empty APLedger
                // created at the start.
                MessageBox.Show(ex.Message, "Error at method ReadAPLedgerByIDLedger");
            }
            return aPLedger;
        }

        /// <summary>
        /// Returns the matching rows ordered by invoice date; on error the caller gets an empty
        /// list rather than null.
        /// </summary>
        public List<APLedger> ReadAPLedger(DateTime startDate, DateTime endDate, bool postedToGL)
        {
            List<APLedger> listAPLedger = new List<APLedger>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Both date bounds are inclusive, and any row with a null PostedToGL passes the
                // filter whatever its invoice date or the postedToGL argument. For example, with
                // January 1 to January 31 and postedToGL true, a February row whose flag is null
                // still appears alongside the posted January rows.
                var result = (from i in db.AP_Ledger
                              where ((i.InvoiceDate >= startDate && i.InvoiceDate <= endDate && i.PostedToGL == postedToGL) || (i.PostedToGL == null))
                              orderby i.InvoiceDate
                              select new APLedger
                              {
                                  // Rows with a null PostedToGL, which the filter always admits,
                                  // come back with postedToGL set to false.
                                  balance = (decimal)i.Balance,
                                  originalAmount = (decimal)i.OriginalAmount,
                                  dueDate = i.DueDate,
                                  id = i.Id,
                                  datePostedGL = i.DatePostedGL,
                                  idVendor = i.IdVendor == null ? 0 : (long)i.IdVendor,
                                  idLedger = i.IdLedger == null ? 0 : i.IdLedger,
                                  invoiceDate = i.InvoiceDate,
                                  invoiceNum = i.InvoiceNum,
                                  itemDescription = i.ItemDescription,
                                  paid = (bool)i.Paid,
                                  postedToGL = i.PostedToGL == null ? false : (bool)i.PostedToGL,
                                  reccurring = (bool)i.Recurring,
                                  referenceNo = i.ReferenceNo,
                                  orderedBy = i.OrderedBy,
                                  changedDate = i.ChangedDate,
                                  createdDate = i.CreatedDate,
                                  vendorItemDesc = i.VendorItemDesc
                              }).ToList();
                listAPLedger=result;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error at method ReadAPLedger");
            }
            return listAPLedger;
        }
    }
}
