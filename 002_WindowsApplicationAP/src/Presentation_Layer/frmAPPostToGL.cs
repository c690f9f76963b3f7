/*
 * Builds a preview of the general-ledger lines that unposted accounts-payable invoices and check
 * payments in a date range would produce, and then writes those lines to the ledger. InitData
 * loads the reference lists once through APController, and the AP setup's cashTransaction flag
 * then picks the cash-basis or the accrual path for both the preview and the posting. Entering or
 * picking the two range dates rebuilds the preview, caches it in one of two lists and copies it
 * into the grid. Post reads only that cached list, not the grid. It groups the lines by payment id
 * (cash basis) or by group number (accrual) and saves a check register row where a payment is
 * involved, then a Ledger and its LedgerDetails. It then flags the source AP rows as posted and
 * clears the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Linq;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Ribbon;
using System.Linq;
using C1.C1Preview;
using C1.C1Report;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Ribbon-styled form. All data access goes through the single APController held in apc, and
    /// the preview lists are kept between the date events and the Post click.
    /// </summary>
    public class frmAPPostToGL : C1RibbonForm
    {
        #region Locale Variables

        /// <summary>
        /// Checking accounts, searched by id so a payment's checking account can be mapped to the
        /// chart-of-accounts row it credits.
        /// </summary>
        private List<MainCheckingAccounts> mainCheckingAccounts = null;
        /// <summary>
        /// Data-access object used for every load, save and update in this form.
        /// </summary>
        private APController apc = new APController();
        /// <summary>
        /// Chart of accounts, loaded once and searched by id to turn account ids into account
        /// numbers for the grid.
        /// </summary>
        private List<ChartOfAccounts> coas = null;
        private List<MainDepartments> depts = null;
        private List<MainVendor> vendors = null;
        /// <summary>
        /// Journals, used only to find the id of the journal named GENERAL.
        /// </summary>
        private List<Journal> journals = null;
        /// <summary>
        /// AP setup row: cashTransaction picks the posting path, and idCoa is the payables account
        /// used on the accrual lines.
        /// </summary>
        private APSetup apSetup = null;
        /// <summary>
        /// Cash-basis preview lines. This is null until a cash-basis preview is built and again
        /// after ClearPostingEntriesForm, and the post handler returns early while it is null.
        /// </summary>
        private List<APPostInfo> postingToGLEntriesCashBasis = null;
        /// <summary>
        /// Accrual preview lines, with the same null rules as the cash-basis list.
        /// </summary>
        private List<APPostInfo> postingToGLEntriesAccrual = null;
        
        private long idCoaCredit = 0;
        /// <summary>
        /// Stays 0 when no GENERAL journal exists, and new ledgers then leave idJournal unset.
        /// </summary>
        private long idJournal = 0;
        /// <summary>
        /// Counter that tags the accrual lines belonging to one ledger. It is reset to 1 at the
        /// start of each accrual build and advanced once per invoice and once per payment.
        /// </summary>
        private int groupNumber = 1;

        #endregion Locale Variables

        #region Controls

        /// <summary>
        /// Designer component container, disposed in Dispose.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        internal System.Windows.Forms.Label lblFromDate;
        internal System.Windows.Forms.Label lblGLPostingDate;
        internal System.Windows.Forms.Label lblToDate;
        internal System.Windows.Forms.Label lblCurrentPostingMethod;
        private C1.Win.C1Input.C1DateEdit dateFrom;
        private C1.Win.C1Input.C1DateEdit dateGLPostingDate;
        private C1.Win.C1Input.C1DateEdit dateToDate;
        private C1.Win.C1Input.C1TextBox txtCurrentPostingMethod;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelAddNewGlEntries;
        private C1.Win.C1FlexGrid.C1FlexGrid grdPost;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnPost;
        internal System.Windows.Forms.Label lblEnterInvoiceDate;

        #endregion Controls

        #region Constructor

        /// <summary>
        /// InitializeComponent must run first, because InitData writes to the controls it creates.
        /// </summary>
        public frmAPPostToGL()
        {
            InitializeComponent();            
            InitData();
        }

        #endregion Constructor

        #region Methods

        private void InitData()
        {
            // Both range dates start empty so that no preview is built until the user supplies
            // them, replacing the fixed values the designer assigns.
            dateFrom.Value = DBNull.Value;
            dateToDate.Value = DBNull.Value;
            // The GL posting date defaults to today. It stamps every ledger and every posted flag
            // written by Post.
            dateGLPostingDate.Value = DateTime.Today.ToShortDateString();
            // Every reference list is loaded once here, so records added elsewhere while the form
            // is open are not seen by the lookups below.
            coas = apc.populateChartOfAccounts();
            depts = apc.populateMainDepartments();
            vendors = apc.populateMainVendors();
            mainCheckingAccounts = apc.populateMainCheckingAccounts();
            journals = apc.populateJournal();
            apSetup = apc.populateAPSetup();
            // Must follow the journal and setup loads above, because both helpers read the lists
            // just filled.
            SetupIdJournal();
            SetCurrentPostingMethod();
            dateFrom.Focus();
        }

        private void SetupIdJournal()
        {
            // Exact, case-sensitive match on the journal name. The first match wins.
            Journal journal = journals.Find(j => j.journalName == "GENERAL");
            if (journal != null)
            {
                idJournal = journal.id;
            }
        }

        /// <summary>
        /// Shows the method that the rest of the form will use; apSetup must already be loaded.
        /// </summary>
        private void SetCurrentPostingMethod()
        {
            if (apSetup.cashTransaction)
                txtCurrentPostingMethod.Text = "Cash Basis";
            else
                txtCurrentPostingMethod.Text = "Accrual Basis";
        }

        /// <summary>
        /// Maps a checking-account id to its linked chart-of-accounts row. An unknown checking
        /// account yields a fresh empty ChartOfAccounts instead of null. A known account whose
        /// linked chart id is missing yields null from GetCOAInfo.
        /// </summary>
        private ChartOfAccounts GetCOAForCreditEntry(long idMaincheckingAccount)
        {
            ChartOfAccounts coa = new ChartOfAccounts();

            MainCheckingAccounts mca = mainCheckingAccounts.Find(i => i.id == idMaincheckingAccount);
            if (mca != null)
            {
                coa = GetCOAInfo(mca.idChartOfAccounts);
            }

            return coa;
        }

        /// <summary>
        /// List.Find returns null when no account has this id. The callers read accountNumber right
        /// away, so every account id fed in must exist in coas.
        /// </summary>
        private ChartOfAccounts GetCOAInfo(long idCoa)
        {
            return coas.Find(i => i.id == idCoa);
        }

        /// <summary>
        /// Returns null for an unknown vendor. The callers then leave the description blank or fall
        /// back to vendorItemDesc.
        /// </summary>
        private MainVendor GetVendorInfo(long idVendor)
        {
            return vendors.Find(i => i.id == idVendor);
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Row 0 is the grid's single fixed header row set up in the designer. Only the data rows
        /// below it are removed.
        /// </summary>
        private void DeleteRowsFromGrid()
        {
            if (grdPost.Rows.Count > 1)
                grdPost.Rows.RemoveRange(1, grdPost.Rows.Count - 1);
        }

        /// <summary>
        /// Writes one grid row per preview line, starting at row 1 after clearing. The grid must
        /// expose columns with every name used below.
        /// </summary>
        private void FillGrdPost(List<APPostInfo> postingToGLEntries)
        {
            int ctr = 1;

            DeleteRowsFromGrid();

            grdPost.Redraw = false;

            foreach (APPostInfo entry in postingToGLEntries)
            {
                // After clearing only the header remains, so a row is added while the entry count
                // reaches the row count. With 3 entries the row count goes 1→2→3→4, giving the
                // header plus exactly 3 data rows.
                if (postingToGLEntries.Count >= grdPost.Rows.Count)
                    grdPost.Rows.Add();

                grdPost[ctr, "debit"] = entry.debit;
                grdPost[ctr, "credit"] = entry.credit;
                grdPost[ctr, "description"] = entry.description;
                grdPost[ctr, "invoiceNo"] = entry.invoiceNo;
                grdPost[ctr, "checkNo"] = entry.checkNo;
                // Shown as a currency string in the current culture. The numeric amount used for
                // posting stays in the cached list.
                grdPost[ctr, "amountPaid"] = entry.amountPaid.ToString("c");
                grdPost[ctr, "department"] = entry.department;
                grdPost[ctr, "date"] = entry.date;
                grdPost[ctr, "idDebit"] = entry.idDebit;
                grdPost[ctr, "idCredit"] = entry.idCredit;
                grdPost[ctr, "idAPLedger"] = entry.idAPLedger;
                grdPost[ctr, "idAPPayments"] = entry.idAPPayments;
                grdPost[ctr, "idVendor"] = entry.idVendor;
                grdPost[ctr, "idDept"] = entry.idDept;
                grdPost[ctr, "idMainCheckingAccount"] = entry.idMainCheckingAccount;

                ctr++;
            }

            // Redraw was off during the fill so the grid is not repainted for every cell. It is
            // turned back on and the current cell reselected.
            grdPost.Redraw = true;
            grdPost.Select(grdPost.Row, grdPost.Col);
        }

        /// <summary>
        /// Keeps one payment detail per payment id (the first in input order) and only payments not
        /// yet posted to the GL. The two output lists are filled in step, so the detail at index i
        /// belongs to the payment at index i.
        /// </summary>
        private void SelectUnpostedEntriesAccrual(List<APPaymentDetails> apPaymentDetails, List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {            
            //avoid two lines from same payment in case user checks partial payment check boxes
            List<APPaymentDetails> apDetails = apPaymentDetails.GroupBy(x => x.idAPPayments).Select(c => c.First()).ToList<APPaymentDetails>();

            foreach (APPaymentDetails apPaymentId in apDetails)
            {
                // A payment id that returns no record is skipped silently.
                APPayments apPayment = apc.populateAPPayments(apPaymentId.idAPPayments);
                if (apPayment != null)
                {
                    if (!apPayment.postedGL)
                    {
                        unpostedAPPayments.Add(apPayment);
                        unpostedAPPaymentDetails.Add(apPaymentId);
                    }
                }
            }             
        }

        /// <summary>
        /// Unlike the accrual version this does not deduplicate. A check that pays several invoices
        /// contributes one detail per invoice, and the cash-basis builder relies on those repeated
        /// details to find every invoice that check paid.
        /// </summary>
        private void SelectUnpostedEntriesCashBasis(List<APPaymentDetails> apPaymentDetailsUnpostedPaidInvoices, List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        { 
            foreach (APPaymentDetails apPaymentsId in apPaymentDetailsUnpostedPaidInvoices)
            {
                APPayments apPayment = apc.populateAPPayments(apPaymentsId.idAPPayments);
                if (apPayment != null)
                {
                    if (!apPayment.postedGL)
                    {
                        unpostedAPPayments.Add(apPayment);
                        unpostedAPPaymentDetails.Add(apPaymentsId);
                    }
                }
            }            
        }

        /// <summary>
        /// Both date fields must hold text that Convert.ToDateTime can parse, or it throws before
        /// anything is loaded. The result replaces the cached cash-basis list and the grid.
        /// </summary>
        private void PostingEntriesCashBasis()
        {
            DateTime fromDate = Convert.ToDateTime(dateFrom.Text);
            DateTime toDate = Convert.ToDateTime(dateToDate.Text);

            List<APPayments> unpostedAPPayments = new List<APPayments>();
            List<APPaymentDetails> unpostedAPPaymentDetails = new List<APPaymentDetails>();

            List<APPaymentDetails> apPaymentDetailsUnpostedPaidInvoices = apc.PopulateAPPaymentDetails(fromDate, toDate);

            SelectUnpostedEntriesCashBasis(apPaymentDetailsUnpostedPaidInvoices, unpostedAPPayments, unpostedAPPaymentDetails);
            postingToGLEntriesCashBasis = CreatePostingGLEntriesCashBasisForDisplay(unpostedAPPayments, unpostedAPPaymentDetails);
            FillGrdPost(postingToGLEntriesCashBasis);
        }

        private List<APPostInfo> CreatePostingGLEntriesCashBasisForDisplay(List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {
            List<APPostInfo> postingEntries = new List<APPostInfo>();
            APPostInfo postingEntry = null;
            APPostInfo paidEntry = null;
            MainVendor apVendor = new MainVendor();
            decimal totalAmountLedgerDetails = 0;

            //Removing duplications
            List<APPaymentDetails> apPaymentId = unpostedAPPaymentDetails.GroupBy(x => x.idAPPayments).Select(c => c.First()).ToList<APPaymentDetails>();

            foreach (APPaymentDetails apPaymentIdEntry in apPaymentId)
            {
                List<APPaymentDetails> payments = unpostedAPPaymentDetails.FindAll(i => i.idAPPayments == apPaymentIdEntry.idAPPayments);

                // More than one detail means one check paid several invoices. In that branch each
                // debit line carries the invoice's own detail amount.
                if (payments.Count > 1)
                {
                    foreach (APPaymentDetails payment in payments)
                    {
                        APLedger apLedger = apc.populateAPLedger(payment.idAPLedger);                        
                       
                        if (apLedger != null)
                        {                                                
                            List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(apLedger.id);

                            // An invoice with several detail lines gets one debit per line. The
                            // else branch reads index 0, so every invoice must have at least one
                            // detail line.
                            if (apLedgerDetails.Count > 1)
                            {
                                totalAmountLedgerDetails = apLedgerDetails.Sum(i => i.amount);

                                foreach (APLedgerDetails items in apLedgerDetails)
                                {
                                    postingEntry = new APPostInfo();
                                    ChartOfAccounts coa = GetCOAInfo(items.idChartOfAccounts);
                                    postingEntry.debit = coa.accountNumber.ToString();
                                    apVendor = GetVendorInfo(apLedger.idVendor);
                                    if (apVendor != null)
                                        postingEntry.description = apVendor.vendorName;
                                    postingEntry.invoiceNo = apLedger.invoiceNum;
                                    postingEntry.amountPaid = items.amount;
                                    postingEntry.idAPPayments = payment.idAPPayments;
                                    postingEntry.date = apLedger.invoiceDate;
                                    postingEntry.idDebit = items.idChartOfAccounts;
                                    postingEntry.idAPLedger = apLedger.id;
                                    postingEntry.idVendor = apLedger.idVendor;                                    
                                    postingEntries.Add(postingEntry);
                                }
                            }
                            else
                            {
                                postingEntry = new APPostInfo();
                                ChartOfAccounts coa = GetCOAInfo(apLedgerDetails[0].idChartOfAccounts);
                                postingEntry.debit = coa.accountNumber.ToString();
                                apVendor = GetVendorInfo(apLedger.idVendor);
                                if (apVendor != null)
                                    postingEntry.description = apVendor.vendorName;
                                postingEntry.invoiceNo = apLedger.invoiceNum;
                                postingEntry.amountPaid = apLedgerDetails[0].amount;
                                postingEntry.idAPPayments = payment.idAPPayments;
                                postingEntry.date = apLedger.invoiceDate;
                                postingEntry.idDebit = apLedgerDetails[0].idChartOfAccounts;
                                postingEntry.idAPLedger = apLedger.id;
                                postingEntry.idVendor = apLedger.idVendor;
                                postingEntries.Add(postingEntry);                            
                            }                       
                        }
                    }
                    // Credit line for the whole check, built once after all its invoices. payCheck
                    // marks it as the payment line that PostToGLCashBasis looks for.
                    paidEntry = new APPostInfo();
                    APLedger apLedger1 = apc.populateAPLedger(apPaymentIdEntry.idAPLedger);
                    // Description and invoice number come from the first kept detail's invoice.
                    // That invoice must exist, since apLedger1 is read without a null check.
                    apVendor = GetVendorInfo(apLedger1.idVendor);
                    if (apVendor != null)
                        paidEntry.description = apVendor.vendorName;
                    else
                        paidEntry.description = apLedger1.vendorItemDesc;
                    APPayments ap = apc.populateAPPayments(apPaymentIdEntry.idAPPayments);
                    paidEntry.checkNo = ap.checkNumber;
                    paidEntry.amountPaid = ap.amtToPay;
                    paidEntry.date = ap.checkDate;
                    paidEntry.idAPLedger = apLedger1.id;
                    paidEntry.invoiceNo = apLedger1.invoiceNum;
                    paidEntry.idAPPayments = ap.id;
                    paidEntry.idVendor = apLedger1.idVendor;
                    // checkingAccount is stored as text and must parse as a long, or long.Parse
                    // throws.
                    paidEntry.idMainCheckingAccount = long.Parse(ap.checkingAccount);
                    ChartOfAccounts coa1 = GetCOAForCreditEntry(paidEntry.idMainCheckingAccount);
                    paidEntry.credit = coa1.accountNumber.ToString();
                    paidEntry.idCredit = coa1.id;                    
                    paidEntry.payCheck = true;
                    postingEntries.Add(paidEntry);
                    
                }
                else
                {
                    // A check that paid a single invoice.
                    APLedger apLedger = apc.populateAPLedger(payments[0].idAPLedger);
                    if (apLedger != null)
                    {                        
                        List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(apLedger.id);

                        if (apLedgerDetails.Count > 1)
                        {

                            totalAmountLedgerDetails = apLedgerDetails.Sum(i => i.amount);

                            foreach (APLedgerDetails items in apLedgerDetails)
                            {
                                postingEntry = new APPostInfo();
                                ChartOfAccounts coa = GetCOAInfo(items.idChartOfAccounts);
                                postingEntry.debit = coa.accountNumber.ToString();
                                apVendor = GetVendorInfo(apLedger.idVendor);
                                if (apVendor != null)
                                    postingEntry.description = apVendor.vendorName;
                                postingEntry.invoiceNo = apLedger.invoiceNum;
                                postingEntry.amountPaid = items.amount;
                                postingEntry.idAPPayments = payments[0].idAPPayments;
                                postingEntry.date = apLedger.invoiceDate;
                                postingEntry.idDebit = items.idChartOfAccounts;
                                postingEntry.idAPLedger = apLedger.id;
                                postingEntry.idVendor = apLedger.idVendor;
                                postingEntries.Add(postingEntry);
                            }
                        }
                        else
                        {
                            postingEntry = new APPostInfo();
                            ChartOfAccounts coa = GetCOAInfo(apLedgerDetails[0].idChartOfAccounts);
                            postingEntry.debit = coa.accountNumber.ToString();
                            apVendor = GetVendorInfo(apLedger.idVendor);
                            if (apVendor != null)
                                postingEntry.description = apVendor.vendorName;
                            postingEntry.invoiceNo = apLedger.invoiceNum;
                            // For a one-line invoice the debit uses the payment detail's amtPaid
                            // rather than the invoice line amount, so a partial payment debits
                            // only what was paid. The multi-line branch above still uses full line
                            // amounts.
                            postingEntry.amountPaid = apPaymentIdEntry.amtPaid;
                            postingEntry.idAPPayments = payments[0].idAPPayments;
                            postingEntry.date = apLedger.invoiceDate;
                            postingEntry.idDebit = apLedgerDetails[0].idChartOfAccounts;
                            postingEntry.idAPLedger = apLedger.id;
                            postingEntry.idVendor = apLedger.idVendor; 
                            postingEntries.Add(postingEntry);
                        }

                        // Same credit line for the check as in the multi-invoice branch, added
                        // only when the invoice was found.
                        paidEntry = new APPostInfo();
                        APLedger apLedger1 = apc.populateAPLedger(apPaymentIdEntry.idAPLedger);
                        apVendor = GetVendorInfo(apLedger1.idVendor);
                        if (apVendor != null)
                            paidEntry.description = apVendor.vendorName;
                        else
                            paidEntry.description = apLedger1.vendorItemDesc;
                        APPayments ap = apc.populateAPPayments(apPaymentIdEntry.idAPPayments);
                        paidEntry.checkNo = ap.checkNumber;
                        paidEntry.amountPaid = ap.amtToPay;
                        paidEntry.date = ap.checkDate;
                        paidEntry.idAPLedger = apLedger1.id;
                        paidEntry.invoiceNo = apLedger1.invoiceNum;
                        paidEntry.idAPPayments = ap.id;
                        paidEntry.idVendor = apLedger1.idVendor;
                        paidEntry.idMainCheckingAccount = long.Parse(ap.checkingAccount);
                        ChartOfAccounts coa1 = GetCOAForCreditEntry(paidEntry.idMainCheckingAccount);
                        paidEntry.credit = coa1.accountNumber.ToString();
                        paidEntry.idCredit = coa1.id;
                        paidEntry.payCheck = true;
                        postingEntries.Add(paidEntry);
                    }
                }   
            }

            return postingEntries;
        }

        /// <summary>
        /// Accrual preview: unposted payments plus unposted invoices in the range. groupNumber
        /// restarts at 1 so that each rebuild numbers its groups from 1.
        /// </summary>
        private void PostingEntriesAccrual()
        {
            DateTime fromDate = Convert.ToDateTime(dateFrom.Text);
            DateTime toDate = Convert.ToDateTime(dateToDate.Text);
            groupNumber = 1;

            List<APPayments> unpostedAPPayments = new List<APPayments>();
            List<APPaymentDetails> unpostedAPPaymentDetails = new List<APPaymentDetails>();

            List<APPaymentDetails> apPaymentDetailsUnpostedPaidInvoices = apc.PopulateAPPaymentDetails(fromDate, toDate);

            SelectUnpostedEntriesAccrual(apPaymentDetailsUnpostedPaidInvoices, unpostedAPPayments, unpostedAPPaymentDetails);
            List<APLedger> unpostedAPLedgerEntries = apc.populateAPLedger(fromDate, toDate);
            // Keeps only the invoices whose postedToGL flag is not true.
            unpostedAPLedgerEntries = unpostedAPLedgerEntries.FindAll(i => i.postedToGL != true);

            postingToGLEntriesAccrual = CreatePostingToGLEntriesAccrualForDisplay(unpostedAPLedgerEntries, unpostedAPPayments, unpostedAPPaymentDetails);
            FillGrdPost(postingToGLEntriesAccrual);
        }

        /// <summary>
        /// Invoice groups come first (numbered inside UnpostedAPLedgerEntriesOnly), then each
        /// payment gets two lines sharing the next number. Example: 2 unposted invoices and 1
        /// payment give groups 1 and 2 for the invoices and group 3 for the payment's pair.
        /// </summary>
        private List<APPostInfo> CreatePostingToGLEntriesAccrualForDisplay(List<APLedger> unpostedAPLedgerEntries, List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {
            List<APPostInfo> entries = new List<APPostInfo>();            
            APPostInfo debit = null;
            MainVendor vendor = new MainVendor();

            // Replaces the empty list with the invoice lines only when there are invoices. The
            // payment lines are then appended to that same list.
            if (unpostedAPLedgerEntries.Count > 0)
                entries = UnpostedAPLedgerEntriesOnly(unpostedAPLedgerEntries);
            foreach (APPayments unpostedAPPayment in unpostedAPPayments)
            {
                List<APPaymentDetails> paymentDetail = unpostedAPPaymentDetails.FindAll(i => i.idAPPayments == unpostedAPPayment.id);

                // SelectUnpostedEntriesAccrual kept exactly one detail per payment, so index 0 is
                // that payment's only detail. Its invoice supplies the invoice number and vendor
                // id.
                APLedger apLedger = apc.populateAPLedger(paymentDetail[0].idAPLedger);                

                debit = new APPostInfo();                
                // Payment debit goes to the AP setup payables account. apSetup.idCoa must hold a
                // value, or reading .Value throws.
                ChartOfAccounts coaDebit = GetCOAInfo(apSetup.idCoa.Value);
                debit.debit = coaDebit.accountNumber.ToString();                                        
                // The description is taken from the payment's own vendorName, not from the vendor
                // list.
                debit.description = unpostedAPPayment.vendorName;                
                debit.invoiceNo = apLedger.invoiceNum;
                debit.checkNo = unpostedAPPayment.checkNumber;
                debit.amountPaid = unpostedAPPayment.amtToPay;
                debit.idAPPayments = unpostedAPPayment.id;                
                debit.date = unpostedAPPayment.checkDate;
                debit.idDebit = coaDebit.id;
                debit.idAPLedger = apLedger.id;
                debit.idVendor = apLedger.idVendor;
                debit.idMainCheckingAccount = long.Parse(unpostedAPPayment.checkingAccount);                                
                debit.payCheck = true;
                debit.groupNumber = groupNumber;
                entries.Add(debit);

                // The variable is reused, but this second line is the credit side. It sets credit
                // and idCredit and leaves idDebit unset, which is how PostToGLAPEntriesPaidAccrual
                // tells the two lines apart.
                debit = new APPostInfo();

                vendor = GetVendorInfo(apLedger.idVendor);
                debit.description = unpostedAPPayment.vendorName;
                debit.checkNo = unpostedAPPayment.checkNumber;
                debit.amountPaid = unpostedAPPayment.amtToPay;
                debit.date = unpostedAPPayment.checkDate;
                debit.invoiceNo = apLedger.invoiceNum;
                debit.idAPLedger = apLedger.id;
                debit.idAPPayments = unpostedAPPayment.id;
                debit.idVendor = apLedger.idVendor;
                debit.idMainCheckingAccount = long.Parse(unpostedAPPayment.checkingAccount);
                ChartOfAccounts coaAccountsPayable = GetCOAForCreditEntry(debit.idMainCheckingAccount);
                debit.credit = coaAccountsPayable.accountNumber.ToString();
                debit.idCredit = coaAccountsPayable.id;
                debit.payCheck = true;                
                debit.groupNumber = groupNumber;
                entries.Add(debit);

                // Advancing after both lines keeps the debit and credit of one payment in one
                // group, and so in one ledger.
                groupNumber++;
            }      
      
            return entries;
        }

        /// <summary>
        /// Both paths rebuild the cached list for the current method and refill the grid. Called
        /// from the date events.
        /// </summary>
        private void PostingEntriesHandler()
        {
            if (apSetup.cashTransaction)
                PostingEntriesCashBasis();
            else
                PostingEntriesAccrual();
        }

        private List<APPostInfo> UnpostedAPLedgerEntriesOnly(List<APLedger> apLedgerEntries)
        {
            List<APPostInfo> entries = new List<APPostInfo>();
            APPostInfo debit = null;
            MainVendor vendor = new MainVendor();

            foreach (APLedger unpostedEntry in apLedgerEntries)
            {                
                List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(unpostedEntry.id);

                foreach (APLedgerDetails items in apLedgerDetails)
                {
                    debit = new APPostInfo();
                    ChartOfAccounts coaDebit = GetCOAInfo(items.idChartOfAccounts);
                    debit.debit = coaDebit.accountNumber.ToString();
                    vendor = GetVendorInfo(unpostedEntry.idVendor);
                    if (vendor != null)
                        debit.description = vendor.vendorName;
                    else
                        debit.description = unpostedEntry.vendorItemDesc;
                    debit.invoiceNo = unpostedEntry.invoiceNum;
                    debit.amountPaid = items.amount;
                    debit.date = unpostedEntry.invoiceDate;
                    debit.idDebit = items.idChartOfAccounts;
                    debit.idAPLedger = unpostedEntry.id;
                    debit.idVendor = unpostedEntry.idVendor;
                    debit.groupNumber = groupNumber;
                    entries.Add(debit);
                }

                debit = new APPostInfo();
                // The vendor tested here is the one last assigned by the detail loop above.
                if (vendor != null)
                    debit.description = vendor.vendorName;
                else
                    debit.description = unpostedEntry.vendorItemDesc;
                debit.invoiceNo = unpostedEntry.invoiceNum;
                debit.amountPaid = unpostedEntry.originalAmount;
                debit.date = unpostedEntry.invoiceDate;
                debit.idAPLedger = unpostedEntry.id;
                debit.idVendor = unpostedEntry.idVendor;
                // Credit goes to the AP setup payables account, the same one that accrual payment
                // lines debit.
                ChartOfAccounts coaAccPayables = GetCOAInfo(apSetup.idCoa.Value);
                debit.credit = coaAccPayables.accountNumber.ToString();
                debit.idCredit = coaAccPayables.id;
                debit.groupNumber = groupNumber;

                entries.Add(debit);
                // One group number per invoice, shared with the next caller, which keeps counting
                // from here.
                groupNumber++;
            }

            return entries;
        }

        private List<APPostInfo> CreatePostingToGLEntriesCashBasis(List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {
            List<APPostInfo> postingEntries = new List<APPostInfo>();
            APPostInfo postingEntry = null;
            APPostInfo paidEntry = null;
            MainVendor unusedVendor = new MainVendor();
            decimal totalAmountLedgerDetails = 0;

            foreach (APPaymentDetails apPayment in unpostedAPPaymentDetails)
            {
                APLedger apLedger = apc.populateAPLedger(apPayment.idAPLedger);                

                if (apLedger != null)
                {                    
                    List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(apLedger.id);

                    if (apLedgerDetails.Count > 0)
                    {
                        totalAmountLedgerDetails = apLedgerDetails.Sum(i => i.amount);//even if there is only one line in the ledgerdetail invoice always a sum....

                        foreach (APLedgerDetails items in apLedgerDetails)
                        {
                            postingEntry = new APPostInfo();
                            ChartOfAccounts coa = GetCOAInfo(items.idChartOfAccounts);
                            postingEntry.debit = coa.accountNumber.ToString();
                            MainVendor vendor = GetVendorInfo(apLedger.idVendor);
                            if (vendor != null)
                                postingEntry.description = vendor.vendorName;
                            postingEntry.invoiceNo = apLedger.invoiceNum;
                            // The ratio is rounded to 2 places before multiplying. If the detail
                            // amounts sum to zero, the decimal division throws.
                            postingEntry.amountPaid = apPayment.amtPaid * Math.Round(items.amount / totalAmountLedgerDetails, 2);
                            postingEntry.idAPPayments = apPayment.idAPPayments;                            
                            postingEntry.date = apLedger.invoiceDate;
                            postingEntry.idDebit = items.idChartOfAccounts;
                            postingEntry.idAPLedger = apLedger.id;
                            postingEntry.idVendor = apLedger.idVendor;                            
                            postingEntries.Add(postingEntry);
                        }
                    }                    
                    // The credit line is built even when the invoice has no detail lines, and its
                    // amount is this detail's amtPaid.
                    paidEntry = new APPostInfo();                    
                    MainVendor vendor1 = GetVendorInfo(apLedger.idVendor);
                    if (vendor1 != null)
                        paidEntry.description = vendor1.vendorName;
                    else
                        paidEntry.description = apLedger.vendorItemDesc;
                    APPayments ap = apc.populateAPPayments(apPayment.idAPPayments);
                    paidEntry.checkNo = ap.checkNumber;
                    paidEntry.amountPaid = apPayment.amtPaid;
                    paidEntry.date = ap.checkDate;
                    paidEntry.idAPLedger = apLedger.id;
                    paidEntry.invoiceNo = apLedger.invoiceNum;
                    paidEntry.idAPPayments = apPayment.idAPPayments;
                    paidEntry.idVendor = apLedger.idVendor;
                    paidEntry.idMainCheckingAccount = long.Parse(ap.checkingAccount);
                    ChartOfAccounts coa1 = GetCOAForCreditEntry(paidEntry.idMainCheckingAccount);
                    paidEntry.credit = coa1.accountNumber.ToString();
                    paidEntry.idCredit = coa1.id;                    
                    paidEntry.payCheck = true;
                    postingEntries.Add(paidEntry);
                }                
            }

            return postingEntries;
        }

        /// <summary>
        /// Enter (character 13) moves focus on to the To date. The preview is rebuilt only if the
        /// To date is already filled, and Handled stops the key from being processed further.
        /// </summary>
        private void dateFrom_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                dateToDate.Focus();

                //populate grid if user don't change the date to date field
                if (dateToDate.Text != string.Empty)
                {
                    PostingEntriesHandler();
                }                                   
                e.Handled = true;
            }
        }

        /// <summary>
        /// Mirror of the From-date handler: Enter returns focus to From and rebuilds when From is
        /// filled.
        /// </summary>
        private void dateToDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                dateFrom.Focus();

                //populate grid if user don't change the date from field
                if (dateFrom.Text != string.Empty)
                {
                    PostingEntriesHandler();
                }                             
                e.Handled = true;
            }
        }

        /// <summary>
        /// After a date is picked from the From calendar, the user is sent to To if it is empty.
        /// Otherwise the preview is rebuilt straight away.
        /// </summary>
        private void dateFrom_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            if (dateToDate.Text == string.Empty)
                dateToDate.Focus();
            else
                PostingEntriesHandler();
        }

        private void dateToDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Focus moves to From first so that the Alt+Down keystroke sent below reaches that
            // control.
            dateFrom.Focus();
            if (dateFrom.Text == string.Empty)
            {
                SendKeys.Send("%{DOWN}");//This will show the Date From Calendar and force user to type a date....
                dateFrom.Focus();
            }
            else
                PostingEntriesHandler();//In case user clicked X in the Date From
        }

        /// <summary>
        /// Check register row built from a payment line: number, date and amount of the check, and
        /// the checking account it was drawn on. createDate is today, not the chosen posting date.
        /// </summary>
        private MainCheckRegister CreateMainCheckRegisterEntry(APPostInfo paidEntry)
        {
            MainCheckRegister  mcr = new MainCheckRegister();
            mcr.checkNumber = paidEntry.checkNo;
            mcr.checkDate = paidEntry.date;
            mcr.checkTotalAmount = paidEntry.amountPaid;
            mcr.checkType = 4; //4 = Electronic Payment; 3 = Direct Deposit; 2 = Manual Payment; 1 = Adding Check; 0 = no info
            mcr.createDate = DateTime.Today;
            mcr.idCheckingAccount = paidEntry.idMainCheckingAccount;

            return mcr;
        }

        /// <summary>
        /// Ledger header for a payment. The entry and create dates both come from the posting-date
        /// control, whose Value must be a DateTime for the cast. A nonzero vendor id is linked to
        /// the ledger; otherwise the line's description is stored as free text.
        /// </summary>
        private Ledger CreateGLLedgerEntry(APPostInfo paidEntry)
        {
            Ledger ledger = new Ledger();
            ledger.ledgerTypeEntries = 4;//electronic payments
            ledger.checkNumber = paidEntry.checkNo;
            // When no GENERAL journal was found, idJournal is left as the Ledger's own default.
            if (idJournal != 0)
                ledger.idJournal = idJournal;
            ledger.entryDate = (DateTime)dateGLPostingDate.Value;
            ledger.invoiceDate = paidEntry.date;
            ledger.invoiceNumber = paidEntry.invoiceNo;
            ledger.createDate = ledger.entryDate;
            ledger.totalAmount = paidEntry.amountPaid;
            
            if (paidEntry.idVendor != 0)
                ledger.idVendor = paidEntry.idVendor;
                
            else
                ledger.vendorItemDesc = paidEntry.description;
                      
            return ledger;
        }

        /// <summary>
        /// Cash-basis ledger details: one debit per non-payment line, using idDebit, and one credit
        /// from the first payment line, using idCredit. The group must contain a payCheck line,
        /// since the credit is read from it without a null check.
        /// </summary>
        private List<LedgerDetails> CreateGLLedgerDetailsEntries(List<APPostInfo> detailsEntries, long idLedger)
        {
            List<LedgerDetails> glLedgerDetails = new List<LedgerDetails>();
            LedgerDetails ledgerDetail = null;
            List<APPostInfo> debitEntries = detailsEntries.FindAll(i => i.payCheck == false);

            foreach (APPostInfo debitEntry in debitEntries)
            {
                ledgerDetail = new LedgerDetails();
                ledgerDetail.amount = debitEntry.amountPaid;
                ledgerDetail.credit = false;
                ledgerDetail.idAccount = debitEntry.idDebit;
                ledgerDetail.idLedger = idLedger;
                // A department is recorded only for a nonzero department id.
                if (debitEntry.idDept != 0)
                    ledgerDetail.idDepartment = debitEntry.idDept;
                glLedgerDetails.Add(ledgerDetail);
            }

            APPostInfo creditEntry = detailsEntries.Find(i => i.payCheck == true);
            LedgerDetails creditLedgerDetail = new LedgerDetails();
            creditLedgerDetail.amount = creditEntry.amountPaid;
            creditLedgerDetail.credit = true;
            creditLedgerDetail.idAccount = creditEntry.idCredit;
            creditLedgerDetail.idLedger = idLedger;
            if (creditEntry.idDept != 0)
                creditLedgerDetail.idDepartment = creditEntry.idDept;
            glLedgerDetails.Add(creditLedgerDetail);

            return glLedgerDetails;
        }

        /// <summary>
        /// Ledger header for an unposted invoice group. The total is the sum of the debit lines,
        /// and the invoice number, date and vendor come from the first of them.
        /// </summary>
        private Ledger CreateGLLedgerEntryNotPaidAccrual(List<APPostInfo> entries)
        {
            Ledger ledger = new Ledger();
            ledger.ledgerTypeEntries = 4;//electronic payments
            if (idJournal != 0)
                ledger.idJournal = idJournal;
            ledger.entryDate = (DateTime)dateGLPostingDate.Value;
            ledger.invoiceNumber = entries[0].invoiceNo;
            ledger.invoiceDate = entries[0].date;
            ledger.createDate = ledger.entryDate;
            ledger.totalAmount = entries.Sum(i => i.amountPaid);
            
            if (entries[0].idVendor != 0)
                ledger.idVendor = entries[0].idVendor;              
            else
                ledger.vendorItemDesc = entries[0].description;
                                                          
            return ledger;
        }

        /// <summary>
        /// Paid-accrual ledger details: exactly two rows, the payables debit and the
        /// checking-account credit, each with that line's amountPaid.
        /// </summary>
        private List<LedgerDetails> CreateGLLedgerDetailsEntriesPaidAccrual(APPostInfo debitEntry, APPostInfo creditEntry, long idLedger)
        {
            List<LedgerDetails> glLedgerDetails = new List<LedgerDetails>();
            LedgerDetails ledgerDetail = null;

            ledgerDetail = new LedgerDetails();
            ledgerDetail.amount = debitEntry.amountPaid; 
            ledgerDetail.credit = false;
            ledgerDetail.idAccount = debitEntry.idDebit;
            ledgerDetail.idLedger = idLedger;
            if (debitEntry.idDept != 0)
                ledgerDetail.idDepartment = debitEntry.idDept;

            glLedgerDetails.Add(ledgerDetail);

            LedgerDetails creditLedgerDetail = new LedgerDetails();
            creditLedgerDetail.amount = creditEntry.amountPaid;
            creditLedgerDetail.credit = true;
            creditLedgerDetail.idAccount = creditEntry.idCredit;
            creditLedgerDetail.idLedger = idLedger;
            if (creditEntry.idDept != 0)
                creditLedgerDetail.idDepartment = creditEntry.idDept;                                    

            glLedgerDetails.Add(creditLedgerDetail);

            return glLedgerDetails;            
        }

        /// <summary>
        /// Invoice ledger details: one debit per expense line plus one credit for the invoice total
        /// to the payables account.
        /// </summary>
        private List<LedgerDetails> CreateGLLedgerDetailsEntriesNotPaidAccrual(List<APPostInfo> debitEntries, APPostInfo creditEntry, long idLedger)
        {
            List<LedgerDetails> glLedgerDetails = new List<LedgerDetails>();
            LedgerDetails ledgerDetail = null;            

            foreach (APPostInfo debitEntry in debitEntries)
            {
                ledgerDetail = new LedgerDetails();
                ledgerDetail.amount = debitEntry.amountPaid;
                ledgerDetail.credit = false;
                ledgerDetail.idAccount = debitEntry.idDebit;
                ledgerDetail.idLedger = idLedger;
                if (debitEntry.idDept != 0)
                    ledgerDetail.idDepartment = debitEntry.idDept;

                glLedgerDetails.Add(ledgerDetail);
            }            

            LedgerDetails creditLedgerDetail = new LedgerDetails();
            creditLedgerDetail.amount = creditEntry.amountPaid;
            creditLedgerDetail.credit = true;
            creditLedgerDetail.idAccount = creditEntry.idCredit;
            creditLedgerDetail.idLedger = idLedger;
            if (creditEntry.idDept != 0)
                creditLedgerDetail.idDepartment = creditEntry.idDept;

            glLedgerDetails.Add(creditLedgerDetail);

            return glLedgerDetails;
        }

        /// <summary>
        /// Posts one accrual payment group. The debit line has idDebit set and the credit line has
        /// idCredit set, as built in CreatePostingToGLEntriesAccrualForDisplay.
        /// </summary>
        private void PostToGLAPEntriesPaidAccrual(List<APPostInfo> postToGLEntries)
        {
            //find debit and credit
            APPostInfo debitEntry = postToGLEntries.Find(i => i.idDebit != 0);
            APPostInfo creditEntry = postToGLEntries.Find(i => i.idCredit != 0);            

            //save main check register first
            MainCheckRegister mainCheckRegister = CreateMainCheckRegisterEntry(debitEntry);
            // Saved first because its id is read right after the save and linked on the ledger, so
            // the save must fill the id in.
            apc.saveMainCheckRegister(mainCheckRegister);

            //save ledger
            Ledger ledger = CreateGLLedgerEntry(debitEntry);//debit entry since this is paid entry            
            ledger.idMainCheckRegister = mainCheckRegister.id;
            // The ledger is saved before its details, which take ledger.id as their idLedger.
            apc.saveGLLedger(ledger);
            
            List<LedgerDetails> glLedgerDeatails = CreateGLLedgerDetailsEntriesPaidAccrual(debitEntry, creditEntry, ledger.id);
            apc.saveGLLedgerDetails(glLedgerDeatails);

            //update ap entries
            UpdateAPEntriesPaidAccrual(debitEntry.idAPPayments, ledger.id);
        }

        /// <summary>
        /// Posts one accrual invoice group. The debit lines need nonzero account ids, or they drop
        /// out of this filter and out of the ledger.
        /// </summary>
        private void PostToGLAPEntriesNoPaidAccrual(List<APPostInfo> postToGLEntries)
        {
            List<APPostInfo> debitEntries = postToGLEntries.FindAll(i => i.idDebit != 0);
            APPostInfo creditEntry = postToGLEntries.Find(i => i.idCredit != 0);

            Ledger ledger = CreateGLLedgerEntryNotPaidAccrual(debitEntries);
            apc.saveGLLedger(ledger);

            List<LedgerDetails> glLedgerDeatails = CreateGLLedgerDetailsEntriesNotPaidAccrual(debitEntries, creditEntry, ledger.id);
            apc.saveGLLedgerDetails(glLedgerDeatails);

            //update ap entries
            UpdateAPEntriesNotPaidAccrual(debitEntries[0].idAPLedger, ledger.id);
        }

        /// <summary>
        /// Invoice groups are built without setting payCheck, while payment groups set it on both
        /// lines. The two filters therefore split a group by its kind, and exactly one branch runs.
        /// </summary>
        private void PostToGLAccrual(List<APPostInfo> postInfoEntries)
        {
            List<APPostInfo> postToGLEntriesNotPaidInvoices = postInfoEntries.FindAll(i => i.payCheck == false);
            List<APPostInfo> postToGLEntriesPaidInvoices = postInfoEntries.FindAll(i => i.payCheck == true);

            if (postToGLEntriesNotPaidInvoices.Count > 0)
            {
                PostToGLAPEntriesNoPaidAccrual(postToGLEntriesNotPaidInvoices);
            }
            else if (postToGLEntriesPaidInvoices.Count > 0)
            {
                PostToGLAPEntriesPaidAccrual(postToGLEntriesPaidInvoices);
            }            
        }

        /// <summary>
        /// Flags the invoice as posted with the posting date and the id of the ledger that now
        /// holds it.
        /// </summary>
        private void UpdateAPEntriesNotPaidAccrual(long idAPLedger, long idLedger)
        {
            DateTime datePosted = (DateTime)dateGLPostingDate.Value;

            APLedger apLedgerEntry = apc.populateAPLedger(idAPLedger);
            apLedgerEntry.datePostedGL = datePosted;
            apLedgerEntry.postedToGL = true;                        
            apLedgerEntry.idLedger = idLedger;
            apc.UpdateAPLedger(apLedgerEntry);
        }

        /// <summary>
        /// Flags the payment as posted, using the same fields as for invoices.
        /// </summary>
        private void UpdateAPEntriesPaidAccrual(long idAPPayments, long idLedger)
        {
            APPayments apPayment = apc.populateAPPayments(idAPPayments);
            apPayment.datePostedGL = (DateTime)dateGLPostingDate.Value;
            apPayment.postedGL = true;            
            apPayment.idLedger = idLedger;
            apc.UpdateAPPayment(apPayment);
        }

        /// <summary>
        /// Posts every cached cash-basis group and does nothing if no preview was built. Each group
        /// is the check's debit lines plus its single credit line, so each check becomes one
        /// ledger.
        /// </summary>
        private void PostingToGLCashBasisHandler()
        {
            if (postingToGLEntriesCashBasis == null)
                return;

            //SORTED BY APPayments Id; HELPS TO CREATE ONLY ONE LEDGER FOR THE SAME CHECK PAYMENT PAYMENTS
            List<APPostInfo> postingToGLGroupedEntries = postingToGLEntriesCashBasis.GroupBy(x => x.idAPPayments).Select(c => c.First()).ToList<APPostInfo>();

            foreach (APPostInfo apPaymentsId in postingToGLGroupedEntries)
            {                
                List<APPostInfo> postingEntries = postingToGLEntriesCashBasis.FindAll(i => i.idAPPayments == apPaymentsId.idAPPayments);
                PostToGLCashBasis(postingEntries);
            }            
        }

        /// <summary>
        /// Saves in the required order: the check register, then the ledger linked to it, then the
        /// details under the ledger id, then the AP flags that point back at the ledger.
        /// </summary>
        private void PostToGLCashBasis(List<APPostInfo> postingEntries)
        {
            APPostInfo paidEntry = postingEntries.Find(i => i.payCheck == true); //this will tell you which one is the payment entry
            
            MainCheckRegister mainCheckRegister = CreateMainCheckRegisterEntry(paidEntry);
            apc.saveMainCheckRegister(mainCheckRegister);

            Ledger ledger = CreateGLLedgerEntry(paidEntry);            
            ledger.idMainCheckRegister = mainCheckRegister.id;
            apc.saveGLLedger(ledger);

            List<LedgerDetails> glLedgerDeatails = CreateGLLedgerDetailsEntries(postingEntries, ledger.id);
            apc.saveGLLedgerDetails(glLedgerDeatails);

            UpdateAPEntries(postingEntries, ledger.id);
        }

        /// <summary>
        /// Debit lines flag their invoice and credit lines flag their payment. Example: check 50
        /// paying invoice A (two lines) and B updates A twice, B once and payment 50 once, all with
        /// the same ledger id.
        /// </summary>
        private void UpdateAPEntries(List<APPostInfo> updateAPEntries, long idLedger)
        {
            DateTime datePosted = (DateTime)dateGLPostingDate.Value;

            List<APPostInfo> apLedgerEntries = updateAPEntries.FindAll(i => i.idDebit != 0);
            List<APPostInfo> apPaymentEntries = updateAPEntries.FindAll(i => i.idCredit != 0);
            
            foreach (APPostInfo apLedgerEntry in apLedgerEntries)
            {
                APLedger apLedger = apc.populateAPLedger(apLedgerEntry.idAPLedger);
                apLedger.datePostedGL = datePosted;
                apLedger.postedToGL = true;
                apLedger.idLedger = idLedger;
                apc.UpdateAPLedger(apLedger);
            }

            foreach (APPostInfo apPaymentEntry in apPaymentEntries)
            {
                APPayments apPayment = apc.populateAPPayments(apPaymentEntry.idAPPayments);
                apPayment.datePostedGL = datePosted;
                apPayment.postedGL = true;
                apPayment.idLedger = idLedger;
                apc.UpdateAPPayment(apPayment);
            }
        }

        /// <summary>
        /// Resets the dates, the grid and both cached lists. A second Post then does nothing until
        /// a new preview is built.
        /// </summary>
        private void ClearPostingEntriesForm()
        {
            dateFrom.Value = DBNull.Value;
            dateToDate.Value = DBNull.Value;
            DeleteRowsFromGrid();
            postingToGLEntriesCashBasis = null;
            postingToGLEntriesAccrual = null;
        }

        /// <summary>
        /// Posts each accrual group separately, taking group numbers in the order they first
        /// appear. Each group becomes its own ledger.
        /// </summary>
        private void PostingToGLAccrualHandler()
        {
            if (postingToGLEntriesAccrual == null)
                return;

            List<APPostInfo> applyGeneralUpdateEntries = postingToGLEntriesAccrual.GroupBy(x => x.groupNumber).Select(c => c.First()).ToList<APPostInfo>();

            foreach (APPostInfo groupEntries in applyGeneralUpdateEntries)
            {
                List<APPostInfo> groupedLedger = postingToGLEntriesAccrual.FindAll(i => i.groupNumber == groupEntries.groupNumber);
                PostToGLAccrual(groupedLedger);
            }            
        }

        /// <summary>
        /// Asks the user to confirm the posting date and returns true only on Yes. The posting-date
        /// Value must be a DateTime for the cast.
        /// </summary>
        private bool PostingDateValidation()
        {
            DateTime postingDate = (DateTime)dateGLPostingDate.Value;
            string message = "The Posting Date is:  " + postingDate.ToShortDateString() + "\n\nProceed?";
            DialogResult dialogResult = MessageBox.Show(message, "Posting Date", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
            if (dialogResult == DialogResult.Yes)
            {                
                return true;                
            }
            else
                return false;
        }

        /// <summary>
        /// On No, focus returns to the posting date so it can be changed. On Yes the cached preview
        /// for the current method is posted and the form cleared.
        /// </summary>
        private void btnPost_Click(object sender, EventArgs e)
        {
            if(!PostingDateValidation())
            {
                dateGLPostingDate.Focus();
                return;
            }                            

            // Exceptions from the saves are not caught here. If one throws, the groups already
            // posted stay saved and ClearPostingEntriesForm is skipped.
            if (apSetup.cashTransaction)
            {
                PostingToGLCashBasisHandler();
                ClearPostingEntriesForm();
            }                
            else
            {
                PostingToGLAccrualHandler();
                ClearPostingEntriesForm();
            }            
        }

        #endregion Methods

        #region Designer

        /// <summary>
        /// Standard designer disposal of the component container before the base form is disposed.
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
        /// Designer layout. The date values set here are replaced by InitData, the grid starts with
        /// one fixed header row that DeleteRowsFromGrid keeps, and the date-field and button events
        /// are wired to the handlers above.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblFromDate = new System.Windows.Forms.Label();
            this.lblGLPostingDate = new System.Windows.Forms.Label();
            this.lblToDate = new System.Windows.Forms.Label();
            this.lblCurrentPostingMethod = new System.Windows.Forms.Label();
            this.dateFrom = new C1.Win.C1Input.C1DateEdit();
            this.dateGLPostingDate = new C1.Win.C1Input.C1DateEdit();
            this.dateToDate = new C1.Win.C1Input.C1DateEdit();
            this.txtCurrentPostingMethod = new C1.Win.C1Input.C1TextBox();
            this.inputPanelAddNewGlEntries = new C1.Win.C1InputPanel.C1InputPanel();
            this.grdPost = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnPost = new C1.Win.C1Input.C1Button();
            this.lblEnterInvoiceDate = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.dateFrom)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateGLPostingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateToDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentPostingMethod)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdPost)).BeginInit();
            this.SuspendLayout();

            this.lblFromDate.AutoSize = true;
            this.lblFromDate.BackColor = System.Drawing.Color.Transparent;
            this.lblFromDate.Location = new System.Drawing.Point(14, 53);
            this.lblFromDate.Size = new System.Drawing.Size(68, 15);
            this.lblFromDate.TabIndex = 246;

            this.lblGLPostingDate.AutoSize = true;
            this.lblGLPostingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblGLPostingDate.Location = new System.Drawing.Point(14, 107);
            this.lblGLPostingDate.Size = new System.Drawing.Size(99, 15);
            this.lblGLPostingDate.TabIndex = 269;

            this.lblToDate.AutoSize = true;
            this.lblToDate.BackColor = System.Drawing.Color.Transparent;
            this.lblToDate.Location = new System.Drawing.Point(14, 80);
            this.lblToDate.Size = new System.Drawing.Size(53, 15);
            this.lblToDate.TabIndex = 266;

            this.lblCurrentPostingMethod.AutoSize = true;
            this.lblCurrentPostingMethod.BackColor = System.Drawing.Color.Transparent;
            this.lblCurrentPostingMethod.Location = new System.Drawing.Point(14, 145);
            this.lblCurrentPostingMethod.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblCurrentPostingMethod.Size = new System.Drawing.Size(139, 15);
            this.lblCurrentPostingMethod.TabIndex = 270;

            this.dateFrom.AutoSize = false;
            this.dateFrom.BackColor = System.Drawing.Color.White;
            this.dateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateFrom.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateFrom.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateFrom.DisplayFormat.EmptyAsNull = true;
            this.dateFrom.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateFrom.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateFrom.EditFormat.EmptyAsNull = true;
            this.dateFrom.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateFrom.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateFrom.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateFrom.Location = new System.Drawing.Point(152, 50);
            this.dateFrom.Size = new System.Drawing.Size(102, 20);
            this.dateFrom.TabIndex = 0;
            this.dateFrom.Tag = null;
            this.dateFrom.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateFrom.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateFrom.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateFrom.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateFrom_DropDownClosed);
            this.dateFrom.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateFrom_KeyPress);

            this.dateGLPostingDate.AutoSize = false;
            this.dateGLPostingDate.BackColor = System.Drawing.Color.White;
            this.dateGLPostingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateGLPostingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateGLPostingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateGLPostingDate.DisplayFormat.EmptyAsNull = true;
            this.dateGLPostingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateGLPostingDate.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateGLPostingDate.EditFormat.EmptyAsNull = true;
            this.dateGLPostingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateGLPostingDate.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateGLPostingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateGLPostingDate.Location = new System.Drawing.Point(152, 104);
            this.dateGLPostingDate.Size = new System.Drawing.Size(102, 20);
            this.dateGLPostingDate.TabIndex = 274;
            this.dateGLPostingDate.Tag = null;
            this.dateGLPostingDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateGLPostingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateGLPostingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;

            this.dateToDate.AutoSize = false;
            this.dateToDate.BackColor = System.Drawing.Color.White;
            this.dateToDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateToDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateToDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToDate.DisplayFormat.EmptyAsNull = true;
            this.dateToDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateToDate.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateToDate.EditFormat.EmptyAsNull = true;
            this.dateToDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateToDate.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateToDate.Location = new System.Drawing.Point(152, 77);
            this.dateToDate.Size = new System.Drawing.Size(102, 20);
            this.dateToDate.TabIndex = 1;
            this.dateToDate.Tag = null;
            this.dateToDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateToDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateToDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateToDate_DropDownClosed);
            this.dateToDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateToDate_KeyPress);

            this.txtCurrentPostingMethod.AutoSize = false;
            this.txtCurrentPostingMethod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCurrentPostingMethod.Location = new System.Drawing.Point(152, 142);
            this.txtCurrentPostingMethod.ReadOnly = true;
            this.txtCurrentPostingMethod.Size = new System.Drawing.Size(124, 20);
            this.txtCurrentPostingMethod.TabIndex = 280;
            this.txtCurrentPostingMethod.Tag = null;
            this.txtCurrentPostingMethod.TextDetached = true;
            this.txtCurrentPostingMethod.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;

            this.inputPanelAddNewGlEntries.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Location = new System.Drawing.Point(16, 190);
            this.inputPanelAddNewGlEntries.Size = new System.Drawing.Size(1010, 386);
            this.inputPanelAddNewGlEntries.TabIndex = 282;
            this.inputPanelAddNewGlEntries.TabStop = false;

            this.grdPost.AllowDelete = true;
            this.grdPost.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdPost.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdPost.AutoGenerateColumns = false;
            this.grdPost.ExtendLastCol = true;
            this.grdPost.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdPost.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdPost.Location = new System.Drawing.Point(37, 212);
            this.grdPost.Rows.Count = 1;
            this.grdPost.Rows.DefaultSize = 20;
            this.grdPost.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdPost.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdPost.ShowCursor = true;
            this.grdPost.Size = new System.Drawing.Size(884, 341);
            this.grdPost.TabIndex = 283;

            this.btnClose.Location = new System.Drawing.Point(926, 519);
            this.btnClose.Size = new System.Drawing.Size(90, 35);
            this.btnClose.TabIndex = 285;
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);

            this.btnPost.Location = new System.Drawing.Point(926, 214);
            this.btnPost.Margin = new System.Windows.Forms.Padding(2);
            this.btnPost.Size = new System.Drawing.Size(90, 35);
            this.btnPost.TabIndex = 284;
            this.btnPost.UseVisualStyleBackColor = true;
            this.btnPost.Click += new System.EventHandler(this.btnPost_Click);

            this.lblEnterInvoiceDate.AutoSize = true;
            this.lblEnterInvoiceDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterInvoiceDate.Location = new System.Drawing.Point(14, 23);
            this.lblEnterInvoiceDate.Size = new System.Drawing.Size(138, 15);
            this.lblEnterInvoiceDate.TabIndex = 286;

            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(1039, 631);
            this.Controls.Add(this.lblEnterInvoiceDate);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnPost);
            this.Controls.Add(this.grdPost);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.Controls.Add(this.txtCurrentPostingMethod);
            this.Controls.Add(this.dateToDate);
            this.Controls.Add(this.dateGLPostingDate);
            this.Controls.Add(this.dateFrom);
            this.Controls.Add(this.lblCurrentPostingMethod);
            this.Controls.Add(this.lblGLPostingDate);
            this.Controls.Add(this.lblToDate);
            this.Controls.Add(this.lblFromDate);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            ((System.ComponentModel.ISupportInitialize)(this.dateFrom)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateGLPostingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateToDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentPostingMethod)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdPost)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion Designer
    }
}
