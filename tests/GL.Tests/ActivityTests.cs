using System;
using System.Linq;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>
    /// One test a job of GL's Activities, Chart of Accounts and Maintenance menus, each through the
    /// screen the ribbon opens, on the company of GLCompany.
    /// </summary>
    [Collection("GL company")]
    public class ActivityTests
    {
        private readonly GLCompany company;

        public ActivityTests(GLCompany company)
        {
            this.company = company;
        }

        private static int Row(C1FlexGrid grid, string column, object value)
        {
            for (int row = 1; row < grid.Rows.Count; row++)
                if (Equals(grid[row, column]?.ToString(), value.ToString()))
                    return row;
            throw new InvalidOperationException(value + " is not in the grid");
        }

        [Fact]
        public void YearlyBudgets_SavesTheAmountTypedForAnAccount()
        {
            frmSetYearlyBudgets budgets = null;
            GLCompany.Answering(() => budgets = new frmSetYearlyBudgets());
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(budgets, "grdAccounts");
            int year = int.Parse(GLCompany.Field<C1Combo>(budgets, "cmbYear").Text);
            grid[Row(grid, "ACCOUNTNUMBER", 3010), "YEARLYAMOUNT"] = 12000m;

            GLCompany.Answering(() => GLCompany.Call(budgets, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.Equal(12000m, db.GL_Budget.Single(b => b.IdChartOfAccounts == company.AccountId(3010) && b.Year == year).YearlyAmount);
        }

        [Fact]
        public void BeginningBalances_SavesTheOpeningBalanceOfTheYear()
        {
            frmSetBeginningOfYearBalances balances = null;
            GLCompany.Answering(() => balances = new frmSetBeginningOfYearBalances());
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(balances, "grdAccounts");
            int year = int.Parse(GLCompany.Field<C1Combo>(balances, "cmbYear").Text);
            grid[Row(grid, "acct", 1010), "openingBal"] = 5000m;

            GLCompany.Answering(() => GLCompany.Call(balances, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.Equal(5000m, db.GL_Master.Single(m => m.IdChartOfAccounts == company.AccountId(1010) && m.BeginningYear == year).OpeningBalance);
        }

        [Fact]
        public void YearEndClose_CarriesTheBalancesAndTheYearsIncomeIntoNextYear()
        {
            frmYearEndCloseOut close = null;
            GLCompany.Answering(() => close = new frmYearEndCloseOut());
            GLCompany.Field<C1DateEdit>(close, "dateYearEndMonth").Value = new DateTime(2026, 12, 31);
            GLCompany.Answering(() => GLCompany.Call(close, "btnCalculateCloseOutAmount_Click", null, EventArgs.Empty));
            Assert.Equal("-600.00", GLCompany.Field<C1TextBox>(close, "txtYearEndCloseOutAmount").Text);
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(close, "grdAccounts");
            if (grid.Rows.Count == 1)
                grid.Rows.Add(); // what typing into the grid's new-row template gives
            GLCompany.Field<C1Combo>(close, "cmbAccounts").Text = "2720";
            grid.Select(1, 0);
            grid[1, "accountNumber"] = "2720";
            GLCompany.Answering(() => GLCompany.Call(close, "accountHandler", 1));
            grid[1, "percentage"] = 100m;
            GLCompany.Answering(() => GLCompany.Call(close, "percentageHandler", 1));

            GLCompany.Answering(() => GLCompany.Call(close, "btnOk_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                var next = db.GL_Master.Where(m => m.BeginningYear == 2027).ToList();
                Assert.Equal(600m, next.Single(m => m.IdChartOfAccounts == company.AccountId(1010)).OpeningBalance);
                Assert.Equal(-600m, next.Single(m => m.IdChartOfAccounts == company.AccountId(2720)).OpeningBalance);
                Assert.Equal(new DateTime(2027, 12, 31), db.GL_YearEndClose.Single().Date);
                // The other jobs run in the year that is still open.
                db.GL_YearEndClose.Single().Date = new DateTime(DateTime.Today.Year, 12, 31);
                db.GL_Master.DeleteAllOnSubmit(next);
                db.SubmitChanges();
            }
        }
    }
}
