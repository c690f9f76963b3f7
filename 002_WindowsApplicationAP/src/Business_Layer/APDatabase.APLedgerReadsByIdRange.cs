/*
 * Reads accounts-payable ledger rows whose key falls within an inclusive range and maps them into
 * APLedger objects. The two methods differ only in the filtered column: the general-ledger link
 * (IdLedger) or the row's own Id. Each call replaces the shared db field with a new context built
 * from connectionString. Any exception is shown in a message box, and the caller gets an empty
 * list instead.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
	internal partial class APDatabase
	{
		#region Methods


		/// <summary>
		/// Both bounds are inclusive: start 10 and end 12 matches IdLedger 10, 11 and 12, while
		/// start greater than end matches nothing. Rows with a null IdLedger fail both comparisons
		/// and are left out.
		/// </summary>
		public List<APLedger> ReadAPLedgerEntriesByIdGLLedger(long idGLLedgerStart, long idGLLedgerEnd)
		{
			List<APLedger> result = new List<APLedger>();
			try
			{

				db = new MyDatabaseContext(connectionString);
				result = (from q in db.AP_Ledger
						  where q.IdLedger >= idGLLedgerStart && q.IdLedger <= idGLLedgerEnd
						  select new APLedger
						  {
							  // Null vendor and ledger ids map to 0, and null paid, posted and
							  // recurring flags map to false.
							  balance = (decimal)q.Balance,
							  originalAmount = (decimal)q.OriginalAmount,
							  dueDate = q.DueDate,
							  entryDate = q.EntryDate,
							  id = q.Id,
							  datePostedGL = q.DatePostedGL,
							  idVendor = q.IdVendor ?? 0,
							  idLedger = q.IdLedger ?? 0,
							  invoiceDate = q.InvoiceDate,
							  invoiceNum = q.InvoiceNum,
							  itemDescription = q.ItemDescription,
							  paid = q.Paid ?? false,
							  postedToGL = q.PostedToGL ?? false,
							  reccurring = q.Recurring ?? false,
							  referenceNo = q.ReferenceNo,
							  orderedBy = q.OrderedBy,
							  createdDate = q.CreatedDate,
							  changedDate = q.ChangedDate,
							  vendorItemDesc = q.VendorItemDesc
						  }).ToList<APLedger>();
			}
			catch (Exception ex)
			{
				// The error is shown rather than thrown, so an empty list can mean either no
				// matches or a failed query.
				MessageBox.Show(ex.Message, "A/P Error");
			}

			return result;
		}

		public List<APLedger> readAPLedgerEntries(long idAPLedgerStart, long idAPLedgerEnd)
		{
			List<APLedger> result = new List<APLedger>();
			try
			{

				db = new MyDatabaseContext(connectionString);
				// Same projection as ReadAPLedgerEntriesByIdGLLedger, but the inclusive range
				// applies to the row's own Id.
				result = (from q in db.AP_Ledger
						  where q.Id >= idAPLedgerStart && q.Id <= idAPLedgerEnd
						  select new APLedger
						  {
							  balance = (decimal)q.Balance,
							  originalAmount = (decimal)q.OriginalAmount,
							  dueDate = q.DueDate,
							  entryDate = q.EntryDate,
							  id = q.Id,
							  datePostedGL = q.DatePostedGL,
							  idVendor = q.IdVendor ?? 0,
							  idLedger = q.IdLedger ?? 0,
							  invoiceDate = q.InvoiceDate,
							  invoiceNum = q.InvoiceNum,
							  itemDescription = q.ItemDescription,
							  paid = q.Paid ?? false,
							  postedToGL = q.PostedToGL ?? false,
							  reccurring = q.Recurring ?? false,
							  referenceNo = q.ReferenceNo,
							  orderedBy = q.OrderedBy,
							  createdDate = q.CreatedDate,
							  changedDate = q.ChangedDate,
							  vendorItemDesc = q.VendorItemDesc
						  }).ToList<APLedger>();
			}

			catch (Exception ex)
			{
				MessageBox.Show(ex.Message, "A/P Error");
			}
			return result;
		}

		#endregion Methods
	}
}
