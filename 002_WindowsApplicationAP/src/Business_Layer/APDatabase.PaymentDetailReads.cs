/*
 * Reads accounts-payable payment detail rows and payment header rows from the database into
 * in-memory lists, filtered by an inclusive range of payment IDs, invoice dates or general-ledger
 * posting dates. Each method opens a new MyDatabaseContext into the shared db field, runs one
 * query and copies each matching row into a business object, turning nullable amounts and IDs into
 * zero or false. A failure shows a message box instead of throwing, and the caller gets an empty
 * list.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using System.Linq;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Returns detail lines whose payment ID lies between the two bounds, both ends included;
        /// for example, start 5 and end 7 returns the lines of payments 5, 6 and 7.
        /// </summary>
        public List<APPaymentDetails> ReadAPPaymentDetails(Int64 idApPaymentStart, Int64 idApPaymentEnd)
        {
            List<APPaymentDetails> apPaymentDetails = new List<APPaymentDetails>();
            try
            {
                // Replaces the context held in the shared db field, so each call queries through a
                // fresh context rather than one left by an earlier read.
                db = new MyDatabaseContext(connectionString);
                apPaymentDetails = (from item in db.AP_PaymentDetails
                                        where (item.IdAPPayments >= idApPaymentStart && item.IdAPPayments <= idApPaymentEnd)
                                                select new APPaymentDetails
                                                {
                                                    id = item.Id,
                                                    amtDiscount = item.AmtDiscount != null ? (Decimal)item.AmtDiscount : (decimal)0.0,
                                                    amtDue = item.AmtDue != null ? (decimal)item.AmtDue : (decimal)0.0,
                                                    amtPaid = item.AmtPaid != null ? (decimal)item.AmtPaid : (decimal)0.0,
                                                    description = item.Description,
                                                    idAPLedger = item.IdAPLedger != null ? (long)item.IdAPLedger : (long)0,
                                                    idAPPayments = item.IdAPPayments != null ? (long)item.IdAPPayments : (long)0,
                                                    invoiceDate = item.InvoiceDate,
                                                    invoiceNumber = item.InvoiceNumber
                                                }).ToList();
            }
            catch (Exception exc)
            {
                // ToList runs before the assignment, so a failure here leaves apPaymentDetails as
                // the empty list created above.
                MessageBox.Show(exc.Message, "Error");
            }

            return apPaymentDetails;
        }

        /// <summary>
        /// Selects detail lines by invoice date instead of by payment ID and maps them the same way
        /// as the ID-based overload.
        /// </summary>
        public List<APPaymentDetails> ReadAPPaymentDetails(DateTime startDate, DateTime endDate)
        {
            List<APPaymentDetails> apPaymentDetails = new List<APPaymentDetails>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Both bounds are compared with their time of day, so an endDate at midnight
                // leaves out invoices dated later on that same day.
                apPaymentDetails = (from item in db.AP_PaymentDetails
                                    where (item.InvoiceDate >= startDate && item.InvoiceDate <= endDate)
                                    select new APPaymentDetails
                                    {
                                        id = item.Id,
                                        amtDiscount = item.AmtDiscount != null ? (Decimal)item.AmtDiscount : (decimal)0.0,
                                        amtDue = item.AmtDue != null ? (decimal)item.AmtDue : (decimal)0.0,
                                        amtPaid = item.AmtPaid != null ? (decimal)item.AmtPaid : (decimal)0.0,
                                        description = item.Description,
                                        idAPLedger = item.IdAPLedger != null ? (long)item.IdAPLedger : (long)0,
                                        idAPPayments = item.IdAPPayments != null ? (long)item.IdAPPayments : (long)0,
                                        invoiceDate = item.InvoiceDate,
                                        invoiceNumber = item.InvoiceNumber
                                    }).ToList();
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error");
            }

            return apPaymentDetails;
        }

        /// <summary>
        /// Returns payment headers posted to the general ledger within the inclusive date range,
        /// oldest created first.
        /// </summary>
        public List<APPayments> ReadAPPaymentsByPostingDate(DateTime startDate, DateTime endDate)
        {
            List<APPayments> apPayments = new List<APPayments>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Rows are filtered on DatePostedGL but ordered by CreatedDate, so the list
                // follows creation order rather than posting order.
                apPayments = (from item in db.AP_Payments
                              where (item.DatePostedGL >= startDate && item.DatePostedGL <= endDate)
                                     orderby item.CreatedDate
                              select new APPayments
                              {
                                  checkNumber = item.CheckNumber,
                                  checkingAccount = item.CheckingAccount,
                                  datePostedGL = item.DatePostedGL,
                                  idLedger = item.IdLedger,
                                  vendorName = item.VendorName,
                                  checkDate = item.CheckDate,
                                  postedGL = item.PostedGL == null ? false : (bool)item.PostedGL,
                                  amtToPay = (decimal)item.AmtToPay,
                                  id = item.Id
                              }).ToList();
            }
            catch (Exception exc)
            {
                // Shows the error text, and the method still returns, with the empty list.
                MessageBox.Show(exc.Message, "Error");
            }

            return apPayments;
        }
    }
}
