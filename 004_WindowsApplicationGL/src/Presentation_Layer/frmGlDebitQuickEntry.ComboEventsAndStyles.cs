/*
 * Handles the debit quick-entry grid and its helper combos on this form. After a cell edit, the
 * grid's current column picks a handler, and each handler fills the current row from the cached
 * account list (coas), the department list (depts) or vendor details loaded through glc. Selection
 * is then moved to the next cell to fill. Enter-key and selection events on the cash account
 * combos reload their lists before acting. Enter and leave handlers switch the active grid cell
 * and input controls between an almond highlight and white. The date helpers return true when a
 * transaction should not go ahead.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using WindowsApplication_GL.Business_Layer;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using System.Linq;
using System.Data.Linq;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1FlexGrid.Util;


namespace WindowsApplication_GL.Presentation_Layer
{
   public partial class frmGlDebitQuickEntry : C1.Win.C1Ribbon.C1RibbonForm
    {
       #region Column Handlers
       /// <summary>
       /// Looks up a typed account name in coas by exact string match. On a match it fills number,
       /// name and id in the current row and moves to checkNo. On a miss the user may create the
       /// account; the list is then rebuilt and searched again with cmbAccountName.Text rather than
       /// the accountName argument. If the user declines, the cell is cleared and stays selected.
       /// </summary>
       private void accountNameColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd, string accountName)
       {
           // An empty name does nothing, so leaving the cell blank never brings up the add-account
           // prompt.
           if (accountName == string.Empty) return;

           ChartOfAccountsTable temp = coas.Find(delegate(ChartOfAccountsTable coas1)
           {
               return coas1.accountName == accountName;
           });

           if (temp != null)
           {
               grd[grd.Row, "accountNumber"] = temp.accountNumber;
               grd[grd.Row, "accountName"] = temp.accountName;
               grd[grd.Row, "accountId"] = temp.id;
               grd.Select(grd.Row, grd.Cols["checkNo"].Index);
           }
           else
           {
               DialogResult result = MessageBox.Show("There is no account name like this. Do you want to add a new account?", "Information",
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question);

               if (result == DialogResult.Yes)
               {
                   // The new-account dialog is seeded with the name typed in the account name
                   // combo.
                   frmAddNewAccount aForm = new frmAddNewAccount(0, "", "", cmbAccountName.Text);
                   aForm.VisualStyle = VeltaTec.visualStyle;
                   DialogResult aResult = aForm.ShowDialog();
                   if (aResult == DialogResult.OK)
                   {
                       // The accounts are reloaded so the second Find can see the account that was
                       // just added; without this it would search the old list.
                       initCmbAccounts();
                       temp = coas.Find(delegate(ChartOfAccountsTable coas1)
                       {
                           return coas1.accountName == cmbAccountName.Text;
                       });

                       // If the dialog returned OK but no account has that name, the row is left
                       // as it was.
                       if (temp != null)
                       {
                           grd[grd.Row, "accountNumber"] = temp.accountNumber;
                           grd[grd.Row, "accountName"] = temp.accountName;
                           grd[grd.Row, "accountId"] = temp.id;
                           grd.Select(grd.Row, grd.Cols["checkNo"].Index);
                       }
                   }
               }
               else
               {
                   // Declining blanks the name and reselects the same cell, so the user has to
                   // enter a name that exists.
                   grd[grd.Row, "accountName"] = string.Empty;
                   grd.Select(grd.Row, grd.Cols["accountName"].Index);
               }
           }

       }
       /// <summary>
       /// Fills the current debit row from the first vendor detail whose credit flag is true. That
       /// detail's chartOfAccountsId is looked up in coas and its departmentID in depts. The amount
       /// is formatted with "#,0.00", so 1234.5 is written as "1,234.50".
       /// </summary>
       private void accountsFromVendor(long id)
       {
           List<MainVendorDetailsTable> temp = glc.populateMainVendorDetails(id);
           MainVendorDetailsTable vendorDetail = temp.Find(delegate(MainVendorDetailsTable detail)
           {
               return detail.credit == true;
           });
           MainDepartmentsTable dept = null;
           if (vendorDetail != null)
           {
               ChartOfAccountsTable coa = coas.Find(delegate(ChartOfAccountsTable coa1)
               {
                   return coa1.id == vendorDetail.chartOfAccountsId;
               });

               // If the credit detail points to an account that is not in coas, the row is not
               // touched and selection does not move.
               if (coa != null)
               {
                   grdDebit[grdDebit.Row, "accountNumber"] = coa.accountNumber;
                   grdDebit[grdDebit.Row, "accountName"] = coa.accountName;
                   grdDebit[grdDebit.Row, "accountId"] = coa.id;
                   grdDebit[grdDebit.Row, "amount"] = vendorDetail.amount.ToString("#,0.00");

                   // Totals are recomputed only when the vendor supplies a nonzero amount.
                   if (vendorDetail.amount != 0) setTotalAmount(grdDebit);

                   dept = depts.Find(delegate(MainDepartmentsTable dept1)
                   {
                       return dept1.id == vendorDetail.departmentID;
                   });


                   // With both account and department known the row is complete, so selection
                   // jumps to checkNo on the next row. Otherwise it goes to amount when a nonzero
                   // amount was filled, and to dept when the amount is zero.
                   if (dept != null)
                   {
                       grdDebit[grdDebit.Row, "dept"] = dept.departmentID;
                       grdDebit[grdDebit.Row, "deptId"] = dept.id;
                       grdDebit.Select(grdDebit.Row + 1, grdDebit.Cols["checkNo"].Index);
                   }
                   else 
                   {
                       if (vendorDetail.amount != 0)
                           grdDebit.Select(grdDebit.Row, grdDebit.Cols["amount"].Index);
                       else
                           grdDebit.Select(grdDebit.Row, grdDebit.Cols["dept"].Index);
                   }
                   
               }
           }
           else
           {
               // With no credit detail, the account and amount cells are cleared; the dept cells
               // keep their values.
               grdDebit[grdDebit.Row, "accountNumber"] = string.Empty;
               grdDebit[grdDebit.Row, "accountName"] = string.Empty;
               grdDebit[grdDebit.Row, "accountId"] = string.Empty;
               grdDebit[grdDebit.Row, "amount"] = string.Empty;
           }

       }
       #endregion Column Handlers

       #region TextBox, ComboBox and Button Events
       /// <summary>
       /// On Enter (char 13), the cash account numbers are reloaded first. An empty text opens the
       /// drop-down so the user can pick; otherwise the typed value is processed.
       /// </summary>
       private void cmbCashAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
       {
           if (e.KeyChar == 13)
           {
               initCmbCashAccountNumber();
               // With no cash accounts loaded, focus stays on this combo.
               if (coasCash.Count != 0)
               {
                   if (cmbCashAccountNumber.Text == "") cmbCashAccountNumber.OpenCombo();
                   else cmbCashAccountNumberHandler();
               }
               else 
               {
                   cmbCashAccountNumber.Focus();
               }
               // Marking the key handled stops the combo from also processing the Enter.
               e.Handled = true;
           }
       }
       private void cmbCashAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
       {
           if (cmbCashAccountNumber.Text != "") cmbCashAccountNumberHandler();
           else
           {
               // An empty committed selection sends Escape to close the drop-down without running
               // the handler.
               SendKeys.Send("{ESC}");
           }
       }
       /// <summary>
       /// The list is reloaded on every mouse press, so the drop-down shows current data.
       /// </summary>
       private void cmbCashAccountNumber_MouseDown(object sender, MouseEventArgs e)
       {
           initCmbCashAccountNumber();
       }
       private void cmbCashAccountName_KeyPress(object sender, KeyPressEventArgs e)
       {
           if (e.KeyChar == 13)
           {
               initCmbCashAccountName();
               // With no account names loaded, the combo is skipped and focus goes straight to the
               // date box.
               if (coasAcctName.Count != 0)
               {
                   if (cmbCashAccountName.Text == "") cmbCashAccountName.OpenCombo();
                   else cmbCashAccountNameHandler();
               }
               else
               {
                   // we move to the date box
                   dateEditDate.Focus();
               }
               e.Handled = true;
           }
       }
       private void cmbCashAccountName_SelectionChangeCommitted(object sender, EventArgs e)
       {
           if (cmbCashAccountName.Text != "") cmbCashAccountNameHandler();
           else
           {
               SendKeys.Send("{ESC}");
           }
       }
       #endregion End TextBox, ComboBox and Buttons Events


       #region Grid Handlers
       /// <summary>
       /// Returns the first row, searching from row 1, whose checkNo equals itemNumber while
       /// skipping currentRow, or 0 when there is none. For example, with "100" in rows 2 and 5 and
       /// currentRow 2, it returns 5. A result of 0 therefore means "not found".
       /// </summary>
       private int ItemNumberExist(string itemNumber, int currentRow)
       {
           int i = 0;
           for (int n = 1; n < grdDebit.Rows.Count; n++)
           {
               if (itemNumber == (string)grdDebit.GetData(n, "checkNo"))
               {
                   if (currentRow == n) continue;
                   else
                   {
                       i = n;
                       break;
                   }
               }
           }
           return i;
       }
       /// <summary>
       /// Chooses the handler from the grid's current column, not from e.Col. Columns edited
       /// through combos get the combo's text instead of the cell value. VendorIdColHandler gets
       /// true here, while the vendor combo's own selection event passes false.
       /// </summary>
       private void grdDebit_AfterEdit(object sender, RowColEventArgs e)
       {
           if (grdDebit.Col == grdDebit.Cols["checkNo"].Index)
           {
               ItemNumberColHandler(grdDebit);
           }
           else if (grdDebit.Col == grdDebit.Cols["invNo"].Index)
           {
               checkNoColHandler(grdDebit);
           }
           else if (grdDebit.Col == grdDebit.Cols["vendorID"].Index)
           {
               VendorIdColHandler(grdDebit, cmbVendorId.Text, true);
           }
           else if (grdDebit.Col == grdDebit.Cols["vendorDescription"].Index)
           {
               vendorDescriptionColHandler(grdDebit, cmbVendorDescription.Text);
           }
           else if (grdDebit.Col == grdDebit.Cols["accountNumber"].Index)
           {
               accountNumberColHandler(grdDebit, cmbAccountNumber.Text);
           }
           else if (grdDebit.Col == grdDebit.Cols["accountName"].Index)
           {
               accountNameColHandler(grdDebit, cmbAccountName.Text);
           }
           else if (grdDebit.Col == grdDebit.Cols["amount"].Index)
           {
               amountColHandler(grdDebit);
           }
           else if (grdDebit.Col == grdDebit.Cols["dept"].Index)
           {
               deptColHandler(grdDebit, cmbDept.Text);
           }
       }
       #endregion Grid Handlers

       /// <summary>
       /// Choosing an item in the combo runs the same handler as finishing an edit in the
       /// accountNumber column.
       /// </summary>
       private void cmbAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
       {
           accountNumberColHandler(this.grdDebit, cmbAccountNumber.Text);
       }
       private void cmbAccountNumber_MouseDown(object sender, MouseEventArgs e)
       {
           initCmbAccountNumber();
       }


       private void cmbVendorId_SelectionChangeCommitted(object sender, EventArgs e)
       {
           VendorIdColHandler(grdDebit, cmbVendorId.Text, false);
       }


       /// <summary>
       /// Enter in the date box moves into the grid at row 1, column checkNo, which starts entry.
       /// </summary>
       private void dateEditDate_KeyPress(object sender, KeyPressEventArgs e)
       {
           if (e.KeyChar == 13)
           {
               grdDebit.Focus();
               grdDebit.Select(1, grdDebit.Cols["checkNo"].Index);
               e.Handled = true;
           }
       }

       /// <summary>
       /// Only the edit-highlight style is registered here.
       /// </summary>
       private void initStyles()
       {
           setStylesCellEnter(grdDebit);
       }
       private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
       {
           // Registers the named style "DataEditSheet" with a BlanchedAlmond background. The
           // active-cell helpers apply it by name, so it has to exist before they run.
           C1.Win.C1FlexGrid.CellStyle style = grid.Styles.Add("DataEditSheet");
           style.BackColor = Color.BlanchedAlmond;
       }
       private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
       {
           C1.Win.C1FlexGrid.CellStyle style = grid.Styles.Add("Normal");
           style.BackColor = Color.White;
       }

       /// <summary>
       /// These overloads pair up: on enter, a cell gets DataEditSheet; on leave, it gets Normal.
       /// The overloads without row and col act on the grid's current cell.
       /// </summary>
       private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
       {
           grid.SetCellStyle(grid.Row, grid.Col, "DataEditSheet");
       }
       private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
       {
           grid.SetCellStyle(row, col, "DataEditSheet");
       }
       private void passiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
       {
           grid.SetCellStyle(grid.Row, grid.Col, "Normal");
       }
       private void passiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
       {
           grid.SetCellStyle(row, col, "Normal");
       }
       /// <summary>
       /// Both handlers cast sender to C1FlexGrid, so they can only be attached to those grids.
       /// </summary>
       private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
       {
           activeGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
       }
       private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
       {
           passiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
       }


       /// <summary>
       /// Gives input controls the same almond-on-enter, white-on-leave highlight. Combos change
       /// EditorBackColor instead of BackColor, and any other sender type is ignored.
       /// </summary>
       private void colorBackground_Enter(object sender, System.EventArgs e)
       {
           if (sender is C1DateEdit)
           {
               ((C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
           }
           else if (sender is C1TextBox)
           {
               ((C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
           }
           else if (sender is C1Combo)
           {
               ((C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
           }
       }
       private void colorBackground_Leave(object sender, System.EventArgs e)
       {
           if (sender is C1DateEdit)
           {
               ((C1DateEdit)sender).BackColor = System.Drawing.Color.White;
           }
           else if (sender is C1TextBox)
           {
               ((C1TextBox)sender).BackColor = System.Drawing.Color.White;
           }
           else if (sender is C1Combo)
           {
               ((C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
           }
       }

       /// <summary>
       /// Closing the calendar moves the grid selection to row 1, column checkNo.
       /// </summary>
       private void dateEditDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
       {
           grdDebit.Select(1, grdDebit.Cols["checkNo"].Index);
       }

       /// <summary>
       /// Every entry into the grid, including a return from another control, resets the selection
       /// to row 1, column checkNo.
       /// </summary>
       private void grdDebit_Enter(object sender, EventArgs e)
       {
           grdDebit.Select(1, grdDebit.Cols["checkNo"].Index);
       }

       /// <summary>
       /// Enter is swallowed in the account number combo; the value is handled through selection or
       /// after-edit instead.
       /// </summary>
       private void cmbAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
       {
           if (e.KeyChar == 13)
           {
               e.Handled = true;
           }
       }

       /// <summary>
       /// Choosing a department with the mouse uses a separate handler from the after-edit path.
       /// </summary>
       private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
       {
           deptColHandlerUsingMouse(grdDebit, cmbDept.Text);
       }

       private void btnClose_Click(object sender, EventArgs e)
       {
           this.Close();
       }

       /// <summary>
       /// Returns true when the date is blank, after showing an error and focusing the box, so
       /// callers stop on true.
       /// </summary>
       private bool isDateEditBoxEmpty()
       {
           if (dateEditDate.Text == string.Empty)
           {
               MessageBox.Show("Please input date first!", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error);
               dateEditDate.Focus();
               return true;
           }
           else return false;
       }
        /// <summary>
        /// Passes only the year to AlneRel.checkExpirationDate; true means the year is closed. The
        /// cast needs dateEditDate.Value to hold a DateTime, so a blank date must be rejected
        /// before this call.
        /// </summary>
        private bool isDateExpired()
       {
           AlneRel utils = new AlneRel();
           if (utils.checkExpirationDate(((DateTime)dateEditDate.Value).Year))
           {
               MessageBox.Show("This BUSINESS YEAR is no longer in effect. Transactions for this year are no longer allowed!", "Reminder"
                   , MessageBoxButtons.OK, MessageBoxIcon.Error);
               dateEditDate.Focus();
               return true;
           }
           else return false;
       }
        /// <summary>
        /// Returns true only when AlneRel.isDateBefore reports an earlier year and the user answers
        /// No. Answering Yes returns false, so the transaction continues.
        /// </summary>
        public bool isDateBefore()
       {
           AlneRel utils = new AlneRel();
           if (utils.isDateBefore(((DateTime)dateEditDate.Value).Year))
           {
               DialogResult result = MessageBox.Show("The Year of this transaction is before the current year. Do you want to continue?", "Reminder"
                , MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
               if (result == DialogResult.Yes)
               {
                   return false; 
               }
               else
               {
                   dateEditDate.Focus();
                   return true;
               }
           }
           else return false;
       }
    }
}
