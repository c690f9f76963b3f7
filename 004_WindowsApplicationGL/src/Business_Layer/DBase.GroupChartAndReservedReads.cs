/*
 * Reads general-ledger data through LINQ to SQL: one account's opening balance for a year, the
 * group chart of accounts rows copied into GLGroupChartOfAccountsTable objects, and the
 * reserved-account settings turned into labelled strings. Each method assigns a new
 * MyDatabaseContext to the shared dbMyDB field, opens its connection, queries, and closes that
 * connection in a finally block. Errors are caught inside each method and shown in a message box,
 * so callers get a default value, an empty list or a partly filled list instead of an exception.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        //-------- Start -- GL_Master ------//

        public decimal readGLMasterOpeningBalance(int year, long idCOA, long? idDept) 
        {
            // Returns the stored opening balance of account idCOA for the given year, or 0 both
            // when no row matches and after an error has been shown. For example, year 2020,
            // account 15 and department 3 matches only a row with those three values.
            try 
            {
                // The context goes into the shared field so the finally block can close the same
                // connection that was opened here.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                if (idDept == null)
                {
                    // Without a department this takes only the row stored with no department, so
                    // per-department rows for the same account and year are not matched.
                    GL_Master myGL_MasterYearEnd = dbMyDB.GL_Master.Where(p => p.BeginningYear == year && p.IdChartOfAccounts == idCOA && p.IdDepartment == null).FirstOrDefault();
                    if (myGL_MasterYearEnd != null)
                    {
                        return (decimal)myGL_MasterYearEnd.OpeningBalance;
                    }
                }
                else
                {
                    // With a department given, only the row for that exact department is read; a
                    // row stored with no department is not used as a fallback.
                    GL_Master myGL_MasterYearEnd = dbMyDB.GL_Master.Where(p => p.BeginningYear == year && p.IdChartOfAccounts == idCOA && p.IdDepartment == idDept).FirstOrDefault();
                    if (myGL_MasterYearEnd != null)
                    {
                        return (decimal)myGL_MasterYearEnd.OpeningBalance;
                    }
                }
                
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            // Reached when no row matched or when an exception was caught, so 0 stands for both
            // cases.
            return 0;
        }
        
        //-------- End -- GL_Master ------//

        //-------- Start -- GL_GroupChartOfAccounts ------//

        public List<GLGroupChartOfAccountsTable> readGLGroupChartOfAccounts()
        {
            // Returns every group chart of accounts row, ordered by Id, using the default
            // connection string held in strConnString.
            GLGroupChartOfAccountsTable myDBGLGroupChartOfAccountsTable;
            List<GLGroupChartOfAccountsTable> myList = new List<GLGroupChartOfAccountsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // The projection reads only the seven columns that are copied below; the query
                // runs when the foreach enumerates it.
                var results = from p in dbMyDB.GL_GroupChartOfAccounts orderby p.Id
                              select new
                              {
                                  p.Id,
                                  p.TotalName,
                                  p.HeaderName,
                                  p.HeaderAccount,
                                  p.TotalAccount,
                                  p.SubGroup,
                                  p.ConsolidateThru
                              };

                foreach (var myGLGroupChartOfAccounts in results)
                {
                    myDBGLGroupChartOfAccountsTable = new GLGroupChartOfAccountsTable();
                    myDBGLGroupChartOfAccountsTable.id = myGLGroupChartOfAccounts.Id;
                    myDBGLGroupChartOfAccountsTable.headerName = myGLGroupChartOfAccounts.HeaderName;
                    myDBGLGroupChartOfAccountsTable.totalName = myGLGroupChartOfAccounts.TotalName;
                    // HeaderAccount and TotalAccount are cast to float; the cast needs a value to
                    // be present.
                    myDBGLGroupChartOfAccountsTable.headerAccount = (float)myGLGroupChartOfAccounts.HeaderAccount;
                    myDBGLGroupChartOfAccountsTable.totalAccount = (float)myGLGroupChartOfAccounts.TotalAccount;
                    // subGroup is assigned only when the column is true; for false or null it
                    // keeps whatever value a new GLGroupChartOfAccountsTable starts with.
                    if (myGLGroupChartOfAccounts.SubGroup == true)
                        myDBGLGroupChartOfAccountsTable.subGroup = true; 
                    // consolidateThru is assigned only when the column has a value, so null leaves
                    // the field at its starting value.
                    if(myGLGroupChartOfAccounts.ConsolidateThru != null)
                        myDBGLGroupChartOfAccountsTable.consolidateThru = (float)myGLGroupChartOfAccounts.ConsolidateThru;
                    // If an exception is thrown partway through the loop, the rows already added
                    // stay in the list, and that partial list is returned after the message box.
                    myList.Add(myDBGLGroupChartOfAccountsTable);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return myList;
        }

        /// <summary>
        /// Does the same read as the parameterless overload, but against the database named by
        /// connectionString. dbMyDB is left pointing at this context afterwards, not at one built
        /// from strConnString.
        /// </summary>
        public List<GLGroupChartOfAccountsTable> readGLGroupChartOfAccounts(String connectionString)
        {
            GLGroupChartOfAccountsTable myDBGLGroupChartOfAccountsTable;
            List<GLGroupChartOfAccountsTable> myList = new List<GLGroupChartOfAccountsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(connectionString);
                dbMyDB.Connection.Open();

                var results = from p in dbMyDB.GL_GroupChartOfAccounts orderby p.Id
                              select new
                              {
                                  p.Id,
                                  p.TotalName,
                                  p.HeaderName,
                                  p.HeaderAccount,
                                  p.TotalAccount,
                                  p.SubGroup,
                                  p.ConsolidateThru
                              };

                foreach (var myGLGroupChartOfAccounts in results)
                {
                    myDBGLGroupChartOfAccountsTable = new GLGroupChartOfAccountsTable();
                    myDBGLGroupChartOfAccountsTable.id = myGLGroupChartOfAccounts.Id;
                    myDBGLGroupChartOfAccountsTable.headerName = myGLGroupChartOfAccounts.HeaderName;
                    myDBGLGroupChartOfAccountsTable.totalName = myGLGroupChartOfAccounts.TotalName;
                    myDBGLGroupChartOfAccountsTable.headerAccount = (float)myGLGroupChartOfAccounts.HeaderAccount;
                    myDBGLGroupChartOfAccountsTable.totalAccount = (float)myGLGroupChartOfAccounts.TotalAccount;
                    if (myGLGroupChartOfAccounts.SubGroup == true)
                        myDBGLGroupChartOfAccountsTable.subGroup = true;
                    if (myGLGroupChartOfAccounts.ConsolidateThru != null)
                        myDBGLGroupChartOfAccountsTable.consolidateThru = (float)myGLGroupChartOfAccounts.ConsolidateThru;
                    myList.Add(myDBGLGroupChartOfAccountsTable);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return myList;
        }
        
        /// <summary>
        /// Reads the single group row whose Id equals id. A new object is always returned: if no
        /// row matches or an error occurs, its fields keep their starting values, so callers cannot
        /// tell a missing row from a found one by the return value alone.
        /// </summary>
        public GLGroupChartOfAccountsTable readgGLGroupChartOfAccounts(long id)
        {
            GLGroupChartOfAccountsTable myGLGroupChartOfAccountsTable = new GLGroupChartOfAccountsTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_GroupChartOfAccounts myGLGroupChartOfAccounts = dbMyDB.GL_GroupChartOfAccounts.Where(p => p.Id == id).FirstOrDefault();
                if (myGLGroupChartOfAccounts != null)
                {
                    myGLGroupChartOfAccountsTable.id = myGLGroupChartOfAccounts.Id;
                    myGLGroupChartOfAccountsTable.headerAccount = (float)myGLGroupChartOfAccounts.HeaderAccount;
                    myGLGroupChartOfAccountsTable.headerName = myGLGroupChartOfAccounts.HeaderName;
                    // Unlike the list readers, a null SubGroup is written out explicitly as false
                    // here, and a true or false value is copied as it is.
                    if (myGLGroupChartOfAccounts.SubGroup == null)
                        myGLGroupChartOfAccountsTable.subGroup = false;
                    else
                        myGLGroupChartOfAccountsTable.subGroup = myGLGroupChartOfAccounts.SubGroup.Value;
                    myGLGroupChartOfAccountsTable.totalAccount = (float)myGLGroupChartOfAccounts.TotalAccount;
                    myGLGroupChartOfAccountsTable.totalName = myGLGroupChartOfAccounts.TotalName;
                    if (myGLGroupChartOfAccounts.ConsolidateThru != null)
                        myGLGroupChartOfAccountsTable.consolidateThru = (float)myGLGroupChartOfAccounts.ConsolidateThru;
                }                
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return myGLGroupChartOfAccountsTable;
        }

        //-------- End -- GL_GroupChartOfAccounts ------//

        //-------- Start -- GL_ReservedAccounts ------//

        public List<string> readReservedAccountsReceivable()
        {
            // Builds one "Name: value" string for each of the eight receivable-related columns of
            // every row in GL_ReservedAccountsGL. One row gives eight strings in a fixed order,
            // starting with "ARPrimary: "; two rows would give sixteen, with each row's eight kept
            // together. An empty table gives an empty list.
            List<string> myList = new List<string>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_ReservedAccountsGL> myGLReservedAccounts = from p in dbMyDB.GL_ReservedAccountsGL select p;
                if (myGLReservedAccounts != null)
                {
                    foreach (GL_ReservedAccountsGL X in myGLReservedAccounts)
                    {
                        // Each value is turned into text with ToString(), so the label prefix is
                        // the only part of the string that never changes.
                        myList.Add("ARPrimary: " + X.ARPrimary.ToString());
                        myList.Add("ARCreditCard: " + X.ARCreditCard.ToString());
                        myList.Add("CustomerCredit: " + X.CustomerCredit.ToString());
                        myList.Add("DiscountsGivenOnSale: " + X.DiscountsGivenOnSale.ToString());
                        myList.Add("AdjustmentsToAR: " + X.AdjustmentsToAR.ToString());
                        myList.Add("FreightChargesCollected: " + X.FreightChargesCollected.ToString());
                        myList.Add("ARDefaultSalesAccount: " + X.ARDefaultSalesAccount.ToString());
                        myList.Add("MiscIncome: " + X.MiscIncome.ToString());
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return myList;
        }

        public List<string> readReservedAccountPayables()
        {
            // Works like the receivables reader, but takes the three payables columns, so each row
            // adds three strings in the order AP, APDiscountsTaken, SalesTaxPayable.
            List<string> myList = new List<string>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_ReservedAccountsGL> myGLReservedAccounts = from p in dbMyDB.GL_ReservedAccountsGL select p;
                if (myGLReservedAccounts != null)
                {
                    foreach (GL_ReservedAccountsGL X in myGLReservedAccounts)
                    {
                        myList.Add("AP: " + X.AP.ToString());
                        myList.Add("APDiscountsTaken: " + X.APDiscountsTaken.ToString());
                        myList.Add("SalesTaxPayable: " + X.SalesTaxPayable.ToString());
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return myList;
        }

        public List<string> readReservedAccountInventory()
        {
            // Works like the other reserved-account readers, taking the three inventory columns;
            // each row adds InventoryPrimary, BeginningInventory and EndingInventory in that
            // order.
            List<string> myList = new List<string>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_ReservedAccountsGL> myGLReservedAccounts = from p in dbMyDB.GL_ReservedAccountsGL select p;
                if (myGLReservedAccounts != null)
                {
                    foreach (GL_ReservedAccountsGL X in myGLReservedAccounts)
                    {
                        myList.Add("InventoryPrimary: " + X.InventoryPrimary.ToString());
                        myList.Add("BeginningInventory: " + X.BeginningInventory.ToString());
                        myList.Add("EndingInventory: " + X.EndingInventory.ToString());
                    }
                }
            }
            catch (Exception ex)
            {
                // On an error the message is shown and any strings already added are still
                // returned.
                MessageBox.Show(ex.Message, "Error");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return myList;
        }
        //-------- End -- GL_ReservedAccounts ------//
    }
}
