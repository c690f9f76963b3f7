/*
 * Sets up the lookup combos, field navigation and focus colouring for the GL check form. The init
 * methods load lists through glc, bind them to C1Combo controls, hide every column except one or
 * two, and size each visible column to its widest text with getDropDownWidthCol1 or
 * getDropDownWidthCol2. The form shares state with its other parts: coas, vendors, journals,
 * depts, mainCheckingAccounts, idMainCheckingAccount and savedCheckNumber. initCmbAccounts must
 * run before initCmbDescriptions, because the second sorts the list the first loads. initStyles
 * must run before the grid highlight methods, because it creates the cell styles they apply by
 * name.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlServerCe;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Loads the chart of accounts into coas and binds it to cmbAccounts, so the closed combo
        /// shows the account number and the open list shows number and name side by side.
        /// </summary>
        private void initCmbAccounts()
        {
            coas = glc.populateChartOfAccounts();

            cmbAccounts.DataSource = coas;

            // Only accountNumber and accountName stay visible; every other column of the bound
            // rows is hidden.
            cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

            // ValueMember is the name and DisplayMember is the number, so the edit box shows the
            // number while SelectedValue yields the account name.
            cmbAccounts.ValueMember = "accountName";
            cmbAccounts.DisplayMember = "accountNumber";
            cmbAccounts.ColumnHeaders = false;
            cmbAccounts.ExtendRightColumn = true;

            // Each column is set to the width of its widest measured text, and the drop-down width
            // is the sum of the two, so neither column is clipped.
            int col1Width = 0;
            int col2Width = 0;
            col1Width = getDropDownWidthCol1(cmbAccounts, "accountNumber");
            col2Width = getDropDownWidthCol2(cmbAccounts, "accountName");

            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = col1Width;
            cmbAccounts.Splits[0].DisplayColumns["accountName"].Width = col2Width;
            cmbAccounts.DropDownWidth = col1Width + col2Width;
        }

        /// <summary>
        /// Binds the name-ordered accounts to cmbDescription; coas must already be loaded by
        /// initCmbAccounts, since OrderBy throws on a null source.
        /// </summary>
        private void initCmbDescriptions()
        {
            coasAcctName = new List<ChartOfAccountsTable>();

            // Sorting into a new list leaves coas, which is still bound to cmbAccounts, in its
            // original order.
            coasAcctName = coas.OrderBy(x => x.accountName).ToList();

            cmbDescription.DataSource = coasAcctName;

            cmbDescription.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDescription.Splits[0].DisplayColumns["accountType"].Visible = false;
            // accountNumber is hidden here, so only accountName shows in the drop-down.
            cmbDescription.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

            // The reverse of cmbAccounts: the edit box shows the account name and SelectedValue
            // yields the account number.
            cmbDescription.ValueMember = "accountNumber";
            cmbDescription.DisplayMember = "accountName";
            cmbDescription.ColumnHeaders = false;
            cmbDescription.ExtendRightColumn = true;

            // Only one column is visible, so its width alone sets the drop-down width.
            int col2Width = 0;
            col2Width = getDropDownWidthCol2(cmbDescription, "accountNumber");

            cmbDescription.Splits[0].DisplayColumns["accountName"].Width = col2Width;
            cmbDescription.DropDownWidth = col2Width;
        }

        /// <summary>
        /// Loads the main departments, drops the special-case entry, then binds the rest to cmbDept
        /// with ID and name columns sized to their content.
        /// </summary>
        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            // deptSpecialCase modifies the same list it returns, so depts never holds the
            // department whose ID matches customGLCheckDepartment.
            depts = deptSpecialCase(depts);

            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

            // SelectedValue yields departmentID while the edit box shows departmentName.
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentName";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            int col1Width = 0;
            int col2Width = 0;
            col1Width = getDropDownWidthCol1(cmbDept, "departmentID");
            col2Width = getDropDownWidthCol2(cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            cmbDept.DropDownWidth = col1Width + col2Width;
        }

        /// <summary>
        /// get list of main vendors
        /// </summary>
        private void initCmbVendorCode()
        {
            // Fills the shared vendors field; initCmbVendorName later reloads and reassigns it.
            vendors = glc.populateMainVendors();

            // The list is ordered by vendorName, even in this code combo, so the drop-down lists
            // the codes in name order.
            vendors = vendors.OrderBy(x => x.vendorName).ToList();

            // With no vendors, nothing is bound or configured and the combo stays as it was.
            if (vendors.Count == 0)
            {
            }
            else
            {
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

                // The edit box shows vendorID and SelectedValue yields vendorName.
                cmbVendorCode.ValueMember = "vendorName";
                cmbVendorCode.DisplayMember = "vendorID";
                cmbVendorCode.ColumnHeaders = false;
                cmbVendorCode.ExtendRightColumn = true;

                // Same two-column sizing as cmbAccounts: each width comes from the measured
                // vendorID and vendorName text, and the drop-down width is their sum.
                int col1Width = 0;
                int col2Width = 0;
                col1Width = getDropDownWidthCol1(cmbVendorCode, "vendorID");
                col2Width = getDropDownWidthCol2(cmbVendorCode, "vendorName");

                cmbVendorCode.Splits[0].DisplayColumns["vendorID"].Width = col1Width;
                cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Width = col2Width;
                cmbVendorCode.DropDownWidth = col1Width + col2Width;
            }
        }

        /// <summary>
        /// get list of main vendors
        /// </summary>
        private void initCmbVendorName()
        {
            // Fetches the vendors again through glc instead of reusing the earlier list, so
            // afterward vendors refers to the list bound here.
            vendors = glc.populateMainVendors();

            // This list replaces the vendors list that initCmbVendorCode sorted by code.
            vendors = vendors.OrderBy(x => x.vendorName).ToList();

            // An empty result leaves cmbVendorName unbound, as in initCmbVendorCode.
            if (vendors.Count == 0)
            {
            }
            else
            {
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
                cmbVendorName.Splits[0].DisplayColumns["vendorID"].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns["activeVendor"].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns["createDate"].Visible = false;
                cmbVendorName.Splits[0].DisplayColumns["changeDate"].Visible = false;

                // The reverse of cmbVendorCode: the edit box shows the name and SelectedValue
                // yields vendorID.
                cmbVendorName.ValueMember = "vendorID";
                cmbVendorName.DisplayMember = "vendorName";
                cmbVendorName.ColumnHeaders = false;
                cmbVendorName.ExtendRightColumn = true;

                // Only the name column is visible, so its width alone sets the drop-down width.
                int col2Width = 0;
                col2Width = getDropDownWidthCol2(cmbVendorCode, "vendorName");

                cmbVendorName.Splits[0].DisplayColumns["vendorName"].Width = col2Width;
                cmbVendorName.DropDownWidth = col2Width;
            }
        }

        /// <summary>
        /// get width of combo drop-down box
        /// </summary>
        /// <param name="cmb"></param>
        /// <param name="colName"></param>
        /// <returns></returns>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            // Measures each row's text in colName with the combo's own font and keeps the widest.
            // The result is never less than 20 pixels, plus the vertical scroll bar width. For
            // example, widths of 45, 80 and 60 give 80, and with a 17-pixel scroll bar the result
            // is 97.
            string str = String.Empty;

            // yaa, its audacious but we need a magic number to space items in combos properly
            int maxWidth = 20;
            int width = 0;

            // ListCount covers the rows bound through DataSource, so this must run after binding.
            // An empty list skips the loop and returns 20 plus the scroll bar width.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Get column text
                string txt = cmb.GetItemText(i, colName);

                // Get column text width
                width = TextRenderer.MeasureText(txt, cmb.Font).Width;

                // Set maximum width to maxWidth var
                if (width > maxWidth)
                    maxWidth = width;
            }

            // Adding the scroll bar width keeps the bar in the open drop-down from covering the
            // widest text.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// get larger width of combo drop-down box
        /// </summary>
        /// <param name="cmb"></param>
        /// <param name="colName"></param>
        /// <returns></returns>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            // Performs exactly the same computation as getDropDownWidthCol1; callers use it for
            // the second, usually wider, column.
            string str = String.Empty;

            // yaa, its audacious but we need a magic number to space items in combos properly
            int maxWidth = 20;
            int width = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Get column text
                string txt = cmb.GetItemText(i, colName);

                // Get column text width
                width = TextRenderer.MeasureText(txt, cmb.Font).Width;

                // Set maximum width to maxWidth var
                if (width > maxWidth)
                    maxWidth = width;
            }

            // For example, names measuring 150 and 210 pixels give 210 plus the scroll bar width.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// 'No Journal' case
        /// </summary>
        private void cmbJournalHandlerKeyPress()
        {
            // Checks the typed journal ID with an exact, case-sensitive string comparison. On a
            // match, the text is kept and focus moves to the invoice number; otherwise the user is
            // asked whether to create the journal.
            JournalTable jt = null;
            jt = journals.Find(jID => jID.journalID == cmbJournal.Text);

            if (jt != null)
            {
                cmbJournal.Text = jt.journalID;
                txtInvoiceNumber.Focus();
            }
            else
            {
                DialogResult dr = MessageBox.Show("Journal does not exist. Create it?", "Add a new journal", MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (dr == DialogResult.Yes)
                {
                    // The new-journal form gets the typed text and the shared visual style, and is
                    // shown modally.
                    frmAddNewGLJournal frmAddNewGLJournal = new frmAddNewGLJournal(cmbJournal.Text);
                    frmAddNewGLJournal.VisualStyle = VeltaTec.visualStyle;

                    DialogResult dr2 = frmAddNewGLJournal.ShowDialog();
                    if (dr2 == DialogResult.OK)
                    {
                        // initCmbJournal runs before the search, which then looks up the ID that
                        // the dialog reports through JournalID rather than the typed text.
                        initCmbJournal();
                        JournalTable justAdded = journals.Find(ji => ji.journalID == frmAddNewGLJournal.JournalID);
                        // If that ID is not found, the combo text and focus are left unchanged.
                        if (justAdded != null)
                        {
                            cmbJournal.Text = justAdded.journalID;
                            txtInvoiceNumber.Focus();
                        }
                    }
                    else
                    {
                        // Cancelling the dialog clears the text but, unlike declining the prompt,
                        // does not move focus.
                        cmbJournal.Text = string.Empty;
                    }
                }
                else
                {
                    // Declining clears the typed text and moves on, so the form continues with no
                    // journal chosen.
                    cmbJournal.Text = string.Empty;
                    txtInvoiceNumber.Focus();
                }
            }
        }

        /// <summary>
        /// select a journal when selected from the drop-down
        /// </summary>
        private void cmbJournalHandler()
        {
            // Unlike the key-press path, text that matches no journal does nothing here: there is
            // no prompt and no clearing.
            JournalTable jt = null;
            jt = journals.Find(jID => jID.journalID == cmbJournal.Text);

            if (jt != null)
            {
                cmbJournal.Text = jt.journalID;
                txtInvoiceNumber.Focus();
            }
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Removes only the first department with a matching ID. FindIndex returns -1 when none
            // matches, and the list is then returned unchanged. The list passed in is modified in
            // place.
            int index = departments.FindIndex(d => d.departmentID == VeltaTec.customGLCheckDepartment);
            if (index != -1) departments.RemoveAt(index);
            return departments;
        }

        #region COLORBACKGROUND
        /// <summary>
        /// Creates the two named styles on grdDebit. The highlight methods below look them up by
        /// name when they set a cell's style.
        /// </summary>
        private void initStyles()
        {
            setStylesCellEnter(grdDebit);
            setStylesCellLeave(grdDebit);
        }

        private void setStylesCellEnter(C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add("cellEnter");
            cs.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add("cellLeave");
            cs.BackColor = Color.White;
        }

        /// <summary>
        /// Overloads without row and col use the grid's current Row and Col.
        /// </summary>
        private void activeGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "cellEnter");
        }

        private void activeGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "cellEnter");
        }

        private void passiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "cellLeave");
        }

        private void passiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "cellLeave");
        }

        /// <summary>
        /// The EnterCell handler highlights the cell being entered, and the LeaveCell handler
        /// resets the cell being left to white. The sender must be a C1FlexGrid, or the cast
        /// throws.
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
        /// Shared Enter handler: the date edit and text box branches set BackColor, a C1Combo sets
        /// EditorBackColor, and any other sender type is ignored.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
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
        /// Restores white for the same control kinds that colorBackground_Enter colours.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1TextBox)sender).BackColor = Color.White;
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
        /// Finds the checking account whose bankName equals the selected value. accountType 1
        /// disables both save buttons. Any other type enables them, records the account id and
        /// fills in a new check number derived from lastCheckNumber.
        /// </summary>
        private void cmbCheckingAccountHandler()
        {
            MainCheckingAccountsTable mca = mainCheckingAccounts.Find(x => x.bankName == cmbCheckingAccount.SelectedValue.ToString());
            if (mca.accountType == 1)
            {
                MessageBox.Show("You have selected a Revolving or Rebate account. It is impossible to save a [Manual Check] using those accounts. Please select a different checking account.", "Unable to save GL Check for this type of account", MessageBoxButtons.OK, MessageBoxIcon.Error);
                btnPrintAndSave.Enabled = false;
                btnSave.Enabled = false;
            }
            else
            {
                btnPrintAndSave.Enabled = true;
                btnSave.Enabled = true;
                cmbCheckingAccount.Text = mca.bankName;
                idMainCheckingAccount = mca.id;                                                     //the account the save reads
                // savedCheckNumber keeps the check number as it was first filled in, separate from
                // whatever is later typed into txtCheckNumber.
                txtCheckNumber.Text = getCheckNumber(mca.lastCheckNumber);
                savedCheckNumber = txtCheckNumber.Text;
            }
        }

        /// <summary>
        /// On Enter, reloads the checking accounts. If the combo is empty it opens the list;
        /// otherwise focus moves to the check date. With no accounts at all, focus moves on as
        /// well.
        /// </summary>
        private void cmbCheckingAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                initCmbCheckingAccount();
                if (mainCheckingAccounts.Count != 0)
                {
                    if (string.IsNullOrEmpty(cmbCheckingAccount.Text))
                        cmbCheckingAccount.OpenCombo();
                    else
                        dateEditCheckDate.Focus();
                }
                else
                    dateEditCheckDate.Focus();

                // Marking the key as handled keeps the Enter character from being processed any
                // further by the combo.
                e.Handled = true;
            }
        }

        /// <summary>
        /// The handler runs only when a value is selected, but focus always moves to the check
        /// date, even when saving was just disabled.
        /// </summary>
        private void cmbCheckingAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbCheckingAccount.SelectedValue != null)
                cmbCheckingAccountHandler();

            dateEditCheckDate.Focus();
        }

        /// <summary>
        /// Reloads the checking accounts through initCmbCheckingAccount on every mouse press,
        /// before the list opens.
        /// </summary>
        private void cmbCheckingAccount_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbCheckingAccount();
        }

        /// <summary>
        /// Enter moves focus along the chain checking account, check date, check number, vendor
        /// code. Each step marks the key as handled so the Enter character goes no further.
        /// </summary>
        private void dateEditCheckDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                txtCheckNumber.Focus();
                e.Handled = true;
            }
        }

        private void txtCheckNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                cmbVendorCode.Focus();
                e.Handled = true;
            }
        }
        #endregion
    }
}
