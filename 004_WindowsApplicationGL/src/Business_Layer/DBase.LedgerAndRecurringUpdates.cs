/*
 * Writes edited values from in-memory table objects back to the matching database rows for group
 * chart of accounts, recurring entries and their details, ledger entries and their details, and
 * vendor detail lines. Every method follows the same path. It builds a fresh context from
 * strConnString into the shared dbMyDB field, opens its connection, loads rows whose Id equals the
 * input id, copies fields onto them, submits, and closes the connection in finally. Failures are
 * caught and shown in a message box rather than rethrown, so callers get no signal that an update
 * failed. Several methods treat a zero id in the input as "not given", either keeping the stored
 * value or storing null.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Edits every row whose Id matches. When none match, the loop body never runs and
        /// SubmitChanges has no edits to write. Id is reassigned the value it was matched on, so
        /// the key does not change.
        /// </summary>
        public void updateGroupChartOfAccounts(GLGroupChartOfAccountsTable groupChartOfAccountsTable)
        {
            try
            {
                // Replacing the shared field with a new context means rows loaded by an earlier
                // call are not tracked here, and the finally block closes this context's
                // connection.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var groupChartOfAccounts = from gcoa in dbMyDB.GL_GroupChartOfAccounts
                                           where gcoa.Id == groupChartOfAccountsTable.id
                                           select gcoa;
                foreach (var gcoa in groupChartOfAccounts)
                {
                    gcoa.Id = groupChartOfAccountsTable.id;
                    gcoa.HeaderAccount = groupChartOfAccountsTable.headerAccount;
                    gcoa.HeaderName = groupChartOfAccountsTable.headerName;
                    gcoa.SubGroup = groupChartOfAccountsTable.subGroup;
                    gcoa.TotalAccount = groupChartOfAccountsTable.totalAccount;
                    gcoa.TotalName = groupChartOfAccountsTable.totalName;
                    gcoa.ConsolidateThru = groupChartOfAccountsTable.consolidateThru;
                }
                dbMyDB.SubmitChanges();

            }
            catch (Exception e)
            {
                // The exception is swallowed after the message, so the method returns normally and
                // any edits not yet submitted are not written.
                MessageBox.Show(e.Message, "GROUP CHART OF ACCOUNTS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Edits at most one recurring entry: FirstOrDefault takes the first match, and a missing
        /// id leaves everything unchanged while SubmitChanges still runs.
        /// </summary>
        public void updateGLRecurringEntries(GLRecurringEntriesTable glRecurringEntriesTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var glRecurringEntries = (from gre in dbMyDB.GL_RecurringEntries
                                          where gre.Id == glRecurringEntriesTable.id
                                          select gre).FirstOrDefault();
                if (glRecurringEntries != null)
                {
                    glRecurringEntries.AdditionalEntryDesc = glRecurringEntriesTable.additionalEntryDesc;
                    glRecurringEntries.CheckNumber = glRecurringEntriesTable.checkNumber;
                    glRecurringEntries.EntryDate = glRecurringEntriesTable.entryDate;
                    // Zero means no journal or vendor, so idJournal 0 stores null while idJournal
                    // 7 stores 7.
                    if (glRecurringEntriesTable.idJournal != 0) glRecurringEntries.IdJournal = glRecurringEntriesTable.idJournal;
                    else glRecurringEntries.IdJournal = null;
                    if (glRecurringEntriesTable.idVendor != 0) glRecurringEntries.IdVendor = glRecurringEntriesTable.idVendor;
                    else glRecurringEntries.IdVendor = null;
                    glRecurringEntries.TotalAmount = glRecurringEntriesTable.totalAmount;
                    // Unlike the lines above, a null description or a zero idLedger keeps the
                    // stored value instead of clearing it.
                    if (glRecurringEntriesTable.vendorItemDesc != null) glRecurringEntries.VendorItemDesc = glRecurringEntriesTable.vendorItemDesc;
                    if (glRecurringEntriesTable.idLedger != 0) glRecurringEntries.IdLedger = glRecurringEntriesTable.idLedger;
                }
                dbMyDB.SubmitChanges();

            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "RECURRING ENTRIES - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Uses the same first-match lookup as the recurring entry update, so an unknown id changes
        /// nothing and raises no error.
        /// </summary>
        public void updateGLLedger(LedgerTable ledgerTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                GL_Ledger gle = (from l in dbMyDB.GL_Ledger
                                 where l.Id == ledgerTable.id
                                 select l).FirstOrDefault();
                if (gle != null)
                {
                    gle.AdditionalEntryDesc = ledgerTable.additionalEntryDesc;
                    gle.CheckNumber = ledgerTable.checkNumber;
                    gle.EntryDate = ledgerTable.entryDate;
                    // A zero check register id keeps the stored link, while zero journal or vendor
                    // ids below clear theirs to null.
                    if (ledgerTable.idMainCheckRegister != 0) gle.IdMainCheckRegister = ledgerTable.idMainCheckRegister;
                    if (ledgerTable.idJournal != 0) gle.IdJournal = ledgerTable.idJournal;
                    else gle.IdJournal = null;
                    if (ledgerTable.idVendor != 0) gle.IdVendor = ledgerTable.idVendor;
                    else gle.IdVendor = null;
                    gle.InvoiceDate = ledgerTable.invoiceDate;
                    // A non-empty invoice number is copied; otherwise the column is set to null,
                    // which also covers a null input.
                    if (ledgerTable.invoiceNumber != string.Empty) gle.InvoiceNumber = ledgerTable.invoiceNumber;
                    else gle.InvoiceNumber = null;
                    // Zero for the entry type, post id or user id keeps what is stored. The
                    // amount, description and dates are overwritten whenever the row is found.
                    if (ledgerTable.ledgerTypeEntries != 0) gle.LedgerTypeEntries = ledgerTable.ledgerTypeEntries;
                    gle.TotalAmount = ledgerTable.totalAmount;
                    gle.VendorItemDesc = ledgerTable.vendorItemDesc;
                    if (ledgerTable.postID != 0) gle.PostID = ledgerTable.postID;
                    if (ledgerTable.userID != 0) gle.UserID = ledgerTable.userID;
                    // ChangedDate comes from the caller; this method does not stamp the current
                    // time itself.
                    gle.ChangedDate = ledgerTable.changedDate;
                }
                dbMyDB.SubmitChanges();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GL LEDGER INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Copies every field unconditionally, including a zero department, whereas the list
        /// overload below keeps the stored department when the input has zero.
        /// </summary>
        public void updateGLRecurringEntriesDetails(GLRecurringEntriesDetailsTable glRecurringEntriesDetailsTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var glRecurringEntriesDetails = from gred in dbMyDB.GL_RecurringEntriesDetails
                                                where gred.Id == glRecurringEntriesDetailsTable.id
                                                select gred;
                foreach (var gred in glRecurringEntriesDetails)
                {
                    gred.Id = glRecurringEntriesDetailsTable.id;
                    gred.Amount = glRecurringEntriesDetailsTable.amount;
                    gred.Credit = glRecurringEntriesDetailsTable.credit;
                    gred.IdAccount = glRecurringEntriesDetailsTable.idAccount;
                    gred.IdDepartment = glRecurringEntriesDetailsTable.idDepartment;
                    gred.IdRecurringEntries = glRecurringEntriesDetailsTable.idRecurringEntries;
                }
                dbMyDB.SubmitChanges();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "RECURRING ENTRIES DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Writes the amount as given and leaves CreateDate and ChangedDate alone, while the list
        /// overload rounds the amount and also copies both dates.
        /// </summary>
        public void updateMainVendorDetails(MainVendorDetailsTable mainVendorDetailsTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var mainVendorDetails = from mvd in dbMyDB.Main_VendorDetails
                                        where mvd.Id == mainVendorDetailsTable.id
                                        select mvd;
                if (mainVendorDetails != null)
                {
                    foreach (var mvd in mainVendorDetails)
                    {
                        // A zero account or department id keeps the stored value, while amount,
                        // credit and vendor id are overwritten on each matching row.
                        if (mainVendorDetailsTable.chartOfAccountsId != 0) mvd.ChartOfAccountsID = mainVendorDetailsTable.chartOfAccountsId;
                        mvd.Amount = mainVendorDetailsTable.amount;
                        mvd.Credit = mainVendorDetailsTable.credit;
                        if (mainVendorDetailsTable.departmentID != 0) mvd.DepartmentID = mainVendorDetailsTable.departmentID;
                        mvd.Id = mainVendorDetailsTable.id;
                        mvd.VendorID = mainVendorDetailsTable.vendorID;
                    }
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "MAIN VENDOR DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// All items share one context and one open connection, and changes are submitted after
        /// each item. So if item three throws, items one and two stay saved and the rest are
        /// skipped.
        /// </summary>
        public void updateMainVendorDetails(List<MainVendorDetailsTable> mainVendorDetails)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (var mainVendorDetail in mainVendorDetails)
                {
                    var vendorDetails = from mvd in dbMyDB.Main_VendorDetails
                                        where mvd.Id == mainVendorDetail.id
                                        select mvd;
                    if (vendorDetails != null)
                    {
                        foreach (var mvd in vendorDetails)
                        {
                            if (mainVendorDetail.chartOfAccountsId != 0) mvd.ChartOfAccountsID = mainVendorDetail.chartOfAccountsId;
                            // Rounds to two decimals using Math.Round's default to-even rule at
                            // the midpoint, so 10.375 becomes 10.38 and 10.125 becomes 10.12.
                            mvd.Amount = Math.Round(mainVendorDetail.amount, 2);
                            mvd.Credit = mainVendorDetail.credit;
                            if (mainVendorDetail.departmentID != 0) mvd.DepartmentID = mainVendorDetail.departmentID;
                            mvd.Id = mainVendorDetail.id;
                            mvd.VendorID = mainVendorDetail.vendorID;
                            mvd.CreateDate = mainVendorDetail.createDate;
                            mvd.ChangedDate = mainVendorDetail.changeDate;
                        }
                        dbMyDB.SubmitChanges();
                    }
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "MAIN VENDOR DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Overwrites every field including PostID, even when it is zero, whereas the list overload
        /// taking LedgerDetailsTable keeps a stored PostID when the input has zero.
        /// </summary>
        public void updateGLLedgerDetails(LedgerDetailsTable ledgerDetailsTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var ledgerDetails = from gle in dbMyDB.GL_LedgerDetails
                                    where gle.Id == ledgerDetailsTable.id
                                    select gle;
                if (ledgerDetails != null)
                {
                    foreach (var gle in ledgerDetails)
                    {
                        gle.Id = ledgerDetailsTable.id;
                        gle.Amount = ledgerDetailsTable.amount;
                        gle.Cleared = ledgerDetailsTable.cleared;
                        gle.Credit = ledgerDetailsTable.credit;
                        gle.IdAccount = ledgerDetailsTable.idAccount;
                        gle.IdDepartment = ledgerDetailsTable.idDepartment;
                        gle.IdLedger = ledgerDetailsTable.idLedger;
                        gle.PostID = ledgerDetailsTable.postID;
                    }
                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GL LEDGER DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Changes only the Cleared flag on each ledger detail named by a bank reconciliation entry
        /// and touches no other column.
        /// </summary>
        public void updateGLLedgerDetails(List<BankRecTable> bankReconcilationEntries)
        {
            GL_LedgerDetails ledgerDetails = new GL_LedgerDetails();
            List<GL_LedgerDetails> ledgerDetailsList = new List<GL_LedgerDetails>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                foreach (var bankReconcilationEntry in bankReconcilationEntries)
                {
                    // The connection is opened and closed around each entry rather than once for
                    // the whole list, and each entry's change is submitted on its own.
                    dbMyDB.Connection.Open();
                    // SingleOrDefault returns null for an unknown id, which skips the entry. It
                    // throws if two rows share the id, which stops the loop while earlier entries
                    // stay saved.
                    ledgerDetails = (from gled in dbMyDB.GL_LedgerDetails
                                     where gled.Id == bankReconcilationEntry.idLedgerDetails
                                     select gled).SingleOrDefault();
                    if (ledgerDetails != null)
                    {
                        ledgerDetails.Cleared = bankReconcilationEntry.cleared;
                        dbMyDB.SubmitChanges();
                    }
                    dbMyDB.Connection.Close();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GL LEDGER DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Works like the single-item version but submits after each item, so a failure partway
        /// through leaves earlier items written.
        /// </summary>
        public void updateGLLedgerDetails(List<LedgerDetailsTable> ledgerDetailsList)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (var ledgerDetails in ledgerDetailsList)
                {
                    var ledgerDetailsTable = from gled in dbMyDB.GL_LedgerDetails
                                             where gled.Id == ledgerDetails.id
                                             select gled;
                    foreach (var gled in ledgerDetailsTable)
                    {
                        gled.Id = ledgerDetails.id;
                        gled.Amount = ledgerDetails.amount;
                        gled.Cleared = ledgerDetails.cleared;
                        gled.Credit = ledgerDetails.credit;
                        gled.IdAccount = ledgerDetails.idAccount;
                        gled.IdDepartment = ledgerDetails.idDepartment;
                        // A zero postID keeps the stored post id instead of overwriting it.
                        if (ledgerDetails.postID != 0)
                        {
                            gled.PostID = ledgerDetails.postID;
                           
                        }
                        gled.IdLedger = ledgerDetails.idLedger;
                    }
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GL LEDGER DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Shares one open connection for the whole list and submits after each item, so earlier
        /// items stay saved if a later one fails.
        /// </summary>
        public void updateGLRecurringEntriesDetails(List<GLRecurringEntriesDetailsTable> glRecurringEntriesDetails)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (var recurringEntriesDetail in glRecurringEntriesDetails)
                {
                    var glRecurringEntriesDetailsTable = from gred in dbMyDB.GL_RecurringEntriesDetails
                                                         where gred.Id == recurringEntriesDetail.id
                                                         select gred;
                    foreach (var gred in glRecurringEntriesDetailsTable)
                    {
                        gred.Id = recurringEntriesDetail.id;
                        gred.Amount = recurringEntriesDetail.amount;
                        gred.Credit = recurringEntriesDetail.credit;
                        gred.IdAccount = recurringEntriesDetail.idAccount;
                        // A zero department id keeps the stored department, while the single-item
                        // overload copies the value even when it is zero.
                        if (recurringEntriesDetail.idDepartment != 0) gred.IdDepartment = recurringEntriesDetail.idDepartment;
                        gred.IdRecurringEntries = recurringEntriesDetail.idRecurringEntries;
                    }
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "RECURRING ENTRIES DETAILS - INSERTING...");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
    }
}
