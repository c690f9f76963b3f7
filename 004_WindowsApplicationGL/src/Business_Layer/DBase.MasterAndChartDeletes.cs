/*
 * Deletes rows from the general-ledger and related tables through a LINQ to SQL style data
 * context. Each method builds a fresh MyDatabaseContext from strConnString, stores it in the
 * shared dbMyDB field, opens its connection, finds the target rows, queues them with
 * DeleteOnSubmit and writes them with SubmitChanges. Any exception is shown in a message box and
 * not rethrown, so callers get no return value or error signal. The finally block closes the
 * connection whether or not the delete worked. Because every method reassigns dbMyDB, a context
 * from an earlier call is replaced rather than reused.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using ErikEJ.SqlCe;
namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Clears every row from GL_ChartOfAccounts and then every row from
        /// GL_GroupChartOfAccounts. The two tables are written by separate SubmitChanges calls, so
        /// an error while clearing the group table leaves the chart of accounts already emptied.
        /// </summary>
        public void emptyGLRangeOfAccounts() 
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var results = from p in dbMyDB.GL_ChartOfAccounts
                              select p;

                if (results != null) dbMyDB.GL_ChartOfAccounts.DeleteAllOnSubmit(results);
                // This first submit sends the chart-of-accounts deletes before the group table is
                // queried. The two tables are therefore cleared one after the other, not in a
                // single submit.
                dbMyDB.SubmitChanges();

                var results1 = from p in dbMyDB.GL_GroupChartOfAccounts
                              select p;

                // The group-table query is enumerated here on the same open connection. An empty
                // table queues nothing, and the following submit then has no deletes to send.
                dbMyDB.GL_GroupChartOfAccounts.DeleteAllOnSubmit(results1);
                dbMyDB.SubmitChanges();
            }
            catch (Exception ex)
            {
                // The error is reported to the user and swallowed. A caller that continues after
                // this call cannot tell whether either table was emptied.
                System.Windows.Forms.MessageBox.Show(ex.Message, "Error emptying GLRangeOfAccounts");
            }
            finally
            {
                // This close runs on both the success and error paths, so the connection opened
                // above is not left open after the method returns.
                dbMyDB.Connection.Close();
            }

            
        }

        /// <summary>
        /// Removes the single GL_Master row whose Id equals id. If no row matches, nothing is
        /// submitted and no message is shown.
        /// </summary>
        public void deleteGLMasterEntry(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    // FirstOrDefault yields null when no row has this Id. Only the first match is
                    // taken, so at most one row is deleted.
                    GL_Master dbGL_Master = dbMyDB.GL_Master.Where(x => x.Id == id).FirstOrDefault();
                    if (dbGL_Master != null)
                    {
                        dbMyDB.GL_Master.DeleteOnSubmit(dbGL_Master);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

		/// <summary>
		/// Deletes the GL_Budget row for each entry's id, in list order. An empty list opens and
		/// closes the connection without deleting anything. Entries whose id has no row are skipped
		/// without notice.
		/// </summary>
		public void deleteBudget(List<BudgetTable> budgetEntries)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();

                    foreach (BudgetTable tempBudgetItems in budgetEntries)
                    {
                        // One lookup query runs per list entry, matching the row's Id against the
                        // entry's lowercase id property.
                        GL_Budget dbGL_Budget = dbMyDB.GL_Budget.Where(x => x.Id == tempBudgetItems.id).FirstOrDefault();

                        if (dbGL_Budget != null)
                        {
                            dbMyDB.GL_Budget.DeleteOnSubmit(dbGL_Budget);
                            // Each row is submitted on its own inside the loop. If one delete
                            // throws, the rows already submitted stay deleted and the remaining
                            // entries are never processed, because the catch sits outside the
                            // loop.
                            dbMyDB.SubmitChanges();
                        }
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting Budget row");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

		/// <summary>
		/// Deletes GL_Master rows for every id in masters, using the same per-entry lookup and
		/// per-row submit as deleteBudget. A failure partway through keeps the earlier deletes and
		/// skips the rest of the list.
		/// </summary>
		public void deleteGLMaster(List<GLMasterTable> masters)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();

                    foreach (GLMasterTable tempMaster in masters)
                    {
                        GL_Master dbGL_Master = dbMyDB.GL_Master.Where(x => x.Id == tempMaster.id).FirstOrDefault();

                        if (dbGL_Master != null)
                        {
                            dbMyDB.GL_Master.DeleteOnSubmit(dbGL_Master);
                            // Submitting per row means each found master is written before the
                            // next one is looked up.
                            dbMyDB.SubmitChanges();
                        }
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Master row");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

        /// <summary>
        /// Removes the GL_Assets row whose Id equals id. When no such row exists the method does
        /// nothing, and only errors raised by the context produce a message.
        /// </summary>
        public void deleteGLAssets(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_Assets dbGL_Assets = dbMyDB.GL_Assets.Where(x => x.Id == id).FirstOrDefault();
                    if (dbGL_Assets != null)
                    {
                        dbMyDB.GL_Assets.DeleteOnSubmit(dbGL_Assets);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Assets detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

        /// <summary>
        /// Removes the Main_AddressInfo row with the given Id, following the same find, queue and
        /// submit steps as the other single-row deletes.
        /// </summary>
        public void deleteMainAddressInfo(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    Main_AddressInfo dbMain_AddressInfo = dbMyDB.Main_AddressInfo.Where(x => x.Id == id).FirstOrDefault();
                    if (dbMain_AddressInfo != null)
                    {
                        dbMyDB.Main_AddressInfo.DeleteOnSubmit(dbMain_AddressInfo);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting Address Info detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

		/// <summary>
		/// Removes the Main_CheckRegister row with the given Id. A missing Id is a silent no-op.
		/// </summary>
		public void deleteMainCheckRegister(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    Main_CheckRegister dbMain_CheckRegister = dbMyDB.Main_CheckRegister.Where(x => x.Id == id).FirstOrDefault();
                    if (dbMain_CheckRegister != null)
                    {
                        dbMyDB.Main_CheckRegister.DeleteOnSubmit(dbMain_CheckRegister);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting CheckRegister detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

        /// <summary>
        /// Removes the GL_Setup row with the given Id, following the same lookup-then-delete steps.
        /// </summary>
        public void deleteGLSetup(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_Setup dbGL_Setup = dbMyDB.GL_Setup.Where(x => x.Id == id).FirstOrDefault();
                    if (dbGL_Setup != null)
                    {
                        dbMyDB.GL_Setup.DeleteOnSubmit(dbGL_Setup);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Setup detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

		/// <summary>
		/// Removes the Main_CheckingAccounts row with the given Id. If it is absent, nothing is
		/// written.
		/// </summary>
		public void deleteMainCheckingAccounts(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    Main_CheckingAccounts dbMain_CheckingAccounts = dbMyDB.Main_CheckingAccounts.Where(x => x.Id == id).FirstOrDefault();
                    if (dbMain_CheckingAccounts != null)
                    {
                        dbMyDB.Main_CheckingAccounts.DeleteOnSubmit(dbMain_CheckingAccounts);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting Master GL details");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

        /// <summary>
        /// Removes the GL_GroupChartOfAccounts row found by its Id primary key.
        /// deleteGLGroupChartOfAccountsEntry below removes a row of the same table by HeaderAccount
        /// instead.
        /// </summary>
        public void deleteGLGroupChartOfAccounts(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_GroupChartOfAccounts dbGL_GroupChartOfAccounts = dbMyDB.GL_GroupChartOfAccounts.Where(x => x.Id == id).FirstOrDefault();
                    if (dbGL_GroupChartOfAccounts != null)
                    {
                        dbMyDB.GL_GroupChartOfAccounts.DeleteOnSubmit(dbGL_GroupChartOfAccounts);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Group Chart account details");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }


        /// <summary>
        /// Removes the first GL_GroupChartOfAccounts row whose HeaderAccount equals accountNum. The
        /// comparison is exact equality on a float. For example, passing 1000 deletes one row whose
        /// HeaderAccount is 1000 and leaves any other rows with that value in place.
        /// </summary>
        public void deleteGLGroupChartOfAccountsEntry(float accountNum)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_GroupChartOfAccounts dbGL_GroupChartOfAccounts = dbMyDB.GL_GroupChartOfAccounts.Where(x => x.HeaderAccount == accountNum).FirstOrDefault();
                    if (dbGL_GroupChartOfAccounts != null)
                    {
                        dbMyDB.GL_GroupChartOfAccounts.DeleteOnSubmit(dbGL_GroupChartOfAccounts);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Group Chart account details");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

        /// <summary>
        /// Removes the GL_ChartOfAccounts row with the given Id. The local is named dbGL_Payroll
        /// but holds a chart-of-accounts row.
        /// </summary>
        public void deleteGLChartOfAccounts(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_ChartOfAccounts dbGL_Payroll = dbMyDB.GL_ChartOfAccounts.Where(x => x.Id == id).FirstOrDefault();
                    if (dbGL_Payroll != null)
                    {
                        dbMyDB.GL_ChartOfAccounts.DeleteOnSubmit(dbGL_Payroll);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Chart account details");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        }

        /// <summary>
        /// Removes the first GL_ChartOfAccounts row whose AccountNumber equals accountNum, using
        /// exact float equality. As with the group-table version, further rows sharing that number
        /// remain.
        /// </summary>
        public void deleteGLChartOfAccountsEntry(float accountNum)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_ChartOfAccounts dbGL_Payroll = dbMyDB.GL_ChartOfAccounts.Where(x => x.AccountNumber == accountNum).FirstOrDefault();
                    if (dbGL_Payroll != null)
                    {
                        dbMyDB.GL_ChartOfAccounts.DeleteOnSubmit(dbGL_Payroll);
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Chart account detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }

        }

        /// <summary>
        /// Deletes a GL_RecurringEntries header together with all of its GL_RecurringEntriesDetails
        /// rows. If no header has this Id, neither the header nor any details are touched.
        /// </summary>
        public void deleteGLRecurringEntries(Int64 id)
        {
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strConnString);
                    dbMyDB.Connection.Open();
                    GL_RecurringEntries dbGL_RecurringEntries = dbMyDB.GL_RecurringEntries.Where(x => x.Id == id).FirstOrDefault();
                    if (dbGL_RecurringEntries != null)
                    {
                        // The details are reached through the header's association property. Each
                        // one is queued for deletion before the header is queued.
                        foreach (GL_RecurringEntriesDetails rowToRemove in dbGL_RecurringEntries.GL_RecurringEntriesDetails)
                        {
                            dbMyDB.GL_RecurringEntriesDetails.DeleteOnSubmit(rowToRemove);
                        }
                        dbMyDB.GL_RecurringEntries.DeleteOnSubmit(dbGL_RecurringEntries);
                        // Header and detail deletes are sent together in this one SubmitChanges
                        // call, unlike the per-row submits in the list-based methods.
                        dbMyDB.SubmitChanges();
                    }
                }
                catch (Exception ex)
                {
                    // Any error from loading the details or submitting the deletes ends up here
                    // and is only displayed to the user.
                    System.Windows.Forms.MessageBox.Show(ex.Message, "Error deleting GL Recurring Entries detail");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }
        } 
    }
}
