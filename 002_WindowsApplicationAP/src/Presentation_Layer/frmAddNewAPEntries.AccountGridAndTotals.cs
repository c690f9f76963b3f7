/*
 * Loads the chart of accounts and the departments into three dropdowns, fills the entry grid with
 * a vendor's default debit lines, totals the grid's amount column into txtTotalAmount, and checks
 * account numbers typed into the grid. The methods share the coas, coasAcctName and depts lists
 * and the grd grid. initCmbAccounts must run before initCmbDescriptions, fillGrdFromVendor and
 * either account handler, because they all read coas. initCmbDept must run before
 * fillGrdFromVendor, which looks up departments in depts. Amounts written in parentheses count as
 * negative when totalled.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using System.Drawing.Printing;
using System.Data;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using System.Linq;
using WELSANOR;

namespace WindowsApplication_AP.Presentation_Layer
{
	public partial class frmAddNewAPEntries : C1RibbonForm
	{
		#region Data Binding Functions

		/// <summary>
		/// Reloads coas from the business layer, so calling it again replaces the list that the
		/// other methods search. Column 0 is sized for the name and column 1 for the number, and
		/// the dropdown is as wide as both together.
		/// </summary>
		void initCmbAccounts()
		{
			coas = apc.populateChartOfAccounts();

			cmbAccounts.DataSource = coas;
			cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;

			cmbAccounts.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.General;
			cmbAccounts.ValueMember = "accountNumber";
			cmbAccounts.DisplayMember = "accountNumber";
			cmbAccounts.ColumnHeaders = false;
			cmbAccounts.ExtendRightColumn = true;

			int colEmwidth = getDropDownWidthCol1(cmbAccounts, "accountName");
			int colIDwidth = getDropDownWidthCol2(cmbAccounts, "accountNumber");
			cmbAccounts.Splits[0].DisplayColumns[0].Width = colEmwidth;
			cmbAccounts.Splits[0].DisplayColumns[1].Width = colIDwidth;
			cmbAccounts.DropDownWidth = colEmwidth + colIDwidth;
		}

		void initCmbDescriptions()
		{
			coasAcctName = new List<ChartOfAccounts>();
			// Builds a copy of coas sorted by name, so initCmbAccounts must have filled coas
			// first; the accounts dropdown keeps its own order.
			coasAcctName = coas.OrderBy(col => col.accountName).ToList();

			cmbDescription.DataSource = coasAcctName;
			cmbDescription.Splits[0].DisplayColumns["id"].Visible = false;
			cmbDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;

			cmbDescription.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.General;
			cmbDescription.Splits[0].DisplayColumns["accountName"].AutoSize();
			// The value is the account id, which fillGrdFromVendor and the handlers also write
			// into the descID column.
			cmbDescription.ValueMember = "id";
			cmbDescription.DisplayMember = "accountName";
			cmbDescription.ColumnHeaders = false;
			cmbDescription.ExtendRightColumn = true;

			int colEmwidth = getDropDownWidthCol2(cmbDescription, "accountName");
			cmbDescription.Splits[0].DisplayColumns[0].Width = colEmwidth;
			cmbDescription.DropDownWidth = colEmwidth;
		}

		void initCmbDept()
		{
			depts = apc.populateMainDepartments();	
			// depts is passed through deptSpecialCase before binding, so lookups in
			// fillGrdFromVendor search the adjusted list.
			depts = deptSpecialCase(depts);

			cmbDept.DataSource = depts;
			cmbDept.Splits[0].DisplayColumns["departmentID"].Visible = false;

			cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.General;
			cmbDept.ValueMember = "id";
			cmbDept.DisplayMember = "departmentID";
			cmbDept.ColumnHeaders = false;
			cmbDept.ExtendRightColumn = true;

			int colEmwidth = getDropDownWidthCol1(cmbDept, "departmentName");
			int colIDwidth = getDropDownWidthCol2(cmbDept, "departmentID");
			cmbDept.Splits[0].DisplayColumns[0].Width = colEmwidth;
			cmbDept.Splits[0].DisplayColumns[1].Width = colIDwidth;
			cmbDept.DropDownWidth = colEmwidth + colIDwidth;
		}
		#endregion

		#region Grid AccountCols and Pressing Enter on it.

		void cleanGridFromvendor()
		{
			// Row 0 is skipped as the header row. Rows are blanked but never removed, so the row
			// count stays the same.
			for (int i = 1; i < grd.Rows.Count; i++)
			{
				grd[i, COLS.acctID] = string.Empty;
				grd[i, COLS.descID] = string.Empty;
				grd[i, COLS.deptID] = string.Empty;

				grd[i, COLS.acctName] = string.Empty;
				grd[i, COLS.amount] = string.Empty;
				grd[i, COLS.description] = string.Empty;
				grd[i, COLS.deptName] = string.Empty;

				grd[i, COLS.key] = string.Empty;
			}
			txtTotalAmount.Text = "0.00";
		}
		/// <summary>
		/// Sums the amount column as double. A cell such as "(1,250.00)" is split on the
		/// parentheses, and piece [1], "1,250.00", becomes "-1,250.00". Null cells and cells
		/// blanked to empty strings are skipped.
		/// </summary>
		void addTotalAmount()
		{
			double totalCount = 0;
			string amount = string.Empty;
			for (int i = 1; i < grd.Rows.Count; i++)
			{
				if (grd[i, COLS.amount] != null)
				{
					if ((grd[i, COLS.amount]).ToString().Contains("("))  
					{
						string referAmount = (grd[i, COLS.amount]).ToString();
			
						amount = "-" + referAmount.Split('(', ')')[1];
	
					}
					else
					{
						amount = (grd[i, COLS.amount]).ToString();
					}
					if (amount != String.Empty)
					totalCount = totalCount + System.Convert.ToDouble(amount);
				}
			}
			// For example, a total of 1234.5 is shown as "1,234.50".
			txtTotalAmount.Text = totalCount.ToString("#,###,###,##0.00");
		}

		/// <summary>
		/// Fills the grid from the vendor's saved detail lines. The grid is always cleared first,
		/// so no values from a previously chosen vendor remain.
		/// </summary>
		void fillGrdFromVendor(long id)
		{
			List<MainVendorDetails> mvds = apc.populateMainVendorDetails(id);
			if (mvds.Count == 0)
			{
				cleanGridFromvendor();
				return;
			}
			else
			{
				cleanGridFromvendor();
				ChartOfAccounts FoundCoa = null;
				MainDepartments FoundDept = null;

				int rowIndex = 1;
				foreach (MainVendorDetails vendorDetail in mvds)
				{
					// Only non-credit lines are shown; credit lines are ignored.
					if (!vendorDetail.credit)    /// debts
					{
						FoundCoa = coas.Find(delegate (ChartOfAccounts lookCOA) { return lookCOA.id == vendorDetail.chartOfAccountsId; });
						if (FoundCoa != null)
						{
							// Rows already in the grid are reused, so a new row is added only past
							// the last one. Lines whose account is not in coas are skipped and do not use
							// up a row.
							if(rowIndex >= grd.Rows.Count)
								grd.Rows.Add();
							grd[rowIndex, COLS.acctID] = (FoundCoa.accountNumber).ToString(); //main vendor  details lines has references to chart of accounts by key
							grd[rowIndex, COLS.acctName] = (FoundCoa.accountName).ToString();
							// The amount is written with group separators and two decimals, the
							// same text form that addTotalAmount parses back.
							grd[rowIndex, COLS.amount] = (vendorDetail.amount).ToString("#,#,#,##0.00");

							FoundDept = depts.Find(delegate (MainDepartments lookDEPT) { return lookDEPT.id == vendorDetail.departmentID; });
							if (FoundDept != null)
							{
								grd[rowIndex, COLS.deptID] = (FoundDept.departmentID).ToString();
								// The deptName column holds the department's id key, not its name.
								// If no department matches, both department cells stay blank from
								// the earlier clear.
								grd[rowIndex, COLS.deptName] = (vendorDetail.departmentID).ToString();     /// so it can be referenced later
							}
							// descID holds the chart-of-accounts id, matching the value member of
							// cmbDescription.
							grd[rowIndex, COLS.descID] = (vendorDetail.chartOfAccountsId).ToString();     /// main vendor lines has references to coa and dept by id
							rowIndex = rowIndex + 1;

						}
					}
				}
				// The total is recalculated only when the vendor had lines; otherwise
				// cleanGridFromvendor has already set it to "0.00".
				addTotalAmount();
			}
		}
		#region vendorAddressDisplay

		void vendorAddressDisplay(long id)
		{
			MainAddressInfo mainAddressInfo = apc.populateMainAddressInfo(id);
			// Produces two lines: the first address line, then state, city and zip.
			txtAddress.Text = mainAddressInfo.address1 + "\r\n" + mainAddressInfo.state + ", " + mainAddressInfo.city + "  " + mainAddressInfo.zip;

		}
		#endregion

		#region Formatting and Logic for Empossible Total Text Box
		//------------------------------------------- Begin Functions for Emposible Text Box

		//-- used in formatting for decimal validation
		string formatValidInput(string inputStr)
		{
			// For example, "(25.00)" becomes "-25.00". "CREDIT" is only removed, so "25.00CREDIT"
			// becomes "25.00" with no sign change.
			if (inputStr.Contains("(")) //if user forgets to put a dash in the front, replace the ( with a negative sign
			{
				inputStr = "-" + inputStr.Split('(', ')')[1];
			}
			else if (inputStr.Contains("CREDIT")) //strip the word CREDIT from the input
			{
				inputStr = inputStr.Replace("CREDIT", "");
			}
			return inputStr;
		}

		/// <summary>
		/// Returns "0" when the text does not parse. A parsed value is printed without group
		/// separators, so "1,250.5" returns "1250.5".
		/// </summary>
		string parseForValidInput(string inputStr)
		{
			///string to decimal conversion of emposible text box
			decimal decOut = new decimal();
			decimal.TryParse(inputStr, out decOut);
			return decOut.ToString();
		}

		//-- end functions for Total box
		#endregion
		#endregion
		#region Grid Totals and Account Columns
		decimal addTotalAmount(C1FlexGrid grd)
		{
			// Same parenthesis rule as the parameterless addTotalAmount, but it sums as decimal,
			// works on the grid passed in, and returns the sum instead of writing it.
			decimal totalCount = 0;
			string amount = string.Empty;
			for (int i = 1; i <= grd.Rows.Count -1; i++)
			{
				if (grd[i, COLS.amount] != null)
				{
					if ((grd[i, COLS.amount]).ToString().Contains("("))  
					{
						string referAmount = (grd[i, COLS.amount]).ToString();
			
						amount = "-" + referAmount.Split('(', ')')[1];
	
					}
					else
					{
						amount = (grd[i, COLS.amount]).ToString();
					}
					if(amount != String.Empty)
					totalCount = totalCount + System.Convert.ToDecimal(amount);
				}
			}
			return totalCount;
		}
		/// <summary>
		/// Writes the decimal total with the same format as the parameterless overload.
		/// </summary>
		void setTxtTotalAmount(C1FlexGrid grd)
		{
			txtTotalAmount.Text = addTotalAmount(grd).ToString("#,###,###,##0.00");
		}

		/// <summary>
		/// Bounds are inclusive: the headerAccount of gcoas[0] and the totalAccount of gcoas[11],
		/// so gcoas needs at least twelve entries. float.Parse throws if the text is not numeric.
		/// </summary>
		bool AccountIdInRange(string acctNumber)
		{

			if (float.Parse(acctNumber) < gcoas[0].headerAccount || float.Parse(acctNumber) > gcoas[11].totalAccount)
			{
				MessageBox.Show("Please enter an account between " + gcoas[0].headerAccount.ToString() + " and " + gcoas[11].totalAccount.ToString(), "Invalid Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
				return false;
			}
			else
				return true;

		}
		/// <summary>
		/// Resolves a typed account number against coas. A match fills the number, name and id
		/// cells and moves to the amount cell. An unknown number lets the user create the account.
		/// </summary>
		void AccountColHandler(C1FlexGrid grd, string acctNumber)
		{
			float numOut = 0;
			if (acctNumber == string.Empty)
			{
				return;
			}
			bool tryToCast = float.TryParse(acctNumber, out numOut);
			if (!tryToCast)  //if the account number is not able to cast, i.e. not a number
			{
				MessageBox.Show("Account number should be a number", "Incorrect account number entered", MessageBoxButtons.OK, MessageBoxIcon.Error);
				grd.Select(grd.Row, grd.Cols[COLS.acctID].Index);
			}
			else	/// otherwise, it's a number
			{
				// The match uses exact float equality between the parsed text and accountNumber.
				ChartOfAccounts FoundCoa = coas.Find(delegate (ChartOfAccounts lookupCOA){ return lookupCOA.accountNumber == numOut;});
				if (FoundCoa != null)      //the account number exists in the chart of accounts
				{
					grd[grd.Row, COLS.acctID] = FoundCoa.accountNumber;
					grd[grd.Row, COLS.acctName] = FoundCoa.accountName;
					grd[grd.Row, COLS.descID] = FoundCoa.id;

					grd.Select(grd.Row, grd.Cols[COLS.amount].Index);
				}
				else
				{

					// The question is asked before the range check. If the number in
					// cmbAccounts.Text is out of range, the method returns after the error
					// message, whatever the answer was.
					DialogResult result = MessageBox.Show("Not a valid account number.  Do you want to add a new account?", "Account Number not valid", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
					if (!AccountIdInRange(cmbAccounts.Text))
						return;
					if (result == DialogResult.Yes)
					{
						frmAddNewAccount iCn = new frmAddNewAccount(0, "AddNew", cmbAccounts.Text, string.Empty);
						iCn.VisualStyle = APGlobalVariables.visualStyle;
						DialogResult answer = iCn.ShowDialog();
						if (answer == DialogResult.OK)
						{
							// Reloads coas so that the account just saved can be found by the
							// lookup below.
							initCmbAccounts();
							// The new account is looked up by the combo's text, not by acctNumber.
							ChartOfAccounts fCOA = coas.Find(delegate (ChartOfAccounts lookupCOA) { return lookupCOA.accountNumber == float.Parse(cmbAccounts.Text); });
							if (fCOA != null)
							{
								grd[grd.Row, COLS.acctID] = fCOA.accountNumber;
								grd[grd.Row, COLS.acctName] = fCOA.accountName;
								grd[grd.Row, COLS.descID] = fCOA.id;
									/// required to update the vendorDetailslines with new description, it is the same as COA id
								grd.Select(grd.Row, grd.Cols[COLS.amount].Index);
							}
						}
						else
						{
							// When the dialog is cancelled, or the user answers No below, the
							// typed number is cleared and focus returns to the account cell.
							grd[grd.Row, COLS.acctID] = string.Empty;
							grd.Select(grd.Row, grd.Cols[COLS.acctID].Index);
						}
					}
					else
					{
						grd[grd.Row, COLS.acctID] = string.Empty;
						grd.Select(grd.Row, grd.Cols[COLS.acctID].Index);
					}
				}
			}
		}

		/// <summary>
		/// Same as AccountColHandler without the option to add an account: an unknown number only
		/// shows an error.
		/// </summary>
		void accountColHandler(C1FlexGrid grd, string acctNumber)
		{
			float numOut = 0;
			if (acctNumber == string.Empty)
			{
				return;
			}
			bool tryToCast = float.TryParse(acctNumber, out numOut);
			if (!tryToCast)  //if the account number is not able to cast, i.e. not a number
			{
				MessageBox.Show("Account number should be a number", "Incorrect account number entered", MessageBoxButtons.OK, MessageBoxIcon.Error);
				// Here the column is looked up by the name "acctID", not through COLS.acctID.
				grd.Select(grd.Row, grd.Cols["acctID"].Index);
			}
			else	/// otherwise, it's a number
			{

				ChartOfAccounts FoundCoa = coas.Find(delegate (ChartOfAccounts lookupCOA)
				{
					return lookupCOA.accountNumber == numOut;
				});
				if (FoundCoa != null)      //the account number exists in the chart of accounts
				{
					grd[grd.Row, COLS.acctID] = FoundCoa.accountNumber;
					grd[grd.Row, COLS.acctName] = FoundCoa.accountName;
					grd[grd.Row, COLS.descID] = FoundCoa.id;						/// required to update the vendorDetailslines with new description, it is the same as COA id

					grd.Select(grd.Row, grd.Cols[COLS.amount].Index);
				}
				else
				{
					// The unknown number is left in the cell, and selection returns to the account
					// cell.
					MessageBox.Show("Account number is not a valid account in the system.  Please enter a valid account number", "Account Number not valid", MessageBoxButtons.OK, MessageBoxIcon.Error);
					grd.Select(grd.Row, grd.Cols[COLS.acctID].Index);
				}
			}
		}
		#endregion
	}
}
