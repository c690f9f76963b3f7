/*
 * Sets up the C1 dropdown combos (account descriptions, departments, vendor codes and vendor
 * names), sizing each dropdown by measuring its item text, and registers the highlight styles and
 * Enter/Leave handlers that tint the focused grid cell or input control. It also fills the check
 * header from the chosen checking account, chains Enter-key focus from checking account to date to
 * check number to vendor code, and removes or resets rows in grdDebit. The combo setup methods
 * share the fields coas, depts, vendors and mainCheckingAccounts, loaded through glc, and each
 * must bind its DataSource before sizing, because the width helpers walk the bound list.
 * initStyles must run before any cell-highlight call, since cells are styled by style name.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using WELSANOR;



namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheckDisplayOnly : C1RibbonForm
    {

        /// <summary>
        /// Binds the chart of accounts sorted by accountName and hides every column except
        /// accountNumber and accountName. The edit box shows the account number while the selected
        /// value is the account name. The single width used for the accountName column and for the
        /// whole dropdown is measured from the accountNumber texts.
        /// </summary>
        private void initCmbDescriptions()
        {
            coasAcctName = new List<ChartOfAccountsTable>();
            coasAcctName = coas.OrderBy(coa => coa.accountName).ToList();
            cmbDescription.DataSource = coasAcctName;
            cmbDescription.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            cmbDescription.ValueMember = "accountName";
            cmbDescription.DisplayMember = "accountNumber";
            cmbDescription.ColumnHeaders = false;
            cmbDescription.ExtendRightColumn = true;
            // Measured after DataSource is set, because the helper iterates the combo's ListCount
            // and an unbound combo would yield only the 20-pixel floor plus the scrollbar width.
            int w0 = getDropDownWidthCol2(cmbDescription, "accountNumber");
            cmbDescription.Splits[0].DisplayColumns["accountName"].Width = w0;
            cmbDescription.DropDownWidth = w0;

        }


        /// <summary>
        /// Loads departments, drops the "N/A" entry and shows departmentID and departmentName side
        /// by side. Example: if the widest ID measures 30 px, the widest name 150 px, and the
        /// scrollbar is 17 px, then w0 = 47, w1 = 167 and the dropdown is 214 px wide.
        /// </summary>
        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            // deptSpecialCase changes the list in place and returns the same instance, so depts
            // and the bound list are one object.
            depts = deptSpecialCase(depts);
            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentName";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            int w0 = getDropDownWidthCol1(cmbDept, "departmentID");
            int w1 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = w0;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = w1;
            cmbDept.DropDownWidth = w0 + w1;
        }


        /// <summary>
        /// Binds vendors sorted by vendorID. The shared vendors field is overwritten here and again
        /// by initCmbVendorName, so its order depends on which of the two ran last.
        /// </summary>
        private void initCmbVendorCode()
        {
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(v => v.vendorID).ToList();
            // With no vendors the method returns before binding, so the combo gets no DataSource,
            // and none of its column hiding, member settings or sizing is applied.
            if (vendors.Count == 0)
            {
                return;
            }

            cmbVendorCode.DataSource = vendors;
            cmbVendorCode.BackColor = Color.White;
            cmbVendorCode.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbVendorCode.ValueMember = "vendorName";
            cmbVendorCode.DisplayMember = "vendorID";
            cmbVendorCode.ColumnHeaders = false;
            cmbVendorCode.ExtendRightColumn = true;
            int w0 = getDropDownWidthCol1(cmbVendorCode, "vendorID");
            int w1 = getDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorCode.Splits[0].DisplayColumns["vendorID"].Width = w0;
            cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Width = w1;
            cmbVendorCode.DropDownWidth = w0 + w1;
        }


        /// <summary>
        /// Same vendor list and column hiding as the vendor-code combo, but sorted by vendorName,
        /// and only the vendorName column width and the dropdown width are set.
        /// </summary>
        private void initCmbVendorName()
        {
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(v => v.vendorName).ToList();
            if (vendors.Count == 0)
            {
                return;
            }
            cmbVendorName.DataSource = vendors;
            cmbVendorName.BackColor = Color.White;
            cmbVendorName.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbVendorName.ValueMember = "vendorName";
            cmbVendorName.DisplayMember = "vendorID";
            cmbVendorName.ColumnHeaders = false;
            cmbVendorName.ExtendRightColumn = true;
            // The width is measured from cmbVendorCode's items, not this combo's. The result
            // therefore depends on cmbVendorCode being bound first, and falls to 20 plus the
            // scrollbar width if that combo has no items.
            int w1 = getDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorName.Splits[0].DisplayColumns["vendorName"].Width = w1;
            cmbVendorName.DropDownWidth = w1;
        }



        /// <summary>
        /// Returns the widest rendered text of colName across all list items, measured in the
        /// combo's font, with a floor of 20 px, plus room for a vertical scrollbar. Example: items
        /// measuring 12, 35 and 28 px with a 17 px scrollbar give 35 + 17 = 52. An empty list gives
        /// 20 + 17 = 37.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {

            string curString = String.Empty;
            int maxWidth = 20;
            int textWidth = 0;
            for (int idx = 0; idx < cmb.ListCount; idx++)
            {
                string str = cmb.GetItemText(idx, colName);
                textWidth = TextRenderer.MeasureText(str, cmb.Font).Width;
                if (textWidth > maxWidth)
                {
                    maxWidth = textWidth;
                }
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;


        }
        /// <summary>
        /// Same measurement as getDropDownWidthCol1; the combos use this one for the second, wider
        /// column.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {

            string curString = String.Empty;
            int maxWidth = 20;
            int textWidth = 0;
            for (int idx = 0; idx < cmb.ListCount; idx++)
            {
                string str = cmb.GetItemText(idx, colName);
                textWidth = TextRenderer.MeasureText(str, cmb.Font).Width;
                if (textWidth > maxWidth)
                {
                    maxWidth = textWidth;
                }
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;


        }



        // Special Case: Remove the N/A department.
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {

            // The match is exact and case-sensitive, and only the first department named "N/A" is
            // removed. A list without one is returned unchanged.
            int index = departments.FindIndex(dept => dept.departmentName.Equals("N/A"));
            if (index != -1)

                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Registers the two named cell styles on grdDebit that the cell highlight methods refer to
        /// by name.
        /// </summary>
        private void initStyles()
        {
            setStylesCellEnter(grdDebit);
            setStylesCellLeave(grdDebit);
        }


        private void setStylesCellEnter(C1FlexGrid grid)
        {

            CellStyle stEntryDescriptionEnter = grid.Styles.Add("stEntryDescriptionEnter");
            stEntryDescriptionEnter.BackColor = Color.BlanchedAlmond;
        }
        private void setStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle stEntryDescriptionLeave = grid.Styles.Add("stEntryDescriptionLeave");
            stEntryDescriptionLeave.BackColor = Color.White;
        }



        /// <summary>
        /// Highlights the cell under the grid's current cursor position.
        /// </summary>
        private void activeGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "stEntryDescriptionEnter");
        }


        /// <summary>
        /// Highlights an explicit cell, for callers whose target is not the cursor cell at the time
        /// of the call.
        /// </summary>
        private void activeGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "stEntryDescriptionEnter");
        }


        private void passiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "stEntryDescriptionLeave");
        }


        private void passiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "stEntryDescriptionLeave");
        }

        /// <summary>
        /// Wired to a grid's EnterCell event; the sender must be a C1FlexGrid or the cast throws.
        /// </summary>
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid)sender);
        }


        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            passiveGridCellBackground((C1FlexGrid)sender);
        }



        /// <summary>
        /// Shared Enter handler for input controls. A C1Combo is tinted through EditorBackColor,
        /// which colours its edit portion, and a control of any other type is left unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }

        }


        /// <summary>
        /// Mirror of colorBackground_Enter that restores white when focus leaves.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        /// <summary>
        /// Fills the balance and check number from the checking account whose bankName exactly
        /// equals the combo text; the text must match one entry, as the Find result is used
        /// directly.
        /// </summary>
        private void cmbCheckingAccountHandler()
        {
            MainCheckingAccountsTable checkingAccount = mainCheckingAccounts.Find(candidate => candidate.bankName.Equals(cmbCheckingAccount.Text));

            cmbCheckingAccount.Text = checkingAccount.bankName;
            // Formats with thousands separators and two decimals, e.g. 1234567.5 becomes
            // "1,234,567.50" and -42 becomes "-42.00".
            txtAccountBalance.Text = checkingAccount.accountBalance.ToString("#,##0.00");
            txtCheckNumber.Text = getCheckNumber(checkingAccount.lastCheckNumber);
            // Keeps the check number as it was first filled in, separate from any later edits to
            // txtCheckNumber.
            savedCheckNumber = txtCheckNumber.Text;

        }



        // Customized handling Key Enter pressed in cmbCheckingAccount.
        private void cmbCheckingAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                // This line of code must be put as the first line. Otherwise, the SelectValueChanged will be fired.
                // And the function cmbCheckingAccountHandler is called there. If this code is put behind, duplicated handling is perform twice.
                initCmbCheckingAccount();

                // Once the list is reloaded, an empty combo text with accounts available opens the
                // dropdown so one can be picked; in every other case focus moves on to the check
                // date.
                if (mainCheckingAccounts.Count != 0)
                {
                    if (cmbCheckingAccount.Text == "")
                        cmbCheckingAccount.OpenCombo();
                    else
                        dateEditCheckDate.Focus();
                }
                else
                    dateEditCheckDate.Focus();

                // Marks the Enter key as handled so the control does no further processing of it.
                e.Handled = true;
            }


        }



        // Customized handling SelectValueChanged event happens in cmbCheckingAccount.
        private void cmbCheckingAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The handler runs only when a value is actually selected, but focus moves to the date
            // either way.
            if (cmbCheckingAccount.SelectedValue != null)
                cmbCheckingAccountHandler();
            dateEditCheckDate.Focus();
        }



        // Handling MouseDown event happens in cmbCheckingAccount.
        private void cmbCheckingAccount_MouseDown(object sender, MouseEventArgs e)
        {
            // Reloads the account list on each mouse press so the dropdown shows current data when
            // it opens.
            initCmbCheckingAccount();
        }




        /// <summary>
        /// Step of the Enter-key chain: date to check number.
        /// </summary>
        private void dateEditCheckDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                txtCheckNumber.Focus();
                e.Handled = true;
            }
        }


        /// <summary>
        /// Step of the Enter-key chain: check number to vendor code.
        /// </summary>
        private void txtCheckNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                cmbVendorCode.Focus();
                e.Handled = true;
            }
        }


        /// <summary>
        /// Deletes the row at the grid's selection after confirmation, identifying it by its
        /// "description" cell; a null or empty description is treated as no row to delete.
        /// </summary>
        private void deleteOneRowFromGrid(C1FlexGrid grd)
        {


            int rowSelected = grd.RowSel;

            string coaName = string.Empty;
            if (grd[rowSelected, "description"] != null)
                if ((grd[rowSelected, "description"]).ToString() != "")
                    coaName = (grd[rowSelected, "description"]).ToString();

            if (coaName.Equals(""))
            {
                MessageBox.Show("There is no Check Distribution Row to delete!", "Check Distribution", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }


            DialogResult result = MessageBox.Show("Are you sure you want to delete " + coaName, "Check Distribution", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (result == DialogResult.Yes)
            {
                grd.Rows.Remove(rowSelected);
                // If removal leaves two rows, the count is raised back to three, appending a blank
                // row. Example: a grid of 3 rows loses one and goes to 2, then is reset to 3.
                if (grd.Rows.Count == 2)
                    grd.Rows.Count = 3;

                setTotalAmount(grd);
                // Reapplies the highlight to the cell where the cursor rests after the removal.
                activeGridCellBackground(grd, grd.Row, grd.Col);
                grd.Focus();
            }

        }


        /// <summary>
        /// Removes every row from index 1 on, keeping only row 0.
        /// </summary>
        private void deleteAllRowsFromGrid(C1FlexGrid grd)
        {

            // The cell enter and leave handlers are detached during the removal so they do not
            // restyle cells while rows disappear. They are reattached afterwards even if they were
            // not attached before; detaching a handler that is not attached does nothing.
            grd.EnterCell -= new System.EventHandler(gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new System.EventHandler(gridCellColorBackground_LeaveCell);

            if (grd.Rows.Count > 1)

                grd.Rows.RemoveRange(1, grd.Rows.Count - 1);


            grd.EnterCell += new System.EventHandler(gridCellColorBackground_EnterCell);
            grd.LeaveCell += new System.EventHandler(gridCellColorBackground_LeaveCell);
        }


        /// <summary>
        /// Appends count rows at the end of the grid.
        /// </summary>
        private void addRows(C1FlexGrid grd, int count)
        {
            grd.Rows.Add(count);

        }


        /// <summary>
        /// Leaves grdDebit with row 0 plus one empty row, two rows in total.
        /// </summary>
        private void clearGrid()
        {
            deleteAllRowsFromGrid(grdDebit);
            addRows(grdDebit, 1);
        }

    }
}
