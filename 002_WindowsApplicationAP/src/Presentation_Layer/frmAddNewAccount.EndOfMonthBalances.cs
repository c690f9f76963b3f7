/*
 * Fills the end-of-month balance grid for the selected account and also handles several form
 * events. The balance grid starts from an opening balance for the chosen fiscal year and
 * department. It then adds each month's net of debits minus credits as a running total. The fiscal
 * year is either the calendar year or twelve months ending in the month held in yearEndMonth. The
 * Enter key moves focus through the account number and name fields only after each field passes
 * validation.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAccount : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region EndOfMonthBalances

        /// <summary>
        /// Checks that a fiscal year is chosen, resolves the department, and reloads the grid. Row
        /// 0 holds the opening balance and rows 1 and up hold running month-end totals.
        /// </summary>
        void showEndOfMonthBalances()
        {
            long idDept = 0;
            if (cmbYearsEndOfMonth.Text == string.Empty)
            {
                MessageBox.Show("Please select fiscal year first before choosing any department!", "EMPLOYEE / WORKER", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                cmbYearsEndOfMonth.Focus();
                return;
            }
            // Department id 0 means all departments and -1 means Common Expenses. Any other id
            // comes from depts. If depts is empty, the id stays 0.
            if(depts.Count > 0)
            {
                if(cmbDeptEndOfMonth.Text == "ALL" || cmbDeptEndOfMonth.Text == string.Empty)
                    idDept = 0;
                else if(cmbDeptEndOfMonth.Text == "Common Expenses")
                    idDept = -1;
                else
                    idDept = depts.Find(dept => dept.departmentName == cmbDeptEndOfMonth.Text).id;
            }
            // The grid is reset before the account check, so it is cleared even when no account is
            // selected.
            initGrdBalancesEndOfMonth();
            if (idAccount == 0) 
                return;
            
            List<EndOfMonthBalancesTable> balanceEntries = null;
            decimal endingBalance = 0;
            int beginBalanceYear = int.Parse(cmbYearsEndOfMonth.Text), beginYearEndMonth = int.Parse(yearEndMonth);
            lblFiscal.Text = "Balance represented below is based from a fiscal year " + getMonthName(beginYearEndMonth - 1) + " " + (beginBalanceYear + 1).ToString();
            // The opening balance is filtered by department here. The monthly entries below are
            // fetched for the whole account and filtered afterwards.
            decimal firstBalance = apc.PopulateOpeningBalance(beginBalanceYear, idAccount, idDept);

            // Both branches fetch the same date range. They differ only in which labels they show
            // or hide.
            if (beginBalanceYear == DateTime.Today.Year)
            {
                if (beginYearEndMonth == 12)
                    balanceEntries = apc.PopulateEndOfMonthBalances(new DateTime(beginBalanceYear, 1, 1), new DateTime(beginBalanceYear, 12, DateTime.DaysInMonth(beginBalanceYear, 12)), idAccount);
                else
                {
                    lblFiscal.Visible = true;
                    // For a non-December year end, the range runs from the month after the end
                    // month through the end month of the next year. For example, year 2023 with
                    // end month 6 covers July 1, 2023 to June 30, 2024.
                    balanceEntries = apc.PopulateEndOfMonthBalances(new DateTime(beginBalanceYear, beginYearEndMonth + 1, 1), new DateTime(beginBalanceYear + 1, beginYearEndMonth, DateTime.DaysInMonth(beginBalanceYear + 1, beginYearEndMonth)), idAccount);
                }
                // With -1, only entries with department id 0 are kept. With id 0, no filtering is
                // done.
                if (idDept == -1)
                    balanceEntries = balanceEntries.FindAll(entry => entry.idDept == 0);
                else if (idDept > 0)
                    balanceEntries = balanceEntries.FindAll(entry => entry.idDept == idDept);
            }
            else
            {
                lblShowCurrentDate.Visible = false;
                if (beginYearEndMonth == 12)
                    balanceEntries = apc.PopulateEndOfMonthBalances(new DateTime(beginBalanceYear, 1, 1), new DateTime(beginBalanceYear, 12, DateTime.DaysInMonth(beginBalanceYear, 12)), idAccount);
                else
                {
                    balanceEntries = apc.PopulateEndOfMonthBalances(new DateTime(beginBalanceYear, beginYearEndMonth + 1, 1), new DateTime(beginBalanceYear + 1, beginYearEndMonth, DateTime.DaysInMonth(beginBalanceYear + 1, beginYearEndMonth)), idAccount);
                    lblFiscal.Visible = true;
                }
                if (idDept == -1)
                    balanceEntries = balanceEntries.FindAll(entry => entry.idDept == 0);
                else if (idDept > 0)
                    balanceEntries = balanceEntries.FindAll( entry => entry.idDept == idDept);
                
            }
            endingBalance = firstBalance;
            grdBalancesEndOfMonth[0, "MonthEnd"] = firstBalance;
            List<int> months = getMonths(beginYearEndMonth);
            // Per-month nets come back in the order getMonths returns. Month k is written to grid
            // row k+1.
            List<decimal> monthlyBalances = getBalancesByMonth(months, balanceEntries);
            // Months after the last one with activity are left unfilled. For example, nets [100,
            // 0, -40, 0, ...] give idx 2, so rows 1–3 become opening+100, opening+100 and
            // opening+60.
            int idx = getIndex(monthlyBalances);
            for (int add = 0; add <= idx; add++)
            {
                endingBalance += monthlyBalances[add];
                grdBalancesEndOfMonth[add + 1, "MonthEnd"] = endingBalance;
            }
        }

        /// <summary>
        /// Scans from the end for the last nonzero entry. It returns 0 when every entry is zero or
        /// the list is empty, so the caller fills at least row 1.
        /// </summary>
        int getIndex(List<decimal> balances)
        {
            int result = 0, balanceCount;
            balanceCount = balances.Count;
            while (balanceCount-- > 0)
            {
                if(balances[balanceCount] != 0)
                {
                    result = balanceCount;
                    break;
                }
            }
            return result;
        }

        List<decimal> getBalancesByMonth(List<int> months, List<EndOfMonthBalancesTable> balanceEntries)
        {
            List<decimal> balancesByMonth = new List<decimal>();
            foreach (int month in months)
            {
                // Entries are matched by month number only. This works because the fetched range
                // spans at most twelve months, so each month number occurs once. Every entry must
                // have an entryDate.
                decimal balance = balanceEntries.FindAll( entry => entry.entryDate.Value.Month == month).Sum(entry => entry.debitAmount - entry.creditAmount);
                balancesByMonth.Add(balance);
            }
            return balancesByMonth;
        }
        #endregion

        #region tabAccountInformation_TabIndexChanged

        

        /// <summary>
        /// Entering the account information tab re-enables the OK button.
        /// </summary>
        private void tabAccountInformation_Enter(object sender, EventArgs e)
        {
            btnOK.Enabled = true;
        }

       

        #endregion

        #region frmAddNewAccount_Activated

        private void frmAddNewAccount_Enter(object sender, EventArgs e)
        {

        }

        
        
        #endregion

        #region MonthlyBudget

        /// <summary>
        /// Reloads the monthly budget only when the user commits a new year selection.
        /// </summary>
        private void cmbYearsMonthlyBudget_SelectionChangeCommitted(object sender, EventArgs e)
        {
            showMonthlyBudget();
        }
        #endregion

        #region Account Information KeyPress Events

        private void txtSHAcctNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is Enter. Setting Handled stops the default key processing.
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                // These checks run in order, and any check that returns true stops the chain.
                // Focus then stays in this field, so the user cannot move on with a rejected
                // number.
                if (AccountIdInvalid(txtSHAcctNumber.Text, "ASSETS"))
                    return;

                if (AccountIdInRange(txtSHAcctNumber.Text, "ASSETS"))
                    return;

                if (AccountIdAlreadyUsed(txtSHAcctNumber.Text, "ASSETS"))
                    return;

                txtSHAcctName.Focus();
            }
        }

        private void txtSHAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                // The name must be non-empty and unused before focus moves to the second account
                // number.
                if (AccountNameEmpty(txtSHAcctName.Text, "ASSETS"))
                    return;

                if (AccountNameAlreadyUsed(txtSHAcctName.Text, "ASSETS"))
                    return;
                txtSTAcctNumber.Focus();
            }
        }

        private void txtSTAcctNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                // These are the same three checks as for the first number, applied against the
                // "EXPENSES" category.
                if (AccountIdInvalid(txtSTAcctNumber.Text, "EXPENSES"))
                    return;

                if (AccountIdInRange(txtSTAcctNumber.Text, "EXPENSES"))
                    return;

                if (AccountIdAlreadyUsed(txtSTAcctNumber.Text, "EXPENSES"))
                    return;

                txtSTAcctName.Focus();
            }
        }

        private void txtSTAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                if (AccountNameEmpty(txtSTAcctName.Text, "EXPENSES"))
                    return;

                if (AccountNameAlreadyUsed(txtSTAcctName.Text, "EXPENSES"))
                    return;
                // This is the last field in the chain, so a valid name moves focus to the OK
                // button.
                btnOK.Focus();
            }
        }
        #endregion

        #region Dispose

        /// <summary>
        /// Disposes the component container only when called from Dispose() and not from the
        /// finalizer, then defers to the base form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion
    }
}
