/*
 * Builds the account activity report and shows it in a print preview window. The constructor that
 * takes options loads business info, GL setup and departments through the controller, then builds
 * report rows and passes them to a C1Report layout loaded from an XML file in the report folder.
 * Rows are grouped by calendar month, each month followed by a separator, a subtotal and a blank
 * row, and a grand total closes the list. The constructor without arguments only builds the empty
 * form and neither loads data nor shows a report.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Summary description for AccountActivityReport.
    /// </summary>
    public class frmReportAccountActivity : Form
    {

        /// <summary>
        /// Folder prefix joined directly to the layout file name, so any path separator must
        /// already be part of this value.
        /// </summary>
        private string reportPath;
        private GLController glc;
        /// <summary>
        /// These three stay null until initData runs; the row builder reads glSetup on every call
        /// and depts whenever a department filter is set.
        /// </summary>
        private MainBusinessInfoTable mainBusinessInfo;
        private GLSetupTable glSetup;
        private List<MainDepartmentsTable> depts;
        private System.ComponentModel.IContainer components;


        public frmReportAccountActivity()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            depts = null;
            components = null;

            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }

        /// <summary>
        /// Does all the work during construction: the modal preview opens and is closed again
        /// before this constructor returns.
        /// </summary>
        public frmReportAccountActivity(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            depts = null;
            components = null;

            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            // Must come before printTheReport, because building the rows reads the setup and
            // department data loaded here.
            initData();
            printTheReport(options);
        }


        //=========================================================

        private void initData()
        {
            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            depts = glc.populateMainDepartments();
        }

        //=================================================

        private void printTheReport(ReportOptions options)
        {
            string reportName = string.Empty;
            string accountsReportFileXml = string.Empty;
            string strReportFileName = string.Empty;

            // The layout file and the report name inside it, both passed to the report's Load
            // call.
            strReportFileName = "C1_2NoAnal.xml";
            reportName = "AccountActivityReport";
            accountsReportFileXml = reportPath + strReportFileName;
            createTheReport(reportName, accountsReportFileXml, builDataForAccountActivityReport(options));

        }
        //=================================================

        List<ReportAccountActivityTable> accountEntriesForMonth(DateTime dt, List<ReportAccountActivityTable> accountActivityEntries)
        {
            // Keeps entries whose date falls in the month and year of dt; any day of that month
            // counts. Every entry must have a dateEntry, because reading Value on an empty
            // nullable throws.
            List<ReportAccountActivityTable> accountEntriesForMonth = accountActivityEntries.FindAll(i => i.dateEntry.Value.Month == dt.Month);
            accountEntriesForMonth = accountEntriesForMonth.FindAll(i => i.dateEntry.Value.Year == dt.Year);

            // FindAll returns a new list holding the same objects, so these display strings are
            // also written onto the entries in the caller's full list.
            for(int j = 0; j < accountEntriesForMonth.Count; j++)
            {
                accountEntriesForMonth[j].debitAmountStr = accountEntriesForMonth[j].debitAmount.ToString("N");
                accountEntriesForMonth[j].creditAmountStr = accountEntriesForMonth[j].creditAmount.ToString("N");
                // "N" gives group separators and two decimals in the current culture; "d" gives
                // the short date.
                accountEntriesForMonth[j].dateEntryStr = accountEntriesForMonth[j].dateEntry.Value.ToString("d");
            }

            return accountEntriesForMonth;
        }

        //=================================================

        List<ReportAccountActivityTable> setMonthlySubtotals(List<ReportAccountActivityTable> accountEntries)
        {
            // add a separator entry
            ReportAccountActivityTable reportEntry1 = new ReportAccountActivityTable();
            reportEntry1.debitAmountStr = "---------------";
            reportEntry1.creditAmountStr = "---------------";
            // Appended to the per-month list that was passed in, which is also the list this
            // method returns.
            accountEntries.Add(reportEntry1);

            // add the subtotal entry
            ReportAccountActivityTable reportEntry2 = new ReportAccountActivityTable();
            reportEntry2.type = "Total";
            reportEntry2.description = "Balance";
            // Subtotals cover only the month's entries, because the list holds just one month's
            // rows.
            reportEntry2.debitAmountStr = accountEntries.Sum(i => i.debitAmount).ToString("N");
            reportEntry2.creditAmountStr = accountEntries.Sum(i => i.creditAmount).ToString("N");
            accountEntries.Add(reportEntry2);

            // add a blank entry
            ReportAccountActivityTable reportEntry3 = new ReportAccountActivityTable();
            // An empty row spaces one month's block from the next.
            accountEntries.Add(reportEntry3);

            return accountEntries;
        }

        //=================================================

        private List<ReportAccountActivityTable> builDataForAccountActivityReport(ReportOptions options)
        {
            // Captured once so every row shows the same print time.
            string reportTime = DateTime.Now.ToShortDateString() + "  " + DateTime.Now.ToLongTimeString() ;
            List<ReportAccountActivityTable> dataForReports = new List<ReportAccountActivityTable>();
            List<ReportAccountActivityTable> accountEntries = glc.populateAccountActivityTable(options);

            // add detailed entries
            // if filtered by department ...
            if (options.idDept != 0) accountEntries = accountEntries.FindAll(i => i.idDept == options.idDept);
            // add the subtotals and other stuff
            for (DateTime dt = new DateTime(((DateTime)options.startDate).Year, ((DateTime)options.startDate).Month, 1)  ; dt <= options.endDate ; dt = dt.AddMonths(1))
            {
                // The loop starts on the first day of the start month, so a start date in
                // mid-month still includes that month. With a start in mid-January and an end on
                // 10 March, the loop visits the first of January, February and March, then stops
                // because the first of April is past the end date.
                List<ReportAccountActivityTable> accountEntriesForCurrentMonth = accountEntriesForMonth(dt, accountEntries);
                // Months with no entries add no rows, not even a subtotal.
                if (accountEntriesForCurrentMonth.Count > 0)
                {
                    dataForReports.AddRange(setMonthlySubtotals(accountEntriesForCurrentMonth));
                }
            }

            // add a separator entry
            ReportAccountActivityTable reportEntry1 = new ReportAccountActivityTable();
            // A double-line separator marks the grand total apart from the monthly subtotals.
            reportEntry1.debitAmountStr =  "===============";
            reportEntry1.creditAmountStr = "===============";
            dataForReports.Add(reportEntry1);

            // add the total
            ReportAccountActivityTable reportEntry2 = new ReportAccountActivityTable();
            reportEntry2.type = "Total";
            reportEntry2.description = "Balance";
            // Summed over the department-filtered entries rather than over dataForReports, so
            // subtotal and separator rows are not counted twice.
            reportEntry2.debitAmountStr = accountEntries.Sum(i => i.debitAmount).ToString("N");
            reportEntry2.creditAmountStr = accountEntries.Sum(i => i.creditAmount).ToString("N");
            dataForReports.Add(reportEntry2);

            // get the department name
            MainDepartmentsTable currDept = null;
            // If no department matches the id, currDept stays null and the subtitle gets no
            // department suffix.
            if (options.idDept != 0) currDept = depts.Find(i => i.id == options.idDept);
            string dept = string.Empty;
            if (currDept != null) dept = " - (" + currDept.departmentName + " - " + currDept.departmentID + ")";

            // get the business name
            string businessName  = GetCompanyName();

            // set all the data entries with the proper sub title
            bool numericSortVendors = glSetup.numericSortVendors;
            // Every row, separators and totals included, receives the same header and footer
            // fields.
            for(int id = 0; id < dataForReports.Count; id++)
            {
                ReportAccountActivityTable currEntry = dataForReports[id];
                // The subtitle joins the start account number, the chosen options text, the date
                // range and the department suffix; the casts throw if either date is empty.
                currEntry.subTitle = "From " + options.startAccountNumber.ToString() + " (" + options.optionsChosen + ") From : " + 
                    ((DateTime)options.startDate).ToString("d") + " To : " + ((DateTime)options.endDate).ToString("d") + dept;
                dataForReports[id].businessName = businessName;
                dataForReports[id].preparedBy = glSetup.preparedBy;
                dataForReports[id].closingStatement = glSetup.closingStatement;
                dataForReports[id].dateAndTime = reportTime;
                dataForReports[id].showPageCount = numericSortVendors;
            }

            return dataForReports;
        }

        //=========================================================

        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + "  (Id : " + mainBusinessInfo.businessID + ")";
            else
                return string.Empty;
        }

        //=========================================================

        private string GetCompanyName()
        {
            // Returns an empty name when business info was never loaded, for example on the
            // constructor without arguments.
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }
        //=========================================================

        private void createTheReport(string reportName, string reportFileXml, List<ReportAccountActivityTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);

        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportAccountActivityTable> reportData)
        {

            CoolPrintPreview.CoolPrintPreviewControl ss = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog dlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                // The report object reads the named report definition from the XML layout file;
                // orientation is left to the layout.
                C1.C1Report.C1Report _report = new C1.C1Report.C1Report();
                _report.Layout.Orientation = C1.C1Report.OrientationEnum.Auto;
                _report.Load(reportFileXml, reportName);

                // The row list becomes the recordset, so the list order is the order rows print.
                _report.DataSource.Recordset = reportData;
                dlg.Document = _report.Document;
                dlg.WindowState = FormWindowState.Maximized;
                // Blocks until the user closes the preview; the using block then disposes the
                // dialog.
                dlg.ShowDialog();

            }
        }

        //=========================================================

        protected override void Dispose(bool disposing)
        {
            // Designer components are disposed only on an explicit dispose, not during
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
            this.Text = "frmReportAccountActivity";
        }

    }
}
