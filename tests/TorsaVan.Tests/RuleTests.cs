/*
 * Checks the rules the e-file jobs build on: spellings of form keys, which 1099 rows are read,
 * which folders count as companies, California quarter totals, preparer values, state grouping,
 * quarter dates and where the data path comes from when the registry value is empty. Apart from
 * the NODB and program folders, every assert relies on the rows EfileData writes.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace TorsaVan.Tests
{
    /// <summary>
    /// The rules the jobs rest on: which returns a form reads, how a form key is spelled, which
    /// companies are offered, the California wage figures, the preparer and the date rules.
    /// </summary>
    [Collection("efile data")]
    public class RuleTests
    {
        private readonly EfileData data;

        public RuleTests(EfileData data)
        {
            this.data = data;
        }

        [Fact]
        public void FormTypeKey_MapsEverySpellingToTheKeyThe1099ProgramStores()
        {
            // Keys with or without a hyphen, bare suffixes, and Form or underscore prefixes all
            // become the hyphenated key; formTypeName maps the other way.
            Assert.Equal("1099-MISC", DataUtilities.formTypeKey("1099-MISC"));
            Assert.Equal("1099-MISC", DataUtilities.formTypeKey("MISC"));
            Assert.Equal("1099-MISC", DataUtilities.formTypeKey("Form1099MISC"));
            Assert.Equal("1099-INT", DataUtilities.formTypeKey("1099INT"));
            Assert.Equal("1099-A", DataUtilities.formTypeKey("_1099A"));
            Assert.Equal("1098-T", DataUtilities.formTypeKey("_1098T"));
            Assert.Equal("1098", DataUtilities.formTypeKey("1098"));
            Assert.Equal("1098-E", DataUtilities.formTypeKey("Form1098E"));
            Assert.Equal("1099-B", DataUtilities.formTypeKey("71"));
            Assert.Equal("1099-C", DataUtilities.formTypeKey(PublicVariables.FORM_TYP_1099C));
            Assert.Equal("1099-K", DataUtilities.formTypeKey("10099K"));
            Assert.Equal("1099-SA", netEFileEle.get1099FormTypeNumber(netEFileEle.form_1099_type.eform1099SA));
            Assert.Equal("Form1099NEC", DataUtilities.formTypeName("1099-NEC"));
        }

        [Fact]
        public void Populate1099_ReadsOnlyTheFiledReturnsOfTheYear()
        {
            DataUtilities du = new DataUtilities();

            // The short spelling "NEC" is accepted. Single holds because the corrected, voided and
            // 2024 NEC rows are left out.
            List<Main1099> nec = du.populate1099byFrmType("ACME", "NEC", EfileData.Year);
            Main1099 filed = Assert.Single(nec);
            Assert.Equal(1500f, filed.TotalAmount);
            Assert.Equal("1500.00", filed.State_Income);
            Assert.Equal(filed.VendorID, filed.EmployeeDemoID);
            // The INT row has only Field3 set, and its State comes back empty.
            Assert.Empty(du.populate1099byFrmType("ACME", "1099INT", EfileData.Year).Single().State);
            Assert.Equal(2, du.populate1099byFrmType("ACME", "1099-MISC", EfileData.Year).Count);
            // Passing true drops the 300 MISC row and leaves the 1200 one.
            Assert.Equal(1200f, du.populate1099byFrmType("ACME", "1099-MISC", EfileData.Year, true).Single().TotalAmount);
            Assert.Equal(1, du.vendorCount("ACME", EfileData.Year, "Form1099NEC"));
            Assert.Equal(new[] { "1099-NEC" }, du.get1099CorrectedList("ACME", EfileData.Year).Select(c => c.type1099));
        }

        [Fact]
        public void BusinessList_LeavesOutFoldersWithoutACompanyDatabase()
        {
            // NODB has no MyDatabase.sdf; it appears among the folder ids but not in the business
            // list, and its path comes back empty.
            Directory.CreateDirectory(Path.Combine(data.DataPath, "NODB"));
            DataUtilities du = new DataUtilities();

            Assert.Contains("NODB", du.getBusinessIDs());
            Assert.Equal(new[] { "ACME", "BETA" }, du.getBusinessList().Select(b => b.BusinessId).OrderBy(id => id));
            Assert.Equal("", new PublicVariables("NODB").GetPath());
        }

        [Fact]
        public void CaliforniaReturn_AddsUpEachEmployeesWagesAndWithholdingOfTheQuarter()
        {
            // All three checks fall in quarter "3": 3 × 2500 gives 7500 in wages and 3 × 80.25
            // gives 240.75 withheld.
            CAdata employer = new CA().createXML("3", EfileData.Year, "ACME", new List<string> { "ACME" }).Single();

            CAdata.EmployeeInfo employee = Assert.Single(employer.strEmpList);
            Assert.Equal("7500.00", employee.strTotalWages);
            Assert.Equal("7500.00", employee.strTaxableWages);
            Assert.Equal("240.75", employee.strTaxWithheld);
            Assert.Equal("1234567", employer.strStateEIN);
            Assert.Equal(new[] { "1", "1", "1" }, new[] { employer.strMonth1Employees, employer.strMonth2Employees, employer.strMonth3Employees });
            // This is empty because there is payroll in the quarter, unlike the first-quarter DE9
            // job, which writes a value here.
            Assert.Equal("", employer.strNoPayrollElect);
        }

        [Fact]
        public void Preparer_IsReadFromTheElementsOfThePreparerFile()
        {
            PreparerInfo preparer = new XMLutil().getPreparer();

            Assert.Equal("Valley Payroll Services", preparer.PreparerBusinessName);
            Assert.Equal("Ann Marie Lee", preparer.PreparerContactName);
            Assert.Equal("200 Capitol Mall", preparer.PreparerAddress);
            Assert.Equal("Sacramento", preparer.PreparerCity);
            Assert.Equal("CA", preparer.PreparerState);
            Assert.Equal("95814", preparer.PreparerZip);
            Assert.Equal("9165550100", preparer.PreparerPhoneNumber);
            Assert.Equal("9165550101", preparer.PreparerFaxNumer);
            Assert.Equal("ann@valley.example", preparer.PreparerEmail);
            Assert.Equal("111222333", preparer.Federalid);
        }

        [Fact]
        public void StateList_GroupsRecipientsByTheStateOfTheirAddress()
        {
            long vendor = new DataUtilities().populate1099byFrmType("ACME", "1099-NEC", EfileData.Year).Single().VendorID;
            FormValidator validator = new FormValidator();

            // The vendor id passed twice is listed once under "CA", the state of the vendor's
            // address; an unknown id of -1 yields null instead of an empty list.
            Dictionary<string, List<long>> california = Assert.Single(validator.getStateList("ACME", new List<long> { vendor, vendor }));
            Assert.Equal(new[] { vendor }, california["CA"]);
            Assert.Null(validator.getStateList("ACME", new List<long> { -1 }));
            Assert.Equal(12.5m, validator.ToDec("12.50"));
            // Text that does not parse yields 0 rather than an exception.
            Assert.Equal(0m, validator.ToDec("n/a"));
            Assert.True(validator.checkPhoneNm("(916) 555-0100"));
            Assert.False(validator.checkPhoneNm("Payments Inc"));
        }

        [Fact]
        public void Quarters_AreTakenFromTheQuarterTextAndCoverThreeMonths()
        {
            DateUtilities du = new DateUtilities();

            // "3", "Q3" and "03" all give 3, and an empty text gives 0; month 12 falls in the
            // fourth quarter.
            Assert.Equal(new[] { 3, 3, 3, 0 }, new[] { du.convertm_qtr("3"), du.convertm_qtr("Q3"), du.convertm_qtr("03"), du.convertm_qtr("") });
            Assert.Equal(4, du.GetQuarterInt(12));
            Assert.Equal(new System.DateTime(2025, 7, 1), du.GetStartOfQuarter(2025, Quarter.Third));
            Assert.Equal(new System.DateTime(2025, 9, 30), du.GetEndOfQuarter(2025, Quarter.Third));
        }

        [Fact]
        public void DataPath_WithoutTheRegistryValue_IsTheIniFileDataPathOfTheProgramFolder()
        {
            string program = Path.Combine(data.DataPath, "program");
            string ini = Path.Combine(program, "@", "CorrespondenceFiling_NG.dat");
            Directory.CreateDirectory(Path.GetDirectoryName(ini));
            // DataPath appears in two sections, and only the GLOBAL one is expected to be used.
            File.WriteAllText(ini, "[OTHER]\nDataPath=wrong\n[GLOBAL]\nDataPath=" + data.DataPath + "\n");
            const string userKey = @"HKEY_CURRENT_USER\Software\XpressDox\Xpress_Series";
            const string machineKey = @"HKEY_LOCAL_MACHINE\SOFTWARE\XpressDox";
            object origin = Microsoft.Win32.Registry.GetValue(machineKey, "Origin", "");
            // The empty user value forces the lookup to go through the Origin program folder under
            // HKEY_LOCAL_MACHINE. Writing there needs a process that has write access to that
            // hive.
            Microsoft.Win32.Registry.SetValue(userKey, "DataPath", "");
            Microsoft.Win32.Registry.SetValue(machineKey, "Origin", program);
            try
            {
                // The path comes back with a trailing backslash.
                Assert.Equal(data.DataPath + "\\", new PublicVariables().GetDataPath());
                Assert.Equal("", new iniFile(Path.Combine(program, "missing.dat")).IniReadValue("GLOBAL", "DataPath"));
            }
            finally
            {
                // The user value is reset to the fixture folder, not to the value from before the
                // fixture, because EfileData.Dispose restores that value.
                Microsoft.Win32.Registry.SetValue(userKey, "DataPath", data.DataPath);
                Microsoft.Win32.Registry.SetValue(machineKey, "Origin", origin ?? "");
            }
        }
    }
}
