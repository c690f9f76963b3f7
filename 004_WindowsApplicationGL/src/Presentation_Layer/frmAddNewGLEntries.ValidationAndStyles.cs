/*
 * Validates a new general-ledger journal entry and manages the highlighting and row upkeep of its
 * debit and credit grids. verifyFrmAddNewGLEntries runs the checks in a fixed order, and each
 * check shows its own message and returns true on failure, so the first failing check ends
 * validation. Deleting a grid row detaches the cell-colour handlers during the removal, then adds
 * an empty last row if needed and recomputes totals. Cell highlighting uses the named styles that
 * initStyles registers on both grids, so initStyles has to run before any SetCellStyle call that
 * names them.
 */
using WELSANOR;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Serialization;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1RibbonForm
    {
        /// <summary>
        /// Returns true when the two total text boxes differ, which the caller treats as a
        /// validation failure. It reads the text boxes as they stand; IsGrdAmountSumCorrect, run
        /// later, is what refreshes them from the grids.
        /// </summary>
        private bool isTxtTotalAmountEqual()
        {
            var creditTotalAmount = Decimal.Parse(txtDebitTotalAmount.Text);
            var debitTotalAmount = Decimal.Parse(txtCreditTotalAmount.Text);
            // The difference is the debit text minus the credit text, e.g. 150 and 120 give 30,
            // which appears in the message. Decimal.Parse throws if either box does not hold a
            // number.
            var difference = creditTotalAmount - debitTotalAmount;
            if (difference != 0)
            {
                var result =
                    MessageBox.Show(
                        "The credit amount is " + difference.ToString() + " more than the debit amount!",
                        "Input Error",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation);
                grdCredit.Focus();
                // Moves the selection to the row above the credit grid's current row, in the
                // NameOfDepartment column.
                grdCredit.Select(grdCredit.Row - 1,
                    grdCredit.Cols[Constants.NameOfDepartment].Index);
                return true;
            }
            return false;
        }

        private void SaveGLInputFieldValuesInXml()
        {
            // The file sits in a folder per company: VeltaTec.dataPath, then the company id and a
            // backslash, then the file name.
            var filePath = VeltaTec.dataPath + VeltaTec.companyId + "\\" +
                           glInputFieldValuesFileName;
            var xs = new XmlSerializer(typeof (GLInputFieldValues));
            TextWriter tw = new StreamWriter(filePath);
            // Errors during Serialize are shown in a message box and not rethrown, so the caller
            // cannot tell whether the save succeeded.
            try
            {
                xs.Serialize(tw, glInputFieldValues);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.ToString());
            }
            // Close runs after the catch, so the writer is released even when serialization fails.
            tw.Close();
        }


        /// <summary>
        /// Despite the name, returns true when the sums do NOT match. This follows the same
        /// true-means-invalid rule as the other checks.
        /// </summary>
        private bool IsGrdAmountSumCorrect()
        {
            var debitSum = new decimal();
            var creditSum = new decimal();
            debitSum = addTotalAmount(grdDebit);
            creditSum = addTotalAmount(grdCredit);
            // Writes the recomputed sums back to the total boxes, whatever the outcome, so the
            // form shows current totals even when the check fails.
            txtDebitTotalAmount.Text = debitSum.ToString();
            txtCreditTotalAmount.Text = creditSum.ToString();
            // For example, debits summing to 150.00 and credits to 120.00 give the error message
            // and a true result.
            if (debitSum != creditSum)
            {
                MessageBox.Show(
                    "The total debit amount doesn't equal the total credit amount. Please check your input and try again.",
                    "Validity Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return true;
            }
            return false;
        }

        /// <summary>
        /// Scans one grid for a row whose account is marked inactive in the coas list and stops at
        /// the first one it finds.
        /// </summary>
        private bool IsAccountNOTActive(C1FlexGrid grd)
        {
            // Starts at row 1 and stops before the last row, so neither is checked.
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                if (grd[i, Constants.AccountNumber] != null)
                {
                    // Rows with a null or empty account number are skipped.
                    if (grd[i, Constants.AccountNumber].ToString() != string.Empty)
                    {
                        // The account number is parsed as a float and matched by equality against
                        // the chart-of-accounts entries. float.Parse throws on text that is not a
                        // number.
                        float accountNumber = float.Parse(grd[i, Constants.AccountNumber].ToString());
                        ChartOfAccountsTable tableRow = coas.Find(delegate(ChartOfAccountsTable t)
                        {
                            return t.accountNumber == accountNumber;
                        });
                        // An account number missing from coas is not reported here; only a found
                        // entry with accountActive false fails.
                        if (tableRow != null)
                            if (tableRow.accountActive == false)
                            {
                                MessageBox.Show("The account no. " + accountNumber.ToString() +
                                                " is NOT an active account! Please check your input and try again.",
                                    "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                                grd.Focus();
                                // Puts focus on the offending row in the NameOfDepartment column
                                // so the user lands on it.
                                grd.Select(i, grd.Cols[Constants.NameOfDepartment].Index);
                                return true;
                            }
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Same scan as IsAccountNOTActive, but a row is checked when its AccountDescription cell
        /// has text, not its AccountNumber cell.
        /// </summary>
        private bool IsAccountNOTActive1(C1FlexGrid grd)
        {
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                if (!string.IsNullOrEmpty(grd[i, Constants.AccountDescription].ToString()))
                {
                    float accountNumber = float.Parse(grd[i, Constants.AccountNumber].ToString());
                    ChartOfAccountsTable tableRow = coas.Find(delegate(ChartOfAccountsTable t)
                    {
                        return t.accountNumber == accountNumber;
                    });
                    if (tableRow != null)
                        if (tableRow.accountActive == false)
                        {
                            MessageBox.Show("The account no. " + accountNumber.ToString() +
                                            " is NOT an active account! Please check your input and try again.",
                                "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(i, grd.Cols[Constants.NameOfDepartment].Index);
                            return true;
                        }
                }
            }
            return false;
        }


        /// <summary>
        /// Returns true if any check fails. The order matters: the date and header combos come
        /// first, then each grid's cell input and emptiness, then account activity, then the
        /// totals, so the user sees the earliest problem first.
        /// </summary>
        private bool verifyFrmAddNewGLEntries()
        {
            if (isDateEditBoxEmpty())
                return true;

            if (isDateExpired())
                return true;

            if (isDateBefore())
                return true;

            if (isCmbVendorInvalid())
                return true;

            if (isCmbJournalInvalid())
                return true;

            if (isGridCellsInputInvalid(grdDebit))
                return true;

            if (isGridCellsEmpty(grdDebit))
                return true;

            if (isGridCellsInputInvalid(grdCredit))
                return true;

            if (isGridCellsEmpty(grdCredit))
                return true;

            if (IsAccountNOTActive(grdDebit))
                return true;

            if (IsAccountNOTActive(grdCredit))
                return true;

            // The text-box comparison runs before IsGrdAmountSumCorrect recomputes the boxes from
            // the grids.
            if (isTxtTotalAmountEqual())
                return true;

            if (IsGrdAmountSumCorrect())
                return true;

            // A non-zero postIDfromPR requires the debit total to match totalAmountFromPR. For
            // example, with 500 expected and 480 entered, the user gets a message quoting 500 in
            // currency format and the entry fails.
            if (postIDfromPR != 0)
            {
                if (decimal.Parse(txtDebitTotalAmount.Text) != totalAmountFromPR)
                {
                    MessageBox.Show(
                        "This entry is generated from the Purchase Receipt module, so the total amount of the journal should equal " +
                        totalAmountFromPR.ToString("c") + ". Please check your input and try again.",
                        Constants.INPUTERROR,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation);
                    return true;
                }
            }
            return false;
        }


        /// <summary>
        /// Deletes the selected row after confirmation, but only when its AccountDescription cell
        /// has text. Otherwise it asks the user to pick a row.
        /// </summary>
        private void deleteOneRowFromGrid(C1FlexGrid grd)
        {
            int row = grd.RowSel;
            string acctDescription = string.Empty;
            long journalID = 0;
            if (grd[row, Constants.JournalID] != null)
                journalID = (long) grd[row, Constants.JournalID];

            if (grd[row, Constants.AccountDescription] != null)
                if (grd[row, Constants.AccountDescription].ToString() != "")
                    acctDescription = grd[row, Constants.AccountDescription].ToString();

            if (acctDescription.Equals(""))
            {
                MessageBox.Show("Please select a row to delete.", "Input Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            else
            {
                DialogResult result =
                    MessageBox.Show("Do you wish to delete this account - " + acctDescription, "Confirmation",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    // Once removal leaves two rows, the count is set back to three so the grid
                    // keeps one row below those two.
                    grd.Rows.Remove(row);
                    if (grd.Rows.Count == 2)
                        grd.Rows.Count = 3;

                    // Totals are recomputed and the current cell highlighted again, since the
                    // removal shifts the selection.
                    setTotalAmount(grd);
                    activeGridCellBackground(grd, grd.Row, grd.Col);
                    grd.Focus();
                }
            }
        }

        /// <summary>
        /// A row with no DropDown text is removed without asking. A filled row needs a Yes to the
        /// confirmation first.
        /// </summary>
        private void deleteOneRowFromGridDebit()
        {
            int row = grdDebit.RowSel;
            string acctDescription = string.Empty;
          
            if (grdDebit[row, Constants.DropDown] != null)
                if (grdDebit[row, Constants.DropDown].ToString() != "")
                    acctDescription = grdDebit[row, Constants.DropDown].ToString();

            if (acctDescription == string.Empty)
            {
                row = grdDebit.RowSel;
                // The enter and leave handlers are detached while the row is removed, so the
                // selection moving during removal does not restyle cells. They are attached again
                // afterwards.
                grdDebit.EnterCell -= gridCellColorBackground_EnterCell;
                grdDebit.LeaveCell -= gridCellColorBackground_LeaveCell;
                grdDebit.Rows.Remove(row);
                // Adds a fresh last row when removal left only fixed rows or a last row with
                // content.
                EnsureNewRowWhenDeletingDebit();
                 grdDebit.EnterCell += gridCellColorBackground_EnterCell;
                grdDebit.LeaveCell += gridCellColorBackground_LeaveCell;
            } else {
                row = grdDebit.RowSel;
                DialogResult result =
                    MessageBox.Show("Do you wish to delete this account - " + acctDescription, "Confirmation",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes) {
                    grdDebit.EnterCell -= gridCellColorBackground_EnterCell;
                    grdDebit.LeaveCell -= gridCellColorBackground_LeaveCell;
                    grdDebit.Rows.Remove(row);
                    // EnsureNewRowWhenDeleting applies the same rule to grdDebit as
                    // EnsureNewRowWhenDeletingDebit.
                    EnsureNewRowWhenDeleting();
                    grdDebit.EnterCell += gridCellColorBackground_EnterCell;
                    grdDebit.LeaveCell += gridCellColorBackground_LeaveCell;

                    // Totals are recomputed only on this confirmed path; the silent removal of a
                    // blank row leaves them as they were.
                    setTotalAmount(grdDebit);
                    activeGridCellBackground(grdDebit, grdDebit.Row, grdDebit.Col);
                    grdDebit.Focus();
                }
            }
        }

       /// <summary>
       /// Credit-grid counterpart of deleteOneRowFromGridDebit, with the same handler detaching and
       /// the same confirmation rule.
       /// </summary>
       private void deleteOneRowFromGridCredit()
        {
            int row = grdCredit.RowSel;
            string acctDescription = string.Empty;

            if (grdCredit[row, Constants.DropDown] != null)
                if (grdCredit[row, Constants.DropDown].ToString() != "")
                    acctDescription = grdCredit[row, Constants.DropDown].ToString();

            if (acctDescription == string.Empty)
            {
                row = grdCredit.RowSel;
                grdCredit.EnterCell -= gridCellColorBackground_EnterCell;
                grdCredit.LeaveCell -= gridCellColorBackground_LeaveCell;
                grdCredit.Rows.Remove(row);
                EnsureNewRowWhenDeletingCredit();
                grdCredit.EnterCell += gridCellColorBackground_EnterCell;
                grdCredit.LeaveCell += gridCellColorBackground_LeaveCell;
            }
            else
            {
                row = grdCredit.RowSel;
                DialogResult result =
                    MessageBox.Show("Do you wish to delete this account - " + acctDescription, "Confirmation",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    grdCredit.EnterCell -= gridCellColorBackground_EnterCell;
                    grdCredit.LeaveCell -= gridCellColorBackground_LeaveCell;
                    grdCredit.Rows.Remove(row);
                    EnsureNewRowWhenDeletingCredit();
                    grdCredit.EnterCell += gridCellColorBackground_EnterCell;
                    grdCredit.LeaveCell += gridCellColorBackground_LeaveCell;

                    setTotalAmount(grdCredit);
                    activeGridCellBackground(grdCredit, grdCredit.Row, grdCredit.Col);
                    grdCredit.Focus();
                }

            }
        }


        /// <summary>
        /// Registers the "ActiveCell" and "PassiveCell" styles on both grids. SetCellStyle calls
        /// below refer to these styles by name.
        /// </summary>
        private void initStyles()
        {
            setStylesCellEnter(grdDebit);
            setStylesCellLeave(grdDebit);
            setStylesCellEnter(grdCredit);
            setStylesCellLeave(grdCredit);
        }

        private void setStylesCellEnter(C1FlexGrid grid)
        {
            // Styles.Add creates the named style in this grid's own style collection, so each grid
            // gets its own copy.
            var gCellEnter = grid.Styles.Add("ActiveCell");
            gCellEnter.BackColor = Color.BlanchedAlmond;
        }


        private void setStylesCellLeave(C1FlexGrid grid)
        {
            var gCellLeave = grid.Styles.Add("PassiveCell");
            gCellLeave.BackColor = Color.White;
        }

        private void activeGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "ActiveCell");
        }

        private void activeGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "ActiveCell");
        }

        private void passiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "PassiveCell");
        }

        private void passiveGridCellBackground(C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "PassiveCell");
        }

        /// <summary>
        /// Attached to each grid's EnterCell, and detached and reattached around row removal. It
        /// highlights whatever cell the grid now holds as current.
        /// </summary>
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid) sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            passiveGridCellBackground((C1FlexGrid) sender);
        }

        /// <summary>
        /// Shared focus handler for date, text and combo inputs. A combo is tinted through
        /// EditorBackColor, and any other sender type is left unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit) sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox) sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo) sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }


        /// <summary>
        /// Restores white on the same three input types when they lose focus.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit) sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox) sender).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo) sender).EditorBackColor = Color.White;
            }
        }


        private void grd_KeyPress(object sender, KeyPressEventArgs e)
        {
            var grd = (C1FlexGrid) sender;
            // Enter (character 13) in any column other than AccountDescription reloads the
            // account, description and department combos. It then sends Escape to close the editor
            // and marks the key handled so the grid does not act on it again.
            if (e.KeyChar == 13)
            {
                if (grd.Cols[grd.Col].Name != Constants.AccountDescription)
                {
                    initCmbAccounts();
                    initCmbDescriptions();
                    initCmbDept();
                    SendKeys.Send("{ESC}");
                    e.Handled = true;
                }
            }
            else if (e.KeyChar >= '1' && e.KeyChar <= '9')
            {
                cmbAccounts.SelectedIndex = cmbAccountCurrentPosition;
            }
        }


        /*
         * Summary: Determines if all cells in row are empty
         * Parameter: row - row number in grid
         */
        private bool IsRowEmpty(int row)
        {
            // Only non-fixed columns are checked. A cell that is null, empty or whitespace counts
            // as empty, so e.g. a row holding only spaces is empty.
            for (int col = grdDebit.Cols.Fixed; col < grdDebit.Cols.Count; col++)
            {
                object item = grdDebit[row, col];
                if (item != null)
                {
                    if (!string.IsNullOrWhiteSpace(item.ToString()))
                        return false;
                }
            }
            return true;
        }
        /// <summary>
        /// Same test as IsRowEmpty, also on grdDebit.
        /// </summary>
        private bool IsRowEmptyDebit(int row)
        {
            for (int col = grdDebit.Cols.Fixed; col < grdDebit.Cols.Count; col++)
            {
                object item = grdDebit[row, col];
                if (item != null)
                {
                    if (!string.IsNullOrWhiteSpace(item.ToString()))
                        return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Same test applied to grdCredit.
        /// </summary>
        private bool IsRowEmptyCredit(int row)
        {
            for (int col = grdCredit.Cols.Fixed; col < grdCredit.Cols.Count; col++)
            {
                object item = grdCredit[row, col];
                if (item != null)
                {
                    if (!string.IsNullOrWhiteSpace(item.ToString()))
                        return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Adds a row to grdDebit when only fixed rows remain or the last row has content, so the
        /// grid always ends with an empty row for new input.
        /// </summary>
        private void EnsureNewRowWhenDeleting()
        {
            int testnum = grdDebit.Rows.Count - 1;
            if (grdDebit.Rows.Count == grdDebit.Rows.Fixed ||
                !IsRowEmpty(grdDebit.Rows.Count - 1))
            {
                grdDebit.Rows.Add();
            }
        }

        private void EnsureNewRowWhenDeletingDebit()
        {
            int testnum = grdDebit.Rows.Count - 1;
            if (grdDebit.Rows.Count == grdDebit.Rows.Fixed ||
                !IsRowEmptyDebit(grdDebit.Rows.Count - 1))
            {
                grdDebit.Rows.Add();
            }
        }
    }
}
