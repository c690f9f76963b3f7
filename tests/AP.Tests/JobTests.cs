/*
 * Drives each AP job through its real windows on a throw-away company and checks the result in the
 * company database or in the text of the printed report. A test builds a company with `Company`,
 * either with the default chart or through `Chart` for a chosen chart option. Invoices and
 * payments are usually seeded with `Invoice`, `PayAll` and `PostAll`. The job is then opened from
 * the ribbon, its fields are filled through `Company.Field`, and modal prompts are answered by the
 * callback given to `Company.Answering`. Handlers that the test cannot reach by setting a value
 * are invoked through reflection, and background workers are waited on with `Company.Until`.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_AP;
using WindowsApplication_AP.Presentation_Layer;

namespace AP.Tests
{
    /// <summary>
    /// Each job of the AP program once, started from its main window as the start opens it, on a
    /// throw-away company: typed input in, the company database or the printed PDF read back.
    /// </summary>
    [Collection("AP")]
    public class JobTests
    {
        /// <summary>
        /// Sets a named C1DateEdit on a window to the given date, so a test can widen a report or
        /// posting period in one line.
        /// </summary>
        static void Date(Form f, string field, DateTime value) => Company.Field<C1DateEdit>(f, field).Value = value;

        [Fact]
        public void Start_CreatesTheCompanyDatabase_AndTheDefaultChartFromItsPrompt()
        {
            // Disposing the company at the end of the using block lets each test start from its
            // own throw-away data.
            using (var co = new Company())
            {
                // DefaultChart answers every start prompt, so the company gets the default chart
                // and setup rows that the assertions below count.
                co.Start(Company.DefaultChart);

                Assert.True(File.Exists(co.DatabaseFile));
                Assert.True(co.Main.Visible);
                using (var db = co.Context())
                {
                    // The default chart gives 23 accounts here, while the template test below ends
                    // with 24.
                    Assert.Equal(23, db.GL_ChartOfAccounts.Count());
                    // The setup rows come from the start prompts, so the prepared-by name and the
                    // year-end month "12" can only be checked after `Start` has run.
                    Assert.Equal("12", db.GL_Setup.Single().BusinessYearEnd);
                    Assert.Equal("Jane Doe", db.GL_Setup.Single().PreparedBy);
                    Assert.Equal(30, db.AP_Setup.Single().AgingInterval1);
                    Assert.Single(db.AP_SysInfo);
                }
            }
        }

        /// <summary>A fresh company whose start prompt makes the chart with the chosen option and window.</summary>
        static Company Chart(string option, Action<Form> chartWindow, Action<Company> before = null)
        {
            // The company is returned undisposed, and each caller owns it through its using block.
            var co = new Company();
            // Runs before `Start` so that any files the chart windows list, such as another
            // company's database, already exist when those windows open.
            before?.Invoke(co);
            // Start's callback sees every window the start raises, so each branch below recognises
            // one window and answers it.
            co.Start(f =>
            {
                // The missing-chart question is answered Yes so the chart options window opens; a
                // null message is treated as empty so StartsWith cannot throw.
                if ((Company.Message(f) ?? "").StartsWith("No Chart of Accounts found")) Company.Press(f, "Yes");
                else if (f is frmSetupCOAOptions) { Company.Field<RadioButton>(f, option).Checked = true; Company.Press(f, "btnOk"); }
                else if (f is frmCreateCOAFromTemplates || f is frmCreateYourOwnCOA || f is frmImportAccounts) chartWindow(f);
                else Company.DefaultChart(f);
            });
            // A window that none of the chart branches recognises is left to DefaultChart, so the
            // rest of the start runs as in the default test.
            return co;
        }

        /// <summary>
        /// Selects an entry of a C1Combo by index and then calls the form's own non-public handler
        /// with that combo as sender. The form thus reacts as it would after a user pick. The
        /// handler is looked up by name, so renaming it on the form makes GetMethod return null and
        /// the Invoke throws.
        /// </summary>
        internal static void Commit(Form f, string combo, string handler, int index)
        {
            var cmb = Company.Field<C1.Win.C1List.C1Combo>(f, combo);
            cmb.SelectedIndex = index;
            f.GetType().GetMethod(handler, System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(f, new object[] { cmb, EventArgs.Empty });
        }

        [Fact]
        public void ChartOfAccounts_FromATemplate()
        {
            // Template index 1 is chosen in the template combo before Save, so the counts below
            // belong to that template.
            using (var co = Chart("rbTemplateCOA", f => { Commit(f, "cmbCOATemplates", "cmbCOATemplates_SelectionChangeCommitted", 1); Company.Press(f, "btnSave"); }))
            using (var db = co.Context())
            {
                // The template gives 12 account groups and 24 accounts.
                Assert.Equal(12, db.GL_GroupChartOfAccounts.Count());
                Assert.Equal(24, db.GL_ChartOfAccounts.Count());
                Assert.Single(db.GL_Setup);
            }
        }

        [Fact]
        public void ChartOfAccounts_YourOwnGroups()
        {
            // btnSetDefault is pressed before Save, so the 12 groups below come from that button,
            // and no accounts are created.
            using (var co = Chart("rbYourOwnCOA", f => { Company.Press(f, "btnSetDefault"); Company.Press(f, "btnSave"); }))
            using (var db = co.Context())
            {
                Assert.Equal(12, db.GL_GroupChartOfAccounts.Count());
                Assert.Empty(db.GL_ChartOfAccounts);
                Assert.Single(db.GL_Setup);
            }
        }

        [Fact]
        public void ChartOfAccounts_ImportedFromAnotherCompanyOfTheDataFolder()
        {
            // The other company is disposed last, after `co` and both contexts, so its database is
            // still there when the charts are compared.
            using (var other = Company.WithChart())
            using (var co = Chart("rbImportCOA", f => { Commit(f, "cmbBusinessId", "cmbBusinessId_SelectionChangeCommitted", 0); Company.Press(f, "btnSave"); }, c =>
            {
                // Registers a business "02" in the other company's database before it is copied,
                // so the copy carries that business row.
                using (var db = other.Context()) { db.Main_BusinessInfo.InsertOnSubmit(new Main_BusinessInfo { BusinessID = "02", BusinessName = "Other Co" }); db.SubmitChanges(); }
                Directory.CreateDirectory(Path.Combine(c.Folder, "02"));
                // The copied database sits in `co`'s data folder under "02", where the import
                // window lists businesses to import from; Commit then picks index 0 of that list.
                File.Copy(other.DatabaseFile, Path.Combine(c.Folder, "02", "MyDatabase.sdf"));
            }))
            using (var db = co.Context())
            using (var source = other.Context())
            {
                // Comparing account names in account-number order checks that every account was
                // imported, in the same numbering, and that there are no extras.
                Assert.Equal(source.GL_ChartOfAccounts.OrderBy(a => a.AccountNumber).Select(a => a.AccountName).ToList(),
                             db.GL_ChartOfAccounts.OrderBy(a => a.AccountNumber).Select(a => a.AccountName).ToList());
            }
        }

        [Fact]
        public void APOptions_SavesThePayablesAccountAndThePostingBasis()
        {
            using (var co = Company.WithChart())
            {
                // Opens the AP options window from its ribbon button; `Company.Window` then finds
                // the open window of that type.
                co.Ribbon("rbAPSetup");
                var w = Company.Window<frmAPSetup>();
                // The payables account is typed as text "2010", and the assertion below checks
                // that it resolves to the chart row with that number.
                Company.Field<Control>(w, "cmbAcctNum").Text = "2010";
                Company.Field<CheckBox>(w, "chkBoxPostToGLOnCashBasis").Checked = true;
                Company.Field<CheckBox>(w, "chkBoxPostToGLOnAccrualBasis").Checked = false;
                // Pressing OK raises a message box, and the Answering callback closes it with OK
                // so the press can return.
                Company.Answering(f => Company.Press(f, "OK"), () => Company.Press(w, "btnOk"));

                using (var db = co.Context())
                {
                    AP_Setup setup = db.AP_Setup.Single();
                    Assert.True(setup.CashTransaction);
                    Assert.False(setup.AccrualTransaction);
                    // IdCoa stores the chart row's Id, not the account number, so the assertion
                    // looks up account 2010 first.
                    Assert.Equal(db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 2010).Id, setup.IdCoa);
                }
            }
        }

        [Fact]
        public void APEntries_SavesATypedInvoiceWithItsLine_AndAnEditOfIt()
        {
            using (var co = Company.WithChart())
            {
                co.Ribbon("btnAPEntries");
                var list = Company.Window<frmAPEntries>();
                Company.Press(list, "btnAdd");
                var add = Company.Window<frmAddNewAPEntries>();
                // Captures the text of the prompt that an empty entry raises, to check the
                // validation message below.
                string told = null;
                Company.Answering(f => { told = Company.Message(f); Company.Press(f, "OK"); }, () => Company.Press(add, "btnOk"));
                // Only the start of the message is checked, so the rest of its wording can vary.
                Assert.StartsWith("Please enter a valid vendor or click Ledger", told);

                var vendor = Company.Field<C1.Win.C1List.C1Combo>(add, "cmbVendorCode");
                // Typing the vendor code is not enough: the Enter key press below runs the form's
                // own vendor lookup on "V001".
                vendor.Text = "V001";
                add.GetType().GetMethod("cmbVendorCode_KeyPress", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                    .Invoke(add, new object[] { vendor, new KeyPressEventArgs('\r') });
                Company.Field<Control>(add, "txtInvoiceNumber").Text = "INV-1";
                Date(add, "invoiceDate", DateTime.Today);
                Date(add, "invoiceDueDate", DateTime.Today);
                var grd = Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(add, "grd");
                // Row 1 is the first data row of the grid; the line goes to expense account 7510
                // for 250.00.
                Company.Type(grd, 1, "Accounts", "7510");
                Company.Type(grd, 1, "Amount", "250.00");
                Company.Press(add, "btnOk");
                // The add window is closed by the test after OK, before the list is used again.
                add.Close();

                var ledger = Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(list, "grdAPLedger");
                // Data rows run from 1 to Rows.Count - 1, and Single throws unless exactly one row
                // shows INV-1, so the update acts on that invoice only.
                ledger.Select(Enumerable.Range(1, ledger.Rows.Count - 1).Single(r => (string)ledger[r, "InvoiceNum"] == "INV-1"), 1);
                Company.Press(list, "btnUpdate");
                // Update opens the same entry form, now loaded with the selected invoice.
                var edit = Company.Window<frmAddNewAPEntries>();
                Company.Field<Control>(edit, "txtItemDescription").Text = "March rent";
                Company.Press(edit, "btnOk");

                // A disposed edit form shows that OK saved and closed the edit without raising a
                // prompt.
                Assert.True(edit.IsDisposed);
                using (var db = co.Context())
                {
                    // Single checks that the edit updated INV-1 and did not add a second invoice;
                    // likewise one detail line remains.
                    AP_Ledger invoice = db.AP_Ledger.Single();
                    Assert.Equal(250m, invoice.OriginalAmount);
                    Assert.Equal("March rent", invoice.ItemDescription);
                    Assert.Equal(db.Main_Vendors.Single().Id, invoice.IdVendor);
                    AP_LedgerDetails line = db.AP_LedgerDetails.Single();
                    Assert.Equal(invoice.Id, line.IdAPLedger);
                    Assert.Equal(db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7510).Id, line.IdChartOfAccounts);
                    Assert.Equal(250m, line.Amount);
                }
            }
        }

        [Fact]
        public void APEntries_PrintsThePayablesListingWithWhatEachInvoiceHasBeenPaid()
        {
            using (var co = Company.WithChart())
            {
                // INV-1 is paid in full by PayAll before INV-2 exists, so only INV-1 shows a paid
                // amount.
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();
                co.Invoice("INV-2", 7530, 75.25m, 2);

                co.Ribbon("btnAPEntries");
                var list = Company.Window<frmAPEntries>();
                // The from date goes two months back so both invoices fall in the listing, and
                // rbALL selects every invoice rather than only open ones.
                Date(list, "dateFrom", DateTime.Today.AddMonths(-2));
                Company.Field<RadioButton>(list, "rbALL").PerformClick();
                // Report runs the print and returns the text of the produced PDF.
                string text = co.Report(() => Company.Press(list, "btnPrint"));

                // Amounts print with '#' digits: 250.00 as "250", nothing for a zero paid.
                Assert.Matches(@"INV-1 +\S+ +\S+ +250 +250\r?\n", text);
                // INV-2's line ends right after 75.25 because its paid amount is zero and prints
                // nothing.
                Assert.Matches(@"INV-2 +\S+ +\S+ +75\.25\r?\n", text);
            }
        }

        [Fact]
        public void APEntries_DeletesTheSelectedInvoiceWithItsLines()
        {
            using (var co = Company.WithChart())
            {
                // Dated today, within the list's default period (today).
                co.Invoice("INV-1", 7510, 250m, 10);
                // Two invoices are needed so the test can check that only the selected one and its
                // lines go.
                co.Invoice("INV-2", 7530, 75.25m, 10);

                co.Ribbon("btnAPEntries");
                var list = Company.Window<frmAPEntries>();
                var grd = Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(list, "grdAPLedger");
                // Row lookup as in the update test: exactly one data row must show INV-1.
                int row = Enumerable.Range(1, grd.Rows.Count - 1).Single(r => (string)grd[r, "InvoiceNum"] == "INV-1");
                grd.Select(row, 1);
                // The delete confirmation is answered Yes; without an answer the modal prompt
                // would block the press.
                Company.Answering(f => Company.Press(f, "Yes"), () => Company.Press(list, "btnDelete"));

                using (var db = co.Context())
                {
                    AP_Ledger left = db.AP_Ledger.Single();
                    Assert.Equal("INV-2", left.InvoiceNum);
                    // The only detail line left belongs to INV-2, so INV-1's line went with its
                    // invoice.
                    Assert.Equal(left.Id, db.AP_LedgerDetails.Single().IdAPLedger);
                }
            }
        }

        [Fact]
        public void WriteChecks_PaysTheSelectedInvoicesWithOneCheckForTheVendor()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.Invoice("INV-2", 7530, 75.25m, 2);

                // Both invoices are open for the same vendor, so PayAll pays them together.
                co.PayAll();

                using (var db = co.Context())
                {
                    AP_Payments check = db.AP_Payments.Single();
                    // The first check is numbered 1001, and the checking account then records 1001
                    // as its last check number.
                    Assert.Equal("1001", check.CheckNumber);
                    // One check covers both invoices: 250.00 + 75.25 = 325.25, with one payment
                    // detail row per invoice.
                    Assert.Equal(325.25m, check.AmtToPay);
                    Assert.Equal(2, db.AP_PaymentDetails.Count(d => d.IdAPPayments == check.Id));
                    Assert.All(db.AP_Ledger, l => Assert.True(l.Paid));
                    Assert.Equal(1001, db.Main_CheckingAccounts.Single().LastCheckNumber);
                }
            }
        }

        [Fact]
        public void PostToGL_WritesADebitAndACreditForEachInvoice()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);

                // The company is on the accrual basis here, so posting writes an entry for the
                // unpaid invoice.
                co.PostAll();

                using (var db = co.Context())
                {
                    GL_Ledger entry = db.GL_Ledger.Single();
                    // One G/L entry carries the invoice total of 250.
                    Assert.Equal(250m, entry.TotalAmount);
                    var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == entry.Id).ToList();
                    // The debit (Credit false) goes to expense 7510 from the invoice line, and the
                    // credit goes to payables account 2010.
                    Assert.Equal(db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7510).Id, lines.Single(d => d.Credit == false).IdAccount);
                    Assert.Equal(db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 2010).Id, lines.Single(d => d.Credit == true).IdAccount);
                    Assert.True(db.AP_Ledger.Single().PostedToGL);
                }
            }
        }

        [Fact]
        public void UnpostGLEntries_UnpostsOnlyTheTickedEntry()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.Invoice("INV-2", 7530, 75.25m, 2);
                // Both invoices are posted first, so the unpost window has two entries to choose
                // from.
                co.PostAll();

                co.Ribbon("rbUnpostGLEntries");
                var w = Company.Window<frmAPUnpostGLEntries>();
                // The period covers both invoice dates, so both entries reach the select window.
                Date(w, "startingDate", DateTime.Today.AddMonths(-2));
                Date(w, "endingDate", DateTime.Today.AddMonths(1));
                // The callback handles every window raised while OK runs: the selection window is
                // worked on, and any other prompt is closed with OK.
                Company.Answering(f =>
                {
                    if (f is frmAPUnpostSelectedGLEntries select)
                    {
                        var grd = Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(select, "grdSelectGLEntries");
                        // The INV-2 entry is found by its 75.25 total rather than by position,
                        // since row order is not relied on.
                        int row = Enumerable.Range(1, grd.Rows.Count - 1).Single(r => (decimal)grd[r, "Total Amount"] == 75.25m);
                        // Unpost is pressed once before anything is ticked, then again after
                        // ticking INV-2's row, so both presses go through the window.
                        Company.Press(select, "btnUnpost");
                        grd[row, "Select"] = true;
                        Company.Press(select, "btnUnpost");
                    }
                    else Company.Press(f, "OK");
                }, () => Company.Press(w, "btnOk"));

                using (var db = co.Context())
                {
                    Assert.False(db.AP_Ledger.Single(l => l.InvoiceNum == "INV-2").PostedToGL);
                    Assert.True(db.AP_Ledger.Single(l => l.InvoiceNum == "INV-1").PostedToGL);
                    // The remaining G/L entry is INV-1's 250, so unposting removed only the ticked
                    // entry.
                    Assert.Equal(250m, db.GL_Ledger.Single().TotalAmount);
                }
            }
        }

        [Fact]
        public void CashBasis_PostsThePaidChecks_AndUnpostsTheTickedOne()
        {
            using (var co = Company.WithChart())
            {
                // Switches the company to cash basis by writing the setup row directly, before any
                // invoice or check exists.
                using (var db = co.Context())
                {
                    AP_Setup setup = db.AP_Setup.Single();
                    setup.CashTransaction = true;
                    setup.AccrualTransaction = false;
                    db.SubmitChanges();
                }
                co.Invoice("INV-1", 7510, 250m, -20);
                // On cash basis it is the check that posts, so the invoice is paid before posting.
                co.PayAll();

                co.PostAll();

                using (var db = co.Context())
                {
                    GL_Ledger entry = db.GL_Ledger.Single();
                    Assert.Equal(250m, entry.TotalAmount);
                    // On cash basis the credit side goes to account 1010, not to payables 2010 as
                    // on the accrual basis.
                    Assert.Equal(db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 1010).Id, db.GL_LedgerDetails.Single(d => d.IdLedger == entry.Id && d.Credit == true).IdAccount);
                    // The payment, not the invoice, carries the posted flag on cash basis.
                    Assert.True(db.AP_Payments.Single().PostedGL);
                }

                co.Ribbon("rbUnpostGLEntries");
                var w = Company.Window<frmAPUnpostGLEntries>();
                Date(w, "startingDate", DateTime.Today.AddMonths(-2));
                Date(w, "endingDate", DateTime.Today.AddMonths(1));
                Company.Answering(f =>
                {
                    if (f is frmAPUnpostSelectedGLEntriesCashBasis select)
                    {
                        // Unpost with nothing ticked answers that no records were updated; the entry ticked next is still found.
                        Company.Press(select, "btnUnpost");
                        // Row 1 is the only data row, the single posted check.
                        Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(select, "grdSelectGLEntries")[1, "Select"] = true;
                        Company.Press(select, "btnUnpost");
                    }
                    else Company.Press(f, "OK");
                }, () => Company.Press(w, "btnOk"));

                using (var db = co.Context())
                {
                    // Unposting the only entry leaves no G/L entries and clears the payment's
                    // posted flag.
                    Assert.Empty(db.GL_Ledger);
                    Assert.False(db.AP_Payments.Single().PostedGL);
                }
            }
        }

        [Fact]
        public void CheckMaintenance_DeletesTheTickedCheck_AndOpensItsInvoicesAgain()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();

                co.Ribbon("rbCheckMaintenance");
                var w = Company.Window<frmAPCheckMaintenance>();
                // Ticks the single check in the first data row of the check grid.
                Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(w, "grdCheck")[1, "selected"] = true;
                // Prompts whose text contains "?" are confirmations and get Yes; any other message
                // is closed with OK.
                Company.Answering(f => Company.Press(f, (Company.Message(f) ?? "").Contains("?") ? "Yes" : "OK"), () => Company.Press(w, "btnDelete"));

                using (var db = co.Context())
                {
                    Assert.Empty(db.AP_Payments);
                    Assert.Empty(db.AP_PaymentDetails);
                    AP_Ledger invoice = db.AP_Ledger.Single();
                    Assert.False(invoice.Paid);
                    // Deleting the check restores the invoice's full 250 balance and clears its
                    // paid flag.
                    Assert.Equal(250m, invoice.Balance);
                }
            }
        }

        [Fact]
        public void PurgePaidPayables_DeletesThePaidInvoicesAndTheirChecks()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();
                co.Invoice("INV-2", 7530, 75.25m, 2);

                co.Ribbon("rbPurgePayables");
                var w = Company.Window<frmAPPurgePayables>();
                // The purge date is tomorrow, so the check written today for INV-1 falls before
                // it.
                Date(w, "dateToPurge", DateTime.Today.AddDays(1));
                Company.Press(w, "btnPurge");
                // The purge runs on the window's BackgroundWorker, so the test polls until the
                // worker stops before reading the database.
                Company.Until(() => !Company.Field<System.ComponentModel.BackgroundWorker>(w, "backgroundWorker1").IsBusy);

                using (var db = co.Context())
                {
                    // Only unpaid INV-2 remains, with its one line, and no payment details are
                    // left.
                    Assert.Equal("INV-2", db.AP_Ledger.Single().InvoiceNum);
                    Assert.Single(db.AP_LedgerDetails);
                    Assert.Empty(db.AP_PaymentDetails);
                }
            }
        }

        [Fact]
        public void DatabaseMaintenance_LogsTheInvoicesThatHaveNoExpenseLines()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                // Invoice returns the new ledger Id, used here to remove that invoice's lines.
                long bare = co.Invoice("INV-2", 7530, 75.25m, 2);
                using (var db = co.Context())
                {
                    // Deleting INV-2's detail lines leaves it as an invoice without expense lines,
                    // the case the maintenance log should report.
                    db.AP_LedgerDetails.DeleteAllOnSubmit(db.AP_LedgerDetails.Where(d => d.IdAPLedger == bare));
                    db.SubmitChanges();
                }

                co.Ribbon("rbDatabaseMaintenance");
                var w = Company.Window<frmAPDatabaseMaintenanceNew>();
                // Prompts that offer a No button are answered No, and other messages get OK. The
                // start and the wait both run inside Answering, so prompts raised while the worker
                // runs are still answered.
                Company.Answering(f => Company.Press(f, Company.Message(f) != null && Company.All(f).OfType<Button>().Any(b => b.Text.Replace("&", "") == "No") ? "No" : "OK"), () =>
                {
                    Company.Press(w, "btnStart");
                    Company.Until(() => !Company.Field<System.ComponentModel.BackgroundWorker>(w, "backgroundWorker1").IsBusy);
                });

                // The log is written beside the company folders, named after the company id.
                string text = File.ReadAllText(Directory.GetFiles(co.Folder, "01*").Single());
                Assert.Contains("INV-2", text);
                // INV-1 still has its line, so it must not appear in the log.
                Assert.DoesNotContain("INV-1", text);
            }
        }

        [Fact]
        public void AgingReport_PutsEachOverdueInvoiceInItsInterval()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                // Invoices are made at different overdue ages (-20 and -45) so they land in
                // different aging columns.
                co.Invoice("INV-2", 7520, 120.50m, -45);

                co.Ribbon("rbAgingReport");
                var w = Company.Window<frmAgingReportOptions>();
                string text = co.Report(() => Company.Press(w, "btnOk"));

                Assert.Contains("Accounts Payable Aging Report", text);
                Assert.Matches(@"INV-1 .*250\.00", text);
                // INV-2's 120.50 follows a 0.00 column, so it falls in a later interval than the
                // first column.
                Assert.Matches(@"INV-2 .*0\.00 +120\.50", text);
            }
        }

        [Fact]
        public void ProjectionReport_PutsEachInvoiceDueSoonInItsInterval()
        {
            using (var co = Company.WithChart())
            {
                // The offset 2 makes an invoice that comes due soon, which the projection lists.
                co.Invoice("INV-1", 7530, 75.25m, 2);

                co.Ribbon("rbProjectionReport");
                var w = Company.Window<frmProjectionReportOptions>();
                string text = co.Report(() => Company.Press(w, "btnOk"));

                Assert.Contains("Accounts Payable Projection Report", text);
                Assert.Matches(@"INV-1 .*75\.25", text);
            }
        }

        [Fact]
        public void CheckRegisterReport_ListsTheChecksOfTheAccountWithTheirInvoices()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.Invoice("INV-2", 7530, 75.25m, 2);
                co.PayAll();

                co.Ribbon("rbCheckRegisterReport");
                var w = Company.Window<frmCheckRegisterReportOptions>();
                // A one-day window either side of today covers the check written today.
                Date(w, "startingDate", DateTime.Today.AddDays(-1));
                Date(w, "endingDate", DateTime.Today.AddDays(1));
                // With check details on, each invoice paid by the check prints under it, and the
                // check total follows.
                Company.Field<CheckBox>(w, "chkBoxDisplayCheckDatails").Checked = true;
                string text = co.Report(() => Company.Press(w, "btnOk"));

                Assert.Matches(@"1001 +Acme Supplies", text);
                Assert.Matches(@"INV-1 .*250\.00", text);
                Assert.Matches(@"INV-2 .*75\.25", text);
                // The total is the single check's amount, 250.00 + 75.25.
                Assert.Matches(@"Total +325\.25", text);
                // Neither marker string may reach the printed text.
                Assert.DoesNotContain("PageBreakJSV", text);
                Assert.DoesNotContain("TOTALMARK", text);
            }
        }

        [Fact]
        public void HistoryReport_ShowsEachInvoiceWithTheCheckThatPaidIt()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();

                co.Ribbon("rbHistoryReport");
                var w = Company.Window<frmHistoryReportOptions>();
                Date(w, "startDate", DateTime.Today.AddMonths(-2));
                Date(w, "endDate", DateTime.Today.AddMonths(1));
                string text = co.Report(() => Company.Press(w, "btnOk"));

                // The invoice's $250.00 and the check 1001 with its $250.00 appear on one line of
                // the history.
                Assert.Matches(@"INV-1 .*\$250\.00 +1001 .*\$250\.00", text);
            }
        }

        [Fact]
        public void HistoryReport_ThePaymentReadByCheckDates_CarriesItsVendorAndCheckingAccount()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();

                // The business-layer type is found by name in the program's assembly, since the
                // test refers to it only as a Type.
                Type apDatabase = typeof(frmAPMain).Assembly.GetType("WindowsApplication_AP.Business_Layer.APDatabase");
                var options = new WindowsApplication_AP.Business_Layer.HistoryReportOptions { startDate = DateTime.Today.AddMonths(-2), endDate = DateTime.Today.AddMonths(1) };
                // GetMethod with the parameter type picks the readAPPayments overload that takes
                // HistoryReportOptions, and Activator.CreateInstance with true allows a non-public
                // constructor.
                var payment = (WindowsApplication_AP.Business_Layer.APPayments)apDatabase.GetMethod("readAPPayments", new[] { options.GetType() })
                    .Invoke(Activator.CreateInstance(apDatabase, true), new object[] { options });

                using (var db = co.Context())
                {
                    AP_Payments check = db.AP_Payments.Single();
                    Assert.Equal("1001", payment.checkNumber);
                    Assert.Equal(check.VendorName, payment.vendorName);
                    Assert.Equal(check.CheckingAccount, payment.checkingAccount);
                    // The non-empty checks keep the equality above from passing when both sides
                    // are empty.
                    Assert.NotEmpty(payment.vendorName);
                    Assert.NotEmpty(payment.checkingAccount);
                }
            }
        }

        [Fact]
        public void PostedToGLReport_ListsTheDebitAndCreditOfEachPostedInvoice()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PostAll();

                co.Ribbon("rbPostingToGLReport");
                var w = Company.Window<frmPostedToGLReportOptions>();
                Date(w, "startingDate", DateTime.Today.AddMonths(-2));
                Date(w, "endingDate", DateTime.Today.AddMonths(1));
                string text = co.Report(() => Company.Press(w, "btnOk"));

                // The report prints each posted line as account number and name: the debit to 7510
                // and the credit to 2010.
                Assert.Matches(@"7510 Rent", text);
                Assert.Matches(@"2010 Accounts Payable", text);
            }
        }

        [Fact]
        public void AsOfInvoiceReport_ListsTheInvoicesStillOpenOnTheDate()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();
                co.Invoice("INV-2", 7530, 75.25m, 2);

                co.Ribbon("rbAsOfInvoice");
                var w = Company.Window<frmAsOfInvoiceOptions>();
                // As-of tomorrow: INV-1, paid today, is no longer open, while INV-2 is.
                Date(w, "asOfDate", DateTime.Today.AddDays(1));
                string text = co.Report(() => Company.Press(w, "btnOk"));

                Assert.Contains("INV-2", text);
                Assert.DoesNotContain("INV-1", text);
            }
        }

        [Fact]
        public void VendorHistoryReport_ShowsTheVendorsInvoicesAndPayments()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();

                co.Ribbon("rbVendorHistoryReport");
                var w = Company.Window<frmVendorHistoryReportOptions>();
                Date(w, "startDate", DateTime.Today.AddMonths(-2));
                // The end date is set and then its Enter key handler runs, as if the date had been
                // typed and confirmed.
                var end = Company.Field<C1DateEdit>(w, "endDate");
                end.Value = DateTime.Today.AddMonths(1);
                w.GetType().GetMethod("endDate_KeyPress", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                    .Invoke(w, new object[] { end, new KeyPressEventArgs('\r') });
                string text = co.Report(() => Company.Press(w, "btnOk"));

                Assert.Contains("Acme Supplies", text);
                Assert.Matches(@"INV-1 .*7510 .*250\.00", text);
                // The check 1001 appears with its 250.00 under the vendor's payments.
                Assert.Matches(@"1001 +250\.00", text);
            }
        }

        [Fact]
        public void BalanceReport_ListsTheInvoicesAndThePaymentsWithTheirTotals()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();
                co.Invoice("INV-2", 7530, 75.25m, 2);

                co.Ribbon("rbBalanceReport");
                var w = Company.Window<frmBalanceReportOptions>();
                Date(w, "asOfDate", DateTime.Today.AddDays(1));
                string text = co.Report(() => Company.Press(w, "btnOk"));

                // Invoiced total 250.00 + 75.25 = 325.25, against 250.00 paid.
                Assert.Matches(@"Totals: +\$ 325\.25 +\$ 250\.00", text);
            }
        }

        [Fact]
        public void Calculator_OpensTheSystemCalculator()
        {
            using (var co = Company.WithChart())
            {
                // The fake calculator lives in the company folder, so it goes away with the
                // company.
                string bin = Path.Combine(co.Folder, "bin"), started = Path.Combine(co.Folder, "calc.started");
                Directory.CreateDirectory(bin);
                // calc.exe is a shell script that touches a marker file, so its start can be
                // observed without a real calculator.
                File.WriteAllText(Path.Combine(bin, "calc.exe"), "#!/bin/sh\ntouch '" + started + "'\n");
                System.Diagnostics.Process.Start("chmod", "+x " + Path.Combine(bin, "calc.exe")).WaitForExit();
                string path = Environment.GetEnvironmentVariable("PATH");
                // Putting bin first on PATH makes the fake calc.exe the one found when the
                // calculator is started.
                Environment.SetEnvironmentVariable("PATH", bin + ":" + path);
                try
                {
                    co.Ribbon("btnCalculator");
                    // The process starts asynchronously, so the test polls for the marker file.
                    Company.Until(() => File.Exists(started));
                }
                finally { Environment.SetEnvironmentVariable("PATH", path); }

                Assert.True(File.Exists(started));
            }
        }
    }
}
