/*
 * Checks one month of GL entries, reporting each error as a line in the list box. The handler
 * parses MM/yyyy text, loads the chart-of-accounts ids into a set, and fetches the entries dated
 * from the first to the last day of that month. For each entry it loads the details and sums
 * debits (credit false) and credits (credit true) separately. Each entry can add up to two lines,
 * one for unequal sums and one for an unknown account. When nothing is flagged, a single line
 * gives the count of entries checked.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Verify GL Entries: for the month and year entered, lists every GL entry whose debits and
    /// credits do not agree, or that posts to an account the chart of accounts no longer has.
    /// </summary>
    public class frmVerifyGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        private GLController glc = new GLController();
        private System.ComponentModel.IContainer components = null;
        private Label lblVerifyMonthAndYear;
        private C1TextBox txtMonthAndYear;
        private ListBox lstResults;
        private C1Button btnOk;
        private C1Button btnCancel;

        public frmVerifyGLEntries()
        {
            InitializeComponent();
            // Prefills the current month in the same MM/yyyy form that btnOk_Click parses.
            txtMonthAndYear.Text = DateTime.Today.ToString("MM/yyyy");
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            DateTime month;
            // The exact format and invariant culture accept only a two-digit month, a slash and a
            // four-digit year, so "3/" fails where "03/" passes. The result is the 1st of the
            // month at midnight.
            if (!DateTime.TryParseExact(txtMonthAndYear.Text.Trim(), "MM/yyyy", System.Globalization.CultureInfo.InvariantCulture,
                System.Globalization.DateTimeStyles.None, out month))
            {
                MessageBox.Show("Please enter the month and year as MM/YYYY.", "Verify GL Entries", MessageBoxButtons.OK, MessageBoxIcon.Information);
                txtMonthAndYear.Focus();
                return;
            }
            // Clearing only after the input parses means a bad entry leaves the earlier results on
            // screen.
            lstResults.Items.Clear();
            // Only the ids matter, and the set makes each lookup in the loop cheap.
            HashSet<long> accounts = new HashSet<long>(glc.populateChartOfAccounts().Select(a => a.id));
            // The last day is the 1st of the next month minus one day, so February gives the 28th
            // or, in a leap year, the 29th.
            List<LedgerTable> entries = glc.populateLedger(month, month.AddMonths(1).AddDays(-1));
            foreach (LedgerTable entry in entries)
            {
                // Runs one details query for each entry.
                List<LedgerDetailsTable> details = glc.populateLedgerDetailsByIdLedger(entry.id);
                // An entry with no details sums to 0 and 0, so it passes the balance check.
                decimal debits = details.Where(d => !d.credit).Sum(d => d.amount);
                decimal credits = details.Where(d => d.credit).Sum(d => d.amount);
                // The date, check number and description identify the entry in both messages.
                string name = entry.entryDate.Value.ToShortDateString() + " " + entry.checkNumber + " " + entry.vendorItemDesc;
                // Amounts show thousands separators and two decimals; for example, 1234.5 shows as
                // 1,234.50.
                if (debits != credits)
                    lstResults.Items.Add(name + ": debits " + debits.ToString("#,##0.00") + " and credits " + credits.ToString("#,##0.00") + " do not agree");
                // This check is independent of the balance check, so one entry can add two lines.
                if (details.Any(d => !accounts.Contains(d.idAccount)))
                    lstResults.Items.Add(name + ": posts to an account that is not in the chart of accounts");
            }
            // The count covers every entry examined, because none was flagged.
            if (lstResults.Items.Count == 0)
                lstResults.Items.Add(entries.Count + " entries verified, no errors found.");
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.lblVerifyMonthAndYear = new Label();
            this.txtMonthAndYear = new C1TextBox();
            this.lstResults = new ListBox();
            this.btnOk = new C1Button();
            this.btnCancel = new C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.txtMonthAndYear)).BeginInit();
            this.SuspendLayout();
            this.lblVerifyMonthAndYear.AutoSize = true;
            this.lblVerifyMonthAndYear.Location = new Point(24, 24);
            this.lblVerifyMonthAndYear.Name = "lblVerifyMonthAndYear";
            this.lblVerifyMonthAndYear.Text = "Enter Month and Year to Verify (MM/YYYY)";
            this.txtMonthAndYear.Location = new Point(300, 20);
            this.txtMonthAndYear.Name = "txtMonthAndYear";
            this.txtMonthAndYear.Size = new Size(100, 22);
            this.txtMonthAndYear.TabIndex = 0;
            this.lstResults.Location = new Point(24, 56);
            this.lstResults.Name = "lstResults";
            this.lstResults.Size = new Size(520, 200);
            this.lstResults.TabIndex = 1;
            this.btnOk.Location = new Point(354, 270);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(90, 32);
            this.btnOk.TabIndex = 2;
            this.btnOk.Text = "&Verify";
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            this.btnCancel.Location = new Point(454, 270);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(90, 32);
            this.btnCancel.TabIndex = 3;
            this.btnCancel.Text = "&Close";
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            this.ClientSize = new Size(570, 320);
            this.Controls.Add(this.lblVerifyMonthAndYear);
            this.Controls.Add(this.txtMonthAndYear);
            this.Controls.Add(this.lstResults);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmVerifyGLEntries";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Verify GL Entries";
            ((System.ComponentModel.ISupportInitialize)(this.txtMonthAndYear)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
