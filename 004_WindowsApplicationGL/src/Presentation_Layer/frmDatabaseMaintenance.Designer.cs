namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmDatabaseMaintenance
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmDatabaseMaintenance));
            this.lblCheckProgress = new System.Windows.Forms.Label();
            this.lblPleaseNote = new System.Windows.Forms.Label();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnStart = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.lblShowPleaseNote = new System.Windows.Forms.Label();
            this.progressBar1 = new System.Windows.Forms.ProgressBar();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.lblCompleted = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            this.SuspendLayout();
            // 
            // lblCheckProgress
            // 
            this.lblCheckProgress.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckProgress.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.lblCheckProgress.Location = new System.Drawing.Point(28, 154);
            this.lblCheckProgress.Name = "lblCheckProgress";
            this.lblCheckProgress.Size = new System.Drawing.Size(144, 15);
            this.lblCheckProgress.TabIndex = 135;
            this.lblCheckProgress.Text = "Checking Progress :";
            // 
            // lblPleaseNote
            // 
            this.lblPleaseNote.AutoSize = true;
            this.lblPleaseNote.BackColor = System.Drawing.Color.Transparent;
            this.lblPleaseNote.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.lblPleaseNote.Location = new System.Drawing.Point(39, 16);
            this.lblPleaseNote.Name = "lblPleaseNote";
            this.lblPleaseNote.Size = new System.Drawing.Size(77, 15);
            this.lblPleaseNote.TabIndex = 137;
            this.lblPleaseNote.Text = "Please Note :";
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(31, 23);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(567, 105);
            this.c1InputPanel1.TabIndex = 136;
            this.c1InputPanel1.TabStop = false;
            // 
            // btnStart
            // 
            this.btnStart.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnStart.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnStart.Location = new System.Drawing.Point(365, 228);
            this.btnStart.Name = "btnStart";
            this.btnStart.Size = new System.Drawing.Size(110, 35);
            this.btnStart.TabIndex = 142;
            this.btnStart.Text = "Start";
            this.btnStart.UseVisualStyleBackColor = true;
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnClose.Location = new System.Drawing.Point(488, 228);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 141;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // lblShowPleaseNote
            // 
            this.lblShowPleaseNote.BackColor = System.Drawing.Color.Transparent;
            this.lblShowPleaseNote.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.lblShowPleaseNote.Location = new System.Drawing.Point(59, 40);
            this.lblShowPleaseNote.Name = "lblShowPleaseNote";
            this.lblShowPleaseNote.Size = new System.Drawing.Size(504, 71);
            this.lblShowPleaseNote.TabIndex = 143;
            this.lblShowPleaseNote.Text = resources.GetString("lblShowPleaseNote.Text");
            // 
            // progressBar1
            // 
            this.progressBar1.Location = new System.Drawing.Point(31, 173);
            this.progressBar1.Name = "progressBar1";
            this.progressBar1.Size = new System.Drawing.Size(567, 23);
            this.progressBar1.TabIndex = 155;
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.WorkerReportsProgress = true;
            this.backgroundWorker1.WorkerSupportsCancellation = true;
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            this.backgroundWorker1.ProgressChanged += new System.ComponentModel.ProgressChangedEventHandler(this.backgroundWorker1_ProgressChanged);
            this.backgroundWorker1.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker1_RunWorkerCompleted);
            // 
            // lblCompleted
            // 
            this.lblCompleted.BackColor = System.Drawing.Color.Transparent;
            this.lblCompleted.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.lblCompleted.Location = new System.Drawing.Point(445, 154);
            this.lblCompleted.Name = "lblCompleted";
            this.lblCompleted.Size = new System.Drawing.Size(153, 15);
            this.lblCompleted.TabIndex = 157;
            this.lblCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // frmDatabaseMaintenance
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(636, 297);
            this.Controls.Add(this.lblCompleted);
            this.Controls.Add(this.progressBar1);
            this.Controls.Add(this.lblShowPleaseNote);
            this.Controls.Add(this.btnStart);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.lblPleaseNote);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.lblCheckProgress);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmDatabaseMaintenance";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Database Maintenance";
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label lblCheckProgress;
        private System.Windows.Forms.Label lblPleaseNote;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private C1.Win.C1Input.C1Button btnStart;
        private C1.Win.C1Input.C1Button btnClose;
        private System.Windows.Forms.Label lblShowPleaseNote;
        private System.Windows.Forms.ProgressBar progressBar1;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.Windows.Forms.Label lblCompleted;

    }
}
