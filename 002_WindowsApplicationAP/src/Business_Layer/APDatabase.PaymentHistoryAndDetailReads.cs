/*
 * Reads accounts-payable payments and their detail lines from the database into the application's
 * APPayments and APPaymentDetails objects. Each read opens a new MyDatabaseContext from
 * connectionString and stores it in the shared db field, replacing any context an earlier call
 * left there. Nullable ledger-id and posted-flag columns are mapped to 0 or false. A failing query
 * is reported in a message box instead of being thrown, and the method then returns the value it
 * started with.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Selects payments whose CheckDate falls within the option range, including both the start
        /// and end dates, but returns only the first matching row.
        /// </summary>
        public APPayments readAPPayments(HistoryReportOptions options)
        {
            // This empty instance reaches the caller only when the query throws; if no row
            // matches, FirstOrDefault replaces it with null.
            APPayments APPayments = new APPayments();
            try
            {
                // Overwrites the shared db field, so after this call db refers to this new
                // context.
                db = new MyDatabaseContext(connectionString);

                APPayments = (from apPayments in db.AP_Payments
                              where apPayments.CheckDate >= options.startDate && apPayments.CheckDate <= options.endDate
                              select new APPayments
                              {
                                  id = apPayments.Id,
                                  changedDate = apPayments.ChangedDate,
                                  checkDate = apPayments.CheckDate,
                                  checkNumber = apPayments.CheckNumber,
                                  createdDate = apPayments.CreatedDate,
                                  datePostedGL = apPayments.DatePostedGL,
                                  idLedger = apPayments.IdLedger == null ? 0 : (long)apPayments.IdLedger,
                                  postedGL = apPayments.PostedGL == null ? false : (bool)apPayments.PostedGL,
                                  vendorName = apPayments.VendorName,
                                  checkingAccount = apPayments.CheckingAccount,
                                  amtToPay = (decimal)apPayments.AmtToPay,
                              }).FirstOrDefault();
            }
            catch (Exception eX)
            {
                // After the message, the caller receives the empty instance created above, not
                // null.
                MessageBox.Show(eX.Message, "Collect A/P Payments");
            }

            return APPayments;
        }

        /// <summary>
        /// Returns every detail line belonging to the given payment id; the list is empty both when
        /// nothing matches and when the query fails.
        /// </summary>
        public List<APPaymentDetails> readAPPaymentDetailsByIdAPPayments(long idAPPayments)
        {
            List<APPaymentDetails> APPaymentDetails = new List<APPaymentDetails>();
            try
            {
                db = new MyDatabaseContext(connectionString);

                APPaymentDetails = (from apPaymentDetails in db.AP_PaymentDetails
                                    where
                                      apPaymentDetails.IdAPPayments == idAPPayments
                                    select new APPaymentDetails
                                    {
                                        amtDiscount = (decimal)apPaymentDetails.AmtDiscount,
                                        amtDue = (decimal)apPaymentDetails.AmtDue,
                                        amtPaid = (decimal)apPaymentDetails.AmtPaid,
                                        description = (apPaymentDetails.Description == null ? string.Empty : apPaymentDetails.Description),
                                        id = apPaymentDetails.Id,
                                        idAPLedger = (apPaymentDetails.IdAPLedger == null ? 0 : (long)apPaymentDetails.IdAPLedger),
                                        idAPPayments = (apPaymentDetails.IdAPPayments == null ? 0 : (long)apPaymentDetails.IdAPPayments),
                                        invoiceNumber = apPaymentDetails.InvoiceNumber,
                                        invoiceDate = apPaymentDetails.InvoiceDate,
                                    }).ToList();
            }
            catch (Exception eX)
            {
                MessageBox.Show(eX.Message, "A/P Payments Details");
            }

            return APPaymentDetails;
        }

        /// <summary>
        /// Finds the detail line tied to one ledger entry; if several lines share that ledger id,
        /// only the first returned by the query is kept.
        /// </summary>
        public APPaymentDetails readSingleAPPaymentDetailsByIdAPLedger(long idAPLedger)
        {
            // Returned as-is only if the query throws; a lookup with no match yields null instead.
            APPaymentDetails APPaymentDetails = new APPaymentDetails();
            try
            {
                db = new MyDatabaseContext(connectionString);

                APPaymentDetails = (from apPaymentDetails in db.AP_PaymentDetails
                                    where
                                      apPaymentDetails.IdAPLedger == idAPLedger
                                    select new APPaymentDetails
                                    {
                                        amtDiscount = (decimal)apPaymentDetails.AmtDiscount,
                                        amtDue = (decimal)apPaymentDetails.AmtDue,
                                        amtPaid = (decimal)apPaymentDetails.AmtPaid,
                                        description = apPaymentDetails.Description,
                                        id = apPaymentDetails.Id,
                                        idAPLedger = (apPaymentDetails.IdAPLedger == null ? 0 : (long)apPaymentDetails.IdAPLedger),
                                        idAPPayments = (apPaymentDetails.IdAPPayments == null ? 0 : (long)apPaymentDetails.IdAPPayments),
                                        invoiceDate = apPaymentDetails.InvoiceDate,
                                        invoiceNumber = apPaymentDetails.InvoiceNumber,
                                    }).FirstOrDefault();
            }
            catch (Exception eX)
            {
                MessageBox.Show(eX.Message, "A/P Payments Details");
            }

            return APPaymentDetails;
        }
    }
}
