/*
 * Runs each e-file job the way the processing screen does and reads back the zip the job wrote.
 * DE9 and 1099 tests call the builders directly; Answering wraps the 1099 composers so any modal
 * form they open is closed. The employer-list test drives a real frmTransmitter through its
 * private controls, found by reflection. All tests depend on the companies, returns and payroll
 * that EfileData writes.
 */
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace TorsaVan.Tests
{
    /// <summary>
    /// One test a job, each through the builder the processing screen calls, on the companies of
    /// EfileData. Each returns the path of the bundle it wrote; the test reads the bundle back.
    /// </summary>
    [Collection("efile data")]
    public class JobTests
    {
        private readonly EfileData data;

        public JobTests(EfileData data)
        {
            this.data = data;
        }

        /// <summary>
        /// Entries are keyed by file name, and ToDictionary throws if two entries share a name.
        /// </summary>
        private static Dictionary<string, string> Unzip(string zipFile)
        {
            using (ZipArchive zip = ZipFile.OpenRead(zipFile.Replace('\\', '/')))
                return zip.Entries.ToDictionary(e => e.Name, e => new StreamReader(e.Open()).ReadToEnd());
        }

        [Fact]
        public void CaliforniaDE9_WritesTheEmployersWageReturnIntoAZip()
        {
            string file = "";
            List<string> validComp = new List<string>();
            // Quarter "1" is a quarter in which the fixture has no checks, since all pay is in the
            // third quarter; the expected period end is 2025-03-31.
            List<ErrorUtilities> errors = frmProcessing.builderFor(Constants.ReportType.FORM_DE9)
                .composeXML("1", EfileData.Year, "ACME", new List<string> { "ACME" }, ref file, new XMLutil().getPreparer(), ref validComp, "");

            Assert.Empty(errors);
            Assert.EndsWith("_CAWAGE.zip", file);
            string customerId = "";
            // The name of the XML entry joins the customer id from the registry with ACME's state
            // account without its hyphen.
            new WinRegistry().readCustomerId(ref customerId);
            string xml = Unzip(file).Single(e => e.Key == customerId + "_1234567_CAWAGE.xml").Value;
            Assert.Contains("<StateEin>1234567</StateEin>", xml);
            Assert.Contains("<BusinessName>Valley Payroll Services</BusinessName>", xml);
            Assert.Contains("<TaxPeriodEndDate>2025-03-31</TaxPeriodEndDate>", xml);
            Assert.Contains("<NoPayrollElect>10</NoPayrollElect>", xml);
        }

        [Fact]
        public void Original1099_WritesOneTransmissionForEachFormOfThePayer()
        {
            _1099grid payer = new _1099grid { companyId = "ACME", companyName = "Acme Farms Inc" };
            // list1099 receives the form names of the payer's returns, e.g. "1099-NEC" becomes
            // "Form1099NEC".
            new DataUtilities().get1099List("ACME", 2025).ForEach(form => payer.list1099.Add(DataUtilities.formTypeName(form)));
            IssuerData issuer = new Issuer1099Processor().Process1099Issuer("ACME");
            issuer.EIN = "ACME";
            TransmitterInfo transmitter = new TransmitterInfo { companyID = "ACME", TCC = "12ABC", TIN = "123456789", TINSubmittedTypeCd = "E", BusinessName = "Acme Farms Inc" };
            string file = "";
            int written = 0;
            List<string> validComp = new List<string>();

            EfileData.Answering(() => new XML1099().composeXML(EfileData.Year, transmitter, new List<IssuerData> { issuer }, new List<_1099grid> { payer },
                ref file, new XMLutil().getPreparer(), ref validComp, ref written, true, false));

            // ACME's plain 2025 returns cover three form types (NEC, MISC and INT), and each is
            // written to its own entry whose name starts with the form name.
            Assert.Equal(3, written);
            Dictionary<string, string> files = Unzip(file);
            string nec = files.Single(e => e.Key.StartsWith("Form1099NEC_")).Value;
            // The stored TIN "555-12-3456" comes out as nine digits with no hyphens.
            Assert.Contains("<TIN>555123456</TIN>", nec);
            Assert.Contains("<NonemployeeCompensationAmt>1500.00</NonemployeeCompensationAmt>", nec);
            // The 300.00 MISC return is under 600 and left out of the totals.
            Assert.Contains("<RentAmt>1200.00</RentAmt>", files.Single(e => e.Key.StartsWith("Form1099MISC_")).Value);
            Assert.Contains("<InterestIncomeAmt>250.75</InterestIncomeAmt>", files.Single(e => e.Key.StartsWith("Form1099INT_")).Value);
        }

        private static string Flat(string xml)
        {
            return System.Text.RegularExpressions.Regex.Replace(xml, @">\s+<", "><");
        }

        private static T Field<T>(Form form, string name)
        {
            // The control is read from a private field by its name. A wrong name makes GetField
            // return null and this line throw; a different control type fails the cast.
            return (T)form.GetType().GetField(name, BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
        }

        [Fact]
        public void EmployerList_DeleteRemovesOnlyTheSelectedEmployer()
        {
            using (frmTransmitter form = new frmTransmitter("3", EfileData.Year, "CA", Constants.ReportType.FORM_DE9))
            {
                // The form is shown first because PerformClick does nothing on a button that
                // cannot be selected, and a button on a hidden form cannot be.
                form.Show();
                ComboBox company = Field<ComboBox>(form, "cmbCompanyID");
                ComboBox name = Field<ComboBox>(form, "cmbCompanyName");
                DataGridView grid = Field<DataGridView>(form, "dataGridView1");
                company.SelectedItem = "ACME";
                Field<Button>(form, "btnNext").PerformClick();
                foreach (string[] employer in new[] { new[] { "ACME", "Acme Farms Inc" }, new[] { "BETA", "Beta Growers LLC" } })
                {
                    company.SelectedItem = employer[0];
                    name.SelectedItem = employer[1];
                    Field<Button>(form, "btnAdd").PerformClick();
                }
                // Row 0 holds ACME, the first employer added.
                grid.Rows[0].Selected = true;

                Field<Button>(form, "btnDelete").PerformClick();

                Assert.Equal(new object[] { "BETA" }, grid.Rows.Cast<DataGridViewRow>().Select(r => r.Cells[0].Value));
                // The deleted employer's state account is free again, so it can be added back.
                company.SelectedItem = "ACME";
                name.SelectedItem = "Acme Farms Inc";
                Field<Button>(form, "btnAdd").PerformClick();
                // The re-added employer is appended after BETA, not put back in its old place.
                Assert.Equal(new object[] { "BETA", "ACME" }, grid.Rows.Cast<DataGridViewRow>().Select(r => r.Cells[0].Value));
            }
        }

        [Fact]
        public void Recipients_CarryThePersonNameOfAnSsnAndTheBusinessNameOfAnEin()
        {
            List<IssuerData> issuers = new List<IssuerData>();
            List<_1099grid> payers = new List<_1099grid>();
            foreach (string id in new[] { "ACME", "BETA" })
            {
                _1099grid payer = new _1099grid { companyId = id, companyName = id };
                new DataUtilities().get1099List(id, 2025).ForEach(form => payer.list1099.Add(DataUtilities.formTypeName(form)));
                payers.Add(payer);
                IssuerData issuer = new Issuer1099Processor().Process1099Issuer(id);
                issuer.EIN = id;
                issuers.Add(issuer);
            }
            TransmitterInfo transmitter = new TransmitterInfo { companyID = "ACME", TCC = "12ABC", TIN = "123456789", TINSubmittedTypeCd = "E", BusinessName = "Acme Farms Inc" };
            string file = "";
            int written = 0;
            List<string> validComp = new List<string>();
            // For an SSN payee, the three words of the vendor name are expected as the first,
            // middle and last name. For an EIN payee, the whole name is expected as one business
            // line.
            const string person = "<PersonFirstNm>Jane</PersonFirstNm><PersonMiddleNm>Roe</PersonMiddleNm><PersonLastNm>Consulting</PersonLastNm>";
            const string business = "<BusinessNameLine1Txt>Jane Roe Consulting</BusinessNameLine1Txt>";

            EfileData.Answering(() => new XML1099().composeXML(EfileData.Year, transmitter, issuers, payers, ref file, new XMLutil().getPreparer(), ref validComp, ref written, true, false));

            // Adding BETA still gives 3 entries, because both companies have the same three form
            // types. That is why the loop below expects each entry to hold both the SSN recipient
            // and the EIN recipient.
            Assert.Equal(3, written);
            foreach (string xml in Unzip(file).Values.Select(Flat))
            {
                Assert.Contains("<TIN>555123456</TIN><TINSubmitted>SSN</TINSubmitted><RecipientPersonNm>" + person + "</RecipientPersonNm>", xml);
                Assert.Contains("<TIN>555123456</TIN><TINSubmitted>EIN</TINSubmitted><RecipientBusinessNameGrp>" + business + "</RecipientBusinessNameGrp>", xml);
            }
            foreach (string[] recipient in new[] { new[] { "ACME", "<PersonNm>" + person + "</PersonNm>" }, new[] { "BETA", "<BusinessName>" + business + "</BusinessName>" } })
            {
                // file is reset so that each corrected return writes and returns its own zip.
                file = "";
                new XML1099_Corrected().composeXML(EfileData.Year, transmitter, "12345678901234567890123456|1|2", new DataUtilities().get1099CorrectedList(recipient[0], EfileData.Year).Single(),
                    ref file, new XMLutil().getPreparer(), ref validComp);
                string xml = Flat(Unzip(file).Single().Value);
                Assert.Contains("<PrevRecipientTIN>555123456</PrevRecipientTIN>" + recipient[1] + "</PrevSubmittedRecipientGrp>", xml);
                // The two companies' vendor rows differ only in the layout of the stored TIN, so
                // that layout is what yields SSN for ACME and EIN for BETA.
                Assert.Contains("<RecipientTINSubmittedTypeCd>" + (recipient[0] == "ACME" ? "SSN" : "EIN") + "</RecipientTINSubmittedTypeCd>" + recipient[1] + "<MailingAddressGrp>", xml);
            }
        }

        [Fact]
        public void Corrected1099_WritesTheCorrectedReturnOfTheRecipient()
        {
            CorrectedEntryGrid entry = new DataUtilities().get1099CorrectedList("ACME", EfileData.Year).Single();
            TransmitterInfo transmitter = new TransmitterInfo { companyID = "ACME", TCC = "12ABC", TIN = "123456789", TINSubmittedTypeCd = "E", BusinessName = "Acme Farms Inc" };
            string file = "";
            List<string> validComp = new List<string>();

            new XML1099_Corrected().composeXML(EfileData.Year, transmitter, "12345678901234567890123456|1|2", entry, ref file, new XMLutil().getPreparer(), ref validComp);

            // The zip of a corrected return ends in ".001.zip".
            Assert.EndsWith(".001.zip", file);
            string xml = Unzip(file).Single().Value;
            Assert.Contains("<CorrectedInd>X</CorrectedInd>", xml);
            // The amount comes from the 1600 corrected row, not from the original 1500 NEC.
            Assert.Contains("<NonemployeeCompensationAmt>1600.00</NonemployeeCompensationAmt>", xml);
            Assert.Contains("Previously Submitted Recipient TIN: 2", validComp);
        }
    }
}
