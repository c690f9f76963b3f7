/*
 * Sets up a temporary data folder that the e-file tests share, and points the program at it by
 * changing the DataPath registry value and the process's current directory. The constructor works
 * in a fixed order: it creates the folder, saves and overwrites the registry value, creates the
 * work folder, writes the preparer XML, then calls Company once per company id. Each Company call
 * builds a database and inserts rows in stages, because later rows need the Id values generated
 * for earlier ones. Dispose undoes each change in reverse. Answering lets tests run jobs that open
 * modal forms without anyone at the screen.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Win32;

namespace TorsaVan.Tests
{
    /// <summary>
    /// A throw-away data folder for the e-file jobs: the registry points the program at it, and it
    /// holds two companies (ACME, BETA) with 1099 returns and one employee paid California wages in
    /// the third quarter of 2025, and the preparer file. ACME's payee is filed under an SSN, BETA's
    /// under an EIN. The registry values are put back after.
    /// </summary>
    public class EfileData : IDisposable
    {
        /// <summary>
        /// The tests pass the filing year as this string, but the rows below use 2025 as an int
        /// (and 2024 for the prior-year return), so all of them must change together.
        /// </summary>
        public const string Year = "2025";
        /// <summary>
        /// This is the full path with the hive prefix, the form Registry.GetValue and SetValue
        /// take; Restore strips the prefix before it opens the key under Registry.CurrentUser.
        /// </summary>
        private const string UserKey = @"HKEY_CURRENT_USER\Software\XpressDox\Xpress_Series";
        /// <summary>
        /// This is null when the value or the whole key was missing before the fixture ran; Restore
        /// then deletes the value instead of writing it back.
        /// </summary>
        private readonly object oldDataPath;
        /// <summary>
        /// A field initializer runs before the constructor body, so this holds the directory from
        /// before the constructor moves into the work folder.
        /// </summary>
        private readonly string oldDirectory = Environment.CurrentDirectory;
        public readonly string DataPath;

        public EfileData()
        {
            // The "N" format gives 32 hex digits with no hyphens, so each fixture gets a new
            // folder, even if the folder from an earlier run could not be deleted.
            DataPath = Path.Combine(Path.GetTempPath(), "efile-tests-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(DataPath);
            // The null default covers both a missing value and a missing key, because GetValue
            // returns null when the key is absent.
            oldDataPath = Registry.GetValue(UserKey, "DataPath", null);
            // This runs before any company data is written, so program code that looks up the data
            // folder through this value finds the new folder.
            Registry.SetValue(UserKey, "DataPath", DataPath);
            // The 1099 transmissions are written in the current folder before they are zipped.
            Directory.CreateDirectory(Path.Combine(DataPath, "work"));
            // Dispose must move out of this folder again before it deletes DataPath.
            Environment.CurrentDirectory = Path.Combine(DataPath, "work");
            // The preparer file sits at the root of the data folder, and RuleTests reads each of
            // these element values back through XMLutil.getPreparer, so editing the text here
            // means editing those asserts too.
            File.WriteAllText(Path.Combine(DataPath, "W2EFOutput.xml"),
                "<Preparer><BusinessName>Valley Payroll Services</BusinessName><ContactName>Ann Marie Lee</ContactName>" +
                "<AddressLine1Txt>200 Capitol Mall</AddressLine1Txt><CityNm>Sacramento</CityNm><USStateCd>CA</USStateCd>" +
                "<USZIPCd>95814</USZIPCd><ContactTitle>Payroll Manager</ContactTitle><ContactPhoneNum>9165550100</ContactPhoneNum>" +
                "<ContactFaxNum>9165550101</ContactFaxNum><ContactEmailAddress>ann@valley.example</ContactEmailAddress>" +
                "<EIN>111222333</EIN></Preparer>");
            // ACME's payee TIN uses the SSN layout (3-2-4) and BETA's the EIN layout (2-7), but
            // both give the digits 555123456, which the 1099 tests expect as the TIN. The state
            // account 123-4567 is expected back as 1234567.
            Company("ACME", "Acme Farms Inc", "12-3456789", "123-4567", "555-12-3456");
            Company("BETA", "Beta Growers LLC", "98-7654321", "765-4321", "55-5123456");
        }

        /// <summary>
        /// Each company gets its own subfolder named by its id, holding MyDatabase.sdf.
        /// SubmitChanges is called between stages so that address.Id, vendor.Id, employee.Id,
        /// regular.Id and check.Id exist before other rows refer to them.
        /// </summary>
        private void Company(string id, string name, string fein, string stateAccount, string vendorTin)
        {
            string folder = Path.Combine(DataPath, id);
            Directory.CreateDirectory(folder);
            using (MyDatabaseContext db = new MyDatabaseContext("Data Source=" + Path.Combine(folder, "MyDatabase.sdf")))
            {
                db.CreateDatabase();
                Main_AddressInfo address = Address("100 Main St", "Sacramento", "95814", "9165551234");
                Main_AddressInfo vendorAddress = Address("5 Oak Ave", "Fresno", "93701", "");
                Main_AddressInfo employeeAddress = Address("9 Pine Rd", "Davis", "95616", "");
                // The three addresses are submitted together, so all of their Ids are set before
                // the business, vendor and employee rows use them.
                db.Main_AddressInfo.InsertAllOnSubmit(new[] { address, vendorAddress, employeeAddress });
                db.SubmitChanges();
                db.Main_BusinessInfo.InsertOnSubmit(new Main_BusinessInfo { BusinessID = id, BusinessName = name, FederalID = fein, OwnerName = "John Q Smith", IdAddressInfo = address.Id, ActiveCompany = true, CustomerOwner = "" });
                db.PR_StateID.InsertOnSubmit(new PR_StateID { StateCode = "CA", SWTID = stateAccount, SUIID = "11111111" });
                Main_Vendors vendor = new Main_Vendors
                {
                    VendorID = "V100", VendorName = "Jane Roe Consulting", Type1099 = "1099-NEC", BoxNumber1099 = "1", IdAddressInfo = vendorAddress.Id, ActiveVendor = true,
                    FederalID = new WELSANOR.MainSecurityManager().StringEncrypt(vendorTin, new PublicVariables().flipFlop)
                };
                db.Main_Vendors.InsertOnSubmit(vendor);
                db.SubmitChanges();

                // Seven returns are made, but only nec, misc, smallMisc and interest are plain
                // 2025 returns. RuleTests expects a NEC read to give only the 1500 row, and two
                // MISC rows unless the 300 one is filtered out.
                Main_1099 nec = Return(vendor, "1099-NEC", 1500m);
                nec.Field2 = "1500.00"; nec.Field5 = "45.00"; nec.Field6 = "123-4567"; nec.Field7 = "1500.00";
                Main_1099 misc = Return(vendor, "1099-MISC", 1200m);
                misc.Field2 = "1200.00";
                Main_1099 smallMisc = Return(vendor, "1099-MISC", 300m);
                smallMisc.Field2 = "300.00";
                Main_1099 interest = Return(vendor, "1099-INT", 250.75m);
                interest.Field3 = "250.75";
                // The corrected, voided and 2024 returns are each excluded from plain reads;
                // get1099CorrectedList returns the corrected 1600 NEC, and that is the row the
                // corrected-return tests write.
                Main_1099 corrected = Return(vendor, "1099-NEC", 1600m);
                corrected.Field2 = "1600.00"; corrected.Corrected = true;
                Main_1099 voided = Return(vendor, "1099-NEC", 900m);
                voided.Field2 = "900.00"; voided.Void = true;
                Main_1099 lastYear = Return(vendor, "1099-NEC", 700m);
                lastYear.Field2 = "700.00"; lastYear.Year = 2024;
                db.Main_1099.InsertAllOnSubmit(new[] { nec, misc, smallMisc, interest, corrected, voided, lastYear });

                // The employee's SSN is stored as plain digits, unlike the vendor TIN, which goes
                // through StringEncrypt.
                PR_EmployeeInfo employee = new PR_EmployeeInfo
                {
                    EmpID = "E1", LName = "Garcia", FName = "Luis", MInitial = "", SSN = "123456789", EmpType = 1, DeptID = 0, Class = 1, DirectDeposit = false,
                    FWT = true, FICA = true, FUTA = true, MED = true, SWT = true, SDI = true, SUI = true, Local = false, OLocal = false, WC = false, EIC = false,
                    XFWT = false, XSWT = false, XLocal = false, XOLocal = false, PayPeriod = 1, FedExempt = 0, FWTFixedAmount = 0, FWTValue = 0, FWTType = 0,
                    StateExempt = 0, SWTFixedAmount = 0, SWTValue = 0, SWTType = 0, EICAmount = 0, WCRate = 0, ExemptTipCredit = false, W2_1 = false, W2_2 = false,
                    W2_3 = false, Male = true, StateCode = "CA", StateOtherCode = "", SUICode = "CA", IdAddress = employeeAddress.Id, BusinessName = "", FederalID = "",
                    FederalMaritalStatus = 1, StateMaritalStatus = 1, BoxFor1099 = "", EmployeeFlagInfo = 0, EmpIDInt = 1, Field14b_1Code = "", Field14b_2Code = ""
                };
                // One description row serves the pay type and every pay and deduction row. It is
                // submitted with the employee so that regular.Id is set before the PR_PayType row
                // uses it.
                PR_Descriptions regular = new PR_Descriptions { CodeID = 1, Description = "Regular", AlternateName = "REG" };
                db.PR_EmployeeInfo.InsertOnSubmit(employee);
                db.PR_Descriptions.InsertOnSubmit(regular);
                db.SubmitChanges();
                db.PR_PayType.InsertOnSubmit(new PR_PayType { IdDescription = regular.Id, FWT = true, FICA = true, FUTA = true, MED = true, SWT = true, SUI = true, SDI = true, Local = false, OLocal = false, EFICA = true, EMED = true, WC = false, AccrueVacation = false, AllowChange = false, PayTypeFlagInfo = 0 });
                // July, August and September make up the third quarter. Three pay rows of 2500
                // give 7500 in wages and three deductions of 80.25 give 240.75 withheld, and one
                // employee paid each month gives counts of 1, 1, 1; the California rule test
                // checks these figures.
                foreach (int month in new[] { 7, 8, 9 })
                {
                    // The check number becomes "107", "108" and "109". Each check is submitted
                    // inside the loop because its pay and deduction rows need check.Id.
                    Main_CheckRegister check = new Main_CheckRegister { CheckType = 2, CheckDate = new DateTime(2025, month, 15), CheckTotalAmount = 2000m, CheckNumber = "10" + month, IdEmployee = employee.Id, CheckVoid = false };
                    db.Main_CheckRegister.InsertOnSubmit(check);
                    db.SubmitChanges();
                    db.PR_PayInformation.InsertOnSubmit(new PR_PayInformation { PostID = check.Id, IdDescription = regular.Id, PayType = true, TotalAmount = 2500m, StateCode = "CA", SUICode = "CA", StateOtherCode = "", TaxMethod = 0 });
                    db.PR_DeductionInformation.InsertOnSubmit(new PR_DeductionInformation { PostID = check.Id, IdDescription = regular.Id, StateCode = "CA", Amount = 80.25m });
                }
                // The pay and deduction rows of the last month are still pending at this point, so
                // this final submit is needed.
                db.SubmitChanges();
            }
        }

        private static Main_AddressInfo Address(string line1, string city, string zip, string phone)
        {
            return new Main_AddressInfo { Address1 = line1, Address2 = "", City = city, State = "CA", Zip = zip, Phone = phone, Fax = "", Email = "", ContactPerson = "" };
        }

        /// <summary>
        /// Sets Field1 through Field36 to "" by reflection, so a return carries only the fields a
        /// test sets afterwards. If Main_1099 lacks any FieldN property, GetProperty returns null
        /// and the loop throws.
        /// </summary>
        private static Main_1099 Return(Main_Vendors vendor, string type, decimal total)
        {
            Main_1099 row = new Main_1099 { Year = 2025, VendorID = vendor.Id, Type1099 = type, BoxNumber = "1", Void = false, Corrected = false, Payroll = false, TotalAmount = total, FederalAmount = 0m, VendorBoxAmount = 0m };
            for (int i = 1; i <= 36; i++)
                typeof(Main_1099).GetProperty("Field" + i).SetValue(row, "", null);
            return row;
        }

        /// <summary>
        /// Runs a job while a timer closes each message box (modal window) it opens.
        /// </summary>
        public static void Answering(Action job)
        {
            // A Windows Forms timer raises Tick on the thread that runs the message loop. It fires
            // only while messages are pumped, such as inside the loop of a modal form the job
            // opens, and then it closes every modal form in Application.OpenForms every 150 ms.
            using (Timer timer = new Timer { Interval = 150 })
            {
                // ToList copies the modal forms before any is closed, so closing a form does not
                // change the collection while it is being enumerated.
                timer.Tick += (sender, e) => Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList().ForEach(f => f.Close());
                timer.Start();
                // The job runs synchronously. Disposing the timer after the job returns stops the
                // closing, so forms that the test opens itself later are left alone.
                job();
            }
        }

        public void Dispose()
        {
            // The current directory lies inside DataPath, so it is restored before the folder is
            // deleted.
            Environment.CurrentDirectory = oldDirectory;
            Restore(UserKey, "DataPath", oldDataPath);
            // Only an IOException, such as a database file still held open, is ignored; the folder
            // is then left behind. Other exceptions still fail the teardown.
            try { Directory.Delete(DataPath, true); } catch (IOException) { }
        }

        /// <summary>
        /// Writes the saved value back if there was one; otherwise it deletes the value. Passing
        /// false to DeleteValue and using ?. on the opened key mean that a missing value or missing
        /// key is not an error.
        /// </summary>
        private static void Restore(string key, string name, object value)
        {
            if (value != null)
                Registry.SetValue(key, name, value);
            else
                using (RegistryKey opened = Registry.CurrentUser.OpenSubKey(key.Substring(key.IndexOf('\\') + 1), true))
                    opened?.DeleteValue(name, false);
        }
    }

    /// <summary>
    /// xUnit creates one EfileData for every class marked [Collection("efile data")] and runs those
    /// classes one after another rather than in parallel. This matters because they share the
    /// registry value, the current directory and the data folder.
    /// </summary>
    [CollectionDefinition("efile data")]
    public class EfileDataCollection : ICollectionFixture<EfileData>
    {
    }
}
