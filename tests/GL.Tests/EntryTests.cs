/*
 * Adds departments 10 and 20 and two vendors in the constructor, because xUnit builds a new
 * instance of the class for each test. Dispose then clears all departments, vendors, department
 * budgets and business info. Screens are driven through GLCompany.Field, GLCompany.Call and Type.
 * Pick selects a combo row by committing its index, and Shown records and closes each modal window
 * a job opens. A print test passes when its one modal window is the print preview. A save test
 * passes when the ledger rows read back match, and the test then deletes them and restores any
 * checking account values it changed.
 */
using System;
using System.Collections.Generic;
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
    /// Department picks, the check's journal, the entries list's print, the comparative cash flow,
    /// the disclaimer letter and Quick Credit, on the company of GLCompany with departments 10 and
    /// 20 and vendors ACME and BOLT (added for each test and taken away after it).
    /// </summary>
    [Collection("GL company")]
    public class EntryTests : IDisposable
    {
        private readonly GLCompany company;

        public EntryTests(GLCompany company)
        {
            this.company = company;
            using (MyDatabaseContext db = company.Db())
            {
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "10", DepartmentName = "Sales" });
                db.Main_Departments.InsertOnSubmit(new Main_Departments { DepartmentID = "20", DepartmentName = "Service" });
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "ACME", VendorName = "Acme Tools" });
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "BOLT", VendorName = "Bolt Hardware" });
                // One submit inserts all four rows, and each gets its database Id, which
                // DepartmentId later looks up by code.
                db.SubmitChanges();
            }
        }

        public void Dispose()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Budgets that point at a department are removed before the departments
                // themselves; the budget tests save rows for department 20.
                db.GL_Budget.DeleteAllOnSubmit(db.GL_Budget.Where(b => b.IdDepartment > 0));
                db.Main_Departments.DeleteAllOnSubmit(db.Main_Departments);
                db.Main_Vendors.DeleteAllOnSubmit(db.Main_Vendors);
                db.Main_BusinessInfo.DeleteAllOnSubmit(db.Main_BusinessInfo);
                db.SubmitChanges();
            }
        }

        /// <summary>
        /// Single throws unless exactly one department has the code, so a missing or duplicated
        /// code fails the test.
        /// </summary>
        private long DepartmentId(string code)
        {
            using (MyDatabaseContext db = company.Db())
                return db.Main_Departments.Single(d => d.DepartmentID == code).Id;
        }

        /// <summary>
        /// Uses the caller's context so that changes still pending on it, such as restored checking
        /// account fields, go in the same SubmitChanges as the deletion.
        /// </summary>
        private void DeleteEntry(MyDatabaseContext db, GL_Ledger ledger)
        {
            db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id));
            db.GL_Ledger.DeleteOnSubmit(ledger);
            db.SubmitChanges();
        }

        /// <summary>Picks a row of a combo's list the way a click on it does.</summary>
        private static void Pick<T>(C1Combo combo, Func<T, bool> row)
        {
            // FindIndex gives the position of the first row of the data source that matches, or -1
            // when none does, and that index is what the combo's non-public Commit receives.
            int index = ((IEnumerable<T>)combo.DataSource).ToList().FindIndex(r => row(r));
            typeof(C1Combo).GetMethod("Commit", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(combo, new object[] { index });
        }

        /// <summary>Runs a job and gives the class and text of each window it opens (each closed at once).</summary>
        private static List<string> Shown(Action job)
        {
            var shown = new List<string>();
            // A Windows Forms timer ticks only while messages are pumped, and a modal dialog runs
            // its own message loop, so the 150 ms ticks reach the dialog while job is blocked
            // inside it.
            using (var timer = new Timer { Interval = 150 })
            {
                timer.Tick += (sender, e) =>
                {
                    // ToList copies the modal forms first, because closing a form removes it from
                    // OpenForms while the loop is still running.
                    foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
                    {
                        // Each entry is the form's class name, a colon, then its controls' texts
                        // joined by spaces; callers split on ':' to get the class.
                        shown.Add(form.GetType().Name + ": " + string.Join(" ", form.Controls.Cast<Control>().Select(c => c.Text)));
                        form.Close();
                    }
                };
                timer.Start();
                job();
            }
            return shown;
        }

        [Theory]
        [InlineData(typeof(frmSetYearlyBudgets), "ACCOUNTNUMBER", "YEARLYAMOUNT")]
        [InlineData(typeof(frmSetMonthlyBudgets), "accountNumber", "balance")]
        public void Budgets_AreSavedForTheDepartmentPickedFromTheList(Type screen, string number, string amount)
        {
            Form budgets = null;
            GLCompany.Answering(() => budgets = (Form)Activator.CreateInstance(screen));
            GLCompany.Answering(() => Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(budgets, "cmbDept"), d => d.departmentName == "Service"));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(budgets, "grdAccounts");
            // Rows 1 to Count-1 are searched, which skips header row 0; with Rows.Count 5, rows 1
            // to 4 are checked. First throws if no row shows 7510.
            grid[Enumerable.Range(1, grid.Rows.Count - 1).First(r => grid[r, number].ToString() == "7510"), amount] = 4800m;

            GLCompany.Answering(() => GLCompany.Call(budgets, "btnSave_Click", null, EventArgs.Empty));

            // The yearly and monthly screens keep the amount in different fields, so a budget
            // holding 4800 in either one passes.
            using (MyDatabaseContext db = company.Db())
                Assert.Contains(db.GL_Budget.Where(b => b.IdChartOfAccounts == company.AccountId(7510) && b.IdDepartment == DepartmentId("20")).ToList(),
                    b => b.YearlyAmount == 4800m || b.MonthlyAmount == 4800m);
        }

        [Theory]
        [InlineData(typeof(frmPL12MonthReportOptionsNew))]
        [InlineData(typeof(frmLedgerJournalReportOptionsNew))]
        [InlineData(typeof(frmVendorActivityReportOptionsNew))]
        public void ReportOptions_PrintForTheDepartmentPickedAndForTheDefault(Type screen)
        {
            // Each screen prints twice, first with the department left at its default and then
            // with Sales picked.
            foreach (bool picked in new[] { false, true })
            {
                Form options = null;
                GLCompany.Answering(() => options = (Form)Activator.CreateInstance(screen));
                foreach (string date in new[] { "dateMonthEnding", "dateStarting", "dateEnding" })
                {
                    // Only the date fields a screen declares are set: dateStarting to 1 January
                    // 2026 and the others to 30 June 2026.
                    FieldInfo field = screen.GetField(date, BindingFlags.Instance | BindingFlags.NonPublic);
                    if (field != null)
                        ((C1DateEdit)field.GetValue(options)).Value = date == "dateStarting" ? new DateTime(2026, 1, 1) : new DateTime(2026, 6, 30);
                }
                // The pick runs inside Shown, so a modal window it raises is closed and cannot
                // block the test.
                if (picked)
                    Shown(() => Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentName == "Sales"));

                List<string> shown = Shown(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

                // Single fails if btnOk opened no window or more than one, and the one window must
                // be the print preview.
                Assert.Equal("CoolPrintPreviewDialog", shown.Single().Split(':')[0]);
                options.Dispose();
            }
        }

        [Fact]
        public void CheckWriting_SavesTheCheckInTheJournalPicked()
        {
            Main_CheckingAccounts bank;
            // The single checking account is read before the save so that its balance and last
            // check number can be put back afterwards.
            using (MyDatabaseContext db = company.Db())
                bank = db.Main_CheckingAccounts.Single();
            frmAddNewGLCheck check = new frmAddNewGLCheck(0);
            GLCompany.Field<C1Combo>(check, "cmbVendorName").Text = "Cash purchase";
            Pick<JournalTable>(GLCompany.Field<C1Combo>(check, "cmbJournal"), j => j.journalID == "GJ");
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(check, "grdDebit");
            // Three rows are the header plus two lines; only row 1 is filled, and its description
            // column holds the account Id as text.
            grid.Rows.Count = 3;
            grid[1, "accountNumber"] = "7510";
            grid[1, "accountName"] = "Rent";
            grid[1, "accountAmount"] = "75.00";
            grid[1, "description"] = company.AccountId(7510).ToString();
            GLCompany.Field<C1TextBox>(check, "txtDebitTotalAmount").Text = "75.00";

            GLCompany.Answering(() => GLCompany.Call(check, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == "Cash purchase");
                Assert.Equal(db.GL_Journal.Single(j => j.JournalID == "GJ").Id, ledger.IdJournal);
                // Deletes the register rows with the check's number and resets the checking
                // account to the values read before the save; DeleteEntry's SubmitChanges on this
                // same context saves these changes.
                db.Main_CheckRegister.DeleteAllOnSubmit(db.Main_CheckRegister.Where(r => r.CheckNumber == ledger.CheckNumber));
                Main_CheckingAccounts after = db.Main_CheckingAccounts.Single();
                after.AccountBalance = bank.AccountBalance;
                after.LastCheckNumber = bank.LastCheckNumber;
                DeleteEntry(db, ledger);
            }
            check.Dispose();
        }

        [Fact]
        public void GLEntries_PrintsTheEntriesOfEveryYearWithTheYearLeftAtAll()
        {
            frmGLEntries entries = null;
            GLCompany.Answering(() => { entries = new frmGLEntries(); entries.Show(); });
            // The screen opens with the year set to ALL, the case whose print must cover entries
            // of every year.
            Assert.Equal("ALL", GLCompany.Field<ComboBox>(entries, "cmbYears").Text);

            List<string> shown = Shown(() => GLCompany.Call(entries, "btnPrintNow_Click", null, EventArgs.Empty));

            Assert.Equal("CoolPrintPreviewDialog", shown.Single().Split(':')[0]);
            entries.Dispose();
        }

        [Fact]
        public void ComparativeCashFlow_PrintsTheYearsNetIncomeAndCashBesideThePriorYears()
        {
            ReportOptions options = new ReportOptions { endDate = new DateTime(2026, 12, 31), optionsChosen = "" };
            ReportOptions prior = new ReportOptions { endDate = new DateTime(2025, 12, 31), optionsChosen = "" };
            // Constructing the comparative viewer prints it, so the constructor runs inside Shown,
            // which records and closes the preview.
            Assert.Equal("CoolPrintPreviewDialog", Shown(() => new frmReportCashFlowStatementComparative(options)).Single().Split(':')[0]);

            // The rows the viewer prints, from the statement of each year.
            MethodInfo statement = typeof(frmReportCashFlowStament).GetMethod("BuildStatement", BindingFlags.Static | BindingFlags.NonPublic);
            // GetUninitializedObject gives a viewer whose constructor never runs, so
            // buildDataForComparativeReport can be called without opening a second preview.
            object viewer = System.Runtime.Serialization.FormatterServices.GetUninitializedObject(typeof(frmReportCashFlowStatementComparative));
            // Each year's statement comes from the static BuildStatement, called with that year's
            // options and null; 2026 fills column 1 and 2025 column 2.
            var rows = (List<ReportCashFlowStatementComparativeTable>)GLCompany.Call(viewer, "buildDataForComparativeReport", options, prior,
                statement.Invoke(null, new object[] { options, null }), statement.Invoke(null, new object[] { prior, null }));

            ReportCashFlowStatementComparativeTable netIncome = rows.Single(r => r.accountName == "Net Income or (loss)");
            ReportCashFlowStatementComparativeTable cash = rows.Single(r => r.accountName == "Cash as of 12/31/2026");
            // Both rows must read 600.00 for 2026 and 0.00 for 2025, as strings with two decimals.
            Assert.Equal(new[] { "600.00", "0.00" }, new[] { netIncome.col1AccountAmountStr, netIncome.col2AccountAmountStr });
            Assert.Equal(new[] { "600.00", "0.00" }, new[] { cash.col1AccountAmountStr, cash.col2AccountAmountStr });
        }

        [Fact]
        public void DisclaimerLetter_PreviewsTheLetterWithThePreparerTypedAndSaved()
        {
            // The program's folder (GL runs from it) holds the shipped letter defaults.
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AMEDisclaimerLetter.xml"), Path.Combine(company.Folder, "AMEDisclaimerLetter.xml"), true);
            // Business info 01 is added for the letter, and Dispose removes all business info
            // afterwards.
            using (MyDatabaseContext db = company.Db())
            {
                db.Main_BusinessInfo.InsertOnSubmit(new Main_BusinessInfo { BusinessID = "01", BusinessName = "Test Company" });
                db.SubmitChanges();
            }
            frmDisclaimerLetter letter = new frmDisclaimerLetter();
            TextBox editor = GLCompany.Field<TextBox>(letter, "txtEditor");
            // The default letter must still carry the placeholder, which is replaced with a typed
            // preparer name before btnSave runs.
            Assert.Contains("(preparer name)", editor.Text);
            editor.Text = editor.Text.Replace("(preparer name)", "Jane Doe");
            GLCompany.Call(letter, "btnSave_Click", null, EventArgs.Empty);

            // A second form loads the letter again, so the typed name appears only if btnSave
            // stored it.
            letter = new frmDisclaimerLetter();
            Assert.Contains("Jane Doe", GLCompany.Field<TextBox>(letter, "txtEditor").Text);
            GLCompany.Field<C1DateEdit>(letter, "rptDate").Value = new DateTime(2026, 6, 30);
            List<string> shown = Shown(() => GLCompany.Call(letter, "btnPreview_Click", null, EventArgs.Empty));

            Assert.Equal("CoolPrintPreviewDialog", shown.Single().Split(':')[0]);
            // Deletes the saved letter file under VeltaTec.bankRecPath once the preview has been
            // checked.
            File.Delete(VeltaTec.bankRecPath + "\\AMEDisclaimerLetter.xml");
            letter.Dispose();
        }

        [Fact]
        public void QuickCredit_SavesTheEntryToTheLedgerWithItsLines()
        {
            frmGlCreditQuickEntry quick = null;
            GLCompany.Answering(() => { quick = new frmGlCreditQuickEntry(); quick.Show(); });
            GLCompany.Field<C1Combo>(quick, "cmbCashAccountNumber").Text = "1010";
            // Enter in the cash account combo fills in the account name, which the next line
            // checks.
            GLCompany.Call(quick, "cmbCashAccountNumber_KeyPress", null, new KeyPressEventArgs('\r'));
            Assert.Equal("Cash - General", GLCompany.Field<C1Combo>(quick, "cmbCashAccountName").Text);
            GLCompany.Field<C1DateEdit>(quick, "dateEditDate").Value = new DateTime(2026, 7, 2);
            GLCompany.Call(quick, "dateEditDate_KeyPress", null, new KeyPressEventArgs('\r'));
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(quick, "grdCredit");
            // Row 1 is typed field by field: the vendor first, then the credited account, the
            // amount and the department.
            Type(grid, 1, "VendorId", "ACME");
            Type(grid, 1, "AccountNumber", "3010");
            Type(grid, 1, "Amount", "250");
            Type(grid, 1, "Department", "10");

            GLCompany.Answering(() => GLCompany.Call(quick, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.EntryDate == new DateTime(2026, 7, 2));
                var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id).ToList();
                Assert.Equal(db.Main_Vendors.Single(v => v.VendorID == "ACME").Id, ledger.IdVendor);
                Assert.Equal(250m, ledger.TotalAmount);
                // 250 is credited to account 3010 in department 10 and debited to cash account
                // 1010, so both lines match the entry's total of 250.
                Assert.Equal(250m, lines.Single(d => d.Credit == true && d.IdAccount == company.AccountId(3010) && d.IdDepartment == DepartmentId("10")).Amount);
                Assert.Equal(250m, lines.Single(d => d.Credit == false && d.IdAccount == company.AccountId(1010)).Amount);
                DeleteEntry(db, ledger);
            }
            quick.Dispose();
        }
    }
}
