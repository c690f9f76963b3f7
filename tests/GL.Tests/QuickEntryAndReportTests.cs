/*
 * Drives three screens through their private handlers and fields, reached with GLCompany.Call and
 * GLCompany.Field, on the shared company database of the "GL company" collection. Quick Debit is
 * opened from the entries form and filled in the order cash account, date, then grid cells. The
 * recurring-entry post form has its grid loaded, one row checked and posted. The account activity
 * options form prints a report whose text is searched. Tests that write rows delete them again in
 * a finally block, so the shared data stays as the other tests expect.
 */
using System;
using System.Linq;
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
    /// Quick Debit's repeated item number, the posting date of a recurring entry and the last month
    /// of the account activity report, on the company of GLCompany.
    /// </summary>
    [Collection("GL company")]
    public class QuickEntryAndReportTests
    {
        private readonly GLCompany company;

        public QuickEntryAndReportTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void QuickDebit_ARepeatedItemNumberReusesTheAmountOfItsRow()
        {
            frmGLEntries entries = null;
            GLCompany.Answering(() => { entries = new frmGLEntries(); entries.Show(); });
            GLCompany.Answering(() => GLCompany.Call(entries, "btnQuickDebit_Click", null, EventArgs.Empty));
            // The click handler's return value is not used, so the Quick Debit form is looked up
            // among the open forms; Single fails unless exactly one is open.
            frmGlDebitQuickEntry quick = Application.OpenForms.OfType<frmGlDebitQuickEntry>().Single();
            GLCompany.Field<C1Combo>(quick, "cmbCashAccountNumber").Text = "1010";
            // Cash account and date are each confirmed with an Enter keypress before any grid cell
            // is typed.
            GLCompany.Call(quick, "cmbCashAccountNumber_KeyPress", null, new KeyPressEventArgs('\r'));
            GLCompany.Field<C1DateEdit>(quick, "dateEditDate").Value = new DateTime(2026, 7, 4);
            GLCompany.Call(quick, "dateEditDate_KeyPress", null, new KeyPressEventArgs('\r'));
            C1FlexGrid grd = GLCompany.Field<C1FlexGrid>(quick, "grdDebit");
            Type(grd, 1, "checkNo", "1");
            Type(grd, 1, "accountNumber", "7510");
            Type(grd, 1, "amount", "180.00");

            // Row 2 gets only the item number 1 that row 1 already has; the test expects row 1's
            // amount of 180 to be copied, so the total becomes 180 + 180 = 360.
            Type(grd, 2, "checkNo", "1");

            // Both expected texts come from ToString("c"), so they follow the current culture's
            // currency format.
            Assert.Equal(180m.ToString("c"), grd[2, "amount"]);
            Assert.Equal(360m.ToString("c"), GLCompany.Field<C1TextBox>(quick, "txtDebitTotalAmount").Text);
            GLCompany.Answering(() => quick.Close());
            entries.Dispose();
        }

        [Fact]
        public void RecurringEntries_PostsOnTheDateToPost()
        {
            long id;
            using (MyDatabaseContext db = company.Db())
            {
                // The entry is dated 1 July while the date to post below is 31 July; the ledger
                // entry is expected to take the date to post.
                GL_RecurringEntries entry = new GL_RecurringEntries { EntryDate = new DateTime(2026, 7, 1), CheckNumber = "", TotalAmount = 250m, VendorItemDesc = "July lease", AdditionalEntryDesc = "" };
                db.GL_RecurringEntries.InsertOnSubmit(entry);
                db.SubmitChanges();
                id = entry.Id;
                db.GL_RecurringEntriesDetails.InsertOnSubmit(new GL_RecurringEntriesDetails { IdRecurringEntries = id, IdAccount = company.AccountId(7510), Amount = 250m, Credit = false, IdDepartment = 0 });
                db.GL_RecurringEntriesDetails.InsertOnSubmit(new GL_RecurringEntriesDetails { IdRecurringEntries = id, IdAccount = company.AccountId(1010), Amount = 250m, Credit = true, IdDepartment = 0 });
                db.SubmitChanges();
            }
            try
            {
                frmPostRecurringEntriesToGL post = null;
                GLCompany.Answering(() => post = new frmPostRecurringEntriesToGL());
                GLCompany.Field<C1DateEdit>(post, "dateToPost").Value = new DateTime(2026, 7, 31);
                GLCompany.Field<C1Combo>(post, "cmbNumOfDays").Text = "0";
                // Commits the day count of 0 through its handler before grdPost is read.
                GLCompany.Answering(() => GLCompany.Call(post, "cmbNumOfDays_SelectionChangeCommitted", null, EventArgs.Empty));
                C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(post, "grdPost");
                // Only the "July lease" row is checked and every other row is unchecked, so no
                // other recurring entry in the shared company gets posted.
                for (int row = 1; row < grid.Rows.Count; row++)
                    grid.SetCellCheck(row, 0, Equals(grid[row, "vendorItemDesc"], "July lease") ? CheckEnum.Checked : CheckEnum.Unchecked);
                GLCompany.Answering(() => GLCompany.Call(post, "btnPost_Click", null, EventArgs.Empty));

                using (MyDatabaseContext db = company.Db())
                    Assert.Equal(new DateTime(2026, 7, 31), db.GL_Ledger.Single(l => l.VendorItemDesc == "July lease").EntryDate);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Ledger details and recurring details are removed in the first SubmitChanges,
                    // before the ledgers and the recurring entry they refer to by IdLedger and
                    // IdRecurringEntries.
                    foreach (GL_Ledger ledger in db.GL_Ledger.Where(l => l.VendorItemDesc == "July lease").ToList())
                        db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id));
                    db.GL_RecurringEntriesDetails.DeleteAllOnSubmit(db.GL_RecurringEntriesDetails.Where(d => d.IdRecurringEntries == id));
                    db.SubmitChanges();
                    db.GL_RecurringEntries.DeleteAllOnSubmit(db.GL_RecurringEntries.Where(r => r.Id == id));
                    db.GL_Ledger.DeleteAllOnSubmit(db.GL_Ledger.Where(l => l.VendorItemDesc == "July lease"));
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void AccountActivity_ListsTheLastMonthWhenItsDayIsBeforeTheStartDay()
        {
            using (MyDatabaseContext db = company.Db())
                PostEntry(db, new DateTime(2026, 7, 5), "July deposit", 1010, 3010, 75m);
            try
            {
                frmAccountActivityReportOptionsNew options = null;
                GLCompany.Answering(() => options = new frmAccountActivityReportOptionsNew());
                // The end day 10 falls before the start day 20, the case where the last month,
                // July, must still be listed; the deposit of 5 July is inside the range.
                SetDates(options, new DateTime(2026, 6, 20), new DateTime(2026, 7, 10));
                // Selects the combo item for account 1010, the cash account the deposit debits.
                Pick<ChartOfAccountsTable>(GLCompany.Field<C1Combo>(options, "cmbAccountID"), c => c.accountNumber == 1010);
                // The assertion searches the text Printed returns for the OK click; the form is
                // disposed first.
                string text = company.Printed(() => GLCompany.Call(options, "btnOk_Click", null, EventArgs.Empty));
                options.Dispose();

                Assert.Contains("July deposit", text);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Single throws unless exactly one ledger has this description.
                    GL_Ledger ledger = db.GL_Ledger.Single(l => l.VendorItemDesc == "July deposit");
                    db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == ledger.Id));
                    db.GL_Ledger.DeleteOnSubmit(ledger);
                    db.SubmitChanges();
                }
            }
        }
    }
}
