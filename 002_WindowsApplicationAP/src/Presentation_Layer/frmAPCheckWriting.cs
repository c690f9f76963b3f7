/*
 * Drives the check-writing form, from loading unpaid payables to saving paid checks. On
 * construction it loads setup, accounts, vendors and unpaid ledger entries, builds a distinct
 * vendor list and fills the invoice grid, optionally filtered to one vendor. Ticking rows in
 * column 13 regroups the ticked rows per vendor name into `selectedPayments`, numbers one check
 * per vendor and shows them in the payment-selection grid. Paying re-reads the ticked rows into
 * payments and details linked by a temporary id, saves them, lowers ledger balances, records
 * recurring entries and then reloads everything. `selectedPayments` and `recurringAPEntries` are
 * shared form state, so a selection must be displayed before paying.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Linq;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAPCheckWriting : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region "Global Variables"
        /// <summary>
        /// Single controller instance used for every load and save on this form.
        /// </summary>
        APController apc = new APController();
        APSetup apSetup = null;
        List<ChartOfAccounts> coas = null;
        /// <summary>
        /// Set only in initData; when true, initForm disables Select All.
        /// </summary>
        bool expired = false;
        List<MainCheckingAccounts> mainCheckingAccounts = null;
        /// <summary>
        /// Ledger entries loaded with `false`, read here as the unpaid set; reloaded after every
        /// payment run.
        /// </summary>
        List<APLedger> apLedgerEntriesNoPaid = null;
        List<MainVendor> registeredVendors = null;
        /// <summary>
        /// Distinct vendors built from the unpaid entries, with the `&lt;All Vendors&gt;`
        /// placeholder inserted at index 0 by initCmbVendorName.
        /// </summary>
        List<MainVendor> allVendors = null;
        /// <summary>
        /// One entry per vendor name with the summed amount and assigned check number; written by
        /// displayPaymentSelection and read when paying.
        /// </summary>
        List<VendorDisplay> selectedPayments = null;
        /// <summary>
        /// Ledger ids of ticked recurring rows; filled while reading the grid at pay time and
        /// cleared once they are handled.
        /// </summary>
        List<long> recurringAPEntries = new List<long>();
        #endregion

        #region "Constructor"

        /// <summary>
        /// The call order matters: initData builds allVendors, initForm binds it and sets the combo
        /// text to `&lt;All Vendors&gt;`, and populateGrid then compares against that text to
        /// decide its filter.
        /// </summary>
        public frmAPCheckWriting()
        {
            InitializeComponent();
            initData();
            initForm();
            populateGrid();
        }

        #endregion

        #region "Methods"

        /// <summary>
        /// 
        /// </summary>
        public void initData()
        {
            // All lookups used by the grid and the payment steps are loaded before the vendor list
            // is built, since setAllVendors reads both registeredVendors and
            // apLedgerEntriesNoPaid.
            apSetup = apc.populateAPSetup();
            coas = apc.populateChartOfAccounts();
            registeredVendors = apc.populateMainVendors();
            apLedgerEntriesNoPaid = apc.populateAPLedger(false);
            #region "Expired Check"
            // Only years are compared: with an expiration year Y, any day in year Y+1 or later
            // sets expired, and every day of year Y still passes.
            if (DateTime.Today.Year > APGlobalVariables.expirationDate.Value.Year)
            {
                expired = true;
                MessageBox.Show("Your license of Accounts Payable Software has expired! To update/renew, please communicate with the vendor.",
                    "Expired License!", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            #endregion

            setAllVendors();
        }

        /// <summary>
        /// 
        /// </summary>
        private void setAllVendors()
        {
            // The list is rebuilt from scratch on every call, so a later initCmbVendorName inserts
            // a fresh placeholder rather than a second one.
            allVendors = new List<MainVendor>();
            MainVendor v = null;
            #region "AP Ledger Entries Not Paid"
            foreach (APLedger apLedgerEntry in apLedgerEntriesNoPaid)
            {
                if (apLedgerEntry.idVendor == 0)
                {
                    v = new MainVendor();
                    v.id = 0;
                    v.vendorName = apLedgerEntry.vendorItemDesc;
                    allVendors.Add(v);
                }
                else
                {
                    // Registered vendors are looked up by id, so a vendor with several unpaid
                    // invoices is added once per invoice here and reduced to one below.
                    v = registeredVendors.Find(i => i.id == apLedgerEntry.idVendor);
                    allVendors.Add(v);
                }
            }
            #endregion
            #region "Distinct Vendors"
            // Grouping by id keeps the first vendor of each id; every unregistered entry shares id
            // 0, so all of them collapse into the single vendor named by the first such entry's
            // description.
            List<MainVendor> distinctVendors = allVendors.GroupBy(x => x.id).Select(x => x.First()).ToList();
            allVendors.Clear();
            // New objects are copied field by field, so the placeholder insertion and later
            // changes to allVendors do not touch the objects held in registeredVendors.
            foreach (MainVendor mv in distinctVendors)
            {
                v = new MainVendor();
                v.id = mv.id;
                v.accountNumber = mv.accountNumber;
                v.vendorName = mv.vendorName;
                v.numberOfDaysForDiscount = mv.numberOfDaysForDiscount;
                v.paymentTerms = mv.paymentTerms;
                v.discountPercentage = mv.discountPercentage;
                allVendors.Add(v);
            }
            #endregion
        }

        /// <summary>
        /// 
        /// </summary>
        public void initForm()
        {
            // ListBox mode replaces the designer's Row selection mode for the invoice grid.
            this.grdCheckWriting.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;

            // The check date defaults to today; populateGrid later passes this control's text into
            // the discount calculation.
            this.checkDate.Value = DateTime.Today;
            this.txtCurrentBalance.Text = String.Empty;

            initCmbVendorName();
            initCmbCheckingAccount();

            // set labels
            this.lblNumOfChecksDisplay.Text = "0";
            this.lblTotalAmountDisplay.Text = "$0.00";

            // An expired license only blocks Select All; single rows can still be ticked in the
            // grid.
            if (expired == true) this.btnSelectAll.Enabled = false;
        }

        /// <summary>
        /// 
        /// </summary>
        private void initCmbVendorName()
        {
            // set default item
            MainVendor v = new MainVendor();
            // This exact text is the filter key populateGrid tests for, so the two strings must
            // stay identical.
            v.vendorName = "<All Vendors>";
            // Inserting at index 0 makes the placeholder the first combo item, which the last line
            // of this method shows as the default.
            allVendors.Insert(0, v);

            // set many properties
            this.cmbVendorName.DataSource = allVendors;
            this.cmbVendorName.BackColor = System.Drawing.Color.White;
            this.cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbVendorName.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            // The id is the value member, but other handlers on this form find vendors by
            // displayed name rather than by this value.
            this.cmbVendorName.ValueMember = "id";
            this.cmbVendorName.DisplayMember = "vendorName";
            this.cmbVendorName.ColumnHeaders = false;
            this.cmbVendorName.ExtendRightColumn = true;
            // The width is measured after the data source is bound, because it reads the combo's
            // items.
            int maxWidth = getDropDownWidthCol2(this.cmbVendorName, "vendorName");
            this.cmbVendorName.Splits[0].DisplayColumns["vendorName"].Width = maxWidth;
            this.cmbVendorName.DropDownWidth = maxWidth;
            // Setting the text selects the placeholder, so the first grid fill shows every vendor.
            this.cmbVendorName.Text = allVendors[0].vendorName;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="cmb"></param>
        /// <param name="colName"></param>
        /// <returns></returns>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string textItem = String.Empty;
            // 20 is the floor: if every item measures narrower, the drop-down still gets 20 plus
            // the scrollbar width.
            int maxWidth = 20; // set a default max width
            int widthText = 0;
            // Each item's text in the named column is measured with the combo's font and the
            // widest one wins; with widths 80 and 150 the result is 150 plus the vertical
            // scrollbar width.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                textItem = cmb.GetItemText(i, colName);

                // set the width (if necessary)
                widthText = TextRenderer.MeasureText(textItem, cmb.Font).Width;
                if (widthText > maxWidth)
                {
                    maxWidth = widthText;
                }
            }
            // The scrollbar width is added so the widest item is not covered when the list
            // scrolls.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="vendorName"></param>
        /// <param name="checkDateStr"></param>
        /// <param name="invoiceDate"></param>
        /// <param name="checkAmount"></param>
        /// <returns></returns>
        private decimal getDiscountFromVendor(string vendorName, string checkDateStr, DateTime invoiceDate, decimal checkAmount)
        {
            decimal discountAmount = 0;
            // The vendor is matched by name against allVendors, so two vendors sharing a name
            // resolve to the first one in the list.
            MainVendor vendor = allVendors.Find(i => i.vendorName == vendorName);
            // The check date arrives as display text and is parsed with the current culture's date
            // rules.
            DateTime checkDate = Convert.ToDateTime(checkDateStr);

            // A discount applies only when the vendor's percentage is positive; otherwise the
            // method returns zero.
            if (vendor.discountPercentage > 0.00f)
            {
                if (vendor.numberOfDaysForDiscount > 0)
                {
                    // The discount window runs from the invoice date to invoice date plus the
                    // vendor's days, both ends inclusive; a negative day count matches neither
                    // branch and gives no discount.
                    DateTime vendorDateDue = invoiceDate.AddDays(vendor.numberOfDaysForDiscount);
                    // Example: balance 500.00, 2 percent, 10 days, check written 7 days after the
                    // invoice gives 500 * 2 / 100 = 10.00; the float percentage goes through its
                    // string form to become a decimal.
                    if ((checkDate >= invoiceDate) && (checkDate <= vendorDateDue))
                        return discountAmount = (checkAmount * decimal.Parse(vendor.discountPercentage.ToString())) / 100;
                }
                else if (vendor.numberOfDaysForDiscount == 0)
                {
                    // With zero discount days the check must fall on the invoice date itself,
                    // compared as full DateTime values.
                    if (checkDate == invoiceDate)
                        return discountAmount = (checkAmount * decimal.Parse(vendor.discountPercentage.ToString())) / 100;
                }
            }
            // Reached when no window matched, returning the initial zero.
            return discountAmount;
        }

        /// <summary>
        /// 
        /// </summary>
        private void populateGrid()
        {

            // Row 0 is the header, so data rows are written from row 1.
            int rowCount = 1;
            // Set values
            DateTime today = DateTime.Today;
            MainVendor vendor = null;
            decimal discount = 0;
            List<APLedger> apLedgerEntriesFiltered = new List<APLedger>();
            // For the placeholder the unpaid list itself is used, not a copy.
            if (this.cmbVendorName.Text == "<All Vendors>")
            {
                apLedgerEntriesFiltered = apLedgerEntriesNoPaid;
            }
            else
            {
                // The vendor is resolved from the combo text; if no name matches, the filtered
                // list stays empty and the grid gets no rows.
                vendor = allVendors.Find(i => i.vendorName == this.cmbVendorName.Text);
                // Filtering is by vendor id, so choosing an unregistered vendor, whose id is 0,
                // shows every unregistered entry, not only those with that description.
                if (vendor != null)
                    apLedgerEntriesFiltered = apLedgerEntriesNoPaid.FindAll(i => i.idVendor == vendor.id);
            }
            #region "Insert rows"
            // This fill assumes the grid holds only its header row, which callers ensure by
            // clearing it first; rows are only added here, never removed.
            foreach (APLedger apLedgerEntry in apLedgerEntriesFiltered)
            {
                string vendorName = String.Empty;
                // Rows are added while the grid has no more rows than there are entries: with 3
                // entries Rows.Count goes 1, 2, 3, 4 and then stops, giving one data row per
                // entry.
                if (apLedgerEntriesFiltered.Count >= this.grdCheckWriting.Rows.Count)
                    this.grdCheckWriting.Rows.Add();
                // The entry's own vendor description takes priority; the registered vendor's name
                // is used only when that description is empty.
                if (apLedgerEntry.vendorItemDesc != String.Empty)
                    this.grdCheckWriting[rowCount, 2] = apLedgerEntry.vendorItemDesc;
                else
                {
                    MainVendor v = allVendors.Find(i => i.id == apLedgerEntry.idVendor);
                    if (v != null)
                    {
                        this.grdCheckWriting[rowCount, 2] = v.vendorName;
                    }
                }
                // Column map written below: 3 invoice number, 4 invoice date, 5 due date, 6
                // discount, 7 balance, 8 amount to pay, 9 days until due, 10 ledger id, 11
                // recurring, 12 description, 13 selected.
                this.grdCheckWriting[rowCount, 3] = apLedgerEntry.invoiceNum;
                this.grdCheckWriting[rowCount, 4] = apLedgerEntry.invoiceDate;
                this.grdCheckWriting[rowCount, 5] = apLedgerEntry.dueDate;
                // discount
                if (vendorName != String.Empty)
                    discount = getDiscountFromVendor(vendorName, this.checkDate.Text, apLedgerEntry.invoiceDate.Value, apLedgerEntry.balance);
                // Amounts are stored as two-decimal text; the payment code parses them back with
                // decimal.Parse.
                this.grdCheckWriting[rowCount, 6] = discount.ToString("F2");
                this.grdCheckWriting[rowCount, 7] = apLedgerEntry.balance.ToString("F2");
                // The amount to pay is the balance less the discount, e.g. 500.00 - 10.00 =
                // 490.00.
                this.grdCheckWriting[rowCount, 8] = (apLedgerEntry.balance - discount).ToString("F2");
                // Days run from today, not from the check date: an invoice due in 5 days shows 5,
                // one 3 days overdue shows -3.
                this.grdCheckWriting[rowCount, 9] = (apLedgerEntry.dueDate.Value - today).Days.ToString();
                this.grdCheckWriting[rowCount, 10] = apLedgerEntry.id;
                this.grdCheckWriting[rowCount, 12] = apLedgerEntry.itemDescription;
                // Reccurring
                if (apLedgerEntry.reccurring == true)
                    this.grdCheckWriting[rowCount, 11] = true;
                else
                    this.grdCheckWriting[rowCount, 11] = false;
                // Not selected for payment until the user checks it.
                this.grdCheckWriting[rowCount, 13] = false;
                // rowCount moves in step with the entries, so row n holds the nth filtered entry.
                rowCount++;
            }
            #endregion
            this.grdCheckWriting.Redraw = true;
            this.grdCheckWriting.Select(this.grdCheckWriting.Row, this.grdCheckWriting.Col);

        }

        /// <summary>
        /// 
        /// </summary>
        private void initCmbCheckingAccount()
        {
            // Accounts are loaded here and kept in the field, which later lookups by bank name
            // search.
            mainCheckingAccounts = apc.populateMainCheckingAccounts();
            this.cmbCheckingAccount.DataSource = mainCheckingAccounts;

            // Hiding these columns leaves the account's remaining fields as the visible drop-down
            // content.
            this.cmbCheckingAccount.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["routingNumber"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["idChartOfAccounts"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["bankName"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["lastCheckNumber"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["accountBalance"].Visible = false;

            this.cmbCheckingAccount.ValueMember = "id";
            this.cmbCheckingAccount.ColumnHeaders = false;
            this.cmbCheckingAccount.ExtendRightColumn = true;
            this.cmbCheckingAccount.DropDownWidth = 130;
            // Indexing [0] expects at least one checking account; the bank name becomes the combo
            // text, and every later lookup matches on that text.
            this.cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        void checkDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter rebuilds the grid for the current vendor filter, which discards any ticked
            // rows, then moves focus to the checking account combo.
            if (e.KeyChar == '\r')
            {
                deleteRowsFromGrid();
                populateGrid();
                this.cmbCheckingAccount.Focus();
            }
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void checkDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // Only moves focus; picking a date from the calendar does not rebuild the grid the way
            // Enter does.
            this.cmbCheckingAccount.Focus();
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="payment"></param>
        /// <param name="idMainCheckingAccount"></param>
        /// <returns></returns>
        private MainCheckRegister createMainCheckRegisterEntry(APPayments payment, long idMainCheckingAccount)
        {
            MainCheckRegister mcr = new MainCheckRegister();
            mcr.checkNumber = payment.checkNumber;
            mcr.checkTotalAmount = payment.amtToPay;
            mcr.checkType = 4; // AP
            mcr.createDate = DateTime.Today;
            mcr.idCheckingAccount = idMainCheckingAccount;

            return mcr;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        private string getAPAccountName()
        {
            ChartOfAccounts coa = coas.Find(i => i.id == apSetup.idCoa);
            if (coa != null)
                return (coa.accountNumber.ToString() + " - " + coa.accountName);
            else
                return String.Empty;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        private List<VendorDisplay> getEntriesSelectedFromGrdCheckWriting()
        {
            List<VendorDisplay> vendorEntries = new List<VendorDisplay>();
            VendorDisplay vendor = null;

            // The loop starts at 1 to skip the header row. Rows with nothing in column 2 are
            // ignored.
            for (int i = 1; i < this.grdCheckWriting.Rows.Count; i++)
            {
                if (this.grdCheckWriting[i, 2] != null)
                {
                    // The cast relies on column 13 always holding a bool, which populateGrid and
                    // the select and clear handlers maintain.
                    bool selected = (bool)this.grdCheckWriting[i, 13];
                    if (selected)
                    {
                        vendor = new VendorDisplay();
                        vendor.vendorName = this.grdCheckWriting[i, 2].ToString();
                        // Column 8 is the amount to pay after discount, so grouped totals and
                        // checks use the discounted figure.
                        vendor.amtToPay = decimal.Parse(this.grdCheckWriting[i, 8].ToString());
                        vendorEntries.Add(vendor);
                    }
                }
            }
            return vendorEntries;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="selectedPayments"></param>
        /// <returns></returns>
        private List<VendorDisplay> setCheckNumbers(List<VendorDisplay> selectedPayments)
        {
            // If the combo text matches no account, numbering starts from 0 and the first check
            // gets number 1.
            long checkNumber = 0;
            // The account is found by the displayed bank name, the same key initCmbCheckingAccount
            // put into the combo text.
            MainCheckingAccounts mca = mainCheckingAccounts.Find(i => i.bankName == this.cmbCheckingAccount.Text);
            if (mca != null)
                checkNumber = mca.lastCheckNumber;

            // Numbers are consecutive in list order: with lastCheckNumber 1040 and three vendors
            // the checks become 1041, 1042 and 1043; the list is changed in place and also
            // returned.
            for (int i = 0; i < selectedPayments.Count; i++)
            {
                checkNumber++;
                selectedPayments[i].checkNumber = checkNumber;
            }
            return selectedPayments;
        }

        /// <summary>
        /// 
        /// </summary>
        private void displayPaymentSelection()
        {
            // delete rows from c1grdPayment
            deleteRowsFromGrdPaymentSelection();
            #region "Get Entries from grd"
            // Rows are re-read from the grid on every call, so the panel always reflects the
            // current ticks and amounts.
            List<VendorDisplay> entriesSelected = getEntriesSelectedFromGrdCheckWriting();
            #endregion
            #region "sum amounts"
            // Ticked rows are summed per vendor name: rows of 100.00 and 50.25 for one vendor
            // become a single line of 150.25; checkNumber copied here is still 0 and is set in the
            // next step.
            selectedPayments = entriesSelected
                .GroupBy(l => l.vendorName)
                .Select(cl => new VendorDisplay
                {
                    vendorName = cl.First().vendorName,
                    checkNumber = cl.First().checkNumber,
                    amtToPay = cl.Sum(c => c.amtToPay),
                }).ToList();
            #endregion
            // set check number
            selectedPayments = setCheckNumbers(selectedPayments);
            #region "Get Entries from the list and display to grd"
            // Row 1 is the first data row of the selection grid, which
            // deleteRowsFromGrdPaymentSelection reduced to its header just above.
            int row = 1;
            foreach (VendorDisplay v in selectedPayments)
            {
                // Same growth rule as populateGrid: rows are added while the count of payments is
                // at least the row count, giving one data row per payment.
                if (selectedPayments.Count >= this.grdPaymentSelections.Rows.Count)
                    this.grdPaymentSelections.Rows.Add();
                this.grdPaymentSelections[row, 1] = v.vendorName;
                this.grdPaymentSelections[row, 2] = v.amtToPay.ToString("F2");
                this.grdPaymentSelections[row, 3] = v.checkNumber.ToString();
                row++;
            }

            // One check per vendor, so the number of checks equals the number of grouped payments.
            this.lblNumOfChecksDisplay.Text = selectedPayments.Count().ToString();
            // The total is formatted as currency under the current culture, while the reset values
            // elsewhere on the form hardcode `$0.00`.
            this.lblTotalAmountDisplay.Text = selectedPayments.Sum( i=> i.amtToPay).ToString("C2");
            #endregion
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        private MainCheckingAccounts getMainCheckingAccount()
        {
            // When the combo text matches no account, an empty account object is returned instead
            // of null, so callers can read its fields without a null check.
            MainCheckingAccounts mca = mainCheckingAccounts.Find(i => i.bankName == this.cmbCheckingAccount.Text);
            if (mca != null)
                return mca;
            else
                return new MainCheckingAccounts();
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="vendorName"></param>
        /// <returns></returns>
        private string getVendorCreditOrAccountNumber(string vendorName)
        {
            // Returns the account number of the first vendor with this name, or an empty string
            // when none is found, for example for a name no vendor in allVendors carries.
            MainVendor mainVendor = allVendors.Find(i => i.vendorName == vendorName);
            if (mainVendor != null)
                return mainVendor.accountNumber;
            else
                return String.Empty;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="payments"></param>
        /// <param name="paymentDetails"></param>
        private void SetPaymentEntries(List<APPayments> payments, List<APPaymentDetails> paymentDetails)
        {
            // Fills both lists passed in: one payment per vendor in selectedPayments and one
            // detail per ticked invoice row, joined through idTemp and idTempAPPayments.
            APPayments payment = null;
            APPaymentDetails paymentDetail = null;

            // Reading the grid here also appends recurring ledger ids to recurringAPEntries as a
            // side effect.
            List<APCheckInfo> checkInfo = GetCheckInfoFromGrdCheckWriting();
            // Temporary ids start at 1 and exist only to pair payments with their details before
            // the database ids are known.
            long tempCounter = 1;

            // Iterates the grouped list built by displayPaymentSelection, so the check numbers
            // shown on screen are the ones saved.
            foreach (VendorDisplay paymentInfo in selectedPayments)
            {
                List<APCheckInfo> ciToRemove = checkInfo.FindAll(i => i.vendorName == paymentInfo.vendorName);
                // A grouped vendor with no matching ticked rows creates no payment and does not
                // consume a temporary id.
                if (ciToRemove.Count() > 0)
                {
                    payment = new APPayments();
                    payment.idTemp = tempCounter;
                    payment.checkNumber = paymentInfo.checkNumber.ToString();
                    payment.vendorCreditOrAccountNumber = getVendorCreditOrAccountNumber(paymentInfo.vendorName);
                    // The cast assumes the date control holds a value.
                    payment.checkDate = (DateTime)this.checkDate.Value;
                    payment.postedGL = false;
                    payment.createdDate = DateTime.Today;
                    payment.vendorName = paymentInfo.vendorName;
                    payment.amtToPay = paymentInfo.amtToPay;
                    payments.Add(payment);

                    foreach (APCheckInfo ci in ciToRemove)
                    {
                        paymentDetail = new APPaymentDetails();
                        paymentDetail.idTempAPPayments = tempCounter;
                        paymentDetail.invoiceNumber = ci.invoiceNumber;
                        paymentDetail.invoiceDate = ci.invoiceDate;
                        paymentDetail.description = ci.description;
                        paymentDetail.amtDue = ci.amountDue;
                        paymentDetail.amtPaid = ci.amountPaid;
                        paymentDetail.amtDiscount = ci.discount;
                        paymentDetail.idAPLedger = ci.idAPLedger;
                        paymentDetails.Add(paymentDetail);
                    }
                    // Incremented only after a payment was created, so temporary ids stay
                    // contiguous: 1, 2, 3 for three paid vendors.
                    tempCounter++;
                }
            }
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        private List<APCheckInfo> GetCheckInfoFromGrdCheckWriting()
        {
            // Produces one record per ticked row with a vendor name, in grid order, parsing the
            // amounts back from their two-decimal text.
            List<APCheckInfo> cis = new List<APCheckInfo>();
            APCheckInfo ci = null;

            for (int i = 1; i < this.grdCheckWriting.Rows.Count; i++)
            {
                if (this.grdCheckWriting[i, 2] != null)
                {
                    // Same skip rules as getEntriesSelectedFromGrdCheckWriting, so both readers
                    // see the same set of rows.
                    bool selected = (bool)this.grdCheckWriting[i, 13];
                    if (selected)
                    {
                        ci = new APCheckInfo();
                        ci.vendorName = this.grdCheckWriting[i, 2].ToString();
                        // Dates are read back from grid cells with Convert.ToDateTime.
                        ci.dueDate = Convert.ToDateTime(this.grdCheckWriting[i, 5]);
                        ci.invoiceDate = Convert.ToDateTime(this.grdCheckWriting[i, 4]);
                        ci.invoiceNumber = this.grdCheckWriting[i, 3].ToString();
                        ci.checkDate = (DateTime)this.checkDate.Value;
                        ci.createdDate = DateTime.Today;
                        // Column 7 is the full balance, column 6 the discount and column 8 the
                        // amount paid; SavePaidEntries subtracts paid plus discount from the
                        // ledger.
                        ci.amountDue = decimal.Parse(this.grdCheckWriting[i, 7].ToString());
                        ci.discount = decimal.Parse(this.grdCheckWriting[i, 6].ToString());
                        ci.amountPaid = decimal.Parse(this.grdCheckWriting[i, 8].ToString());
                        // The ledger id in column 10 links each detail back to the entry whose
                        // balance is reduced.
                        ci.idAPLedger = long.Parse(this.grdCheckWriting[i, 10].ToString());
                        ci.description = this.grdCheckWriting[i, 12].ToString();
                        ci.postedGL = false;
                        // A ticked recurring row adds its ledger id each time this method runs,
                        // and the list is cleared only after the recurring handler has run.
                        if ((bool)this.grdCheckWriting[i, 11]) // reccurring 
                            recurringAPEntries.Add(ci.idAPLedger);
                        cis.Add(ci);
                    }
                }
            }
            return cis;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="payments"></param>
        /// <param name="paymentDetails"></param>
        /// <param name="mainCheckingAccount"></param>
        private void SavePaidEntries(List<APPayments> payments, List<APPaymentDetails> paymentDetails, MainCheckingAccounts mainCheckingAccount)
        {
            // Each payment is saved with its details before its ledger balances and the checking
            // account are updated.
            foreach (APPayments payment in payments)
            {
                payment.checkingAccount = mainCheckingAccount.id.ToString();
                // payment.id is read right after this call, so the details are linked to whatever
                // id the save leaves on the object.
                apc.SaveAPPayments(payment);
                // Details are picked by temporary id, matching the pairing made in
                // SetPaymentEntries.
                List<APPaymentDetails> pdsToSave = paymentDetails.FindAll(i => i.idTempAPPayments == payment.idTemp);
                #region "Save Payment Details"
                foreach (APPaymentDetails pds in pdsToSave)
                    pds.idAPPayments = payment.id;
                // Details are saved only after their idAPPayments is set from the saved payment.
                apc.saveAPPaymentDetails(pdsToSave);
                #endregion
                #region "Update APLedger for balances"
                foreach (APPaymentDetails pd in pdsToSave)
                {
                    // Each ledger entry is reloaded from storage, not taken from the grid, so its
                    // current stored balance is the starting point.
                    APLedger aple = apc.populateAPLedger(pd.idAPLedger);
                    // Both paid amount and discount reduce the balance: 500.00 - (490.00 + 10.00)
                    // = 0.00 marks it paid, while paying 200.00 leaves 300.00 still open.
                    aple.balance = aple.balance - (pd.amtPaid + pd.amtDiscount);
                    // Only an exact zero sets paid; any remaining balance keeps the entry in the
                    // unpaid list.
                    if (aple.balance == 0.00m) aple.paid = true;
                    apc.UpdateAPLedger(aple);

                }
                #endregion
                // The last grouped payment's check number is stored on every iteration, so the
                // account ends with the highest number assigned by setCheckNumbers.
                mainCheckingAccount.lastCheckNumber = selectedPayments[selectedPayments.Count - 1].checkNumber;
                mainCheckingAccount.accountBalance = mainCheckingAccount.accountBalance + payment.amtToPay;
                apc.updateMainCheckingAccount(mainCheckingAccount);
            }
        }

        /// <summary>
        /// 
        /// </summary>
        private void APRecurryEntryHandler()
        {
            // Runs before SavePaidEntries, so each ledger entry is read with its balance from
            // before this payment run.
            foreach (long idAPLedger in recurringAPEntries)
            {
                // The stored entry and its detail lines are both loaded so the details can be
                // re-pointed after the save.
                APLedger apLedger = apc.populateAPLedger(idAPLedger);
                List<APLedgerDetails> apLedgerDetails = apc.populateApLedgerDetails(idAPLedger);
                // Start creating the new ap ledger entry
                apLedger.invoiceDate = apLedger.invoiceDate.Value.AddMonths(1);
                // AddMonths clamps to the month's end, so a date on the 31st moves to the last day
                // of a shorter following month.
                apLedger.dueDate = apLedger.dueDate.Value.AddMonths(1);
                // The copy starts unpaid regardless of the paid state the loaded entry had.
                apLedger.paid = false;
                apLedger.createdDate = DateTime.Today;
                apc.saveAPLedger(apLedger);
                // Details are re-pointed to apLedger.id as it stands after saveAPLedger, then
                // saved as a batch.
                apLedgerDetails.ForEach(apLedgerDetail =>
                {
                     apLedgerDetail.idAPLedger = apLedger.id;
                });
                apc.saveAPLedgerDetails(apLedgerDetails);
            }
        }

        /// <summary>
        /// 
        /// </summary>
        private void PaySelectedHandler()
        {
            #region "Variables Initialization"
            // Both lists start empty and are filled by SetPaymentEntries, then shared by the
            // saving step and the print form.
            List<APPayments> payments = new List<APPayments>();
            List<APPaymentDetails> paymentDetails = new List<APPaymentDetails>();
            // The account is resolved once here, and this same object is updated by
            // SavePaidEntries and passed to the print form.
            MainCheckingAccounts mainCheckingAccount = getMainCheckingAccount();
            #endregion
            // set Payment Entries
            SetPaymentEntries(payments, paymentDetails);

            // Check for vendor entries to remove - more than 28 transactions per check
            foreach(APPayments payment in payments)
            {
                // Example: a vendor with 30 ticked invoices gets deleteMe and is left out of this
                // run, while other vendors are still paid.
                List<APPaymentDetails> pds = paymentDetails.FindAll(i => i.idTempAPPayments == payment.idTemp);
                if (pds.Count > 28)
                {
                    payment.deleteMe = true;
                    MessageBox.Show("There are too many transactions to pay for " + payment.vendorName + ". Please limit the number of transactions to 28 per check.", "Too Many Transactions", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
            }

            // vendors that are not paid
            List<APPayments> paymentsToRemove = payments.FindAll(i => i.deleteMe == true);
            // Details are removed before saving so no detail points at a temporary id whose
            // payment was dropped.
            foreach (APPayments delete in paymentsToRemove)
            {
                paymentDetails.RemoveAll(i => i.idTempAPPayments == delete.idTemp);
                payments.RemoveAll(i => i.deleteMe == true);
            }

            // Check Recurring
            if (recurringAPEntries.Count > 0)
            {
                // Recurring entries are handled only when ticked recurring rows were read;
                // clearing afterwards stops the same ids being handled twice.
                APRecurryEntryHandler();
                recurringAPEntries.Clear();
            }
            // save paid entries
            SavePaidEntries(payments, paymentDetails, mainCheckingAccount);

            #region "Refresh Frm"
            // Refresh frm
            if (Application.OpenForms["frmAPEntries"] != null)
                ((frmAPEntries)Application.OpenForms["frmAPEntries"]).populateAPGrd();

            // Clearing the grids is needed because populateGrid writes from row 1 and only adds
            // rows.
            deleteRowsFromGrid();
            deleteRowsFromGrdPaymentSelection();
            this.lblNumOfChecksDisplay.Text = "0";
            this.lblTotalAmountDisplay.Text = "$0.00";
            // Vendors and unpaid entries are reloaded so entries paid in full disappear and partly
            // paid ones show their new balances.
            registeredVendors = apc.populateMainVendors();
            apLedgerEntriesNoPaid = apc.populateAPLedger(false);
            setAllVendors();
            // Rebuilding the combo resets its text to `<All Vendors>`, so the reloaded grid shows
            // every vendor.
            initCmbVendorName();
            populateGrid();
            #endregion
            #region "Print checks ?"
            // If every payment was dropped by the 28-transaction limit, the print prompt is
            // skipped.
            if (payments.Count == 0) return;

            frmAPPrintChecks frmAPPC = null;
            DialogResult result = MessageBox.Show("Do you want to print checks?", "Print Checks?", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
            if (result == DialogResult.Yes)
                // Load the Print Checks frm
                frmAPPC = new frmAPPrintChecks(payments, paymentDetails, mainCheckingAccount);
            else
                MessageBox.Show("In order to print checks in the future, Please go to the Main Menu, 'Print Checks'.", "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            #endregion
        }

        /// <summary>
        /// Returns true to stop the payment, when checkExpirationDate reports the check date's year
        /// as past the allowed year; focus goes back to the date.
        /// </summary>
        private bool isDateExpired()
        {
            // A new instance is created for each check; only the check date's year is passed in.
            PelveZo apUtilities = new PelveZo();
            DateTime date = (DateTime)this.checkDate.Value;

            // The cast assumes the date control holds a value.
            if (apUtilities.checkExpirationDate(date.Year))
            {
                MessageBox.Show("You cannot post to a year that is later than the current expiration year.",
                    "Year Too Late", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.checkDate.Focus();
                // True means the caller must stop.
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Returns true to stop the payment only when isDateBefore flags the check date's year and
        /// the user answers No; answering Yes lets the payment go ahead.
        /// </summary>
        public bool isDateBefore()
        {
            PelveZo apUtilities = new PelveZo();
            DateTime date = (DateTime)this.checkDate.Value;

            // Only the year is passed, so the check is made on the year alone, not the full date.
            if (apUtilities.isDateBefore(date.Year))
            {
                DialogResult result = MessageBox.Show("The date that you are writing the check is before the current system date. " +
                                            "Do you want to proceed ?",
                                            "Check Date is before the System Date",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                if (result == DialogResult.Yes)
                {
                    // The user confirmed, so the payment may continue.
                    return false;
                }
                else
                {
                    this.checkDate.Focus();
                    // The user declined; focus returns to the date so it can be corrected.
                    return true;
                }
            }
            else
                return false;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        private bool PaymentSelected()
        {
            // Stops at the first ticked row that has a vendor name; rows without one are ignored
            // as elsewhere.
            for (int row = 1; row < this.grdCheckWriting.Rows.Count; row++)
            {
                if (this.grdCheckWriting[row, 2] != null)
                    if ((bool)this.grdCheckWriting[row, 13])
                    {
                        return true;
                    }
            }
            return false;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnPaySelected_Click(object sender, EventArgs e)
        {
            // Guards run in order and each one that fails ends the click: expiration year, past
            // date, empty grid, nothing ticked, unlinked account, then the final confirmation.
            if (isDateExpired()) return;
            // Runs only after the expiration check has passed.
            if (isDateBefore()) return;

            #region "Checks"
            // Check if every entry has been paid
            if (this.grdCheckWriting.Rows.Count == 1)
            {
                // A grid with only its header row means the current filter has no unpaid entries.
                MessageBox.Show("All the entries have been paid!", "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            // check if any entry is paid
            if (!PaymentSelected())
            {
                MessageBox.Show("No Payments have been selected to pay. Please select entries to pay.", "Payment Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }
            #endregion
            #region "Check the validity of the eAccount"
            // Accounts are re-read from storage here, so a link to the chart of accounts made
            // while this form was open is seen.
            List<MainCheckingAccounts> _mcas = apc.populateMainCheckingAccounts();
            // If the combo is empty or its text matches no account, this check is skipped and the
            // payment continues.
            if (this.cmbCheckingAccount.Text != String.Empty)
            {
                MainCheckingAccounts _mca = _mcas.Find(i => i.bankName == this.cmbCheckingAccount.Text);
                if (_mca != null)
                {
                    // An id of 0 is treated as an account not linked to the chart of accounts, and
                    // the payment is refused.
                    if (_mca.idChartOfAccounts == 0)
                    {
                        MessageBox.Show(_mca.bankName + ", is not linked to a valid account.  Please use File >> Setup to link this Checking Account to a Chat of Account.",
                        "eAccount is not Valid!",
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        return;
                    }
                }
            }
            #endregion
            // Payment happens only on Yes; No returns focus to the Pay Selected button.
            DialogResult result = MessageBox.Show("Once paid, you cannot reverse the transaction! Are you sure you want to continue?",
                "Payment!", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
            if (result == DialogResult.Yes)
                PaySelectedHandler();
            else
                this.btnPaySelected.Focus();
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void grdCheckWriting_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
            // Column indices are looked up by column name, so these checks follow the names
            // defined in the grid's column layout.
            if (e.Col == this.grdCheckWriting.Cols["amountPaid"].Index)
            {
                // The edited cell is parsed as a decimal, so a value that does not parse raises an
                // exception here.
                decimal amountPaid = decimal.Parse(this.grdCheckWriting[e.Row, e.Col].ToString());
                decimal amountDue = decimal.Parse(this.grdCheckWriting[e.Row, this.grdCheckWriting.Cols["amountDue"].Index].ToString());
                // Overpayment is rejected: the cell is reselected and F2 is sent so the user lands
                // back in edit mode on it.
                if (amountPaid > amountDue)
                {
                    MessageBox.Show("The amount that you have paid is greater than the amount due! Please correct this.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    this.grdCheckWriting.Select(e.Row, e.Col);
                    // The return skips the refresh of the payment panel, so the panel keeps its
                    // previous totals.
                    SendKeys.Send("{F2}");
                    return;
                }
                // The amountDue2 column is read only after the overpayment check has passed.
                decimal amountDue2 = decimal.Parse(this.grdCheckWriting[e.Row, this.grdCheckWriting.Cols["amountDue2"].Index].ToString());
                // A nonzero amountDue2 shows an error and replaces that cell with amountDue minus
                // its own value; amountDue 500.00 and amountDue2 120.00 leave 380.00.
                if (amountDue2 != 0)
                {
                    // Payment is not the same as the total amount due
                    MessageBox.Show("The amount that you are paying is different from the total amount due!",
                                    "Payment Error!", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    // This branch does not refresh the payment panel.
                    this.grdCheckWriting[e.Row, this.grdCheckWriting.Cols["amountDue2"].Index] = (amountDue - amountDue2).ToString("F2");
                }
                else
                {
                    // A valid amount is normalized to two-decimal text before the panel regroups
                    // the ticked rows.
                    this.grdCheckWriting[e.Row, e.Col] = amountPaid.ToString("F2");
                    displayPaymentSelection();
                }
            }
            // Ticking or unticking a row regroups the selection at once, so the check count and
            // total track the checkboxes.
            if (e.Col == this.grdCheckWriting.Cols["selected"].Index)
            {
                displayPaymentSelection();
            }
        }

        /// <summary>
        /// 
        /// </summary>
        private void deleteRowsFromGrid()
        {
            // Keeps header row 0; with only the header left this removes a range of length 0.
            this.grdCheckWriting.Rows.RemoveRange(1, this.grdCheckWriting.Rows.Count - 1);
        }

        /// <summary>
        /// 
        /// </summary>
        private void deleteRowsFromGrdPaymentSelection()
        {
            // Same rule as deleteRowsFromGrid, applied to the selection grid.
            this.grdPaymentSelections.Rows.RemoveRange(1, this.grdPaymentSelections.Rows.Count - 1);
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Changing the vendor filter rebuilds the invoice grid, which drops every tick, so the
            // summary labels and selection grid are reset to match.
            deleteRowsFromGrid();
            this.lblNumOfChecksDisplay.Text = "0";
            this.lblTotalAmountDisplay.Text = "$0.00";
            deleteRowsFromGrdPaymentSelection();
            populateGrid();

        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // Every data row is ticked, including any with no vendor name; the readers skip those
            // because column 2 is null.
            for (int row = 1; row < grdCheckWriting.Rows.Count; row++)
            {
                grdCheckWriting[row, 13] = true;
            }
            // The panel is regrouped once after all ticks are set rather than per row.
            displayPaymentSelection();
        }

        /// <summary>
        /// 
        /// </summary>
        private void clearAllSelection()
        {
            // Unticks every data row without touching the selection panel; callers refresh the
            // panel themselves.
            for (int row = 1; row < grdCheckWriting.Rows.Count; row++)
            {
                grdCheckWriting[row, 13] = false;
            }
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnClearAll_Click(object sender, EventArgs e)
        {
            // Unticking first means the following regroup finds no rows and shows zero checks and
            // a zero total.
            clearAllSelection();
            displayPaymentSelection();
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbCheckingAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Check numbers start from the selected account's last number, so changing accounts
            // discards the current selection and its numbering.
            deleteRowsFromGrdPaymentSelection();
            clearAllSelection();
            displayPaymentSelection();
        }
        #endregion
    }
}
