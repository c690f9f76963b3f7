/*
 * Deletes general-ledger data from the database: recurring-entry detail rows, ledger headers with
 * their detail lines, check-register rows, vendor detail rows and journals. Most methods put a new
 * MyDatabaseContext into the shared dbMyDB field, open its connection, delete through LINQ to SQL,
 * and close that connection in finally. The year-range path uses SqlCeConnection commands, one per
 * id, instead. deleteGLLedger(int, int) first gathers ledger ids and check-register ids by entry
 * year, then removes detail rows before ledger headers and check-register rows. Errors caught
 * inside the methods are shown in a MessageBox and not rethrown.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Linq;


using System.Windows.Forms;
using C1.Win.C1Input;

using System.Data.SqlClient;
using C1.C1Report;
using System.Data.SqlServerCe;
using C1.Win.C1Command;
using C1.Win.C1Ribbon;

using WindowsApplication_GL;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Removes the GL_RecurringEntriesDetails rows whose Id equals id. DeleteAllOnSubmit only
        /// marks the queried rows; SubmitChanges sends the deletes. With no match, nothing is
        /// deleted.
        /// </summary>
        public void deleteGLRecurringEntriesDetails(long id)
        {
            try
            {
                // Replaces the shared dbMyDB with a fresh context, so each call starts with no
                // tracked entities; the finally block closes this context's connection.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_RecurringEntriesDetails> query =
                    from items in dbMyDB.GL_RecurringEntriesDetails
                    where items.Id == id
                    select items;

                if (query != null)
                {
                    dbMyDB.GL_RecurringEntriesDetails.DeleteAllOnSubmit(query);

                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                // The exception is shown to the user and swallowed, so the caller cannot tell
                // whether the delete happened.
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Deletes the recurring-entry detail rows whose Id equals idRecurringEntryDetail, with the
        /// same query and error handling as deleteGLRecurringEntriesDetails.
        /// </summary>
        public void deleteGLRecurringEntriesDetailsById(long idRecurringEntryDetail)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_RecurringEntriesDetails> query =
                    from items in dbMyDB.GL_RecurringEntriesDetails
                    where items.Id == idRecurringEntryDetail
                    select items;

                if (query != null)
                {
                    dbMyDB.GL_RecurringEntriesDetails.DeleteAllOnSubmit(query);

                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

        }

        /// <summary>
        /// Deletes the GL_LedgerDetails rows of each ledger id, running one parameterized command
        /// per id on a single SqlCeConnection. Returns true when every command ran. The first
        /// exception stops the loop and returns false; rows deleted before it stay deleted, since
        /// no transaction wraps the commands. deleteGLLedger uses the result to skip header
        /// deletion.
        /// </summary>
        private bool deleteLedgerDetails(List<long> idLedgers)
        {
            SqlCeConnection myConnection = null;
            try
            {
                myConnection = new SqlCeConnection(strConnString);
                myConnection.Open();

                foreach (long id in idLedgers)
                {
                    // The @id parameter keeps the value out of the SQL text; for ids {5, 9}, two
                    // deletes run, for idLedger 5 and then idLedger 9.
                    string strQuery = @"delete from GL_LedgerDetails where idLedger=@id";
                    SqlCeCommand sqlComm = new SqlCeCommand(strQuery, myConnection);
                    sqlComm.Parameters.AddWithValue("@id", id);
                    sqlComm.ExecuteNonQuery();
                }
                myConnection.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
                return false;
            }
            return true;
        }

        /// <summary>
        /// Deletes GL_Ledger header rows by id, one command per id. deleteGLLedger calls it only
        /// after deleteLedgerDetails succeeds, so no detail row is left pointing at a removed
        /// ledger. A failure is only shown; nothing is returned.
        /// </summary>
        private void deleteLedger(List<long> idLedgers)
        {
            SqlCeConnection myConnection = null;
            try
            {
                myConnection = new SqlCeConnection(strConnString);
                myConnection.Open();

                foreach (long id in idLedgers)
                {
                    string strQuery = @"delete from GL_Ledger where id=@id";
                    SqlCeCommand sqlComm = new SqlCeCommand(strQuery, myConnection);
                    sqlComm.Parameters.AddWithValue("@id", id);
                    sqlComm.ExecuteNonQuery();
                }
                myConnection.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }

        }

        /// <summary>
        /// Deletes Main_CheckRegister rows matched on Id_Check_Register, one command per id from
        /// getMainCheckRegisterIds.
        /// </summary>
        private void deleteMainCheckRegister(List<long> idCheckRegisters)
        {
            SqlCeConnection myConnection = null;
            try
            {
                myConnection = new SqlCeConnection(strConnString);
                myConnection.Open();

                foreach (long id in idCheckRegisters)
                {
                    string strQuery = @"delete from Main_CheckRegister where Id_Check_Register=@id";
                    SqlCeCommand sqlComm = new SqlCeCommand(strQuery, myConnection);
                    sqlComm.Parameters.AddWithValue("@id", id);
                    sqlComm.ExecuteNonQuery();
                }
                myConnection.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف الحوالات");
            }

        }


        /// <summary>
        /// Collects the Ids of GL_Ledger rows whose EntryDate year lies in startYear..endYear, both
        /// ends included. For example, 2019 and 2020 select entries dated anywhere in those two
        /// years. On error, the empty list made at the start is returned, which makes
        /// deleteGLLedger delete nothing.
        /// </summary>
        private List<long> getLedgerIds(int startYear, int endYear)
        {
            List<long> ledgerIds = new List<long>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var ledgerList = (from item in dbMyDB.GL_Ledger
                                  where item.EntryDate.Value.Year >= startYear &&
                                  item.EntryDate.Value.Year <= endYear
                                  select item.Id).ToList();
                ledgerIds = ledgerList;

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند إسترجاع القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return ledgerIds;
        }

        /// <summary>
        /// Collects the IdMainCheckRegister values of ledgers in the same year range, skipping
        /// ledgers that have none. The null test is what lets the cast to long succeed. An id can
        /// appear more than once if ledgers share a register; repeating its delete simply matches
        /// no rows.
        /// </summary>
        public List<long> getMainCheckRegisterIds(int startYear, int endYear)
        {
           
            List<long> checkRegisterIds = new List<long>();

            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var checkRegisterList = (from item in dbMyDB.GL_Ledger
                                         where item.EntryDate.Value.Year >= startYear &&
                                         item.EntryDate.Value.Year <= endYear &&
                                         item.IdMainCheckRegister != null
                                         select (long)item.IdMainCheckRegister).ToList();
                checkRegisterIds = checkRegisterList;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند إسترجاع قيود الحوالات");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return checkRegisterIds;
        }

        /// <summary>
        /// Deletes every ledger dated in the year range, together with its detail lines and linked
        /// check-register rows. Both id lists are read before any delete, because the
        /// check-register ids are found through the ledger rows. Order: details, then headers, then
        /// check registers. If the detail delete fails, nothing else is deleted, and with no
        /// ledgers in range nothing runs.
        /// </summary>
        public void deleteGLLedger(int startYear, int endYear)
        {
            List<long> idLedgers = getLedgerIds(startYear, endYear);
            List<long> idCheckRegisters = getMainCheckRegisterIds(startYear, endYear);

            if (idLedgers.Count > 0)
            {
                if (deleteLedgerDetails(idLedgers))
                {
                    deleteLedger(idLedgers);
                    deleteMainCheckRegister(idCheckRegisters);
                }
            }
        }


        /// <summary>
        /// Public overload that deletes all detail lines of one ledger through LINQ to SQL. Each
        /// row is loaded and marked, then one SubmitChanges sends all the deletes; the ledger
        /// header is left in place.
        /// </summary>
        public void deleteLedgerDetails(long idLedger)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var ledgerDetails = from item in dbMyDB.GL_LedgerDetails
                                    where item.IdLedger == idLedger
                                    select item;

                foreach (GL_LedgerDetails itemCheckReg in ledgerDetails)
                {
                    dbMyDB.GL_LedgerDetails.DeleteOnSubmit(itemCheckReg);
                }

                dbMyDB.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Deletes one ledger and its detail lines in a single SubmitChanges. The details are
        /// marked first, through the item.GL_LedgerDetails association, and then the header. An id
        /// with no matching ledger does nothing.
        /// </summary>
        public void deleteGLLedger(long id)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_Ledger item = (from items in dbMyDB.GL_Ledger
                                  where items.Id == id
                                  select items).FirstOrDefault();

                if (item != null)
                {
                    foreach (GL_LedgerDetails itemCheckReg in item.GL_LedgerDetails)
                    {
                        dbMyDB.GL_LedgerDetails.DeleteOnSubmit(itemCheckReg);
                    }

                    dbMyDB.GL_Ledger.DeleteOnSubmit(item);

                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

        }

        /// <summary>
        /// Deletes one Main_VendorDetails row by Id if it exists; an unknown id does nothing.
        /// </summary>
        public void deleteMainVendorDetails(long id)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                Main_VendorDetails item = (from items in dbMyDB.Main_VendorDetails
                                           where items.Id == id
                                           select items).FirstOrDefault();
                if (item != null)
                {
                    dbMyDB.Main_VendorDetails.DeleteOnSubmit(item);

                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف المفرد");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Deletes all GL_LedgerDetails rows of one ledger while keeping the header. It uses
        /// DeleteAllOnSubmit on the query, not a row-by-row loop.
        /// </summary>
        public void deleteGLLedgerEntries(long idLedger)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_LedgerDetails> query =
                    from items in dbMyDB.GL_LedgerDetails
                    where items.IdLedger == idLedger
                    select items;

                if (query != null)
                {
                    dbMyDB.GL_LedgerDetails.DeleteAllOnSubmit(query);

                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

        }

        /// <summary>
        /// Matches detail lines on their own Id rather than on IdLedger, so a single line can be
        /// removed without touching the rest of its ledger.
        /// </summary>
        public void deleteGLLedgerDetailsById(long idLedgerDetails)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                IQueryable<GL_LedgerDetails> query =
                    from items in dbMyDB.GL_LedgerDetails
                    where items.Id == idLedgerDetails
                    select items;

                if (query != null)
                {
                    dbMyDB.GL_LedgerDetails.DeleteAllOnSubmit(query);

                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

        }

        /// <summary>
        /// Deletes one GL_Journal row by Id; no related rows are removed here, and an unknown id
        /// does nothing.
        /// </summary>
        public void deleteGLJournal(long id)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_Journal item = (from items in dbMyDB.GL_Journal
                                   where items.Id == id
                                   select items).FirstOrDefault();


                if (item != null)
                {
                    dbMyDB.GL_Journal.DeleteOnSubmit(item);
                    dbMyDB.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "توجد مشكلة عند حذف القيود");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

        }
    }
}
