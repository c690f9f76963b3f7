/*
 * Validates and saves the account being edited and drives its keyboard flow and the two balance
 * tabs. Pressing OK trims the ID and name and runs validators that return true on failure. It then
 * saves through apc: a new account when idAccount is 0, an update otherwise. The accountType
 * string decides which checks run and whether a regular or header record is written. The coas and
 * gcoas lists back the duplicate checks and the consolidate-thru list, and accountsToConsolidate
 * is filled and cleared again by initCmbConsolThru. The end-of-month and monthly budget tabs are
 * rebuilt from the current ID and name each time they are entered.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using System.Linq;


using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using System.ComponentModel;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAccount : C1RibbonForm
    {
        /// <summary>
        /// Header accounts are rebuilt entirely from the account info tab, so an update sends the
        /// header as the form shows it now.
        /// </summary>
        GroupChartOfAccounts createUpdatedHeaderAccountEntry()
        {
            return getHeaderDataFromAccountInfoTab();
        }
        /// <summary>
        /// Regular and cashflow adjustment types are written as ChartOfAccounts, and the three
        /// header types as GroupChartOfAccounts; any other accountType value writes nothing here.
        /// </summary>
        void saveUpdatedAccountInformationTab()
        {
            if (accountType.Equals("Regular Account") || accountType.Equals("Cashflow Adjustment"))
            {
                ChartOfAccounts ca = createUpdatedRegularAccountEntry();
                apc.UpdateChartOfAccounts(ca);
            }
            else
            {
                if (accountType.Equals("Group Header") || accountType.Equals("Net Income Header") || accountType.Equals("Final Header"))
                {
                    GroupChartOfAccounts g = createUpdatedHeaderAccountEntry();
                    apc.UpdateGroupChartOFAccounts(g);
                }
            }
        }
        /// <summary>
        /// The account info tab is saved first because the budget rows need the id it returns.
        /// </summary>
        void saveNewAccount()
        {
            long id = saveNewAccountInformationTab();
            // A returned id of 0 skips the budget save, so no budget rows are written without an
            // account to attach them to.
            if (id != 0)
            saveNewEntriesForMonthlyBudgetTab(id);
            // A subheader regular account ends the dialog with OK so the caller can read the
            // result; every other type resets the form through initData for another entry and
            // refreshes the chart of accounts grid if that form is open.
            if (accountType.Equals("Subheader Regular Account"))
            {
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
            else
            {
                initData();
                if (Application.OpenForms["frmChartOfAccounts"] != null)
                ((Application.OpenForms["frmChartOfAccounts"]) as frmChartOfAccounts).reloadDataGrid();
            }
        }
        /// <summary>
        /// Both tabs are saved against the existing idAccount before closing, and the close raises
        /// FormClosing, which reloads the chart of accounts grid.
        /// </summary>
        void saveUpdatedAccount()
        {
            saveUpdatedAccountInformationTab();
            saveUpdatedEntriesForMonthlyBudgetTab(idAccount);
            this.Close();
        }
        /// <summary>
        /// Surrounding spaces are removed before validation, so " 1010 " is checked and saved as
        /// "1010".
        /// </summary>
        void btnOK_Click(object sender, EventArgs e)
        {
            txtAccountID.Text = txtAccountID.Text.TrimStart();
            txtAccountID.Text = txtAccountID.Text.TrimEnd();
            txtAccountName.Text = txtAccountName.Text.TrimStart();
            txtAccountName.Text = txtAccountName.Text.TrimEnd();
            // Subheader types go through VerifySubheaderEntries alone; other types must pass the
            // form, empty-name, character and consolidate-thru checks in that order, and the first
            // failure stops the save.
            if (accountType.Equals("Subheader Cashflow Adjustment") || accountType.Equals("Subheader Regular Account"))
            {
                if (VerifySubheaderEntries()) return;
            }
            else
            {
                if (verifyFormFailed()) return;
                if (accountNameEmpty()) return;
                if (accountNameValidCharacters(txtAccountName.Text)) return;
                if (consolidateThruValid()) return;
            }
            // An idAccount of 0 marks a new account; any other value is the record being edited.
            if (idAccount == 0)
                saveNewAccount();
            else
                saveUpdatedAccount();

        }
        /// <summary>
        /// After a choice is committed, a Tab keystroke moves focus on to the next control.
        /// </summary>
        void cmbCashFlowType_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }
        /// <summary>
        /// Enter opens the list instead of acting as a key, and Handled keeps it from reaching the
        /// control.
        /// </summary>
        void cmbCashFlowType_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cmbCashFlowType.DroppedDown = true;
                e.Handled = true;
            }
        }
        /// <summary>
        /// With no consolidation list prepared, focus is sent back to the account ID; otherwise the
        /// list is rebuilt before it opens.
        /// </summary>
        void cmbConsolThru_BeforeOpen(object sender, CancelEventArgs e)
        {
            if (accountsToConsolidate == null)
            {
                txtAccountID.Select();
                txtAccountID.Focus();
            }
            else
                initCmbConsolThru();
        }
        void cmbConsolThru_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }
        /// <summary>
        /// Enter builds the list first; if the form check fails, the key is swallowed and the combo
        /// stays closed.
        /// </summary>
        void cmbConsolThru_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                if (!initCmbConsolThru())
                {
                    e.Handled = true;
                    return;
                }
                // The combo opens only when nothing has been chosen yet, so a second Enter on a
                // filled field does not reopen it.
                if (cmbConsolThru.Text == string.Empty)
                    cmbConsolThru.OpenCombo();
                e.Handled = true;
            }
        }
        /// <summary>
        /// Returns true for an empty string, and false for signs, spaces or a decimal point, so
        /// "12.5" gives false.
        /// </summary>
        bool IsDigitsOnly(string str)
        {
            string ch = "0123456789";
            foreach (char c in str)
            {
                if (!ch.Contains(c))
                    return false;
            }
            return true;
        }
        /// <summary>
        /// Compares names case-insensitively against both regular accounts and headers, and returns
        /// true after showing an error and selecting the text.
        /// </summary>
        bool accountNameAlreadyUsed()
        {
            ChartOfAccounts ca = coas.Find(chart => chart.accountName.ToLower().Equals(txtAccountName.Text.ToLower()));
            GroupChartOfAccounts gca = gcoas.Find(gcoa => gcoa.headerName.ToLower().Equals(txtAccountName.Text.ToLower()));
            // While editing, the record's own current name is not a clash: editing account 5 named
            // "Cash" and keeping "cash" clears the match.
            if (idAccount != 0)
            {
                ChartOfAccounts ca2 = coas.Find(c => c.id.Equals(idAccount));
                if (ca2 != null)
                {
                    if (ca2.accountName.ToLower() == txtAccountName.Text.ToLower())
                    {
                        ca = null;
                    }
                }
                GroupChartOfAccounts gca2 = gcoas.Find(gc => gc.id.Equals(idAccount));
                if (gca2 != null)
                {
                    if (gca2.headerName.ToLower() == txtAccountName.Text.ToLower())
                    {
                        gca = null;
                    }
                }
            }
            if (ca != null || gca != null)
            {
                MessageBox.Show(txtAccountName.Text + " already exist! Please chose a different account name!", "Account Name Already Exist", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAccountName.Focus();
                txtAccountName.SelectAll();
                return true;
            }
            return false;
        }
        /// <summary>
        /// The ID is parsed as a float, which throws on text that is not a number; in the Enter
        /// handler this runs after accountIdInvalid.
        /// </summary>
        bool accountIdAlreadyUsed()
        {
            float accountNumber = 0;
            accountNumber = float.Parse(txtAccountID.Text);
            ChartOfAccounts ca = coas.Find(chart => chart.accountNumber.Equals(accountNumber));
            GroupChartOfAccounts gca = gcoas.Find(gcoa => gcoa.headerAccount.Equals(accountNumber));
            // As with names, the edited record's own number does not count as a duplicate of
            // itself.
            if (idAccount != 0)
            {
                ChartOfAccounts ca2 = coas.Find(c => c.id.Equals(idAccount));
                if (ca2 != null)
                {
                    if (ca2.accountNumber == accountNumber)
                    {
                        ca = null;
                    }
                }
                GroupChartOfAccounts gca2 = gcoas.Find(gc => gc.id.Equals(idAccount));
                if (gca2 != null)
                {
                    if (gca2.headerAccount == accountNumber)
                    {
                        gca = null;
                    }
                }
            }
            if (ca != null || gca != null)
            {
                MessageBox.Show(txtAccountID.Text + " already exist! Please chose a different account number!", "Account Number Already Exist", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAccountID.Focus();
                txtAccountID.SelectAll();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Enter trims the ID, then runs the format, range and duplicate checks; each returns true
        /// on failure and stops the chain.
        /// </summary>
        void txtAccountID_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtAccountID.Text = txtAccountID.Text.TrimStart();
                txtAccountID.Text = txtAccountID.Text.TrimEnd();
                e.Handled = true;
                if (accountIdInvalid()) return;
                if (accountIdInRange()) return;
                if (accountIdAlreadyUsed()) return;
                // A valid ID shows its group as a tooltip, prepares the consolidate-thru list and
                // moves focus on to the name.
                displayGroupNameTheAccountBelongsTo();
                initCmbConsolThru();
                txtAccountName.Focus();
            }
        }
        /// <summary>
        /// The tooltip sits just right of the ID box, with x = width + 2 and y = height - 20, so a
        /// box 20 high gives y = 0.
        /// </summary>
        void displayGroupNameTheAccountBelongsTo()
        {
            Point p = new Point(0, 0);
            p.Offset(txtAccountID.Width + 2, txtAccountID.Height - 20);
            GroupChartOfAccounts gcoa = new GroupChartOfAccounts();
            gcoa = getGroupAccountBelongsTo(float.Parse(txtAccountID.Text));
            // The tooltip is skipped while OK has focus and otherwise stays for 4000 ms.
            if (!btnOK.Focused)
                ToolTip1.Show(gcoa.headerName, txtAccountID, p, 4000);
        }
        /// <summary>
        /// Enter on the name checks for duplicates and invalid characters; a regular account then
        /// moves focus to OK, and other types move it to the type combo.
        /// </summary>
        void txtAccountName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtAccountName.Text = txtAccountName.Text.TrimStart();
                txtAccountName.Text = txtAccountName.Text.TrimEnd();
                e.Handled = true;
                if (accountNameAlreadyUsed()) return;
                if (accountNameValidCharacters(txtAccountName.Text)) return;
                if (accountType.Equals("Regular Account"))
                    btnOK.Focus();
                else                
                    cmbType.Focus();
            }
        }        
        /// <summary>
        /// Returns false without touching the combo if the form check fails, which keeps
        /// float.Parse from seeing an invalid ID.
        /// </summary>
        bool initCmbConsolThru()
        {
            float accountNumber;
            if (verifyFormFailed()) return false;
            accountNumber = float.Parse(txtAccountID.Text);
            GroupChartOfAccounts gcoa = getGroupAccountBelongsTo(accountNumber);
            // Lists only accounts numbered below the entered one and in the same group: for 1050
            // in group 3, account 1020 in group 3 is kept, while 1060 in group 3 and 1010 in group
            // 4 are dropped.
            accountsToConsolidate = coas.FindAll(coa => coa.accountNumber < accountNumber && coa.idGroup == gcoa.id)
                .ToList();
            List<string> list = new List<string>();
            cmbConsolThru.ColumnHeaders = false;
            foreach (ChartOfAccounts ca in accountsToConsolidate)
            {
                // Each entry is the number, eight spaces and the name, shown without column
                // headers.
                list.Add(ca.accountNumber.ToString() + "        " + ca.accountName);
            }
            cmbConsolThru.DataSource = list.ToArray();
            accountsToConsolidate = null;
            return true;
        }
        void cmbConsolThru_Click(object sender, EventArgs e)
        {
            initCmbConsolThru();
        }
        /// <summary>
        /// The shared enter and leave handlers both cast the sender to C1FlexGrid, so only grids
        /// can be wired to them.
        /// </summary>
        void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid)sender);
        }
        void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1FlexGrid)sender);
        }
        void cmbYears_SelectedIndexChanged(object sender, EventArgs e)
        {
            int selectedYear = cmbYearsEndOfMonth.SelectedIndex;
        }
        void cmbDeptEndOfMonth_SelectionChangeCommitted(object sender, EventArgs e)
        {
            showEndOfMonthBalances();
        }
        void cmbYearsEndOfMonth_SelectionChangeCommitted(object sender, EventArgs e)
        {
            showEndOfMonthBalances();
        }
        /// <summary>
        /// Copies the ID and name into the tab labels, rebuilds the grids and selectors, and hides
        /// the department selector when there are no departments.
        /// </summary>
        void setEndOfMonthBalancesTab ()
        {
            lblAcctNum.Text = txtAccountID.Text;
            lblAcctName.Text = txtAccountName.Text;
            initGrdMonthsEndOfMonth();
            initGrdBalancesEndOfMonth();
            initCmbYearsEndOfMonth();
            initCmbDeptEndOfMonth();
            if (depts.Count == 0)
            {
                lblDeptEndOfMonth.Visible = false;
                cmbDeptEndOfMonth.Visible = false;
            }
            // OK is disabled while this tab is set up, so a save cannot start from the
            // end-of-month view.
            btnOK.Enabled = false;
        }
        /// <summary>
        /// An empty ID is treated as 0, which makes the account fall outside the budget range.
        /// </summary>
        void setMonthlyBudgetTab ()
        {
            monthlyBudgetBalancesTab();
            if (depts.Count == 0) {
                lblDeptMonthlyBudget.Visible = false;
                cmbDeptMonthlyBudget.Visible = false;
            }
            float accountId = 0;
            if (txtAccountID.Text == string.Empty)
                accountId = 0;
            else
                accountId = float.Parse(txtAccountID.Text);
            // Budgets apply only when the number lies strictly between the header number of
            // gcoas[6] and the total number of gcoas[11], so the test depends on the order of
            // gcoas.
            if (accountId > gcoas[6].headerAccount && accountId < gcoas[11].totalAccount)
            {
                lblBAcctNum.Text = txtAccountID.Text;
                lblBAcctName.Text = txtAccountName.Text;
            }
            else
            {
                // Outside that range the tab shows NOT APPLICABLE and disables the year,
                // department and grid controls.
                lblBAcctNum.Text = string.Empty;
                lblBAcctName.Text = "NOT APPLICABLE";
                cmbYearsMonthlyBudget.Enabled = false;
                cmbDeptMonthlyBudget.Enabled = false;
                grdBalancesMonthlyBudget.Enabled = false;
            }
        }
        /// <summary>
        /// Entering either balance tab rebuilds it from the current fields and then loads its data.
        /// </summary>
        void tabEndOfMonthBalances_Enter(object sender, EventArgs e)
        {            
            setEndOfMonthBalancesTab();
            showEndOfMonthBalances();
        }
        void tabMonthlyBudgetBalances_Enter(object sender, EventArgs e)
        {            
            setMonthlyBudgetTab();
            showMonthlyBudget();
        }
        void frmAddNewAccount_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClose();
        }
        /// <summary>
        /// Refreshes the chart of accounts grid if that form is open, so any close path shows the
        /// latest accounts.
        /// </summary>
        void formClose()
        {
            if (Application.OpenForms["frmChartOfAccounts"] != null)
                ((Application.OpenForms["frmChartOfAccounts"]) as frmChartOfAccounts).reloadDataGrid();
        }
        void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }
        /// <summary>
        /// Returns true on error: the subtotal number is required and must be above the subheader
        /// number and no higher than endAccountSubheader. With subheader 2000 and an end of 2999,
        /// 2500 passes while 2000 and 3000 fail.
        /// </summary>
        bool subHeaderHandler()
        {
            if (txtSTAcctNumber.Text == string.Empty)
            {
                MessageBox.Show("ERROR: Sub Totat Account Number is required!", "Sub Total Account Number Required", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtSTAcctNumber.SelectAll();
                return true;
            }
            if (!(float.Parse(txtSTAcctNumber.Text) > float.Parse(txtSHAcctNumber.Text)) || !(float.Parse(txtSTAcctNumber.Text) <= endAccountSubheader))
            {
                MessageBox.Show("ERROR: Invalid Sub Total Account Number!", "Invalid Sub Total Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtSTAcctNumber.SelectAll();
                return true;
            }
            else
            {
                btnOK.Focus();
            }
            return false;
        }
        /// <summary>
        /// Hides the subheader panel, resets the type to Regular Account and restores the tab stops
        /// before returning focus to the ID.
        /// </summary>
        void btnCloseSubHeader_Click(object sender, EventArgs e)
        {
            panelSubheader.Visible = false;
            cmbType.Text = "Regular Account";
            cmbCashFlowType.TabStop = true;
            cmbConsolThru.TabStop = true;
            txtAccountID.Focus();
        }
        /// <summary>
        /// A year must be chosen first; without one a message is shown and nothing is loaded.
        /// </summary>
        void showMonthlyBudget()
        {
            long depId = 0;
            if (cmbYearsMonthlyBudget.Text == string.Empty)
            {
                MessageBox.Show("Select year please", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information);
                cmbYearsMonthlyBudget.Focus();
                return;
            }
            // The department id is 0 for *ALL* or blank, -1 for -None-, and otherwise the id of
            // the department whose departmentID matches the selected value.
            if (depts.Count > 0)
            {
                if (cmbDeptMonthlyBudget.Text == "*ALL*" || cmbDeptMonthlyBudget.Text == string.Empty)
                    depId = 0;
                else if (cmbDeptMonthlyBudget.Text == "-None-")
                    depId = -1;
                else depId = depts.Find(dep => dep.departmentID == (string)cmbDeptMonthlyBudget.SelectedValue).id;
            }
            // The grid is reset before the new-account return, so an unsaved account shows an
            // empty budget.
            initGrdMonthsMonthlyBudget();
            if (idAccount == 0) return;
            List<BudgetTable> bts = apc.PopulateBudget(int.Parse(cmbYearsMonthlyBudget.Text), idAccount, depId);
            // Without departments, row 0 holds the yearly amount and rows 1 to 12 hold the months,
            // each with its record id in budgetId.
            if (depts.Count == 0)
            {
                BudgetTable bt = bts.Find(b => b.idDept == 0);
                {
                    if (bt != null)
                    {
                        grdBalancesMonthlyBudget[0, "Total"] = bt.yearlyAmount;
                        grdBalancesMonthlyBudget[0, "budgetId"] = bt.id;
                    }
                }
                for (int month = 1; month <= 12; month++)
                {
                    BudgetTable b = bts.Find(budget => budget.month == month && budget.idDept == 0);
                    if (b != null)
                    {
                        grdBalancesMonthlyBudget[month, "Total"] = b.monthlyAmount;
                        grdBalancesMonthlyBudget[month, "budgetId"] = b.id;
                    }
                }
            }
            else
            {
                // With departments, only rows whose idDept is 0 are summed into row 0 and into
                // each month, and budgetId is left unset.
                decimal total = bts.FindAll(b => b.idDept == 0).Sum(bt => bt.yearlyAmount);
                List<decimal> list = new List<decimal>();
                grdBalancesMonthlyBudget[0, "Total"] = total;
                for (int month = 1; month <= 12; month++)
                {
                    grdBalancesMonthlyBudget[month, "Total"] =
                        bts.FindAll(b => b.month == month && b.idDept == 0).Sum(bt => bt.monthlyAmount);
                }
            }
        }
    }
}
