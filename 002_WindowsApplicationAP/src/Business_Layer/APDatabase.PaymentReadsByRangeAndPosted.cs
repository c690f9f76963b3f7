/*
 * Reads accounts-payable payment rows from the database and projects each one into an APPayments
 * object. Rows can be selected by id range, by GL-posted flag or by ledger id range. Each method
 * creates a new MyDatabaseContext and assigns it to the shared db field before it queries, so the
 * field always holds the context from the latest call. All three map the columns the same way. On
 * any exception they show a message box and return an empty list instead of throwing.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /*
         * Write here general Database Functions
         * A function per query due to SQLCE nature of requiring all information being read in at once instead of allow "on the fly" pull in.
         */

        /*
         * This function returns the payments at the indexes
         */
        public List<APPayments> ReadAPPayments(long idApPaymentStart, long idApPaymentEnd)
        {
            List<APPayments> aP_Payments = new List<APPayments>();
            try
            {
                // The db field is shared by the partial class and is overwritten here on every
                // call.
                db = new MyDatabaseContext(connectionString);

                // Both bounds are inclusive: start 5 and end 7 return ids 5, 6 and 7. If start is
                // greater than end, no row matches and the list is empty.
                var query = from row in db.AP_Payments
                            where row.Id >= idApPaymentStart && row.Id <= idApPaymentEnd
                            select new APPayments
                            {
                                changedDate = row.ChangedDate,
                                checkDate = row.CheckDate,
                                checkNumber = row.CheckNumber,
                                createdDate = row.CreatedDate,
                                datePostedGL = row.DatePostedGL,
                                id = row.Id,
                                idLedger = (row.IdLedger == null ? 0 : row.IdLedger),
                                postedGL = (row.PostedGL == null ? false : (bool)row.PostedGL),
                                vendorName = row.VendorName,
                                checkingAccount = row.CheckingAccount,
                                amtToPay = (decimal)row.AmtToPay
                            };

                // ToList runs the query and reads every matching row at once, as the class note
                // requires. Query errors surface here and go to the catch.
                aP_Payments = query.ToList();
            }
            catch (Exception ex)
            {
                // The error is shown to the user and swallowed, so the caller gets the empty list
                // created at the start.
                MessageBox.Show(ex.Message, "Database Read Error");
            }
            return aP_Payments;
        }//end of function

        

        /*
        * This function returns the payments posted to the GL
        */
        public List<APPayments> ReadAPPaymentsPostedToGL()
        {
            List<APPayments> aP_Payments = new List<APPayments>();
            try
            {
                db = new MyDatabaseContext(connectionString);

                // Comparing with a nullable true excludes rows whose PostedGL is null or false.
                // Because of this, the null-to-false mapping below never changes a result here.
                var query = from row in db.AP_Payments
                            where row.PostedGL == (bool?)true
                            select new APPayments
                            {
                                changedDate = row.ChangedDate,
                                checkDate = row.CheckDate,
                                checkNumber = row.CheckNumber,
                                createdDate = row.CreatedDate,
                                datePostedGL = row.DatePostedGL,
                                id = row.Id,
                                idLedger = (row.IdLedger == null ? 0 : row.IdLedger),
                                postedGL = (row.PostedGL == null ? false : (bool)row.PostedGL),
                                vendorName = row.VendorName,
                                checkingAccount = row.CheckingAccount,
                                amtToPay = (decimal)row.AmtToPay
                            };

                aP_Payments = query.ToList();
            }
            catch (Exception ex)
            {
                // As with the other reads, a failure leaves the caller with an empty list rather
                // than an exception.
                MessageBox.Show(ex.Message, "Database Read Error");
            }
            return aP_Payments;
        }//end of function

        /*
         * This function returns the payments indexed by the IDGLLedger
         */
        public List<APPayments> ReadAPPaymentsByIdLedgerEntries(long idGLLedgerStart, long idGLLedgerEnd)
        {
            List<APPayments> aP_Payments = new List<APPayments>();
            try
            {
                db = new MyDatabaseContext(connectionString);

                // Rows with a null IdLedger fail both comparisons and are left out, so the mapping
                // of null to 0 never appears in this result. The range is inclusive.
                var query = from row in db.AP_Payments
                            where row.IdLedger >= idGLLedgerStart && row.IdLedger <= idGLLedgerEnd
                            select new APPayments
                            {
                                changedDate = row.ChangedDate,
                                checkDate = row.CheckDate,
                                checkNumber = row.CheckNumber,
                                createdDate = row.CreatedDate,
                                datePostedGL = row.DatePostedGL,
                                id = row.Id,
                                idLedger = (row.IdLedger == null ? 0 : row.IdLedger),
                                postedGL = (row.PostedGL == null ? false : (bool)row.PostedGL),
                                vendorName = row.VendorName,
                                checkingAccount = row.CheckingAccount,
                                amtToPay = (decimal)row.AmtToPay
                            };

                aP_Payments = query.ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Database Read Error");
            }
            // The result is never null: it is empty when nothing matches or when the read failed.
            return aP_Payments;
        }//end of function
    }
}//end of AP namespace
