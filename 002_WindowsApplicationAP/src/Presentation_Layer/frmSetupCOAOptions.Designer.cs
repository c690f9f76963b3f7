namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmSetupCOAOptions
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblChoose;
        private System.Windows.Forms.RadioButton rbDefaultCOA;
        private System.Windows.Forms.RadioButton rbTemplateCOA;
        private System.Windows.Forms.RadioButton rbYourOwnCOA;
        private System.Windows.Forms.RadioButton rbImportCOA;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1Button btnCancel;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.lblChoose = new System.Windows.Forms.Label();
            this.rbDefaultCOA = new System.Windows.Forms.RadioButton();
            this.rbTemplateCOA = new System.Windows.Forms.RadioButton();
            this.rbYourOwnCOA = new System.Windows.Forms.RadioButton();
            this.rbImportCOA = new System.Windows.Forms.RadioButton();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.SuspendLayout();
            // 
            // lblChoose
            // 
            this.lblChoose.Location = new System.Drawing.Point(20, 16);
            this.lblChoose.Name = "lblChoose";
            this.lblChoose.Size = new System.Drawing.Size(380, 20);
            this.lblChoose.Text = "How do you want to set up the Chart of Accounts?";
            // 
            // rbDefaultCOA
            // 
            this.rbDefaultCOA.Location = new System.Drawing.Point(36, 46);
            this.rbDefaultCOA.Name = "rbDefaultCOA";
            this.rbDefaultCOA.Size = new System.Drawing.Size(360, 22);
            this.rbDefaultCOA.TabIndex = 1;
            this.rbDefaultCOA.Text = "Create the default Chart of Accounts";
            // 
            // rbTemplateCOA
            // 
            this.rbTemplateCOA.Location = new System.Drawing.Point(36, 74);
            this.rbTemplateCOA.Name = "rbTemplateCOA";
            this.rbTemplateCOA.Size = new System.Drawing.Size(360, 22);
            this.rbTemplateCOA.TabIndex = 2;
            this.rbTemplateCOA.Text = "Create the Chart of Accounts from a template";
            // 
            // rbYourOwnCOA
            // 
            this.rbYourOwnCOA.Location = new System.Drawing.Point(36, 102);
            this.rbYourOwnCOA.Name = "rbYourOwnCOA";
            this.rbYourOwnCOA.Size = new System.Drawing.Size(360, 22);
            this.rbYourOwnCOA.TabIndex = 3;
            this.rbYourOwnCOA.Text = "Create your own Chart of Accounts";
            // 
            // rbImportCOA
            // 
            this.rbImportCOA.Location = new System.Drawing.Point(36, 130);
            this.rbImportCOA.Name = "rbImportCOA";
            this.rbImportCOA.Size = new System.Drawing.Size(360, 22);
            this.rbImportCOA.TabIndex = 4;
            this.rbImportCOA.Text = "Import the Chart of Accounts of another company";
            // 
            // btnOk
            // 
            this.btnOk.Location = new System.Drawing.Point(196, 172);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(96, 30);
            this.btnOk.TabIndex = 5;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(300, 172);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(96, 30);
            this.btnCancel.TabIndex = 6;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // frmSetupCOAOptions
            // 
            this.AcceptButton = this.btnOk;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(420, 218);
            this.Controls.Add(this.lblChoose);
            this.Controls.Add(this.rbDefaultCOA);
            this.Controls.Add(this.rbTemplateCOA);
            this.Controls.Add(this.rbYourOwnCOA);
            this.Controls.Add(this.rbImportCOA);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmSetupCOAOptions";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Setup Chart of Accounts";
            this.ResumeLayout(false);
        }

        #endregion
    }
}
