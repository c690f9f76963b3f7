/*
 * Builds and previews a vendor ledger summary report. The constructor that takes ReportOptions
 * first runs initData, which loads business info, G/L setup, vendors and master entries into
 * fields, and then runs printTheReport, which reads those fields. buildDataForVendorLedgerReport
 * turns the options into one row per vendor, holding the credit total for the chosen period and
 * for the fiscal year to date, plus header, separator and total rows. generateTheReport binds
 * those rows to a C1Report layout and shows it in a modal, maximized print preview. The
 * parameterless constructor only sets up the form and loads no data.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

using C1.C1Report;

using CoolPrintPreview;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmReportVendorLedger : Form
    {
        private string reportPath;
        private GLController glc;
        private MainBusinessInfoTable mainBusinessInfo;
        private GLSetupTable glSetup;
        private List<MainVendorTable> vendors;
        private List<GLMasterTable> masterEntries;
        private bool supressZeroAccounts;
        private System.ComponentModel.IContainer components;

        public frmReportVendorLedger()
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            vendors = null;
            masterEntries = null;
            supressZeroAccounts = false;
            components = null;
            InitializeComponent();
        }

        /// <summary>
        /// Initializing, loading data and showing the report all happen inside this constructor, so
        /// the preview dialog opens and closes before the caller gets the form back.
        /// </summary>
        public frmReportVendorLedger(ReportOptions options)
        {
            reportPath = VeltaTec.reportPath;
            glc = new GLController();
            mainBusinessInfo = null;
            glSetup = null;
            vendors = null;
            masterEntries = null;
            supressZeroAccounts = false;
            components = null;
            InitializeComponent();
            initData();
            printTheReport(options);
        }

       

        private void initData()
        {
            glc.initDataForReports();
            mainBusinessInfo = glc.populateMainBusinessInfo();
            glSetup = glc.populateGLSetup();
            // An empty year end means the fiscal year start can't be worked out, so the user is
            // sent to the setup form first.
            if (glSetup.businessYearEnd == string.Empty)
            {
                // The setup dialog is modal, so the setup is read again only after it closes; if
                // the user leaves the year end empty, no report is built.
                GLSetupEndOfYearEmpty();
                glSetup = glc.populateGLSetup();
                // When this return is taken, vendors and masterEntries stay null, and
                // printTheReport relies on the same empty check to stop before it reads them.
                if (glSetup.businessYearEnd == string.Empty)
                    return;
            }
            vendors = glc.populateMainVendors();
            masterEntries = glc.populateGLMaster();
        }

        private void GLSetupEndOfYearEmpty()
        {

            System.Windows.Forms.MessageBox.Show("    " + "* End of Year * in the G/L setup, is not set ! \n"
                + "    Please set it to continue ", "Fiscal Year", System.Windows.Forms.MessageBoxButtons.OK
                , System.Windows.Forms.MessageBoxIcon.Error);

            // The setup form is modal, so initData waits here until the user closes it.
            frmGLSetupInformationAndOptions GLSetup =  new frmGLSetupInformationAndOptions();
            GLSetup.VisualStyle = WindowsApplication_GL.Business_Layer.VeltaTec.visualStyle;
            GLSetup.ShowDialog();
        }

        private void printTheReport(ReportOptions options)
        {
            // This repeats the check from initData, so nothing is built when the year end is still
            // unset.
            if (glSetup.businessYearEnd == string.Empty)
                return;
            string reportName = string.Empty;
            string reportFileXml = string.Empty;

            // supress Zero Accounts = "S" or "not" suppress zero accounts = "N"
            if (options.optionsChosen == "S")
                supressZeroAccounts = true;

            string format = string.Empty;
            
            // create the Report 
            
            format = "Letter";

            reportName = "Vendor Ledger Card";

            // With reportPath "R" this resolves to "R/Letter/VendorLedgerReport.xml"; only the
            // Letter layout is used.
            reportFileXml = reportPath + "/" + format + "/" + "VendorLedgerReport" + ".xml";

            createTheReport(reportName, reportFileXml, buildDataForVendorLedgerReport(options));
        }

        /// <summary>
        /// Sums the credit amounts of the already filtered entry lists. An empty list sums to zero,
        /// so a vendor with no entries still gets a row.
        /// </summary>
        private ReportVendorLedgerTable setVendor(MainVendorTable vendor, List<ReportVendorLedgerTable> vendorEntries, List<ReportVendorLedgerTable> vendorEntriesYTD)
        {
            ReportVendorLedgerTable vendorEntry = new ReportVendorLedgerTable();
            
            vendorEntry.vendorId = vendor.vendorID;
            vendorEntry.vendorName = vendor.vendorName;
            vendorEntry.creditAmount = vendorEntries.Sum(i => i.creditAmount);
            vendorEntry.creditAmountStr = vendorEntry.creditAmount.ToString("C");
            vendorEntry.ytdAmount = vendorEntriesYTD.Sum(i => i.creditAmount);
            vendorEntry.ytdAmountStr = vendorEntry.ytdAmount.ToString("C");

            return vendorEntry;
        }




        /// <summary>
        /// Returns the first day of the fiscal year that contains date. For example, date
        /// 2024-03-15 with start month 7 first gives 2024-07-01; March comes before July, so the
        /// result moves back to 2023-07-01. For 2024-08-10 the result stays 2024-07-01.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Start month must be between 1 and 12.", "startMonthOfFinancialYear");

            DateTime startThisFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                startThisFinancialYear = startThisFinancialYear.AddYears(-1);
            }

            return startThisFinancialYear;
        }




        // this method build data for Vendor Ledger Report 
        private List<ReportVendorLedgerTable> buildDataForVendorLedgerReport(ReportOptions options)
        {
            List<ReportVendorLedgerTable> reportData = new List<ReportVendorLedgerTable>();

            // variable for beginning of the year 
            ReportOptions beginningOfYear = new ReportOptions();
            // check if the "End of Year" variable is set 

            if (glSetup.businessYearEnd.Equals("01"))
            {
                beginningOfYear.startDate = new DateTime(options.endDate.Value.Year, 1, 1);

            }
            else
            {
                // Any year-end value other than "01" is read as the last month of the fiscal year,
                // and the start is the month after it. "06" gives 6 % 12 + 1 = 7 (July), and "12"
                // wraps to 1. int.Parse throws on non-numeric text, and endDate.Value throws if no
                // end date was given.
                int startMonthOfFinancialYear = int.Parse(glSetup.businessYearEnd);
                DateTime startOfFinancialYear = GetStartOfFinancialYear(options.endDate.Value, startMonthOfFinancialYear % 12 + 1);
                beginningOfYear.startDate = startOfFinancialYear;
            }            

            ReportOptions modifiedOptions = new ReportOptions();
          

            // Report Ledger
            // in here the start date is the first date from the entry form.
            // in this case I used the business year 01/01/XXXX , according to the business year
            if (beginningOfYear.startDate >= options.startDate)
                modifiedOptions.startDate = options.startDate;
            else
                modifiedOptions.startDate = beginningOfYear.startDate;

            modifiedOptions.idVendor = options.idVendor;
            modifiedOptions.endDate = options.endDate;
            modifiedOptions.startAccountNumber = options.startAccountNumber;
            modifiedOptions.endAccountNumber = options.endAccountNumber;

            List<ReportVendorLedgerTable> reportDataVendorLedger = glc.populateVendorLedgerTable(modifiedOptions);
            reportDataVendorLedger = reportDataVendorLedger.OrderBy(i => i.dateEntry).ToList();

            // Both subsets are inclusive at both ends. The year-to-date subset can include entries
            // from before the chosen start date.
            List<ReportVendorLedgerTable> reportDataVendorLedgerYTD = reportDataVendorLedger.FindAll(i => ((i.dateEntry >= beginningOfYear.startDate) && (i.dateEntry <= options.endDate)));
            List<ReportVendorLedgerTable> reportDataVendorLedgerView = reportDataVendorLedger.FindAll(i => ((i.dateEntry >= options.startDate) && (i.dateEntry <= options.endDate)));

            // Sorting by vendorID fixes the row order. The result replaces the field.
            vendors = vendors.OrderBy(i => i.vendorID).ToList();

            // header of the table 

            ReportVendorLedgerTable vendor = new ReportVendorLedgerTable();
            // This label uses startAccountNumber, not a date.
            vendor.vendorName = "Vendor As Of : " + options.startAccountNumber.ToString();
            vendor.type = "Vendor header";
            reportData.Add(vendor);

            ReportVendorLedgerTable vendorEmpty = new ReportVendorLedgerTable();
            reportData.Add(vendorEmpty);

            // check if one vendor is set
            if (options.idVendor != 0)
            {
                // Zero means all vendors. Otherwise the field itself is narrowed to the matching
                // id, and an unknown id leaves only the header rows.
                vendors = vendors.FindAll(i => i.id == options.idVendor);
            }


            foreach (MainVendorTable mVendor in vendors)
            {

                reportData.Add(setVendor(mVendor, reportDataVendorLedgerView.FindAll(i => i.idVendor == mVendor.id),
                                                  reportDataVendorLedgerYTD.FindAll(i => i.idVendor == mVendor.id)));
            }

            if (supressZeroAccounts)
            {
                // Supress Zero Amounts 
                reportData.RemoveAll(i => ((i.creditAmount == 0) && (i.type != "Vendor header")));
            }


            ReportVendorLedgerTable vendorLast = new ReportVendorLedgerTable();
            vendorLast.creditAmountStr = "-----------------";
            vendorLast.ytdAmountStr = "-------------";
            reportData.Add(vendorLast);

            ReportVendorLedgerTable vendorTotal = new ReportVendorLedgerTable();
            // The totals add up every row in the list, including the header, spacer and separator
            // rows, not just the vendor rows.
            vendorTotal.creditAmountStr = reportData.Sum(i => i.creditAmount).ToString("C");
            vendorTotal.ytdAmountStr = reportData.Sum(i => i.ytdAmount).ToString("C");
            vendorTotal.type = "TOTAL";
            reportData.Add(vendorTotal);

            string businessName = GetCompanyName();
            // The report's page-count flag is taken from the numericSortVendors setup value.
            bool showPageCount = glSetup.numericSortVendors;
            // The timestamp is built once, so every row carries the same value.
            string dateAndTime = DateTime.Now.ToShortDateString() + "  -  " + DateTime.Now.ToLongTimeString();
            // Each row gets the same header and footer fields, so the report layout can read them
            // from whichever record it is printing.
            for (int i = 0; i < reportData.Count; i++)
            {
                ReportVendorLedgerTable inv = reportData[i];
                inv.fromDateStr = "From  " + options.startDate.Value.ToString("dd/MMM/yyyy") + "  to  " + options.endDate.Value.ToString("dd/MMM/yyyy");
                reportData[i].businessName = businessName;
                reportData[i].preparedBy = glSetup.preparedBy;
                reportData[i].closingStatement = glSetup.closingStatement;
                reportData[i].dateAndTime = dateAndTime;
                reportData[i].showPageCount = showPageCount;
            }

            return reportData;
        }

        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName;
            else
                return string.Empty;
        }


        /// <summary>
        /// Unlike GetCompanyName, this version appends businessID and a trailing space.
        /// </summary>
        private string getCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " " + mainBusinessInfo.businessID + " ";
            else
                return string.Empty;
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportVendorLedgerTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportVendorLedgerTable> reportData)
        {
            // This control is used only if the dialog holds no CoolPrintPreviewControl. In that
            // case the wheel handler below would be attached to a control that is never shown.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog cPrintPreviewDialog = new CoolPrintPreviewDialog())
            {
                C1Report report1 = new C1Report();

                //If we do not get the PrintPreviewControl at design time, we can get it
                //like this:
                foreach (Control c in cPrintPreviewDialog.Controls)
                {
                    if (c is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c;
                        break;
                    }
                }

                //We handle the events of the Document

                cPrintPreviewControl.AutoScroll = false;

                // The handler turns the mouse wheel into page navigation. Scrolling is reset to
                // the top-left, and scroll bars are enabled only above 100% zoom.
                cPrintPreviewControl.MouseWheel += new MouseEventHandler((sender, e) =>
                    {
                        //Removing the scroll bars in order to move the page with mouse wheel:
                        cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);

                        double zoom;
                        zoom = cPrintPreviewControl.Zoom;

                        if (zoom > 1)
                            cPrintPreviewControl.AutoScroll = true;
                        else
                            cPrintPreviewControl.AutoScroll = false;

                        // automatically on the zoom level is 1 or above, a horizontal and vertical scroll bars appear
                        // I want to remove it and change the page when the user use the mouse wheel.
                        // when the user use the mouse wheel forward, the previous page should display
                        if (e.Delta > 0)
                        {
                            // The lower bound keeps StartPage at 0 or above. The forward branch
                            // below has no upper check here.
                            if (cPrintPreviewControl.StartPage > 0)
                            {
                                cPrintPreviewControl.StartPage--;
                            }
                        }
                        
                        // When the user use the mouse wheel backwards, the next page should display
                        else
                        {
                            cPrintPreviewControl.StartPage++;
                        }
                        
                    });

                

                // reportName selects the report definition inside the XML file; it must match a
                // name defined there.
                report1.Load(reportFileXml, reportName);

                // The list is bound as the recordset, so each ReportVendorLedgerTable becomes one
                // report record, in list order.
                report1.DataSource.Recordset = reportData;

                cPrintPreviewDialog.Document = report1.Document;

                cPrintPreviewDialog.WindowState = FormWindowState.Maximized;

                // The dialog is modal, and the using block disposes of it after the user closes
                // it.
                cPrintPreviewDialog.ShowDialog();
            }
        }

        protected override void Dispose(bool disposing)
        {
            // components is created in InitializeComponent, so the null check covers disposal
            // before initialization.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "frmReportVendorLedger";
        }
    }
}
