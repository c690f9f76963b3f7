/*
 * Checks the vendor activity report's date range, its department pages and its zero-activity
 * option, then the year-end close's refusal of a split that goes over 100 %. All of it runs on the
 * shared GL company data. The constructor adds departments 10 and 20 and vendor ACME. Check posts
 * ACME checks whose ledger ids are gathered in ledgers, and Dispose deletes those entries, then
 * every department and vendor. The year-end test fills the close-out grid by calling C1FlexGrid's
 * non-public editing methods through reflection and then resets the close date and any 2027 master
 * rows.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;
using static GL.Tests.GLCompany;

namespace GL.Tests
{
    /// <summary>
    /// The vendor activity report's months and department pages, and the year-end close's amount
    /// left after a split that goes over the total, on the company of GLCompany (June 2026: a
    /// cash sale of 1,000.00 and rent of 400.00) with departments 10 and 20 and vendor ACME (added
    /// for each test, taken away after).
    /// </summary>
    [Collection("GL company")]
    public class VendorActivityAndYearEndCloseTests : IDisposable
    {
        /// <summary>
        /// Shared fixture giving database contexts and printed-text capture.
        /// </summary>
        private readonly GLCompany company;
        /// <summary>
        /// Ledger ids posted by Check in the current test; xUnit builds a new instance for each
        /// test, so Dispose removes only that test's entries.
        /// </summary>
        private readonly List<long> ledgers = new List<long>();

        public VendorActivityAndYearEndCloseTests(GLCompany company)
        {
            this.company = company;
            using (MyDatabaseContext db = company.Db())
            {
                // Keys come from the database, so Check looks departments up by DepartmentID.
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "10", DepartmentName = "Sales" });
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "20", DepartmentName = "Service" });
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "ACME", VendorName = "Acme Supplies" });
                db.SubmitChanges();
            }
        }

        public void Dispose()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Details first, then the ledgers they reference, then every department and vendor
                // row.
                db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => ledgers.Contains(d.IdLedger.Value)));
                db.GL_Ledger.DeleteAllOnSubmit(db.GL_Ledger.Where(l => ledgers.Contains(l.Id)));
                db.Main_Departments.DeleteAllOnSubmit(db.Main_Departments);
                db.Main_Vendors.DeleteAllOnSubmit(db.Main_Vendors);
                db.SubmitChanges();
            }
        }

        /// <summary>A check to ACME debiting the account given and crediting cash (1010).</summary>
        private void Check(DateTime date, string number, double account, decimal amount, string department)
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Debits the given account and credits cash 1010 for the amount.
                GLCompany.PostEntry(db, date, "Check " + number, account, 1010, amount);
                // The newest ledger by Id is taken as the one PostEntry just wrote.
                GL_Ledger ledger = db.GL_Ledger.OrderByDescending(l => l.Id).First();
                ledger.IdVendor = db.Main_Vendors.Single(v => v.VendorID == "ACME").Id;
                ledger.CheckNumber = number;
                // A null department leaves the lines as PostEntry wrote them.
                if (department != null)
                    foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id))
                        line.IdDepartment = db.Main_Departments.Single(d => d.DepartmentID == department).Id;
                db.SubmitChanges();
                // Recorded so Dispose can delete it.
                ledgers.Add(ledger.Id);
            }
        }

        [Fact]
        public void VendorActivity_PrintsTheLastMonthOfARangeEndingOnAnEarlierDayThanItStarts()
        {
            // The check falls in the range's last month, on the 5th.
            Check(new DateTime(2026, 7, 5), "2101", 7530, 333m, null);
            frmVendorActivityReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmVendorActivityReportOptionsNew());
            // The range runs from the 20th to the 10th of the next month, so its end day is lower
            // than its start day; the check on the 5th must still print.
            SetDates(options, new DateTime(2026, 6, 20), new DateTime(2026, 7, 10));

            string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            Assert.Contains("2101", text);
            // The amount is expected in the report's grouped two-decimal format, for example
            // "333.00".
            Assert.Contains(333m.ToString("#,##0.00"), text);
            options.Dispose();
        }

        [Fact]
        public void VendorActivity_EachDepartmentsPageListsTheDebitAccountPicked()
        {
            Check(new DateTime(2026, 6, 20), "2102", 7530, 250m, "10");
            frmVendorActivityReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmVendorActivityReportOptionsNew());
            SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
            Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(options, "cmbDebitAccount"), c => c.accountNumber == 7530);
            Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(options, "cmbCreditAccount"), c => c.accountNumber == 1010);
            // "[Divisions]" is the pick that gives each department its own page.
            Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentID == "[Divisions]");

            string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            // Once in the all-departments section and once on department 10's page.
            Assert.Equal(2, Regex.Matches(text, @"\b7530\b").Count);
            options.Dispose();
        }

        [Fact]
        public void VendorActivity_SuppressVendorsWithZeroActivityLeavesOutAVendorWithNoChecks()
        {
            frmVendorActivityReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmVendorActivityReportOptionsNew());
            SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
            // No check is posted in this test, so ACME has no activity in June.
            GLCompany.Field<C1CheckBox>(options, "chkBoxSuppressVendorsWithZeroActivity").Checked = true;

            string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            // ACME must not appear anywhere in the report once zero-activity vendors are
            // suppressed.
            Assert.DoesNotContain("ACME", text);
            options.Dispose();
        }

        [Fact]
        public void YearEndClose_RefusesAnIncompleteSplitLeftByASplitThatWentOverTheTotal()
        {
            frmYearEndCloseOut close = null;
            GLCompany.Answering(() => close = new frmYearEndCloseOut());
            // Closing out the year ending December 2026 would write master rows for 2027.
            GLCompany.Field<C1DateEdit>(close, "dateYearEndMonth").Value = new DateTime(2026, 12, 31);
            // Fills txtYearEndCloseOutAmount, which the splits below are percentages of.
            GLCompany.Answering(() => GLCompany.Call(close, "btnCalculateCloseOutAmount_Click", null, EventArgs.Empty));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(close, "grdAccounts");
            if (grid.Rows.Count == 1)
                grid.Rows.Add(); // what typing into the grid's new-row template gives
            const BindingFlags flags = BindingFlags.Instance | BindingFlags.NonPublic;
            // 50 % of the close-out amount to Retained Earnings, then 60 % to Owner Capital, which goes over.
            decimal total = decimal.Parse(GLCompany.Field<C1TextBox>(close, "txtYearEndCloseOutAmount").Text);
            foreach (var split in new[] { new { Row = 1, Account = 2720.0, Percent = "50" }, new { Row = 2, Account = 2710.0, Percent = "60" } })
            {
                // Starts the non-public grid editor on the account cell of the split's row; true
                // means editing began.
                Assert.True((bool)typeof(C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, new object[] { split.Row, grid.Cols["accountNumber"].Index, null, false }));
                // The account is chosen in the cmbAccounts combo while the account cell is in
                // edit.
                Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(close, "cmbAccounts"), c => c.accountNumber == split.Account);
                // Reopens the editor on the percentage cell with the percent passed as the third
                // argument.
                Assert.True((bool)typeof(C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, new object[] { split.Row, grid.Cols["percentage"].Index, split.Percent, false }));
                // Ends the edit with false as its argument, inside Answering because the screen
                // may prompt when the split goes over.
                GLCompany.Answering(() => typeof(C1FlexGrid).GetMethod("FinishEditing", flags).Invoke(grid, new object[] { false }));
            }
            try
            {
                // Answering wraps the click, since the screen may show a message when it refuses.
                GLCompany.Answering(() => GLCompany.Call(close, "btnOk_Click", null, EventArgs.Empty));

                using (MyDatabaseContext db = company.Db())
                    Assert.Empty(db.GL_Master.Where(m => m.BeginningYear == 2027));
                // Only the 50 % split stands, so half the total is left, for example a total of
                // 1200 leaves "600.00".
                Assert.Equal((total / 2).ToString("#0.00"), GLCompany.Field<C1TextBox>(close, "txtAmountLeft").Text);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Puts the close date back to December 31 of the current year and drops any
                    // 2027 master rows, in case the close did run.
                    db.GL_YearEndClose.Single().Date = new DateTime(DateTime.Today.Year, 12, 31);
                    db.GL_Master.DeleteAllOnSubmit(db.GL_Master.Where(m => m.BeginningYear == 2027));
                    db.SubmitChanges();
                }
                close.Dispose();
            }
        }
    }
}
