using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>
    /// What the income statements print: an account after a consolidated one, the beginning
    /// inventory of a period that starts mid-month, and the older comparative statement's prior
    /// period for a fiscal year that ends on 29 February. Each case puts back what it changes.
    /// </summary>
    [Collection("GL company")]
    public class ProfitAndLossStatementTests
    {
        private readonly GLCompany company;

        public ProfitAndLossStatementTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void IncomeStatement_AfterAnAccountConsolidatedThruANumberNoAccountHas_ListsTheNextAccount()
        {
            // Payroll Taxes (7020) consolidates through 7500; the next account is Rent (7510),
            // with June's rent of 400.
            SetConsolidateThru(7020, 7500);
            try
            {
                frmReportPLNew report = new frmReportPLNew();
                GLCompany.Answering(() => GLCompany.Call(report, "initData"));
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), optionsChosen = "IS1|" };
                GLCompany.Call(report, "GetAllAccountEntries", options);

                var rows = (List<ReportPLTable>)GLCompany.Call(report, "buildDataForPLReport", options);

                Assert.Equal(400m, rows.Single(r => r.accountName.Trim() == "Rent").fromToAccountTotal);
            }
            finally
            {
                SetConsolidateThru(7020, 0);
            }
        }

        [Fact]
        public void IncomeStatement_ForAnAccountConsolidatedThruRent_ShowsJunesRentInItsLine()
        {
            // Payroll Taxes (7020) consolidates through Rent (7510), which has June's rent of 400.
            SetConsolidateThru(7020, 7510);
            try
            {
                frmReportPLNew report = new frmReportPLNew();
                GLCompany.Answering(() => GLCompany.Call(report, "initData"));
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), optionsChosen = "IS1|" };
                GLCompany.Call(report, "GetAllAccountEntries", options);

                var rows = (List<ReportPLTable>)GLCompany.Call(report, "buildDataForPLReport", options);

                Assert.Equal(400m, rows.Single(r => r.accountName.Trim() == "Payroll Taxes").fromToAccountTotal);
            }
            finally
            {
                SetConsolidateThru(7020, 0);
            }
        }

        [Fact]
        public void ComparativeStatement_ForAFiscalYearEndingOnTheTwentyNinthOfFebruary_ComparesWithThePrecedingFiscalYear()
        {
            // The older comparative statement's period dates for the fiscal year March 2023 to
            // 29 February 2024: the prior period is March 2022 to 28 February 2023.
            SetYearEnd("2");
            try
            {
                frmReportPLComparative report = new frmReportPLComparative();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2023, 3, 1), endDate = new DateTime(2024, 2, 29), idDept = 0, optionsChosen = "" };
                GLCompany.Answering(() => GLCompany.Call(report, "initData"));

                var dates = (List<DateTime>)GLCompany.Call(report, "setPeriodDates", options);

                Assert.Equal(new DateTime(2022, 3, 1), dates[2]);
                Assert.Equal(new DateTime(2023, 2, 28), dates[3]);
            }
            finally
            {
                SetYearEnd("12");
            }
        }

        [Fact]
        public void ComparativeStatement_ForJune_ShowsJunesGrossProfitAndOperatingIncomeInTheCurrentPeriod()
        {
            // Cost of goods of 300 and interest income of 50 in May 2026; June has the sale of
            // 1,000 and the rent of 400. For June the gross profit is 1,000 and the operating
            // income 600: May's cost of goods belongs only to the year to date.
            using (MyDatabaseContext db = company.Db())
            {
                GLCompany.PostEntry(db, new DateTime(2026, 5, 10), "May goods", 5010, 1010, 300m);
                GLCompany.PostEntry(db, new DateTime(2026, 5, 10), "May interest", 1010, 7910, 50m);
            }
            try
            {
                frmReportPLComparative report = new frmReportPLComparative();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), idDept = 0, optionsChosen = "" };
                List<ReportPLComparativeTable> rows = ComparativeRows(report, "getAllAccountDataNeededForReport", options);

                Assert.Equal(GLCompany.Call(report, "formatAmount", 1000m), rows.Single(r => r.accountType == "T").currPeriodAmtStr);
                Assert.Equal(GLCompany.Call(report, "formatAmount", 600m), rows.Single(r => r.accountType == "O").currPeriodAmtStr);
                Assert.Equal(GLCompany.Call(report, "formatAmount", 700m), rows.Single(r => r.accountType == "T").ytdAmtStr);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    GLCompany.RemoveEntries(db, "May goods", "May interest");
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void NewComparativeStatement_WithCreditsFirst_ShowsTheOperatingIncomeAsAShareOfSales()
        {
            // June 2026: sales of 1,000, rent of 400 and interest income of 50. With credits first
            // the operating income of 600 is 60% of sales.
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_Setup.Single().CreditFirstByDefault = true;
                db.SubmitChanges();
                GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "June interest", 1010, 7910, 50m);
            }
            try
            {
                frmReportPLComparativeNew report = new frmReportPLComparativeNew();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), idDept = 0, optionsChosen = "" };
                List<ReportPLComparativeTable> rows = ComparativeRows(report, "GetAllAccountDataNeededForReport", options);

                Assert.Equal(GLCompany.Call(report, "formatPercentage", 60m), rows.Single(r => r.accountType == "Income").currPeriodPerStr);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    db.GL_Setup.Single().CreditFirstByDefault = false;
                    GLCompany.RemoveEntries(db, "June interest");
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void NewComparativeStatement_ForNonDepartmental_AddsNoOtherAccountsOpeningBalance()
        {
            // A company with a department and an opening balance of 2,500 on Petty Cash for 2026;
            // the Non Departmental statement for June lists Rent with June's rent of 400.
            using (MyDatabaseContext db = company.Db())
            {
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "10", DepartmentName = "Sales" });
                db.GL_Master.InsertOnSubmit(new GL_Master { IdChartOfAccounts = company.AccountId(1020), IdDepartment = 0, BeginningYear = 2026, OpeningBalance = 2500m });
                db.SubmitChanges();
            }
            try
            {
                frmReportPLComparativeNew report = new frmReportPLComparativeNew();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), idDept = -1, optionsChosen = "" };
                List<ReportPLComparativeTable> rows = ComparativeRows(report, "GetAllAccountDataNeededForReport", options);

                Assert.Equal(400m, rows.Single(r => r.accountName == "^ Rent").currPeriodAmt);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    db.GL_Master.DeleteAllOnSubmit(db.GL_Master.Where(m => m.IdChartOfAccounts == company.AccountId(1020)));
                    db.Main_Departments.DeleteAllOnSubmit(db.Main_Departments);
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void NewComparativeStatement_ForJune_CountsTheEarlierMonthsInTheYearToDate()
        {
            // Sales of 300 in May 2026 and of 200 in May 2025; June 2026 has the sale of 1,000. For
            // June the year-to-date sales are 1,300 and the prior year to date's 200.
            using (MyDatabaseContext db = company.Db())
            {
                GLCompany.PostEntry(db, new DateTime(2026, 5, 10), "May sale", 1010, 3010, 300m);
                GLCompany.PostEntry(db, new DateTime(2025, 5, 10), "May 2025 sale", 1010, 3010, 200m);
            }
            try
            {
                frmReportPLComparativeNew report = new frmReportPLComparativeNew();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), idDept = 0, optionsChosen = "" };
                List<ReportPLComparativeTable> rows = ComparativeRows(report, "GetAllAccountDataNeededForReport", options);

                Assert.Equal(1300m, rows.Single(r => r.accountName == "^ Sales").ytdAmt);
                Assert.Equal(200m, rows.Single(r => r.accountName == "^ Sales").priorYtdAmt);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    GLCompany.RemoveEntries(db, "May sale", "May 2025 sale");
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void BudgetComparativeStatement_WithCreditsFirst_ShowsTheOperatingAndNetIncomeAsAShareOfSales()
        {
            // June 2026: sales of 1,000, rent of 400 and interest income of 50. With credits first
            // the operating income of 600 is 60% of sales and the net income of 650 is 65%.
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_Setup.Single().CreditFirstByDefault = true;
                db.SubmitChanges();
                GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "June interest", 1010, 7910, 50m);
            }
            try
            {
                frmReportBudgetComparativeIncomeStatementNew report = new frmReportBudgetComparativeIncomeStatementNew();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), idDept = 0, optionsChosen = "" };
                GLCompany.Answering(() => GLCompany.Call(report, "initData"));
                GLCompany.Call(report, "GetAllAccountDataNeededForReport", options);

                var rows = (List<ReportBudgetComparativeTable>)GLCompany.Call(report, "buildDataForBudgetComparativeReport", options);

                Assert.Equal(GLCompany.Call(report, "formatPercentage", 60m), rows.Single(r => r.accountName != null && r.accountName.StartsWith("NET OPERATING")).actualPercentageStr);
                Assert.Equal(GLCompany.Call(report, "formatPercentage", 65m), rows.Last().actualPercentageStr);
                report.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    db.GL_Setup.Single().CreditFirstByDefault = false;
                    GLCompany.RemoveEntries(db, "June interest");
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void IncomeStatement_FromMidMonth_CountsTheMonthsEarlierInventoryInTheBeginningInventory()
        {
            // Inventory (type 8) bought on 5 June 2026; the statement runs from 15 to 30 June with
            // inventory printed, so the beginning inventory holds the 300 bought before the 15th.
            long[] accounts = AddInventoryAccounts(5030, 1010, new DateTime(2026, 6, 5));
            try
            {
                List<ReportPLTable> rows = InventoryStatementRows(new DateTime(2026, 6, 15));

                Assert.Equal(300m, rows.Single(r => r.accountName.Trim() == "Beginning Inventory").fromToAccountTotal);
            }
            finally
            {
                RemoveInventoryAccounts(accounts);
            }
        }

        [Fact]
        public void IncomeStatement_WithInventoryPrinted_ListsTheEndingInventoryOnce()
        {
            // The stock count of 300 is posted to Ending Inventory (type 10) on 20 June 2026; with
            // inventory printed, cost of sales shows the built ending inventory line in place of
            // that account's own row.
            long[] accounts = AddInventoryAccounts(1010, 5050, new DateTime(2026, 6, 20));
            try
            {
                List<ReportPLTable> rows = InventoryStatementRows(new DateTime(2026, 6, 1));

                Assert.Single(rows, r => r.accountName.Trim() == "Ending Inventory");
            }
            finally
            {
                RemoveInventoryAccounts(accounts);
            }
        }

        /// <summary>
        /// Adds Inventory (5030, type 8), Beginning Inventory (5040, type 9) and Ending Inventory
        /// (5050, type 10) to cost of sales, prints inventory, and posts "Stock bought" of 300.
        /// </summary>
        private long[] AddInventoryAccounts(double debit, double credit, DateTime date)
        {
            using (MyDatabaseContext db = company.Db())
            {
                long group = db.GL_ChartOfAccounts.Single(c => c.AccountNumber == 5010).IdGroup.Value;
                long[] accounts = new[] { (5030, "Inventory", 8), (5040, "Beginning Inventory", 9), (5050, "Ending Inventory", 10) }.Select(a =>
                {
                    GL_ChartOfAccounts account = new GL_ChartOfAccounts { AccountNumber = a.Item1, AccountName = a.Item2, IdGroup = group, AccountActive = true, AccountCashFlow = 0, AccountConsolidateThru = 0, AccountType = (short)a.Item3 };
                    db.GL_ChartOfAccounts.InsertOnSubmit(account);
                    db.SubmitChanges();
                    return account.Id;
                }).ToArray();
                db.GL_Setup.Single().PrintInventoryPL = true;
                db.SubmitChanges();
                GLCompany.PostEntry(db, date, "Stock bought", debit, credit, 300m);
                return accounts;
            }
        }

        /// <summary>Builds the statement with inventory from the start date to 30 June 2026.</summary>
        private static List<ReportPLTable> InventoryStatementRows(DateTime start)
        {
            frmReportPLNew report = new frmReportPLNew();
            report.GetType().GetField("inventorySetup", BindingFlags.Instance | BindingFlags.NonPublic).SetValue(report, true);
            GLCompany.Answering(() => GLCompany.Call(report, "initData"));
            ReportOptions options = new ReportOptions { startDate = start, endDate = new DateTime(2026, 6, 30), optionsChosen = "IS1|" };
            GLCompany.Call(report, "GetAllAccountEntries", options);
            return (List<ReportPLTable>)GLCompany.Call(report, "buildDataForPLReport", options);
        }

        private void RemoveInventoryAccounts(long[] accounts)
        {
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_Setup.Single().PrintInventoryPL = false;
                GLCompany.RemoveEntries(db, "Stock bought");
                db.SubmitChanges();
                db.GL_ChartOfAccounts.DeleteAllOnSubmit(db.GL_ChartOfAccounts.Where(c => accounts.Contains(c.Id)));
                db.SubmitChanges();
            }
        }

        /// <summary>Loads a comparative statement's data for the options as its handlers do and builds its rows.</summary>
        private static List<ReportPLComparativeTable> ComparativeRows(object report, string loadData, ReportOptions options)
        {
            GLCompany.Answering(() => GLCompany.Call(report, "initData"));
            report.GetType().GetField("datesByPeriod", BindingFlags.Instance | BindingFlags.NonPublic).SetValue(report, GLCompany.Call(report, "setPeriodDates", options));
            GLCompany.Call(report, loadData, options);
            return (List<ReportPLComparativeTable>)GLCompany.Call(report, "buildDataForComparativePLReport", options);
        }

        private void SetConsolidateThru(double account, double thru)
        {
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_ChartOfAccounts.Single(c => c.AccountNumber == account).AccountConsolidateThru = thru;
                db.SubmitChanges();
            }
        }

        private void SetYearEnd(string month)
        {
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_Setup.Single().BusinessYearEnd = month;
                db.SubmitChanges();
            }
        }
    }
}
