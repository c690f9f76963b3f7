/*
 * Tests GL's ribbon jobs on the shared company. Each test builds the screen, sets its controls
 * with GLCompany.Field, and runs its handlers or builder methods with GLCompany.Call. Results are
 * checked in the database, in the rows a report builder returns, or in the text of a printed PDF.
 * The expected numbers come from the seeded June 2026 entries (a 1,000 cash sale into 1010 and 400
 * of rent paid from it) and from the checking account, whose last check number starts at 1000.
 * Most tests that change shared rows put them back in finally blocks, because the whole collection
 * shares one database.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using C1.C1Report;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>
    /// One test a job of GL's ribbon, each through the screen the ribbon opens, on the company of
    /// GLCompany: the start, check writing, journals, the trial balance, the income statement and the
    /// budget comparative statement.
    /// </summary>
    [Collection("GL company")]
    public class JobTests
    {
        /// <summary>
        /// This is the one fixture shared by the "GL company" collection; its database outlives
        /// each test.
        /// </summary>
        private readonly GLCompany company;

        public JobTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void Start_GivesANewCompanyItsSetupJournalsAndYearEndClose()
        {
            Assert.NotNull(company.Main);
            using (MyDatabaseContext db = company.Db())
            {
                // Starting the main form is expected to create exactly one setup row.
                Assert.Single(db.GL_Setup);
                Assert.Contains(db.GL_Journal, j => j.JournalID == "GJ");
                // The year end close is dated 31 December of the year the test runs, not of the
                // 2026 entries.
                Assert.Equal(new DateTime(DateTime.Today.Year, 12, 31), db.GL_YearEndClose.Single().Date);
            }
            // The report path is relative, so it resolves against the working folder, where the
            // fixture copied Reports.
            Assert.Equal("Reports/", VeltaTec.reportPath);
            Assert.Equal(company.Folder + "/Companies/01/BankRec/", VeltaTec.bankRecPath);
        }

        [Fact]
        public void CheckWriting_SavesABalancedEntryAndTakesTheCheckFromTheBank()
        {
            frmAddNewGLCheck check = new frmAddNewGLCheck(0);
            GLCompany.Field<C1Combo>(check, "cmbVendorName").Text = "Acme Supplies";
            GLCompany.Field<C1TextBox>(check, "txtDescription").Text = "Office supplies";
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(check, "grdDebit");
            // Row 0 is the grid's header, so a count of 3 gives row 1 for the check line plus one
            // empty row.
            grid.Rows.Count = 3;
            grid[1, "accountNumber"] = "5010";
            grid[1, "accountName"] = "Cost of Goods Sold";
            grid[1, "accountAmount"] = "250.00";
            // The description column carries the chart-of-accounts Id of 5010 as text, and the
            // assertions below expect the saved debit line to use that Id.
            grid[1, "description"] = company.AccountId(5010).ToString();
            // The cells were set directly and no cell edit ran, so the total box is filled by hand
            // to match the line.
            GLCompany.Field<C1TextBox>(check, "txtDebitTotalAmount").Text = "250.00";

            GLCompany.Answering(() => GLCompany.Call(check, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == "Acme Supplies");
                // The check takes the next number after the bank's last check: 1000 + 1 = 1001.
                Assert.Equal("1001", ledger.CheckNumber);
                var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id).ToList();
                Assert.Equal(250m, lines.Single(d => d.Credit == false && d.IdAccount == company.AccountId(5010)).Amount);
                Assert.Equal(250m, lines.Single(d => d.Credit == true && d.IdAccount == company.AccountId(1010)).Amount);
                Main_CheckingAccounts bank = db.Main_CheckingAccounts.Single();
                // The bank balance starts at 0, so a 250 check leaves -250.
                Assert.Equal(-250m, bank.AccountBalance);
                Assert.Equal(1001, bank.LastCheckNumber);
                Assert.Single(db.Main_CheckRegister, r => r.CheckNumber == "1001");
            }
            check.Dispose();
        }

        [Fact]
        public void CheckWriting_AnEditThatReplacesEveryLineKeepsOnlyTheNewLines()
        {
            // The balance and last check number are saved here so the finally block can put them
            // back.
            Main_CheckingAccounts bank;
            using (MyDatabaseContext db = company.Db())
                bank = db.Main_CheckingAccounts.Single();
            frmAddNewGLCheck check = new frmAddNewGLCheck(0);
            GLCompany.Field<C1Combo>(check, "cmbVendorName").Text = "Corner Garage";
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(check, "grdDebit");
            grid.Rows.Count = 3;
            grid[1, "accountNumber"] = "5010";
            grid[1, "accountName"] = "Cost of Goods Sold";
            grid[1, "accountAmount"] = "120.00";
            grid[1, "description"] = company.AccountId(5010).ToString();
            GLCompany.Field<C1TextBox>(check, "txtDebitTotalAmount").Text = "120.00";
            GLCompany.Answering(() => GLCompany.Call(check, "btnSave_Click", null, EventArgs.Empty));
            check.Dispose();
            long idLedger;
            using (MyDatabaseContext db = company.Db())
                idLedger = db.GL_Ledger.Single(l => l.VendorItemDesc == "Corner Garage").Id;

            // The check is opened again, its one line is deleted and a line on another account is
            // entered in its place.
            frmAddNewGLCheck edit = null;
            // Opening an existing entry passes its ledger Id; any modal window the load opens is
            // closed.
            GLCompany.Answering(() => edit = new frmAddNewGLCheck(idLedger));
            grid = GLCompany.Field<C1FlexGrid>(edit, "grdDebit");
            // The reloaded line must carry the 5010 account Id in its description, or the edit
            // below would not replace it.
            Assert.Equal(company.AccountId(5010).ToString(), grid[1, "description"]);
            // Removing row 1 drops the old line; setting the count back to 3 gives an empty row 1
            // for the new line.
            grid.Rows.Remove(1);
            grid.Rows.Count = 3;
            grid[1, "accountNumber"] = "7510";
            grid[1, "accountName"] = "Rent";
            grid[1, "accountAmount"] = "80.00";
            grid[1, "description"] = company.AccountId(7510).ToString();
            GLCompany.Field<C1TextBox>(edit, "txtDebitTotalAmount").Text = "80.00";
            GLCompany.Answering(() => GLCompany.Call(edit, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.Id == idLedger);
                var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == idLedger).ToList();
                try
                {
                    // Single fails if the old 5010 debit line survived the edit next to the new
                    // 7510 line.
                    Assert.Equal(80m, lines.Single(d => d.Credit == false).Amount);
                    Assert.Equal(company.AccountId(7510), lines.Single(d => d.Credit == false).IdAccount);
                    Assert.Equal(80m, lines.Single(d => d.Credit == true && d.IdAccount == company.AccountId(1010)).Amount);
                }
                finally
                {
                    // This removes the register row of the check and restores the bank from the
                    // snapshot, so the other check test still starts at check 1000 and balance 0.
                    db.Main_CheckRegister.DeleteAllOnSubmit(db.Main_CheckRegister.Where(r => r.Id == ledger.IdMainCheckRegister));
                    Main_CheckingAccounts after = db.Main_CheckingAccounts.Single();
                    after.AccountBalance = bank.AccountBalance;
                    after.LastCheckNumber = bank.LastCheckNumber;
                    db.GL_LedgerDetails.DeleteAllOnSubmit(lines);
                    db.GL_Ledger.DeleteOnSubmit(ledger);
                    db.SubmitChanges();
                }
            }
            edit.Dispose();
        }

        [Fact]
        public void Journals_AddsTheJournalTypedOnTheAddScreen()
        {
            frmAddNewGLJournal add = new frmAddNewGLJournal();
            GLCompany.Field<C1TextBox>(add, "txtJournalID").Text = "11";
            GLCompany.Field<C1TextBox>(add, "txtJournalName").Text = "Payroll Journal";

            GLCompany.Answering(() => GLCompany.Call(add, "btnOk_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.Equal("Payroll Journal", db.GL_Journal.Single(j => j.JournalID == "11").JournalName);
        }

        [Fact]
        public void Journals_AnEditThatTakesTheIdOfAnotherJournalIsRefused()
        {
            long id;
            using (MyDatabaseContext db = company.Db())
            {
                // Journal "21" already exists, so the edit below can try to take its ID.
                db.GL_Journal.InsertOnSubmit(new GL_Journal { JournalID = "21", JournalName = "Receipts Journal" });
                GL_Journal edited = new GL_Journal { JournalID = "22", JournalName = "Payments Journal" };
                db.GL_Journal.InsertOnSubmit(edited);
                db.SubmitChanges();
                // The Id is read after SubmitChanges, because the database assigns it on insert.
                id = edited.Id;
            }
            try
            {
                frmAddNewGLJournal edit = new frmAddNewGLJournal(id);
                // The edited journal "22" is given the ID that journal "21" already holds.
                GLCompany.Field<C1TextBox>(edit, "txtJournalID").Text = "21";

                GLCompany.Answering(() => GLCompany.Call(edit, "btnOk_Click", null, EventArgs.Empty));

                using (MyDatabaseContext db = company.Db())
                {
                    // Exactly one journal still has ID "21", and the edited row keeps "22".
                    Assert.Single(db.GL_Journal, j => j.JournalID == "21");
                    Assert.Equal("22", db.GL_Journal.Single(j => j.Id == id).JournalID);
                }

                // Its own ID is kept while the name is changed.
                GLCompany.Field<C1TextBox>(edit, "txtJournalID").Text = "22";
                // The screen stays open after the refusal, so the same form is used to save a
                // valid change.
                GLCompany.Field<C1TextBox>(edit, "txtJournalName").Text = "Payments Journal 2";
                GLCompany.Answering(() => GLCompany.Call(edit, "btnOk_Click", null, EventArgs.Empty));
                using (MyDatabaseContext db = company.Db())
                    Assert.Equal("Payments Journal 2", db.GL_Journal.Single(j => j.Id == id).JournalName);
                edit.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Both journals are removed by ID or Id, whatever the assertions found.
                    db.GL_Journal.DeleteAllOnSubmit(db.GL_Journal.Where(j => j.JournalID == "21" || j.Id == id));
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void TrialBalance_ShowsTheBalanceOfEachAccountAndPrintsIt()
        {
            frmReportTrialBalanceNew report = new frmReportTrialBalanceNew();
            // initData prepares the screen before the builder runs; any window it opens is closed.
            GLCompany.Answering(() => GLCompany.Call(report, "initData"));
            ReportOptions options = new ReportOptions { endDate = new DateTime(2026, 6, 30), optionsChosen = "" };

            var rows = (List<ReportTrialBalanceTable>)GLCompany.Call(report, "buildDataForTrialBalanceReport", options);

            // 1010 balance to 30 June: 1,000 debit from the sale minus the 400 credit for rent =
            // 600.
            Assert.Equal("600.00", rows.Single(r => r.accountNumberStr == "1010").ytdAmountStr.Trim());
            Assert.Equal("400.00", rows.Single(r => r.accountNumberStr == "7510").ytdAmountStr.Trim());
            string pdf = Path.Combine(company.Folder, "trial-balance.pdf");
            C1Report layout = new C1Report();
            // The layout is loaded from the copied Reports folder, so the saved rows can be
            // rendered without the screen's preview.
            layout.Load(VeltaTec.reportPath + VeltaTec.trialBalanceNewFileName + VeltaTec.fileExtensionXml, VeltaTec.trialBalanceNewReportName);
            layout.DataSource.Recordset = rows;
            layout.RenderToFile(pdf, FileFormatEnum.PDF);
            // A non-empty PDF shows that the layout accepts the rows as its recordset.
            Assert.True(new FileInfo(pdf).Length > 0);
        }

        [Fact]
        public void IncomeStatement_ShowsSalesAndExpensesOfThePeriodAndTheirNetIncome()
        {
            frmReportPLNew report = new frmReportPLNew();
            GLCompany.Answering(() => GLCompany.Call(report, "initData"));
            // The options cover June 2026 and choose "IS1|".
            ReportOptions options = new ReportOptions { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), optionsChosen = "IS1|" };
            // The same options are passed to GetAllAccountEntries before the rows are built.
            GLCompany.Call(report, "GetAllAccountEntries", options);

            var rows = (List<ReportPLTable>)GLCompany.Call(report, "buildDataForPLReport", options);

            // Sales can appear on more than one row, so the row with a non-zero total is picked.
            Assert.Equal(1000m, rows.Single(r => r.accountName.Trim() == "Sales" && r.fromToAccountTotal != 0).fromToAccountTotal);
            Assert.Equal(400m, rows.Single(r => r.accountName.Trim() == "Rent").fromToAccountTotal);
            // Net income is 1,000 sales minus 400 rent = 600.
            Assert.Contains(rows, r => r.fromToAccountTotal == 600m);
        }

        [Fact]
        public void BudgetComparativeStatement_PrintsTheAmountsAndPercentages()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Special symbols on; the percentage columns print when credits come first.
                GL_Setup setup = db.GL_Setup.Single();
                // Both setup flags are turned on together, and the finally block turns both off
                // again.
                setup.UseSpecialSymbols = setup.CreditFirstByDefault = true;
                // June's budget for Sales (3010) is 800; Rent has no budget row.
                db.GL_Budget.InsertOnSubmit(new GL_Budget { IdChartOfAccounts = company.AccountId(3010), IdDepartment = 0, Year = 2026, Month = 6, MonthlyAmount = 800m, YearlyAmount = 9600m });
                db.SubmitChanges();
            }
            try
            {
                frmBudgetComparativeReportOptionsNew options = null;
                GLCompany.Answering(() => options = new frmBudgetComparativeReportOptionsNew());
                GLCompany.SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));

                // Printed saves the previewed report as a PDF and returns its text as laid out by
                // pdftotext.
                string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

                // For Sales, actual 1,000 minus budget 800 gives 200, and 200 / 800 = 25.00%.
                Assert.Matches(@"Sales +1,000\.00 +800\.00 +200\.00 25\.00%", text);
                // Rent has no budget, so its variance equals the full 400 and its percentage
                // prints as 0.00%.
                Assert.Matches(@"Rent +400\.00 +0\.00 +400\.00 0\.00%", text);
                options.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    GL_Setup setup = db.GL_Setup.Single();
                    setup.UseSpecialSymbols = setup.CreditFirstByDefault = false;
                    db.GL_Budget.DeleteAllOnSubmit(db.GL_Budget);
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void BudgetComparativeStatement_ForNoDepartmentPrintsTheEntriesWithNoDepartment()
        {
            // The June rent (400.00) is booked to department 20; the cash sale (1,000.00) has none.
            using (MyDatabaseContext db = company.Db())
            {
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "20", DepartmentName = "Service" });
                db.SubmitChanges();
                // The department's Id is read back after submit and then stored on the rent lines.
                long dept = db.Main_Departments.Single(d => d.DepartmentID == "20").Id;
                long rent = db.GL_Ledger.Single(l => l.VendorItemDesc == "June rent").Id;
                // Both lines of the rent entry move to the department; the sale lines keep
                // department 0.
                foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdLedger == rent))
                    line.IdDepartment = dept;
                db.SubmitChanges();
            }
            try
            {
                frmBudgetComparativeReportOptionsNew options = null;
                GLCompany.Answering(() => options = new frmBudgetComparativeReportOptionsNew());
                GLCompany.SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
                // Pick finds the "No Department" row in the combo's data source and commits that
                // index, as a click on the list would.
                GLCompany.Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentName == "No Department");

                string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

                // Only entries with no department print, so the sale appears and Rent does not.
                Assert.Matches(@"Sales +1,000\.00", text);
                Assert.DoesNotContain("Rent", text);
                options.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Every line with a department is reset to 0, not only the rent lines, and
                    // then all departments are deleted.
                    foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdDepartment != 0))
                        line.IdDepartment = 0;
                    db.Main_Departments.DeleteAllOnSubmit(db.Main_Departments);
                    db.SubmitChanges();
                }
            }
        }
    }
}
