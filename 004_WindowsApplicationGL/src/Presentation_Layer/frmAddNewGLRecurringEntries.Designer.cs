using System;
using System.Windows.Forms.Design;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmAddNewGLRecurringEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Private methods

        #region Grid handler methods
        private bool displayGrdMessage(C1.Win.C1FlexGrid.C1FlexGrid grd, int row, string cellInfo)
        {

            if (cellInfo.Equals("Wrong Value"))
            {
                MessageBox.Show("Wrong Value in '1 GL Account Number' cell. Please enter the correct value.", "Warring", MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Focus();
                grd.Select(row, grd.Cols["1 GL account number"].Index);
                activeGridCellBackground(grd, row, grd.Cols["1 GL account number"].Index);
                
                return true;
            }
            else if (cellInfo.Equals("Please Enter GL Account Number"))
            {

                MessageBox.Show("Please Enter '1 GL Account Number' cell. Press Please enter the correct value.", "Warring", MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Focus();
                grd.Select(row, grd.Cols["1 GL account number"].Index);
                activeGridCellBackground(grd, row, grd.Cols["1 GL account number"].Index);

                return true;
            }
            else
            {

                return false;


            }
            
        }
        private bool isGridCellsEmpty(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            bool isErrorFound = false;
            string cellInfo = string.Empty;
            for (int row = 1; row < grd.Rows.Count; row++)
            {
                // An empty row is only an error when it is the first row
                if (isThisRowEmpty(row, grd))
                {
                    if (row == 1)
                    {
                        // Handle error as grid first row cannot be empty 
                        MessageBox.Show("Grid cannot be empty", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        grd.Focus();
                        grd.Select(row, grd.Cols["1 GL account number"].Index);
                        activeGridCellBackground(grd, row, grd.Cols["1 GL account number"].Index);

                        return true;
                    }
                }
                else
                {
                    cellInfo = checkRowCol(grd, row);
                    if (!cellInfo.Equals("Ok"))
                    {
                        isErrorFound = displayGrdMessage(grd, row, cellInfo);
                        break;
                    }
                }
            }
            return isErrorFound;
        }
        private bool isGridCellsInputInvalid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            string validStr = string.Empty;
            ChartOfAccountsTable coaLedger = null;
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                if (grd[i, "1 GL account number"] != null)
                {
                    validStr = grd[i, "1 GL account number"].ToString();
                    if (validStr != "")
                    {
                        validStr = parseForValidInput(validStr);
                        if (validStr.Equals("Invalid Inputs"))
                        {
                            MessageBox.Show("'1 GL Account Number' is not correct. Please enter correct number.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);

                            grd.Focus();
                            grd.Select(i, grd.Cols["1 GL account number"].Index);

                            return true;
                        }
                        else
                        {
                            coaLedger = coas.Find(c => c.accountNumber.ToString() == validStr);
                            if (coaLedger == null)
                            {
                                MessageBox.Show("This '1 GL Account Number' is not found in list check again.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error);

                                grd.Focus();
                                grd.Select(i, grd.Cols["1 GL account number"].Index);

                                return true;
                            }
                        }
                    }

                }
                if (grd[i, "3 Amount"] != null)
                {
                    validStr = grd[i, "3 Amount"].ToString();
                    if (validStr != "")
                    {
                        validStr = formatValidInput(validStr);
                        validStr = parseForValidInput(validStr);

                        if (validStr.Equals("Invalid Inputs"))
                        {
                            MessageBox.Show("'3 Amount' is not correct. Please enter correct number.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);

                            grd.Focus();
                            grd.Select(i, grd.Cols["3 Amount"].Index);
                            return true;
                        }
                    }
                }

            }
            return false;
        }
        private bool IsGrdAmountSumCorrect()
        {
            decimal debitTotal = 0, creditTotal = 0;
            debitTotal = addTotalAmount(grdDebit);
            creditTotal = addTotalAmount(grdCredit);
            txtDebitTotalAmount.Text = debitTotal.ToString();
            txtCreditTotalAmount.Text = creditTotal.ToString();

            if (debitTotal != creditTotal)
            {
                MessageBox.Show("Incorrect amount." + Environment.NewLine + "Amount debit and credit are not equal", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return true;
            }

            return false;
        }
        private bool isTxtTotalAmountEqual()
        {
            bool status = false;
            double debit = double.Parse(txtDebitTotalAmount.Text);
            double credit = double.Parse(txtCreditTotalAmount.Text);
            double total = debit - credit;
            if (total != 0)
            {
                DialogResult result = MessageBox.Show("This Entry is Out of Balance by : " + total.ToString() + Environment.NewLine + "  Please Fix this Entry or Cancel before Posting!"
                     , "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning);

                grdCredit.Focus();
                grdCredit.Select(grdCredit.Row, grdCredit.Col);
                status = true;
            }
            return status;
        }

        #endregion
        private void displayLastCheckAmount()
        {
            lblLastCheck.Visible = true;
            txtLastCheck.Visible = true;
            txtLastCheck.Text = txtCheckNumber.Text + ",  " + txtDebitTotalAmount.Text;

        }
        #region Controls Instance method(textBox and dateEdit and Combo)
        private void dateEditDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                SendKeys.Send("{tab}");
                e.Handled = true;
            }
        }
        private void dateEditDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            SendKeys.Send("{tab}");

        }
        private void txtCheckNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                cmbVendorCode.Focus();
                e.Handled = true;
            }
        }
        private void txtEntryDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                grdDebit.Focus();
                grdDebit.Select(grdDebit.Row, grdDebit.Cols["1 GL account number"].Index);
                activeGridCellBackground(grdDebit, grdDebit.Row, grdDebit.Cols["1 GL account number"].Index);
                e.Handled = true;
            }
        }


        #endregion
        #region Vendor Code(cmb) Instance method
        private void cmbVendorCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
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
        private void cmbVendorCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorCode.Text != "")
                cmbVendorCodeHandler();
            else
            {
                SendKeys.Send("{tab}");
            }
        }
        private void cmbVendorCode_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorCode();
        }


        #endregion
        #region Delete Grid Row
        private void deleteOneRowFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            int selRow = grd.RowSel;
            string content = string.Empty;
            if (grd[selRow, "1 GL account number"] != null)
                if (grd[selRow, "1 GL account number"].ToString() != "")
                    content = grd[selRow, "1 GL account number"].ToString();
            if (content == string.Empty)
            {
                selRow = grd.RowSel;

                grd.EnterCell -= new EventHandler(gridCellColorBackground_EnterCell);
                grd.LeaveCell -= new EventHandler(gridCellColorBackground_LeaveCell);
                grd.Rows.Remove(selRow);
                grd.EnterCell += new EventHandler(gridCellColorBackground_EnterCell);
                grd.LeaveCell += new EventHandler(gridCellColorBackground_LeaveCell);

            }
            else
            {


                DialogResult result = MessageBox.Show("Are you sure you want to remove '1 GL account number' " + Environment.NewLine + content
                            , "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    grd.Rows.Remove(selRow);
                    if (grd.Rows.Count == 2)
                        grd.Rows.Count = 3;
                    setTotalAmount(grd);
                    activeGridCellBackground(grd, grd.Row, grd.Col);

                    grd.Focus();
                }
            }

        }
        private void deleteOneRowFromGrid1(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            int selRow = grd.RowSel;
            string content = string.Empty;
            long id = 0;                     // Unique row id , that is necessary to make sure if you delete a row(after you update it on the server) then you can delete that row
            if (grd[selRow, "Id"] != null)   // in the business layer and then on the server database           
                id = (long)grd[selRow, "Id"];
             if (grd[selRow, "1 GL account number"] != null)  
                if (grd[selRow, "1 GL account number"].ToString() != "")
                    content = grd[selRow, "1 GL account number"].ToString();
            if (content.Equals(""))
            {
                MessageBox.Show("You cannot delete this row!" + Environment.NewLine + "Account number not found", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
              
            }
            else
            {
                DialogResult result = MessageBox.Show("Are you sure you want to remove '1 GL account number' " + Environment.NewLine + content
                           , "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    grd.Rows.Remove(selRow);
                    if (grd.Rows.Count == 2)
                        grd.Rows.Count = 3;
                    setTotalAmount(grd);
                    activeGridCellBackground(grd, grd.Row, grd.Col);

                    grd.Focus();
                }
            }

        }
        #endregion
        #region Delete the entire row
        private void btnDebitDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGrid(grdDebit);
        
        }

        private void btnCreditDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGrid(grdCredit);
         
        }
        #endregion
        private void grdDebit_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
        {

            if (e.Button == MouseButtons.Right)
                c1ContextMenu1.ShowContextMenu(grdDebit, e.Location);

        }

        private void grdCredit_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
                c1ContextMenu2.ShowContextMenu(grdCredit, e.Location);
        }

        #region Menu edit item
        private void c1CommandHolder1_CommandClick(object sender, C1.Win.C1Command.CommandClickEventArgs e)
        {
            if (e.Command.Equals(deleteRowFromDebit))
                deleteOneRowFromGrid(grdDebit);
            else if (e.Command.Equals(deleteRowFromCredit))
                deleteOneRowFromGrid(grdCredit);
            else if (e.Command.Equals(addRowInDebit))
            {
                addRows(grdDebit, 1);
            }
            else if (e.Command.Equals(addRowInCredit))
            {
                addRows(grdCredit, 1);
            }



        }

        #endregion
        #region Journal(cmb) Instance method
        private void cmbJournal_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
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
        private void cmbJournal_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbJournal.Text != "")
                cmbJournalHandler();
            else
            {
                SendKeys.Send("{tab}");
            }
        }
        private void cmbJournal_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbJournal();
        }
        #endregion
        #region clear all the inputs 
        private void btnClearAllValues_Click(object sender, EventArgs e)
        {
           

        }
        #endregion
            #endregion


        #region Form data methods
        private WindowsApplication_GL.Business_Layer.GLRecurringEntriesTable getDataFromForm()
        {
            WindowsApplication_GL.Business_Layer.GLRecurringEntriesTable record = new Business_Layer.GLRecurringEntriesTable();
            record.id = idRecurringEntry;
            record.entryDate = (DateTime)dateEditDate.Value;
            record.checkNumber = txtCheckNumber.Text;
            MainVendorTable vendor = null;
            if (cmbVendorCode.Text != string.Empty) {
                vendor = vendors.Find(x => x.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    cmbVendorName.Text = vendor.vendorName;
                    record.idVendor = vendor.id;
                }
            } else
            {
                if (cmbVendorName.Text != string.Empty)
                {
                    record.vendorItemDesc = cmbVendorName.Text;
                }
            }
            if (cmbJournal.Text != string.Empty)
                record.idJournal = journals.Find(x => x.journalID == cmbJournal.Text).id;
            record.totalAmount = decimal.Parse(txtDebitTotalAmount.Text);
            record.additionalEntryDesc = txtEntryDescription.Text;
            return record;
        }

        #endregion
        #region Event helpers
        #region GL
        private Business_Layer.GLRecurringEntriesTable createRecurringEntry()
        {

            WindowsApplication_GL.Business_Layer.GLRecurringEntriesTable record = getDataFromForm();
           


            return record;
        }
        private Business_Layer.LedgerTable createLedgerEntry()
        {

            WindowsApplication_GL.Business_Layer.LedgerTable record = getGLDataFromForm();
            
            return record;
        }
        #endregion
        #endregion
    }
}
