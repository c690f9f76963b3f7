/*
 * Reads chart-of-accounts rows, group headings and ledger detail lines from a LINQ to SQL context
 * into the business classes, and writes group headings back. Each method replaces the shared db
 * field with a fresh MyDatabaseContext before querying, so later calls through db use the most
 * recently opened context. Queries are projected to anonymous types and copied field by field.
 * Nullable columns are either skipped or cast, and a null in a cast column throws. Every failure
 * is shown in a message box rather than rethrown, so callers get whatever list was built up to
 * that point.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        //secnodary database -->
        public List<ChartOfAccounts> ReadGLChartOfAccounts(string connectionString)
        {
            // Reused for each row; each iteration assigns a new object, so the list holds distinct
            // instances.
            ChartOfAccounts chartOfAccounts = null;
            var glAccount = new List<ChartOfAccounts>();
            try
            {
                // Opens the context on the connection string passed in, not on the class's own
                // connectionString, so this read can target a different database from the other
                // methods.
                this.db = new MyDatabaseContext(connectionString);
                var query = from entries in db.GL_ChartOfAccounts
                            orderby entries.AccountNumber
                            select new
                            {
                                entries.Id,
                                entries.IdGroup,
                                entries.AccountActive,
                                entries.AccountName,
                                entries.AccountNumber,
                                entries.AccountCashFlow,
                                entries.AccountType,
                                entries.AccountConsolidateThru
                            };
                // The query runs here, sorted by AccountNumber on the server; an exception
                // part-way through leaves the rows already added in the returned list.
                foreach (var entries in query)
                {
                    chartOfAccounts = new ChartOfAccounts();
                    chartOfAccounts.id = entries.Id;
                    // IdGroup and AccountNumber are cast without a null check, so a null in either
                    // throws and ends the read at that row.
                    chartOfAccounts.idGroup = (long)entries.IdGroup;
                    // Null optional columns are skipped, leaving the new object's default value in
                    // place.
                    if (entries.AccountActive != null)
                        chartOfAccounts.accountActive = ((bool)entries.AccountActive);
                    chartOfAccounts.accountName = entries.AccountName;
                    chartOfAccounts.accountNumber = (float)entries.AccountNumber;
                    if (entries.AccountCashFlow != null)
                        chartOfAccounts.accountCashFlow = (short)entries.AccountCashFlow;
                    if (entries.AccountConsolidateThru != null)
                        chartOfAccounts.accountConsolidateThru = (float)entries.AccountConsolidateThru;
                    if (entries.AccountType != null)
                        chartOfAccounts.accountType = (short)entries.AccountType;
                    glAccount.Add(chartOfAccounts);
                }
            }
            catch (Exception e)
            {
                // The error is shown and swallowed; the method still returns the list, which may
                // be empty or partial.
                MessageBox.Show(e.Message, "Error in ReadChartOfAccounts()");
            }
            return glAccount;
        }



        public void WriteGLGroupChartOfAccounts(List<GroupChartOfAccounts> groupChartOfAccountsTable)
        {
            // Rows are collected first and inserted together, so an exception while building them
            // writes nothing.
            List<GL_GroupChartOfAccounts> gl_GroupChartOfAccounts = new List<GL_GroupChartOfAccounts>();
            GL_GroupChartOfAccounts chartOfAccounts = null;
            string decimalValue = string.Empty;
            try
            {
                this.db = new MyDatabaseContext(connectionString);
                foreach (var item in groupChartOfAccountsTable)
                {
                    chartOfAccounts = new GL_GroupChartOfAccounts();
                    // Converting through the string keeps the short decimal form of the value; for
                    // example, float 1010.1 becomes the double 1010.1 rather than
                    // 1010.0999755859375 from a direct cast.
                    decimalValue = item.headerAccount.ToString();
                    chartOfAccounts.HeaderAccount = Convert.ToDouble(decimalValue);
                    chartOfAccounts.HeaderName = item.headerName;
                    chartOfAccounts.SubGroup = item.subGroup;
                    chartOfAccounts.Id = item.id;
                    decimalValue = item.totalAccount.ToString();
                    chartOfAccounts.TotalAccount = Convert.ToDouble(decimalValue);
                    chartOfAccounts.TotalName = item.totalName;
                    // The widening cast adds binary noise, such as 1.1f becoming 1.10000002384, so
                    // rounding to two places stores 1.1.
                    chartOfAccounts.ConsolidateThru = System.Math.Round((Double)item.consolidateThru,2);
                    gl_GroupChartOfAccounts.Add(chartOfAccounts);
                }
                // Rows are only queued here; SubmitChanges on the next line sends the inserts.
                this.db.GL_GroupChartOfAccounts.InsertAllOnSubmit(gl_GroupChartOfAccounts);
                this.db.SubmitChanges();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error in WriteGLGroupChartOfAccounts(List<GLGroupChartOfAccounts> groupChartOfAccountsTable)");
            }
            return;
        }

        public List<GroupChartOfAccounts> ReadGLGroupChartOfAccounts()
        {
            GroupChartOfAccounts groupChartOfAccounts;
            var groupChartOfAccountsTable = new List<GroupChartOfAccounts>();
            try
            {
                // Uses the class's own connectionString member, unlike ReadGLChartOfAccounts,
                // which takes one as a parameter.
                this.db = new MyDatabaseContext(connectionString);
                var query = from entries in db.GL_GroupChartOfAccounts
                            orderby entries.Id
                            select new
                            {
                                entries.Id,
                                entries.TotalName,
                                entries.HeaderName,
                                entries.HeaderAccount,
                                entries.TotalAccount,
                                entries.SubGroup,
                                entries.ConsolidateThru
                            };
                foreach (var entries in query)
                {
                    groupChartOfAccounts = new GroupChartOfAccounts();
                    groupChartOfAccounts.id = entries.Id;
                    groupChartOfAccounts.headerName = entries.HeaderName;
                    groupChartOfAccounts.totalName = entries.TotalName;
                    // HeaderAccount and TotalAccount are cast without a null check, so a null in
                    // either throws and ends the read at that row.
                    groupChartOfAccounts.headerAccount = (float)entries.HeaderAccount;
                    groupChartOfAccounts.totalAccount = (float)entries.TotalAccount;
                    // Only a true SubGroup is copied; a false or null value leaves subGroup at the
                    // new object's default.
                    if (entries.SubGroup == true)
                        groupChartOfAccounts.subGroup = (Boolean)entries.SubGroup;
                    // A null ConsolidateThru leaves consolidateThru at its default instead of
                    // throwing.
                    if (entries.ConsolidateThru != null)
                        groupChartOfAccounts.consolidateThru = (float)entries.ConsolidateThru;
                    groupChartOfAccountsTable.Add(groupChartOfAccounts);
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error in ReadGLGroupChartOfAccounts()");
            }
            return groupChartOfAccountsTable;
        }
        /// <summary>
        /// A failed query returns false after the message box, so "empty" is only reported when
        /// the ledger was read.
        /// </summary>
        public bool GlEntriesEmpty()
        {
            try
            {
                this.db = new MyDatabaseContext(connectionString);
                var query = from entries in db.GL_Ledger
                            select entries;
                // Any() only asks whether a row exists and does not load the ledger, so one row is
                // enough to return false.
                if (query.Any())
                    return false;
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error in GLEntriesEmpty()");
                return false;
            }
            return true;
        }
        public List<APLedgerDetails> ReadAPLedgerDetailsByIdCOA(long idCOA)
        {
            APLedgerDetails apLedgerDetails = null;
            var apLedgerDetailsTable = new List<APLedgerDetails>();
            try
            {
                this.db = new MyDatabaseContext(connectionString);
                // The IdChartOfAccounts filter is applied in the database, so only the detail
                // lines for that account are fetched.
                var query = from entries in db.AP_LedgerDetails
                            where entries.IdChartOfAccounts == idCOA
                            select new
                            {
                                entries.Id,
                                entries.IdAPLedger,
                                entries.IdChartOfAccounts,
                                entries.IdDept,
                                entries.InvoiceNumber
                            };
                if (query != null)
                {
                    foreach (var entries in query)
                    {
                        apLedgerDetails = new APLedgerDetails();
                        apLedgerDetails.id = entries.Id;
                        // IdAPLedger and IdChartOfAccounts are cast directly, so a null in either
                        // throws and is reported by the catch below.
                        apLedgerDetails.idAPLedger = (long)entries.IdAPLedger;
                        apLedgerDetails.idChartOfAccounts = (long)entries.IdChartOfAccounts;
                        // A null department or invoice number is skipped and the field keeps its
                        // default.
                        if (entries.IdDept != null)
                            apLedgerDetails.idDept = (long)entries.IdDept;
                        if (entries.InvoiceNumber != null)
                            apLedgerDetails.invoiceNumber = entries.InvoiceNumber;
                        apLedgerDetailsTable.Add(apLedgerDetails);
                    }
                }
            }
            catch (Exception e)
            {
                // Rows read before the failure stay in the returned list.
                MessageBox.Show(e.Message, "Error in ReadAPLedgerDetailsByIdCOA()");
            }
            return apLedgerDetailsTable;
        }
        public List<LedgerDetails> ReadGLLedgerDetailsByIdAccount(long idAccount)
        {
            LedgerDetails ledgerDetails = null;
            var ledgerDetailsTable = new List<LedgerDetails>();
            try
            {
                this.db = new MyDatabaseContext(connectionString);
                // The IdAccount filter is applied in the database; with no matching lines the list
                // comes back empty.
                var query = from entries in db.GL_LedgerDetails
                            where entries.IdAccount == idAccount
                            select new
                            {
                                entries.Amount,
                                entries.Credit,
                                entries.Id,
                                entries.IdAccount,
                                entries.IdDepartment,
                                entries.PostID,
                                entries.Cleared,
                                entries.IdLedger
                            };
                if (query != null)
                {
                    foreach (var entries in query)
                    {
                        ledgerDetails = new LedgerDetails();
                        // Amount, Credit and IdLedger are cast without null checks, so a null in
                        // any of them throws and stops the read at that row.
                        ledgerDetails.amount = (decimal)entries.Amount;
                        ledgerDetails.credit = (Boolean)entries.Credit;
                        // A null Cleared is treated as not cleared rather than throwing.
                        ledgerDetails.cleared = (entries.Cleared != null && (Boolean)entries.Cleared);
                        ledgerDetails.id = entries.Id;
                        ledgerDetails.idAccount = (long)entries.IdAccount;
                        // A null department or PostID is skipped and the field keeps its default.
                        if (entries.IdDepartment != null)
                            ledgerDetails.idDepartment = (long)entries.IdDepartment;
                        if (entries.PostID != null)
                            ledgerDetails.postID = (long)entries.PostID;
                        ledgerDetails.idLedger = (long)entries.IdLedger;
                        ledgerDetailsTable.Add(ledgerDetails);
                    }
                }
            }
            catch (Exception e)
            {
                // The error is shown and swallowed, and the possibly partial list is still
                // returned.
                MessageBox.Show(e.Message, "Error in ReadGLLedgerDetailsByIdAccount()");
            }
            return ledgerDetailsTable;
        }
    }
}
