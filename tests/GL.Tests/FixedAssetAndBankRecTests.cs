/*
 * Drives two GL screens on the shared company. The fixed asset add screen is filled with the
 * contra account given as the letters "Cash" instead of an account number, then Calculate and OK
 * are pressed, and the test checks that no asset row was stored. Two March deposits are posted to
 * 1010, the bank reconciliation reset screen is opened for March on that account, and the date
 * header is clicked twice to check that the deposit order reverses. The posted deposits are
 * deleted at the end, so later tests see only the seeded entries.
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
    /// The fixed asset add screen and the bank reconciliation reset screen, on the company of
    /// GLCompany. (The recurring entry add screen and the bank reconciliation screen cannot be
    /// opened here: their layouts read names from the hidden string tables.)
    /// </summary>
    [Collection("GL company")]
    public class FixedAssetAndBankRecTests
    {
        /// <summary>
        /// This is the xUnit collection fixture, so every class in the "GL company" collection uses
        /// one database, and rows a test leaves behind are seen by the other tests.
        /// </summary>
        private readonly GLCompany company;

        public FixedAssetAndBankRecTests(GLCompany company)
        {
            this.company = company;
        }

        [Fact]
        public void FixedAssets_LettersInTheContraAccountAreNotInTheListAndNothingIsSaved()
        {
            frmAddNewGLFixedAsset asset = null;
            // The WinForms timer in Answering ticks only while a message loop runs, so any modal
            // window the constructor opens is closed about 150 ms after it shows.
            GLCompany.Answering(() => asset = new frmAddNewGLFixedAsset(0));
            GLCompany.Field<C1TextBox>(asset, "txtAssetId").Text = "102";
            GLCompany.Field<C1TextBox>(asset, "txtNameOfFixedAsset").Text = "Forklift";
            GLCompany.Field<C1DateEdit>(asset, "dateOfPurchased").Value = new DateTime(2026, 1, 1);
            GLCompany.Field<C1TextBox>(asset, "txtBookValue").Text = "6000";
            GLCompany.Field<C1TextBox>(asset, "txtNumberOfMonthsDepreciate").Text = "60";
            // "Cash" is typed as letters, while the expense account below is typed as the number
            // 7510.
            GLCompany.Field<C1Combo>(asset, "cmbDepreciationContraAccount").Text = "Cash";
            GLCompany.Field<C1Combo>(asset, "cmbDepreciationExpenseAccount").Text = "7510";
            GLCompany.Field<C1TextBox>(asset, "txtResidualValue").Text = "0";
            GLCompany.Call(asset, "btnCalculate_Click", null, EventArgs.Empty);

            // Any message box that OK raises to refuse the form is closed by the timer, so the
            // call returns.
            GLCompany.Answering(() => GLCompany.Call(asset, "btnOk_Click", null, EventArgs.Empty));

            // A new context reads the table straight from the database, so nothing cached by the
            // screen hides a saved row.
            using (MyDatabaseContext db = company.Db())
                Assert.DoesNotContain(db.GL_Assets, a => a.AssetID == "102");
            asset.Dispose();
        }

        /// <summary>The deposits in the order the deposits grid lists them.</summary>
        private static string Listed(frmBankReconciliationResetFlags reset) =>
            string.Join(",", GLCompany.Field<System.Collections.Generic.List<BankRecTable>>(reset, "bankReconcilationDebitEntries").Select(d => d.vendorDescription));

        [Fact]
        public void ResetFlags_ASecondClickOnTheDateHeaderListsTheLatestDepositFirst()
        {
            using (MyDatabaseContext db = company.Db())
            {
                // The seeded June entries fall outside March, so these two debits to 1010 are the
                // only deposits in the window.
                GLCompany.PostEntry(db, new DateTime(2026, 3, 5), "Early March sale", 1010, 3010, 100m);
                GLCompany.PostEntry(db, new DateTime(2026, 3, 25), "Late March sale", 1010, 3010, 200m);
            }
            // Limiting the run to March and to account 1010 alone leaves exactly these two
            // deposits in the grid.
            var options = new Options { startDate = new DateTime(2026, 3, 1), endDate = new DateTime(2026, 3, 31), startAccountNumber = 1010, endAccountNumber = 1010 };
            frmBankReconciliationResetFlags reset = null;
            GLCompany.Answering(() => reset = new frmBankReconciliationResetFlags(options));
            C1FlexGrid deposits = GLCompany.Field<C1FlexGrid>(reset, "grdBankReconcilationDebits");
            // Scans x from 0 along y = 5 for the first pixel that hits column 0; the next line
            // asserts that this point is in the header row.
            int x = Enumerable.Range(0, deposits.ClientSize.Width).First(i => deposits.HitTest(i, 5).Column == 0);
            Assert.Equal(HitTestTypeEnum.ColumnHeader, deposits.HitTest(x, 5).Type);
            var click = new System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, x, 5, 0);

            // The handler is called directly with the grid as sender, so the click takes effect
            // without a real mouse event.
            GLCompany.Call(reset, "grdBankReconcilationDebits_MouseClick", deposits, click);
            string first = Listed(reset);
            GLCompany.Call(reset, "grdBankReconcilationDebits_MouseClick", deposits, click);

            // The first click lists the deposits earliest first (5 March, then 25 March), and the
            // second click reverses that order.
            Assert.Equal("Early March sale,Late March sale|Late March sale,Early March sale", first + "|" + Listed(reset));
            reset.Dispose();
            using (MyDatabaseContext db = company.Db())
            {
                // EndsWith("March sale") matches both "Early March sale" and "Late March sale".
                var ledgers = db.GL_Ledger.Where(l => l.VendorItemDesc.EndsWith("March sale")).ToList();
                // The Ids are cast to long? to match IdLedger in the Contains filter below.
                var ids = ledgers.Select(l => (long?)l.Id).ToList();
                db.GL_LedgerDetails.DeleteAllOnSubmit(db.GL_LedgerDetails.Where(d => ids.Contains(d.IdLedger)));
                // The detail lines are submitted for deletion before their ledgers, since each
                // line points to its ledger through IdLedger.
                db.SubmitChanges();
                db.GL_Ledger.DeleteAllOnSubmit(ledgers);
                db.SubmitChanges();
            }
        }
    }
}
