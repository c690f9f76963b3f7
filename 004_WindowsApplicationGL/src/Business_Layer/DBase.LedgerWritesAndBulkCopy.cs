/*
 * Copies in-memory ledger, recurring-entry, vendor-detail and group chart-of-accounts records into
 * database tables by two routes. The context-based write methods map each caller-side table object
 * field by field onto an entity, queue it with InsertOnSubmit or InsertAllOnSubmit and commit with
 * SubmitChanges. Each call works on a fresh context held in the shared dbMyDB field, opened on
 * strConnString or on a company connection string passed in. The single-record writers, and the
 * vendor-detail list writer, copy the entity's Id back into the caller's object after the commit.
 * The Fast methods and DoBulkCopy helpers skip the context and stream already-built entities into
 * fixed table names with SqlCeBulkCopy; errors there reach the caller, while the context-based
 * writers show them in a message box and return normally.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlServerCe;

using WELSANOR;

using ErikEJ.SqlCe;

using WindowsApplication_GL;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Builds one GL_GroupChartOfAccounts entity per input row, including the caller-supplied
        /// Id, and commits the whole list in a single SubmitChanges call. An empty list still opens
        /// and closes a connection and submits no rows.
        /// </summary>
        public void writeGLGroupChartOfAccounts(List<GLGroupChartOfAccountsTable> groupChartOfAccountsTable)
        {
            List<GL_GroupChartOfAccounts> glGroupChartOfAccountsList = 
                new List<GL_GroupChartOfAccounts>();

            GL_GroupChartOfAccounts glGroupChartOfAccounts = null;

            string strValue = string.Empty;
            try
            {
                // A new context replaces whatever dbMyDB held before; its connection is opened
                // here and closed in finally, whether the insert succeeds or the catch runs.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                foreach (GLGroupChartOfAccountsTable entry in groupChartOfAccountsTable)
                {
                    glGroupChartOfAccounts = new GL_GroupChartOfAccounts();

                    strValue = entry.headerAccount.ToString();
                    glGroupChartOfAccounts.HeaderAccount = Convert.ToDouble(strValue);

                    glGroupChartOfAccounts.HeaderName = entry.headerName;
                    glGroupChartOfAccounts.SubGroup = entry.subGroup;
                    glGroupChartOfAccounts.Id = entry.id;

                    strValue = entry.totalAccount.ToString();
                    glGroupChartOfAccounts.TotalAccount = Convert.ToDouble(strValue);

                    glGroupChartOfAccounts.TotalName = entry.totalName;

                    // Rounded to two places with the default to-even midpoint rule: 3.14159
                    // becomes 3.14 and 2.125 becomes 2.12.
                    glGroupChartOfAccounts.ConsolidateThru =
                        Math.Round(entry.consolidateThru, 2);

                    glGroupChartOfAccountsList.Add(glGroupChartOfAccounts);
                }

                dbMyDB.GL_GroupChartOfAccounts.InsertAllOnSubmit(glGroupChartOfAccountsList);
                dbMyDB.SubmitChanges();
            }
            catch (System.Exception error)
            {
                // The error is shown and swallowed; the method returns normally, so a caller
                // cannot tell from the call itself whether rows were written.
                MessageBox.Show(error.Message, "Error from writeGLGroupChartOfAccounts()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Maps each recurring-entry row onto a GL_RecurringEntries entity and commits them
        /// together; unlike the single-row overload, it copies no Ids back into the inputs.
        /// </summary>
        public void writeGLRecurringEntries(List<GLRecurringEntriesTable> recurrings)
        {
            List<GL_RecurringEntries> glRecurringEntriesList = new List<GL_RecurringEntries>();

            GL_RecurringEntries glRecurringEntries = null;
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                foreach (GLRecurringEntriesTable entry in recurrings)
                {
                    glRecurringEntries = new GL_RecurringEntries();
                    glRecurringEntries.AdditionalEntryDesc =
                        entry.additionalEntryDesc;
                    glRecurringEntries.CheckNumber =
                        entry.checkNumber;
                    glRecurringEntries.EntryDate =
                        entry.entryDate;
                    // A zero journal, ledger or vendor id means the link is not set: the entity
                    // property keeps its default value instead of receiving 0.
                    if (!(entry.idJournal == 0))
                    {
                        glRecurringEntries.IdJournal =
                            entry.idJournal;
                    }
                    if (!(entry.idLedger == 0))
                    {
                        glRecurringEntries.IdLedger = entry.idLedger;
                    }
                    if (!(entry.idVendor == 0))
                    {
                        glRecurringEntries.IdVendor =
                            entry.idVendor;
                    }
                    glRecurringEntries.TotalAmount =
                        entry.totalAmount;
                    glRecurringEntries.VendorItemDesc = entry.vendorItemDesc;
                    glRecurringEntriesList.Add(glRecurringEntries);
                }

                // All entities are queued at once and written by the one SubmitChanges that
                // follows.
                dbMyDB.GL_RecurringEntries.InsertAllOnSubmit(glRecurringEntriesList);
                dbMyDB.SubmitChanges();
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLRecurringEntries");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Inserts one recurring entry. Only after SubmitChanges succeeds is the entity's Id
        /// written into glRecurringEntriesTable.id; if anything throws first, that field keeps its
        /// previous value.
        /// </summary>
        public void writeGLRecurringEntries(GLRecurringEntriesTable glRecurringEntriesTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_RecurringEntries glRecurrings = new GL_RecurringEntries();

                glRecurrings.CheckNumber = glRecurringEntriesTable.checkNumber;
                glRecurrings.TotalAmount = glRecurringEntriesTable.totalAmount;
                glRecurrings.VendorItemDesc = glRecurringEntriesTable.vendorItemDesc;
                glRecurrings.AdditionalEntryDesc = glRecurringEntriesTable.additionalEntryDesc;
                glRecurrings.EntryDate = glRecurringEntriesTable.entryDate;

                // Same rule as the list overload: a zero vendor, journal or ledger id is skipped
                // rather than stored.
                if (glRecurringEntriesTable.idVendor != 0)
                    glRecurrings.IdVendor = glRecurringEntriesTable.idVendor;
                if (glRecurringEntriesTable.idJournal != 0)
                    glRecurrings.IdJournal = glRecurringEntriesTable.idJournal;
                if (glRecurringEntriesTable.idLedger != 0)
                    glRecurrings.IdLedger = glRecurringEntriesTable.idLedger;

                dbMyDB.GL_RecurringEntries.InsertOnSubmit(glRecurrings);
                dbMyDB.SubmitChanges();

                // Return ID
                glRecurringEntriesTable.id = glRecurrings.Id;
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLRecurringEntries()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Inserts one ledger header on strConnString and returns its Id through ledgerTable.id
        /// after the commit. Zero vendor, journal, check-register, entry-type, post and user values
        /// are skipped so the entity keeps its defaults, while the invoice and date fields are
        /// copied unconditionally.
        /// </summary>
        public void writeGLLedger(LedgerTable ledgerTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_Ledger glLedger = new GL_Ledger();

                glLedger.CheckNumber = ledgerTable.checkNumber;
                glLedger.TotalAmount = ledgerTable.totalAmount;
                glLedger.VendorItemDesc = ledgerTable.vendorItemDesc;
                glLedger.AdditionalEntryDesc = ledgerTable.additionalEntryDesc;
                glLedger.EntryDate = ledgerTable.entryDate;

                if (ledgerTable.idVendor != 0)
                    glLedger.IdVendor = ledgerTable.idVendor;
                if (ledgerTable.idJournal != 0)
                    glLedger.IdJournal = ledgerTable.idJournal;

                glLedger.InvoiceNumber = ledgerTable.invoiceNumber;
                glLedger.InvoiceDate = ledgerTable.invoiceDate;

                // These optional links follow the same zero-means-unset rule as the vendor and
                // journal ids above.
                if (ledgerTable.idMainCheckRegister != 0)
                    glLedger.IdMainCheckRegister = ledgerTable.idMainCheckRegister;
                if (ledgerTable.ledgerTypeEntries != 0)
                    glLedger.LedgerTypeEntries = ledgerTable.ledgerTypeEntries;
                if (ledgerTable.postID != 0)
                    glLedger.PostID = ledgerTable.postID;

                glLedger.CreateDate = ledgerTable.createDate;
                glLedger.ChangedDate = ledgerTable.changedDate;

                if (ledgerTable.userID != 0)
                    glLedger.UserID = ledgerTable.userID;

                dbMyDB.GL_Ledger.InsertOnSubmit(glLedger);
                dbMyDB.SubmitChanges();

                //Return the ID
                ledgerTable.id = glLedger.Id;

            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLLedger()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Same mapping as the single-entry writeGLLedger, but the context is opened on
        /// companyConnString, so the row goes to whichever database that string names. dbMyDB is
        /// left holding this company context after the method returns.
        /// </summary>
        public void writeGLLedger(LedgerTable ledgerTable, string companyConnString)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(companyConnString);

                dbMyDB.Connection.Open();

                GL_Ledger glLedger = new GL_Ledger();

                glLedger.CheckNumber = ledgerTable.checkNumber;
                glLedger.TotalAmount = ledgerTable.totalAmount;
                glLedger.VendorItemDesc = ledgerTable.vendorItemDesc;
                glLedger.AdditionalEntryDesc = ledgerTable.additionalEntryDesc;
                glLedger.EntryDate = ledgerTable.entryDate;

                if (ledgerTable.idVendor != 0)
                    glLedger.IdVendor = ledgerTable.idVendor;
                if (ledgerTable.idJournal != 0)
                    glLedger.IdJournal = ledgerTable.idJournal;

                glLedger.InvoiceNumber = ledgerTable.invoiceNumber;
                glLedger.InvoiceDate = ledgerTable.invoiceDate;

                if (ledgerTable.idMainCheckRegister != 0)
                    glLedger.IdMainCheckRegister = ledgerTable.idMainCheckRegister;
                if (ledgerTable.ledgerTypeEntries != 0)
                    glLedger.LedgerTypeEntries = ledgerTable.ledgerTypeEntries;
                if (ledgerTable.postID != 0)
                    glLedger.PostID = ledgerTable.postID;

                glLedger.CreateDate = ledgerTable.createDate;
                glLedger.ChangedDate = ledgerTable.changedDate;

                if (ledgerTable.userID != 0)
                    glLedger.UserID = ledgerTable.userID;

                dbMyDB.GL_Ledger.InsertOnSubmit(glLedger);
                dbMyDB.SubmitChanges();

                //Return the ID
                ledgerTable.id = glLedger.Id;

            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLLedger()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// List counterpart of writeGLLedger: every row is queued and committed with one
        /// SubmitChanges, and no Ids are copied back into ledgerEntries.
        /// </summary>
        public void writeGLLedger(List<LedgerTable> ledgerEntries)
        {
            List<GL_Ledger> glLedgerList = new List<GL_Ledger>();

            GL_Ledger glLedger = null;

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (LedgerTable entry in ledgerEntries)
                {
                    glLedger = new GL_Ledger();

                    glLedger.CheckNumber = entry.checkNumber;
                    glLedger.TotalAmount = entry.totalAmount;
                    glLedger.VendorItemDesc = entry.vendorItemDesc;
                    glLedger.AdditionalEntryDesc = entry.additionalEntryDesc;
                    glLedger.EntryDate = entry.entryDate;

                    if (!(entry.idVendor == 0)) glLedger.IdVendor = entry.idVendor;
                    if (!(entry.idJournal == 0)) glLedger.IdJournal = entry.idJournal;

                    glLedger.InvoiceNumber = entry.invoiceNumber;
                    glLedger.InvoiceDate = entry.invoiceDate;

                    if (!(entry.idMainCheckRegister == 0))
                        glLedger.IdMainCheckRegister = entry.idMainCheckRegister;
                    // ledgerTypeEntries and userID are narrowed with Convert.ToInt16 here, which
                    // throws OverflowException outside -32768 to 32767. A value of 40000, for
                    // example, ends the loop, the catch shows the message, and no row of the list
                    // is submitted.
                    if (!(entry.ledgerTypeEntries == 0))
                        glLedger.LedgerTypeEntries = Convert.ToInt16(entry.ledgerTypeEntries);
                    if (!(entry.postID == 0))
                        glLedger.PostID = entry.postID;

                    glLedger.CreateDate = entry.createDate;
                    glLedger.ChangedDate = entry.changedDate;

                    if (!(entry.userID == 0))
                        glLedger.UserID = Convert.ToInt16(entry.userID);

                    glLedgerList.Add(glLedger);
                }

                // Queued entities are written together only if the whole loop finished without an
                // exception.
                dbMyDB.GL_Ledger.InsertAllOnSubmit(glLedgerList);
                dbMyDB.SubmitChanges();
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLLedgerTable()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Hands already-built GL_Ledger entities to SqlCeBulkCopy on VeltaTec.dbConnectionString
        /// with KeepNulls off. There is no try/catch on this path, so bulk-copy errors propagate to
        /// the caller.
        /// </summary>
        public void writeGLLedgerFast(List<GL_Ledger> glLedgers)
        {
            DoBulkCopyLedger(false, glLedgers);
        }

        /// <summary>
        /// Same bulk copy into GL_Ledger, aimed at the database named by strConnFast.
        /// </summary>
        public void writeGLLedgerFast(List<GL_Ledger> glLedgers, string strConnFast)
        {
            DoBulkCopyLedger(false, glLedgers, strConnFast);
        }

        /// <summary>
        /// Bulk-copies ready-made detail entities into GL_LedgerDetails on
        /// VeltaTec.dbConnectionString, with no mapping from LedgerDetailsTable and no Ids
        /// returned.
        /// </summary>
        public void writeGLLedgerDetailsFast(List<GL_LedgerDetails> glLedgerDetails)
        {
            DoBulkCopyLedgerDetails(false, glLedgerDetails);
        }

        /// <summary>
        /// Same detail bulk copy, sent to the database named by strConnFast.
        /// </summary>
        public void writeGLLedgerDetailsFast(List<GL_LedgerDetails> glLedgerDetails, string strConnFast)
        {
            DoBulkCopyLedgerDetails(false, glLedgerDetails, strConnFast);
        }

        /// <summary>
        /// Routes to the private keepNulls overload, not to the public overload that sets BatchSize
        /// and opens its own connection.
        /// </summary>
        public void writeMainCheckRegisterFast(List<Main_CheckRegister> mainCheckRegisterEntries)
        {
            DoBulkCopymainCheckRegister(false, mainCheckRegisterEntries);
        }

        /// <summary>
        /// Shared bulk-copy body for GL_Ledger. Options start from Default and gain KeepNulls only
        /// when keepNulls is true, which none of the public wrappers request. The using block
        /// disposes the SqlCeBulkCopy even when WriteToServer throws.
        /// </summary>
        private void DoBulkCopyLedger(bool keepNulls, List<GL_Ledger> reader)
        {
            SqlCeBulkCopyOptions options = SqlCeBulkCopyOptions.Default;
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
                options = options | SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bcp = new SqlCeBulkCopy
                (VeltaTec.dbConnectionString, options))
            {
                // The destination table name is fixed; the caller's list decides only which rows
                // go in.
                bcp.DestinationTableName = "GL_Ledger";
                bcp.WriteToServer(reader);
                bcp.Close();
            }
        }

        /// <summary>
        /// Identical to the overload above, except that the connection string comes from
        /// strConnFast instead of VeltaTec.dbConnectionString.
        /// </summary>
        private void DoBulkCopyLedger(bool keepNulls, List<GL_Ledger> reader,
            string strConnFast)
        {
            SqlCeBulkCopyOptions options = SqlCeBulkCopyOptions.Default;
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
                options = options | SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bcp = new SqlCeBulkCopy
                (strConnFast, options))
            {
                bcp.DestinationTableName = "GL_Ledger";
                bcp.WriteToServer(reader);
                bcp.Close();
            }
        }

        /// <summary>
        /// Same pattern as DoBulkCopyLedger, targeting GL_LedgerDetails on
        /// VeltaTec.dbConnectionString.
        /// </summary>
        private void DoBulkCopyLedgerDetails(bool keepNulls, List<GL_LedgerDetails> reader)
        {
            SqlCeBulkCopyOptions options = SqlCeBulkCopyOptions.Default;
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
                options = options | SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bcp = new SqlCeBulkCopy
                (VeltaTec.dbConnectionString, options))
            {
                bcp.DestinationTableName = "GL_LedgerDetails";
                bcp.WriteToServer(reader);
                bcp.Close();
            }
        }

        /// <summary>
        /// GL_LedgerDetails bulk copy on the caller-supplied strConnFast, with the same option
        /// handling as the other helpers.
        /// </summary>
        private void DoBulkCopyLedgerDetails(bool keepNulls, List<GL_LedgerDetails> reader,
            string strConnFast)
        {
            SqlCeBulkCopyOptions options = SqlCeBulkCopyOptions.Default;
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
                options = options | SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bcp = new SqlCeBulkCopy
                (strConnFast, options))
            {
                bcp.DestinationTableName = "GL_LedgerDetails";
                bcp.WriteToServer(reader);
                bcp.Close();
            }
        }

        /// <summary>
        /// Public variant that builds its own SqlCeConnection and gives it to SqlCeBulkCopy instead
        /// of a connection string, opening it just before the write. No options or keepNulls choice
        /// are passed here.
        /// </summary>
        public void DoBulkCopymainCheckRegister(List<Main_CheckRegister> reader)
        {
            SqlCeConnection connection = null;
            using (connection = new SqlCeConnection(VeltaTec.dbConnectionString))
            {
                using (var sqlBulk = new SqlCeBulkCopy(connection))
                {
                    sqlBulk.DestinationTableName = "Main_CheckRegister";
                    // The whole list is sent as one batch: BatchSize equals the element count, so
                    // 250 rows give a batch size of 250.
                    sqlBulk.BatchSize = reader.Count();
                    sqlBulk.BulkCopyTimeout = 0;
                    // The connection was just constructed, so it is Closed here and gets opened
                    // before WriteToServer needs it; the using blocks dispose both objects if the
                    // write throws.
                    if (connection.State == ConnectionState.Closed) { connection.Open(); }

                    sqlBulk.WriteToServer(reader);
                    sqlBulk.Close();
                    connection.Close();
                }
            }
        }

        /// <summary>
        /// Private path used by writeMainCheckRegisterFast: it uses the connection-string
        /// constructor and Default options, and leaves BatchSize and the timeout unchanged.
        /// </summary>
        private void DoBulkCopymainCheckRegister(bool keepNulls, List<Main_CheckRegister> reader)
        {
            SqlCeBulkCopyOptions options = SqlCeBulkCopyOptions.Default;
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
                options = options | SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bcp = new SqlCeBulkCopy
                (VeltaTec.dbConnectionString, options))
            {
                bcp.DestinationTableName = "Main_CheckRegister";
                bcp.WriteToServer(reader);
                bcp.Close();
            }
        }

        /// <summary>
        /// Inserts one ledger detail line and copies its Id back to ledgerDetailTable.id after the
        /// commit. Amount, Cleared, Credit, IdAccount and IdLedger are always copied, while a zero
        /// department or post id is skipped.
        /// </summary>
        public void writeGLLedgerDetails(LedgerDetailsTable ledgerDetailTable)
        {
            GL_LedgerDetails glLedgerDetails = new GL_LedgerDetails();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                glLedgerDetails = new GL_LedgerDetails();

                glLedgerDetails.Amount = ledgerDetailTable.amount;
                glLedgerDetails.Cleared = ledgerDetailTable.cleared;
                glLedgerDetails.Credit = ledgerDetailTable.credit;
                glLedgerDetails.IdAccount = ledgerDetailTable.idAccount;
                glLedgerDetails.IdLedger = ledgerDetailTable.idLedger;

                if (ledgerDetailTable.idDepartment != 0)
                    glLedgerDetails.IdDepartment = ledgerDetailTable.idDepartment;
                if (ledgerDetailTable.postID != 0)
                    glLedgerDetails.PostID = ledgerDetailTable.postID;

                dbMyDB.GL_LedgerDetails.InsertOnSubmit(glLedgerDetails);
                dbMyDB.SubmitChanges();

                // Return the ID
                ledgerDetailTable.id = glLedgerDetails.Id;
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLLedgerDetails()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Context-based list insert of detail lines on strConnString, committed with one
        /// SubmitChanges; no Ids are returned to the inputs.
        /// </summary>
        public void writeGLLedgerDetails(List<LedgerDetailsTable> ledgerDetails)
        {
            List<GL_LedgerDetails> glLedgerDetailsList = new List<GL_LedgerDetails>();

            GL_LedgerDetails glLedgerDetails = null;

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (LedgerDetailsTable entry in ledgerDetails)
                {
                    glLedgerDetails = new GL_LedgerDetails();

                    glLedgerDetails.Amount = entry.amount;
                    glLedgerDetails.Cleared = entry.cleared;
                    glLedgerDetails.Credit = entry.credit;
                    glLedgerDetails.IdAccount = entry.idAccount;
                    glLedgerDetails.IdLedger = entry.idLedger;

                    // Zero department and post ids are left at the entity default, matching the
                    // single-line writer.
                    if (!(entry.idDepartment == 0))
                        glLedgerDetails.IdDepartment = entry.idDepartment;
                    if (!(entry.postID == 0))
                        glLedgerDetails.PostID = entry.postID;

                    glLedgerDetailsList.Add(glLedgerDetails);
                }

                dbMyDB.GL_LedgerDetails.InsertAllOnSubmit(glLedgerDetailsList);
                dbMyDB.SubmitChanges();
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLLedgerDetails()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Same as the list overload above, but the context is opened on companyConnString and
        /// stays in dbMyDB after the call.
        /// </summary>
        public void writeGLLedgerDetails(List<LedgerDetailsTable> ledgerDetails, string companyConnString)
        {
            List<GL_LedgerDetails> glLedgerDetailsList = new List<GL_LedgerDetails>();

            GL_LedgerDetails glLedgerDetails = null;

            try
            {
                dbMyDB = new MyDatabaseContext(companyConnString);
                dbMyDB.Connection.Open();
                foreach (LedgerDetailsTable entry in ledgerDetails)
                {
                    glLedgerDetails = new GL_LedgerDetails();

                    glLedgerDetails.Amount = entry.amount;
                    glLedgerDetails.Cleared = entry.cleared;
                    glLedgerDetails.Credit = entry.credit;
                    glLedgerDetails.IdAccount = entry.idAccount;
                    glLedgerDetails.IdLedger = entry.idLedger;

                    if (!(entry.idDepartment == 0))
                        glLedgerDetails.IdDepartment = entry.idDepartment;
                    if (!(entry.postID == 0))
                        glLedgerDetails.PostID = entry.postID;

                    glLedgerDetailsList.Add(glLedgerDetails);
                }

                dbMyDB.GL_LedgerDetails.InsertAllOnSubmit(glLedgerDetailsList);
                dbMyDB.SubmitChanges();
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLLedgerDetails()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Inserts one vendor detail, rounding Amount to two places (19.999 becomes 20.00) and
        /// skipping zero account, department or vendor ids. The incoming id is put on the entity
        /// before the insert, and the entity's Id after SubmitChanges is written back to
        /// mainVendorDetailTable.id.
        /// </summary>
        public void writeMainVendorDetails(MainVendorDetailsTable mainVendorDetailTable)
        {
            Main_VendorDetails mainVendorDetails = new Main_VendorDetails();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                if (mainVendorDetailTable.chartOfAccountsId != 0)
                    mainVendorDetails.ChartOfAccountsID = mainVendorDetailTable.chartOfAccountsId;
                mainVendorDetails.Amount = Math.Round(mainVendorDetailTable.amount, 2);
                mainVendorDetails.Credit = mainVendorDetailTable.credit;
                if (mainVendorDetailTable.departmentID != 0)
                    mainVendorDetails.DepartmentID = mainVendorDetailTable.departmentID;
                mainVendorDetails.Id = mainVendorDetailTable.id;
                if (mainVendorDetailTable.vendorID != 0)
                    mainVendorDetails.VendorID = mainVendorDetailTable.vendorID;
                mainVendorDetails.ChangedDate = mainVendorDetailTable.changeDate;
                mainVendorDetails.CreateDate = mainVendorDetailTable.createDate;

                dbMyDB.Main_VendorDetails.InsertOnSubmit(mainVendorDetails);
                dbMyDB.SubmitChanges();

                // Return the Id
                mainVendorDetailTable.id = mainVendorDetails.Id;
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeMainVendorDetails()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Unlike the other list writers, this one calls SubmitChanges once per row. If row 3 of 5
        /// fails, rows 1 and 2 are already stored with their ids written back, the catch shows the
        /// error, and rows 3 to 5 are not written. Of the two dates, only CreateDate is set here.
        /// </summary>
        public void writeMainVendorDetails(List<MainVendorDetailsTable> mainVendorDetails)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);

                dbMyDB.Connection.Open();

                Main_VendorDetails mainVendorDetail;

                // An index loop is used so each input element can receive its Id right after its
                // own submit.
                for (int i = 0; i < mainVendorDetails.Count; i++)
                {
                    mainVendorDetail = new Main_VendorDetails();

                    if (mainVendorDetails[i].chartOfAccountsId != 0)
                        mainVendorDetail.ChartOfAccountsID = mainVendorDetails[i].chartOfAccountsId;
                    mainVendorDetail.Amount = Math.Round(mainVendorDetails[i].amount, 2);
                    mainVendorDetail.Credit = mainVendorDetails[i].credit;
                    if (mainVendorDetails[i].departmentID != 0)
                        mainVendorDetail.DepartmentID = mainVendorDetails[i].departmentID;
                    mainVendorDetail.Id = mainVendorDetails[i].id;
                    if (mainVendorDetails[i].vendorID != 0)
                        mainVendorDetail.VendorID = mainVendorDetails[i].vendorID;
                    mainVendorDetail.CreateDate = mainVendorDetails[i].createDate;

                    dbMyDB.Main_VendorDetails.InsertOnSubmit(mainVendorDetail);
                    dbMyDB.SubmitChanges();

                    // Return the Id
                    mainVendorDetails[i].id = mainVendorDetail.Id;
                }
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeMainVendorDetails()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Copies every recurring-detail field as is, IdDepartment included, so a zero department
        /// is assigned as 0 rather than left at the default as the ledger detail writers do. All
        /// rows are committed by one SubmitChanges, and no Ids are returned.
        /// </summary>
        public void writeGLRecurringEntriesDetails(List<GLRecurringEntriesDetailsTable> recurringEntriesDetails)
        {
            List<GL_RecurringEntriesDetails> reccuringEntriesDetailsList =
                new List<GL_RecurringEntriesDetails>();

            GL_RecurringEntriesDetails reccuringEntriesDetails = null;
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                foreach (GLRecurringEntriesDetailsTable entry in recurringEntriesDetails)
                {
                    reccuringEntriesDetails = new GL_RecurringEntriesDetails();

                    reccuringEntriesDetails.Amount = entry.amount;
                    reccuringEntriesDetails.Credit = entry.credit;
                    reccuringEntriesDetails.IdAccount = entry.idAccount;
                    reccuringEntriesDetails.IdDepartment = entry.idDepartment;
                    reccuringEntriesDetails.IdRecurringEntries = entry.idRecurringEntries;

                    reccuringEntriesDetailsList.Add(reccuringEntriesDetails);
                }

                dbMyDB.GL_RecurringEntriesDetails.InsertAllOnSubmit(reccuringEntriesDetailsList);
                dbMyDB.SubmitChanges();
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.Message, "Error from writeGLRecurringEntriesDetails()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
    }
}
