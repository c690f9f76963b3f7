/*
 * Builds and previews the accounts-payable check register, in either a summary or a per-invoice
 * detail layout, using a C1Report definition loaded from an XML file. The options constructor runs
 * the whole flow: initData loads GL setup and vendors, printTheReport picks the layout and its row
 * builder, and generateTheReport binds the rows to the report and shows it in a maximized modal
 * preview. Each builder reads rows through the shared APController and stamps every row with the
 * same header values (dates, bank, business, preparer, closing statement). initData must run
 * before any builder, because each builder reads glSetup.
 */
using C1.Win.C1Command;
using CoolPrintPreview;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using WELSANOR;
using C1.Win.C1Report;


namespace WindowsApplication_AP.Presentation_Layer
{
    public class rptCheckRegister : Form
    {
        /// <summary>
        /// Single controller used for every data read in this form.
        /// </summary>
        private APController apc;
        /// <summary>
        /// Loaded by initData; the summary builder looks up vendor names here.
        /// </summary>
        private List<MainVendor> vendors;
        /// <summary>
        /// Loaded by initData; supplies preparedBy and closingStatement for every row, so it must
        /// be set before any builder runs.
        /// </summary>
        private GLSetup glSetup;
        /// <summary>
        /// Prefixed directly to the XML file name with no separator added, so it must already end
        /// with one.
        /// </summary>
        private string reportPath;
        private IContainer components;
        
        /// <summary>
        /// Builds the form without loading data or showing a report; initData must be called before
        /// printing.
        /// </summary>
        public rptCheckRegister()
        {
            apc = new APController();
            vendors = null;
            glSetup = null;
            reportPath = APGlobalVariables.reportPath;
            components = null;

            InitializeComponent();
        }

        /// <summary>
        /// Does all the work inside the constructor, so the modal preview is shown and closed
        /// before this constructor returns.
        /// </summary>
        public rptCheckRegister(CheckRegisterReportOptions reportOptions)
        {
            apc = new APController();
            vendors = null;
            glSetup = null;
            reportPath = APGlobalVariables.reportPath;
            components = null;

            InitializeComponent();
            initData();
            printTheReport(reportOptions);
        }

        

        public void initData()
        {
            glSetup = apc.populateGLSetup();
            vendors = apc.populateMainVendors();
        }

        /// <summary>
        /// Returns the name and ID joined with two spaces, e.g. name "Shop" and ID "7" give "Shop
        /// ID 7"; empty when no business info exists.
        /// </summary>
        private string getCompanyName()
        {
            MainBusinessInfo info = apc.populateMainBusinessInfo();
            if(info != null)
                return info.businessName + "  ID " + info.businessID;
            return string.Empty;
        }

        /// <summary>
        /// Builds the detail layout as a flat row list: for each check, a header row, one row per
        /// invoice, a page-break marker row, a subtotal row and a blank row, followed by one
        /// grand-total row at the end.
        /// </summary>
        private List<CheckRegisterRpt> BuildDataForReportDetails(CheckRegisterReportOptions options)
        {
            MainSecurityManager securityMgr = new MainSecurityManager();
            string CompanyName = getCompanyName();
            // Decrypted once here, then copied into every row by the loop at the end.
            string bankAcctNumber = securityMgr.StringDecrypt(options.bankAcctNumber, APGlobalVariables.flipFlop);
            List<CheckRegisterRpt> returnValue = new List<CheckRegisterRpt>();
            List<CheckRegisterRpt> rptDataPages = new List<CheckRegisterRpt>();
            CheckRegisterRpt newRpt = null;

            List<CheckRegisterRpt> rptDataList = apc.readCheckRegisterDetails(options);

            // One shared instance is added once per check, so the stamping loop below writes to
            // the same object repeatedly.
            CheckRegisterRpt pageBreak = new CheckRegisterRpt();
            pageBreak.checkAmountStr = "PageBreakJSV";

            // Keeps the first row of each distinct id, in order of first appearance, so each check
            // yields exactly one header.
            List<CheckRegisterRpt> rptGroup = rptDataList.GroupBy(x => x.id).Select(x => x.First()).ToList();

            foreach (var details in rptGroup)
            {
                newRpt = new CheckRegisterRpt();
                newRpt.checkDate = details.checkDate;
                newRpt.payableTo = details.payableTo;
                newRpt.checkNumber = details.checkNumber;
                
                rptDataPages.Add(newRpt);

                // Invoice rows are matched by comparing their id with the header's idAPPayments,
                // not with the header's own id.
                List<CheckRegisterRpt> foundDetails = rptDataList.FindAll(i => i.id == details.idAPPayments);

                foreach (var found in foundDetails)
                {
                    newRpt = new CheckRegisterRpt();
                    // In this layout the invoice date and number reuse the checkDate and payableTo
                    // columns.
                    newRpt.checkDate = found.invoiceDate;
                    newRpt.payableTo = found.invoiceNo;
                    newRpt.checkAmount = found.checkAmount;
                    newRpt.checkAmountStr = found.checkAmount.ToString("n2");
                    rptDataPages.Add(newRpt);
                }

                rptDataPages.Add(pageBreak);

                CheckRegisterRpt totalMark = new CheckRegisterRpt();
                totalMark.payableTo = "TOTALMARK";
                // rptDataPages holds only the current check's rows, since it is cleared after each
                // check. The header, marker and blank rows leave checkAmount unset, so only
                // invoices count: invoices of 100 and 50.25 give "150.25".
                totalMark.checkAmountStr = rptDataPages.Sum(i => i.checkAmount).ToString("n2");
                rptDataPages.Add(totalMark);

                rptDataPages.Add(new CheckRegisterRpt());

                returnValue.AddRange(rptDataPages);
                // Cleared so the next check's subtotal does not include this check's rows.
                rptDataPages.Clear();
            }

            CheckRegisterRpt totalMarkAll = new CheckRegisterRpt();
            // Sums checkAmount across all collected rows, where only invoice rows carry an amount.
            // Formatted with plain ToString, not "n2" like the subtotals.
            totalMarkAll.checkTotalAmountStr = returnValue.Sum(i => i.checkAmount).ToString();
            returnValue.Add(totalMarkAll);

            for (int i = 0; i < returnValue.Count; i++)
            {
                returnValue[i].startDate = options.startDate;
                returnValue[i].endDate = options.endDate;
                returnValue[i].businessName = CompanyName;
                returnValue[i].preparedBy = glSetup.preparedBy;
                returnValue[i].closingStatement = glSetup.closingStatement;
                returnValue[i].bankName = options.bankName;
                returnValue[i].bankAccountNumber = bankAcctNumber;
            }

            return returnValue;
        }

        /// <summary>
        /// Same row layout as BuildDataForReportDetails, except that invoice rows put the invoice
        /// number in invoiceNo and leave the date and payableTo columns empty.
        /// </summary>
        private List<CheckRegisterRpt> buildDataForReportDetails(CheckRegisterReportOptions options)
        {
            MainSecurityManager securityMgr = new MainSecurityManager();
            string CompanyName = getCompanyName();
            string bankAcctNumber = securityMgr.StringDecrypt(options.bankAcctNumber, APGlobalVariables.flipFlop);
            List<CheckRegisterRpt> returnValue = new List<CheckRegisterRpt>();
            List<CheckRegisterRpt> rptDataPages = new List<CheckRegisterRpt>();
            CheckRegisterRpt newRpt = null;

            List<CheckRegisterRpt> rptDataList = apc.readCheckRegisterDetails(options);

            CheckRegisterRpt pageBreak = new CheckRegisterRpt();
            pageBreak.checkAmountStr = "PageBreakJSV";

            List<CheckRegisterRpt> rptGroup = rptDataList.GroupBy(x => x.id).Select(x => x.First()).ToList();

            foreach (var details in rptGroup)
            {
                newRpt = new CheckRegisterRpt();
                newRpt.checkDate = details.checkDate;
                newRpt.payableTo = details.payableTo;
                newRpt.checkNumber = details.checkNumber;

                rptDataPages.Add(newRpt);

                List<CheckRegisterRpt> foundDetails = rptDataList.FindAll(i => i.id == details.idAPPayments);

                foreach (var found in foundDetails)
                {
                    newRpt = new CheckRegisterRpt();
                    newRpt.invoiceNo = found.invoiceNo;
                    newRpt.checkAmount = found.checkAmount;
                    newRpt.checkAmountStr = found.checkAmount.ToString("n2");
                    rptDataPages.Add(newRpt);
                }

                rptDataPages.Add(pageBreak);

                CheckRegisterRpt totalMark = new CheckRegisterRpt();
                totalMark.payableTo = "TOTALMARK";
                totalMark.checkAmountStr = rptDataPages.Sum(i => i.checkAmount).ToString("n2");
                rptDataPages.Add(totalMark);

                rptDataPages.Add(new CheckRegisterRpt());

                returnValue.AddRange(rptDataPages);
                rptDataPages.Clear();
            }

            CheckRegisterRpt totalMarkAll = new CheckRegisterRpt();
            totalMarkAll.checkTotalAmountStr = returnValue.Sum(i => i.checkAmount).ToString();
            returnValue.Add(totalMarkAll);

            for (int i = 0; i < returnValue.Count; i++)
            {
                returnValue[i].startDate = options.startDate;
                returnValue[i].endDate = options.endDate;
                returnValue[i].businessName = CompanyName;
                returnValue[i].preparedBy = glSetup.preparedBy;
                returnValue[i].closingStatement = glSetup.closingStatement;
                returnValue[i].bankName = options.bankName;
                returnValue[i].bankAccountNumber = bankAcctNumber;
            }

            return returnValue;
        }

        /// <summary>
        /// Builds the summary layout: one row per check as read, plus one total row appended before
        /// the loop, so the loop also stamps that row.
        /// </summary>
        private List<CheckRegisterRpt> buildDataForReport(CheckRegisterReportOptions options)
        {
            MainSecurityManager securityMgr = new MainSecurityManager();
            string CompanyName = getCompanyName();
            string bankAcctNumber = securityMgr.StringDecrypt(options.bankAcctNumber, APGlobalVariables.flipFlop);
            List<CheckRegisterRpt> returnValue = new List<CheckRegisterRpt>();
            List<CheckRegisterRpt> rptDataList = apc.readCheckRegister(options);

            var totalSummary = new CheckRegisterRpt();
            totalSummary.checkAmountStr = string.Empty;
            // Summed before the total row is added, so the total row's own amount is not included.
            totalSummary.checkTotalAmountStr = rptDataList.Sum(i => i.checkAmount).ToString();
            rptDataList.Add(totalSummary);

            foreach (var i in rptDataList)
            {
                // Fills an empty payee from the vendor of the ledger entry linked to the first
                // payment detail. If any lookup finds nothing, the payee stays empty.
                if (i.payableTo == string.Empty)
                {
                    List<APPaymentDetails> ppD = apc.populateAPPaymentsDetailsByIdAPPayments(i.id);
                    if(ppD.Count > 0)
                    {
                        var apLedger = apc.populateAPLedger(ppD[0].idAPLedger);
                        if (apLedger != null)
                        {
                            MainVendor vd = vendors.Find(v => v.id == apLedger.idVendor);
                            if(vd != null)
                                i.payableTo = vd.vendorName;
                        }
                    }
                }

                i.startDate = options.startDate;
                i.endDate = options.endDate;
                i.bankName = options.bankName;
                i.businessName = CompanyName;
                i.bankAccountNumber = bankAcctNumber;
                // Zero amounts, including the total row's unset amount, show as blank rather than
                // "0.00".
                i.checkAmountStr = (i.checkAmount == 0) ? string.Empty : i.checkAmount.ToString("n2");
                i.preparedBy = glSetup.preparedBy;
                i.closingStatement = glSetup.closingStatement;
            }
            
            return rptDataList;
        }

        /// <summary>
        /// checkDetails selects the detail definition and builder; otherwise the summary pair is
        /// used. The generator name must match a report defined inside that XML file.
        /// </summary>
        private void printTheReport(CheckRegisterReportOptions options)
        {
            string reportGenName = string.Empty;
            string filePathXML = string.Empty;
            string xmlReportName = string.Empty;

            if (options.checkDetails)
            {
                xmlReportName = "CheckRegisterReportDetail";
                reportGenName = "CheckRegisterReportDetailGenerator";
                filePathXML = reportPath + xmlReportName + ".xml";
                createTheReport(reportGenName, filePathXML, BuildDataForReportDetails(options));
                return;
            }

            xmlReportName = "CheckRegisterReport";
            reportGenName = "CheckRegisterReportGenerator";
            filePathXML = reportPath + xmlReportName + ".xml";
            createTheReport(reportGenName, filePathXML, buildDataForReport(options));

        }

        private void createTheReport(string reportName, string reportFileXml, List<CheckRegisterRpt> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Finds the preview control inside the dialog, adds mouse-wheel paging, loads the report
        /// and shows it modally. The using block disposes the dialog once it closes.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, List<CheckRegisterRpt> reportData)
        {
            // Serves as a fallback only when the dialog contains no CoolPrintPreviewControl;
            // otherwise it is replaced by the dialog's own control.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreview.CoolPrintPreviewDialog cpd = new CoolPrintPreview.CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
                foreach (Control ct in cpd.Controls)
                {
                    if (ct is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)ct;
                        break;
                    }
                }
                cPrintPreviewControl.AutoScroll = false;
                // The wheel turns pages instead of scrolling: up moves back one page but not below
                // page 0, down moves forward. Scrollbars are enabled only when zoomed past 100%.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    // reset the position of the page to 0,0

                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    double z = cPrintPreviewControl.Zoom;
                    if (z > 1)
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
                // The report must be loaded before its DataSource is set, because Load replaces
                // the report definition.
                report1.Load(reportFileXml, reportName);
                // Binds the list directly as the recordset, so each CheckRegisterRpt becomes one
                // report record in list order.
                report1.DataSource.Recordset = reportData;
                cpd.Document = report1.Document;
                cpd.WindowState = FormWindowState.Maximized;
                cpd.ShowDialog();
            }
        }

        /// <summary>
        /// Disposes the container created in InitializeComponent, then lets the base Form release
        /// its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new Container();
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Text = "rptCheckRegister";
        }
    }
}
