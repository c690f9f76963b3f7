/*
 * Builds and shows a forward projection of payables. Invoice rows read through APController are
 * filtered, sorted and grouped by vendor, then placed into three day ranges after an as-of date
 * plus one open-ended later range. The result is a flat list of rows handed to a C1Report layout
 * in a print preview dialog. The options constructor does everything in a fixed order: it loads
 * the business info, chooses the detailed or totals-only builder, and opens the preview modally.
 * Each builder emits, per vendor, a bold header, its rows, a dashed separator, a bold vendor total
 * and a blank row, and ends with a grand total. Every row is then stamped with the as-of date, the
 * interval days, the company name and the preparer and closing text from GL setup.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

using C1.Win.C1Command;
using C1.Win.C1FlexGrid;

using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Form that hosts the projection report. It has no designed controls apart from its title, and
    /// nothing in this class shows the form itself; the report appears in a separate preview
    /// dialog.
    /// </summary>
    public class rptProjection : Form
    {
        /// <summary>
        /// Supplies the GL setup, the business info and the projection invoice rows.
        /// </summary>
        APController apc;
        /// <summary>
        /// Prefix for report definition files. It is joined directly to the file name, so it has to
        /// end with a path separator.
        /// </summary>
        string reportPath;
        /// <summary>
        /// Stays null unless initData runs, which only the options constructor does; getCompanyName
        /// then returns an empty string.
        /// </summary>
        MainBusinessInfo mainBusinessInfo;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Prepares the form but loads no data and shows no report.
        /// </summary>
        public rptProjection()
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            mainBusinessInfo = null;

            InitializeComponent();
        }

        /// <summary>
        /// Building the form with options shows the report at once. initData must run before
        /// printTheReport so the company name is available, and the constructor does not return
        /// until the modal preview is closed.
        /// </summary>
        public rptProjection(AgingReportOptions options)
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            mainBusinessInfo = null;

            InitializeComponent();

            initData();

            printTheReport(options);
        }

        void initData()
        {
            mainBusinessInfo = apc.populateMainBusinessInfo();
        }

        /// <summary>
        /// The same name, rptAgingProjection, is used both to build the file path (reportPath
        /// followed by rptAgingProjection.xml) and to select the report definition inside that
        /// file.
        /// </summary>
        void printTheReport(AgingReportOptions options)
        {
            string reportName = "";
            string reportFile = "";

            reportName = "rptAgingProjection";
            reportFile = reportPath + reportName + ".xml";
            // totalsOnly chooses between one row per invoice and one total row per vendor; both
            // builders produce the same header, separator, blank and grand total rows.
            if (options.totalsOnly == false)
                createTheReport(reportName, reportFile, buildDataForReport(options));
            else
                createTheReport(reportName, reportFile, buildDataForReportTotalsOnly(options));
        }


        /// <summary>
        /// Separator row that draws a rule under the five amount columns. Only the amount strings
        /// are set, all to dashes.
        /// </summary>
        AgingRpt setLine()
        {
            AgingRpt line = new AgingRpt();

            line.amountInterval1Str = "-------------------";
            line.amountInterval2Str = "-------------------";
            line.amountInterval3Str = "-------------------";
            line.amountIntervalOverStr = "-------------------";
            line.amountTotalDueStr = "-------------------";

            return line;
        }


        /// <summary>
        /// Bold header row for one vendor, built from its representative invoice row. A null
        /// vendorId is shown as [None], so vendor name X with no id gives "Vendor: X [ [None] ]".
        /// </summary>
        AgingRpt setVendorEntry(AgingRpt vendor)
        {

            AgingRpt vendorEntry = new AgingRpt();
            vendorEntry.vendorId = vendor.vendorId;
            if (vendor.vendorId == null)
                vendorEntry.vendorId = "[None]";
            vendorEntry.vendorName = vendor.vendorName;
            vendorEntry.vendorStr = "Vendor: " + vendorEntry.vendorName + " [ " + vendorEntry.vendorId + " ]";
            vendorEntry.headerBold = true;
            vendorEntry.amountInterval1Str = "";
            vendorEntry.amountInterval2Str = "";
            vendorEntry.amountInterval3Str = "";
            vendorEntry.amountIntervalOverStr = "";
            vendorEntry.amountTotalDueStr = "";

            return vendorEntry;

        }


        /// <summary>
        /// Blank spacer row, used after each vendor block and as the only data row when nothing
        /// matches.
        /// </summary>
        AgingRpt setEmptyEntry()
        {

            AgingRpt empty = new AgingRpt();

            empty.amountInterval1Str = "";
            empty.amountInterval2Str = "";
            empty.amountInterval3Str = "";
            empty.amountIntervalOverStr = "";
            empty.amountTotalDueStr = "";

            return empty;

        }

        /// <summary>
        /// Sets each detail row's total due to the sum of its four range amounts and formats it
        /// with N2; each interval method fills only one of the four. The loop starts at 1 because
        /// index 0 is the vendor header row, so this must run before the rows are re-sorted.
        /// </summary>
        List<AgingRpt> setTotalDue(List<AgingRpt> currentEntries)
        {

            for (int i = 1; i < currentEntries.Count(); i++)
            {
                currentEntries[i].amountTotalDue = currentEntries[i].amountInterval1 + currentEntries[i].amountInterval2 + currentEntries[i].amountInterval3 + currentEntries[i].amountIntervalOver;
                currentEntries[i].amountTotalDueStr = currentEntries[i].amountTotalDue.ToString("N2");
            }

            return currentEntries;
        }

        /// <summary>
        /// Returns "name  [id]" with two spaces before the bracket, or an empty string when no
        /// business info was loaded.
        /// </summary>
        string getCompanyName()
        {
            if (mainBusinessInfo != null )
                return mainBusinessInfo.businessName + "  [" + mainBusinessInfo.businessID + "]"; 
            
            else
                return string.Empty;
        }

        /// <summary>
        /// Detailed builder: one row per invoice whose due date falls in a range, grouped under its
        /// vendor with per-vendor and grand totals.
        /// </summary>
        List<AgingRpt> buildDataForReport(AgingReportOptions options)
        {
            
            // GL setup provides the preparer and closing statement that are stamped on every row
            // at the end.
            GLSetup glSetup = apc.populateGLSetup();
            string companyName = getCompanyName();

            List<AgingRpt> myData = new List<AgingRpt>();
            List<AgingRpt> oneVendor = new List<AgingRpt>();
            List<AgingRpt> groupedVendor = null;
            AgingRpt vendorEntry = null;
            AgingRpt lineEntry = null;
            AgingRpt emptyEntry = null;
            AgingRpt totalEntry = new AgingRpt();

            // Reading .Value throws if asOfDate is null, and interval must hold at least three day
            // counts. The range ends are offsets from the as-of date: with 30, 60 and 90, the ends
            // fall 30, 60 and 90 days later. The second and third ranges come out empty unless the
            // counts ascend.
            DateTime asOfDate = options.asOfDate.Value;
            DateTime firstDate = asOfDate.AddDays(options.interval[0]);
            DateTime secondDate = asOfDate.AddDays(options.interval[1]);
            DateTime thirdDate = asOfDate.AddDays(options.interval[2]);


            
            List<AgingRpt> vendors = apc.readProjectionEntries(options);

            vendors = vendors.OrderBy(i => i.dueDate).ToList();

            // Filters by vendor name, not by id; an empty selectedVendor keeps every vendor.
            if (options.selectedVendor != string.Empty)
            {
                vendors = vendors.FindAll(i => i.vendorName == options.selectedVendor);

            }

            // OrderBy is stable, so when the list is then sorted by vendor name, rows with the
            // same name keep their due-date order.
            vendors = vendors.OrderBy(i => i.dueDate).ToList();

            if (options.sortByCustomerName)
                vendors = vendors.OrderBy(i => i.vendorName).ToList();

            // GroupBy keeps groups in the order of their first appearance. Taking the first row of
            // each group gives one representative per vendorId, in due-date or name order. All
            // rows with a null vendorId fall into one group.
            var groupedVendors = vendors.GroupBy(x => x.vendorId).Select(x => x.First()).ToList();


            AgingRpt sum = new AgingRpt();
            foreach (var vendor in groupedVendors)
            {
                // oneVendor is reused for each vendor; its rows from the previous pass were
                // already copied into myData by AddRange.
                oneVendor.Clear();

                vendorEntry = setVendorEntry(vendor);

                oneVendor.Add(vendorEntry);

                // The vendor's invoices are collected by vendorId, the same key as the loop.
                var aVendor = vendors.FindAll(i => i.vendorId == vendor.vendorId);

                // With intervals 30/60/90, a due date exactly 30 days after asOfDate lands in the
                // first range, whose ends are both inclusive. One at 31 days lands in the second,
                // one at 90 days in the third, and one at 91 days in the open-ended range. Due
                // dates before asOfDate, or null, match no range and are left out.
                groupedVendor = firstInterval(aVendor, asOfDate, firstDate);
                oneVendor.AddRange(groupedVendor);

                groupedVendor = secondInterval(aVendor, firstDate, secondDate);
                oneVendor.AddRange(groupedVendor);

                groupedVendor = thirdInterval(aVendor, secondDate, thirdDate);
                oneVendor.AddRange(groupedVendor);

                groupedVendor = futureInterval(aVendor, thirdDate);
                oneVendor.AddRange(groupedVendor);

                oneVendor = setTotalDue(oneVendor);

                // Merges the four ranges into a single due-date order. The header row has no due
                // date, and OrderBy places a null first, so the header stays on top.
                oneVendor = oneVendor.OrderBy(i => i.dueDate).ToList();

                lineEntry = setLine();

                oneVendor.Add(lineEntry);



                // The vendor total sets only the display strings and leaves its numeric amounts
                // untouched, so the grand total summed over myData below does not add this row's
                // figures a second time.
                AgingRpt vendorSum = new AgingRpt();
                vendorSum.dueDateStr = "Total for Vendor:";
                vendorSum.headerBold = true;

                vendorSum.amountInterval1Str = oneVendor.Sum(i => i.amountInterval1).ToString("N2");
                vendorSum.amountInterval2Str = oneVendor.Sum(i => i.amountInterval2).ToString("N2");
                vendorSum.amountInterval3Str = oneVendor.Sum(i => i.amountInterval3).ToString("N2");
                vendorSum.amountIntervalOverStr = oneVendor.Sum(i => i.amountIntervalOver).ToString("N2");
                vendorSum.amountTotalDueStr = oneVendor.Sum(i => i.amountTotalDue).ToString("N2");

                oneVendor.Add(vendorSum);

                emptyEntry = setEmptyEntry();
                oneVendor.Add(emptyEntry);

                myData.AddRange(oneVendor);

            }


            // With no rows at all, a single blank row is added so the report still has a record to
            // print. Otherwise the last vendor's separator row is added once more to rule off the
            // grand total.
            if (myData.Count == 0)
            {
                emptyEntry = setEmptyEntry();
                myData.Add(emptyEntry);
                myData[0].businessName = companyName;
                myData[0].preparedBy = glSetup.preparedBy;
                myData[0].closingStatement = glSetup.closingStatement;
            }
            else
                myData.Add(lineEntry);

            totalEntry.dueDateStr = "Grand Total: ";
            totalEntry.headerBold = true;

            // Sums the numeric amounts over every row built so far; in this builder only the
            // invoice rows have those amounts filled.
            totalEntry.amountInterval1Str = myData.Sum(i => i.amountInterval1).ToString("N2");
            totalEntry.amountInterval2Str = myData.Sum(i => i.amountInterval2).ToString("N2");
            totalEntry.amountInterval3Str = myData.Sum(i => i.amountInterval3).ToString("N2");
            totalEntry.amountIntervalOverStr = myData.Sum(i => i.amountIntervalOver).ToString("N2");
            totalEntry.amountTotalDueStr = myData.Sum(i => i.amountTotalDue).ToString("N2");

            myData.Add(totalEntry);

            // Stamps the header details on every row, the grand total included, so each record in
            // the data source carries the as-of date, the day counts, the company and the GL
            // texts.
            for (int i = 0; i < myData.Count; i++)
            {
                myData[i].asOfDate = options.asOfDate;
                myData[i].interval1 = options.interval[0];
                myData[i].interval2 = options.interval[1];
                myData[i].interval3 = options.interval[2];
                myData[i].businessName = companyName;
                myData[i].preparedBy = glSetup.preparedBy;
                myData[i].closingStatement = glSetup.closingStatement;
            }





            return myData;
        }

        /// <summary>
        /// Totals-only builder: reads, filters, sorts, groups and buckets invoices exactly as the
        /// detailed builder does. Per vendor it keeps only the header, separator, vendor total and
        /// blank row, so invoice rows feed the sums and are then dropped.
        /// </summary>
        List<AgingRpt> buildDataForReportTotalsOnly(AgingReportOptions options)
        {


            GLSetup glSetup = apc.populateGLSetup();
            string companyName = getCompanyName();

            List<AgingRpt> myData = new List<AgingRpt>();
            List<AgingRpt> oneVendor = new List<AgingRpt>();
            List<AgingRpt> groupedVendor = null;
            AgingRpt vendorEntry = null;
            AgingRpt lineEntry = null;
            AgingRpt emptyEntry = null;
            AgingRpt totalEntry = new AgingRpt();

            DateTime asOfDate = options.asOfDate.Value;
            DateTime firstDate = asOfDate.AddDays(options.interval[0]);
            DateTime secondDate = asOfDate.AddDays(options.interval[1]);
            DateTime thirdDate = asOfDate.AddDays(options.interval[2]);



            List<AgingRpt> vendors = apc.readProjectionEntries(options);

            vendors = vendors.OrderBy(i => i.dueDate).ToList();

            if (options.selectedVendor != string.Empty)
            {
                vendors = vendors.FindAll(i => i.vendorName == options.selectedVendor);

            }

            vendors = vendors.OrderBy(i => i.dueDate).ToList();

            if (options.sortByCustomerName)
                vendors = vendors.OrderBy(i => i.vendorName).ToList();

            var groupedVendors = vendors.GroupBy(x => x.vendorId).Select(x => x.First()).ToList();

            // sum is shared by all vendors. Every field is overwritten for each vendor before it
            // is read, so nothing carries over from the previous vendor.
            AgingRpt sum = new AgingRpt();
 
 
            foreach (var vendor in groupedVendors)
            {
                oneVendor.Clear();

                vendorEntry = setVendorEntry(vendor);

                oneVendor.Add(vendorEntry);

                var aVendor = vendors.FindAll(i => i.vendorId == vendor.vendorId);

                groupedVendor = firstInterval(aVendor, asOfDate, firstDate);
                sum.amountInterval1 = groupedVendor.Sum(i => i.amountInterval1);

                groupedVendor = secondInterval(aVendor, firstDate, secondDate);
                sum.amountInterval2 = groupedVendor.Sum(i => i.amountInterval2);

                groupedVendor = thirdInterval(aVendor, secondDate, thirdDate);
                sum.amountInterval3 = groupedVendor.Sum(i => i.amountInterval3);

                groupedVendor = futureInterval(aVendor, thirdDate);
                sum.amountIntervalOver = groupedVendor.Sum(i => i.amountIntervalOver);

                // For example, 100 due in the first range and 50 in the open-ended range give a
                // total of 150 for that vendor.
                sum.amountTotalDue = sum.amountInterval1 + sum.amountInterval2 + sum.amountInterval3 + sum.amountIntervalOver;

                lineEntry = setLine();

                oneVendor.Add(lineEntry);


                // Unlike the detailed builder, this row also sets its numeric amounts. It is the
                // only row carrying amounts here, so the grand total below is the sum of these
                // vendor rows.
                AgingRpt vendorSum = new AgingRpt();
                vendorSum.dueDateStr = "Total for Vendor:";
                vendorSum.headerBold = true;

                vendorSum.amountInterval1 = sum.amountInterval1;
                vendorSum.amountInterval2 = sum.amountInterval2;
                vendorSum.amountInterval3 = sum.amountInterval3;
                vendorSum.amountIntervalOver = sum.amountIntervalOver;
                vendorSum.amountTotalDue = sum.amountTotalDue;

                vendorSum.amountInterval1Str = sum.amountInterval1.ToString("N2");
                vendorSum.amountInterval2Str = sum.amountInterval2.ToString("N2");
                vendorSum.amountInterval3Str = sum.amountInterval3.ToString("N2");
                vendorSum.amountIntervalOverStr = sum.amountIntervalOver.ToString("N2");
                vendorSum.amountTotalDueStr = sum.amountTotalDue.ToString("N2");

                oneVendor.Add(vendorSum);

                emptyEntry = setEmptyEntry();
                oneVendor.Add(emptyEntry);

                myData.AddRange(oneVendor);

            }


            // Same closing step as the detailed builder: a blank row when there is no data,
            // otherwise the last separator again before the grand total.
            if (myData.Count == 0)
            {
                emptyEntry = setEmptyEntry();
                myData.Add(emptyEntry);
                myData[0].businessName = companyName;
                myData[0].preparedBy = glSetup.preparedBy;
                myData[0].closingStatement = glSetup.closingStatement;
            }
            else
                myData.Add(lineEntry);

            totalEntry.dueDateStr = "Grand Total: ";
            totalEntry.headerBold = true;

            totalEntry.amountInterval1Str = myData.Sum(i => i.amountInterval1).ToString("N2");
            totalEntry.amountInterval2Str = myData.Sum(i => i.amountInterval2).ToString("N2");
            totalEntry.amountInterval3Str = myData.Sum(i => i.amountInterval3).ToString("N2");
            totalEntry.amountIntervalOverStr = myData.Sum(i => i.amountIntervalOver).ToString("N2");
            totalEntry.amountTotalDueStr = myData.Sum(i => i.amountTotalDue).ToString("N2");

            myData.Add(totalEntry);

            for (int i = 0; i < myData.Count; i++)
            {
                myData[i].asOfDate = options.asOfDate;
                myData[i].interval1 = options.interval[0];
                myData[i].interval2 = options.interval[1];
                myData[i].interval3 = options.interval[2];
                myData[i].businessName = companyName;
                myData[i].preparedBy = glSetup.preparedBy;
                myData[i].closingStatement = glSetup.closingStatement;
            }



            return myData;
        }

        /// <summary>
        /// Makes a new detail row for each invoice due within startDate to endDate, both ends
        /// inclusive, and puts amountDue in amountInterval1. Dates are formatted MM/dd/yyyy and
        /// amounts with N2: two decimals with group separators in the current culture. A matched
        /// invoice must have an invoice date, because .Value is read from it.
        /// </summary>
        List<AgingRpt> firstInterval(List<AgingRpt> groupedVendors, DateTime startDate, DateTime endDate)
        {
            List<AgingRpt> entries = new List<AgingRpt>();
            AgingRpt entry = null;

            var interval = groupedVendors.FindAll(i => i.dueDate >= startDate && i.dueDate <= endDate);

            foreach (var x in interval)
            {
                entry = new AgingRpt();

                entry.dueDate = x.dueDate;
                entry.dueDateStr = x.dueDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceDate = x.invoiceDate;
                entry.invoiceDateStr = x.invoiceDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceNo = x.invoiceNo;

                entry.amountInterval1 = x.amountDue;
                entry.amountInterval1Str = x.amountDue.ToString("N2");

                entries.Add(entry);
            }

            return entries;
        }

        /// <summary>
        /// Same as firstInterval, but the range starts after startDate (the first range's end, counted
        /// there) and the amount goes to amountInterval2.
        /// </summary>
        List<AgingRpt> secondInterval(List<AgingRpt> groupedVendors, DateTime startDate, DateTime endDate)
        {
            List<AgingRpt> entries = new List<AgingRpt>();
            AgingRpt entry = null;

            var interval = groupedVendors.FindAll(i => i.dueDate > startDate && i.dueDate <= endDate);

            foreach (var x in interval)
            {
                entry = new AgingRpt();

                entry.dueDate = x.dueDate;
                entry.dueDateStr = x.dueDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceDate = x.invoiceDate;
                entry.invoiceDateStr = x.invoiceDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceNo = x.invoiceNo;

                entry.amountInterval2 = x.amountDue;
                entry.amountInterval2Str = x.amountDue.ToString("N2");

                entries.Add(entry);
            }

            return entries;
        }

        /// <summary>
        /// Same as secondInterval, but the amount goes to amountInterval3.
        /// </summary>
        List<AgingRpt> thirdInterval(List<AgingRpt> groupedVendors, DateTime startDate, DateTime endDate)
        {
            List<AgingRpt> entries = new List<AgingRpt>();
            AgingRpt entry = null;

            var interval = groupedVendors.FindAll(i => i.dueDate > startDate && i.dueDate <= endDate);

            foreach (var x in interval)
            {
                entry = new AgingRpt();

                entry.dueDate = x.dueDate;
                entry.dueDateStr = x.dueDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceDate = x.invoiceDate;
                entry.invoiceDateStr = x.invoiceDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceNo = x.invoiceNo;

                entry.amountInterval3 = x.amountDue;
                entry.amountInterval3Str = x.amountDue.ToString("N2");

                entries.Add(entry);
            }

            return entries;
        }

        /// <summary>
        /// Open-ended range: every due date after startDate, with the amount placed in
        /// amountIntervalOver.
        /// </summary>
        List<AgingRpt> futureInterval(List<AgingRpt> groupedVendors, DateTime startDate)
        {
            List<AgingRpt> entries = new List<AgingRpt>();
            AgingRpt entry = null;

            var interval = groupedVendors.FindAll(i => i.dueDate > startDate);

            foreach (var x in interval)
            {
                entry = new AgingRpt();

                entry.dueDate = x.dueDate;
                entry.dueDateStr = x.dueDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceDate = x.invoiceDate;
                entry.invoiceDateStr = x.invoiceDate.Value.ToString("MM/dd/yyyy");

                entry.invoiceNo = x.invoiceNo;

                entry.amountIntervalOver = x.amountDue;
                entry.amountIntervalOverStr = x.amountDue.ToString("N2");

                entries.Add(entry);
            }

            return entries;
        }

        /// <summary>
        /// Thin pass-through to generateTheReport.
        /// </summary>
        void createTheReport(string reportName, string reportFileXml, List<AgingRpt> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        void generateTheReport(string reportName, string reportFileXml, List<AgingRpt> reportData)
        {
            // Fallback instance, used only if the dialog has no CoolPrintPreviewControl among its
            // direct children.
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();


            using (CoolPrintPreview.CoolPrintPreviewDialog previewDialog = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report = new C1.C1Report.C1Report();


                // Finds the preview control inside the dialog, so the wheel handler below is
                // attached to the control that is actually displayed. Only direct children are
                // searched.
                foreach (Control cPrint in previewDialog.Controls)
                {
                    if (cPrint is CoolPrintPreview.CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)cPrint;
                        break;
                    }
                }

                cPrintPreviewControl.AutoScroll = false;

                // Makes the wheel turn pages instead of scrolling. Each turn resets the scroll
                // position to the top left and enables scrolling only when the zoom is above 1.
                // Paging back stops at page 0.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {

                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);

                    double zoom = cPrintPreviewControl.Zoom;

                    if (zoom > 1)
                        cPrintPreviewControl.AutoScroll = true;
                    else
                        cPrintPreviewControl.AutoScroll = false;


                    // Wheel turned up: go back one page
                    if (e.Delta > 0)
                    {
                        if (cPrintPreviewControl.StartPage > 0)
                        {
                            cPrintPreviewControl.StartPage--;
                        }
                    }
                    else
                    {
                        // Wheel turned down: go forward one page
                        cPrintPreviewControl.StartPage++;
                    }

                };


                // Loads the named definition from the XML file, then binds the built rows as the
                // report's records before its document is handed to the dialog.
                report.Load(reportFileXml, reportName);

                report.DataSource.Recordset = reportData;

                previewDialog.Document = report.Document;
                previewDialog.WindowState = FormWindowState.Maximized;

                // ShowDialog blocks until the user closes the preview; the using block then
                // disposes the dialog.
                previewDialog.ShowDialog();

            }
        }



        /// <summary>
        /// Disposes the designer container when the form is disposed explicitly, then lets the base
        /// Form release its own resources.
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
        /// Only creates the component container and sets the scaling mode and window title.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "Projection Report";
        }
    }
}
