namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmCustomizeReport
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCustomizeReport));
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.txtTitle = new C1.Win.C1Input.C1TextBox();
            this.lblTitle = new System.Windows.Forms.Label();
            this.txtPreparedBy = new C1.Win.C1Input.C1TextBox();
            this.lblFooter = new System.Windows.Forms.Label();
            this.btnPreview = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.btnReset = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.lblPreparedBy = new System.Windows.Forms.Label();
            this.lblClosingStatement = new System.Windows.Forms.Label();
            this.txtClosingStatement = new C1.Win.C1Input.C1TextBox();
            this.lblDateTime = new System.Windows.Forms.Label();
            this.txtDateTime = new C1.Win.C1Input.C1TextBox();
            this.lblTitleDisplay = new System.Windows.Forms.Label();
            this.lblPreparedByDisplay = new System.Windows.Forms.Label();
            this.lblClosingStatementDisplay = new System.Windows.Forms.Label();
            this.lblDateAndTimeDisplay = new System.Windows.Forms.Label();
            this.lblInfo = new System.Windows.Forms.Label();
            this.btnClearDateTime = new C1.Win.C1Input.C1Button();
            this.btnSetDateTime = new C1.Win.C1Input.C1Button();
            this.lblBankReconcilationInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPreparedBy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClosingStatement)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDateTime)).BeginInit();
            this.SuspendLayout();
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.White;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Black;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 10;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(41, 147);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(407, 468);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 126;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // txtTitle
            // 
            this.txtTitle.AutoSize = false;
            this.txtTitle.BackColor = System.Drawing.Color.White;
            this.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTitle.Location = new System.Drawing.Point(480, 160);
            this.txtTitle.MaxLength = 1000;
            this.txtTitle.Name = "txtTitle";
            this.txtTitle.Size = new System.Drawing.Size(317, 20);
            this.txtTitle.TabIndex = 145;
            this.txtTitle.TabStop = false;
            this.txtTitle.Tag = null;
            this.txtTitle.TextDetached = true;
            this.txtTitle.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtTitle.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtTitle_KeyUp);
            // 
            // lblTitle
            // 
            this.lblTitle.BackColor = System.Drawing.Color.Transparent;
            this.lblTitle.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(477, 142);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(191, 15);
            this.lblTitle.TabIndex = 144;
            this.lblTitle.Text = "";
            // 
            // txtPreparedBy
            // 
            this.txtPreparedBy.AutoSize = false;
            this.txtPreparedBy.BackColor = System.Drawing.Color.White;
            this.txtPreparedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtPreparedBy.Location = new System.Drawing.Point(487, 332);
            this.txtPreparedBy.Name = "txtPreparedBy";
            this.txtPreparedBy.Size = new System.Drawing.Size(317, 20);
            this.txtPreparedBy.TabIndex = 147;
            this.txtPreparedBy.TabStop = false;
            this.txtPreparedBy.Tag = null;
            this.txtPreparedBy.TextDetached = true;
            this.txtPreparedBy.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtPreparedBy.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtPreparedBy_KeyUp);
            // 
            // lblFooter
            // 
            this.lblFooter.BackColor = System.Drawing.Color.Transparent;
            this.lblFooter.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFooter.Location = new System.Drawing.Point(485, 296);
            this.lblFooter.Name = "lblFooter";
            this.lblFooter.Size = new System.Drawing.Size(191, 16);
            this.lblFooter.TabIndex = 146;
            this.lblFooter.Text = "";
            // 
            // btnPreview
            // 
            this.btnPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnPreview.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPreview.Location = new System.Drawing.Point(479, 508);
            this.btnPreview.Name = "btnPreview";
            this.btnPreview.Size = new System.Drawing.Size(75, 35);
            this.btnPreview.TabIndex = 153;
            this.btnPreview.Text = "";
            this.btnPreview.UseVisualStyleBackColor = true;
            this.btnPreview.Click += new System.EventHandler(this.btnPreview_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(559, 508);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 35);
            this.btnSave.TabIndex = 152;
            this.btnSave.Text = "";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnReset
            // 
            this.btnReset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnReset.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnReset.Location = new System.Drawing.Point(640, 508);
            this.btnReset.Name = "btnReset";
            this.btnReset.Size = new System.Drawing.Size(75, 35);
            this.btnReset.TabIndex = 151;
            this.btnReset.Text = "";
            this.btnReset.UseVisualStyleBackColor = true;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCancel.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(721, 508);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 35);
            this.btnCancel.TabIndex = 150;
            this.btnCancel.Text = "";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // lblPreparedBy
            // 
            this.lblPreparedBy.BackColor = System.Drawing.Color.Transparent;
            this.lblPreparedBy.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPreparedBy.Location = new System.Drawing.Point(502, 313);
            this.lblPreparedBy.Name = "lblPreparedBy";
            this.lblPreparedBy.Size = new System.Drawing.Size(191, 16);
            this.lblPreparedBy.TabIndex = 154;
            this.lblPreparedBy.Text = "";
            // 
            // lblClosingStatement
            // 
            this.lblClosingStatement.BackColor = System.Drawing.Color.Transparent;
            this.lblClosingStatement.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblClosingStatement.Location = new System.Drawing.Point(502, 367);
            this.lblClosingStatement.Name = "lblClosingStatement";
            this.lblClosingStatement.Size = new System.Drawing.Size(191, 16);
            this.lblClosingStatement.TabIndex = 156;
            this.lblClosingStatement.Text = "";
            // 
            // txtClosingStatement
            // 
            this.txtClosingStatement.AutoSize = false;
            this.txtClosingStatement.BackColor = System.Drawing.Color.White;
            this.txtClosingStatement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtClosingStatement.Location = new System.Drawing.Point(487, 386);
            this.txtClosingStatement.Name = "txtClosingStatement";
            this.txtClosingStatement.Size = new System.Drawing.Size(317, 20);
            this.txtClosingStatement.TabIndex = 155;
            this.txtClosingStatement.TabStop = false;
            this.txtClosingStatement.Tag = null;
            this.txtClosingStatement.TextDetached = true;
            this.txtClosingStatement.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtClosingStatement.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtClosingStatement_KeyUp);
            // 
            // lblDateTime
            // 
            this.lblDateTime.BackColor = System.Drawing.Color.Transparent;
            this.lblDateTime.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDateTime.Location = new System.Drawing.Point(502, 422);
            this.lblDateTime.Name = "lblDateTime";
            this.lblDateTime.Size = new System.Drawing.Size(127, 16);
            this.lblDateTime.TabIndex = 158;
            this.lblDateTime.Text = "";
            // 
            // txtDateTime
            // 
            this.txtDateTime.AutoSize = false;
            this.txtDateTime.BackColor = System.Drawing.Color.White;
            this.txtDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDateTime.Enabled = false;
            this.txtDateTime.Location = new System.Drawing.Point(488, 441);
            this.txtDateTime.Name = "txtDateTime";
            this.txtDateTime.Size = new System.Drawing.Size(129, 20);
            this.txtDateTime.TabIndex = 157;
            this.txtDateTime.TabStop = false;
            this.txtDateTime.Tag = null;
            this.txtDateTime.TextDetached = true;
            this.txtDateTime.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtDateTime.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtDateTime_KeyUp);
            // 
            // lblTitleDisplay
            // 
            this.lblTitleDisplay.BackColor = System.Drawing.Color.White;
            this.lblTitleDisplay.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitleDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblTitleDisplay.Location = new System.Drawing.Point(57, 179);
            this.lblTitleDisplay.Name = "lblTitleDisplay";
            this.lblTitleDisplay.Size = new System.Drawing.Size(371, 27);
            this.lblTitleDisplay.TabIndex = 159;
            this.lblTitleDisplay.Text = "";
            this.lblTitleDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // lblPreparedByDisplay
            // 
            this.lblPreparedByDisplay.BackColor = System.Drawing.Color.White;
            this.lblPreparedByDisplay.Font = new System.Drawing.Font("", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPreparedByDisplay.Location = new System.Drawing.Point(60, 555);
            this.lblPreparedByDisplay.Name = "lblPreparedByDisplay";
            this.lblPreparedByDisplay.Size = new System.Drawing.Size(368, 20);
            this.lblPreparedByDisplay.TabIndex = 160;
            this.lblPreparedByDisplay.Text = "";
            this.lblPreparedByDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // lblClosingStatementDisplay
            // 
            this.lblClosingStatementDisplay.BackColor = System.Drawing.Color.White;
            this.lblClosingStatementDisplay.Font = new System.Drawing.Font("", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblClosingStatementDisplay.Location = new System.Drawing.Point(134, 575);
            this.lblClosingStatementDisplay.Name = "lblClosingStatementDisplay";
            this.lblClosingStatementDisplay.Size = new System.Drawing.Size(224, 20);
            this.lblClosingStatementDisplay.TabIndex = 161;
            this.lblClosingStatementDisplay.Text = "";
            this.lblClosingStatementDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // lblDateAndTimeDisplay
            // 
            this.lblDateAndTimeDisplay.BackColor = System.Drawing.Color.White;
            this.lblDateAndTimeDisplay.Font = new System.Drawing.Font("", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDateAndTimeDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblDateAndTimeDisplay.Location = new System.Drawing.Point(312, 575);
            this.lblDateAndTimeDisplay.Name = "lblDateAndTimeDisplay";
            this.lblDateAndTimeDisplay.Size = new System.Drawing.Size(123, 20);
            this.lblDateAndTimeDisplay.TabIndex = 162;
            this.lblDateAndTimeDisplay.Text = "";
            this.lblDateAndTimeDisplay.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblInfo
            // 
            this.lblInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblInfo.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInfo.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.lblInfo.Location = new System.Drawing.Point(48, 22);
            this.lblInfo.Name = "lblInfo";
            this.lblInfo.Size = new System.Drawing.Size(482, 102);
            this.lblInfo.TabIndex = 163;
            this.lblInfo.Text = resources.GetString("lblInfo.Text");
            // 
            // btnClearDateTime
            // 
            this.btnClearDateTime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClearDateTime.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClearDateTime.Location = new System.Drawing.Point(640, 441);
            this.btnClearDateTime.Name = "btnClearDateTime";
            this.btnClearDateTime.Size = new System.Drawing.Size(75, 20);
            this.btnClearDateTime.TabIndex = 164;
            this.btnClearDateTime.Text = "";
            this.btnClearDateTime.UseVisualStyleBackColor = true;
            this.btnClearDateTime.Click += new System.EventHandler(this.btnClearDateTime_Click);
            // 
            // btnSetDateTime
            // 
            this.btnSetDateTime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSetDateTime.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSetDateTime.Location = new System.Drawing.Point(721, 441);
            this.btnSetDateTime.Name = "btnSetDateTime";
            this.btnSetDateTime.Size = new System.Drawing.Size(75, 20);
            this.btnSetDateTime.TabIndex = 165;
            this.btnSetDateTime.Text = "";
            this.btnSetDateTime.UseVisualStyleBackColor = true;
            this.btnSetDateTime.Click += new System.EventHandler(this.btnSetDateTime_Click);
            // 
            // lblBankReconcilationInfo
            // 
            this.lblBankReconcilationInfo.AutoSize = true;
            this.lblBankReconcilationInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblBankReconcilationInfo.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBankReconcilationInfo.ForeColor = System.Drawing.Color.OrangeRed;
            this.lblBankReconcilationInfo.Location = new System.Drawing.Point(477, 553);
            this.lblBankReconcilationInfo.Name = "lblBankReconcilationInfo";
            this.lblBankReconcilationInfo.Size = new System.Drawing.Size(30, 15);
            this.lblBankReconcilationInfo.TabIndex = 166;
            this.lblBankReconcilationInfo.Text = "";
            this.lblBankReconcilationInfo.Visible = false;
            // 
            // frmCustomizeReport
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(819, 638);
            this.Controls.Add(this.lblBankReconcilationInfo);
            this.Controls.Add(this.btnSetDateTime);
            this.Controls.Add(this.btnClearDateTime);
            this.Controls.Add(this.lblInfo);
            this.Controls.Add(this.lblDateAndTimeDisplay);
            this.Controls.Add(this.lblClosingStatementDisplay);
            this.Controls.Add(this.lblPreparedByDisplay);
            this.Controls.Add(this.lblTitleDisplay);
            this.Controls.Add(this.lblDateTime);
            this.Controls.Add(this.txtDateTime);
            this.Controls.Add(this.lblClosingStatement);
            this.Controls.Add(this.txtClosingStatement);
            this.Controls.Add(this.lblPreparedBy);
            this.Controls.Add(this.btnPreview);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.txtPreparedBy);
            this.Controls.Add(this.lblFooter);
            this.Controls.Add(this.txtTitle);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCustomizeReport";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "";
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPreparedBy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClosingStatement)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDateTime)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private C1.Win.C1Input.C1TextBox txtTitle;
        private System.Windows.Forms.Label lblTitle;
        private C1.Win.C1Input.C1TextBox txtPreparedBy;
        private System.Windows.Forms.Label lblFooter;
        private C1.Win.C1Input.C1Button btnPreview;
        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1Input.C1Button btnReset;
        private C1.Win.C1Input.C1Button btnCancel;
        private System.Windows.Forms.Label lblPreparedBy;
        private System.Windows.Forms.Label lblClosingStatement;
        private C1.Win.C1Input.C1TextBox txtClosingStatement;
        private System.Windows.Forms.Label lblDateTime;
        private C1.Win.C1Input.C1TextBox txtDateTime;
        private System.Windows.Forms.Label lblTitleDisplay;
        private System.Windows.Forms.Label lblPreparedByDisplay;
        private System.Windows.Forms.Label lblClosingStatementDisplay;
        private System.Windows.Forms.Label lblDateAndTimeDisplay;
        private System.Windows.Forms.Label lblInfo;
        private C1.Win.C1Input.C1Button btnClearDateTime;
        private C1.Win.C1Input.C1Button btnSetDateTime;
        private System.Windows.Forms.Label lblBankReconcilationInfo;
    }
}
