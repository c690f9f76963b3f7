using MoneyGuide_AP_DAL.GlobalConst;

namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAPDatabaseMaintenanceNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPDatabaseMaintenanceNew));
            this.lblPleaseNote = new System.Windows.Forms.Label();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnStart = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.lblCompleted = new System.Windows.Forms.Label();
            this.lblFixingData = new System.Windows.Forms.Label();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.lblShowPleaseNote = new System.Windows.Forms.Label();
            this.progressBar1 = new System.Windows.Forms.ProgressBar();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            this.SuspendLayout();
            // 
            // lblPleaseNote
            // 
            this.lblPleaseNote.AutoSize = true;
            this.lblPleaseNote.BackColor = System.Drawing.Color.Transparent;
            this.lblPleaseNote.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89174), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPleaseNote.Location = new System.Drawing.Point(31, 25);
            this.lblPleaseNote.Name = _global.Language.eHJNYN113(89218);
            this.lblPleaseNote.Size = new System.Drawing.Size(77, 15);
            this.lblPleaseNote.TabIndex = 156;
            this.lblPleaseNote.Text = _global.Language.eHJNYN113(89248);
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89276), 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(23, 33);
            this.c1InputPanel1.Name = _global.Language.eHJNYN113(89296);
            this.c1InputPanel1.Size = new System.Drawing.Size(567, 100);
            this.c1InputPanel1.TabIndex = 155;
            this.c1InputPanel1.TabStop = false;
            // 
            // btnStart
            // 
            this.btnStart.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnStart.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89326), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnStart.Location = new System.Drawing.Point(357, 248);
            this.btnStart.Name = _global.Language.eHJNYN113(89370);
            this.btnStart.Size = new System.Drawing.Size(110, 35);
            this.btnStart.TabIndex = 158;
            this.btnStart.Text = _global.Language.eHJNYN113(89390);
            this.btnStart.UseVisualStyleBackColor = true;
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89404), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(480, 248);
            this.btnClose.Name = _global.Language.eHJNYN113(89448);
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 154;
            this.btnClose.Text = _global.Language.eHJNYN113(89468);
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // lblCompleted
            // 
            this.lblCompleted.BackColor = System.Drawing.Color.Transparent;
            this.lblCompleted.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89482), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompleted.Location = new System.Drawing.Point(420, 162);
            this.lblCompleted.Name = _global.Language.eHJNYN113(89526);
            this.lblCompleted.Size = new System.Drawing.Size(153, 15);
            this.lblCompleted.TabIndex = 162;
            this.lblCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblFixingData
            // 
            this.lblFixingData.BackColor = System.Drawing.Color.Transparent;
            this.lblFixingData.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89554), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFixingData.Location = new System.Drawing.Point(31, 162);
            this.lblFixingData.Name = _global.Language.eHJNYN113(89598);
            this.lblFixingData.Size = new System.Drawing.Size(109, 15);
            this.lblFixingData.TabIndex = 161;
            this.lblFixingData.Text = _global.Language.eHJNYN113(89628);
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.WorkerReportsProgress = true;
            this.backgroundWorker1.WorkerSupportsCancellation = true;
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            this.backgroundWorker1.ProgressChanged += new System.ComponentModel.ProgressChangedEventHandler(this.backgroundWorker1_ProgressChanged);
            this.backgroundWorker1.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker1_RunWorkerCompleted);
            // 
            // lblShowPleaseNote
            // 
            this.lblShowPleaseNote.BackColor = System.Drawing.Color.Transparent;
            this.lblShowPleaseNote.Font = new System.Drawing.Font(_global.Language.eHJNYN113(89656), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblShowPleaseNote.Location = new System.Drawing.Point(49, 51);
            this.lblShowPleaseNote.Name = _global.Language.eHJNYN113(89700);
            this.lblShowPleaseNote.Size = new System.Drawing.Size(504, 71);
            this.lblShowPleaseNote.TabIndex = 163;
            this.lblShowPleaseNote.Text = resources.GetString(_global.Language.eHJNYN113(89738));
            // 
            // progressBar1
            // 
            this.progressBar1.Location = new System.Drawing.Point(23, 182);
            this.progressBar1.Name = _global.Language.eHJNYN113(89786);
            this.progressBar1.Size = new System.Drawing.Size(567, 23);
            this.progressBar1.TabIndex = 164;
            // 
            // frmAPDatabaseMaintenanceNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(612, 325);
            this.Controls.Add(this.progressBar1);
            this.Controls.Add(this.lblShowPleaseNote);
            this.Controls.Add(this.lblCompleted);
            this.Controls.Add(this.lblFixingData);
            this.Controls.Add(this.lblPleaseNote);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.btnStart);
            this.Controls.Add(this.btnClose);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = _global.Language.eHJNYN113(89814);
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = _global.Language.eHJNYN113(89872);
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label lblPleaseNote;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private C1.Win.C1Input.C1Button btnStart;
        private C1.Win.C1Input.C1Button btnClose;
        private System.Windows.Forms.Label lblCompleted;
        private System.Windows.Forms.Label lblFixingData;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.Windows.Forms.Label lblShowPleaseNote;
        private System.Windows.Forms.ProgressBar progressBar1;
    }
}
