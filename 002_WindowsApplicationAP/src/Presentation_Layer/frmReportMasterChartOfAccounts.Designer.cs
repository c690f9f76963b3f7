namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmReportMasterChartOfAccounts
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(632, 244);
            this.Name = "frmReportMasterChartOfAccounts";
            this.Text = "frmReportMasterChartOfAccounts";
            this.ResumeLayout(false);
        }
    }
}
