namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAPListOptions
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

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPListOptions));
            this.endingDueDate = new C1.Win.C1Input.C1DateEdit();
            this.startingDueDate = new C1.Win.C1Input.C1DateEdit();
            this.lblEndingDueDate = new System.Windows.Forms.Label();
            this.lblStartingDueDate = new System.Windows.Forms.Label();
            this.chkBoxDisplaySelectedVendor = new System.Windows.Forms.CheckBox();
            this.chkBoxDisplaySelectedDepartment = new System.Windows.Forms.CheckBox();
            this.cmbDepts = new C1.Win.C1List.C1Combo();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            this.cmbVendorCode = new C1.Win.C1List.C1Combo();
            this.lblPrintOrderCriteria = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            this.rbVendor = new System.Windows.Forms.RadioButton();
            this.rbDueDate = new System.Windows.Forms.RadioButton();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.endingDueDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDueDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            this.SuspendLayout();
            // 
            // endingDueDate
            // 
            this.endingDueDate.AutoSize = false;
            this.endingDueDate.BackColor = System.Drawing.Color.White;
            this.endingDueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.endingDueDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.endingDueDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.endingDueDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endingDueDate.DisplayFormat.EmptyAsNull = true;
            this.endingDueDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDueDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endingDueDate.EditFormat.EmptyAsNull = true;
            this.endingDueDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDueDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.endingDueDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.endingDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.endingDueDate.Location = new System.Drawing.Point(214, 36);
            this.endingDueDate.Name = "endingDueDate";
            this.endingDueDate.Size = new System.Drawing.Size(102, 20);
            this.endingDueDate.TabIndex = 2;
            this.endingDueDate.Tag = null;
            this.endingDueDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.endingDueDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.endingDueDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.endingDueDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.endingDueDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.endingDueDate_KeyPress);
            this.endingDueDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // startingDueDate
            // 
            this.startingDueDate.AutoSize = false;
            this.startingDueDate.BackColor = System.Drawing.Color.White;
            this.startingDueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.startingDueDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.startingDueDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.startingDueDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startingDueDate.DisplayFormat.EmptyAsNull = true;
            this.startingDueDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDueDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startingDueDate.EditFormat.EmptyAsNull = true;
            this.startingDueDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDueDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.startingDueDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startingDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.startingDueDate.Location = new System.Drawing.Point(214, 9);
            this.startingDueDate.Name = "startingDueDate";
            this.startingDueDate.Size = new System.Drawing.Size(102, 20);
            this.startingDueDate.TabIndex = 1;
            this.startingDueDate.Tag = null;
            this.startingDueDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.startingDueDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.startingDueDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.startingDueDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.startingDueDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.startingDueDate_KeyPress);
            this.startingDueDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblEndingDueDate
            // 
            this.lblEndingDueDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDueDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDueDate.Location = new System.Drawing.Point(26, 37);
            this.lblEndingDueDate.Name = "lblEndingDueDate";
            this.lblEndingDueDate.Size = new System.Drawing.Size(198, 15);
            this.lblEndingDueDate.TabIndex = 294;
            this.lblEndingDueDate.Text = "Ending Due Date:";
            // 
            // lblStartingDueDate
            // 
            this.lblStartingDueDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDueDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDueDate.Location = new System.Drawing.Point(26, 12);
            this.lblStartingDueDate.Name = "lblStartingDueDate";
            this.lblStartingDueDate.Size = new System.Drawing.Size(198, 15);
            this.lblStartingDueDate.TabIndex = 293;
            this.lblStartingDueDate.Text = "Starting Due Date:";
            // 
            // chkBoxDisplaySelectedVendor
            // 
            this.chkBoxDisplaySelectedVendor.AutoSize = true;
            this.chkBoxDisplaySelectedVendor.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxDisplaySelectedVendor.Location = new System.Drawing.Point(29, 63);
            this.chkBoxDisplaySelectedVendor.Name = "chkBoxDisplaySelectedVendor";
            this.chkBoxDisplaySelectedVendor.Size = new System.Drawing.Size(159, 19);
            this.chkBoxDisplaySelectedVendor.TabIndex = 295;
            this.chkBoxDisplaySelectedVendor.TabStop = false;
            this.chkBoxDisplaySelectedVendor.Text = "Display Selected Vendor";
            this.chkBoxDisplaySelectedVendor.UseVisualStyleBackColor = true;
            this.chkBoxDisplaySelectedVendor.Click += new System.EventHandler(this.chkBoxDisplaySelectedVendor_Click);
            // 
            // chkBoxDisplaySelectedDepartment
            // 
            this.chkBoxDisplaySelectedDepartment.AutoSize = true;
            this.chkBoxDisplaySelectedDepartment.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxDisplaySelectedDepartment.Location = new System.Drawing.Point(29, 88);
            this.chkBoxDisplaySelectedDepartment.Name = "chkBoxDisplaySelectedDepartment";
            this.chkBoxDisplaySelectedDepartment.Size = new System.Drawing.Size(185, 19);
            this.chkBoxDisplaySelectedDepartment.TabIndex = 296;
            this.chkBoxDisplaySelectedDepartment.TabStop = false;
            this.chkBoxDisplaySelectedDepartment.Text = "Display Selected Department";
            this.chkBoxDisplaySelectedDepartment.UseVisualStyleBackColor = true;
            this.chkBoxDisplaySelectedDepartment.Click += new System.EventHandler(this.chkBoxDisplaySelectedDepartment_Click);
            // 
            // cmbDepts
            // 
            this.cmbDepts.AddItemSeparator = ';';
            this.cmbDepts.AutoCompletion = true;
            this.cmbDepts.AutoDropDown = true;
            this.cmbDepts.AutoSize = false;
            this.cmbDepts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDepts.Caption = "";
            this.cmbDepts.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDepts.ContentHeight = 16;
            this.cmbDepts.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDepts.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDepts.EditorBackColor = System.Drawing.Color.White;
            this.cmbDepts.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDepts.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDepts.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDepts.Images"))));
            this.cmbDepts.Location = new System.Drawing.Point(215, 88);
            this.cmbDepts.MatchEntryTimeout = ((long)(2000));
            this.cmbDepts.MaxDropDownItems = ((short)(10));
            this.cmbDepts.MaxLength = 32767;
            this.cmbDepts.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDepts.Name = "cmbDepts";
            this.cmbDepts.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDepts.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDepts.Size = new System.Drawing.Size(102, 20);
            this.cmbDepts.TabIndex = 5;
            this.cmbDepts.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDepts.SelectionChangeCommitted += new System.EventHandler(this.cmbDepts_SelectionChangeCommitted);
            this.cmbDepts.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDepts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDepts_KeyPress);
            this.cmbDepts.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDepts.PropBag = resources.GetString("cmbDepts.PropBag");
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
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorName.Images"))));
            this.cmbVendorName.Location = new System.Drawing.Point(320, 63);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = "cmbVendorName";
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(261, 20);
            this.cmbVendorName.TabIndex = 4;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorName_KeyPress);
            this.cmbVendorName.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
            // 
            // cmbVendorCode
            // 
            this.cmbVendorCode.AddItemSeparator = ';';
            this.cmbVendorCode.AutoCompletion = true;
            this.cmbVendorCode.AutoDropDown = true;
            this.cmbVendorCode.AutoSize = false;
            this.cmbVendorCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorCode.Caption = "";
            this.cmbVendorCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorCode.ContentHeight = 16;
            this.cmbVendorCode.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorCode.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorCode.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorCode.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorCode.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorCode.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorCode.Images"))));
            this.cmbVendorCode.Location = new System.Drawing.Point(214, 62);
            this.cmbVendorCode.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorCode.MaxDropDownItems = ((short)(10));
            this.cmbVendorCode.MaxLength = 32767;
            this.cmbVendorCode.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorCode.Name = "cmbVendorCode";
            this.cmbVendorCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorCode.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorCode.Size = new System.Drawing.Size(102, 20);
            this.cmbVendorCode.TabIndex = 3;
            this.cmbVendorCode.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorCode.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorCode_SelectionChangeCommitted);
            this.cmbVendorCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorCode_KeyPress);
            this.cmbVendorCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorCode.PropBag = resources.GetString("cmbVendorCode.PropBag");
            // 
            // lblPrintOrderCriteria
            // 
            this.lblPrintOrderCriteria.AutoSize = true;
            this.lblPrintOrderCriteria.BackColor = System.Drawing.Color.Transparent;
            this.lblPrintOrderCriteria.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPrintOrderCriteria.Location = new System.Drawing.Point(42, 133);
            this.lblPrintOrderCriteria.Name = "lblPrintOrderCriteria";
            this.lblPrintOrderCriteria.Size = new System.Drawing.Size(108, 15);
            this.lblPrintOrderCriteria.TabIndex = 6;
            this.lblPrintOrderCriteria.Text = "Print Order Criteria";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(29, 142);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(552, 72);
            this.inputPanelGeneralLedgerReport.TabIndex = 300;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // rbVendor
            // 
            this.rbVendor.AutoSize = true;
            this.rbVendor.Location = new System.Drawing.Point(51, 156);
            this.rbVendor.Name = "rbVendor";
            this.rbVendor.Size = new System.Drawing.Size(64, 19);
            this.rbVendor.TabIndex = 6;
            this.rbVendor.Text = "Vendor";
            this.rbVendor.UseVisualStyleBackColor = true;
            // 
            // rbDueDate
            // 
            this.rbDueDate.AutoSize = true;
            this.rbDueDate.Location = new System.Drawing.Point(51, 178);
            this.rbDueDate.Name = "rbDueDate";
            this.rbDueDate.Size = new System.Drawing.Size(77, 19);
            this.rbDueDate.TabIndex = 7;
            this.rbDueDate.Text = "Due Date";
            this.rbDueDate.UseVisualStyleBackColor = true;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(473, 229);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 9;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(349, 229);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 8;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // frmAPListOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ClientSize = new System.Drawing.Size(611, 277);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.rbVendor);
            this.Controls.Add(this.rbDueDate);
            this.Controls.Add(this.lblPrintOrderCriteria);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.cmbVendorCode);
            this.Controls.Add(this.cmbDepts);
            this.Controls.Add(this.chkBoxDisplaySelectedDepartment);
            this.Controls.Add(this.chkBoxDisplaySelectedVendor);
            this.Controls.Add(this.endingDueDate);
            this.Controls.Add(this.startingDueDate);
            this.Controls.Add(this.lblEndingDueDate);
            this.Controls.Add(this.lblStartingDueDate);
            this.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPListOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "AP List Options";
            ((System.ComponentModel.ISupportInitialize)(this.endingDueDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.startingDueDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1Input.C1DateEdit endingDueDate;
        private C1.Win.C1Input.C1DateEdit startingDueDate;
        internal System.Windows.Forms.Label lblEndingDueDate;
        internal System.Windows.Forms.Label lblStartingDueDate;
        private System.Windows.Forms.CheckBox chkBoxDisplaySelectedVendor;
        private System.Windows.Forms.CheckBox chkBoxDisplaySelectedDepartment;
        private C1.Win.C1List.C1Combo cmbDepts;
        private C1.Win.C1List.C1Combo cmbVendorName;
        private C1.Win.C1List.C1Combo cmbVendorCode;
        private System.Windows.Forms.Label lblPrintOrderCriteria;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
        private System.Windows.Forms.RadioButton rbVendor;
        private System.Windows.Forms.RadioButton rbDueDate;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
    }
}
