/*
 * Reads general-ledger journals and vendor records from the database into plain table objects, and
 * decrypts strings for the class. Each read method builds a new MyDatabaseContext into the shared
 * dbMyDB field, opens its connection, runs one LINQ query, copies the rows into JournalTable or
 * MainVendorTable objects and closes the connection in finally. Errors are not rethrown. They are
 * shown in a message box captioned with the method name, and the caller gets whatever was built so
 * far. Because dbMyDB is shared, each call replaces the context left by the previous one.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlClient;
using System.Security.Cryptography;
using System.Windows.Forms;
using WindowsApplication_GL;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {

        /// <summary>
        /// Uses the caller's connection string rather than strConnString, so journals can be read
        /// from a database other than the vendor one. Entries come back sorted by JournalID. The
        /// list is empty if the table has no rows or the query fails before the first row.
        /// </summary>
        public List<JournalTable> readGLJournal(string journalStrConn)
        {
            JournalTable tmpJournalTable;

            var journal = new List<JournalTable>();

            try
            {
                dbMyDB = new MyDatabaseContext(journalStrConn);
                dbMyDB.Connection.Open();

                var qGRinfo = from dbJournal in dbMyDB.GL_Journal
                              orderby dbJournal.JournalID
                              select new { dbJournal.Id, dbJournal.JournalID, dbJournal.JournalName };

                // Rows are read as the loop enumerates the query, so a failure partway through
                // leaves the rows already added in the returned list.
                foreach (var dbJournal in qGRinfo)
                {
                    tmpJournalTable = new JournalTable();

                    tmpJournalTable.id = dbJournal.Id;
                    tmpJournalTable.journalID = dbJournal.JournalID;
                    tmpJournalTable.journalName = dbJournal.JournalName;

                    journal.Add(tmpJournalTable);

                }


            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "readGLJournal"); }
            finally
            {
                // Closing in finally releases the connection both after success and after a caught
                // error.
                dbMyDB.Connection.Close();

            }

            return journal;
        }
        /// <summary>
        /// Returns the vendor whose Id equals id, or null when none matches or an error occurs.
        /// Nullable columns are mapped to 0 or the empty string. For example, a vendor with no
        /// DaysForDiscount gets numberOfDaysForDiscount 0, and a null FederalID becomes "".
        /// </summary>
        public MainVendorTable readMainVendors(long id)
        {
            MainVendorTable tmpGRtable = null;
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var qGRinfo = from dbGRInfo in dbMyDB.Main_Vendors
                              where dbGRInfo.Id == id
                              select new MainVendorTable
                              {
                                  accountNumber = dbGRInfo.AccountNumber,
                                  boxNumber1099 = dbGRInfo.BoxNumber1099,
                                  comments = dbGRInfo.Comments,
                                  numberOfDaysForDiscount = (dbGRInfo.DaysForDiscount == null ? 0 : (int)dbGRInfo.DaysForDiscount),
                                  discountPercentage = (dbGRInfo.DiscountPercentage == null ? 0 : (float)dbGRInfo.DiscountPercentage),
                                  federalId = (dbGRInfo.FederalID == null ? "" : dbGRInfo.FederalID),
                                  id = dbGRInfo.Id,
                                  idAddressInfo = (dbGRInfo.IdAddressInfo == null ? (long) 0 : (long) dbGRInfo.IdAddressInfo),
                                  paymentTerms = (dbGRInfo.PaymentTermsDays == null ? 0 : (int)dbGRInfo.PaymentTermsDays),
                                  type1099 = (dbGRInfo.Type1099 == null ? "" : dbGRInfo.Type1099),
                                  vendorID = dbGRInfo.VendorID,
                                  vendorName = dbGRInfo.VendorName,
                                  createDate = dbGRInfo.CreateDate,
                                  changeDate = dbGRInfo.ChangedDate



                              };
                // FirstOrDefault yields null when no row matches. If several rows share the id,
                // only the first one returned is used.
                tmpGRtable = qGRinfo.FirstOrDefault();


            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "readMainVendors"); }
            finally
            {
                dbMyDB.Connection.Close();

            }

            return tmpGRtable;
        }
        /// <summary>
        /// Unlike the single-vendor read, this copies FederalID and Type1099 as stored, so they may
        /// be null. It also leaves createDate and changeDate unset. Vendors come back ordered by
        /// Id.
        /// </summary>
        public List<MainVendorTable> readMainVendors()
        {
            MainVendorTable tmpGRtable;
            
            var GRtable = new List<MainVendorTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var qGRinfo = from dbGRInfo in dbMyDB.Main_Vendors
                              orderby dbGRInfo.Id
                              select new { dbGRInfo.AccountNumber, dbGRInfo.Comments, dbGRInfo.FederalID, dbGRInfo.PaymentTermsDays,dbGRInfo.DiscountPercentage,dbGRInfo.DaysForDiscount,dbGRInfo.Type1099,dbGRInfo.BoxNumber1099,dbGRInfo.VendorName,dbGRInfo.VendorID,dbGRInfo.Id,dbGRInfo.IdAddressInfo };
                                  

                foreach (var dbGRInfo in qGRinfo)
                {
                    tmpGRtable = new MainVendorTable();

                    tmpGRtable.accountNumber = dbGRInfo.AccountNumber;
                    tmpGRtable.comments = dbGRInfo.Comments;
                    tmpGRtable.federalId = dbGRInfo.FederalID;
                    // Null numeric columns are skipped rather than mapped. The MainVendorTable
                    // field then keeps whatever value a new instance starts with.
                    if (dbGRInfo.PaymentTermsDays!=null) tmpGRtable.paymentTerms = (int)dbGRInfo.PaymentTermsDays;
                    if (dbGRInfo.DiscountPercentage!=null) tmpGRtable.discountPercentage =(float) dbGRInfo.DiscountPercentage;
                    if (dbGRInfo.DaysForDiscount != null) tmpGRtable.numberOfDaysForDiscount= (int)dbGRInfo.DaysForDiscount;
                    tmpGRtable.type1099 = dbGRInfo.Type1099;
                    tmpGRtable.boxNumber1099= dbGRInfo.BoxNumber1099;
                    tmpGRtable.vendorName = dbGRInfo.VendorName;
                    tmpGRtable.vendorID = dbGRInfo.VendorID;
                    tmpGRtable.id = dbGRInfo.Id;
                    if (dbGRInfo.IdAddressInfo!=null) tmpGRtable.idAddressInfo = (long) dbGRInfo.IdAddressInfo;
                    
                    GRtable.Add(tmpGRtable);
                    
                }

                
            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "readMainVendors"); }
            finally
            {
                dbMyDB.Connection.Close();

            }

            return GRtable;
        }

        /// <summary>
        /// This decrypts the given string with the key held in VeltaTec.flipFlop. The
        /// result is whatever StringDecrypt returns, and any exception it raises is not caught
        /// here.
        /// </summary>
        private string flipFlopProcess(string flip)
        {
            string flop = string.Empty;
            // A new security manager is created on every call, and nothing is kept between
            // decryptions.
            WELSANOR.MainSecurityManager mainSecurityObj = new WELSANOR.MainSecurityManager();
            flop = mainSecurityObj.StringDecrypt(flip, VeltaTec.flipFlop);
            return flop;
        }
    }
}
