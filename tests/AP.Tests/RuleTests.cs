/*
 * Runs AP jobs end to end through a Company test harness and checks how they behave on bad or
 * guarded input: a start with another version, posting to GL before the posting setup exists,
 * deleting a check already posted, purging paid payables, and the projection report's first
 * interval. Each test builds its own company in a using block, so its data ends with it.
 * Company.Message and Company.Press read and answer whatever window a job raises, and each test
 * then reads the database back through a fresh Context.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_AP.Presentation_Layer;

namespace AP.Tests
{
    /// <summary>The rules and error paths the AP jobs rest on.</summary>
    [Collection("AP")]
    public class RuleTests
    {
        [Fact]
        public void Start_WithAnotherVersion_ClosesWithoutSettingTheCompanyUp()
        {
            using (var co = new Company())
            {
                // Any window raised during a start with version "2.21" fails the test, naming its
                // message or, when it has none, its form type. The company must then close its
                // main form and leave AP_Setup and GL_ChartOfAccounts empty.
                co.Start(f => Assert.Fail("The start asked: " + (Company.Message(f) ?? f.GetType().Name)), "2.21");

                Assert.True(co.Main.IsDisposed);
                using (var db = co.Context())
                {
                    Assert.Empty(db.AP_Setup);
                    Assert.Empty(db.GL_ChartOfAccounts);
                }
            }
        }

        [Fact]
        public void PostToGL_WithoutAPAccountAndPostingBasis_SendsToAPOptions_AndOpensNothingWhenClosed()
        {
            using (var co = Company.WithChart())
            {
                using (var db = co.Context())
                {
                    // Clearing the AP account and turning accrual posting off removes both
                    // settings that the expected message says are not set.
                    var setup = db.AP_Setup.Single();
                    setup.IdCoa = null;
                    setup.AccrualTransaction = false;
                    db.SubmitChanges();
                }
                string told = null;
                bool optionsShown = false;

                // The handler closes the AP options window when it appears and records the text of
                // any other window before pressing OK. The test requires both the message and the
                // options window, and no post-to-GL form may be open afterwards.
                co.Ribbon("rbPostToGL", f =>
                {
                    if (f is WindowsApplication_AP.frmAPSetup) { optionsShown = true; Company.Press(f, "btnClose"); }
                    else { told = Company.Message(f); Company.Press(f, "OK"); }
                });

                Assert.StartsWith("You have not set an account posting information yet.", told);
                Assert.True(optionsShown);
                Assert.Empty(Application.OpenForms.OfType<frmAPPostToGLNew>());
            }
        }

        [Fact]
        public void CheckMaintenance_RefusesToDeleteACheckPostedToGL()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();
                using (var db = co.Context())
                {
                    // The assertion below expects check 1001, so PayAll pays the invoice with that
                    // check; marking its payment as posted is what the delete has to refuse.
                    db.AP_Payments.Single().PostedGL = true;
                    db.SubmitChanges();
                }

                co.Ribbon("rbCheckMaintenance");
                var w = Company.Window<frmAPCheckMaintenance>();
                Company.Field<C1.Win.C1FlexGrid.C1FlexGrid>(w, "grdCheck")[1, "selected"] = true;
                string told = null;
                Company.Answering(f =>
                {
                    if ((Company.Message(f) ?? "").StartsWith("Check number")) told = Company.Message(f);
                    // Questions (texts with a question mark) are answered Yes so the delete gets
                    // as far as its posted-to-GL check, other messages get OK, and the one
                    // starting "Check number" is kept. After the refusal the payment must still
                    // exist and the invoice must still be marked Paid.
                    Company.Press(f, (Company.Message(f) ?? "").Contains("?") ? "Yes" : "OK");
                }, () => Company.Press(w, "btnDelete"));

                Assert.Equal("Check number 1001 has already been posted to General Ledger. Could not delete this check.", told);
                using (var db = co.Context())
                {
                    Assert.Single(db.AP_Payments);
                    Assert.True(db.AP_Ledger.Single().Paid);
                }
            }
        }

        [Fact]
        public void PurgePaidPayables_KeepsPaidInvoicesThatArePostedToGL()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.Invoice("INV-2", 7530, 75.25m, -5);
                co.PostAll();
                co.PayAll();
                using (var db = co.Context())
                {
                    // INV-2 is set back to unposted, so after a purge up to tomorrow the only
                    // ledger row expected is INV-1, with a single detail line.
                    db.AP_Ledger.Single(l => l.InvoiceNum == "INV-2").PostedToGL = false;
                    db.SubmitChanges();
                }

                co.Ribbon("rbPurgePayables");
                var w = Company.Window<frmAPPurgePayables>();
                Company.Field<C1DateEdit>(w, "dateToPurge").Value = DateTime.Today.AddDays(1);
                Company.Press(w, "btnPurge");
                // The purge runs on a BackgroundWorker, so the test waits until it is no longer
                // busy before reading the database.
                Company.Until(() => !Company.Field<System.ComponentModel.BackgroundWorker>(w, "backgroundWorker1").IsBusy);

                using (var db = co.Context())
                {
                    Assert.Equal("INV-1", db.AP_Ledger.Single().InvoiceNum);
                    Assert.Single(db.AP_LedgerDetails);
                }
            }
        }

        [Fact]
        public void ProjectionReport_CountsAnInvoiceDueOnTheFirstIntervalsLastDayOnce()
        {
            using (var co = Company.WithChart())
            {
                co.Ribbon("rbProjectionReport");
                var w = Company.Window<frmProjectionReportOptions>();
                // The invoice is created after the options window opens because its last argument
                // is read from the first projection interval shown there. The report must name
                // INV-1 once, and its grand total line must show 75.25 followed by 0.00.
                co.Invoice("INV-1", 7530, 75.25m, int.Parse(Company.Field<Control>(w, "txtProjectionInterval1").Text));

                string text = co.Report(() => Company.Press(w, "btnOk"));

                Assert.Single(System.Text.RegularExpressions.Regex.Matches(text, "INV-1"));
                Assert.Matches(@"Grand Total: +75\.25 +0\.00", text);
            }
        }
    }
}
