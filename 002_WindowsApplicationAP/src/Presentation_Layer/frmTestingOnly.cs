/*
 * A small dialog that asks for a company ID. Pressing Enter in the text box or clicking OK copies
 * its text into the public test field and closes with DialogResult.OK, while Cancel closes with
 * DialogResult.Cancel and leaves test untouched.
 */
using System;
using System.Windows.Forms;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmTestingOnly : Form
    {
        /// <summary>
        /// Holds the entered ID after OK or Enter. It is not updated on Cancel, so callers should
        /// read it only when the dialog returned OK.
        /// </summary>
        public string test;

        public frmTestingOnly()
        {
            test = string.Empty;
            components = null;
            InitializeComponent();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
            Close();
        }

        private void txtCompanyID_KeyPress(object sender, KeyPressEventArgs e)
        {
            // '\r' is the Enter key; any other key falls through to normal text entry.
            if (e.KeyChar == '\r')
            {
                test = ((Control)txtCompanyID).Text;
                DialogResult = DialogResult.OK;
                Close();
                // Marking the key handled stops the text box from processing the Enter character
                // any further.
                e.Handled = true;
            }
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            test = ((Control)txtCompanyID).Text;
            DialogResult = DialogResult.OK;
            Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private System.ComponentModel.IContainer components;
        private C1.Win.C1Input.C1Button btnOK;
        private C1.Win.C1Input.C1TextBox txtCompanyID;
        private C1.Win.C1Input.C1Label lblCompany;
        private C1.Win.C1Input.C1Button btnCancel;

        private void InitializeComponent()
        {
            btnOK = new C1.Win.C1Input.C1Button();
            txtCompanyID = new C1.Win.C1Input.C1TextBox();
            lblCompany = new C1.Win.C1Input.C1Label();
            btnCancel = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)txtCompanyID).BeginInit();
            ((System.ComponentModel.ISupportInitialize)lblCompany).BeginInit();
            SuspendLayout();

            // btnOK
            ((Control)btnOK).Location = new System.Drawing.Point(193, 22);
            ((Control)btnOK).Margin = new Padding(2, 2, 2, 2);
            ((Control)btnOK).Name = "btnOK";
            ((Control)btnOK).Size = new System.Drawing.Size(50, 23);
            ((Control)btnOK).TabIndex = 2;
            ((Control)btnOK).Text = "OK";
            btnOK.UseVisualStyleBackColor = true;
            ((Control)btnOK).Click += btnOK_Click;

            // txtCompanyID
            ((Control)txtCompanyID).Location = new System.Drawing.Point(113, 22);
            ((Control)txtCompanyID).Margin = new Padding(2, 2, 2, 2);
            ((Control)txtCompanyID).Name = "txtCompanyID";
            ((Control)txtCompanyID).Size = new System.Drawing.Size(67, 20);
            ((Control)txtCompanyID).TabIndex = 1;
            txtCompanyID.Tag = null;
            ((Control)txtCompanyID).KeyPress += txtCompanyID_KeyPress;

            // lblCompany
            ((Control)lblCompany).AutoSize = true;
            ((Label)lblCompany).BorderStyle = BorderStyle.None;
            ((Control)lblCompany).Location = new System.Drawing.Point(35, 22);
            ((Control)lblCompany).Margin = new Padding(2, 0, 2, 0);
            ((Control)lblCompany).Name = "lblCompany";
            ((Control)lblCompany).Size = new System.Drawing.Size(65, 13);
            ((Control)lblCompany).TabIndex = 0;
            lblCompany.Tag = null;
            ((Control)lblCompany).Text = "Company ID";
            lblCompany.TextDetached = true;

            // btnCancel
            ((Control)btnCancel).Location = new System.Drawing.Point(253, 22);
            ((Control)btnCancel).Margin = new Padding(2, 2, 2, 2);
            ((Control)btnCancel).Name = "btnCancel";
            ((Control)btnCancel).Size = new System.Drawing.Size(50, 23);
            ((Control)btnCancel).TabIndex = 3;
            ((Control)btnCancel).Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            ((Control)btnCancel).Click += btnCancel_Click;

            // Form properties
            AutoScaleDimensions = new System.Drawing.SizeF(6, 13);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(341, 72);
            Controls.Add(btnCancel);
            Controls.Add(lblCompany);
            Controls.Add(txtCompanyID);
            Controls.Add(btnOK);
            Margin = new Padding(2, 2, 2, 2);
            Name = "frmTestingOnly";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "TestingOnly";
            ((System.ComponentModel.ISupportInitialize)txtCompanyID).EndInit();
            ((System.ComponentModel.ISupportInitialize)lblCompany).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
