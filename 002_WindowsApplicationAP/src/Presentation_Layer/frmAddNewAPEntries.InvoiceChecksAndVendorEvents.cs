/*
 * Validates an invoice entry form and keeps its vendor, date and grid fields in step with the
 * vendor the user picks. verifyFormNotPassed runs its checks in a fixed order and stops at the
 * first one that returns true. Each check shows its own message box and moves focus to the control
 * at issue. The vendor code and vendor name combos each resolve a vendor from the shared vendors
 * list and pass it through SetInvoiceDates. They then fill the other vendor field, the address,
 * the reference number and, when apLedgerId is zero, the line grid. The account, description and
 * department combos live inside the grid and hand committed selections to per-column handlers.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using System;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAddNewAPEntries
    {
        /// <summary>
        /// Checks rows 1 through Count-2 of the grid, so row 0 and the last row are never examined;
        /// with 5 rows, rows 1, 2 and 3 are checked. At the first bad cell it shows a message,
        /// focuses the grid, selects that cell and returns true, so later rows go unchecked.
        /// </summary>
        private bool isGridCellsInputInvalid(C1FlexGrid grd)
        {
            string validStr = string.Empty;
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                // Null cells are skipped here and empty strings just below, so this method does
                // not report a blank account.
                if (grd[i, "AccountNumber"] != null)
                {
                    validStr = grd[i, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157614)].ToString();
                    if (validStr != "")
                    {
                        // parseForValidInput signals failure by returning the text "Invalid
                        // Entry", which is compared literally.
                        validStr = parseForValidInput(validStr);
                        if (validStr.Equals("Invalid Entry"))
                        {
                            MessageBox.Show("Invalid Account Number");
                            grd.Focus();
                            grd.Select(i, grd.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157700)].Index);
                            return true;
                        }
                        // The cleaned text is parsed as a float and matched against each chart
                        // entry's accountNumber. Find gives the first match or null, and null
                        // leads to the not-found message.
                        ChartOfAccounts coa = coas.Find((cChartOfAccount) => cChartOfAccount.accountNumber == float.Parse(validStr));
                        if (coa == null)
                        {
                            MessageBox.Show(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157724));
                            grd.Focus();
                            grd.Select(i, grd.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157862)].Index);
                            return true;
                        }
                    }
                }
                // This second cell gets formatValidInput before parseForValidInput, and only the
                // parse result is tested; no lookup against coas follows.
                if (grd[i, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157886)] != null)
                {
                    validStr = grd[i, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157908)].ToString();
                    if (validStr != "")
                    {
                        validStr = formatValidInput(validStr);
                        validStr = parseForValidInput(validStr);
                        if (validStr.Equals("Invalid Entry"))
                        {
                            MessageBox.Show(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(157936));
                            grd.Focus();
                            grd.Select(i, grd.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(158026)].Index);
                            return true;
                        }
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Returns true only when the user declines. PelveZo.isDateBefore is given just the year of
        /// the control's value, and a Yes answer accepts the date by returning false. Focus goes to
        /// invoiceDate before the answer is read, then to the passed control on No. The cast of
        /// Value to DateTime relies on verifyFormNotPassed having run isDateEmpty first.
        /// </summary>
        public bool isDateBeforeInvoiceDate(C1DateEdit date)
        {
            PelveZo amUtilities = new PelveZo();
            if (amUtilities.isDateBefore(((DateTime)date.Value).Year))
            {
                var confirmResult = MessageBox.Show("The year is more than 7 years ago. Do you wish to continue?", "Confirm Date Change", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                invoiceDate.Focus();
                if (confirmResult == DialogResult.Yes)
                {
                    return false;
                }
                else
                {
                    date.Focus();
                    return true;
                }
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Same flow as isDateBeforeInvoiceDate, except that focus first moves to invoiceDueDate.
        /// </summary>
        public bool isDateBeforeInvoiceDueDate(C1DateEdit date)
        {
            PelveZo amUtilities = new PelveZo();
            if (amUtilities.isDateBefore(((DateTime)date.Value).Year))
            {
                var confirmResult = MessageBox.Show("The year is more than 7 years ago. Do you wish to continue?", "Confirm Date Change", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                invoiceDueDate.Focus();
                if (confirmResult == DialogResult.Yes)
                {
                    return false;
                }
                else
                {
                    date.Focus();
                    return true;
                }
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Only the year reaches PelveZo.checkExpirationDate. A true result shows a stop message
        /// and returns true, with no option to continue.
        /// </summary>
        private bool isDateExpired(C1DateEdit date)
        {
            PelveZo amUtilities = new PelveZo();
            if (amUtilities.checkExpirationDate(((DateTime)date.Value).Year))
            {
                MessageBox.Show("The Program has Expired", "Program Expired", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                date.Focus();
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Returns false at once when apSetup.allowDuplicateInvoiceNumber is set. Otherwise the
        /// number is matched exactly, case included, against the invoiceNumbers list.
        /// </summary>
        private bool DuplicateInvoiceNumber(string invoiceNumber)
        {
            bool issue = false;
            if (apSetup.allowDuplicateInvoiceNumber)
                return false;

            string tmpInvoiceNumber = invoiceNumbers.Find((cInvNumber) => cInvNumber == invoiceNumber);

            // With apLedgerId zero, any match is a duplicate. With a nonzero apLedgerId the number
            // is first compared with invoiceNumberForUpdate, so an entry that keeps its own number
            // is not flagged against itself.
            if (apLedgerId == 0)
            {
                if (tmpInvoiceNumber != null)
                {
                    MessageBox.Show(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(158712), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(158840), MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    txtInvoiceNumber.Focus();
                    issue = true;
                }
            }

            else
            {
                // Compares the text box rather than the parameter; verifyFormNotPassed passes the
                // text box value, so the two agree there.
                if (txtInvoiceNumber.Text == invoiceNumberForUpdate)
                    return false;

                if (tmpInvoiceNumber != null)
                {
                    MessageBox.Show(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(158856), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(158984), MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    txtInvoiceNumber.Focus();
                    issue = true;
                }
            }
            return issue;
        }

        /// <summary>
        /// Only an exactly empty string fails; a number made of spaces passes.
        /// </summary>
        private bool EmptyInvoiceNumber(string invoiceNumber)
        {
            bool empty = false;
            if (invoiceNumber == string.Empty)
            {
                MessageBox.Show(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159000), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159058), MessageBoxButtons.OK, MessageBoxIcon.Warning);
                txtInvoiceNumber.Focus();
                empty = true;
            }
            return empty;
        }

        /// <summary>
        /// Runs each check in order and returns true at the first failure, so the user sees one
        /// message per attempt. The empty-date checks come before every check that casts a date
        /// control's Value. The due-date ordering check comes before the old-year prompts, so a
        /// reversed pair is reported without asking about the year. The duplicate-number lookup
        /// runs last.
        /// </summary>
        private bool verifyFormNotPassed()
        {
            if (isCmbVendorEmpty())
                return true;

            if (isCmbVendorInValid())
                return true;

            if (EmptyInvoiceNumber(txtInvoiceNumber.Text))
                return true;

            if (isDateEmpty(invoiceDate))
                return true;

            if (isDateEmpty(invoiceDueDate))
                return true;

            if (IsDueDateBeforeInvoiceDate(ConvertToDateTime(invoiceDate), ConvertToDateTime(invoiceDueDate)))
                return true;

            if (isDateBeforeInvoiceDate(invoiceDate))
                return true;

            if (isDateBeforeInvoiceDueDate(invoiceDueDate))
                return true;

            if (isDateExpired(invoiceDate))
                return true;

            if (isDateExpired(invoiceDueDate))
                return true;

            if (isGridCellsInputInvalid(grd))
                return true;

            if (isGridCellsEmpty(grd))
                return true;

            if (DuplicateInvoiceNumber(txtInvoiceNumber.Text))
                return true;

            return false;
        }

        /// <summary>
        /// Rebuilds the value from its year, month and day, dropping any time of day. A value at
        /// 14:30 becomes midnight of the same day, so IsDueDateBeforeInvoiceDate compares whole
        /// days.
        /// </summary>
        private DateTime ConvertToDateTime(C1DateEdit date)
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
        /// Rejects a due date earlier than the invoice date. For example, an invoice dated the 31st
        /// with a due date of the 1st returns true and shows the conflict message, whose text
        /// speaks of the reverse.
        /// </summary>
        public bool IsDueDateBeforeInvoiceDate(DateTime invoiceDate, DateTime dueDate)
        {
            if (invoiceDate > dueDate)
            {
                MessageBox.Show("Invoice Due Date should not be greater than the Invoice Date", "Invoice Date Conflict", MessageBoxButtons.OK, MessageBoxIcon.Error);
                invoiceDueDate.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// Adds vendor.paymentTerms days to the invoice date and formats the result with
        /// ToShortDateString in the current culture; terms of 30 give a due date 30 days later. A
        /// null vendor yields an empty string, which clears the due date field.
        /// </summary>
        private string SetInvoiceDueDate(MainVendor vendor, DateTime invoiceDate)
        {
            string invoiceDueDate = string.Empty;
            if (vendor != null)
            {
                invoiceDueDate = invoiceDate.AddDays(vendor.paymentTerms).ToShortDateString();
            }
            return invoiceDueDate;
        }
        /// <summary>
        /// Acts only when apSetup.useCurrentDateForInvoiceDate is set. The invoice date becomes
        /// today, and the due date is derived from today only if apSetup.useVendorPaymentTerms is
        /// also set.
        /// </summary>
        private void SetInvoiceDates(MainVendor vendor)
        {
            if (apSetup.useCurrentDateForInvoiceDate)
            {
                invoiceDate.Text = DateTime.Today.ToShortDateString();
                if (apSetup.useVendorPaymentTerms)
                    invoiceDueDate.Text = SetInvoiceDueDate(vendor, DateTime.Today);
                txtInvoiceNumber.Focus();
            }
        }
        /// <summary>
        /// Recomputes the due date from the typed invoice date when vendor payment terms are in
        /// use; otherwise it only moves focus to the due date for manual entry.
        /// </summary>
        private void SetInvoiceDates()
        {
            if (apSetup.useVendorPaymentTerms)
            {
                // With no vendor code or name there are no terms to apply, so the invoice date is
                // cleared and focus goes back to the vendor code.
                if (cmbVendorCode.Text == string.Empty && cmbVendorName.Text == string.Empty)
                {
                    MessageBox.Show("Please select a Vendor", "Vendor Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    invoiceDate.Text = string.Empty;
                    cmbVendorCode.Focus();
                }
                else
                {
                    // Convert.ToInt64 turns a null SelectedValue into 0, so with no selection only
                    // a vendor whose id is 0 can match.
                    MainVendor vendor = vendors.Find((cVendor) => cVendor.id == Convert.ToInt64(cmbVendorCode.SelectedValue));
                    if (vendor != null)
                    {
                        // Convert.ToDateTime parses the date text with the current culture.
                        invoiceDueDate.Text = SetInvoiceDueDate(vendor, Convert.ToDateTime(invoiceDate.Text));
                    }
                    else
                    {
                        // An unmatched code with a non-empty name falls through without touching
                        // the due date. An empty name returns early, so focus stays on the vendor
                        // code.
                        if (cmbVendorName.Text == string.Empty)
                        {
                            MessageBox.Show("Please select a Vendor", "Vendor Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            invoiceDate.Text = string.Empty;
                            cmbVendorCode.Focus();
                            return;
                        }
                    }
                    // Focus moves to the due date when no code is shown, otherwise on to the item
                    // description.
                    if (cmbVendorCode.Text == string.Empty)
                        invoiceDueDate.Focus();
                    else
                        txtItemDescription.Focus();
                }
            }
            else
                invoiceDueDate.Focus();
        }

        /// <summary>
        /// Opens the vendor form for the vendor whose vendorID string equals the typed code, or
        /// with id 0 when none matches. On OK the returned vendorCode goes into the combo,
        /// initCmbVendorCode runs, and SetVendorEntry then resolves the vendor from SelectedValue.
        /// On cancel focus goes to the code combo if it is empty, else to the invoice number.
        /// </summary>
        private void F6KeyPressedHandler()
        {
            frmAddNewMainVendor newVendor = null;
            MainVendor currentVendor = vendors.Find((vendor) => vendor.vendorID == cmbVendorCode.Text);
            if (currentVendor != null)
                newVendor = new frmAddNewMainVendor(currentVendor.id);
            else
                newVendor = new frmAddNewMainVendor(0);


            newVendor.VisualStyle = APGlobalVariables.visualStyle;
            DialogResult result = newVendor.ShowDialog();
            if (result == DialogResult.OK)
            {
                if (newVendor.vendorCode == string.Empty)
                    cmbVendorCode.Text = string.Empty;
                else
                    cmbVendorCode.Text = newVendor.vendorCode;
                initCmbVendorCode();
                SetVendorEntry();
            }
            else
            {
                if (cmbVendorCode.Text == string.Empty)
                    cmbVendorCode.Focus();
                else
                    txtInvoiceNumber.Focus();
            }
        }

        private void CmbVendorCodeSelectionChangeComittedHandler()
        {
            SetVendorEntry();
        }

        /// <summary>
        /// Looks the vendor up by the numeric id in cmbVendorCode.SelectedValue and does nothing
        /// when none matches. Dates are set first, then the name, address, reference number and,
        /// only while apLedgerId is zero, the grid lines from fillGrdFromVendor. An idAddressInfo
        /// of 0 leaves txtAddress as it was.
        /// </summary>
        private void SetVendorEntry()
        {
            MainVendor vendor = null;
            vendor = vendors.Find((cAPVendor) => cAPVendor.id == Convert.ToInt64(cmbVendorCode.SelectedValue));
            if (vendor != null)
            {
                SetInvoiceDates(vendor);
                cmbVendorName.Text = vendor.vendorName;
                if (vendor.idAddressInfo != 0)
                {
                    txtAddress.Visible = true;
                    vendorAddressDisplay(vendor.idAddressInfo);
                }
                txtReferenceNo.Text = vendor.accountNumber;
                if (apLedgerId == 0)
                    fillGrdFromVendor(vendor.id);
                txtInvoiceNumber.Focus();
            }
        }
        /// <summary>
        /// Resolves a vendor from the typed name, trimmed of trailing spaces only and matched
        /// case-sensitively against vendorName.
        /// </summary>
        private void cmbVendorNameHandler()
        {
            bool nameMatch = false;
            MainVendor vendor = null;

            string test = cmbVendorName.Text.TrimEnd(' ');
            foreach (MainVendor vend in vendors)
            {
                if (vend.vendorName == test)
                {
                    nameMatch = true;
                    break;
                }
            }
            if (nameMatch)
            {
                // Without a list selection, the selectedValue field kept from an earlier selection
                // picks among vendors sharing a name. With two vendors named X, ids 4 and 9, and
                // selectedValue "9", id 9 is used. If no vendor has both that id and name, or
                // selectedValue is empty, the first vendor named X in the list is taken.
                if (cmbVendorName.SelectedValue == null)
                {
                    if (selectedValue == "")
                    {
                        vendor = vendors.Find((cAPVendor) => cAPVendor.vendorName == test);
                    }
                    else
                        vendor = vendors.Find((cAPVendor) => cAPVendor.id == Convert.ToInt64(selectedValue) && cAPVendor.vendorName == test) ?? vendors.Find((cAPVendor) => cAPVendor.vendorName == test);
                }
                else
                {
                    // A real selection is looked up by id, and its value is stored in
                    // selectedValue for later typed entries.
                    vendor = vendors.Find((cAPVendor) => cAPVendor.id == Convert.ToInt64(cmbVendorName.SelectedValue));
                    selectedValue = Convert.ToString(cmbVendorName.SelectedValue);
                }
            }

            // Same fill as SetVendorEntry, except that the vendor code is set from vendor.vendorID
            // instead of the name.
            if (vendor != null)
            {
                SetInvoiceDates(vendor);
                cmbVendorCode.Text = vendor.vendorID;
                if (vendor.idAddressInfo != 0)
                {
                    txtAddress.Visible = true;
                    vendorAddressDisplay(vendor.idAddressInfo);
                }
                if (apLedgerId == 0)
                    fillGrdFromVendor(vendor.id);
                txtReferenceNo.Text = vendor.accountNumber;
                txtInvoiceNumber.Focus();
            }
            else
            {
                // An unknown name clears the code and only sets the invoice date to today when
                // configured; the due date and grid are not changed.
                cmbVendorCode.Text = string.Empty;
                SetInvoicesDatesCmbVendorNameKeyPress();
                txtInvoiceNumber.Focus();
            }
        }

        private void cmbVendorNameHandlerOld()
        {
            MainVendor vendor = null;

            vendor = vendors.Find((cAPVendor) => cAPVendor.id == Convert.ToInt64(cmbVendorName.SelectedValue));
            if (vendor != null)
            {
                SetInvoiceDates(vendor);
                cmbVendorCode.Text = vendor.vendorID;
                if (vendor.idAddressInfo != 0)
                {
                    txtAddress.Visible = true;
                    vendorAddressDisplay(vendor.idAddressInfo);
                }
                if (apLedgerId == 0)
                    fillGrdFromVendor(vendor.id);
                txtInvoiceNumber.Focus();
            }
            else
            {
                cmbVendorCode.Text = string.Empty;
                SetInvoicesDatesCmbVendorNameKeyPress();
                txtInvoiceNumber.Focus();
            }
        }

        /// <summary>
        /// Unlike SetInvoiceDates(vendor), this sets only the invoice date and never the due date,
        /// since no vendor terms are known.
        /// </summary>
        private void SetInvoicesDatesCmbVendorNameKeyPress()
        {
            if (apSetup.useCurrentDateForInvoiceDate)
            {
                invoiceDate.Text = DateTime.Today.ToShortDateString();
            }
        }
        /// <summary>
        /// Handles Enter on a typed vendor code, clearing keyPressEnter first. A match fills the
        /// form the same way SetVendorEntry does.
        /// </summary>
        private void CmbVendorCodeKeyEnterHandler()
        {
            MainVendor vendor = null;
            keyPressEnter = false;
            vendor = vendors.Find((cAPVendor) => cAPVendor.id == Convert.ToInt64(cmbVendorCode.SelectedValue));
            if (vendor != null)
            {
                SetInvoiceDates(vendor);
                cmbVendorName.Text = vendor.vendorName;
                if (vendor.idAddressInfo != 0)
                {
                    txtAddress.Visible = true;
                    vendorAddressDisplay(vendor.idAddressInfo);
                }
                txtReferenceNo.Text = vendor.accountNumber;
                if (apLedgerId == 0)
                    fillGrdFromVendor(vendor.id);
                txtInvoiceNumber.Focus();
            }
            else
            {
                // On Yes the vendor form opens with the typed code. If it is saved, the combo is
                // reloaded and SetVendorEntry fills the form; if it is cancelled, the name is
                // cleared but the typed code stays. On No both fields are cleared. In both
                // no-vendor outcomes focus returns to the code combo.
                DialogResult result = MessageBox.Show("This Vendor ID number does not exist. Yes to add new vendor, No to clear field",
                        "Vendor not found", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    frmAddNewMainVendor newVendor = new frmAddNewMainVendor(cmbVendorCode.Text);
                    newVendor.VisualStyle = APGlobalVariables.visualStyle;
                    DialogResult newResult = newVendor.ShowDialog();
                    if (newResult == DialogResult.OK)
                    {
                        cmbVendorCode.Text = newVendor.vendorCode;
                        initCmbVendorCode();
                        SetVendorEntry();
                    }
                    else
                    {
                        if (cmbVendorName.Text != string.Empty)
                            cmbVendorName.Text = string.Empty;
                        cmbVendorCode.Focus();
                    }
                }
                else
                {
                    cmbVendorCode.Text = string.Empty;
                    if (cmbVendorName.Text != string.Empty)
                        cmbVendorName.Text = string.Empty;
                    cmbVendorCode.Focus();
                }
            }
        }

        /// <summary>
        /// Runs initCmbDept, then looks up the committed text by departmentID. On a match it writes
        /// both the departmentID and the numeric id into the current row, then moves the selection
        /// one row down. No match leaves the row unchanged.
        /// </summary>
        private void DeptColHandlerUsingMouse(C1FlexGrid grd, string department)
        {
            initCmbDept();
            MainDepartments dept = depts.Find((cDept) => cDept.departmentID == department);
            if (dept != null)
            {
                grd[grd.Row, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159464)] = dept.departmentID;
                grd[grd.Row, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159482)] = dept.id;
                grd.Select(grd.Row + 1, grd.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159504)].Index);
            }
        }

        /// <summary>
        /// Enter (character 13) runs initCmbVendorCode, then opens the drop-down when nothing is
        /// typed or resolves the typed code. Setting e.Handled keeps the combo from processing
        /// Enter further.
        /// </summary>
        private void cmbVendorCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                initCmbVendorCode();
                if (vendors.Count != 0 || (vendors.Count == 0))
                {
                    if (cmbVendorCode.Text == "")
                        cmbVendorCode.OpenCombo();
                    else
                    {
                        keyPressEnter = true;
                        CmbVendorCodeKeyEnterHandler();
                    }
                }
                else
                    cmbVendorName.Focus();
                e.Handled = true;

            }
        }

        /// <summary>
        /// When keyPressEnter is true, the Enter path is treated as handling this selection, so
        /// SetVendorEntry is not run from here. The flag is cleared afterwards in every case.
        /// </summary>
        private void cmbVendorCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorCode.Text != "")
            {
                if (!keyPressEnter)
                {
                    CmbVendorCodeSelectionChangeComittedHandler();
                }
            }
            else
            {
                // An empty code sends a key sequence through SendKeys instead of resolving a
                // vendor.
                SendKeys.Send(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159528));
            }
            keyPressEnter = false;
        }

        /// <summary>
        /// Runs initCmbVendorCode on each mouse down on the combo.
        /// </summary>
        private void cmbVendorCode_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorCode();
        }

        /// <summary>
        /// Enter runs initCmbVendorName and, only when vendors is non-empty, opens the drop-down
        /// for an empty name or resolves the typed one. Enter is swallowed either way.
        /// </summary>
        private void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                initCmbVendorName();
                if (vendors.Count != 0)
                {
                    if (cmbVendorName.Text == "")
                        cmbVendorName.OpenCombo();
                    else
                        cmbVendorNameHandler();
                }
                e.Handled = true;
            }
        }

        /// <summary>
        /// Committed names go through cmbVendorNameHandler; an empty name sends keys through
        /// SendKeys instead.
        /// </summary>
        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorName.Text != "")
                cmbVendorNameHandler();
            else
            {
                SendKeys.Send(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(159542));
            }
        }
        private void cmbVendorName_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorName();
        }

        /// <summary>
        /// Enter is swallowed here; the account is applied only on SelectionChangeCommitted.
        /// </summary>
        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
                e.Handled = true;
        }

        /// <summary>
        /// The combo's Parent is cast to C1FlexGrid, so the combo must be hosted in the grid or the
        /// cast throws InvalidCastException.
        /// </summary>
        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            AccountColHandler(((C1FlexGrid)cmbAccounts.Parent), cmbAccounts.Text);
        }

        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbAccounts();
        }

        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
                e.Handled = true;
        }

        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Hands the committed description and the host grid to AccountNameColHandler, in the
            // same way as the account combo.
            AccountNameColHandler(((C1FlexGrid)cmbDescription.Parent), cmbDescription.Text);
        }

        private void cmbDescription_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDescriptions();
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
                e.Handled = true;
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // DeptColHandlerUsingMouse runs initCmbDept before matching the committed text.
            DeptColHandlerUsingMouse(((C1FlexGrid)cmbDept.Parent), cmbDept.Text);
        }
    }
}
