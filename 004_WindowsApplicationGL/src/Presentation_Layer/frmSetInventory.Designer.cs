namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmSetInventory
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetInventory));
            this.txtCurrentBalance = new C1.Win.C1Input.C1TextBox();
            this.lblCurrentBalance = new System.Windows.Forms.Label();
            this.txtSetEndingBalance = new C1.Win.C1Input.C1TextBox();
            this.dateAsOfDate = new C1.Win.C1Input.C1DateEdit();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.cmbForInventoryAccount = new C1.Win.C1List.C1Combo();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.lblForInventoryAccount = new System.Windows.Forms.Label();
            this.lblDepartmentId = new System.Windows.Forms.Label();
            this.lblSetEndingBalance = new System.Windows.Forms.Label();
            this.lblInventoryInfo = new System.Windows.Forms.Label();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSetEndingBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOfDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbForInventoryAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // txtCurrentBalance
            // 
            this.txtCurrentBalance.AutoSize = false;
            this.txtCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCurrentBalance.Location = new System.Drawing.Point(208, 202);
            this.txtCurrentBalance.Name = "txtCurrentBalance";
            this.txtCurrentBalance.Size = new System.Drawing.Size(91, 20);
            this.txtCurrentBalance.TabIndex = 120;
            this.txtCurrentBalance.TabStop = false;
            this.txtCurrentBalance.Tag = null;
            this.txtCurrentBalance.TextDetached = true;
            this.txtCurrentBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblCurrentBalance
            // 
            this.lblCurrentBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblCurrentBalance.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCurrentBalance.Location = new System.Drawing.Point(56, 202);
            this.lblCurrentBalance.Name = "lblCurrentBalance";
            this.lblCurrentBalance.Size = new System.Drawing.Size(155, 20);
            this.lblCurrentBalance.TabIndex = 130;
            this.lblCurrentBalance.Text = "";
            // 
            // txtSetEndingBalance
            // 
            this.txtSetEndingBalance.AutoSize = false;
            this.txtSetEndingBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtSetEndingBalance.Location = new System.Drawing.Point(210, 247);
            this.txtSetEndingBalance.Name = "txtSetEndingBalance";
            this.txtSetEndingBalance.Size = new System.Drawing.Size(91, 20);
            this.txtSetEndingBalance.TabIndex = 121;
            this.txtSetEndingBalance.Tag = null;
            this.txtSetEndingBalance.TextDetached = true;
            this.txtSetEndingBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtSetEndingBalance.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtSetEndingBalance.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtSetEndingBalance_KeyPress);
            this.txtSetEndingBalance.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateAsOfDate
            // 
            this.dateAsOfDate.AutoSize = false;
            this.dateAsOfDate.BackColor = System.Drawing.SystemColors.Window;
            this.dateAsOfDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateAsOfDate.Calendar.DayNameLength = 1;
            this.dateAsOfDate.DisplayFormat.EmptyAsNull = true;
            this.dateAsOfDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOfDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOfDate.EditFormat.EmptyAsNull = true;
            this.dateAsOfDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOfDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOfDate.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateAsOfDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOfDate.Location = new System.Drawing.Point(208, 67);
            this.dateAsOfDate.Name = "dateAsOfDate";
            this.dateAsOfDate.Size = new System.Drawing.Size(91, 20);
            this.dateAsOfDate.TabIndex = 117;
            this.dateAsOfDate.Tag = null;
            this.dateAsOfDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateAsOfDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateAsOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOfDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateAsOfDate_DropDownClosed);
            this.dateAsOfDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateAsOfDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateAsOfDate_KeyPress);
            this.dateAsOfDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(208, 157);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(91, 20);
            this.cmbDept.TabIndex = 119;
            this.cmbDept.TabStop = false;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // cmbForInventoryAccount
            // 
            this.cmbForInventoryAccount.AddItemSeparator = ';';
            this.cmbForInventoryAccount.AutoCompletion = true;
            this.cmbForInventoryAccount.AutoSize = false;
            this.cmbForInventoryAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbForInventoryAccount.Caption = "";
            this.cmbForInventoryAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbForInventoryAccount.ColumnHeaders = false;
            this.cmbForInventoryAccount.ContentHeight = 16;
            this.cmbForInventoryAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbForInventoryAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbForInventoryAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbForInventoryAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbForInventoryAccount.EditorFont = new System.Drawing.Font("", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbForInventoryAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbForInventoryAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbForInventoryAccount.Images"))));
            this.cmbForInventoryAccount.Location = new System.Drawing.Point(208, 112);
            this.cmbForInventoryAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbForInventoryAccount.MaxDropDownItems = ((short)(10));
            this.cmbForInventoryAccount.MaxLength = 32767;
            this.cmbForInventoryAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbForInventoryAccount.Name = "cmbForInventoryAccount";
            this.cmbForInventoryAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbForInventoryAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbForInventoryAccount.Size = new System.Drawing.Size(91, 20);
            this.cmbForInventoryAccount.TabIndex = 118;
            this.cmbForInventoryAccount.TabStop = false;
            this.cmbForInventoryAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbForInventoryAccount.PropBag = resources.GetString("cmbForInventoryAccount.PropBag");
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(56, 67);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(191, 20);
            this.lblAsOfDate.TabIndex = 128;
            this.lblAsOfDate.Text = "";
            // 
            // lblForInventoryAccount
            // 
            this.lblForInventoryAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblForInventoryAccount.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblForInventoryAccount.Location = new System.Drawing.Point(56, 112);
            this.lblForInventoryAccount.Name = "lblForInventoryAccount";
            this.lblForInventoryAccount.Size = new System.Drawing.Size(185, 20);
            this.lblForInventoryAccount.TabIndex = 127;
            this.lblForInventoryAccount.Text = "";
            // 
            // lblDepartmentId
            // 
            this.lblDepartmentId.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartmentId.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartmentId.Location = new System.Drawing.Point(56, 157);
            this.lblDepartmentId.Name = "lblDepartmentId";
            this.lblDepartmentId.Size = new System.Drawing.Size(125, 20);
            this.lblDepartmentId.TabIndex = 126;
            this.lblDepartmentId.Text = "";
            // 
            // lblSetEndingBalance
            // 
            this.lblSetEndingBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblSetEndingBalance.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSetEndingBalance.Location = new System.Drawing.Point(56, 247);
            this.lblSetEndingBalance.Name = "lblSetEndingBalance";
            this.lblSetEndingBalance.Size = new System.Drawing.Size(164, 20);
            this.lblSetEndingBalance.TabIndex = 125;
            this.lblSetEndingBalance.Text = "";
            // 
            // lblInventoryInfo
            // 
            this.lblInventoryInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblInventoryInfo.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInventoryInfo.Location = new System.Drawing.Point(31, 12);
            this.lblInventoryInfo.Name = "lblInventoryInfo";
            this.lblInventoryInfo.Size = new System.Drawing.Size(81, 20);
            this.lblInventoryInfo.TabIndex = 124;
            this.lblInventoryInfo.Text = "";
            // 
            // btnCancel
            // 
            this.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCancel.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(232, 329);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 122;
            this.btnCancel.Text = "";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(116, 329);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 121;
            this.btnOk.Text = "";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(20, 23);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(322, 287);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 123;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // frmSetInventory
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ClientSize = new System.Drawing.Size(363, 386);
            this.Controls.Add(this.txtCurrentBalance);
            this.Controls.Add(this.lblCurrentBalance);
            this.Controls.Add(this.txtSetEndingBalance);
            this.Controls.Add(this.dateAsOfDate);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbForInventoryAccount);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.lblForInventoryAccount);
            this.Controls.Add(this.lblDepartmentId);
            this.Controls.Add(this.lblSetEndingBalance);
            this.Controls.Add(this.lblInventoryInfo);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmSetInventory";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "";
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSetEndingBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOfDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbForInventoryAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);

        }

        private C1.Win.C1Input.C1TextBox txtCurrentBalance;
        private System.Windows.Forms.Label lblCurrentBalance;
        private C1.Win.C1Input.C1TextBox txtSetEndingBalance;
        private C1.Win.C1Input.C1DateEdit dateAsOfDate;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1List.C1Combo cmbForInventoryAccount;
        private System.Windows.Forms.Label lblAsOfDate;
        private System.Windows.Forms.Label lblForInventoryAccount;
        private System.Windows.Forms.Label lblDepartmentId;
        private System.Windows.Forms.Label lblSetEndingBalance;
        private System.Windows.Forms.Label lblInventoryInfo;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
    }
}
