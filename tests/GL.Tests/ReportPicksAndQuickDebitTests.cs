/*
 * Drives the GL report option screens and the Quick Debit screen through their private controls
 * and handlers, then checks the printed text, the message-box texts or the ledger rows that
 * result. Each test builds a form and sets its controls with the GLCompany helpers. It invokes a
 * private click or keypress handler by name through GLCompany.Call and then reads the outcome. The
 * constructor and Dispose wrap every test with department 10 and the vendors ACME and BOLT. Tests
 * that post or re-tag ledger rows delete or reset them at the end, so the shared company's June
 * entries stay as the other tests expect. OpenQuickDebit and Messages are shared by the Quick
 * Debit and journal tests.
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
using CoolPrintPreview;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;
using static GL.Tests.GLCompany;

namespace GL.Tests
{
    /// <summary>
    /// The general ledger report's account picks, the vendor activity report's vendor pick, the
    /// Ledger Journal by department and Quick Debit, on the company of GLCompany with department
    /// 10 (the company's first department, id 1, as a new company numbers it) and vendors ACME and
    /// BOLT (added for each test and taken away after it).
    /// </summary>
    [Collection("GL company")]
    public class ReportPicksAndQuickDebitTests : IDisposable
    {
        /// <summary>
        /// Shared fixture of the "GL company" collection; it hands out database contexts (Db), maps
        /// account numbers to row ids (AccountId) and returns report text through Printed.
        /// </summary>
        private readonly GLCompany company;

        public ReportPicksAndQuickDebitTests(GLCompany company)
        {
            this.company = company;
            using (MyDatabaseContext db = company.Db())
            {
                // Raw SQL sets the key explicitly to 1, the value later written to and expected in
                // GL_LedgerDetails.IdDepartment for department 10.
                db.ExecuteCommand("INSERT INTO Main_Departments (Id, DepartmentID, DepartmentName) VALUES (1, {0}, {1})", "10", "Sales");
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "ACME", VendorName = "Acme Tools" });
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "BOLT", VendorName = "Bolt Hardware" });
                // One submit inserts both vendors; the department row was already written by
                // ExecuteCommand.
                db.SubmitChanges();
            }
        }

        public void Dispose()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // Deletes every department and vendor row, not only the ones added, so no test
                // sees another's leftovers.
                db.Main_Departments.DeleteAllOnSubmit(db.Main_Departments);
                db.Main_Vendors.DeleteAllOnSubmit(db.Main_Vendors);
                db.SubmitChanges();
            }
        }

        /// <summary>Opens Quick Debit from the entries list, paying from Cash - General (1010) on the date.</summary>
        private static frmGlDebitQuickEntry OpenQuickDebit(DateTime date, out frmGLEntries entries)
        {
            frmGLEntries list = null;
            // Closes over list so the form created inside the Answering callback can be handed
            // back through the out parameter.
            GLCompany.Answering(() => { list = new frmGLEntries(); list.Show(); });
            entries = list;
            // Invokes the private click handler by name with a null sender, as the button would.
            GLCompany.Answering(() => GLCompany.Call(list, "btnQuickDebit_Click", null, EventArgs.Empty));
            // Single throws if no Quick Debit form, or more than one, is open, so a test that
            // leaves one open breaks the next.
            frmGlDebitQuickEntry quick = Application.OpenForms.OfType<frmGlDebitQuickEntry>().Single();
            GLCompany.Field<C1Combo>(quick, "cmbCashAccountNumber").Text = "1010";
            // Setting Text alone does not run the screen's lookup; the Enter keypress handler
            // does, and a later test checks that cmbCashAccountName was filled by it.
            GLCompany.Call(quick, "cmbCashAccountNumber_KeyPress", null, new KeyPressEventArgs('\r'));
            GLCompany.Field<C1DateEdit>(quick, "dateEditDate").Value = date;
            // As with the cash account, the date is committed by sending Enter to its keypress
            // handler.
            GLCompany.Call(quick, "dateEditDate_KeyPress", null, new KeyPressEventArgs('\r'));
            return quick;
        }

        /// <summary>Runs a job and gives the text of each message box it shows (each closed at once).</summary>
        private static List<string> Messages(Action job)
        {
            var shown = new List<string>();
            // A WinForms Timer ticks on the UI thread's message loop, and a modal dialog runs its
            // own loop, so the ticks keep firing every 150 ms while job is blocked inside a
            // message box.
            using (var timer = new Timer { Interval = 150 })
            {
                timer.Tick += (sender, e) =>
                {
                    // ToList takes a snapshot, because closing a form removes it from
                    // Application.OpenForms while the loop would still be enumerating it.
                    foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
                    {
                        // Records the private msgbox_text field when the dialog's type has one,
                        // and the window title otherwise; ?. covers types without that field.
                        shown.Add((string)form.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic)?.GetValue(form) ?? form.Text);
                        form.Close();
                    }
                };
                timer.Start();
                // The job runs synchronously and the timer is disposed when the using ends, so
                // nothing ticks after return; a job that shows no box yields an empty list, and
                // callers' Single() then fails.
                job();
            }
            return shown;
        }

        [Fact]
        public void GeneralLedgerReport_PrintsTheAccountsPickedFromTheStartAndEndLists()
        {
            frmGLReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmGLReportOptionsNew());
            // Report period is the whole of June, when the company's cash sale and rent are
            // posted.
            SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
            C1Combo start = GLCompany.Field<C1Combo>(options, "cmbStartAtAccountNumber");
            C1Combo end = GLCompany.Field<C1Combo>(options, "cmbEndAtAccountNumber");
            Pick<ChartOfAccountsTable>(start, c => c.accountNumber == 1010);
            Pick<ChartOfAccountsTable>(end, c => c.accountNumber == 3010);
            // Confirms each pick landed in its combo's text before the report runs.
            Assert.Equal(new[] { "1010", "3010" }, new[] { start.Text, end.Text });

            string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            // The range 1010 to 3010 takes in the cash and sales accounts but not rent (7510),
            // hence the DoesNotContain.
            Assert.Contains("Cash - General", text);
            Assert.Contains("Sales", text);
            Assert.DoesNotContain("Rent", text);
            options.Dispose();
        }

        [Fact]
        public void VendorActivityReport_PrintsThePickedVendorsActivityOnly()
        {
            var ledgers = new List<long>();
            using (MyDatabaseContext db = company.Db())
            {
                // Two checks, 2001 to ACME for 120 and 2002 to BOLT for 75, each debiting 7510 and
                // crediting cash 1010.
                foreach (var check in new[] { new { Vendor = "ACME", Number = "2001", Amount = 120m }, new { Vendor = "BOLT", Number = "2002", Amount = 75m } })
                {
                    GLCompany.PostEntry(db, new DateTime(2026, 6, 20), "Check " + check.Number, 7510, 1010, check.Amount);
                    // The newest ledger by Id is taken as the one PostEntry just wrote.
                    GL_Ledger ledger = db.GL_Ledger.OrderByDescending(l => l.Id).First();
                    // Single throws if the vendor row is missing, for example if the constructor's
                    // insert failed.
                    ledger.IdVendor = db.Main_Vendors.Single(v => v.VendorID == check.Vendor).Id;
                    ledger.CheckNumber = check.Number;
                    db.SubmitChanges();
                    // The ids are kept so that only these two entries are deleted at the end.
                    ledgers.Add(ledger.Id);
                }
            }
            frmVendorActivityReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmVendorActivityReportOptionsNew());
            SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
            Pick<MainVendorTable>(GLCompany.Field<C1Combo>(options, "cmbVendorId"), v => v.vendorID == "BOLT");

            string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            // Only BOLT was picked, so its name and check number must print while ACME's must not.
            Assert.Contains("Bolt Hardware", text);
            Assert.Contains("2002", text);
            Assert.DoesNotContain("Acme Tools", text);
            Assert.DoesNotContain("2001", text);
            options.Dispose();
            using (MyDatabaseContext db = company.Db())
            {
                // Detail lines are removed before the ledgers they point to.
                db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => ledgers.Contains(d.IdLedger.Value)));
                db.GL_Ledger.DeleteAllOnSubmit(db.GL_Ledger.Where(l => ledgers.Contains(l.Id)));
                db.SubmitChanges();
            }
        }

        [Fact]
        public void LedgerJournal_PrintsTheDepartmentsEntryForItsDepartmentAndEveryEntryForNone()
        {
            // The June rent (400.00) is booked to department 10; the cash sale (1,000.00) has none.
            using (MyDatabaseContext db = company.Db())
            {
                // Single throws unless exactly one ledger is described "June rent".
                long rent = db.GL_Ledger.Single(l => l.VendorItemDesc == "June rent").Id;
                // Both sides of the rent entry get department key 1, the department 10 row
                // inserted by the constructor.
                foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdLedger == rent))
                    line.IdDepartment = 1;
                db.SubmitChanges();
            }
            try
            {
                var printed = new List<string>();
                // The true pass picks department 10 and the false pass leaves the department
                // empty, so printed[0] is the department report and printed[1] covers all entries.
                foreach (bool department in new[] { true, false })
                {
                    frmLedgerJournalReportOptionsNew options = null;
                    GLCompany.Answering(() => options = new frmLedgerJournalReportOptionsNew());
                    SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
                    if (department)
                        Pick<MainDepartmentsTable>(GLCompany.Field<C1Combo>(options, "cmbDept"), d => d.departmentID == "10");
                    printed.Add(company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty)));
                    options.Dispose();
                }

                Assert.Contains("June rent", printed[0]);
                Assert.Contains("400.00", printed[0]);
                // The cash sale has no department, so it must drop out when department 10 is
                // picked.
                Assert.DoesNotContain("Cash sale", printed[0]);
                Assert.Contains("June rent", printed[1]);
                Assert.Contains("Cash sale", printed[1]);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Runs even when an assertion fails; every line tagged with department 1 goes
                    // back to 0, the untagged value.
                    foreach (GL_LedgerDetails line in db.GL_LedgerDetails.Where(d => d.IdDepartment == 1))
                        line.IdDepartment = 0;
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void LedgerJournal_WithAJournalNameNotOnFile_SaysSoAndPrintsNothing()
        {
            frmLedgerJournalReportOptionsNew options = null;
            GLCompany.Answering(() => options = new frmLedgerJournalReportOptionsNew());
            SetDates(options, new DateTime(2026, 6, 1), new DateTime(2026, 6, 30));
            // The name is typed rather than picked, so it matches no journal on file.
            GLCompany.Field<C1Combo>(options, "cmbJournal").Text = "No Such Journal";

            List<string> messages = Messages(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));

            // Single also proves exactly one message box appeared.
            Assert.Equal("The journal code entered does not exist!", messages.Single());
            options.Dispose();
        }

        [Fact]
        public void QuickDebit_SavesTheDebitToItsAccountPaidFromTheCashAccount()
        {
            frmGlDebitQuickEntry quick = OpenQuickDebit(new DateTime(2026, 7, 3), out frmGLEntries entries);
            // The name combo is filled only if the Enter keypress on the account number found
            // 1010.
            Assert.Equal("Cash - General", GLCompany.Field<C1Combo>(quick, "cmbCashAccountName").Text);

            // Save with nothing in the grid answers with the screen's own message and saves nothing.
            List<string> messages = Messages(() => GLCompany.Call(quick, "btnSave_Click", null, EventArgs.Empty));
            Assert.StartsWith("Account Number cannot be empty", messages.Single());

            // Row 1 is the first data row; the cell values are typed into the columns named.
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(quick, "grdDebit");
            Type(grid, 1, "checkNo", "1");
            Type(grid, 1, "vendorID", "BOLT");
            Type(grid, 1, "accountNumber", "7510");
            Type(grid, 1, "amount", "180");
            // Department "10" is stored by key, so the debit line is expected with IdDepartment 1.
            Type(grid, 1, "dept", "10");
            GLCompany.Answering(() => GLCompany.Call(quick, "btnSave_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
            {
                // Single assumes this is the only entry dated that day; the date is chosen outside
                // June for that reason.
                GL_Ledger ledger = db.GL_Ledger.Single(l => l.EntryDate == new DateTime(2026, 7, 3));
                var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id).ToList();
                Assert.Equal(180m, ledger.TotalAmount);
                Assert.Equal(db.Main_Vendors.Single(v => v.VendorID == "BOLT").Id, ledger.IdVendor);
                // A debit of 180 to 7510 tagged department 1, balanced by a credit of 180 to cash
                // 1010; the credit's department is not checked.
                Assert.Equal(2, lines.Count);
                Assert.Equal(180m, lines.Single(d => d.Credit == false && d.IdAccount == company.AccountId(7510) && d.IdDepartment == 1).Amount);
                Assert.Equal(180m, lines.Single(d => d.Credit == true && d.IdAccount == company.AccountId(1010)).Amount);
                // Removes the saved entry so later tests see only the fixture's entries.
                db.GL_LedgerDetails.DeleteAllOnSubmit(lines);
                db.GL_Ledger.DeleteOnSubmit(ledger);
                db.SubmitChanges();
            }
            // Closing runs inside Answering, since the screen may prompt on close.
            GLCompany.Answering(() => quick.Close());
            entries.Dispose();
        }

        [Fact]
        public void QuickDebit_ARowWhoseAccountWasClearedIsRefusedWithTheScreensMessage()
        {
            frmGlDebitQuickEntry quick = OpenQuickDebit(new DateTime(2026, 7, 6), out frmGLEntries entries);

            // An account number the chart lacks: the offer to add it is turned down and the cell is
            // cleared, so the row has an item number and an amount but no account.
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(quick, "grdDebit");
            Type(grid, 1, "checkNo", "1");
            // Wrapped in Answering because 7515 is not in the chart and the screen offers to add
            // it.
            GLCompany.Answering(() => Type(grid, 1, "accountNumber", "7515"));
            Type(grid, 1, "amount", "180");
            // The declined offer leaves the account cell empty.
            Assert.Equal("", grid[1, "accountNumber"]);

            List<string> messages = Messages(() => GLCompany.Call(quick, "btnSave_Click", null, EventArgs.Empty));
            Assert.StartsWith("Account Number cannot be empty", messages.Single());
            using (MyDatabaseContext db = company.Db())
                Assert.DoesNotContain(db.GL_Ledger, l => l.EntryDate == new DateTime(2026, 7, 6));
            GLCompany.Answering(() => quick.Close());
            entries.Dispose();
        }

        [Fact]
        public void QuickDebit_ARowWhoseAmountTheVendorClearedIsRefusedWithTheScreensMessage()
        {
            frmGlDebitQuickEntry quick = OpenQuickDebit(new DateTime(2026, 7, 7), out frmGLEntries entries);

            // ACME has no default account, so picking it clears the row's account and amount; the
            // account is then typed and the amount forgotten.
            C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(quick, "grdDebit");
            Type(grid, 1, "checkNo", "1");
            Type(grid, 1, "vendorID", "ACME");
            Type(grid, 1, "accountNumber", "7510");
            Type(grid, 1, "dept", "10");
            // Picking ACME emptied the amount, and nothing was typed into it afterwards.
            Assert.Equal("", grid[1, "amount"]);

            List<string> messages = Messages(() => GLCompany.Call(quick, "btnSave_Click", null, EventArgs.Empty));
            // Each case uses its own date, so this check cannot be fooled by another test's save.
            Assert.StartsWith("Amount cannot be empty", messages.Single());
            using (MyDatabaseContext db = company.Db())
                Assert.DoesNotContain(db.GL_Ledger, l => l.EntryDate == new DateTime(2026, 7, 7));
            GLCompany.Answering(() => quick.Close());
            entries.Dispose();
        }
    }
}
