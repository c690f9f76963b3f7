/*
 * Reads general-ledger rows through MyDatabaseContext and either copies every row into a list of
 * LedgerTable objects or returns only the highest row Id. Both methods replace the shared dbMyDB
 * field with a new context, open its connection, and close it in a finally block. Errors are shown
 * in a message box instead of being thrown, so callers get a partial list or 0.
 */
using System;
using System.Data.SqlClient;
using System.Windows;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Business_Layer
{
  internal partial class DBase
  {
    public List<LedgerTable> readGLLedger()
    {
      // Each row gets a new LedgerTable, so items already added to the list are not overwritten by
      // later rows.
      LedgerTable lTable = null;
      List<LedgerTable> lTableList = new List<LedgerTable>();
      try
      {
        dbMyDB = new MyDatabaseContext(strConnString);
        dbMyDB.Connection.Open();

        // The query is deferred; it runs against the database only when the foreach below
        // enumerates it, which is why the connection must still be open there.
        var itemGLList = from itemGL in dbMyDB.GL_Ledger
                         orderby itemGL.Id
                         select new
                         {
                           AdditionalEntryDesc = itemGL.AdditionalEntryDesc,
                           CheckNumber = itemGL.CheckNumber,
                           EntryDate = itemGL.EntryDate,
                           Id = itemGL.Id,
                           IdMainCheckRegister = itemGL.IdMainCheckRegister,
                           IdJournal = itemGL.IdJournal,
                           IdVendor = itemGL.IdVendor,
                           InvoiceDate = itemGL.InvoiceDate,
                           InvoiceNumber = itemGL.InvoiceNumber,
                           LedgerTypeEntries = itemGL.LedgerTypeEntries,
                           TotalAmount = itemGL.TotalAmount,
                           VendorItemDesc = itemGL.VendorItemDesc,
                           PostID = itemGL.PostID,
                           ChangedDate = itemGL.ChangedDate,
                           CreateDate = itemGL.CreateDate,
                           UserID = itemGL.UserID

                         };

        foreach (var itemGL in itemGLList)
        {
          lTable = new LedgerTable();

          lTable.checkNumber = itemGL.CheckNumber;
          // A null TotalAmount leaves the LedgerTable field at its default value.
          if (itemGL.TotalAmount.HasValue)
            lTable.totalAmount = itemGL.TotalAmount.Value;
          lTable.vendorItemDesc = itemGL.VendorItemDesc;
          lTable.additionalEntryDesc = itemGL.AdditionalEntryDesc;
          lTable.id = itemGL.Id;

          if(itemGL.EntryDate.HasValue)
            lTable.entryDate = itemGL.EntryDate.Value;
          if (itemGL.IdVendor.HasValue)
            lTable.idVendor = itemGL.IdVendor.Value;
          if (itemGL.IdJournal.HasValue)
            lTable.idJournal = itemGL.IdJournal.Value;

          lTable.invoiceNumber = itemGL.InvoiceNumber;

          if (itemGL.InvoiceDate.HasValue)
            lTable.invoiceDate = itemGL.InvoiceDate.Value;
          if (itemGL.IdMainCheckRegister.HasValue)
            lTable.idMainCheckRegister = itemGL.IdMainCheckRegister.Value;
          // The module name is derived from the entry type only when a type is present; otherwise
          // fromModule keeps its default.
          if (itemGL.LedgerTypeEntries.HasValue)
          {
            lTable.ledgerTypeEntries = itemGL.LedgerTypeEntries.Value;
            lTable.fromModule = getModuleName(lTable.ledgerTypeEntries);
          }
          if (itemGL.PostID.HasValue)
            lTable.postID = itemGL.PostID.Value;
          // The two date columns are assigned as nullable values rather than through .Value.
          if (itemGL.CreateDate.HasValue)
            lTable.createDate = itemGL.CreateDate;
          if (itemGL.ChangedDate.HasValue)
            lTable.changedDate = itemGL.ChangedDate;
          if (itemGL.UserID.HasValue)
            lTable.userID = itemGL.UserID.Value;

          lTableList.Add(lTable);
        }
        
      }
      catch (Exception ex)
      {
        // Rows read before the failure stay in the list, so the caller may receive a partial
        // ledger.
        System.Windows.Forms.MessageBox.Show(ex.Message, "readGLLedger");
      }
      finally
      {
        dbMyDB.Connection.Close();
      }
       
      return lTableList;
    }


    /// <summary>
    /// Uses the connection string passed by the caller, not strConnString, and leaves dbMyDB
    /// pointing at this new context.
    /// </summary>
    public long readGLLedgerLastIdEntry(string companyConnString)
    {
      try
      {
        dbMyDB = new MyDatabaseContext(companyConnString);
        dbMyDB.Connection.Open();

        // Every Id is loaded in ascending order, so the last element is the largest, e.g. Ids 3, 7
        // and 12 give 12.
        var itemGLList = (from itemGL in dbMyDB.GL_Ledger
                          orderby itemGL.Id
                          select new
                          {
                            Id = itemGL.Id
                          }).ToList();

        // An empty ledger yields 0.
        if (itemGLList != null && itemGLList.Count > 0)
          return (itemGLList[itemGLList.Count - 1].Id);
        else
          return 0;
        
      }
      catch (Exception ex)
      {
        // After an error the method falls through to return 0, the same result as an empty ledger.
        System.Windows.Forms.MessageBox.Show(ex.Message, "readGLLedgerLastIdEntry");
      }
      finally
      {
        dbMyDB.Connection.Close();
      }

      return 0;
    }

  }
}
