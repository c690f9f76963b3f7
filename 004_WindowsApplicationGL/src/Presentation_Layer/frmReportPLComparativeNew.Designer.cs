namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparativeNew
    {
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
            this.ClientSize = new System.Drawing.Size(714, 244);
            this.Name = "frmReportPLComparativeNew";
            this.Text = "Comparative Statement of Income";
            this.ResumeLayout(false);
        }
    }
}
