namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmBalanceReportOptions
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.RadioButton rbAsOfDate;
        private C1.Win.C1Input.C1DateEdit asOfDate;
        private System.Windows.Forms.RadioButton rbRangeDate;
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
            this.rbAsOfDate = new System.Windows.Forms.RadioButton();
            this.asOfDate = new C1.Win.C1Input.C1DateEdit();
            this.rbRangeDate = new System.Windows.Forms.RadioButton();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.startingDate = new C1.Win.C1Input.C1DateEdit();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.endingDate = new C1.Win.C1Input.C1DateEdit();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.asOfDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).BeginInit();
            this.SuspendLayout();
            // 
            // rbAsOfDate
            // 
            this.rbAsOfDate.Location = new System.Drawing.Point(20, 20);
            this.rbAsOfDate.Name = "rbAsOfDate";
            this.rbAsOfDate.Size = new System.Drawing.Size(200, 22);
            this.rbAsOfDate.TabIndex = 1;
            this.rbAsOfDate.Text = "From the beginning, as of date:";
            this.rbAsOfDate.CheckedChanged += new System.EventHandler(this.rbAsOfDate_CheckedChanged);
            // 
            // asOfDate
            // 
            this.asOfDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.Location = new System.Drawing.Point(230, 20);
            this.asOfDate.Name = "asOfDate";
            this.asOfDate.Size = new System.Drawing.Size(124, 20);
            this.asOfDate.TabIndex = 2;
            // 
            // rbRangeDate
            // 
            this.rbRangeDate.Location = new System.Drawing.Point(20, 56);
            this.rbRangeDate.Name = "rbRangeDate";
            this.rbRangeDate.Size = new System.Drawing.Size(200, 22);
            this.rbRangeDate.TabIndex = 3;
            this.rbRangeDate.Text = "Invoices dated within:";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.Location = new System.Drawing.Point(40, 86);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(180, 20);
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // startingDate
            // 
            this.startingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.Location = new System.Drawing.Point(230, 84);
            this.startingDate.Name = "startingDate";
            this.startingDate.Size = new System.Drawing.Size(124, 20);
            this.startingDate.TabIndex = 4;
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.Location = new System.Drawing.Point(40, 114);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(180, 20);
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // endingDate
            // 
            this.endingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.Location = new System.Drawing.Point(230, 112);
            this.endingDate.Name = "endingDate";
            this.endingDate.Size = new System.Drawing.Size(124, 20);
            this.endingDate.TabIndex = 5;
            // 
            // btnOk
            // 
            this.btnOk.Location = new System.Drawing.Point(154, 152);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(96, 30);
            this.btnOk.TabIndex = 6;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(258, 152);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(96, 30);
            this.btnCancel.TabIndex = 7;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // frmBalanceReportOptions
            // 
            this.AcceptButton = this.btnOk;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(376, 200);
            this.Controls.Add(this.rbAsOfDate);
            this.Controls.Add(this.asOfDate);
            this.Controls.Add(this.rbRangeDate);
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
            this.Name = "frmBalanceReportOptions";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Balance Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.asOfDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}
