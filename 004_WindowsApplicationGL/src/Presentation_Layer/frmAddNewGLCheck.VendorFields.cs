/*
 * Handles the vendor part of the check entry form: looking up a vendor by code or by name, filling
 * the address boxes, and seeding the debit grid with that vendor's stored debit lines and their
 * total. The code and name combo handlers search the shared vendors list, then call vendorAddress
 * and, only while idLedger is 0, fillGLGridsFromVendor, which clears grdDebit and rebuilds it from
 * the coas and depts lists. The row deletion helpers remove the selected grid row, keep at least
 * one blank data row and recompute the total. The key press handlers turn Enter into a move to the
 * next field, mostly by sending Tab.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using System.Data.SqlClient;
using C1.Win.C1Command;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Methods
        /// <summary>
        /// Deletes the selected row of grd. A row with an empty column 1 is removed without a
        /// prompt; any other row is removed only after the user answers Yes. Afterwards the total
        /// and the highlighted cell are refreshed, and focus returns to the grid.
        /// </summary>
        private void deleteOneRowFromGrid(C1FlexGrid grd)
        {
            int r = grd.RowSel;
            string s = string.Empty;

            // Column 1 holds the account number. A null or empty value leaves s empty, and that
            // selects the no-prompt path.
            if(grd[r, 1]!=null) if (grd[r, 1].ToString() != "") s = grd[r, 1].ToString();

            if (s==string.Empty)
            {
                //If the prompt account number is empty simply delete without prompting the user
                r = grdDebit.RowSel;
                // The highlight handlers are detached so that they do not run while the cursor
                // moves during the removal.
                grdDebit.EnterCell -= new EventHandler(this.gridCellColorBackground_EnterCell);
                grdDebit.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);
                grd.Rows.Remove(r);
                //If the count of the rows is 2 then make it 3 so that it appears as blank.
                if (grd.Rows.Count == 2) grd.Rows.Count = 3;
                grdDebit.EnterCell += new EventHandler(this.gridCellColorBackground_EnterCell);
                grdDebit.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);
                setTotalAmount(grd);
                // Repaints the highlight at the cell where the cursor lands after the removal.
                activeGridCellBackground(grd, grd.Row, grd.Col);
                grd.Focus();
            }
            else
            {
                //The prompt account number is not empty. Therefore prompt the user if the user real want to delete that.
                DialogResult result1 = MessageBox.Show("Are you sure you want to delete this row: " + s, "Delete Row?", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result1 == DialogResult.Yes)
                {
                    grd.Rows.Remove(r);
                    //If the count of the rows is 2 then make it 3 so that it appears as blank.
                    if (grd.Rows.Count == 2) grd.Rows.Count = 3;
                    setTotalAmount(grd);
                    activeGridCellBackground(grd, grd.Row, grd.Col);
                    grd.Focus();
                }
            }
        }

        /// <summary>
        /// Works like deleteOneRowFromGrid, except that an empty account number shows a warning
        /// instead of deleting. Only rows with a value in column 1 can be removed, and only after a
        /// Yes. The highlight handlers stay attached here.
        /// </summary>
        private void deleteOneRowFromGrid1(C1FlexGrid grd)
        {
            int r = grd.RowSel;
            string s = string.Empty;
            long l=0;

            // A non-null 'rijen' cell must hold a boxed long, or the unboxing cast throws
            // InvalidCastException.
            if (grd[r, "rijen"] != null) l = (long)grd[r, "rijen"];
            if (grd[r, 1] != null) if (grd[r, 1].ToString() != "") s = grd[r, 1].ToString();

            if (s.Equals(""))
            {
                MessageBox.Show("Select the row to delete first.", "Delete Row?", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            else
            {
                //The prompt account number is not empty. Therefore prompt the user if the user real want to delete that.
                DialogResult result1 = MessageBox.Show("Are you sure you want to delete this row: " + s,
                    "Delete Row?", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result1 == DialogResult.Yes)
                {
                    grd.Rows.Remove(r);
                    //If the count of the rows is 2 then make it 3 so that it appears as blank.
                    if (grd.Rows.Count == 2) grd.Rows.Count = 3;
                    setTotalAmount(grd);
                    activeGridCellBackground(grd, grd.Row, grd.Col);
                    grd.Focus();
                }
            }
        }
       
        /// <summary>
        /// Removes every row after row 0, the header, which leaves Rows.Count at 1. Callers such as
        /// clearGrid add a blank data row back. The guard skips RemoveRange when only the header
        /// exists.
        /// </summary>
        private void deleteAllRowsFromGrid(C1FlexGrid grd)
        {
            grd.EnterCell -= new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);
            if(grd.Rows.Count>1)grd.Rows.RemoveRange(1, grd.Rows.Count-1);
            grd.EnterCell += new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);
        }

        private void addRows(C1FlexGrid grd, int count)
        {
            grd.Rows.Add(count);
        }

        /// <summary>
        /// Resets grdDebit to the header plus one empty row; for example, 5 rows become 1 and then
        /// 2.
        /// </summary>
        private void clearGrid()
        {
            deleteAllRowsFromGrid(grdDebit);
            addRows(grdDebit, 1);
        }

        /// <summary>
        /// Rebuilds grdDebit from the vendor's stored detail lines. It keeps only debit lines
        /// (credit false) whose chart-of-accounts id is found in coas. Row x starts at 1 and reuses
        /// the blank row that clearGrid left, so a new row is added only from the second matched
        /// line on.
        /// </summary>
        private void fillGLGridsFromVendor(long id)
        {
            List<MainVendorDetailsTable> mvds = glc.populateMainVendorDetails(id);
            clearGrid();
            ChartOfAccountsTable coa = null;
            MainDepartmentsTable dept = null;
            int x = 1;
            foreach (MainVendorDetailsTable vendorDetail in mvds)
            {
                if (vendorDetail.credit == false)
                {
                    // A line whose account id is not in coas is skipped without advancing x, so it
                    // leaves no blank row.
                    coa = coas.Find(delegate(ChartOfAccountsTable ds) { return ds.id == vendorDetail.chartOfAccountsId; });
                    if (coa != null)
                    {
                        if (x > 1) grdDebit.Rows.Add();
                        grdDebit[x, 1] = coa.accountNumber.ToString();
                        grdDebit[x, 2] = coa.accountName.ToString();
                        // Amounts are written with format n2 in the current culture; for example,
                        // 1234.5 becomes 1,234.50. addTotalAmount later parses this text back.
                        grdDebit[x, 3] = vendorDetail.amount.ToString("n2");

                        dept = depts.Find(delegate(MainDepartmentsTable ds) { return ds.id == vendorDetail.departmentID; });
                        if (dept != null)
                        {
                            // Column 5 shows the department's departmentID code, and column 6
                            // keeps the department table id from the vendor line. Both stay empty
                            // when the id is not in depts.
                            grdDebit[x, 5] = dept.departmentID.ToString();
                            grdDebit[x, 6] = vendorDetail.departmentID.ToString();
                        }

                        // Column 7 keeps the chart-of-accounts id behind the account number shown
                        // in column 1.
                        grdDebit[x, 7] = vendorDetail.chartOfAccountsId.ToString();
                        x++;
                    }
                }

            }

            txtDebitTotalAmount.Text = addTotalAmount(grdDebit).ToString("n2");
        }

        /// <summary>
        /// Sums the accountAmount column over the data rows whose accountName cell is not null,
        /// starting at row 1 to skip the header. Names containing ' (CR)' take their amount from
        /// inside the parentheses and add it as a positive value, with no sign change.
        /// </summary>
        private decimal addTotalAmount(C1FlexGrid grd)
        {
            decimal total = 0;
            string s = string.Empty;

            for (int z = 1; z <= grd.Rows.Count - 1; z++)
            {
                if (grd[z, "accountName"] != null)
                {
                    if (grd[z, "accountName"].ToString().Contains(" (CR)"))
                    {
                        string s1 = grd[z, "accountAmount"].ToString();
                        // Splitting '(250.00)' on '(' and ')' gives '', '250.00' and '', so
                        // element 1 is the number. A leading space is added, which
                        // Convert.ToDecimal accepts. Text without '(' yields a single element, and
                        // indexing [1] then throws IndexOutOfRangeException.
                        s = " " + s1.Split(new char[] { '(', ')' })[1];
                    }
                    else
                        s = grd[z, "accountAmount"].ToString();
                    
                    // An empty amount is skipped. Any other text must parse as a decimal in the
                    // current culture, or Convert.ToDecimal throws FormatException.
                    if(s!=string.Empty)total += Convert.ToDecimal(s);
                }
            }
            return total;
        }

        /// <summary>
        /// Copies the vendor's stored address into the address boxes and its accountNumber into the
        /// credit card account box, using a new GLController instance.
        /// </summary>
        private void vendorAddress(MainVendorTable vendor)
        {
            GLController glc = new GLController();
            MainAddressInfoTable mais = glc.populateMainAddressInfo(vendor.idAddressInfo);
            txtStreetAddress1.Text = mais.address1;
            txtStreetAddress2.Text = mais.address2;
            txtCity.Text = mais.city;
            txtState.Text = mais.state;
            txtZip.Text = mais.zip;
            txtCreditCardAcctNumber.Text = vendor.accountNumber;
        }

        /// <summary>
        /// Enter-key variant of the code lookup. It fills the name, the address and, while idLedger
        /// is 0, the debit grid, then moves to the invoice number. An unknown code changes nothing
        /// here; cmbVendorCodeHandler instead offers to create the vendor.
        /// </summary>
        private void cmbVendorCodeHandlerKeyPress()
        {
            MainVendorTable vendor = null;
            // The match is exact and case sensitive, and the first vendor with that vendorID wins.
            vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.vendorID == cmbVendorCode.Text; });
            if (vendor != null)
            {
                cmbVendorName.Text = vendor.vendorName;
                vendorAddress(vendor);
                if (idLedger == 0) fillGLGridsFromVendor(vendor.id);
                txtInvoiceNumber.Focus();
            }
        }
        
        /// <summary>
        /// Selection variant of the code lookup. A known code fills the form and moves to the
        /// journal box. An unknown code asks whether to create the vendor; on Yes it opens
        /// frmAddNewMainVendor with the typed code.
        /// </summary>
        private void cmbVendorCodeHandler()
        {
            MainVendorTable vendor = null;
            vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.vendorID == cmbVendorCode.Text; });
            if (vendor != null)
            {
                cmbVendorName.Text = vendor.vendorName;
                vendorAddress(vendor);
                if (idLedger == 0) fillGLGridsFromVendor(vendor.id);
                cmbJournal.Focus();
            }
            else
            {
                DialogResult result = MessageBox.Show("This is a new vendor. Do you want to create a new vendor?",
                    "Create New Vendor?",MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    frmAddNewMainVendor frm = new frmAddNewMainVendor(cmbVendorCode.Text);
                    //Change the visual style to its parent so that it will appear as design
                    frm.VisualStyle = VeltaTec.visualStyle;
                    DialogResult result1 = frm.ShowDialog();
                    if(result1 == DialogResult.OK)
                    {
                        // The second Find depends on vendors holding the new record after
                        // initCmbVendorCode runs. If the code is still not found, the form is left
                        // as it is.
                        initCmbVendorCode();
                        MainVendorTable rs = vendors.Find(delegate(MainVendorTable tbl) { return tbl.vendorID == cmbVendorCode.Text; });
                        if (rs != null)
                        {
                            cmbVendorName.Text = rs.vendorName;
                            vendorAddress(rs);
                            // On this path the grid is filled without checking idLedger.
                            fillGLGridsFromVendor(rs.id);
                            txtInvoiceNumber.Focus();
                        }

                    }
                    else
                    {
                        // When the dialog is not confirmed with OK, both code and name are
                        // cleared, so no unmatched code stays in the box.
                        cmbVendorCode.Text = string.Empty;
                        if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                        txtInvoiceNumber.Focus();
                    }

                }
                else
                {
                    cmbVendorCode.Text = string.Empty;
                    if (cmbVendorName.Text != string.Empty) cmbVendorName.Text = string.Empty;
                    txtInvoiceNumber.Focus();
                }
            }
        }

        /// <summary>
        /// Resolves the vendor from the typed or selected name. Trailing spaces are ignored for the
        /// match. When SelectedValue is null, the id remembered in selectedValue from an earlier
        /// selection takes priority over a name lookup if that vendor has the typed name. This lets a
        /// duplicate name resolve to the vendor chosen before.
        /// </summary>
        private void cmbVendorNameHandler()
        {
            bool blnFound = false;
            MainVendorTable vendor = null;
            // Only trailing spaces are removed; for example, 'ABC  ' matches 'ABC', but ' ABC'
            // does not.
            string test = cmbVendorName.Text.TrimEnd(new char[] { ' ' });
            foreach (var tbl in vendors)
            {
                if (tbl.vendorName == test)
                {
                    blnFound = true;
                    break;
                }
            }
            if (blnFound)
            {
                // With no SelectedValue, the lookup tries the id remembered in selectedValue
                // together with the name, then falls back to the first vendor with that name.
                if (cmbVendorName.SelectedValue == null)
                {
                    if (selectedValue == "")
                    {
                        vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.vendorName == test; });
                        
                    }
                    else
                    {
                        vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.id.ToString() == selectedValue && tbl.vendorName == test; });
                        if (vendor == null) vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.vendorName == test; });
                    }
                }
                else
                {
                    // Here SelectedValue must be a boxed long for the unboxing cast to succeed.
                    vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.id == (long)cmbVendorName.SelectedValue; });
                    // Stores the picked id as text, so a later typed match on the same name
                    // resolves to this vendor.
                    selectedValue = cmbVendorName.SelectedValue.ToString();
                }
            }
            if (vendor != null)
            {
                cmbVendorCode.Text = vendor.vendorID;
                vendorAddress(vendor);
                if (idLedger == 0) fillGLGridsFromVendor(vendor.id);
                cmbJournal.Focus();
            }
            else
            {
                // With no match, the code is cleared. An empty name moves on to the journal box. A
                // typed unknown name clears the address fields and sends focus to the street
                // address so it can be entered by hand.
                cmbVendorCode.Text = string.Empty;
                if (cmbVendorName.Text == string.Empty) cmbJournal.Focus();
                else
                {
                    txtStreetAddress1.Text = string.Empty;
                    txtStreetAddress2.Text = string.Empty;
                    txtState.Text = string.Empty;
                    txtCity.Text = string.Empty;
                    txtZip.Text = string.Empty;
                    txtStreetAddress1.Focus();
                }
            }
            blnFound = false;
        }

        /// <summary>
        /// Another name lookup. It finds the first vendor whose name equals the trimmed text. When
        /// an item is selected, the code and id are read from vendors at SelectedIndex, which
        /// requires the combo list to have the same order as vendors. The address is filled only on
        /// that path.
        /// </summary>
        private void cmbVendorNameHandlerPEPE()
        {
            MainVendorTable vendor = null;
            long vendorID = 0;
            // TrimEnd with no arguments removes all trailing whitespace, not only spaces, and
            // writes the trimmed text back into the box.
            cmbVendorName.Text = cmbVendorName.Text.TrimEnd();
            vendor = vendors.Find(delegate(MainVendorTable tbl) { return tbl.vendorName == cmbVendorName.Text; });
            if (vendor != null)
            {
                if (cmbVendorName.SelectedIndex != -1)
                {
                    cmbVendorCode.Text = vendors[cmbVendorName.SelectedIndex].vendorID;
                    vendorID = vendors[cmbVendorName.SelectedIndex].id;
                    vendorAddress(vendor);
                }
                else
                {
                    cmbVendorCode.Text = vendor.vendorID;
                    vendorID = vendor.id;
                }
                if (idLedger == 0) fillGLGridsFromVendor(vendorID);
                cmbJournal.Focus();
            }
            else
            {
                cmbVendorCode.Text = string.Empty;
                cmbJournal.Focus();
            }
        }
        #endregion

        #region Events
        /// <summary>
        /// Enter runs initCmbVendorCode, then opens the dropdown when the box is empty, or runs the
        /// lookup otherwise. e.Handled keeps the combo from processing the Enter key any further.
        /// </summary>
        private void cmbVendorCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {

                initCmbVendorCode();

                if (vendors.Count != 0 || vendors.Count==0)
                {
                    if (cmbVendorCode.Text == "")
                        cmbVendorCode.OpenCombo();
                    else
                        cmbVendorCodeHandlerKeyPress();
                }
                else
                    cmbVendorName.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// A committed pick with text runs the full handler, including the new-vendor prompt. With
        /// no text it sends Enter, so the Enter handling of the focused control runs instead.
        /// </summary>
        private void cmbVendorCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorCode.Text != "")
            {
                cmbVendorCodeHandler();
            }
            else
            {
                SendKeys.Send("{ENTER}");
            }
        }

        /// <summary>
        /// Same Enter flow for the name box, but with an empty vendor list focus skips straight to
        /// the invoice number.
        /// </summary>
        private void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                initCmbVendorName();
                if (vendors.Count != 0)
                {
                    if (cmbVendorName.Text == "")
                        cmbVendorName.OpenCombo();
                    else
                        cmbVendorNameHandler();
                }
                else
                    txtInvoiceNumber.Focus();
                e.Handled = true;
            }
        }

        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorName.Text != "")
                cmbVendorNameHandler();
            else
            {
                SendKeys.Send("{ENTER}");
            }
        }

        /// <summary>
        /// Runs initCmbVendorCode on every mouse press, before the dropdown opens.
        /// </summary>
        private void cmbVendorCode_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorCode();
        }

        /// <summary>
        /// Enter moves through the address boxes in order: vendor name, then street 1, then street
        /// 2.
        /// </summary>
        private void txtVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtStreetAddress1.Focus();
                e.Handled = true;
            }
        }

        private void txtStreetAddress1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtStreetAddress2.Focus();
                e.Handled = true;
            }
        }

        private void txtStreetAddress2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                // From street 2 on, Enter sends Tab, so the form's tab order picks the next field.
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void txtCity_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void txtState_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        private void txtZip_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void txtInvoiceNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Closing the date dropdown moves on as if Tab had been pressed.
        /// </summary>
        private void dateEditInvoiceDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        private void dateEditInvoiceDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                if (dateEditInvoiceDate.Text == string.Empty) dateEditInvoiceDate.Text =string.Empty;
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void txtDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Enter in the memo box also moves on by Tab, and e.Handled keeps the Enter character out
        /// of the text.
        /// </summary>
        private void txtCheckMemo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        #endregion
    }
}
