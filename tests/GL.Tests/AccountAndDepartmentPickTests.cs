/*
 * Checks that accounts and departments chosen from combo lists on GL report options, the year-end
 * close grid and the reset-flags screens reach the printed report or the stored data. Each test
 * builds its form, sets dates and picks list rows through GLCompany's static helpers, calls the
 * form's OK handler directly, and reads either the printed text or the database. The collection
 * shares one GLCompany fixture, so the constructor adds two departments and two vendors before
 * each test and Dispose puts ledger lines back to no department and not cleared, then removes
 * every department and vendor. Tests that add ledger entries or next-year balances delete them
 * themselves.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;
using static GL.Tests.GLCompany;

namespace GL.Tests
{
    /// <summary>
    /// Accounts and departments picked from the lists of the account activity, vendor activity and
    /// balance sheet options, the year-end close grid and the reset flags screen, on the company of
    /// GLCompany (June 2026: a cash sale of 1,000.00 on 1010 and rent of 400.00 paid from 1010)
    /// with departments 10 and 20 and vendors ACME and BOLT (added for each test, taken away after).
    /// </summary>
    [Collection("GL company")]
    public class AccountAndDepartmentPickTests : IDisposable
    {
        /// <summary>
        /// The shared fixture; its data persists across every test in the collection, which is why
        /// each test undoes what it adds.
        /// </summary>
        private readonly GLCompany company;

        public AccountAndDepartmentPickTests(GLCompany company)
        {
            this.company = company;
            // Departments and vendors go in with one SubmitChanges before each test, so the pick
            // lists the forms build include them.
            using (MyDatabaseContext db = company.Db())
            {
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "10", DepartmentName = "Sales" });
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "20", DepartmentName = "Service" });
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "ACME", VendorName = "Acme Supplies" });
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "BOLT", VendorName = "Bolt Hardware" });
                db.SubmitChanges();
            }
        }

        public void Dispose()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Only lines a test changed are touched: any with a department or the cleared flag
                // go back to department 0 and uncleared, the state the other tests expect.
                foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdDepartment != 0 || d.Cleared == true))
                {
                    line.IdDepartment = 0;
                    line.Cleared = false;
                }
                // Deletes all departments and vendors in the tables, not only the four the
                // constructor added.
                db.Main_Departments.DeleteAllOnSubmit(db.Main_Departments);
                db.Main_Vendors.DeleteAllOnSubmit(db.Main_Vendors);
                db.SubmitChanges();
            }
        }

        /// <summary>Books the lines of the entry described so to a department (its code).</summary>
        private void BookTo(string entry, string department)
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Single throws unless exactly one department has the code and exactly one ledger
                // entry has the description, so the fixture's descriptions must stay unique. Every
                // detail line of the entry, debit and credit alike, gets the department's Id, not
                // its code.
                long dept = db.Main_Departments.Single(d => d.DepartmentID == department).Id;
                long ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == entry).Id;
                foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdLedger == ledger))
                    line.IdDepartment = dept;
                db.SubmitChanges();
            }
        }

        /// <summary>
        /// Formats with group separators and two decimals to match the printed amounts, e.g. 1000m
        /// gives 1,000.00 in a culture that groups with commas.
        /// </summary>
        private static string Amount(decimal amount) => amount.ToString("#,##0.00");

        [Fact]
        public void AccountActivity_PrintsTheAccountPickedForAllDepartmentsAndForTheDepartmentPicked()
        {
            // Only the rent goes to department 20, so the pass without a department should list
            // both the sale and the rent on 1010, and the pass with department 20 only the rent.
            BookTo("June rent", "20");
            var printed = new List<string>();
            foreach (bool department in new[] { false, true })
            {
                frmAccountActivityReportOptionsNew options = null;
                // The form is built inside Answering, which answers any window its constructor
                // raises.
                GLCompany.Answering(() => options = new frmAccountActivityReportOptionsNew());
                SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
                Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(options, "cmbAccountID"), c => c.accountNumber == 1010);
                if (department)
                    Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentID == "20");
                // btnOk_Click is called directly with a null sender, and Printed returns the
                // report text produced during that call; a fresh form is built on each pass.
                printed.Add(company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty)));
                options.Dispose();
            }

            Assert.Contains("Cash sale", printed[0]);
            Assert.Contains(Amount(1000m), printed[0]);
            Assert.Contains("June rent", printed[0]);
            Assert.Contains(Amount(400m), printed[0]);
            Assert.Contains("June rent", printed[1]);
            Assert.DoesNotContain("Cash sale", printed[1]);
        }

        [Fact]
        public void VendorActivity_PrintsTheLinesOfTheDebitAndCreditAccountsPicked()
        {
            var ledgers = new List<long>();
            using (MyDatabaseContext db = company.Db())
            {
                // Two checks are posted, each debiting its own expense account and crediting 1010.
                // The newest ledger by Id is taken as the one just posted and gets the vendor and
                // check number. The Ids are kept so the finally block removes both entries even
                // when an assertion fails.
                foreach (var check in new[] { new { Vendor = "ACME", Number = "2001", Account = 7530.0, Amount = 250m }, new { Vendor = "BOLT", Number = "2002", Account = 7540.0, Amount = 80m } })
                {
                    GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "Check " + check.Number, check.Account, 1010, check.Amount);
                    GL_Ledger ledger = db.GL_Ledger.OrderByDescending(l => l.Id).First();
                    ledger.IdVendor = db.Main_Vendors.Single(v => v.VendorID == check.Vendor).Id;
                    ledger.CheckNumber = check.Number;
                    db.SubmitChanges();
                    ledgers.Add(ledger.Id);
                }
            }
            try
            {
                frmVendorActivityReportOptionsNew options = null;
                GLCompany.Answering(() => options = new frmVendorActivityReportOptionsNew());
                SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
                // The debit account's lines (Acme's 7530) and the credit account's (both checks' 1010).
                Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(options, "cmbDebitAccount"), c => c.accountNumber == 7530);
                Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(options, "cmbCreditAccount"), c => c.accountNumber == 1010);

                string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

                // Both checks are expected: Acme's through the debit account 7530 and Bolt's
                // through the credit account 1010 that the two share.
                Assert.Contains("7530", text);
                Assert.Contains("2001", text);
                Assert.Contains(Amount(250m), text);
                Assert.Contains("2002", text);
                Assert.Contains(Amount(80m), text);
                options.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // The detail lines are deleted in the same submit as their ledgers.
                    db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => ledgers.Contains(d.IdLedger.Value)));
                    db.GL_Ledger.DeleteAllOnSubmit(db.GL_Ledger.Where(l => ledgers.Contains(l.Id)));
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void BalanceSheet_PrintsThePickedDepartmentsEntriesOnly()
        {
            // Each entry goes to its own department, so picking 10 must show the sale's 1,000.00
            // on Cash - General and no 400.00.
            BookTo("Cash sale", "10");
            BookTo("June rent", "20");
            frmBalanceSheetReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmBalanceSheetReportOptionsNew());
            GLCompany.Field<C1DateEdit>(options, "dateAsOf").Value = new DateTime(2026, 6, 30);
            Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentID == "10");

            string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            Assert.Contains("Cash - General", text);
            Assert.Contains(Amount(1000m), text);
            Assert.DoesNotContain(Amount(400m), text);
            options.Dispose();
        }

        [Fact]
        public void BalanceSheet_PrintsTheEntriesWithNoDepartmentForNoDepartmentAndTheDepartmentsForAllDepartments()
        {
            BookTo("June rent", "20");
            var printed = new List<string>();
            foreach (string pick in new[] { "NO DEPARTMENT", "ALL DEPARTMENTS" })
            {
                frmBalanceSheetReportOptionsNew options = null;
                GLCompany.Answering(() => options = new frmBalanceSheetReportOptionsNew());
                GLCompany.Field<C1DateEdit>(options, "dateAsOf").Value = new DateTime(2026, 6, 30);
                // The two picks are rows of the department list matched by name, not departments
                // added by the constructor. With the rent in 20 and the sale in none, NO
                // DEPARTMENT must show 1,000.00 without 400.00, and ALL DEPARTMENTS must include
                // 400.00.
                Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentName == pick);
                printed.Add(company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty)));
                options.Dispose();
            }

            Assert.Contains(Amount(1000m), printed[0]);
            Assert.DoesNotContain(Amount(400m), printed[0]);
            Assert.Contains(Amount(400m), printed[1]);
        }

        [Fact]
        public void YearEndClose_CarriesTheYearsIncomeToTheEquityAccountPickedInTheGrid()
        {
            frmYearEndCloseOut close = null;
            GLCompany.Answering(() => close = new frmYearEndCloseOut());
            GLCompany.Field<C1DateEdit>(close, "dateYearEndMonth").Value = new DateTime(2026, 12, 31);
            GLCompany.Answering(() => GLCompany.Call(close, "btnCalculateCloseOutAmount_Click", null, EventArgs.Empty));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(close, "grdAccounts");
            // A grid holding only its header row gets one data row, so row 1 exists to edit.
            if (grid.Rows.Count == 1)
                grid.Rows.Add(); // what typing into the grid's new-row template gives
            const BindingFlags flags = BindingFlags.Instance | BindingFlags.NonPublic;
            // StartEditing is a non-public C1FlexGrid method reached by reflection and must return
            // true. It opens the editor on row 1's account cell, so the pick below goes through
            // cmbAccounts while it edits the grid, and the account name is expected to fill in
            // from it.
            Assert.True((bool)typeof(C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, new object[] { 1, grid.Cols["accountNumber"].Index, null, false }));
            Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(close, "cmbAccounts"), c => c.accountNumber == 2720);
            Assert.Equal("Retained Earnings", grid[1, "accountName"]);
            // The percentage editor opens with "100" as its text, and FinishEditing commits it
            // inside Answering in case the commit raises a window.
            Assert.True((bool)typeof(C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, new object[] { 1, grid.Cols["percentage"].Index, "100", false }));
            GLCompany.Answering(() => typeof(C1FlexGrid).GetMethod("FinishEditing", flags).Invoke(grid, new object[] { false }));

            GLCompany.Answering(() => GLCompany.Call(close, "btnOk_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                var next = db.GL_Master.Where(m => m.BeginningYear == 2027).ToList();
                // The year's income of 600, the 1,000.00 sale less the 400.00 rent, is carried to
                // 2720 as a credit and stored as -600.
                Assert.Equal(-600m, next.Single(m => m.IdChartOfAccounts == company.AccountId(2720)).OpeningBalance);
                // The other jobs run in the year that is still open.
                db.GL_YearEndClose.Single().Date = new DateTime(DateTime.Today.Year, 12, 31);
                db.GL_Master.DeleteAllOnSubmit(next);
                db.SubmitChanges();
            }
        }

        [Fact]
        public void ResetFlags_ClearsTheFlagsOfTheCashAccountPickedFromTheList()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Every 1010 line is flagged cleared so the reset has something to undo; Dispose
                // clears the flags again whatever the outcome.
                foreach (GL_LedgerDetails d in db.GL_LedgerDetails.Where(d => d.IdAccount == company.AccountId(1010)))
                    d.Cleared = true;
                db.SubmitChanges();
            }
            frmBankReconciliationResetFlagsInfo info = new frmBankReconciliationResetFlagsInfo();
            SetDates(info, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
            Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(info, "cmbCashAccountNumber"), c => c.accountNumber == 1010);

            // The reset window: Clear All on the deposits, Next, Clear All on the checks, OK, Yes.
            Answering(() => GLCompany.Call(info, "btnOk_Click", null, EventArgs.Empty), f =>
            {
                // The handler runs for each window the OK handler opens. The reset window gets its
                // four button handlers called in order, a window with a Yes button gets that
                // button clicked (its text is compared with & removed, since & only marks the
                // access key), and any other window is closed.
                if (f is frmBankReconciliationResetFlags)
                    foreach (string button in new[] { "btnClearAll_Click", "btnNext_Click", "btnClearAll_Click", "btnOk_Click" })
                        GLCompany.Call(f, button, null, EventArgs.Empty);
                else if (All(f).OfType<Button>().Any(b => b.Text.Replace("&", "") == "Yes"))
                    All(f).OfType<Button>().First(b => b.Text.Replace("&", "") == "Yes").PerformClick();
                else
                    f.Close();
            });

            // Once both Clear All steps are confirmed, every 1010 line must end uncleared.
            using (MyDatabaseContext db = company.Db())
                Assert.All(db.GL_LedgerDetails.Where(d => d.IdAccount == company.AccountId(1010)).ToList(), d => Assert.False(d.Cleared));
            info.Dispose();
        }
    }
}
