/*
 * Reads fixed assets, checking accounts, delete-history entries and journals from the database
 * into the application's table objects. Each method follows the same path: build a fresh
 * MyDatabaseContext into the shared dbMyDB field, open its connection, run one LINQ query, copy
 * each row into a plain object, and close the connection in finally. Failures are not passed to
 * callers. The exception message is shown in a MessageBox and the method returns what it had built
 * so far: an empty or partial list, a default-filled object, or 0. Because dbMyDB is a single
 * shared field, each call replaces the context left there by the previous call.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {

        /* ################# Start Table GLAssets ################# */
        public List<GLAssetsTable> ReadGLAssetsWithDepts()
        {
            // Created before the try so that a failure still hands back an empty list rather than
            // null.
            List<GLAssetsTable> list = new List<GLAssetsTable>();

            try
            {
                // A new context per call means rows are read from the database again instead of
                // coming from an earlier context's cache.
                dbMyDB = new MyDatabaseContext(strConnString);
                // Opening the connection explicitly keeps it open across the whole query until the
                // finally block closes it.
                dbMyDB.Connection.Open();

                // Null contra and expense accounts come back as 0, so callers cannot
                // tell a missing value from a stored 0. MonthlyDepreciation is cast without a null
                // check, so a row with no value there raises an error that the catch below
                // reports.
                list = (from t in dbMyDB.GL_Assets
                        where t.DepartmentID != 0 && t.DepartmentID != null
                        orderby t.PurchaseDate
                        select new GLAssetsTable
                        {
                            // Only assetID, assetName, departmentID, contraAccount, expenseAccount
                            // and monthlyDepreciation are filled, and the other GLAssetsTable
                            // members keep their defaults, so these objects are not full asset
                            // records.
                            assetID = t.AssetID,
                            assetName = t.AssetName,
                            departmentID = (t.DepartmentID == null) ? 0 : (long)t.DepartmentID,
                            contraAccount = (t.ContraAccount == null) ? 0 : (long)t.ContraAccount,
                            expenseAccount = (t.ExpenseAccount == null) ? 0 : (long)t.ExpenseAccount,
                            monthlyDepreciation = (decimal)t.MonthlyDepreciation
                            
                        }).ToList();

            }
            catch (Exception ex)
            {
                // The list variable is assigned only after ToList finishes, so a failure leaves it
                // empty. This method never returns a partial list, unlike readGLAssets.
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - ReadGLAssetsWithDools");
            }
            finally
            {
                // Runs on success and on failure alike, so the connection opened above is released
                // even when the query throws.
                dbMyDB.Connection.Close();
            }

            return list;
        }

        public List<GLAssetsTable> readGLAssets()
        {
            GLAssetsTable oItem;
            // Rows are appended one at a time, so an exception partway through the loop keeps the
            // rows added before it, and they are still returned.
            List<GLAssetsTable> GLAssetsTable = new List<GLAssetsTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // The query is deferred and runs only when the foreach enumerates it, which is why
                // the loop must stay inside the try while the connection is open.
                var oRecords = from t in dbMyDB.GL_Assets
                               orderby t.Id
                               select t;

                if (oRecords != null)
                {
                    foreach (var oRecord in oRecords)
                    {
                        oItem = new GLAssetsTable();
                        // Value on these nullable columns throws when the column is null. For
                        // example, if the third row has no BookValue, the loop ends there and the
                        // caller gets the first two rows plus a message box.
                        oItem.accumDepreciation = oRecord.AccumDepreciation.Value;
                        oItem.assetID = oRecord.AssetID;
                        oItem.assetName = oRecord.AssetName;
                        oItem.bookValue = oRecord.BookValue.Value;
                        oItem.contraAccount = oRecord.ContraAccount.Value;
                        oItem.expenseAccount = oRecord.ExpenseAccount.Value;
                        // DepartmentID is the only guarded column here, so a null one leaves
                        // departmentID at its default instead of raising an error.
                        if (oRecord.DepartmentID != null) oItem.departmentID = oRecord.DepartmentID.Value;
                        oItem.id = oRecord.Id;
                        // A null LastPosted passed to Convert.ToDateTime yields DateTime.MinValue
                        // instead of throwing as .Value would.
                        oItem.lastPosted = Convert.ToDateTime(oRecord.LastPosted);
                        oItem.monthlyDepreciation = oRecord.MonthlyDepreciation.Value;
                        oItem.numberOfMonth = oRecord.NumberOfMonth.Value;
                        oItem.purchaseDate = oRecord.PurchaseDate;
                        oItem.residualValue = oRecord.ResidualValue.Value;
                        oItem.saleDate = oRecord.SaleDate;
                        GLAssetsTable.Add(oItem);
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - ReadGLAssets");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return GLAssetsTable;
        }

        /* ################# End Table GLAssets ################# */


        /* ################# Start Table Main_CheckingAccounts ################# */
        public long readMainCheckingAccountsID(long idChartOfAccounts)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // If several checking accounts share this chart-of-accounts id, FirstOrDefault
                // takes one of them. No orderby is given, so the database decides which.
                var oRecord = (from t in dbMyDB.Main_CheckingAccounts
                               where t.IdChartOfAccounts == idChartOfAccounts
                               select t).FirstOrDefault();

                // Returning inside the try still runs the finally block, so the connection is
                // closed before the Id leaves the method.
                if (oRecord != null) return oRecord.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - readMainCheckingAccountsID");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            // Reached when no row matches or the query failed, so callers see 0 in both cases. For
            // example, an idChartOfAccounts of 1050 with no checking account linked to it returns
            // 0.
            return 0;
        }


        /// <summary>
        /// Returns every checking account through the default connection string. With no orderby,
        /// rows arrive in whatever order the database gives them.
        /// </summary>
        public List<MainCheckingAccountsTable> readMainCheckingAccounts()
        {
            MainCheckingAccountsTable oItem = null;
            List<MainCheckingAccountsTable> mainCheckingAccountsTable = new List<MainCheckingAccountsTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var oRecords = from t in dbMyDB.Main_CheckingAccounts
                               select t;

                // Enumeration executes the deferred query here, while the connection opened above
                // is still open.
                foreach (var oRecord in oRecords)
                {
                    oItem = new MainCheckingAccountsTable();
                    oItem.bankName = oRecord.BankName;
                    // Guarded columns keep the object's default when null. AccountBalance and
                    // CheckFormatAP below use .Value without a guard, so a null there throws, ends
                    // the loop, and only the earlier rows are returned.
                    if (oRecord.LastCheckNumber != null) oItem.lastCheckNumber = oRecord.LastCheckNumber.Value;
                    oItem.routingNumber = oRecord.RoutingNumber;
                    oItem.accountNumber = oRecord.AccountNumber;
                    oItem.id = oRecord.Id;
                    if (oRecord.IdChartOfAccounts != null) oItem.idChartOfAccounts = oRecord.IdChartOfAccounts.Value;
                    oItem.oldAccountID = oRecord.OldAccountID;
                    oItem.accountBalance = oRecord.AccountBalance.Value;
                    if (oRecord.CheckMICR != null) oItem.checkMICR = oRecord.CheckMICR.Value;
                    if (oRecord.CheckPrintDollarSign != null) oItem.checkPrintDollarSign = oRecord.CheckPrintDollarSign.Value;
                    oItem.checkFormatAP = oRecord.CheckFormatAP.Value;
                    oItem.bankInfo1 = oRecord.BankInfo1;
                    oItem.bankInfo2 = oRecord.BankInfo2;
                    oItem.bankInfo3 = oRecord.BankInfo3;
                    oItem.bankInfo4 = oRecord.BankInfo4;
                    oItem.compInfo1 = oRecord.CompInfo1;
                    oItem.compInfo2 = oRecord.CompInfo2;
                    oItem.compInfo3 = oRecord.CompInfo3;
                    oItem.compInfo4 = oRecord.CompInfo4;
                    if (oRecord.AccountType != null) oItem.accountType = oRecord.AccountType.Value;
                    if (oRecord.GL_SignatureID != null) oItem.glSignatureId = oRecord.GL_SignatureID.Value;
                    mainCheckingAccountsTable.Add(oItem);
                }
            }
            catch (Exception ex)
            {
                // The list returned after this holds every row mapped before the failure.
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - readMainCheckingAccounts");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return mainCheckingAccountsTable;
        }

        /// <summary>
        /// Same mapping as the overload above, but it reads from the database named by
        /// mainCheckingStrConn instead of strConnString.
        /// </summary>
        public List<MainCheckingAccountsTable> readMainCheckingAccounts(string mainCheckingStrConn)
        {
            MainCheckingAccountsTable oItem = null;
            List<MainCheckingAccountsTable> mainCheckingAccountsTable = new List<MainCheckingAccountsTable>();

            try
            {
                // The context built from the supplied string is stored in the shared dbMyDB field,
                // so it replaces whatever context the last call left there.
                dbMyDB = new MyDatabaseContext(mainCheckingStrConn);
                dbMyDB.Connection.Open();

                var oRecords = from t in dbMyDB.Main_CheckingAccounts
                               select t;

                foreach (var oRecord in oRecords)
                {
                    oItem = new MainCheckingAccountsTable();
                    oItem.bankName = oRecord.BankName;
                    if (oRecord.LastCheckNumber != null) oItem.lastCheckNumber = oRecord.LastCheckNumber.Value;
                    oItem.routingNumber = oRecord.RoutingNumber;
                    oItem.accountNumber = oRecord.AccountNumber;
                    oItem.id = oRecord.Id;
                    if (oRecord.IdChartOfAccounts != null) oItem.idChartOfAccounts = oRecord.IdChartOfAccounts.Value;
                    oItem.oldAccountID = oRecord.OldAccountID;
                    oItem.accountBalance = oRecord.AccountBalance.Value;
                    if (oRecord.CheckMICR != null) oItem.checkMICR = oRecord.CheckMICR.Value;
                    if (oRecord.CheckPrintDollarSign != null) oItem.checkPrintDollarSign = oRecord.CheckPrintDollarSign.Value;
                    oItem.checkFormatAP = oRecord.CheckFormatAP.Value;
                    oItem.bankInfo1 = oRecord.BankInfo1;
                    oItem.bankInfo2 = oRecord.BankInfo2;
                    oItem.bankInfo3 = oRecord.BankInfo3;
                    oItem.bankInfo4 = oRecord.BankInfo4;
                    oItem.compInfo1 = oRecord.CompInfo1;
                    oItem.compInfo2 = oRecord.CompInfo2;
                    oItem.compInfo3 = oRecord.CompInfo3;
                    oItem.compInfo4 = oRecord.CompInfo4;
                    if (oRecord.AccountType != null) oItem.accountType = oRecord.AccountType.Value;
                    if (oRecord.GL_SignatureID != null) oItem.glSignatureId = oRecord.GL_SignatureID.Value;
                    mainCheckingAccountsTable.Add(oItem);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - readMainCheckingAccounts");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return mainCheckingAccountsTable;
        }

        /// <summary>
        /// Looks up one checking account by its own Id, not by its chart-of-accounts id.
        /// </summary>
        public MainCheckingAccountsTable readMainCheckingAccounts(long id)
        {
            // Starts as a default object, so a missing id and a failed query both return a
            // default-filled object rather than null. Callers must inspect its fields to tell the
            // cases apart.
            MainCheckingAccountsTable mainCheckingAccountsTable = new MainCheckingAccountsTable();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var oRecord = (from t in dbMyDB.Main_CheckingAccounts
                               where t.Id == id
                               select t).FirstOrDefault();

                if (oRecord != null)
                {
                    mainCheckingAccountsTable = new MainCheckingAccountsTable();
                    mainCheckingAccountsTable.bankName = oRecord.BankName;
                    if (oRecord.LastCheckNumber != null) mainCheckingAccountsTable.lastCheckNumber = oRecord.LastCheckNumber.Value;
                    mainCheckingAccountsTable.routingNumber = oRecord.RoutingNumber;
                    mainCheckingAccountsTable.accountNumber = oRecord.AccountNumber;
                    mainCheckingAccountsTable.id = oRecord.Id;
                    if (oRecord.IdChartOfAccounts != null) mainCheckingAccountsTable.idChartOfAccounts = oRecord.IdChartOfAccounts.Value;
                    mainCheckingAccountsTable.oldAccountID = oRecord.OldAccountID;
                    // A null AccountBalance or CheckFormatAP throws at this point, and the fields
                    // already copied above stay in the returned object.
                    mainCheckingAccountsTable.accountBalance = oRecord.AccountBalance.Value;
                    if (oRecord.CheckMICR != null) mainCheckingAccountsTable.checkMICR = oRecord.CheckMICR.Value;
                    if (oRecord.CheckPrintDollarSign != null) mainCheckingAccountsTable.checkPrintDollarSign = oRecord.CheckPrintDollarSign.Value;
                    mainCheckingAccountsTable.checkFormatAP = oRecord.CheckFormatAP.Value;
                    mainCheckingAccountsTable.bankInfo1 = oRecord.BankInfo1;
                    mainCheckingAccountsTable.bankInfo2 = oRecord.BankInfo2;
                    mainCheckingAccountsTable.bankInfo3 = oRecord.BankInfo3;
                    mainCheckingAccountsTable.bankInfo4 = oRecord.BankInfo4;
                    mainCheckingAccountsTable.compInfo1 = oRecord.CompInfo1;
                    mainCheckingAccountsTable.compInfo2 = oRecord.CompInfo2;
                    mainCheckingAccountsTable.compInfo3 = oRecord.CompInfo3;
                    mainCheckingAccountsTable.compInfo4 = oRecord.CompInfo4;
                    if (oRecord.AccountType != null) mainCheckingAccountsTable.accountType = oRecord.AccountType.Value;
                    if (oRecord.GL_SignatureID != null) mainCheckingAccountsTable.glSignatureId = oRecord.GL_SignatureID.Value;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - readMainCheckingAccounts");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            // Holds the mapped row, the defaults from the start, or a partly filled object if a
            // .Value call threw.
            return mainCheckingAccountsTable;
        }
        /* ################# End Table Main_CheckingAccounts ################# */


        /* ################# Start Table Main_DeleteHistory ################# */
        public MainDeleteHistoryTable ReadMainDeleteHistory(long idMainDeleteHistory)
        {
            // Returned with default values when no entry has this id or the query fails.
            MainDeleteHistoryTable mainDeleteHistoryTable = new MainDeleteHistoryTable();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var oRecord = (from t in dbMyDB.Main_DeleteHistory
                               where t.Id == idMainDeleteHistory
                               select t).FirstOrDefault();

                if (oRecord != null)
                {
                    mainDeleteHistoryTable.id = oRecord.Id;
                    // ModuleID, OldAmount, OldID and UserID are read with .Value, so a null in any
                    // of them throws partway through and fields assigned before that point stay
                    // set. For example, a null OldAmount leaves id and moduleID filled and
                    // everything else at defaults.
                    mainDeleteHistoryTable.moduleID = oRecord.ModuleID.Value;
                    mainDeleteHistoryTable.oldAmount = oRecord.OldAmount.Value;
                    mainDeleteHistoryTable.oldDate = oRecord.OldDate;
                    mainDeleteHistoryTable.oldID = oRecord.OldID.Value;
                    mainDeleteHistoryTable.tableName = oRecord.TableName;
                    mainDeleteHistoryTable.userID = oRecord.UserID.Value;
                    mainDeleteHistoryTable.deleteDate = oRecord.DeleteDate;
                    mainDeleteHistoryTable.description = oRecord.Description;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - ReadMainDeleteHistory");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return mainDeleteHistoryTable;
        }
        /* ################# End Table Main_DeleteHistory ################# */
        /* ################# Start Table GL_Journal ################# */
        public List<JournalTable> readGLJournal()
        {
            JournalTable oItem;
            List<JournalTable> journalTable = new List<JournalTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Selecting only Id, JournalID and JournalName into an anonymous type limits the
                // columns fetched to those three, and rows come back ordered by JournalID.
                var oRecords = from t in dbMyDB.GL_Journal
                               orderby t.JournalID
                               select 
                               new { t.Id, t.JournalID, t.JournalName 
                               };

                // The query runs when this loop enumerates it, so the loop has to stay inside the
                // try before finally closes the connection.
                foreach (var oRecord in oRecords)
                {
                    oItem = new JournalTable();
                    oItem.id = oRecord.Id;
                    oItem.journalID = oRecord.JournalID;
                    oItem.journalName = oRecord.JournalName;
                    journalTable.Add(oItem);
                }
            }
            catch (Exception ex)
            {
                // On failure the caller still receives the journals mapped before the error, in
                // JournalID order.
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - readGLJournal");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return journalTable;
        }



        /// <summary>
        /// Matches on the row Id rather than JournalID, and an unmatched id returns an empty
        /// JournalTable, not null.
        /// </summary>
        public JournalTable readGLJournal(long id)
        {
            // Created up front so that the not-found and error paths both return this default
            // object.
            JournalTable journalTable = new JournalTable();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var oRecord = (from t in dbMyDB.GL_Journal
                               where t.Id == id
                               select t).FirstOrDefault();

                if (oRecord != null)
                {
                    journalTable.id = oRecord.Id;
                    journalTable.journalID = oRecord.JournalID;
                    journalTable.journalName = oRecord.JournalName;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WindowsApplication_GL.Slice - readGLJournal");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return journalTable;
        }
    }
}
