/*
 * Checks three paths against the shared GL company. The first is GLController's chart of accounts
 * read through both of its overloads. The second is the monthly rows behind the ledger report. The
 * third is the GL entry screen, both with an empty date and when closed while no entries list is
 * open. The one test that adds a row deletes it in a finally block, and the others only read or
 * compare counts taken before and after.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;

namespace GL.Tests
{
    /// <summary>
    /// The chart of accounts read with an account whose active flag was never set, the ledger
    /// report rows by month, and the GL entries screen with its date left empty, on the company of
    /// GLCompany.
    /// </summary>
    [Collection("GL company")]
    public class DataAndCheckTests
    {
        private readonly GLCompany company;

        public DataAndCheckTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void ChartOfAccounts_ListsTheAccountsAfterOneWhoseActiveFlagIsNotSet()
        {
            long id;
            using (MyDatabaseContext db = company.Db())
            {
                // The initializer never sets the active flag, so the account keeps its default
                // value, which is the case the chart read must still list.
                GL_ChartOfAccounts unset = new GL_ChartOfAccounts { AccountNumber = 1005, AccountName = "Petty cash", IdGroup = 1, AccountCashFlow = 0, AccountConsolidateThru = 0, AccountType = 0 };
                db.GL_ChartOfAccounts.InsertOnSubmit(unset);
                db.SubmitChanges();
                id = unset.Id;
            }
            try
            {
                GLController glc = new GLController();
                List<ChartOfAccountsTable> chart = null, chartOfCompany = null;
                // Both overloads, without an argument and with the company's connection string,
                // must return one item per account row, the added 1005 included.
                GLCompany.Answering(() => chart = glc.populateChartOfAccounts());
                GLCompany.Answering(() => chartOfCompany = glc.populateChartOfAccounts(company.ConnectionString));

                int count;
                using (MyDatabaseContext db = company.Db())
                    count = db.GL_ChartOfAccounts.Count();
                Assert.Equal(count, chart.Count);
                Assert.Equal(count, chartOfCompany.Count);
                // accountNumber is a floating point value, so account 7510 is looked for as 7510f.
                Assert.Contains(chartOfCompany, c => c.accountNumber == 7510f);
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    db.GL_ChartOfAccounts.DeleteOnSubmit(db.GL_ChartOfAccounts.Single(c => c.Id == id));
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void LedgerReportRows_GiveEachDetailLineItsAmountInTheMonthOfItsEntry()
        {
            List<object> rows = null;
            GLCompany.Answering(() => rows = (List<object>)GLCompany.Call(new GLController(), "populateAll"));

            // The report rows come back as object, so each property is read by name through
            // reflection; a name missing from the row type makes GetProperty return null and the
            // lambda throw.
            Func<object, string, object> value = (row, name) => row.GetType().GetProperty(name).GetValue(row);
            // Exactly one debit row must exist for rent account 7510: year 2026, 400 in the jun
            // column and 0 in may.
            object rent = Assert.Single(rows, r => Convert.ToDouble(value(r, "Account")) == 7510 && Equals(value(r, "credit"), false));
            Assert.Equal(2026, value(rent, "year"));
            Assert.Equal(400m, Convert.ToDecimal(value(rent, "jun")));
            Assert.Equal(0m, Convert.ToDecimal(value(rent, "may")));
            // The credit side of the same entry sits on cash account 1010, with 400 in June.
            Assert.Contains(rows, r => Convert.ToDouble(value(r, "Account")) == 1010 && Equals(value(r, "credit"), true) && Convert.ToDecimal(value(r, "jun")) == 400m);
        }

        [Fact]
        public void GLEntries_AnEntryWithTheDateLeftEmptyIsRefusedAndNotSaved()
        {
            int entries;
            // The ledger count is taken before the save attempt, so a refused save shows as an
            // unchanged count.
            using (MyDatabaseContext db = company.Db())
                entries = db.GL_Ledger.Count();
            frmAddNewGLEntries entry = null;
            GLCompany.Answering(() => entry = new frmAddNewGLEntries(0));
            // DBNull is the value the date edit holds when its date is empty.
            GLCompany.Field<C1DateEdit>(entry, "dateEditDate").Value = DBNull.Value;

            GLCompany.Answering(() => GLCompany.Call(entry, "btnOk_Click", null, EventArgs.Empty));

            using (MyDatabaseContext db = company.Db())
                Assert.Equal(entries, db.GL_Ledger.Count());
            entry.Dispose();
        }

        [Fact]
        public void GLEntries_TheEntryScreenClosesWhenTheEntriesListIsNoLongerOpen()
        {
            frmAddNewGLEntries entry = null;
            GLCompany.Answering(() => { entry = new frmAddNewGLEntries(0); entry.Show(); });
            // The test relies on the entries list form not being open when the entry screen is
            // shown.
            Assert.Null(System.Windows.Forms.Application.OpenForms["frmGLEntries"]);

            GLCompany.Answering(() => entry.Close());

            // A form opened with Show is disposed by Close, so IsDisposed shows that the close
            // went through and was not cancelled.
            Assert.True(entry.IsDisposed);
        }
    }
}
