/*
 * Runs two screens against the shared GL company database. The first is a database maintenance run
 * over an entry whose only line points at a department id that no longer exists. The second is a
 * quick credit row whose vendor has no default account. Each test inserts its own rows through a
 * fresh context from company.Db and drives the screen through GLCompany.Field and GLCompany.Call.
 * Each then deletes those rows in a finally block, so the company holds the same rows for the
 * other classes of the "GL company" collection.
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
    /// Database maintenance's log of a line whose department is gone and Quick Credit's row after a
    /// vendor without a default account, on the company of GLCompany.
    /// </summary>
    [Collection("GL company")]
    public class ConsolidationAndOptionsTests
    {
        /// <summary>
        /// Shared by every test class of the "GL company" collection, so any row a test adds must
        /// be deleted before the test ends.
        /// </summary>
        private readonly GLCompany company;

        public ConsolidationAndOptionsTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void DatabaseMaintenance_LogsTheOnlyLineOfAnEntryWhoseDepartmentIsGone()
        {
            // A rent entry of 75 whose one line names a department that no longer exists.
            long id;
            using (MyDatabaseContext db = company.Db())
            {
                GL_Ledger lone = new GL_Ledger { EntryDate = new DateTime(2026, 5, 3), VendorItemDesc = "Lone line", TotalAmount = 75m, CheckNumber = "", CreateDate = new DateTime(2026, 5, 3) };
                db.GL_Ledger.InsertOnSubmit(lone);
                // The ledger is submitted on its own first so the database assigns its Id, which
                // the detail line needs as IdLedger.
                db.SubmitChanges();
                id = lone.Id;
                // IdDepartment 999 names no department row, and Credit false makes the line a
                // debit, which is why the log line expected below reads Debit Amount : 75.
                db.GL_LedgerDetails.InsertOnSubmit(new GL_LedgerDetails { IdLedger = id, IdAccount = company.AccountId(7510), Amount = 75m, Credit = false, Cleared = false, IdDepartment = 999 });
                db.SubmitChanges();
            }
            try
            {
                frmDatabaseMaintenance maintenance = new frmDatabaseMaintenance();

                GLCompany.Answering(() => GLCompany.Call(maintenance, "DatabaseMaintenanceHandler"));

                // The maintenance run writes to the application log under the company folder's
                // Companies directory, and the whole file is read after the run.
                string log = System.IO.File.ReadAllText(company.Folder + "/Companies/01_AppLog.txt");
                Assert.Contains("//Did not Find : Account# 7510 // Debit Amount : 75", log);
                maintenance.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // The entry's lines are queued for deletion before the entry itself, and both
                    // go in one SubmitChanges.
                    db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => d.IdLedger == id));
                    db.GL_Ledger.DeleteOnSubmit(db.GL_Ledger.Single(l => l.Id == id));
                    db.SubmitChanges();
                }
            }
        }

        [Fact]
        public void QuickCredit_AVendorWithoutADefaultAccountClearsTheRowsAccount()
        {
            using (MyDatabaseContext db = company.Db())
            {
                db.Main_Vendors.InsertOnSubmit(new Main_Vendors { VendorID = "ZETA", VendorName = "Zeta Paints" });
                db.SubmitChanges();
            }
            try
            {
                frmGlCreditQuickEntry quick = null;
                GLCompany.Answering(() => { quick = new frmGlCreditQuickEntry(); quick.Show(); });
                GLCompany.Field<C1Combo>(quick, "cmbCashAccountNumber").Text = "1010";
                // Each field is committed the way a user does it: set its text or value, then
                // raise its KeyPress handler with Enter ('\r').
                GLCompany.Call(quick, "cmbCashAccountNumber_KeyPress", null, new KeyPressEventArgs('\r'));
                GLCompany.Field<C1DateEdit>(quick, "dateEditDate").Value = new DateTime(2026, 7, 3);
                GLCompany.Call(quick, "dateEditDate_KeyPress", null, new KeyPressEventArgs('\r'));
                C1FlexGrid grid = GLCompany.Field<C1FlexGrid>(quick, "grdCredit");
                Type(grid, 1, "AccountNumber", "7510");
                // Typing 7510 puts that account's Id into the hidden AcctNumberTextID column, the
                // value that must return to null once the vendor is typed.
                Assert.Equal(company.AccountId(7510), grid[1, "AcctNumberTextID"]);

                // The vendor is typed after the account: Zeta Paints has no default account, so
                // the row's account is cleared, the hidden one as well as the one shown.
                GLCompany.Answering(() => Type(grid, 1, "VendorId", "ZETA"));

                Assert.Equal("", Convert.ToString(grid[1, "AccountNumber"]));
                Assert.Null(grid[1, "AcctNumberTextID"]);
                quick.Dispose();
            }
            finally
            {
                using (MyDatabaseContext db = company.Db())
                {
                    // Single throws unless exactly one vendor has the code ZETA, so a failed
                    // insert also shows up here.
                    db.Main_Vendors.DeleteOnSubmit(db.Main_Vendors.Single(v => v.VendorID == "ZETA"));
                    db.SubmitChanges();
                }
            }
        }
    }
}
