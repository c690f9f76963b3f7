/*
 * Event handlers for a general-ledger entry form with a debit grid, a credit grid and header
 * fields for date, check number, vendor code and name, journal and entry description. Pressing
 * Enter moves focus from the date to the check number and then to the vendor code, and the vendor,
 * journal and description handlers carry it further toward the debit grid. Grid edits are sent to
 * a handler for the edited column, and each in-grid combo finds its grid through its Parent.
 * Function keys on the form store, clear or look up header values through glInputFieldValues,
 * glInputFieldValuesSet, keyPressEnter, _eventCounter and cmbAccountCurrentPosition.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Adds a blank row to the credit grid when it has only fixed rows or its last row holds
        /// data. With Fixed = 1 and Count = 1, a row is added. Unlike EnsureSingleNewRowCredit, it
        /// leaves empty rows above the last one in place.
        /// </summary>
        private void EnsureNewRowWhenDeletingCredit()
        {
            var lastIndex = grdCredit.Rows.Count - 1;
            if ((grdCredit.Rows.Count == grdCredit.Rows.Fixed) ||
                 !IsRowEmptyCredit(lastIndex))
            {
                grdCredit.Rows.Add();
            }
        }

        /// <summary>
        /// Keeps exactly one trailing blank row in the debit grid. Emptiness is tested with
        /// IsRowEmpty, while EnsureSingleNewRowDebit tests the same grid with IsRowEmptyDebit.
        /// </summary>
        private void EnsureSingleNewRow()
        {
            var lastIndex = grdDebit.Rows.Count - 1;
            if ((grdDebit.Rows.Count == grdDebit.Rows.Fixed) ||
                 !IsRowEmpty(lastIndex))
            {
                grdDebit.Rows.Add();
            }

            // Walks from the row above the trailing blank row up to the first non-fixed row. Going
            // backwards means Remove(index) only shifts rows already visited. With Fixed = 1 and
            // Count = 5, the loop checks indexes 3, 2 and 1.
            for (int index = grdDebit.Rows.Count - 2; index >= grdDebit.Rows.Fixed; index--)
            {
                if (IsRowEmpty(index))
                {
                    // The cell-background handlers are detached around the removal, so the cursor
                    // moves it causes do not repaint cells, and are then attached again.
                    grdDebit.EnterCell -= gridCellColorBackground_EnterCell;
                    grdDebit.LeaveCell -= gridCellColorBackground_LeaveCell;
                    grdDebit.Rows.Remove(index);
                    grdDebit.EnterCell += gridCellColorBackground_EnterCell;
                    grdDebit.LeaveCell += gridCellColorBackground_LeaveCell;
                }
            }
        }

        private void EnsureSingleNewRowDebit()
        {
            var lastIndex = grdDebit.Rows.Count - 1;
            if ((grdDebit.Rows.Count == grdDebit.Rows.Fixed) ||
                 !IsRowEmptyDebit(lastIndex))
            {
                grdDebit.Rows.Add();
            }

            for (int index = grdDebit.Rows.Count - 2; index >= grdDebit.Rows.Fixed; index--)
            {
                if (IsRowEmptyDebit(index))
                {
                    grdDebit.EnterCell -= gridCellColorBackground_EnterCell;
                    grdDebit.LeaveCell -= gridCellColorBackground_LeaveCell;
                    grdDebit.Rows.Remove(index);
                    grdDebit.EnterCell += gridCellColorBackground_EnterCell;
                    grdDebit.LeaveCell += gridCellColorBackground_LeaveCell;
                }
            }
        }

        /// <summary>
        /// Same scheme as EnsureSingleNewRowDebit, applied to the credit grid with
        /// IsRowEmptyCredit.
        /// </summary>
        private void EnsureSingleNewRowCredit()
        {
            var lastIndex = grdCredit.Rows.Count - 1;
            if ((grdCredit.Rows.Count == grdCredit.Rows.Fixed) ||
                 !IsRowEmptyCredit(lastIndex))
            {
                grdCredit.Rows.Add();
            }

            for (int index = grdCredit.Rows.Count - 2; index >= grdCredit.Rows.Fixed; index--)
            {
                if (IsRowEmptyCredit(index))
                {
                    grdCredit.EnterCell -= gridCellColorBackground_EnterCell;
                    grdCredit.LeaveCell -= gridCellColorBackground_LeaveCell;
                    grdCredit.Rows.Remove(index);
                    grdCredit.EnterCell += gridCellColorBackground_EnterCell;
                    grdCredit.LeaveCell += gridCellColorBackground_LeaveCell;
                }
            }
        }

        /// <summary>
        /// Shared AfterEdit handler for both grids; the sender is cast to the grid being edited.
        /// The current column picks which column handler gets the value typed into the matching
        /// editor combo.
        /// </summary>
        private void grd_AfterEdit(object sender, RowColEventArgs e)
        {
            C1FlexGrid grd = (C1FlexGrid)sender;

            if (grd.Col == grd.Cols[GLConstants.Account].Index)
            {
                accountColHandler(grd, cmbAccounts.Text);
                // The selected account position is remembered only when the combo has text, so
                // clearing the cell keeps the previous position.
                if (cmbAccounts.Text != String.Empty)
                {
                    cmbAccountCurrentPosition = cmbAccounts.SelectedIndex;
                }
            }
            else if (grd.Col == grd.Cols[GLConstants.Description].Index)
            {
                descriptionColHandler(grd, cmbDescription.Text);
            }
            else if (grd.Col == grd.Cols[GLConstants.Amount].Index)
            {
                if(!btnClose.Focused) //if btnClose is clicked then the focus is equal to btnClose so no action should be taken on the textbox.
                    amountColHandler(grd);
            }
            else if (grd.Col == grd.Cols[GLConstants.Dept].Index)
            {
                if (!btnClose.Focused) //if btnClose is clicked then the focus is equal to btnClose so no action should be taken on the textbox.
                    deptColHandler(grd, cmbDept.Text);
            }
        }

        /// <summary>
        /// With the retain box checked, entering the grid jumps to row 1 of the account column
        /// without repainting the highlight. Otherwise it stays on the current row and marks that
        /// cell through activeGridCellBackground.
        /// </summary>
        private void grdDebit_Enter(object sender, EventArgs e)
        {
            if (chkBoxRetainDebit.Checked)
            {
                grdDebit.Select(1, grdDebit.Cols[GLConstants.Account].Index);
            }
            else
            {
                grdDebit.Select(grdDebit.Row, grdDebit.Cols[GLConstants.Account].Index);
                activeGridCellBackground(grdDebit, grdDebit.Row, grdDebit.Cols[GLConstants.Account].Index);
            }
        }

        private void grdCredit_Enter(object sender, EventArgs e)
        {
            if (chkBoxRetainCredit.Checked)
            {
                grdCredit.Select(1, grdCredit.Cols[GLConstants.Account].Index);
            }
            else
            {
                grdCredit.Select(grdCredit.Row, grdCredit.Cols[GLConstants.Account].Index);
                activeGridCellBackground(grdCredit, grdCredit.Row, grdCredit.Cols[GLConstants.Account].Index);
            }
        }

        /// <summary>
        /// A true result from verifyFrmAddNewGLEntries stops the save. Otherwise the remembered
        /// account position is reset to 0 before saveForm runs.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (verifyFrmAddNewGLEntries())
                return;
            cmbAccountCurrentPosition = 0;
            saveForm();
        }

        /// <summary>
        /// Dispatches the context-menu commands; the add commands append exactly one row to their
        /// grid.
        /// </summary>
        private void c1CommandHolder1_CommandClick(object sender, C1.Win.C1Command.CommandClickEventArgs e)
        {
            if (e.Command.Equals(deleteRowFromDebit))
            {
                deleteOneRowFromGridDebit();
            }
            else if (e.Command.Equals(deleteRowFromCredit))
            {
                deleteOneRowFromGridCredit();
            }
            else if (e.Command.Equals(addRowInDebit))
            {
                addRows(grdDebit, 1);
            }
            else if (e.Command.Equals(addRowInCredit))
            {
                addRows(grdCredit, 1);
            }
        }

        /// <summary>
        /// A right-click opens the grid's own context menu at the pointer position; the credit grid
        /// uses c1ContextMenu2.
        /// </summary>
        private void grdDebit_MouseClick(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
                c1ContextMenu1.ShowContextMenu(grdDebit, e.Location);
        }

        private void grdCredit_MouseClick(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
                c1ContextMenu2.ShowContextMenu(grdCredit, e.Location);
        }

        /// <summary>
        /// Character 13 is the Enter key. Marking it handled stops it from reaching the date
        /// control after focus has moved on.
        /// </summary>
        private void dateEditDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtCheckNumber.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Closing the calendar drop-down also moves on to the check number, whether or not a date
        /// was picked.
        /// </summary>
        private void dateEditDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            txtCheckNumber.Focus();
        }

        private void txtCheckNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                cmbVendorCode.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Enter is swallowed here. Digits 1 through 9, but not 0, update the remembered position
        /// to the index in coas whose account number text equals the combo text. FindIndex yields
        /// -1 when nothing matches.
        /// </summary>
        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
                e.Handled = true;
            else if (e.KeyChar >= '1' && e.KeyChar <= '9')
            {
                string accountNumStr = cmbAccounts.Text;
                if (accountNumStr != String.Empty)
                    cmbAccountCurrentPosition = coas.FindIndex(delegate(ChartOfAccountsTable coa)
                                                          {
                                                              return coa.accountNumber.ToString() == accountNumStr;
                                                          });
            }
        }

        /// <summary>
        /// The combo serves as the in-grid editor, so its Parent is cast to the grid whose account
        /// cell is being set.
        /// </summary>
        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            accountColHandler((C1.Win.C1FlexGrid.C1FlexGrid)(cmbAccounts.Parent), cmbAccounts.Text);
            cmbAccountCurrentPosition = cmbAccounts.SelectedIndex;
        }

        /// <summary>
        /// The list is reloaded on mouse-down so the drop-down that opens shows current accounts.
        /// </summary>
        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbAccounts();
        }

        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
                e.Handled = true;
        }

        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            descriptionColHandler((C1.Win.C1FlexGrid.C1FlexGrid)(cmbDescription.Parent), cmbDescription.Text);
        }

        private void cmbDescription_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDescriptions();
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
                e.Handled = true;
        }

        /// <summary>
        /// The handler runs only on every other commit. The first event raises the counter to 1 and
        /// runs deptColHandlerUsingMouse. The second raises it to 2, resets it to 0 and does
        /// nothing.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            _eventCounter++;
            if (_eventCounter > 1)
            {
                _eventCounter = 0;
            }
            else
            deptColHandlerUsingMouse((C1.Win.C1FlexGrid.C1FlexGrid)(cmbDept.Parent), cmbDept.Text);
        }

        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

        /// <summary>
        /// On Enter, the vendor list is reloaded first. An empty code opens the drop-down. A typed
        /// code sets keyPressEnter before CmbVendorCodeKeyEnterHandler runs, so the commit event
        /// that may follow does not apply the vendor a second time.
        /// </summary>
        private void cmbVendorCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                initCmbVendorCode();
                if (vendors.Count != 0 || vendors.Count == 0)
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

        private void CmbVendorCodeSelectionChangeComittedHandler()
        {
            SetVendorEntry();
        }

        /// <summary>
        /// A committed code is applied through SetVendorEntry unless Enter already handled it, and
        /// an empty selection tabs onward. The flag is cleared on every pass, so it suppresses only
        /// one commit.
        /// </summary>
        private void cmbVendorCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorCode.Text != "")
            {
                if(!keyPressEnter)
                {
                    CmbVendorCodeSelectionChangeComittedHandler();
                }
            }
            else
            {
                SendKeys.Send("{TAB}");
            }

            keyPressEnter = false;
        }

        /// <summary>
        /// With no vendors loaded, Enter skips straight to the journal. Otherwise an empty name
        /// opens the list and a typed name goes to cmbVendorNameHandler.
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
                    cmbJournal.Focus();
                e.Handled = true;
            }
        }

        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorName.Text != "")
                cmbVendorNameHandler();
            else
            {
                SendKeys.Send("{TAB}");
            }
        }

        private void cmbVendorCode_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorCode();
        }

        private void cmbVendorName_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorName();
        }

        /// <summary>
        /// Mirrors the vendor-name flow. With no journals loaded, Enter moves to the entry
        /// description; otherwise an empty journal opens the list and a typed one goes to
        /// cmbJournalHandlerKeyPress.
        /// </summary>
        private void cmbJournal_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                initCmbJournal();
                if (journals.Count != 0)
                {
                    if (cmbJournal.Text == "")
                        cmbJournal.OpenCombo();
                    else
                        cmbJournalHandlerKeyPress();
                }
                else
                    txtEntryDescription.Focus();
                e.Handled = true;
            }
        }

        private void cmbJournal_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbJournal();
        }

        private void cmbJournal_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbJournal.Text != "")
            {
                cmbJournalHandler();
            }
            else
            {
                SendKeys.Send("{TAB}");
            }
        }

        /// <summary>
        /// Enter leaves the description and enters the debit grid at row 1 only when the retain box
        /// is checked; otherwise the key is just swallowed.
        /// </summary>
        private void txtEntryDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                if (chkBoxRetainDebit.Checked)
                    grdDebit.Select(1, grdDebit.Cols[GLConstants.Account].Index);
                e.Handled = true;
            }
        }

        /// <summary>
        /// F8 handler. It marks stored header values as set, even if nothing ends up stored, then
        /// copies only the value of the control that has focus, matched by control Name.
        /// </summary>
        private void SetControlHandler()
        {
            glInputFieldValuesSet = true;

            if (ActiveControl.Name == "dateEditDate")
            {
                glInputFieldValues.entryDate = (DateTime)dateEditDate.Value;
            }
            if (ActiveControl.Name == "cmbVendorCode" || ActiveControl.Name == "cmbVendorName")
            {
                MainVendorTable currentVendor = null;
                // A vendor code is resolved to the vendor's id. The typed name is kept as
                // vendorItemDesc only when no code is entered, and an unknown code stores nothing.
                if (cmbVendorCode.Text != string.Empty)
                {

                    currentVendor = vendors.Find(delegate(MainVendorTable vendor)
                                                 {
                                                     return vendor.vendorID == cmbVendorCode.Text;
                                                 });
                    if (currentVendor != null)
                        glInputFieldValues.idVendor = currentVendor.id;
                }
                else
                {
                    if (cmbVendorName.Text != string.Empty)
                    {
                        glInputFieldValues.vendorItemDesc = cmbVendorName.Text;
                    }
                }
            }
            if (ActiveControl.Name == "cmbJournal")
            {
                if (cmbJournal.Text != string.Empty)
                {
                    JournalTable currentJournal = journals.Find(delegate(JournalTable journal)
                                                                { return journal.journalID == cmbJournal.Text; });

                    if (currentJournal != null)
                        glInputFieldValues.idJournal = currentJournal.id;
                }
            }
            if (ActiveControl.Name == "txtEntryDescription")
            {
                if (txtEntryDescription.Text != string.Empty)
                    glInputFieldValues.entryDescription = txtEntryDescription.Text;
            }
        }

        /// <summary>
        /// F9 handler. It clears the focused field's text together with its stored value; the
        /// vendor code and name are cleared as a pair, and the date is not cleared here. The set
        /// flag drops only after every stored value is empty. For example, after F8 on the journal
        /// alone, F9 on the journal resets idJournal to 0 and clears the flag.
        /// </summary>
        private void UnsetControlHandler()
        {
            if (ActiveControl.Name == "cmbVendorCode" || ActiveControl.Name == "cmbVendorName")
            {
                cmbVendorCode.Text = string.Empty;
                cmbVendorName.Text = string.Empty;
                glInputFieldValues.idVendor = 0;
                glInputFieldValues.vendorItemDesc = string.Empty;
            }
            if (ActiveControl.Name == "cmbJournal")
            {
                cmbJournal.Text = string.Empty;
                glInputFieldValues.idJournal = 0;
            }
            if (ActiveControl.Name == "txtEntryDescription")
            {
                txtEntryDescription.Text = string.Empty;
                glInputFieldValues.entryDescription = string.Empty;
            }
            if (InputFieldValuesEmpty())
                glInputFieldValuesSet = false;
        }

        /// <summary>
        /// Tests only the vendor id, vendor description, journal id and entry description;
        /// entryDate plays no part.
        /// </summary>
        private bool InputFieldValuesEmpty()
        {
            if (glInputFieldValues.idVendor == 0 && glInputFieldValues.vendorItemDesc == string.Empty
                && glInputFieldValues.idJournal == 0 && glInputFieldValues.entryDescription == string.Empty)
                return true;
            else
                return false;
        }

        /// <summary>
        /// F6 handler. On OK, the code the dialog returns is written back, the vendor list is
        /// reloaded and the vendor is applied. On cancel, focus goes to the code box if it is empty
        /// and to the journal otherwise.
        /// </summary>
        private void F6KeyPressedHandler()
        {
            frmAddNewMainVendor frmVendor = null;

            MainVendorTable currentVendor = vendors.Find(delegate(MainVendorTable vendor)
                                                         { return vendor.vendorID == cmbVendorCode.Text; });
            if(currentVendor != null)
                frmVendor = new frmAddNewMainVendor(currentVendor.id); // A vendor is selected then display that vendor
            else
                frmVendor = new frmAddNewMainVendor(0); // no vendor is selected
            frmVendor.VisualStyle = VeltaTec.visualStyle;
            DialogResult dr = frmVendor.ShowDialog();

            if (dr == DialogResult.OK)
            {
                if (frmVendor.vendorCode == string.Empty) // if it is pressed the close button empty
                    cmbVendorCode.Text = string.Empty;
                else
                    cmbVendorCode.Text = frmVendor.vendorCode;
                initCmbVendorCode();
                SetVendorEntry();
            }
            else
            {
                if (cmbVendorCode.Text == string.Empty)
                    cmbVendorCode.Focus();
                else
                    cmbJournal.Focus();
            }
        }

        /// <summary>
        /// Expects cmbVendorCode.Text to match a loaded vendor, since currentVendor.id is read
        /// without a null check. On OK the list is reloaded and cmbVendorCodeHandler reapplies the
        /// code; otherwise focus moves to the journal.
        /// </summary>
        private void VendorHandler()
        {
            MainVendorTable currentVendor = vendors.Find(delegate(MainVendorTable vendor)
                                                         { return vendor.vendorID == cmbVendorCode.Text; });


            frmAddNewMainVendor frmVendor = new frmAddNewMainVendor(currentVendor.id);

            frmVendor.VisualStyle = VeltaTec.visualStyle;
            DialogResult dr = frmVendor.ShowDialog();

            if (dr == DialogResult.OK)
            {
                initCmbVendorCode();
                cmbVendorCodeHandler();
            }
            else
            {
                cmbJournal.Focus();
            }
        }

        /// <summary>
        /// Shift+F9 is tested before plain F9 because KeyCode is F9 with or without Shift, so the
        /// later branch would catch it too. F6 and Shift+F9 act only when postIDfromPR is 0, but F6
        /// is suppressed either way.
        /// </summary>
        private void frmAddNewGLEntries_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F8)
            {
                SetControlHandler();
            }
            else if (e.Shift && e.KeyCode == Keys.F9)
            {
                if (postIDfromPR == 0)
                    ClearControlValueHandler();
            }
            else if (e.KeyCode == Keys.F9)
            {
                UnsetControlHandler();
            }
            else if (e.KeyCode == Keys.F6)
            {
                if(postIDfromPR == 0)
                    F6KeyPressedHandler();
                e.SuppressKeyPress = true;
            }
        }

        /// <summary>
        /// The delete buttons do the same as the context-menu delete commands.
        /// </summary>
        private void btnDebitDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGridDebit();
        }

        private void btnCreditDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGridCredit();
        }
    }
}
