/*
 * Looks up typed or picked values in lists held by the form and fills the matching cells of the
 * credit entry grid and the cash account combos. A cash account name is matched in coasCash to
 * fill its number. Enter on the date moves into the grid at row 1, column 2. The vendor handlers
 * match an entered vendor ID or name in vendors and write the ID, name and key into columns 5 to
 * 7. They then call accountsFromVendor, which loads that vendor's details and fills grdCredit's
 * account (columns 1 to 3), amount (4) and department (8 and 9). When a lookup fails, the handlers
 * clear cells and move the selection back, and two of them offer a dialog to add the missing
 * record, then reload the list and search again.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Drawing.Imaging;
    using System.Windows.Forms; 
    using C1.Win.C1Input;
    using Business_Layer;
    using C1.Win.C1Ribbon;
    using C1.Win.C1FlexGrid;
    using C1.Win.C1List;
    using WELSANOR;

    public partial class frmGlCreditQuickEntry : C1RibbonForm
    {
        #region Cash Account Handlers

        /// <summary>
        /// Searches coasCash with List.Find, which returns the first match, so when names repeat
        /// the earliest entry wins. On a match the number combo is synced and focus moves to the
        /// date; otherwise the number is cleared and focus goes to cmbAccountNumber.
        /// </summary>
        private void  cmbCashAccountNameHandler()
        {
            ChartOfAccountsTable cash = null;

            cash = coasCash.Find(delegate(ChartOfAccountsTable c) { return c.accountName == cmbCashAccountName.Text; });

            if (cash != null)
            {
                cmbCashAccountNumber.Text = cash.accountNumber.ToString();

                dateEditDate.Focus();
            }
            else
            {
                MessageBox.Show("Account does not exist!", "Add Account", MessageBoxButtons.OK, MessageBoxIcon.Stop);

                cmbCashAccountNumber.Text = string.Empty;
                
                cmbAccountNumber.Focus();
            }
        }

        #endregion

        #region Grid Events/Handlers

        /// <summary>
        /// Handles a vendor ID cell and offers to create a vendor that is missing. keyPress only
        /// matters for an empty ID: true sends the selection to column 4 and false keeps it in
        /// column 5. The lookup compares vendorID exactly, so any difference in case or spacing
        /// counts as not found.
        /// </summary>
        private void VendorIdColHandler(C1FlexGrid grd, string vendorId, bool keyPress)
        {
            string vendor = vendorId;

            initCmbVendorId();

            if (vendor == string.Empty)
            {
                if (keyPress)
                    grd.Select(grd.Row, grd.Cols[4].Index);
                else
                    grd.Select(grd.Row, grd.Cols[5].Index);
            }
            else
            {
                MainVendorTable v = vendors.Find(delegate(MainVendorTable mvt) { return mvt.vendorID == vendor; });

                if (v != null)
                {
                    // Column 5 holds the vendor ID, 6 its name and 7 its key (v.id), and
                    // accountsFromVendor is then called with that key.
                    grd[grd.Row, 5] = v.vendorID;
                    grd[grd.Row, 6] = v.vendorName;
                    grd[grd.Row, 7] = v.id;

                    // Column 9 is selected first, but accountsFromVendor may move the selection
                    // again. It always writes to grdCredit's current row, whichever grid was
                    // passed in.
                    grd.Select(grd.Row, grd.Cols[9].Index);

                    accountsFromVendor(v.id);
                }
                else
                {
                    DialogResult result = MessageBox.Show("Vendor Id does not exist!\nDo you want to add a new vendor?",
                        "Add Vendor", MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                    if (result == DialogResult.Yes)
                    {

                        // The new-vendor form is seeded from cmbVendorId.Text, while the search
                        // after it uses the vendor value that was passed in.
                        frmAddNewMainVendor frmNew = new frmAddNewMainVendor(cmbVendorId.Text);

                        frmNew.VisualStyle = VeltaTec.visualStyle;

                        DialogResult vendorResult = frmNew.ShowDialog();

                        if (vendorResult == DialogResult.OK)
                        {
                            // The vendor list is reloaded before searching again so the record
                            // just saved can be found. If the saved ID differs from vendor,
                            // nothing is written and the selection stays where it was.
                            initCmbVendorId();

                            MainVendorTable newVendor = vendors.Find(delegate(MainVendorTable mvt) { return mvt.vendorID == vendor; });

                            if (newVendor != null)
                            {
                                grd[grd.Row, 5] = newVendor.vendorID;
                                grd[grd.Row, 6] = newVendor.vendorName;
                                grd[grd.Row, 7] = newVendor.id;

                                grd.Select(grd.Row, grd.Cols[9].Index);

                                accountsFromVendor(newVendor.id);
                            }
                        }
                        else
                        {
                            // A cancelled add dialog resets the three vendor cells, with 0 in the
                            // key column, and returns the user to column 5, the same as answering
                            // No.
                            grd[grd.Row, 5] = string.Empty;
                            grd[grd.Row, 6] = string.Empty;
                            grd[grd.Row, 7] = 0;

                            grd.Select(grd.Row, grd.Cols[5].Index);
                        }
                    }
                    else
                    {
                        grd[grd.Row, 5] = string.Empty;
                        grd[grd.Row, 6] = string.Empty;
                        grd[grd.Row, 7] = 0;

                        grd.Select(grd.Row, grd.Cols[5].Index);
                    }
                }
            }
        }

        /// <summary>
        /// Works like the handler above but without the add prompt. An empty ID clears only column
        /// 5 and moves to column 4. An unknown ID shows a stop message, clears column 5 and keeps
        /// the selection there. In both cases columns 6 and 7 keep their old values.
        /// </summary>
        private void vendorIdColHandler(C1FlexGrid grd, string vendorId)
        {
            string vendor = vendorId;

            initCmbVendorId();

            if (vendor == string.Empty)
            {
                grd[grd.Row, 5] = string.Empty;

                grd.Select(grd.Row, grd.Cols[4].Index);
            }
            else
            {
                MainVendorTable v = vendors.Find(delegate(MainVendorTable mvt) { return mvt.vendorID == vendor; });

                if (v != null)
                {
                    grd[grd.Row, 5] = v.vendorID;
                    grd[grd.Row, 6] = v.vendorName;
                    grd[grd.Row, 7] = v.id;

                    grd.Select(grd.Row, grd.Cols[9].Index);

                    accountsFromVendor(v.id);
                }
                else
                {
                    MessageBox.Show("Vendor Id does not exist!", "Add Vendor",
                        MessageBoxButtons.OK, MessageBoxIcon.Stop);

                    grd[grd.Row, 5] = string.Empty;

                    grd.Select(grd.Row, grd.Cols[5].Index);
                }
            }
        }

        /// <summary>
        /// Matches on vendorName instead of vendorID and takes the first vendor with that exact
        /// name when several share it.
        /// </summary>
        private void vendorDescriptionColHandler(C1FlexGrid grd, string vendorDescription)
        {
            string vendorDesc = vendorDescription;

            MainVendorTable v = vendors.Find(delegate(MainVendorTable mvt) { return mvt.vendorName == vendorDesc; });

            if (v != null)
            {
                grd[grd.Row, 5] = v.vendorID;
                grd[grd.Row, 6] = v.vendorName;
                grd[grd.Row, 7] = v.id;

                grd.Select(grd.Row, grd.Cols[9].Index);

                accountsFromVendor(v.id);
            }
            else
            {
                // With no match, column 5 becomes an empty string and column 6 null, and the user
                // stays in the name column; column 7 keeps its old key.
                grd[grd.Row, 5] = string.Empty;
                grd[grd.Row, 6] = null;

                grd.Select(grd.Row, grd.Cols[6].Index);
            }
        }

        private void accountNameColHandler(C1FlexGrid grd, string accountName)
        {
            string account = accountName;

            // An empty name leaves the row untouched, with no lookup and no change of selection.
            if (account == string.Empty)
                return;

            ChartOfAccountsTable c = coas.Find(delegate(ChartOfAccountsTable coa) { return coa.accountName == account; });

            if (c != null)
            {
                // Column 2 gets the account number, 3 the name and 1 the account id, and then the
                // selection jumps to the department column 8.
                grd[grd.Row, 2] = c.accountNumber;
                grd[grd.Row, 3] = c.accountName;
                grd[grd.Row, 1] = c.id;

                grd.Select(grd.Row, grd.Cols[8].Index);
            }
            else
            {
                DialogResult result = MessageBox.Show("Account Name does not exist!\nDo you want to add a new account name?",
                    "Add Account", MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (result == DialogResult.Yes)
                {
                    // The add form is seeded from cmbAccountName.Text, not from the grid value.
                    // After OK, initCmbAccounts reloads coas and the search is repeated with the
                    // grid value, so if the two names differ the row is left unchanged. Cancelling
                    // the dialog also leaves the row as it was.
                    frmAddNewAccount frmNew = new frmAddNewAccount(0, "General", string.Empty, cmbAccountName.Text);

                    frmNew.VisualStyle = VeltaTec.visualStyle;

                    DialogResult accountResult = frmNew.ShowDialog();

                    if (accountResult == DialogResult.OK)
                    {
                        initCmbAccounts();

                        ChartOfAccountsTable coa = coas.Find(delegate(ChartOfAccountsTable item) { return item.accountName == account; });

                        if (coa != null)
                        {
                            grd[grd.Row, 2] = coa.accountNumber;
                            grd[grd.Row, 3] = coa.accountName;
                            grd[grd.Row, 1] = coa.id;

                            grd.Select(grd.Row, grd.Cols[8].Index);
                        }
                    }
                }
                else
                {
                    // Answering No clears only the account number cell and returns the selection
                    // to column 2; columns 1 and 3 keep their values.
                    grd[grd.Row, 2] = string.Empty;

                    grd.Select(grd.Row, grd.Cols[2].Index);
                }
            }
        }

        #endregion

        #region Modified Methods

        /// <summary>
        /// Fills the current row of grdCredit from the detail rows that
        /// glc.populateMainVendorDetails returns for the given vendor key.
        /// </summary>
        private void accountsFromVendor(long id)
        {
            List<MainVendorDetailsTable> vDetail = glc.populateMainVendorDetails(id);

            // Only the first detail whose credit flag is false is used, and any later ones are
            // ignored.
            MainVendorDetailsTable vendorDetail =
                vDetail.Find(delegate(MainVendorDetailsTable mdt) { return !mdt.credit; });

            MainDepartmentsTable dept = null;

            if (vendorDetail != null)
            {
                ChartOfAccountsTable cAcct = coas.Find(delegate(ChartOfAccountsTable coa) { return coa.id == vendorDetail.chartOfAccountsId; });

                // If the detail points at an account that is missing from coas, the row and the
                // selection are left as they are.
                if (cAcct != null)
                {
                    grdCredit[grdCredit.Row, 2] = cAcct.accountNumber;
                    grdCredit[grdCredit.Row, 3] = cAcct.accountName;
                    grdCredit[grdCredit.Row, 1] = cAcct.id;
                    // The amount gets thousands separators and two decimals, so 1234.5 shows as
                    // 1,234.50 and zero as 0.00.
                    grdCredit[grdCredit.Row, 4] = vendorDetail.amount.ToString("#,##0.00");

                    // The total is recalculated only when the prefilled amount is nonzero.
                    if (vendorDetail.amount != decimal.Zero)
                        setTotalAmount(grdCredit);

                    dept = depts.Find(delegate(MainDepartmentsTable dpt) { return dpt.id == vendorDetail.departmentID; });

                    if (dept != null)
                    {
                        grdCredit[grdCredit.Row, 8] = dept.departmentID;
                        grdCredit[grdCredit.Row, 9] = dept.id;

                        // When account, amount and department are all prefilled, the user is sent
                        // straight to the account name column of the next row.
                        grdCredit.Select(grdCredit.Row + 1, grdCredit.Cols[3].Index);
                    }
                    else
                    {
                        // With no matching department the selection stays on this row: column 8
                        // for a zero amount, column 9 otherwise.
                        if (vendorDetail.amount == decimal.Zero)
                            grdCredit.Select(grdCredit.Row, grdCredit.Cols[8].Index);
                        else
                            grdCredit.Select(grdCredit.Row, grdCredit.Cols[9].Index);
                    }


                }
            }
            else
            {
                // Without a "D" detail the account, amount and department cells are blanked, and
                // the account id in column 1 and the department id in column 9 are cleared.
                grdCredit[grdCredit.Row, 2] = string.Empty;
                grdCredit[grdCredit.Row, 3] = string.Empty;
                grdCredit[grdCredit.Row, 8] = string.Empty;
                grdCredit[grdCredit.Row, 4] = string.Empty;
                grdCredit[grdCredit.Row, 1] = null;
                grdCredit[grdCredit.Row, 9] = null;
            }
        }

        /// <summary>
        /// Enter reloads the cash account list, then opens the dropdown when nothing is typed or
        /// checks the typed number. With no cash accounts at all, focus stays on this combo.
        /// Setting Handled stops the control from processing the Enter key any further.
        /// </summary>
        private void cmbCashAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char) Keys.Enter)
            {
                initCmbCashAccountNumber();

                if (coasCash.Count != 0)
                {
                    if (cmbCashAccountNumber.Text == "")
                        cmbCashAccountNumber.OpenCombo();
                    else
                        cmbCashAccountNumberHandler();
                }
                else
                    cmbCashAccountNumber.Focus();

                e.Handled = true;
            }
        }

        private void cmbCashAccountNumber_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbCashAccountNumber();
        }

        /// <summary>
        /// A committed pick with text runs the number handler. An empty pick makes SendKeys queue
        /// an F6 keystroke to whichever control has focus.
        /// </summary>
        private void cmbCashAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbCashAccountNumber.Text != "")
                cmbCashAccountNumberHandler();
            else
            {
                SendKeys.Send("{F6}");
            }
        }

        /// <summary>
        /// Same pattern as the number combo, but an empty pick sends F7.
        /// </summary>
        private void cmbCashAccountName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbCashAccountName.Text != "")
                cmbCashAccountNameHandler();
            else
            {
                SendKeys.Send("{F7}");
            }
        }

        private void cmbCashAccountName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char) Keys.Enter)
            {
                initCmbCashAccountName();

                // The emptiness test reads coasAcctName, while cmbCashAccountNameHandler searches
                // coasCash. If coasAcctName is empty, focus goes straight to the date.
                if (coasAcctName.Count != 0)
                {
                    if (cmbCashAccountName.Text == "")
                        cmbCashAccountName.OpenCombo();
                    else
                        cmbCashAccountNameHandler();
                }
                else
                    dateEditDate.Focus();

                e.Handled = true;
            }
        }

        private void dateEditDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Closing the date dropdown moves the grid selection to row 1, column 2 but leaves
            // focus where it is.
            grdCredit.Select(1, grdCredit.Cols[2].Index);
        }

        private void dateEditDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char) Keys.Enter)
            {
                // Unlike closing the dropdown, Enter also gives the grid focus before it selects
                // row 1, column 2.
                grdCredit.Focus();
                grdCredit.Select(1, grdCredit.Cols[2].Index);
                e.Handled = true;
            }
        }
        #endregion
    }
}
