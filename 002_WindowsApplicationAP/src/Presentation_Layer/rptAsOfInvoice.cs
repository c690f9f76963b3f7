/*
 * Builds an accounts-payable invoice balance report and shows it in a print preview. The
 * constructor that takes BalanceReportOptions runs everything in order: InitData loads the
 * business info, PrintTheReport picks a report definition, BuilDataForReport assembles the rows,
 * and GenerateTheReport loads the definition and opens a maximized modal preview. The rows are
 * unpaid ledger invoices plus paid ones whose payment check date falls after the end date. They
 * are grouped per vendor as a header, detail lines, a blank, a subtotal and a spacer, and the list
 * ends with a blank and a grand total. InitData must run before the rows are built, or the
 * business name on every row is empty.
 */
using System.Collections.Generic;
using System.Data;


using System.Drawing;
using System.Windows.Forms;
using System.Linq;
using System.ComponentModel;
using WindowsApplication_AP.Business_Layer;
using C1.C1Report;
using CoolPrintPreview;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// The form shows nothing itself. Constructing it with options opens the preview through
    /// ShowDialog, so that constructor returns only after the preview closes.
    /// </summary>
    public class rptAsOfInvoice : Form
    {
        APController apc;
        List<InvoiceRpt> invoiceRptEntries;
        MainBusinessInfo mainBusinessInfo;
        /// <summary>
        /// The file name is appended to this path directly, so the path must end with a directory
        /// separator.
        /// </summary>
        string reportPath;
        private System.ComponentModel.IContainer components;

        public rptAsOfInvoice()
        {
            apc = new APController();
            invoiceRptEntries = new List<InvoiceRpt>();
            mainBusinessInfo = null;
            reportPath = APGlobalVariables.reportPath;

            this.components = null;
            InitializeComponent();
        }

        /// <summary>
        /// Runs the whole load, build and preview pipeline inside the constructor.
        /// </summary>
        public rptAsOfInvoice(BalanceReportOptions reportOptions)
        {
            apc = new APController();
            invoiceRptEntries = new List<InvoiceRpt>();
            mainBusinessInfo = null;
            reportPath = APGlobalVariables.reportPath;

            this.components = null;
            InitializeComponent();

            InitData();
            PrintTheReport(reportOptions);
        }

        /// <summary>
        /// Sets mainBusinessInfo. GetCompanyName returns an empty string until this has run.
        /// </summary>
        public void InitData()
        {
            mainBusinessInfo = apc.populateMainBusinessInfo();
        }

        /// <summary>
        /// Both the definition file and the report name within it depend on dateRange. For example,
        /// with dateRange true the file is reportPath + "rptAsOfInvoice.xml" and the report name is
        /// "Invoice.xml".
        /// </summary>
        private void PrintTheReport(BalanceReportOptions options)
        {
            string reportName = string.Empty;
            if (options.dateRange)
                reportName = "Invoice.xml";
            else
                reportName = "InvoiceAsOfDate.xml";

            string filePath = string.Empty;
            string subReportName = string.Empty;

            if (options.dateRange)
                subReportName = "rptAsOfInvoice";
            else
                subReportName = "rptAsOfInvoiceAsOfDate";

            filePath = reportPath + subReportName + ".xml";

            CreateTheReport(reportName, filePath, BuilDataForReport(options));
        }

        /// <summary>
        /// Expects a non-empty list, because vendors[0] supplies the header text. For invoices of
        /// 100 and 50 it returns: header "id - name", 100, 50, a blank row, "Total" with the
        /// currency string of 150, and an empty spacer row.
        /// </summary>
        private List<InvoiceRpt> SetVendorEntry(List<InvoiceRpt> vendors)
        {
            List<InvoiceRpt> rptVendor = new List<InvoiceRpt>();
            InvoiceRpt empty = new InvoiceRpt();
            empty.amountStr = " ";
            InvoiceRpt vendorInfo = new InvoiceRpt();
            vendorInfo.invoiceNumber = vendors[0].vendorId + " - " + vendors[0].vendorName;
            vendorInfo.bold = true;
            rptVendor.Add(vendorInfo);

            foreach (InvoiceRpt x in vendors)
            {
                InvoiceRpt inv = new InvoiceRpt();
                inv.invoiceNumber = x.invoiceNumber;
                inv.invoiceDate = x.invoiceDate;
                inv.dueDate = x.dueDate;
                inv.amount = x.amount;
                inv.amountStr = x.amount.ToString("C");

                rptVendor.Add(inv);
            }
            rptVendor.Add(empty);
            InvoiceRpt total = new InvoiceRpt();
            total.invoiceNumber = "Total";
            // Only the copied detail rows have an amount set here, so the sum equals the vendor's
            // invoice total.
            total.amountStr = rptVendor.Sum(i => i.amount).ToString("C");
            rptVendor.Add(total);
            rptVendor.Add(new InvoiceRpt());
            return rptVendor;
        }


        /// <summary>
        /// Produces the flat row list the report definition binds to, with the report-level values
        /// copied into every row.
        /// </summary>
        private List<InvoiceRpt> BuilDataForReport(BalanceReportOptions options)
        {
            List<InvoiceRpt> invoices = new List<InvoiceRpt>();
            List<InvoiceRpt> tempInvoices = new List<InvoiceRpt>();

            GLSetup gLSetup = apc.populateGLSetup();

            string companyInfo = GetCompanyName();

            // Both startDate and endDate must have values, since .Value is read here.
            var invoiceRpts = apc.PopulatedAPLedgerInvoices(options.startDate.Value, options.endDate.Value);

            List<InvoiceRpt> unpaidInvoices = invoiceRpts.FindAll(i => i.paid == false);

            // After this line invoiceRpts holds only paid invoices, and the unpaid ones sit in
            // unpaidInvoices.
            invoiceRpts.RemoveAll(i => i.paid == false);


            // A paid invoice is kept as outstanding only when its payment's check date is later
            // than the end date. It is dropped when no payment detail or payment record is found.
            foreach (InvoiceRpt x in invoiceRpts)
            {
                APPaymentDetails aPPayment = apc.populateSingleAPPaymentsDetailsByIdAPLedger(x.idAPLedger);
                if (aPPayment != null)
                {
                    APPayments payment = apc.populateAPPayments(aPPayment.idAPPayments);
                    if (payment != null)
                    {
                        if (options.endDate < payment.checkDate)
                        {
                            InvoiceRpt item = new InvoiceRpt();
                            item.amount = x.amount;
                            item.asOfDate = x.asOfDate;

                            item.dueDate = x.dueDate;
                            item.idVendor = x.idVendor;
                            item.invoiceDate = x.invoiceDate;
                            item.invoiceNumber = x.invoiceNumber;
                            item.vendorId = x.vendorId;
                            item.vendorName = x.vendorName;

                            tempInvoices.Add(item);
                        }
                    }
                }
            }

            // Unpaid invoices are added as the original objects, while paid ones were added as
            // copies.
            tempInvoices.AddRange(unpaidInvoices);


            tempInvoices = tempInvoices.OrderBy(i => i.vendorId).ToList();
            // Sorting first keeps the per-vendor representatives in vendorId order.
            var groupVendors = tempInvoices.GroupBy(i => i.vendorId).Select(x=> x.First()).ToList();

            foreach (InvoiceRpt vendor in groupVendors)
            {
                // Each block gathers rows by the representative's idVendor, then formats them
                // through SetVendorEntry.
                List<InvoiceRpt> invoiceList = tempInvoices.FindAll(i => i.idVendor == vendor.idVendor);
                var x = SetVendorEntry(invoiceList);

                invoices.AddRange(x);
            }

            
            InvoiceRpt empty = new InvoiceRpt();
            empty.amountStr = " ";
            invoices.Add(empty);

            InvoiceRpt Total = new InvoiceRpt();
            // Vendor header, blank and Total rows carry only strings, not amounts, so this grand
            // total counts each invoice amount once.
            Total.amountStr = invoices.Sum(i => i.amount).ToString("C");

            invoices.Add(Total);

            // Every row, including blank and total rows, gets the business name, preparer, closing
            // statement and either the range dates or the as-of date.
            for (int j = 0; j < invoices.Count; j++)
            {
                if (options.dateRange)
                {
                    invoices[j].startDate = options.startDate;
                    invoices[j].endDate = options.endDate;
                }
                else
                    invoices[j].asOfDate = options.endDate;

                invoices[j].businessName = companyInfo;
                invoices[j].preparedBy = gLSetup.preparedBy;
                invoices[j].closingStatement = gLSetup.closingStatement;

            }

            return invoices;
        }

        /// <summary>
        /// Formats as "name (id)", or returns an empty string when no business info was loaded.
        /// </summary>
        private string GetCompanyName()
        {
            if (mainBusinessInfo != null)
                return mainBusinessInfo.businessName + " (" + mainBusinessInfo.businessID + ")";
            else
                return string.Empty;
        }

        private void CreateTheReport(string reportName, string reportFileXml, List<InvoiceRpt> dataForReports)
        {
            GenerateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void GenerateTheReport(string reportName, string reportFileXml, List<InvoiceRpt> reportData)
        {
            // This instance is replaced by the control found inside the dialog. If none is found,
            // the handlers below attach to this instance instead.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog printPreviewDialog = new CoolPrintPreviewDialog())
            {
                foreach (Control c in printPreviewDialog.Controls)
                {
                    if (c is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c;
                        break;
                    }
                }
                cPrintPreviewControl.AutoScroll = false;

                // The mouse wheel pages through the preview: scrolling up moves back a page and
                // stops at page 0, while scrolling down advances with no upper check here.
                // AutoScroll is enabled only when zoom exceeds 1.0.
                cPrintPreviewControl.MouseWheel += new System.Windows.Forms.MouseEventHandler((object sender, MouseEventArgs e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new System.Drawing.Point(0, 0);

                    double cPageWidth = cPrintPreviewControl.Zoom;

                    if (cPageWidth > 1.0)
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
                });

                

                C1.C1Report.C1Report c1Report = new C1.C1Report.C1Report();

                // load the report definition
                c1Report.Load(reportFileXml, reportName);
                // The report reads its records from the built list.
                c1Report.DataSource.Recordset = reportData;
                printPreviewDialog.Document = c1Report.Document;

                printPreviewDialog.WindowState = FormWindowState.Maximized;

                printPreviewDialog.ShowDialog();
            }
        }
        /// <summary>
        /// Releases the designer container when disposing explicitly.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "rptAsOfInvoice";
        }
    }
}
