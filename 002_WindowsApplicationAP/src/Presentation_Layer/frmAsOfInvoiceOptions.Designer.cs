namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAsOfInvoiceOptions
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        private C1.Win.C1Input.C1DateEdit asOfDate;
        private System.Windows.Forms.Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1Input.C1DateEdit endingDate;
        private C1.Win.C1Input.C1DateEdit startingDate;
        private System.Windows.Forms.Label lblStartingDate;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel2;
        private System.Windows.Forms.Label lblSelectDateRange;
        private System.Windows.Forms.Label lblFromBeginning;
        private System.Windows.Forms.Label lblSelectAll;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private System.Windows.Forms.RadioButton rbAsOfDate;
        private System.Windows.Forms.RadioButton rbRangeDate;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;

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
            this.asOfDate = new C1.Win.C1Input.C1DateEdit();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.endingDate = new C1.Win.C1Input.C1DateEdit();
            this.startingDate = new C1.Win.C1Input.C1DateEdit();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.c1InputPanel2 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblSelectDateRange = new System.Windows.Forms.Label();
            this.lblFromBeginning = new System.Windows.Forms.Label();
            this.lblSelectAll = new System.Windows.Forms.Label();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.rbAsOfDate = new System.Windows.Forms.RadioButton();
            this.rbRangeDate = new System.Windows.Forms.RadioButton();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.asOfDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            this.SuspendLayout();
            // 
            // asOfDate
            // 
            this.asOfDate.AutoSize = false;
            this.asOfDate.BackColor = System.Drawing.Color.White;
            this.asOfDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.asOfDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.asOfDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // 
            // 
            this.asOfDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // 
            // 
            this.asOfDate.DisplayFormat.EmptyAsNull = true;
            this.asOfDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            // 
            // 
            // 
            this.asOfDate.EditFormat.EmptyAsNull = true;
            this.asOfDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.asOfDate.Font = new System.Drawing.Font("Tahoma", 9F);
            this.asOfDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.asOfDate.Location = new System.Drawing.Point(221, 119);
            this.asOfDate.Name = "asOfDate";
            this.asOfDate.Size = new System.Drawing.Size(124, 20);
            this.asOfDate.TabIndex = 122;
            this.asOfDate.Tag = null;
            this.asOfDate.Value = new System.DateTime(((long)(0)));
            this.asOfDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.asOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.asOfDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.asOfDate_KeyPress);
            this.asOfDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.asOfDate_DropDownClosed);
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.AutoSize = true;
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblAsOfDate.Location = new System.Drawing.Point(131, 122);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(64, 15);
            this.lblAsOfDate.TabIndex = 120;
            this.lblAsOfDate.Text = "As of Date:";
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Tahoma", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(33, 38);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(397, 376);
            this.c1InputPanel3.TabIndex = 119;
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.AutoSize = true;
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblEndingDate.Location = new System.Drawing.Point(131, 274);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(75, 15);
            this.lblEndingDate.TabIndex = 146;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // endingDate
            // 
            this.endingDate.AutoSize = false;
            this.endingDate.BackColor = System.Drawing.Color.White;
            this.endingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.endingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.endingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // 
            // 
            this.endingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // 
            // 
            this.endingDate.DisplayFormat.EmptyAsNull = true;
            this.endingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            // 
            // 
            // 
            this.endingDate.EditFormat.EmptyAsNull = true;
            this.endingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.endingDate.Font = new System.Drawing.Font("Tahoma", 9F);
            this.endingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDate.Location = new System.Drawing.Point(220, 275);
            this.endingDate.Name = "endingDate";
            this.endingDate.Size = new System.Drawing.Size(124, 20);
            this.endingDate.TabIndex = 145;
            this.endingDate.Tag = null;
            this.endingDate.Value = new System.DateTime(((long)(0)));
            this.endingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endingDate_KeyPress);
            // 
            // startingDate
            // 
            this.startingDate.AutoSize = false;
            this.startingDate.BackColor = System.Drawing.Color.White;
            this.startingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.startingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.startingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // 
            // 
            this.startingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // 
            // 
            this.startingDate.DisplayFormat.EmptyAsNull = true;
            this.startingDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            // 
            // 
            // 
            this.startingDate.EditFormat.EmptyAsNull = true;
            this.startingDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.startingDate.Font = new System.Drawing.Font("Tahoma", 9F);
            this.startingDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDate.Location = new System.Drawing.Point(219, 246);
            this.startingDate.Name = "startingDate";
            this.startingDate.Size = new System.Drawing.Size(124, 20);
            this.startingDate.TabIndex = 144;
            this.startingDate.Tag = null;
            this.startingDate.Value = new System.DateTime(((long)(0)));
            this.startingDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startingDate_KeyPress);
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.AutoSize = true;
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblStartingDate.Location = new System.Drawing.Point(130, 245);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(78, 15);
            this.lblStartingDate.TabIndex = 143;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // c1InputPanel2
            // 
            this.c1InputPanel2.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel2.BorderThickness = 1;
            this.c1InputPanel2.Font = new System.Drawing.Font("Tahoma", 9F);
            this.c1InputPanel2.Location = new System.Drawing.Point(102, 209);
            this.c1InputPanel2.Name = "c1InputPanel2";
            this.c1InputPanel2.Size = new System.Drawing.Size(277, 116);
            this.c1InputPanel2.TabIndex = 148;
            // 
            // lblSelectDateRange
            // 
            this.lblSelectDateRange.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectDateRange.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblSelectDateRange.Location = new System.Drawing.Point(49, 32);
            this.lblSelectDateRange.Name = "lblSelectDateRange";
            this.lblSelectDateRange.Size = new System.Drawing.Size(228, 15);
            this.lblSelectDateRange.TabIndex = 149;
            this.lblSelectDateRange.Text = "Select date range for transaction:";
            // 
            // lblFromBeginning
            // 
            this.lblFromBeginning.BackColor = System.Drawing.Color.Transparent;
            this.lblFromBeginning.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblFromBeginning.Location = new System.Drawing.Point(112, 90);
            this.lblFromBeginning.Name = "lblFromBeginning";
            this.lblFromBeginning.Size = new System.Drawing.Size(184, 15);
            this.lblFromBeginning.TabIndex = 150;
            this.lblFromBeginning.Text = "From Beginning Up To the Date:";
            // 
            // lblSelectAll
            // 
            this.lblSelectAll.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectAll.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblSelectAll.Location = new System.Drawing.Point(110, 220);
            this.lblSelectAll.Name = "lblSelectAll";
            this.lblSelectAll.Size = new System.Drawing.Size(184, 15);
            this.lblSelectAll.TabIndex = 151;
            this.lblSelectAll.Text = "Select all entries in between:";
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Tahoma", 9F);
            this.btnCancel.Location = new System.Drawing.Point(265, 352);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(114, 37);
            this.btnCancel.TabIndex = 153;
            this.btnCancel.Text = "&Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font("Tahoma", 9F);
            this.btnOk.Location = new System.Drawing.Point(135, 352);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(114, 37);
            this.btnOk.TabIndex = 152;
            this.btnOk.Text = "&Ok";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // rbAsOfDate
            // 
            this.rbAsOfDate.AutoSize = true;
            this.rbAsOfDate.Location = new System.Drawing.Point(85, 58);
            this.rbAsOfDate.Name = "rbAsOfDate";
            this.rbAsOfDate.Size = new System.Drawing.Size(150, 17);
            this.rbAsOfDate.TabIndex = 290;
            this.rbAsOfDate.Text = "Up to particular date only:";
            this.rbAsOfDate.UseVisualStyleBackColor = true;
            this.rbAsOfDate.Click += new System.EventHandler(this.rbAsOfDate_Click);
            // 
            // rbRangeDate
            // 
            this.rbRangeDate.AutoSize = true;
            this.rbRangeDate.Location = new System.Drawing.Point(83, 190);
            this.rbRangeDate.Name = "rbRangeDate";
            this.rbRangeDate.Size = new System.Drawing.Size(182, 17);
            this.rbRangeDate.TabIndex = 291;
            this.rbRangeDate.Text = "By particular range of dates:";
            this.rbRangeDate.UseVisualStyleBackColor = true;
            this.rbRangeDate.Click += new System.EventHandler(this.rbRangeDate_Click);
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(105, 81);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(274, 81);
            this.c1InputPanel1.TabIndex = 147;
            // 
            // frmAsOfInvoiceOptions
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(457, 442);
            this.Controls.Add(this.rbRangeDate);
            this.Controls.Add(this.rbAsOfDate);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblSelectAll);
            this.Controls.Add(this.lblFromBeginning);
            this.Controls.Add(this.lblSelectDateRange);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.endingDate);
            this.Controls.Add(this.startingDate);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.asOfDate);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.c1InputPanel2);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAsOfInvoiceOptions";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Filter";
            ((System.ComponentModel.ISupportInitialize)(this.asOfDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
