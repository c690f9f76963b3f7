using System;
using System.Linq;
using C1.Win.C1FlexGrid;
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
    }
}
