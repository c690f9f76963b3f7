/*
 * Reads General Ledger data for reports: opening balances from the GL master table joined to the
 * chart of accounts over a year range, and posting rows reshaped into report rows.
 * readGLMasterConsolidate opens the shared dbMyDB context on the given connection string, runs one
 * of two near-identical queries depending on whether any departments came back, and closes the
 * connection in finally. readGLReport leaves data access to readPostings and only maps each
 * posting, using the small helpers here for account-number text and department lookups.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.Sql;
using System.Data.SqlClient;
using System.Data.Linq.Mapping;
using System.Windows.Forms;
using System.Linq.Expressions;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Returns an empty list when a query throws, because retVal is created before the try and
        /// the error only goes to a message box.
        /// </summary>
        public List<GLMasterConsolidateTable> readGLMasterConsolidate(int startYear, int endYear, string strMasterConn)
        {

            List<MainDepartmentsTable> departments = readMainDepartments(strMasterConn);
            // The department list is adjusted by deptSpecialCase before the count check, so the
            // branch taken depends on the adjusted list.
            departments = deptSpecialCase(departments);
            List<GLMasterConsolidateTable> retVal = new List<GLMasterConsolidateTable>();
            // With departments, rows are ordered by account number and get deptIdStr from getDept;
            // without them, neither ordering nor deptIdStr is set.
            if (departments.Count > 0)
            {
                try
                {
                    // dbMyDB is a class field replaced on every call, so this context is the one
                    // other DBase members see afterwards.
                    dbMyDB = new MyDatabaseContext(strMasterConn);
                    dbMyDB.Connection.Open();
                    {
                        // The chart key is cast to long? to match the nullable IdChartOfAccounts,
                        // so masters with no account drop out of the join; the year filter is
                        // inclusive, e.g. startYear 2020 and endYear 2021 keep both years.
                        retVal = dbMyDB.GL_Master
                                        .Join(
                                            dbMyDB.GL_ChartOfAccounts,
                                            master => master.IdChartOfAccounts,
                                            coa => (long?)coa.Id,
                                        (master, coa) => new
                                        {
                                            master = master,
                                            coa = coa
                                        })
                                        .Where(h => h.master.BeginningYear >= startYear &&
                                                     h.master.BeginningYear <= endYear)
                                        .OrderBy(h => h.coa.AccountNumber)
                                        .Select(h => new GLMasterConsolidateTable
                                        {
                                            id = h.master.Id,
                                            accountNumber = float.Parse(h.coa.AccountNumber.Value.ToString("0.##")),
                                            beginningYear = (int)h.master.BeginningYear,
                                            idChartOfAccounts = (long)h.master.IdChartOfAccounts,
                                            idDepartment = h.master.IdDepartment == null ? 0 : (long)h.master.IdDepartment,
                                            deptIdStr = getDept(h.master.IdDepartment, departments),
                                            openingBalance = (decimal)h.master.OpeningBalance
                                        })
                                        .ToList();
                    }
                }
                catch (Exception e)
                {
                    // The caption names the method, with a trailing 1 in the other branch to tell
                    // the two apart.
                    MessageBox.Show(e.Message, "readGLMasterConsolidate");
                }
                finally
                {
                    // Runs whether the query succeeded or threw.
                    dbMyDB.Connection.Close();
                }
            }
            else
            {
                try
                {
                    dbMyDB = new MyDatabaseContext(strMasterConn);
                    dbMyDB.Connection.Open();
                    {
                        // Same query as above minus OrderBy and deptIdStr; the "0.##" format keeps
                        // at most two decimals before parsing, e.g. 1010.50 becomes "1010.5" and
                        // then 1010.5f, and a null department becomes 0.
                        retVal = dbMyDB.GL_Master
                                        .Join(
                                            dbMyDB.GL_ChartOfAccounts,
                                            master => master.IdChartOfAccounts,
                                            coa => (long?)coa.Id,
                                        (master, coa) => new
                                        {
                                            master = master,
                                            coa = coa
                                        })
                                        .Where(h => h.master.BeginningYear >= startYear &&
                                                     h.master.BeginningYear <= endYear)
                                        .Select(h => new GLMasterConsolidateTable
                                        {
                                            id = h.master.Id,
                                            accountNumber = float.Parse(h.coa.AccountNumber.Value.ToString("0.##")),
                                            beginningYear = (int)h.master.BeginningYear,
                                            idChartOfAccounts = (long)h.master.IdChartOfAccounts,
                                            idDepartment = h.master.IdDepartment == null ? 0 : (long)h.master.IdDepartment,
                                            openingBalance = (decimal)h.master.OpeningBalance
                                        })
                                        .ToList();
                    }
                }
                catch (Exception e)
                {
                    MessageBox.Show(e.Message, "readGLMasterConsolidate1");
                }
                finally
                {
                    dbMyDB.Connection.Close();
                }
            }

            return retVal;
        }

        /// <summary>
        /// Default float formatting in the current culture, so 1010.5f gives "1010.5" and 4000f
        /// gives "4000".
        /// </summary>
        private string accountNumber(float acctNum)
        {
            return acctNum.ToString();
        }

        private long GetIdDept(long? id)
        {
            long retVal = id == null ? 0 : id.Value;

            // Both null and 1 end as 0, so department 1 is treated like no department; any other
            // id passes through, e.g. 7 stays 7.
            if (retVal == 1)
                retVal = 0;
            return retVal;

        }

        /// <summary>
        /// The postings of the accounts and dates in options as General Ledger report rows:
        /// debits positive, credits negative, with the entry's date, check number and
        /// description.
        /// </summary>
        public List<ReportData> readGLReport(ReportOptions options)
        {
            // Each posting becomes one ReportData: a missing entry date shows as an empty string
            // while entryDateReal keeps the nullable value, dept uses the one-argument getDept
            // overload, and description comes from getDescription with the vendor id and posting
            // text.
            return readPostings(options).Select(p => new ReportData()
            {
                idLedger = p.idLedger,
                idVendor = p.idVendor,
                idDept = p.idDept,
                idChartOfAccounts = p.idAccount,
                accountNumber = p.accountNumber,
                accountNumberStr = accountNumber(p.accountNumber),
                typeOfAccount = p.accountType.ToString(),
                consolidateThru = p.consolidateThru,
                cashFlow = p.cashFlow,
                dept = getDept(p.idDept),
                accountName = p.accountName,
                description = getDescription(p.idVendor, p.description),
                additionalDescription = p.additionalEntryDesc,
                entryDate = p.entryDate.HasValue ? p.entryDate.Value.ToShortDateString() : string.Empty,
                entryDateReal = p.entryDate,
                checkNumber = p.checkNumber,
                debit = p.debitAmount,
                credit = p.creditAmount
            }).ToList();
        }
    }
}
