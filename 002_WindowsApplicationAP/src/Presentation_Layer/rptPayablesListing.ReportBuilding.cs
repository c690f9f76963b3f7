/*
 * Builds a payables listing from a list of AP ledger entries and shows it in a maximized print
 * preview. The form's second constructor hands the entries to printTheReport. That method picks
 * the report definition and passes the rows made by buildDataForReport to generateTheReport.
 * buildDataForReport groups entries by vendor and pulls discounts, debit lines, account numbers,
 * GL setup and business info through the shared APController.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using WindowsApplication_AP;
// adding report
using C1.C1Report;
using CoolPrintPreview;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class rptPayablesListing : Form
    {
        /// <summary>
        /// Every lookup in this form goes through this one controller: GL setup, business info,
        /// payment details, ledger details and chart of accounts.
        /// </summary>
        APController apc;
        String reportPath;

        public rptPayablesListing()
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            InitializeComponent();
        }

        /// <summary>
        /// The report is built and shown inside the constructor, so the modal preview opens and
        /// closes before the form is returned to the caller.
        /// </summary>
        public rptPayablesListing(List<APLedger> apLedgerEntries)
        {
            apc = new APController();
            reportPath = APGlobalVariables.reportPath;
            InitializeComponent();
            printTheReport(apLedgerEntries);
        }

        private void printTheReport(List<APLedger> apLedgerEntries)
        {
            String reportName = string.Empty;
            reportName = "rptPayableListing";

            String reportFileXml = string.Empty;
            String reportRelativeLoc = string.Empty;
            reportRelativeLoc = "\\_ar_reports\\CrystViewer_arRptCashRcptDetails.xml";
            // The file path is a plain concatenation of reportPath, the relative location and the
            // file name, and reportName is passed separately to Load alongside it.
            reportFileXml = reportPath + reportRelativeLoc + "rptPayableListing.xml";

            createTheReport(reportName, reportFileXml, buildDataForReport(apLedgerEntries));
        }

        /// <summary>
        /// Uses the amtDiscount of the payment detail found for this ledger id. When no detail is
        /// found it returns zero, so that entry adds nothing to the discount totals.
        /// </summary>
        private decimal getDiscountAmount(long idAPledger)
        {
            APPaymentDetails apPayDetails = apc.populateSingleAPPaymentsDetailsByIdAPLedger(idAPledger);
            if (apPayDetails != null)
                return apPayDetails.amtDiscount;
            else
                return 0.00M;
        }

        private List<PayableListingRpt> buildDataForReport(List<APLedger> apLedgerEntries)
        {
            List<PayableListingRpt> data = new List<PayableListingRpt>();
            List<PayableListingRpt> apData = new List<PayableListingRpt>();
            PayableListingRpt apRpt = null;
            String companyName = getCompanyName();
            GLSetup gl = apc.populateGLSetup();
            decimal totalInvoice = 0.00M, totalPaidAmt = 0.00M, totalDiscAmt = 0.00M;

            // for subtitle
            PayableListingRpt subTotal = new PayableListingRpt();
            subTotal.invoiceAmountStr = "Invoice Amount  ";
            subTotal.amountPaidStr = "Amount Paid   ";
            subTotal.amountDiscountStr = "Amt. Discount    ";


            // Only the first entry per vendorName is kept, in order of first appearance, and its
            // vendorId labels the header row. Two vendors with the same name therefore share one
            // header and one block.
            List<APLedger> vendors = apLedgerEntries.GroupBy(x => x.vendorName).Select(x => x.First()).ToList<APLedger>();// x.First() - needs to retrieve vendor with unique Vendors
            foreach (var vendor in vendors) // vendors - Vendor Row
            {
                List<APLedger> selectedRecords = apLedgerEntries.FindAll(i => i.vendorName == vendor.vendorName); // pull all group details of the vendor

                apRpt = new PayableListingRpt();
                apRpt.vendorName = vendor.vendorId + " - " + vendor.vendorName;
                apRpt.bold = true;
                apData.Add(apRpt);

                foreach (var apEntry in selectedRecords)
                {
                    apRpt = new PayableListingRpt();
                    apRpt.invoiceDate = apEntry.invoiceDate;
                    apRpt.dueDate = apEntry.dueDate;
                    apRpt.invoiceNo = apEntry.invoiceNum;
                    apRpt.invoiceAmount = apEntry.originalAmount;
                    // Paid is what has come off the balance: an original amount of 500 with a
                    // balance of 120 gives 380, formatted as "380".
                    apRpt.amountPaid = apEntry.originalAmount - apEntry.balance;
                    apRpt.amountDiscount = getDiscountAmount(apEntry.id); // get amount discount
                    apRpt.invoiceAmountStr = apRpt.invoiceAmount.ToString("#######.##");
                    apRpt.amountPaidStr = apRpt.amountPaid.ToString("#######.##");
                    apRpt.amountDiscountStr = apRpt.amountDiscount.ToString("#######.##");
                    apData.Add(apRpt); // add apledger date to list

                    // get debits with name and amount only
                    List<LedgerDetails> apPost = apc.populateLedgerDetails(apEntry.idLedger); // get all records
                    // Only debit lines are listed, each as its own row with an account number and
                    // amount. A line whose account lookup returns null is dropped.
                    apPost = apPost.FindAll(i => i.credit == false); // filter debit
                    foreach (var x in apPost)
                    {
                        ChartOfAccounts ch = apc.populateChartOfAccounts(x.idAccount);
                        if (ch != null)
                        {
                            apRpt = new PayableListingRpt();
                            apRpt.debitAcctStr = ch.accountNumber.ToString();
                            apRpt.debitAmountStr = x.amount.ToString("#######.##");
                            apData.Add(apRpt); // add it to list
                        }
                    }

                    // insert subtitle
                    apData.Add(subTotal);

                    //insert aggregates to data
                    PayableListingRpt aggregates = new PayableListingRpt();
                    aggregates.vendorName = "T O T A L";
                    // apData holds only the rows added since the last Clear. These sums therefore
                    // cover the current entry's block, which also holds the vendor header on that
                    // vendor's first entry; only the entry row sets amount fields.
                    aggregates.invoiceAmountStr = apData.Sum(i => i.invoiceAmount).ToString("#######.##");
                    aggregates.amountPaidStr = apData.Sum(i => i.amountPaid).ToString("#######.##");
                    aggregates.amountDiscountStr = apData.Sum(i => i.amountDiscount).ToString("#######.##");

                    // These running totals span all vendors processed so far and feed the
                    // grand-total row.
                    totalDiscAmt += apData.Sum(i => i.amountDiscount);
                    totalPaidAmt += apData.Sum(i => i.amountPaid);
                    totalInvoice += apData.Sum(i => i.invoiceAmount);

                    apData.Add(aggregates);
                    data.AddRange(apData);
                    data.Add(new PayableListingRpt());
                    // Clearing after the copy into data starts a fresh block, so the next entry's
                    // aggregates do not include this one.
                    apData.Clear();
                }

                // totals each page
                PayableListingRpt grandAgg = new PayableListingRpt();

                // A grand-total row is appended after each vendor, carrying the running totals so
                // far. For example, vendors invoicing 500 and then 300 give rows "500" and then
                // "800".
                grandAgg.totalInvoiceAmountStr = totalInvoice.ToString("#######.##");
                grandAgg.totalDiscountAmountStr = totalDiscAmt.ToString("#######.##");
                grandAgg.totalPaidAmountStr = totalPaidAmt.ToString("#######.##");
                data.Add(grandAgg);

                // Business name, preparer and closing statement are written onto every row in data
                // so far. That includes the shared subTotal instance, which appears once per
                // entry.
                for (var c = 0; c < data.Count; c++) // replicates across all details
                {
                    data[c].businessName = companyName;
                    data[c].preparedBy = gl.preparedBy;
                    data[c].closingStatement = gl.closingStatement;
                }
            } // end for each vendors

            return data;
        }


        /// <summary>
        /// Returns the business name and ID joined by a space, or an empty string when no main
        /// business info is found.
        /// </summary>
        private String getCompanyName()
        {
            MainBusinessInfo mn = apc.populateMainBusinessInfo();
            if (mn != null)
                return mn.businessName + " " + mn.businessID;
            else
                return string.Empty;
        }

        private void createTheReport(String reportName, String reportFileXml, List<PayableListingRpt> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(String reportName, String reportFileXml, List<PayableListingRpt> reportData)
        {
            CoolPrintPreviewControl cppc = new CoolPrintPreviewControl();
            using (CoolPrintPreviewDialog cppd = new CoolPrintPreviewDialog())
            {
                C1.C1Report.C1Report c1Report = new C1.C1Report.C1Report();
                c1Report.Load(reportFileXml, reportName);
                // The built row list is assigned as the report's recordset, and the preview shows
                // the document rendered from it.
                c1Report.DataSource.Recordset = reportData; // get data from reports
                cppd.Document = c1Report.Document;
                cppd.WindowState = FormWindowState.Maximized;
                // ShowDialog blocks until the preview is closed, and the using block then disposes
                // the dialog.
                cppd.ShowDialog();
            }
        }



    }
}
