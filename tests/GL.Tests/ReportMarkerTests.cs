using System;
using System.Diagnostics;
using System.IO;
using C1.C1Report;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>The marker rows the general ledger report's builder sets, as its layout prints them.</summary>
    [Collection("GL company")]
    public class ReportMarkerTests
    {
        private readonly GLCompany company;

        public ReportMarkerTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void GeneralLedgerReport_PrintsOpeningBalancesAndTotalLinesWithoutTheirMarkers()
        {
            frmReportGLNew report = new frmReportGLNew();
            ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), startAccountNumber = 1000, endAccountNumber = 9999, optionsChosen = "GlReport|" };
            GLCompany.Answering(() => GLCompany.Call(report, "initData", options));

            // The layout the report loads for a company without departments.
            C1Report layout = new C1Report();
            layout.Load(VeltaTec.reportPath + "GlReportGl_Report.xml", "Gl_Report");
            layout.DataSource.Recordset = GLCompany.Call(report, "buildDataForGLReport", options);
            string pdf = Path.Combine(company.Folder, "general-ledger.pdf");
            layout.RenderToFile(pdf, FileFormatEnum.PDF);
            Process p = Process.Start(new ProcessStartInfo("pdftotext", "-layout \"" + pdf + "\" -") { UseShellExecute = false, RedirectStandardOutput = true });
            string text = p.StandardOutput.ReadToEnd();
            p.WaitForExit();

            Assert.DoesNotContain("@D", text);
            Assert.DoesNotContain("dummy date", text);
            // The cash account's total line: the month's net and the year to date.
            Assert.Matches(@"600\.00 +600\.00", text);
        }
    }
}
