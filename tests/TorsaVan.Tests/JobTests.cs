using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;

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
            List<ErrorUtilities> errors = frmProcessing.builderFor(Constants.ReportType.FORM_CA940_LIST)
                .composeXML("1", EfileData.Year, "ACME", new List<string> { "ACME" }, ref file, new XMLutil().getPreparer(), ref validComp, "");

            Assert.Empty(errors);
            Assert.EndsWith("_CAWAGE.zip", file);
            string customerId = "";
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
            new DataUtilities().get1099List("ACME", 2025).ForEach(form => payer.list1099.Add(DataUtilities.formTypeName(form)));
            IssuerData issuer = new Issuer1099Processor().Process1099Issuer("ACME");
            issuer.EIN = "ACME";
            TransmitterInfo transmitter = new TransmitterInfo { companyID = "ACME", TCC = "12ABC", TIN = "123456789", TINSubmittedTypeCd = "E", BusinessName = "Acme Farms Inc" };
            string file = "";
            int written = 0;
            List<string> validComp = new List<string>();

            EfileData.Answering(() => new XML1099().composeXML(EfileData.Year, transmitter, new List<IssuerData> { issuer }, new List<_1099grid> { payer },
                ref file, new XMLutil().getPreparer(), ref validComp, ref written, true, false));

            Assert.Equal(3, written);
            Dictionary<string, string> files = Unzip(file);
            string nec = files.Single(e => e.Key.StartsWith("Form1099NEC_")).Value;
            Assert.Contains("<TIN>555123456</TIN>", nec);
            Assert.Contains("<NonemployeeCompensationAmt>1500.00</NonemployeeCompensationAmt>", nec);
            // The 300.00 MISC return is under 600 and left out of the totals.
            Assert.Contains("<RentAmt>1200.00</RentAmt>", files.Single(e => e.Key.StartsWith("Form1099MISC_")).Value);
            Assert.Contains("<InterestIncomeAmt>250.75</InterestIncomeAmt>", files.Single(e => e.Key.StartsWith("Form1099INT_")).Value);
        }

        [Fact]
        public void Corrected1099_WritesTheCorrectedReturnOfTheRecipient()
        {
            CorrectedEntryGrid entry = new DataUtilities().get1099CorrectedList("ACME", EfileData.Year).Single();
            TransmitterInfo transmitter = new TransmitterInfo { companyID = "ACME", TCC = "12ABC", TIN = "123456789", TINSubmittedTypeCd = "E", BusinessName = "Acme Farms Inc" };
            string file = "";
            List<string> validComp = new List<string>();

            new XML1099_Corrected().composeXML(EfileData.Year, transmitter, "12345678901234567890123456|1|2", entry, ref file, new XMLutil().getPreparer(), ref validComp);

            Assert.EndsWith(".001.zip", file);
            string xml = Unzip(file).Single().Value;
            Assert.Contains("<CorrectedInd>X</CorrectedInd>", xml);
            Assert.Contains("<NonemployeeCompensationAmt>1600.00</NonemployeeCompensationAmt>", xml);
            Assert.Contains("Previously Submitted Recipient TIN: 2", validComp);
        }
    }
}
