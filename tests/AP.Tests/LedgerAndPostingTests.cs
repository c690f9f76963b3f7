/*
 * Checks the G/L entries that the post-to-G/L window saves, on the accrual and the cash basis, by
 * reading the ledger tables back from the company database. Companies and invoices come from
 * `Company` as in the job tests. `PostAllByCheckDate` drives the posting window itself when an
 * entry must be dated by its check. The cash-basis test rewrites the payment rows between paying
 * and posting, to get an invoice paid by two checks.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using WindowsApplication_AP;
using WindowsApplication_AP.Presentation_Layer;

namespace AP.Tests
{
    /// <summary>
    /// What the post to G/L window saves: the G/L entries of invoices and checks, read back from
    /// the company database.
    /// </summary>
    [Collection("AP")]
    public class LedgerAndPostingTests
    {
        /// <summary>Posts every entry of the last two months, dated by the check date.</summary>
        static void PostAllByCheckDate(Company co)
        {
            co.Ribbon("rbPostToGL");
            var w = Company.Window<frmAPPostToGLNew>();
            // Setting Checked does not raise the radio button's Click, so its Click handler is
            // invoked directly to switch the window to check dates.
            Company.Field<RadioButton>(w, "rbPostByCheckDate").Checked = true;
            w.GetType().GetMethod("rbPostByCheckDate_Click", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(w, new object[] { w, EventArgs.Empty });
            Company.Field<C1.Win.C1Input.C1DateEdit>(w, "dateFrom").Value = DateTime.Today.AddMonths(-2);
            Company.Field<C1.Win.C1Input.C1DateEdit>(w, "dateToDate").Value = DateTime.Today.AddMonths(1);
            // Entries are shown before Post, so Post acts on the listed entries of the period.
            Company.Press(w, "btnShowEntries");
            // "Do you want" questions get Yes, and any other message is closed with OK.
            Company.Answering(f => Company.Press(f, (Company.Message(f) ?? "").StartsWith("Do you want") ? "Yes" : "OK"), () => Company.Press(w, "btnPost"));
            // The window is closed so that later ribbon calls open a fresh one.
            w.Close();
        }

        [Fact]
        public void Accrual_AnUnpaidInvoice_KeepsItsInvoiceDateOnTheGLEntry()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PostAll();

                using (var db = co.Context())
                {
                    // An invoice made with offset -20 carries an invoice date 30 days back, and
                    // the accrual entry keeps that date.
                    Assert.Equal(DateTime.Today.AddDays(-30), db.GL_Ledger.Single().InvoiceDate);
                }
            }
        }

        [Fact]
        public void Accrual_ByCheckDate_AnInvoicePaidByOneCheck_IsPostedOnTheCheckDate()
        {
            using (var co = Company.WithChart())
            {
                co.Invoice("INV-1", 7510, 250m, -20);
                co.PayAll();

                PostAllByCheckDate(co);

                using (var db = co.Context())
                {
                    DateTime checkDate = db.AP_Payments.Single().CheckDate.Value.Date;
                    long expense = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7510).Id;
                    // The invoice's entry is picked as the one with a line on expense 7510, which
                    // tells it apart from the check's entry.
                    GL_Ledger invoiceEntry = db.GL_Ledger.ToList().Single(l => db.GL_LedgerDetails.Any(d => d.IdLedger == l.Id && d.IdAccount == expense));
                    // The check date must differ from the invoice date, or the next assertion
                    // could not tell which date was used.
                    Assert.NotEqual(DateTime.Today.AddDays(-30), checkDate);
                    Assert.Equal(checkDate, invoiceEntry.EntryDate.Value.Date);
                }
            }
        }

        [Fact]
        public void CashBasis_ASplitInvoicePaidByTwoChecks_PostsEachCheckBalanced()
        {
            using (var co = Company.WithChart())
            {
                using (var db = co.Context())
                {
                    AP_Setup setup = db.AP_Setup.Single();
                    setup.CashTransaction = true;
                    setup.AccrualTransaction = false;
                    db.SubmitChanges();
                }
                // Starts as one 150 line; it is then split into 100 on 7510 and 50 on 7530.
                long id = co.Invoice("INV-1", 7510, 150m, -20);
                using (var db = co.Context())
                {
                    db.AP_LedgerDetails.Single(d => d.IdAPLedger == id).Amount = 100m;
                    db.AP_LedgerDetails.InsertOnSubmit(new AP_LedgerDetails { IdAPLedger = id, Amount = 50m, IdChartOfAccounts = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7530).Id });
                    db.SubmitChanges();
                }
                co.PayAll();

                // The one check for 150 becomes a check for 90 and a second check for 60.
                using (var db = co.Context())
                {
                    AP_Payments first = db.AP_Payments.Single();
                    AP_PaymentDetails firstDetail = db.AP_PaymentDetails.Single();
                    // The check for 150 becomes 90, and a second check for 60 is added, so 90 + 60
                    // = 150 still pays the invoice.
                    first.AmtToPay = 90m;
                    firstDetail.AmtPaid = 90m;
                    var second = new AP_Payments
                    {
                        CheckNumber = (long.Parse(first.CheckNumber) + 1).ToString(), CheckDate = first.CheckDate, PostedGL = false, AmtToPay = 60m,
                        CreatedDate = first.CreatedDate, VendorName = first.VendorName, CheckingAccount = first.CheckingAccount, CheckVoid = first.CheckVoid
                    };
                    db.AP_Payments.InsertOnSubmit(second);
                    // Submitting here gives the second check its Id before the payment detail row
                    // refers to it.
                    db.SubmitChanges();
                    db.AP_PaymentDetails.InsertOnSubmit(new AP_PaymentDetails
                    {
                        InvoiceNumber = firstDetail.InvoiceNumber, AmtDue = 60m, AmtPaid = 60m, AmtDiscount = 0m, Description = firstDetail.Description,
                        IdAPPayments = second.Id, IdAPLedger = id, InvoiceDate = firstDetail.InvoiceDate
                    });
                    db.SubmitChanges();
                }

                co.PostAll();

                using (var db = co.Context())
                {
                    // One G/L entry per check.
                    Assert.Equal(2, db.GL_Ledger.Count());
                    foreach (GL_Ledger entry in db.GL_Ledger.ToList())
                    {
                        var lines = db.GL_LedgerDetails.Where(d => d.IdLedger == entry.Id).ToList();
                        // Each entry's credits must equal its debits.
                        Assert.Equal(lines.Where(d => d.Credit == true).Sum(d => d.Amount), lines.Where(d => d.Credit == false).Sum(d => d.Amount));
                    }
                    long a7510 = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7510).Id;
                    long a7530 = db.GL_ChartOfAccounts.Single(a => a.AccountNumber == 7530).Id;
                    // Over both checks the debits add up to the invoice lines: 100 to 7510 and 50
                    // to 7530.
                    Assert.Equal(100m, db.GL_LedgerDetails.Where(d => d.Credit == false && d.IdAccount == a7510).Sum(d => d.Amount));
                    Assert.Equal(50m, db.GL_LedgerDetails.Where(d => d.Credit == false && d.IdAccount == a7530).Sum(d => d.Amount));
                }
            }
        }
    }
}
