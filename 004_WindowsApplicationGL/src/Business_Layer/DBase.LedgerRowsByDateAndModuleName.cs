/*
 * Reads ledger rows whose entry date falls in a range from a LINQ to SQL database into new
 * GL_Ledger objects, and maps a numeric type code to a module name. readGL_Ledger puts a new
 * context in the shared dbMyDB field, opens its connection, projects the matching columns and
 * copies each row into a fresh entity. Errors are shown in a message box, and the rows copied
 * before the failure are still returned. getModuleName works on its own and does not touch the
 * database.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Linq;
using C1.C1Report;
using System.Windows.Forms;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Both bounds are inclusive and compare the full DateTime, so an endDate at midnight
        /// leaves out later entries on that day.
        /// </summary>
        public List<GL_Ledger> readGL_Ledger(string ledgerConnString, DateTime startDate, DateTime endDate)
        {
            List<GL_Ledger> _Ledger = new List<GL_Ledger>();
            GL_Ledger or = null;
            try
            {
                // The context replaces whatever dbMyDB held before, and the finally block closes
                // the connection through that same field.
                dbMyDB = new MyDatabaseContext(ledgerConnString);
                dbMyDB.Connection.Open();
                Table<GL_Ledger> ledger = dbMyDB.GL_Ledger;
                // The query runs only when the foreach enumerates it, so query errors also land in
                // the catch block.
                var ledger1 = (from d in ledger
                               where d.EntryDate >= startDate && d.EntryDate <= endDate
                               select new { d.AdditionalEntryDesc, d.CheckNumber, d.EntryDate, d.Id, d.IdMainCheckRegister, d.IdJournal, d.IdVendor, d.InvoiceDate, d.InvoiceNumber, d.LedgerTypeEntries, d.TotalAmount, d.VendorItemDesc, d.PostID, d.ChangedDate, d.CreateDate, d.UserID });

                foreach (var l in ledger1)
                {
                    or = new GL_Ledger();
                    or.CheckNumber = l.CheckNumber;
                    // TotalAmount is read without a HasValue check, so a null amount throws and
                    // ends the loop in the catch block.
                    or.TotalAmount = new Decimal?(l.TotalAmount.Value);
                    or.VendorItemDesc = l.VendorItemDesc;
                    or.AdditionalEntryDesc = l.AdditionalEntryDesc;
                    or.Id = l.Id;
                    // Nullable columns are copied only when they hold a value; otherwise the new
                    // object keeps its default.
                    if (l.EntryDate.HasValue)
                        or.EntryDate = new DateTime?(l.EntryDate.Value);
                    if (l.IdVendor.HasValue)
                        or.IdVendor = new long?(l.IdVendor.Value);
                    if (l.IdJournal.HasValue)
                        or.IdJournal = new long?(l.IdJournal.Value);
                    or.InvoiceNumber = l.InvoiceNumber;
                    if (l.InvoiceDate.HasValue)
                    { or.InvoiceDate = new DateTime?(l.InvoiceDate.Value); }
                    if (l.IdMainCheckRegister.HasValue)
                        or.IdMainCheckRegister = new long?(l.IdMainCheckRegister.Value);
                    if (l.LedgerTypeEntries.HasValue)
                        or.LedgerTypeEntries = new short?(l.LedgerTypeEntries.Value);
                    if (l.PostID.HasValue)
                        or.PostID = new long?(l.PostID.Value);
                    if (l.CreateDate.HasValue)
                        or.CreateDate = l.CreateDate;
                    if (l.ChangedDate.HasValue)
                        or.ChangedDate = l.ChangedDate;
                    if (l.UserID.HasValue)
                        or.UserID = l.UserID;

                    _Ledger.Add(or);

                }
            }
            catch (Exception err)
            {
                MessageBox.Show(err.Message, "GL_LedgerToExcell__UI::saveLedgersHistoricalIntoDatabase()-DBase");
            }
            finally { dbMyDB.Connection.Close(); }
            // The list is empty if the failure came before the first row.
            return _Ledger;
        }
        /// <summary>
        /// Codes 2 and 3 both give "YearLedger", and any code outside 1 to 7, such as 0 or 8, gives
        /// an empty string.
        /// </summary>
        public string getModuleName(int type)
        {
            if (type == 1
                )
                return "HistoricalLedger";
            else if (type == 2 || type == 3)
                return "YearLedger";
            else if (type == 4)
                return "Vendors";
            else if (type == 5)
                return "Customers";
            else if (type == 6)
                return "FixedAssets";
            else if (type == 7)
                return "Journals";
            else
                return string.Empty;
        }
    }
}
