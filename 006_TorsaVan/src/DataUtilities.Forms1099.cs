using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    /// <summary>
    /// The 1099 and payroll reads of the e-file jobs, and the one mapping of the form-type keys.
    /// </summary>
    partial class DataUtilities
    {
        /// <summary>
        /// Boxes of each form that hold its state entries (Main1099.State).
        /// </summary>
        private static readonly Dictionary<string, int[]> stateBoxes = new Dictionary<string, int[]>
        {
            { "1099-B", new[] { 24, 27 } }, { "1099-DIV", new[] { 17, 20 } }, { "1099-INT", new[] { 16, 19 } },
            { "1099-K", new[] { 21, 24 } }, { "1099-OID", new[] { 12, 15 } }, { "1099-R", new[] { 16 } }
        };

        /// <summary>
        /// Boxes of the state income of MISC and NEC (Main1099.State_Income).
        /// </summary>
        private static readonly Dictionary<string, int> stateIncomeBox = new Dictionary<string, int>
        {
            { "1099-MISC", 18 }, { "1099-NEC", 7 }
        };

        /// <summary>
        /// The key the 1099 program stores in Main_1099.Type1099 ("1098", "1098-E", "1099-MISC"...)
        /// for any of the spellings the builders use: "1099MISC", "_1099A", "MISC",
        /// "Form1099MISC", the numeric codes "71", "7780", "10099K".
        /// </summary>
        public static string formTypeKey(string formType)
        {
            string key = formType.Trim().ToUpper().TrimStart('_');
            if (key.StartsWith("FORM"))
                key = key.Substring(4);
            switch (key)
            {
                case "71": return "1099-B";
                case "7780": return "1099-C";
                case "10099K": return "1099-K";
            }
            if (!key.StartsWith("1098") && !key.StartsWith("1099"))
                key = "1099" + key;
            if (key.Length > 4 && key[4] != '-')
                key = key.Insert(4, "-");
            return key;
        }

        /// <summary>
        /// The form name the 1099 transmission writes ("Form1099MISC") for a stored key.
        /// </summary>
        public static string formTypeName(string formType)
        {
            return "Form" + formTypeKey(formType).Replace("-", "");
        }

        public List<Main1099> populate1099byFrmType(string cmpId, string formType, string taxYr)
        {
            return populate1099byFrmType(cmpId, formType, taxYr, false);
        }

        /// <summary>
        /// The company's filed (not corrected, not void) returns of a form for the year; with
        /// dontIncludeUnder those under 600 in total are left out.
        /// </summary>
        public List<Main1099> populate1099byFrmType(string cmpId, string formType, string taxYr, bool dontIncludeUnder)
        {
            string key = formTypeKey(formType);
            int year = Int32.Parse(taxYr);
            MyDatabaseContext db = new MyDatabaseContext(new PublicVariables(cmpId).GetPath());
            var rows = db.Main_1099.Where(p => p.Year == year && p.Type1099 == key && p.Corrected == false && p.Void == false).ToList();
            if (dontIncludeUnder)
                rows = rows.Where(p => (p.TotalAmount ?? 0) >= 600).ToList();
            return rows.Select(copy1099).ToList();
        }

        private static Main1099 copy1099(Main_1099 row)
        {
            Main1099 item = new Main1099();
            item.id = row.Id;
            item.Year = row.Year ?? 0;
            item.VendorID = row.VendorID;
            item.Type1099 = row.Type1099;
            item.BoxNumber = row.BoxNumber ?? "";
            item.Void = row.Void;
            item.Corrected = row.Corrected;
            item.TotalAmount = (float)(row.TotalAmount ?? 0);
            item.FederalAmount = (float)(row.FederalAmount ?? 0);
            item.VendorBoxAmount = (float)(row.VendorBoxAmount ?? 0);
            item.Payroll = row.Payroll ?? false;
            for (int i = 1; i <= 36; i++)
                typeof(Main1099).GetField("Field" + i).SetValue(item, (string)typeof(Main_1099).GetProperty("Field" + i).GetValue(row, null) ?? "");
            item.EmployeeDemoID = row.VendorID;
            item.RecipientsId = row.VendorID;
            string key = formTypeKey(row.Type1099);
            List<string> states = stateBoxes.ContainsKey(key) ? stateBoxes[key].Select(box => field(item, box)).Where(s => s != "").ToList() : new List<string>();
            // A 1099-R return tells whether it has state data by State being set at all; the other
            // forms list the states they hold.
            item.State = states.Count > 0 || key != "1099-R" ? states : null;
            if (stateIncomeBox.ContainsKey(key) && field(item, stateIncomeBox[key]) != "")
                item.State_Income = field(item, stateIncomeBox[key]);
            return item;
        }

        private static string field(Main1099 item, int box)
        {
            return (string)typeof(Main1099).GetField("Field" + box).GetValue(item);
        }

        /// <summary>
        /// How many recipients have a filed return of the form for the year.
        /// </summary>
        public int vendorCount(string cmpId, string taxYr, string formType)
        {
            string key = formTypeKey(formType);
            int year = Int32.Parse(taxYr);
            MyDatabaseContext db = new MyDatabaseContext(new PublicVariables(cmpId).GetPath());
            return db.Main_1099.Where(p => p.Year == year && p.Type1099 == key && p.Corrected == false && p.Void == false)
                .Select(p => p.VendorID).Distinct().Count();
        }

        /// <summary>
        /// One grid row for each return marked corrected in the year.
        /// </summary>
        public List<CorrectedEntryGrid> get1099CorrectedList(string companyId, string taxYr)
        {
            int year = Int32.Parse(taxYr);
            MyDatabaseContext db = new MyDatabaseContext(new PublicVariables(companyId).GetPath());
            return db.Main_1099.Where(p => p.Year == year && p.Corrected == true).ToList()
                .Select(p => new CorrectedEntryGrid { type1099 = p.Type1099, idVendor = p.VendorID, payroll = p.Payroll ?? false, companyId = companyId })
                .ToList();
        }

        /// <summary>
        /// The wage lines of the payroll checks paid in the period, in the state when one is given.
        /// </summary>
        public List<Payinfo> getPayinfoQuarter(string cmpId, DateTime begDate, DateTime endDate, string state)
        {
            MyDatabaseContext db = new MyDatabaseContext(new PublicVariables(cmpId).GetPath());
            var rows = from p in db.PR_PayInformation
                       where p.Main_CheckRegister.CheckDate >= begDate && p.Main_CheckRegister.CheckDate <= endDate
                       && p.Main_CheckRegister.CheckType == 2
                       && (state == "" || p.StateCode == state || p.SUICode == state)
                       select new { p, p.Main_CheckRegister };
            return rows.ToList().Select(r => MicrosoftAccess.toPayinfo(r.p, r.Main_CheckRegister)).ToList();
        }

        /// <summary>
        /// The deductions taken from the employee's checks of the period, in the state when one is
        /// given.
        /// </summary>
        public decimal getDeductionInformationViaCheckreg(string cmpId, long empId, DateTime begDate, DateTime endDate, string state)
        {
            MyDatabaseContext db = new MyDatabaseContext(new PublicVariables(cmpId).GetPath());
            return (from d in db.PR_DeductionInformation
                    where d.Main_CheckRegister.IdEmployee == empId
                    && d.Main_CheckRegister.CheckDate >= begDate && d.Main_CheckRegister.CheckDate <= endDate
                    && (state == "" || d.StateCode == state)
                    select d.Amount).ToList().Sum(a => a ?? 0);
        }
    }
}
