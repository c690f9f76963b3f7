/*
 * Handles input events and validation for the form that adds a recurring GL entry. The form has a
 * debit grid and a credit grid, each edited through floating combos for account, description and
 * department, plus vendor, journal and date fields. Each verifier shows its own message, focuses
 * the offending control and returns true when saving must stop. verifyFrmAddNewGLEntries runs the
 * verifiers in a fixed order before OK or Save and Post. The field cmbAccountCurrentPosition is
 * shared by the grid, combo and key handlers: it holds an index into coas that is later applied as
 * the SelectedIndex of cmbAccounts, and it is reset to 0 on OK, close and leaving the debit grid.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLRecurringEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region VERIFIERS
        /// <summary>
        /// Blank journal text passes this check; only non-blank text that matches no journalID in
        /// journals blocks saving. The match is an exact string comparison, so "gj" would not match
        /// "GJ".
        /// </summary>
        private bool isCmbJournalInvalid()
        {
            if (cmbJournal.Text != "")
            {
                JournalTable journalTable = journals.Find(delegate (JournalTable j)
                {
                    return j.journalID == cmbJournal.Text;
                });

                if (journalTable == null)
                {
                    MessageBox.Show("This journal doesn't exist.", "Journal Does Not Exist.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbJournal.Focus();
                    return true;
                }
            }

            return false;
        }

        private bool isDateExpired()
        {
            AlneRel ame = new AlneRel();

            // The cast needs Value to hold a DateTime. In verifyFrmAddNewGLEntries this check runs
            // only after isDateEditBoxEmpty has returned false. Only the year of the date is
            // passed to the AlneRel check.
            if (ame.checkExpirationDate(((DateTime)dateEditDate.Value).Year))
            {
                MessageBox.Show("This year is not yet activated. Please go to Lock New Year for further instructions.",
                    "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEditDate.Focus();
                return true;
            }

            else
                return false;
        }

        /// <summary>
        /// A date before the year's first entry is a soft error: answering Yes accepts it and
        /// returns false, and answering No refocuses the date and returns true to stop the save.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel ame = new AlneRel();

            if (ame.isDateBefore(((DateTime)dateEditDate.Value).Year))
            {
                DialogResult result = MessageBox.Show("Your inputted date is before the year's first entry.\n" +
                    "Are you sure to put this date as your entry date?", "Prompt", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);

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

            else
                return false;
        }


        #region VERIFIES FRM ADD NEW GL ENTRIES
        /// <summary>
        /// True means stop. The chain ends at the first check that fails, so the user sees one
        /// message at a time and later checks never run. The debit grid is checked fully before the
        /// credit grid, and the two total checks come last.
        /// </summary>
        bool verifyFrmAddNewGLEntries()
        {
            if (isDateEditBoxEmpty())
                return true;
            else if (isDateExpired())
                return true;
            else if (isDateBefore())
                return true;
            else if (isCmbVendorInvalid())
                return true;
            else if (isCmbJournalInvalid())
                return true;
            else if (isGridCellsInputInvalid(grdDebit))
                return true;
            else if (isGridCellsEmpty(grdDebit))
                return true;
            else if (isGridCellsInputInvalid(grdCredit))
                return true;
            else if (isGridCellsEmpty(grdCredit))
                return true;
            else if (isTxtTotalAmountEqual())
                return true;
            else if (IsGrdAmountSumCorrect())
                return true;
            else
                return false;
        }
        #endregion

        #endregion


        #region HANDLERS
        /// <summary>
        /// Shared by both grids. The edited column is found from grd.Col, and the text of the
        /// matching floating combo is handed to that column's handler.
        /// </summary>
        private void grd_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid grd = (C1.Win.C1FlexGrid.C1FlexGrid)sender;

            if (grd.Col == grd.Cols["AccountNo"].Index)
            {
                accountColHandler(grd, cmbAccounts.Text);
                // The combo position is remembered only when an account was chosen, so clearing
                // the cell keeps the previous position.
                if (cmbAccounts.Text != string.Empty)
                    cmbAccountCurrentPosition = cmbAccounts.SelectedIndex;
            }
            else if (grd.Col == grd.Cols["AccountDescription"].Index)
            {
                descriptionColHandler(grd, cmbDescription.Text);
            }

            else if (grd.Col == grd.Cols["Amount"].Index)
            {
                amountColHandler(grd);
            }

            else if (grd.Col == grd.Cols["DepartmentCode"].Index)
            {
                deptColHandler(grd, cmbDept.Text);
            }
        }
        #endregion


        #region GRD METHODS
        /// <summary>
        /// Entering a grid always puts the selection on the AccountNo column of the current row and
        /// highlights that cell.
        /// </summary>
        private void grdDebit_Enter(object sender, EventArgs e)
        {
            grdDebit.Select(grdDebit.Row, grdDebit.Cols["AccountNo"].Index);
            activeGridCellBackground(grdDebit, grdDebit.Row, grdDebit.Cols["AccountNo"].Index);

        }

        private void grdCredit_Enter(object sender, EventArgs e)
        {
            grdCredit.Select(grdCredit.Row, grdCredit.Cols["AccountNo"].Index);
            activeGridCellBackground(grdCredit, grdCredit.Row, grdCredit.Cols["AccountNo"].Index);
        }

        #endregion


        #region CUSTOMIZED EVENTS


        #region KEY PRESS
        /// <summary>
        /// Enter on any column except AmountPHP reloads the three combos and sends Tab to move to
        /// the next cell. Handled stops the grid's own Enter processing. On AmountPHP, Enter falls
        /// through to the grid. The digits 1 to 9 (not 0) restore the remembered account position
        /// in the combo.
        /// </summary>
        private void grd_KeyPress(object sender, KeyPressEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid grd = (C1.Win.C1FlexGrid.C1FlexGrid)sender;

            if (e.KeyChar == '\r')
            {
                if (grd.Cols[grd.Col].Name != "AmountPHP")
                {
                    initCmbAccounts();
                    initCmbDescriptions();
                    initCmbDept();

                    SendKeys.Send("{TAB}");
                    e.Handled = true;
                }
            }

            else if (e.KeyChar >= '1' && e.KeyChar <= '9')
            {
                cmbAccounts.SelectedIndex = cmbAccountCurrentPosition;
            }
        }

        /// <summary>
        /// Enter in the vendor name moves straight to the journal combo.
        /// </summary>
        private void txtVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cmbJournal.Focus();
                e.Handled = true;
            }
        }
        #endregion


        #region CMB
        /// <summary>
        /// Enter is swallowed so that it does not commit or close the combo.
        /// </summary>
        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                e.Handled = true;
            }

            else if (e.KeyChar >= '1' && e.KeyChar <= '9')
            {
                // FindIndex returns -1 when no account number matches the text, and that -1 is
                // stored as is. The Up-arrow handler skips it with its >= 0 test.
                string accountNumStr = cmbAccounts.Text;

                if (accountNumStr != string.Empty)
                    cmbAccountCurrentPosition = coas.FindIndex(delegate (ChartOfAccountsTable c) { return c.accountNumber.ToString() == accountNumStr; });
            }
        }

        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The combo's Parent is cast to the grid that hosts it as an editor. The cast throws
            // if the combo sits in any other container.
            accountColHandler((C1.Win.C1FlexGrid.C1FlexGrid)cmbAccounts.Parent, cmbAccounts.Text);
            cmbAccountCurrentPosition = cmbAccounts.SelectedIndex;
        }

        /// <summary>
        /// The account list is rebuilt on every mouse down, before the dropdown opens.
        /// </summary>
        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbAccounts();
        }

        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                e.Handled = true;
        }

        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            descriptionColHandler((C1.Win.C1FlexGrid.C1FlexGrid)cmbDescription.Parent, cmbDescription.Text);
        }

        private void cmbDescription_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDescriptions();
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                e.Handled = true;
        }



        /// <summary>
        /// Reloads depts, then looks up the chosen department by departmentID. A match writes both
        /// the code and the department's id into the current row. Text that matches nothing leaves
        /// the row unchanged.
        /// </summary>
        private void deptColHandlerUsingMouse(C1.Win.C1FlexGrid.C1FlexGrid grd, string department)
        {
            initCmbDept();

            MainDepartmentsTable dept = depts.Find(delegate (MainDepartmentsTable d)
            {
                return d.departmentID == department;
            });


            if (dept != null)
            {
                grd[grd.Row, "DepartmentCode"] = dept.departmentID;

                grd[grd.Row, "DeptID"] = dept.id;

                // After a mouse pick, selection moves to the same column one row down, when a row
                // exists below, ready for the next department.
                if (grd.Row + 1 < grd.Rows.Count)
                    grd.Select(grd.Row + 1, grd.Cols["DepartmentCode"].Index);
            }

        }
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            deptColHandlerUsingMouse((C1.Win.C1FlexGrid.C1FlexGrid)cmbDept.Parent, cmbDept.Text);
        }

        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
        #endregion


        #region THIS FORM
        /// <summary>
        /// Resets the shared position. If the recurring-entries list form is open, found by name in
        /// Application.OpenForms, it refreshes that form's grid so the new entry shows.
        /// </summary>
        private void formClosed()
        {
            cmbAccountCurrentPosition = 0;

            if (Application.OpenForms["frmGLRecurringEntries"] != null)
                (Application.OpenForms["frmGLRecurringEntries"] as frmGLRecurringEntries).populateGrid(); // Call the refresh method of the opened form instance

        }

        /// <summary>
        /// Close raises FormClosing, which calls formClosed, so the position is reset twice on this
        /// path.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            cmbAccountCurrentPosition = 0;
            this.Close();
        }

        private void frmAddNewGLRecurringEntries_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }

        #endregion


        #region SAVE AND POST
        /// <summary>
        /// Only the OK path resets the account position before saving. Save and Post does not.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (verifyFrmAddNewGLEntries())
                return;
            cmbAccountCurrentPosition = 0;
            saveForm();
        }

        private void btnSaveAndPost_Click(object sender, EventArgs e)
        {
            if (verifyFrmAddNewGLEntries())
                return;

            SaveAndPostForm();
        }
        #endregion


        #region CMB VENDOR NAME
        /// <summary>
        /// Enter reloads the vendor list. With no vendors, focus skips to the journal. With vendors
        /// and empty text, the dropdown opens. Otherwise the typed vendor is handled.
        /// </summary>
        private void cmbVendorName_KeyPress(object sender, KeyPressEventArgs e)
        {

            if (e.KeyChar == '\r')
            {
                initCmbVendorName();

                if (vendors.Count != 0)
                {
                    if (cmbVendorName.Text == "")
                        cmbVendorName.OpenCombo();
                    else
                        cmbVendorNameHandler();
                }
                else
                    cmbJournal.Focus();

                e.Handled = true;
            }
        }

        private void cmbVendorName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorName.Text != "")
                cmbVendorNameHandler();
            else
            {
                // An empty selection sends an Enter keystroke, so the KeyPress handling above runs
                // if the combo still has focus.
                SendKeys.Send("{ENTER}");
            }
        }

        private void cmbVendorName_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbVendorName();
        }


        /// <summary>
        /// The handler detaches itself while it runs so the focus moves made inside it do not
        /// re-enter it. It reattaches at the end, after resetting the background of the control
        /// that raised the event to white.
        /// </summary>
        private void cmbVendorName_Leave(object sender, EventArgs e)
        {
            cmbVendorName.Leave -= cmbVendorName_Leave;
            cmbVendorNameHandler();

            cmbJournal.Focus();

            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }

            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }

            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
            cmbVendorName.Leave += cmbVendorName_Leave;
        }

        #endregion


        #region OTHERS
        /// <summary>
        /// The hover tooltips only show the shortcut text for each button.
        /// </summary>
        private void btnDebitDelete_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.Show("Shift+Ctrl+D", btnDebitDelete);
        }

        private void btnCreditDelete_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.Show("Alt+Ctrl+D", btnCreditDelete);
        }

        #endregion

        /// <summary>
        /// Up and Down re-apply the remembered position as the combo's SelectedIndex. The Up branch
        /// skips the -1 that a failed lookup leaves.
        /// </summary>
        private void cmbAccounts_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Down)
            {
                if (cmbAccountCurrentPosition <= cmbAccounts.ListCount - 1)
                {
                    if (cmbAccountCurrentPosition <= cmbAccounts.ListCount - 1)
                        cmbAccounts.SelectedIndex = cmbAccountCurrentPosition;
                }
            }
            else if (e.KeyCode == Keys.Up)
            {
                if (cmbAccountCurrentPosition >= 0)
                {
                    cmbAccounts.SelectedIndex = cmbAccountCurrentPosition;
                }

            }
        }

        /// <summary>
        /// Leaving the debit grid forgets the account position, so the next account edit starts
        /// from index 0.
        /// </summary>
        private void grdDebit_Leave(object sender, EventArgs e)
        {
            cmbAccountCurrentPosition = 0;
        }

        /// <summary>
        /// Keeps the remembered position in step with typed text, using the same lookup as the
        /// digit handling in KeyPress.
        /// </summary>
        private void cmbAccounts_TextChanged(object sender, EventArgs e)
        {
            string accountNumStr = cmbAccounts.Text;

            if (accountNumStr != string.Empty)
                cmbAccountCurrentPosition = coas.FindIndex(delegate (ChartOfAccountsTable c) { return c.accountNumber.ToString() == accountNumStr; });
        }
        #endregion

        /// <summary>
        /// Each click appends one row to the grid through addRows. The credit button does the same
        /// for grdCredit.
        /// </summary>
        private void btnDebitAddRow_Click(object sender, EventArgs e)
        {
            addRows(grdDebit, 1);
        }

        private void btnDebitAddRow_MouseHover(object sender, EventArgs e)
        {
            ToolTip2.Show("Shift + Ctrl + S", btnDebitAddRow);
        }

        private void btnCreditAddRow_Click(object sender, EventArgs e)
        {
            addRows(grdCredit, 1);
        }

        private void btnCreditAddRow_MouseHover(object sender, EventArgs e)
        {
            ToolTip2.Show("Alt + Ctrl + S", btnCreditAddRow);

        }

        /// <summary>
        /// Owned components are disposed only when called through Dispose and not from the
        /// finalizer, and the base form is always disposed.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
