/*
 * Turns ledger detail lines into flat report rows by joining each ledger header to its detail
 * lines and to the chart of accounts. The query runs through a new context that is also stored in
 * the shared dbMyDB field, and the finally block closes that field's connection. A failure is
 * shown in a message box and the list is returned as it stands.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
	internal partial class DBase
	{
		/// <summary>
		/// Reads the ledger report rows: each detail line becomes one row keyed by year, account,
		/// department and credit side, with its amount in exactly one month column.
		/// </summary>
		public List<object> getAll()
		{
			List<object> list = new List<object>();
			try
			{
				// The same context goes into the local and the shared field, so the finally block
				// closes the connection this query used.
				MyDatabaseContext myDatabaseContext = dbMyDB = new MyDatabaseContext(strConnString);
				// Tracking is turned off because the rows are only read, never updated.
				myDatabaseContext.ObjectTrackingEnabled = false;
				Table<GL_Ledger> iDDS = dbMyDB.GL_Ledger;
				Table<GL_LedgerDetails> iDDS2 = dbMyDB.GL_LedgerDetails;
				// The query runs as AddRange enumerates it. Inner joins drop details whose
				// IdLedger or IdAccount matches nothing.
				list.AddRange(from GL_Ledger l in iDDS
					join GL_LedgerDetails ld in iDDS2 on (long?)l.Id equals ld.IdLedger
					select new
					{
						ledger = l,
						ledgerDetails = ld
					} into joinedTables
					join GL_ChartOfAccounts table3 in dbMyDB.GL_ChartOfAccounts on joinedTables.ledgerDetails.IdAccount equals (long?)table3.Id
					select new
					{
						// Year and month come from the header's EntryDate. For example, a 250
						// detail dated in March gives mar = 250 and 0 in the other eleven months.
						year = joinedTables.ledger.EntryDate.Value.Year,
						Account = table3.AccountNumber,
						dept = joinedTables.ledgerDetails.IdDepartment,
						credit = joinedTables.ledgerDetails.Credit,
						idLedger = joinedTables.ledgerDetails.IdLedger,
						jan = ((joinedTables.ledger.EntryDate.Value.Month == 1) ? joinedTables.ledgerDetails.Amount : 0),
						feb = ((joinedTables.ledger.EntryDate.Value.Month == 2) ? joinedTables.ledgerDetails.Amount : 0),
						mar = ((joinedTables.ledger.EntryDate.Value.Month == 3) ? joinedTables.ledgerDetails.Amount : 0),
						abr = ((joinedTables.ledger.EntryDate.Value.Month == 4) ? joinedTables.ledgerDetails.Amount : 0),
						may = ((joinedTables.ledger.EntryDate.Value.Month == 5) ? joinedTables.ledgerDetails.Amount : 0),
						jun = ((joinedTables.ledger.EntryDate.Value.Month == 6) ? joinedTables.ledgerDetails.Amount : 0),
						jul = ((joinedTables.ledger.EntryDate.Value.Month == 7) ? joinedTables.ledgerDetails.Amount : 0),
						aug = ((joinedTables.ledger.EntryDate.Value.Month == 8) ? joinedTables.ledgerDetails.Amount : 0),
						sep = ((joinedTables.ledger.EntryDate.Value.Month == 9) ? joinedTables.ledgerDetails.Amount : 0),
						oct = ((joinedTables.ledger.EntryDate.Value.Month == 10) ? joinedTables.ledgerDetails.Amount : 0),
						nov = ((joinedTables.ledger.EntryDate.Value.Month == 11) ? joinedTables.ledgerDetails.Amount : 0),
						dec = ((joinedTables.ledger.EntryDate.Value.Month == 12) ? joinedTables.ledgerDetails.Amount : 0)
					});
			}
			catch (Exception ex)
			{
				// The exception is only displayed, so callers get a list that may be empty or
				// partial.
				MessageBox.Show(ex.Message, "Load");
			}
			finally
			{
				// This runs on success and on failure, so the connection does not stay open.
				dbMyDB.Connection.Close();
			}
			// The items are anonymous objects, so callers read their fields by data binding or
			// reflection.
			return list;
		}
	}
}
