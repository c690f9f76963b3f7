/*
 * Reads the single reserved-accounts record from the GL_ReservedAccountsGL table and either
 * returns it as a ReservedAccountsGLTable or turns it into Chart of Accounts rows. Both methods
 * build a new MyDatabaseContext from strConnString and store it in the shared dbMyDB field of the
 * partial DBase class. Each opens the connection explicitly and closes it in finally. Neither
 * method throws to its caller: database errors are shown in a MessageBox, and a default value is
 * returned instead.
 */
using System;
using System.Data.Linq;
using System.Linq;
using System.Windows.Forms;
using System.Collections.Generic;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        #region Read    
        /// <summary>
        /// Returns only the first row of GL_ReservedAccountsGL. If the table is empty,
        /// FirstOrDefault yields null, so the caller gets null. If the query throws, row keeps the
        /// empty instance created below.
        /// </summary>
        public ReservedAccountsGLTable readReservedAccountsGL()
        {
            // Pre-filled so that an exception before the assignment returns an empty object rather
            // than null.
            ReservedAccountsGLTable row = new ReservedAccountsGLTable();
            try
            {
                // The shared dbMyDB field is replaced on every call, so any other DBase method
                // that reads it afterwards sees this context.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Every reserved account column is cast to float in the projection, while
                // DepartmentID and Id are copied without a cast. There is no ordering, so "first"
                // is whatever row the database returns first.
                row = dbMyDB.GL_ReservedAccountsGL.Select(x => new ReservedAccountsGLTable
                {
                    AdjustmentsToAR = (float)x.AdjustmentsToAR,
                    AP = (float)x.AP,
                    APDiscountsTaken = (float)x.APDiscountsTaken,
                    ARCashCredit = (float)x.ARCashCredit,
                    ARCreditCard = (float)x.ARCreditCard,
                    ARDefaultSalesAccount = (float)x.ARDefaultSalesAccount,
                    ARDepositOnSale = (float)x.ARDepositOnSale,
                    ARPrimary = (float)x.ARPrimary,
                    BeginningInventory = (float)x.BeginningInventory,
                    CashInBank = (float)x.CashInBank,
                    CustomerCredit = (float)x.CustomerCredit,
                    DepartmentID = x.DepartmentID,
                    DiscountsGivenOnSale = (float)x.DiscountsGivenOnSale,
                    EndingInventory = (float)x.EndingInventory,
                    FreightChargesCollected = (float)x.FreightChargesCollected,
                    id = x.Id,
                    InventoryPrimary = (float)x.InventoryPrimary,
                    MiscIncome = (float)x.MiscIncome,
                    SalesTaxPayable = (float)x.SalesTaxPayable
                }).FirstOrDefault();

            }
            catch (Exception Ex)
            {
                // The error is reported to the user and swallowed, so the method still reaches the
                // return below.
                MessageBox.Show(Ex.Message, "Rread ReservedAccountsGL");
            }
            finally
            {
                // Runs on success and failure alike, closing the connection opened above.
                dbMyDB.Connection.Close();
            }

            // May be a populated row, an empty instance (query failed), or null (no rows).
            return row;
        }

        #endregion
        /// <summary>
        /// Builds one ChartOfAccountsTable entry per reserved account, sorted by account number.
        /// The result is empty when the table has no rows or the read fails.
        /// </summary>
        public List<ChartOfAccountsTable> convertReservedAccountsGLtoCOA()
        {//it will read ReservedAccountsGL Data and add to COA list
            // Overwritten by the query below. After that it may be null.
            ReservedAccountsGLTable row = new ReservedAccountsGLTable();
            ChartOfAccountsTable newRow = null;
            List<ChartOfAccountsTable> list = new List<ChartOfAccountsTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Same projection and first-row rule as readReservedAccountsGL, repeated here
                // rather than calling that method.
                row = dbMyDB.GL_ReservedAccountsGL.Select(x => new ReservedAccountsGLTable
                {
                    AdjustmentsToAR = (float)x.AdjustmentsToAR,
                    AP = (float)x.AP,
                    APDiscountsTaken = (float)x.APDiscountsTaken,
                    ARCashCredit = (float)x.ARCashCredit,
                    ARCreditCard = (float)x.ARCreditCard,
                    ARDefaultSalesAccount = (float)x.ARDefaultSalesAccount,
                    ARDepositOnSale = (float)x.ARDepositOnSale,
                    ARPrimary = (float)x.ARPrimary,
                    BeginningInventory = (float)x.BeginningInventory,
                    CashInBank = (float)x.CashInBank,
                    CustomerCredit = (float)x.CustomerCredit,
                    DepartmentID = x.DepartmentID,
                    DiscountsGivenOnSale = (float)x.DiscountsGivenOnSale,
                    EndingInventory = (float)x.EndingInventory,
                    FreightChargesCollected = (float)x.FreightChargesCollected,
                    id = x.Id,
                    InventoryPrimary = (float)x.InventoryPrimary,
                    MiscIncome = (float)x.MiscIncome,
                    SalesTaxPayable = (float)x.SalesTaxPayable
                }).FirstOrDefault();

                // An empty table leaves row null, so no entries are added and an empty list is
                // returned.
                if (row != null)
                {
                    // A new object is needed for each entry. Reusing one instance would put the
                    // same reference in the list repeatedly, so every entry would hold the last
                    // values set.
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.AdjustmentsToAR;
                    newRow.accountName = "AdjustmentsToAR";
                    // The group ids are fixed literals per account. For example, AP, AP Discounts
                    // Taken, Customer Credit and Sales Tax Payable all use 4. Every entry is
                    // marked active.
                    newRow.idGroup = 7;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.AP;
                    newRow.accountName = "Accounts Payable AP";
                    newRow.idGroup = 4;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.APDiscountsTaken;
                    newRow.accountName = "AP Discounts Taken";
                    newRow.idGroup = 4;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    // ARCashCredit, ARDepositOnSale and CashInBank are read above but get no entry
                    // here. In total, 14 entries are produced.
                    newRow.accountNumber = row.ARCreditCard;
                    newRow.accountName = "AR Credit Card";
                    newRow.idGroup = 1;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.ARDefaultSalesAccount;
                    newRow.accountName = "AR Default Sales Account";
                    newRow.idGroup = 7;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.ARPrimary;
                    newRow.accountName = "AR Primary";
                    newRow.idGroup = 1;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    // Beginning Inventory and Ending Inventory share group 8.
                    newRow.accountNumber = row.BeginningInventory;
                    newRow.accountName = "Beginning Inventory";
                    newRow.idGroup = 8;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.CustomerCredit;
                    newRow.accountName = "Customer Credit";
                    newRow.idGroup = 4;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.DiscountsGivenOnSale;
                    newRow.accountName = "Discounts Given On Sale";
                    newRow.idGroup = 7;
                    newRow.accountActive = true;
                    list.Add(newRow);

                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.EndingInventory;
                    newRow.accountName = "Ending Inventory";
                    newRow.idGroup = 8;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.FreightChargesCollected;
                    newRow.accountName = "Freight Charges Collected";
                    newRow.idGroup = 7;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.InventoryPrimary;
                    newRow.accountName = "Inventory Primary";
                    newRow.idGroup = 1;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.MiscIncome;
                    // The display name does not always match the property name, as with "Misc.
                    // Income" for MiscIncome and "Accounts Payable AP" for AP.
                    newRow.accountName = "Misc. Income";
                    newRow.idGroup = 10;
                    newRow.accountActive = true;
                    list.Add(newRow);
                    //-----------------------------
                    newRow = new ChartOfAccountsTable();
                    newRow.accountNumber = row.SalesTaxPayable;
                    newRow.accountName = "Sales Tax Payable";
                    newRow.idGroup = 4;
                    newRow.accountActive = true;
                    list.Add(newRow);

                    // Sorts ascending by the float account number. For example, if ARPrimary is
                    // 1200 and AP is 2000, AR Primary comes first. Enumerable.OrderBy is stable,
                    // so equal numbers keep the insertion order above.
                    list = list.OrderBy(x => x.accountNumber).ToList();

                }
            }
            catch (Exception Ex)
            {
                // Shown and swallowed. The caller receives whatever list exists at this point,
                // normally empty because the read comes before any Add.
                MessageBox.Show(Ex.Message, "Convert ReservedAccountsGL to COA");
            }
            finally
            {
                // Closes the connection in every path, matching the explicit Open above.
                dbMyDB.Connection.Close();
            }

            // The list is never null, since it is created before the try block.
            return list;
        }

    }
}
