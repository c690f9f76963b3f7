/*
 * Handles edits in the debit quick-entry grid's department, delete, amount and account-number
 * columns, and keeps the debit total text box current. Each handler works on the grid's current
 * row, writes the looked-up ids into hidden columns, and then moves the selection to the next cell
 * to fill: account number, then amount, then department, then the next row's account number. The
 * department handlers and the amount handler call initCmbDept and search the depts list it fills,
 * and the account handler searches the coas list that initCmbAccounts fills. Row deletion and
 * every amount edit recompute the total by re-reading every Amount cell.
 */
using System;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using System.Data;
using System.Collections.Generic;
using C1.Win.C1Ribbon;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlDebitQuickEntry : C1RibbonForm
    {
        #region COLUMN_DEPT
        /// <summary>
        /// Resolves a typed department code against depts; an unknown code leaves the row unchanged
        /// and returns focus to the Dept cell, while a known or empty code completes the row.
        /// </summary>
        private void deptColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd, string deptId)
        {
            initCmbDept();

            if (deptId != string.Empty)
            {
                WindowsApplication_GL.Business_Layer.MainDepartmentsTable mdt = depts.Find(delegate(WindowsApplication_GL.Business_Layer.MainDepartmentsTable x) { return x.departmentID == deptId; });
                if (mdt != null)
                {
                    grd[grd.Row, "dept"] = mdt.departmentID;
                    grd[grd.Row, "deptId"] = mdt.id;
                    // checkNo is assigned only once per row; if FindLargestItemNumber returns 7,
                    // an unnumbered row gets "8", and a row that already has a number keeps it.
                    string help = (string)grd.GetData(grd.Row, "checkNo");

                    if (help == null)
                    {
                        int largestItemNumber;
                        largestItemNumber = FindLargestItemNumber();
                        largestItemNumber += 1;
                        grd[grd.Row, "checkNo"] = largestItemNumber.ToString();
                    }

                    grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index); // move down one row and set to account number cell
                }
                else
                {
                    MessageBox.Show("Enter valid Department!", "Warning!", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    grd.Focus();
                    grd.Select(grd.Row, grd.Cols["Dept"].Index); // Dept Cell
                }
            }
            else
            {
                // An empty code clears the department text but leaves any deptId already stored in
                // the row.
                grd[grd.Row, "dept"] = string.Empty;
                string help = (string)grd.GetData(grd.Row, "checkNo");

                if (help == null)
                {
                    int largestItemNumber;
                    largestItemNumber = FindLargestItemNumber();
                    largestItemNumber += 1;
                    grd[grd.Row, "checkNo"] = largestItemNumber.ToString();
                }

                grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index); // move down one row and set to account number cell
            }
        }

        /// <summary>
        /// Unlike the typed path, an unmatched department does nothing here and no check number is
        /// assigned.
        /// </summary>
        private void deptColHandlerUsingMouse(C1.Win.C1FlexGrid.C1FlexGrid grd, string department)
        {
            initCmbDept();
            WindowsApplication_GL.Business_Layer.MainDepartmentsTable mdt = depts.Find(delegate(WindowsApplication_GL.Business_Layer.MainDepartmentsTable x) { return x.departmentID == department; });
            if (mdt != null)
            {
                grd[grd.Row, "dept"] = mdt.departmentID;
                grd[grd.Row, "deptId"] = mdt.id;
                grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index); // move down one row and set to account number cell
            }
        }
        #endregion

        #region COLUMN_DELETE
        /// <summary>
        /// Removes the selected row after a Yes/No confirmation; any other answer leaves the grid
        /// untouched.
        /// </summary>
        private void deleteOneRowFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            // RowSel is captured before the prompt so the same position can be reselected
            // afterwards, where it now holds the row that followed the deleted one.
            int rowPos = grd.RowSel;
            string kind = string.Empty;
            DialogResult resultdr = MessageBox.Show("Are you sure to delete?", "Delete this entry!", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (resultdr == DialogResult.Yes)
            {
                // deregister event handlers
                grd.EnterCell -= new EventHandler(this.gridCellColorBackground_EnterCell);
                grd.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);

                grd.Rows.Remove(rowPos);

                // reregister event handlers
                grd.EnterCell += new EventHandler(this.gridCellColorBackground_EnterCell);
                grd.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);

                if (grd.Rows.Count == 2)
                    grd.Rows.Count = 2;

                // The total is recomputed from the remaining rows, and the current cell's
                // background is reapplied once the handlers are back.
                setTotalAmount(grd);
                activeGridCellBackground(grd, grd.Row, grd.Col);
                grd.Focus();
                grd.Select(rowPos, grd.Cols["Trans Ref"].Index);
            }
        }
        #endregion

        #region COLUMN_AMOUNT
        /// <summary>
        /// Turns accounting-style text into something DataTable.Compute can read: "(40)" becomes
        /// "-40" and "$40" becomes "40"; a parenthesised value keeps any "$" inside, so "($40)"
        /// becomes "-$40".
        /// </summary>
        private string formatValidInput(string inputStr)
        {
            if (inputStr.Contains("("))
                inputStr = "-" + inputStr.Split(new char[] { '(', ')' })[1];
            else if (inputStr.Contains("$"))
                inputStr = inputStr.Replace("$", "");

            return inputStr;
        }
        /// <summary>
        /// TryParse's result is ignored; on failure the out value is zero, so unparsable text
        /// yields "0".
        /// </summary>
        private string parseForValidInput(string inputStr)
        {
            decimal valid;
            decimal.TryParse(inputStr, out valid);
            return valid.ToString();
        }
        /// <summary>
        /// Only the grid named grdDebit updates a total; any other grid passes through without
        /// effect.
        /// </summary>
        private void setTotalAmount(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            if (grd.Name.Equals("grdDebit"))
                txtDebitTotalAmount.Text = addTotalAmount(grd).ToString("c");
        }
        /// <summary>
        /// Sums every row from 1 to the last, skipping null and empty Amount cells.
        /// </summary>
        private decimal addTotalAmount(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            decimal total = 0;
            string disp = string.Empty;

            for (int row = 1; row <= grd.Rows.Count - 1; row++)
            {
                if (grd[row, "Amount"] != null)
                {
                    if (grd[row, "Amount"].ToString().Contains("("))
                    {
                        string str = grd[row, "Amount"].ToString();
                        // A parenthesised amount is read as negative: "($40.00)" yields "-$40.00"
                        // for Decimal.Parse, which reads the current culture's currency text that
                        // ToString("c") wrote.
                        disp = "-" + str.Split(new char[] { '(', ')' })[1];

                    }
                    else
                        disp = grd[row, "Amount"].ToString();

                    // NumberStyles.Currency accepts the symbol, group separators and a leading
                    // sign written by ToString("c").
                    if (disp != string.Empty)
                        total += Decimal.Parse(disp, System.Globalization.NumberStyles.Currency);
                }
            }
            return total;
        }
        /// <summary>
        /// Evaluates the current cell as an arithmetic expression, so "10+5*2" is stored as 20
        /// formatted as currency, then moves to the next cell to fill.
        /// </summary>
        private void amountColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            // The empty DataTable exists only to use its Compute expression evaluator; it never
            // holds rows.
            DataTable dumtable = new DataTable();

            // A non-string or null cell skips both the calculation and the navigation below.
            string raw = grd[grd.Row, grd.Col] as string;

            if (raw != null)
            {
                // Empty text and an already-zero "$0.00" skip recalculation but still move on to
                // the next cell.
                if (raw != "" && raw != "$0.00")
                {
                    raw = formatValidInput(raw);

                    object equate;
                    try
                    {
                        // Any expression Compute rejects shows a warning and keeps the user in the
                        // Amount cell without changing its text.
                        equate = dumtable.Compute(raw, string.Empty);
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("Please enter valid values only!", "Enter valid values.", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols["Amount"].Index); // Amount Cell
                        return;
                    }

                    // The computed result goes through parseForValidInput, so a result that is not
                    // numeric becomes 0.
                    decimal answer = decimal.Parse(parseForValidInput(equate.ToString()));

                    // With glSetup.open5 set to "Y" the value is formatted by
                    // FormatUseAutomatedDecimalPointEntry instead of plain currency text.
                    if (this.glSetup.open5 == "Y")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(answer);
                    else
                        grd[grd.Row, grd.Col] = answer.ToString("c");

                    raw = string.Empty;

                    setTotalAmount(grd);
                }
                // When no departments exist the Dept column is bypassed: the row gets its check
                // number here and the cursor jumps to the next row's account number.
                initCmbDept();

                if (depts.Count == 0)
                {
                   string help = (string)grd.GetData(grd.Row, "checkNo");

                   if (help == null)
                   {
                       int largestItemNumber;
                       largestItemNumber = FindLargestItemNumber();
                       largestItemNumber += 1;
                       grd[grd.Row, "checkNo"] = largestItemNumber.ToString();
                   }

                   grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index); // move down one row and set to account number cell
                }
               
                else
                    grd.Select(grd.Row, grd.Cols["Dept"].Index); // Dept Cell
            }
        }
        #endregion

        #region COLUMN_ACCOUNT_NUMBER
        /// <summary>
        /// Valid range runs from the first entry's headerAccount to the twelfth entry's
        /// totalAccount, so gcoas must hold at least twelve entries; an out-of-range number shows
        /// an error and returns false.
        /// </summary>
        private bool accountIdInRange(string acctNumber)
        {
            if (float.Parse(acctNumber) < gcoas[0].headerAccount || float.Parse(acctNumber) > gcoas[11].totalAccount)
            {
                MessageBox.Show("Account # field entry should be within " + gcoas[0].headerAccount.ToString()
                        + " and " + gcoas[11].totalAccount.ToString(), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            return true;
        }
        /// <summary>
        /// Reloads the chart of accounts from glc and binds it to the account drop-down, showing
        /// only number and name, with the drop-down as wide as both measured columns together.
        /// </summary>
        private void initCmbAccounts()
        {
            coas = glc.populateChartOfAccounts();
            cmbAccountNumber.DataSource = coas;
            cmbAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbAccountNumber.ValueMember = "accountNumber";
            cmbAccountNumber.DisplayMember = "accountNumber";
            cmbAccountNumber.ColumnHeaders = false;
            cmbAccountNumber.ExtendRightColumn = true;

            int Col1Size = getDropDownWidthCol1(cmbAccountNumber, "accountNumber");
            int Col2Size = getDropDownWidthCol2(cmbAccountNumber, "accountName");

            cmbAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = Col1Size;
            cmbAccountNumber.Splits[0].DisplayColumns["accountName"].Width = Col2Size;
            cmbAccountNumber.DropDownWidth = Col1Size + Col2Size;
        }
        /// <summary>
        /// Looks the number up in coas by exact float equality; a match fills number, name and id
        /// and moves to Amount.
        /// </summary>
        private void accountNumberColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd, string acctNumber)
        {
            float accountNumber = 0;

            // An empty entry is ignored, leaving selection where it is.
            if (acctNumber == string.Empty)
                return;

            bool flag = float.TryParse(acctNumber, out accountNumber);

            if(!flag) // no valid value entered
            {
                MessageBox.Show("Please enter only valid account number within range selected prior to data entry!",
                                        "Enter only valid account number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Select(grd.Row, grd.Cols["accountNumber"].Index); // Account Number Cell
                return;
            }

            WindowsApplication_GL.Business_Layer.ChartOfAccountsTable coat = coas.Find(delegate(WindowsApplication_GL.Business_Layer.ChartOfAccountsTable x) { return x.accountNumber == accountNumber; });

            if (coat != null)
            {
                grd[grd.Row, "accountNumber"] = coat.accountNumber;   // normal account number (NNNN-NNN)
                grd[grd.Row, "accountName"] = coat.accountName;
                grd[grd.Row, "accountId"] = coat.id;
                grd.Select(grd.Row, grd.Cols["Amount"].Index); // Amount Cell
            }
            else
            {
                // The add-account prompt is shown before the range check, and the range check
                // reads cmbAccountNumber.Text rather than acctNumber; an out-of-range number
                // returns without clearing the cell.
                DialogResult resultdr = MessageBox.Show("No account #, do you want to add new account?",
                                        "Non-existing account", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                
                if (!accountIdInRange(cmbAccountNumber.Text))
                    return;

                if (resultdr == DialogResult.Yes)
                {
                    // The new-account form is opened in "Add" mode with the typed number
                    // prefilled.
                    frmAddNewAccount entry = new frmAddNewAccount(0, "Add", cmbAccountNumber.Text, string.Empty);
                    entry.VisualStyle = WindowsApplication_GL.Business_Layer.VeltaTec.visualStyle;
                    DialogResult drC1IP = entry.ShowDialog();

                    if (drC1IP == DialogResult.OK)
                    {
                        // The chart is reloaded so the newly saved account can be found; if it
                        // still is not found, the row is left as it was.
                        initCmbAccounts();
                        WindowsApplication_GL.Business_Layer.ChartOfAccountsTable cot = coas.Find(delegate(WindowsApplication_GL.Business_Layer.ChartOfAccountsTable x) { return x.accountNumber == accountNumber; });
                        if (cot != null)
                        {
                            grd[grd.Row, "accountNumber"] = cot.accountNumber;   // normal account number (NNNN-NNN)
                            grd[grd.Row, "accountName"] = cot.accountName;
                            grd[grd.Row, "accountId"] = cot.id;
                            grd.Select(grd.Row, grd.Cols["Amount"].Index); // Amount Cell
                        }
                    }
                    else
                    {
                        // A cancelled add or a No answer clears the account number and returns the
                        // user to that cell.
                        grd[grd.Row, "accountNumber"] = string.Empty;
                        grd.Select(grd.Row, grd.Cols["accountNumber"].Index); // Account Number Cell
                    }
                }
                else
                {
                    grd[grd.Row, "accountNumber"] = string.Empty;
                    grd.Select(grd.Row, grd.Cols["accountNumber"].Index); // Account Number Cell
                }
            }
        }
        #endregion
    }
}
