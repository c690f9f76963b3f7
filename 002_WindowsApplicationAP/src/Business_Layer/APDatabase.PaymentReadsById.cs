/*
 * Reads accounts-payable payments from the AP_Payments table and maps each row into an APPayments
 * object. It can return every payment for a ledger id, the first payment for a ledger id, or the
 * payment with a given payment id. Each method first replaces the shared db field with a new
 * MyDatabaseContext built from connectionString, so afterwards that field refers to the context of
 * the most recent read. Errors are shown to the user in a message box and are not rethrown, so
 * callers get the method's starting value instead.
 */
namespace WindowsApplication_AP.Business_Layer
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Windows.Forms;
    using WindowsApplication_AP;
    using WindowsApplication_AP.Business_Layer;

    internal partial class APDatabase
    {
        public List<APPayments> ReadAPPaymentsByIdLedgerEntries(long idLedger)
        {
            // Stays empty if the query throws, so a failed read and a ledger with no payments both
            // return an empty list, never null.
            List<APPayments> list = new List<APPayments>();
            try
            {
                this.db = new MyDatabaseContext(this.connectionString);
                list = (from e in this.db.AP_Payments
                    where e.IdLedger == idLedger
                    select new APPayments
                    {
                        // Null IdLedger and PostedGL columns come out as 0 and false, so callers
                        // cannot tell a missing value from a real zero or false.
                        changedDate = e.ChangedDate,
                        checkDate = e.CheckDate,
                        checkNumber = e.CheckNumber,
                        createdDate = e.CreatedDate,
                        datePostedGL = e.DatePostedGL,
                        id = e.Id,
                        idLedger = (e.IdLedger == null) ? 0L : (long)e.IdLedger,
                        postedGL = (e.PostedGL == null) ? false : (bool)e.PostedGL,
                        vendorName = e.VendorName,
                        checkingAccount = e.CheckingAccount,
                        amtToPay = (decimal)e.AmtToPay
                    }).ToList<APPayments>();
            }
            catch (Exception exception)
            {
                MessageBox.Show(exception.Message, "Error in APDatabase - ReadAPPaymentsByIdLedger");
            }
            return list;
        }

        public APPayments ReadAPPaymentsByIdLedger(long? idLedger)
        {
            // This blank object survives only when the query throws; FirstOrDefault gives null
            // when no row matches, so callers must handle both null and a blank object.
            APPayments payments = new APPayments();
            try
            {
                this.db = new MyDatabaseContext(this.connectionString);
                // If several payments share the ledger id, only the first row the query returns is
                // kept, and no ordering is applied.
                payments = (from e in this.db.AP_Payments
                    where e.IdLedger == idLedger
                    select new APPayments
                    {
                        id = e.Id,
                        changedDate = e.ChangedDate,
                        checkDate = e.CheckDate,
                        checkNumber = e.CheckNumber,
                        createdDate = e.CreatedDate,
                        datePostedGL = e.DatePostedGL,
                        idLedger = (e.IdLedger == null) ? 0L : (long)e.IdLedger,
                        postedGL = (e.PostedGL == null) ? false : (bool)e.PostedGL,
                        vendorName = e.VendorName,
                        checkingAccount = e.CheckingAccount,
                        amtToPay = (decimal)e.AmtToPay
                    }).FirstOrDefault<APPayments>();
            }
            catch (Exception exception)
            {
                MessageBox.Show(exception.Message, "Error in APDatabase - ReadAPPaymentsByIdLedger");
            }
            return payments;
        }

        public APPayments readAPPayments(long idAPPayment)
        {
            APPayments payments = new APPayments();
            try
            {
                this.db = new MyDatabaseContext(this.connectionString);
                // Matches on the payment's own Id rather than its ledger id; the same
                // null-versus-blank-object results apply as in ReadAPPaymentsByIdLedger.
                payments = (from e in this.db.AP_Payments
                    where e.Id == idAPPayment
                    select new APPayments
                    {
                        id = e.Id,
                        changedDate = e.ChangedDate,
                        checkDate = e.CheckDate,
                        checkNumber = e.CheckNumber,
                        createdDate = e.CreatedDate,
                        datePostedGL = e.DatePostedGL,
                        idLedger = (e.IdLedger == null) ? 0L : (long)e.IdLedger,
                        postedGL = (e.PostedGL == null) ? false : (bool)e.PostedGL,
                        vendorName = e.VendorName,
                        checkingAccount = e.CheckingAccount,
                        amtToPay = (decimal)e.AmtToPay
                    }).FirstOrDefault<APPayments>();
            }
            catch (Exception exception)
            {
                MessageBox.Show(exception.Message, "Error in APDatabase - readAPPayments");
            }
            return payments;
        }
    }
}
