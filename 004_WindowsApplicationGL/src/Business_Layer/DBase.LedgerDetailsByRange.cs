/*
 * Reads general-ledger detail rows whose IdLedger lies in an inclusive range and copies them into
 * LedgerDetailsTable objects, turning database nulls into false or 0. Both methods put a new
 * context in the shared dbMyDB field, open its connection, run a LINQ query and close it in
 * finally. On any exception a message box is shown and the list is still returned, possibly empty.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {

        /// <summary>
        /// Both bounds are inclusive, so idStart 10 and idEnd 20 return rows for ledgers 10 through
        /// 20; only rows whose department is not 0 are kept.
        /// </summary>
        public List<LedgerDetailsTable> ReadGLLedgerDetailsByIdRange(long idStart ,long idEnd ) 
        {
            List<LedgerDetailsTable> objList = new List<LedgerDetailsTable>();
            try
            {
                // Uses the class-level strConnString, while readGLLedgerDetails takes its
                // connection string as an argument.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var data = from G in dbMyDB.GL_LedgerDetails
                           where
                            (G.IdLedger >= idStart && G.IdLedger <= idEnd )
                            && (
                               G.IdDepartment != 0
                            )
                          select new LedgerDetailsTable
                          {
                              id = G.Id,
                              amount = (decimal)G.Amount,
                              cleared = G.Cleared == null ? false : (bool)G.Cleared,
                              credit = G.Credit == null ? false : (bool)G.Credit,
                              idAccount = (long)G.IdAccount,
                              idDepartment = G.IdDepartment == null ? 0 : (long)G.IdDepartment,
                              idLedger = (long)G.IdLedger,
                              postID = G.PostID == null ? 0 : (long)G.PostID

                          };
                // ToList runs the query here, inside the try, so database errors reach the catch.
                objList = data.ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, " Error In Ledger Detail");
            }
            finally
            {
                // Runs after success or failure, closing the connection opened above.
                dbMyDB.Connection.Close();
            }
            return objList;
        }


        /// <summary>
        /// min and max bound IdLedger inclusively; there is no department filter here.
        /// </summary>
        public List<LedgerDetailsTable> readGLLedgerDetails(long min, long max, string ledgerDetailStrConn)
        {
            LedgerDetailsTable objClass;

            List<LedgerDetailsTable> objList = new List<LedgerDetailsTable>();
            try
            {


                dbMyDB = new MyDatabaseContext(ledgerDetailStrConn);
                dbMyDB.Connection.Open();


                // The inner join drops any detail row whose IdAccount matches no chart-of-accounts
                // Id, though no account column is selected.
                var data = from G in dbMyDB.GL_LedgerDetails
                           join C in dbMyDB.GL_ChartOfAccounts on G.IdAccount equals (long?)C.Id
                           where (G.IdLedger >= min &&
                           G.IdLedger <= max)
                           select new
                           {

                               G.Amount,
                               G.Credit,
                               G.Cleared,
                               G.Id,
                               G.IdAccount,
                               G.IdDepartment,
                               G.IdLedger,
                               G.PostID
                           };


                if (data != null)
                    foreach (var item in data)
                    {
                        objClass = new LedgerDetailsTable();
                        objClass.amount = (decimal)item.Amount;
                        objClass.credit = (bool)item.Credit;
                        objClass.cleared = item.Cleared == null ? false : (bool)item.Cleared;
                        objClass.id = item.Id;
                        objClass.idAccount = (long)item.IdAccount;
                        objClass.idDepartment = item.IdDepartment == null ? 0 : (long)item.IdDepartment;
                        objClass.idLedger = (long)item.IdLedger;
                        objClass.postID = item.PostID == null ? 0 : (long)item.PostID;

                        objList.Add(objClass);
                    }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error fetching Ledger Details");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return objList;

        }
    }
}
