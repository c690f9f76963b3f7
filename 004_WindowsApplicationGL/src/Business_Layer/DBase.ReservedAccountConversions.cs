/*
 * Reads the first row of two reserved-account tables (payroll and GL) through a new database
 * context and reshapes it for callers. The payroll reader turns each of its seventeen account
 * numbers into a chart-of-accounts entry with a fixed name and group and sorts them by account
 * number. The GL reader flattens seventeen account fields into a float list whose positions
 * callers must know. Both methods store the context in the shared dbMyDB field, close its
 * connection in finally, and show errors in a message box instead of throwing, so a failure
 * returns an empty list (payroll) or null (GL).
 */
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using System.Linq;
using System.Linq.Expressions;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        //convertReservedAccounts
        public List<ChartOfAccountsTable> convertReservedAccountsPRtoCOA()
        {
            // This placeholder is always replaced by the query result, which is null when
            // GL_ReservedAccountsPR has no rows.
            ReservedAccountsPRTable reservedAcctPR = new ReservedAccountsPRTable();
            // A new instance is made for each entry before it is added, so every list item is a
            // separate object even though this variable is reused.
            ChartOfAccountsTable chartAcct = null;
            // Returned as it stands when the table is empty or the read fails, so callers get an
            // empty list, never null.
            List<ChartOfAccountsTable> reservedAcctCOAList = new List<ChartOfAccountsTable>();

            try
            {
                // Each call replaces the shared dbMyDB field with a fresh context, so the finally
                // block closes this call's connection.
                dbMyDB = new MyDatabaseContext(this.strConnString);
                dbMyDB.Connection.Open();
                var tableGLAccounts = dbMyDB.GL_ReservedAccountsPR;
                // Only the first row is used; with no ordering in the query, which row comes first
                // is up to the database if more than one exists. Account numbers become float,
                // which holds whole numbers exactly only up to 16,777,216. DepartmentID and Id are
                // copied but not used further in this method.
                reservedAcctPR = tableGLAccounts.Select(c => new ReservedAccountsPRTable
                {
                    CashInBank = (float)c.CashInBank,
                    Expense401k = (float)c._401KExpense,
                    FedWHPayable = (float)c.FedWHPayable,
                    FICAExpense = (float)c.FICAExpense,
                    FICAPayable = (float)c.FICAPayable,
                    FUTAExpense = (float)c.FUTAExpense,
                    FUTAPayable = (float)c.FUTAPayable,
                    LocalExpense = (float)c.LocalExpense,
                    LocalPayable = (float)c.LocalPayable,
                    PayrollExpense = (float)c.PayrollExpense,
                    StateOtherExpense = (float)c.StateOtherExpense,
                    StateOtherPayable = (float)c.StateOtherPayable,
                    StateWHPayable = (float)c.StateWHPayable,
                    SUIExpense = (float)c.SUIExpense,
                    SUIPayable = (float)c.SUIPayable,
                    WorkersCompExpense = (float)c.WorkersCompExpense,
                    WorkersCompPayable = (float)c.WorkersCompPayable,
                    departmentId = c.DepartmentID,
                    id = c.Id
                }).FirstOrDefault();

                // When the table is empty, no entries are built and the empty list is returned.
                if (reservedAcctPR != null)
                {
                    // Entries follow a fixed pattern: cash in bank gets group 1, every expense
                    // account group 9 and every payable account group 4, all marked active.
                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.CashInBank;
                    chartAcct.accountName = "Cash in bank";
                    chartAcct.idGroup = (long)1;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    // Group 9 is used for every account whose source field ends in Expense.
                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.Expense401k;
                    chartAcct.accountName = "401K Employer Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    // Group 4 is used for every account whose source field ends in Payable.
                    chartAcct.accountNumber = reservedAcctPR.FedWHPayable;
                    chartAcct.accountName = "Federal W/H tax payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.FICAExpense;
                    chartAcct.accountName = "FICA Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.FICAPayable;
                    chartAcct.accountName = "FICA Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.FUTAExpense;
                    chartAcct.accountName = "FUTA Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.FUTAPayable;
                    chartAcct.accountName = "FUTA Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.LocalExpense;
                    chartAcct.accountName = "Local Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.LocalPayable;
                    chartAcct.accountName = "Local W/H tax Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.PayrollExpense;
                    chartAcct.accountName = "Payroll Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.StateOtherExpense;
                    chartAcct.accountName = "State Other Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.StateOtherPayable;
                    chartAcct.accountName = "State Other Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.StateWHPayable;
                    chartAcct.accountName = "State W/H tax Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.SUIExpense;
                    chartAcct.accountName = "SUI Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.SUIPayable;
                    chartAcct.accountName = "SUI Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.WorkersCompExpense;
                    chartAcct.accountName = "Workers Comp Expense";
                    chartAcct.idGroup = (long)9;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    chartAcct = new ChartOfAccountsTable();
                    chartAcct.accountNumber = reservedAcctPR.WorkersCompPayable;
                    chartAcct.accountName = "Workers Comp Payable";
                    chartAcct.idGroup = (long)4;
                    chartAcct.accountActive = true;
                    reservedAcctCOAList.Add(chartAcct);

                    // Sorts ascending by account number, replacing the order they were added in;
                    // for example, numbers 6100 (FICA Expense), 1010 (Cash in bank) and 2100 (FICA
                    // Payable) come out as 1010, 2100, 6100. OrderBy is stable, so entries with
                    // equal numbers keep their insertion order.
                    reservedAcctCOAList = reservedAcctCOAList.OrderBy(o => o.accountNumber).ToList();
                }
            }
            catch (Exception exc)
            {
                // The error is shown and swallowed; control falls through to the return with the
                // list as built so far, normally still empty.
                MessageBox.Show(exc.Message, "Error reading from GL_ReservedAccountsPR file");
            }
            finally
            {
                // Runs on success and failure alike, so the connection opened above is closed
                // before the list is returned.
                dbMyDB.Connection.Close();
            }
            return reservedAcctCOAList;
        }

        /// <summary>
        /// Reads the first GL reserved-accounts row and returns its seventeen account numbers as
        /// floats in a fixed order, or null when there is no row or the read fails.
        /// </summary>
        public List<float> convertReservedAccountsGLtoList()
        {
            ReservedAccountsGLTable reservedAcctGL = new ReservedAccountsGLTable();
            // Left null rather than empty, so callers must check for null both when the table has
            // no rows and after an error.
            List<float> dataSyncList = null;

            try
            {
                // Like the payroll reader, this replaces the shared dbMyDB field with a new
                // context for this call.
                dbMyDB = new MyDatabaseContext(this.strConnString);
                dbMyDB.Connection.Open();
                var tableGLAccounts = dbMyDB.GL_ReservedAccountsGL;
                // As with the payroll table, only the first row is taken, and every account number
                // is cast to float. DepartmentID and Id are read here but are not placed in the
                // list.
                reservedAcctGL = tableGLAccounts.Select(ac => new ReservedAccountsGLTable
                {
                    AdjustmentsToAR = (float)ac.AdjustmentsToAR,
                    AP = (float)ac.AP,
                    APDiscountsTaken = (float)ac.APDiscountsTaken,
                    ARCashCredit = (float)ac.ARCashCredit,
                    ARCreditCard = (float)ac.ARCreditCard,
                    ARDefaultSalesAccount = (float)ac.ARDefaultSalesAccount,
                    ARDepositOnSale = (float)ac.ARDepositOnSale,
                    ARPrimary = (float)ac.ARPrimary,
                    BeginningInventory = (float)ac.BeginningInventory,
                    CashInBank = (float)ac.CashInBank,
                    CustomerCredit = (float)ac.CustomerCredit,
                    DepartmentID = ac.DepartmentID,
                    DiscountsGivenOnSale = (float)ac.DiscountsGivenOnSale,
                    EndingInventory = (float)ac.EndingInventory,
                    FreightChargesCollected = (float)ac.FreightChargesCollected,
                    id = ac.Id,
                    InventoryPrimary = (float)ac.InventoryPrimary,
                    MiscIncome = (float)ac.MiscIncome,
                    SalesTaxPayable = (float)ac.SalesTaxPayable
                }).FirstOrDefault();

                // The list is created only when a row exists, which is why it stays null
                // otherwise.
                if (reservedAcctGL != null)
                {
                    // Order is alphabetical by field name and callers depend on position: index 0
                    // is AdjustmentsToAR, index 1 AP, index 9 CashInBank and index 16
                    // SalesTaxPayable, for seventeen items in all.
                    dataSyncList = new List<float>();
                    // Adding or removing a field here shifts the index of every later account, so
                    // any code reading the list by position must change with it.
                    dataSyncList.Add((float)reservedAcctGL.AdjustmentsToAR);
                    dataSyncList.Add((float)  reservedAcctGL.AP);
                    dataSyncList.Add((float)reservedAcctGL.APDiscountsTaken);
                    dataSyncList.Add((float)reservedAcctGL.ARCashCredit);
                    dataSyncList.Add((float)reservedAcctGL.ARCreditCard);
                    dataSyncList.Add((float)reservedAcctGL.ARDefaultSalesAccount);
                    dataSyncList.Add((float)reservedAcctGL.ARDepositOnSale);
                    dataSyncList.Add((float)reservedAcctGL.ARPrimary);
                    dataSyncList.Add((float)reservedAcctGL.BeginningInventory);
                    dataSyncList.Add((float)reservedAcctGL.CashInBank);
                    dataSyncList.Add((float)reservedAcctGL.CustomerCredit);
                    dataSyncList.Add((float)reservedAcctGL.DiscountsGivenOnSale);
                    dataSyncList.Add((float)reservedAcctGL.EndingInventory);
                    dataSyncList.Add((float)reservedAcctGL.FreightChargesCollected);
                    dataSyncList.Add((float)reservedAcctGL.InventoryPrimary);
                    dataSyncList.Add((float)reservedAcctGL.MiscIncome);
                    // SalesTaxPayable is the last of the seventeen values.
                    dataSyncList.Add((float)reservedAcctGL.SalesTaxPayable);

                }
            }
            catch (Exception exc)
            {
                // The message box reports the failure and the method continues to return
                // dataSyncList, which is null unless the error came after the list was created.
                MessageBox.Show(exc.Message, "Error reading from GL_ReservedAccountsGL file");
            }
            finally
            {
                // Closes the connection whether the read succeeded or not, before the list or null
                // is returned.
                dbMyDB.Connection.Close();
            }
            // Returns the positional list, or null for an empty table or a failed read.
            return dataSyncList;
        }
    }
}
