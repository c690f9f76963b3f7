/*
 * Handles cell edits on the debit and credit entry grids of the recurring GL entries form, working
 * on the current row of the C1FlexGrid passed in. Typed account numbers, account names and
 * departments are looked up in the form's coas and depts lists; matches fill the related columns,
 * and unknown values offer a dialog to create the record, then reload the list and search again.
 * Amount edits are evaluated as arithmetic expressions, reformatted, and summed into the debit or
 * credit total box, which is picked by the grid's control Name. Each handler then moves the
 * selection along the entry order Account or Description, Amount, Department, then the next row's
 * Account.
 */
#region Using Directives
	using System.Windows.Forms;
	using C1.Win.C1FlexGrid;
    using System;
    using System.Linq;
    using WindowsApplication_GL.Business_Layer;
#endregion

namespace WindowsApplication_GL.Presentation_Layer
	{
	/// <summary>
	/// Summary for SubForm_frmAddNewGLRecurringEntries.
	/// </summary>
	public partial class frmAddNewGLRecurringEntries
	{
        #region PrivateVoidMethods
        #region accountColHandler
        //*******************************************************************
        private void accountColHandler(C1FlexGrid grd, string acctNumber)
        {
            // The text must parse as a float before any lookup, so "12A0" is rejected here while
            // "1200" goes on to be matched against coas.
            float accountNumber = 0f;
            if(acctNumber == string.Empty) return;
            bool ans = float.TryParse(acctNumber, out accountNumber);
            if (!ans)
            {
                MessageBox.Show("The current GL account is not a number..."+Environment.NewLine+"Please enter a valid account number before continuing.", "Account Necessary", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Puts the cursor back on the Account cell of the same row so the user can retype
                // the number.
                grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                return;
            }

            // First entry whose accountNumber equals the parsed value wins; entries with the same
            // number later in the list are never reached.
            ChartOfAccountsTable coa = coas.Find(delegate(ChartOfAccountsTable c)
            {
                return c.accountNumber == accountNumber;
            });
            if (coa != null)//if account id is not null
            {
                grd[grd.Row, (int)EnumProcessColumnStatus.Account] = coa.accountNumber;
                grd[grd.Row, (int)EnumProcessColumnStatus.Description] = coa.accountName;
                grd[grd.Row, (int)EnumProcessColumnStatus.AccountID] = coa.id;
                // A match fills number, name and id together so the three columns always describe
                // the same account, then jumps to Amount.
                grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Amount].Index);
            }
            else
            {
                DialogResult res = MessageBox.Show("The account number is not in the chart of accounts..."+ Environment.NewLine + "Do you want to continue to create a new account?",
                        "Invalid Account", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                // The range check runs after the question and reads cmbAccounts.Text rather than
                // acctNumber; when it fails, the cell is left as typed whatever the user answered.
                if (!accountIdInRange(cmbAccounts.Text)) return;
                if (res == DialogResult.Yes)
                {
                    // The new-account dialog is opened with the typed number prefilled and an
                    // empty name.
                    frmAddNewAccount frm = new frmAddNewAccount(0, "AddNewAccount", cmbAccounts.Text, string.Empty);
                    frm.VisualStyle = VeltaTec.visualStyle;
                    DialogResult oK = frm.ShowDialog();
                    if(oK == DialogResult.OK)
                    {
                        //get the chart of accounts
                        initCmbAccounts();

                        // The lookup is repeated with the same parsed number after
                        // initCmbAccounts; if the new account was saved under another number,
                        // nothing matches and the row stays unchanged.
                        ChartOfAccountsTable coaNew = coas.Find(delegate (ChartOfAccountsTable c)
                        {
                            return c.accountNumber == accountNumber;
                        });
                        if (coaNew != null)
                        {
                            grd[grd.Row, (int)EnumProcessColumnStatus.Account] = coaNew.accountNumber;
                            grd[grd.Row, (int)EnumProcessColumnStatus.Description] = coaNew.accountName;
                            grd[grd.Row, (int)EnumProcessColumnStatus.AccountID] = coaNew.id;
                            grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Amount].Index);
                        }
                    }
                    else
                    {
                        // On cancel only the hidden AccountID is cleared; the typed number stays
                        // visible in the Account column.
                        grd[grd.Row, (int)EnumProcessColumnStatus.AccountID] = string.Empty;
                        grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                    }
                }
                else
                {
                    // Answering No blanks the Account cell and returns focus to it.
                    grd[grd.Row, (int)EnumProcessColumnStatus.Account] = string.Empty;
                    grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                }
            }
        }
        #endregion

        /// <summary>
        /// Returns true when the number lies between gcoas[0].headerAccount and
        /// gcoas[11].totalAccount, inclusive at both ends; otherwise it shows the allowed range and
        /// returns false. gcoas must hold at least twelve entries.
        /// </summary>
        private bool accountIdInRange(string acctNumber)
        {
            if (float.Parse(acctNumber) < gcoas[0].headerAccount ||
                float.Parse(acctNumber) > gcoas[11].totalAccount)
            {
                MessageBox.Show("The account ID enter should be between " + gcoas[0].headerAccount.ToString()
                    + " and " + gcoas[11].totalAccount.ToString(), "Wrong Range", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            else return true;
        }

        #region descriptionColHandler
        //*******************************************************************
        private void descriptionColHandler(C1FlexGrid grd, string acctName)
        {
            // Matching is an exact, case-sensitive comparison of the whole account name.
            if (acctName == string.Empty) return;
            ChartOfAccountsTable coa = coas.Find(delegate(ChartOfAccountsTable c)
            {
                return c.accountName == acctName;
            });
            if (coa != null)//if account id is not null
            {
                grd[grd.Row, (int)EnumProcessColumnStatus.Description] = coa.accountName;
                grd[grd.Row, (int)EnumProcessColumnStatus.Account] = coa.accountNumber;
                grd[grd.Row, (int)EnumProcessColumnStatus.AccountID] = coa.id;
                grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Amount].Index);
            }
            else
            {
                DialogResult res = MessageBox.Show("The description is not in the chart of accounts..." + Environment.NewLine + "Do you want to continue to create a new account?",
                        "Invalid Description", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (res == DialogResult.Yes)
                {
                    // The dialog is prefilled with cmbDescription.Text as the name and no number;
                    // the later lookup uses acctName, so a changed name finds no match.
                    frmAddNewAccount frm = new frmAddNewAccount(0, "AddNewAccount", string.Empty, cmbDescription.Text);
                    frm.VisualStyle = VeltaTec.visualStyle;
                    DialogResult oK = frm.ShowDialog();
                    if (oK == DialogResult.OK)
                    {
                        // If the dialog is cancelled there is no else branch, so the row keeps the
                        // typed description with no account filled.
                        initCmbAccounts();

                        ChartOfAccountsTable newCoa = coas.Find(delegate (ChartOfAccountsTable c)
                        {
                            return c.accountName == acctName;
                        });
                        if (newCoa != null)
                        {
                            grd[grd.Row, (int)EnumProcessColumnStatus.Description] = newCoa.accountName;
                            grd[grd.Row, (int)EnumProcessColumnStatus.Account] = newCoa.accountNumber;
                            grd[grd.Row, (int)EnumProcessColumnStatus.AccountID] = newCoa.id;
                            grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Amount].Index);
                        }
                    }
                }
                else
                {
                    // Answering No clears the account combo's text, not the grid cell, and returns
                    // focus to Description.
                    cmbAccounts.Text = string.Empty;
                    grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Description].Index);
                }
            }
        }
        #endregion
        //*******************************************************************

        #region deptColHandler
        //*******************************************************************
        private void deptColHandler(C1FlexGrid grd, string department)
        {
            // The department list is refreshed first, so depts reflects any department added since
            // the last edit.
            initCmbDept();
            if (department == string.Empty)
            {
                grd[grd.Row, (int)EnumProcessColumnStatus.Department] = string.Empty;
                // An empty department is accepted and the cursor moves to the Account column of
                // the next row.
                grd.Select(grd.Row + 1, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                return;
            }

            MainDepartmentsTable dept = depts.Find(delegate(MainDepartmentsTable d)
            {
                return d.departmentID == department;
            });
            if (dept != null)
            {
                grd[grd.Row, (int)EnumProcessColumnStatus.Department] = dept.departmentID;
                // Both the visible departmentID text and the record id are written, matching the
                // Account/AccountID pair.
                grd[grd.Row, (int)EnumProcessColumnStatus.DepartmentID] = dept.id;
                grd.Select(grd.Row + 1, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
            }
            else
            {
                DialogResult res = MessageBox.Show("The department is not in the department list..." + Environment.NewLine + "Do you want to continue to create a new department?",
                        "Invalid Department", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (res == DialogResult.Yes)
                {
                    // The new department is prefilled with the combo's text, and the lookup after
                    // initCmbDept searches for the department value passed in.
                    frmAddNewDepartment frm = new frmAddNewDepartment(cmbDept.Text);
                    frm.VisualStyle = VeltaTec.visualStyle;
                    DialogResult oK = frm.ShowDialog();
                    if(oK == DialogResult.OK)
                    {
                        initCmbDept();
                        MainDepartmentsTable deptNew = depts.Find(delegate (MainDepartmentsTable d)
                        {
                            return d.departmentID == department;
                        });
                        if(deptNew != null)
                        {
                            grd[grd.Row, (int)EnumProcessColumnStatus.Department] = deptNew.departmentID;
                            grd[grd.Row, (int)EnumProcessColumnStatus.DepartmentID] = deptNew.id;
                            grd.Select(grd.Row + 1, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                        }
                    }
                    else
                    {
                        // Cancel and No both clear the department and move on, so an unknown
                        // department never stays in the row.
                        grd[grd.Row, (int)EnumProcessColumnStatus.Department] = string.Empty;
                        grd.Select(grd.Row + 1, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                    }
                }
                else
                {
                    grd[grd.Row, (int)EnumProcessColumnStatus.Department] = string.Empty;
                    grd.Select(grd.Row + 1, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
                }
            }
        }
        #endregion

        //*******************************************************************
        private string FormatUseAutomatedDecimalPointEntry(decimal amount)
        {
            // When the amount already carries decimals it is only padded to two places, for
            // example 12.5 gives "12.50"; a whole number is read as cents, so 1234 gives "12.34".
            string amt = string.Empty;
            //check whether the formatted amount has a dot in it alread
            string formatted = amount.ToString(System.Globalization.CultureInfo.InvariantCulture);
            decimal result;
            if (formatted.Contains('.'))
            {
                amt = amount.ToString("#########0.00");
            }
            else
            {
                result = amount / 100M;
                amt = result.ToString("#########0.00");
            }
            return amt;
        }

        #region amountColHandler               
        private void amountColHandler(C1FlexGrid grd)
        {
            // An empty DataTable is used only for Compute, which evaluates the cell text as an
            // expression, so "100+50" yields 150.
            System.Data.DataTable table = new System.Data.DataTable();
            string toConvert = grd[grd.Row, grd.Col] as string;
            // A cell that does not hold a string, such as an empty null cell, ends the handler
            // without moving the selection.
            if (toConvert == null) return;
            if (toConvert != string.Empty && toConvert != "0.00")
            {
                toConvert = formatValidInput(toConvert);
                object res;
                try
                {
                     // The expression text is passed through formatValidInput before evaluation;
                     // any expression Compute cannot evaluate lands in the catch below.
                     res = table.Compute(toConvert, string.Empty);
                }
                catch (Exception)
                {
                    MessageBox.Show("The amount is invalid..."+Environment.NewLine+"Please enter a valid number before continuing.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    grd.Focus();
                    grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Amount].Index);
                    return;
                }

                decimal res1 = Decimal.Parse(parseForValidInput(res.ToString()));
                grd[grd.Row, grd.Col] = res1.ToString("#########0.00");
                // When glSetup.open5 is "CHECKED" the automated decimal rule applies, so an
                // evaluated 1234 is stored as "12.34"; otherwise it is shown with group
                // separators, as "1,234.00".
                if (glSetup.open5 == "CHECKED") grd[grd.Row, grd.Col] = FormatUseAutomatedDecimalPointEntry(res1);
                else grd[grd.Row, grd.Col] = res1.ToString("#,#########0.00");
                toConvert = string.Empty;
                // The grid's total box is recalculated after every accepted amount.
                setTotalAmount(grd);
            }
            else if(((Control)grd).Name.Equals("grdCredit")){
                // On the credit grid an empty or "0.00" cell is filled with the balancing amount:
                // with a debit total of 500.00 and other credit rows summing 300.00, the cell gets
                // 200.00.
                if (toConvert.Equals(string.Empty) || toConvert.Equals("0.00"))
                {
                    if(txtDebitTotalAmount.Text != string.Empty) 
                        grd[grd.Row, grd.Col] = (Decimal.Parse(txtDebitTotalAmount.Text) - addTotalAmount(grdCredit)).ToString("#########0.00");
                    setTotalAmount(grd);
                }
            }
            initCmbDept();

            // With no departments to choose from, the Department column is skipped and entry
            // continues on the next row.
            if (depts.Count == 0)// no departments to select from
                grd.Select(grd.Row + 1, grd.Cols[(int)EnumProcessColumnStatus.Account].Index);
            else
                grd.Select(grd.Row, grd.Cols[(int)EnumProcessColumnStatus.Department].Index);
        }         
        #endregion

        #region addTotalAmount
        //*******************************************************************
        private decimal addTotalAmount(C1FlexGrid grd)
        {
            decimal amt = 0.0M;
            string value = string.Empty;
            // Row 0 is skipped and every row after it is summed from the Amount column, whichever
            // column was edited.
            for (int i = 1; i <= grd.Rows.Count - 1; i++)
            {
                if (grd[i, (int)EnumProcessColumnStatus.Amount] != null)
                {
                    if (grd[i, (int)EnumProcessColumnStatus.Amount].ToString().Contains('('))
                    {
                        string val = grd[i, (int)EnumProcessColumnStatus.Amount].ToString();
                        // An amount in parentheses is read as negative: "(25.00)" splits into "",
                        // "25.00", "" and becomes "-25.00".
                        value = "-" + val.Split(new char[] { '(', ')' })[1];
                    }
                    else value = grd[i, (int)EnumProcessColumnStatus.Amount].ToString();
                    // Empty cells add nothing; other text is converted with Convert.ToDecimal,
                    // which throws on values it cannot read.
                    if (value != string.Empty) amt += Convert.ToDecimal(value);
                }
            }
            return amt;
        }
        #endregion

        private void setTotalAmount(C1FlexGrid grd)
        {
            // The target total box is chosen by the grid's control Name; a grid with any other
            // name updates neither box.
            if (((Control)grd).Name.Equals("grdDebit")) 
                txtDebitTotalAmount.Text = addTotalAmount(grd).ToString("#########0.00");
            else if (((Control)grd).Name.Equals("grdCredit"))
                txtCreditTotalAmount.Text = addTotalAmount(grd).ToString("#########0.00");
        }
        #endregion
	}
}
