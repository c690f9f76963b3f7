/*
 * Both methods read every GL_Ledger row, in ascending Id order, from the database named by the
 * connection string and return the rows as a list. readGLLedger copies each row into a LedgerTable
 * one at a time and skips nullable columns that are null. readGLLedgerConsolidated first loads
 * vendors through readMainVendors, then builds LedgerConsolidateTable rows in one query, turning
 * nulls into zero. Both methods replace the shared dbMyDB field with a new context, show any
 * exception in a message box, and close the connection in finally. Each returns whatever list it
 * holds at that point.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        #region Functions


        [MethodImpl(MethodImplOptions.NoInlining)]
        public List<LedgerTable> readGLLedger(string companyConnString)
        {
            
            LedgerTable reg = null;
            List<LedgerTable> ledgers = new List<LedgerTable>();

            try
            {

                dbMyDB = new MyDatabaseContext(companyConnString);
                dbMyDB.Connection.Open();


                // The projection selects only the listed columns, and ordering by Id fixes the
                // list order, for example Ids 3, 7, 12.
                var ledgerq = from ml in dbMyDB.GL_Ledger
                              orderby ml.Id
                              select new
                              {
                                  ml.AdditionalEntryDesc,
                                  ml.CheckNumber,
                                  ml.EntryDate,
                                  ml.Id,
                                  ml.IdMainCheckRegister,
                                  ml.IdJournal,
                                  ml.IdVendor,
                                  ml.InvoiceDate,
                                  ml.InvoiceNumber,
                                  ml.LedgerTypeEntries,
                                  ml.TotalAmount,
                                  ml.VendorItemDesc,
                                  ml.PostID,
                                  ml.ChangedDate,
                                  ml.CreateDate,
                                  ml.UserID
                              };

                foreach (var e in ledgerq)
                {
                    reg = new LedgerTable();

                    reg.checkNumber = e.CheckNumber;
                    // TotalAmount has no null check, unlike most nullable columns here. A null
                    // throws and goes to the catch, and the method returns only the rows added
                    // before it.
                    reg.totalAmount = e.TotalAmount.Value;
                    reg.vendorItemDesc = e.VendorItemDesc;
                    reg.additionalEntryDesc = e.AdditionalEntryDesc;
                    reg.id = e.Id;                    
                    // A nullable column that is null leaves the property at its default value
                    // instead of failing.
                    if (e.EntryDate != null) reg.entryDate = e.EntryDate.Value;
                    if (e.IdVendor != null) reg.idVendor = e.IdVendor.Value;
                    if (e.IdJournal != null) reg.idJournal = e.IdJournal.Value;                                                            
                    reg.invoiceNumber = e.InvoiceNumber;
                    if (e.InvoiceDate != null) reg.invoiceDate = e.InvoiceDate.Value;
                    if (e.IdMainCheckRegister != null) reg.idMainCheckRegister = e.IdMainCheckRegister.Value;                    
                    if (e.LedgerTypeEntries != null) reg.ledgerTypeEntries = e.LedgerTypeEntries.Value;
                    if (e.PostID != null) reg.postID = e.PostID.Value;                  
                    // CreateDate and ChangedDate are assigned without .Value, so the null check
                    // only skips a null assignment.
                    if (e.CreateDate != null) reg.createDate = e.CreateDate;
                    if (e.ChangedDate != null) reg.changedDate = e.ChangedDate;
                    if (e.UserID != null) reg.userID = e.UserID.Value;

                    // Rows are added one by one, so a failure partway still returns the earlier
                    // rows.
                    ledgers.Add(reg);
                }


            }
            catch (System.Exception e)
            {

                // The exception is shown to the user instead of being rethrown, so callers cannot
                // tell a failed read from a short table.
                MessageBox.Show(e.Message, "Error de Base de Datos EF 6");

            }
            finally
            {
                // The connection closes whether the read succeeded or failed.
                dbMyDB.Connection.Close();
            }

            return ledgers;
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        public List<LedgerConsolidateTable> readGLLedgerConsolidated(string ledgerConnString)
        {
            // This fills the shared vendors field with the same connection string before this
            // method's own context is opened.
            vendors = readMainVendors(ledgerConnString);

            List<LedgerConsolidateTable> cons = new List<LedgerConsolidateTable>();

            try
            {
                

                dbMyDB = new MyDatabaseContext(ledgerConnString);
                dbMyDB.Connection.Open();


                cons = (from ml in dbMyDB.GL_Ledger
                        orderby ml.Id
                        select new LedgerConsolidateTable
                        {                                                             
                            additionalEntryDesc = ml.AdditionalEntryDesc,
                            changedDate = ml.ChangedDate,
                            checkNumber = ml.CheckNumber,
                            createDate = ml.CreateDate,
                            entryDate = ml.EntryDate,
                            id = ml.Id,
                            idJournal = ml.IdJournal == null ? 0 : (long)ml.IdJournal,
                            idVendor = ml.IdVendor == null ? 0 : (long)ml.IdVendor,                            
                            invoiceDate = ml.InvoiceDate,
                            invoiceNumber = ml.InvoiceNumber,                            
                            ledgerTypeEntries = ml.LedgerTypeEntries == null ? (short)0 : (short)ml.LedgerTypeEntries,
                            postID = ml.PostID == null ? 0 : (long)ml.PostID,
                            totalAmount = (decimal)ml.TotalAmount,
                            userID = ml.UserID == null ? (short)0 : (short)ml.UserID,
                            vendorID = getVendorId(ml.IdVendor),
                            vendorItemDesc = ml.VendorItemDesc                            
                        }).ToList();

            }
            catch (System.Exception e)
            {

                MessageBox.Show(e.Message, "Error de Base de Datos EF 6");

            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            // The list is empty if the query threw before ToList finished.
            return cons;
        }


        #endregion Functions


    }
}
