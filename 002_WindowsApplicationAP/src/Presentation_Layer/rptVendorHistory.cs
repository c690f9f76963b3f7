/*
 * Builds and shows a vendor history report for one set of VendorHistoryReportOptions. The options
 * constructor runs PrintTheReport, which pairs the VendorHistory.xml layout under the configured
 * report path with rows from buildDataForReport. That method reads invoice and payment rows
 * through APController and flattens them into one printable list: a block per invoice, then a
 * grand-total row. generateTheReport then loads the C1Report definition, binds the list as its
 * recordset, and shows it maximized in a modal CoolPrintPreviewDialog whose mouse wheel pages
 * through the preview.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using System.Linq;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using WindowsApplication_AP.Business_Layer;
using C1.C1Report;
using CoolPrintPreview;
using C1.C1Pdf;
using C1.C1Preview;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class rptVendorHistory : Form
    {
        /// <summary>
        /// The single data-access object used for business info, GL setup and both vendor history
        /// reads.
        /// </summary>
        private APController apc;
        /// <summary>
        /// Read once at construction; the XML file name is appended to it directly, so it must
        /// already end with a path separator.
        /// </summary>
        private string reportPath;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Sets up the form without printing anything; only the options constructor produces a
        /// report.
        /// </summary>
        public rptVendorHistory()
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            InitializeComponent();
        }

        public rptVendorHistory(VendorHistoryReportOptions options)
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            InitializeComponent();

            // The preview dialog is modal, so this constructor does not return until the user
            // closes the preview.
            PrintTheReport(options);
        }

        //  PrintTheReport just sets up for the createTheReport method.
        private void PrintTheReport(VendorHistoryReportOptions options)
        {
            string reportname;
            // Must match a report name defined inside the XML file, because C1Report.Load picks
            // the report by this name.
            reportname = "VendorHistoryReport";

            //  Get the path and XML for the report
            string reportFileXml;
            string fileName;
            fileName = "VendorHistory.xml";
            reportFileXml = reportPath + fileName;

            createTheReport(reportname, reportFileXml, buildDataForReport(options));
        }

        private string getCompanyName()
        {
            // The name and ID each end with a newline so they stack as separate header lines; an
            // empty string is used when no business info is found.
            MainBusinessInfo cInfo = apc.populateMainBusinessInfo();
            if (cInfo != null)
                return cInfo.businessName + "\n" + cInfo.businessID + "\n";
            else
                return string.Empty;
        }

        private List<VendorHistoryRpt> buildDataForReport(VendorHistoryReportOptions options)
        {
            GLSetup glSetup = apc.populateGLSetup();
            string businessName = getCompanyName();
            // Grand total across all invoices, added to once per invoice from that invoice's
            // payment sum.
            decimal totalAmountPaid = 0;
            decimal totalAmountDue = 0;
            List<VendorHistoryRpt> reportData = apc.readVendorHistoryInvoices(options);
            List<VendorHistoryRpt> paymentData = apc.readVendorHistoryInvoicePayments(options);
            List<VendorHistoryRpt> printRecs = new List<VendorHistoryRpt>();
            List<VendorHistoryRpt> rows = new List<VendorHistoryRpt>();
            VendorHistoryRpt row;
            // One shared instance serves as the Balance line of every invoice block, so any change
            // to it shows up in every block.
            VendorHistoryRpt emptyRow = new VendorHistoryRpt();
            emptyRow.apLedgerPostedToGL = string.Empty;
            emptyRow.apPaymentPostedToGL = string.Empty;

            // reportData holds one row per GL distribution, so grouping by idAPLedger and taking
            // each group's first row gives one header row per invoice, in source order.
            List<VendorHistoryRpt> distictInvoices = reportData.GroupBy(i => i.idAPLedger).Select(x => x.First()).ToList();

            foreach (VendorHistoryRpt invoice in distictInvoices)
            {
                string amtStr = invoice.originalAmount.ToString("n2");

                //  Invoice line
                row = new VendorHistoryRpt();
                // The invoice line carries the date, number, balance and the first GL distribution
                // of the invoice.
                row.invoiceDate = invoice.invoiceDate;
                row.invoiceNo = invoice.invoiceNo;
                row.invoiceBalance = invoice.invoiceBalance;
                row.apLedgerPostedToGL = invoice.apLedgerPostedToGL;
                row.apPaymentPostedToGL = string.Empty;

                //  Check out computed fields.
                row.invoiceBalanceStr = invoice.invoiceBalance.ToString("n2");
                row.debitAcct = invoice.debitAcct;
                row.debitAcctStr = invoice.debitAcct.ToString();
                row.debitAmount = invoice.debitAmount;
                row.debitAmountStr = invoice.debitAmount.ToString("n2");
                row.originalAmount = invoice.originalAmount;
                rows.Add(row);

                // Get gl code(s)
                List<VendorHistoryRpt> glCodes = reportData.FindAll(i => i.idAPLedger == invoice.idAPLedger);

                // FindAll keeps source order, so glCodes[0] is the same row First() picked above
                // and already appears on the invoice line; only the rest become debit-only lines.
                // Example: an invoice split across three accounts gives the invoice line plus two
                // extra lines.
                if (glCodes.Count() > 1)
                {
                    for (int i = 1; i < glCodes.Count(); i++)   //skip the first one
                    {
                        row = new VendorHistoryRpt();
                        row.debitAcctStr = glCodes[i].debitAcct.ToString(); ;
                        row.apLedgerPostedToGL = string.Empty;
                        row.debitAmount = glCodes[i].debitAmount;
                        row.debitAmountStr = glCodes[i].debitAmount.ToString("n2");
                        rows.Add(row);
                    }
                }

                //Get check payments if any
                List<VendorHistoryRpt> payments = paymentData.FindAll(i => i.idAPLedger == invoice.idAPLedger);
                // Each check applied to this invoice becomes its own line; an invoice with no
                // payments adds none.
                foreach (VendorHistoryRpt payment in payments)
                {
                    row = new VendorHistoryRpt();
                    row.checkDate = payment.checkDate;
                    row.checkNo = payment.checkNo;
                    row.apPaymentPostedToGL = payment.apPaymentPostedToGL;
                    row.apLedgerPostedToGL = string.Empty;
                    row.amountPaid = payment.amountPaid;
                    row.amountPaidStr = payment.amountPaid.ToString("n2");
                    rows.Add(row);
                }

                //Finally a balance line
                emptyRow.amountPaidStr = "Balance: ";
                rows.Add(emptyRow);

                //To get total amount paid, we need to sum amounts in the checks in the rows list.
                row = new VendorHistoryRpt();
                row.checkNo = "Total Amt. Paid:";
                // rows is cleared at the end of each pass, so it holds only this invoice's lines,
                // and this sums only this invoice's payments. Example: checks of 40.00 and 60.00
                // give 100.00.
                row.amountPaid = rows.Sum(i => i.amountPaid);
                totalAmountPaid = totalAmountPaid + row.amountPaid;

                row.amountPaidStr = row.amountPaid.ToString("n2");
                row.apLedgerPostedToGL = string.Empty;
                row.apPaymentPostedToGL = string.Empty;
                rows.Add(row);

                row = new VendorHistoryRpt();
                row.checkNo = "Remaining: ";
                // Remaining shows the stored invoiceBalance, not the original amount minus the
                // payment total computed above.
                row.amountPaidStr = invoice.invoiceBalance.ToString("n2");
                row.apLedgerPostedToGL = string.Empty;
                row.apPaymentPostedToGL = string.Empty;
                rows.Add(row);

                printRecs.AddRange(rows);
                // Clearing here keeps the next invoice's payment sum from counting this invoice's
                // lines.
                rows.Clear();
            }

            //  Now form the bottom line of the report.
            VendorHistoryRpt rptRec = new VendorHistoryRpt();
            // The grand-total row is flagged bold and appended after all invoice blocks.
            rptRec.bold = true;

            rptRec.totalAmountPaidStr = totalAmountPaid.ToString("n2");

            //  Now do the total amount due column.
            totalAmountDue = printRecs.Sum(i => i.invoiceBalance);
            // Only invoice lines get an invoiceBalance here, so this totals the balances of the
            // distinct invoices. Example: balances of 100.00 and 25.50 give 125.50.
            rptRec.totalAmountDueStr = totalAmountDue.ToString("n2");
            rptRec.apLedgerPostedToGL = string.Empty;
            rptRec.apPaymentPostedToGL = string.Empty;
            printRecs.Add(rptRec);

            // The header and footer fields are stamped on every record, including the shared
            // emptyRow and the total row, so the report can read them from any row.
            for (int idxPR = 0; idxPR < printRecs.Count; idxPR++)
            {
                printRecs[idxPR].vendorName = options.vendorName;
                printRecs[idxPR].businessName = businessName;
                printRecs[idxPR].startDate = options.startDate;
                printRecs[idxPR].endDate = options.endDate;
                printRecs[idxPR].preparedBy = glSetup.preparedBy;
                printRecs[idxPR].closingStatement = glSetup.closingStatement;   
            }

            return printRecs;
        }

        //  createTheReport just generates the report, and does nothing else because
        //  printTheReport just sets up everything for this method.
        private void createTheReport(string reportName, 
                                     string reportFileXml, 
                                     List<VendorHistoryRpt> dataForReports)
        {
            //  Generate the report.
            generateTheReport(reportName, 
                              reportFileXml, 
                              dataForReports);
        }

        //  Find the internal Windows control that displays the report.
        //  This allows me to make the Print Preview screen large enough to get
        //  everything onto the window.
        private void generateTheReport(string reportName, 
                                       string reportFileXml, 
                                       List<VendorHistoryRpt> reportData)
        {
            // Starts as a placeholder and is swapped for the preview control the dialog contains,
            // so the settings made below reach the visible control.
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
            {
                C1Report rpt = new C1Report();
                // find the PrintPreviewControl to access its properties
                foreach (Control ctl in dlg.Controls)
                {
                    if (ctl is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)ctl;
                        break;
                    }
                }
                
                //Hack to allow scrolling of preview window without having a scrollbar and scrolling down one page at a time
                cPrintPreviewControl.AutoScroll = false;
                
                // Each wheel notch jumps back to the top and moves one page: up goes back a page
                // and stops at page 0, down goes forward. AutoScroll is turned on only while Zoom
                // exceeds 1.
                cPrintPreviewControl.MouseWheel += (sender, e) =>
                {
                    cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
                    double x = cPrintPreviewControl.Zoom;

                    //Essentially the same as page width --shows no horizontal scrollbar
                    if (x > 1)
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

                // Loads the layout before binding the data; the list becomes the recordset, so
                // each VendorHistoryRpt is one report record.
                rpt.Load(reportFileXml, reportName);
                rpt.DataSource.Recordset = reportData;
                dlg.Document = rpt.Document;            
                dlg.WindowState = FormWindowState.Maximized;
                // Blocks until the preview closes; the using block then disposes the dialog.
                dlg.ShowDialog();
            }
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Releases the designer components only on an explicit Dispose call, not during
            // finalization.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "rptVendorHistory";
        }
        #endregion

    }
}
