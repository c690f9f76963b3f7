namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAPDatabaseMaintenance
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPDatabaseMaintenance));
            this.btnStart = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.lblPleaseNote = new System.Windows.Forms.Label();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.endingDate = new C1.Win.C1Input.C1DateEdit();
            this.startingDate = new C1.Win.C1Input.C1DateEdit();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEnterDates = new System.Windows.Forms.Label();
            this.c1InputPanel2 = new C1.Win.C1InputPanel.C1InputPanel();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.progressBar1 = new System.Windows.Forms.ProgressBar();
            this.lblFixingData = new System.Windows.Forms.Label();
            this.lblCompleted = new System.Windows.Forms.Label();
            this.lblShowPleaseNote = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).BeginInit();
            this.SuspendLayout();
            // 
            // btnStart
            // 
            this.btnStart.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnStart.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnStart.Location = new System.Drawing.Point(356, 409);
            this.btnStart.Name = "btnStart";
            this.btnStart.Size = new System.Drawing.Size(110, 35);
            this.btnStart.TabIndex = 151;
            this.btnStart.Text = "Start";
            this.btnStart.UseVisualStyleBackColor = true;
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(479, 409);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 143;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // lblPleaseNote
            // 
            this.lblPleaseNote.AutoSize = true;
            this.lblPleaseNote.BackColor = System.Drawing.Color.Transparent;
            this.lblPleaseNote.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPleaseNote.Location = new System.Drawing.Point(30, 23);
            this.lblPleaseNote.Name = "lblPleaseNote";
            this.lblPleaseNote.Size = new System.Drawing.Size(77, 15);
            this.lblPleaseNote.TabIndex = 146;
            this.lblPleaseNote.Text = "Please Note:";
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(22, 31);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(567, 82);
            this.c1InputPanel1.TabIndex = 145;
            this.c1InputPanel1.TabStop = false;
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.AutoSize = true;
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(198, 214);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(75, 15);
            this.lblEndingDate.TabIndex = 151;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // endingDate
            // 
            this.endingDate.AutoSize = false;
            this.endingDate.BackColor = System.Drawing.Color.White;
            this.endingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // endingDate.Calendar
            // 
            this.endingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.endingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.endingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.endingDate.DisplayFormat.EmptyAsNull = true;
            this.endingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endingDate.EditFormat.EmptyAsNull = true;
            this.endingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.endingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.Location = new System.Drawing.Point(290, 215);
            this.endingDate.Name = "endingDate";
            this.endingDate.Size = new System.Drawing.Size(124, 20);
            this.endingDate.TabIndex = 150;
            this.endingDate.Tag = null;
            this.endingDate.Value = new System.DateTime(((long)(0)));
            this.endingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.endingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.endingDate_DropDownClosed);
            this.endingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endingDate_KeyPress);
            // 
            // startingDate
            // 
            this.startingDate.AutoSize = false;
            this.startingDate.BackColor = System.Drawing.Color.White;
            this.startingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // startingDate.Calendar
            // 
            this.startingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.startingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.startingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.startingDate.DisplayFormat.EmptyAsNull = true;
            this.startingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startingDate.EditFormat.EmptyAsNull = true;
            this.startingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.Location = new System.Drawing.Point(290, 173);
            this.startingDate.Name = "startingDate";
            this.startingDate.Size = new System.Drawing.Size(124, 20);
            this.startingDate.TabIndex = 149;
            this.startingDate.Tag = null;
            this.startingDate.Value = new System.DateTime(((long)(0)));
            this.startingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.startingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.startingDate_DropDownClosed);
            this.startingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startingDate_KeyPress);
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.AutoSize = true;
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(198, 173);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(78, 15);
            this.lblStartingDate.TabIndex = 148;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // lblEnterDates
            // 
            this.lblEnterDates.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterDates.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnterDates.Location = new System.Drawing.Point(139, 141);
            this.lblEnterDates.Name = "lblEnterDates";
            this.lblEnterDates.Size = new System.Drawing.Size(364, 15);
            this.lblEnterDates.TabIndex = 152;
            this.lblEnterDates.Text = "(Select the starting and ending month that you whant to remove)";
            // 
            // c1InputPanel2
            // 
            this.c1InputPanel2.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel2.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel2.BorderThickness = 1;
            this.c1InputPanel2.Font = new System.Drawing.Font("Tahoma", 9F);
            this.c1InputPanel2.Location = new System.Drawing.Point(22, 128);
            this.c1InputPanel2.Name = "c1InputPanel2";
            this.c1InputPanel2.Size = new System.Drawing.Size(567, 217);
            this.c1InputPanel2.TabIndex = 153;
            this.c1InputPanel2.TabStop = false;
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.WorkerReportsProgress = true;
            this.backgroundWorker1.WorkerSupportsCancellation = true;
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            this.backgroundWorker1.ProgressChanged += new System.ComponentModel.ProgressChangedEventHandler(this.backgroundWorker1_ProgressChanged);
            this.backgroundWorker1.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker1_RunWorkerCompleted);
            // 
            // progressBar1
            // 
            this.progressBar1.Location = new System.Drawing.Point(34, 296);
            this.progressBar1.Name = "progressBar1";
            this.progressBar1.Size = new System.Drawing.Size(542, 23);
            this.progressBar1.TabIndex = 154;
            // 
            // lblFixingData
            // 
            this.lblFixingData.BackColor = System.Drawing.Color.Transparent;
            this.lblFixingData.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFixingData.Location = new System.Drawing.Point(31, 277);
            this.lblFixingData.Name = "lblFixingData";
            this.lblFixingData.Size = new System.Drawing.Size(109, 15);
            this.lblFixingData.TabIndex = 155;
            this.lblFixingData.Text = "Fixing Data";
            // 
            // lblCompleted
            // 
            this.lblCompleted.BackColor = System.Drawing.Color.Transparent;
            this.lblCompleted.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompleted.Location = new System.Drawing.Point(420, 277);
            this.lblCompleted.Name = "lblCompleted";
            this.lblCompleted.Size = new System.Drawing.Size(153, 15);
            this.lblCompleted.TabIndex = 156;
            this.lblCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblShowPleaseNote
            // 
            this.lblShowPleaseNote.BackColor = System.Drawing.Color.Transparent;
            this.lblShowPleaseNote.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblShowPleaseNote.Location = new System.Drawing.Point(50, 48);
            this.lblShowPleaseNote.Name = "lblShowPleaseNote";
            this.lblShowPleaseNote.Size = new System.Drawing.Size(504, 51);
            this.lblShowPleaseNote.TabIndex = 147;
            this.lblShowPleaseNote.Text = resources.GetString("lblShowPleaseNote.Text");
            // 
            // frmAPDatabaseMaintenance
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(612, 470);
            this.Controls.Add(this.lblCompleted);
            this.Controls.Add(this.lblFixingData);
            this.Controls.Add(this.progressBar1);
            this.Controls.Add(this.lblEnterDates);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.endingDate);
            this.Controls.Add(this.startingDate);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblShowPleaseNote);
            this.Controls.Add(this.lblPleaseNote);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.btnStart);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.c1InputPanel2);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPDatabaseMaintenance";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "AP Database Maintenance";
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1Input.C1Button btnStart;
        private C1.Win.C1Input.C1Button btnClose;
        private System.Windows.Forms.Label lblPleaseNote;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1Input.C1DateEdit endingDate;
        private C1.Win.C1Input.C1DateEdit startingDate;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEnterDates;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel2;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.Windows.Forms.ProgressBar progressBar1;
        private System.Windows.Forms.Label lblFixingData;
        private System.Windows.Forms.Label lblCompleted;
        private System.Windows.Forms.Label lblShowPleaseNote;
    }
}
