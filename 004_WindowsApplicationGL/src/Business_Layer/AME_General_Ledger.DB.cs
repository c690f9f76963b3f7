/*
 * Reads the reserved account numbers for the general ledger and for payroll, each from the first
 * row of its table in the database context. Each method stores a new MyDatabaseContext in the
 * shared dbMyDB field, opens its connection, projects the row into a table object and casts each
 * account column to float. Any exception is shown in a message box and swallowed, and the
 * connection is closed in finally. The GL read returns the table object, while the payroll read
 * flattens its accounts into a positional list of floats.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        //##########GL METHODS
        public ReservedAccountsGLTable readReservedAccountsGL(string connectionString)
        {
            // This empty object is returned only if the query throws; if the table has no rows,
            // FirstOrDefault replaces it with null. Callers therefore get null for an empty table
            // and an all-default object after an error.
            var reservedAccounts = new ReservedAccountsGLTable();
            try
            {
                // dbMyDB is a field shared across the partial DBase class, so this call replaces
                // any context an earlier method left there.
                dbMyDB = new MyDatabaseContext(connectionString);
                dbMyDB.Connection.Open();
                // Only the first row is used; account columns are cast to float while DepartmentID
                // and Id are copied as they are.
                reservedAccounts = dbMyDB.GL_ReservedAccountsGL.Select(item => new ReservedAccountsGLTable
                {

                    AdjustmentsToAR = (float)item.AdjustmentsToAR,
                    AP = (float)item.AP,
                    APDiscountsTaken = (float)item.APDiscountsTaken,
                    ARCashCredit = (float)item.ARCashCredit,
                    ARCreditCard = (float)item.ARCreditCard,
                    ARDefaultSalesAccount = (float)item.ARDefaultSalesAccount,
                    ARDepositOnSale = (float)item.ARDepositOnSale,
                    ARPrimary = (float)item.ARPrimary,
                    BeginningInventory = (float)item.BeginningInventory,
                    CashInBank = (float)item.CashInBank,
                    CustomerCredit = (float)item.CustomerCredit,
                    DepartmentID = item.DepartmentID,
                    DiscountsGivenOnSale = (float)item.DiscountsGivenOnSale,
                    EndingInventory = (float)item.EndingInventory,
                    FreightChargesCollected = (float)item.FreightChargesCollected,
                    id = item.Id,
                    InventoryPrimary = (float)item.InventoryPrimary,
                    MiscIncome = (float)item.MiscIncome,
                    SalesTaxPayable = (float)item.SalesTaxPayable
                }).FirstOrDefault();
            }
            catch (Exception ie)
            {
                // The error is shown and swallowed, so execution falls through to the return with
                // whatever value was set before the failure.
                MessageBox.Show(ie.Message, "Error Reading Reserved Accounts GL");
            }
            finally
            {
                // Closes the context stored by this call, whether the read succeeded or failed.
                dbMyDB.Connection.Close();
            }
            return reservedAccounts;
        }
        //##########PR METHODS
        public List<float> convertReservedAccountsPRtoList()
        {
            var payrollReservedAccountsTable = new ReservedAccountsPRTable();
            // Stays null unless a row is found, so callers get null both for an empty table and
            // for a failed read.
            List<float> reservedAccountsPRList = null;
            try
            {
                // The connection string comes from the class's strConnString field rather than a
                // parameter.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                // The _401KExpense column is mapped to Expense401k; the other account columns keep
                // their names.
                payrollReservedAccountsTable = dbMyDB.GL_ReservedAccountsPR.Select(item => new ReservedAccountsPRTable
                {
                    CashInBank = (float)item.CashInBank,
                    Expense401k = (float)item._401KExpense,
                    FedWHPayable = (float)item.FedWHPayable,
                    FICAExpense = (float)item.FICAExpense,
                    FICAPayable = (float)item.FICAPayable,
                    FUTAExpense = (float)item.FUTAExpense,
                    FUTAPayable = (float)item.FUTAPayable,
                    LocalExpense = (float)item.LocalExpense,
                    LocalPayable = (float)item.LocalPayable,
                    PayrollExpense = (float)item.PayrollExpense,
                    StateOtherExpense = (float)item.StateOtherExpense,
                    StateOtherPayable = (float)item.StateOtherPayable,
                    StateWHPayable = (float)item.StateWHPayable,
                    SUIExpense = (float)item.SUIExpense,
                    SUIPayable = (float)item.SUIPayable,
                    WorkersCompExpense = (float)item.WorkersCompExpense,
                    WorkersCompPayable = (float)item.WorkersCompPayable,
                    departmentId = item.DepartmentID,
                    id = item.Id
                }).FirstOrDefault();
                if (payrollReservedAccountsTable != null)
                {
                    // The list holds 17 values in a fixed order, from CashInBank at index 0 to
                    // WorkersCompPayable at index 16. departmentId and id are left out, so callers
                    // can tell which account a value belongs to only by its index.
                    reservedAccountsPRList = new List<float>();
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.CashInBank);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.Expense401k);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.FedWHPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.FICAExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.FICAPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.FUTAExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.FUTAPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.LocalExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.LocalPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.PayrollExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.StateOtherExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.StateOtherPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.StateWHPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.SUIExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.SUIPayable);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.WorkersCompExpense);
                    reservedAccountsPRList.Add(payrollReservedAccountsTable.WorkersCompPayable);
                }
            }
            catch (Exception ie)
            {
                // Any failure, including one in the projection, is reported here and swallowed,
                // and the list stays null.
                MessageBox.Show(ie.Message, "Error Reading Payroll Reserved Accounts");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            // Null means no row was found or an exception was shown; otherwise the list always has
            // 17 entries.
            return reservedAccountsPRList;
        }
    }
}
