/*
 * Handles the vendor entry form's input: Enter-key focus chaining, highlight colours for focused
 * controls and grid cells, validation of the debit and credit grids, and saving. btnOK_Click
 * drives the save: it checks the vendor name, runs IsGridCellsInputInvalid on grdDebit and then
 * grdCredit, and rejects a duplicate vendor ID for a new vendor. It then calls
 * UpdateMainVendorInfo for an existing vendor, or validates the numeric fields and calls
 * SaveVendorInfo for a new one. SaveVendorInfo stores the address, then the vendor, and then turns
 * each grid's rows into detail records through GetDataFromGrid using the vendor's id. Both grids
 * share the same event handlers, which cast sender to C1FlexGrid, and GetDataFromGrid tells the
 * grids apart by their Name.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1List;
using WELSANOR;

namespace WindowsApplication_GL.Presentation_Layer
{
    using ProtectedStrings = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv;

    public partial class frmAddNewMainVendor : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Builds one detail record per grid row, reading the account id, amount, department id and
        /// record id from columns addressed by key. It keeps only rows whose account id ended up
        /// non-zero, so a row left blank in the account column is dropped. Each kept record carries
        /// idVendor and a credit flag chosen from the grid's Name.
        /// </summary>
        private List<MainVendorDetailsTable> GetDataFromGrid(C1FlexGrid grd, long idVendor)
        {
            List<MainVendorDetailsTable> mainVendorDetailsList = new List<MainVendorDetailsTable>();
            MainVendorDetailsTable mainVendorDetail = null;
            string amountStr = string.Empty;
            // Row 0 and the final row (index Rows.Count - 1) are never read; with 5 rows, i runs
            // from 1 to 3.
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                mainVendorDetail = new MainVendorDetailsTable();
                // Each field is read only when its cell is non-null and its text is non-empty;
                // otherwise the record keeps that property's default value.
                if (grd[i, ProtectedStrings.eHJNYN113(179086)] != null)
                {
                    if (grd[i, ProtectedStrings.eHJNYN113(179114)].ToString() != "")
                    {
                        mainVendorDetail.chartOfAccountsId = long.Parse(grd[i, ProtectedStrings.eHJNYN113(179142)].ToString());
                    }
                }
                if (grd[i, ProtectedStrings.eHJNYN113(179170)] != null)
                {
                    if (grd[i, ProtectedStrings.eHJNYN113(179192)].ToString() != "")
                    {
                        amountStr = grd[i, ProtectedStrings.eHJNYN113(179214)].ToString();
                        // When the marker string is present, the text is split on '(' and ')' and
                        // element 1, the part inside the first parentheses, is put behind a fixed
                        // prefix; for "(150.00)" the split gives "", "150.00", "" and "150.00" is
                        // kept.
                        if (amountStr.Contains(ProtectedStrings.eHJNYN113(179236))) amountStr = ProtectedStrings.eHJNYN113(179242) + amountStr.Split(new char[] { '(', ')' })[1];
                        mainVendorDetail.amount = decimal.Parse(amountStr);
                    }
                }
                if (grd[i, ProtectedStrings.eHJNYN113(179248)] != null)
                {
                    if (grd[i, ProtectedStrings.eHJNYN113(179270)].ToString() != "")
                    {
                        mainVendorDetail.departmentID = long.Parse(grd[i, ProtectedStrings.eHJNYN113(179292)].ToString());
                    }
                }
                if (grd[i, ProtectedStrings.eHJNYN113(179314)] != null)
                {
                    if (grd[i, ProtectedStrings.eHJNYN113(179328)].ToString() != "")
                    {
                        mainVendorDetail.id = long.Parse(grd[i, ProtectedStrings.eHJNYN113(179342)].ToString());
                    }
                }
                // Looks up the stored record by the id read from the grid, which is 0 for a row
                // that had no id, and copies its createDate and changeDate so an edited row keeps
                // its stored dates.
                MainVendorDetailsTable mainVendorDetailCreateDateInfo = glc.PopulateMainVendorDetailsById(mainVendorDetail.id);
                if (mainVendorDetailCreateDateInfo != null)
                {
                    mainVendorDetail.createDate = mainVendorDetailCreateDateInfo.createDate;
                    mainVendorDetail.changeDate = mainVendorDetailCreateDateInfo.changeDate;
                }

                // Id 0 marks a new row, so it gets today's createDate; any other id keeps the
                // looked-up createDate and gets today's changeDate.
                if (mainVendorDetail.id == 0) mainVendorDetail.createDate = DateTime.Today;
                else mainVendorDetail.changeDate = DateTime.Today;
                mainVendorDetail.vendorID = idVendor;
                // The credit flag depends on which grid is passed; a grid whose Name matches
                // neither key leaves credit at its default.
                if (grd.Name == ProtectedStrings.eHJNYN113(179356)) mainVendorDetail.credit = false;
                else if (grd.Name == ProtectedStrings.eHJNYN113(179376)) mainVendorDetail.credit = true;
                if (mainVendorDetail.chartOfAccountsId != 0) mainVendorDetailsList.Add(mainVendorDetail);
            }
            return mainVendorDetailsList;
        }

        /// <summary>
        /// Writes a new vendor in three steps whose order matters. The address goes first, because
        /// the vendor stores vendorAddress.id. The vendor goes next, and its id is read after the
        /// save and passed to GetDataFromGrid as the detail rows' vendorID. The debit and credit
        /// detail lists go last. btnOK_Click calls this only for a new vendor, after checking the
        /// three numeric text boxes.
        /// </summary>
        private void SaveVendorInfo()
        {
            MainSecurityManager msm = new MainSecurityManager();
            MainVendorTable vendor = new MainVendorTable();
            MainAddressInfoTable vendorAddress = new MainAddressInfoTable();

            vendor.vendorID = txtVendorID.Text;
            vendor.vendorName = txtVendorName.Text;
            // The federal ID is stored as the output of msm.StringEncrypt with VeltaTec.flipFlop,
            // not as typed.
            vendor.federalId = msm.StringEncrypt(txtFederalID.Text, VeltaTec.flipFlop);
            vendor.accountNumber = txtReferenceNumber.Text;
            vendor.comments = txtComments.Text;

            vendorAddress.address1 = txtAddressLine1.Text;
            vendorAddress.address2 = txtAddressLine2.Text;
            vendorAddress.city = txtCity.Text;
            vendorAddress.state = cmbStates.Text;
            vendorAddress.zip = maskedZipCode.Text;
            vendorAddress.phone = maskedPhoneNumber.Text;
            vendorAddress.createdDate = DateTime.Today;

            glc.saveMainAddressInfo(vendorAddress);
            // The address id is read after saveMainAddressInfo, so the vendor gets whatever id
            // that call leaves on the object.
            vendor.idAddressInfo = vendorAddress.id;

            if (cmb1099.Text != string.Empty) vendor.type1099 = cmb1099.Text;
            vendor.boxNumber1099 = cmbBoxNumber.Text;
            // Empty text leaves the property at its default; non-empty text goes through int.Parse
            // or float.Parse, which throw on non-numeric text, so btnOK_Click checks these boxes
            // with TryParse before calling here.
            if (txtPaymentTerms.Text != string.Empty) vendor.paymentTerms = int.Parse(txtPaymentTerms.Text);
            if (txtDiscountPercentage.Text != string.Empty) vendor.discountPercentage = float.Parse(txtDiscountPercentage.Text);
            if (txtDaysDiscount.Text != string.Empty) vendor.numberOfDaysForDiscount = int.Parse(txtDaysDiscount.Text);
            // createDate is set to today for every vendor saved by this method.
            vendor.createDate = DateTime.Today;
            glc.saveMainVendors(vendor);

            List<MainVendorDetailsTable> mainVendorDetailsListDebit = GetDataFromGrid(grdDebit, vendor.id);
            List<MainVendorDetailsTable> mainVendorDetailsListCredit = GetDataFromGrid(grdCredit, vendor.id);

            // A save call is made only for a non-empty list, so a grid with no account-bearing
            // rows writes nothing.
            if (mainVendorDetailsListDebit.Count > 0) glc.saveMainVendorDetails(mainVendorDetailsListDebit);
            if (mainVendorDetailsListCredit.Count > 0) glc.saveMainVendorDetails(mainVendorDetailsListCredit);
        }

        /// <summary>
        /// Registers two named cell styles on each of grdDebit and grdCredit, one with a
        /// BlanchedAlmond background and one with a White background.
        /// </summary>
        private void InitStyles()
        {
            SetStylesCellEnter(grdDebit);
            SetStylesCellLeave(grdDebit);
            SetStylesCellEnter(grdCredit);
            SetStylesCellLeave(grdCredit);
        }

        private void SetStylesCellEnter(C1FlexGrid grid)
        {
            CellStyle csedit = grid.Styles.Add(ProtectedStrings.eHJNYN113(179398));
            csedit.BackColor = Color.BlanchedAlmond;
        }

        private void SetStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add(ProtectedStrings.eHJNYN113(179430));
            cs.BackColor = Color.White;
        }

        /// <summary>
        /// Applies a style, taken by name from the grid's style collection, to the current cell
        /// (grid.Row, grid.Col); the overloads that take row and col style a given cell instead.
        /// </summary>
        private void ActiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, ProtectedStrings.eHJNYN113(179462));
        }

        private void ActiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, ProtectedStrings.eHJNYN113(179494));
        }

        private void PassiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, ProtectedStrings.eHJNYN113(179526));
        }

        private void PassiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, ProtectedStrings.eHJNYN113(179558));
        }

        /// <summary>
        /// Shared Enter handler: it sets a BlanchedAlmond background on a date edit, text box,
        /// combo or masked text box, testing the types in this order and stopping at the first
        /// match. For C1Combo the editor area is coloured through EditorBackColor, and any other
        /// control type is left unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
            else if (sender is MaskedTextBox)
            {
                ((MaskedTextBox)sender).BackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Reverses colorBackground_Enter with the same type tests, restoring a White background.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
            else if (sender is MaskedTextBox)
            {
                ((MaskedTextBox)sender).BackColor = Color.White;
            }
        }

        private void txtVendorID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtFederalID.Focus();
                e.Handled = true;
            }
        }

        private void txtFederalID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtVendorName.Focus();
                e.Handled = true;
            }
        }
        /// <summary>
        /// Both grids share these handlers; sender is cast to C1FlexGrid, so they must only be
        /// wired to grids, or the cast throws.
        /// </summary>
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            this.ActiveGridCellBackground((C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            this.PassiveGridCellBackground((C1FlexGrid)sender);
        }

        private void txtVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtAddressLine1.Focus();
                e.Handled = true;
            }
        }

        private void txtAddressLine1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtAddressLine2.Focus();
                e.Handled = true;
            }
        }

        private void txtAddressLine2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtCity.Focus();
                e.Handled = true;
            }
        }

        private void txtCity_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cmbStates.Focus();
                e.Handled = true;
            }
        }


        private void maskedZipCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                maskedPhoneNumber.Focus();
                e.Handled = true;
            }
        }

        private void maskedPhoneNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtReferenceNumber.Focus();
                e.Handled = true;
            }
        }

        private void txtReferenceNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtComments.Focus();
                e.Handled = true;
            }
        }

        private void txtComments_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtPaymentTerms.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// The state combo continues the chain to the zip code, either on Enter or when a list
        /// selection is committed.
        /// </summary>
        private void cmbStates_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                maskedZipCode.Focus();
                e.Handled = true;
            }
        }

        private void cmbStates_SelectionChangeCommitted(object sender, EventArgs e)
        {
            maskedZipCode.Focus();
        }

        /// <summary>
        /// The box number combo is the last stop in the chain before btnOK.
        /// </summary>
        private void cmbBoxNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                btnOK.Focus();
                e.Handled = true;
            }
        }

        private void cmbBoxNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            btnOK.Focus();
        }

        /// <summary>
        /// For the 1099 combo, Enter and a committed selection both call GetBoxNumberForForm and
        /// move to cmbBoxNumber; the Enter path sets focus first and then calls, while the
        /// selection path calls first and then sets focus.
        /// </summary>
        private void cmb1099_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cmbBoxNumber.Focus();
                GetBoxNumberForForm();
                e.Handled = true;
            }
        }

        private void cmb1099_SelectionChangeCommitted(object sender, EventArgs e)
        {
            GetBoxNumberForForm();
            cmbBoxNumber.Focus();
        }
        /// <summary>
        /// Returns true, meaning invalid, at the first bad cell, after showing an error, focusing
        /// the grid and selecting that cell, so one click reports one problem. Rows are scanned as
        /// in GetDataFromGrid, skipping row 0 and the last row. In the account column, the text
        /// from ParseForValidInput must differ from a fixed marker and must match some coaCode in
        /// coas. In the amount column, the text from FormatValidInput and then ParseForValidInput
        /// must differ from a marker.
        /// </summary>
        private bool IsGridCellsInputInvalid(C1FlexGrid grd)
        {
            string validStr = string.Empty;
            ChartOfAccountsTable account;
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                if (grd[i, ProtectedStrings.eHJNYN113(179590)] != null)
                {
                    validStr = grd[i, ProtectedStrings.eHJNYN113(179614)].ToString();
                    if (validStr != "")
                    {
                        validStr = ParseForValidInput(validStr);
                        if (validStr.Equals(ProtectedStrings.eHJNYN113(179638)))
                        {
                            MessageBox.Show(ProtectedStrings.eHJNYN113(179644), ProtectedStrings.eHJNYN113(179700), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, (grd.Cols[ProtectedStrings.eHJNYN113(179716)]).Index);
                            return true;
                        }
                        // coas.Find returns the first account whose coaCode equals the parsed text
                        // exactly, or null if none does; the delegate reads validStr as it stands
                        // during this call.
                        account = coas.Find(delegate (ChartOfAccountsTable coa) { return coa.coaCode == validStr; });
                        if (account == null)
                        {
                            MessageBox.Show(ProtectedStrings.eHJNYN113(179740), ProtectedStrings.eHJNYN113(179790), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, (grd.Cols[ProtectedStrings.eHJNYN113(179806)]).Index);
                            return true;
                        }
                    }
                }
                if (grd[i, ProtectedStrings.eHJNYN113(179830)] != null)
                {
                    validStr = grd[i, ProtectedStrings.eHJNYN113(179852)].ToString();
                    if (validStr != "")
                    {
                        // FormatValidInput runs before ParseForValidInput here, so a parenthesised
                        // or marked amount is reshaped before it is checked; the account column
                        // skips that step.
                        validStr = FormatValidInput(validStr);
                        validStr = ParseForValidInput(validStr);
                        if (validStr.Equals(ProtectedStrings.eHJNYN113(179874)))
                        {
                            MessageBox.Show(ProtectedStrings.eHJNYN113(179880), ProtectedStrings.eHJNYN113(179972), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, (grd.Cols[ProtectedStrings.eHJNYN113(179988)]).Index);
                            return true;
                        }
                    }
                }
                if (grd[i, ProtectedStrings.eHJNYN113(180010)] != null)
                {
                }
            }
            //input OK
            return false;
        }

        /// <summary>
        /// Only a non-empty vendor ID is checked. The match against vendors uses string ==, so it
        /// is exact and case-sensitive: "ab1" does not match "AB1". On a match it shows the ID in
        /// the message and returns focus to txtVendorID.
        /// </summary>
        private bool VendorAlreadyExists()
        {
            MainVendorTable vendor = null;
            if (txtVendorID.Text != string.Empty)
            {
                vendor = vendors.Find(delegate (MainVendorTable ven) { return ven.vendorID == txtVendorID.Text; });
                if (vendor != null)
                {
                    MessageBox.Show(ProtectedStrings.eHJNYN113(180028) + vendor.vendorID + ProtectedStrings.eHJNYN113(180046), ProtectedStrings.eHJNYN113(180080), System.Windows.Forms.MessageBoxButtons.OK,
                            MessageBoxIcon.Error);
                    txtVendorID.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Checks run in a fixed order, and each failure returns before anything is saved: an empty
        /// name, then grdDebit, then grdCredit, then, for a new vendor (idVendorCurrent 0), a
        /// duplicate ID. An existing vendor goes to UpdateMainVendorInfo; a new one must pass a
        /// numeric check before it goes to SaveVendorInfo. vendorCode is set to the vendor ID after
        /// either save and cleared on a duplicate.
        /// </summary>
        private void btnOK_Click(object sender, EventArgs e)
        {
            if (txtVendorName.Text == string.Empty)
            {
                MessageBox.Show(ProtectedStrings.eHJNYN113(180096), ProtectedStrings.eHJNYN113(180150), MessageBoxButtons.OK,
                        MessageBoxIcon.Error);
                txtVendorName.Focus();
                // Setting DialogResult to Cancel makes a modal ShowDialog call return Cancel; the
                // grid and duplicate checks return without setting it.
                this.DialogResult = System.Windows.Forms.DialogResult.Cancel;
                return;
            }
            if (this.IsGridCellsInputInvalid(grdDebit)) { return; }
            if (this.IsGridCellsInputInvalid(grdCredit)) { return; }
            if (idVendorCurrent == 0)
            {
                if (VendorAlreadyExists())
                {
                    vendorCode = string.Empty;
                    return;
                }
            }
            if (idVendorCurrent != 0)
            {
                UpdateMainVendorInfo();
                vendorCode = txtVendorID.Text;
            }
            else
            {
                int terms, days;
                float percentage;
                // Each box may be empty, but non-empty text must parse: "30" passes and "30d"
                // fails. This matches the Parse calls in SaveVendorInfo.
                if ((txtPaymentTerms.Text != string.Empty && !int.TryParse(txtPaymentTerms.Text, out terms))
                    || (txtDiscountPercentage.Text != string.Empty && !float.TryParse(txtDiscountPercentage.Text, out percentage))
                    || (txtDaysDiscount.Text != string.Empty && !int.TryParse(txtDaysDiscount.Text, out days)))
                {
                    MessageBox.Show("Payment terms, discount percentage and discount days must be numbers.", "Invalid input", MessageBoxButtons.OK,
                            MessageBoxIcon.Error);
                    txtPaymentTerms.Focus();
                    this.DialogResult = System.Windows.Forms.DialogResult.Cancel;
                    return;
                }
                SaveVendorInfo();
                vendorCode = txtVendorID.Text;
            }
        }

        /// <summary>
        /// Calls InitCmbDept on every department edit. When the chosen department text is empty, it
        /// clears a cell in the current row and selects row grd.Row + 1 in a column given by key,
        /// which moves the cursor down one row.
        /// </summary>
        private void DeptColHandler(C1FlexGrid grd, string department)
        {
            InitCmbDept();
            if (department == string.Empty)
            {
                grd[grd.Row, ProtectedStrings.eHJNYN113(180166)] = string.Empty;
                grd.Select(grd.Row + 1, (grd.Cols[ProtectedStrings.eHJNYN113(180188)]).Index);
            }
        }




        /// <summary>
        /// Dispatches after a grid edit by comparing the grid's current column index with four
        /// columns looked up by key. The account, description and department handlers get the Text
        /// of cmbAccounts, cmbDescription or cmbDept, while the amount handler is given only the
        /// grid. An edit in any other column does nothing.
        /// </summary>
        private void grd_AfterEdit(object sender, RowColEventArgs e)
        {
            C1FlexGrid currentGrid = (C1FlexGrid)sender;
            if (currentGrid.Col == currentGrid.Cols[ProtectedStrings.eHJNYN113(180212)].Index)
            {
                this.AccountColHandler(currentGrid, cmbAccounts.Text);
            }
            else if (currentGrid.Col == currentGrid.Cols[ProtectedStrings.eHJNYN113(180236)].Index)
            {
                this.DescriptionColHandler(currentGrid, cmbDescription.Text);
            }
            else if (currentGrid.Col == currentGrid.Cols[ProtectedStrings.eHJNYN113(180268)].Index)
            {
                this.AmountColHandler(currentGrid);
            }
            else if (currentGrid.Col == currentGrid.Cols[ProtectedStrings.eHJNYN113(180290)].Index)
            {
                this.DeptColHandler(currentGrid, cmbDept.Text);
            }
        }

        /// <summary>
        /// Reshapes amount text before validation. If the first marker is found, the part between
        /// the first '(' and ')' is kept behind a fixed prefix, so "(150.00)" gives "150.00" behind
        /// it. Otherwise, if the second marker is found, every occurrence of a fixed string is
        /// removed with Replace. Text that matches neither is returned unchanged.
        /// </summary>
        private string FormatValidInput(string inputStr)
        {
            if (inputStr.Contains(ProtectedStrings.eHJNYN113(180308)))
                inputStr = ProtectedStrings.eHJNYN113(180314) + inputStr.Split(new char[] { '(', ')' })[1];
            else
                if (inputStr.Contains(ProtectedStrings.eHJNYN113(180320)))
                inputStr = inputStr.Replace(ProtectedStrings.eHJNYN113(180326), "");
            return inputStr;
        }
    }
}
