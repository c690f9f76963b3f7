namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAPUnpostGLEntries
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblSelectDates;
        private System.Windows.Forms.Label lblStartingDate;
        private C1.Win.C1Input.C1DateEdit startingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1Input.C1DateEdit endingDate;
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
            this.lblSelectDates = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.startingDate = new C1.Win.C1Input.C1DateEdit();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.endingDate = new C1.Win.C1Input.C1DateEdit();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).BeginInit();
            this.SuspendLayout();
            // 
            // lblSelectDates
            // 
            this.lblSelectDates.Location = new System.Drawing.Point(20, 16);
            this.lblSelectDates.Name = "lblSelectDates";
            this.lblSelectDates.Size = new System.Drawing.Size(340, 20);
            this.lblSelectDates.Text = "Select the entry dates of the G/L entries to unpost:";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.Location = new System.Drawing.Point(36, 48);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(100, 20);
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // startingDate
            // 
            this.startingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.Location = new System.Drawing.Point(150, 46);
            this.startingDate.Name = "startingDate";
            this.startingDate.Size = new System.Drawing.Size(124, 20);
            this.startingDate.TabIndex = 1;
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.Location = new System.Drawing.Point(36, 78);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(100, 20);
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // endingDate
            // 
            this.endingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.Location = new System.Drawing.Point(150, 76);
            this.endingDate.Name = "endingDate";
            this.endingDate.Size = new System.Drawing.Size(124, 20);
            this.endingDate.TabIndex = 2;
            // 
            // btnOk
            // 
            this.btnOk.Location = new System.Drawing.Point(160, 118);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(96, 30);
            this.btnOk.TabIndex = 3;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(264, 118);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(96, 30);
            this.btnCancel.TabIndex = 4;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // frmAPUnpostGLEntries
            // 
            this.AcceptButton = this.btnOk;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(380, 164);
            this.Controls.Add(this.lblSelectDates);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.startingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.endingDate);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPUnpostGLEntries";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Unpost AP GL Entries";
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}
