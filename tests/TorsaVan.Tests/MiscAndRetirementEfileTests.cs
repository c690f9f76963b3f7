/*
 * Builds 1099 returns in companies of their own and runs them through the same readers and
 * builders the 1099 transmission uses. Each test adds a company folder to the shared data folder,
 * records it, and removes it in Dispose. Because xUnit creates a new instance for each test, the
 * list holds only that test's folders. Transmit builds a company, composes its transmission and
 * returns the text of the single zip entry.
 */
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;

namespace TorsaVan.Tests
{
    /// <summary>
    /// 1099 returns of companies of their own (so the returns of EfileData's companies stay as the
    /// other tests expect), read and built by the same code the 1099 transmission runs.
    /// </summary>
    [Collection("efile data")]
    public class MiscAndRetirementEfileTests : System.IDisposable
    {
        private readonly EfileData data;

        public MiscAndRetirementEfileTests(EfileData data)
        {
            this.data = data;
        }

        /// <summary>
        /// While these folders exist, the other tests in the collection would see extra companies,
        /// which is why Dispose removes them.
        /// </summary>
        private readonly List<string> folders = new List<string>();

        /// <summary>
        /// Removes the companies a test made, so the company lists of the other tests stay as
        /// EfileData wrote them.
        /// </summary>
        public void Dispose()
        {
            foreach (string folder in folders)
                try { Directory.Delete(folder, true); } catch (IOException) { }
        }

        /// <summary>
        /// At least one return is needed, because the vendor's Type1099 is taken from returns[0].
        /// The returns get their VendorID only after the vendor has been submitted and has an Id.
        /// </summary>
        private void Company(string id, params Main_1099[] returns)
        {
            string folder = Path.Combine(data.DataPath, id);
            folders.Add(folder);
            Directory.CreateDirectory(folder);
            using (MyDatabaseContext db = new MyDatabaseContext("Data Source=" + Path.Combine(folder, "MyDatabase.sdf")))
            {
                db.CreateDatabase();
                Main_AddressInfo address = new Main_AddressInfo { Address1 = "100 Main St", Address2 = "", City = "Sacramento", State = "CA", Zip = "95814", Phone = "9165551234", Fax = "", Email = "", ContactPerson = "" };
                Main_AddressInfo vendorAddress = new Main_AddressInfo { Address1 = "5 Oak Ave", Address2 = "", City = "Fresno", State = "CA", Zip = "93701", Phone = "", Fax = "", Email = "", ContactPerson = "" };
                db.Main_AddressInfo.InsertAllOnSubmit(new[] { address, vendorAddress });
                db.SubmitChanges();
                db.Main_BusinessInfo.InsertOnSubmit(new Main_BusinessInfo { BusinessID = id, BusinessName = "Gamma Orchards Inc", FederalID = "12-3456789", OwnerName = "John Q Smith", IdAddressInfo = address.Id, ActiveCompany = true, CustomerOwner = "" });
                Main_Vendors vendor = new Main_Vendors
                {
                    VendorID = "V200", VendorName = "Jane Roe Consulting", Type1099 = returns[0].Type1099, BoxNumber1099 = "1", IdAddressInfo = vendorAddress.Id, ActiveVendor = true,
                    FederalID = new WELSANOR.MainSecurityManager().StringEncrypt("555-12-3456", new PublicVariables().flipFlop)
                };
                db.Main_Vendors.InsertOnSubmit(vendor);
                db.SubmitChanges();
                foreach (Main_1099 row in returns)
                    row.VendorID = vendor.Id;
                db.Main_1099.InsertAllOnSubmit(returns);
                db.SubmitChanges();
            }
        }

        /// <summary>
        /// Reading the zip with Single means the returns passed in must all be of one form type.
        /// </summary>
        private string Transmit(string id, params Main_1099[] returns)
        {
            Company(id, returns);
            _1099grid payer = new _1099grid { companyId = id, companyName = "Gamma Orchards Inc" };
            new DataUtilities().get1099List(id, 2025).ForEach(form => payer.list1099.Add(DataUtilities.formTypeName(form)));
            IssuerData issuer = new Issuer1099Processor().Process1099Issuer(id);
            issuer.EIN = id;
            TransmitterInfo transmitter = new TransmitterInfo { companyID = id, TCC = "12ABC", TIN = "123456789", TINSubmittedTypeCd = "E", BusinessName = "Gamma Orchards Inc" };
            string file = "";
            int written = 0;
            List<string> validComp = new List<string>();
            EfileData.Answering(() => new XML1099().composeXML(EfileData.Year, transmitter, new List<IssuerData> { issuer }, new List<_1099grid> { payer },
                ref file, new XMLutil().getPreparer(), ref validComp, ref written, true, false));
            using (ZipArchive zip = ZipFile.OpenRead(file.Replace('\\', '/')))
                return new StreamReader(zip.Entries.Single().Open()).ReadToEnd();
        }

        /// <summary>
        /// Works like EfileData.Return but leaves VendorID unset, because Company fills it in once
        /// the vendor exists.
        /// </summary>
        private static Main_1099 Return(string type, decimal total)
        {
            Main_1099 row = new Main_1099 { Year = 2025, Type1099 = type, BoxNumber = "1", Void = false, Corrected = false, Payroll = false, TotalAmount = total, FederalAmount = 0m, VendorBoxAmount = 0m };
            for (int i = 1; i <= 36; i++)
                typeof(Main_1099).GetProperty("Field" + i).SetValue(row, "", null);
            return row;
        }

        [Fact]
        public void Misc_FilesTheCashTipsOfTheReturnNotItsDeferredCompensation()
        {
            // The total 1340 is the sum of 1200, 100 and 40. The asserts expect Field15 to be
            // written as deferred compensation and Field23 as cash tips.
            Main_1099 misc = Return("1099-MISC", 1340m);
            misc.Field2 = "1200"; misc.Field15 = "100"; misc.Field23 = "40";

            string xml = Transmit("MISCTIPS", misc);

            // The expected text is formatted with the current culture's decimal separator, the
            // same way the builder output is compared.
            Assert.Contains("<NonqlfyDeferredCompensationAmt>" + 100m.ToString("0.00") + "</NonqlfyDeferredCompensationAmt>", xml);
            Assert.DoesNotContain("<CashTipsAmt>" + 100m.ToString("0.00") + "</CashTipsAmt>", xml);
            Assert.Contains("<CashTipsAmt>" + 40m.ToString("0.00") + "</CashTipsAmt>", xml);
        }

        [Fact]
        public void Retirement_APercentWithASignIsReportedInsteadOfStoppingTheReturn()
        {
            Main_1099 pension = Return("1099-R", 5000m);
            pension.Field1 = "5000"; pension.Field12 = "12%";
            // Only the company is built here, not a transmission, because the test calls the
            // 1099-R processor directly.
            Company("RPCT", pension);
            Form1099RProcessor processor = new Form1099RProcessor();
            List<ErrorUtilities> errors = new List<ErrorUtilities>();

            // errors is passed by ref, so messages found while the detail is built are added to
            // this list instead of stopping the return.
            Form1099RRecord detail = processor.Process1099Details("RPCT", processor.Process1099R("RPCT", EfileData.Year).Single(), ref errors);

            // "12%" does not read as a plain number, so the percent is written as 0.00 and an
            // error is added that ends with the text as it was stored.
            Assert.Equal(0f.ToString("0.00"), detail.e1099R_DetailRcpntOthDistributionPct);
            Assert.Contains(errors, e => e.Error.Contains("Recipient Other Distribution Percent") && e.Error.EndsWith("12%"));
        }
    }
}
