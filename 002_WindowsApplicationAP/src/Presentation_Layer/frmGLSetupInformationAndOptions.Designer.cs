namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmGLSetupInformationAndOptions
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblYearEndMonth;
        private C1.Win.C1List.C1Combo cmbYearEndMonth;
        private System.Windows.Forms.Label lblPreparedBy;
        private C1.Win.C1Input.C1TextBox txtPreparedBy;
        private System.Windows.Forms.Label lblClosingStatement;
        private C1.Win.C1Input.C1TextBox txtClosingStatement;
        private System.Windows.Forms.Label lblReportHeader;
        private C1.Win.C1Input.C1TextBox txtReportHeader1;
        private C1.Win.C1Input.C1TextBox txtReportHeader2;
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
            this.lblYearEndMonth = new System.Windows.Forms.Label();
            this.cmbYearEndMonth = new C1.Win.C1List.C1Combo();
            this.lblPreparedBy = new System.Windows.Forms.Label();
            this.txtPreparedBy = new C1.Win.C1Input.C1TextBox();
            this.lblClosingStatement = new System.Windows.Forms.Label();
            this.txtClosingStatement = new C1.Win.C1Input.C1TextBox();
            this.lblReportHeader = new System.Windows.Forms.Label();
            this.txtReportHeader1 = new C1.Win.C1Input.C1TextBox();
            this.txtReportHeader2 = new C1.Win.C1Input.C1TextBox();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYearEndMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPreparedBy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClosingStatement)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReportHeader1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReportHeader2)).BeginInit();
            this.SuspendLayout();
            // 
            // lblYearEndMonth
            // 
            this.lblYearEndMonth.Location = new System.Drawing.Point(20, 24);
            this.lblYearEndMonth.Name = "lblYearEndMonth";
            this.lblYearEndMonth.Size = new System.Drawing.Size(160, 20);
            this.lblYearEndMonth.Text = "Business Year End Month:";
            // 
            // cmbYearEndMonth
            // 
            this.cmbYearEndMonth.Location = new System.Drawing.Point(190, 22);
            this.cmbYearEndMonth.Name = "cmbYearEndMonth";
            this.cmbYearEndMonth.Size = new System.Drawing.Size(150, 20);
            this.cmbYearEndMonth.TabIndex = 1;
            // 
            // lblPreparedBy
            // 
            this.lblPreparedBy.Location = new System.Drawing.Point(20, 56);
            this.lblPreparedBy.Name = "lblPreparedBy";
            this.lblPreparedBy.Size = new System.Drawing.Size(160, 20);
            this.lblPreparedBy.Text = "Reports Prepared By:";
            // 
            // txtPreparedBy
            // 
            this.txtPreparedBy.Location = new System.Drawing.Point(190, 54);
            this.txtPreparedBy.Name = "txtPreparedBy";
            this.txtPreparedBy.Size = new System.Drawing.Size(300, 20);
            this.txtPreparedBy.TabIndex = 2;
            // 
            // lblClosingStatement
            // 
            this.lblClosingStatement.Location = new System.Drawing.Point(20, 88);
            this.lblClosingStatement.Name = "lblClosingStatement";
            this.lblClosingStatement.Size = new System.Drawing.Size(160, 20);
            this.lblClosingStatement.Text = "Closing Statement:";
            // 
            // txtClosingStatement
            // 
            this.txtClosingStatement.Location = new System.Drawing.Point(190, 86);
            this.txtClosingStatement.Name = "txtClosingStatement";
            this.txtClosingStatement.Size = new System.Drawing.Size(300, 20);
            this.txtClosingStatement.TabIndex = 3;
            // 
            // lblReportHeader
            // 
            this.lblReportHeader.Location = new System.Drawing.Point(20, 120);
            this.lblReportHeader.Name = "lblReportHeader";
            this.lblReportHeader.Size = new System.Drawing.Size(160, 20);
            this.lblReportHeader.Text = "Report Headers:";
            // 
            // txtReportHeader1
            // 
            this.txtReportHeader1.Location = new System.Drawing.Point(190, 118);
            this.txtReportHeader1.Name = "txtReportHeader1";
            this.txtReportHeader1.Size = new System.Drawing.Size(300, 20);
            this.txtReportHeader1.TabIndex = 4;
            // 
            // txtReportHeader2
            // 
            this.txtReportHeader2.Location = new System.Drawing.Point(190, 146);
            this.txtReportHeader2.Name = "txtReportHeader2";
            this.txtReportHeader2.Size = new System.Drawing.Size(300, 20);
            this.txtReportHeader2.TabIndex = 5;
            // 
            // btnOk
            // 
            this.btnOk.Location = new System.Drawing.Point(290, 188);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(96, 30);
            this.btnOk.TabIndex = 6;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(394, 188);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(96, 30);
            this.btnCancel.TabIndex = 7;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // frmGLSetupInformationAndOptions
            // 
            this.ClientSize = new System.Drawing.Size(516, 236);
            this.Controls.Add(this.lblYearEndMonth);
            this.Controls.Add(this.cmbYearEndMonth);
            this.Controls.Add(this.lblPreparedBy);
            this.Controls.Add(this.txtPreparedBy);
            this.Controls.Add(this.lblClosingStatement);
            this.Controls.Add(this.txtClosingStatement);
            this.Controls.Add(this.lblReportHeader);
            this.Controls.Add(this.txtReportHeader1);
            this.Controls.Add(this.txtReportHeader2);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLSetupInformationAndOptions";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "G/L Setup Information and Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbYearEndMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPreparedBy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClosingStatement)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReportHeader1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReportHeader2)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}
