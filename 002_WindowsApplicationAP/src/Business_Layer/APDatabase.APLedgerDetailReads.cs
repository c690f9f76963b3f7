/*
 * Reads accounts-payable ledger headers and their detail lines from a SQL Server CE database
 * through a LINQ context, turning nullable columns into business objects. Each method stores a
 * fresh context built from connectionString in the shared db field, runs one projection query, and
 * materializes the results. On any exception it shows the message in a message box and returns its
 * starting value, an empty list or a blank APLedger, so callers see no exception.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Both bounds are inclusive on the parent ledger id: idStart 5 and idEnd 7 return the
        /// detail lines of ledgers 5, 6 and 7. If idStart is greater than idEnd, no row matches and
        /// the list is empty.
        /// </summary>
        public List<APLedgerDetails> ReadAPLedgerDetails(long idStart, long idEnd)
        {
            List<APLedgerDetails> APLedgerDetails = new List<APLedgerDetails>();

            try
            {
                // Replaces the shared db field on every call, so the last read made decides which
                // context db holds.
                db = new MyDatabaseContext(connectionString);

                var rows = from APledger in db.AP_LedgerDetails
                           where APledger.IdAPLedger >= idStart && APledger.IdAPLedger <= idEnd
                           select new APLedgerDetails
                           {
                               // A null account or department id becomes 0, so callers cannot tell
                               // a missing link from a real id of 0.
                               amount = (decimal)APledger.Amount,
                               id = APledger.Id,
                               idAPLedger = (long)APledger.IdAPLedger,
                               idChartOfAccounts = (APledger.IdChartOfAccounts == null) ? 0 : (long)APledger.IdChartOfAccounts,
                               idDept = (APledger.IdDept == null) ? 0 : (long)APledger.IdDept
                           };

                APLedgerDetails = rows.ToList();

            }
            catch (Exception e)
            {
                // After this the empty list is returned, so a failed read looks the same as a
                // ledger range with no lines.
                MessageBox.Show(e.Message, "Actuate When");
            }
            return APLedgerDetails;


        }

        /// <summary>
        /// Same projection as ReadAPLedgerDetails, but matches exactly one parent ledger id.
        /// </summary>
        public List<APLedgerDetails> readAPLedgerDetails(long idAPLedger)
        {
            List<APLedgerDetails> APLedgerDetails = new List<APLedgerDetails>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                var rows = from APledger in db.AP_LedgerDetails
                           where APledger.IdAPLedger == idAPLedger
                           select new APLedgerDetails
                           {
                               amount = (decimal)APledger.Amount,
                               id = APledger.Id,
                               idAPLedger = (long)APledger.IdAPLedger,
                               idChartOfAccounts = (APledger.IdChartOfAccounts == null) ? 0 : (long)APledger.IdChartOfAccounts,
                               idDept = (APledger.IdDept == null) ? 0 : (long)APledger.IdDept
                           };

                APLedgerDetails = rows.ToList();

            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Actuate When");
            }
            return APLedgerDetails;


        }

        public APLedger readAPLedger(long id)
        {
            APLedger apLedger = new APLedger();

            try
            {
                db = new MyDatabaseContext(connectionString);

                var rows = from APledger in db.AP_Ledger
                           where APledger.Id == id
                           select new APLedger
                           {
                               // A null vendor id becomes 0. idLedger is nullable, yet a null
                               // column is also turned into 0, so it never comes back null.
                               balance = (decimal)APledger.Balance,
                               originalAmount = (decimal)APledger.OriginalAmount,
                               dueDate = APledger.DueDate,
                               entryDate = APledger.EntryDate,
                               id = APledger.Id,
                               datePostedGL = APledger.DatePostedGL,
                               idVendor = (APledger.IdVendor == null) ? 0 : (long)APledger.IdVendor,
                               idLedger = (long?)((APledger.IdLedger == null) ? 0 : (long)APledger.IdLedger),
                               invoiceDate = APledger.InvoiceDate,
                               invoiceNum = APledger.InvoiceNum,
                               itemDescription = APledger.ItemDescription,
                               paid = (bool)APledger.Paid,
                               postedToGL = (bool)APledger.PostedToGL,
                               reccurring = (bool)APledger.Recurring,
                               referenceNo = APledger.ReferenceNo,
                               orderedBy = APledger.OrderedBy,
                               changedDate = APledger.ChangedDate,
                               createdDate = APledger.CreatedDate,
                               vendorItemDesc = APledger.VendorItemDesc
                           };

                // Returns null when no ledger has this id. If the query throws, the blank APLedger
                // created above is returned instead.
                apLedger = rows.FirstOrDefault();

            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Actuate When");
            }
            return apLedger;


        }



    }
}
