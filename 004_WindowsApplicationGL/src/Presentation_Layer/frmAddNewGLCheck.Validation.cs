/*
 * Handles cell editing and input checks for the check entry form, which has a debit grid and a set
 * of header fields. Editing events from the grid and from the combo boxes hosted inside it lead to
 * the per-column handlers, which write values back into the grid and move the selection along.
 * Each validation method shows its own message box when it finds a problem, usually moves focus to
 * the bad field, and returns true so the caller can stop. All of them read lists the form already
 * holds, such as coas, depts, vendors, journals and mainCheckingAccounts, and the glSetup
 * settings.
 */
using C1.Win.C1InputPanel;
using ErikEJ.SqlCe;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

using WindowsApplication_GL.Properties;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Helpers
        /// <summary>
        /// Runs after an edit in the amount column. It evaluates the cell text as an arithmetic
        /// expression, writes back the formatted result, refreshes the total, and then moves the
        /// selection on.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void amountColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            // An empty DataTable is enough here, because it is used only for its Compute
            // expression evaluator and no columns are needed.
            DataTable table = new DataTable();
            // Only string cell values are handled. A cell holding null or a non-string value skips
            // both the evaluation and the selection move.
            string str = grd[grd.Row, grd.Col] as string;
            if (str != null)
            {
                // Blank input and the literal "0.0" are left as they are, but the selection still
                // moves below.
                if (str != "" && str != "0.0")
                {
                    str = formatValidInput(str);
                    object total;
                    try
                    {
                        // Compute evaluates the text as an expression, so an entry like "10+5"
                        // becomes 15 before it is formatted.
                        total = table.Compute(str, string.Empty);
                    }
                    catch (Exception)
                    {
                        // A malformed expression leaves the cell unchanged and puts the cursor
                        // back on the amount column of the same row so it can be corrected.
                        MessageBox.Show("Your input has caused an evaluation error!", "Invalid Input Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols["accountAmount"].Index);
                        return;
                    }

                    // The result is passed through parseForValidInput before decimal.Parse. A
                    // result that does not parse as a decimal throws here, because this call has
                    // no try block.
                    decimal d = decimal.Parse(parseForValidInput(total.ToString()));

                    // The glSetup.open5 setting chooses the output format. Any value other than
                    // "No" gives two fixed decimals, so a result of 15 is written as "15.00".
                    if (glSetup.open5 == "No")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(d);
                    else
                        grd[grd.Row, grd.Col] = d.ToString("f2");

                    str = string.Empty;
                    // The running total is recalculated only when a non-blank amount was written.
                    setTotalAmount(grd);
                }

                // The department list is reloaded first, so that the check below sees the current
                // count.
                initCmbDept();
                // With no departments set up, the cursor skips to the account number of the next
                // row. Otherwise it stops at the department column of the same row.
                if (depts.Count == 0)
                    grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
                else
                    grd.Select(grd.Row, grd.Cols["departmentCode"].Index);
            }
        }
        #endregion

        #region Grid Events
        /// <summary>
        /// Sends a finished cell edit to the handler for its column, chosen by the grid's current
        /// column. The account, description and department handlers take the text of the combo box
        /// used as that column's editor.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdDebit_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid flexGrid1 = (C1.Win.C1FlexGrid.C1FlexGrid)sender;

            if (flexGrid1.Col == flexGrid1.Cols["accountNumber"].Index)
            {
                accountColHandler(flexGrid1, this.cmbAccounts.Text);
            }
            else if (flexGrid1.Col == flexGrid1.Cols["accountName"].Index)
            {
                descriptionColHandler(flexGrid1, this.cmbDescription.Text);
            }
            else if (flexGrid1.Col == flexGrid1.Cols["accountAmount"].Index)
            {
                amountColHandler(flexGrid1);
            }
            else if (flexGrid1.Col == flexGrid1.Cols["departmentCode"].Index)
            {
                deptColHandler(flexGrid1, this.cmbDept.Text);
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdDebit_Enter(object sender, EventArgs e)
        {
            // Entering the grid always lands on the account number column of the current row and
            // highlights that cell.
            grdDebit.Select(grdDebit.Row, grdDebit.Cols["accountNumber"].Index);
            activeGridCellBackground(grdDebit, grdDebit.Row, grdDebit.Cols["accountNumber"].Index);
        }

        /// <summary>
        /// Turns Enter into "start editing" on every column except one named "Amount". It reloads
        /// the three combo lists so the editor opens with fresh items.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdDebit_KeyPress(object sender, KeyPressEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid grd = (C1.Win.C1FlexGrid.C1FlexGrid)sender;

            if (e.KeyChar == '\r')
            {
                if (grd.Cols[grd.Col].Name != "Amount")
                {
                    initCmbAccounts();
                    initCmbDescriptions();
                    initCmbDept();
                    // SendKeys posts F2 to the grid, which opens the cell editor. Marking the key
                    // as handled stops the default Enter behaviour from also moving the selection.
                    System.Windows.Forms.SendKeys.Send("{F2}");
                    e.Handled = true;
                }
            }
        }
        #endregion

        #region cmbAccounts
        /// <summary>
        /// Enter is swallowed in the account combo so that it does not also act on the grid.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                e.Handled = true;
        }

        /// <summary>
        /// A selection from the account list is written straight to the grid. The combo's Parent is
        /// cast to the grid, so this only works while the combo is hosted inside the grid as its
        /// cell editor.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            accountColHandler((C1.Win.C1FlexGrid.C1FlexGrid)this.cmbAccounts.Parent, this.cmbAccounts.Text);
        }

        /// <summary>
        /// The account list is rebuilt on each mouse press, before the dropdown opens.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbAccounts();
        }
        #endregion

        #region cmbDescription
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                e.Handled = true;
        }

        /// <summary>
        /// Same pattern as the account combo: the committed description goes to the parent grid's
        /// current row.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            descriptionColHandler((C1.Win.C1FlexGrid.C1FlexGrid)this.cmbDescription.Parent, this.cmbDescription.Text);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbDescription_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDescriptions();
        }
        #endregion

        #region cmbDept
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                e.Handled = true;
        }

        /// <summary>
        /// Looks up the chosen department by departmentID and fills two cells of the current row:
        /// departmentCode gets the ID and deptDesc gets the record's id. It then moves to the
        /// account number of the next row. If no department matches, the row and selection stay as
        /// they are.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void deptColHandlerUsingMouse(C1.Win.C1FlexGrid.C1FlexGrid grd, string department)
        {
            initCmbDept();
            MainDepartmentsTable dept = depts.Find(x => x.departmentID == department);
            if (dept != null)
            {
                grd[grd.Row, "departmentCode"] = dept.departmentID;
                grd[grd.Row, "deptDesc"] = dept.id;
                grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            deptColHandlerUsingMouse((C1.Win.C1FlexGrid.C1FlexGrid)this.cmbDept.Parent, this.cmbDept.Text);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
        #endregion

        #region Close
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        #endregion

        #region Validations

        /// <summary>
        /// An empty checking account text passes this check, because emptiness is reported
        /// separately by isCmbCheckingAccountEmpty. A non-empty text must match a bankName exactly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isCmbCheckingAccountInvalid()
        {
            MainCheckingAccountsTable checkingAccount = null;

            if (this.cmbCheckingAccount.Text != "")
            {
                checkingAccount = mainCheckingAccounts.Find(x => x.bankName == this.cmbCheckingAccount.Text);
                if (checkingAccount == null)
                {
                    MessageBox.Show("Invalid Checking Account Selection", "Missing/Incomplete Entries", 
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    this.cmbCheckingAccount.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Returns true and focuses the combo when no checking account has been entered.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isCmbCheckingAccountEmpty()
        {
            if (this.cmbCheckingAccount.Text.Equals(""))
            {
                MessageBox.Show("Checking Account is required for Disbursement Cash!", "Missing/Incomplete Entries", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.cmbCheckingAccount.Focus();
                return true;
            }
            else
                return false;

        }

        /// <summary>
        /// Requires non-empty check number text. The content is not checked here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isTxtCheckNumberEmpty()
        {
            if (this.txtCheckNumber.Text.Equals(""))
            {
                MessageBox.Show("Check Number is required for Disbursement Cash!", "Missing/Incomplete Entries", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.txtCheckNumber.Focus();
                return true;
            }
            else
                return false;

        }

        /// <summary>
        /// Only the displayed text is tested for emptiness; the date value itself is not examined.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isDateEditCheckEmpty()
        {
            if (this.dateEditCheckDate.Text.Equals(""))
            {
                MessageBox.Show("Check Date is required for Disbursement Cash!", "Missing/Incomplete Entries", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.dateEditCheckDate.Focus();
                return true;
            }
            else
                return false;
        }
        /// <summary>
        /// As with the checking account, a blank vendor code passes. A non-blank code must match a
        /// vendorID in the vendors list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isCmbVendorInvalid()
        {
            MainVendorTable vendor = null;
            if (this.cmbVendorCode.Text != "")
            {
                vendor = vendors.Find(x => x.vendorID == this.cmbVendorCode.Text);
                if (vendor == null)
                {
                    MessageBox.Show("Invalid Vendor Setup", "Missing/Incomplete Entries", 
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    this.cmbVendorCode.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Checks the contents of every data row except the trailing one. Account numbers must
        /// parse and must exist in the chart of accounts, and amounts must parse. The method
        /// returns at the first bad cell, after selecting it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isGridCellsInputInvalid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            string validStr = string.Empty;
            ChartOfAccountsTable coa;
            for (int row = 1; row < grd.Rows.Count - 1; row++)   // last row is empty row
            {
                if (grd[row, "accountNumber"] != null)
                {
                    validStr = grd[row, "accountNumber"].ToString();
                    if (validStr != "")
                    {
                        // parseForValidInput reports failure by returning the text "INVALID", and
                        // both checks in this loop compare against that value.
                        validStr = parseForValidInput(validStr);
                        if (validStr.Equals("INVALID"))
                        {
                            MessageBox.Show("Inputted account number is invalid!", "Invalid Entry", 
                                MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grd.Focus();
                            grd.Select(row, grd.Cols["accountNumber"].Index);
                            return true;
                        }
                        
                        // The lookup compares each account's accountNumber, converted to a string,
                        // with the parsed text, so the two must match character for character.
                        coa = coas.Find(x => x.accountNumber.ToString() == validStr);
                        if (coa == null)
                        {
                            MessageBox.Show("Account number does not exist on Setup > Chart of Accounts!", "Invalid Entry", 
                                MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grd.Focus();
                            grd.Select(row, grd.Cols["accountNumber"].Index);
                            return true;
                        }
                    }
                }

                if (grd[row, "accountAmount"] != null)
                {
                    validStr = grd[row, "accountAmount"].ToString();
                    if (validStr != "")
                    {
                        // Amounts go through the same formatValidInput step as amountColHandler
                        // before they are parsed, so both paths treat the input alike.
                        validStr = formatValidInput(validStr);
                        validStr = parseForValidInput(validStr);
                        if (validStr.Equals("INVALID"))
                        {
                            MessageBox.Show("Inputted amount is invalid!", "Invalid Entry", 
                                MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            grd.Focus();
                            grd.Select(row, grd.Cols["accountAmount"].Index);
                            return true;
                        }
                    }
                }
            }

            return false;
        }
        
        /// <summary>
        /// Classifies a row as "Normal", "MissingAcctNumber" or "MissingAmount". The account number
        /// is checked first, so a row missing both reports the account number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private string checkRowCol(C1.Win.C1FlexGrid.C1FlexGrid grd, int row)
        {
            string cellInfo = "Normal";
            if (grd[row, "accountNumber"] == null || grd[row, "accountNumber"].Equals(""))
            {
                cellInfo = "MissingAcctNumber";
            }
            else if (grd[row, "accountAmount"] == null || grd[row, "accountAmount"].Equals(""))
            {
                cellInfo = "MissingAmount";
            }

            return cellInfo;
        }

        /// <summary>
        /// A row counts as empty only when columns 0, 1 and 2 are all null or "". The loop stops at
        /// the first filled cell. A non-string value such as a number never equals "", so it counts
        /// as filled.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isThisRowEmpty(int row, C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            bool isRowEmpty = false;
            for (int col = 0; col < 3; col++)
            {
                if (grd[row, col] == null || grd[row, col].Equals(""))
                {
                    isRowEmpty = true;
                }
                else
                {
                    isRowEmpty = false;
                    break;
                }
            }
            return isRowEmpty;
        }

        /// <summary>
        /// Turns a checkRowCol result into a message, then selects and highlights the missing cell.
        /// It returns false for "Normal" or any other tag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool displayGrdMessage(C1.Win.C1FlexGrid.C1FlexGrid grd, int row, string cellInfo)
        {
            if (cellInfo.Equals("MissingAcctNumber"))
            {
                MessageBox.Show("Account Number is required in grid! Check your entry at row " + row + "!", 
                    "Missing/Incomplete Entries", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grd.Focus();
                grd.Select(row, grd.Cols["accountNumber"].Index);
                activeGridCellBackground(grd, row, grd.Cols["accountNumber"].Index);
                return true;
            }
            else if (cellInfo.Equals("MissingAmount"))
            {
                MessageBox.Show("Amount is required in grid! Check your entry at row " + row + "!",
                    "Missing/Incomplete Entries", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grd.Focus();
                grd.Select(row, grd.Cols["accountAmount"].Index);
                activeGridCellBackground(grd, row, grd.Cols["accountAmount"].Index);
                return true;
            }
            return false;
        }

        /// <summary>
        /// Checks that the grid holds at least one entry and that each non-empty row is complete.
        /// Only an empty first data row is reported as "no transaction"; empty rows further down
        /// are skipped. The scan stops at the first incomplete row.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isGridCellsEmpty(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            bool errorOccured = false;
            string cellInfo = string.Empty;
            for (int row = 1; row < grd.Rows.Count; row++)
            {
                if (isThisRowEmpty(row, grd))
                {
                    if (row == 1)
                    {
                        MessageBox.Show("No transaction has been entered. No data to save!", 
                            "No Transaction", 
                            MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        grd.Focus();
                        grd.Select(row, grd.Cols["accountNumber"].Index);
                        activeGridCellBackground(grd, row, grd.Cols["accountNumber"].Index);
                        return true;
                    }
                }
                else
                {
                    //check row/col combo here
                    cellInfo = checkRowCol(grd, row);
                    // For example, if row 3 has an account number but no amount, the row gets
                    // "MissingAmount", the amount cell of row 3 is selected, and true is returned.
                    if (!cellInfo.Equals("Normal"))
                    {
                        errorOccured = displayGrdMessage(grd, row, cellInfo);
                        break;
                    }
                }
            }
            return errorOccured;
        }

        /// <summary>
        /// A checking account whose idChartOfAccounts is 0 has no general ledger account linked, so
        /// the check cannot be posted against it. This method does not move the focus.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isCheckingAccountIdMissing()
        {
            MainCheckingAccountsTable checkingAccount = mainCheckingAccounts.Find(x => x.bankName == cmbCheckingAccount.Text);
            if (checkingAccount.idChartOfAccounts == 0)
            {
                MessageBox.Show("Bank Account " + checkingAccount.bankName + 
                    " has no account number selected!!! " +
                    "Please assign an account number to bank account on Setup > Checking Accounts!", "Missing/Incomplete Entries", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                // acctExists is a form field, so setting it here is visible to whichever caller
                // runs this check.
                acctExists = true;
                return true;
            }
            else
                return false;
        }
        #region Journal

        /// <summary>
        /// Same rule as the vendor check: a blank journal passes and a non-blank one must match a
        /// journalID. The result is carried in a flag instead of an early return.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isCmbJournalInvalid()
        {
            JournalTable journal = null;
            bool errorOccured = false;
            if (this.cmbJournal.Text != "")
            {
                journal = journals.Find(x => x.journalID == this.cmbJournal.Text);
                if (journal == null)
                {
                    MessageBox.Show("Invalid Journal Setup", "Missing/Incomplete Entries", 
                        MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    errorOccured = true;
                    this.cmbJournal.Focus();
                }
            }
            return errorOccured;
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool isDateExpired()
        {
            //check first if expired
            AlneRel alneRel = new AlneRel();
            // The cast needs Value to hold a DateTime, and only the year is passed on. A true
            // result from checkExpirationDate means the date is rejected.
            if (alneRel.checkExpirationDate(((DateTime)this.dateEditCheckDate.Value).Year))  
            {
                MessageBox.Show("Security and Software Protection: Transaction Encoding Error!" + Environment.NewLine + Environment.NewLine +
                    "Possible Causes: Transaction already expired beyond encoding limits; Check User Access Rights's year range;" +
                    Environment.NewLine + "Call Northwind customer care for details.", "Invalid Date", 
                    MessageBoxButtons.OK, MessageBoxIcon.Hand);
                this.dateEditCheckDate.Focus();
                return true;
            }
            return false;
        }

        #endregion

        #endregion
    }
}
