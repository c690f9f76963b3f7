/*
 * Runs a year-end close-out: the user picks a closing month, the form totals general-ledger
 * postings in the income-to-net-income account range for that fiscal year, and the user spreads
 * that total over equity accounts in a grid, by percentage or by amount. Loading fills shared
 * lists (setup, chart of accounts, account groups, departments) that every later step reads, so
 * initData must run before anything else. Grid edits go through AfterEdit to the account,
 * percentage and amount handlers, which keep the amount-left and percentage-left boxes in step. On
 * OK the form validates and builds next-year opening balances per account, and per department when
 * departments exist. It then folds in the grid rows, replaces that year's master rows, stamps the
 * closing date and saves.
 */
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using WindowsApplication_GL.Business_Layer;
using System.Globalization;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmYearEndCloseOut : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Departments used for per-department opening balances; the multiple-departments marker
        /// entry is removed on load, and a non-empty list makes btnOk_Click take the per-department
        /// path.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;
        /// <summary>
        /// All chart-of-accounts rows; getEntriesFromGrd looks grid account numbers up in this full
        /// list, not just in the equity subset.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Accounts whose number lies between group 5's header and total account, inclusive; stays
        /// null when the chart of accounts is empty, and serves as both the combo data source and
        /// the lookup for typed account numbers.
        /// </summary>
        private List<ChartOfAccountsTable> equityAccounts = null;
        private List<GLMasterTable> masterTable = null;
        /// <summary>
        /// Account groups read by fixed index; calculation reads index 11, so the list needs at
        /// least twelve entries or the List indexer throws ArgumentOutOfRangeException.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        /// <summary>
        /// businessYearEnd holds the year-end month as text that int.Parse turns into a month
        /// number; an empty string means the setup has no year end.
        /// </summary>
        private GLSetupTable glSetup = null;
        /// <summary>
        /// Single controller through which every load, delete, update and save on this form goes.
        /// </summary>
        private GLController glc = new GLController();

        public frmYearEndCloseOut()
        {
            // InitializeComponent has to run before initData, because initData writes
            // lblMonthSetup.
            InitializeComponent();
            initData();
            // With the year end still empty the screen closes as soon as it opens.
            if (glSetup.businessYearEnd == string.Empty) { Shown += (sender, e) => Close(); return; }
            initFormControllers();
        }

        /// <summary>
        /// Tells the user the year end is missing and opens the setup form modally, so initData can
        /// read the setup again once that dialog closes.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("GL Setup - End of Year not set, please set it.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions frmGLSetup = new frmGLSetupInformationAndOptions();
            frmGLSetup.VisualStyle = VeltaTec.visualStyle;
            frmGLSetup.ShowDialog();
        }

        //this function initializes coa, gcoa, glmaster tables
        private void initData()
        {
            // Each call replaces every shared list; grdAccounts_KeyPress calls this again on
            // Enter, so the lists and the month label are reloaded then too.
            glSetup = glc.populateGLSetup();
            // The setup is read again after the dialog closes. If the year end is still empty,
            // nothing more is loaded.
            if (glSetup.businessYearEnd == string.Empty) { GLSetupEndOfYearEmpty(); glSetup = glc.populateGLSetup(); if (glSetup.businessYearEnd == string.Empty) return; }
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();
            masterTable = glc.populateGLMaster();
            depts = glc.populateMainDepartments();
            // The marker department is dropped here so the per-department loop never builds
            // balances for it.
            depts = deptSpecialCase(depts);
            //get only equity rows from coas
            if (coas.Count != 0)
            {
                // The equity range comes from group 5's header and total account numbers,
                // inclusive; with header 3000 and total 3999, accounts 3000 through 3999 are kept.
                float startAcctNum = gcoas[5].headerAccount;
                float endAcctNum = gcoas[5].totalAccount;

                equityAccounts = coas.FindAll(i => i.accountNumber >= startAcctNum 
                    && i.accountNumber <= endAcctNum);
            }

            //set the business year end month
            DateTimeFormatInfo formatInfo = new DateTimeFormatInfo();
            // new DateTimeFormatInfo() gives culture-independent month names, so a stored year end
            // of "8" shows as August; a value outside 1 to 13 makes GetMonthName throw.
            string monthName = formatInfo.GetMonthName(int.Parse(glSetup.businessYearEnd)).ToString();
            lblMonthSetup.Text = "GL Setup -- Year End is in " + monthName;
        }

        /// <summary>
        /// Removes the first department whose departmentID equals the multiple-departments marker
        /// and returns the same list instance; any later duplicate stays.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int depID = departments.FindIndex(i => i.departmentID == "~ Accounts for multiple departments");
            if (depID != -1) //-1 not found
                departments.RemoveAt(depID);
            return departments;
        }

        //this function initializes everything on the Year-End Close Out GUI/Form.
        private void initFormControllers()
        {
            // The account combo is bound before the grid is set up, so initGrdAccounts can attach
            // it as the editor of column 0.
            initCmbAccounts();
            initCmbDept();
            txtYearEndCloseOutAmount.Text = string.Empty;
            txtAmountLeft.Text = "0";
            txtPercentageLeft.Value = 0;
            // A DBNull value leaves the date box empty, which btnCalculateCloseOutAmount_Click and
            // verifyDate both treat as no date chosen.
            dateYearEndMonth.Value = DBNull.Value;
            dateYearEndMonth.Focus();
            initGrdAccounts();
            // The styles are registered here, before any cell event can use them, because the
            // enter and leave handlers look them up by the names active and passive.
            setStyles();
        }

        /// <summary>
        /// Resets the form after a save and reuses clearGrid, so the header and one entry row stay.
        /// </summary>
        private void clearFormControls()
        {
            txtYearEndCloseOutAmount.Text = string.Empty;
            txtAmountLeft.Value = 0;
            txtPercentageLeft.Value = 0;
            dateYearEndMonth.Value = DBNull.Value;
            dateYearEndMonth.Focus();
            clearGrid();
        }

        // removes rows from the grid, leaves header rows and first row
        private void clearGrid()
        {
            // LeaveCell is detached so that removing rows does not restyle cells of rows that are
            // being taken away.
            grdAccounts.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);
            int nTotalRows = grdAccounts.Rows.Count;
            int rowsToKeep = 2;
            // Removes row 1 nTotalRows minus two times; with 5 rows that is 3 removals, which
            // leaves the header and one row.
            for (int row = nTotalRows; row > rowsToKeep; row--)
            {
                grdAccounts.Rows.Remove(1);
            }
            grdAccounts.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);
        }

 
        //setup dept combo box
        private void initCmbDept()
        {

            // With no departments the list stays as loaded and no blank entry is added, so
            // depts.Count stays zero for btnOk_Click.
            if (depts.Count == 0)
            {
                return;
            }

            // The list is reloaded rather than reused, so repeated calls from grdAccounts_KeyPress
            // do not stack blank entries at the front.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // A blank department goes at index 0; setYearEndAccountTotalsWithDepts also loops over
            // this entry.
            MainDepartmentsTable dt = new MainDepartmentsTable();
            depts.Insert(0, dt);
        }

        //setup account combo box
        private void initCmbAccounts()
        {
            // DataSource is set before the null check, so a null equity list still clears the
            // combo's items.
            cmbAccounts.DataSource = equityAccounts;
            if (equityAccounts == null) return;
            cmbAccounts.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            // The stored value is the account id, while the text shown, and parsed later by
            // accountHandler, is the account number.
            cmbAccounts.ValueMember = "id";
            cmbAccounts.DisplayMember = "accountNumber";
            cmbAccounts.ColumnHeaders = false;
            cmbAccounts.ExtendRightColumn = true;
            
            // Each column is as wide as its widest item plus a scroll-bar width, and the drop-down
            // spans both columns.
            int width1 = getDropDownWidthCol1(cmbAccounts, "accountNumber");
            int width2 = getDropDownWidthCol2(cmbAccounts, "accountName");
            cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = width1;
            cmbAccounts.Splits[0].DisplayColumns["accountName"].Width = width2;
            cmbAccounts.DropDownWidth = width1 + width2;
        }

        /// <summary>
        /// Measures every item's text in colName with the combo font and keeps the widest, at least
        /// 20 pixels, then adds the system scroll-bar width; an empty list gives 20 plus the scroll
        /// bar.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            int width = 20;
            int strWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string strName = cmb.GetItemText(i, colName);
                strWidth = TextRenderer.MeasureText(strName, cmb.Font).Width;
                if (strWidth > width)
                {
                    width = strWidth;
                }
            }
            return width + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, used here for the account-name column.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            int width = 20;
            int strWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string strId = cmb.GetItemText(i, colName);
                strWidth = TextRenderer.MeasureText(strId, cmb.Font).Width;
                if (strWidth > width)
                {
                    width = strWidth;
                }
            }
            return width + SystemInformation.VerticalScrollBarWidth;
        }

        //style enter and leave for grids
        private void setStyles()
        {
            setStylesCellEnter(grdAccounts);
            setStylesCellLeave(grdAccounts);
        }

        private void initGrdAccounts()
        {
            // Column 0 edits through the account combo, so a pick commits into the account-number
            // cell.
            grdAccounts.Cols[0].Editor = cmbAccounts;
            grdAccounts.Cols["accountNumber"].Format = "###0.00";
            grdAccounts.Renderer = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue() { Highlight = System.Drawing.SystemColors.GradientInactiveCaption };
            // Row 1 starts with this caption in the name column until accountHandler overwrites it
            // with a chosen account's name.
            grdAccounts[1, "accountName"] = "Balance B/F";
        }

        // remove all rows from grid, except for first
        private void deleteAllRowsFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            // The cell handlers are detached while rows are removed and attached again afterwards,
            // so no style is set on rows that are going away.
            grd.EnterCell -= new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);
            // RemoveRange keeps only row 0, the header; with 6 rows it removes 5, starting at row
            // 1.
            if (grd.Rows.Count > 1) grd.Rows.RemoveRange(1, grd.Rows.Count-1);
            grd.EnterCell += new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);
        }
     
        /// <summary>
        /// Totals the fiscal year's postings for the income-to-net-income range and shows the
        /// result as the amount to distribute, after emptying the grid and resetting both left
        /// boxes.
        /// </summary>
        private void calculateYearEndCloseOutAmount()
        {
            decimal total = 0;
            Options opt = new Options();
            // The cast throws if the date box is empty; btnCalculateCloseOutAmount_Click checks
            // the text before this runs.
            DateTime selectedDate = (DateTime)dateYearEndMonth.Value;      

            deleteAllRowsFromGrid(grdAccounts);
            
            //if the business year end is in dec, then calculate closeout total for jan 1 to selecteddate
            if (glSetup.businessYearEnd.Equals(Globals.endDateDec31))
            {
                // In this branch the range runs from January 1 of the selected year to the last
                // day of the selected month; 06/2016 gives 2016-01-01 to 2016-06-30.
                opt.startDate = new DateTime(selectedDate.Year, 1, 1);
                opt.endDate = new DateTime(selectedDate.Year, selectedDate.Month, DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month));
            }
            else
            {
                //get start of fiscal year by passing endmonth+1 to calculateStartDateOfFiscalYear
                int selectedmonth = int.Parse(glSetup.businessYearEnd);
                // The fiscal year starts the month after the year end: with a year end of 8 and
                // 08/2016 selected, 8 % 12 + 1 = 9 and the start is 2015-09-01. A year end of 12
                // wraps to month 1.
                DateTime theStartDate = GetStartOfFinancialYear(selectedDate, selectedmonth % 12 + 1);
                opt.startDate = theStartDate;
                opt.endDate = new DateTime(selectedDate.Year, selectedDate.Month, DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month));
            }

            opt.startAccountNumber = gcoas[6].headerAccount; // income
            opt.endAccountNumber = gcoas[11].totalAccount; // net income

            //enable to allow txt change
            txtYearEndCloseOutAmount.Enabled = true;
            //run query
            List<YearEndCloseOutTable> closeOutEntries = glc.populateYearEndCloseOutTable(opt);
            if (closeOutEntries.Count != 0)
            {
                // Each entry's debit and credit amounts are added together and then summed; an
                // empty result leaves the total at 0.00.
                total = closeOutEntries.Sum(i => i.debitAmount + i.creditAmount);
                txtYearEndCloseOutAmount.Text = total.ToString("#0.00");
            }
            else txtYearEndCloseOutAmount.Text = total.ToString("#0.00");
            //update grid amount
            txtAmountLeft.Text = txtYearEndCloseOutAmount.Text;
            // A fresh total starts the split at 100 percent, with the full amount left.
            txtPercentageLeft.Value = 100;
            //disable txt so user doesent change it
            txtYearEndCloseOutAmount.Enabled = false;
        }

        //calculates the date of the selected month (startMonthOfFinancialYear)
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Only months 1 to 12 are accepted; any other value throws ArgumentException.
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("{0} is not a valid month number", "startMonthOfFinancialYear");
            DateTime financialYearStartYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);
            // A date before the start month means the fiscal year began in the previous calendar
            // year: 2016-03-15 with start month 9 gives 2015-09-01, while 2016-10-05 gives
            // 2016-09-01.
            if (date.Month < startMonthOfFinancialYear)
            {
                financialYearStartYear = financialYearStartYear.AddYears(-1);
            }
            return financialYearStartYear;
        }
  
        //set the style for entering a control
        private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Registers the named style that activeGridCellBackground applies; it must exist
            // before the first EnterCell fires.
            C1.Win.C1FlexGrid.CellStyle style = grid.Styles.Add("active");
            style.BackColor = System.Drawing.Color.BlanchedAlmond;
        }

        //set the style for leaving a control
        private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Registers the named style that passiveGridCellBackground applies when a cell is
            // left.
            C1.Win.C1FlexGrid.CellStyle style = grid.Styles.Add("passive");
            style.BackColor = System.Drawing.Color.White;
        }

        // set the col cell to active style with color
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Colours the grid's current row and column cell with the active style.
            grid.SetCellStyle(grid.Row, grid.Col, "active" );
        }

        // set the col cell to active style with color
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "active");
        }

        private void passiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Puts the current cell back to the passive style.
            grid.SetCellStyle(grid.Row, grid.Col, "passive" );
        }

        private void passiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "passive");
        }

        /// <summary>
        /// Compares the account number with rows 1 up to, but not including, rowSelected, so only
        /// rows above the current one count; on a match it warns, selects the row and returns true.
        /// </summary>
        private bool accountAlreadySelected(int rowSelected, string accountNumber)
        {
            if (rowSelected == 1) return false; //first row
            for (int i = 1; i < rowSelected; i++)
            {
                if (accountNumber == (string)grdAccounts[i, "accountNumber"])
                {
                    MessageBox.Show("This account " + accountNumber + " is already selected, select another one.", "Same Account", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    grdAccounts.Select(rowSelected, 0); //clear current row
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Sums every non-null amount cell below the header, including the row being edited,
        /// casting each to decimal.
        /// </summary>
        private decimal amountColumnTotals()
        {
            decimal sum = 0;
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                if (grdAccounts[i, "amount"] != null)
                    sum += (decimal)grdAccounts[i, "amount"];
            }
            return sum;
        }

        /// <summary>
        /// Same walk as amountColumnTotals, over the percentage column; the handlers subtract this
        /// sum from 100 for the percentage-left box.
        /// </summary>
        private decimal percentageColumnTotals()
        {
            decimal sum = 0;
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                if (grdAccounts[i, "percentage"] != null)
                    sum += (decimal)grdAccounts[i, "percentage"];
            }
            return sum;
        }

        /// <summary>
        /// Treats both a null cell and a cell whose text is empty as empty.
        /// </summary>
        private bool isCellEmpty(int row, int col)
        {
            if (grdAccounts[row, col] == null) return true;
            if (grdAccounts[row, col].ToString() == string.Empty) return true;
            return false;
        }

        /// <summary>
        /// Runs after an account is typed or picked: a matching equity account fills the name,
        /// zeroes the amount and moves to the percentage cell; a repeated or unknown number blanks
        /// the row's account cells.
        /// </summary>
        private void accountHandler(int row)
        {
            //check account number combo box
            if (cmbAccounts.Text != string.Empty)
            {
                // float.Parse throws FormatException when the combo text is not a number.
                float accountNumber = float.Parse(cmbAccounts.Text);
                // Only equity accounts are searched, so an account outside the equity range is
                // reported as not existing.
                ChartOfAccountsTable coa = equityAccounts.Find(i => i.accountNumber == accountNumber);
                if (coa != null)
                {
                    if (!accountAlreadySelected(row, coa.accountNumber.ToString()))
                    {
                        grdAccounts[row, "accountName"] = coa.accountName;
                        // Selection moves to the percentage cell, so the next edit goes through
                        // percentageHandler.
                        grdAccounts.Select(row, grdAccounts.Cols["percentage"].Index);
                        grdAccounts[row, "amount"] = "0.00";
                    }
                    else
                    {
                        grdAccounts[row, "accountNumber"] = string.Empty;
                        grdAccounts[row, "accountName"] = string.Empty;
                    }
                }
                else
                {
                    MessageBox.Show("The account chosen doesen't exist.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    grdAccounts[row, "accountNumber"] = string.Empty;
                    grdAccounts[row, "accountName"] = string.Empty;
                    grdAccounts.Select(row, grdAccounts.Cols["accountNumber"].Index);
                }
            }
        }

        /// <summary>
        /// Returns true when the row has no account, after clearing all five cells and selecting
        /// the cell to fix; callers stop processing when it does.
        /// </summary>
        private bool rowCellValidation(int row)
        {
            //make sure account number has been selected..if cell null, start again
            if (grdAccounts[row, "accountNumber"] == null)
            {
                MessageBox.Show("Make sure account number has been selected.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grdAccounts[row, "accountName"] = string.Empty;
                grdAccounts[row, "accountNumber"] = string.Empty;
                grdAccounts[row, "dept"] = null;
                grdAccounts[row, "percentage"] = null;
                grdAccounts[row, "amount"] = string.Empty;
                grdAccounts.Select(row, grdAccounts.Cols["accountNumber"].Index);
                return true;
            }
            //make sure account number has been selected..if cell empty, start again
            if ((grdAccounts[row, "accountName"]).ToString() == string.Empty)
            {
                // A name cell left empty, as accountHandler leaves it after a refused pick, also
                // counts as no account; here the cursor goes to the name column.
                MessageBox.Show("Please select an account number.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grdAccounts[row, "accountName"] = string.Empty;
                grdAccounts[row, "accountNumber"] = string.Empty;
                grdAccounts[row, "dept"] = null;
                grdAccounts[row, "percentage"] = null;
                grdAccounts[row, "amount"] = string.Empty;
                grdAccounts.Select(row, grdAccounts.Cols["accountName"].Index);
                return true;
            }
            return false;
        }

        /// <summary>
        /// Turns an entered percentage into an amount of the close-out total, marks the row with
        /// the multiple-departments marker and updates the left boxes; a split that would exceed
        /// the total is undone.
        /// </summary>
        private void percentageHandler(int row)
        {   
            // With no calculated total there is nothing to split, so displayMessage clears the row
            // and sends focus to the calculate button.
            if (txtYearEndCloseOutAmount.Text == string.Empty) { displayMessage(row); return; }
            decimal YECloseOutAmount = decimal.Parse(txtYearEndCloseOutAmount.Text);
            // The percentage is read from the grid's current row, which is expected to be the
            // edited row.
            decimal percentageValue = (decimal)grdAccounts[grdAccounts.Row, "percentage"];
            // For a total of 10000.00 and 25 percent, the row amount is 2500.00.
            decimal amount = (percentageValue * YECloseOutAmount) / 100 ;
            grdAccounts[row, "amount"] = amount;
            grdAccounts[row, "dept"] = "~ Accounts for multiple departments";

            // Validation runs after the amount and the marker are written; a failed check clears
            // them again.
            if (rowCellValidation(row)) return;

            decimal currentTotalsFromColAmount = amountColumnTotals();
            //number of closeOutTxtBox - number from column
            decimal leftOver = YECloseOutAmount - currentTotalsFromColAmount;
            // A total of 10000.00 with rows of 2500.00 and 7500.00 leaves 0.00, which
            // verifyAmountLeft requires before saving.
            txtAmountLeft.Value = leftOver;
            txtAmountLeft.Text = leftOver.ToString("#0.00");
            // Absolute values are compared, so a negative close-out total is limited the same way
            // as a positive one.
            if (Math.Abs(currentTotalsFromColAmount) > Math.Abs(YECloseOutAmount))
            {
                MessageBox.Show("You have gone over the total YE CloseOut amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grdAccounts[grdAccounts.Row, "percentage"] = string.Empty;
                grdAccounts[grdAccounts.Row, "amount"] = string.Empty;
                grdAccounts[grdAccounts.Row, "accountNumber"] = null;
                grdAccounts[grdAccounts.Row, "accountName"] = null;
                grdAccounts[grdAccounts.Row, "dept"] = string.Empty;
                // When the total is exceeded, the current row is cleared and the cursor goes back
                // to row 1, and the amount left is worked out again from the remaining rows.
                grdAccounts.Select(1, grdAccounts.Cols["accountNumber"].Index);
                // Recomputed after the clearing, so the box reflects only the rows that are still
                // filled.
                leftOver = YECloseOutAmount - amountColumnTotals();
                txtAmountLeft.Value = leftOver;
                txtAmountLeft.Text = leftOver.ToString("#0.00");
            }
            else
            {
                // The percentage left comes from the column total, so 25 and 50 in two rows leave
                // 25.
                txtPercentageLeft.Value = 100 - percentageColumnTotals(); 
                //because percentage has changed - > updates amount left
                grdAccounts.Rows.Add();
                // A new row is appended and the cursor moves to its account cell, ready for the
                // next split.
                grdAccounts.Select(row + 1, grdAccounts.Cols["accountNumber"].Index);
            }
        }

        /// <summary>
        /// Mirror of percentageHandler that starts from an amount and derives the percentage.
        /// </summary>
        private void amountHandler(int row)
        {
            if (txtYearEndCloseOutAmount.Text == string.Empty) { displayMessage(row); return; }
            decimal YECloseOutAmount = decimal.Parse(txtYearEndCloseOutAmount.Text);
            decimal amountValue = (decimal)grdAccounts[grdAccounts.Row, "amount"];
            // A zero amount is written back as text so the cell shows 0.00.
            if (amountValue == 0) grdAccounts[grdAccounts.Row, "amount"] = "0.00";
            decimal percentageValue = 0;
            // The percentage is computed only when the total is non-zero, so a zero total gives 0
            // instead of a division error; 3333.33 of 10000.00 gives 33.3333, which is rounded to
            // 33.33 below.
            if(YECloseOutAmount != 0) percentageValue = (amountValue / YECloseOutAmount) * 100;
            grdAccounts[row, "dept"] = "~ Accounts for multiple departments";
            
            if (rowCellValidation(row)) return;

            // The total is taken before the percentage is written, since only the amount column is
            // summed.
            decimal currentTotalsFromColAmount = amountColumnTotals();
            grdAccounts[grdAccounts.Row, "percentage"] = decimal.Round(percentageValue, 2); 

            decimal leftOver = YECloseOutAmount - currentTotalsFromColAmount;
            txtAmountLeft.Value = leftOver;
            txtAmountLeft.Text = leftOver.ToString("#0.00");

            if (Math.Abs(currentTotalsFromColAmount) > Math.Abs(YECloseOutAmount))
            {
                MessageBox.Show("You have gone over the total YE CloseOut amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grdAccounts[grdAccounts.Row, "percentage"] = string.Empty;
                grdAccounts[grdAccounts.Row, "amount"] = string.Empty;
                grdAccounts[grdAccounts.Row, "accountNumber"] = null;
                grdAccounts[grdAccounts.Row, "accountName"] = null;
                grdAccounts[grdAccounts.Row, "dept"] = string.Empty;
                leftOver = YECloseOutAmount - amountColumnTotals();
                txtAmountLeft.Value = leftOver;
                txtAmountLeft.Text = leftOver.ToString("#0.00");
                // After the row is cleared and the left boxes are recomputed, the cursor goes back
                // to row 1's account cell.
                grdAccounts.Select(1, grdAccounts.Cols["accountNumber"].Index);
            }
            else
            {
                txtPercentageLeft.Value = 100 - percentageColumnTotals(); //because percentage has changed - > updates amount left
                grdAccounts.Rows.Add();
                grdAccounts.Select(row + 1, grdAccounts.Cols["accountNumber"].Index);
            }
        }

        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            // Fires on every cell entry, so the cell under the cursor takes the active colour.
            activeGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            // The cell being left returns to the passive colour; clearGrid and
            // deleteAllRowsFromGrid detach this handler while they remove rows.
            passiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Sets the highlight colour on focus; for C1Combo it is the editor colour that
            // changes, and senders of any other type keep their colour.
            if (sender is DateTimePicker)
                ((DateTimePicker)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
        }

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Undoes colorBackground_Enter by restoring white on the same three kinds of control.
            if (sender is DateTimePicker)
                ((DateTimePicker)sender).BackColor = System.Drawing.Color.White;
            else if (sender is C1.Win.C1Input.C1TextBox)
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            else if (sender is C1.Win.C1List.C1Combo)
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
        }

        /***** EVENT HANDLERS *****/

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void dateYearEndMonthHandler()
        {
            // When the chosen month differs from the setup's year end, two Yes answers are needed
            // before calculating; a No to the second question refocuses the date, and a No to the
            // first does nothing.
            if (yearEndCloseDontMatch())
            {
                //ask user if they really want to proceed..
                DateTimeFormatInfo formatInfo = new DateTimeFormatInfo();
                // Both names come from the culture-independent month list; a year end of 12 with
                // 06 selected asks about December against June.
                String YEMonthName = formatInfo.GetMonthName(int.Parse(glSetup.businessYearEnd)).ToString();
                String selectedYEName = formatInfo.GetMonthName(((DateTime)dateYearEndMonth.Value).Month).ToString();

                DialogResult result = MessageBox.Show("The selected date doens't match your business year end of " + YEMonthName + ". you have chosen " + selectedYEName + ", are you sure you want to continue with this option?", "Caption", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                if (result == DialogResult.Yes)
                {
                    DialogResult resultAgain = MessageBox.Show("Are you sure it should be " + YEMonthName + " and not the month you have chosen?", "Caption", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                    {
                        if (resultAgain == DialogResult.Yes)
                        {
                            calculateYearEndCloseOutAmount();
                        }
                        else dateYearEndMonth.Focus();
                    }
                }
            }
            else
            {
                calculateYearEndCloseOutAmount();
            }
        }

        private void dateYearEndMonth_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter in the date box runs the same path as clicking the calculate button and is
            // marked handled, so the control does not act on it as well.
            if (e.KeyChar == (char)Keys.Enter)
            {
                btnCalculateCloseOutAmount_Click(sender, EventArgs.Empty);
                e.Handled = true;
            }
        }

        private bool yearEndCloseDontMatch()
        {
            // Compares the selected month number with the setup's year-end month; 06/2016 against
            // a year end of "6" counts as a match.
            if (((DateTime)dateYearEndMonth.Value).Month != int.Parse(glSetup.businessYearEnd))
            {
                return true;
            }
            return false;
        }

        private void btnCalculateCloseOutAmount_Click(object sender, EventArgs e)
        {
            // Checks run in order: empty date, then expiry, then the earlier-year confirmation;
            // any failure stops before the grid is touched.
            if (dateYearEndMonth.Text == string.Empty)
            {
                MessageBox.Show("Select the date first then calculate total.", "Empty Date", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateYearEndMonth.Focus();
                
            }
            else
            {
                if (!isDateExpired()) return;
                if (!isDateBefore()) return;
                grdAccounts.Focus();
                // Row 1's account cell is highlighted as the first place to enter a split.
                activeGridCellBackground(grdAccounts, 1, grdAccounts.Cols["accountnumber"].Index);
                dateYearEndMonthHandler();
            }
        }

        private void displayMessage(int row)
        {
            // Clears the row's amount, percentage and account so no partial split remains, then
            // sends focus to the calculate button.
            MessageBox.Show("Please calculate the close out amount first by pressing shift L.", "Empty total close out amount", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            grdAccounts[row, "amount"] = string.Empty;
            grdAccounts[row, "percentage"] = string.Empty;
            grdAccounts[row, "accountNumber"] = null;
            btnCalculateCloseOutAmount.Focus();
        }

        /* SPECIAL CASE COMBO BOXSs */
        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            //special event fires only when user selects from list not when enter is pressed
            int row = grdAccounts.Row;
            // Uses the grid's current row, since the combo is the editor for that row's account
            // cell.
            accountHandler(row);
        }

        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                // Enter is marked handled so the combo takes no further action on it; picks from
                // the list go through SelectionChangeCommitted.
                e.Handled = true;
            }
        }

        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            // Rebinds and resizes the combo on each mouse press, so it reflects the current
            // equityAccounts list.
            initCmbAccounts();
        }

        /* Get Balances, account totals etc*/
 
        private decimal getOpeningBalancesFromMaster(long idCoa, long idDept, List<GLMasterTable> mEntries)
        {
            GLMasterTable mEntry = null;
            // Takes the first master row for this account and department whose opening balance is
            // non-zero; rows with a zero balance are skipped, and no match gives 0.
            mEntry = mEntries.Find(i => i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);
            if (mEntry != null) return mEntry.openingBalance;
            else return 0;
        }

        private decimal getAccountTotalsFromGL(long idCoa, long idDept, List<YearEndCloseOutTable> glEntries)
        {
            // Adds the debit and credit amounts of every entry for this account and department;
            // with no entries the result is 0.
            return glEntries.FindAll(i => i.idCoa == idCoa && i.idDept == idDept).Sum(i => i.debitAmount + i.creditAmount);
        }

        private List<GLMasterTable> getEntriesFromGrd(int year, List<GLMasterTable> newMasterEntries)
        {
            // Folds each grid split into the balance list. A row needs both an account cell and an
            // amount cell, and its account number is looked up in the full chart of accounts. The
            // amount is added to an existing entry for that account, or becomes a new department-0
            // entry for the given year.
            float acctNumber = 0;
            decimal amount = 0;
            //get totals from grid entries here, add them to master list
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                if (grdAccounts[i, "accountNumber"] != null && grdAccounts[i, "amount"] != null)
                {
                    // The account number is parsed from the cell's text so it can match the float
                    // accountNumber values in coas.
                    acctNumber = float.Parse((grdAccounts[i, "accountNumber"]).ToString());
                    amount = (decimal)grdAccounts[i, "amount"];
                    ChartOfAccountsTable coa = coas.Find(x => x.accountNumber == acctNumber);
                    if (coa != null)
                    {
                        // The match is by account id only, so with departments the first entry for
                        // that account, whatever its department, takes the amount; an entry of
                        // 5000.00 plus a split of 2500.00 becomes 7500.00.
                        int result = newMasterEntries.FindIndex(x => x.idChartOfAccounts == coa.id);
                        if (result != -1) //check if row already exists in master entry
                            newMasterEntries[result].openingBalance += amount; //update openbal with amount from yearend close out query
                        else
                        {
                            GLMasterTable newMasterRow = new GLMasterTable();
                            newMasterRow.idChartOfAccounts = coa.id;
                            newMasterRow.beginningYear = year;
                            newMasterRow.idDepartment = 0;
                            newMasterRow.openingBalance = amount;
                            newMasterEntries.Add(newMasterRow);
                        }
                    }
                }
            }
            return newMasterEntries;
        }

        //sets up the year end close out gl master list entries with the totals for each account/department
        private List<GLMasterTable> setYearEndAccountTotals()
        {
            // Accounts from group 0's header through group 5's total account, inclusive, get
            // carried-forward balances; this range is wider than the equity-only combo list.
            float startAcctNum = gcoas[0].headerAccount;
            float endAcctNum = gcoas[5].totalAccount;
            List<ChartOfAccountsTable> accountTypes = coas.FindAll(i => i.accountNumber >= startAcctNum && i.accountNumber <= endAcctNum);

            Options opt = new Options();
            DateTime selectedDate = (DateTime)dateYearEndMonth.Value;
            int closingYear = 0;

            //run query when user select the months end and year 
            if (glSetup.businessYearEnd.Equals(Globals.endDateDec31))
            {
                // For 12/2016 the range is 2016-01-01 to 2016-12-31, and the new balances are
                // written for 2017.
                opt.startDate = new DateTime(selectedDate.Year, 1, 1);
                opt.endDate = new DateTime(selectedDate.Year, selectedDate.Month, DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month));
                closingYear = opt.endDate.Value.Year + 1; // if we end in dec, ie our options end and start date is included in one year
            }
            else
            {
                //get start of fiscal year by passing endmonth+1 to calculateStartDateOfFiscalYear
                int selectedmonth = int.Parse(glSetup.businessYearEnd);
                DateTime theStartDate = GetStartOfFinancialYear(selectedDate, selectedmonth % 12 + 1);
                opt.startDate = theStartDate;
                opt.endDate = new DateTime(selectedDate.Year, selectedDate.Month, DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month));
                closingYear = opt.endDate.Value.Year; // other wise we take the actual year for closing ie. Sep2015 - Aug2016, year = 2016
            }

            //get master entries for closing year opening balances and close out entries from gl from options with dates
            opt.startAccountNumber = gcoas[0].headerAccount;
            opt.endAccountNumber = gcoas[5].totalAccount;
            List<YearEndCloseOutTable> closeOutTable = glc.populateYearEndCloseOutTable(opt);
            // Opening balances are read for the year the period starts in, such as 2015 for a
            // September 2015 to August 2016 period, and are carried into closingYear.
            List<GLMasterTable> masterEntries = glc.populateGLMasterByYear(opt.startDate.Value.Year);
            List<GLMasterTable> newMasterEntries = new List<GLMasterTable>();
            GLMasterTable newMasterEntry = null;

            foreach (ChartOfAccountsTable accountType in accountTypes)
            {
                decimal accountTotal = 0;
                // Each account's new opening balance is its old opening balance plus its postings
                // for the period: 1000.00 plus postings of 250.00 gives 1250.00, and a zero total
                // adds no row.
                accountTotal = getOpeningBalancesFromMaster(accountType.id, 0, masterEntries); //opening balances from master
                accountTotal += getAccountTotalsFromGL(accountType.id, 0, closeOutTable); //account totals from run query options above

                if (accountTotal != 0)
                {
                    newMasterEntry = new GLMasterTable();
                    newMasterEntry.beginningYear = closingYear;
                    newMasterEntry.idChartOfAccounts = accountType.id;
                    newMasterEntry.idDepartment = 0;
                    newMasterEntry.openingBalance = accountTotal;
                    newMasterEntries.Add(newMasterEntry);
                }
            }
            // Grid splits are merged after the account totals, so a split for an account that
            // already has a balance adds to that balance.
            newMasterEntries = getEntriesFromGrd(closingYear, newMasterEntries);
            return newMasterEntries;
        }

        /// <summary>
        /// Same steps as setYearEndAccountTotals, but computes a balance for each account and each
        /// department in depts, including the blank entry that initCmbDept inserts, and stores each
        /// one under its department id.
        /// </summary>
        private List<GLMasterTable> setYearEndAccountTotalsWithDepts()
        {
            float startAcctNum = gcoas[0].headerAccount;
            float endAcctNum = gcoas[5].totalAccount;
            List<ChartOfAccountsTable> accountTypes = coas.FindAll(i => i.accountNumber >= startAcctNum && i.accountNumber <= endAcctNum);
            

            Options opt = new Options();
            DateTime selectedDate = (DateTime)dateYearEndMonth.Value;
            int closingYear = 0;

            //run query when user select the months end and year 
            if (glSetup.businessYearEnd.Equals(Globals.endDateDec31))
            {
                opt.startDate = new DateTime(selectedDate.Year, 1, 1);
                opt.endDate = new DateTime(selectedDate.Year, selectedDate.Month, DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month));
                closingYear = opt.endDate.Value.Year + 1; // if we end in dec, ie our options end and start date is included in one year
            }
            else
            {
                //get start of fiscal year by passing endmonth+1 to calculateStartDateOfFiscalYear
                int selectedmonth = int.Parse(glSetup.businessYearEnd);
                DateTime theStartDate = GetStartOfFinancialYear(selectedDate, selectedmonth % 12 + 1);
                opt.startDate = theStartDate;
                opt.endDate = new DateTime(selectedDate.Year, selectedDate.Month, DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month));
                closingYear = opt.endDate.Value.Year; // other wise we take the actual year for closing ie. Sep2015 - Aug2016, year = 2016
            }

            //get master entries for closing year opening balances and close out entries from gl from options with dates
            opt.startAccountNumber = gcoas[0].headerAccount;
            opt.endAccountNumber = gcoas[5].totalAccount;
            List<YearEndCloseOutTable> closeOutTable = glc.populateYearEndCloseOutTable(opt);
            List<GLMasterTable> masterEntries = glc.populateGLMasterByYear(opt.startDate.Value.Year);
            List<GLMasterTable> newMasterEntries = new List<GLMasterTable>();
            GLMasterTable newMasterEntry = null;

            foreach (ChartOfAccountsTable accountType in accountTypes)
            {
                // Every account is paired with every department, so 40 accounts and 3 departments
                // make 120 lookups into both lists.
                foreach (MainDepartmentsTable dept in depts)
                {
                    decimal accountTotal = 0;
                    accountTotal = getOpeningBalancesFromMaster(accountType.id, dept.id, masterEntries); //opening balances from master
                    accountTotal += getAccountTotalsFromGL(accountType.id, dept.id, closeOutTable); //account totals from run query options above

                    if (accountTotal != 0)
                    {
                        newMasterEntry = new GLMasterTable();
                        newMasterEntry.beginningYear = closingYear;
                        newMasterEntry.idChartOfAccounts = accountType.id;
                        newMasterEntry.openingBalance = accountTotal;
                        newMasterEntry.idDepartment = dept.id;
                        newMasterEntries.Add(newMasterEntry);
                    }
                }
            }
            newMasterEntries = getEntriesFromGrd(closingYear, newMasterEntries);
            return newMasterEntries;
        }

        /// <summary>
        /// Returns false, after a warning and refocusing the date, when checkExpirationDate on
        /// AlneRel reports true for the selected year; the calculate button and the save both stop
        /// on false.
        /// </summary>
        private bool isDateExpired()
        {
            AlneRel dorvolioUtils = new AlneRel();
            if (dorvolioUtils.checkExpirationDate(((DateTime)dateYearEndMonth.Value).Year))
            {
                MessageBox.Show("The date selected exceeds DORVOLIO expiration date, please check your system date or contact DORVOLIO to renew. Year-End C/O can NOT be processed.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateYearEndMonth.Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// Returns true unless isDateBefore on AlneRel reports true for the selected year and the
        /// user then answers No.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel dorvolioUtils = new AlneRel();
            if (dorvolioUtils.isDateBefore(((DateTime)dateYearEndMonth.Value).Year))
            {
                DialogResult result = MessageBox.Show("The date selected is before current year, if you process it now it will have transactions inserted before the current opening balance.. Are you sure you want to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                if (result == DialogResult.Yes)
                {
                    return true;
                }
                else
                {
                    dateYearEndMonth.Focus(); return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Rejects an empty date box, which guards the DateTime casts that the later checks and the
        /// save path make.
        /// </summary>
        private bool verifyDate()
        {
            if (dateYearEndMonth.Text == string.Empty)
            {
                MessageBox.Show("Please enter a date before proceding.", "Empty Date", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                dateYearEndMonth.Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// The checks run in this order and each shows its own message; the first failure stops the
        /// save.
        /// </summary>
        private bool verifyForm()
        {
            if(!verifyDate()) return false;
            if (!isDateExpired()) return false;
            if (!isDateBefore()) return false;
            if (!verifyGrdAccounts()) return false;
            if (!verifyAmountLeft()) return false;
            return true;
        }

        private bool verifyGrdAccounts()
        {
            // Walks rows from 1 and returns true as soon as it reaches a row whose account cell is
            // null; a failed check on an earlier row breaks out after its message, and the method
            // then returns false.
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                if (grdAccounts[i, "accountNumber"] != null)
                {
                    // Every row with an account cell is checked, filled in or cleared by a refused pick.
                    {
                        // Amount, percentage and department are each checked for null and then for
                        // empty text, in that order; the first gap is reported and its cell
                        // selected.
                        if (grdAccounts[i, "amount"] == null)
                        {
                            MessageBox.Show("Amount needs to be set", "Empty Amount", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grdAccounts.Focus();
                            break;
                        }
                        else if (grdAccounts[i, "amount"] as string == string.Empty)
                        {
                            MessageBox.Show("Amount needs to be set", "Empty Amount", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grdAccounts.Focus();
                            break;
                        }
                        else if (grdAccounts[i, "percentage"] == null)
                        {
                            MessageBox.Show("Percentage needs to be set", "Empty Percentage", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grdAccounts.Focus();
                            grdAccounts.Select(i, grdAccounts.Cols["percentage"].Index);
                            break;
                        }
                        else if (grdAccounts[i, "percentage"] as string == string.Empty)
                        {
                            MessageBox.Show("Percentage account needs to be set", "Empty percentage", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grdAccounts.Focus();
                            grdAccounts.Select(i, grdAccounts.Cols["percentage"].Index);
                            break;
                        }
                        else if (grdAccounts[i, "dept"] == null)
                        {
                            MessageBox.Show("Please enter department", "Empty Department", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grdAccounts.Focus();
                            grdAccounts.Select(i, grdAccounts.Cols["dept"].Index);
                            break;
                        }
                        else if (grdAccounts[i, "dept"] as string == string.Empty)
                        {
                            MessageBox.Show("Please enter department", "Empty Department", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grdAccounts.Focus();
                            grdAccounts.Select(i, grdAccounts.Cols["dept"].Index);
                            break;
                        }
                    }  
                }
                else return true;
            }
            return false;
        }

        private bool verifyAmountLeft()
        {
            // Saving needs the grid to use up the whole total; any remainder blocks it and is
            // shown rounded to a whole number, such as 1,235 for 1234.56.
            if ((decimal)txtAmountLeft.Value != 0)
            {
                decimal amount = (decimal)txtAmountLeft.Value;
                string amountAsString = amount.ToString("#,###,###,##0");
                MessageBox.Show("This close out needs to total exactly as amount set, ie you still have remaining amount, please remove this remainder " + amountAsString + " as close out does balances before intering this amount", "Wrong amount", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return false;
            }
            return true;
        }

        private void grdAccounts_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
            // Dispatches an edit by column name: accountNumber, percentage and amount each go to
            // their own handler, and edits in other columns are ignored.
            if (e.Col == grdAccounts.Cols["accountNumber"].Index)
            {
                accountHandler(e.Row);
            }

            if (e.Col == grdAccounts.Cols["percentage"].Index)
            {
                percentageHandler(e.Row);
            }

            if (e.Col == grdAccounts.Cols["amount"].Index)
            {
                amountHandler(e.Row);
            }

        }

        private void grdAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid grid = (C1.Win.C1FlexGrid.C1FlexGrid)sender;
            // Enter in any column other than amount reloads all data and the combos, then sends
            // Tab to move to the next cell; in the amount column Enter is left to the grid.
            if (e.KeyChar == (char)Keys.Enter)
            {
                if (grid.Cols[grid.Col].Name != "amount")
                {
                    //resets eq account combo and depts combo
                    initData();
                    initCmbAccounts();
                    initCmbDept();
                    // With KeyActionEnter set to None on the grid, this Tab is what moves the
                    // cursor after Enter.
                    System.Windows.Forms.SendKeys.Send("{TAB}");
                    e.Handled = true;
                }
            }
        }

        private void grdAccounts_Enter(object sender, EventArgs e)
        {
            // On focus the current row's account cell is highlighted and selected, so typing
            // starts in the account column.
            activeGridCellBackground(grdAccounts, grdAccounts.Row, grdAccounts.Cols["accountNumber"].Index);
            grdAccounts.Select(grdAccounts.Row, grdAccounts.Cols["accountNumber"].Index);
        }

        private void updateYearEndClosingDate()
        {
            // Writes the closing date as the last day of the year-end month in the year after the
            // selected one: year end 8 with 08/2016 gives 2017-08-31, and year end 12 with 12/2016
            // gives 2017-12-31.
            GLYearEndCloseTable ye = glc.populateGLYearEndClose();
            int selectedmonth = int.Parse(glSetup.businessYearEnd);
            int year = ((DateTime)dateYearEndMonth.Value).Year + 1;
            if (selectedmonth == 12)
                ye.date = new DateTime(year,
                            selectedmonth, DateTime.DaysInMonth(year, selectedmonth));
            else ye.date = new DateTime(year, selectedmonth, DateTime.DaysInMonth(year, selectedmonth));

            // The stamp is today's date with no time part.
            ye.dateStamp = DateTime.Today;

            glc.updateGLYearEndClose(ye);
        }

        /// <summary>
        /// The save runs in this order: validate, build the new balances, delete existing master
        /// rows for the closing year, update the closing date, save, then clear the form and close.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            //validate form
            if (!verifyForm()) return;

            //get master entries for year end close out in the entry grid
            List<GLMasterTable> newMasterEntries = null;
            // A non-empty department list, which then also holds the blank entry that initCmbDept
            // adds, selects the per-department totals.
            if(depts.Count > 0)
                newMasterEntries = setYearEndAccountTotalsWithDepts();
            else
                newMasterEntries = setYearEndAccountTotals();

            int selYear = ((DateTime)dateYearEndMonth.Value).Year;
            int selectedmonth = int.Parse(glSetup.businessYearEnd);
            List<GLMasterTable> allCurrentMasterEntries = null;
            // A year end of 12 deletes the master rows of the year after the selected one; any
            // other month deletes the rows of the selected year itself, so 08/2016 deletes 2016.
            if (selectedmonth == 12)
            {
                allCurrentMasterEntries = glc.populateGLMasterByYear(selYear + 1);
            }
            else
            {
                allCurrentMasterEntries = glc.populateGLMasterByYear(selYear);
            }
            
            // Deleting happens only when rows exist, and before the save, so the new balances
            // replace the old ones instead of being added beside them.
            if (allCurrentMasterEntries.Count > 0)
                glc.deleteGLMaster(allCurrentMasterEntries); // delete previous data for current year if any

            //update end of year closing dates table
            updateYearEndClosingDate();

            //save yr end close out entries wtih opening totals to gl master
            glc.saveGLMaster(newMasterEntries);
            
            // The form is cleared before the confirmation, so the closed period's entries no
            // longer show.
            clearFormControls(); //clears date and grid..

            DialogResult result = MessageBox.Show("This period has closed, You can no longer enter any general ledger entries for the past period.", "Start of New Period for GL", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            // Only an OK answer closes the form; with a single OK button that is the normal
            // result.
            if(result == System.Windows.Forms.DialogResult.OK) Close();
        }
    }
}
