/*
 * Reads chart-of-accounts rows, recurring GL entries and the ledger's earliest and latest entry
 * dates from the database, and copies them into the application's table objects. Each method
 * stores a new MyDatabaseContext in the shared dbMyDB field, opens its connection, runs one LINQ
 * query, copies columns into plain objects, and closes the connection in its finally block. Errors
 * are shown in a message box and are not rethrown. Callers therefore get whatever was built before
 * the failure: a partial list, null, a blank object, 0 or null. Nullable columns are copied only
 * when they hold a value, so otherwise the target keeps the value a new object starts with.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Security.Cryptography;
using C1.Win.C1FlexGrid;
using System.Data.Linq.Mapping;
using System.Data;
using System.Data.SqlServerCe;
using System.Data.OleDb;
using System.Net.NetworkInformation;
using System.Data.SqlClient;
using System.Data.Linq.SqlClient;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Returns every account ordered by AccountNumber, using the connection string passed in
        /// rather than strConnString. The projection fetches only the eight columns copied below.
        /// On error the list holds the rows mapped before the failure, and it can be empty.
        /// </summary>
        public List<ChartOfAccountsTable> readGLChartOfAccounts(String connectionString)
        {
            ChartOfAccountsTable newEntry = null;

            List<ChartOfAccountsTable> coaList = new List<ChartOfAccountsTable>();

            try
            {
                // Overwrites the shared dbMyDB field, and the finally block closes whichever
                // context that field holds when it runs.
                dbMyDB = new MyDatabaseContext(connectionString);
                dbMyDB.Connection.Open();

                var advancedQuery = from p in dbMyDB.GL_ChartOfAccounts
                                    orderby p.AccountNumber
                                    select new { p.Id, p.IdGroup, p.AccountActive, p.AccountName, p.AccountNumber, p.AccountCashFlow, p.AccountType, p.AccountConsolidateThru };

                // The query runs against the database as this loop enumerates it. All rows must
                // therefore be read before the finally block closes the connection.
                foreach (var gl_chartofaccounts in advancedQuery)
                {
                    newEntry = new ChartOfAccountsTable();

                    newEntry.id = gl_chartofaccounts.Id;
                    newEntry.idGroup = (long)gl_chartofaccounts.IdGroup;
                    // A null AccountActive, AccountCashFlow, AccountConsolidateThru or AccountType
                    // leaves that field as a new ChartOfAccountsTable sets it. Afterwards a null
                    // column cannot be told apart from a stored value equal to that starting
                    // value.
                    if (gl_chartofaccounts.AccountActive != null)
                        newEntry.accountActive = (bool)gl_chartofaccounts.AccountActive;
                    newEntry.accountName = gl_chartofaccounts.AccountName;
                    // The value is narrowed from double to float, which holds whole numbers
                    // exactly only up to 16,777,216. A code like 1010 survives unchanged, but
                    // 123456789 reads back as 123456792.
                    newEntry.accountNumber = (float)(double)gl_chartofaccounts.AccountNumber;

                    if (gl_chartofaccounts.AccountCashFlow != null)
                        newEntry.accountCashFlow = (short)gl_chartofaccounts.AccountCashFlow;
                    if (gl_chartofaccounts.AccountConsolidateThru != null)
                        newEntry.accountConsolidateThru = (float)(double)gl_chartofaccounts.AccountConsolidateThru;
                    if (gl_chartofaccounts.AccountType != null)
                        newEntry.accountType = (Int32)gl_chartofaccounts.AccountType;

                    coaList.Add(newEntry);
                }
            }
            catch (Exception ex)
            {
                // Inform about the exception
                MessageBox.Show(ex.Message, "Error on populating CoA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return coaList;
        }


        /// <summary>
        /// Returns the first account whose AccountType equals the argument. The query has no
        /// ordering, so when several accounts share the type, the database decides which one comes
        /// back. The result is null when nothing matches or the query fails.
        /// </summary>
        public ChartOfAccountsTable readCOA(int accountType)
        {
            ChartOfAccountsTable coaList = null;

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();

                // FirstOrDefault asks the database for at most one row and yields null when none
                // exists, which the next check relies on.
                GL_ChartOfAccounts advancedQuery = dbMyDB.GL_ChartOfAccounts.Where(p => p.AccountType == accountType).FirstOrDefault();

                if (advancedQuery != null)
                {
                    coaList = new ChartOfAccountsTable();

                    coaList.accountName = advancedQuery.AccountName;
                    coaList.accountNumber = (Single)advancedQuery.AccountNumber ;
                    coaList.id = advancedQuery.Id;
                    coaList.idGroup = (long)advancedQuery.IdGroup;

                    if (advancedQuery.AccountActive != null)
                        coaList.accountActive = (bool)advancedQuery.AccountActive;
                    if (advancedQuery.AccountConsolidateThru != null)
                        coaList.accountConsolidateThru = (float)(double)advancedQuery.AccountConsolidateThru;
                    if (advancedQuery.AccountCashFlow != null)
                        coaList.accountCashFlow = (short)advancedQuery.AccountCashFlow;
                    if (advancedQuery.AccountType != null)
                        coaList.accountType = (Int32)advancedQuery.AccountType;
                }

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading CoA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return coaList;
        }


        /// <summary>
        /// Uses the same AccountType filter as readCOA(int), but returns every matching account as
        /// a list in whatever order the database supplies. The list is empty when nothing matches,
        /// and partial when an error stops the loop.
        /// </summary>
        public List<ChartOfAccountsTable> readCOALegacy(int accountType)
        {
            List<ChartOfAccountsTable> coaList = new List<ChartOfAccountsTable>();
            ChartOfAccountsTable newEntry = null;

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();

                var advancedQuery = dbMyDB.GL_ChartOfAccounts.Where(p => p.AccountType == accountType);

                foreach (var gl_chartofaccounts in advancedQuery)
                {
                    newEntry = new ChartOfAccountsTable();
                    
                    newEntry = new ChartOfAccountsTable();
                    newEntry.accountName = gl_chartofaccounts.AccountName;
                    newEntry.accountNumber = (Single)gl_chartofaccounts.AccountNumber;
                    newEntry.id = gl_chartofaccounts.Id;
                    newEntry.idGroup = (long)gl_chartofaccounts.IdGroup;

                    if (gl_chartofaccounts.AccountActive != null)
                        newEntry.accountActive = (bool)gl_chartofaccounts.AccountActive;
                    if (gl_chartofaccounts.AccountConsolidateThru != null)
                        newEntry.accountConsolidateThru = (float)(double)gl_chartofaccounts.AccountConsolidateThru;
                    if (gl_chartofaccounts.AccountCashFlow != null)
                        newEntry.accountCashFlow = (short)gl_chartofaccounts.AccountCashFlow;
                    if (gl_chartofaccounts.AccountType != null)
                        newEntry.accountType = (Int32)gl_chartofaccounts.AccountType;

                    coaList.Add(newEntry);
                }

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading CoA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return coaList;
        }

        /// <summary>
        /// Looks up an account by exact AccountName. Because the comparison runs in the database,
        /// its collation decides case sensitivity. Returns the first match, or null when there is
        /// none or the query fails.
        /// </summary>
        public ChartOfAccountsTable readCOA(string accountName)
        {
            ChartOfAccountsTable coaList = null;

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();


                GL_ChartOfAccounts advancedQuery = dbMyDB.GL_ChartOfAccounts.Where(p => p.AccountName == accountName).FirstOrDefault();

                if (advancedQuery != null)
                {

                    coaList = new ChartOfAccountsTable();
                    coaList.accountName = advancedQuery.AccountName;
                    coaList.accountNumber = (Single)advancedQuery.AccountNumber;
                    coaList.id = advancedQuery.Id;
                    coaList.idGroup = (long)advancedQuery.IdGroup;

                    if (advancedQuery.AccountActive != null)
                        coaList.accountActive = (bool)advancedQuery.AccountActive;
                    if (advancedQuery.AccountConsolidateThru != null)
                        coaList.accountConsolidateThru = (float)(double)advancedQuery.AccountConsolidateThru;
                    if (advancedQuery.AccountCashFlow != null)
                        coaList.accountCashFlow = (short)advancedQuery.AccountCashFlow;
                    if (advancedQuery.AccountType != null)
                        coaList.accountType = (Int32)advancedQuery.AccountType;
                }

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading CoA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return coaList;
        }

        /// <summary>
        /// Unlike the other single-account readers, this one starts from a new ChartOfAccountsTable
        /// instead of null. A missing id or a failed query therefore returns a blank object, and
        /// callers cannot detect absence with a null check.
        /// </summary>
        public ChartOfAccountsTable readGLChartOfAccounts(long id)
        {
            ChartOfAccountsTable coaList = new ChartOfAccountsTable();

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();

                GL_ChartOfAccounts advancedQuery = dbMyDB.GL_ChartOfAccounts.Where(p => p.Id == id).FirstOrDefault();

                if (advancedQuery != null)
                {
                    if (advancedQuery.AccountActive != null)
                        coaList.accountActive = (bool)advancedQuery.AccountActive;
                    if (advancedQuery.AccountCashFlow != null)
                        coaList.accountCashFlow = (short)advancedQuery.AccountCashFlow;
                    if (advancedQuery.AccountConsolidateThru != null)
                        coaList.accountConsolidateThru = (float)(double)advancedQuery.AccountConsolidateThru;
                    coaList.accountName = advancedQuery.AccountName;
                    coaList.accountNumber = (Single)advancedQuery.AccountNumber;
                    coaList.idGroup = (long)advancedQuery.IdGroup;
                    coaList.id = advancedQuery.Id;
                    if (advancedQuery.AccountType != null)
                        coaList.accountType = (Int32)advancedQuery.AccountType;
                    // Returning from inside try still runs the finally block, so the connection is
                    // closed on this path as well.
                    return coaList;
                }

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading CoA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return coaList;
        }

        /// <summary>
        /// Loads every recurring entry, without a filter or ordering, and maps each row into a
        /// GLRecurringEntriesTable. If a row fails to map, the error is reported and the list keeps
        /// only the entries added before it.
        /// </summary>
        public List<GLRecurringEntriesTable> readGLRecurringEntries()
        {
            GLRecurringEntriesTable newEntry;
            List<GLRecurringEntriesTable> listRecurringEntries = new List<GLRecurringEntriesTable>();

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();


                var advancedQuery = from p in dbMyDB.GL_RecurringEntries
                                    select p;

                foreach (GL_RecurringEntries glqre in advancedQuery)
                {
                    newEntry = new GLRecurringEntriesTable();

                    newEntry.additionalEntryDesc = glqre.AdditionalEntryDesc;
                    newEntry.checkNumber = glqre.CheckNumber;
                    newEntry.entryDate = glqre.EntryDate;
                    newEntry.id = glqre.Id;
                    
                    // IdJournal and IdVendor are copied only when present. When a column is null,
                    // the field keeps the value a new GLRecurringEntriesTable starts with.
                    if (glqre.IdJournal != null)
                        newEntry.idJournal = (long)glqre.IdJournal;
                    if (glqre.IdVendor != null)
                        newEntry.idVendor = (long)glqre.IdVendor;

                    // TotalAmount is copied as is; a null column raises an error that the catch reports.
                    newEntry.totalAmount = (decimal)glqre.TotalAmount;
                    newEntry.vendorItemDesc = glqre.VendorItemDesc;

                    listRecurringEntries.Add(newEntry);
                }

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading CoA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return listRecurringEntries;
        }


        /// <summary>
        /// Returns the calendar year of the earliest ledger EntryDate. It returns 0 when the ledger
        /// is empty or the first sorted row has no EntryDate. After a failed query, the result
        /// depends on the LedgerTable created up front.
        /// </summary>
        public int getLowestYear()
        {
            LedgerTable data = new LedgerTable();

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();


                // Projecting only entryDate into LedgerTable keeps the other ledger columns out of
                // the query. Pairing the orderby with FirstOrDefault lets the database return a
                // single row.
                var voucher = from p in dbMyDB.GL_Ledger
                              orderby p.EntryDate
                              select new LedgerTable
                              {
                                  entryDate = p.EntryDate
                              };

                // FirstOrDefault yields null for an empty ledger and replaces the up-front object,
                // which is why null is checked below.
                data = voucher.FirstOrDefault();

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading COA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            // These checks sit after the try/finally, so they run only once the connection has
            // been closed, whether or not the query succeeded.
            if (data != null)
            {
                if (data.entryDate != null)
                    return data.entryDate.Value.Year;
            }

            return 0;
        }

        /// <summary>
        /// Returns the latest ledger EntryDate by sorting descending and taking the first row. The
        /// result is null when the ledger is empty or that row has no date.
        /// </summary>
        public System.Nullable<System.DateTime> getBiggestDate()
        {
            LedgerTable data = new LedgerTable();

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();


                // The descending sort is the only difference from getSmallestDate; everything else
                // follows the same steps.
                var voucher = from p in dbMyDB.GL_Ledger
                              orderby p.EntryDate descending
                              select new LedgerTable
                              {
                                  entryDate = p.EntryDate
                              };

                data = voucher.FirstOrDefault();

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading COA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            if (data != null)
            {
                if (data.entryDate != null)
                    return data.entryDate;
            }

            return null;
        }

        /// <summary>
        /// Runs the same ascending query as getLowestYear but returns the whole nullable date
        /// rather than its year. It returns null where getLowestYear would return 0.
        /// </summary>
        public System.Nullable<System.DateTime> getSmallestDate()
        {
            LedgerTable data = new LedgerTable();

            try
            {
                dbMyDB = new MyDatabaseContext((strConnString));
                dbMyDB.Connection.Open();


                var voucher = from p in dbMyDB.GL_Ledger
                              orderby p.EntryDate
                              select new LedgerTable
                              {
                                  entryDate = p.EntryDate
                              };

                // Only the first row of the ascending sort is fetched, so just one date crosses
                // the connection.
                data = voucher.FirstOrDefault();

            }
            catch (Exception ex)
            {
                //Inform about the exception
                MessageBox.Show(ex.Message, "Error on reading COA");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            // After a failed query, data is still the LedgerTable created up front, and the result
            // depends on that object's entryDate.
            if (data != null)
            {
                if (data.entryDate != null)
                    return data.entryDate;
            }

            return null;
        }
    }
}
