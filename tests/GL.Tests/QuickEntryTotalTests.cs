/*
 * Checks the total box of Quick Debit and Quick Credit after two grid lines are typed. One helper,
 * Total, fills either screen, because both use the same names for the cash account combo, the date
 * edit and the total box, and differ only in the grid and column names passed in. The same sum of
 * 200 is expected in two formats: currency for Quick Debit and "#,##0.00" for Quick Credit.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL.Presentation_Layer;
using static GL.Tests.GLCompany;

namespace GL.Tests
{
    /// <summary>
    /// The total box of Quick Debit and Quick Credit, on the company of GLCompany: two lines
    /// typed into the grid show their sum as each screen writes it.
    /// </summary>
    [Collection("GL company")]
    public class QuickEntryTotalTests
    {
        /// <summary>Types lines of 180 and 20 on account 7510 and gives the total box's text.</summary>
        private static string Total(Form quick, string grid, string account, string amount)
        {
            // Cash account and date are confirmed with Enter before any grid cell is typed.
            GLCompany.Field<C1Combo>(quick, "cmbCashAccountNumber").Text = "1010";
            GLCompany.Call(quick, "cmbCashAccountNumber_KeyPress", null, new KeyPressEventArgs('\r'));
            GLCompany.Field<C1DateEdit>(quick, "dateEditDate").Value = new DateTime(2026, 7, 4);
            GLCompany.Call(quick, "dateEditDate_KeyPress", null, new KeyPressEventArgs('\r'));
            C1FlexGrid grd = GLCompany.Field<C1FlexGrid>(quick, grid);
            // Rows 1 and 2 get 180.00 and 20.00, so the total box should read 200.
            for (int row = 1; row <= 2; row++)
            {
                Type(grd, row, account, "7510");
                Type(grd, row, amount, row == 1 ? "180.00" : "20.00");
            }
            return GLCompany.Field<C1TextBox>(quick, "txtDebitTotalAmount").Text;
        }

        [Fact]
        public void QuickDebit_TotalBoxShowsTheLinesTotal()
        {
            frmGLEntries entries = null;
            GLCompany.Answering(() => { entries = new frmGLEntries(); entries.Show(); });
            GLCompany.Answering(() => GLCompany.Call(entries, "btnQuickDebit_Click", null, EventArgs.Empty));
            // Single fails unless exactly one Quick Debit form is open after the click.
            frmGlDebitQuickEntry quick = Application.OpenForms.OfType<frmGlDebitQuickEntry>().Single();
            Assert.Equal(200m.ToString("c"), Total(quick, "grdDebit", "accountNumber", "amount"));
            GLCompany.Answering(() => quick.Close());
            entries.Dispose();
        }

        [Fact]
        public void QuickCredit_TotalBoxShowsTheLinesTotal()
        {
            frmGlCreditQuickEntry quick = null;
            GLCompany.Answering(() => { quick = new frmGlCreditQuickEntry(); quick.Show(); });
            // Quick Credit's columns are capitalized (AccountNumber, Amount), and its total box is
            // expected to read 200.00.
            Assert.Equal(200m.ToString("#,##0.00"), Total(quick, "grdCredit", "AccountNumber", "Amount"));
            quick.Dispose();
        }
    }
}
