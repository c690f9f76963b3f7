/*
 * Builds profit-and-loss report rows for the whole organization and then for each department, and
 * passes each assembled list to createTheReport once per chosen option. All account entries are
 * loaded up front. For each '|'-separated option, the form's working entry fields (masterEntries,
 * acctEntriesFromTo, acctEntriesYTDAsOf) are switched between the full ALL sets and per-department
 * subsets before each builder call. Each report holds one company-wide block followed by one block
 * per department that has from-to entries; the last row of each block is tagged "PG" and the final
 * tag is cleared. After every option, the department id and working fields go back to the full-set
 * state, while hidePercentSign is never cleared here.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using C1.C1Pdf;
using System.Drawing.Printing;
using C1.C1Report;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL : Form
    {
        /// <summary>
        /// Builds the chosen PL reports for the whole organization followed by each department with entries
        /// </summary>
        /// <param name="options"></param>
        void plReportHandlerOptionALL(ReportOptions options)           // Income Statement
        {
            // Every report branch below assigns all three of these before using them, so no stale
            // value from an earlier option reaches createTheReport.
            string dType = String.Empty;
            string title = String.Empty;
            string reportFileName = String.Empty;

            //get account entries first
            getAllAccountEntries(options);

            // The working fields start at the full sets, so the first option's company-wide block
            // covers the entries of every department.
            masterEntries = masterEntriesALL;
            acctEntriesFromTo = acctEntriesFromToALL;
            acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

            // optionsChosen is a '|'-delimited list; for example, "Income Statement|Cover Sheet"
            // yields two entries handled in that order. The matches below are exact and
            // case-sensitive, so a misspelled entry produces nothing and a repeated entry builds
            // its report again.
            string[] chosenOptsParsed = options.optionsChosen.Split('|');

            foreach (string chosenOpt in chosenOptsParsed)
            {
                if (chosenOpt.Equals("Income Statement"))
                {
                    // With includeAccountNumbers true, this gives dType "PLREP1" and title
                    // reportPath + "PLDATA.xml". The title is a plain concatenation, so reportPath
                    // must already end with a directory separator for the file to land inside it.
                    if (includeAccountNumbers)
                    {
                        dType = "PLREP1";
                        reportFileName = "PLDATA.xml";
                    }
                    else
                    {
                        dType = "PLREP1NoAcctNum";
                        reportFileName = "PLDATANoAcctNum.xml";
                    }

                    title = reportPath + reportFileName;
                    List<ReportPLTable> allPLData1 = new List<ReportPLTable>();
                    // This company-wide block is built from the full working sets, which were set
                    // above for the first option and restored at the end of every earlier one.
                    allPLData1.AddRange(buildDataForPLReport(options));
                    // Tagging the last row "PG" marks where the company-wide block ends and the
                    // first department block begins.
                    allPLData1[allPLData1.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        // idDept is changed in place on the shared options object, so the builder
                        // sees the current department; the reset at the end of each option puts it
                        // back to -1.
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        // The builder receives only options, so the narrowed fields and the idDept
                        // set just above are what differ between its company-wide and
                        // per-department calls.
                        List<ReportPLTable> deptPLData = buildDataForPLReport(options);

                        // A department with no entries in the from-to range is left out even if it
                        // has year-to-date entries, and the rows just built for it are discarded.
                        if (acctEntriesFromTo.Count() > 0)
                        {
                            // Each kept department block gets the same end tag, so blocks appear
                            // and are separated in the order depts lists them.
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData1.AddRange(deptPLData);
                        }
                    }

                    // This clears the tag on the final row so the report does not end with "PG".
                    // Example: a company block plus two qualifying departments gives three tags,
                    // and this leaves two, one between each pair of blocks.
                    allPLData1[allPLData1.Count - 1].pageOptions = "";

                    // The full file path is passed as the title, together with the combined rows
                    // from every block.
                    createTheReport(dType, title, allPLData1);
                }

                if (chosenOpt.Equals("Income Statement (No Zero Amounts)"))
                {
                    // This is the same assembly as the plain statement with an identical builder
                    // call; only the data type and the file name differ.
                    if (includeAccountNumbers)
                    {
                        dType = "PLREP2";
                        reportFileName = "PLDATANoZeros.xml";
                    }
                    else
                    {
                        dType = "PLREP2NoAcctNum";
                        reportFileName = "PLDATANoAcctNumNoZeros.xml";
                    }

                    title = reportPath + reportFileName;
                    List<ReportPLTable> allPLData2 = new List<ReportPLTable>();
                    allPLData2.AddRange(buildDataForPLReport(options));
                    // The working lists are reset to the full sets at the end of each option
                    // pass, so this company-wide block is built from the full sets. The
                    // supporting-schedule options below reload and reset the lists before building.
                    allPLData2[allPLData2.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        // The builder call is the same one used for the company-wide block above,
                        // now operating on this department's subsets.
                        List<ReportPLTable> deptPLData = buildDataForPLReport(options);

                        if (acctEntriesFromTo.Count() > 0)
                        {
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData2.AddRange(deptPLData);
                        }
                    }

                    allPLData2[allPLData2.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData2);
                }

                if (chosenOpt.Equals("Income Statement Analysis"))
                {
                    // This flag is set before building and is not cleared anywhere in this method,
                    // so it stays true for every option processed after this one in the same call.
                    hidePercentSign = true;

                    if (includeAccountNumbers)
                    {
                        dType = "PLREP3";
                        reportFileName = "PLDATAANALYSIS.xml";
                    }
                    else
                    {
                        dType = "PLREP3NoAcctNum";
                        reportFileName = "PLDATAANALYSISNoAcctNum.xml";
                    }

                    title = reportPath + reportFileName;
                    List<ReportPLTable> allPLData3 = new List<ReportPLTable>();
                    // The rows come from the same builder as the plain income statement; the
                    // analysis layout differs only through dType, the file name and the flag set
                    // above.
                    allPLData3.AddRange(buildDataForPLReport(options));
                    allPLData3[allPLData3.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        List<ReportPLTable> deptPLData = buildDataForPLReport(options);

                        if (acctEntriesFromTo.Count() > 0)
                        {
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData3.AddRange(deptPLData);
                        }
                    }

                    allPLData3[allPLData3.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData3);
                }

                if (chosenOpt.Equals("Income Statement Analysis (No Zero Amounts)"))
                {
                    // The no-zero analysis sets the same flag, so once either analysis option
                    // runs, all later options in the loop also see hidePercentSign true.
                    hidePercentSign = true;

                    if (includeAccountNumbers)
                    {
                        dType = "PLREP4";
                        reportFileName = "PLDATAANALYSISNoZeros.xml";
                    }
                    else
                    {
                        dType = "PLREP4NoAcctNum";
                        reportFileName = "PLDATAANALYSISNoZerosNoAcctNum.xml";
                    }

                    title = reportPath + reportFileName;
                    List<ReportPLTable> allPLData4 = new List<ReportPLTable>();
                    allPLData4.AddRange(buildDataForPLReport(options));
                    allPLData4[allPLData4.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        List<ReportPLTable> deptPLData = buildDataForPLReport(options);

                        // The from-to entry count rule decides inclusion here too, so the analysis
                        // reports list the same departments as the plain statement.
                        if (acctEntriesFromTo.Count() > 0)
                        {
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData4.AddRange(deptPLData);
                        }
                    }

                    allPLData4[allPLData4.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData4);
                }

                //----------------------------

                if (chosenOpt.Equals("Income Statement Supporting Schedules"))
                {
                    //get all the entries for now
                    getAllAccountEntries(options);

                    // The ALL lists are reloaded and the working fields pointed back at them
                    // before the company-wide schedule, instead of relying on the reset at the end
                    // of the previous option.
                    masterEntries = masterEntriesALL;
                    acctEntriesFromTo = acctEntriesFromToALL;
                    acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

                    // Supporting schedules use one data type and one file regardless of
                    // includeAccountNumbers.
                    dType = "PLREPSupportingSchedule";
                    reportFileName = "PLDATASupportingSchedule.xml";
                    title = reportPath + reportFileName;
                    List<ReportPLTable> allPLData5 = new List<ReportPLTable>();
                    // The schedule builder replaces buildDataForPLReport, but the per-department
                    // filtering, inclusion test and "PG" tagging follow the same pattern.
                    allPLData5.AddRange(buildDataForPLSupportingScheduleReport(options));
                    allPLData5[allPLData5.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        List<ReportPLTable> deptPLData = buildDataForPLSupportingScheduleReport(options);

                        if (acctEntriesFromTo.Count() > 0)
                        {
                            // The kept department block is tagged at its end just as in the income
                            // statement reports, and the final tag is cleared after the loop.
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData5.AddRange(deptPLData);
                        }
                    }

                    allPLData5[allPLData5.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData5);
                }

                if (chosenOpt.Equals("Income Statement Supporting Schedules (No Zero Amounts)"))
                {
                    // Here the report names are assigned before the reload, the reverse of the
                    // previous option; the order has no effect because these locals are not
                    // visible to getAllAccountEntries.
                    dType = "PLREPSupportingScheduleNOZEROS";
                    reportFileName = "PLDATASupportingScheduleNoZeros.xml";
                    title = reportPath + reportFileName;

                    //get all the entries for now
                    getAllAccountEntries(options);

                    // The reload and reset repeat for each schedule option, so every schedule's
                    // company-wide block starts from freshly loaded full sets.
                    masterEntries = masterEntriesALL;
                    acctEntriesFromTo = acctEntriesFromToALL;
                    acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

                    List<ReportPLTable> allPLData6 = new List<ReportPLTable>();
                    allPLData6.AddRange(buildDataForPLSupportingScheduleReport(options));
                    allPLData6[allPLData6.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        List<ReportPLTable> deptPLData = buildDataForPLSupportingScheduleReport(options);

                        if (acctEntriesFromTo.Count() > 0)
                        {
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData6.AddRange(deptPLData);
                        }
                    }

                    allPLData6[allPLData6.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData6);
                }

                if (chosenOpt.Equals("Income Statement Supporting Schedules Analysis"))
                {
                    // The percent-sign flag is set before the reload, and like the earlier
                    // analysis options it is left set for any option that follows.
                    hidePercentSign = true;

                    dType = "PLREPSupportingScheduleANALYSIS";
                    reportFileName = "PLDATASupportingScheduleANALYSIS.xml";
                    title = reportPath + reportFileName;

                    //get all the entries for now
                    getAllAccountEntries(options);

                    masterEntries = masterEntriesALL;
                    acctEntriesFromTo = acctEntriesFromToALL;
                    acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

                    List<ReportPLTable> allPLData7 = new List<ReportPLTable>();
                    // The company-wide analysis schedule is built from the full sets before any
                    // department filtering begins.
                    allPLData7.AddRange(buildDataForPLSupportingScheduleReport(options));
                    allPLData7[allPLData7.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        List<ReportPLTable> deptPLData = buildDataForPLSupportingScheduleReport(options);

                        if (acctEntriesFromTo.Count() > 0)
                        {
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData7.AddRange(deptPLData);
                        }
                    }

                    allPLData7[allPLData7.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData7);
                }

                if (chosenOpt.Equals("Income Statement Supporting Schedules Analysis (No Zero Amounts)"))
                {
                    // This is the same flag as the other analysis options, with the no-zero
                    // schedule data type and file name.
                    hidePercentSign = true;

                    dType = "PLREPSupportingScheduleANALYSISNOZEROS";
                    reportFileName = "PLDATASupportingScheduleANALYSISNoZeros.xml";
                    title = reportPath + reportFileName;

                    //get all the entries for now
                    getAllAccountEntries(options);

                    masterEntries = masterEntriesALL;
                    acctEntriesFromTo = acctEntriesFromToALL;
                    acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;

                    List<ReportPLTable> allPLData8 = new List<ReportPLTable>();
                    allPLData8.AddRange(buildDataForPLSupportingScheduleReport(options));
                    allPLData8[allPLData8.Count - 1].pageOptions = "PG";

                    //go thru the departments and add them
                    foreach (MainDepartmentsTable dept in depts)
                    {
                        options.idDept = dept.id;

                        //select only the account entries for the this dept
                        acctEntriesFromTo = acctEntriesFromToALL.FindAll(r => r.idDept == options.idDept);
                        acctEntriesYTDAsOf = acctEntriesYTDAsOfALL.FindAll(r => r.idDept == options.idDept);
                        masterEntries = masterEntriesALL.FindAll(r => r.idDepartment == options.idDept);

                        // A department schedule built here is kept only if that department had
                        // from-to entries; otherwise it is dropped.
                        List<ReportPLTable> deptPLData = buildDataForPLSupportingScheduleReport(options);

                        if (acctEntriesFromTo.Count() > 0)
                        {
                            deptPLData[deptPLData.Count - 1].pageOptions = "PG";
                            allPLData8.AddRange(deptPLData);
                        }
                    }

                    allPLData8[allPLData8.Count - 1].pageOptions = "";

                    createTheReport(dType, title, allPLData8);
                }

                //----------------------------
                if (chosenOpt.Equals("Cover Sheet"))
                {
                    // This constructs the cover sheet form with the period end date and does
                    // nothing else with the instance, so whatever this option produces happens
                    // during construction. endDate must hold a value, or .Value throws
                    // InvalidOperationException.
                    frmReportCoverSheet frcs = new frmReportCoverSheet(options.endDate.Value);
                }

                if (chosenOpt.Equals("Disclaimer Letter"))
                {
                    // The disclaimer letter form follows the same pattern and has the same endDate
                    // requirement as the cover sheet.
                    frmReportDisclaimerLetter frdl = new frmReportDisclaimerLetter(options.endDate.Value);
                }

                // This runs after every option, matched or not, and sets idDept to -1 with the
                // working fields back on the full sets. That way the next option's company-wide
                // block is not limited to the last department processed.
                options.idDept = -1;
                masterEntries = masterEntriesALL;
                acctEntriesFromTo = acctEntriesFromToALL;
                acctEntriesYTDAsOf = acctEntriesYTDAsOfALL;
            }
        }
    }
}
