/*
 * Runs jobs from GL's Activities, Chart of Accounts and Maintenance screens by building each form,
 * filling its controls through GLCompany.Field and calling its private handlers with
 * GLCompany.Call, mostly inside GLCompany.Answering so that windows a job raises get answered.
 * Results are read back from the database, the company's log file, a grid or a print preview. The
 * tests share the collection's GLCompany fixture, so several of them delete the ledger entries,
 * assets or next-year balances they add, or put dates and links back, before finishing. The budget
 * and beginning-balance tests leave their saved amounts in place.
 */
using System;
using System.Linq;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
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
        /// <summary>
        /// The shared fixture, whose company data every test in the collection reads and changes.
        /// </summary>
        private readonly GLCompany company;

        public ActivityTests(GLCompany company)
        {
            this.company = company;
        }

        /// <summary>
        /// Searches from row 1, past header row 0, for the first row whose cell in the column has
        /// the same text as the value, so passing 3010 finds a cell whose text is 3010 whatever its
        /// type. An empty cell never matches. Throwing instead of returning -1 makes a missing row
        /// fail the test at once, which the recurring-entries test relies on when it ignores the
        /// result.
        /// </summary>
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
            // The year comes from whatever the form's combo shows, and the saved budget is looked
            // up for that same year.
            int year = int.Parse(GLCompany.Field<C1Combo>(budgets, "cmbYear").Text);
            // The amount is set on the cell directly, and btnSave_Click reads it back from the
            // grid when saving.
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
            // The same pattern as the budgets, with this grid's own column names "acct" and
            // "openingBal".
            grid[Row(grid, "acct", 1010), "openingBal"] = 5000m;

            GLCompany.Answering(() => GLCompany.Call(balances, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.Equal(5000m, db.GL_Master.Single(m => m.IdChartOfAccounts == company.AccountId(1010) && m.BeginningYear == year).OpeningBalance);
        }

        [Fact]
        public void EndOfMonthBalances_OffersTheYearOfAnEarlierEntry()
        {
            // An entry from an earlier year must make the year combo offer that year. The form is
            // built after the entry is posted, and its list is read right after construction.
            using (MyDatabaseContext db = company.Db())
                GLCompany.PostEntry(db, new DateTime(2025, 2, 10), "Last year's sale", 1010, 3010, 80m);
            frmSetEndOfMonthBalances balances = new frmSetEndOfMonthBalances();
            string[] years = (string[])GLCompany.Field<C1Combo>(balances, "cmbYear").DataSource;
            balances.Dispose();
            // The entry is removed before the assertion, so a failing assertion still leaves the
            // shared ledger as it was.
            using (MyDatabaseContext db = company.Db())
            {
                GLCompany.RemoveEntries(db, "Last year's sale");
                db.SubmitChanges();
            }
            Assert.Contains("2025", years);
        }

        [Fact]
        public void YearEndClose_CarriesTheBalancesAndTheYearsIncomeIntoNextYear()
        {
            frmYearEndCloseOut close = null;
            GLCompany.Answering(() => close = new frmYearEndCloseOut());
            GLCompany.Field<C1DateEdit>(close, "dateYearEndMonth").Value = new DateTime(2026, 12, 31);
            GLCompany.Answering(() => GLCompany.Call(close, "btnCalculateCloseOutAmount_Click", null, EventArgs.Empty));
            // The close-out amount is the year's income: the 1,000.00 sale less the 400.00 rent
            // gives 600, shown as -600.00.
            Assert.Equal("-600.00", GLCompany.Field<C1TextBox>(close, "txtYearEndCloseOutAmount").Text);
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(close, "grdAccounts");
            if (grid.Rows.Count == 1)
                grid.Rows.Add(); // what typing into the grid's new-row template gives
            // The account and percentage are entered by setting the combo text and the cells, then
            // calling the private accountHandler and percentageHandler for row 1 directly.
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
                // After OK, the next year opens with 1010 at 600 (1,000.00 in, 400.00 out) and
                // 2720 holding the -600 of income, and the year-end close date moves on one year.
                Assert.Equal(600m, next.Single(m => m.IdChartOfAccounts == company.AccountId(1010)).OpeningBalance);
                Assert.Equal(-600m, next.Single(m => m.IdChartOfAccounts == company.AccountId(2720)).OpeningBalance);
                Assert.Equal(new DateTime(2027, 12, 31), db.GL_YearEndClose.Single().Date);
                // The other jobs run in the year that is still open.
                db.GL_YearEndClose.Single().Date = new DateTime(DateTime.Today.Year, 12, 31);
                db.GL_Master.DeleteAllOnSubmit(next);
                db.SubmitChanges();
            }
        }

        [Fact]
        public void FixedAssets_AddedAssetPostsItsMonthlyDepreciationToTheLedger()
        {
            frmAddNewGLFixedAsset asset = null;
            GLCompany.Answering(() => asset = new frmAddNewGLFixedAsset(0));
            GLCompany.Field<C1TextBox>(asset, "txtAssetId").Text = "101";
            GLCompany.Field<C1TextBox>(asset, "txtNameOfFixedAsset").Text = "Delivery truck";
            GLCompany.Field<C1DateEdit>(asset, "dateOfPurchased").Value = new DateTime(2026, 1, 1);
            GLCompany.Field<C1TextBox>(asset, "txtBookValue").Text = "12000";
            GLCompany.Field<C1TextBox>(asset, "txtNumberOfMonthsDepreciate").Text = "60";
            GLCompany.Field<C1Combo>(asset, "cmbDepreciationContraAccount").Text = "1010";
            GLCompany.Field<C1Combo>(asset, "cmbDepreciationExpenseAccount").Text = "7510";
            GLCompany.Field<C1TextBox>(asset, "txtResidualValue").Text = "2000";
            // Monthly depreciation is (book value - residual) / months: (12000 - 2000) / 60 =
            // 166.666..., shown as 166.67.
            GLCompany.Call(asset, "btnCalculate_Click", null, EventArgs.Empty);
            Assert.Equal("166.67", GLCompany.Field<C1TextBox>(asset, "txtMonthlyDepreciation").Text);
            // The last posting is one month before the date posted to, so exactly one month of
            // depreciation is due.
            GLCompany.Field<C1DateEdit>(asset, "dateLastPosted").Value = new DateTime(2026, 6, 30);
            GLCompany.Answering(() => GLCompany.Call(asset, "btnOk_Click", null, EventArgs.Empty));

            frmPostFixedAssetDepreciationToGL post = null;
            GLCompany.Answering(() => post = new frmPostFixedAssetDepreciationToGL());
            GLCompany.Field<C1DateEdit>(post, "dateToPost").Value = new DateTime(2026, 7, 31);
            GLCompany.Field<C1Combo>(post, "cmbNumOfDays").Text = "30";
            // The selection handler is called after the text is set, and the grid is read only
            // afterwards.
            GLCompany.Answering(() => GLCompany.Call(post, "cmbNumOfDays_SelectionChangeCommitted", null, EventArgs.Empty));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(post, "grdPost");
            Assert.Equal("Delivery truck", grid[Row(grid, "AssetName", "Delivery truck"), "AssetName"]);
            GLCompany.Call(post, "btnSelectAll_Click", null, EventArgs.Empty);
            GLCompany.Answering(() => GLCompany.Call(post, "btnPost_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                // The entry is described by the asset's name and dated on the posting date. The
                // expense account 7510 is debited and the contra account 1010 credited 166.67
                // each, and the asset's accumulated depreciation becomes that amount.
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == "Delivery truck");
                Assert.Equal(new DateTime(2026, 7, 31), ledger.EntryDate);
                var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id).ToList();
                Assert.Equal(166.67m, lines.Single(d => d.Credit == false && d.IdAccount == company.AccountId(7510)).Amount);
                Assert.Equal(166.67m, lines.Single(d => d.Credit == true && d.IdAccount == company.AccountId(1010)).Amount);
                Assert.Equal(166.67m, db.GL_Assets.Single(a => a.AssetID == "101").AccumDepreciation);
                // Only the ledger entry and its lines are deleted here; asset 101 stays.
                db.GL_LedgerDetails.DeleteAllOnSubmit(lines);
                db.GL_Ledger.DeleteOnSubmit(ledger);
                db.SubmitChanges();
            }
        }

        [Fact]
        public void FixedAssets_TheLastMonthOfDepreciationPosts()
        {
            // 1000 less a residual of 100 over 18 months is 50 a month; 850 is depreciated, so one
            // month of 50 is left.
            frmAddNewGLFixedAsset asset = null;
            GLCompany.Answering(() => asset = new frmAddNewGLFixedAsset(0));
            GLCompany.Field<C1TextBox>(asset, "txtAssetId").Text = "103";
            GLCompany.Field<C1TextBox>(asset, "txtNameOfFixedAsset").Text = "Copier";
            GLCompany.Field<C1DateEdit>(asset, "dateOfPurchased").Value = new DateTime(2025, 1, 1);
            GLCompany.Field<C1TextBox>(asset, "txtBookValue").Text = "1000";
            GLCompany.Field<C1TextBox>(asset, "txtNumberOfMonthsDepreciate").Text = "18";
            GLCompany.Field<C1Combo>(asset, "cmbDepreciationContraAccount").Text = "1010";
            GLCompany.Field<C1Combo>(asset, "cmbDepreciationExpenseAccount").Text = "7510";
            GLCompany.Field<C1TextBox>(asset, "txtResidualValue").Text = "100";
            GLCompany.Call(asset, "btnCalculate_Click", null, EventArgs.Empty);
            // Formatting 50 with "F" yields the current culture's decimal separator, e.g. 50.00,
            // as the text box shows it.
            Assert.Equal(50f.ToString("F"), GLCompany.Field<C1TextBox>(asset, "txtMonthlyDepreciation").Text);
            GLCompany.Field<C1TextBox>(asset, "txtAccumulatedDepreciation").Text = "850";
            GLCompany.Field<C1DateEdit>(asset, "dateLastPosted").Value = new DateTime(2026, 5, 31);
            GLCompany.Answering(() => GLCompany.Call(asset, "btnOk_Click", null, EventArgs.Empty));

            frmPostFixedAssetDepreciationToGL post = null;
            GLCompany.Answering(() => post = new frmPostFixedAssetDepreciationToGL());
            GLCompany.Field<C1DateEdit>(post, "dateToPost").Value = new DateTime(2026, 6, 30);
            GLCompany.Field<C1Combo>(post, "cmbNumOfDays").Text = "30";
            GLCompany.Answering(() => GLCompany.Call(post, "cmbNumOfDays_SelectionChangeCommitted", null, EventArgs.Empty));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(post, "grdPost");
            // Only the copier's row is ticked, in column 0, so no other asset in the grid is
            // posted.
            grid.SetCellCheck(Row(grid, "AssetName", "Copier"), 0, CheckEnum.Checked);
            GLCompany.Answering(() => GLCompany.Call(post, "btnPost_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                // The values are read, and the ledger, its lines and the asset are deleted before
                // the assertions, so a failure still cleans up. SingleOrDefault lets a run that
                // posted nothing reach the assertions with an empty list. The expected result is
                // 850 + 50 = 900 accumulated and two lines of 50, the debit and the credit.
                GL_Assets copier = db.GL_Assets.Single(a => a.AssetID == "103");
                GL_Ledger ledger = db.GL_Ledger.SingleOrDefault(l => l.VendorItemDesc == "Copier");
                var lines = ledger == null ? new System.Collections.Generic.List<GL_LedgerDetails>() : db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id).ToList();
                decimal accumulated = copier.AccumDepreciation.Value;
                db.GL_LedgerDetails.DeleteAllOnSubmit(lines);
                if (ledger != null) db.GL_Ledger.DeleteOnSubmit(ledger);
                db.GL_Assets.DeleteOnSubmit(copier);
                db.SubmitChanges();
                Assert.Equal(900m, accumulated);
                Assert.Equal(new[] { 50m, 50m }, lines.Select(d => d.Amount.Value));
            }
        }

        [Fact]
        public void RecurringEntries_PostsTheCheckedEntryToTheLedger()
        {
            // The entry is stored as its add screen would store it (that screen's texts are hidden).
            long id;
            // The header is submitted first so entry.Id is set before the details refer to it. The
            // details are a 400 debit on 7510 and a 400 credit on 1010, both with department 0.
            using (MyDatabaseContext db = company.Db())
            {
                GL_RecurringEntries entry = new GL_RecurringEntries { EntryDate = new DateTime(2026, 7, 1), CheckNumber = "", TotalAmount = 400m, VendorItemDesc = "July rent", AdditionalEntryDesc = "" };
                db.GL_RecurringEntries.InsertOnSubmit(entry);
                db.SubmitChanges();
                id = entry.Id;
                db.GL_RecurringEntriesDetails.InsertOnSubmit(new GL_RecurringEntriesDetails { IdRecurringEntries = id, IdAccount = company.AccountId(7510), Amount = 400m, Credit = false, IdDepartment = 0 });
                db.GL_RecurringEntriesDetails.InsertOnSubmit(new GL_RecurringEntriesDetails { IdRecurringEntries = id, IdAccount = company.AccountId(1010), Amount = 400m, Credit = true, IdDepartment = 0 });
                db.SubmitChanges();
            }
            frmPostRecurringEntriesToGL post = null;
            GLCompany.Answering(() => post = new frmPostRecurringEntriesToGL());
            GLCompany.Field<C1DateEdit>(post, "dateToPost").Value = new DateTime(2026, 7, 31);
            // The days text is set to 0 and its handler called before the grid is read.
            GLCompany.Field<C1Combo>(post, "cmbNumOfDays").Text = "0";
            GLCompany.Answering(() => GLCompany.Call(post, "cmbNumOfDays_SelectionChangeCommitted", null, EventArgs.Empty));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(post, "grdPost");
            // The result is unused; Row throws if July rent is not listed.
            Row(grid, "vendorItemDesc", "July rent");
            GLCompany.Call(post, "btnSelectAll_Click", null, EventArgs.Empty);
            GLCompany.Answering(() => GLCompany.Call(post, "btnPost_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == "July rent");
                var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id).ToList();
                Assert.Equal(400m, lines.Single(d => d.Credit == false && d.IdAccount == company.AccountId(7510)).Amount);
                Assert.Equal(400m, lines.Single(d => d.Credit == true && d.IdAccount == company.AccountId(1010)).Amount);
                // Posting must link the recurring entry to the new ledger through IdLedger.
                Assert.Equal(ledger.Id, db.GL_RecurringEntries.Single(r => r.Id == id).IdLedger);
                db.GL_LedgerDetails.DeleteAllOnSubmit(lines);
                // The link is cleared and submitted before the ledger is deleted in a second
                // submit, so the recurring entry no longer refers to the row being removed.
                db.GL_RecurringEntries.Single(r => r.Id == id).IdLedger = null;
                db.SubmitChanges();
                db.GL_Ledger.DeleteOnSubmit(db.GL_Ledger.Single(l => l.Id == ledger.Id));
                db.SubmitChanges();
            }
        }

        [Fact]
        public void BlankChecks_PreviewOneCheckOnOnePage()
        {
            frmGLPrintBlankCheckOptions options = null;
            GLCompany.Answering(() => options = new frmGLPrintBlankCheckOptions());
            GLCompany.Field<C1Combo>(options, "cmbCheckingAccount").Text = "First Bank";
            GLCompany.Field<C1DateEdit>(options, "dtCheckDate").Value = new DateTime(2026, 12, 14);
            GLCompany.Field<C1TextBox>(options, "txtCheckNumber").Text = "1001";
            GLCompany.Field<C1TextBox>(options, "txtNumberOfChecksToPrint").Text = "1";
            // Stays -1 if no preview window is ever seen, so the assertion fails instead of
            // passing on a default.
            int pages = -1;
            using (var timer = new System.Windows.Forms.Timer { Interval = 150 })
            {
                // The preview window shows the check pages; they are counted before it is closed.
                timer.Tick += (sender, e) =>
                {
                    // A WinForms Timer ticks on the UI thread's message loop, which keeps running
                    // while the modal preview is shown. Every 150 ms the tick can find the open
                    // preview, read its page count and close it, letting the button handler
                    // return. ToList copies the forms because closing one changes OpenForms.
                    foreach (var preview in System.Windows.Forms.Application.OpenForms.OfType<CoolPrintPreview.CoolPrintPreviewDialog>().ToList())
                    {
                        pages = preview.Controls.OfType<CoolPrintPreview.CoolPrintPreviewControl>().Single().PageCount;
                        preview.Close();
                    }
                };
                timer.Start();
                GLCompany.Answering(() => GLCompany.Call(options, "btnCheckPreview_Click", null, EventArgs.Empty));
            }

            Assert.Equal(1, pages);
        }

        [Fact]
        public void PrintBankStatements_ListsTheStatementsKeptForAnAccount()
        {
            // The start gives the company its statement folder; a statement is kept in it as
            // 20_<date processed>_<account number>.
            string folder = company.Folder + "/Companies/01/BankRec/BankRecTEMP";
            // The folder must already exist. The statement folder for account 1010 is created
            // before the form is built, and the form's grid is read right after construction.
            Assert.True(System.IO.Directory.Exists(folder));
            System.IO.Directory.CreateDirectory(folder + "/20_2026-06-30_1010");

            frmPrintBankRecStatements statements = null;
            GLCompany.Answering(() => statements = new frmPrintBankRecStatements());

            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(statements, "grdPrintBankRec");
            int row = Row(grid, "accountNumber", "1010");
            Assert.Equal("Cash - General", grid[row, "accountName"]);
            grid.SetCellCheck(row, grid.Cols["checkBox"].Index, CheckEnum.Checked);
            // With the 1010 row ticked, GetInfoFromGrdPrintBankRec must return the folder name
            // created above.
            Assert.Equal("20_2026-06-30_1010", ((BankRecPrintingTable)GLCompany.Call(statements, "GetInfoFromGrdPrintBankRec")).directoryName);
        }

        [Fact]
        public void PurgeGLData_DeletesTheEntriesUpToTheYearTyped()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // The ledger is submitted first so old.Id exists for its single 300 debit line.
                GL_Ledger old = new GL_Ledger { EntryDate = new DateTime(2024, 3, 1), VendorItemDesc = "Old rent", TotalAmount = 300m, CheckNumber = "", CreateDate = new DateTime(2024, 3, 1) };
                db.GL_Ledger.InsertOnSubmit(old);
                db.SubmitChanges();
                db.GL_LedgerDetails.InsertOnSubmit(new GL_LedgerDetails { IdLedger = old.Id, IdAccount = company.AccountId(7510), Amount = 300m, Credit = false, Cleared = false, IdDepartment = 0 });
                db.SubmitChanges();
            }
            frmPurgeGLData purge = null;
            GLCompany.Answering(() => purge = new frmPurgeGLData());
            // Purging through 2025 should remove the 2024 entry and its line but keep the
            // fixture's later entries, the rent among them. The check on 300 assumes no other line
            // has that amount.
            GLCompany.Field<C1TextBox>(purge, "txtYear").Text = "2025";

            GLCompany.Answering(() => GLCompany.Call(purge, "btnOk_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                Assert.DoesNotContain(db.GL_Ledger, l => l.VendorItemDesc == "Old rent");
                Assert.DoesNotContain(db.GL_LedgerDetails, d => d.Amount == 300m);
                Assert.Contains(db.GL_Ledger, l => l.VendorItemDesc == "June rent");
            }
        }

        [Fact]
        public void DatabaseMaintenance_LogsAnEntryWhoseDebitsAndCreditsDoNotBalance()
        {
            long id;
            using (MyDatabaseContext db = company.Db())
            {
                // One 50 debit with no credit puts the entry out of balance.
                GL_Ledger broken = new GL_Ledger { EntryDate = new DateTime(2026, 5, 2), VendorItemDesc = "Half entry", TotalAmount = 50m, CheckNumber = "", CreateDate = new DateTime(2026, 5, 2) };
                db.GL_Ledger.InsertOnSubmit(broken);
                db.SubmitChanges();
                id = broken.Id;
                db.GL_LedgerDetails.InsertOnSubmit(new GL_LedgerDetails { IdLedger = id, IdAccount = company.AccountId(7510), Amount = 50m, Credit = false, Cleared = false, IdDepartment = 0 });
                db.SubmitChanges();
            }
            frmDatabaseMaintenance maintenance = new frmDatabaseMaintenance();

            GLCompany.Answering(() => GLCompany.Call(maintenance, "DatabaseMaintenanceHandler"));

            // Maintenance writes what it finds to the company's log file, which must name the
            // entry and its 50 debit.
            string log = System.IO.File.ReadAllText(company.Folder + "/Companies/01_AppLog.txt");
            Assert.Contains("Half entry", log);
            Assert.Contains("Out Of Balance : /Debit = 50", log);
            using (MyDatabaseContext db = company.Db())
            {
                db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == id));
                db.GL_Ledger.DeleteOnSubmit(db.GL_Ledger.Single(l => l.Id == id));
                db.SubmitChanges();
            }
        }

        /// <summary>Runs a job, answering Yes to the questions it asks (other modal windows are closed).</summary>
        private static void AnsweringYes(Action job)
        {
            // Unlike GLCompany.Answering, this looks for a Yes button only among each modal form's
            // top-level controls and closes forms without one. The tick runs on the UI thread
            // while job waits in a modal loop, and the timer is disposed once job returns. ToList
            // copies the open forms because clicking or closing changes the collection.
            using (var timer = new System.Windows.Forms.Timer { Interval = 150 })
            {
                timer.Tick += (sender, e) =>
                {
                    foreach (var form in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().Where(f => f.Modal).ToList())
                    {
                        var yes = form.Controls.OfType<System.Windows.Forms.Button>().FirstOrDefault(b => b.Text.Replace("&", "") == "Yes");
                        if (yes != null) yes.PerformClick(); else form.Close();
                    }
                };
                timer.Start();
                job();
            }
        }

        [Fact]
        public void ResetFlags_ListsTheEntriesAndResetsTheFlagOfTheOneTickedOff()
        {
            using (MyDatabaseContext db = company.Db())
            {
                foreach (GL_LedgerDetails d in db.GL_LedgerDetails.Where(d => d.IdAccount == company.AccountId(1010)))
                    d.Cleared = true;
                db.SubmitChanges();
            }
            // Options limits the reset to the test month and to account 1010 alone.
            var options = new Options { startDate = new DateTime(2026, 6, 1), endDate = new DateTime(2026, 6, 30), startAccountNumber = 1010, endAccountNumber = 1010 };
            frmBankReconciliationResetFlags reset = null;
            GLCompany.Answering(() => reset = new frmBankReconciliationResetFlags(options));
            // Deposits are in the debits grid and checks in the credits grid; the test reads the
            // deposits, calls Next, then reads the checks.
            C1FlexGrid deposits = GLCompany.Field<C1FlexGrid>(reset, "grdBankReconcilationDebits"), checks = GLCompany.Field<C1FlexGrid>(reset, "grdBankReconcilationCredits");
            // Joins the displayed text of row 1's four columns with "|". The expected strings
            // format the date and amount with the current culture ("d", "N2"), so they match in
            // any culture.
            Func<C1FlexGrid, string> shown = grid => string.Join("|", new[] { "Cleared", "EntryDate", "Description", "Amount" }.Select(c => grid.GetDataDisplay(1, c)));

            Assert.Equal("True|" + new DateTime(2026, 6, 15).ToString("d") + "|Cash sale|" + 1000m.ToString("N2"), shown(deposits));
            GLCompany.Call(reset, "btnNext_Click", null, EventArgs.Empty);
            Assert.Equal("True|" + new DateTime(2026, 6, 15).ToString("d") + "|June rent|" + 400m.ToString("N2"), shown(checks));
            // ToggleCheck is a non-public grid member called by name on the grid itself, turning
            // off row 1's Cleared tick.
            GLCompany.Call(checks, "ToggleCheck", 1, checks.Cols["Cleared"].Index); // the tick clicked off
            // OK asks for confirmation, which AnsweringYes answers with Yes.
            AnsweringYes(() => GLCompany.Call(reset, "btnOk_Click", null, EventArgs.Empty));

            // Ordered by Id, the June 1010 lines must show the sale still cleared and the rent
            // uncleared, so only the unticked row is reset.
            using (MyDatabaseContext db = company.Db())
                Assert.Equal("Cash sale True,June rent False", string.Join(",", db.GL_LedgerDetails.Where(d => d.IdAccount == company.AccountId(1010) && d.GL_Ledger.EntryDate.Value.Month == 6)
                    .OrderBy(d => d.Id).Select(d => d.GL_Ledger.VendorItemDesc + " " + d.Cleared)));
        }

        [Fact]
        public void CustomizeReports_TheTitleSavedForAReportIsShownWhenItIsChosenAgain()
        {
            // Opens the selection screen, picks its first report, calls OK, disposes the
            // selection, and returns the last frmCustomizeReport open, the one OK just opened.
            Func<frmCustomizeReport> choose = () =>
            {
                frmCustomizeReportsSelection selection = null;
                GLCompany.Answering(() => selection = new frmCustomizeReportsSelection());
                GLCompany.Field<C1Combo>(selection, "cmbReportSelection").SelectedIndex = 0; // GENERAL LEDGER
                GLCompany.Answering(() => GLCompany.Call(selection, "btnOK_Click", null, EventArgs.Empty));
                selection.Dispose();
                return System.Windows.Forms.Application.OpenForms.OfType<frmCustomizeReport>().Last();
            };
            frmCustomizeReport customize = choose();
            GLCompany.Field<C1TextBox>(customize, "txtTitle").Text = "Ledger for the bank";
            GLCompany.Answering(() => GLCompany.Call(customize, "btnSave_Click", null, EventArgs.Empty));
            customize.Dispose();

            customize = choose();

            // The saved title is expected back in capitals when the report is chosen again.
            Assert.Equal("LEDGER FOR THE BANK", GLCompany.Field<C1TextBox>(customize, "txtTitle").Text);
            customize.Dispose();
        }

        [Fact]
        public void MonthlyBudgets_SavesTheAmountTypedForAnAccountAndMonth()
        {
            frmSetMonthlyBudgets budgets = null;
            GLCompany.Answering(() => budgets = new frmSetMonthlyBudgets());
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(budgets, "grdAccounts");
            int year = int.Parse(GLCompany.Field<C1Combo>(budgets, "cmbYear").Text);
            // The amount is set on row 7510's balance cell, and the saved row is then looked up
            // for month 1 of the combo's year.
            grid[Row(grid, "accountNumber", 7510), "balance"] = 400m;

            GLCompany.Answering(() => GLCompany.Call(budgets, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.Equal(400m, db.GL_Budget.Single(b => b.IdChartOfAccounts == company.AccountId(7510) && b.Year == year && b.Month == 1).MonthlyAmount);
        }
    }
}
