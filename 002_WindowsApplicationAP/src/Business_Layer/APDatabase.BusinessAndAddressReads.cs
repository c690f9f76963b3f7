/*
 * Reads accounts-payable payment detail rows, the business profile and an address record into
 * plain objects through LINQ queries. Each method first replaces the shared db field with a new
 * context built from connectionString. Errors go to a message box instead of being thrown, so
 * callers get a fallback value: an empty list, a blank object or null.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
namespace WindowsApplication_AP.Business_Layer
{
	internal partial class APDatabase
	{
		/// <summary>
		/// Returns each detail row for the ledger id, with null IdAPLedger and IdAPPayments mapped
		/// to 0; on failure the list stays empty.
		/// </summary>
		public List<APPaymentDetails> readAPPaymentDetailsByIdAPLedger(long idAPLedger)
		{
			List<APPaymentDetails> result = new List<APPaymentDetails>();
			try
			{
				db = new MyDatabaseContext(connectionString);
				result = (from x in db.AP_PaymentDetails
						  where x.IdAPLedger == idAPLedger
						  select new APPaymentDetails
						  {
							  amtDiscount = (decimal)x.AmtDiscount,
							  amtDue = (decimal)x.AmtDue,
							  amtPaid = (decimal)x.AmtPaid,
							  description = x.Description,
							  id = x.Id,
							  idAPLedger = x.IdAPLedger ?? 0,
							  idAPPayments = x.IdAPPayments ?? 0,
							  invoiceDate = x.InvoiceDate,
							  invoiceNumber = x.InvoiceNumber
						  }).ToList<APPaymentDetails>();
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message, "清單失敗");
			}
			return result;
		}
		public MainBusinessInfo readMainBusinessInfo()
		{
			// Kept only if the query throws; an empty table makes FirstOrDefault return null, so
			// callers must handle both.
			MainBusinessInfo result = new MainBusinessInfo();
			try
			{
				db = new MyDatabaseContext(connectionString);
				// No ordering is applied, so this takes whichever row the query yields first.
				result = (from x in db.Main_BusinessInfo
						  select new MainBusinessInfo
						  {
							  businessID = x.BusinessID,
							  federalID = x.FederalID,
							  businessName = x.BusinessName,
							  ownerName = x.OwnerName,
							  id = ((long?)x.Id == null) ? 0 : x.Id,
							  idAddressInfo = x.IdAddressInfo ?? 0,
							  customerOwner = x.CustomerOwner
						  }).FirstOrDefault<MainBusinessInfo>();
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message, "讀取MainBusinessInfo失敗");
			}
			return result;
		}
		public MainAddressInfo readMainAddressInfo(long id)
		{
			// Stays null when no row matches id or the query fails.
			MainAddressInfo result = null;
			try
			{
				try
				{
					db = new MyDatabaseContext(connectionString);
					// Opened here and closed in the finally block, so the connection is released
					// even after an error.
					db.Connection.Open();
					result = (from x in db.Main_AddressInfo
							  where x.Id == id
							  select new MainAddressInfo
							  {
								  address1 = x.Address1,
								  address2 = x.Address2,
								  contactPerson = x.ContactPerson,
								  city = x.City,
								  state = x.State,
								  zip = x.Zip,
								  phone = x.Phone,
								  fax = x.Fax,
								  email = x.Email,
								  id = x.Id
							  }).FirstOrDefault<MainAddressInfo>();
				}
				catch (Exception ex)
				{
					MessageBox.Show(ex.Message, "讀取MainAddressInfo失敗");
				}
			}
			finally
			{
				db.Connection.Close();
			}
			return result;
		}
	}
}
