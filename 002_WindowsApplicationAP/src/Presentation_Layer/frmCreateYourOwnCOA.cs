/*
 * Lets the user set twelve general-ledger group ranges in a two-column grid, with a name and a
 * starting account number per row, and stores them as group chart-of-accounts records through
 * APController. On load the form shows either the stored groups or twelve default names with blank
 * numbers. It locks editing once GL entries exist. Each cell is checked in the AfterEdit handlers
 * and the whole grid is checked again on Save, where each row's ending account is taken from the
 * next row's start. After saving, the user either opens the GL setup form or gets a December year
 * end and a matching year-end close record.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmCreateYourOwnCOA : C1.Win.C1Ribbon.C1RibbonForm
    {
        ///CONSTRUCTOR
        public frmCreateYourOwnCOA()
        {
            // InitializeComponent has to run before initData, because initData writes to and
            // selects cells in grdRangeAccounts, which is created there.
            InitializeComponent();
            initData();
        }

        #region CONSTANTS
        /// <summary>
        /// Number of group rows. It matches the grid's twelve data rows (Rows.Count is 13 with the
        /// header row), the twelve-element default arrays and the fixed last index 11 in
        /// getDataFromGrd.
        /// </summary>
        private int rangeAccountsSize = 12;
        #endregion

        #region INTERNAL VARIABLES
        /// <summary>
        /// Filled by setDefaultAccountNames. Index i pairs with grid row i + 1.
        /// </summary>
        private string[] defaultAccountNames = null;
        /// <summary>
        /// Filled by setDefaultAccountNumbers. It is index-aligned with defaultAccountNames.
        /// </summary>
        private float[] defaultAccountNumbers = null;
        /// <summary>
        /// Shared state. It is loaded in initData, replaced by Set Default and rewritten from the
        /// grid on Save. Position i maps to grid row i + 1 and to idGroup i + 1 in the entry
        /// builders.
        /// </summary>
        private List<GroupChartOfAccounts> groupCOAs = null;
        APController apc = null;
        /// <summary>
        /// Assigned only in the No branch of Save. saveYearEndClose reads it, so it must run after
        /// that assignment.
        /// </summary>
        GLSetup glSetup = null;
        #endregion

        #region EVENTS
        /// <summary>
        /// Routes a finished edit by column. With KeyActionEnter set to None in the designer, these
        /// handlers decide where the cursor moves next.
        /// </summary>
        private void grdRangeAccounts_AfterEdit(Object sender, RowColEventArgs e)
		{
			if ((e.Col == grdRangeAccounts.Cols["headerName"].Index))
			{
					accountNameColHanlder(e.Row, e.Col);
			}
			else if ((e.Col == grdRangeAccounts.Cols["headerAccount"].Index))
			{
					startingAtColHandler(e.Row, e.Col);
			}
		}
		
		private void btnCancel_Click(System.Object sender, System.EventArgs e)
		{
			Close();
		}
		
		/// <summary>
		/// Validation stops at the first failure. Each check returns the 1-based grid row of the
		/// first bad cell, or 0 when every row passes; 0 can mean success because row 0 is the
		/// header.
		/// </summary>
		private void btnSave_Click(Object sender, EventArgs e)
		{
			int row = 0;

            //verify that the account name is set (that is that the user does not leave a name blank)
            if ((row = verifyAccountName()) != 0)
            {
                // Shown when a name cell is empty. The selection below puts the cursor on that
                // cell so the user can fill it in.
                MessageBox.Show(Constants.Message.SET_ACCOUNT_NAME_MESSAGE, Constants.Message.SET_ACCOUNT_NAME_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error);
                grdRangeAccounts.Focus();
                grdRangeAccounts.Select(row, grdRangeAccounts.Cols["headerName"].Index);
            }
            //verify that the whole digit accounts are not empty
            else if ((row = verifyAccountNumberEmpty()) != 0)
            {
                // The empty check runs before the range check. Empty cells would also fail
                // int.TryParse there, but this order gives them their own message.
                MessageBox.Show(Constants.Message.ACCOUNT_NUMBER_EMPTY_MESSAGE, Constants.Message.ACCOUNT_NUMBER_EMPTY_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error);
                grdRangeAccounts.Focus();
                grdRangeAccounts.Select(row, grdRangeAccounts.Cols["headerAccount"].Index);
            }
            //verify that the account numbers are in range
            else if ((row = verifyAccountNumberRange()) != 0)
            {
                MessageBox.Show(Constants.Message.ACCOUNT_NUMBER_INCORRECT_RANGE_MESSAGE, Constants.Message.ACCOUNT_NUMBER_INCORRECT_RANGE_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error);
                grdRangeAccounts.Focus();
                grdRangeAccounts.Select(row, grdRangeAccounts.Cols["headerAccount"].Index);
            }
            else
            {
                // The group ranges are stored before either follow-up path. The GL setup form or
                // the year-end close therefore run against the new groups.
                saveGroupCOAs();
                DialogResult continueSetupPrompt = MessageBox.Show(Constants.Message.GENERATE_COA_COMPLETE, "", MessageBoxButtons.YesNo, MessageBoxIcon.Information);

                // Yes hands the rest of the setup to the GL setup form, shown modally. This form
                // closes only after that form returns.
                if (continueSetupPrompt == DialogResult.Yes)
                {
                    frmGLSetupInformationAndOptions frm = new frmGLSetupInformationAndOptions();
                    frm.ShowDialog();
                }
                else
                {
                    // Loads the current GL setup, or starts a new one when the call returns null.
                    // An id of 0 marks a record not yet stored, so it is inserted; otherwise it is
                    // updated.
                    glSetup = apc.populateGLSetup() ?? new GLSetup();
                    // The value "12" is what saveYearEndClose parses into the closing month.
                    glSetup.businessYearEnd = "12";
                    if (glSetup.id == 0) apc.SaveGLSetup(glSetup); else apc.UpdateGLSetup(glSetup);
                    //crear diciembre 31, consultor creando su primea empresa
                    saveYearEndClose();
                }
                
                // Setting OK lets a caller of ShowDialog tell a completed save from the Close
                // button, which does not set a result.
                DialogResult = DialogResult.OK;
                Close();
            }
		}

        #endregion

        #region METHODS
        /// <summary>
        /// Switches the grid to ListBox selection, replacing the Row mode set in
        /// InitializeComponent.
        /// </summary>
        private void initGrid(Color color)
        {
            grdRangeAccounts.SelectionMode = SelectionModeEnum.ListBox;
        }

        /// <summary>
        /// Creates the controller first, because every later load and save goes through apc.
        /// </summary>
        private void initData()
        {
            apc = new APController();
            groupCOAs = apc.PopulateGroupChartOfAccounts();

            // No stored groups means a new company. The grid gets default names with blank
            // numbers, the cursor goes to the first cell and all buttons are enabled.
            if (groupCOAs.Count == 0)
            {
                initGrid(Color.BlanchedAlmond);
                    setGroupCOAForNewCompany();
                fillGrd(groupCOAs);
                grdRangeAccounts.Focus();
                grdRangeAccounts.Select(1, 1);
                enableButtons();
            }
            else
            {
                initGrid(Color.White);
                fillGrd(groupCOAs);
                // Once GL entries exist the ranges are read-only. The grid and the Save, Set
                // Default and Clear buttons are disabled; Close stays usable.
                if (!apc.GlEntriesEmpty())
                {
                    grdRangeAccounts.Enabled = false;
                    disableButtons();
                }
            }
        }

        /// <summary>
        /// Builds twelve groups with default names only. headerAccount is not set here, and fillGrd
        /// shows a 0 number as an empty cell.
        /// </summary>
        private void setGroupCOAForNewCompany()
        {
            groupCOAs = new List<GroupChartOfAccounts>();
            GroupChartOfAccounts coa = null;
            setDefaultAccountNames();

            for (int i = 0; i < rangeAccountsSize; i++)
            {
                coa = new GroupChartOfAccounts();
                coa.headerName = defaultAccountNames[i];
                groupCOAs.Add(coa);
            }
        }

        //get default GroupCOAs for the grid (i.e. 1000-1399, 1400-1599, 1600-1999, 2000-2499, 2500-2699...)
        private void setDefaultGroupCOAs()
        {
            // Creates fresh objects, so the list loaded from the store is replaced. Names and
            // starting numbers are paired by index.
            groupCOAs = new List<GroupChartOfAccounts>();
            GroupChartOfAccounts coa = null;
            setDefaultAccountNames();
            setDefaultAccountNumbers();
            for (int i = 0; i < rangeAccountsSize; i++)
            {
                coa = new GroupChartOfAccounts();
                coa.headerName = defaultAccountNames[i];
                coa.headerAccount = defaultAccountNumbers[i];
                groupCOAs.Add(coa);
            }
        }

        private void setDefaultAccountNames()
        {
            // Order matters. The entry builders address groups by list index, for example
            // groupCOAs[3] and groupCOAs[8].
            defaultAccountNames = new string[12] { Constants.COAName.CASH_HEADER_DEFAULT, Constants.COAName.ACCOUNTS_RECEIVABLE_DEFAULT,
                                            Constants.COAName.INVENTORY_DEFAULT, Constants.COAName.FIXED_ASSETS_DEFAULT, Constants.COAName.ACCUM_DEPRECIATION_DEFAULT,
                                            Constants.COAName.OTHER_ASSETS_DEFAULT, Constants.COAName.ACCOUNTS_PAYABLE_DEFAULT,
                                            Constants.COAName.SALES_DEFAULT, Constants.COAName.COG_DEFAULT,
                                            Constants.COAName.PR_MAIN_GROUP_EXPENSE_DEFAULT, Constants.COAName.IT_MAIN_GROUP_EXPENSE_DEFAULT, 
                                            Constants.COAName.WHT_MAIN_GROUP_EXPENSE_DEFAULT};
        }

        //get default GroupCOAs for the grid (i.e. 1000-1399, 1400-1599, 1600-1999, 2000-2499, 2500-2699...)
        private void setDefaultAccountNumbers()
        {
            // Strictly ascending, so the defaults pass verifyAccountNumberRange. Through
            // getDataFromGrd they yield 1000–1399, 1400–1599 and so on, up to 8000–9999 for the
            // last row.
            defaultAccountNumbers = new float[12] { 1000f, 1400f,
                                            1600f, 2000f,
                                            2500f, 2700f,
                                            3000f, 4000f,
                                            5000f, 7000f,
                                            7500f, 8000f};
        }

        /// <summary>
        /// Takes a separate snapshot of each data row's starting number. getDataFromGrd can then
        /// read the next row's start while it overwrites groupCOAs.
        /// </summary>
        private List<GroupChartOfAccounts> getAccountsFromStartingAtColumn()
        {
            List<GroupChartOfAccounts> groupCOA_From_Grd = new List<GroupChartOfAccounts>();
            GroupChartOfAccounts coa = null;
            for (int i = 1; i <= grdRangeAccounts.Rows.Count - 1; i++)
            {
                // float.Parse below throws on an empty or non-numeric cell. Save reaches this only
                // after verifyAccountNumberEmpty and verifyAccountNumberRange have passed.
                coa = new GroupChartOfAccounts();

                //set account starting number
                coa.headerAccount = float.Parse(grdRangeAccounts[i, "headerAccount"].ToString());
                groupCOA_From_Grd.Add(coa);
            }
            return groupCOA_From_Grd;
        }

        /// <summary>
        /// Returns the all-nines number with the same digit count as the start, using the float's
        /// string form. For example, 8000f gives "8000", four characters, so 9999, and 750f gives
        /// 999. Lengths outside 3 to 8 return 0, which the caller treats as "leave the total
        /// unchanged".
        /// </summary>
        private float setLastAccount(float headerAccount)
        {
            if (headerAccount.ToString().Length == 3)
                return 999f;
            else if (headerAccount.ToString().Length == 4)
                return 9999f;
            else if (headerAccount.ToString().Length == 5)
                return 99999f;
            else if (headerAccount.ToString().Length == 6)
                return 999999f;
            else if (headerAccount.ToString().Length == 7)
                return 9999999f;
            else if (headerAccount.ToString().Length == 8)
                return 99999999f;
            else
                return 0;
        }

        //get data from Grid to Fill GroupCOAs list. Thsi is used by Save method
        private List<GroupChartOfAccounts> getDataFromGrd()
        {
            // currentPos is the 0-based list index for grid row i, so it always equals i - 1.
            int currentPos = 0;
            List<GroupChartOfAccounts> groupCOA_From_Grd = getAccountsFromStartingAtColumn();
            for (int i = 1; i <= grdRangeAccounts.Rows.Count - 1; i++)
            {
                // Writes into the existing objects of groupCOAs rather than new ones, so whatever
                // they already hold is kept. The list needs an entry for every data row.
                groupCOAs[currentPos].headerName = grdRangeAccounts[i, "headerName"].ToString();
                // The total label is the TOTAL keyword put in front of the header name.
                groupCOAs[currentPos].totalName = Constants.Keywords.TOTAL + groupCOAs[currentPos].headerName;
                groupCOAs[currentPos].headerAccount = float.Parse(grdRangeAccounts[i, "headerAccount"].ToString());

                //se le esta recortando al ultimo, le esta restando 1 pq no puede ser igual de donde empieza el otro, excepcion es el ultimo
                //total account column
                //if last one
                if (currentPos == 11)
                {
                    // Every row but the last ends one below the next row's start: starts 1000 and
                    // 1400 give 1000–1399. The last row (index 11) has no next row, so its end
                    // comes from setLastAccount, and a 0 result leaves totalAccount as it was.
                    if (setLastAccount(groupCOAs[currentPos].headerAccount) != 0)
                        groupCOAs[currentPos].totalAccount = setLastAccount(groupCOAs[currentPos].headerAccount);
                }
                else
                    groupCOAs[currentPos].totalAccount = groupCOA_From_Grd[currentPos + 1].headerAccount - 1;

                currentPos++;
            }
            return groupCOAs;
        }

        /// <summary>
        /// Turns all four buttons on. This is used for a new company whose ranges are still
        /// editable.
        /// </summary>
        private void enableButtons()
        {
            btnSave.Enabled = true;
            btnSetDefault.Enabled = true;
            btnClose.Enabled = true;
            btnClear.Enabled = true;
        }

        /// <summary>
        /// Leaves Close enabled so the locked form can still be dismissed.
        /// </summary>
        private void disableButtons()
        {
            btnSave.Enabled = false;
            btnSetDefault.Enabled = false;
            btnClear.Enabled = false;
        }

        //get data from GroupCOAs list to fill Grid. This is used from Initialize method
        private void fillGrd(List<GroupChartOfAccounts> groupCOAs)
        {
            // Data rows start at 1, below the header row.
            int pos = 1;
            foreach (GroupChartOfAccounts coa in groupCOAs)
            {
                grdRangeAccounts[pos, "headerName"] = coa.headerName;
                // A starting number of 0 is shown as an empty cell, so a new company sees blanks
                // to fill rather than zeros.
                if (coa.headerAccount != 0)
                    grdRangeAccounts[pos, "headerAccount"] = coa.headerAccount;
                else
                    grdRangeAccounts[pos, "headerAccount"] = String.Empty;

                pos++;
                // Stops after twelve rows, because the grid has no more data rows even if the list
                // is longer.
                if (pos > rangeAccountsSize)
                    break;
            }
        }
        private void setEmptyDigitAccounts()
        {
            // Clears only the starting numbers in rows 1 to 12. The names stay so the user can
            // renumber without retyping them.
            grdRangeAccounts.SetData(1, "headerAccount", "");
            grdRangeAccounts.SetData(2, "headerAccount", "");
            grdRangeAccounts.SetData(3, "headerAccount", "");
            grdRangeAccounts.SetData(4, "headerAccount", "");
            grdRangeAccounts.SetData(5, "headerAccount", "");
            grdRangeAccounts.SetData(6, "headerAccount", "");
            grdRangeAccounts.SetData(7, "headerAccount", "");
            grdRangeAccounts.SetData(8, "headerAccount", "");
            grdRangeAccounts.SetData(9, "headerAccount", "");
            grdRangeAccounts.SetData(10, "headerAccount", "");
            grdRangeAccounts.SetData(11, "headerAccount", "");
            grdRangeAccounts.SetData(12, "headerAccount", "");
        }

        /// <summary>
        /// After a name edit the cursor moves down the same column. After the last row, focus moves
        /// to Save.
        /// </summary>
        private void accountNameColHanlder(int row, int col)
		{
			if (row == rangeAccountsSize)
			{
					btnSave.Focus();
			}
			else
			{
					grdRangeAccounts.Select(row + 1, col);
			}
		}
		
		private void startingAtColHandler(int row, int col)
		{
			// The cell text is checked here, as soon as it is edited; the full grid is checked
			// again on Save.
			String grd_value = grdRangeAccounts[row, col].ToString();
			int intValue;
			
				// int.TryParse fails on empty text and on decimals such as "1000.5". Both show the
				// integers-only message and put the cursor back on the cell.
				if (!(int.TryParse(grd_value, out intValue)))
				{
					MessageBox.Show(Constants.Message.ONLY_INTEGERS_MESSAGE, "", MessageBoxButtons.OK, MessageBoxIcon.Stop);
					grdRangeAccounts.Select(row, col);
				}
				else
				{
					// Row 1 has no row above it to compare against, so it just advances.
					if (row == 1)
					{
							grdRangeAccounts.Select(row + 1, col);
					}
					if (row > 1)
					{
						// Compares only when the row above is filled. If it is blank the cursor
						// advances unchecked, and Save catches any ordering problem later.
						if ((!(grdRangeAccounts[row, col].ToString() == String.Empty)) && (!(grdRangeAccounts[row - 1, col].ToString() == String.Empty)))
						{
							// Each start must be strictly greater than the row above; a 1400 under
							// 1400 is rejected. Only the row above is compared, so raising row 2
							// to 2600 while row 3 holds 1600 passes here and fails at Save.
							if (float.Parse(grdRangeAccounts[row, col].ToString()) <= float.Parse(grdRangeAccounts[row - 1, col].ToString()))
							{
								MessageBox.Show(Constants.Message.ACCOUNT_NUMBERS_ASCENDING_ORDER_MESSAGE, Constants.Message.ACCOUNT_NUMBERS_ASCENDING_ORDER_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error);
								grdRangeAccounts.Focus();
								grdRangeAccounts.Select(row, col);
							}
							else
							{
								grdRangeAccounts.Focus();
								if (row == rangeAccountsSize)
								{
										btnSave.Focus();
								}
								else
										grdRangeAccounts.Select(row + 1, col);
							}
						}
						else
						{
							grdRangeAccounts.Focus();
							if (row == rangeAccountsSize)
							{
									btnSave.Focus();
							}
							else
									grdRangeAccounts.Select(row + 1, col);
						}
					}
				}
		}

        //EMPTY VALIDATION
        private int verifyAccountName()
        {
            // Returns the first row whose name cell is empty.
            for (int i = 1; i <= grdRangeAccounts.Rows.Count - 1; i++)
            {
                if (grdRangeAccounts[i, "headerName"].ToString() == String.Empty)
                {
                    return i;
                }
            }
            return 0;
        }
        
        //VERIFY RANGE[1] < RANGE[2]
        private int verifyAccountNumberRange()
        {
            // For each row, the number must parse as an integer and must be strictly greater than
            // the row above. Row 1 is only checked for being an integer.
            for (int i = 1; i <= grdRangeAccounts.Rows.Count - 1; i++)
            {
                int wholeNumber;
                // Fails on empty text as well as on non-integers. In Save, empty cells have
                // already been caught by verifyAccountNumberEmpty.
                if (!int.TryParse(grdRangeAccounts[i, "headerAccount"].ToString(), out wholeNumber))
                    return i;
                if (i > 1)
                {
                    if (float.Parse(grdRangeAccounts[i, "headerAccount"].ToString()) <= float.Parse(grdRangeAccounts[i - 1, "headerAccount"].ToString()))
                    {
						return i;
                    }
				}

                if (i == rangeAccountsSize)
                {
					if (float.Parse(grdRangeAccounts[i, "headerAccount"].ToString()) <= float.Parse(grdRangeAccounts[i - 1, "headerAccount"].ToString()))
					{
                        return i;
                    }
                }
			}

            return 0;
        }

        private int verifyAccountWholeNumbers()
        {
            return 0;
        }

        //VERIFY THAT WHOLE DIGITS ARE NOT EMPTY
        private int verifyAccountNumberEmpty()
        {
            // Returns the first row whose starting-number cell is empty.
            for (int i = 1; i <= grdRangeAccounts.Rows.Count - 1; i++)
            {
                if (grdRangeAccounts[i, "headerAccount"].ToString() == String.Empty)
                {
                    return i;
                }
            }
            return 0;
        }

        #endregion

        #region ADD DEFAULT GL ENTRIES
        /// <summary>
        /// Stores one year-end close record dated the last day of the business year-end month.
        /// </summary>
        private void saveYearEndClose()
        {
            GLYearEndCloseTable goyec = new GLYearEndCloseTable();
            int yearEnd = int.Parse(glSetup.businessYearEnd);
            // Month 12 gives the 31st of December of the current year. Any other month gives the
            // last day of that month in the following year; month 6 gives day 30, and DaysInMonth
            // handles 28, 29, 30 or 31.
            if (yearEnd == 12)
                goyec.date = new DateTime(DateTime.Now.Year, yearEnd, DateTime.DaysInMonth(DateTime.Now.Year, yearEnd));
            else
                goyec.date = new DateTime(DateTime.Now.Year + 1, yearEnd, DateTime.DaysInMonth(DateTime.Now.Year + 1, yearEnd));

            apc.SaveGLYearEndClose(goyec);
        }
        /// <summary>
        /// Account numbers are offsets from a group's starting number, and idGroup is the list
        /// index plus one. With the default start of 1000 for group index 0, cash is 1001. Offsets
        /// 1 to 4 of that group are spread across the cash, payroll, inventory and AR builders, so
        /// none of them repeat.
        /// </summary>
        private List<ChartOfAccounts> createCashEntries()
        {
            List<ChartOfAccounts> firstEntries = new List<ChartOfAccounts>();
            ChartOfAccounts coaCash = new ChartOfAccounts();
            coaCash.accountName = Constants.COAName.CASH_GENERAL;
            coaCash.accountNumber = groupCOAs[0].headerAccount + 1;
            coaCash.accountActive = true;
            coaCash.idGroup = 1;

            firstEntries.Add(coaCash);

            return firstEntries;
        }

        /// <summary>
        /// With defaults, inventory is 1003 and sales is 4001, at the start of group index 7 plus
        /// one.
        /// </summary>
        private List<ChartOfAccounts> createInventoryEntries()
        {
            List<ChartOfAccounts> firstEntries = new List<ChartOfAccounts>();
            ChartOfAccounts coaFirst = null;

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.INVENTORY;
            coaFirst.accountNumber = groupCOAs[0].headerAccount + 3;
            coaFirst.accountType = 0;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 1;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.SALES_DEFAULT;
            coaFirst.accountNumber = groupCOAs[7].headerAccount + 1;
            coaFirst.accountType = 0;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 8;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.COG_DEFAULT;
            // Cost of goods goes one below the end of group index 7. With defaults the end is 5000
            // − 1 = 4999, so the account is 4998. This relies on totalAccount having been set by
            // getDataFromGrd.
            coaFirst.accountNumber = groupCOAs[7].totalAccount - 1;
            coaFirst.accountType = 0;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 8;
            firstEntries.Add(coaFirst);

            return firstEntries;
        }

        /// <summary>
        /// One payable account at the start of group index 3 plus one, which is 2001 with defaults.
        /// </summary>
        private List<ChartOfAccounts> createAPEntries()
        {
            List<ChartOfAccounts> firstEntries = new List<ChartOfAccounts>();
            ChartOfAccounts coaFirst = null;

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.ACCOUNTS_PAYABLE_GENERAL;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 1;
            coaFirst.accountType = 11;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            return firstEntries;
        }

        /// <summary>
        /// Uses offset 4 of group index 0, offsets 3 and 4 of group index 3, and offsets 1 to 3 of
        /// group index 6. With defaults these are 1004, 2003, 2004 and 3001–3003.
        /// </summary>
        private List<ChartOfAccounts> createAREntries()
        {
            List<ChartOfAccounts> firstEntries = new List<ChartOfAccounts>();
            ChartOfAccounts coaFirst = null;

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.GOODS_IN_TRANSIT;
            coaFirst.accountNumber = groupCOAs[0].headerAccount + 4;
            coaFirst.accountType = 12;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 1;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.CUSTOMER_POS_BALANCE;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 3;
            coaFirst.accountType = 12;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.CUSTOMER_NEG_BALANCE;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 4;
            coaFirst.accountType = 12;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.NON_TRADE_TAX_WITHHOLDING_RECEIVABLE;
            coaFirst.accountNumber = groupCOAs[6].headerAccount + 1;
            coaFirst.accountType = 12;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 7;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.OTHER_ASSETS;
            coaFirst.accountNumber = groupCOAs[6].headerAccount + 2;
            coaFirst.accountType = 12;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 7;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.VAT_COLLECTED;
            coaFirst.accountNumber = groupCOAs[6].headerAccount + 3;
            coaFirst.accountType = 12;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 7;
            firstEntries.Add(coaFirst);

            return firstEntries;
        }

        /// <summary>
        /// Uses offset 2 of group index 0, offsets 5 to 12 of group index 3 and offsets 1 to 6 of
        /// group index 8. With defaults these are 1002, 2005–2012 and 5001–5006, which do not
        /// collide with the numbers from the other builders.
        /// </summary>
        private List<ChartOfAccounts> createPREntries()
        {
            List<ChartOfAccounts> firstEntries = new List<ChartOfAccounts>();
            ChartOfAccounts coaFirst = null;

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.PAYROLL_AUTOMATIC_OFFSET;
            coaFirst.accountNumber = groupCOAs[0].headerAccount + 2;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 1;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.ACCRUED_PAYROLL;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 5;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.VAT_WITHHELD;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 6;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.TAX_WITH_HOLDING_ON_COMPENSATION;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 7;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.TAX_WITH_HOLDING_ON_LITIGATION_FEE;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 8;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.VAT_MANPOWER;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 9;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.WITHHOLDING_ON_MANPOWER;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 10;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.PAGIBIG_PAYABLE;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 11;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.PHILHEALTH_PAYABLE;
            coaFirst.accountNumber = groupCOAs[3].headerAccount + 12;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 4;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.SSS_PAYABLE;
            coaFirst.accountNumber = groupCOAs[8].headerAccount + 1;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 9;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.SSS_EC_PAYABLE;
            coaFirst.accountNumber = groupCOAs[8].headerAccount + 2;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 9;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.PAGIBIG_LOAN_PAYABLE;
            coaFirst.accountNumber = groupCOAs[8].headerAccount + 3;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 9;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.SSS_LOAN_CALAMITY_PAYABLE;
            coaFirst.accountNumber = groupCOAs[8].headerAccount + 4;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 9;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.PAGIBIG_MPL_PAYABLE;
            coaFirst.accountNumber = groupCOAs[8].headerAccount + 5;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 9;
            firstEntries.Add(coaFirst);

            coaFirst = new ChartOfAccounts();
            coaFirst.accountName = Constants.COAName.SSS_SALARY_PAYABLE;
            coaFirst.accountNumber = groupCOAs[8].headerAccount + 6;
            coaFirst.accountType = 13;
            coaFirst.accountActive = true;
            coaFirst.idGroup = 9;
            firstEntries.Add(coaFirst);

            return firstEntries;
        }
        #endregion

        /// <summary>
        /// The grid is read before the stored ranges are emptied. A parse error in getDataFromGrd
        /// therefore throws before anything is deleted. The table is then emptied, its key reset,
        /// and the new list saved.
        /// </summary>
        private void saveGroupCOAs()
        {
            List<GroupChartOfAccounts> coae_from_grd = getDataFromGrd();
            apc.EmptyGLRangeOfAccounts();
            apc.ResetPKtoGLGroupChartOfAccounts();
            apc.SaveGLGroupChartOfAccounts(coae_from_grd);
        }

        /// <summary>
        /// Collects every builder's entries in a fixed order, then saves them with a single call.
        /// The builders read totalAccount, so this depends on getDataFromGrd having run first.
        /// </summary>
        private void saveCOAs()
        {
            List<ChartOfAccounts> coa_entries = new List<ChartOfAccounts>();
            coa_entries.AddRange(createCashEntries());
            coa_entries.AddRange(createInventoryEntries());
            coa_entries.AddRange(createAPEntries());
            coa_entries.AddRange(createAREntries());
            coa_entries.AddRange(createPREntries());
            apc.SaveGLChartOfAccounts(coa_entries);
        }

        /// <summary>
        /// Keeps the names and blanks all starting numbers, then returns the cursor to the first
        /// cell.
        /// </summary>
        private void btnClear_Click(object sender, EventArgs e)
        {
            setEmptyDigitAccounts();
            grdRangeAccounts.Focus();
            grdRangeAccounts.Select(1, 1);
        }

        /// <summary>
        /// Replaces both names and numbers with the defaults, both in groupCOAs and in the grid.
        /// </summary>
        private void btnSetDefault_Click(object sender, EventArgs e)
        {
            setDefaultGroupCOAs();
            fillGrd(groupCOAs);
            grdRangeAccounts.Focus();
            grdRangeAccounts.Select(1, 1);
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        #region DESIGNER
        private IContainer components = null;
        private C1FlexGrid grdRangeAccounts;
        private C1Button btnClose;
        private C1Button btnSave;
        private C1Button btnClear;
        private C1Button btnSetDefault;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Rows.Count 13 gives the header plus the twelve data rows that rangeAccountsSize assumes.
        /// The named columns "headerName" and "headerAccount" come from the resource ColumnInfo,
        /// and Enter is set to no action so the AfterEdit handlers drive navigation.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmCreateYourOwnCOA));
            this.grdRangeAccounts = new C1FlexGrid();
            this.btnClose = new C1Button();
            this.btnSave = new C1Button();
            this.btnClear = new C1Button();
            this.btnSetDefault = new C1Button();
            ((ISupportInitialize)(this.grdRangeAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // grdRangeAccounts
            // 
            this.grdRangeAccounts.AllowDragging = AllowDraggingEnum.None;
            this.grdRangeAccounts.AllowResizing = AllowResizingEnum.None;
            this.grdRangeAccounts.AllowSorting = AllowSortingEnum.None;
            this.grdRangeAccounts.AutoGenerateColumns = false;
            this.grdRangeAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D;
            this.grdRangeAccounts.ColumnInfo = resources.GetString("grdRangeAccounts.ColumnInfo");
            this.grdRangeAccounts.ExtendLastCol = true;
            this.grdRangeAccounts.FocusRect = FocusRectEnum.Solid;
            this.grdRangeAccounts.Font = new Font("Segoe UI", 9F);
            this.grdRangeAccounts.KeyActionEnter = KeyActionEnum.None;
            this.grdRangeAccounts.Location = new Point(22, 25);
            this.grdRangeAccounts.Margin = new Padding(3, 4, 3, 4);
            this.grdRangeAccounts.Name = "grdRangeAccounts";
            this.grdRangeAccounts.Rows.Count = 13;
            this.grdRangeAccounts.Rows.DefaultSize = 20;
            this.grdRangeAccounts.ScrollBars = ScrollBars.None;
            this.grdRangeAccounts.SelectionMode = SelectionModeEnum.Row;
            this.grdRangeAccounts.ShowCursor = true;
            this.grdRangeAccounts.Size = new Size(292, 262);
            this.grdRangeAccounts.StyleInfo = resources.GetString("grdRangeAccounts.StyleInfo");
            this.grdRangeAccounts.TabIndex = 13;
            this.grdRangeAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdRangeAccounts.AfterEdit += new RowColEventHandler(this.grdRangeAccounts_AfterEdit);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new Point(334, 252);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(110, 35);
            this.btnClose.TabIndex = 168;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new Point(334, 107);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new Size(110, 35);
            this.btnSave.TabIndex = 169;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new EventHandler(this.btnSave_Click);
            // 
            // btnClear
            // 
            this.btnClear.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnClear.Font = new Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnClear.Location = new Point(334, 66);
            this.btnClear.Name = "btnClear";
            this.btnClear.Size = new Size(110, 35);
            this.btnClear.TabIndex = 170;
            this.btnClear.Text = "Clear";
            this.btnClear.UseVisualStyleBackColor = true;
            this.btnClear.Click += new EventHandler(this.btnClear_Click);
            // 
            // btnSetDefault
            // 
            this.btnSetDefault.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnSetDefault.Font = new Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnSetDefault.Location = new Point(334, 25);
            this.btnSetDefault.Name = "btnSetDefault";
            this.btnSetDefault.Size = new Size(110, 35);
            this.btnSetDefault.TabIndex = 171;
            this.btnSetDefault.Text = "Set Default";
            this.btnSetDefault.UseVisualStyleBackColor = true;
            this.btnSetDefault.Click += new EventHandler(this.btnSetDefault_Click);
            // 
            // frmCreateYourOwnCOA
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new Size(466, 317);
            this.Controls.Add(this.btnSetDefault);
            this.Controls.Add(this.btnClear);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.grdRangeAccounts);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCreateYourOwnCOA";
            this.ShowIcon = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Create Your Own Chart of Accounts";
            ((ISupportInitialize)(this.grdRangeAccounts)).EndInit();
            this.ResumeLayout(false);
        }
        #endregion
    }
}
