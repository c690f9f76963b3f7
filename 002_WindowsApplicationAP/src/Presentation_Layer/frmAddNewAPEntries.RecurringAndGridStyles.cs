/*
 * Checks a recurring accounts-payable entry against stored recurring entries, saves or updates the
 * entry, and handles grid and editor highlighting and keyboard shortcuts for the entry form.
 * Saving branches on apLedgerId: zero adds a new entry and clears the form for the next one, while
 * any other value updates the entry and closes the form. Closing the form refreshes the grid of an
 * open frmAPEntries window. The grid highlight methods depend on the "CellEnter" and "CellLeave"
 * styles, so those styles must be registered before cells are entered.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAPEntries : C1RibbonForm
    {
       /// <summary>
       /// Returns true only when the recurring box is checked and a stored recurring entry matches
       /// the form on vendor, invoice number, debit account and amount. When the box is unchecked,
       /// it returns false without querying stored entries.
       /// </summary>
       bool RecurringEntryAlreadyExists()
        {
            if (chkBoxRecurring.Checked)
            {
                List<APLedger> aplrl = apc.PopulateAPLedgerByRecurringEntry(recurringEntry: true);

                APLedger currentaplrl = GetAPDataFromForm();
                                                                                  
                List<APLedgerDetails> currentAPLedgerDetails = GetAPDataFromGrid(idAPLedger: currentaplrl.id);

                // The form holds the chart-of-accounts id here, so it is swapped for the account
                // number before the comparison below.
                ChartOfAccounts currentCOA = coas.Find(x => x.id == currentaplrl.debitAccountNumber);
                if (currentCOA != null)
                {

                    currentaplrl.debitAccountNumber = currentCOA.accountNumber;
                }


                foreach (var apledgerEntry in aplrl)
                {
                    // Builds display fields for the message. A vendor named "North Supply" with ID
                    // "NS1" shows as "North Supply (NS1)". When no vendor is found, the vendor
                    // item description is shown instead.
                    MainVendor currentvendor = vendors.Find(x => x.id == apledgerEntry.idVendor);
                    if (currentvendor != null)
                    {
                        if (currentvendor.vendorName != string.Empty)
                        {
                            apledgerEntry.vendorId = currentvendor.vendorID;
                            apledgerEntry.vendorName = currentvendor.vendorName + " (" + currentvendor.vendorID + ")";
                        }
                    }
                    else
                    {
                        apledgerEntry.vendorId = string.Empty;
                        apledgerEntry.vendorName = apledgerEntry.vendorItemDesc;
                    }


                    // All four fields must be equal. The first match shows the message, clears the
                    // form and stops the loop.
                    if (apledgerEntry.idVendor == currentaplrl.idVendor && apledgerEntry.invoiceNum == currentaplrl.invoiceNum && apledgerEntry.debitAccountNumber == currentaplrl.debitAccountNumber && apledgerEntry.originalAmount == currentaplrl.originalAmount)
                    {
                        MessageBox.Show("There is recurring Entry having Vendor: "+apledgerEntry.vendorName+" Invoice Date:"+ apledgerEntry.invoiceDate.Value.ToShortDateString() + " Account Number: "+ apledgerEntry.debitAccountNumber.ToString() +" Account Name: "+ currentCOA.accountName+ " Total Amount: $" + apledgerEntry.originalAmount.ToString() , "Duplicate Recurring Entry", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        clearAddForm();
                        return true;
                    }
                }
            }
            return false;
        }
        /// <summary>
        /// Routes the save to add or update based on apLedgerId, where zero means a new entry.
        /// </summary>
        void SaveAPLedgerEntryHandler()
        {
                APSysInfo sysinfo = apc.populateAPSysInfo();
                // In the add path, the last-entry labels and the system info record get the vendor
                // and total before the entry is saved. decimal.Parse throws on a total that is not
                // numeric, and in that case nothing is saved.
                if (apLedgerId == 0) //Add
                {
                    lblLastEntryVendor.Text = cmbVendorName.Text;
                    lblLastEntryTotal.Text = txtTotalAmount.Text;
                    // Matches on the vendor's ID code against the combo text. When no vendor
                    // matches, the raw combo text is stored as the vendor name.
                    MainVendor currentvendor = vendors.Find(x => x.vendorID == cmbVendorName.Text);
                    if (currentvendor != null)
                    {
                        sysinfo.vendorName = currentvendor.vendorName;
                        sysinfo.lastAmountPaid = decimal.Parse(txtTotalAmount.Text);
                        apc.updateAPSysInfo(sysinfo);
                    }
                    else
                    {
                        sysinfo.vendorName = cmbVendorName.Text;
                        sysinfo.lastAmountPaid = decimal.Parse(txtTotalAmount.Text);
                        apc.updateAPSysInfo(sysinfo);
                    }

                    SaveNewAPLedgerEntry();

                    // Clearing the form lets the next entry start without reopening the form.
                    clearAddForm();
                }
                else
                {
                    UpdateAPLedgerEntry();
                    // Closing raises FormClosed, which refreshes the list window's grid.
                    this.Close();

                }
        }
        private void grd_KeyPress(object sender, KeyPressEventArgs e)
        {
            var grd = (C1FlexGrid)sender;
            // Enter in any column except ActionColumn reloads the account, description and
            // department lists, then sends F4 to open the cell's dropdown. Handled stops the
            // grid's usual Enter handling.
            if (e.KeyChar == '\r')
            {
                if (grd.Cols[grd.Col].Name != "ActionColumn")
                {
                    initCmbAccounts();
                    initCmbDescriptions();
                    initCmbDept();
                    SendKeys.Send("{F4}");
                    e.Handled = true;
                }
            }
        }

        void formClose()
        {
            // Refreshes the list grid only when that window is still open.
            if (Application.OpenForms["frmAPEntries"] != null)
                (Application.OpenForms["frmAPEntries"] as frmAPEntries).populateAPGrd();
        }

        private void frmAddNewAPEntries_FormClosed(object sender, FormClosedEventArgs e)
        {
            formClose();
        }

        private void btnDebitDelete_Click(object sender, EventArgs e)
        {
             deleteOneRowFromGrid(grd);
        }

        private void c1CommandHolder1_CommandClick(object sender, CommandClickEventArgs e)
        {
            // The context menu's delete command removes a row through the same path as the delete
            // button.
            if (e.Command.Equals(deleteRowFromDebit))
                deleteOneRowFromGrid(grd);
        }

        private void grd_MouseClick(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
                c1ContextMenu1.ShowContextMenu(grd, e.Location);

        }
        /// <summary>
        /// Registers the highlight style that activeGridCellBackground applies by name.
        /// </summary>
        private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle cellStyle = grid.Styles.Add("CellEnter");
            cellStyle.BackColor = System.Drawing.Color.BlanchedAlmond;
        }
        private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle cellStyle = grid.Styles.Add("CellLeave");
            cellStyle.BackColor = System.Drawing.Color.White;
        }
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "CellEnter");
        }
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "CellEnter");
        }
        private void passiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "CellLeave");
        }
        private void passiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "CellLeave");
        }
        /// <summary>
        /// Each grid can share these handlers because the grid comes from sender, and the current
        /// Row and Col give the cell being entered or left.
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
        /// Resets the background like colorBackground_Leave, and also runs the vendor lookup and
        /// moves focus to the invoice number.
        /// </summary>
        private void cmbVendorName_Leave(object sender, EventArgs e)
        {
            // Detaches this handler while the lookup runs and focus moves, so a Leave raised
            // during those steps does not run the handler again. The handler is attached again at
            // the end.
            cmbVendorName.Leave -= new EventHandler(this.cmbVendorName_Leave);
            cmbVendorNameHandler();
            txtInvoiceNumber.Focus();
            // The sender is the vendor combo, so the C1Combo branch resets its editor color.
            if  (sender is C1.Win.C1Input.C1DateEdit)
                {
                    ((C1DateEdit)sender).BackColor = System.Drawing.Color.White;
                }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1TextBox)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            }
            cmbVendorName.Leave += new EventHandler(this.cmbVendorName_Leave);
        }
        /// <summary>
        /// C1Combo exposes its edit area colour as EditorBackColor, while the other two controls
        /// use BackColor.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
            }
        }
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1TextBox)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            }
        }

        private void frmAddNewAPEntries_KeyDown(object sender, KeyEventArgs e)
        {
            // F6 runs the form-level shortcut. SuppressKeyPress keeps the key from reaching the
            // focused control.
            if (e.KeyCode == Keys.F6)
            {
                F6KeyPressedHandler();
                e.SuppressKeyPress = true;
            }
        }

        private void btnDebitDelete_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.Show("Delete line", btnDebitDelete);
        }

        /// <summary>
        /// Releases the designer components container before the base class disposes the form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
