/*
 * Builds each Profit & Loss or inventory report picked in a pipe-separated choice string. Each
 * report has one company-wide section and then one section per department. GetAllAccountEntries
 * fills the *ALL lists first. For each department, the working fields masterEntries,
 * acctEntriesFromTo, acctEntriesYTDAsOf and sometimes inventoryEntriesYTD are narrowed to that
 * department and options.idDept is set, and the builder methods read that shared state. The
 * sections' rows are joined into one list, the last row of each section is flagged for a page
 * break, and the list goes to createTheReport with a template name. After every choice the working
 * fields and options.idDept are reset, so choices do not leak department filters into each other.
 */
#define TRACE
using System;
using System.Collections.Generic;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using ErikEJ.SqlCe;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLNew : Form
    {
		// ---------------------------------------------------------------------
		// Performs all of the different Profit & Loss reports based on the filters selected
		//
		private void plReportHandlerOptionALL(ReportOptions options)
		{
			// These start empty and each matching choice overwrites them before use.
			// tempReportName is passed as the report name, and crystalreportName is the template
			// path with ".TMP" appended.
			string tempReportName = string.Empty;
			string crystalreportName = string.Empty;
			string tempCrystalFileName = string.Empty;

			// The *ALL lists must be loaded first. The four assignments below point the working
			// fields at those same list objects, so the first company-wide section sees every
			// department's entries.
			GetAllAccountEntries(options);
			masterEntries = masterEntriesALL;
			acctEntriesFromTo = acctEntriesFromToALL;
			acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;
			inventoryEntriesYTD = inventoryEntriesYTDALL;

			// A string such as "P&L by Department (YTD)|Cover Sheet (From-To)" gives two passes.
			// Matching is exact and case-sensitive, unknown text is ignored, and a repeated choice
			// builds its report again.
			string[] spltChoices = options.optionsChosen.Split('|');

			foreach (string s in spltChoices)
			{
				if (s.Equals("P&L by Department (YTD)"))
				{
					// includeAccountNumbers only selects the "_Acct" template; the rows are built
					// the same way either way.
					if (includeAccountNumbers)
					{
						tempReportName = "PLYTDByDept_Acct.rpt";
						tempCrystalFileName = "rptPLYTDByDept_Acct.rpt";
					}
					else
					{
						tempReportName = "PLYTDByDept.rpt";
						tempCrystalFileName = "rptPLYTDByDept.rpt";
					}

					// With reportPath "C:\R\" and no account numbers this gives
					// "C:\R\rptPLYTDByDept.rpt.TMP".
					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					// The company-wide section comes first. Flagging its last row needs the
					// builder to return at least one row, or the index is -1 and List throws
					// ArgumentOutOfRangeException.
					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					tempDataALL.AddRange(buildDataForPLReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					// options.idDept must be set before the FindAll calls, because the delegates
					// read it when FindAll runs. FindAll returns new lists, so the *ALL lists stay
					// whole for the next department.
					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });
						// Inventory is narrowed only when the list was loaded. It stays the last
						// department's slice until the end of this choice.
						if (inventoryEntriesYTD != null)
							inventoryEntriesYTD = inventoryEntriesYTDALL.FindAll(delegate(ReportPLTable i) { return i.idDept == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLReport(options);
						// Only this report adds LISTCURRENTDEPT to the break flag on each
						// department section's last row.
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK|LISTCURRENTDEPT";
						tempDataALL.AddRange(tempData);
					}

					// This clears the flag on the very last row so no break follows the final
					// section. With two departments there are three sections: the first two keep
					// their breaks and the third ends with "". This also removes LISTCURRENTDEPT
					// from the last department, and with no departments it clears the company-wide
					// section's break.
					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				// This follows the YTD-by-department flow with the From-To templates, and every
				// department section gets a plain PAGEBREAK.
				if (s.Equals("P&L by Month (YTD)"))
				{
					if (includeAccountNumbers)
					{
						tempReportName = "PLFromToByDept_Acct.rpt";
						tempCrystalFileName = "rptPLFromToByDept_Acct.rpt";
					}
					else
					{
						tempReportName = "PLFromToByDept.rpt";
						tempCrystalFileName = "rptPLFromToByDept.rpt";
					}

					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					tempDataALL.AddRange(buildDataForPLReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					// The per-department loops below do not touch inventoryEntriesYTD, so every section
					// uses the full set.
					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLReport(options);
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK";
						tempDataALL.AddRange(tempData);
					}

					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				// This uses the same section and page-break layout as the other P&L reports, with
				// the percent templates.
				if (s.Equals("P&L by Department (%YTD)"))
				{
					// Don't show the % sign for these reports
					hidePercentSign = true;

					if (includeAccountNumbers)
					{
						tempReportName = "PLPercent_Acct.rpt";
						tempCrystalFileName = "rptPLPercent_Acct.rpt";
					}
					else
					{
						tempReportName = "PLPercent.rpt";
						tempCrystalFileName = "rptPLPercent.rpt";
					}

					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					tempDataALL.AddRange(buildDataForPLReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLReport(options);
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK";
						tempDataALL.AddRange(tempData);
					}

					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				if (s.Equals("P&L by Month (%YTD)"))
				{
					// Don't show the % sign for these reports
					hidePercentSign = true;

					if (includeAccountNumbers)
					{
						tempReportName = "PLPercentFromTo_Acct.rpt";
						tempCrystalFileName = "rptPLPercentFromTo_Acct.rpt";
					}
					else
					{
						tempReportName = "PLPercentFromTo.rpt";
						tempCrystalFileName = "rptPLPercentFromTo.rpt";
					}

					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					tempDataALL.AddRange(buildDataForPLReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLReport(options);
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK";
						tempDataALL.AddRange(tempData);
					}

					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				if (s.Equals("P&L Supporting Schedules"))
				{
					// The entries are reloaded and the three account lists are reset to the full
					// sets before the company-wide section. inventoryEntriesYTD is not reassigned
					// here, so it keeps the full set left by the reset at the end of the previous
					// pass.
					GetAllAccountEntries(options);
					masterEntries = masterEntriesALL;
					acctEntriesFromTo = acctEntriesFromToALL;
					acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

					tempReportName = "PLSupportingSchedule.rpt";
					tempCrystalFileName = "rptPLSupportingSchedule.rpt";
					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					// Supporting schedules use their own row builder and have no account-number
					// template variant.
					tempDataALL.AddRange(buildDataForPLSupportingScheduleReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLSupportingScheduleReport(options);
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK";
						tempDataALL.AddRange(tempData);
					}

					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				if (s.Equals("Inventory by Department (YTD)"))
				{
					// The names are set before the reload, which is harmless because nothing reads
					// them until createTheReport. Both inventory reports share the
					// supporting-schedule builder and differ only by template.
					tempReportName = "PLSupportingScheduleInventory.rpt";
					tempCrystalFileName = "rptPLSupportingScheduleInventory.rpt";
					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					GetAllAccountEntries(options);
					masterEntries = masterEntriesALL;
					acctEntriesFromTo = acctEntriesFromToALL;
					acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					tempDataALL.AddRange(buildDataForPLSupportingScheduleReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLSupportingScheduleReport(options);
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK";
						tempDataALL.AddRange(tempData);
					}

					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				if (s.Equals("Inventory by Department (%YTD)"))
				{
					// Don't show the % sign for these reports
					hidePercentSign = true;

					tempReportName = "PLSupportingScheduleInventoryPercent.rpt";
					tempCrystalFileName = "rptPLSupportingScheduleInventoryPercent.rpt";
					crystalreportName = reportPath + tempCrystalFileName + ".TMP";

					GetAllAccountEntries(options);
					masterEntries = masterEntriesALL;
					acctEntriesFromTo = acctEntriesFromToALL;
					acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

					List<ReportPLTable> tempDataALL = new List<ReportPLTable>();
					tempDataALL.AddRange(buildDataForPLSupportingScheduleReport(options));
					tempDataALL[tempDataALL.Count - 1].pageOptions = "PAGEBREAK";

					foreach (MainDepartmentsTable md in depts)
					{
						options.idDept = md.id;

						acctEntriesFromTo = acctEntriesFromToALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(delegate(ReportPLTable plt) { return plt.idDept == options.idDept; });
						masterEntries = masterEntriesALL.FindAll(delegate(GLMasterTable g) { return g.idDepartment == options.idDept; });

						List<ReportPLTable> tempData = buildDataForPLSupportingScheduleReport(options);
						tempData[tempData.Count - 1].pageOptions = "PAGEBREAK";
						tempDataALL.AddRange(tempData);
					}

					tempDataALL[tempDataALL.Count - 1].pageOptions = "";

					createTheReport(tempReportName, crystalreportName, tempDataALL);
				}

				if (s.Equals("Cover Sheet (From-To)"))
				{
					// endDate.Value throws InvalidOperationException when endDate has no value. No
					// report rows are built for this choice; only the form is constructed.
					frmReportCoverSheet f = new frmReportCoverSheet(options.endDate.Value);
				}

				if (s.Equals("Disclaimer Letter (To)"))
				{
					frmReportDisclaimerLetter f = new frmReportDisclaimerLetter(options.endDate.Value);
				}

				// Resets the department to -1 and the working lists to the full sets after each
				// choice, whether or not it matched. The next report's company-wide section then
				// runs without a department, over every department's entries.
				options.idDept = -1;
				// These reassign references to the full lists and do not copy them, so the next
				// pass filters from the same *ALL objects.
				masterEntries = masterEntriesALL;
				acctEntriesFromTo = acctEntriesFromToALL;
				acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;
				inventoryEntriesYTD = inventoryEntriesYTDALL;
			}
		}
    }
}
