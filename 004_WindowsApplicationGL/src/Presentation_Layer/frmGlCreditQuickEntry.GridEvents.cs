/*
 * Handles edits and key presses in the credit grid and its lookup combo boxes for a quick entry
 * form, and checks the header date and cash account. AfterEdit sends each edited cell to a handler
 * for its column, and committing a combo box selection goes to the same handlers. The Item column
 * takes special input: "*" copies the row above, "E" saves the entries and clears the form, a
 * repeated item number copies that row's account fields, and a new one can be numbered
 * automatically. The date and cash account checks show a message and return true when entry must
 * stop.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
	public partial class frmGlCreditQuickEntry : C1.Win.C1Ribbon.C1RibbonForm
	{
		/// <summary>
		/// Scans the data rows from 1 and returns the first row, other than currentRow, whose Item
		/// text matches. Returning 0 means no match, since row 0 is never scanned. For example,
		/// with Items "5", "7", "5" in rows 1 to 3 and currentRow 3, it returns 1.
		/// </summary>
		private int ItemNumberExist(string itemNumber, int currentRow)
		{
			int rowNumber = 0;

			for (int i = 1; i < grdCredit.Rows.Count; i++)
			{
				if (itemNumber == (string) grdCredit.GetData(i, "Item")) 
				{ 
					if(!(currentRow == i))
					{
						rowNumber = i;
						break;
					}
				}
			}
			return rowNumber;
		}

		private void CopyPreviousGrdRow(C1.Win.C1FlexGrid.C1FlexGrid grd)
		{
			// Copies the account, department and vendor cells from the row directly above. The
			// caller only calls this when grd.Row is greater than 1, so a data row above always
			// exists.
			grd[grd.Row, "AccountNumber"]=(string) grd.GetData(grd.Row-1, "AccountNumber");
			grd[grd.Row, "AccountName"]=(string) grd.GetData(grd.Row-1, "AccountName");
			grd[grd.Row, "Department"]=(string) grd.GetData(grd.Row-1, "Department");	
			grd[grd.Row, "VendorId"]=(string) grd.GetData(grd.Row-1, "VendorId");
			// ledgerid is copied only when the current row's ledgerid cell already holds a value.
			if(grd[grd.Row, "ledgerid"] != null) grd[grd.Row, "ledgerid"]=(long) grd.GetData(grd.Row-1, "ledgerid");
			grd.Select(grd.Row, grd.Cols["Department"].Index);
		}

		/// <summary>
		/// Returns the largest Check# in the grid, or 0 when no row has one.
		/// </summary>
		private int FindLargestCheckNumber()
		{
			int checkNumber = 0;
			string cn = string.Empty;

			for (int i = 1; i < grdCredit.Rows.Count; i++)
			{
				cn = (string) grdCredit.GetData(i, "Check#");
				// Null and empty cells are skipped. Any other cell must hold integer text, because
				// int.Parse throws otherwise.
				if(!(cn == string.Empty || cn == null))
				{
					if (checkNumber < int.Parse(cn))checkNumber = int.Parse(cn);
				}
			}
			return checkNumber;
		}

		/// <summary>
		/// Returns the largest Item number in any data row, including the row being edited, or 0
		/// when none is set. For example, Items "3", "", "10" give 10.
		/// </summary>
		private int FindLargestItemNumber()
		{
			string itemNumber = string.Empty;
			int inum = 0;

			for (int i = 1; i < grdCredit.Rows.Count; i++)
			{
				itemNumber = (string) grdCredit.GetData(i, "Item");
				if(!(itemNumber == string.Empty || itemNumber == null))
				{
					if (inum < int.Parse(itemNumber))inum = int.Parse(itemNumber);
				}
			}
			return inum;
		}
		private void ItemNumberColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd)
		{
			
			string itemNumber = string.Empty;
			int itemExists = 0;
			itemNumber = (string) grd.GetData(grd.Row, "Item");
			// "*" on the first data row cannot copy a row above, so the cell is cleared and the
			// cursor stays in Item.
			if(itemNumber == "*")
			{
				if(grd.Row > 1)
				{
					CopyPreviousGrdRow(grd);
				}
				else
				{
					grd[grd.Row, "Item"]=string.Empty;
					grd.Select(grd.Row, grd.Cols["Item"].Index);
				}
			}
			else if(itemNumber == "E")
			{
					// When verifyFrmGLEntries returns true, nothing is saved and the grid is left
					// as it is.
					if(verifyFrmGLEntries()) return;
					CreateAndSaveLedgerEntries();
					// After saving, the grid is reduced to one empty row and the debit total is
					// reset to 0.
					deleteAllRowsFromGrid(grd);
					addRows(grd, 1);
					txtDebitTotalAmount.Text="0";
					// The date is first set to today and then to DBNull, so it ends empty, and
					// focus goes back to it for the next entry.
					dateEditDate.Value = DateTime.Today.ToShortDateString();	
					dateEditDate.Value = DBNull.Value;
					dateEditDate.Focus();
			}
			else
			{	
				// Any other text is treated as an item number and checked for a repeat in another
				// row.
				itemExists = ItemNumberExist(itemNumber, grd.Row);
				if(itemExists != 0) 
				{
					// A repeated item copies the account number, name and department from the
					// matching row, but not VendorId, and moves to Amount.
					grd[grd.Row, "AccountNumber"] = (string) grd.GetData(itemExists, "AccountNumber");
					grd[grd.Row, "AccountName"] = (string) grd.GetData(itemExists, "AccountName");
					grd[grd.Row, "Department"] = (string) grd.GetData(itemExists, "Department");	
					if(grd[grd.Row, "ledgerid"] != null) grd[grd.Row, "ledgerid"]=(long) grd.GetData(itemExists, "ledgerid");
					grd.Select(grd.Row, grd.Cols["Amount"].Index);
				}
				else // no dup
				{
					if(chkAutoIncrement.Checked)
					{
						// auto increment and put in the cell
						if(grd.Row > 1)
						{
							// The next item number is taken from the largest Item in the grid.
							// When no row has an item number yet, the cursor stays in Item for
							// manual entry.
							int itemnumber = FindLargestItemNumber();
							if(itemnumber == 0)
							{
								grd.Select(grd.Row, grd.Cols["Item"].Index);
							}
							else
							{
								// With a largest Item of 7 (the current row included), the row
								// gets "8" and the cursor moves to AccountNumber.
								itemnumber = itemnumber + 1;
								grd[grd.Row, "Item"]= itemnumber.ToString();
								grd.Select(grd.Row, grd.Cols["AccountNumber"].Index);
							}
						}
						else
							grd.Select(grd.Row, grd.Cols["AccountNumber"].Index);
					}
					else
						grd.Select(grd.Row, grd.Cols["AccountNumber"].Index);
				}
			}
		}

		/// <summary>
		/// Sends the edited cell to the handler for the grid's current column. Combo-backed columns
		/// pass the combo box text, and VendorId passes true here but false from the combo's commit
		/// event.
		/// </summary>
		private void grdCredit_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
		{
			if(grdCredit.Col == grdCredit.Cols["item"].Index)
			{
				ItemNumberColHandler(grdCredit);
			}
			else if(grdCredit.Col == grdCredit.Cols["Check#"].Index)
			{
				checkNoColHandler(grdCredit);
			}
			else if(grdCredit.Col == grdCredit.Cols["AccountNumber"].Index)
			{
				accountNumberColHandler(grdCredit, cmbAccountNumber.Text);
			}
			else if(grdCredit.Col == grdCredit.Cols["AccountName"].Index)
			{
				accountNameColHandler(grdCredit, cmbAccountName.Text);
			}
			else if(grdCredit.Col == grdCredit.Cols["VendorId"].Index)
			{
				VendorIdColHandler(grdCredit, cmbVendorId.Text, true);
			}
			else if(grdCredit.Col == grdCredit.Cols["VendorDesc"].Index)
			{
				vendorDescriptionColHandler(grdCredit, cmbVendorDescription.Text);
			}
			else if(grdCredit.Col == grdCredit.Cols["Amount"].Index)
			{
				amountColHandler(grdCredit);
			}
			else if(grdCredit.Col == grdCredit.Cols["Department"].Index)
			{
				deptColHandler(grdCredit, cmbDept.Text);
			}
		}

		private void grdDebit_Enter(object sender, System.EventArgs e)
		{
			// put cursor on first row first col after onlay brings up single row
			grdCredit.Select(1, grdCredit.Cols["item"].Index);
		}

		/// <summary>
		/// Enter (13) in the item column jumps straight to AccountNumber. In every other column it
		/// is sent on as a Tab.
		/// </summary>
		private void grdCredit_KeyPress(object sender, KeyPressEventArgs e)
		{
			C1.Win.C1FlexGrid.C1FlexGrid abc = ((C1.Win.C1FlexGrid.C1FlexGrid) sender);
			if(e.KeyChar == 13)
			{
				if(abc.Cols[abc.Col].Name == "item")
				{
					abc.Select(abc.Row, abc.Cols["AccountNumber"].Index);
					e.Handled = true;
				}
				else if(abc.Cols[abc.Col].Name != "item" || abc.Cols[abc.Col].Name != "Check#")
				{
					System.Windows.Forms.SendKeys.Send("{TAB}");
					e.Handled = true;
				}
			}
		}

		private void formClosed()
		{
			// If frmGLEntries is open, its grid is refreshed through selectedDatesforGrdGLEntries
			// so it shows the entries made here.
			if (Application.OpenForms["frmGLEntries"] != null) (Application.OpenForms["frmGLEntries"] as Presentation_Layer.frmGLEntries).selectedDatesforGrdGLEntries();			
		}

		private void frmGlCreditQuickEntry_FormClosing(object sender, FormClosingEventArgs e)
		{
			formClosed();
		}

		private void cmbVendorId_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Swallows Enter so the combo box does not act on it; the choice reaches the grid
			// through SelectionChangeCommitted.
			if(e.KeyChar == 13) 				
				e.Handled = true;
		} // cmbVendorId_KeyPress
 
		private void cmbVendorId_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// clicking the drop down x's out the selected row and throws an error, so calling initCmbVendorId() in here 
			// prevents any selected rows from being x'ed out, in all. (1)mousedown, (2)arrow key down, (3)down arrow clicked, (4)up arrow clicked
			initCmbVendorId();
		} // cmbVendorId_MouseDown 

		private void cmbVendorId_SelectionChangeCommitted(object sender, System.EventArgs e)
		{
			// Writes the committed vendor into the grid row, passing false where the AfterEdit
			// path passes true.
			VendorIdColHandler(grdCredit, cmbVendorId.Text, false);
		} // cmbVendorId_SelectionChangeCommitted 

		private void cmbVendorDescription_KeyPress(object sender, KeyPressEventArgs e)
		{
			if(e.KeyChar == 13) 				
				e.Handled = true;
		} // cmbVendorDescription_KeyPress
 
		private void cmbVendorDescription_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// clicking the drop down x's out the selected row and throws an error, so calling initCmbVendordescription() in here 
			// prevents any selected rows from being x'ed out, in all. (1)mousedown, (2)arrow key down, (3)down arrow clicked, (4)up arrow clicked
			initCmbVendorDescription();
		} // cmbVendorDescription_MouseDown 

		private void cmbVendorDescription_SelectionChangeCommitted(object sender, System.EventArgs e)
		{
			vendorDescriptionColHandler(grdCredit, cmbVendorDescription.Text);
		} // cmbVendorDescription_SelectionChangeCommitted 

		private void cmbAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Enter is swallowed here as in the vendor combo boxes.
			if(e.KeyChar == 13) 				
				e.Handled = true;
		} // cmbAccountNumber_KeyPress
 
		private void cmbAccountNumber_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// clicking the drop down x's out the selected row and throws an error, so calling initCmbAccountNumber() in here 
			// prevents any selected rows from being x'ed out, in all. (1)mousedown, (2)arrow key down, (3)down arrow clicked, (4)up arrow clicked
			initCmbAccountNumber();
		} // cmbAccountNumber_MouseDown 

		private void cmbAccountNumber_SelectionChangeCommitted(object sender, System.EventArgs e)
		{  
			accountNumberColHandler(grdCredit, cmbAccountNumber.Text);
		} // cmbAccountNumber_SelectionChangeCommitted

		private void cmbAccountName_KeyPress(object sender, KeyPressEventArgs e)
		{
			if(e.KeyChar == 13) 				
				e.Handled = true;
		} // cmbAccountName_KeyPress

		private void cmbAccountName_SelectionChangeCommitted(object sender, System.EventArgs e)
		{
			accountNameColHandler(grdCredit, cmbAccountName.Text);
		}  // cmbAccountName_SelectionChangeCommitted

		private void cmbDept_SelectionChangeCommitted(object sender, System.EventArgs e)
		{
			// Department selections made with the mouse use deptColHandlerUsingMouse, while grid
			// edits use deptColHandler.
			deptColHandlerUsingMouse(grdCredit, cmbDept.Text);

		}  // cmbDept_SelectionChangeCommitted

		private void btnClose_Click(object sender, System.EventArgs e)
		{			
			this.Close();
		}

		/// <summary>
		/// Returns true after showing an error and focusing the date when no date text is entered;
		/// true means the caller should stop.
		/// </summary>
		private bool isDateEditBoxEmpty()
		{
			if(dateEditDate.Text == string.Empty)
			{
				MessageBox.Show("You must enter a date to continue!", ("Missing Date!"), MessageBoxButtons.OK, MessageBoxIcon.Error);
				dateEditDate.Focus();
				return true;
			}
			else
				return false;
		}

		private bool isDateExpired()
		{
			WindowsApplication_GL.Business_Layer.AlneRel alneRel = new WindowsApplication_GL.Business_Layer.AlneRel();

			// Casts dateEditDate.Value to DateTime, so the date must not be empty;
			// isDateEditBoxEmpty has to pass first. AlneRel decides expiry from the year alone.
			if(alneRel.checkExpirationDate(((System.DateTime)dateEditDate.Value).Year))
			{
				MessageBox.Show("You are editing records for the year " + ((System.DateTime)dateEditDate.Value).Year + ". These records are part of an expired period. Please choose a date within an appropriate period to continue!", ("Expired!"), MessageBoxButtons.OK, MessageBoxIcon.Error);
				dateEditDate.Focus();
				return true;
			}
			else
				return false;
		} // isDateExpired

		public bool isDateBefore()
		{
			WindowsApplication_GL.Business_Layer.AlneRel alneRel = new WindowsApplication_GL.Business_Layer.AlneRel();

			// Unlike the expiry check, this one is only a warning: answering Yes returns false and
			// lets entry go on, and answering No returns true and refocuses the date.
			if(alneRel.isDateBefore(((System.DateTime)dateEditDate.Value).Year))
			{
				DialogResult result = MessageBox.Show("Warning!  The selected date is older than the available periods.  Continue anyway?", ("Expired Date!"), MessageBoxButtons.YesNo, MessageBoxIcon.Information);

				if(result == DialogResult.Yes)
				{
					return false;		
				}
				else
				{					
					dateEditDate.Focus();
					return true;
				}
			}
			else
				return false;
		} // isDateBefore
		/// <summary>
		/// Returns true when the cash account box is empty or its text matches no accountNumber in
		/// coasCash, comparing as strings. Each failure shows a message and focuses the box.
		/// </summary>
		private bool isCmbCashAccountNumberInvalid()
		{
			bool isInvalid = false;
			WindowsApplication_GL.Business_Layer.ChartOfAccountsTable coa = null;

			if(cmbCashAccountNumber.Text == string.Empty) 
			{
				MessageBox.Show("You must enter a valid credit (cash) account number to continue.", "Missing Value", MessageBoxButtons.OK, MessageBoxIcon.Hand);
				cmbCashAccountNumber.Focus();
				return true;
			}
			else if(!(cmbCashAccountNumber.Text == ""))
			{
				coa = coasCash.Find(delegate(WindowsApplication_GL.Business_Layer.ChartOfAccountsTable c)
												{return c.accountNumber.ToString() == cmbCashAccountNumber.Text.ToString();});

				if(coa == null) 
				{
					MessageBox.Show("The credit account number (cash) must be in the chart of accounts.", "Invalid Account Number", MessageBoxButtons.OK, MessageBoxIcon.Hand);
					isInvalid = true;
					cmbCashAccountNumber.Focus();
				}
			}		
			return isInvalid;
		}
	}
}
