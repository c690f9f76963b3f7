/*
 * Handles entry on a credit quick-entry form. It tints the grid cell and the date, text and combo
 * editors that have focus. It also checks values typed into the grid's Department, Amount and
 * AccountNumber columns, writes the matching record's keys into hidden reference columns, numbers
 * new rows and moves the selection on. Amount cells are evaluated as expressions with
 * DataTable.Compute, reformatted, and summed into txtDebitTotalAmount. Department handlers reload
 * depts through initCmbDept before each lookup. Account lookups read the coas list, and after a
 * new account is added through frmAddNewAccount that list is reloaded by initCmbAccounts.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WELSANOR;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Ribbon;
using System.Data.SqlServerCe;
using ErikEJ.SqlCe;
using System.Data.Linq;
using System.Linq;
using System.Xml.Serialization;
using System.Runtime.CompilerServices;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1InputPanel;
using C1.C1Report;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlCreditQuickEntry : C1RibbonForm
    {
        #region coloring

        /// <summary>
        /// Gives the current cell the grid's Standard style; runs through
        /// gridCellColorBackground_EnterCell when a cell gains focus.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void activeGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, grid.Styles[CellStyleEnum.Standard]);
        }

        /// <summary>
        /// Sets the given cell to the grid's Normal style rather than touching the current cell.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void activeGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, grid.Styles[CellStyleEnum.Normal]);
        }

        /// <summary>
        /// Gives the current cell the grid's Disabled style; runs through
        /// gridCellColorBackground_LeaveCell when focus moves off it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void passiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, grid.Styles[CellStyleEnum.Disabled]);
        }

        /// <summary>
        /// Like the row and column overload of activeGridCellBackground, this sets the given cell
        /// to the Normal style.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void passiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, grid.Styles[CellStyleEnum.Normal]);
        }

        /// <summary>
        /// Grid EnterCell handler; the sender is cast to C1FlexGrid, so wiring it to any other
        /// control type throws InvalidCastException.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid)sender);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            passiveGridCellBackground((C1FlexGrid)sender);
        }

        /// <summary>
        /// Shared Enter handler for the date, text and combo editors. Combos tint EditorBackColor
        /// because their edit area is colored separately from BackColor. Other control types are
        /// left unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void colorBackground_Enter(object sender, EventArgs e)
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

        /// <summary>
        /// Mirror of colorBackground_Enter that restores white on Leave, with the same three types
        /// and the same EditorBackColor case for combos.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void colorBackground_Leave(object sender, EventArgs e)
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

        #endregion

        #region cell handlers

        /// <summary>
        /// Moves the selection from the check-number cell to the Item column of the same row.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void checkNoColHandler(C1FlexGrid grd)
        {
            grd.Select(grd.Row, grd.Cols["Item"].Index);
        }

        /// <summary>
        /// Handles a department code typed into the current row. An empty code is accepted, a known
        /// code fills the reference columns, and either way the row is numbered if needed and the
        /// selection moves on. An unknown code keeps the user on the cell.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void deptColHandler(C1FlexGrid grd, string deptId)
        {
            // Reloads depts so the lookup below sees current departments.
            initCmbDept();

            // An empty code still completes the row: DeptRefID is cleared, but DeptTextID keeps
            // whatever it held.
            if (deptId == String.Empty)
            {
                grd[grd.Row, "DeptRefID"] = String.Empty;

                var itemNumber = grd.GetData(grd.Row, "Item");

                // A row without an item number gets the largest existing number plus one, e.g.
                // largest 7 writes "8"; rows that already have a number keep it.
                if (itemNumber == null)
                {
                    var lastItemNumber = FindLargestItemNumber();
                    lastItemNumber++;
                    grd[grd.Row, "Item"] = lastItemNumber.ToString();
                }

                // Moves to the Department column of the next row, ready for the next entry.
                grd.Select(grd.Row + 1, grd.Cols["Department"].Index);

            }
            else
            {
                // Matches on departmentID, the code the user sees. DeptRefID then gets that code
                // and DeptTextID gets the record's id.
                var dept = depts.Find(delegate(MainDepartmentsTable m)
                    {
                        return m.departmentID == deptId;
                    });

                if (dept != null)
                {
                    grd[grd.Row, "DeptRefID"] = dept.departmentID;
                    grd[grd.Row, "DeptTextID"] = dept.id;

                    var itemNumber = grd.GetData(grd.Row, "Item");

                    if (itemNumber == null)
                    {
                        var lastItemNumber = FindLargestItemNumber();
                        lastItemNumber++;
                        grd[grd.Row, "Item"] = lastItemNumber.ToString();
                    }

                    grd.Select(grd.Row + 1, grd.Cols["Department"].Index);
                }
                else
                {
                    // An unknown code shows a warning and keeps the selection on this row's
                    // Department cell so the user can retype it.
                    MessageBox.Show("Department Not Found", "GL Credit Quick Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    grd.Focus();
                    grd.Select(grd.Row, grd.Cols["Department"].Index);
                }
            }
        }

        /// <summary>
        /// Mouse-pick variant of deptColHandler. The lookup is the same, but no item number is
        /// assigned, and an unmatched code leaves the row and selection as they are without a
        /// message.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void deptColHandlerUsingMouse(C1FlexGrid grd, string department)
        {
            initCmbDept();
            var dept = depts.Find(delegate(MainDepartmentsTable m)
            {
                return m.departmentID == department;
            });

            if (dept != null)
            {
                grd[grd.Row, "DeptRefID"] = dept.departmentID;
                grd[grd.Row, "DeptTextID"] = dept.id;
                grd.Select(grd.Row + 1, grd.Cols["Department"].Index);
            }
        }

        /// <summary>
        /// Reduces a typed amount to an expression. With "=", only the text between the first "("
        /// and the next ")" is kept, after a new "=": "=SUM(10+5)" splits into "=SUM", "10+5", ""
        /// and becomes "=10+5". Input with "=" but no "(" yields one part, so index 1 throws, which
        /// amountColHandler catches and reports. Without "=", every "TOTAL" is removed: "TOTAL250"
        /// gives "250".
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private string formatValidInput(string inputStr)
        {
            if (inputStr.Contains("="))
                inputStr = "=" + inputStr.Split('(', ')')[1];
            else if (inputStr.Contains("TOTAL"))
                inputStr = inputStr.Replace("TOTAL", "");
            return inputStr;
        }

        /// <summary>
        /// Returns the decimal text of the input, or "0" when it does not parse in the current
        /// culture: "12.5" gives "12.5", "=3+4" gives "0".
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private string parseForValidInput(string inputStr)
        {
            var amount = 0m;
            decimal.TryParse(inputStr, out amount);
            return amount.ToString();
        }


        /// <summary>
        /// The total is shown with thousands separators and two decimals, e.g. 1234.5 becomes
        /// "1,234.50".
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void setTotalAmount(C1FlexGrid grd)
        {
            // Only the credit grid updates the shown total; any other grid leaves
            // txtDebitTotalAmount unchanged.
            if (grd.Name.Equals(grdCredit.Name))
                txtDebitTotalAmount.Text = addTotalAmount(grd).ToString("#,##0.00");
        }

        /// <summary>
        /// Sums the Amount column over every row after row 0, skipping null cells. Formatted text
        /// such as "1,000.00" parses because Convert.ToDecimal accepts group separators. E.g.
        /// "1,000.00", null and "=5" total 1000.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private decimal addTotalAmount(C1FlexGrid grd)
        {
            var totalAmount = 0m;
            var txtAmount = String.Empty;

            for (var i = grd.Rows[0].Index + 1; i <= grd.Rows.Count - 1; i++)
            {
                if (grd[i, "Amount"] != null)
                {
                    // Formula cells that were never evaluated count as zero; other text is passed
                    // straight to Convert.ToDecimal, which throws for anything not plainly
                    // numeric.
                    if (grd[i, "Amount"].ToString().Contains("="))
                    {
                        var rowAmount = grd[i, "Amount"].ToString();
                        txtAmount = parseForValidInput(rowAmount);
                    }
                    else
                        txtAmount = grd[i, "Amount"].ToString();

                    // An empty cell adds nothing rather than reaching Convert.ToDecimal.
                    if (txtAmount != string.Empty)
                        totalAmount = totalAmount + Convert.ToDecimal(txtAmount);
                }
            }
            return totalAmount;
        }

        /// <summary>
        /// When the amount's invariant text has no decimal point, it is read as cents: 1234 becomes
        /// 12.34 and shows "12.34". A value that already has a point, such as 12.5, is only
        /// formatted as "12.50".
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private string FormatUseAutomatedDecimalPointEntry(decimal amount)
        {
            var amountResult = String.Empty;
            var str = amount.ToString(System.Globalization.CultureInfo.InvariantCulture);
            var amtResult = 0m;

            if (str.Contains("."))
            {
                amountResult = amount.ToString("#,##0.00");
            }
            else
            {
                amtResult = amount / 100;
                amountResult = amtResult.ToString("#,##0.00");
            }

            return amountResult;
        }

        /// <summary>
        /// Evaluates the current Amount cell, writes back the formatted result, refreshes the total
        /// and moves to the next department entry point.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void amountColHandler(C1FlexGrid grd)
        {
            // An empty DataTable is used only for its Compute expression evaluator.
            var dt = new System.Data.DataTable();
            // Non-string cell contents give null here, and then nothing happens at all.
            var txtAmount = grd[grd.Row, grd.Col] as string;

            if (txtAmount != null)
            {
                // An empty cell or a lone "=" skips evaluation but still goes through the
                // navigation below.
                if (txtAmount != "" && txtAmount != "=")
                {
                    object sum;
                    try
                    {
                        txtAmount = formatValidInput(txtAmount);
                        // Compute evaluates arithmetic such as "100*2" to 200. Any failure here,
                        // including the one from formatValidInput, is reported as bad input.
                        sum = dt.Compute(txtAmount, string.Empty);
                    }
                    catch (Exception)
                    {
                        // After a bad entry, the value stays in the cell and the selection goes to
                        // this row's Department column.
                        MessageBox.Show("Input value / formulae incorrect", "GL Credit Quick Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols["Department"].Index);
                        return;
                    }

                    // Passing the computed value through parseForValidInput turns a result that is
                    // not a decimal into 0 instead of throwing.
                    var result = decimal.Parse(parseForValidInput(sum.ToString()));

                    // The "YES" setting switches to automated decimal entry, so typing 1234 stores
                    // "12.34"; otherwise 1234 stores "1,234.00".
                    if (glSetup.open5 == "YES")
                        grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(result);
                    else
                        grd[grd.Row, grd.Col] = result.ToString("#,##0.00");
                    txtAmount = string.Empty;
                    // The total is recomputed after the cell is rewritten, so it includes the new
                    // value.
                    setTotalAmount(grd);
                }

                // With no departments defined, the row is finished here: it is numbered and the
                // selection moves to the next row. Otherwise the selection stays on this row's
                // Department column.
                initCmbDept();
                if (depts.Count == 0)
                {
                    var itemNumber = grd.GetData(grd.Row, "Item");

                    if (itemNumber == null)
                    {
                        var lastItemNumber = FindLargestItemNumber();
                        lastItemNumber++;
                        grd[grd.Row, "Item"] = lastItemNumber.ToString();
                    }
                    grd.Select(grd.Row + 1, grd.Cols["Department"].Index);
                }
                else
                    grd.Select(grd.Row, grd.Cols["Department"].Index);
            }
        }

        /// <summary>
        /// Fetches the chart of accounts into coas and binds it to cmbAccountNumber. Only account
        /// number and name stay visible, and the combo shows and returns the account number. Call
        /// this again after adding an account so lookups see it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void initCmbAccounts()
        {
            // Fetch chart of accounts
            coas = glc.populateChartOfAccounts();
            cmbAccountNumber.DataSource = coas;
            cmbAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbAccountNumber.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            // set the combo combo ValueMember and DisplayMember to specific fields
            cmbAccountNumber.ValueMember = "accountNumber";
            cmbAccountNumber.DisplayMember = "accountNumber";
            // disable the header FormattedValue display - not really important.
            // but it does look nicer this way...
            cmbAccountNumber.ColumnHeaders = false;
            cmbAccountNumber.ExtendRightColumn = true;

            // The drop-down width is set to the sum of the two column widths, so both columns show
            // without scrolling.
            int ddwCol1 = getDropDownWidthCol1(cmbAccountNumber, "accountNumber");

            int ddwCol2 = getDropDownWidthCol2(cmbAccountNumber, "accountName");

            cmbAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = ddwCol1;
            cmbAccountNumber.Splits[0].DisplayColumns["accountName"].Width = ddwCol2;

            // size the drop down width accordingly...
            cmbAccountNumber.DropDownWidth = ddwCol1 + ddwCol2;
        }

        /// <summary>
        /// Accepts account numbers from the first group's header account to the twelfth group's
        /// total account, both inclusive. gcoas must hold at least 12 entries. float.Parse throws
        /// on text that is not numeric. When out of range, it shows the valid bounds and returns
        /// false.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private bool accountIdInRange(string acctNumber)
        {
            if (
                float.Parse(acctNumber) < (gcoas[0].headerAccount)
                || float.Parse(acctNumber) > (gcoas[11].totalAccount)
                )
            {
                MessageBox.Show
                    (
                         "Account ID out of range"
                        + "\n"
                        + "Please enter a value between " + gcoas[0].headerAccount.ToString() + " and " + gcoas[11].totalAccount.ToString(),
                        "GL Credit Quick Entry",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Hand
                     );
                return false;
            }
            else
                return true;
        }

        /// <summary>
        /// Resolves a typed account number for the current row. A match fills the reference and
        /// name columns and moves to Amount. No match offers to create the account, then re-reads
        /// the chart and retries the lookup.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void accountNumberColHandler(C1FlexGrid grd, string acctNumber)
        {
            Single accountNumber = 0;

            // An empty entry is ignored and the selection stays where it is.
            if (acctNumber == String.Empty)
                return;

            var bIsNumeric = Single.TryParse(acctNumber, out accountNumber);

            if (!bIsNumeric)
            {
                MessageBox.Show("Account Number must be numeric", "GL Credit Quick Entry", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                grd.Select(grd.Row, grd.Cols["AccountNumber"].Index);
            }
            else
            {
                // Matches on the numeric value, so "1000" and "1000.0" find the same account.
                var coa = coas.Find(m => m.accountNumber == accountNumber);

                if (coa != null)
                {
                    grd[grd.Row, "AcctNumberRefID"] = coa.accountNumber;
                    grd[grd.Row, "AccountName"] = coa.accountName;
                    grd[grd.Row, "AcctNumberTextID"] = coa.id;

                    grd.Select(grd.Row, grd.Cols["Amount"].Index);
                }
                else
                {
                    // The question is asked before the range check, and that check reads
                    // cmbAccountNumber.Text rather than acctNumber. Out of range, the method
                    // returns whatever the answer, leaving the row unchanged.
                    DialogResult dialogResult = MessageBox.Show(AMEMessages.GL_Credit_Entry_No_Account_Number, "Grid Entry - Save", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (!accountIdInRange(cmbAccountNumber.Text))
                        return;

                    if (dialogResult == DialogResult.Yes)
                    {
                        // The add dialog is prefilled with the number from the combo text.
                        var addNewAccount = new frmAddNewAccount(0L, "New", cmbAccountNumber.Text, String.Empty);
                        addNewAccount.VisualStyle = VeltaTec.visualStyle;
                        var result = addNewAccount.ShowDialog();

                        if (result == DialogResult.OK)
                        {
                            // chart of accounts
                            initCmbAccounts();

                            // Re-finds the account in the reloaded list. If it is still not found,
                            // the row and selection are left as they are.
                            var coa1 = coas.Find(delegate(ChartOfAccountsTable m)
                            {
                                return m.accountNumber == Single.Parse(cmbAccountNumber.Text);
                            });

                            if (coa1 != null)
                            {
                                grd[grd.Row, "AcctNumberRefID"] = coa1.accountNumber;
                                grd[grd.Row, "AccountName"] = coa1.accountName;
                                grd[grd.Row, "AcctNumberTextID"] = coa1.id;

                                grd.Select(grd.Row, grd.Cols["Amount"].Index);
                            }
                        }
                        else
                        {
                            // A cancelled dialog clears the reference and returns to the
                            // AccountNumber cell for another try.
                            grd[grd.Row, "AcctNumberRefID"] = String.Empty;
                            grd.Select(grd.Row, grd.Cols["AccountNumber"].Index);
                        }
                    }
                    else
                    {
                        // Answering No has the same result as cancelling the dialog.
                        grd[grd.Row, "AcctNumberRefID"] = String.Empty;
                        grd.Select(grd.Row, grd.Cols["AccountNumber"].Index);
                    }
                }
            }
        }

        /// <summary>
        /// Looks up the selected cash account in coasCash. When it is found, its name is shown and
        /// focus moves to the date. When it is not, a message appears, the name is cleared and
        /// focus goes to cmbAccountNumber.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void cmbCashAccountNumberHandler()
        {
            ChartOfAccountsTable coa = null;

            // check first if cmbCashAccountNumber.Text exists in the list

            coa = coasCash.Find(delegate(ChartOfAccountsTable m)
            {
                // The lookup uses the number combo's selected value, the account number;
                // Single.Parse throws if nothing is selected.
                return m.accountNumber == Single.Parse(this.cmbCashAccountNumber.SelectedValue.ToString());
            });

            if (coa != null)
            {
                this.cmbCashAccountName.Text = coa.accountName;
                this.dateEditDate.Focus();
            }
            else
            {
                                MessageBox.Show("Account Number Not Found"
                                + "\n"
                                + "Please go to Chart of Accounts module to add new record",
                                 "GL Credit Quick Entry",
                                 MessageBoxButtons.OK,
                                 MessageBoxIcon.Hand);
                this.cmbCashAccountName.Text = String.Empty;
                this.cmbAccountNumber.Focus();
            }
        }

        #endregion
    }
}
