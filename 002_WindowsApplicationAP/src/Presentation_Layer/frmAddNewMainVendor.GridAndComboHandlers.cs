/*
 * Fills and edits rows in the vendor form's grids. Combo boxes hosted in grid cells look up the
 * typed or picked account number or department code in the in-memory lists coas and depts. A match
 * writes its name and id into the current row and moves the selection to the next cell to fill.
 * Right-clicking the debit or credit grid opens a context menu whose delete command removes the
 * selected line after confirmation, and also deletes it through apc when the line has a stored id.
 * Pressing Enter in the payment-term boxes moves focus through those fields to the OK button.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using C1.Win.C1FlexGrid;
using WindowsApplication_AP.Business_Layer;
using System.ComponentModel;
using System.Xml.Serialization;
using System.Data.SqlServerCe;
using System.Data.Sql;
using ErikEJ;
using C1.C1Pdf;
using C1.Win.C1Command;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Summary description for frmAddNewMainVendor.
    /// </summary>
    public partial class frmAddNewMainVendor : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Chart Of Accounts Column Handler

        private void AccountColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd, string acctNumber)
        {
            // Empty text returns without a message or change. Text that isn't numeric shows an
            // error and puts the selection back on the same row's ChartNumber cell so the user can
            // retype.
            float accountNumber = 0;
            if (acctNumber == string.Empty)
                return;

            bool result = float.TryParse(acctNumber, out accountNumber);
            if (!result)
            {
                MessageBox.Show(Global.MESSAGE_001, Global.APP_NAME, MessageBoxButtons.OK, MessageBoxIcon.Stop);
                grd.Select(grd.Row, grd.Cols[((int)FormGridChartOfAccountsColumn.ChartNumber)].Index);
                return;
            }

            // Compares the parsed float with each entry's accountNumber. For example, "1010"
            // parses to 1010 and matches an entry whose accountNumber is 1010. Find returns the
            // first match or null, and with null nothing is written.
            ChartOfAccounts coa = coas.Find(delegate(ChartOfAccounts c)
            {
                return c.accountNumber == accountNumber;
            });

            if (coa != null)
            {
                // Fills number, name and id together so the row's visible text and its stored id
                // agree, then sends the user on to CashFlowLine.
                grd[grd.Row, ((int)FormGridChartOfAccountsColumn.ChartNumber)] = coa.accountNumber;
                grd[grd.Row, ((int)FormGridChartOfAccountsColumn.DESC)] = coa.accountName;
                grd[grd.Row, ((int)FormGridChartOfAccountsColumn.ChartNumberID)] = coa.id;
                grd.Select(grd.Row, grd.Cols[((int)FormGridChartOfAccountsColumn.CashFlowLine)].Index);
            }
        }
        #endregion

        #region C1Combo ComboBox as Event Handler

        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The combo's Parent is cast to a C1FlexGrid, so this handler only works while the
            // combo is hosted inside a grid; any other parent makes the cast throw.
            AccountColHandler((C1.Win.C1FlexGrid.C1FlexGrid)cmbAccounts.Parent, cmbAccounts.Text);
        }



        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            InitCmbAccounts();
        }

        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Marking Enter as handled stops that keystroke from being processed further by the
            // combo.
            if (e.KeyChar == (char)(Keys.Enter))
                e.Handled = true;

        }

        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)(Keys.Enter))
                e.Handled = true;

        }

        private void cmbDescription_MouseDown(object sender, MouseEventArgs e)
        {
            InitCmbDescriptions();
        }

        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            DescriptionColHandler((C1.Win.C1FlexGrid.C1FlexGrid)cmbDescription.Parent, cmbDescription.Text);
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)(Keys.Enter))
                e.Handled = true;
        }

        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            InitCmbDept();
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The combo text is matched against departmentID by exact, case-sensitive string
            // equality.
            DeptColHandlerUsingMouse((C1.Win.C1FlexGrid.C1FlexGrid)cmbDept.Parent, cmbDept.Text);
        }


        #endregion

        #region Multi Departments Column Handler

        private void DeptColHandlerUsingMouse(C1.Win.C1FlexGrid.C1FlexGrid grd, string department)
        {
            MainDepartments dept;

            InitCmbDept();
            dept = depts.Find(delegate(MainDepartments c)
            {
                return c.departmentID == department;
            });

            if (dept != null)
            {
                grd[grd.Row, ((int)FormGridMultiDepartmentsColumn.DeptID)] = dept.departmentID;
                grd[grd.Row, ((int)FormGridMultiDepartmentsColumn.ID)] = dept.id;
                // Unlike the account handler, this moves to the Percentage cell of the next row,
                // not the current one.
                grd.Select(grd.Row + 1, grd.Cols[((int)FormGridMultiDepartmentsColumn.Percentage)].Index);
            }
        }

        #endregion

        private void deleteOneRowFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            // The row is taken from RowSel, the end of the selection, not from Row.
            int rowSel = grd.RowSel;
            string desc = string.Empty;
            long lineItemID = 0;
            // A null ItemID marks a line never saved, so lineItemID stays 0 and no database delete
            // follows.
            if (grd[rowSel, ((int)FormVendorACMLineItemsColumn.ItemID)] != null)
                lineItemID = (long)grd[rowSel, ((int)FormVendorACMLineItemsColumn.ItemID)];
            if (grd[rowSel, ((int)FormVendorACMLineItemsColumn.DESC)] != null)
                if (grd[rowSel, ((int)FormVendorACMLineItemsColumn.DESC)].ToString() != "")
                    desc = grd[rowSel, ((int)FormVendorACMLineItemsColumn.DESC)].ToString();

            // Rows with a missing or empty description are refused, which also covers blank
            // placeholder rows.
            if (desc.Equals(""))
            {
                MessageBox.Show("Cannot delete blank vendor transaction items…", Global.APP_NAME, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            DialogResult result = MessageBox.Show("Do you want to delete item:" + desc, Global.APP_NAME, MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (result == DialogResult.Yes)
            {
                // When the removal leaves two rows, the count is set back to three, which adds an
                // empty row.
                grd.Rows.Remove(rowSel);
                if (grd.Rows.Count == 2)
                    grd.Rows.Count = 3;

                // Restores the active-cell highlight at the grid's current cell, then returns
                // focus to the grid.
                ActiveGridCellBackground(grd, grd.Row, grd.Col);
                grd.Focus();
                if (lineItemID != 0)
                {
                    // The stored record is deleted only after the grid row is gone and only for a
                    // nonzero id.
                    apc.DeleteGLLedgerDetailsById(lineItemID);
                }
            }

        }
        private void grdDebit_Enter(object sender, EventArgs e)
        {
            // Entering the debit grid always lands on the AccountNumber column of the current row
            // and highlights it.
            grdDebit.Select(grdDebit.Row, grdDebit.Cols[((int)FormVendorACMLineItemsColumn.AccountNumber)].Index);
            ActiveGridCellBackground(grdDebit, grdDebit.Row, grdDebit.Cols[((int)FormVendorACMLineItemsColumn.AccountNumber)].Index);
        }



        private void c1CommandHolder1_CommandClick(object sender, C1.Win.C1Command.CommandClickEventArgs e)
        {

            // Each command is tied to one grid; any other command is ignored.
            if (e.Command.Equals(deleteRowFromDebit))
                deleteOneRowFromGrid(grdDebit);
            else if (e.Command.Equals(deleteRowFromCredit))
                deleteOneRowFromGrid(grdCredit);
        }

 
        private void grdDebit_MouseClick(object sender, MouseEventArgs e)
        {
            // Only the right button opens the menu, and it opens at the click position.
            if (e.Button == MouseButtons.Right)
                c1ContextMenu1.ShowContextMenu(this.grdDebit, e.Location);
        }

        private void grdCredit_MouseClick(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
                c1ContextMenu2.ShowContextMenu(this.grdCredit, e.Location);
        }

      
        private void txtPaymentTerms_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)(Keys.Enter))
            {
                // Enter moves focus from payment terms to discount percentage, then to days
                // discount, then to OK. Handled suppresses the Enter character itself.
                this.txtDiscountPercentage.Focus();
                e.Handled = true;
            }
        }

        private void txtDiscountPercentage_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)(Keys.Enter))
            {
                txtDaysDiscount.Focus();
                e.Handled = true;
            }
        }

        private void btnClose_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }

        private void txtDaysDiscount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)(Keys.Enter))
            {
                btnOK.Focus();
                e.Handled = true;
            }
        }

 
        #region Windows Form Designer generated code

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Child components are released only on an explicit dispose, but the base class is
            // always called.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion
    }
}
