/*
 * Reads accounts-payable ledger rows from the AP_Ledger table through a LINQ to SQL context and
 * copies each one into an APLedger object, sorted by invoice date. Both methods build a fresh
 * context into the shared db field from the class's connectionString, run the query, and return
 * the list. On any exception they show the message in a dialog box and return an empty list.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using WELSANOR.Data;
using System.Windows.Forms;


namespace WindowsApplication_AP.Business_Layer {
    partial class APDatabase {



        /// <summary>
        /// Returns every ledger row ordered by InvoiceDate, including entryDate, which the filtered
        /// read below does not fill.
        /// </summary>
        public List<APLedger>  readAPLedger() 
        {
            List<APLedger> list = new List<APLedger>();

            try {
                // Replaces the shared db field, so any other code in the class that uses db
                // afterwards sees this new context.
                db = new MyDatabaseContext(connectionString);
                var APLedgerquerry = from ap in db.AP_Ledger
                                     orderby ap.InvoiceDate
                                     select new APLedger
                                     {
                                         balance = (decimal)ap.Balance,
                                         originalAmount = (decimal)ap.OriginalAmount,
                                         dueDate = ap.DueDate,
                                         entryDate = ap.EntryDate,
                                         id = ap.Id,
                                         datePostedGL = ap.DatePostedGL,
                                         idVendor = ap.IdVendor == null ? 0 : (long)ap.IdVendor,
                                         idLedger = ap.IdLedger == null ? 0 : (long)ap.IdLedger,
                                         invoiceDate = ap.InvoiceDate,
                                         invoiceNum = ap.InvoiceNum,
                                         itemDescription = ap.ItemDescription,
                                         paid = (bool)ap.Paid,
                                         postedToGL = (bool)ap.PostedToGL,
                                         reccurring = (bool)ap.Recurring,
                                         referenceNo = ap.ReferenceNo,
                                         orderedBy = ap.OrderedBy,
                                         createdDate = ap.CreatedDate,
                                         changedDate = ap.ChangedDate,
                                         vendorItemDesc = ap.VendorItemDesc,

                                     };

                // The query is deferred and only runs here, so connection and query errors surface
                // inside the try block.
                list = APLedgerquerry.ToList();


            }
            catch(Exception  ex) {
                // The error is shown to the user instead of thrown, so callers get the empty list
                // created above.
                MessageBox.Show(ex.Message, "Error");
            }


            return list;



        }

        /// <summary>
        /// Returns ledger rows whose invoice date falls in the range and that have no GL posting
        /// date, ordered by invoice date.
        /// </summary>
        public List<APLedger> ReadAPLedgerByInvoiceDateNoPostedToGL(DateTime startDate, DateTime endDate)
        {

            List<APLedger> list = new List<APLedger>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                // Both date bounds are inclusive, so an invoice dated exactly endDate is returned.
                // "Not posted" is judged by a null DatePostedGL, not by the PostedToGL flag.
                var APLedgerquerry = from ap in db.AP_Ledger
                                     where ap.InvoiceDate >= startDate && ap.InvoiceDate <= endDate && ap.DatePostedGL == null
                                     orderby ap.InvoiceDate
                                     select new APLedger
                                     {
                                         // entryDate is not set in this projection, so it keeps
                                         // the APLedger default.
                                         balance = (decimal)ap.Balance,
                                         originalAmount = (decimal)ap.OriginalAmount,
                                         dueDate = ap.DueDate,
                                         id = ap.Id,
                                         datePostedGL = ap.DatePostedGL,
                                         idVendor = ap.IdVendor == null ? 0 : (long)ap.IdVendor,
                                         idLedger = ap.IdLedger == null ? 0 : (long)ap.IdLedger,
                                         invoiceDate = ap.InvoiceDate,
                                         invoiceNum = ap.InvoiceNum,
                                         itemDescription = ap.ItemDescription,
                                         paid = (bool)ap.Paid,
                                         postedToGL = (bool)ap.PostedToGL,
                                         reccurring = (bool)ap.Recurring,
                                         referenceNo = ap.ReferenceNo,
                                         orderedBy = ap.OrderedBy,
                                         changedDate = ap.ChangedDate,
                                         createdDate = ap.CreatedDate,
                                         vendorItemDesc = ap.VendorItemDesc,

                                     };

                list = APLedgerquerry.ToList();


            }
            catch (Exception ex)
            {
                // As in readAPLedger, a failure yields an empty list and an error dialog.
                MessageBox.Show(ex.Message, "Error");
            }


            return list;

        }

    }
}
