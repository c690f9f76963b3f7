/*
 * Reads accounts-payable payment rows from the database into APPayments objects in three ways:
 * unposted payments in a check-date range, all payments in a range for one checking account, and
 * every payment. Each method creates a new MyDatabaseContext from the class's connectionString and
 * stores it in the shared db field, replacing any earlier context. It then builds a LINQ query and
 * runs it with ToList. On any exception it shows a message box and returns the list it started
 * with, which is empty.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using WELSANOR;


namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Both date bounds are inclusive, and a null PostedGL counts as unposted, so rows never
        /// flagged either way are included; results are ordered by CreatedDate.
        /// </summary>
        public List<APPayments> ReadAPPaymentsUnposted(DateTime startDate, DateTime endDate)
        {
            List<APPayments> APPaymentsList = new List<APPayments>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                // The comparison uses the full DateTime, so if endDate is midnight, a check dated
                // later that same day falls outside the range.
                var queryAPPayments = from APPaymentsRecord in db.AP_Payments
                                      where APPaymentsRecord.CheckDate >= startDate &&
                                      APPaymentsRecord.CheckDate <= endDate &&
                                      (APPaymentsRecord.PostedGL == false || APPaymentsRecord.PostedGL == null)
                                      orderby APPaymentsRecord.CreatedDate
                                      select new APPayments
                                      {
                                          // Because the where clause only admits PostedGL values
                                          // of false or null, postedGL always comes out false
                                          // here.
                                          checkNumber = APPaymentsRecord.CheckNumber,
                                          checkDate = APPaymentsRecord.CheckDate,
                                          idLedger = APPaymentsRecord.IdLedger,
                                          amtToPay = (Decimal)APPaymentsRecord.AmtToPay,
                                          vendorName = APPaymentsRecord.VendorName,
                                          checkingAccount = APPaymentsRecord.CheckingAccount,
                                          postedGL = (APPaymentsRecord.PostedGL == null) ? false : (bool)APPaymentsRecord.PostedGL,
                                          id = APPaymentsRecord.Id
                                      };

                // The query only reaches the database at ToList, so connection or SQL errors
                // surface here and go to the catch.
                APPaymentsList = queryAPPayments.ToList();
            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "Error reading A/P transactions"); }


            // A failed read and a range with no payments both return an empty list, so the caller
            // can tell them apart only by the message box.
            return APPaymentsList;
        }

        /// <summary>
        /// Returns posted and unposted payments whose CheckingAccount exactly equals
        /// idMainCheckingAccount, with inclusive dates and ordered by CreatedDate.
        /// </summary>
        public List<APPayments> readAPPayments(DateTime startDate, DateTime endDate, String idMainCheckingAccount)
        {
            List<APPayments> APPaymentsList = new List<APPayments>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                var queryAPPayments = from APPaymentsRecord in db.AP_Payments
                                      where APPaymentsRecord.CheckDate >= startDate &&
                                      APPaymentsRecord.CheckDate <= endDate &&
                                      APPaymentsRecord.CheckingAccount == idMainCheckingAccount 
                                      orderby APPaymentsRecord.CreatedDate
                                      select new APPayments
                                      {
                                          // Unlike the unposted query, this projection does not
                                          // set idLedger or checkingAccount.
                                          checkNumber = APPaymentsRecord.CheckNumber,
                                          vendorName = APPaymentsRecord.VendorName,
                                          checkDate = APPaymentsRecord.CheckDate,
                                          postedGL = (APPaymentsRecord.PostedGL == null) ? false : (bool)APPaymentsRecord.PostedGL,
                                          amtToPay = (Decimal)APPaymentsRecord.AmtToPay,
                                          id = APPaymentsRecord.Id
                                      };

                APPaymentsList = queryAPPayments.ToList();
            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "Error reading A/P transactions"); }


            return APPaymentsList;
        }
    
    /// <summary>
    /// Reads every payment with no filter and no orderby, so rows come back in whatever order the
    /// database returns them.
    /// </summary>
    public List<APPayments> readAPPayments()
        {
            List<APPayments> APPaymentsList = new List<APPayments>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                var queryAPPayments = from APPaymentsRecord in db.AP_Payments
                                      select new APPayments
                                      {
                                          // This projection fills the widest set of fields, and
                                          // null columns get defaults: a row with no ledger and no
                                          // posted flag reads as idLedger 0 and postedGL false.
                                          changedDate = APPaymentsRecord.ChangedDate,
                                          checkDate = APPaymentsRecord.CheckDate,
                                          checkNumber = APPaymentsRecord.CheckNumber,
                                          createdDate = APPaymentsRecord.CreatedDate,
                                          datePostedGL = APPaymentsRecord.DatePostedGL,
                                          id = APPaymentsRecord.Id,
                                          idLedger = (APPaymentsRecord.IdLedger == null) ? 0 : (long)APPaymentsRecord.IdLedger,
                                          postedGL = (APPaymentsRecord.PostedGL == null) ? false : (bool)APPaymentsRecord.PostedGL,
                                          vendorName = APPaymentsRecord.VendorName,
                                          checkingAccount = APPaymentsRecord.CheckingAccount,
                                          amtToPay = (Decimal)APPaymentsRecord.AmtToPay
                                      };


                APPaymentsList = queryAPPayments.ToList();
            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "Error reading A/P transactions"); }


            return APPaymentsList;
        }

    }
}
