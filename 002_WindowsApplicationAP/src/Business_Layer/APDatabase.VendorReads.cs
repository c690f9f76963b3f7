/*
 * Reads vendor records and their detail lines into the business objects MainVendor and
 * MainVendorDetails for the rest of the application. Each method builds a new MyDatabaseContext
 * from connectionString, stores it in the shared db field, runs one LINQ query, and copies columns
 * into the business object. Nullable numeric columns become 0 and some nullable strings become "".
 * On any exception the message goes to a MessageBox and the caller gets the object or list that
 * was set up before the query.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Returns the vendor whose Id equals id, with every field the type holds, including the
        /// 1099 data and dates.
        /// </summary>
        public MainVendor readMainVendors(long id) {
            // This empty instance is returned only if the query throws; after a successful run
            // FirstOrDefault replaces it, and with null when no row matches.
            MainVendor mainVendor = new MainVendor();
            try
            {
                db = new MyDatabaseContext(connectionString);
                db.Connection.Open();
                // Null columns map to defaults, so a row with DaysForDiscount null and
                // DiscountPercentage null gives 0 days and 0 percent.
                mainVendor = (from mainVendors in db.Main_Vendors
                          where mainVendors.Id == id
                          select new MainVendor
                          {
                              accountNumber = mainVendors.AccountNumber,
                              boxNumber1099 = mainVendors.BoxNumber1099,
                              comments = mainVendors.Comments,
                              numberOfDaysForDiscount = mainVendors.DaysForDiscount == null ? 0 : (int)mainVendors.DaysForDiscount,
                              discountPercentage = mainVendors.DiscountPercentage == null ? 0 : (float)mainVendors.DiscountPercentage,
                              federalId = mainVendors.FederalID == null ? "" : mainVendors.FederalID,
                              id = mainVendors.Id,
                              idAddressInfo = mainVendors.IdAddressInfo == null ? 0 : (long)mainVendors.IdAddressInfo,
                              paymentTerms = mainVendors.PaymentTermsDays == null ? 0 : (int)mainVendors.PaymentTermsDays,
                              type1099 = mainVendors.Type1099 == null ? "" : mainVendors.Type1099,
                              vendorID = mainVendors.VendorID,
                              vendorName = mainVendors.VendorName,
                              createDate = mainVendors.CreateDate,
                              changeDate = mainVendors.ChangedDate

                          }).FirstOrDefault();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error connecting");
            }
            finally
            {
                // Runs after both success and failure, so the connection opened above is closed
                // before returning.
                db.Connection.Close();
            }
            return mainVendor;
        }
        /// <summary>
        /// Returns every vendor with a smaller set of fields; federalId, the 1099 fields and the
        /// dates stay at their defaults.
        /// </summary>
        public List<MainVendor> readMainVendors() {
            // Callers get this empty list when the query throws, not null.
            List<MainVendor> listMainVendors = new List<MainVendor>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                db.Connection.Open();
                // A null VendorID becomes the text "Error" and any other value is trimmed, so "
                // V100 " is returned as "V100".
                listMainVendors = (from mainVendors in db.Main_Vendors
                                   select new MainVendor
                                   {
                                       accountNumber = mainVendors.AccountNumber,
                                       comments = mainVendors.Comments,
                                       numberOfDaysForDiscount = mainVendors.DaysForDiscount == null ? 0 : (int)mainVendors.DaysForDiscount,
                                       discountPercentage = mainVendors.DiscountPercentage == null ? 0 : (float)mainVendors.DiscountPercentage,                                       
                                       id = mainVendors.Id,
                                       idAddressInfo = mainVendors.IdAddressInfo == null ? 0 : (long)mainVendors.IdAddressInfo,
                                       paymentTerms = mainVendors.PaymentTermsDays == null ? 0 : (int)mainVendors.PaymentTermsDays,                                      
                                       vendorID = mainVendors.VendorID == null ? "Error" : mainVendors.VendorID.Trim(),
                                       vendorName = mainVendors.VendorName,                                       

                                   }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error connecting");
            }
            finally
            {
                db.Connection.Close();
            }
            return listMainVendors;
        }
        /// <summary>
        /// Returns the detail lines whose VendorID equals idVendor, or an empty list when none
        /// match or the query throws.
        /// </summary>
        public List<MainVendorDetails> readMainVendorDetails(long idVendor) {
            List<MainVendorDetails> listMainVendors = new List<MainVendorDetails>();
            try
            {
                // Unlike the two vendor reads, this method neither opens nor closes db.Connection
                // itself.
                db = new MyDatabaseContext(connectionString);
                listMainVendors = (from mainVendorDetails in db.Main_VendorDetails
                                   where mainVendorDetails.VendorID == idVendor
                                   select new MainVendorDetails
                                   {
                                       // Null ChartOfAccountsID and DepartmentID values become 0,
                                       // and VendorID is checked for null the same way.
                                       amount = mainVendorDetails.Amount,
                                       chartOfAccountsId = mainVendorDetails.ChartOfAccountsID == null ? 0 : (long)mainVendorDetails.ChartOfAccountsID,
                                       credit = mainVendorDetails.Credit,
                                       departmentID = mainVendorDetails.DepartmentID == null ? 0 : (long)mainVendorDetails.DepartmentID,
                                       id = mainVendorDetails.Id,
                                       vendorID = mainVendorDetails.VendorID == null ? 0 : mainVendorDetails.VendorID

                                   }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error connecting");
            }

            return listMainVendors;
        }
    }
}
