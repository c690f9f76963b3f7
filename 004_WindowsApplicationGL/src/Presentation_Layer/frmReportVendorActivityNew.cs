/*
 * Builds a vendor activity report from general-ledger data and shows it in a maximized print
 * preview dialog. The constructor that takes options loads business info, setup, vendors,
 * departments and 1099 rows through GLController, then dispatches on the department choice. It
 * produces either one report for a single filter, or, for department -2, a combined report with a
 * page-broken block for all departments followed by one block per department. Each block
 * re-queries activity, filters it, then groups rows per vendor and per month with subtotals and a
 * vendor total. Option flags and the working activity and vendor lists are instance fields that
 * these calls rewrite in turn, so call order matters.
 */
using CoolPrintPreview;
using C1.C1Report;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportVendorActivityNew : Form
    {
        private string reportPath;
        private GLController glc;
        private MainBusinessInfoTable mainBusinessInfo;
        private GLSetupTable glSetup;
        private List<MainVendorTable> vendors;
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Working activity rows for the block being built; each call to GetAllAccountriesNeeded
        /// replaces it.
        /// </summary>
        private List<ReportVendorActivityTable> vendorActivityEntries;
        /// <summary>
        /// Set only when the department choice is -2; it is the same list object as
        /// vendorActivityEntries at that moment, not a copy.
        /// </summary>
        private List<ReportVendorActivityTable> vendorActivityEntriesALL;
        private List<Main1099Table> main1099TableEntries;
        /// <summary>
        /// Both flags are only ever set to true from the option string and are never reset, so they
        /// hold for the life of this form instance.
        /// </summary>
        private bool supressZeroAccounts;
        private bool print1099Vendors;
        private System.ComponentModel.IContainer components;

        public frmReportVendorActivityNew()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            vendors = null;
            depts = null;
            vendorActivityEntries = null;
            vendorActivityEntriesALL = null;
            main1099TableEntries = null;
            supressZeroAccounts = false;
            print1099Vendors = false;
            components = null;

            InitializeComponent();
        }

        /// <summary>
        /// Does all the work inside construction: the preview dialog is shown modally before this
        /// constructor returns. initData must run before printTheReport, because printTheReport
        /// reads depts.
        /// </summary>
        public frmReportVendorActivityNew(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            vendors = null;
            depts = null;
            vendorActivityEntries = null;
            vendorActivityEntriesALL = null;
            main1099TableEntries = null;
            supressZeroAccounts = false;
            print1099Vendors = false;
            components = null;
            InitializeComponent();
            initData(options);
            printTheReport(options);
        }

        private void initData(ReportOptions options)
        {
            // Prepares the controller before any of the populate calls below read from it.
            glc.initDataForReports();

            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            vendors = glc.populateMainVendors();
            depts = glc.populateMainDepartments();
            // Drops the department coded "1" before any department filtering, labelling or
            // per-department loop sees it.
            depts = deptSpecialCase(depts);
            main1099TableEntries = glc.PopulateMain1099Table();
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Matches on the departmentID code string, not the numeric id, and only the first
            // match is removed.
            int spIndex = departments.FindIndex(i => i.departmentID == "1");
            if (spIndex != -1) departments.RemoveAt(spIndex);
            return departments;
        }

        private void VendorActivityReportHandler(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportXmlFile = string.Empty;
            // Options arrive as one pipe-separated string; empty pieces from leading, trailing or
            // doubled pipes are skipped, and matching is exact and case-sensitive.
            string[] chosenOptions = options.optionsChosen.Split('|');
            String filterOptions = string.Empty;
            foreach (String opts in chosenOptions)
            {
                if (opts != string.Empty)
                {
                    if (opts.Equals("Supress Zero Accounts"))
                        supressZeroAccounts = true;
                    if (opts.Equals("Print 1099 Vendors Only"))
                    {
                        print1099Vendors = true;
                    }
                }
            }

            string reportChoosenName = string.Empty;
            reportChoosenName = "Vendor Activity";
            reportName = "VendorActivityReport";
            // The layout file path is the report folder plus the fixed name plus a suffix, and
            // report.Load later reads the definition named reportName from it.
            reportXmlFile = reportPath + reportChoosenName + "ReportFormat_Portrait.xml";

            createTheReport(reportName, reportXmlFile, buildDataForVendorActivityReport(options));
        }

        private void VendorActivityReportHandlerDepts(ReportOptions options)
        {
            string reportName = string.Empty;
            string reportXmlFile = string.Empty;
            string[] chosenOptions = options.optionsChosen.Split('|');
            String filterOptions = string.Empty;
            foreach (String opts in chosenOptions)
            {
                if (opts != string.Empty)
                {
                    if (opts.Equals("Supress Zero Accounts"))
                        supressZeroAccounts = true;
                    if (opts.Equals("Print 1099 Vendors Only"))
                    {
                        print1099Vendors = true;
                    }
                }
            }

            string reportChoosenName = string.Empty;
            reportChoosenName = "Vendor Activity";
            reportName = "VendorActivityReport";
            reportXmlFile = reportPath + reportChoosenName + "ReportFormat_Portrait.xml";
            List<ReportVendorActivityTable> deptArray = new List<ReportVendorActivityTable>();

            // First block: all departments, built while idDept is still -2, which also fills
            // vendorActivityEntriesALL.
            deptArray.AddRange(buildDataForVendorActivityReport(options));
            // Indexing the last row is valid because buildDataForVendorActivityReport always
            // returns at least one row.
            deptArray[deptArray.Count - 1].pageOptions = "PageBreak";
            

            foreach (MainDepartmentsTable dept in depts)
            {
                // Writing the department id into the shared options makes the next build filter
                // and label for that department; options keeps the last department's id
                // afterwards.
                options.idDept = dept.id;
                vendorActivityEntries = vendorActivityEntriesALL.FindAll(i => i.idDept == options.idDept);
                

                List<ReportVendorActivityTable> deptVendorActivityReport = buildDataForVendorActivityReport(options);
                deptVendorActivityReport[deptVendorActivityReport.Count - 1].pageOptions = "PageBreak";
                deptArray.AddRange(deptVendorActivityReport);
            }
            // Clears the break on the very last row so the report does not end with an empty page.
            deptArray[deptArray.Count-1].pageOptions = "";
            createTheReport(reportName, reportXmlFile, deptArray);
        }

        private void printTheReport(ReportOptions options)
        {
            // With no departments left after deptSpecialCase, any department choice falls back to
            // 0, meaning no department filter.
            if (depts.Count == 0)
                options.idDept = 0;
            if (options.idDept == -2)
                VendorActivityReportHandlerDepts(options);
            else
                VendorActivityReportHandler(options);
        }

        /// <summary>
        /// Returns the rows for one vendor: a header row with ID and name, then for each calendar
        /// month that has activity the entries, a dashed rule, a month subtotal and a blank row,
        /// and finally a dashed rule and a vendor total.
        /// </summary>
        private List<ReportVendorActivityTable> setVendors(MainVendorTable vendor,
            List<ReportVendorActivityTable> vendorActivitiesFoundEntries, ReportOptions options)
        {
            List<ReportVendorActivityTable> vendorActivityEntries = new List<ReportVendorActivityTable>();

            ReportVendorActivityTable entryTitle = null;

            if (supressZeroAccounts)
            {
                // A vendor with no rows sums to 0 and is dropped, as is one whose debits and
                // credits add to exactly 0, so no header or total is emitted for it.
                if (vendorActivitiesFoundEntries.Sum(i => i.creditAmount + i.debitAmount) == 0)
                {
                    return vendorActivityEntries;
                }
            }

            List<ReportVendorActivityTable> entriesFound = new List<ReportVendorActivityTable>();
            ReportVendorActivityTable entnblank = new ReportVendorActivityTable();

            entryTitle = new ReportVendorActivityTable();
            entryTitle.accountDebitedStr = vendor.vendorID;
            entryTitle.accountCreditedStr = vendor.vendorName;
            entryTitle.type = "HeaderDate";
            vendorActivityEntries.Add(entryTitle);

            // Starts from the first day of the start month so the month loop compares whole
            // months; a range that starts mid-month and ends early in the month two months later
            // visits three months.
            DateTime startDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month, 1);

            if (vendorActivitiesFoundEntries.Count > 0)
            {
                while (startDate <= options.endDate.Value)
                {
                    // Selects by month and year only, so rows outside those calendar months are
                    // never listed, even if present in the input.
                    entriesFound = vendorActivitiesFoundEntries.FindAll(i => i.dateEntry.Value.Month == startDate.Month && i.dateEntry.Value.Year == startDate.Year);
                    if (entriesFound.Count != 0)
                    {
                        for (int x = 0; x < entriesFound.Count; x++)
                        {
                            // The format groups thousands with two decimals, so 1234.5 becomes
                            // "1,234.50" and 0 becomes "0.00".
                            entriesFound[x].debitAmountStr = entriesFound[x].debitAmount.ToString("#,###0.00");
                            entriesFound[x].creditAmountStr = entriesFound[x].creditAmount.ToString("#,###0.00");
                            // An account number of 0 is shown as blank rather than "0".
                            entriesFound[x].accountDebitedStr = entriesFound[x].accountDebited == 0 ? string.Empty : entriesFound[x].accountDebited.ToString();
                            entriesFound[x].accountCreditedStr = entriesFound[x].accountCredited == 0 ? string.Empty : entriesFound[x].accountCredited.ToString();

                            entriesFound[x].dateEntryStr = entriesFound[x].dateEntry.Value.ToString("MM/dd/yyyy");
                            vendorActivityEntries.Add(entriesFound[x]);
                        }

                        ReportVendorActivityTable entnbl = new ReportVendorActivityTable();
                        // PadLeft to 12 gives a string of twelve dashes used as an underline under
                        // the amount columns.
                        entnbl.debitAmountStr = "-".PadLeft(12,'-');
                        entnbl.creditAmountStr = "-".PadLeft(12, '-');
                        vendorActivityEntries.Add(entnbl);

                        ReportVendorActivityTable entrysub = new ReportVendorActivityTable();
                        entrysub.type = "Heading";
                        entrysub.debitAmountStr = (entriesFound.Sum(i => i.debitAmount)).ToString("#,###0.00");
                        entrysub.creditAmountStr = (entriesFound.Sum(i => i.creditAmount)).ToString("#,###0.00");
                        // The subtotal label uses the first entry's full date, not just its month,
                        // followed by " VENDOR TOTAL".
                        entrysub.accountDebitedStr = entriesFound[0].dateEntry.Value.ToString("MM/dd/yyyy").ToUpper() + " VENDOR TOTAL";
                        vendorActivityEntries.Add(entrysub);
                        vendorActivityEntries.Add(entnblank);
                    }
                    startDate = startDate.AddMonths(1);
                }
            }

            ReportVendorActivityTable entnbl1 = new ReportVendorActivityTable();
            entnbl1.debitAmountStr = "-".PadLeft(12, '-');
            entnbl1.creditAmountStr = "-".PadLeft(12, '-');
            entnbl1.type = "HeaderDate";

            vendorActivityEntries.Add(entnbl1);

            ReportVendorActivityTable entrytot = new ReportVendorActivityTable();
            entrytot.accountCreditedStr = "Total";
            entrytot.type = "VendorTotal";

            // Sums over every row in the local list; header, rule and subtotal rows carry only
            // strings, so the total equals the listed entries only, e.g. two entries with debits
            // 100 and 50 give "150.00".
            entrytot.debitAmountStr = (vendorActivityEntries.Sum(i => i.debitAmount)).ToString("#,###0.00");
            entrytot.creditAmountStr = (vendorActivityEntries.Sum(i => i.creditAmount)).ToString("#,###0.00");
            vendorActivityEntries.Add(entrytot);

            return vendorActivityEntries;
        }

        private List<ReportVendorActivityTable> Get1099VendorsOnly()
        {
            List<ReportVendorActivityTable> toReturn = new List<ReportVendorActivityTable>();

            foreach (var main100Entry in main1099TableEntries)
            {
                // Takes only the first activity row found for each 1099 vendor entry.
                ReportVendorActivityTable t = vendorActivityEntries.Find(i => i.idVendor == main100Entry.vendorID);

                if (t != null)
                {
                    toReturn.Add(t);
                }
                
            }

            return toReturn;
        }

        /// <summary>
        /// Refreshes vendorActivityEntries from the controller for the report kind in options, then
        /// narrows it by date order, vendor, department and the 1099 flag; it also narrows the
        /// vendors field, which later builds keep.
        /// </summary>
        private void GetAllAccountriesNeeded(ReportOptions options)
        {
            List<ReportVendorActivityTable> tempVendorActivityEntries1 = null;
            List<ReportVendorActivityTable> tempVendorActivityEntries2 = null;
            if (options.reportName == ReportOptions.REPORT_VENDOR_ACTIVITY)
            {
                vendorActivityEntries = glc.populateVendorActivityTable(options);
            }
            else if (options.reportName == ReportOptions.REPORT_VENDOR_ACTIVITY_BY_DEBITED)
            {
                vendorActivityEntries = glc.populateVendorActivityTable(options);
                // By-debited keeps rows whose debited account equals the start account;
                // by-credited below uses the end account against the credited side.
                vendorActivityEntries = vendorActivityEntries.FindAll(i => i.accountDebited == options.startAccountNumber);
            }
            else if (options.reportName == ReportOptions.REPORT_VENDOR_ACTIVITY_BY_CREDITED)
            {
                vendorActivityEntries = glc.populateVendorActivityTable(options);
                vendorActivityEntries = vendorActivityEntries.FindAll(i => i.accountCredited == options.endAccountNumber);
            }
            else if (options.reportName == ReportOptions.REPORT_VENDOR_ACTIVITY_BY_SINGLE_ACCT)
            {
                // Single-account mode treats the start number as the debited account and the end
                // number as the credited account and runs one query for each side.
                float debitAcct = options.startAccountNumber;
                float creditAcct = options.endAccountNumber;
                options.startAccountNumber = debitAcct;
                options.endAccountNumber = options.startAccountNumber;
                tempVendorActivityEntries1 = glc.populateVendorActivityTable(options);
                tempVendorActivityEntries1 = tempVendorActivityEntries1.FindAll(i => i.accountDebited == debitAcct);

                // This step sets both account numbers in options to creditAcct for this query.
                // They are restored afterwards so later calls see the original options.
                options.startAccountNumber = creditAcct;
                options.endAccountNumber = options.startAccountNumber;
                tempVendorActivityEntries2 = glc.populateVendorActivityTable(options);
                options.startAccountNumber = debitAcct;
                options.endAccountNumber = creditAcct;
                tempVendorActivityEntries2 = tempVendorActivityEntries2.FindAll(i => i.accountCredited == creditAcct);

                vendorActivityEntries = new List<ReportVendorActivityTable>();

                if (tempVendorActivityEntries1.Count > 0)
                    vendorActivityEntries.AddRange(tempVendorActivityEntries1);
                if (tempVendorActivityEntries2.Count > 0)
                    vendorActivityEntries.AddRange(tempVendorActivityEntries2);

            }
            // Sorting by the nullable date puts rows without a date first; the per-month grouping
            // later reads dateEntry.Value on every row.
            vendorActivityEntries = vendorActivityEntries.OrderBy(i => i.dateEntry).ToList();

            if (options.idVendor != 0)
                vendors = vendors.FindAll(i => i.id == options.idVendor);

            if (options.idDept == 0)
            {
                // do nothing = 0 is all departments a.k.a. wants to report on all departments
            }
            else if (options.idDept == -1)
            {
                // -1 selects rows with no department assigned (idDept 0).
                vendorActivityEntries = vendorActivityEntries.FindAll(i => i.idDept == 0);
            }
            else if (options.idDept == -2)
            {
                vendorActivityEntriesALL = vendorActivityEntries;
                // RemoveAll mutates the shared list, so vendorActivityEntries also loses its
                // unassigned rows here.
                vendorActivityEntriesALL.RemoveAll(i => i.idDept == 0);
            }
            else
            {
                vendorActivityEntries = vendorActivityEntries.FindAll(i => i.idDept == options.idDept);
            }

            if (print1099Vendors)
            {
                // Keeps rows whose 1099 type code is anything other than the string "0", including
                // null.
                vendorActivityEntries = vendorActivityEntries.FindAll(i => i.vendorType1099 != "0");
            }
        }

        /// <summary>
        /// Build VendorActivityReport objects and return as List
        /// </summary>
        private List<ReportVendorActivityTable> buildDataForVendorActivityReport(ReportOptions options)
        {
            // Builds one complete block: filtered activity, per-vendor groups in vendorID order,
            // then the same page header text stamped on every row.
            List<ReportVendorActivityTable> newVendorActivityEntries = new List<ReportVendorActivityTable>();
            GetAllAccountriesNeeded(options);

            vendors = vendors.OrderBy(i => i.vendorID).ToList();

            foreach (MainVendorTable vendor in vendors)
            {
                List<ReportVendorActivityTable> vendorActivitiesFoundEntries = vendorActivityEntries.FindAll(i => i.idVendor == vendor.id);

                newVendorActivityEntries.AddRange(setVendors(vendor, vendorActivitiesFoundEntries, options));
            }
            if (newVendorActivityEntries.Count == 0)
            {
                // A single blank row keeps the report's header fields populated when nothing
                // matched, and keeps the callers' last-row indexing valid.
                ReportVendorActivityTable tmprt = new ReportVendorActivityTable();

                newVendorActivityEntries.Add(tmprt);
            }
            // Header text reads "From <start> through <end>. Filter by: <department>"; with
            // department 0 the filter part is left empty.
            string dateFrom = "From " + options.startDate.Value.ToString("MM/dd/yy") + " through " + options.endDate.Value.ToString("MM/dd/yy");
            string deptVend = string.Empty;
            MainDepartmentsTable dept = null;
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptVend = "Not Asssigned";
                else if (options.idDept == -2)
                {
                    deptVend = "All Departments";
                }
                else
                {
                    dept = depts.Find(i => i.id == options.idDept);
                    if (dept != null)
                        deptVend = dept.departmentName + " (" + dept.departmentID + ")";
                }
            }
            dateFrom += ". Filter by: " + deptVend;
            string businessName = GetCompanyName();
            bool numericSortVendors = glSetup.numericSortVendors;
            string dateAndTimePrinted = DateTime.Now.ToShortDateString() + " @ " + DateTime.Now.ToLongTimeString();
            // The report reads header values from each data row, so every row gets the same text
            // and one shared timestamp.
            for (int x = 0; x < newVendorActivityEntries.Count; x++)
            {
                newVendorActivityEntries[x].dateFrom = dateFrom;
                newVendorActivityEntries[x].businessName = businessName;
                newVendorActivityEntries[x].preparedBy = glSetup.preparedBy;
                newVendorActivityEntries[x].closingStatement = glSetup.closingStatement;
                newVendorActivityEntries[x].dateAndTime = dateAndTimePrinted;
                // showPageCount is fed from the numericSortVendors setup value.
                newVendorActivityEntries[x].showPageCount = numericSortVendors;
            }

            return newVendorActivityEntries;
        }

        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            return string.Empty;
        }

        /// <summary>
        /// Same as GetCompanyName but appends the business ID in parentheses; both return an empty
        /// string before business info is loaded.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " (" + mainBusinessInfo.businessID + ")";
            return string.Empty;
        }


        /// <summary>
        /// This function will be the catchall function to geenrate a report with data without to much variation
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, List<ReportVendorActivityTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportVendorActivityTable> reportData)
        {
            // Stays a detached control if the dialog has no preview control, in which case the
            // wheel handler below is attached to nothing visible.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog printPreview = new CoolPrintPreviewDialog())
            {
                C1Report report = new C1Report();

                foreach (Control c1 in printPreview.Controls)
                {
                    if (c1 is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c1;
                        break;
                    }
                }

                //Mouse Scroll
                cPrintPreviewControl.AutoScroll = false;
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    // Each wheel step resets the scroll position and turns scrolling on only when
                    // zoomed past 100 percent.
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    double zoom = cPrintPreviewControl.Zoom;
                    if (zoom > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;
                    // Wheel up moves one page back but not before page 0; wheel down moves one
                    // page forward.
                    if (e.Delta > 0)
                    {
                        //scroll up
                        if (cPrintPreviewControl.StartPage > 0)
                        {
                            cPrintPreviewControl.StartPage--;
                        }
                    }
                    else
                    {
                        //scroll down
                        cPrintPreviewControl.StartPage++;
                    }
                };

                report.Load(reportFileXml, reportName);
                // The list of rows is the recordset, one report record per row in list order, so
                // row order decides printed order.
                report.DataSource.Recordset = reportData;
                printPreview.Document = report.Document;

                printPreview.WindowState = FormWindowState.Maximized;
                // Blocks until the preview is closed; the using block then disposes the dialog.
                printPreview.ShowDialog();
            }
        }

        /// <summary>
        /// Disposes the designer container when the form is disposed explicitly.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Minimal designer setup with no child controls; the visible output is the preview dialog,
        /// not this form.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportVendorActivityNew";
        }
    }
}
