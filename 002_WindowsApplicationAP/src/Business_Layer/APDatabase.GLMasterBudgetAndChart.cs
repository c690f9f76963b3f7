/*
 * Reads, writes and deletes general-ledger data (master balances, setup year end, ledger dates,
 * budgets, charts of accounts and their groups) for the APDatabase class. Every method first
 * replaces the shared db field with a new MyDatabaseContext built from connectionString, so each
 * call queries a fresh context and leaves that context in the field. Every method catches its own
 * exceptions and shows them in a MessageBox, so callers never see an exception and get only the
 * fallback value (null, empty string, true or 0) or no effect. Changes reach the database only
 * when SubmitChanges runs on that context.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// Starting point of Data Access Layer to read,write,update and delete data from database.
    /// </summary>
    partial class APDatabase
    {
        #region GL Master

        /// <summary>
        /// Read a selected GL Master enrty
        /// </summary>
        /// <param name="idCOA"></param>
        /// <param name="year"></param>
        /// <returns>returns GLMasterTable type object for a selected master entry</returns>
        public GLMasterTable ReadGLMaster(long idCOA, float year)
        {
            // Stays null when no row matches or the query throws, so callers must check for null
            // before using the result.
            GLMasterTable master = null;
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Matches on both the account id and the beginning year, where the year arrives as
                // a float and is compared with BeginningYear.
                var masters = from m in db.GL_Master
                              where m.IdChartOfAccounts == idCOA && m.BeginningYear == year
                              select new GLMasterTable
                              {
                                  beginningYear = (int) m.BeginningYear,
                                  id = m.Id,
                                  idChartOfAccounts = m.IdChartOfAccounts == null ? 0 : (long) m.IdChartOfAccounts,
                                  idDepartment = m.IdDepartment==null?0:(long)m.IdDepartment,
                                  openingBalance = (decimal) m.OpeningBalance
                              };

                // The query runs only here; FirstOrDefault keeps just the first matching row and
                // ignores any further rows for the same account and year.
                master = masters.FirstOrDefault();
                
            }
            catch (Exception exp)
            {
                // After the message the method falls through and returns null, like the no-match
                // case.
                MessageBox.Show(exp.Message, "Read GL Master List");
            }

            return master;
        }

        /// <summary>
        /// Deletes a selected master enrty from GL Master table.
        /// </summary>
        /// <param name="id">Id of the master entry that needs to be removed.</param>
        public void DeleteGLMasterEntry(long id)
        {
            
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Looks the row up by its Id; an Id with no row makes the method do nothing and
                // show no message.
                GL_Master sMaster = (from master in db.GL_Master
                                    where master.Id == id
                                    select master).FirstOrDefault();

                if (sMaster != null)
                {
                    db.GL_Master.DeleteOnSubmit(sMaster);
                    // The delete is only queued by DeleteOnSubmit; this call sends it to the
                    // database.
                    db.SubmitChanges();
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Delete Entry Record");
            }
        }

        /// <summary>
        /// Read year end from gl setup to find the body name title.
        /// </summary>
        /// <returns>returns a string object containing year end date.</returns>
        public string GetYearEnd()
        {
            string yearEnd = string.Empty;
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Reads BusinessYearEnd from the setup table without ordering, so only whichever
                // row comes first is used.
                var setup = (from s in db.GL_Setup
                            select s.BusinessYearEnd);
                // The value is turned into text with the ToString of the column's type, so its
                // format follows that type and the current culture.
                yearEnd = setup.FirstOrDefault().ToString();
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Setup Error");
                // Returns the same empty string the variable started with, so callers cannot tell
                // an error from an empty year end by the result.
                return string.Empty;
            }

            return yearEnd;
        }
        #endregion

        #region GL Setup

        /// <summary>
        /// Checks whether gl set up table is empty.
        /// </summary>
        /// <returns>returns true or false depending upon whether gl setup table is empty.</returns>
        public bool GlSetupEmpty()
        {

            try
            {
                db = new MyDatabaseContext(connectionString);
                var setup = from gls in db.GL_Setup
                            select gls;

                // Any asks only whether a row exists, without loading the rows.
                if (setup.Any())
                {
                    return false;
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Setup");
            }
            // Reached both when the table has no rows and when the query throws, so a connection
            // failure is reported as an empty setup table.
            return true;
        }

        #endregion

        #region GL Ledger

        /// <summary>
        /// Gets lowest Year from the gl ledger table.
        /// </summary>
        /// <returns>returns lowest year.</returns>
        public int GetLowestYear()
        {
            Ledger year = new Ledger();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Sorting by EntryDate ascending puts the earliest entry first, and only that one
                // date is projected into a Ledger.
                var record = from l in db.GL_Ledger
                             orderby l.EntryDate ascending
                             select new Ledger
                             {
                                 entryDate = l.EntryDate
                             };
                year = record.FirstOrDefault();
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Ledger");
            }

            // An empty ledger gives a null record from FirstOrDefault, so this check returns 0
            // instead of dereferencing it.
            if (year != null && year.entryDate.HasValue)
            {
                // Only the calendar year of the earliest entry date is returned.
                return year.entryDate.Value.Year;
            }
            else
            {
                return 0;
            }
        }

        #endregion

        #region Budget

        /// <summary>
        /// Creates budget entries based on COA, Department, beginningYear.
        /// </summary>
        /// <param name="budgetEntries">Budget entries to add.</param>
        public void WriteBudget(List<BudgetTable> budgetEntries)
        {

            // All new rows are gathered here first so they can be queued together and written by
            // the single SubmitChanges below.
            List<GL_Budget> budgetList = new List<GL_Budget>();
            GL_Budget budget = null;
            try
            {
                db = new MyDatabaseContext(connectionString);
                for (int i = 0; i < budgetEntries.Count; i++)
                {
                    budget = new GL_Budget();
                    budget.IdChartOfAccounts = budgetEntries[i].idCoa;
                    // A department id of 0 means "no department", so IdDepartment is left
                    // unassigned on the new row.
                    if(budgetEntries[i].idDept!=0)
                        budget.IdDepartment = budgetEntries[i].idDept;
                    budget.Month = budgetEntries[i].month;
                    budget.MonthlyAmount = budgetEntries[i].monthlyAmount;
                    budget.Year = budgetEntries[i].year;
                    budget.YearlyAmount = budgetEntries[i].yearlyAmount;

                    budgetList.Add(budget);
                }
                // InsertAllOnSubmit only queues the rows; nothing is written until SubmitChanges
                // runs.
                db.GL_Budget.InsertAllOnSubmit(budgetList);

                db.SubmitChanges();
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Budget");
            }
        }

        /// <summary>
        /// Update selected budget entries.
        /// </summary>
        /// <param name="budgetEntries">Budget entries list to update.</param>
        public void UpdateBudget(List<BudgetTable> budgetEntries)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Each entry is matched to a database row by its id; entries whose id has no row
                // are skipped without any message.
                foreach (BudgetTable budgetEntry in budgetEntries)
                {
                    var budgets = from b in db.GL_Budget
                                  where b.Id == budgetEntry.id
                                  select b;

                    foreach (var budget in budgets)
                    {
                        budget.IdChartOfAccounts = budgetEntry.idCoa;
                        // A department id of 0 leaves the row's existing department unchanged, so
                        // this update cannot clear a department.
                        if(budgetEntry.idDept!=0)
                            budget.IdDepartment = budgetEntry.idDept;
                        budget.Month = budgetEntry.month;
                        budget.MonthlyAmount = budgetEntry.monthlyAmount;
                        budget.Year = budgetEntry.year;
                        budget.YearlyAmount = budgetEntry.yearlyAmount;
                    }

                    // Changes are submitted once per entry, so entries handled before one that
                    // throws stay saved while the rest are not applied.
                    db.SubmitChanges();
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Budget");
            }
        }

        /// <summary>
        /// Delete selected Budget entries from the database.
        /// </summary>
        /// <param name="budgetEntries">Budget entries list to delete.</param>
        public void DeleteBudget(List<BudgetTable> budgetEntries)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                foreach (BudgetTable budgetEntry in budgetEntries)
                {
                    // Each entry is looked up by id; a missing row is skipped without any message.
                    GL_Budget budget = (from b in db.GL_Budget
                                      where b.Id == budgetEntry.id
                                      select b).FirstOrDefault();

                    if(budget!=null)
                    {
                        db.GL_Budget.DeleteOnSubmit(budget);

                        // Each deletion is submitted on its own, so rows removed before an entry
                        // that throws stay deleted.
                        db.SubmitChanges();
                    }
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Budget");
            }
        }

        #endregion

        #region Chart Of Account
        /// <summary>
        /// Saves a selected chart of account.
        /// </summary>
        /// <param name="coa">ChartOfAccounts type object.</param>
        public void WriteGLChartOfAccounts(ChartOfAccounts coa)
        {

            // The entity is built outside the try block, but its fields are filled only inside it.
            GL_ChartOfAccounts chartOfAccountsTable = new GL_ChartOfAccounts();
            try
            {
                db = new MyDatabaseContext(connectionString);
                chartOfAccountsTable.AccountActive = coa.accountActive;
                chartOfAccountsTable.AccountCashFlow = coa.accountCashFlow;
                // The consolidate-thru value is converted to text and parsed back as a float,
                // using the current culture both ways.
                string tempConsolidateThru = coa.accountConsolidateThru.ToString();
                chartOfAccountsTable.AccountConsolidateThru = float.Parse(tempConsolidateThru);
                chartOfAccountsTable.AccountName = coa.accountName;
                string accountNumber = coa.accountNumber.ToString();
                // The account number goes through the same text round trip, but is parsed as a
                // double.
                chartOfAccountsTable.AccountNumber = double.Parse(accountNumber);
                chartOfAccountsTable.IdGroup = coa.idGroup;
                // The account type is cast to a nullable short for the insert.
                chartOfAccountsTable.AccountType = (short?)coa.accountType;

                // If the insert or SubmitChanges throws, coa.id is never assigned and keeps
                // whatever value it had before the call.
                db.GL_ChartOfAccounts.InsertOnSubmit(chartOfAccountsTable);
                db.SubmitChanges();
                // Gives AccountTable object the back data table Id
                coa.id = chartOfAccountsTable.Id;
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Chart of Account Error");
            }
        }

        /// <summary>
        /// Deletes a selected COA from the database.
        /// </summary>
        /// <param name="id">Id of the COA record to be deleted.</param>
        public void DeleteGLChartOfAccounts(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Looks the record up by Id; a missing Id makes the method do nothing and show no
                // message.
                GL_ChartOfAccounts record = (from r in db.GL_ChartOfAccounts
                                             where r.Id == id
                                             select r).FirstOrDefault();

                if (record != null)
                {
                    db.GL_ChartOfAccounts.DeleteOnSubmit(record);
                    db.SubmitChanges();
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Chart of Account Error");
            }
        }

        #endregion

        #region Group Chart Of Account
        /// <summary>
        /// Save a selected group chart of account.
        /// </summary>
        /// <param name="groupChartOfAccountsTable">GroupChartOfAccounts type of object</param>
        public void WriteGLGroupChartOfAccounts(GroupChartOfAccounts groupChartOfAccountsTable)
        {

            GL_GroupChartOfAccounts gaTable = new GL_GroupChartOfAccounts();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // The header and total account numbers are converted to text and parsed back as
                // doubles, using the current culture.
                string tempHeaderAccount = groupChartOfAccountsTable.headerAccount.ToString();
                gaTable.HeaderAccount = double.Parse(tempHeaderAccount);
                gaTable.HeaderName = groupChartOfAccountsTable.headerName;
                gaTable.SubGroup = groupChartOfAccountsTable.subGroup;
                string tempTotalAccount = groupChartOfAccountsTable.totalAccount.ToString();
                gaTable.TotalAccount = double.Parse(tempTotalAccount);
                gaTable.TotalName = groupChartOfAccountsTable.totalName;
                // Unlike the account numbers, consolidateThru is converted by a direct cast.
                gaTable.ConsolidateThru = (double)groupChartOfAccountsTable.consolidateThru;

                // On failure, the caller's id field is never set, just as in
                // WriteGLChartOfAccounts.
                db.GL_GroupChartOfAccounts.InsertOnSubmit(gaTable);
                db.SubmitChanges();
                // Gives AccountTable object the back data table Id
                groupChartOfAccountsTable.id = gaTable.Id;
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Group Chart of Account Error");
            }
        }

        /// <summary>
        /// Deletes a selected Group COA from the database.
        /// </summary>
        /// <param name="id">Id of the Group COA record to be deleted.</param>
        public void DeleteGLGroupChartOfAccounts(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Looks the group up by Id; a missing Id makes the method do nothing and show no
                // message.
                GL_GroupChartOfAccounts record = (from r in db.GL_GroupChartOfAccounts
                                                  where r.Id == id
                                                  select r).FirstOrDefault();

                if (record != null)
                {
                    db.GL_GroupChartOfAccounts.DeleteOnSubmit(record);
                    db.SubmitChanges();
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Group Chart of Account Error");
            }
        }
        #endregion

        #region Chart of Account
        /// <summary>
        /// Update the  selected chart of account.
        /// </summary>
        /// <param name="chartOfAccountsTable">ChartOfAccounts object type</param>
        public void UpdateChartOfAccounts(ChartOfAccounts chartOfAccountsTable)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Matches on Id, so when no row has that id the loop body never runs and no
                // message is shown.
                var record = from coa in db.GL_ChartOfAccounts
                             where coa.Id == chartOfAccountsTable.id
                             select coa;
                foreach (var r in record)
                {
                    r.AccountActive = chartOfAccountsTable.accountActive;
                    r.AccountCashFlow = chartOfAccountsTable.accountCashFlow;
                    // Math.Round to two places uses round-half-to-even by default: 1010.456
                    // becomes 1010.46, while 1010.125 becomes 1010.12.
                    r.AccountConsolidateThru = Math.Round(chartOfAccountsTable.accountConsolidateThru,2);
                    r.AccountName = chartOfAccountsTable.accountName;
                    // The account number is rounded to two decimals the same way before it is
                    // stored.
                    r.AccountNumber = Math.Round(chartOfAccountsTable.accountNumber,2);
                    r.IdGroup = chartOfAccountsTable.idGroup;
                    // The account type is cast to a plain short here, while the insert path casts
                    // it to a nullable short.
                    r.AccountType = (short)chartOfAccountsTable.accountType;
                    
                    // SubmitChanges runs inside the loop, once for each matched row.
                    db.SubmitChanges();
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Update Chart of Account");
            }
        }
        #endregion
    }
}
