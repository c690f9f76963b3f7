/*
 * Keeps the cash account fields and the vendor fields of the quick-entry form in step by looking
 * typed values up in freshly loaded lists. Leaving the cash account name fills its number, and
 * leaving the number fills its name. On a match the handlers record the matched value in a form
 * field, and on no match they blank the partner box and reset that field. The vendor handlers copy
 * the vendor name into the description box on a match.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using System.Data.SqlServerCe;
using System.Linq;
using System;
using System.Windows.Forms.VisualStyles;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Command;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using System.Data.SqlClient;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlDebitQuickEntry : C1RibbonForm
    {
        // The chart of accounts and the vendors the handlers below look a name up in (read from
        // the company's database when used), and the cash account they last matched.
        private static System.Collections.Generic.List<ChartOfAccountsTable> chartOfAccountsTable => new GLController().populateChartOfAccounts();
        /// <summary>
        /// Both properties build a new controller and reload their list on every access, so each
        /// handler call below runs a fresh load.
        /// </summary>
        private static System.Collections.Generic.List<MainVendorTable> mainVendorTable => new GLController().populateMainVendors();
        private string cashAccountName = string.Empty;
        private float cashAccountNumber;

        #region cmbCashAccountName_Leave
        private void cmbCashAccountName_Leave(object sender, EventArgs e)
        {
          
           // The match is exact and case-sensitive; if several accounts share the name, the first
           // one returned wins.
           ChartOfAccountsTable cashAccounts = frmGlDebitQuickEntry.chartOfAccountsTable.Where(i => i.accountName == cmbCashAccountName.Text).FirstOrDefault();

            if (cashAccounts != null)
            {
                cmbCashAccountNumber.Text = cashAccounts.accountNumber.ToString();
                cashAccountName = cmbCashAccountName.Text;
            }
            else
            {
                // Clearing both the number box and the stored name keeps an unknown name from
                // leaving a stale number behind.
                cmbCashAccountNumber.Text = "";
                cashAccountName = "";
            }
        }
        #endregion

        #region cmbCashAccountNumber_Leave
        private void cmbCashAccountNumber_Leave(object sender, EventArgs e)
        {
            ChartOfAccountsTable cashAccounts = null;
            float enteredNumber;
            // Parsing uses the current culture, so "1010" becomes 1010 and is compared with each
            // account number; unparsable text falls through to the clearing branch.
            if (Single.TryParse(cmbCashAccountNumber.Text, out enteredNumber))
            {
                cashAccounts = frmGlDebitQuickEntry.chartOfAccountsTable.Where(i => i.accountNumber == enteredNumber).FirstOrDefault();
            }

            if (cashAccounts != null)
            {
                cmbCashAccountName.Text = cashAccounts.accountName;
                // Same value as enteredNumber, since the text parsed successfully above.
                cashAccountNumber = Convert.ToSingle(cmbCashAccountNumber.Text);
            }
            else
            {
                cmbCashAccountName.Text = "";
                cashAccountNumber = 0;
            }
        }
        #endregion

        #region cmbVendorId_TextChanged
        private void cmbVendorId_TextChanged(object sender, EventArgs e)
        {
            // Runs on every keystroke, so the description fills as soon as the typed ID matches
            // exactly; otherwise the description is left unchanged rather than cleared.
            MainVendorTable vendorMaster = frmGlDebitQuickEntry.mainVendorTable.Where(i => i.vendorID == cmbVendorId.Text).FirstOrDefault();

            if (vendorMaster != null)
            {
                cmbVendorDescription.Text = vendorMaster.vendorName;
            }
        }
        #endregion

        #region cmbVendorId_Leave
        private void cmbVendorId_Leave(object sender, EventArgs e)
        {
            MainVendorTable vendorMaster = frmGlDebitQuickEntry.mainVendorTable.Where(i => i.vendorID == cmbVendorId.Text).FirstOrDefault();

            // Repeats the lookup on leaving so a pasted or programmatically set ID still fills the
            // description.
            if (vendorMaster != null)
            {
                cmbVendorDescription.Text = vendorMaster.vendorName;
            }
        }
        #endregion
    }
}
