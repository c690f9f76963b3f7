/*
 * Shows an account's running month-end balances in a grid and moves keyboard entry through the
 * account fields. The two balance routines read the chosen year and department from combo boxes,
 * fetch an opening balance and dated entries through glc, narrow the entries by department, then
 * total them per month with getBalancesByMonth. Each monthly total is added onto the opening
 * balance to give a running balance per grid row. showEndOfMonthBalances1 also uses getIndex to
 * stop at the last month with activity. The KeyPress handlers move focus to the next field on
 * Enter only when every validation check passes.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using System;
    using System.Collections.Generic;
    using System.Data.SqlServerCe;
    using System.Drawing.Printing;
    using System.Linq;
    using System.Windows.Forms;
    using C1.C1Report;
    using C1.Win.C1FlexGrid;
    using C1.Win.C1Ribbon;
    using C1.Win.C1Input;
    using ErikEJ.SqlCe;
    using System.Data.Linq;
    using WindowsApplication_GL.Business_Layer;

    public partial class frmAddNewAccount : C1RibbonForm
    {
        private void showEndOfMonthBalances()
        {
            // Department filter code: 0 means all departments, -1 means entries with no
            // department, and any other value is a department id.
            long idDept = 0;

            if (cmbYearsEndOfMonth.Text == string.Empty)
            {
                MessageBox.Show("Please, choose a year.", "Select", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                cmbYearsEndOfMonth.Focus();
                return;
            }
            // The department combo is only read when departments exist; otherwise idDept stays 0
            // and every entry is kept.
            if (depts.Count > 0)
            {
                if (cmbDeptEndOfMonth.Text == "[ Consolidated ]" || cmbDeptEndOfMonth.Text == string.Empty)
                    idDept = 0;
                else if (cmbDeptEndOfMonth.Text == "[ Un-Assigned ]")
                    idDept = -1;
                else
                    idDept = depts.Find((dept) => dept.description == cmbDeptEndOfMonth.Text).id;
              
            }
            // The grid is reset before the idAccount check, so it is cleared even when no account
            // is loaded.
            initGrdBalancesEndOfMonth();
            if (idAccount == 0)
                return;

            List<EndOfMonthBalancesTable> balances = null;
            decimal total = 0;

            int year = 0;
            year = Int32.Parse(cmbYearsEndOfMonth.Text);

            // yearEndMonth holds the number of the fiscal year's closing month; 12 means the
            // fiscal year matches the calendar year.
            int endYrMth = Int32.Parse(yearEndMonth);
            decimal openingBalance = 0;

            if (endYrMth == 12)
            {
                openingBalance = glc.populateOpeningBalance(year, idAccount, idDept);
                balances = glc.populateEndOfMonthBalances(new DateTime(year, 1, 1), new DateTime(year, 12, DateTime.DaysInMonth(year, 12)), idAccount);

                
            }
            else
            {
                // In the non-December case the year chosen is the year the fiscal period ends. For
                // example, with month 6 and year Y, the entries run from July 1 of Y-1 to June 30
                // of Y, and the opening balance is taken for Y-1.
                lblFiscal.Visible = true;
                lblFiscal.Text = "Fiscal from " + getMonthName(endYrMth) + " - " + (year-1).ToString() + " to " + getMonthName(endYrMth - 1) + " - " + year.ToString();
                openingBalance = glc.populateOpeningBalance(year-1, idAccount, idDept);
                balances = glc.populateEndOfMonthBalances(new DateTime(year - 1, endYrMth + 1, 1), new DateTime(year, endYrMth, DateTime.DaysInMonth(year, endYrMth)), idAccount);
            }
            // Entries are fetched for the account without a department and are narrowed here. The
            // opening balance, by contrast, is already fetched for idDept.
            if (idDept == -1)
                balances = balances.FindAll((eb => eb.dept == null));
            else if(idDept>0)
                balances = balances.FindAll((eb) => eb.dept == idDept);


            // Row 0 holds the carried-in balance, and rows 1 to 12 hold running totals. For
            // example, an opening balance of 100 with months 10, 0 and -5 writes 110, 110 and 105.
            total = openingBalance;
            grdBalancesEndOfMonth[0, "CarriedInBal"] = openingBalance;
            List<int> months = getMonths(endYrMth);
            List<decimal> balancesByMonth = getBalancesByMonth(months, balances);

            int index = getIndex(balancesByMonth);
            // The loop reads indexes 0 to 11, so balancesByMonth must hold at least twelve
            // entries.
            for (int i = 0; i < 12; i++)
            {
                total += balancesByMonth[i];
                grdBalancesEndOfMonth[i + 1, "TotBal"] = total;
            }


        }

        private void showEndOfMonthBalances1()
        {
            long idDept = 0;

            if (cmbYearsEndOfMonth.Text == string.Empty)
            {
                MessageBox.Show("Please, choose a year.", "Select", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                cmbYearsEndOfMonth.Focus();
                return;
            }
            if (depts.Count > 0)
            {
                if (cmbDeptEndOfMonth.Text == "[ Consolidated ]" || cmbDeptEndOfMonth.Text == string.Empty)
                    idDept = 0;
                else if (cmbDeptEndOfMonth.Text == "[ Un-Assigned ]")
                    idDept = -1;
                else
                    idDept = depts.Find((dept) => dept.description == cmbDeptEndOfMonth.Text).id;
           
            }
            initGrdBalancesEndOfMonth();
            if (idAccount == 0)
                return;

            List<EndOfMonthBalancesTable> balances = null;
            decimal total = 0;

            int year = 0;
            year = Int32.Parse(cmbYearsEndOfMonth.Text);

            int endYrMth = Int32.Parse(yearEndMonth);
            // This label text is set in every case but is only made visible in the non-December
            // branches.
            lblFiscal.Text = "Fiscal from " + getMonthName(endYrMth - 1) + " - " + (year + 1).ToString();

            // Unlike showEndOfMonthBalances, here the chosen year is the year the fiscal period
            // starts. The opening balance is taken for that year, and the range runs from month
            // endYrMth+1 of year to month endYrMth of year+1.
            decimal openingBalance = glc.populateOpeningBalance(year, idAccount, idDept);


            // Both branches fetch and filter the same way; the only difference is that a past or
            // future year also hides lblShowCurrentDate.
            if (year == DateTime.Today.Year)
            {
                if (endYrMth == 12)
                    balances = glc.populateEndOfMonthBalances(new DateTime(year, 1, 1), new DateTime(year, 12, DateTime.DaysInMonth(year, 12)), idAccount);
                else
                {
                    lblFiscal.Visible = true;
                    balances = glc.populateEndOfMonthBalances(new DateTime(year, endYrMth + 1, 1), new DateTime(year + 1, endYrMth, DateTime.DaysInMonth(year + 1, endYrMth)), idAccount);
                }

                if (idDept == -1)
                    balances = balances.FindAll((eb => eb.dept == null));
                else if (idDept > 0)
                    balances = balances.FindAll((eb) => eb.dept == idDept);
            }
            else
            {
                lblShowCurrentDate.Visible = false;
                if (endYrMth == 12)
                    balances = glc.populateEndOfMonthBalances(new DateTime(year, 1, 1), new DateTime(year, 12, DateTime.DaysInMonth(year, 12)), idAccount);
                else
                {
                    balances = glc.populateEndOfMonthBalances(new DateTime(year, endYrMth + 1, 1), new DateTime(year + 1, endYrMth, DateTime.DaysInMonth(year + 1, endYrMth)), idAccount);
                    lblFiscal.Visible = true;
                }

                if (idDept == -1)
                    balances = balances.FindAll((eb => eb.dept == null));
                else if (idDept > 0)
                    balances = balances.FindAll((eb) => eb.dept == idDept);

            }

            total = openingBalance;
            grdBalancesEndOfMonth[0, "CarriedInBal"] = openingBalance;
            List<int> months = getMonths(endYrMth);
            List<decimal> balancesByMonth = getBalancesByMonth(months, balances);

            // Rows are only filled up to the last month with a non-zero total, so trailing empty
            // months stay as initGrdBalancesEndOfMonth left them. Row 1 is always written, because
            // getIndex returns 0 when every month is zero.
            int index = getIndex(balancesByMonth);
            for (int i = 0; i <= index; i++)
            {
                total += balancesByMonth[i];
                grdBalancesEndOfMonth[i + 1, "TotBal"] = total;
            }


        }

        /// <summary>
        ///     Returns the index of the last non-zero balance in the list of Balances.
        /// </summary>
        /// <param name="balances">Balance list</param>
        /// <returns></returns>

        private int getIndex(List<decimal> balances)
        {
            // Defaults to 0 when the list is empty or every value is zero, so callers can't tell
            // "only the first month" from "none".
            int index = 0;
            int i = balances.Count;

            // Scans backward from the end so that the first hit is the last non-zero value. For
            // example, [5, 0, 3, 0] returns 2.
            while (i-- > 0)
            {
                if(balances[i]!=0)
                {
                    index = i;
                    break;
                }
            }
          
            return index;
        }

        /// <summary>
        /// Returns one sum per entry of months, in the same order. A month with no entries sums to
        /// 0.
        /// </summary>
        private List<decimal> getBalancesByMonth(List<int> months, List<EndOfMonthBalancesTable> balanceEntries)
        {
            List<decimal> bs = new List<decimal>();
            
            foreach (int month in months)
            {
                // Entries are matched by month number only, not by year. This relies on the
                // fetched date range covering each month once.
                decimal b = balanceEntries.FindAll((eb) => eb.dateTimeRecord.Month == month).Sum((e) => e.amountRecorded);
                bs.Add(b);
            }
            return bs;
        }

        
        /// <summary>
        ///      tabAccountInformation_Enter() enables the OK button.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>

        private void tabAccountInformation_Enter(object sender, EventArgs e)
        {
            btnOK.Enabled = true;
        }

        private void frmAddNewAccount_Enter(object sender, EventArgs e)
        {
        }

       
        /// <summary>
        ///     cmbYearsMonthlyBudget_SelectionChangeCommitted() shows the monthly budget for a
        ///     given selected year.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>

        private void cmbYearsMonthlyBudget_SelectionChangeCommitted(object sender, EventArgs e)
        {
            showMonthlyBudget();
        }

        /// <summary>
        ///     txtSHAcctNumber_KeyPress() performs validations against the account number,
        ///     if it' empty or in use.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>

        private void txtSHAcctNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter is handled here and the key is not passed on. Focus moves to the name field
            // only if all three account number checks return false.
            if (e.KeyChar == '\r')
            {
                e.Handled = true;

                // Each check returns true to stop. The order is format first, then range, then an
                // existing account with the same number.
                if (AccountIdInvalid(txtSHAcctNumber.Text, "Account Number")) return;
                if (AccountIdInRange(txtSHAcctNumber.Text, "Account Number")) return;
                if (AccountIdAlreadyUsed(txtSHAcctNumber.Text, "Account Number")) return;
                txtSHAcctName.Focus();
            }
           
        }

        /// <summary>
        ///      txtSHAcctName_KeyPress() performs validations on the account name
        ///      field if it's empty or in use.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>

        private void txtSHAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter on the name field checks for an empty name and then a duplicate name before
            // moving focus to txtSTAcctNumber.
            if (e.KeyChar == '\r')
            {
                e.Handled = true;
                if (AccountNameEmpty(txtSHAcctName.Text, "a name")) return;
                if (AccountNameAlreadyUsed(txtSHAcctName.Text, "a name")) return;
                txtSTAcctNumber.Focus();
            }
           
        }

        /// <summary>
        /// Repeats the account number checks for txtSTAcctNumber and moves focus to txtSTAcctName.
        /// </summary>
        private void txtSTAcctNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                e.Handled = true;
                if (AccountIdInvalid(txtSTAcctNumber.Text, "Account Number")) return;
                if (AccountIdInRange(txtSTAcctNumber.Text, "Account Number")) return;
                if (AccountIdAlreadyUsed(txtSTAcctNumber.Text, "Account Number")) return;
                txtSTAcctName.Focus();
            }
        }

        /// <summary>
        /// The last field in the Enter chain; once it passes, focus moves to the OK button.
        /// </summary>
        private void txtSTAcctName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                e.Handled = true;
                if (AccountNameEmpty(txtSTAcctName.Text, "a name")) return;
                if (AccountNameAlreadyUsed(txtSTAcctName.Text, "a name")) return;
                btnOK.Focus();
            }

        }

        #region Clean Up

        /// <summary>
        ///      this.Dispose() cleans all the resources used by this form.
        /// </summary>
        /// <param name="disposing"></param>
        
        protected override void Dispose(bool disposing)
        {
            // components is only created when the form owns designer components, so it may be null
            // here.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            // The base class disposes the form's controls and window handle after the owned
            // components are released.
            base.Dispose(disposing);
        }

        #endregion
    }
}
