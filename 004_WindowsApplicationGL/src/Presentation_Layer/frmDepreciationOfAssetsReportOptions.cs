/*
 * Collects one as-of date for the depreciation report, defaulting to today, and on OK builds
 * report options whose start and end are both that date, then hands them to the report form. This
 * form stays open after OK; only Cancel closes it.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Options of the Depreciation of Assets report: the date the depreciation is shown as of.
    /// OK opens the report (frmReportDepreciationOfAssets), which shows its preview.
    /// </summary>
    public class frmDepreciationOfAssetsReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        private System.ComponentModel.IContainer components = null;
        private Label lblAsOf;
        private C1DateEdit dateAsOf;
        private C1Button btnOk;
        private C1Button btnCancel;

        public frmDepreciationOfAssetsReportOptions()
        {
            InitializeComponent();
            dateAsOf.Value = DateTime.Today;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // An emptied date box is caught here, since the cast below needs a DateTime in Value.
            if (dateAsOf.Text == string.Empty)
            {
                MessageBox.Show("Please enter the date of the Depreciation of Assets report.", "Depreciation Of Assets Report Options",
                    MessageBoxButtons.OK, MessageBoxIcon.Information);
                dateAsOf.Focus();
                return;
            }
            ReportOptions options = new ReportOptions();
            // Date drops any time of day, and start and end are set equal, so the range is that
            // single date: an as-of of today gives today to today.
            options.startDate = ((DateTime)dateAsOf.Value).Date;
            options.endDate = options.startDate;
            options.reportName = "Depreciation of Assets";
            new frmReportDepreciationOfAssets(options);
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
            this.lblAsOf = new Label();
            this.dateAsOf = new C1DateEdit();
            this.btnOk = new C1Button();
            this.btnCancel = new C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).BeginInit();
            this.SuspendLayout();
            this.lblAsOf.AutoSize = true;
            this.lblAsOf.Location = new Point(24, 28);
            this.lblAsOf.Name = "lblAsOf";
            this.lblAsOf.Text = "Depreciation as of";
            this.dateAsOf.Location = new Point(170, 24);
            this.dateAsOf.Name = "dateAsOf";
            this.dateAsOf.Size = new Size(130, 22);
            this.dateAsOf.TabIndex = 0;
            this.btnOk.Location = new Point(110, 80);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(90, 32);
            this.btnOk.TabIndex = 1;
            this.btnOk.Text = "&OK";
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            this.btnCancel.Location = new Point(210, 80);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(90, 32);
            this.btnCancel.TabIndex = 2;
            this.btnCancel.Text = "&Cancel";
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            this.ClientSize = new Size(330, 130);
            this.Controls.Add(this.lblAsOf);
            this.Controls.Add(this.dateAsOf);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmDepreciationOfAssetsReportOptions";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Depreciation Of Assets Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
