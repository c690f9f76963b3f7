/*
 * Reads 1099 records from a per-company database. One method lists the vendor IDs that have active
 * (not corrected, not void) records for a year and form type. The other returns the corrected
 * record for one vendor, year and form type, copied into a new Main1099. Both resolve the database
 * path from the company ID through PublicVariables and open a fresh MyDatabaseContext on each
 * call, so they share no state and can be called in any order.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TorsaVan
{
    partial class DataUtilities
    {
        /// <summary>
        /// NoInlining keeps the JIT from inlining this method, so it always runs as its own call
        /// frame.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]

        public List<long> getVendorList(string cmpId, string formType, string taxYr)
        {
            List<long> listIds = new List<long>();
            PublicVariables pv = new PublicVariables(cmpId);
            // The company ID picks which database the context opens, so IDs from one company never
            // mix with another's.
            string Dorvolio_db = pv.GetPath();
            var dbMyDB = new MyDatabaseContext(Dorvolio_db);

            // Keeps only rows whose VendorID also appears in Main_Vendors, so records for vendors
            // missing from that table are dropped. No Distinct is applied, so a vendor with two
            // matching rows (for example two box numbers) appears twice in the list. An empty list
            // means nothing matched.
            listIds = dbMyDB.Main_1099.Where(p => p.Year == Int32.Parse(taxYr) && p.Type1099 == formType && p.Corrected == false
            && p.Void == false && dbMyDB.Main_Vendors.Any(v1 => v1.Id == p.VendorID)).Select(p => p.VendorID).ToList();
            return listIds;

        }
			
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Main1099 getCorrectedEntry(string companyID, string taxYr,long idVendor, string formType)
        {
            Main1099 item = new Main1099();
            PublicVariables pv = new PublicVariables(companyID);
            string Dorvolio_db = pv.GetPath();
            var dbMyDB = new MyDatabaseContext(Dorvolio_db);

            // Unlike getVendorList, this does not check Main_Vendors or the Void flag, so a
            // corrected row that is also void is still returned.
            var Vendor_Id = dbMyDB.Main_1099.Where(p => p.Corrected == true && p.VendorID == idVendor && p.Type1099 == formType && p.Year == Int32.Parse(taxYr)).ToList();
            // Each matching row overwrites every field of item, so with several corrected rows the
            // last one in query order wins. With none, the freshly constructed Main1099 is
            // returned with its default values.
            foreach (var vendor in Vendor_Id)
            {
                item.id = vendor.Id;
                item.Year = Int32.Parse(vendor.Year.ToString());
                item.VendorID = Int64.Parse(vendor.VendorID.ToString());
                item.Type1099 = vendor.Type1099;
                item.BoxNumber = vendor.BoxNumber;
                item.Void = vendor.Void;
                item.Corrected = vendor.Corrected;
                // Amounts are copied by formatting to text and parsing back as float, so they end
                // up with float precision.
                item.TotalAmount = float.Parse(vendor.TotalAmount.ToString());
                item.FederalAmount = float.Parse(vendor.FederalAmount.ToString());
                item.VendorBoxAmount = float.Parse(vendor.VendorBoxAmount.ToString());
                // Payroll is read through .Value, so a matched row whose Payroll is null throws
                // InvalidOperationException here.
                item.Payroll = vendor.Payroll.Value;
                // Null text fields become empty strings, so callers reading Field1 to Field36 of a
                // matched row never see null.
                item.Field1 = vendor.Field1 == null ? "" : vendor.Field1;
                item.Field2 = vendor.Field2 == null ? "": vendor.Field2;
                item.Field3 = vendor.Field3 == null ? "" : vendor.Field3;
                item.Field4 = vendor.Field4 == null ? "" : vendor.Field4;
                item.Field5 = vendor.Field5 == null ? "" : vendor.Field5;
                item.Field6 = vendor.Field6 == null ? "" : vendor.Field6;
                item.Field7 = vendor.Field7 == null ? "" : vendor.Field7;
                item.Field8 = vendor.Field8 == null ? "" : vendor.Field8;
                item.Field9 = vendor.Field9 == null ? "" : vendor.Field9;
                item.Field10 = vendor.Field10 == null ? "" : vendor.Field10;
                item.Field11 = vendor.Field11 == null ? "" : vendor.Field11;
                item.Field12 = vendor.Field12 == null ? "" : vendor.Field12;
                item.Field13 = vendor.Field13 == null ? "" : vendor.Field13;
                item.Field14 = vendor.Field14 == null ? "" : vendor.Field14;
                item.Field15 = vendor.Field15 == null ? "" : vendor.Field15;
                item.Field16 = vendor.Field16 == null ? "" : vendor.Field16;
                item.Field17 = vendor.Field17 == null ? "" : vendor.Field17;
                item.Field18 = vendor.Field18 == null ? "" : vendor.Field18;
                item.Field19 = vendor.Field19 == null ? "" : vendor.Field19;
                item.Field20 = vendor.Field20 == null ? "" : vendor.Field20;
                item.Field21 = vendor.Field21 == null ? "" : vendor.Field21;
                item.Field22 = vendor.Field22 == null ? "" : vendor.Field22;
                item.Field23 = vendor.Field23 == null ? "" : vendor.Field23;
                item.Field24 = vendor.Field24 == null ? "" : vendor.Field24;
                item.Field25 = vendor.Field25 == null ? "" : vendor.Field25;
                item.Field26 = vendor.Field26 == null ? "" : vendor.Field26;
                item.Field27 = vendor.Field27 == null ? "" : vendor.Field27;
                item.Field28 = vendor.Field28 == null ? "" : vendor.Field28;
                item.Field29 = vendor.Field29 == null ? "" : vendor.Field29;
                item.Field30 = vendor.Field30 == null ? "" : vendor.Field30;
                item.Field31 = vendor.Field31 == null ? "" : vendor.Field31;
                item.Field32 = vendor.Field32 == null ? "" : vendor.Field32;
                item.Field33 = vendor.Field33 == null ? "" : vendor.Field33;
                item.Field34 = vendor.Field34 == null ? "" : vendor.Field34;
                item.Field35 = vendor.Field35 == null ? "" : vendor.Field35;
                item.Field36 = vendor.Field36 == null ? "" : vendor.Field36;

            }
            return item;
        }
    }
}
