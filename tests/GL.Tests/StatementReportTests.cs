using System;
using System.Collections.Generic;
using System.Linq;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>
    /// What the statement reports do: the general ledger report with no year end set, the check
    /// register's running balance and the 12-month income statement's net income. Each case puts
    /// back what it changes; entries are posted outside the months the other tests read.
    /// </summary>
    [Collection("GL company")]
    public class StatementReportTests
    {
        private readonly GLCompany company;

        public StatementReportTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void GeneralLedgerReport_WithTheYearEndLeftEmpty_BuildsNoReport()
        {
            // The year end was never set, and the setup screen the report opens is closed
            // without setting it.
            SetYearEnd("");
            try
            {
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), startAccountNumber = 1000, endAccountNumber = 9999, optionsChosen = "GlReport|" };
                frmReportGLNew report = null;
                GLCompany.Answering(() => report = new frmReportGLNew(options));
                report.Dispose();
            }
            finally
            {
                SetYearEnd("12");
            }
        }

        [Fact]
        public void CheckRegisterRunningBalance_CountsASplitDepositOnce()
        {
            // One deposit of two receipts: two lines on the cash account, one on sales.
            long ledger = Post(new DateTime(2025, 3, 10), "Split deposit", (1010, 300m, false), (1010, 200m, false), (3010, 500m, true));
            try
            {
                frmReportChkRegisterNew register = new frmReportChkRegisterNew();
                ReportOptions options = new ReportOptions { startDate = new DateTime(2025, 3, 1), endDate = new DateTime(2025, 3, 31), startAccountNumber = 1010, endAccountNumber = 1010, idDept = 0, optionsChosen = "" };
                GLCompany.Answering(() => GLCompany.Call(register, "initData", options));
                List<ReportChkRegisterTable> rows = (List<ReportChkRegisterTable>)GLCompany.Call(register, "buildDataForChkRegisterRunningBalanceReport", options);

                ReportChkRegisterTable detail = Assert.Single(rows, r => r.typeStr == "Detail");
                Assert.Equal(500m, detail.amount);
                Assert.Equal(500m, detail.balance);
            }
            finally
            {
                Remove(ledger);
            }
        }

        [Fact]
        public void TwelveMonthStatement_TakesTheProvisionForTaxFromNetIncome()
        {
            // An income tax account, a sale of 1,000 and a tax of 100 in May 2025, and no
            // operating expense in the twelve months to June 2025.
            long tax;
            using (MyDatabaseContext db = company.Db())
            {
                GL_ChartOfAccounts account = new GL_ChartOfAccounts
                {
                    AccountNumber = 9010, AccountName = "Income Tax", IdGroup = db.GL_GroupChartOfAccounts.Single(g => g.HeaderAccount == 9000).Id,
                    AccountActive = true, AccountCashFlow = 0, AccountConsolidateThru = 0, AccountType = 0
                };
                db.GL_ChartOfAccounts.InsertOnSubmit(account);
                db.SubmitChanges();
                tax = account.Id;
            }
            long sale = Post(new DateTime(2025, 5, 20), "Cash sale", (1010, 1000m, false), (3010, 1000m, true));
            long taxPaid = Post(new DateTime(2025, 5, 20), "Income tax", (9010, 100m, false), (1010, 100m, true));
            try
            {
                frmReportPL12Month statement = new frmReportPL12Month();
                ReportOptions options = new ReportOptions { endDate = new DateTime(2025, 6, 30), idDept = 0, optionsChosen = "12" };
                GLCompany.Call(statement, "initData");
                GLCompany.Call(statement, "getAllAccountDataNeededForReport", options);
                List<ReportPL12MonthTable> rows = (List<ReportPL12MonthTable>)GLCompany.Call(statement, "buildDataForPL12MonthReport", options);

                // May is the eleventh of the twelve months from July 2024.
                ReportPL12MonthTable netIncome = Assert.Single(rows, r => r.accountType == "F");
                Assert.Equal(900m, netIncome.month11Totals);
            }
            finally
            {
                Remove(sale);
                Remove(taxPaid);
                using (MyDatabaseContext db = company.Db())
                {
                    db.GL_ChartOfAccounts.DeleteOnSubmit(db.GL_ChartOfAccounts.Single(c => c.Id == tax));
                    db.SubmitChanges();
                }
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

        /// <summary>Saves an entry with the given lines (account, amount, credit) and returns its ledger id.</summary>
        private long Post(DateTime date, string description, params (double account, decimal amount, bool credit)[] lines)
        {
            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger ledger = new GL_Ledger { EntryDate = date, VendorItemDesc = description, TotalAmount = lines.Where(l => l.credit).Sum(l => l.amount), CheckNumber = "", CreateDate = date };
                db.GL_Ledger.InsertOnSubmit(ledger);
                db.SubmitChanges();
                foreach (var line in lines)
                    db.GL_LedgerDetails.InsertOnSubmit(new GL_LedgerDetails { IdLedger = ledger.Id, IdAccount = db.GL_ChartOfAccounts.Single(c => c.AccountNumber == line.account).Id, Amount = line.amount, Credit = line.credit, Cleared = false, IdDepartment = 0 });
                db.SubmitChanges();
                return ledger.Id;
            }
        }

        private void Remove(long ledger)
        {
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger));
                db.GL_Ledger.DeleteOnSubmit(db.GL_Ledger.Single(l => l.Id == ledger));
                db.SubmitChanges();
            }
        }
    }
}
