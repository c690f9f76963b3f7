/*
 * Reads payroll and vendor data for one company from its database. Each method gets a connection
 * path from PublicVariables for the given company id, opens its own MyDatabaseContext, runs a
 * single query and copies the result into a plain object or total. PayQuary sums pay amounts;
 * getAdrressInfo and the two vendor lookups copy one row into AddressInfo or Vendor and return a
 * newly constructed, unfilled object when no row matches. Only getAdrressInfo catches exceptions;
 * the others let them reach the caller.
 */
using System;
using System.Linq;
using System.Windows.Forms;

namespace TorsaVan
{
    partial class DataUtilities
    {

        /// <summary>
        /// Adds up the employee's regular pay lines for one state whose check falls between begDate
        /// and endDate, inclusive at both ends.
        /// </summary>
        public decimal PayQuary(string cmpId, long EmpID, DateTime begDate, DateTime endDate, string mState)
        {

            EmployeeInfo eim = new EmployeeInfo();
            Checkreg car = new Checkreg();
            BusinessInfo bii = new BusinessInfo();

            // The connection path depends on cmpId, so each call reads only that company's
            // database.
            PublicVariables pv = new PublicVariables(cmpId);
            string con = pv.GetPath();
            MyDatabaseContext db = new MyDatabaseContext(con);
            var pis = db.PR_PayInformation;
            var pts = db.PR_PayType;

            // Keeps pay lines whose check has CheckType 2 and a CheckDate inside the range, whose
            // SUICode or StateOtherCode equals mState, whose PayType is true and whose employee's
            // EmpType is not 3. The query does not filter by employee, so rows for every employee
            // are fetched.
            var qEmployeess = from p in pis
                              join pt in pts on p.IdDescription equals pt.IdDescription
                              where (p.Main_CheckRegister.CheckDate >= begDate
                              && p.Main_CheckRegister.CheckDate <= endDate
                               && p.Main_CheckRegister.CheckType.Equals(2)) &&
                                ((p.SUICode == mState) || (p.StateOtherCode == mState)) && (p.PayType == true) &&
                                (p.Main_CheckRegister.PR_EmployeeInfo.EmpType != 3)

                              select new
                              {
                                  empID = p.Main_CheckRegister.IdEmployee,
                                  CheckDate = p.Main_CheckRegister.CheckDate,
                                  PostId = p.PostID,
                                  SUICode = p.SUICode,
                                  StateOtherCode = p.StateOtherCode,
                                  SUI = pt.SUI,
                                  SDI = pt.SDI,
                                  PayType = p.PayType,
                                  TaxMethod = p.TaxMethod,
                                  TotalAmount = p.TotalAmount
                              };

            // ToList runs the query against the database; the employee filter below then works on
            // rows already in memory.
            var list4 = qEmployeess.ToList();

            decimal total = 0;
            foreach (var it in list4)
            {
                // A null TotalAmount adds zero. For example, lines of 100, null and 250.50 for
                // EmpID give 350.50. Lines of other employees are skipped, and no match returns 0.
                if (it.empID == EmpID) total += it.TotalAmount ?? 0;
            }
            return total;
        }
        /// <summary>
        /// Returns the address row with the given Id copied into an AddressInfo, or an AddressInfo
        /// with default fields when none matches.
        /// </summary>
        public AddressInfo getAdrressInfo(long id, string cmpId)
        {
            AddressInfo addressInfo = new AddressInfo();
            PublicVariables pv = new PublicVariables(cmpId);
            string con = pv.GetPath();
            try
            {
                MyDatabaseContext db = new MyDatabaseContext(con);
                var mData = from w in db.Main_AddressInfo
                            where w.Id == id
                            select w;
                // Each matching row overwrites every field, so if several rows matched, the last
                // one enumerated would win.
                foreach (Main_AddressInfo a in mData)
                {
                    addressInfo.address1 = a.Address1;
                    addressInfo.address2 = a.Address2;
                    addressInfo.city = a.City;
                    addressInfo.state = a.State;
                    addressInfo.zip = a.Zip;
                    addressInfo.phone = a.Phone;
                    addressInfo.fax = a.Fax;
                    addressInfo.email = a.Email;
                    addressInfo.id = a.Id;
                    addressInfo.contactPerson = a.ContactPerson;
                }
            }
            catch (Exception ex)
            {
                // The error is only shown to the user; the method still returns the AddressInfo,
                // which may be partly filled or empty.
                MessageBox.Show(ex.Message, "Exception - getAdrressInfo(long id)");
            }
            return addressInfo;
        }
        /// <summary>
        /// Looks the vendor up by its numeric Id. Unlike getAdrressInfo there is no try block, so
        /// database errors reach the caller.
        /// </summary>
        public Vendor getVendorInfo(string cmpId, long vendorID)
        {
            Vendor vendor = new Vendor();
            BusinessInfo bi = new BusinessInfo();
            PublicVariables pv = new PublicVariables(cmpId);
            string con = pv.GetPath();
            MyDatabaseContext db = new MyDatabaseContext(con);
            var mData = from w in db.Main_Vendors
                        where w.Id == vendorID
                        select w;
            foreach (Main_Vendors m in mData)
            {
                vendor.AccountNumber = m.AccountNumber;
                vendor.Comments = m.Comments;
                // Nullable columns are copied only when they hold a value; otherwise the Vendor
                // keeps its default for that field.
                if (m.PaymentTermsDays != null)
                {
                    vendor.PaymentTermsDays = (int)m.PaymentTermsDays;
                }
                if (m.DiscountPercentage != null)
                {
                    vendor.DiscountPercentage = (float)m.DiscountPercentage;
                }
                if (m.DaysForDiscount != null)
                {
                    vendor.DaysForDiscount = (int)m.DaysForDiscount;
                }
                if (m.FederalID != null)
                {
                    vendor.FederalID = m.FederalID;
                }
                vendor.Type1099 = m.Type1099;
                vendor.BoxNumber1099 = m.BoxNumber1099;
                vendor.VendorName = m.VendorName;
                vendor.VendorID = m.VendorID;
                // This value is the Id that getAdrressInfo takes to load the vendor's address.
                vendor.idAddressInfo = (long)m.IdAddressInfo;
                vendor.id = m.Id;
            }
            return vendor;
        }
        /// <summary>
        /// Same mapping as getVendorInfo, but matched on the VendorID string. If several vendors
        /// share that VendorID, the last one enumerated fills the result; if none match, an
        /// unfilled Vendor is returned.
        /// </summary>
        public Vendor getVendorInfoByvendorID(string cmpId, string vendorID)
        {
            Vendor vendor = new Vendor();
            BusinessInfo bi = new BusinessInfo();
            PublicVariables pv = new PublicVariables(cmpId);
            string con = pv.GetPath();
            MyDatabaseContext db = new MyDatabaseContext(con);
            var mData = from w in db.Main_Vendors
                        where w.VendorID == vendorID
                        select w;
            foreach (Main_Vendors m in mData)
            {
                vendor.AccountNumber = m.AccountNumber;
                vendor.Comments = m.Comments;
                if (m.PaymentTermsDays != null)
                {
                    vendor.PaymentTermsDays = (int)m.PaymentTermsDays;
                }
                if (m.DiscountPercentage != null)
                {
                    vendor.DiscountPercentage = (float)m.DiscountPercentage;
                }
                if (m.DaysForDiscount != null)
                {
                    vendor.DaysForDiscount = (int)m.DaysForDiscount;
                }
                // A null FederalID leaves the Vendor's own default in place rather than copying
                // null.
                if (m.FederalID != null)
                {
                    vendor.FederalID = m.FederalID;
                }
                vendor.Type1099 = m.Type1099;
                vendor.BoxNumber1099 = m.BoxNumber1099;
                vendor.VendorName = m.VendorName;
                vendor.VendorID = m.VendorID;
                vendor.idAddressInfo = (long)m.IdAddressInfo;
                vendor.id = m.Id;
            }
            return vendor;
        }

    }
}
