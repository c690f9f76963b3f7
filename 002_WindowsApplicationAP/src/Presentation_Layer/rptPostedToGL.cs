/*
 * Builds and previews the accounts payable "Posted To GL" report. The options constructor loads AP
 * setup, and printTheReport then picks the cash-basis or accrual build from its flags. Each build
 * reads rows through APController and writes, for each ledger, its debit lines, its negated credit
 * lines and a blank separator row. It then appends a rule row and two total rows, and stamps the
 * date range, company name and GL setup text on every row. generateTheReport binds that list to a
 * C1Report layout loaded from XML and shows it in a maximized modal preview.
 */
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Presentation_Layer {
    public partial class rptPostedToGL : Form {
        /// <summary>
        /// One controller instance serves every setup, business-info and posted-to-GL read this
        /// form makes.
        /// </summary>
        private Business_Layer.APController apc;
        private System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.MainVendor> vendors;
        private WindowsApplication_AP.Business_Layer.APSetup apSetup;
        /// <summary>
        /// Copied from APGlobalVariables at construction, so a later reassignment of the global
        /// does not change an already built form.
        /// </summary>
        private string reportPath;

        /// <summary>
        /// Leaves apSetup null and prints nothing, so printTheReport cannot run on a form built
        /// this way until initData has loaded the setup.
        /// </summary>
        public rptPostedToGL() {
            InitializeComponent();
            this.apc = new Business_Layer.APController();
            this.vendors = null;
            this.apSetup = null;
            this.reportPath = Business_Layer.APGlobalVariables.reportPath;
        }

        /// <summary>
        /// Does all the work during construction. The setup load must come first because
        /// printTheReport reads apSetup, and the preview is shown modally, so this constructor does
        /// not return until the user closes it.
        /// </summary>
        public rptPostedToGL(Business_Layer.PostedToGLReportOptions options) {
            InitializeComponent();
            this.apc = new Business_Layer.APController();
            this.vendors = null;
            this.apSetup = null;
            this.reportPath = Business_Layer.APGlobalVariables.reportPath;
            this.initData();
            this.printTheReport(options);
        }

        /// <summary>
        /// Only the AP setup is loaded here; GL setup and business info are read again inside each
        /// build call.
        /// </summary>
        private void initData() {
            this.apSetup = this.apc.populateAPSetup();
        }

        /// <summary>
        /// Chooses the build from the AP setup flags, and cash basis wins when both flags are set;
        /// when neither is set, no data is read and no preview appears.
        /// </summary>
        private void printTheReport(WindowsApplication_AP.Business_Layer.PostedToGLReportOptions options) {
            string reportName = string.Empty;
            reportName = "Posted To GL";

            string reportFileXml;
            string reportFileName = string.Empty;

            reportFileName = "APPostedGLReports.xml";
            // No separator is inserted between reportPath and the file name, so reportPath must
            // supply its own trailing separator.
            reportFileXml = this.reportPath + reportFileName + @"\Accounts_Payable_Posted_To_GL.xml";

            if (this.apSetup.cashTransaction) {
                this.createTheReport(reportName, reportFileXml, this.buildDataForReportCashBasis(options));
            } else if (this.apSetup.accrualTransaction) {
                this.createTheReport(reportName, reportFileXml, this.buildDataForReportAccrual(options));
            }
        }

        /// <summary>
        /// Returns "businessName, #businessID", for example "Name, #42", or an empty string when no
        /// business info record comes back.
        /// </summary>
        private string getCompanyName() {
            Business_Layer.MainBusinessInfo bizInfo = this.apc.populateMainBusinessInfo();
            if (bizInfo != null) {
                return bizInfo.businessName + ", #" + bizInfo.businessID;
            }
            return string.Empty;
        }

        /// <summary>
        /// Cash-basis build from AP payment rows. Ledgers come out in first-seen idLedger order,
        /// and each lists its debits then its credits, both in read order, followed by one blank
        /// row; a rule and two totals close the list. Example: a ledger with a 250.00 debit and a
        /// 250.00 credit yields rows 250.00, -250.00 and a blank row, then Batch1 Total 250.00 and
        /// Grand Total -250.00.
        /// </summary>
        private System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> buildDataForReportCashBasis(Business_Layer.PostedToGLReportOptions options) {
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> reportData = new System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL>();
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> tempData = new System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL>();

            WindowsApplication_AP.Business_Layer.PostedToGL recordData = null;

            // Read once up front, and its preparedBy and closingStatement are copied onto each row
            // at the end.
            WindowsApplication_AP.Business_Layer.GLSetup glSetup = apc.populateGLSetup();

            string companyName = this.getCompanyName();
            
            decimal firstBatchTotal = 0; 
            decimal grandTotal = 0;

            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> postedToGLTransactions = apc.readPostedToGLFromAPPayments(options);

            // Keeps the first row of each idLedger group, giving one anchor per ledger entry. The
            // lines themselves are then gathered by idLedger, so each ledger's lines are listed once.
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apPayments = (from payments in postedToGLTransactions
                                                                                                           group payments by payments.idLedger into pymt
                                                                                                           select pymt.First()).ToList();

            // FindAll rescans the whole read list for every anchor, so the work grows with the
            // number of ledgers times the number of rows.
            foreach (WindowsApplication_AP.Business_Layer.PostedToGL apPayment in apPayments) {

                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apLedgerTransactions = postedToGLTransactions.FindAll(i => i.idLedger == apPayment.idLedger);

                // Rows whose credit flag is false count as debits, and the output row copies only
                // the debit-side account and amount.
                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> debits = apLedgerTransactions.FindAll(i => i.credit == false);

                foreach (WindowsApplication_AP.Business_Layer.PostedToGL debit in debits) {
                    recordData = new WindowsApplication_AP.Business_Layer.PostedToGL();
                    
                    recordData.debitAccountStr = debit.debitAccountStr;
                    recordData.description = debit.description;
                    recordData.debitAmount = debit.debitAmount;
                    recordData.amountStr = debit.debitAmount.ToString("C2");
                    recordData.checkNo = debit.checkNo;
                    recordData.datePosted = debit.datePosted;

                    tempData.Add(recordData);
                }

                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> credits = apLedgerTransactions.FindAll(i => i.credit == true);

                foreach (WindowsApplication_AP.Business_Layer.PostedToGL credit in credits) {
                    recordData = new WindowsApplication_AP.Business_Layer.PostedToGL();

                    recordData.creditAccountStr = credit.creditAccountStr;
                    recordData.description = credit.description;
                    // Credits are negated for display, so a stored 100.00 credit prints as a
                    // negative currency amount in the current culture's format and adds negatively
                    // to the grand total.
                    recordData.creditAmount = -1 * credit.creditAmount;
                    recordData.amountStr = recordData.creditAmount.ToString("C2");
                    recordData.checkNo = credit.checkNo;
                    recordData.datePosted = credit.datePosted;

                    tempData.Add(recordData);
                }

                // An empty row separates one ledger's lines from the next in the printed list.
                tempData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL());
            }

            // The batch total sums the positive debit amounts and the grand total sums the negated
            // credits, so a balanced batch prints equal magnitudes with opposite signs.
            firstBatchTotal = tempData.Sum(i => i.debitAmount);
            grandTotal = tempData.Sum(i => i.creditAmount);

            reportData.AddRange(tempData);
            tempData.Clear();

            // Footer rows reuse existing columns: the rule and the totals go in amountStr and the
            // labels go in checkNo, so they print wherever the layout places those fields.
            reportData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL { amountStr = "====================" });
            reportData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL() { checkNo = "Batch1 Total", amountStr = firstBatchTotal.ToString("C2") });
            reportData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL() { checkNo = "Grand Total", amountStr = grandTotal.ToString("C2") });

            if (reportData.Count == 0) {
                WindowsApplication_AP.Business_Layer.PostedToGL temp = new WindowsApplication_AP.Business_Layer.PostedToGL();

                temp.startDate = options.startDate;
                temp.endDate = options.endDate;
                temp.businessName = companyName;
                temp.preparedBy = glSetup.preparedBy;
                temp.closingStatement = glSetup.closingStatement;

                reportData.Add(temp);
            }

            // Header fields are stamped on every row, separators and footer rows included, so
            // every record carries the same date range, company name and GL setup text.
            for (int i = 0; i < reportData.Count; i++) {
                reportData[i].startDate = options.startDate;
                reportData[i].endDate = options.endDate;
                reportData[i].businessName = companyName;
                reportData[i].preparedBy = glSetup.preparedBy;
                reportData[i].closingStatement = glSetup.closingStatement;
            }
            return reportData;
        }

        /// <summary>
        /// Accrual build in two sections from different reads: ledger rows from
        /// readPostedToGLFromAPLedger, then payment rows from readPostedToGLFromAPPayments, each
        /// laid out as in the cash-basis build. Batch1 Total sums the ledger section's debits, and
        /// Grand Total sums the payment section's negated credits.
        /// </summary>
        private System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> buildDataForReportAccrual(Business_Layer.PostedToGLReportOptions options) {
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> reportData = new System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL>();
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> tempData = new System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL>();

            WindowsApplication_AP.Business_Layer.PostedToGL recordData = null;

            WindowsApplication_AP.Business_Layer.GLSetup glSetup = apc.populateGLSetup();

            string companyName = this.getCompanyName();
            
            decimal firstBatchTotal = 0;
            decimal grandTotal = 0;

            // In accrual mode the first section comes from the AP ledger read rather than from
            // payments.
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> postedToGLTransactions = this.apc.readPostedToGLFromAPLedger(options);

            // Groups the rows by idLedger and keeps one anchor per ledger entry. The lines for each
            // anchor are then matched by idLedger, as in the cash-basis build.
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apLedgers = (from payments in postedToGLTransactions
                                                                                                          group payments by payments.idLedger into pymt
                                                                                                          select pymt.First()).ToList();

            foreach (WindowsApplication_AP.Business_Layer.PostedToGL apLedger in apLedgers) {
                
                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apLedgerTransactions = postedToGLTransactions.FindAll(i => i.idLedger == apLedger.idLedger);

                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> debits = apLedgerTransactions.FindAll(i => i.credit == false);

                // Ledger-section lines copy no checkNo, unlike the payment-section lines built
                // below.
                foreach (WindowsApplication_AP.Business_Layer.PostedToGL debit in debits) {
                    recordData = new WindowsApplication_AP.Business_Layer.PostedToGL();
                    
                    recordData.debitAccountStr = debit.debitAccountStr;
                    recordData.description = debit.description;
                    recordData.debitAmount = debit.debitAmount;
                    recordData.amountStr = debit.debitAmount.ToString("C2");
                    recordData.datePosted = debit.datePosted;
                    
                    tempData.Add(recordData);
                }

                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> credits = apLedgerTransactions.FindAll(i => i.credit == true);

                foreach (WindowsApplication_AP.Business_Layer.PostedToGL credit in credits) {
                    recordData = new WindowsApplication_AP.Business_Layer.PostedToGL();
                    
                    recordData.creditAccountStr = credit.creditAccountStr;
                    recordData.description = credit.description;
                    recordData.creditAmount = -1 * credit.creditAmount;
                    recordData.amountStr = recordData.creditAmount.ToString("C2");
                    recordData.datePosted = credit.datePosted;
                    
                    tempData.Add(recordData);
                }

                tempData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL());
            }
            
            // Taken before tempData is cleared, so it covers only the ledger section.
            firstBatchTotal = tempData.Sum(i => i.debitAmount);

            reportData.AddRange(tempData);
            // Clearing lets tempData collect the payment section alone, and the Grand Total sum
            // below relies on that.
            tempData.Clear();

            // The payment section is built the same way as the cash basis, grouped by idLedger
            // with lines matched by idLedger.
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apPayments = apc.readPostedToGLFromAPPayments(options);

            // Anchors come from the payment read, and each anchor's lines come from apPayments,
            // not from the ledger read above.
            System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apPaymentTransactions = (from payments in apPayments
                                                                                                                       group payments by payments.idLedger into pymt
                                                                                                                       select pymt.First()).ToList();

            foreach (WindowsApplication_AP.Business_Layer.PostedToGL apPayment in apPaymentTransactions) {
                
                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> apLedgerTransactions = apPayments.FindAll(i => i.idLedger == apPayment.idLedger);

                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> debits = apLedgerTransactions.FindAll(i => i.credit == false);

                foreach (WindowsApplication_AP.Business_Layer.PostedToGL debit in debits) {
                    recordData = new WindowsApplication_AP.Business_Layer.PostedToGL();
                    
                    recordData.debitAccountStr = debit.debitAccountStr;
                    recordData.description = debit.description;
                    recordData.debitAmount = debit.debitAmount;
                    recordData.amountStr = debit.debitAmount.ToString("C2");
                    recordData.checkNo = debit.checkNo;
                    recordData.datePosted = debit.datePosted;
                    
                    tempData.Add(recordData);
                }

                System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> credits = apLedgerTransactions.FindAll(i => i.credit == true);

                foreach (WindowsApplication_AP.Business_Layer.PostedToGL credit in credits) {
                    recordData = new WindowsApplication_AP.Business_Layer.PostedToGL();
                    
                    recordData.creditAccountStr = credit.creditAccountStr;
                    recordData.description = credit.description;
                    recordData.creditAmount = -1 * credit.creditAmount;
                    recordData.amountStr = recordData.creditAmount.ToString("C2");
                    recordData.checkNo = credit.checkNo;
                    recordData.datePosted = credit.datePosted;
                    
                    tempData.Add(recordData);
                }

                tempData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL());
            }
            
            // Sums only the payment section's credits; ledger-section credits are left out.
            // Example: a ledger debit of 500.00 and a payment credit of 500.00 give Batch1 Total
            // 500.00 and Grand Total -500.00.
            grandTotal = tempData.Sum(i => i.creditAmount);

            reportData.AddRange(tempData);
            tempData.Clear();

            reportData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL { amountStr = "====================" });
            reportData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL() { checkNo = "Batch1 Total", amountStr = firstBatchTotal.ToString("C2") });
            reportData.Add(new WindowsApplication_AP.Business_Layer.PostedToGL() { checkNo = "Grand Total", amountStr = grandTotal.ToString("C2") });

            if (reportData.Count == 0) {
                WindowsApplication_AP.Business_Layer.PostedToGL temp = new WindowsApplication_AP.Business_Layer.PostedToGL();

                temp.startDate = options.startDate;
                temp.endDate = options.endDate;
                temp.businessName = companyName;
                temp.preparedBy = glSetup.preparedBy;
                temp.closingStatement = glSetup.closingStatement;

                reportData.Add(temp);
            }

            for (int i = 0; i < reportData.Count; i++) {
                reportData[i].startDate = options.startDate;
                reportData[i].endDate = options.endDate;
                reportData[i].businessName = companyName;
                reportData[i].preparedBy = glSetup.preparedBy;
                reportData[i].closingStatement = glSetup.closingStatement;
            }
            return reportData;
        }

        /// <summary>
        /// Passes its arguments unchanged to generateTheReport.
        /// </summary>
        private void createTheReport(string reportName, string reportFileXml, System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> dataForReports) {
            this.generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Customizes the dialog's own preview control, which the loop below finds; the control
        /// created on the next line is used only when the dialog holds none.
        /// </summary>
        private void generateTheReport(string reportName, string reportFileXml, System.Collections.Generic.List<WindowsApplication_AP.Business_Layer.PostedToGL> reportData) {
            CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreview.CoolPrintPreviewControl();

            using (CoolPrintPreview.CoolPrintPreviewDialog dlg = new CoolPrintPreview.CoolPrintPreviewDialog()) {
                C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();

                foreach (Control ctl in dlg.Controls) {
                    if (ctl is CoolPrintPreview.CoolPrintPreviewControl) {
                        cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)ctl;
                        break;
                    }
                }

                // Auto-scroll starts off, and the wheel handler below turns it on only while Zoom
                // exceeds 1.
                cPrintPreviewControl.AutoScroll = false;
                // The mouse wheel pages through the document instead of scrolling. Each notch
                // resets the scroll position to the top-left; wheel up moves StartPage back one
                // page but not below 0, and wheel down moves it forward one page.
                cPrintPreviewControl.MouseWheel += (sender, e) => {
                    cPrintPreviewControl.AutoScrollPosition = new System.Drawing.Point(0, 0);

                    double cPrintPreviewControlZoom = cPrintPreviewControl.Zoom;

                    if (cPrintPreviewControlZoom > 1) {
                        cPrintPreviewControl.AutoScroll = true;
                    } else {
                        cPrintPreviewControl.AutoScroll = false;
                    }
                    if (e.Delta > 0) {
                        if (cPrintPreviewControl.StartPage > 0) {
                            cPrintPreviewControl.StartPage -= 1;
                        }
                    } else {
                        cPrintPreviewControl.StartPage += 1;
                    }
                };

                // Loads the named report definition from the XML file, so reportName must match a
                // report defined inside that file.
                report1.Load(reportFileXml, reportName);
                // The list itself is the recordset, so each PostedToGL becomes one detail record,
                // separator and footer rows included.
                report1.DataSource.Recordset = reportData;
                dlg.Document = report1.Document;
                dlg.WindowState = FormWindowState.Maximized;
                // Blocks until the user closes the preview, and the using block then disposes the
                // dialog.
                dlg.ShowDialog();
            }
        }
    }
}
