/*
 * Turns accounts payable invoices and payments in a date range into general ledger postings, shows
 * them for review, and then saves them. Show Entries checks the dates and, depending on whether
 * the AP setup is cash or accrual basis, reads payments, payment details, invoices and their
 * account splits through the AP controller. It turns them into APPostInfo lines, stores them in a
 * form field, and shows them in the grid with debit and credit totals. Post reads that stored list
 * back and groups it: by payment for cash basis, by group number for accrual. For each group it
 * saves a check register row where a check is involved, then a ledger header and its detail lines,
 * and then marks the source invoices or payments as posted. The radio buttons set two flags that
 * pick the date each line posts on, and changing them clears the grid, so Post only sees lines
 * built under the current option.
 */
using C1.C1Preview;using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using System.Threading.Tasks;
using C1.Win.C1Input;
namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAPPostToGLNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Global

        /// <summary>
        /// Checking accounts loaded once at start-up. GetCOAForCreditEntry searches this list to
        /// turn a payment's checking account id into the chart-of-accounts row that receives the
        /// credit.
        /// </summary>
        private List<MainCheckingAccounts> mainCheckingAccounts = null;

        /// <summary>
        /// Every read and write to the AP and GL data in this form goes through this controller
        /// instance.
        /// </summary>
        private APController apc = new APController();

        /// <summary>
        /// Chart of accounts loaded once in InitData. GetCOAInfo searches it by id to get the
        /// account number shown in the debit and credit columns.
        /// </summary>
        private List<ChartOfAccounts> coas = null;

        /// <summary>
        /// Departments loaded once. UnpostedAPLedgerEntriesOnly searches them by id to put the
        /// department code on accrual debit lines.
        /// </summary>
        private List<MainDepartments> depts = null;

        /// <summary>
        /// Vendors loaded once. GetVendorInfo and GetVendorIDandName search them by id to get names
        /// for descriptions.
        /// </summary>
        private List<MainVendor> vendors = null;

        /// <summary>
        /// Journals loaded once. SetupIdJournal searches this list for the one named "APP".
        /// </summary>
        private List<Journal> journals = null;

        /// <summary>
        /// AP setup record. cashTransaction picks cash or accrual basis throughout the form, and
        /// idCoa is the account used on the AP side of accrual entries.
        /// </summary>
        private APSetup apSetup = null;

        /// <summary>
        /// Payments read in one call by id range in PostingEntriesCashBasisByIdRange, so later
        /// lookups search memory instead of calling the controller for each detail.
        /// </summary>
        private List<APPayments> globalAPPayments = null;

        /// <summary>
        /// Invoices read in one call by id range, searched by id when deciding whether a payment
        /// detail belongs to a paid invoice.
        /// </summary>
        private List<APLedger> globalAPLedgers = null;

        /// <summary>
        /// Invoice account splits read by invoice id range in the id-range loaders.
        /// </summary>
        private List<APLedgerDetails> globalAPLedgerDetails = null;

        private List<APPaymentDetails> globalApPaymentDetails = null;

        private List<APLedger> globalUnpostedAPLedgerEntries = null;

        /// <summary>
        /// Lines built by the last cash basis Show Entries. Post and Print both read this list, not
        /// the grid, so they always act on what was last generated.
        /// </summary>
        private List<APPostInfo> postingToGLEntriesCashBasis = null;

        /// <summary>
        /// Lines built by the last accrual Show Entries, also read back by Post and Print.
        /// </summary>
        private List<APPostInfo> postingToGLEntriesAccrual = null;

        /// <summary>
        /// GL setup read at start-up; its businessYearEnd value is compared when checking year-end
        /// ranges.
        /// </summary>
        private GLSetup glSetup = null;

        /// <summary>
        /// Year-end close record read at start-up, whose date is used for year-end range checks.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose = null;

        /// <summary>
        /// determinar que opcion de posting se escogio
        /// </summary>
        private bool postByCheckDate = false;

        /// <summary>
        /// determinar que opcion de posting se escogio
        /// </summary>
        private bool postByInvoiceDate = false;

        /// <summary>
        /// se usa el credito
        /// cuando se pago una factura
        /// sea cash o accrual
        /// </summary>
        private long idCoaCredit = 0;
        /// <summary>
        /// id de journal de APP
        /// </summary>
        private long idJournal = 0;
        /// <summary>
        /// se usara para agrupar 
        /// en una capa
        /// los datos a grabar
        /// </summary>
        private int groupNumber = 1;


        /// <summary>
        /// One tooltip instance, reused each time the mouse hovers over the Print button.
        /// </summary>
        private ToolTip ToolTip1 = new ToolTip();
        #endregion

        /// <summary>
        /// InitializeComponent must run first because InitData sets values on the controls it
        /// creates.
        /// </summary>
        public frmAPPostToGLNew()
        {
            InitializeComponent();
            InitData();
        }

        /// <summary>
        /// Fades a control's text or back colour back and forth between two colours, on a cycle of
        /// CycleTime_ms milliseconds.
        /// </summary>
        [DebuggerStepThrough]
        async private void SoftBlink(Control ctrl, Color c1, Color c2, short CycleTime_ms, bool BkClr)
        {
            // Elapsed time, not a counter, drives the colour, so the fade keeps its speed even
            // when the delays between updates vary.
            Stopwatch sw = new Stopwatch();
            sw.Start();
            // Half the cycle length. For a 2000 ms cycle this is 1000, the point where the colour
            // reaches c1.
            short steps = (short)Math.Round(CycleTime_ms * 0.5);

            do
            {
                // Awaiting gives the message loop time between updates. In WinForms the code after
                // the await runs back on the UI thread, so the control can be changed directly.
                await Task.Delay(1);
                // Position within the current cycle, always from 0 up to CycleTime_ms minus 1.
                long Tms = sw.ElapsedMilliseconds % CycleTime_ms;
                // This gives a triangle wave from 1 down to 0 and back. With a 2000 ms cycle, Tms
                // 0 gives 1, Tms 1000 gives 0, and Tms 1500 gives 0.5.
                double CicPrc = ((double)Math.Abs(Tms - steps) / steps);
                // Each channel is interpolated from c1 towards c2 by CicPrc. So at CicPrc 1 the
                // colour is c2, and at 0 it is c1. Going from 30 to 255 red at 0.5 gives 30 + 113
                // = 143.
                short R = (short)(Math.Round((c2.R - c1.R) * CicPrc) + c1.R);
                short G = (short)(Math.Round((c2.G - c1.G) * CicPrc) + c1.G);
                short B = (short)(Math.Round((c2.B - c1.B) * CicPrc) + c1.B);

                Color cc = Color.FromArgb(R, G, B);
                // BkClr chooses whether the fade applies to the background or to the text.
                if (BkClr)
                    ctrl.BackColor = cc;
                else
                    ctrl.ForeColor = cc;
            } while (true);
        }

        #region Local Procedures/Functions
        /// <summary>
        /// Loads every lookup list and setup record the form uses, sets the starting posting
        /// option, and labels the form for the current basis.
        /// </summary>
        private void InitData()
        {
            //make sure that the dates are null
            dateFrom.Value = DBNull.Value;
            // DBNull leaves the date boxes empty, so IsDateInvalid reports them as missing until
            // the user picks a date.
            dateToDate.Value = DBNull.Value;
            dateGLPostingDate.Value = DBNull.Value;

            // These lookups are read once here. Records added elsewhere while the form is open are
            // not seen until the form is opened again.
            coas = apc.populateChartOfAccounts();
            depts = apc.populateMainDepartments();
            vendors = apc.populateMainVendors();
            mainCheckingAccounts = apc.populateMainCheckingAccounts();
            journals = apc.populateJournal();
            // This is later replaced by rbPostByInvoiceDate on the line further down, because
            // radio buttons in the same container uncheck each other.
            rbPostUsingThisDate.Checked = true;
            // apSetup must be loaded before SetCurrentPostingMethod and the cashTransaction checks
            // below, which read it.
            apSetup = apc.populateAPSetup();
            glSetup = apc.PopulateGLSetup();
            // The journal list must already be loaded, because SetupIdJournal searches it.
            glYearEndClose = apc.PopulateGLYearEndClose();
            //list the journal id to post to gl
            SetupIdJournal();
            SetCurrentPostingMethod();
            dateFrom.Focus();


            // On cash basis the range selects payments by check; on accrual it selects invoices.
            // The labels say which date the range filters.
            if (apSetup.cashTransaction)
            { 
                lblEnterInvoiceDate.Text = "Enter Check Date";
                lblCashBasisInfo.Text = "All check posted has PAID invoices";
            }
            else
            { 
                lblEnterInvoiceDate.Text = "Enter Invoice Date";
                lblCashBasisInfo.Text = "No check include. All Invoice Date";
            }

            // Setting Checked in code does not raise the Click event, so the posting flag and the
            // hidden GL date box are set by hand to match.
            rbPostByInvoiceDate.Checked = true;
            postByInvoiceDate = true;
            dateGLPostingDate.Visible = false;

            ClearTotalAmounts();

            // Started without await. It keeps changing the label's text colour for as long as the
            // form's message loop runs.
            SoftBlink(lblEnterInvoiceDate, Color.FromArgb(30, 30, 30), Color.Red, 2000, false);
        }

        /// <summary>
        /// Finds the journal named "APP". If it is found, its id is stamped on every ledger header;
        /// otherwise idJournal stays 0 and CreateGLLedgerEntry leaves the journal unset.
        /// </summary>
        private void SetupIdJournal()
        {
            Journal j = journals.Find(i => i.journalName == "APP");

            if (j != null)
            {
                idJournal = j.id;
            }
        }

        /// <summary>
        /// Shows the basis read from apSetup; the text box is read-only and disabled, so it only
        /// informs the user.
        /// </summary>
        private void SetCurrentPostingMethod()
        {
            if (apSetup.cashTransaction)
                txtCurrentPostingMethod.Text = "Cash Basis";
            else
                txtCurrentPostingMethod.Text = "Accrual Basis";
        }

        /// <summary>
        /// Maps a checking account id to the chart-of-accounts row used as the credit side of a
        /// payment. If the checking account is not found, the result is a new, empty
        /// ChartOfAccounts.
        /// </summary>
        private ChartOfAccounts GetCOAForCreditEntry(long idMaincheckingAccount)
        {
            ChartOfAccounts coa = new ChartOfAccounts();

            MainCheckingAccounts theCheckingAccount = mainCheckingAccounts.Find(i => i.id == idMaincheckingAccount);

            if (theCheckingAccount != null)
            {
                // Returns whatever GetCOAInfo finds, which is null when the account id is not in
                // the loaded list.
                coa = GetCOAInfo(theCheckingAccount.idChartOfAccounts);
            }
            return coa;
        }

        /// <summary>
        /// Linear search of the list loaded at start-up; it returns null when no account has that
        /// id.
        /// </summary>
        private ChartOfAccounts GetCOAInfo(long idCoa)
        {
            return coas.Find(i => i.id == idCoa);
        }

        private MainVendor GetVendorInfo(long idVendor)
        {
            return vendors.Find(i => i.id == idVendor);
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Row 0 is the grid's header row. Removing from row 1 clears only the data and keeps the
        /// column layout from the designer.
        /// </summary>
        private void DeleteRowsFromGrid()
        {
            if (grdPost.Rows.Count > 1)
                grdPost.Rows.RemoveRange(1, grdPost.Rows.Count - 1);
        }

        /// <summary>
        /// Rebuilds the grid from the given list, one row per entry, in list order. Callers sort
        /// the list before calling.
        /// </summary>
        private void FillGrdPost(List<APPostInfo> postingToGLEntries)
        {
            // Data rows start at 1 because row 0 is the header.
            int i = 1;

            DeleteRowsFromGrid();

            // Turning off redraw while cells are filled avoids repainting after every assignment;
            // it is turned back on after the loop.
            grdPost.Redraw = false;
            foreach (var p in postingToGLEntries)
            {
                // After DeleteRowsFromGrid there is one row. On the n-th pass the row count is n,
                // so this adds one row per entry. With 3 entries it checks 3>=1, 3>=2 and 3>=3 and
                // ends with 4 rows.
                if (postingToGLEntries.Count >= grdPost.Rows.Count)
                    grdPost.Rows.Add();

                grdPost[i, "debit"] = p.debit;
                grdPost[i, "credit"] = p.credit;
                grdPost[i, "description"] = p.description;
                grdPost[i, "invoiceNo"] = p.invoiceNo;
                grdPost[i, "invoiceDate"] = p.invoiceDate;

                // The check date cell is left empty for lines that have no check, such as accrual
                // invoice lines.
                if (p.checkDate.HasValue)
                    grdPost[i, "checkDate"] = p.checkDate;

                grdPost[i, "checkNo"] = p.checkNo;
                // Stored as text with two decimals and thousands separators, unlike the other
                // cells, which keep their raw values.
                grdPost[i, "amountPaid"] = p.amountPaid.ToString("n2");
                grdPost[i, "department"] = p.department;
                grdPost[i, "dateToPost"] = p.dateToPost;
                // The id columns are filled as well as the visible ones. Posting itself reads the
                // stored list, not these cells.
                grdPost[i, "idDebit"] = p.idDebit;
                grdPost[i, "idCredit"] = p.idCredit;
                grdPost[i, "idAPLedger"] = p.idAPLedger;
                grdPost[i, "idAPPayments"] = p.idAPPayments;
                grdPost[i, "idVendor"] = p.idVendor;
                grdPost[i, "idDept"] = p.idDept;
                grdPost[i, "idMainCheckingAccount"] = p.idMainCheckingAccount;


                i++;


            }
            grdPost.Redraw = true;
            grdPost.Select(grdPost.Row, grdPost.Col);


        }

        /// <summary>
        /// Adds each payment that is not yet posted once, together with its first payment detail,
        /// to the two output lists passed in.
        /// </summary>
        private void SelectUnpostedEntriesAccrual(List<APPaymentDetails> apPaymentDetails, List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {
            // Keeps only the first detail per payment id. A check paying three invoices yields one
            // detail, so each payment produces one pair of accrual lines.
            List<APPaymentDetails> listApPaymentDetails =
                apPaymentDetails.GroupBy(x => x.idAPPayments).Select(x => x.First()).ToList();

            foreach (APPaymentDetails p in listApPaymentDetails)
            {
                // One controller call per payment. A payment that cannot be found is skipped.
                APPayments apPayment = apc.populateAPPayments(p.idAPPayments);

                if (apPayment != null)
                {
                    if (!apPayment.postedGL)
                    {
                        unpostedAPPayments.Add(apPayment);
                        unpostedAPPaymentDetails.Add(p);

                    }

                }
            }
        }

        /// <summary>
        /// Like SelectUnpostedEntriesAccrual, but keeps every detail of each unposted payment
        /// instead of one per payment.
        /// </summary>
        private void SelectUnpostedEntriesCashBasis(List<APPaymentDetails> apPaymentDetailsUnpostedPaidInvoices, List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {

            foreach (APPaymentDetails p in apPaymentDetailsUnpostedPaidInvoices)
            {
                APPayments apPayment = apc.populateAPPayments(p.idAPPayments);

                if (apPayment != null)
                {
                    if (!apPayment.postedGL)
                    {
                        unpostedAPPayments.Add(apPayment);
                        unpostedAPPaymentDetails.Add(p);

                    }

                }
            }
        }

        /// <summary>
        /// Writes each string as one line of fileName, but only when the configured data folder
        /// exists. StreamWriter with a path replaces any existing file.
        /// </summary>
        public void Entry(List<string> errors, string fileName)
        {
            if (Directory.Exists(APGlobalVariables.dataPath))
            {
                StreamWriter storeFile = new StreamWriter(fileName);

                foreach (string line in errors)
                {
                    storeFile.WriteLine(line);
                }
                storeFile.Close();
            }
        }

        /// <summary>
        /// Returns "vendorID - vendorName", or an empty string when the vendor id is not in the
        /// loaded list.
        /// </summary>
        private string GetVendorIDandName(long idVendor)
        {
            MainVendor vend = vendors.Find(i => i.id == idVendor);

            if (vend != null)
                return vend.vendorID + " - " + vend.vendorName;
            else
                return string.Empty;
        }

        /// <summary>
        /// Revisa si existen apLedger que no se ha grabado
        /// en APLedgerDetails se puso el id donde comienza y termina
        /// la data
        /// para interete de memoria al no traer toda la informacion
        /// </summary>
        private void MissingAPLedgerDetails(DateTime startdate, DateTime endDate)
        {
            // The path is joined by plain concatenation, so any folder separator has to be part of
            // dataPath.
            string fileName = APGlobalVariables.dataPath + APGlobalVariables.companyId + @"missingAPLedgerDetails.txt";
            List<string> errors = new List<string>();

            List<APLedger> finalHaveDetails = new List<APLedger>();
            List<APLedger> finalMissingDetails = new List<APLedger>();

            //leer todos los apLedegr entre las fechas
            List<APLedger> all = apc.populateAPLedger(startdate, endDate);
            // Sorting by id makes the first and last elements the lowest and highest invoice ids
            // in the range.
            all = all.OrderBy(i => i.id).ToList();

            //obtener el id inicial y final de los apLedger
            //entre estas fechas
            long startIdAPLedger = all[0].id;
            // The two ids bound a single ranged read of account splits below, instead of one read
            // per invoice.
            long endingIdAPLedger = all[all.Count() - 1].id;

            //leer todos los apledger details entre los id de apLedger
            List<APLedgerDetails> allDetails = apc.PopulateAPLedgerDetails(startIdAPLedger, endingIdAPLedger);
            // The range can include splits of invoices outside the date range; the per-invoice
            // Find below only matches ids from this list.
            allDetails = allDetails.OrderBy(i => i.idAPLedger).ToList();


            //ordenar por fecha de invoice date
            all = all.OrderBy(i => i.invoiceDate).ToList();

            // Walks the invoices in invoice-date order, so the report lines come out by date.
            foreach (APLedger apLedger in all)
            {
                //validar que los apLedger contienen APLedgerDetails
                APLedgerDetails missingRec = allDetails.Find(i => i.idAPLedger == apLedger.id);

                if (missingRec == null)
                {
                    //grabar en errors

                    string paid = string.Empty;
                    string checkNum = string.Empty;

                    // The check number is looked up only for the report line, through the
                    // invoice's payment detail and then the payment.
                    APPaymentDetails apdet = apc.populateSingleAPPaymentsDetailsByIdAPLedger(apLedger.id);

                    if (apdet != null)
                    {
                        APPayments paydet = apc.populateAPPayments(apdet.idAPPayments);

                        if (paydet != null)
                            checkNum = paydet.checkNumber;

                    }

                    if (apLedger.paid)
                        paid = "PAID";
                    else
                        paid = "NOT PAID";

                    string s = "Invoice Date:" + apLedger.invoiceDate.Value.ToShortDateString() + " Invoice Number:" + apLedger.invoiceNum + " Amount" + apLedger.originalAmount.ToString()
                        + " " + paid + "  " + checkNum + " " + GetVendorIDandName(apLedger.idVendor);
                    errors.Add(s);
                    finalHaveDetails.Add(apLedger);
                }
                else
                    finalMissingDetails.Add(apLedger);

            }

            // Counted before this line is added, so with 2 report lines the total reads "Total = 2
            // entries missing".
            errors.Add("Total = " + errors.Count().ToString() + " entries missing");

            Entry(errors, fileName);
        }

        /// <summary>
        /// Cash basis Show Entries. It posts only payments not yet posted whose invoices are marked
        /// paid, builds their lines, sets the totals and fills the grid.
        /// </summary>
        private void PostingEntriesCashBasis()
        {
            // Parsing the displayed text relies on VerifyPostingToGLEntryInvalid having already
            // rejected empty boxes.
            DateTime startDate = Convert.ToDateTime(dateFrom.Text);
            DateTime endDate = Convert.ToDateTime(dateToDate.Text);

            List<APPayments> unpostedAPPayments = new List<APPayments>();

            List<APPaymentDetails> unpostedAPPaymentDetails = new List<APPaymentDetails>();

            List<APPaymentDetails> apPaymentDetailsUnposted = new List<APPaymentDetails>();

            // Payment details for the date range. Their payments are checked next, one controller
            // call per detail.
            apPaymentDetailsUnposted = apc.PopulateAPPaymentDetails(startDate, endDate);

            foreach (var i in apPaymentDetailsUnposted)
            {
                APPayments apPayment = apc.populateAPPayments(i.idAPPayments);

                if (apPayment != null)
                {
                    // A detail is kept only when its payment is not yet posted to GL.
                    if (!apPayment.postedGL)
                        unpostedAPPaymentDetails.Add(i);
                }

            }

            if (unpostedAPPaymentDetails.Count > 0)
            {

                foreach (var i in unpostedAPPaymentDetails)
                {
                    APLedger apLedger = apc.populateAPLedger(i.idAPLedger);

                    if (apLedger != null)
                    {
                        // The invoice's paid flag is copied onto the detail so the FindAll below
                        // can keep only details of fully paid invoices.
                        if (apLedger.paid)
                        {
                            i.paid = true;

                            APPayments apPayment = apc.populateAPPayments(i.idAPPayments);

                            if (apPayment != null)
                            {
                                if (!apPayment.postedGL)
                                {
                                    unpostedAPPayments.Add(apPayment);
                                }
                            }

                        }
                        else
                            i.paid = false;

                    }

                }

            }

            // Details whose invoice is not paid are dropped. On cash basis nothing is posted until
            // the invoice is paid.
            unpostedAPPaymentDetails = unpostedAPPaymentDetails.FindAll(i => i.paid == true);

            postingToGLEntriesCashBasis = CreatePostingGLEntriesCashBasisForDisplay(unpostedAPPayments, unpostedAPPaymentDetails);

            // Totals are summed from the built lines before sorting. Debit lines carry debitAmount
            // and credit lines creditAmount.
            txtTotalDebit.Text = (postingToGLEntriesCashBasis.Sum(i => i.debitAmount)).ToString("n2");

            txtTotalCredit.Text = (postingToGLEntriesCashBasis.Sum(i => i.creditAmount)).ToString("n2");

            if (postingToGLEntriesCashBasis.Count == 0)
                MessageBox.Show("There is no entries in the range that you select", "Empty Content", MessageBoxButtons.OK, MessageBoxIcon.Information);

            // The grid shows lines in invoice-date order, which can split a check's debit and
            // credit lines apart on screen. Posting regroups them by payment id.
            postingToGLEntriesCashBasis = postingToGLEntriesCashBasis.OrderBy(i => i.invoiceDate).ToList();

            FillGrdPost(postingToGLEntriesCashBasis);
        }

        /// <summary>
        /// Produces the same result as PostingEntriesCashBasis but reads payments, invoices and
        /// splits in three ranged calls, then searches them in memory instead of calling the
        /// controller for each detail.
        /// </summary>
        private void PostingEntriesCashBasisByIdRange()
        {



            DateTime startDate = Convert.ToDateTime(dateFrom.Text);
            DateTime endDate = Convert.ToDateTime(dateToDate.Text);

            List<APPayments> unpostedAPPayments = new List<APPayments>();

            List<APPaymentDetails> unpostedAPPaymentDetails = new List<APPaymentDetails>();

            List<APPaymentDetails> apPaymentDetailsUnposted = new List<APPaymentDetails>();

            apPaymentDetailsUnposted = apc.PopulateAPPaymentDetails(startDate, endDate);

            //leer apPaymentDetails
            long startApPaymentId = 0;

            long endApPaymentId = 0;

            globalAPPayments = new List<APPayments>();

            // After sorting by payment id, the first and last details give the lowest and highest
            // payment ids to read.
            apPaymentDetailsUnposted = apPaymentDetailsUnposted.OrderBy(i => i.idAPPayments).ToList();

            if (apPaymentDetailsUnposted.Count > 0)
            {
                startApPaymentId = apPaymentDetailsUnposted[0].idAPPayments;

                endApPaymentId = apPaymentDetailsUnposted[apPaymentDetailsUnposted.Count - 1].idAPPayments;

                // The ranged read can return payments between those ids that no detail refers to;
                // the later Find by id ignores them.
                globalAPPayments = apc.PopulateAPPayments(startApPaymentId, endApPaymentId);
            }

            //leer apLedger
            long startAPLedgerId = 0;

            long endApLedgerId = 0;

            globalAPLedgers = new List<APLedger>();

            // The same list is re-sorted by invoice id so the next range covers every invoice the
            // details point to.
            apPaymentDetailsUnposted = apPaymentDetailsUnposted.OrderBy(i => i.idAPLedger).ToList();

            if (apPaymentDetailsUnposted.Count > 0)
            {
                startAPLedgerId = apPaymentDetailsUnposted[0].idAPLedger;

                endApLedgerId = apPaymentDetailsUnposted[apPaymentDetailsUnposted.Count - 1].idAPLedger;

                globalAPLedgers = apc.PopulateAPLedgerEntries(startAPLedgerId, endApLedgerId);
            }

            //leer apledgerdetails
            globalAPLedgerDetails = new List<APLedgerDetails>();

            // Uses the invoice id range computed just above.
            if (apPaymentDetailsUnposted.Count > 0)
            {
                globalAPLedgerDetails = apc.PopulateAPLedgerDetails(startAPLedgerId, endApLedgerId);
            }

            foreach (var i in apPaymentDetailsUnposted)
            {
                // In-memory lookup in place of a controller call; a payment outside the loaded
                // list is treated like a missing one and skipped.
                APPayments apPayment = globalAPPayments.Find(d => d.id == i.idAPPayments);

                if (apPayment != null)
                {
                    if (!apPayment.postedGL)
                        unpostedAPPaymentDetails.Add(i);
                }

            }



            if (unpostedAPPaymentDetails.Count > 0)
            {

                foreach (var i in unpostedAPPaymentDetails)
                {
                    APLedger apLedger = globalAPLedgers.Find(d => d.id == i.idAPLedger);

                    if (apLedger != null)
                    {
                        if (apLedger.paid)
                        {
                            i.paid = true;

                            APPayments apPayment = globalAPPayments.Find(d => d.id == i.idAPPayments);

                            if (apPayment != null)
                            {
                                if (!apPayment.postedGL)
                                {
                                    unpostedAPPayments.Add(apPayment);
                                }
                            }

                        }
                        else
                            i.paid = false;

                    }

                }


            }

            // Keeps only details of paid invoices, as in the non-ranged version.
            unpostedAPPaymentDetails = unpostedAPPaymentDetails.FindAll(i => i.paid == true);

            postingToGLEntriesCashBasis = CreatePostingGLEntriesCashBasisForDisplay(unpostedAPPayments, unpostedAPPaymentDetails);

            txtTotalDebit.Text = (postingToGLEntriesCashBasis.Sum(i => i.debitAmount)).ToString("n2");

            txtTotalCredit.Text = (postingToGLEntriesCashBasis.Sum(i => i.creditAmount)).ToString("n2");

            if (postingToGLEntriesCashBasis.Count == 0)
                MessageBox.Show("There is no entries in the range that you select", "Empty Content", MessageBoxButtons.OK, MessageBoxIcon.Information);

            postingToGLEntriesCashBasis = postingToGLEntriesCashBasis.OrderBy(i => i.invoiceDate).ToList();

            FillGrdPost(postingToGLEntriesCashBasis);



        }



        /// <summary>
        /// Drops the time of day from the control's value. A value at 3:21 PM becomes midnight of
        /// the same day. The value must hold a DateTime; an empty box holds DBNull, and the cast
        /// fails on it.
        /// </summary>
        private DateTime ConvertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Builds the cash basis lines. For each unposted payment (one check), it adds debit lines
        /// for the expense accounts of each invoice paid and one credit line for the check against
        /// the checking account's GL account.
        /// </summary>
        private List<APPostInfo> CreatePostingGLEntriesCashBasisForDisplay(List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {
            List<APPostInfo> unpostedLedger = new List<APPostInfo>();

            APPostInfo postInfo = null;

            APPostInfo postInfoCredit = null;

            MainVendor vendor = new MainVendor();

            DateTime? checkDate = null;

            decimal totalIfMoreThanOneCOA = 0;

            // One representative detail per payment id. It drives the outer loop, and its idLedger
            // and amtPaid are reused below.
            List<APPaymentDetails> apPaymentListId =
                unpostedAPPaymentDetails.GroupBy(x => x.idAPPayments).Select(x => x.First()).ToList();

            foreach (var apPaymentId in apPaymentListId)
            {
                APPayments tP = apc.populateAPPayments(apPaymentId.idAPPayments);

                // The check date of this payment is copied onto every debit line built for it.
                if (tP != null)
                    checkDate = tP.checkDate.Value;

                List<APPaymentDetails> foundApPaymentDetails =
                     unpostedAPPaymentDetails.FindAll(i => i.idAPPayments == apPaymentId.idAPPayments);

                // More than one detail means the check paid several invoices; each invoice then
                // gets its own debit lines.
                if (foundApPaymentDetails.Count > 1)
                {
                    foreach (APPaymentDetails apPaymentDetails in foundApPaymentDetails)
                    {
                        APLedger apLedger = apc.populateAPLedger(apPaymentDetails.idAPLedger);

                        if (apLedger != null)
                        {
                            List<APLedgerDetails> apLedgerCountDetails = apc.populateApLedgerDetails(apLedger.id);

                            // The invoice was split over several GL accounts. Each split's share
                            // of the amount paid on this check becomes a debit line.
                            if (apLedgerCountDetails.Count > 1)
                            {
                                // The sum of the invoice's splits is the denominator that spreads
                                // the amount paid across them.
                                totalIfMoreThanOneCOA = apLedgerCountDetails.Sum(i => i.amount);

                                foreach (APLedgerDetails apLedgerDetails in apLedgerCountDetails)
                                {

                                    postInfo = new APPostInfo();

                                    ChartOfAccounts coaDebit = GetCOAInfo(apLedgerDetails.idChartOfAccounts);

                                    postInfo.debit = coaDebit.accountNumber.ToString();

                                    vendor = GetVendorInfo(apLedger.idVendor);

                                    if (vendor != null)
                                        postInfo.description = vendor.vendorName;

                                    postInfo.invoiceNo = apLedger.invoiceNum;

                                    postInfo.invoiceDate = apLedger.invoiceDate;

                                    postInfo.checkDate = checkDate;



                                    // Each split gets its share of this invoice's payment. With
                                    // splits of 600 and 400 (sum 1000) and 500 paid, the lines are
                                    // 300 and 200. Each share is rounded on its own, so three
                                    // equal splits of a 100.00 payment give 33.33 each.
                                    postInfo.amountPaid = Math.Round(apPaymentDetails.amtPaid * apLedgerDetails.amount / totalIfMoreThanOneCOA, 2);

                                    postInfo.debitAmount = postInfo.amountPaid;

                                    postInfo.idAPPayments = apPaymentDetails.idAPPayments;


                                    // On cash basis both the check-date and invoice-date options
                                    // post debit lines on the check date. Only the fixed-date
                                    // option uses another date.
                                    if (postByCheckDate)
                                        postInfo.dateToPost = checkDate;
                                    else if (postByInvoiceDate)
                                        postInfo.dateToPost = checkDate;
                                    else
                                        postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);

                                    // idDebit is set and payCheck is left unset on debit lines.
                                    // The posting code uses these to tell debit lines from the
                                    // credit line.
                                    postInfo.idDebit = apLedgerDetails.idChartOfAccounts;

                                    postInfo.idAPLedger = apLedger.id;


                                    postInfo.idVendor = apLedger.idVendor;

                                    unpostedLedger.Add(postInfo);
                                }

                            }
                            else
                            {
                                postInfo = new APPostInfo();

                                ChartOfAccounts coaDebit = GetCOAInfo(apLedgerCountDetails[0].idChartOfAccounts);

                                postInfo.debit = coaDebit.accountNumber.ToString();

                                vendor = GetVendorInfo(apLedger.idVendor);

                                if (vendor != null)
                                    postInfo.description = vendor.vendorName;

                                postInfo.invoiceNo = apLedger.invoiceNum;

                                postInfo.invoiceDate = apLedger.invoiceDate;

                                postInfo.checkDate = checkDate;



                                // A single split takes the whole amount paid on that invoice, with
                                // no rounding.
                                postInfo.amountPaid = apPaymentDetails.amtPaid;

                                postInfo.debitAmount = postInfo.amountPaid;

                                postInfo.idAPPayments = apPaymentDetails.idAPPayments;


                                if (postByCheckDate)
                                    postInfo.dateToPost = checkDate;
                                else if (postByInvoiceDate)
                                    postInfo.dateToPost = checkDate;
                                else
                                    postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);

                                postInfo.idDebit = apLedgerCountDetails[0].idChartOfAccounts;

                                postInfo.idAPLedger = apLedger.id;


                                postInfo.idVendor = apLedger.idVendor;

                                unpostedLedger.Add(postInfo);
                            }

                        }
                    }

                    //do the credit section of apLedger
                    postInfoCredit = new APPostInfo();

                    APLedger creditApLedger = apc.populateAPLedger(apPaymentId.idAPLedger);

                    vendor = GetVendorInfo(creditApLedger.idVendor);

                    if (vendor != null)
                        postInfoCredit.description = vendor.vendorName;
                    else
                        postInfoCredit.description = creditApLedger.vendorItemDesc;

                    APPayments payments = apc.populateAPPayments(apPaymentId.idAPPayments);

                    postInfoCredit.checkNo = payments.checkNumber;

                    postInfoCredit.checkDate = payments.checkDate;

                    // The credit is the check total (amtToPay), while the debits are the
                    // per-invoice amounts paid.
                    postInfoCredit.amountPaid = payments.amtToPay;

                    postInfoCredit.creditAmount = postInfoCredit.amountPaid;

                    postInfoCredit.invoiceDate = creditApLedger.invoiceDate;

                    if (postByCheckDate)
                        postInfoCredit.dateToPost = payments.checkDate;
                    else if (postByInvoiceDate)
                        postInfoCredit.dateToPost = payments.checkDate;
                    else
                        postInfoCredit.dateToPost = ConvertToDateTime(dateGLPostingDate);

                    postInfoCredit.idAPLedger = creditApLedger.id;

                    postInfoCredit.invoiceNo = creditApLedger.invoiceNum;

                    postInfoCredit.idAPPayments = payments.id;

                    postInfoCredit.idVendor = creditApLedger.idVendor;

                    // The payment stores its checking account id as text; it is parsed here to
                    // find the GL account to credit.
                    postInfoCredit.idMainCheckingAccount = long.Parse(payments.checkingAccount);


                    ChartOfAccounts coaCred = GetCOAForCreditEntry(postInfoCredit.idMainCheckingAccount);

                    postInfoCredit.credit = coaCred.accountNumber.ToString();

                    postInfoCredit.idCredit = coaCred.id;


                    // payCheck true marks this line as the check's credit. PostToGLCashBasis finds
                    // it to build the register and ledger header, and CreateGLLedgerDetailsEntries
                    // uses it as the credit detail.
                    postInfoCredit.payCheck = true;

                    unpostedLedger.Add(postInfoCredit);

                }
                else
                {
                    //if we do have a check post we load the apLedger info
                    APLedger apLedger = apc.populateAPLedger(foundApPaymentDetails[0].idAPLedger);

                    if (apLedger != null)
                    {
                        List<APLedgerDetails> apLedgerDetailsCheck = apc.populateApLedgerDetails(apLedger.id);


                        if (apLedgerDetailsCheck.Count > 1)
                        {
                            totalIfMoreThanOneCOA = apLedgerDetailsCheck.Sum(i => i.amount);

                            foreach (APLedgerDetails apLedgerDetails in apLedgerDetailsCheck)
                            {

                                postInfo = new APPostInfo();

                                ChartOfAccounts coaDebit = GetCOAInfo(apLedgerDetails.idChartOfAccounts);

                                postInfo.debit = coaDebit.accountNumber.ToString();

                                vendor = GetVendorInfo(apLedger.idVendor);

                                if (vendor != null)
                                    postInfo.description = vendor.vendorName;

                                postInfo.invoiceNo = apLedger.invoiceNum;

                                postInfo.invoiceDate = apLedger.invoiceDate;

                                postInfo.checkDate = checkDate;



                                // Same proportional split as above, using the only detail's amount
                                // paid.
                                postInfo.amountPaid = Math.Round(foundApPaymentDetails[0].amtPaid * apLedgerDetails.amount / totalIfMoreThanOneCOA, 2);

                                postInfo.debitAmount = postInfo.amountPaid;

                                postInfo.idAPPayments = foundApPaymentDetails[0].idAPPayments;


                                if (postByCheckDate)
                                    postInfo.dateToPost = checkDate;
                                else if (postByInvoiceDate)
                                    postInfo.dateToPost = checkDate;
                                else
                                    postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);


                                postInfo.idDebit = apLedgerDetails.idChartOfAccounts;

                                postInfo.idAPLedger = apLedger.id;


                                postInfo.idVendor = apLedger.idVendor;

                                unpostedLedger.Add(postInfo);
                            }

                        }
                        else
                        {
                            postInfo = new APPostInfo();

                            ChartOfAccounts coaDebit = GetCOAInfo(apLedgerDetailsCheck[0].idChartOfAccounts);

                            postInfo.debit = coaDebit.accountNumber.ToString();

                            vendor = GetVendorInfo(apLedger.idVendor);

                            if (vendor != null)
                                postInfo.description = vendor.vendorName;

                            postInfo.invoiceNo = apLedger.invoiceNum;

                            postInfo.invoiceDate = apLedger.invoiceDate;

                            postInfo.checkDate = checkDate;



                            // apPaymentId is the same detail as foundApPaymentDetails[0] here,
                            // because it is the first detail of a one-item group.
                            postInfo.amountPaid = apPaymentId.amtPaid;

                            postInfo.debitAmount = postInfo.amountPaid;

                            postInfo.idAPPayments = foundApPaymentDetails[0].idAPPayments;


                            if (postByCheckDate)
                                postInfo.dateToPost = checkDate;
                            else if (postByInvoiceDate)
                                postInfo.dateToPost = checkDate;
                            else
                                postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);

                            postInfo.idDebit = apLedgerDetailsCheck[0].idChartOfAccounts;

                            postInfo.idAPLedger = apLedger.id;


                            postInfo.idVendor = apLedger.idVendor;

                            unpostedLedger.Add(postInfo);
                        }

                        // Same credit line as in the many-invoice branch.
                        postInfoCredit = new APPostInfo();

                        APLedger creditApLedger = apc.populateAPLedger(apPaymentId.idAPLedger);

                        vendor = GetVendorInfo(creditApLedger.idVendor);

                        if (vendor != null)
                            postInfoCredit.description = vendor.vendorName;
                        else
                            postInfoCredit.description = creditApLedger.vendorItemDesc;

                        APPayments payments = apc.populateAPPayments(apPaymentId.idAPPayments);

                        postInfoCredit.checkNo = payments.checkNumber;

                        postInfoCredit.amountPaid = payments.amtToPay;

                        postInfoCredit.creditAmount = postInfoCredit.amountPaid;

                        postInfoCredit.invoiceDate = creditApLedger.invoiceDate;

                        if (postByCheckDate)
                            postInfoCredit.dateToPost = payments.checkDate;
                        else if (postByInvoiceDate)
                            postInfoCredit.dateToPost = payments.checkDate;
                        else
                            postInfoCredit.dateToPost = ConvertToDateTime(dateGLPostingDate);

                        postInfoCredit.idAPLedger = creditApLedger.id;

                        postInfoCredit.invoiceNo = creditApLedger.invoiceNum;
                        postInfoCredit.checkDate = payments.checkDate;
                        postInfoCredit.idAPPayments = payments.id;

                        postInfoCredit.idVendor = creditApLedger.idVendor;

                        postInfoCredit.idMainCheckingAccount = long.Parse(payments.checkingAccount);


                        ChartOfAccounts coaCred = GetCOAForCreditEntry(postInfoCredit.idMainCheckingAccount);

                        postInfoCredit.credit = coaCred.accountNumber.ToString();

                        postInfoCredit.idCredit = coaCred.id;


                        postInfoCredit.payCheck = true;

                        unpostedLedger.Add(postInfoCredit);
                    }

                }


            }




            return unpostedLedger;
        }

        /// <summary>
        /// Reads the date range and resets the group counter.
        /// </summary>
        private void GenerateUnpostAccrual()
        {

            DateTime startDate = Convert.ToDateTime(dateFrom.Text);

            DateTime endDate = Convert.ToDateTime(dateToDate.Text);


            groupNumber = 0;



        }


        /// <summary>
        /// Accrual Show Entries. It combines lines for unposted invoices dated in the range with
        /// lines for unposted payments in the range, then sets totals and fills the grid.
        /// </summary>
        private void PostingEntriesAccrual()
        {
            DateTime startDate = Convert.ToDateTime(dateFrom.Text);

            DateTime endDate = Convert.ToDateTime(dateToDate.Text);

            // Group numbers restart at 0 for each Show Entries. Every invoice and every payment
            // then takes the next number, so each posting group is unique within the list.
            groupNumber = 0;

            List<APPayments> unpostedAPPayments = new List<APPayments>();

            List<APPaymentDetails> unpostedAPPaymentDetails = new List<APPaymentDetails>();

            List<APPaymentDetails> apPaymentDetails = apc.PopulateAPPaymentDetails(startDate, endDate);


            // Fills the two empty lists with one detail per unposted payment.
            SelectUnpostedEntriesAccrual(apPaymentDetails, unpostedAPPayments, unpostedAPPaymentDetails);

            List<APLedger> unpostedAPLedger = apc.populateAPLedger(startDate, endDate);

            // Only invoices not yet posted produce invoice lines; already posted ones are left
            // alone, even when paid in the range.
            unpostedAPLedger = unpostedAPLedger.FindAll(i => i.postedToGL == false);

            postingToGLEntriesAccrual = CreatePostingToGLEntriesAccrualForDisplay(unpostedAPLedger, unpostedAPPayments, unpostedAPPaymentDetails);

            txtTotalDebit.Text = (postingToGLEntriesAccrual.Sum(i => i.debitAmount)).ToString("n2");

            txtTotalCredit.Text = (postingToGLEntriesAccrual.Sum(i => i.creditAmount)).ToString("n2");

            // The totals above are taken before this sort, so the order does not affect them.
            postingToGLEntriesAccrual = postingToGLEntriesAccrual.OrderBy(i => i.invoiceDate).ToList();

            if (postingToGLEntriesAccrual.Count == 0)

                MessageBox.Show("There is no entries in the range that you select", "Empty Content", MessageBoxButtons.OK, MessageBoxIcon.Information);

            FillGrdPost(postingToGLEntriesAccrual);



        }

        /// <summary>
        /// Same steps as PostingEntriesAccrual, and also loads the account splits of the unposted
        /// invoices in one ranged read.
        /// </summary>
        private void PostingEntriesAccrualByIdRange()
        {
            DateTime startDate = Convert.ToDateTime(dateFrom.Text);

            DateTime endDate = Convert.ToDateTime(dateToDate.Text);

            groupNumber = 0;


            List<APPayments> unpostedAPPayments = new List<APPayments>();

            List<APPaymentDetails> unpostedAPPaymentDetails = new List<APPaymentDetails>();

            List<APPaymentDetails> apPaymentDetails = apc.PopulateAPPaymentDetails(startDate, endDate);


            SelectUnpostedEntriesAccrual(apPaymentDetails, unpostedAPPayments, unpostedAPPaymentDetails);

            List<APLedger> unpostedAPLedger = apc.populateAPLedger(startDate, endDate);

            unpostedAPLedger = unpostedAPLedger.FindAll(i => i.postedToGL == false);

            // Sorting by id makes the first and last invoices bound the ranged read of account
            // splits below.
            unpostedAPLedger = unpostedAPLedger.OrderBy(i => i.id).ToList();

            //entre estos apledger obtener los apledger details
            long startAPLedgerId = 0;

            long endApLedgerId = 0;


            globalAPLedgerDetails = new List<APLedgerDetails>();

            if (unpostedAPLedger.Count > 0)
            {
                startAPLedgerId = unpostedAPLedger[0].id;

                endApLedgerId = unpostedAPLedger[unpostedAPLedger.Count - 1].id;


                globalAPLedgerDetails = apc.PopulateAPLedgerDetails(startAPLedgerId, endApLedgerId);
            }


            postingToGLEntriesAccrual = CreatePostingToGLEntriesAccrualForDisplay(unpostedAPLedger, unpostedAPPayments, unpostedAPPaymentDetails);

            txtTotalDebit.Text = (postingToGLEntriesAccrual.Sum(i => i.debitAmount)).ToString("n2");

            txtTotalCredit.Text = (postingToGLEntriesAccrual.Sum(i => i.creditAmount)).ToString("n2");

            postingToGLEntriesAccrual = postingToGLEntriesAccrual.OrderBy(i => i.invoiceDate).ToList();

            if (postingToGLEntriesAccrual.Count == 0)

                MessageBox.Show("There is no entries in the range that you select", "Empty Content", MessageBoxButtons.OK, MessageBoxIcon.Information);

            FillGrdPost(postingToGLEntriesAccrual);



        }




        /// <summary>
        /// Builds all accrual lines. Invoice lines come first through UnpostedAPLedgerEntriesOnly,
        /// then each unposted payment adds a debit to the AP account and a credit to the checking
        /// account, both sharing one group number.
        /// </summary>
        private List<APPostInfo> CreatePostingToGLEntriesAccrualForDisplay(List<APLedger> unpostedAPLedgerEntries, List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {

            List<APPostInfo> unpostedLedger = new List<APPostInfo>();

            APPostInfo postInfo = null;

            MainVendor vendor = new MainVendor();

            // The invoice lines advance the shared groupNumber, so the payment groups built below
            // continue from where they stopped.
            if (unpostedAPLedgerEntries.Count > 0)
                unpostedLedger = UnpostedAPLedgerEntriesOnly(unpostedAPLedgerEntries);

            foreach (APPayments unpostedAPPayment in unpostedAPPayments)
            {
                // Payment details for this payment. The first one gives the invoice shown on both
                // lines, and at least one is expected.
                List<APPaymentDetails> id_APP = unpostedAPPaymentDetails.FindAll(i => i.idAPPayments == unpostedAPPayment.id);

                //find the apLegder to post
                APLedger apLedger = apc.populateAPLedger(id_APP[0].idAPLedger);


                //create debit entry
                postInfo = new APPostInfo();

                // Paying a check on accrual basis reduces the AP liability, so the debit goes to
                // the AP account from setup, not to an expense account.
                ChartOfAccounts coaDebit = GetCOAInfo(apSetup.idCoa.Value);

                postInfo.debit = coaDebit.accountNumber.ToString();



                postInfo.description = unpostedAPPayment.vendorName;

                postInfo.invoiceNo = apLedger.invoiceNum;

                postInfo.invoiceDate = apLedger.invoiceDate;

                postInfo.checkDate = unpostedAPPayment.checkDate;

                postInfo.checkNo = unpostedAPPayment.checkNumber;

                postInfo.amountPaid = unpostedAPPayment.amtToPay;

                postInfo.debitAmount = postInfo.amountPaid;

                postInfo.idAPPayments = unpostedAPPayment.id;

                // With the invoice-date option, a payment line with a nonzero amount still posts
                // on the check date. Only a zero amount falls back to the invoice date.
                if (postByCheckDate)
                    postInfo.dateToPost = unpostedAPPayment.checkDate;
                else if (postByInvoiceDate)
                {

                    //llena con invoice date importante
                    if (postInfo.amountPaid != 0)
                        postInfo.dateToPost = postInfo.checkDate;
                    else
                        postInfo.dateToPost = apLedger.invoiceDate;
                }
                else
                    postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);


                postInfo.idDebit = coaDebit.id;

                postInfo.idAPLedger = apLedger.id;

                postInfo.idVendor = apLedger.idVendor;

                // The payment stores its checking account id as text, so it is parsed here. The
                // debit line also keeps it, because the check register row is built from the debit
                // line.
                postInfo.idMainCheckingAccount = long.Parse(unpostedAPPayment.checkingAccount);

                // payCheck true on both lines of a payment group sends the group to the
                // paid-accrual posting path.
                postInfo.payCheck = true;

                postInfo.groupNumber = groupNumber;

                unpostedLedger.Add(postInfo);


                //create credit entry
                postInfo = new APPostInfo();

                vendor = GetVendorInfo(apLedger.idVendor);

                postInfo.description = unpostedAPPayment.vendorName;

                postInfo.checkNo = unpostedAPPayment.checkNumber;

                postInfo.amountPaid = unpostedAPPayment.amtToPay;

                postInfo.creditAmount = postInfo.amountPaid;

                if (postByCheckDate)
                    postInfo.dateToPost = unpostedAPPayment.checkDate;
                else if (postByInvoiceDate)
                {
                    if (postInfo.amountPaid != 0)
                        postInfo.dateToPost = unpostedAPPayment.checkDate;
                    else
                        postInfo.dateToPost = apLedger.invoiceDate;
                }

                else
                    postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);

                postInfo.invoiceNo = apLedger.invoiceNum;

                postInfo.invoiceDate = apLedger.invoiceDate;

                postInfo.checkDate = unpostedAPPayment.checkDate;

                postInfo.idAPLedger = apLedger.id;

                postInfo.idAPPayments = unpostedAPPayment.id;

                postInfo.idVendor = apLedger.idVendor;

                postInfo.idMainCheckingAccount = long.Parse(unpostedAPPayment.checkingAccount);


                ChartOfAccounts coaCredit = GetCOAForCreditEntry(postInfo.idMainCheckingAccount);

                postInfo.credit = coaCredit.accountNumber.ToString();

                postInfo.idCredit = coaCredit.id;

                postInfo.payCheck = true;

                postInfo.groupNumber = groupNumber;

                unpostedLedger.Add(postInfo);



                // Both lines above share this number; the next payment gets the next one.
                groupNumber++;
            }



            // Sorting by invoice id places each payment's lines next to the lines of the invoice
            // it pays. The caller re-sorts by invoice date afterwards.
            unpostedLedger = unpostedLedger.OrderBy(i => i.idAPLedger).ToList();

            return unpostedLedger;

        }

        /// <summary>
        /// Show Entries dispatch. The basis comes from setup, not from the user.
        /// </summary>
        private void PostingEntriesHandler()
        {
            if (apSetup.cashTransaction)
                PostingEntriesCashBasis();
            else
                PostingEntriesAccrual();

        }

        /// <summary>
        /// Builds accrual invoice lines: one debit per account split of each invoice and one credit
        /// to the AP account for the invoice's original amount. All lines of one invoice share a
        /// group number.
        /// </summary>
        private List<APPostInfo> UnpostedAPLedgerEntriesOnly(List<APLedger> apLedgerEntries)
        {
            List<APPostInfo> unpostLedgers = new List<APPostInfo>();

            APPostInfo postInfo = null;

            DateTime? checkDate = null;

            MainVendor vendor = new MainVendor();

            long lastIddept = 0;

            string lastdept = string.Empty;



            foreach (APLedger l in apLedgerEntries)
            {
                // Reset for each invoice, so a check date never carries over from the previous
                // invoice.
                checkDate = null;

                // A balance different from the original amount means some payment exists. Its
                // check date is taken from the first payment detail.
                if (l.balance != l.originalAmount)
                {
                    List<APPaymentDetails> apPaymentDetails = apc.populateAPPaymentsDetailsByIdAPLedger(l.id);

                    if (apPaymentDetails.Count > 0)
                    {



                        APPayments apPayments = apc.populateAPPayments(apPaymentDetails[0].idAPPayments);

                        if (apPayments != null)
                        {
                            checkDate = apPayments.checkDate;
                        }

                    }


                }

                // One debit line per split. An invoice with no splits still gets its credit line
                // below.
                List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(l.id);

                foreach (APLedgerDetails apLedgerDetail in apLedgerDetails)
                {
                    postInfo = new APPostInfo();

                    ChartOfAccounts coaDebit = GetCOAInfo(apLedgerDetail.idChartOfAccounts);

                    postInfo.debit = coaDebit.accountNumber.ToString();


                    vendor = GetVendorInfo(l.idVendor);

                    if (vendor != null)
                    {
                        postInfo.description = vendor.vendorName;

                    }
                    else
                        postInfo.description = l.vendorItemDesc;

                    postInfo.invoiceNo = l.invoiceNum;

                    postInfo.invoiceDate = l.invoiceDate;

                    // The split's own amount, not a share of a payment, because the whole invoice
                    // is recognised at once.
                    postInfo.amountPaid = apLedgerDetail.amount;

                    postInfo.debitAmount = postInfo.amountPaid;

                    // Posting by check date uses the check date found above when there is one, and
                    // the invoice date otherwise (unpaid invoices).
                    if (postByCheckDate)
                    {
                        if (checkDate != null)
                        {
                            postInfo.dateToPost = checkDate;
                        }
                        else
                            postInfo.dateToPost = l.invoiceDate;
                    }
                    else if (postByInvoiceDate)
                    {
                        postInfo.dateToPost = l.invoiceDate;
                    }
                    else
                        postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);


                    postInfo.idDebit = apLedgerDetail.idChartOfAccounts;

                    postInfo.idAPLedger = l.id;

                    postInfo.idVendor = l.idVendor;

                    //department
                    postInfo.idDept = apLedgerDetail.idDept;

                    MainDepartments department = depts.Find(i => i.id == apLedgerDetail.idDept);

                    if (department != null)
                    {
                        postInfo.department = department.departmentID;

                        lastdept = department.departmentID;
                    }



                    // Records the split's department so the credit line can use the department of
                    // the last split of this invoice.
                    lastIddept = apLedgerDetail.idDept;



                    postInfo.groupNumber = groupNumber;

                    unpostLedgers.Add(postInfo);


                }

                //do credit entry
                postInfo = new APPostInfo();

                if (vendor != null)
                {
                    postInfo.description = vendor.vendorName;

                }
                else
                    postInfo.description = l.vendorItemDesc;

                postInfo.invoiceNo = l.invoiceNum;

                postInfo.invoiceDate = l.invoiceDate;

                // The credit equals the invoice's original amount, which matches the debit total
                // when the splits add up to it.
                postInfo.amountPaid = l.originalAmount;

                postInfo.creditAmount = postInfo.amountPaid;

                if (postByCheckDate)
                {
                    if (checkDate != null)
                    {
                        postInfo.dateToPost = checkDate;
                    }
                    else
                        postInfo.dateToPost = l.invoiceDate;
                }
                else if (postByInvoiceDate)
                {
                    postInfo.dateToPost = l.invoiceDate;
                }
                else
                    postInfo.dateToPost = ConvertToDateTime(dateGLPostingDate);

                postInfo.idAPLedger = l.id;

                postInfo.idVendor = l.idVendor;

                // The AP account from setup is credited, so posting the invoice raises the
                // liability.
                ChartOfAccounts coaCredit = GetCOAInfo(apSetup.idCoa.Value);

                postInfo.credit = coaCredit.accountNumber.ToString();

                postInfo.idCredit = coaCredit.id;

                // A zero department id means none, so the credit line then carries no department.
                if (lastIddept != 0)
                {
                    postInfo.idDept = lastIddept;

                    postInfo.department = lastdept;
                }


                postInfo.groupNumber = groupNumber;

                unpostLedgers.Add(postInfo);

                if (!l.paid)
                    checkDate = null;

                // Next invoice, next group, so each invoice posts as its own ledger entry.
                groupNumber++;
            }

            return unpostLedgers;
        }


        /// <summary>
        /// Builds cash basis lines with one credit line per payment detail instead of one per
        /// check, and fills the date field instead of dateToPost.
        /// </summary>
        private List<APPostInfo> CreatePostingToGLEntriesCashBasis(List<APPayments> unpostedAPPayments, List<APPaymentDetails> unpostedAPPaymentDetails)
        {

            List<APPostInfo> unpostedLedger = new List<APPostInfo>();

            APPostInfo postInfo = null;

            MainVendor vendor = new MainVendor();

            decimal totalIfMoreThanOneCOA = 0;

            foreach (var apPaymentDetail in unpostedAPPaymentDetails)
            {
                APLedger apLedger = apc.populateAPLedger(apPaymentDetail.idAPLedger);

                if (apLedger != null)
                {
                    List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(apLedger.id);

                    if (apLedgerDetails.Count > 0)
                    {
                        totalIfMoreThanOneCOA = apLedgerDetails.Sum(i => i.amount);

                        foreach (APLedgerDetails apLedgerDetail in apLedgerDetails)
                        {
                            postInfo = new APPostInfo();

                            ChartOfAccounts coaDebit = GetCOAInfo(apLedgerDetail.idChartOfAccounts);

                            postInfo.debit = coaDebit.accountNumber.ToString();


                            vendor = GetVendorInfo(apLedger.idVendor);

                            if (vendor != null)
                                postInfo.description = vendor.vendorName;

                            postInfo.invoiceNo = apLedger.invoiceNum;

                            // The split's fraction is rounded to two places before multiplying.
                            // Splits of 1 and 2 (sum 3) with 90 paid give 90×0.33 = 29.70 and
                            // 90×0.67 = 60.30.
                            postInfo.amountPaid = apPaymentDetail.amtPaid * Math.Round(apLedgerDetail.amount / totalIfMoreThanOneCOA, 2);

                            postInfo.idAPPayments = apPaymentDetail.idAPPayments;

                            postInfo.date = apLedger.invoiceDate;

                            postInfo.idDebit = apLedgerDetail.idChartOfAccounts;

                            postInfo.idAPLedger = apLedger.id;

                            postInfo.idVendor = apLedger.idVendor;

                            unpostedLedger.Add(postInfo);

                        }

                    }

                    postInfo = new APPostInfo();

                    vendor = GetVendorInfo(apLedger.idVendor);

                    if (vendor != null)
                        postInfo.description = vendor.vendorName;
                    else
                        postInfo.description = apLedger.vendorItemDesc;

                    APPayments apPayments = apc.populateAPPayments(apPaymentDetail.idAPPayments);

                    postInfo.checkNo = apPayments.checkNumber;

                    postInfo.amountPaid = apPaymentDetail.amtPaid;

                    postInfo.date = apPayments.checkDate;

                    postInfo.idAPLedger = apLedger.id;

                    postInfo.invoiceNo = apLedger.invoiceNum;

                    postInfo.idAPPayments = apPaymentDetail.idAPPayments;

                    postInfo.idVendor = apLedger.idVendor;

                    postInfo.idMainCheckingAccount = long.Parse(apPayments.checkingAccount);


                    ChartOfAccounts coaCredit = GetCOAForCreditEntry(postInfo.idMainCheckingAccount);

                    postInfo.credit = coaCredit.accountNumber.ToString();

                    postInfo.idCredit = coaCredit.id;

                    postInfo.payCheck = true;

                    unpostedLedger.Add(postInfo);


                }


            }


            return unpostedLedger;
        }

        /// <summary>
        /// Enter moves focus from the from date to the to date and is marked handled so the control
        /// does not act on it too.
        /// </summary>
        private void dateFrom_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                dateToDate.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Enter on the to date moves focus to the first posting option.
        /// </summary>
        private void dateToDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                rbPostByInvoiceDate.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// The designer attaches this handler to both the from and to date boxes, so closing either
        /// calendar moves focus to the posting options.
        /// </summary>
        private void dateFrom_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            rbPostByInvoiceDate.Focus();
        }

        private void dateToDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            dateGLPostingDate.Focus();
        }

        /// <summary>
        /// Check register row for one check, built from the line that carries the check data: the
        /// cash basis credit line or the accrual payment debit line.
        /// </summary>
        private MainCheckRegister CreateMainCheckRegisterEntry(APPostInfo paidEntry)
        {
            MainCheckRegister mainCheckRegister = new MainCheckRegister();

            mainCheckRegister.checkNumber = paidEntry.checkNo;

            mainCheckRegister.checkDate = paidEntry.checkDate;

            // For cash basis this is the check total; for accrual it is the payment's amtToPay,
            // carried on the debit line.
            mainCheckRegister.checkTotalAmount = paidEntry.amountPaid;

            mainCheckRegister.checkType = 4;//ap

            // Stamped with today's date at midnight, not the posting date.
            mainCheckRegister.createDate = DateTime.Today;

            mainCheckRegister.idCheckingAccount = paidEntry.idMainCheckingAccount;

            return mainCheckRegister;

        }

        /// <summary>
        /// Ledger header for a check posting, dated with the line's dateToPost and totalled with
        /// its amountPaid.
        /// </summary>
        private Ledger CreateGLLedgerEntry(APPostInfo paidEntry)
        {
            Ledger gLEntry = new Ledger();

            gLEntry.ledgerTypeEntries = 4;//ap

            gLEntry.checkNumber = paidEntry.checkNo;

            if (idJournal != 0)
                gLEntry.idJournal = idJournal;

            gLEntry.entryDate = paidEntry.dateToPost;

            gLEntry.invoiceDate = paidEntry.invoiceDate;

            gLEntry.invoiceNumber = paidEntry.invoiceNo;

            gLEntry.createDate = DateTime.Today;

            gLEntry.totalAmount = paidEntry.amountPaid;

            // A zero vendor id means no vendor record, so the free-text description is stored
            // instead.
            if (paidEntry.idVendor != 0)
                gLEntry.idVendor = paidEntry.idVendor;
            else
                gLEntry.vendorItemDesc = paidEntry.description;

            return gLEntry;

        }

        /// <summary>
        /// Turns one check's lines into ledger detail rows: one debit per line without payCheck and
        /// a single credit from the first line with payCheck.
        /// </summary>
        private List<LedgerDetails> CreateGLLedgerDetailsEntries(List<APPostInfo> detailsEntries, long idLedger)
        {
            List<LedgerDetails> gLDetailsEntries = new List<LedgerDetails>();

            LedgerDetails gLDetailEntry = null;

            // Every debit line gets its own row, so a split invoice posts one row per account.
            List<APPostInfo> debitEntries = detailsEntries.FindAll(i => i.payCheck == false);//false = debit

            foreach (APPostInfo debitEntry in debitEntries)
            {
                gLDetailEntry = new LedgerDetails();

                gLDetailEntry.amount = debitEntry.amountPaid;

                gLDetailEntry.credit = false;

                gLDetailEntry.idAccount = debitEntry.idDebit;

                gLDetailEntry.idLedger = idLedger;

                if (debitEntry.idDept != 0)
                    gLDetailEntry.idDepartment = debitEntry.idDept;

                gLDetailsEntries.Add(gLDetailEntry);
            }

            // Only one credit row is written. In cash basis lines there is exactly one payCheck
            // line per payment id.
            APPostInfo creditEntry = detailsEntries.Find(i => i.payCheck == true);

            gLDetailEntry = new LedgerDetails();

            gLDetailEntry.amount = creditEntry.amountPaid;

            gLDetailEntry.credit = true;

            gLDetailEntry.idAccount = creditEntry.idCredit;

            gLDetailEntry.idLedger = idLedger;

            if (creditEntry.idDept != 0)
                gLDetailEntry.idDepartment = creditEntry.idDept;

            gLDetailsEntries.Add(gLDetailEntry);

            return gLDetailsEntries;

        }

        /// <summary>
        /// GL header for an unpaid accrual invoice. The total is the sum of the debit lines passed
        /// in, and the invoice date comes from the first entry's invoiceDate.
        /// </summary>
        private Ledger CreateGLLedgerEntryNotPaidAccrual(List<APPostInfo> entries)
        {
            Ledger gLEntry = new Ledger();

            gLEntry.ledgerTypeEntries = 4;//ap

            if (idJournal != 0)
                gLEntry.idJournal = idJournal;

            gLEntry.entryDate = entries[0].dateToPost;

            gLEntry.invoiceNumber = entries[0].invoiceNo;

            gLEntry.invoiceDate = entries[0].invoiceDate;




            gLEntry.createDate = DateTime.Today;

            gLEntry.totalAmount = entries.Sum(i => i.amountPaid);

            if (entries[0].idVendor != 0)
                gLEntry.idVendor = entries[0].idVendor;
            else
                gLEntry.vendorItemDesc = entries[0].description;

            return gLEntry;

        }

        /// <summary>
        /// Two detail rows for an accrual payment: a debit to AP and a credit to the checking
        /// account's GL account.
        /// </summary>
        private List<LedgerDetails> CreateGLLedgerDetailsEntriesPaidAccrual(APPostInfo debitEntry, APPostInfo creditEntry, long idLedger)
        {
            List<LedgerDetails> gLDetailsEntries = new List<LedgerDetails>();

            LedgerDetails gLDetailEntry = null;


            gLDetailEntry = new LedgerDetails();

            gLDetailEntry.amount = debitEntry.amountPaid;

            gLDetailEntry.credit = false;

            gLDetailEntry.idAccount = debitEntry.idDebit;

            gLDetailEntry.idLedger = idLedger;

            if (debitEntry.idDept != 0)
                gLDetailEntry.idDepartment = debitEntry.idDept;

            gLDetailsEntries.Add(gLDetailEntry);



            LedgerDetails gLDetailEntryCredit = new LedgerDetails();

            gLDetailEntryCredit.amount = creditEntry.amountPaid;

            gLDetailEntryCredit.credit = true;

            gLDetailEntryCredit.idAccount = creditEntry.idCredit;

            gLDetailEntryCredit.idLedger = idLedger;

            if (creditEntry.idDept != 0)
                gLDetailEntryCredit.idDepartment = creditEntry.idDept;

            gLDetailsEntries.Add(gLDetailEntryCredit);

            return gLDetailsEntries;

        }

        /// <summary>
        /// Detail rows for an unpaid accrual invoice: each split as a debit, then one credit row
        /// for the whole invoice to the AP account.
        /// </summary>
        private List<LedgerDetails> CreateGLLedgerDetailsEntriesNotPaidAccrual(List<APPostInfo> debitEntries, APPostInfo creditEntry, long idLedger)
        {
            List<LedgerDetails> gLDetailsEntries = new List<LedgerDetails>();

            LedgerDetails gLDetailEntry = null;

            foreach (APPostInfo debitEntry in debitEntries)
            {
                gLDetailEntry = new LedgerDetails();

                gLDetailEntry.amount = debitEntry.amountPaid;

                gLDetailEntry.credit = false;

                gLDetailEntry.idAccount = debitEntry.idDebit;

                gLDetailEntry.idLedger = idLedger;

                if (debitEntry.idDept != 0)
                    gLDetailEntry.idDepartment = debitEntry.idDept;

                gLDetailsEntries.Add(gLDetailEntry);
            }

            LedgerDetails gLDetailEntryCredit = new LedgerDetails();

            gLDetailEntryCredit.amount = creditEntry.amountPaid;

            gLDetailEntryCredit.credit = true;

            gLDetailEntryCredit.idAccount = creditEntry.idCredit;

            gLDetailEntryCredit.idLedger = idLedger;

            if (creditEntry.idDept != 0)
                gLDetailEntryCredit.idDepartment = creditEntry.idDept;

            gLDetailsEntries.Add(gLDetailEntryCredit);

            return gLDetailsEntries;

        }

        /// <summary>
        /// Saves one accrual payment group: check register row, ledger header linked to it, two
        /// detail rows, and then the payment is marked as posted.
        /// </summary>
        private void PostToGLAPEntriesPaidAccrual(List<APPostInfo> postToGLEntries)
        {

            // In a payment group the debit line has idDebit set and the credit line has idCredit
            // set, so each Find picks one of the two.
            APPostInfo debitEntry = postToGLEntries.Find(i => i.idDebit != 0);
            APPostInfo creditEntry = postToGLEntries.Find(i => i.idCredit != 0);


            // Built from the debit line, which carries the check number, date, amount and checking
            // account.
            MainCheckRegister mainCheckRegister = CreateMainCheckRegisterEntry(debitEntry);

            //grabar en mainCheckRegister
            apc.saveMainCheckRegister(mainCheckRegister);

            //grabar en mainLedger
            Ledger gLEntry = CreateGLLedgerEntry(debitEntry);

            // The register id is read after the save and linked on the header, so the register
            // must be saved first.
            gLEntry.idMainCheckRegister = mainCheckRegister.id;

            apc.saveGLLedger(gLEntry);



            //grabar en ledgerdetails
            List<LedgerDetails> gLDetailsEntries = CreateGLLedgerDetailsEntriesPaidAccrual(debitEntry, creditEntry, gLEntry.id);

            // Detail rows point at gLEntry.id, so they are built only after the header has been
            // saved.
            apc.saveGLLedgerDetails(gLDetailsEntries);



            //Update the apLedger paid
            UpdateAPEntriesPaidAccrual(debitEntry.idAPPayments, gLEntry.id, debitEntry.dateToPost.Value);
        }

        /// <summary>
        /// Saves one unpaid-invoice group: a header totalling the debit lines, one detail row per
        /// split plus the credit row, and then the invoice is marked as posted.
        /// </summary>
        private void PostToGLAPEntriesNoPaidAccrual(List<APPostInfo> postToGLEntries)
        {

            // Debit lines of an invoice group have idDebit set; the one credit line has idCredit
            // set.
            List<APPostInfo> debitEntries = postToGLEntries.FindAll(i => i.idDebit != 0);
            APPostInfo creditEntry = postToGLEntries.Find(i => i.idCredit != 0);


            //grabar en mainLedger
            Ledger gLEntry = CreateGLLedgerEntryNotPaidAccrual(debitEntries);

            apc.saveGLLedger(gLEntry);



            //grabar en ledgerdetails
            List<LedgerDetails> gLDetailsEntries = CreateGLLedgerDetailsEntriesNotPaidAccrual(debitEntries, creditEntry, gLEntry.id);

            apc.saveGLLedgerDetails(gLDetailsEntries);



            //Update the apLedger posted
            UpdateAPEntriesNotPaidAccrual(debitEntries[0].idAPLedger, gLEntry.id, debitEntries[0].dateToPost.Value);
        }

        /// <summary>
        /// Posts one accrual group. An invoice group has lines without payCheck and a payment group
        /// has lines with it, so exactly one of the two paths applies.
        /// </summary>
        private void PostToGLAccrual(List<APPostInfo> postInfoEntries)
        {
            List<APPostInfo> postingsInfoNoPaid = postInfoEntries.FindAll(i => i.payCheck == false);

            List<APPostInfo> postingsInfoPaid = postInfoEntries.FindAll(i => i.payCheck == true);


            //post accrual with no payments
            if (postingsInfoNoPaid.Count > 0)
            {
                PostToGLAPEntriesNoPaidAccrual(postingsInfoNoPaid);

            }
            else if (postingsInfoPaid.Count > 0)//post with check
            {
                PostToGLAPEntriesPaidAccrual(postingsInfoPaid);
            }

        }

        /// <summary>
        /// Stores the posting date, the posted flag and the ledger id on the invoice and saves it.
        /// </summary>
        private void UpdateAPEntriesNotPaidAccrual(long idAPLedger, long idLedger, DateTime datePosted)
        {
            APLedger apLedger = apc.populateAPLedger(idAPLedger);

            apLedger.datePostedGL = datePosted;

            apLedger.postedToGL = true;

            apLedger.idLedger = idLedger;


            apc.UpdateAPLedger(apLedger);
        }

        /// <summary>
        /// Same for a payment: stores the posting date, the posted flag and the ledger id, then
        /// saves it.
        /// </summary>
        private void UpdateAPEntriesPaidAccrual(long idAPPayments, long idLedger, DateTime datePosted)
        {
            APPayments apPayments = apc.populateAPPayments(idAPPayments);

            apPayments.datePostedGL = datePosted;

            apPayments.postedGL = true;

            apPayments.idLedger = idLedger;


            apc.UpdateAPPayment(apPayments);
        }

        /// <summary>
        /// Cash basis Post. It splits the stored lines by payment id, so each check posts as one
        /// ledger entry.
        /// </summary>
        private void PostingToGLCashBasisHandler()
        {

            // One representative line per payment id; its id then selects all lines of that check.
            List<APPostInfo> groupPostingEntries = postingToGLEntriesCashBasis.GroupBy(x => x.idAPPayments).Select(x => x.First()).ToList();

            foreach (var apPaymentsId in groupPostingEntries)
            {
                List<APPostInfo> postingEntries = postingToGLEntriesCashBasis.FindAll(i => i.idAPPayments == apPaymentsId.idAPPayments);

                PostToGLCashBasis(postingEntries);
            }
        }

        /// <summary>
        /// Saves one check: a register row and a ledger header built from the credit line, detail
        /// rows for all lines, and then the invoices and the payment are marked as posted.
        /// </summary>
        private void PostToGLCashBasis(List<APPostInfo> postingEntries)
        {
            // The credit line holds the check number, date, total and checking account, so it
            // drives the register row and the header.
            APPostInfo firstEntry = postingEntries.Find(i => i.payCheck == true);

            //get the mainregister entry and save to registerchecks
            MainCheckRegister mainCheckRegister = CreateMainCheckRegisterEntry(firstEntry);

            //save to mainRegisterCheck

            apc.saveMainCheckRegister(mainCheckRegister);

            //grabar en mainLedger
            Ledger gLEntry = CreateGLLedgerEntry(firstEntry);

            gLEntry.idMainCheckRegister = mainCheckRegister.id;

            apc.saveGLLedger(gLEntry);


            //grabar en ledgerdetails
            List<LedgerDetails> gLDetailsEntries = CreateGLLedgerDetailsEntries(postingEntries, gLEntry.id);

            apc.saveGLLedgerDetails(gLDetailsEntries);


            //Update the apLedger paid
            //update the apLedgerpaid table and the apPayments tables
            UpdateAPEntries(postingEntries, gLEntry.id);

        }

        /// <summary>
        /// Lines with an account to debit point at invoices, which are marked as posted. Lines with
        /// an account to credit point at the payment, which is marked as posted too.
        /// </summary>
        private void UpdateAPEntries(List<APPostInfo> updateAPEntries, long idLedger)
        {
            List<APPostInfo> apLedgerUpdates = updateAPEntries.FindAll(i => i.idDebit != 0);

            foreach (APPostInfo p in apLedgerUpdates)
            {
                APLedger apLedger = apc.populateAPLedger(p.idAPLedger);

                // Each invoice takes the date of its own debit line. With several splits the same
                // invoice is read and saved once per split.
                apLedger.datePostedGL = p.dateToPost;

                apLedger.postedToGL = true;

                apLedger.idLedger = idLedger;

                apc.UpdateAPLedger(apLedger);
            }

            List<APPostInfo> apPaymentsUpdates = updateAPEntries.FindAll(i => i.idCredit != 0);

            foreach (APPostInfo p in apPaymentsUpdates)
            {
                APPayments apPayments = apc.populateAPPayments(p.idAPPayments);

                apPayments.datePostedGL = p.dateToPost;

                apPayments.postedGL = true;

                apPayments.idLedger = idLedger;

                apc.UpdateAPPayment(apPayments);
            }

        }

        /// <summary>
        /// Clears the date range, grid and totals after a post. The posting option and the GL date
        /// are kept.
        /// </summary>
        private void ClearPostingEntriesForm()
        {
            dateFrom.Value = DBNull.Value;
            dateToDate.Value = DBNull.Value;

            DeleteRowsFromGrid();

            ClearTotalAmounts();
        }

        /// <summary>
        /// Accrual Post. It splits the stored lines by group number, so each invoice and each
        /// payment posts as its own ledger entry.
        /// </summary>
        private void PostingToGLAccrualHandler()
        {



            List<APPostInfo> groupPostingEntries = postingToGLEntriesAccrual.GroupBy(x => x.groupNumber).Select(x => x.First()).ToList();

            foreach (var groupEntries in groupPostingEntries)
            {
                List<APPostInfo> postingEntries = postingToGLEntriesAccrual.FindAll(i => i.groupNumber == groupEntries.groupNumber);

                PostToGLAccrual(postingEntries);
            }
        }

        /// <summary>
        /// Asks the user to confirm the single GL date used for every line. It returns true only on
        /// Yes.
        /// </summary>
        private bool PostingDateValidation()
        {



            // Only reached with the fixed-date option, which VerifyPostingToGLEntryInvalid already
            // required a date for.
            DateTime gLPostingDate = (DateTime)dateGLPostingDate.Value;

            string str = "The date " + gLPostingDate.ToShortDateString() + " is the posting date you select for all entries \nDo you want to post with this posting date\nPress Yes to post, No to return to change date";

            DialogResult result = MessageBox.Show(str, "Posting Date Verification",
                MessageBoxButtons.YesNo, MessageBoxIcon.Information);

            if (result == DialogResult.Yes)
            {
                return true;
            }
            else return false;


        }

        private bool DisplayYeardEndWarningMessage()
        {

            APLedger apLedger = new APLedger();

            // businessYearEnd holds either the text "Current Year" or a value that the other
            // branch parses as a number.
            if (glSetup.businessYearEnd.Equals("Current Year"))
            {
                if (apLedger.entryDate.Value.Year < glYearEndClose.date.Value.Year)
                {
                    DialogResult res = MessageBox.Show("The date that you are trying to post is invalid. \n The date has to be in the range of the current year which is " + apLedger.entryDate.Value.Year.ToString() +
                                    "/12/31. \n Do you still want to post this entry?", "Invalid Date", MessageBoxButtons.YesNo, MessageBoxIcon.Warning);

                    if (res == DialogResult.No)
                        return false;
                }
            }
            else
            {
                int bizEnd = int.Parse(glSetup.businessYearEnd);

                int nextMonth = glYearEndClose.date.Value.Month + 1;

                if (nextMonth == 12)
                    nextMonth = 1;

                DateTime? startDate = new DateTime((glYearEndClose.date.Value.Year - 1), nextMonth, 1);

                DateTime? startPreUntilEnd = new DateTime(startDate.Value.Year - 1, startDate.Value.Month, 1);

                DateTime? bizClose = new DateTime((glYearEndClose.date.Value.Year - 1), glYearEndClose.date.Value.Month, glYearEndClose.date.Value.Day);

                if (apLedger.entryDate.Value < startDate.Value)
                {
                    DialogResult res = MessageBox.Show("The date that you are trying to post is invalid. \n It has to be in the range of: " + startPreUntilEnd.Value.ToShortDateString() + " LEADING UNTIL " + bizClose.Value.ToShortDateString() + " \n Do you still want to post this entry?", "Invalid Date", MessageBoxButtons.YesNo, MessageBoxIcon.Warning);

                    if (res == DialogResult.No)
                    {
                        return false;
                    }
                }

            }

            return true;
        }

        #endregion

        #region Eventos
        /// <summary>
        /// Post. It needs entries in the grid, confirms the fixed date when that option is active,
        /// asks for a final confirmation, then posts the stored list for the current basis and
        /// clears the form.
        /// </summary>
        private void btnPost_Click(object sender, EventArgs e)
        {

            // A single row means only the header, so Show Entries has not produced anything to
            // post.
            if (grdPost.Rows.Count == 1)
            {
                MessageBox.Show("Please enter posting dates to generate AP entries to be posted", "No Entries To Post", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // Both flags false means "Post Using This Date", the only option that needs the date
            // confirmed.
            if (!postByCheckDate && !postByInvoiceDate)
            {
                if (!PostingDateValidation())
                {
                    dateGLPostingDate.Focus();
                    return;
                }


            }

            DialogResult result = MessageBox.Show("Do you want to post this transactions", "Posting Confirmation",
               MessageBoxButtons.YesNo, MessageBoxIcon.Information);

            if (result == DialogResult.Yes)
            {

                // The basis decides which stored list is posted. Each list is filled only by Show
                // Entries on the same basis.
                if (apSetup.cashTransaction)
                {
                    PostingToGLCashBasisHandler();
                    ClearPostingEntriesForm();
                    MessageBox.Show("Apply posting to GL entries succesfull","Posting Succesfull",MessageBoxButtons.OK,MessageBoxIcon.Information);
                }
                else
                {
                    PostingToGLAccrualHandler();

                    ClearPostingEntriesForm();

                    MessageBox.Show("Apply posting to GL entries succesfull", "Posting Succesfull", MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            else
            {

            }





        }

        private void VeryfyEntries()
        {
        }

        /// <summary>
        /// Returns true when the year is earlier than today's year; later years count as
        /// acceptable.
        /// </summary>
        public bool CheckCurrentYear(int currentYearEntered)
        {
            if (currentYearEntered < DateTime.Today.Year)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Returns true when the date is in an earlier year and the user declines to keep it; focus
        /// then returns to that box. It returns false when the year is acceptable or the user
        /// accepts it.
        /// </summary>
        public bool IsDateNotTheCurrentYear(C1.Win.C1Input.C1DateEdit currentYearEntered, string dateBoxName)
        {
            DateTime dateToConvert = ConvertToDateTime(currentYearEntered);

            string message = String.Empty;

            // The year is read from the control's value, so the box must already hold a date;
            // callers check for an empty box first.
            if (CheckCurrentYear(((DateTime)currentYearEntered.Value).Year))
            {
                if (dateBoxName == "dateFrom")
                    message = "The date from field Must be in the same current year. \n Do you still want to use ";
                else if (dateBoxName == "dateToDate")
                    message = "The date to field must be in the same current year. \n Do you still want to use ";
                else if (dateBoxName == "dateGLPostingDate")
                    message = "The GL posting date field must be in the same current year. \n Do you still want to use ";


                // If dateBoxName matches none of the three names, the message is only the date and
                // a question mark.
                DialogResult result = MessageBox.Show(message + dateToConvert.ToShortDateString() + "?", "Invalid Date", MessageBoxButtons.YesNo, MessageBoxIcon.Information);

                if (result == DialogResult.Yes)
                {
                    return false;
                }
                else
                {
                    currentYearEntered.Focus();
                    return true;
                }
            }
            else
                return false;
        }

        /// <summary>
        /// Show Entries: if validation passes, builds and shows the lines for the current basis.
        /// </summary>
        private void btnShowEntries_Click(object sender, EventArgs e)
        {
            if (VerifyPostingToGLEntryInvalid())
                return;

            PostingEntriesHandler();
        }

        /// <summary>
        /// Returns true, after showing a message and moving focus, at the first failed check:
        /// missing dates, a GL date missing for the fixed-date option, a reversed range, then an
        /// earlier year declined by the user.
        /// </summary>
        private bool VerifyPostingToGLEntryInvalid()
        {
            if (IsDateInvalid(dateFrom))
            {
                System.Windows.Forms.MessageBox.Show("Date from is required", "Invalid Date From", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateFrom.Focus();
                return true;
            }
            else if (IsDateInvalid(dateToDate))
            {
                System.Windows.Forms.MessageBox.Show("Date to is required", "Invalid Date To", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateToDate.Focus();
                return true;
            }
            else
            {
                if (rbPostUsingThisDate.Checked)
                {
                    if (IsDateInvalid(dateGLPostingDate))
                    {
                        System.Windows.Forms.MessageBox.Show("GL Posting Date is required", "Invalid GL Posting Date", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        dateGLPostingDate.Focus();
                        return true;

                    }
                }

                // Both sides are compared without time of day, so equal dates (a one-day range)
                // pass.
                if (DateTime.Compare(ConvertToDateTime(dateFrom), ConvertToDateTime(dateToDate)) > 0)
                {
                    System.Windows.Forms.MessageBox.Show("Date From has to be before Date To", "Invalid Date Range", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    dateToDate.Focus();
                    return true;
                }
                else if (IsDateNotTheCurrentYear(dateFrom, dateFrom.Name))
                    return true;
                else if (IsDateNotTheCurrentYear(dateToDate, dateToDate.Name))
                    return true;
                else
                {
                    // The GL date's year is checked only when the fixed-date option is active,
                    // because it is ignored otherwise.
                    if (!postByCheckDate && !postByInvoiceDate)
                    {
                        if (IsDateNotTheCurrentYear(dateGLPostingDate, dateGLPostingDate.Name))
                            return true;
                    }

                    return false;
                }

            }
        }

        /// <summary>
        /// Empty text is the only case treated as invalid; the date itself is not checked here.
        /// </summary>
        private bool IsDateInvalid(C1.Win.C1Input.C1DateEdit date)
        {
            if (date.Text == string.Empty)
                return true;
            else
                return false;
        }

        /// <summary>
        /// clear the debit and credit totals
        /// </summary>
        private void ClearTotalAmounts()
        {
            // Reset as text, the same way the Show Entries code writes the totals.
            txtTotalCredit.Text = "0.00";
            txtTotalDebit.Text = "0.00";
        }

        #endregion

        /// <summary>
        /// The invoice-date option hides the fixed GL date and clears the grid and totals, so Post
        /// can no longer use lines built under another option.
        /// </summary>
        private void rbPostByInvoiceDate_Click(object sender, EventArgs e)
        {
            dateGLPostingDate.Visible = false;

            postByInvoiceDate = true;

            postByCheckDate = false;

            lblInvoiceNoPaidInfo.Visible = false;

            DeleteRowsFromGrid();

            ClearTotalAmounts();
        }

        private void rbPostByCheckDate_Click(object sender, EventArgs e)
        {
            dateGLPostingDate.Visible = false;

           // The note that unpaid invoices post on their invoice date appears only on accrual
           // basis, where unpaid invoices are posted at all.
           if (apSetup.accrualTransaction)
                lblInvoiceNoPaidInfo.Visible = true;

            postByCheckDate = true;

            postByInvoiceDate = false;

            DeleteRowsFromGrid();

            ClearTotalAmounts();
        }

        /// <summary>
        /// Shows the fixed GL date box and clears both flags, which is how the posting code
        /// recognises this option.
        /// </summary>
        private void rbPostUsingThisDate_Click(object sender, EventArgs e)
        {
            dateGLPostingDate.Visible = true;

            postByCheckDate = false;

            postByInvoiceDate = false;

            lblInvoiceNoPaidInfo.Visible = false;

            DeleteRowsFromGrid();

            ClearTotalAmounts();
        }

        /// <summary>
        /// Enter on the GL date moves focus to the Show Entries button.
        /// </summary>
        private void dateGLPostingDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                btnShowEntries.Focus();
                e.Handled = true;
            }
        }

        private void dateGLPostingDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // Simulates Tab, so closing the calendar moves focus to the next control in tab order.
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Print needs entries in the grid. It passes the stored list for the current basis, with
        /// the range's dates stripped of time, to the report form.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            if (grdPost.Rows.Count == 1)
            {
                MessageBox.Show("Please enter posting dates to generate AP entries to be posted", "No Entries To Post", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            ReportOptions options = new ReportOptions();

            // The from and to dates are read from the boxes as they are now, which may differ from
            // the range used for the last Show Entries.
            options.startDate = ConvertToDateTime(dateFrom);

            options.endDate = ConvertToDateTime(dateToDate);


            rptAPPostingEntries frm = null;

            if (apSetup.cashTransaction)
                frm = new rptAPPostingEntries(postingToGLEntriesCashBasis, options);
            else
                frm = new rptAPPostingEntries(postingToGLEntriesAccrual, options);


        }

        /// <summary>
        /// Reuses the form-level tooltip to show the label on hover.
        /// </summary>
        private void btnPrint_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.Show("Print Entries", btnPrint);
        }

       
    }
}
