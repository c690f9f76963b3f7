/*
 * Loads general-ledger detail rows through a LINQ to SQL context and copies them into lists of
 * LedgerDetailsTable, filtered by account, by department, or by having no department. Each method
 * builds a new MyDatabaseContext from strConnString into the dbMyDB member, opens its connection,
 * enumerates the query, maps the nullable columns onto plain fields, and closes the connection in
 * finally. Errors are shown in a message box instead of being thrown. The caller then receives
 * whatever rows were added before the failure, which may be an empty list.
 */
using System;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.Linq;
using System.Data.Linq;
using System.Windows.Forms;
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Returns every detail row whose IdAccount equals idAccount, and an empty list when none
        /// match.
        /// </summary>
        public List<LedgerDetailsTable> readGLLedgerDetailsByIdAccount(long idAccount)
        {
            LedgerDetailsTable oLedgerDetails = null;
            List<LedgerDetailsTable> lstLedgerDetailsTable = new List<LedgerDetailsTable>();

            try
            {
                // Each call replaces whatever context dbMyDB held before, and the finally block
                // only closes the connection.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // The query is deferred: it runs when the foreach enumerates it, while the
                // connection is still open. Projecting to an anonymous type limits the selected
                // columns to these eight.
                var tblLedgerDetails =
                from data in dbMyDB.GL_LedgerDetails
                where data.IdAccount == idAccount
                select new
                {
                    data.Amount,
                    data.Credit,
                    data.Cleared,
                    data.Id,
                    data.IdAccount,
                    data.IdDepartment,
                    data.IdLedger,
                    data.PostID
                };

                if (tblLedgerDetails != null)
                {
                    foreach (var row in tblLedgerDetails)
                    {
                        oLedgerDetails = new LedgerDetailsTable();
                        // Calling Value on a null Amount, Credit, IdAccount or IdLedger throws
                        // InvalidOperationException. The catch then handles it, and the rows
                        // mapped up to that point are still returned.
                        oLedgerDetails.amount = row.Amount.Value;
                        oLedgerDetails.credit = row.Credit.Value;
                        // A null Cleared column is treated as not cleared: null gives false, false
                        // gives false, true gives true.
                        oLedgerDetails.cleared = row.Cleared.HasValue && row.Cleared.Value == true ? true : false;
                        oLedgerDetails.id = row.Id;
                        oLedgerDetails.idAccount = row.IdAccount.Value;


                        // A null department or post id leaves that field at its default value
                        // instead of failing the row.
                        if (row.IdDepartment != null) oLedgerDetails.idDepartment = row.IdDepartment.Value;
                        if (row.PostID != null) oLedgerDetails.postID = row.PostID.Value;
                       
                        oLedgerDetails.idLedger = row.IdLedger.Value;

                        lstLedgerDetailsTable.Add(oLedgerDetails);
                    }
                }
            }
            catch (Exception e)
            {
                // The exception is not rethrown, so execution continues to finally and then
                // returns the partial list.
                MessageBox.Show(e.Message, "Error Reading GL Ledger Details By Id Account");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return lstLedgerDetailsTable;
        }

        /// <summary>
        /// Returns rows without a department, treating both a null IdDepartment and a stored 0 as
        /// no department.
        /// </summary>
        public List<LedgerDetailsTable> ReadGLLedgerDetailsNoDepartments()
        {

            // retrieve all data from ledger where departments are null

            LedgerDetailsTable oLedgerDetails;
            List<LedgerDetailsTable> lstLedgerDetailsTable = new List<LedgerDetailsTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var tblGLLedgerTable =
                from data in dbMyDB.GL_LedgerDetails
                where data.IdDepartment == null || data.IdDepartment == System.Convert.ToInt64(0)
                select new
                {
                    data.Amount,
                    data.Credit,
                    data.Cleared,
                    data.Id,
                    data.IdAccount,
                    data.IdDepartment,
                    data.IdLedger,
                    data.PostID
                };

                if (tblGLLedgerTable != null)
                {
                    foreach (var row in tblGLLedgerTable)
                    {
                        oLedgerDetails = new LedgerDetailsTable();

                        oLedgerDetails.amount = row.Amount.Value;
                        oLedgerDetails.credit = row.Credit.Value;
                        oLedgerDetails.cleared = row.Cleared.HasValue && row.Cleared.Value == true ? true : false;
                        oLedgerDetails.id = row.Id;
                        // These explicit casts behave like Value: a null IdAccount or IdLedger
                        // throws and ends the loop through the catch.
                        oLedgerDetails.idAccount = (Int64)row.IdAccount;


                        if (row.IdDepartment != null) oLedgerDetails.idDepartment = (Int64)row.IdDepartment;

                        oLedgerDetails.idLedger = (Int64)row.IdLedger;

                        if (row.PostID != null) oLedgerDetails.postID = (Int64)row.PostID;

                        lstLedgerDetailsTable.Add(oLedgerDetails);
                    }
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error Reading GL Ledger Details By Id Department");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return lstLedgerDetailsTable;
        }

        /// <summary>
        /// Returns rows whose IdDepartment equals idDepartment. Rows with a null department never
        /// match, and passing 0 matches only rows stored as 0, unlike
        /// ReadGLLedgerDetailsNoDepartments, which also picks up nulls.
        /// </summary>
        public List<LedgerDetailsTable> readGLLedgerDetailsByIdDepartment(long idDepartment)
        {
            LedgerDetailsTable oLedgerDetails;
            List<LedgerDetailsTable> lstLedgerDetailsTable = new List<LedgerDetailsTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var tblLedgerDetails =
                from data in dbMyDB.GL_LedgerDetails
                where data.IdDepartment == idDepartment
                select new
                {
                    data.Amount,
                    data.Credit,
                    data.Cleared,
                    data.Id,
                    data.IdAccount,
                    data.IdDepartment,
                    data.IdLedger,
                    data.PostID
                };

                if (tblLedgerDetails != null)
                {
                    foreach (var row in tblLedgerDetails)
                    {
                        oLedgerDetails = new LedgerDetailsTable();

                        oLedgerDetails.amount = row.Amount.Value;
                        oLedgerDetails.credit = row.Credit.Value;
                        oLedgerDetails.cleared = row.Cleared.HasValue && row.Cleared.Value == true ? true : false;
                        oLedgerDetails.id = row.Id;
                        oLedgerDetails.idAccount = (Int64)row.IdAccount;

                        // Every returned row matched a non-null idDepartment, so this check always
                        // passes here.
                        if (row.IdDepartment != null) oLedgerDetails.idDepartment = (Int64)row.IdDepartment;

                        oLedgerDetails.idLedger = (Int64)row.IdLedger;
                             

                       // A null PostID leaves postID at its default, as in the other two readers.
                       if (row.PostID != null) oLedgerDetails.postID = (Int64)row.PostID;

                        lstLedgerDetailsTable.Add(oLedgerDetails);
                    }
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Error Reading GL Ledger Details By Id Department");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            // After an error this list holds only the rows mapped before the exception.
            return lstLedgerDetailsTable;
        }

    }
}
