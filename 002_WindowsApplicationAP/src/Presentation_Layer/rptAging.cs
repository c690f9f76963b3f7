/*
 * Builds an accounts-payable aging report and shows it in a maximized print-preview dialog. The
 * constructor that takes AgingReportOptions does all the work. It loads business info and reads
 * aging entries through APController. It then groups the entries by vendor and places each invoice
 * in one of three day brackets before the as-of date or in an older bucket. The flat row list goes
 * to a C1Report definition loaded from reportPath. Detail mode emits one row per invoice inside
 * vendor header, separator, total and blank rows, while totals-only mode emits just those framing
 * rows, and every row also carries the report parameters and business details.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Form to print the Aging Report.
    /// </summary>
    public class rptAging : Form
    {
        /// <summary>
        /// Supplies business info, GL setup and the aging entries read for the report.
        /// </summary>
        APController apc;
        /// <summary>
        /// Folder prefix for report definition files, copied from APGlobalVariables at
        /// construction.
        /// </summary>
        string reportPath;
        /// <summary>
        /// Stays null until initData runs, and getCompanyName then returns an empty business name.
        /// </summary>
        MainBusinessInfo mainBusinessInfo;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Initializes a new instance of the <see cref="rptAging"/> class.
        /// </summary>
        public rptAging()
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            mainBusinessInfo = null;

            InitializeComponent();
        }

        /// <summary>
        /// Builds and shows the report at once. The preview dialog is modal, so this constructor
        /// does not return until it is closed. initData must run before printTheReport so the
        /// business name is filled in.
        /// </summary>
        public rptAging(AgingReportOptions options)
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            mainBusinessInfo = null;

            InitializeComponent();
            initData();
            printTheReport(options);
        }

        public void initData()
        {
            mainBusinessInfo = apc.populateMainBusinessInfo();
        }

        private void printTheReport(AgingReportOptions options)
        {
            string reportName = "Aging Report.rdlx-json";
            string reportFileXml = string.Empty;
            string reportFileXmls = "Aging Report.rdlx-json";
            // The definition path is plain string concatenation with no separator added, so
            // reportPath has to end with one for the file to sit inside that folder.
            reportFileXml = reportPath + reportFileXmls + "rdlx-json";

            // The totalsOnly flag picks the row builder, while the report definition and preview
            // path stay the same.
            if (!options.totalsOnly)
                createTheReport(reportName, reportFileXml, buildDataForReport(options));
            else
                createTheReport(reportName, reportFileXml, buildDataForReportTotalsOnly(options));
        }

        /// <summary>
        /// Copies the invoices due after startDate, up to and including endDate, into new rows that
        /// carry the amount only in the first interval column. The other amount columns keep their
        /// default of zero, so column sums stay correct. A null due date compares false and never
        /// matches. invoiceDate is read through Value, so it must be set on every match.
        /// </summary>
        private List<AgingRpt> firstInterval(List<AgingRpt> groupedVendors,
            DateTime startDate, DateTime endDate)
        {
            List<AgingRpt> data = new List<AgingRpt>();
            AgingRpt entry = null;
            List<AgingRpt> bracketInvoices = groupedVendors.FindAll(i => 
                i.dueDate > startDate && i.dueDate <= endDate);

            foreach(AgingRpt i in bracketInvoices)
            {
                entry = new AgingRpt();
                entry.dueDate = i.dueDate;
                entry.dueDateStr = i.dueDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceDate = i.invoiceDate;
                entry.invoiceDateStr = i.invoiceDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceNo = i.invoiceNo;
                entry.amountInterval1 = i.amountDue;
                entry.amountInterval1Str = i.amountDue.ToString("#,##0.00");
                data.Add(entry);
            }

            return data;
        }

        /// <summary>
        /// Same half-open bracket test and copy as firstInterval, but the amount goes to the second
        /// interval column.
        /// </summary>
        private List<AgingRpt> secondInterval(List<AgingRpt> groupedVendors,
            DateTime startDate, DateTime endDate)
        {
            List<AgingRpt> data = new List<AgingRpt>();
            AgingRpt entry = null;
            List<AgingRpt> bracketInvoices = groupedVendors.FindAll(i =>
                i.dueDate > startDate && i.dueDate <= endDate);

            foreach (AgingRpt i in bracketInvoices)
            {
                entry = new AgingRpt();
                entry.dueDate = i.dueDate;
                entry.dueDateStr = i.dueDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceDate = i.invoiceDate;
                entry.invoiceDateStr = i.invoiceDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceNo = i.invoiceNo;
                entry.amountInterval2 = i.amountDue;
                entry.amountInterval2Str = i.amountDue.ToString("#,##0.00");
                data.Add(entry);
            }

            return data;
        }

        /// <summary>
        /// Same bracket test again, with the amount placed in the third interval column.
        /// </summary>
        private List<AgingRpt> thirdInterval(List<AgingRpt> groupedVendors,
            DateTime startDate, DateTime endDate)
        {
            List<AgingRpt> data = new List<AgingRpt>();
            AgingRpt entry = null;
            List<AgingRpt> bracketInvoices = groupedVendors.FindAll(i =>
                i.dueDate > startDate && i.dueDate <= endDate);

            foreach (AgingRpt i in bracketInvoices)
            {
                entry = new AgingRpt();
                entry.dueDate = i.dueDate;
                entry.dueDateStr = i.dueDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceDate = i.invoiceDate;
                entry.invoiceDateStr = i.invoiceDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceNo = i.invoiceNo;
                entry.amountInterval3 = i.amountDue;
                entry.amountInterval3Str = i.amountDue.ToString("#,##0.00");
                data.Add(entry);
            }

            return data;
        }

        private List<AgingRpt> pastInterval(List<AgingRpt> groupedVendors,
            DateTime startDate)
        {
            List<AgingRpt> data = new List<AgingRpt>();
            AgingRpt entry = null;
            // Has no lower bound, so everything due on or before startDate lands in the over
            // column however old it is. Entries due after the as-of date match no bracket in
            // either builder and are left out of the report.
            List<AgingRpt> bracketInvoices = groupedVendors.FindAll(i => i.dueDate <= startDate);

            foreach (AgingRpt i in bracketInvoices)
            {
                entry = new AgingRpt();
                entry.dueDate = i.dueDate;
                entry.dueDateStr = i.dueDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceDate = i.invoiceDate;
                entry.invoiceDateStr = i.invoiceDate.Value.ToString("MM/dd/yyyy");
                entry.invoiceNo = i.invoiceNo;
                entry.amountIntervalOver = i.amountDue;
                entry.amountIntervalOverStr = i.amountDue.ToString("#,##0.00");
                data.Add(entry);
            }

            return data;
        }

        /// <summary>
        /// Separator row with dashes in every amount column. Its numeric amounts stay zero, so it
        /// adds nothing when rows are summed.
        /// </summary>
        private AgingRpt setLine()
        {
            AgingRpt v = new AgingRpt();

            v.amountInterval1Str = "---------------";
            v.amountInterval2Str = "---------------";
            v.amountInterval3Str = "---------------";
            v.amountIntervalOverStr = "---------------";
            v.amountTotalDueStr = "---------------";

            return v;
        }

        private AgingRpt setVendorEntry(AgingRpt vendor)
        {
            AgingRpt v = new AgingRpt();

            v.vendorId = vendor.vendorId;
            // The placeholder text is only for display; grouping and the per-vendor FindAll still
            // use the null id.
            if (v.vendorId == null)
                v.vendorId = "No vendor specified";
            v.vendorName = vendor.vendorName;
            v.vendorStr = "Vendor: " + v.vendorName + " (ID: " + v.vendorId + ")";

            v.headerBold = true;

            v.amountInterval1Str = string.Empty;
            v.amountInterval2Str = string.Empty;
            v.amountInterval3Str = string.Empty;
            v.amountIntervalOverStr = string.Empty;
            v.amountTotalDueStr = string.Empty;

            return v;
        }

        /// <summary>
        /// Blank spacer row after each vendor block, and the sole row when nothing matches.
        /// </summary>
        private AgingRpt setEmptyEntry()
        {
            AgingRpt v = new AgingRpt();

            v.amountInterval1Str = string.Empty;
            v.amountInterval2Str = string.Empty;
            v.amountInterval3Str = string.Empty;
            v.amountIntervalOverStr = string.Empty;
            v.amountTotalDueStr = string.Empty;

            return v;
        }

        private List<AgingRpt> setTotalDue(List<AgingRpt> currentEntries)
        {
            // Starts at 1 because index 0 is the vendor header, which is added first and keeps an
            // empty total. This must run before the segment is sorted and before the separator and
            // total rows are appended. Example: a detail row with 250.00 in the second column gets
            // amountTotalDue 250.00.
            for (int i = 1; i < currentEntries.Count(); i++)
            {
                currentEntries[i].amountTotalDue = currentEntries[i].amountInterval1 +
                        currentEntries[i].amountInterval2 + currentEntries[i].amountInterval3 +
                        currentEntries[i].amountIntervalOver;
                currentEntries[i].amountTotalDueStr = currentEntries[i].amountTotalDue.ToString("#,##0.00");
            }

            return currentEntries;
        }

        /// <summary>
        /// Produces the detail layout. Each vendor gets a header, one row per bracketed invoice
        /// sorted by due date, a separator, a total row and a blank row. A final separator and a
        /// grand-totals row close the list.
        /// </summary>
        private List<AgingRpt> buildDataForReport(AgingReportOptions options)
        {
            GLSetup glSetup = apc.populateGLSetup();
            string businessName = getCompanyName();
            List<AgingRpt> data = new List<AgingRpt>();
            List<AgingRpt> entrySegment = new List<AgingRpt>();
            List<AgingRpt> data2 = null;
            AgingRpt vendorEntry = null;
            AgingRpt lineEntry = null;
            AgingRpt emptyEntry = null;
            AgingRpt totalAll = new AgingRpt();

            DateTime aod = (DateTime) options.asOfDate;
            // Bracket boundaries count back from the as-of date and keep its time of day. Example:
            // as of Jun 30 with intervals 30, 60 and 90, the boundaries are May 31, May 1 and Apr
            // 1. An invoice due May 15 then falls in the second bracket, and one due exactly Apr 1
            // falls in the over bucket. options.interval needs at least three entries.
            DateTime interval1 = aod.AddDays(-options.interval[0]);
            DateTime interval2 = aod.AddDays(-options.interval[1]);
            DateTime interval3 = aod.AddDays(-options.interval[2]);

            List<AgingRpt> results = apc.readAgingEntries(options);

            results = results.OrderBy(i => i.dueDate).ToList();

            // The vendor filter matches on vendor name, not id; an empty string keeps every
            // vendor.
            if (options.selectedVendor != string.Empty)
            {
                results = results.FindAll(i => i.vendorName == options.selectedVendor);
            }

            results = results.OrderBy(i => i.dueDate).ToList();
            // OrderBy is a stable sort, so sorting by name keeps the due-date order within each
            // vendor.
            if (options.sortByCustomerName)
                results = results.OrderBy(i => i.vendorName).ToList();

            // Get each unique vendor
            List<AgingRpt> vendors = results.GroupBy(i => i.vendorId).Select(x => x.First()).ToList();

            // GroupBy keeps the order in which each vendor id first appears, so the vendor blocks
            // follow the sort chosen above. The first entry of each group supplies the header's
            // name and id.
            foreach (AgingRpt vendor in vendors)
            {
                // Clearing is safe because AddRange at the end of the previous pass already copied
                // the row references into data.
                entrySegment.Clear();
                vendorEntry = setVendorEntry(vendor);
                entrySegment.Add(vendorEntry);

                // Extract all entries for this vendor
                List<AgingRpt> res2 = results.FindAll(i => i.vendorId == vendor.vendorId);

                // First interval
                data2 = firstInterval(res2, interval1, aod);
                entrySegment.AddRange(data2);

                // Second interval
                data2 = secondInterval(res2, interval2, interval1);
                entrySegment.AddRange(data2);

                // Third interval
                data2 = thirdInterval(res2, interval3, interval2);
                entrySegment.AddRange(data2);

                // Older than the third interval
                data2 = pastInterval(res2, interval3);
                entrySegment.AddRange(data2);

                entrySegment = setTotalDue(entrySegment);
                // The header row has a null due date, and OrderBy places null first, so the header
                // stays at the top of the segment.
                entrySegment = entrySegment.OrderBy(i => i.dueDate).ToList();

                lineEntry = setLine();
                entrySegment.Add(lineEntry);
                AgingRpt totalVendor = new AgingRpt();
                totalVendor.dueDateStr = "Total";
                totalVendor.headerBold = true;
                // Header and separator rows hold zeros, so these sums cover only the invoice rows.
                // Only the total row's strings are set and its numeric fields stay zero, so the
                // grand totals later do not count each vendor twice.
                totalVendor.amountInterval1Str = entrySegment.Sum(i => i.amountInterval1).ToString("#,##0.00");
                totalVendor.amountInterval2Str = entrySegment.Sum(i => i.amountInterval2).ToString("#,##0.00");
                totalVendor.amountInterval3Str = entrySegment.Sum(i => i.amountInterval3).ToString("#,##0.00");
                totalVendor.amountIntervalOverStr = entrySegment.Sum(i => i.amountIntervalOver).ToString("#,##0.00");
                totalVendor.amountTotalDueStr = entrySegment.Sum(i => i.amountTotalDue).ToString("#,##0.00");

                entrySegment.Add(totalVendor);
                emptyEntry = setEmptyEntry();
                entrySegment.Add(emptyEntry);

                data.AddRange(entrySegment);
            }

            // With no vendors, a single blank row still gives the report something to bind to.
            // Otherwise the last vendor's separator row instance is appended again above the grand
            // totals.
            if (data.Count == 0)
            {
                emptyEntry = setEmptyEntry();
                data.Add(emptyEntry);
                data[0].businessName = businessName;
                data[0].preparedBy = glSetup.preparedBy;
                data[0].closingStatement = glSetup.closingStatement;
            }
            else
                data.Add(lineEntry);

            totalAll.dueDateStr = "Totals";
            totalAll.headerBold = true;

            // Sums every row in data. In this layout only invoice rows carry non-zero numeric
            // amounts, so each column equals the sum of all bracketed invoices.
            totalAll.amountInterval1Str = data.Sum(i => i.amountInterval1).ToString("#,##0.00");
            totalAll.amountInterval2Str = data.Sum(i => i.amountInterval2).ToString("#,##0.00");
            totalAll.amountInterval3Str = data.Sum(i => i.amountInterval3).ToString("#,##0.00");
            totalAll.amountIntervalOverStr = data.Sum(i => i.amountIntervalOver).ToString("#,##0.00");
            totalAll.amountTotalDueStr = data.Sum(i => i.amountTotalDue).ToString("#,##0.00");

            data.Add(totalAll);

            // Add parameter data
            for (int i = 0; i < data.Count; i++)
            {
                // Every row, the totals included, gets the parameters and business details, so the
                // report can read them from whichever row it uses.
                data[i].asOfDate = options.asOfDate;
                data[i].interval1 = options.interval[0];
                data[i].interval2 = options.interval[1];
                data[i].interval3 = options.interval[2];
                data[i].businessName = businessName;
                data[i].preparedBy = glSetup.preparedBy;
                data[i].closingStatement = glSetup.closingStatement;
            }

            return data;
        }

        private string getCompanyName()
        {
            // Returns the business name followed by its ID in parentheses once initData has loaded
            // business info, and an empty string otherwise; the parameterless constructor never
            // loads it.
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " (" + mainBusinessInfo.businessID + ")";
            else
                return string.Empty;
        }

        /// <summary>
        /// Totals-only layout with the same filtering, sorting, grouping and brackets as
        /// buildDataForReport. Each vendor block holds just a header, separator, total row and
        /// blank row, with no invoice rows.
        /// </summary>
        private List<AgingRpt> buildDataForReportTotalsOnly(AgingReportOptions options)
        {
            GLSetup glSetup = apc.populateGLSetup();
            string businessName = getCompanyName();
            List<AgingRpt> data = new List<AgingRpt>();
            List<AgingRpt> entrySegment = new List<AgingRpt>();
            List<AgingRpt> data2 = null;
            AgingRpt vendorEntry = null;
            AgingRpt lineEntry = null;
            AgingRpt emptyEntry = null;
            AgingRpt totalAll = new AgingRpt();

            DateTime aod = (DateTime)options.asOfDate;
            DateTime interval1 = aod.AddDays(-options.interval[0]);
            DateTime interval2 = aod.AddDays(-options.interval[1]);
            DateTime interval3 = aod.AddDays(-options.interval[2]);

            List<AgingRpt> results = apc.readAgingEntries(options);

            results = results.OrderBy(i => i.dueDate).ToList();

            if (options.selectedVendor != string.Empty)
            {
                results = results.FindAll(i => i.vendorName == options.selectedVendor);
            }

            results = results.OrderBy(i => i.dueDate).ToList();
            if (options.sortByCustomerName)
                results = results.OrderBy(i => i.vendorName).ToList();

            // Get each unique vendor
            List<AgingRpt> vendors = results.GroupBy(i => i.vendorId).Select(x => x.First()).ToList();
            // Holds only the current vendor's bracket sums; every field is overwritten, not added
            // to, on each pass.
            AgingRpt grandTotals = new AgingRpt();

            foreach (AgingRpt vendor in vendors)
            {
                entrySegment.Clear();
                vendorEntry = setVendorEntry(vendor);
                entrySegment.Add(vendorEntry);

                // Extract all entries for this vendor
                List<AgingRpt> res2 = results.FindAll(i => i.vendorId == vendor.vendorId);

                // First interval
                data2 = firstInterval(res2, interval1, aod);
                grandTotals.amountInterval1 = data2.Sum(i => i.amountInterval1);

                // Second interval
                data2 = secondInterval(res2, interval2, interval1);
                grandTotals.amountInterval2 = data2.Sum(i => i.amountInterval2);

                // Third interval
                data2 = thirdInterval(res2, interval3, interval2);
                grandTotals.amountInterval3 = data2.Sum(i => i.amountInterval3);

                // Older than the third interval
                data2 = pastInterval(res2, interval3);
                grandTotals.amountIntervalOver = data2.Sum(i => i.amountIntervalOver);
                // Example: 100.00, 0, 50.00 and 25.00 in the four brackets give a vendor total of
                // 175.00.
                grandTotals.amountTotalDue =
                        grandTotals.amountInterval1 +
                        grandTotals.amountInterval2 +
                        grandTotals.amountInterval3 +
                        grandTotals.amountIntervalOver;

                lineEntry = setLine();
                entrySegment.Add(lineEntry);
                AgingRpt totalVendor = new AgingRpt();
                totalVendor.dueDateStr = "Total";
                totalVendor.headerBold = true;
                // Unlike the detail layout, the numeric totals are copied onto the total row,
                // because the grand totals below are summed from these rows.
                totalVendor.amountInterval1 = grandTotals.amountInterval1;
                totalVendor.amountInterval2 = grandTotals.amountInterval2;
                totalVendor.amountInterval3 = grandTotals.amountInterval3;
                totalVendor.amountIntervalOver = grandTotals.amountIntervalOver;
                totalVendor.amountTotalDue = grandTotals.amountTotalDue;

                totalVendor.amountInterval1Str = grandTotals.amountInterval1.ToString("#,##0.00");
                totalVendor.amountInterval2Str = grandTotals.amountInterval2.ToString("#,##0.00");
                totalVendor.amountInterval3Str = grandTotals.amountInterval3.ToString("#,##0.00");
                totalVendor.amountIntervalOverStr = grandTotals.amountIntervalOver.ToString("#,##0.00");
                totalVendor.amountTotalDueStr = grandTotals.amountTotalDue.ToString("#,##0.00");

                entrySegment.Add(totalVendor);
                emptyEntry = setEmptyEntry();
                entrySegment.Add(emptyEntry);

                data.AddRange(entrySegment);
            }

            // As in the detail layout, no vendors yields one blank row; otherwise the last
            // separator instance is appended before the grand totals.
            if (data.Count == 0)
            {
                emptyEntry = setEmptyEntry();
                data.Add(emptyEntry);
                data[0].businessName = businessName;
                data[0].preparedBy = glSetup.preparedBy;
                data[0].closingStatement = glSetup.closingStatement;
            }
            else
                data.Add(lineEntry);

            totalAll.dueDateStr = "Totals";
            totalAll.headerBold = true;

            // Here the vendor total rows are the only rows with non-zero amounts, so each grand
            // total is the sum of the per-vendor totals.
            totalAll.amountInterval1Str = data.Sum(i => i.amountInterval1).ToString("#,##0.00");
            totalAll.amountInterval2Str = data.Sum(i => i.amountInterval2).ToString("#,##0.00");
            totalAll.amountInterval3Str = data.Sum(i => i.amountInterval3).ToString("#,##0.00");
            totalAll.amountIntervalOverStr = data.Sum(i => i.amountIntervalOver).ToString("#,##0.00");
            totalAll.amountTotalDueStr = data.Sum(i => i.amountTotalDue).ToString("#,##0.00");

            data.Add(totalAll);

            // Add parameter data
            for (int i = 0; i < data.Count; i++)
            {
                data[i].asOfDate = options.asOfDate;
                data[i].interval1 = options.interval[0];
                data[i].interval2 = options.interval[1];
                data[i].interval3 = options.interval[2];
                data[i].businessName = businessName;
                data[i].preparedBy = glSetup.preparedBy;
                data[i].closingStatement = glSetup.closingStatement;
            }

            return data;
        }

        /// <summary>
        /// Forwards its arguments unchanged to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml,
            List<AgingRpt> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<AgingRpt> reportData)
        {
            // Fallback control, used only if no preview control is found among the dialog's
            // top-level controls. The loop below replaces it with the dialog's own control.
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();
            using (CoolPrintPreview.CoolPrintPreviewDialog dlg = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1Report = new C1.C1Report.C1Report();
                foreach (Control control in dlg.Controls)
                {
                    if (control is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)control;
                        break;
                    }
                }
                cPrintPreviewControl.AutoScroll = false;
                // Each wheel turn scrolls back to the top and then pages instead of scrolling.
                // Wheel up moves to the previous page and stops at page 0, and wheel down moves to
                // the next page. Scrollbars come back only while the zoom is above 1.
                cPrintPreviewControl.MouseWheel +=
                    (sender, e) =>
                    {
                        cPrintPreviewControl.AutoScrollPosition = new System.Drawing.Point(0, 0);
                        double zoom = cPrintPreviewControl.Zoom;
                        if (zoom > 1)
                            cPrintPreviewControl.AutoScroll = true;
                        else
                            cPrintPreviewControl.AutoScroll = false;
                        if (e.Delta > 0)
                        {
                            if (cPrintPreviewControl.StartPage > 0)
                            {
                                cPrintPreviewControl.StartPage--;
                            }
                        }
                        else
                        {
                            cPrintPreviewControl.StartPage++;
                        }

                    };

                // Loads the named report from the definition file and binds the row list as its
                // recordset; the dialog then previews the resulting document.
                c1Report.Load(reportFileXml, reportName);
                c1Report.DataSource.Recordset = reportData;
                dlg.Document = c1Report.Document;
                dlg.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the preview closes, and the using block then disposes
                // the dialog.
                dlg.ShowDialog();
            }
        }

        /// <summary>
        /// Releases the designer components when any exist and disposing is true, then lets the
        /// base form release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Sets only size and captions. The form adds no controls of its own because the report
        /// appears in a separate preview dialog.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(319, 244);
            this.Name = "rptAging";
            this.Text = "rptAging";
            this.ResumeLayout(false);
        }
    }
}
