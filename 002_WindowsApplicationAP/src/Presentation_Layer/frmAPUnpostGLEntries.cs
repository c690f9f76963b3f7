/*
 * Collects a starting and ending date, checks them, and asks the form's APController for the G/L
 * entries posted from Accounts Payable in that range. When entries exist, the cashTransaction flag
 * in the AP setup picks which selection form gets the list. This form closes only when that dialog
 * returns OK. The date pickers start blank, so validation must pass before their values are cast
 * to DateTime.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Asks for the dates of the G/L entries that AP posted, then lists them for unposting in the
    /// form of the posting type set in AP Options: by payments for cash basis, by invoices for
    /// accrual basis.
    /// </summary>
    public partial class frmAPUnpostGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        APController apc = new APController();

        public frmAPUnpostGLEntries()
        {
            InitializeComponent();
            startingDate.Value = DBNull.Value;
            endingDate.Value = DBNull.Value;
            startingDate.Select();
        }

        /// <summary>
        /// Returns true and focuses the first picker that fails; equal dates pass, so a one-day
        /// range is allowed.
        /// </summary>
        private bool datesInvalid()
        {
            if (startingDate.Value == DBNull.Value || startingDate.Value == null)
            {
                MessageBox.Show("Please select a starting date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                startingDate.Focus();
                return true;
            }
            if (endingDate.Value == DBNull.Value || endingDate.Value == null)
            {
                MessageBox.Show("Please select an ending date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                endingDate.Focus();
                return true;
            }
            if ((DateTime)startingDate.Value > (DateTime)endingDate.Value)
            {
                MessageBox.Show("Ending date is smaller than the starting date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                endingDate.Focus();
                return true;
            }
            return false;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            if (datesInvalid())
                return;

            // Date drops the time of day, so a picker holding 3 PM still gives midnight of that
            // day.
            List<Ledger> entries = apc.PopulateGLLedgerPostedFromAP(((DateTime)startingDate.Value).Date, ((DateTime)endingDate.Value).Date);
            if (entries.Count == 0)
            {
                MessageBox.Show("No G/L entries were posted from Accounts Payable in these dates.", "Unpost AP GL Entries",
                                MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            Form frm;
            // The setup is read on each click rather than once, so a change to the posting type
            // applies to the next search.
            if (apc.populateAPSetup().cashTransaction)
                frm = new frmAPUnpostSelectedGLEntriesCashBasis(entries);
            else
                frm = new frmAPUnpostSelectedGLEntries(entries);
            ((C1.Win.C1Ribbon.C1RibbonForm)frm).VisualStyle = APGlobalVariables.visualStyle;
            // Cancelling the selection form leaves this one open so the user can try other dates.
            if (frm.ShowDialog() == DialogResult.OK)
                Close();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
