/*
 * Checks parts of the XML the California DE9 builder writes for ACME, and the date format
 * FormValidator gives a 1099 detail. The DE9 file is read back as a single zip entry with the
 * whitespace between tags removed, so the asserts can match neighbouring elements as one string.
 */
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Text.RegularExpressions;

namespace TorsaVan.Tests
{
    /// <summary>
    /// Values and groups the e-file builders write for the companies of EfileData: the California
    /// return's header groups and the dates a 1099 detail is given.
    /// </summary>
    [Collection("efile data")]
    public class EfileValuesTests
    {
        private readonly EfileData data;

        public EfileValuesTests(EfileData data)
        {
            this.data = data;
        }

        private static string FlatSingle(string zipFile)
        {
            // Single throws unless the zip holds exactly one entry. Removing the whitespace
            // between tags makes the asserts independent of indentation.
            using (ZipArchive zip = ZipFile.OpenRead(zipFile.Replace('\\', '/')))
                return Regex.Replace(new StreamReader(zip.Entries.Single().Open()).ReadToEnd(), @">\s+<", "><");
        }

        [Fact]
        public void CaliforniaDE9_NestsTheEmployerGroupsInBusinessAndEmployerName()
        {
            string file = "";
            List<string> validComp = new List<string>();
            // builderFor chooses the builder for the report type. The zip path comes back through
            // the ref file argument.
            frmProcessing.builderFor(Constants.ReportType.FORM_DE9)
                .composeXML("1", EfileData.Year, "ACME", new List<string> { "ACME" }, ref file, new XMLutil().getPreparer(), ref validComp, "");

            string xml = FlatSingle(file);
            Assert.Contains("<Business><Action>", xml);
            Assert.Contains("</EmployerIdentification></Business><EmployerName><USAddress><BusinessName>Acme Farms Inc</BusinessName>", xml);
            Assert.Contains("</USAddress></EmployerName><ContactInformation>", xml);
        }

        [Fact]
        public void DetailDate_WithATwoDigitYear_IsWrittenWithTheFullYear()
        {
            // The two-digit year 25 is expected to become 2025, and the month and day are padded
            // to two digits.
            Assert.Equal("2025-03-07", new FormValidator().convertStringToDateNoTimeZoneType("3/7/25"));
        }
    }
}
