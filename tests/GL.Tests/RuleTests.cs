/*
 * Calls the report-building code of the GL controller and the report forms directly, mostly
 * private methods reached by name through GLCompany.Call, and checks the rows, option codes and
 * add-screen result they produce. The figures rest on the shared company's June cash sale of 1,000
 * and rent of 400. Some tests add a posting or deactivate an account and undo it in a finally
 * block. The report-form tests call initData, then the method that reads the entries, then the
 * build method, passing the same ReportOptions to the last two.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>
    /// The rules the report jobs rest on: how the readers hand the postings to the statements, the
    /// report codes the option screens pass to their viewers, and an add screen's input check.
    /// </summary>
    [Collection("GL company")]
    public class RuleTests
    {
        /// <summary>
        /// Shared fixture giving database contexts and account-number-to-id lookups.
        /// </summary>
        private readonly GLCompany company;

        public RuleTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void IncomeStatementPostings_AreKeyedByAccountIdWithCreditsNegative()
        {
            // The range 3000 to 9999 takes in sales (3010) and rent (7510) but not cash.
            var rows = new GLController().populatePLTable(new ReportOptions
            {
                startAccountNumber = 3000, endAccountNumber = 9999, startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30)
            });

            // The rows' accountNumber holds the account row id, hence AccountId; the sale's 1,000
            // credit shows as -1000.
            Assert.Equal(-1000m, rows.Single(r => r.accountNumber == company.AccountId(3010)).fromToAccountTotal);
            // The rent debit is positive, and it is read from the year-to-date column.
            Assert.Equal(400m, rows.Single(r => r.accountNumber == company.AccountId(7510)).ytdAccountTotal);
        }

        [Fact]
        public void IncomeStatement_OfTheDefaultChart_PrintsOtherIncomeAsIncomeAndAddsItToNetIncome()
        {
            double interest;
            using (MyDatabaseContext db = company.Db())
            {
                // The account is found by name; .Value throws if its number is null.
                interest = db.GL_ChartOfAccounts.Single(c => c.AccountName == "Interest Income").AccountNumber.Value;
                // Debits cash 1010 and credits interest income 50.
                GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "Bank interest", 1010, interest, 50m);
            }
            try
            {
                frmReportPLNew report = new frmReportPLNew();
                GLCompany.Answering(() => GLCompany.Call(report, "initData"));
                // "IS1|" is the code the options screen gives with no boxes ticked (see the theory
                // below).
                ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), optionsChosen = "IS1|" };
                GLCompany.Call(report, "GetAllAccountEntries", options);

                var rows = (List<ReportPLTable>)GLCompany.Call(report, "buildDataForPLReport", options);

                Assert.Equal(50m, rows.Single(r => r.accountName.Trim() == "Interest Income").fromToAccountTotal);
                Assert.Equal(50m, rows.Single(r => r.accountName.Trim() == "Total Other Income").fromToAccountTotal);
                Assert.Equal(400m, rows.Single(r => r.accountName.Trim() == "Total Operating Expenses").fromToAccountTotal);
                // The last group row is net income: 1,000 sales + 50 interest - 400 rent = 650.
                Assert.Equal(650m, rows.Last(r => r.accountType == "grp").fromToAccountTotal);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Single assumes this test's posting is the only "Bank interest" entry; the
                    // twelve-month test removes its own.
                    GL_Ledger ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == "Bank interest");
                    db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id));
                    db.GL_Ledger.DeleteOnSubmit(ledger);
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void TwelveMonthStatement_NetIncomeSumsTheGroupTotals()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Cost of sales debits 5010 for 300; interest debits cash and credits 7910 for 50.
                GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "Goods bought", 5010, 1010, 300m);
                GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "Bank interest", 1010, 7910, 50m);
            }
            try
            {
                frmReportPL12MonthNew report = new frmReportPL12MonthNew();
                GLCompany.Call(report, "initData");
                ReportOptions options = new ReportOptions { endDate = new DateTime(2026, 6, 30), optionsChosen = "Screen Preview" };
                GLCompany.Call(report, "getAllAccountDataNeededForReport", options);

                var rows = (List<ReportPL12MonthTable>)GLCompany.Call(report, "buildDataForPL12MonthReport", options);

                // June 2026 is the twelfth column: 1,000 sales - 300 cost of sales - 400 rent + 50 interest.
                Assert.Equal(350m, rows.Single(r => r.accountType == "X3").month12Totals);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // ToList reads the matching ledgers first, so each inner query and delete runs
                    // on a finished result.
                    foreach (GL_Ledger ledger in db.GL_Ledger.Where(l => l.VendorItemDesc == "Goods bought" || l.VendorItemDesc == "Bank interest").ToList())
                    {
                        // Detail lines go before their ledger.
                        db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id));
                        db.GL_Ledger.DeleteOnSubmit(ledger);
                    }
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void TwelveMonthStatement_PrintsTheAmountsOfAnInactiveAccountWithEntries()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Only the rent account is made inactive; the June rent entry stays on it.
                db.GL_ChartOfAccounts.Single(c => c.AccountNumber == 7510).AccountActive = false;
                db.SubmitChanges();
            }
            try
            {
                frmReportPL12MonthNew report = new frmReportPL12MonthNew();
                GLCompany.Call(report, "initData");
                ReportOptions options = new ReportOptions { endDate = new DateTime(2026, 6, 30), optionsChosen = "Screen Preview" };
                GLCompany.Call(report, "getAllAccountDataNeededForReport", options);

                var rows = (List<ReportPL12MonthTable>)GLCompany.Call(report, "buildDataForPL12MonthReport", options);

                // The expected text uses the current culture's currency format, as the report
                // does; rows with a null name are skipped.
                Assert.Equal(400m.ToString("C"), rows.Single(r => r.accountName != null && r.accountName.Trim() == "Rent").month12AmountStr);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Runs even on failure, so the other tests see rent active again.
                    db.GL_ChartOfAccounts.Single(c => c.AccountNumber == 7510).AccountActive = true;
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void AccountActivity_ReadsOnlyTheOneAccountNamed()
        {
            // Only the start account is given; the rows must still come from 7510 alone.
            var rows = new GLController().populateAccountActivityTable(new ReportOptions
            {
                startAccountNumber = 7510, startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30)
            });

            // Single also proves no other account's lines slipped in.
            Assert.Equal("June rent", rows.Single().description);
            Assert.Equal(400m, rows.Single().debitAmount);
        }

        /// <summary>
        /// No boxes ticked gives IS1|; year-to-date with no percentages gives IS4|; the supporting
        /// schedule adds IS5| after IS1|.
        /// </summary>
        [Theory]
        [InlineData(false, false, false, "IS1|")]
        [InlineData(true, true, false, "IS4|")]
        [InlineData(false, false, true, "IS1|IS5|")]
        public void IncomeStatementOptions_NameTheLayoutCodesTheViewerPrints(bool yearToDate, bool noPercentages, bool schedule, string expected)
        {
            frmPLReportOptionsNew options = new frmPLReportOptionsNew();
            GLCompany.Field<System.Windows.Forms.CheckBox>(options, "chkBoxPrintPLYearToDate").Checked = yearToDate;
            GLCompany.Field<System.Windows.Forms.CheckBox>(options, "chkBoxEliminatePercentageSign").Checked = noPercentages;
            GLCompany.Field<System.Windows.Forms.CheckBox>(options, "chkBoxPrintSupportingSchedule").Checked = schedule;

            // getTheOptionsChosen reads only the three check boxes set above; no other control is
            // touched.
            Assert.Equal(expected, GLCompany.Call(options, "getTheOptionsChosen"));
        }

        [Fact]
        public void JournalAdd_RefusesAnIdThatIsNotANumber()
        {
            frmAddNewGLJournal add = new frmAddNewGLJournal();
            // An id of letters, where the screen takes a number.
            GLCompany.Field<C1TextBox>(add, "txtJournalID").Text = "XJ";
            GLCompany.Field<C1TextBox>(add, "txtJournalName").Text = "Wrong Journal";

            GLCompany.Answering(() => GLCompany.Call(add, "btnOk_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.DoesNotContain(db.GL_Journal, j => j.JournalName == "Wrong Journal");
        }
    }
}
