namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmVendorHistoryReportOptions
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmVendorHistoryReportOptions));
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.lblVendorHistoryReportOptions = new System.Windows.Forms.Label();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            this.lblEnterVendor = new System.Windows.Forms.Label();
            this.endDate = new C1.Win.C1Input.C1DateEdit();
            this.lblEndDate = new System.Windows.Forms.Label();
            this.startDate = new C1.Win.C1Input.C1DateEdit();
            this.lblStartDate = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.endDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startDate)).BeginInit();
            this.SuspendLayout();
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(348, 304);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(114, 37);
            this.btnCancel.TabIndex = 127;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(218, 304);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(114, 37);
            this.btnOk.TabIndex = 126;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // lblVendorHistoryReportOptions
            // 
            this.lblVendorHistoryReportOptions.AutoSize = true;
            this.lblVendorHistoryReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorHistoryReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblVendorHistoryReportOptions.Location = new System.Drawing.Point(39, 32);
            this.lblVendorHistoryReportOptions.Name = "lblVendorHistoryReportOptions";
            this.lblVendorHistoryReportOptions.Size = new System.Drawing.Size(171, 15);
            this.lblVendorHistoryReportOptions.TabIndex = 125;
            this.lblVendorHistoryReportOptions.Text = "Vendor History Report Options";
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(28, 43);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(434, 151);
            this.c1InputPanel3.TabIndex = 124;
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoDropDown = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorName.Images"))));
            this.cmbVendorName.Location = new System.Drawing.Point(70, 155);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = "cmbVendorName";
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(266, 20);
            this.cmbVendorName.TabIndex = 135;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.Click += new System.EventHandler(this.cmbVendorName_Click);
            this.cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
            // 
            // lblEnterVendor
            // 
            this.lblEnterVendor.AutoSize = true;
            this.lblEnterVendor.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterVendor.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnterVendor.Location = new System.Drawing.Point(68, 126);
            this.lblEnterVendor.Name = "lblEnterVendor";
            this.lblEnterVendor.Size = new System.Drawing.Size(81, 15);
            this.lblEnterVendor.TabIndex = 136;
            this.lblEnterVendor.Text = "Enter Vendor:";
            // 
            // endDate
            // 
            this.endDate.AutoSize = false;
            this.endDate.BackColor = System.Drawing.Color.White;
            this.endDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.endDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.endDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endDate.DisplayFormat.EmptyAsNull = true;
            this.endDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endDate.EditFormat.EmptyAsNull = true;
            this.endDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.endDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endDate.Location = new System.Drawing.Point(152, 87);
            this.endDate.Name = "endDate";
            this.endDate.Size = new System.Drawing.Size(124, 20);
            this.endDate.TabIndex = 140;
            this.endDate.Tag = null;
            this.endDate.Value = new System.DateTime(((long)(0)));
            this.endDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.endDate_DropDownClosed);
            this.endDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endDate_KeyPress);
            // 
            // lblEndDate
            // 
            this.lblEndDate.AutoSize = true;
            this.lblEndDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndDate.Location = new System.Drawing.Point(67, 86);
            this.lblEndDate.Name = "lblEndDate";
            this.lblEndDate.Size = new System.Drawing.Size(58, 15);
            this.lblEndDate.TabIndex = 137;
            this.lblEndDate.Text = "End Date";
            // 
            // startDate
            // 
            this.startDate.AutoSize = false;
            this.startDate.BackColor = System.Drawing.Color.White;
            this.startDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.startDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.startDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startDate.DisplayFormat.EmptyAsNull = true;
            this.startDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startDate.EditFormat.EmptyAsNull = true;
            this.startDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startDate.Location = new System.Drawing.Point(152, 60);
            this.startDate.Name = "startDate";
            this.startDate.Size = new System.Drawing.Size(124, 20);
            this.startDate.TabIndex = 139;
            this.startDate.Tag = null;
            this.startDate.Value = new System.DateTime(((long)(0)));
            this.startDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.startDate_DropDownClosed);
            this.startDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startDate_KeyPress);
            // 
            // lblStartDate
            // 
            this.lblStartDate.AutoSize = true;
            this.lblStartDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartDate.Location = new System.Drawing.Point(67, 59);
            this.lblStartDate.Name = "lblStartDate";
            this.lblStartDate.Size = new System.Drawing.Size(61, 15);
            this.lblStartDate.TabIndex = 138;
            this.lblStartDate.Text = "Start Date";
            // 
            // frmVendorHistoryReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(491, 380);
            this.Controls.Add(this.endDate);
            this.Controls.Add(this.startDate);
            this.Controls.Add(this.lblStartDate);
            this.Controls.Add(this.lblEndDate);
            this.Controls.Add(this.lblEnterVendor);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblVendorHistoryReportOptions);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmVendorHistoryReportOptions";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Vendor History Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.endDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startDate)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private System.Windows.Forms.Label lblVendorHistoryReportOptions;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private C1.Win.C1List.C1Combo cmbVendorName;
        private System.Windows.Forms.Label lblEnterVendor;
        private C1.Win.C1Input.C1DateEdit endDate;
        private System.Windows.Forms.Label lblEndDate;
        private C1.Win.C1Input.C1DateEdit startDate;
        private System.Windows.Forms.Label lblStartDate;
    }
}
