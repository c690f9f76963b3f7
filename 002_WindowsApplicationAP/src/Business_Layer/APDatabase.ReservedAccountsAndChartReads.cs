/*
 * Loads general-ledger setup data for the AP business layer: the reserved-accounts row,
 * chart-of-accounts rows (one by id or all), and whether posted ledger entries exist from a given
 * date. Each method replaces the shared db field with a new context built from connectionString,
 * runs one LINQ query, and on any exception shows a message box and returns the value prepared
 * before the query ran.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using System.Windows.Forms;
using C1.Win.C1Command;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Reads only the first row of GL_ReservedAccountsGL and casts each account field to float.
        /// An empty table makes FirstOrDefault return null, so callers get null. The empty instance
        /// created below is returned only when the query throws.
        /// </summary>
        public GLReservedAccounts readGLReservedAccounts()
        {
            GLReservedAccounts glReservedAccounts = new GLReservedAccounts();

            try
            {
                // Overwrites the db field shared with the other methods of this partial class, so
                // each call works against a new context.
                db = new MyDatabaseContext(connectionString);
                // Usamos FirstOrDefault para obtener el primer resultado directamente o devolver null si no existe
                glReservedAccounts = db.GL_ReservedAccountsGL
                    .Select(gl => new GLReservedAccounts()
                    {
                        AdjustmentsToAR = (float)gl.AdjustmentsToAR,
                        AP = (float)gl.AP,
                        APDiscountsTaken = (float)gl.APDiscountsTaken,
                        ARCashCredit = (float)gl.ARCashCredit,
                        ARCreditCard = (float)gl.ARCreditCard,
                        ARDefaultSalesAccount = (float)gl.ARDefaultSalesAccount,
                        ARDepositOnSale = (float)gl.ARDepositOnSale,
                        ARPrimary = (float)gl.ARPrimary,
                        BeginningInventory = (float)gl.BeginningInventory,
                        CashInBank = (float)gl.CashInBank,
                        CustomerCredit = (float)gl.CustomerCredit,
                        DepartmentID = gl.DepartmentID,
                        DiscountsGivenOnSale = (float)gl.DiscountsGivenOnSale,
                        EndingInventory = (float)gl.EndingInventory,
                        FreightChargesCollected = (float)gl.FreightChargesCollected,
                        id = gl.Id,
                        InventoryPrimary = (float)gl.InventoryPrimary,
                        MiscIncome = (float)gl.MiscIncome,
                        SalesTaxPayable = (float)gl.SalesTaxPayable
                    }).FirstOrDefault();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error Reading Table");
            }
            return glReservedAccounts;
        }

        /// <summary>
        /// Looks up one chart-of-accounts row by Id. A missing Id returns null from FirstOrDefault,
        /// while a failed query returns the blank instance created below. Callers must therefore
        /// handle both cases.
        /// </summary>
        public ChartOfAccounts readChartOfAccounts(long id)
        {
            ChartOfAccounts chartOfAccounts = new ChartOfAccounts();

            try
            {
                db = new MyDatabaseContext(connectionString);
                // A null AccountType gives a reservedType of 0, and the other nullable columns
                // read as false or 0.
                chartOfAccounts = db.GL_ChartOfAccounts.Where(coa => coa.Id == id).Select(coa => new ChartOfAccounts()
                {
                    accountActive = (coa.AccountActive != null) ? (bool)coa.AccountActive : false,
                    accountCashFlow = (coa.AccountCashFlow != null) ? (short)coa.AccountCashFlow : (short)0,
                    accountConsolidateThru = (coa.AccountConsolidateThru != null) ? (float)coa.AccountConsolidateThru : 0f,
                    accountName = coa.AccountName,
                    accountNumber = (float)coa.AccountNumber,
                    id = coa.Id,
                    idGroup = (long)coa.IdGroup,
                    reservedType = (coa.AccountType != null) ? (short)coa.AccountType : (short)0

                }).FirstOrDefault();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error Reading Table");
            }
            return chartOfAccounts;
        }
        /// <summary>
        /// Returns every chart-of-accounts row sorted by AccountNumber ascending, using the same
        /// null defaults as the single-row overload. An empty table gives an empty list. A failed
        /// query also leaves the empty list created below, so the two cases look the same to
        /// callers.
        /// </summary>
        public List<ChartOfAccounts> readChartOfAccounts()
        {
            List<ChartOfAccounts> chartOfAccounts = new List<ChartOfAccounts>();

            try
            {
                db = new MyDatabaseContext(connectionString);
                chartOfAccounts = db.GL_ChartOfAccounts
                    .OrderBy(coa => coa.AccountNumber)
                    .Select(coa => new ChartOfAccounts()
                    {
                        accountActive = (coa.AccountActive != null) ? (bool)coa.AccountActive : false,
                        accountCashFlow = (coa.AccountCashFlow != null) ? (short)coa.AccountCashFlow : (short)0,
                        accountConsolidateThru = (coa.AccountConsolidateThru != null) ? (float)coa.AccountConsolidateThru : 0f,
                        accountName = coa.AccountName,
                        accountNumber = (float)coa.AccountNumber,
                        id = coa.Id,
                        idGroup = (long)coa.IdGroup,
                        reservedType = (coa.AccountType != null) ? (short)coa.AccountType : (short)0

                    }).ToList();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error Reading Table");
            }
            return chartOfAccounts;
        }


        /// <summary>
        /// Reports whether any GL_Ledger row has LedgerTypeEntries equal to 4 and an EntryDate on
        /// or after startDate. An entry dated exactly at startDate counts, because the comparison
        /// is &gt;=.
        /// </summary>
        public bool ReadGLLedgerPostedFromGL(DateTime startDate)
        {
            GL_Ledger gl_ledger = null;
            bool existsRows = false;

            try
            {
                db = new MyDatabaseContext(connectionString);

                // FirstOrDefault is used only as an existence test. The fetched row itself is not
                // used beyond the null check.
                gl_ledger = db.GL_Ledger
                               .Where(x => x.EntryDate >= startDate && x.LedgerTypeEntries == 4)
                               .FirstOrDefault();

                // If the query throws, this branch is skipped and existsRows keeps its initial
                // false. A database error therefore reads the same as "no posted entries".
                if (gl_ledger != null)
                    existsRows = true;
                else
                    existsRows = false;
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error Getting Table GL_Ledger");
            }
            return existsRows;
        }
    }
}
