/*
 * Resets flag columns across whole tables and writes caller-supplied values back into single rows
 * of a SQL Server Compact database. The reset methods each send one raw UPDATE with no WHERE
 * clause. Each opens its own SqlCeConnection, using either the shared strConnString or a
 * connection string the caller passes in. The update and query methods assign a new
 * MyDatabaseContext to the shared dbMyDB field and find rows by Id with LINQ to SQL. The update
 * methods copy fields from a table-shaped object onto the tracked entity and call SubmitChanges.
 * Exceptions raised inside each try block are shown in a MessageBox and not rethrown, so callers
 * get no exception back.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Data.Linq;
using System.Linq;
using System.Windows.Forms;
using System.Data;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Writes the string literal 'False' into PrimaryKey on every row of
        /// GL_GroupChartOfAccounts, because the statement has no WHERE clause; it uses the shared
        /// strConnString.
        /// </summary>
        public void resetPKtoGLGroupChartOfAccounts()
        {
            SqlCeConnection mySqlCeConn = null;
            try
            {
                mySqlCeConn = new SqlCeConnection(strConnString);
                mySqlCeConn.Open();

                SqlCeCommand myInsertCommand_Chart = new SqlCeCommand("UPDATE GL_GroupChartOfAccounts SET PrimaryKey = 'False'", mySqlCeConn);
                myInsertCommand_Chart.ExecuteNonQuery();

                mySqlCeConn.Close();
            }
            catch (Exception excep)
            {
                // The error is only shown to the user and the method returns normally, so a caller
                // cannot tell whether the reset ran.
                MessageBox.Show(excep.Message, "Errorrrrr!");
            }
        }

        /// <summary>
        /// Performs the same reset as the parameterless overload, but against the database named by
        /// the caller's connection string instead of strConnString.
        /// </summary>
        public void resetPKtoGLGroupChartOfAccounts(string resetPKgcoasStrConn)
        {
            SqlCeConnection mySqlCeConn = null;
            try
            {
                mySqlCeConn = new SqlCeConnection(resetPKgcoasStrConn);
                mySqlCeConn.Open();
                SqlCeCommand myInsertCommand_Chart = new SqlCeCommand("UPDATE GL_GroupChartOfAccounts SET PrimaryKey = 'False'", mySqlCeConn);
                myInsertCommand_Chart.ExecuteNonQuery();
                mySqlCeConn.Close();
            }
            catch (Exception excep)
            {
                MessageBox.Show(excep.Message, "Errorrrrr");
            }
        }

        /// <summary>
        /// Clears both PrimaryKey and GLPosted on every row of Main_CheckRegister in a single
        /// statement, so afterwards every check reads as unposted as well as unflagged.
        /// </summary>
        public void resetPKMainCheckRegister()
        {
            SqlCeConnection mySqlCeConn = null;
            try
            {
                mySqlCeConn = new SqlCeConnection(strConnString);
                mySqlCeConn.Open();

                SqlCeCommand mySqlCeCommand = new SqlCeCommand("UPDATE Main_CheckRegister SET PrimaryKey = 'False', GLPosted = 'False'", mySqlCeConn);
                mySqlCeCommand.ExecuteNonQuery();

                mySqlCeConn.Close();
            }
            catch (Exception excep)
            {
                MessageBox.Show(excep.Message, "Errorrrrr!");
            }
        }

        /// <summary>
        /// Sets PrimaryKey to 'False' on every GL_Ledger row through strConnString.
        /// </summary>
        public void resetPKGLLedger()
        {
            SqlCeConnection mySqlCeConn = null;
            try
            {
                mySqlCeConn = new SqlCeConnection(strConnString);
                mySqlCeConn.Open();

                SqlCeCommand mySqlCeCommand = new SqlCeCommand("UPDATE GL_Ledger SET PrimaryKey = 'False'", mySqlCeConn);
                mySqlCeCommand.ExecuteNonQuery();

                mySqlCeConn.Close();
            }
            catch (Exception excep)
            {
                MessageBox.Show(excep.Message, "Errorrrrr!");
            }
        }

        /// <summary>
        /// Sets PrimaryKey to 'False' on every GL_LedgerDetails row through strConnString.
        /// </summary>
        public void resetPKGLLedgerDetails()
        {
            SqlCeConnection mySqlCeConn = null;
            try
            {
                mySqlCeConn = new SqlCeConnection(strConnString);
                mySqlCeConn.Open();

                SqlCeCommand mySqlCeCommand = new SqlCeCommand("UPDATE GL_LedgerDetails SET PrimaryKey = 'False'", mySqlCeConn);
                mySqlCeCommand.ExecuteNonQuery();

                mySqlCeConn.Close();
            }
            catch (Exception excep)
            {
                MessageBox.Show(excep.Message, "Errorrrrr!");
            }
        }

        /// <summary>
        /// Sets PrimaryKey to 'False' on every GL_Journal row, using only the connection string the
        /// caller supplies; this table has no overload that reads strConnString.
        /// </summary>
        public void resetPKGLJournal(string journalStrConn)
        {
            SqlCeConnection mySqlCeConn = null;
            try
            {
                mySqlCeConn = new SqlCeConnection(journalStrConn);
                mySqlCeConn.Open();

                SqlCeCommand mySqlCeCommand = new SqlCeCommand("UPDATE GL_Journal SET PrimaryKey = 'False'", mySqlCeConn);
                mySqlCeCommand.ExecuteNonQuery();

                mySqlCeConn.Close();
            }
            catch (Exception excep)
            {
                MessageBox.Show(excep.Message, "Errorrrrr!");
            }
        }

        // ************************** GL SysInfo Table **********************************
        public void updateGLSysInfo(GLSysInfoTable glSysInfoTable)
        {
            try
            {
                // Each call replaces the shared dbMyDB context, and the finally block closes the
                // connection of the context created here.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                Table<GL_SysInfo> tblMainAgingPayables = dbMyDB.GL_SysInfo;
                // FirstOrDefault yields null when no row has the given id; in that case nothing is
                // changed and nothing is reported.
                GL_SysInfo entryInfo = tblMainAgingPayables.Where(t => t.Id == glSysInfoTable.id).FirstOrDefault();

                if (entryInfo != null)
                {
                    // primary key mismatch try
                    int tmpPK;
                    // Id is cast to int and assigned back with the same value, so ProcessedUntil
                    // is the only column whose value changes.
                    tmpPK = (int) entryInfo.Id;
                    entryInfo.Id = tmpPK;
                    entryInfo.ProcessedUntil = glSysInfoTable.processedUntil;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Returns the calendar year of the earliest EntryDate in GL_Ledger, or 0 if the lookup
        /// throws.
        /// </summary>
        public int getOldestYear()
        {
            int oldestYear = 0;
            try
            {
                // open database
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                // select min entry date from GL Ledger
                Table<GL_Ledger> tblGLLedger = dbMyDB.GL_Ledger;
                // Min is sent to the database as SQL MIN, which skips null dates and gives null
                // for an empty table. In that case .Value throws, the catch shows the message, and
                // 0 is returned.
                DateTime? oldestDateTime = tblGLLedger.Select(t => (t.EntryDate)).Min();
                oldestYear = oldestDateTime.Value.Year;
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return oldestYear;
        }
        // ************************** GL SysInfo Table ********************


        // ************************** Main Checking Account Table **********************************
        public void updateMainCheckingAccount(Int64 idCheckingAccount, Int64 idChartOfAccounts)
        {
            try
            {
                // Repoints one checking account at a chart-of-accounts row by setting only
                // IdChartOfAccounts; an unknown idCheckingAccount leaves the database untouched.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                Table<Main_CheckingAccounts> tblmcas = dbMyDB.Main_CheckingAccounts;
                Main_CheckingAccounts entryInfo = tblmcas.Where(t => t.Id == idCheckingAccount).FirstOrDefault();

                if (entryInfo != null)
                {
                    entryInfo.IdChartOfAccounts = idChartOfAccounts;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Writes only LastCheckNumber and AccountBalance from the passed object; every other
        /// column of the row keeps its stored value.
        /// </summary>
        public void updateMainCheckingAccount(MainCheckingAccountsTable mainCheckingAccountsTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                Table<Main_CheckingAccounts> tblmcas = dbMyDB.Main_CheckingAccounts;
                Main_CheckingAccounts entryInfo = tblmcas.Where(t => t.Id == mainCheckingAccountsTable.id).FirstOrDefault();

                if (entryInfo != null)
                {
                    entryInfo.LastCheckNumber = mainCheckingAccountsTable.lastCheckNumber;
                    entryInfo.AccountBalance = mainCheckingAccountsTable.accountBalance;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        // ************************** Main Checking Account Table **********************************


        // *******************************   Main Checking Account Table   ************************
        public void updateMainCheckingAccounts(List<MainCheckingAccountsTable> mcaEntries)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                // loop through the list
                foreach (MainCheckingAccountsTable mcaEntry in mcaEntries)
                {
                    // Each list entry gets its own query and its own SubmitChanges. Entries
                    // processed before a failing one are already saved when the catch runs, and
                    // later entries are not attempted.
                    Table<Main_CheckingAccounts> tblmcas = dbMyDB.Main_CheckingAccounts;
                    IQueryable<Main_CheckingAccounts> mcaEntriesQuery = tblmcas.Where(t => t.Id == mcaEntry.id);
                    if (mcaEntriesQuery != null)
                    {
                        // Every row matching the entry's id is updated; an id with no row simply
                        // matches nothing. An empty list only opens and closes the connection.
                        foreach (Main_CheckingAccounts entryInfo in mcaEntriesQuery)
                        {
                            entryInfo.IdChartOfAccounts = mcaEntry.idChartOfAccounts;
                        }//end of foreach
                        // save changes
                        dbMyDB.SubmitChanges();
                    }
                }//end of outer foreach
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        // ********************   End of Main Checking Account Table   ************************



        // ************************** GL Assets Table **********************************
        public void updateGLAssets(GLAssetsTable glAssetsTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                Table<GL_Assets> tblMainAgingPayables = dbMyDB.GL_Assets;
                // As in the other single-row updates, a missing id means no fields are copied and
                // SubmitChanges is never called.
                GL_Assets entryInfo = tblMainAgingPayables.Where(t => t.Id == glAssetsTable.id).FirstOrDefault();

                if (entryInfo != null)
                {
                    entryInfo.AccumDepreciation = glAssetsTable.accumDepreciation;
                    entryInfo.AssetID = glAssetsTable.assetID;
                    entryInfo.AssetName = glAssetsTable.assetName;
                    entryInfo.BookValue = glAssetsTable.bookValue;
                    entryInfo.ContraAccount = glAssetsTable.contraAccount;
                    // A departmentID of 0 is stored as NULL, so callers pass 0 to mean the asset
                    // has no department.
                    if(glAssetsTable.departmentID != 0)
                        entryInfo.DepartmentID = glAssetsTable.departmentID;
                    else
                        entryInfo.DepartmentID = null;

                    entryInfo.ExpenseAccount = glAssetsTable.expenseAccount;
                    // Id is assigned the same value it was looked up by, so the key does not
                    // change.
                    entryInfo.Id = glAssetsTable.id;
                    // lastPosted is nullable here, and .Value throws when it is null. The
                    // exception is caught before SubmitChanges, so none of the fields copied above
                    // reach the database.
                    entryInfo.LastPosted = glAssetsTable.lastPosted.Value;
                    entryInfo.MonthlyDepreciation = glAssetsTable.monthlyDepreciation;
                    entryInfo.NumberOfMonth = glAssetsTable.numberOfMonth;
                    entryInfo.PurchaseDate = glAssetsTable.purchaseDate;
                    entryInfo.ResidualValue = glAssetsTable.residualValue;
                    entryInfo.SaleDate = glAssetsTable.saleDate;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        // ************************** Main Check Register Table **********************************
        public void updateMainCheckRegister(MainCheckRegisterTable mainCheckRegisterTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                Table<Main_CheckRegister> tblmcrs = dbMyDB.Main_CheckRegister;
                Main_CheckRegister entryInfo = tblmcrs.Where(t => t.Id == mainCheckRegisterTable.id).FirstOrDefault();

                if (entryInfo != null)
                {
                    // Id is written back with the value used for the lookup, leaving the key
                    // unchanged.
                    entryInfo.Id = mainCheckRegisterTable.id;
                    entryInfo.MemoCheck = mainCheckRegisterTable.memoCheck;
                    entryInfo.CheckType = mainCheckRegisterTable.checkType;
                    entryInfo.CheckDate = mainCheckRegisterTable.checkDate;
                    entryInfo.CheckTotalAmount = mainCheckRegisterTable.checkTotalAmount;
                    entryInfo.IdCheckingAccount = mainCheckRegisterTable.idCheckingAccount;
                    entryInfo.OldAccountCode = mainCheckRegisterTable.oldAccountCode;
                    entryInfo.CheckVoid = mainCheckRegisterTable.checkVoid;
                    entryInfo.ChangedDate = mainCheckRegisterTable.changedDate;
                    entryInfo.CheckNumber = mainCheckRegisterTable.checkNumber;
                    // A zero in idEmployee, userID or postID keeps whatever value the row already
                    // holds instead of writing zero. This differs from updateGLAssets, which
                    // stores NULL for a zero department.
                    if(mainCheckRegisterTable.idEmployee != 0)
                        entryInfo.IdEmployee = mainCheckRegisterTable.idEmployee;

                    if(mainCheckRegisterTable.userID != 0)
                        entryInfo.UserID = mainCheckRegisterTable.userID;

                    if(mainCheckRegisterTable.postID != 0)
                        entryInfo.PostID = mainCheckRegisterTable.postID;
                    // GLPosted is copied unconditionally, so this update can also mark a check as
                    // unposted.
                    entryInfo.GLPosted = mainCheckRegisterTable.glPosted;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        // ************************** Main Check Register Table **********************************


        // ************************** Main_AddressInfo Table **********************************
        public void updateMainAddressInfo(MainAddressInfoTable mainAddressInfoTable)
        {
            try
            {
                // Every address field is overwritten, including CreateDate from createdDate, so
                // callers must pass the row's original creation date or it is replaced.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                Table<Main_AddressInfo> tblMainAddressInfo = dbMyDB.Main_AddressInfo;
                Main_AddressInfo entryInfo = tblMainAddressInfo.Where(t => t.Id == mainAddressInfoTable.id).FirstOrDefault();

                if (entryInfo != null)
                {
                    entryInfo.Address1 = mainAddressInfoTable.address1;
                    entryInfo.Address2 = mainAddressInfoTable.address2;
                    entryInfo.City = mainAddressInfoTable.city;
                    entryInfo.ContactPerson = mainAddressInfoTable.contactPerson;
                    entryInfo.Email = mainAddressInfoTable.email;
                    entryInfo.Fax = mainAddressInfoTable.fax;
                    entryInfo.Id = mainAddressInfoTable.id;
                    entryInfo.Phone = mainAddressInfoTable.phone;
                    entryInfo.State = mainAddressInfoTable.state;
                    entryInfo.Zip = mainAddressInfoTable.zip;
                    entryInfo.CreateDate = mainAddressInfoTable.createdDate;
                    entryInfo.ChangedDate = mainAddressInfoTable.changedDate;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        // ************************** Main_AddressInfo Table **********************************


        // ************************** GL Chart of Accounts Table **********************************
        public void updateChartOfAccounts(ChartOfAccountsTable chartOfAccountsTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                Table<GL_ChartOfAccounts> tblMainAgingPayables = dbMyDB.GL_ChartOfAccounts;
                // A query with a loop is used here instead of FirstOrDefault, so every row sharing
                // the id is updated, and an unknown id updates nothing.
                IQueryable<GL_ChartOfAccounts> entryInfoQuery = tblMainAgingPayables.Where(t => t.Id == chartOfAccountsTable.id);

                foreach (GL_ChartOfAccounts entryInfo in entryInfoQuery)
                {
                    entryInfo.AccountActive = chartOfAccountsTable.accountActive;
                    entryInfo.AccountCashFlow = chartOfAccountsTable.accountCashFlow;
                    // accountConsolidateThru and accountNumber are cast to double and rounded to
                    // two decimals before storage; for example, 1010.456 is stored as 1010.46.
                    entryInfo.AccountConsolidateThru = (Math.Round((double)chartOfAccountsTable.accountConsolidateThru, 2));
                    entryInfo.AccountName = chartOfAccountsTable.accountName;
                    entryInfo.AccountNumber = (Math.Round((double)chartOfAccountsTable.accountNumber, 2));
                    entryInfo.IdGroup = chartOfAccountsTable.idGroup;
                    // accountType is narrowed to short to match the entity column.
                    entryInfo.AccountType = ((short)chartOfAccountsTable.accountType);
                    // SubmitChanges runs once per matching row inside the loop, so each row is
                    // saved before the next one is changed.
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message, "Error: List");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        // ************************** GL Chart of Accounts Table **********************************
    }
}
