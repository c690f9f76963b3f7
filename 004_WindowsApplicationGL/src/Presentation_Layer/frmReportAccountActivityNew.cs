/*
 * Builds an account activity report and shows it in a print preview. The options constructor loads
 * business info, GL setup and departments through GLController, then printTheReport chooses either
 * a single report or a per-department subtotaled report. Entries are filtered by department,
 * grouped by calendar month with subtotal and blank rows, and closed with grand totals, and every
 * row is stamped with the same header fields. The row list becomes the recordset of a C1Report
 * loaded from an XML definition under reportPath, and it is shown in a maximized preview dialog
 * whose mouse wheel turns pages. initData must run before printTheReport because depts and glSetup
 * are read there.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;


using WindowsApplication_GL.Business_Layer;

using C1.C1Report;
using System.Drawing.Printing;
using C1.C1Preview;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportAccountActivityNew : Form
    {
        /// <summary>
        /// Prefix joined directly to the report file name and ".xml" to locate the report
        /// definition.
        /// </summary>
        private string reportPath;
        GLController glc;
        private MainBusinessInfoTable mainBusinessInfo;
        private GLSetupTable glSetup;
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Working set read by builDataForAccountActivityReport; it is reassigned for each
        /// department section in the subtotaled path.
        /// </summary>
        List<ReportAccountActivityTable> accountActivityEntries;
        /// <summary>
        /// Filled only when idDept is -2, and each department's section is drawn from it.
        /// </summary>
        List<ReportAccountActivityTable> accountActivityEntriesALL;
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Only builds the form and leaves every data field null; nothing is loaded or shown.
        /// </summary>
        public frmReportAccountActivityNew()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            depts = null;
            accountActivityEntries = null;
            accountActivityEntriesALL = null;
            components = null;
            InitializeComponent();
        }

        /// <summary>
        /// Loads the data and runs the report inside the constructor; because ShowDialog is modal,
        /// construction finishes only after the preview is closed.
        /// </summary>
        public frmReportAccountActivityNew(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            depts = null;
            accountActivityEntries = null;
            accountActivityEntriesALL = null;
            components = null;
            InitializeComponent();
            initData();
            printTheReport(options);
        }

        private void initData()
        {
            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            depts = glc.populateMainDepartments();
            // Removing department "000" keeps it out of the per-department sections and out of the
            // depts.Count check in printTheReport.
            depts = deptSpecialCase(depts);
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns the first match only, so at most one "000" entry is removed.
            int ixx = departments.FindIndex(i => i.departmentID == "000");
            if (ixx != -1)
                departments.RemoveAt(ixx);
            return departments;
        }

        /// <summary>
        /// Example with departments A (id 5) and B (id 7): the rows are a combined block whose last
        /// row is marked "BEFORE", then A's block marked "PAGEOVERFLOW", then B's block with its
        /// marker cleared to "".
        /// </summary>
        private void accountActivityReportHandlerOptionALL(ReportOptions options)
        {
            GetAllAccountEntries(options);
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            
            string reportFilename = string.Empty;
            reportFilename = "ReportAccountActivity";
            reportName = "AccountActivity";

            reportFileXml = reportPath + reportFilename + ".xml";
            // In the -2 case GetAllAccountEntries leaves the working list unfiltered, so this step
            // keeps every department-tagged entry for the combined first section.
            accountActivityEntries = accountActivityEntries.FindAll(i => i.idDept != 0);
            List<ReportAccountActivityTable> dataForReport = new List<ReportAccountActivityTable>();
            dataForReport.AddRange(builDataForAccountActivityReport(options));
            // builDataForAccountActivityReport always appends a blank row and a grand totals row,
            // so the list is never empty and this marks the grand totals row.
            dataForReport[dataForReport.Count - 1].pageOptions = "BEFORE";
            foreach (MainDepartmentsTable d in depts)
            {
                // Overwriting options.idDept makes each section's subtitle show that department's
                // name, and options no longer holds -2 after the loop.
                options.idDept = d.id;
                accountActivityEntries = accountActivityEntriesALL.FindAll(i => i.idDept == options.idDept);
                List<ReportAccountActivityTable> tmp = builDataForAccountActivityReport(options);
                tmp[tmp.Count - 1].pageOptions = "PAGEOVERFLOW";
                dataForReport.AddRange(tmp);
            }

            // Clears the marker on the final row, so no break follows the last section.
            dataForReport[dataForReport.Count - 1].pageOptions = "";

            createTheReport(reportName, reportFileXml, dataForReport);
        }

        private void accountActivityReportHandler(ReportOptions options)
        {
            GetAllAccountEntries(options);
            string reportName = string.Empty;
            string reportFileXml = string.Empty;
            
            string reportFilename = string.Empty;
            reportFilename = "ReportAccountActivity";
            reportName = "AccountActivity";
        
            reportFileXml = reportPath + reportFilename + ".xml";

            createTheReport(reportName, reportFileXml, builDataForAccountActivityReport(options));
        }

        /// <summary>
        /// idDept 0 keeps all entries, -1 keeps only entries whose idDept is 0, -2 fills the ALL
        /// list without idDept 0 and leaves the working list unfiltered, and any other value keeps
        /// that department's entries.
        /// </summary>
        private void GetAllAccountEntries(ReportOptions options)
        {
            Int64 idDepartment = options.idDept;
            accountActivityEntries = glc.populateAccountActivityTable(options);
            if(idDepartment == 0)
            {
            }
            else if(idDepartment == -1)
            {
                accountActivityEntries = accountActivityEntries.FindAll(i => i.idDept == 0);
            }
            else if(idDepartment == -2)
            {
                // This is a second fetch, so removing rows from the ALL list does not touch
                // accountActivityEntries.
                accountActivityEntriesALL = glc.populateAccountActivityTable(options);
                accountActivityEntriesALL.RemoveAll(i => i.idDept == 0);
            }
            else
            {
                accountActivityEntries = accountActivityEntries.FindAll(i => i.idDept == options.idDept);
            }
        }

        private void printTheReport(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportFileXml = string.Empty;

            //0 - none
            //-1 - all ignore dept
            //-2 - all sum 
            if (options.optionsChosen != string.Empty)
            {
                // With no departments, the report falls back to all entries unfiltered and no
                // department label. This also means the -2 path always has departments to loop
                // over.
                if(depts.Count == 0) options.idDept = 0;

                if (options.idDept == -2) { 
                    accountActivityReportHandlerOptionALL(options);
                }
                else
                {
                    accountActivityReportHandler(options);
                }
            }
        }

        private List<ReportAccountActivityTable> accountEntriesForMonth(DateTime dt, List<ReportAccountActivityTable> accountActivityEntriesLocal)
        {
            // Filters on month and then year, so the same month in another year is excluded.
            // dateEntry must have a value, or .Value throws.
            List<ReportAccountActivityTable> accountEntries = accountActivityEntriesLocal.FindAll(i => i.dateEntry.Value.Month == dt.Month);
            accountEntries = accountEntries.FindAll(i => i.dateEntry.Value.Year == dt.Year);
            for (int i = 0; i < accountEntries.Count; i++)
            {
                // Formats with the current culture, for example 1234.5 becomes "1,234.50" under
                // en-US. These strings are written onto the shared entry objects themselves.
                accountEntries[i].debitAmountStr = accountEntries[i].debitAmount.ToString("N2");
                accountEntries[i].creditAmountStr = accountEntries[i].creditAmount.ToString("N2");
                accountEntries[i].dateEntryStr = accountEntries[i].dateEntry.Value.ToString("MM/dd/yyyy");
            }
            return accountEntries;
        }

        /// <summary>
        /// Appends three rows to the month's entries: a blank row with empty amounts, a "Total:"
        /// row, and a fully blank spacer. For example, debits of 100 and 50 give a total of
        /// "150.00".
        /// </summary>
        private List<ReportAccountActivityTable> setMonthlySubtotals(List<ReportAccountActivityTable> accountEntries)
        {
            ReportAccountActivityTable blankDebitCredit = new ReportAccountActivityTable();
            blankDebitCredit.debitAmountStr = string.Empty;
            blankDebitCredit.creditAmountStr = string.Empty;
            accountEntries.Add(blankDebitCredit);

            ReportAccountActivityTable entriesTotal = new ReportAccountActivityTable();
            entriesTotal.type = string.Empty;
            entriesTotal.description = "Total:";
            entriesTotal.debitAmountStr = accountEntries.Sum(i => i.debitAmount).ToString("N2");
            entriesTotal.creditAmountStr = accountEntries.Sum(i => i.creditAmount).ToString("N2");
            accountEntries.Add(entriesTotal);

            ReportAccountActivityTable blank = new ReportAccountActivityTable();
            accountEntries.Add(blank);

            return accountEntries;
        }

        private List<ReportAccountActivityTable> builDataForAccountActivityReport(ReportOptions options)
        {
            // Computed once so every row carries the same timestamp.
            string dateAndTime = DateTime.Now.ToShortDateString() + "    " + DateTime.Now.ToLongTimeString();
            List<ReportAccountActivityTable> dataForReport = new List<ReportAccountActivityTable>();

	        // Steps one calendar month at a time from the first day of startDate's month, and the
	        // loop stops once the date passes endDate, so endDate's month is always included.
	        for (DateTime dt = new DateTime(((DateTime)options.startDate).Year, ((DateTime)options.startDate).Month, 1); dt <= options.endDate; dt = dt.AddMonths(1))
            {
                List<ReportAccountActivityTable> aeArr = accountEntriesForMonth(dt, accountActivityEntries);
                if (aeArr.Count > 0)
                {
                    dataForReport.AddRange(setMonthlySubtotals(aeArr));
                }
            }

	        //Grand Totals
            ReportAccountActivityTable blank = new ReportAccountActivityTable();
            blank.debitAmountStr = string.Empty;
            blank.creditAmountStr = string.Empty;
            dataForReport.Add(blank);

            // Sums the whole working list, not only the rows produced by the month loop above.
            ReportAccountActivityTable grandTotals = new ReportAccountActivityTable();
            grandTotals.type = string.Empty;
            grandTotals.description = "Grand Totals:";
            grandTotals.debitAmountStr = accountActivityEntries.Sum(i => i.debitAmount).ToString("N2");
            grandTotals.creditAmountStr = accountActivityEntries.Sum(i => i.creditAmount).ToString("N2");

            dataForReport.Add(grandTotals);
	
            // The label stays empty for idDept 0 and for an id that is not found in depts.
            string d = string.Empty;
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    d = "All Departments";
                else if(options.idDept == -2)
                {
                    d = "All Departments Subtotaled";
                }
                else
                {
                    MainDepartmentsTable department = depts.Find(i => i.id == options.idDept);
                    if (department != null)
                        d = department.departmentName + " ID: " + department.departmentID + " ";
                }
            }
	        string cname = GetCompanyName();
            // The page-count flag is taken from the numericSortVendors setting.
            bool setNumericPageNumbers = glSetup.numericSortVendors;

            for (int i = 0; i < dataForReport.Count; i++)
            {
                ReportAccountActivityTable row = dataForReport[i];
	            // Every row carries the same subtitle. startDate and endDate are cast directly, so
	            // a null value throws here.
	            row.subTitle = "Account: " + options.startAccountNumber + " " + options.optionsChosen + " For " + ((DateTime)options.startDate).ToString("MMMM dd, yyyy") + " - "  + ((DateTime)options.endDate).ToString("MMMM dd, yyyy") + " " + d;
                dataForReport[i].businessName = cname;
                dataForReport[i].preparedBy = glSetup.preparedBy;
                dataForReport[i].closingStatement = glSetup.closingStatement;
                dataForReport[i].dateAndTime = dateAndTime;
                dataForReport[i].showPageCount = setNumericPageNumbers;
            }

            return dataForReport;
        }

        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " ID: " + mainBusinessInfo.businessID + " ";
            else
                return string.Empty;
        }

        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportAccountActivityTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportAccountActivityTable> reportData)
        {
            // The loop below replaces this instance with the dialog's own preview control, so the
            // wheel handler acts on the control that is displayed.
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog printDlgPv = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1Report = new C1.C1Report.C1Report();

                foreach (System.Windows.Forms.Control c in printDlgPv.Controls)
                {
                    if (c is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)c;

                        break;
                    }
                }

                // This part of the code changes the original mouse zoom while scolling code of the cPrintPreviewDialog from continuously incoming paper, to previous or next paper by scolling of Mouse Up or Mouse Down...
                cPrintPreviewControl.AutoScroll = false;
                // Each wheel notch resets the scroll position to the top, enables scrolling only
                // when zoom is above 1, then moves StartPage back one page for a positive Delta
                // (not below 0) or forward one page otherwise.
                cPrintPreviewControl.MouseWheel += new System.Windows.Forms.MouseEventHandler(
                    delegate (object sender, System.Windows.Forms.MouseEventArgs e)
                    {
                        cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                        double zoom = cPrintPreviewControl.Zoom;
                        if (zoom > 1)
                            cPrintPreviewControl.AutoScroll = true;
                        else
                            cPrintPreviewControl.AutoScroll = false;
                        if (e.Delta > 0)
                        {
                            if (cPrintPreviewControl.StartPage > 0)
                            {
                                cPrintPreviewControl.StartPage--; // scrolling up for previous page...
                            }
                        }
                        else
                        {
                            cPrintPreviewControl.StartPage++; // scrolling down for next page...
                        }
                    }
                    );
                // The definition must be loaded before the recordset is assigned, and the document
                // is taken afterwards so it renders from reportData.
                c1Report.Load(reportFileXml, reportName);
                c1Report.DataSource.Recordset = reportData;
                printDlgPv.Document = c1Report.Document;
                printDlgPv.WindowState = FormWindowState.Maximized;
                // The dialog is modal, and the using block disposes it once the preview is closed.
                printDlgPv.ShowDialog();
            }
        }

        protected override void Dispose(bool disposing)
        {
            // Disposes the designer container only during explicit disposal, not during
            // finalization.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportAccountActivityNew";
        }
    }
}
