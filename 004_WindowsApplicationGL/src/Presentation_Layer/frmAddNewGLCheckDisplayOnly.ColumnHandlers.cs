/*
 * Handles data entry in the debit grid of a check ledger form, plus clearing and saving the form.
 * Grid AfterEdit and the combo events send each edited cell to a handler for its column. The
 * account, description and department handlers look the typed value up in the coas or depts lists,
 * fill the related ID columns, and offer to create a missing record in a modal form. The amount
 * handler evaluates the cell as an arithmetic expression and updates the debit total. Each handler
 * finishes by moving the grid selection to the next cell to fill.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using System.Data;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheckDisplayOnly : C1.Win.C1Ribbon.C1RibbonForm
    {
        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void clearFormForNextEntry()
        {
            // Balances and check are refreshed before any field is blanked, so that step still
            // sees the entry just saved.
            this.displayBalancesAndCheck(); 
            this.cmbVendorCode.Text = string.Empty;
            this.cmbVendorName.Text = string.Empty;
            this.txtCity.Text = string.Empty;
            this.txtCheckMemo.Text = string.Empty;
            this.txtReferenceNum.Text = string.Empty;
            this.txtDescription.Text = string.Empty;
            this.txtInvoiceNumber.Text = string.Empty;
            this.txtState.Text = string.Empty;
            this.txtStreetAddress1.Text = string.Empty;
            this.txtStreetAddress2.Text = string.Empty;
            this.txtZip.Text = string.Empty;
            // The total is reset to the formatted zero, not to an empty string.
            this.txtDebitTotalAmount.Text = "0.00";
            this.clearGrid();
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void saveForm()
        {
            // The flag is reset before each save so a value left from an earlier save cannot stop
            // the form being cleared.
            this.acctExists = false;
            // An idLedger of 0 marks a new entry: it is saved and the form is cleared for the next
            // check. Any other value is an edit: it is updated and the form closes.
            if (this.idLedger == 0)
            {
                this.saveNewCheckLedgerEntryForm();
                // The form is cleared only when acctExists is still false after the save;
                // otherwise the user's input stays on screen.
                if (!this.acctExists)
                    this.clearFormForNextEntry();
            }
            else
            {
                this.saveUpdateCheckLedgerEntryForm();
                this.Close();
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void accountColHandler(C1FlexGrid grd, string acctNumber)
        {
            float accountNumber = 0;

            if (acctNumber == string.Empty)
            {
                return;
            }
            else
            {
                // A parse failure warns and selects the account cell again. For example, "10a" is
                // rejected while "1010.0" parses to 1010.
                bool bResult = float.TryParse(acctNumber, out accountNumber);
                if (!bResult)
                {
                    MessageBox.Show("Please enter a number for the account", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    grd.Select(grd.Row, grd.Cols["account"].Index);
                    return;
                }
            }

            // The match compares text, not numbers: the parsed float and each accountNumber are
            // both turned into strings, so input "1010.0" becomes "1010" and matches account 1010.
            ChartOfAccountsTable foundCoa = this.coas.Find((ChartOfAccountsTable e) => e.accountNumber.ToString() == accountNumber.ToString());
            if (foundCoa != null)
            {
                // A match fills the number, name and account ID of the current row, then moves the
                // selection to the debit column.
                grd.SetData(grd.Row, "accountNumber", foundCoa.accountNumber);
                grd.SetData(grd.Row, "name", (foundCoa as ChartOfAccountsTable).accountName);
                grd.SetData(grd.Row, "accountID", (foundCoa as ChartOfAccountsTable).id);
                grd.Select(grd.Row, grd.Cols["debit"].Index);
            }
            else
            {
                // The question is asked before the range check. If the number is out of range, the
                // method returns whatever the answer was.
                DialogResult res = MessageBox.Show("Do you wish to enter a new account with account number\n" +
                                                               "and having an account name same as the account\n" +
                                                               "description?", "Enter a new account", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                // The range check reads cmbAccounts.Text, not the acctNumber argument.
                if (!this.accountIdInRange(this.cmbAccounts.Text))
                    return;
                else
                {

                    if (res == DialogResult.Yes)
                    {
                        // The new-account form opens with the typed account number filled in and a
                        // blank description.
                        frmAddNewAccount frm = new frmAddNewAccount(0, "frmAddNewGLDepositFromGSS", this.cmbAccounts.Text, string.Empty);
                        frm.VisualStyle = VeltaTec.visualStyle;

                        DialogResult result = frm.ShowDialog();
                        if (result == DialogResult.OK)
                        {
                            // The account list is reloaded before coas is searched again, so a
                            // newly added account can be found by the text in cmbAccounts.
                            this.initCmbAccounts();
                            ChartOfAccountsTable coa = this.coas.Find((ChartOfAccountsTable e) => e.accountNumber.ToString() == cmbAccounts.Text);
                            if (coa != null)
                            {
                                grd.SetData(grd.Row, "accountNumber", (coa as ChartOfAccountsTable).accountNumber);
                                grd.SetData(grd.Row, "name", (coa as ChartOfAccountsTable).accountName);
                                grd.SetData(grd.Row, "accountID", (coa as ChartOfAccountsTable).id);
                                grd.Select(grd.Row, grd.Cols["debit"].Index);
                            }
                        }
                        else
                        {
                            // When the dialog is cancelled or the user answers No, the account
                            // number cell is cleared and selected again so a new value can be
                            // typed.
                            grd.SetData(grd.Row, "accountNumber", string.Empty);
                            grd.Select(grd.Row, grd.Cols["accountNumber"].Index);
                        }
                    }
                    else
                    {
                        grd.SetData(grd.Row, "accountNumber", string.Empty);
                        grd.Select(grd.Row, grd.Cols["accountNumber"].Index);
                    }
                }
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(
        System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private bool accountIdInRange(string acctNumber)
        {
            bool bInRange = false;
            if (float.Parse(acctNumber) < this.gcoas[0].headerAccount || float.Parse(acctNumber) > this.gcoas[11].totalAccount)
            {
                System.Windows.Forms.MessageBox.Show("The account number + '" + 
                    "'\nis not within the accepted account parameter range\n" +
                    "Enter a number between " + this.gcoas[0].headerAccount.ToString() + " and " + this.gcoas[11].totalAccount.ToString(), "Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return bInRange;
            }
            else
                return true;
        } 

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void descriptionColHandler(C1FlexGrid grd, string acctName)
        {
            if (acctName == string.Empty)
            {
                return;
            }

            // Names are matched exactly, so case and spacing must match a stored accountName.
            ChartOfAccountsTable foundCoa = this.coas.Find((ChartOfAccountsTable e) => e.accountName == acctName);
            if (foundCoa != null)
            {
                grd.SetData(grd.Row, "name", (foundCoa as ChartOfAccountsTable).accountName);
                grd.SetData(grd.Row, "accountNumber", (foundCoa as ChartOfAccountsTable).accountNumber);
                grd.SetData(grd.Row, "accountID", (foundCoa as ChartOfAccountsTable).id);
                // After a match the selection moves to the account number column, not the amount.
                grd.Select(grd.Row, grd.Cols["accountNumber"].Index);
            }
            else
            {
                DialogResult res = MessageBox.Show("Do you wish to enter a new account with account number\n" +
                                                               "and having an account name same as the account\n" +
                                                               "description?", "Enter a new account", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (res == DialogResult.Yes)
                {
                    // This time the new-account form opens with the description filled in and a
                    // blank account number.
                    frmAddNewAccount frm = new frmAddNewAccount(0, "frmAddNewGLDepositFromGSS", string.Empty, this.cmbDescription.Text);
                    frm.VisualStyle = VeltaTec.visualStyle;

                    DialogResult result = frm.ShowDialog();
                    if (result == DialogResult.OK)
                    {
                        this.initCmbAccounts();
                        // The search after the reload uses the description combo text, so it finds
                        // the account only if it was saved with that exact name.
                        ChartOfAccountsTable coa = this.coas.Find((ChartOfAccountsTable e) => e.accountName == cmbDescription.Text);
                        if (coa != null)
                        {
                            grd.SetData(grd.Row, "accountNumber", (coa as ChartOfAccountsTable).accountNumber);
                            grd.SetData(grd.Row, "name", (coa as ChartOfAccountsTable).accountName);
                            grd.SetData(grd.Row, "accountID", (coa as ChartOfAccountsTable).id);
                            grd.Select(grd.Row, grd.Cols["accountNumber"].Index);
                        }
                    }
                }
                else
                {
                    // On No, the account combo text is cleared and the name cell is selected
                    // again. A cancelled dialog leaves the row and selection as they were.
                    this.cmbAccounts.Text = string.Empty;
                    grd.Select(grd.Row, grd.Cols["name"].Index);
                }
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void deptColHandler(C1FlexGrid grd, string department)
        {
            // The department list is reloaded first, so depts is current before the lookup.
            initCmbDept();

            if (department == string.Empty)
            {
                grd.SetData(grd.Row, "department", string.Empty);
                // An empty department is valid: the cell is cleared and the selection jumps to the
                // credit column of the next row.
                grd.Select(grd.Row + 1, grd.Cols["credit"].Index);
            }
            else
            {
                // departmentID is matched as exact text. A match stores both the visible
                // department code and its deptID.
                MainDepartmentsTable foundDept = this.depts.Find((MainDepartmentsTable e) => e.departmentID == department);
                if (foundDept != null)
                {
                    grd.SetData(grd.Row, "department", (foundDept as MainDepartmentsTable).departmentID);
                    grd.SetData(grd.Row, "deptID", (foundDept as MainDepartmentsTable).id);
                    grd.Select(grd.Row + 1, grd.Cols["credit"].Index);
                }
                else
                {
                    DialogResult res = MessageBox.Show("Do you wish to enter a new department?", "Enter a new department", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (res == DialogResult.Yes)
                    {
                        // The new-department form is filled in with the text typed into the
                        // department combo.
                        frmAddNewDepartment frm = new frmAddNewDepartment(this.cmbDept.Text);
                        frm.VisualStyle = VeltaTec.visualStyle;

                        DialogResult result = frm.ShowDialog();
                        if (result == DialogResult.OK)
                        {
                            this.initCmbDept();
                            MainDepartmentsTable dept = this.depts.Find((MainDepartmentsTable e) => e.departmentID == cmbDept.Text);
                            if (dept != null)
                            {
                                grd.SetData(grd.Row, "department", (dept as MainDepartmentsTable).departmentID);
                                grd.SetData(grd.Row, "deptID", (dept as MainDepartmentsTable).id);
                                grd.Select(grd.Row + 1, grd.Cols["credit"].Index);
                            }
                        }
                        else
                        {
                            grd.SetData(grd.Row, "department", string.Empty);
                            grd.Select(grd.Row + 1, grd.Cols["credit"].Index);
                        }
                    }
                    else
                    {
                        grd.SetData(grd.Row, "department", string.Empty);
                        grd.Select(grd.Row + 1, grd.Cols["credit"].Index);
                    }
                }
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void setTotalAmount(C1FlexGrid grd)
        {
            // Only the grid named "grdDebit" updates a total. The sum from addTotalAmount is
            // written in the fixed-point "F" format.
            if (grd.Name.Equals("grdDebit"))
                this.txtDebitTotalAmount.Text = (this.addTotalAmount(grd)).ToString("F");
        }

        [System.Runtime.CompilerServices.MethodImpl(
        System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        string parseForValidInput(string inputStr)
        {
            // A failed parse leaves num at 0, so "abc" returns "0" and "12.5" returns "12.5". The
            // caller can then parse the result without an error.
            float num = 0;
            float.TryParse(inputStr, out num);
            return num.ToString();
        }

        [System.Runtime.CompilerServices.MethodImpl(
        System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        string formatValidInput(string inputStr)
        {
            // Rewrites two special forms before evaluation. For "f(x)" input, "2" is put before
            // the text between the first '(' and the next bracket, so "f(x)" becomes "2x". Every
            // "SQRT" is removed from the text, leaving only its argument.
            if (inputStr.Contains("f(x)"))
            {
                inputStr = "2" + inputStr.Split(new char[2] { '(', ')' })[1];
            }
            else if (inputStr.Contains("SQRT"))
            {
                inputStr = inputStr.Replace("SQRT", "");
            }
            return inputStr;
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void amountColHandler(C1FlexGrid grd)
        {
            // DataTable.Compute serves here as an expression evaluator for cell text such as
            // "10*3+2.5".
            DataTable dt = new DataTable();
            string _Expression = grd[grd.Row, grd.Col] as string;
            // A cell that holds no string skips evaluation and selection entirely. An empty cell
            // or "0" skips evaluation but still moves the selection.
            if (_Expression != null)
            {
                if (_Expression != "" && _Expression != "0")
                {
                    _Expression = formatValidInput(_Expression);
                    object result;
                    try
                    {
                        // Any evaluation error shows a warning and selects the amount cell again;
                        // the total and the cell are left unchanged.
                        result = dt.Compute(_Expression, string.Empty);
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("Please input a valid price.", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        grd.Focus();
                        grd.Select(grd.Row, grd.Cols["amount"].Index);
                        return;
                    }
                    // The result goes through parseForValidInput and is written back with two
                    // decimals. For example, "10*3+2.5" evaluates to 32.5 and is stored as
                    // "32.50", then the total is recalculated.
                    float num = float.Parse(parseForValidInput(result.ToString()));
                    grd[grd.Row, grd.Col] = num.ToString("F");
                    _Expression = string.Empty;
                    this.setTotalAmount(grd);
                }
                this.initCmbDept();
                // With no departments, input jumps to the account column of the next row.
                // Otherwise it moves to the department cell of the same row.
                if (this.depts.Count == 0)
                    grd.Select(grd.Row + 1, grd.Cols["account"].Index);
                else
                    grd.Select(grd.Row, grd.Cols["dept"].Index);
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdDebit_AfterEdit(object sender, RowColEventArgs e)
        {                
            C1.Win.C1FlexGrid.C1FlexGrid grd = sender as C1.Win.C1FlexGrid.C1FlexGrid;
            // The account, name and department handlers get the text of their combo editors; the
            // amount handler reads the grid cell itself.
            if (grd.Col == grd.Cols["account"].Index)
            {
                this.accountColHandler(grd, this.cmbAccounts.Text);
            }
            else if (grd.Col == grd.Cols["name"].Index)
            {
                this.descriptionColHandler(grd, this.cmbDescription.Text);
            }
            else if (grd.Col == grd.Cols["amount"].Index)
            {
                this.amountColHandler(grd);
            }
            else if (grd.Col == grd.Cols["dept"].Index)
            {
                this.deptColHandler(grd, this.cmbDept.Text);
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdDebit_Enter(object sender, EventArgs e)
        {
            this.grdDebit.Select(this.grdDebit.Row, this.grdDebit.Cols["account"].Index);
            // Entering the grid always starts at the account column of the current row and
            // highlights that cell.
            activeGridCellBackground(this.grdDebit, grdDebit.Row, grdDebit.Cols["account"].Index);
        }

        [System.Runtime.CompilerServices.MethodImpl(
            System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdDebit_KeyPress(object sender, KeyPressEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid grd = (sender as C1.Win.C1FlexGrid.C1FlexGrid);
            if (e.KeyChar == (Char)Keys.Enter)
            {
                // Enter acts like Tab in every column except "debit". Before moving on, it reloads
                // all three lookup lists.
                if (grd.Cols[grd.Col].Name != "debit")
                {
                    this.initCmbAccounts();
                    this.initCmbDescriptions();
                    this.initCmbDept();

                    System.Windows.Forms.SendKeys.Send("{Tab}");
                    // Marking the key handled keeps the grid from applying its own Enter behavior
                    // after the Tab has been sent.
                    e.Handled = true;
                }
            }
        }

        private void cmbAccounts_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter is swallowed in the combo so that the commit is left to the grid events.
            if (e.KeyChar == (Char)Keys.Enter)
                e.Handled = true;
        }

        private void cmbAccounts_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The combo is passed as a grid editor, so its Parent is cast to the grid whose
            // current row gets the account.
            this.accountColHandler((this.cmbAccounts.Parent as C1FlexGrid), this.cmbAccounts.Text);
        }

        private void cmbAccounts_MouseDown(object sender, MouseEventArgs e)
        {
            // The account list is reloaded on each mouse press, so the dropdown shows accounts
            // added since the last load.
            this.initCmbAccounts();
        }

        private void cmbDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)Keys.Enter)
                e.Handled = true;
        }

        private void cmbDescription_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // As with accounts, the grid that hosts the combo supplies the row that gets the
            // description lookup.
            this.descriptionColHandler((this.cmbDescription.Parent as C1FlexGrid), this.cmbDescription.Text);
        }
    }
}
