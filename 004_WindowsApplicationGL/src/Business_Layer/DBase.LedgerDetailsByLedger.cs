/*
 * Reads rows of the GL_LedgerDetails table through a LINQ to SQL context and copies each row into
 * a new list item, either a LedgerDetailsTable or a fresh GL_LedgerDetails object. Every method
 * assigns a new context to the shared dbMyDB field, opens its connection, enumerates one query,
 * and closes the connection in its finally block. The methods differ in where the connection
 * string comes from (the strConnString field or a parameter) and in the filter: all rows ordered
 * by Id, one IdLedger, or an IdLedger range. Exceptions are shown in a message box and not
 * rethrown, so a caller receives whatever rows were copied before the failure, possibly none.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using WELSANOR.DataSetAccountingTableAdapters;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Returns every ledger detail row in ascending Id order from the database named by
        /// companyConnString. Amount, Credit, IdAccount and IdLedger are read with .Value, so a
        /// null in any of them throws InvalidOperationException; the catch then shows it and the
        /// rows copied so far are returned.
        /// </summary>
        public List<LedgerDetailsTable> readGLLedgerDetails( string companyConnString)
        {
            LedgerDetailsTable ledger = null;
            List<LedgerDetailsTable> ledgers = new List<LedgerDetailsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(companyConnString);
                dbMyDB.Connection.Open();
                // Projecting into an anonymous type fetches only these eight columns; the SQL runs
                // when the foreach below enumerates q, which is why the connection is opened
                // first.
                var q = from p in dbMyDB.GL_LedgerDetails
                        orderby p.Id
                        select new
                        {
                            Amount = p.Amount,
                            Credit = p.Credit,
                            Cleared = p.Cleared,
                            Id = p.Id,
                            IdAccount = p.IdAccount,
                            IdDepartment = p.IdDepartment,
                            IdLedger = p.IdLedger,
                            PostID = p.PostID
                        };

                foreach (var p in q)
                {
                    ledger = new LedgerDetailsTable();
                    ledger.amount = p.Amount.Value;
                    ledger.credit = p.Credit.Value;
                    // A null Cleared counts as false, so only a stored true gives true.
                    ledger.cleared = (p.Cleared.HasValue && p.Cleared.Value) ? true : false;
                    ledger.id = p.Id;
                    ledger.idAccount = p.IdAccount.Value; ;
                    // Missing department and post ids are stored as 0, so callers cannot tell a
                    // null from a real 0.
                    ledger.idDepartment = !p.IdDepartment.HasValue ? (long)0 : p.IdDepartment.Value;
                    ledger.idLedger = p.IdLedger.Value;
                    ledger.postID = !p.PostID.HasValue ? (long)0 : p.PostID.Value;

                    ledgers.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                // The dialog blocks until dismissed; afterwards the method still returns the
                // partly filled list.
                MessageBox.Show(ex.Message, "error occured in readGLLedgerDetails");
            }
            finally
            {
                // Closing here runs on success and failure alike; the context object itself stays
                // in dbMyDB until the next call replaces it.
                dbMyDB.Connection.Close();
            }
            return ledgers;

        }

        /// <summary>
        /// Same copy as readGLLedgerDetails but for one IdLedger, using the strConnString field as
        /// the connection string; rows come back in whatever order the database returns them.
        /// </summary>
        public List<LedgerDetailsTable> readGLLedgerDetailsByIdLedger(long idLedger)
        {
            LedgerDetailsTable ledger = null;
            List<LedgerDetailsTable> ledgers = new List<LedgerDetailsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(this.strConnString);
                dbMyDB.Connection.Open();
                var q = from p in dbMyDB.GL_LedgerDetails
                        where p.IdLedger ==  idLedger
                        select p;

                foreach (var p in q)
                {
                    ledger = new LedgerDetailsTable();
                    ledger.amount = p.Amount.Value;
                    ledger.credit = p.Credit.Value;
                    ledger.cleared = (p.Cleared.HasValue && p.Cleared.Value) ? true : false;
                    ledger.id = p.Id;
                    // Unlike readGLLedgerDetails, null optional columns are skipped, so those
                    // fields keep whatever value the new LedgerDetailsTable already had instead of
                    // being set to 0.
                    if(p.IdAccount.HasValue)ledger.idAccount = p.IdAccount.Value; 
                    if(p.IdDepartment.HasValue)ledger.idDepartment = p.IdDepartment.Value; 
                    if(p.IdLedger.HasValue)ledger.idLedger = p.IdLedger.Value;
                    if(p.PostID.HasValue)ledger.postID = p.PostID.Value;

                    ledgers.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "error occured in readGLLedgerDetails");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return ledgers;
        }
		
		/// <summary>
		/// Same as the single-argument overload, except that the caller supplies the connection
		/// string, so it can read from a database other than the one in strConnString.
		/// </summary>
		public List<LedgerDetailsTable> readGLLedgerDetailsByIdLedger(long idLedger, string ledgerDetailStrConn)
        {
            LedgerDetailsTable ledger = null;
            List<LedgerDetailsTable> ledgers = new List<LedgerDetailsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(ledgerDetailStrConn);
                dbMyDB.Connection.Open();
                var q = from p in dbMyDB.GL_LedgerDetails
                        where p.IdLedger == idLedger
                        select p;

                foreach (var p in q)
                {
                    ledger = new LedgerDetailsTable();
                    ledger.amount = p.Amount.Value;
                    ledger.credit = p.Credit.Value;
                    ledger.cleared = (p.Cleared.HasValue && p.Cleared.Value) ? true : false;
                    ledger.id = p.Id;
                    if (p.IdAccount.HasValue) ledger.idAccount = p.IdAccount.Value;
                    if (p.IdDepartment.HasValue) ledger.idDepartment = p.IdDepartment.Value;
                    if (p.IdLedger.HasValue) ledger.idLedger = p.IdLedger.Value;
                    if (p.PostID.HasValue) ledger.postID = p.PostID.Value;

                    ledgers.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "error occured in readGLLedgerDetails");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return ledgers;
        }
		

        /// <summary>
        /// Returns detail rows whose IdLedger lies in the inclusive range min to max, as new
        /// GL_LedgerDetails objects; for example min 5 and max 7 matches IdLedger 5, 6 and 7, and
        /// min greater than max gives an empty list. No ordering is applied.
        /// </summary>
        public List<GL_LedgerDetails> readGL_LedgerDetails(long min,long max , string ledgerDetailStrConn)
        {
            GL_LedgerDetails ledger = null;
            List<GL_LedgerDetails> ledgers = new List<GL_LedgerDetails>();
            try
            {
                dbMyDB = new MyDatabaseContext(ledgerDetailStrConn);
                dbMyDB.Connection.Open();
                var q = from p in dbMyDB.GL_LedgerDetails
                        where (p.IdLedger >= min) && (p.IdLedger <= max)
                        select new
                        {
                            Amount = p.Amount,
                            Credit = p.Credit,
                            Cleared = p.Cleared,
                            Id = p.Id,
                            IdAccount = p.IdAccount,
                            IdDepartment = p.IdDepartment,
                            IdLedger = p.IdLedger,
                            PostID = p.PostID
                        };

                foreach (var p in q)
                {
                    // These objects are created with new, not taken from the query, so the context
                    // does not track them and changes to them are not saved by it.
                    ledger = new GL_LedgerDetails();
                    ledger.Amount = p.Amount.Value;
                    ledger.Credit = p.Credit.Value;
                    ledger.Cleared = (p.Cleared.HasValue && p.Cleared.Value) ? true : false;
                    ledger.Id = p.Id;
                    // Null optional columns are skipped, leaving the entity's defaults in place.
                    if (p.IdAccount.HasValue) ledger.IdAccount = p.IdAccount.Value;
                    if(p.IdDepartment.HasValue)ledger.IdDepartment = p.IdDepartment.Value; 
                    if(p.IdLedger.HasValue)ledger.IdLedger = p.IdLedger.Value;
                    if(p.PostID.HasValue)ledger.PostID = p.PostID.Value;

                    ledgers.Add(ledger);
                }

                

            }
            catch (Exception ex)
            {
                // The caption names this method, so a failure here can be told apart from the
                // other readers, which all share one caption.
                MessageBox.Show(ex.Message, "error occured in readGL_LedgerDetails");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return ledgers;

        }

        /// <summary>
        /// Filters on a single IdLedger like readGLLedgerDetailsByIdLedger, but returns copies
        /// typed as GL_LedgerDetails, with the same copy rules as readGL_LedgerDetails.
        /// </summary>
        public List<GL_LedgerDetails> readGL_LedgerDetailsByIdLedger(long idLedger, string ledgerDetailStrConn)
        {
            GL_LedgerDetails ledger = null;
            List<GL_LedgerDetails> ledgers = new List<GL_LedgerDetails>();
            try
            {
                dbMyDB = new MyDatabaseContext(ledgerDetailStrConn);
                dbMyDB.Connection.Open();
                var q = from p in dbMyDB.GL_LedgerDetails
                        where p.IdLedger == idLedger
                        select p;

                foreach (var p in q)
                {
                     // Selecting p gives tracked entities, but each one is copied into an
                     // untracked instance, so the returned list is detached from dbMyDB.
                     ledger = new GL_LedgerDetails();
                    ledger.Amount = p.Amount.Value;
                    ledger.Credit = p.Credit.Value;
                    ledger.Cleared = (p.Cleared.HasValue && p.Cleared.Value) ? true : false;
                    ledger.Id = p.Id;
                    if (p.IdAccount.HasValue) ledger.IdAccount = p.IdAccount.Value;
                    if(p.IdDepartment.HasValue)ledger.IdDepartment = p.IdDepartment.Value; 
                    if(p.IdLedger.HasValue)ledger.IdLedger = p.IdLedger.Value;
                    if(p.PostID.HasValue)ledger.PostID = p.PostID.Value;

                    ledgers.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "error occured in readGLLedgerDetails");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return ledgers;
        }

    }
}
