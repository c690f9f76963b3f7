/*
 * Fills the vendor list once, sorted by vendorID, behind a leading all-vendors entry, and sets the
 * period to January 1 of this year through today. The combo's items after the first and the
 * vendors list share one order, so combo index k maps to vendors[k - 1]. On OK the handler checks
 * that both dates are entered and in order. It then packs the period, the vendor id (0 for all)
 * and the suppress flag into a ReportOptions and passes them to frmReportVendorLedger.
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
    /// Options of the Vendor Ledger report: the period, one vendor or all of them, and whether
    /// vendors without amounts are left out. OK opens the report (frmReportVendorLedger), which
    /// shows its preview.
    /// </summary>
    public class frmVendorLedgerReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Always combo item 0, which btnOk_Click turns into vendor id 0.
        /// </summary>
        private const string allVendors = "[ All Vendors ]";
        private GLController glc = new GLController();
        /// <summary>
        /// Holds the vendors in the order they appear in the combo after its first item, so
        /// btnOk_Click can map a combo index back to a vendor id.
        /// </summary>
        private List<MainVendorTable> vendors = null;
        private System.ComponentModel.IContainer components = null;
        private Label lblStartDate;
        private Label lblEndDate;
        private Label lblVendor;
        private C1DateEdit dateStart;
        private C1DateEdit dateEnd;
        private ComboBox cmbVendor;
        private CheckBox chkBoxSupressZero;
        private C1Button btnOk;
        private C1Button btnCancel;

        public frmVendorLedgerReportOptions()
        {
            InitializeComponent();
            // Sorting here fixes the order that both the combo and the index mapping rely on; for
            // example, vendors B01 and A07 become A07 then B01, giving the items [All], A07, B01.
            vendors = glc.populateMainVendors().OrderBy(v => v.vendorID).ToList();
            cmbVendor.Items.Add(allVendors);
            foreach (MainVendorTable vendor in vendors)
                cmbVendor.Items.Add(vendor.vendorID + " : " + vendor.vendorName);
            // Starting on the all-vendors entry means pressing OK without choosing reports every
            // vendor.
            cmbVendor.SelectedIndex = 0;
            dateStart.Value = new DateTime(DateTime.Today.Year, 1, 1);
            dateEnd.Value = DateTime.Today;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Both dates must have text before their Value is cast to DateTime below.
            if (dateStart.Text == string.Empty || dateEnd.Text == string.Empty)
            {
                MessageBox.Show("Please enter the starting and ending dates of the Vendor Ledger report.", "Vendor Ledger Report Options",
                    MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }
            ReportOptions options = new ReportOptions();
            // .Date drops any time of day, so the comparison and the report use whole days.
            options.startDate = ((DateTime)dateStart.Value).Date;
            options.endDate = ((DateTime)dateEnd.Value).Date;
            // Equal dates pass and give a one-day report.
            if (options.startDate > options.endDate)
            {
                MessageBox.Show("The starting date is after the ending date.", "Vendor Ledger Report Options",
                    MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }
            // Index 0 gives 0; index 2 gives vendors[1].id, the second vendor in sorted order.
            options.idVendor = cmbVendor.SelectedIndex > 0 ? vendors[cmbVendor.SelectedIndex - 1].id : 0;
            // A checked box gives "S" and an unchecked box gives "N".
            options.optionsChosen = chkBoxSupressZero.Checked ? "S" : "N";
            options.reportName = "Vendor Ledger";
            // This handler does not close the options form, so it stays open for another run.
            new frmReportVendorLedger(options);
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
            this.lblStartDate = new Label();
            this.lblEndDate = new Label();
            this.lblVendor = new Label();
            this.dateStart = new C1DateEdit();
            this.dateEnd = new C1DateEdit();
            this.cmbVendor = new ComboBox();
            this.chkBoxSupressZero = new CheckBox();
            this.btnOk = new C1Button();
            this.btnCancel = new C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.dateStart)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnd)).BeginInit();
            this.SuspendLayout();
            this.lblStartDate.AutoSize = true;
            this.lblStartDate.Location = new Point(24, 24);
            this.lblStartDate.Name = "lblStartDate";
            this.lblStartDate.Text = "Starting Date";
            this.dateStart.Location = new Point(150, 20);
            this.dateStart.Name = "dateStart";
            this.dateStart.Size = new Size(130, 22);
            this.dateStart.TabIndex = 0;
            this.lblEndDate.AutoSize = true;
            this.lblEndDate.Location = new Point(24, 58);
            this.lblEndDate.Name = "lblEndDate";
            this.lblEndDate.Text = "Ending Date";
            this.dateEnd.Location = new Point(150, 54);
            this.dateEnd.Name = "dateEnd";
            this.dateEnd.Size = new Size(130, 22);
            this.dateEnd.TabIndex = 1;
            this.lblVendor.AutoSize = true;
            this.lblVendor.Location = new Point(24, 92);
            this.lblVendor.Name = "lblVendor";
            this.lblVendor.Text = "Vendor";
            this.cmbVendor.DropDownStyle = ComboBoxStyle.DropDownList;
            this.cmbVendor.Location = new Point(150, 88);
            this.cmbVendor.Name = "cmbVendor";
            this.cmbVendor.Size = new Size(240, 22);
            this.cmbVendor.TabIndex = 2;
            this.chkBoxSupressZero.AutoSize = true;
            this.chkBoxSupressZero.Location = new Point(150, 122);
            this.chkBoxSupressZero.Name = "chkBoxSupressZero";
            this.chkBoxSupressZero.TabIndex = 3;
            this.chkBoxSupressZero.Text = "Suppress vendors without amounts";
            this.btnOk.Location = new Point(200, 160);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(90, 32);
            this.btnOk.TabIndex = 4;
            this.btnOk.Text = "&OK";
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            this.btnCancel.Location = new Point(300, 160);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(90, 32);
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "&Cancel";
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            this.ClientSize = new Size(420, 210);
            this.Controls.Add(this.lblStartDate);
            this.Controls.Add(this.dateStart);
            this.Controls.Add(this.lblEndDate);
            this.Controls.Add(this.dateEnd);
            this.Controls.Add(this.lblVendor);
            this.Controls.Add(this.cmbVendor);
            this.Controls.Add(this.chkBoxSupressZero);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmVendorLedgerReportOptions";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Vendor Ledger Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.dateStart)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnd)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
