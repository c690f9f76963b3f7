/*
 * Drives the filter panel of the general-ledger entries form. Each lookup combo is bound to a
 * shared list (credit accounts, vendors, journals, check statuses), shows only its code and name
 * columns, and gets a drop-down wide enough for its longest item. Opening the panel saves the form
 * size before widening it, and closing restores that size. Applying a filter validates the dates
 * and then every combo's typed text against the same shared lists, builds a GLFilterOptions from
 * the non-empty fields, and asks glc for matching rows. The rows are sorted by entry date,
 * converted into the shared ledgers list and refilled into the grid, so the init methods must fill
 * those lists before any validation runs.
 */
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLEntries : C1RibbonForm
    {
        /// <summary>
        /// Only the account name and display number stay visible. The selected value is the account
        /// id, which the filter reads back as a long.
        /// </summary>
        private void initCmbCreditAcctNum()
        {
            // The column names hidden or sized below must match fields of the items in creditCOA.
            cmbCreditAcctNum.DataSource = creditCOA;
            cmbCreditAcctNum.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCreditAcctNum.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCreditAcctNum.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCreditAcctNum.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCreditAcctNum.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCreditAcctNum.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCreditAcctNum.Splits[0].DisplayColumns["accountName"].AutoSize();
            cmbCreditAcctNum.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbCreditAcctNum.ValueMember = "id";
            cmbCreditAcctNum.DisplayMember = "accountNumber";
            cmbCreditAcctNum.ColumnHeaders = false;
            cmbCreditAcctNum.ExtendRightColumn = true;
            // Measured after binding, because GetDropDownWidthAccount walks the bound rows through
            // cmb.ListCount.
            cmbCreditAcctNum.DropDownWidth = GetDropDownWidthAccount(cmbCreditAcctNum);
            // Empty text means "no credit-account filter": isComboInvalid skips the field, and the
            // query builders leave idCreditCAO unset.
            cmbCreditAcctNum.Text = string.Empty;
        }
        /// <summary>
        /// Binds vendors to the vendor combo, showing vendorID and vendorName while carrying id as
        /// the value, in the same way as the account combo.
        /// </summary>
        private void initCmbVendorIDCode()
        {




            // The sorted list replaces the vendors field itself, so later Find calls in
            // isComboInvalid search this same sorted list.
            vendors = vendors.OrderBy(o => o.vendorID).ToList();
            cmbVendorIDCode.DataSource = vendors;
            cmbVendorIDCode.BackColor = Color.White;
            cmbVendorIDCode.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbVendorIDCode.Splits[0].DisplayColumns["vendorID"].AutoSize();
            cmbVendorIDCode.Splits[0].DisplayColumns["vendorName"].AutoSize();
            cmbVendorIDCode.ValueMember = "id";
            // vendorID is the displayed text, and it is what isComboInvalid compares typed text
            // against.
            cmbVendorIDCode.DisplayMember = "vendorID";
            cmbVendorIDCode.ColumnHeaders = false;
            cmbVendorIDCode.ExtendRightColumn = true;
            cmbVendorIDCode.DropDownWidth = GetDropDownWidthVendor(cmbVendorIDCode);
            cmbVendorIDCode.Text = string.Empty;
        }
        /// <summary>
        /// The combo shows the journal ID and carries the journal id.
        /// </summary>
        private void initCmbJournalNum()
        {
            cmbJournalNum.DataSource = journals;
            cmbJournalNum.Splits[0].DisplayColumns["id"].Visible = false;
            cmbJournalNum.Splits[0].DisplayColumns["journalID"].AutoSize();
            cmbJournalNum.Splits[0].DisplayColumns["journalName"].AutoSize();
            cmbJournalNum.ValueMember = "id";
            // journalID is the displayed text, and it is what isComboInvalid matches against the
            // journals list.
            cmbJournalNum.DisplayMember = "journalID";
            cmbJournalNum.ColumnHeaders = false;
            cmbJournalNum.ExtendRightColumn = true;
            cmbJournalNum.DropDownWidth = GetDropDownWidthJournal(cmbJournalNum);
            cmbJournalNum.Text = string.Empty;

        }
        /// <summary>
        /// Builds a fresh two-item list on each call and binds the combo to it, so the combo offers
        /// exactly these two statuses.
        /// </summary>
        private void initCmbCheckStatus()
        {
            checkStatus = new List<string>();
            string ck = "ALL CHECKS";
            string nk = "NON CHECKS";
            checkStatus.Add(ck);
            checkStatus.Add(nk);

            // The combo gets an array copy, while isComboInvalid checks the typed text against the
            // checkStatus list field. Both hold the same two strings only as long as the list is
            // not changed after this point.
            this.cmbCheckStatus.DataSource = checkStatus.ToArray();
        }
        /// <summary>
        /// Measures each row as "number : name" in the combo's font and keeps the widest, starting
        /// from a 65 px floor. Example: rows measuring 40 and 120 px give 120, and an empty list
        /// gives 65; the vertical scroll-bar width is then added.
        /// </summary>
        private int GetDropDownWidthAccount(C1Combo cmb)
        {
            var longest = string.Empty;
            int wDropWidth = 65;
            var ItemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                var txtAcctNum = cmb.GetItemText(i, "accountNumber");
                var description = cmb.GetItemText(i, "accountName");
                ItemWidth = TextRenderer.MeasureText(txtAcctNum + " : " + description, cmb.Font).Width;
                if (ItemWidth > wDropWidth)
                    wDropWidth = ItemWidth;
            }

            return wDropWidth + SystemInformation.VerticalScrollBarWidth;

        }

        /// <summary>
        /// Same width rule as GetDropDownWidthAccount, measured on "vendorID : vendorName" for each
        /// vendor row.
        /// </summary>
        private int GetDropDownWidthVendor(C1Combo cmb)
        {
            var longest = string.Empty;
            int wDropWidth = 65;
            var ItemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                var vendorIDCode = cmb.GetItemText(i, "vendorID");
                var vendorName = cmb.GetItemText(i, "vendorName");
                ItemWidth = TextRenderer.MeasureText(vendorIDCode + " : " + vendorName, cmb.Font).Width;
                if (ItemWidth > wDropWidth)
                    wDropWidth = ItemWidth;
            }

            return wDropWidth + SystemInformation.VerticalScrollBarWidth;

        }

        /// <summary>
        /// Same width rule as GetDropDownWidthAccount, measured on "journalID : journalName" for
        /// each journal row.
        /// </summary>
        private int GetDropDownWidthJournal(C1Combo cmb)
        {
            var longest = string.Empty;
            int wDropWidth = 65;
            var ItemWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                var journalName = cmb.GetItemText(i, "journalID");
                var journalDesc = cmb.GetItemText(i, "journalName");
                ItemWidth = TextRenderer.MeasureText(journalName + " : " + journalDesc, cmb.Font).Width;
                if (ItemWidth > wDropWidth)
                    wDropWidth = ItemWidth;
            }

            return wDropWidth + SystemInformation.VerticalScrollBarWidth;

        }

        /// <summary>
        /// Keeps the pre-filter size so the close and done handlers can restore it exactly, rather
        /// than subtracting the added width.
        /// </summary>
        private void saveFrmGLEntriesSize(int height, int width)
        {
            frmGlEntriesHeight = height;
            frmGlEntriesWidth = width;
        }
        /// <summary>
        /// Maps each filter row to a LedgerTable. It fills and returns the shared ledgers field,
        /// not the local list, so the caller and the rest of the form see the same list instance.
        /// </summary>
        private List<LedgerTable> converToLedgerTable(List<GLFilterTable> glFilterEntries)
        {
            List<LedgerTable> el = new List<LedgerTable>();

            LedgerTable GLEntry = null;
            // Clearing first drops the previous query's rows, so the grid receives only this
            // query's results; an empty input returns an empty ledgers list.
            ledgers.Clear();
            foreach (GLFilterTable e in glFilterEntries)
            {
                GLEntry = new LedgerTable();
                GLEntry.entryDate = e.entryDate;
                GLEntry.checkNumber = e.checkNumber;
                GLEntry.totalAmount = e.ledgerAmount;
                GLEntry.idVendor = e.idVendor;
                GLEntry.vendorItemDesc = e.description;
                GLEntry.id = e.idLedger;
                // Narrowing to short requires the value to fit in -32768..32767.
                GLEntry.ledgerTypeEntries = (short) e.ledgerTypeEntries;


                ledgers.Add(GLEntry);
            }

            return ledgers;
        }

        private void btnListOptions_Click(object sender, EventArgs e)
        {


            //Not Buttons clicked
            if (buttonClicked == false)
            {
                //When Filter Selected
                buttonClicked = true;

                //save the current size before hime.
                saveFrmGLEntriesSize(Size.Height, Size.Width);
                // lblLocationReference acts as the anchor for where the filter tab appears.
                int positionx = lblLocationReference.Location.X;
                int positiony = lblLocationReference.Location.Y;
                tabFilterGL.Location = new Point(positionx, positiony);
                tabFilterGL.Visible = true;
                // The buttonClicked guard above stops repeated clicks from widening the form by
                // another 290 px each time.
                this.Width += 290;
                initGLListOptions();
            }

        }

        /// <summary>
        /// Resets both flags, hides the tab, restores the size saved on opening, and reloads the
        /// grid through selectedDatesforGrdGLEntries. btnGLFilterDone_Click does the same steps.
        /// </summary>
        private void btnGLFilterClose_Click(object sender, EventArgs e)
        {
            searchActivated = false;
            buttonClicked = false;
            tabFilterGL.Visible = false; this.Size = new Size(frmGlEntriesWidth, frmGlEntriesHeight);
            selectedDatesforGrdGLEntries();
        }


        /// <summary>
        /// Unboxes date.Value as a DateTime and keeps only the calendar day, so a value at 14:30
        /// becomes midnight of that day. A null Value throws on unboxing, so callers call it only
        /// when the control's Text is non-empty.
        /// </summary>
        private DateTime getTheDate(C1DateEdit date)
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
        /// Same day-only conversion as getTheDate; isTheDateInvalid uses it for the range
        /// comparison.
        /// </summary>
        private DateTime convertToDateTime(C1DateEdit date)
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
        /// Checks each non-empty combo's text against its backing list in a fixed order. At the
        /// first miss it shows an error, focuses that combo and returns true, so later combos are
        /// not checked. Empty text counts as "no filter" and passes. Matching is exact,
        /// case-sensitive string equality.
        /// </summary>
        private bool isComboInvalid()
        {
            if (cmbDebitAcctNum.Text != string.Empty)
            {
                // The typed text is compared with accountNumber.ToString(), so it must equal that
                // exact text form. This runs before the query builders, which cast SelectedValue
                // to long whenever the text is not empty.
                if (debitCOA.Find(x => x.accountNumber.ToString() == cmbDebitAcctNum.Text) == null)
                {

                    MessageBox.Show("Debit Account Number does not exist.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDebitAcctNum.Focus();
                    return true;
                }
            }

            if (cmbCreditAcctNum.Text != string.Empty)
            {
                if (creditCOA.Find(x => x.accountNumber.ToString() == cmbCreditAcctNum.Text) == null)
                {
                    MessageBox.Show("Credit Account Number does not exist.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    cmbCreditAcctNum.Focus();
                    return true;
                }
            }


            if (cmbVendorIDCode.Text != string.Empty)
            {
                if (vendors.Find(x => x.vendorID == cmbVendorIDCode.Text) == null)
                {
                    MessageBox.Show("Vendor ID Code does not exist.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    cmbVendorIDCode.Focus();
                    return true;
                }
            }


            if (cmbDebitDept.Text != string.Empty)
            {
                if (debitDepts.Find(x => x.departmentID == cmbDebitDept.Text) == null)
                {
                    MessageBox.Show("Department Code does not exist.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    cmbDebitDept.Focus();
                    return true;
                }
            }


            if (cmbCreditDept.Text != string.Empty)
            {
                if (creditDepts.Find(x => x.departmentID == cmbCreditDept.Text) == null)
                {
                    MessageBox.Show("Department Code does not exist.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    cmbCreditDept.Focus();
                    return true;
                }
            }


            if (cmbJournalNum.Text != string.Empty)
            {
                if (journals.Find(x => x.journalID == cmbJournalNum.Text) == null)
                {
                    MessageBox.Show("Journal Number does not exist.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    cmbJournalNum.Focus();
                    return true;
                }
            }

            if (cmbCheckStatus.Text != string.Empty)
            {
                // For a list of strings, FirstOrDefault yields null when no entry matches the
                // typed text.
                if (checkStatus.FirstOrDefault(x => x == cmbCheckStatus.Text) == null)
                {
                    MessageBox.Show("Please select your check status!", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbCheckStatus.Focus();
                    return true;
                }
            }
            return false;
        }
        /// <summary>
        /// Returns false when both dates are blank, which means the whole date range. If only one
        /// is blank, the starting date is checked first and the blank one gets the error. When both
        /// are filled, a start after the end is rejected, while equal days pass because Compare
        /// returns 0.
        /// </summary>
        private bool isTheDateInvalid()
        {
            if (dateStarting.Text == "" && dateEnding.Text == "")
                return false;
            else
            {
                if (dateStarting.Text == "")
                {
                    MessageBox.Show("Please complete starting date!", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    dateStarting.Focus();
                    return true;
                }
                else if (dateEnding.Text == "")
                {
                    MessageBox.Show("Please complete the ending date!", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    dateEnding.Focus();
                    return true;
                }
                else
                {
                    // Both sides are cut to midnight, so times of day cannot make a same-day range
                    // fail.
                    int nCompareDiff = DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));
                    if (nCompareDiff > 0)
                    {
                        MessageBox.Show("Invalid date range. Starting date is greater than the ending date.", "Error input", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        dateEnding.Focus();
                        return true;
                    }
                    else
                        return false;
                }

            }
        }

        /// <summary>
        /// Returns true when the form fails validation, and callers stop on that. Dates are checked
        /// before combos, so only the first problem found is reported.
        /// </summary>
        private bool verifyForm()
        {
            if (isTheDateInvalid())
                return true;
            else if (isComboInvalid())
                return true;

            return false;
        }

        /// <summary>
        /// Builds the same query as btnGLFilterOK_Click but leaves searchActivated as it is, so it
        /// can rerun the current filter from elsewhere.
        /// </summary>
        public void reloadFilterGrid()
        {

            GLFilterOptions filterOptions = new GLFilterOptions();
            if (verifyForm())
                return;


            // Both blank means the full span reported by glc. Because verifyForm has already
            // rejected a single blank date, the else branch always sets both bounds.
            if (dateStarting.Text == string.Empty && dateEnding.Text == string.Empty)
            {
                filterOptions.startDate = glc.getSmallestDate();
                filterOptions.endDate = glc.getBiggestDate();
            }
            else
            {
                if (dateStarting.Text != string.Empty)
                {
                    filterOptions.startDate = getTheDate(dateStarting);
                }
                if (dateEnding.Text != string.Empty)
                {
                    filterOptions.endDate = getTheDate(dateEnding);
                }
            }


            // Each id is set only when its combo has text. The cast unboxes SelectedValue, so the
            // id values must be boxed longs, or an InvalidCastException is thrown.
            if (cmbDebitAcctNum.Text != string.Empty) filterOptions.idDebitCAO = (long)(cmbDebitAcctNum.SelectedValue);
            if (cmbCreditAcctNum.Text != string.Empty) filterOptions.idCreditCAO = (long)cmbCreditAcctNum.SelectedValue;
            if (cmbVendorIDCode.Text != string.Empty) filterOptions.idVendor = (long)(cmbVendorIDCode.SelectedValue);
            if (cmbDebitDept.Text != string.Empty) filterOptions.idDebitDept = (long)(cmbDebitDept.SelectedValue);
            if (cmbCreditDept.Text != string.Empty) filterOptions.idCreditDept = (long)(cmbCreditDept.SelectedValue);
            if (cmbJournalNum.Text != string.Empty) filterOptions.idJournal = (long)(cmbJournalNum.SelectedValue);
            // checkNum is always assigned, including an empty string when the box is blank.
            filterOptions.checkNum = txtCheckNum.Text;
            // decimal.Parse uses the current culture and throws FormatException on text it cannot
            // read as a number.
            if (txtAmount.Text != string.Empty) filterOptions.amount = decimal.Parse(this.txtAmount.Text);
            if (cmbCheckStatus.Text != string.Empty) filterOptions.checkStatus = this.cmbCheckStatus.Text;
            
            // OrderBy is stable, so rows with the same entry date keep the order returned by
            // populateGLEntries. The grid is then cleared before being refilled.
            List<GLFilterTable> yo = glc.populateGLEntries(filterOptions);
            yo = yo.OrderBy(o => o.entryDate).ToList();
            deleteRowsFromGrid();
            fillGrdGLEntries(converToLedgerTable(yo));

        }
        /// <summary>
        /// Sets searchActivated before validation, so the flag is already true even when verifyForm
        /// stops the search. The query is then built exactly as in reloadFilterGrid.
        /// </summary>
        private void btnGLFilterOK_Click(object sender, EventArgs e)
        {
            GLFilterOptions filterOptions = new GLFilterOptions();
            searchActivated = true;
            if (verifyForm())
                return;


            if (dateStarting.Text == string.Empty && dateEnding.Text == string.Empty)
            {
                filterOptions.startDate = glc.getSmallestDate();
                filterOptions.endDate = glc.getBiggestDate();
            }
            else
            {
                if (dateStarting.Text != string.Empty)
                {
                    filterOptions.startDate = getTheDate(dateStarting);
                }
                if (dateEnding.Text != string.Empty)
                {
                    filterOptions.endDate = getTheDate(dateEnding);
                }
            }


            if (cmbDebitAcctNum.Text != string.Empty) filterOptions.idDebitCAO = (long)(cmbDebitAcctNum.SelectedValue);

            if (cmbCreditAcctNum.Text != string.Empty) filterOptions.idCreditCAO = (long)cmbCreditAcctNum.SelectedValue;

            if (cmbVendorIDCode.Text != string.Empty) filterOptions.idVendor = (long)(cmbVendorIDCode.SelectedValue);

            if (cmbDebitDept.Text != string.Empty) filterOptions.idDebitDept = (long)(cmbDebitDept.SelectedValue);

            if (cmbCreditDept.Text != string.Empty) filterOptions.idCreditDept = (long)(cmbCreditDept.SelectedValue);

            if (cmbJournalNum.Text != string.Empty) filterOptions.idJournal = (long)(cmbJournalNum.SelectedValue);

            filterOptions.checkNum = txtCheckNum.Text;

            if (txtAmount.Text != string.Empty) filterOptions.amount = decimal.Parse(this.txtAmount.Text);

            if (cmbCheckStatus.Text != string.Empty) filterOptions.checkStatus = this.cmbCheckStatus.Text;
            List<GLFilterTable> yo = glc.populateGLEntries(filterOptions);
            yo = yo.OrderBy(o => o.entryDate).ToList();
            deleteRowsFromGrid();
            fillGrdGLEntries(converToLedgerTable(yo));
        }

        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {

            // Character 13 is Enter, which moves focus to the next control; marking it handled
            // stops the key from being processed further.
            if (e.KeyChar == (char)13)
            {
                goToNextControl();
                e.Handled = true;
            }

        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                goToNextControl();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Performs the same reset, hide, size restore and reload as btnGLFilterClose_Click.
        /// </summary>
        private void btnGLFilterDone_Click(object sender, EventArgs e)
        {
            searchActivated = false;
            buttonClicked = false;
            tabFilterGL.Visible = false; this.Size = new Size(frmGlEntriesWidth, frmGlEntriesHeight);
            selectedDatesforGrdGLEntries();
        }
        /// <summary>
        /// Closing the calendar counts as finishing the date, so focus moves on without needing
        /// Enter.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            goToNextControl();
        }
        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            goToNextControl();
        }
        /// <summary>
        /// Shared by the combos through sender. Enter opens the drop-down list instead of moving
        /// focus, and picking an item then moves focus through c1Combo_SelectionChangeCommitted.
        /// </summary>
        private void c1Combo_KeyPress(object sender, KeyPressEventArgs e)
        {
            C1Combo cmb = (C1Combo)sender;
            if (e.KeyChar == (char)13)
            {
                cmb.OpenCombo();
                e.Handled = true;
            }

        }

        /// <summary>
        /// Advances focus only once a selection is committed, not on every change while browsing
        /// the list.
        /// </summary>
        private void c1Combo_SelectionChangeCommitted(object sender, EventArgs e)
        {
            goToNextControl();
        }


    }
}
