/*
 * Displays a caller-supplied company list read-only and asks Yes or No, leaving the answer in the
 * public result field for the caller to read once the form closes.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Shows the companies a consolidation will merge and asks to go on; result is true when the
    /// user confirms.
    /// </summary>
    public class frmConsolidateShowCompanies : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Starts false and only Yes sets it true, so closing the window any other way counts as
        /// No.
        /// </summary>
        public bool result = false;
        private TextBox txtCompanies;
        private C1Button btnOk;
        private C1Button btnCancel;

        public frmConsolidateShowCompanies(string companies)
        {
            InitializeComponent();
            txtCompanies.Text = companies;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            result = true;
            this.Close();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            result = false;
            this.Close();
        }

        private void InitializeComponent()
        {
            this.txtCompanies = new TextBox();
            this.btnOk = new C1Button();
            this.btnCancel = new C1Button();
            this.SuspendLayout();
            this.txtCompanies.Location = new Point(16, 16);
            this.txtCompanies.Multiline = true;
            this.txtCompanies.Name = "txtCompanies";
            this.txtCompanies.ReadOnly = true;
            this.txtCompanies.ScrollBars = ScrollBars.Vertical;
            this.txtCompanies.Size = new Size(440, 180);
            this.txtCompanies.TabStop = false;
            this.btnOk.Location = new Point(266, 210);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(90, 32);
            this.btnOk.TabIndex = 0;
            this.btnOk.Text = "&Yes";
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            this.btnCancel.Location = new Point(366, 210);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(90, 32);
            this.btnCancel.TabIndex = 1;
            this.btnCancel.Text = "&No";
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            this.ClientSize = new Size(472, 256);
            this.Controls.Add(this.txtCompanies);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmConsolidateShowCompanies";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Consolidate Companies";
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
