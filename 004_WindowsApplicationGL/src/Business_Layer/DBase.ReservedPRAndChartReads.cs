/*
 * Reads general-ledger settings through MyDatabaseContext: the payroll reserved-accounts row,
 * using either a caller-supplied connection string or the instance's strConnString, and the chart
 * of accounts sorted by account number. Each method puts a new context in the shared dbMyDB field,
 * opens its connection, runs a LINQ query and closes the connection in finally. Exceptions are
 * shown in a message box and not rethrown, so callers get back a default object, null or a partial
 * list instead of an error.
 */
using C1.Win.C1Input;
using System.Collections.Generic;
using System;
using System.Windows.Forms; 
using System.Data.Linq;
using System.Linq;
using System.Linq.Expressions;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        //Reserved Accounts Payroll
        public ReservedAccountsPRTable readReservedAccountsPR(string connectionString)
        {
            // This default instance is what the caller gets back if an exception is thrown before
            // the query result is assigned.
            ReservedAccountsPRTable tbpr = new ReservedAccountsPRTable();
            
            try
            {
                // The new context replaces whatever context an earlier call left in the shared
                // dbMyDB field, and the finally block closes the connection of this one.
                dbMyDB = new MyDatabaseContext(connectionString);
                dbMyDB.Connection.Open();                
                // Takes the first row of GL_ReservedAccountsPR with no filter or ordering, and
                // each amount is converted to a float. If the table has no rows, FirstOrDefault
                // yields null, and that null replaces the default object, so callers must check
                // for null.
                tbpr = (from data in dbMyDB.GL_ReservedAccountsPR                                     
                        select new ReservedAccountsPRTable
                        {
                            CashInBank = (System.Single)data.CashInBank,
                            Expense401k = (System.Single)data._401KExpense,
                            FedWHPayable = (System.Single)data.FedWHPayable,
                            FICAExpense = (System.Single)data.FICAExpense,
                            FICAPayable = (System.Single)data.FICAPayable,
                            FUTAExpense = (System.Single)data.FUTAExpense,
                            FUTAPayable = (System.Single)data.FUTAPayable,
                            LocalExpense = (System.Single)data.LocalExpense,
                            LocalPayable = (System.Single)data.LocalPayable,
                            PayrollExpense = (System.Single)data.PayrollExpense,
                            StateOtherExpense = (System.Single)data.StateOtherExpense,
                            StateOtherPayable = (System.Single)data.StateOtherPayable,
                            StateWHPayable = (System.Single)data.StateWHPayable,
                            SUIExpense = (System.Single)data.SUIExpense,
                            SUIPayable = (System.Single)data.SUIPayable,
                            WorkersCompExpense = (System.Single)data.WorkersCompExpense,
                            WorkersCompPayable = (System.Single)data.WorkersCompPayable,
                            departmentId = data.DepartmentID,
                            id = data.Id
                        }).FirstOrDefault();
                
            }
            catch(Exception e)
            {
                // The error is only displayed; on failure the method still returns the default
                // object created above.
                MessageBox.Show(e.Message, "Error TENDERTYPE Repository");
            }
            finally
            {
                // Runs after both success and failure, so the connection opened above is closed
                // before the result is returned.
                dbMyDB.Connection.Close();
            }
            return tbpr;
        }

        //Reserved Accounts Payroll
        public ReservedAccountsPRTable readReservedAccountsPR()
        {
            // Same read as the overload above, but the connection string comes from the instance's
            // strConnString instead of a parameter.
            ReservedAccountsPRTable tbpr = new ReservedAccountsPRTable();
            
            try
            {
                dbMyDB = new MyDatabaseContext(this.strConnString);
                dbMyDB.Connection.Open();
                tbpr = (from data in dbMyDB.GL_ReservedAccountsPR
                        select new ReservedAccountsPRTable
                        {
                            CashInBank = (System.Single)data.CashInBank,
                            Expense401k = (System.Single)data._401KExpense,
                            FedWHPayable = (System.Single)data.FedWHPayable,
                            FICAExpense = (System.Single)data.FICAExpense,
                            FICAPayable = (System.Single)data.FICAPayable,
                            FUTAExpense = (System.Single)data.FUTAExpense,
                            FUTAPayable = (System.Single)data.FUTAPayable,
                            LocalExpense = (System.Single)data.LocalExpense,
                            LocalPayable = (System.Single)data.LocalPayable,
                            PayrollExpense = (System.Single)data.PayrollExpense,
                            StateOtherExpense = (System.Single)data.StateOtherExpense,
                            StateOtherPayable = (System.Single)data.StateOtherPayable,
                            StateWHPayable = (System.Single)data.StateWHPayable,
                            SUIExpense = (System.Single)data.SUIExpense,
                            SUIPayable = (System.Single)data.SUIPayable,
                            WorkersCompExpense = (System.Single)data.WorkersCompExpense,
                            WorkersCompPayable = (System.Single)data.WorkersCompPayable,
                            departmentId = data.DepartmentID,
                            id = data.Id
                        }).FirstOrDefault();
                
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error TENDERTYPE Repository");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return tbpr;
        }

        //Chart Of Accounts
        public List<ChartOfAccountsTable> readGLChartOfAccounts()
        {
            // One variable is reused for every row, but a new object is assigned to it on each
            // pass, so list entries never share an instance.
            ChartOfAccountsTable tbCoA;
            List<ChartOfAccountsTable> lsCoAT = new List<ChartOfAccountsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(this.strConnString);
                dbMyDB.Connection.Open();

                // The query is deferred: it runs against the database only when the foreach below
                // enumerates it, while the connection is still open. Rows arrive in ascending
                // AccountNumber order, and the returned list keeps that order.
                var coa = from data in dbMyDB.GL_ChartOfAccounts
                          orderby data.AccountNumber
                          select new
                          {
                              data.Id,
                              data.IdGroup,
                              data.AccountActive,
                              data.AccountName,
                              data.AccountNumber,
                              data.AccountCashFlow,
                              data.AccountType,
                              data.AccountConsolidateThru
                          };

                foreach (var dataitem in coa)
                {
                    tbCoA = new ChartOfAccountsTable();
                {
                        tbCoA.id = dataitem.Id;
                        // IdGroup and AccountNumber are read with .Value, so a null in either of
                        // them throws. The rest of the rows are then dropped, and the user sees the
                        // error message.
                        tbCoA.idGroup = dataitem.IdGroup.Value;
                        // Nullable columns are copied only when they hold a value; otherwise the
                        // field keeps the default that ChartOfAccountsTable gives it.
                        if (dataitem.AccountActive.HasValue)
                            tbCoA.accountActive = dataitem.AccountActive.Value;
                        tbCoA.accountName = dataitem.AccountName;
                        // The account number is converted to float, so the list stores it in
                        // single precision.
                        tbCoA.accountNumber = (float)dataitem.AccountNumber.Value;
                        if (dataitem.AccountCashFlow.HasValue)
                            tbCoA.accountCashFlow = dataitem.AccountCashFlow.Value;
                        if (dataitem.AccountConsolidateThru.HasValue)
                            tbCoA.accountConsolidateThru = (float)dataitem.AccountConsolidateThru.Value;
                        if (dataitem.AccountType.HasValue)
                            tbCoA.accountType = dataitem.AccountType.Value;
                    };
                    // Each row is added as soon as it is built. If a later row throws, the rows
                    // already added stay in the list.
                    lsCoAT.Add(tbCoA);
                }
                

            }
            catch (Exception e)
            {
                // The error is displayed and not rethrown, so the method still returns whatever
                // rows were collected before the failure.
                MessageBox.Show(e.Message, "Error Chart Of Accounts Repository");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            // The list is empty if the query failed before any row was read, or if the table has
            // no rows.
            return lsCoAT;
        }
    }
}
