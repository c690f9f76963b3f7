namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmSetInventoryAccounts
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
            this.lblInvAcctName = new System.Windows.Forms.Label();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.cmbInvAcctNum = new C1.Win.C1List.C1Combo();
            this.lblAcctName = new System.Windows.Forms.Label();
            this.lblAcctNum = new System.Windows.Forms.Label();
            this.lblInvSetup = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.cmbInvAcctName = new C1.Win.C1List.C1Combo();
            this.lblInvInfo = new System.Windows.Forms.Label();
            this.llblBegInv = new System.Windows.Forms.Label();
            this.lblEndInv = new System.Windows.Forms.Label();
            this.cmbBegInvAcctName = new C1.Win.C1List.C1Combo();
            this.cmbBegInvAcctNum = new C1.Win.C1List.C1Combo();
            this.cmbEndInvAcctName = new C1.Win.C1List.C1Combo();
            this.cmbEndInvAcctNum = new C1.Win.C1List.C1Combo();
            ((System.ComponentModel.ISupportInitialize)(this.cmbInvAcctNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbInvAcctName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBegInvAcctName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBegInvAcctNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndInvAcctName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndInvAcctNum)).BeginInit();
            this.SuspendLayout();
            // 
            // lblInvAcctName
            // 
            this.lblInvAcctName.BackColor = System.Drawing.Color.Transparent;
            this.lblInvAcctName.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvAcctName.Location = new System.Drawing.Point(89, 147);
            this.lblInvAcctName.Name = "lblInvAcctName";
            this.lblInvAcctName.Size = new System.Drawing.Size(109, 20);
            this.lblInvAcctName.TabIndex = 95;
            this.lblInvAcctName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(416, 338);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 122;
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // cmbInvAcctNum
            // 
            this.cmbInvAcctNum.AddItemSeparator = ';';
            this.cmbInvAcctNum.AutoCompletion = true;
            this.cmbInvAcctNum.AutoDropDown = true;
            this.cmbInvAcctNum.AutoSize = false;
            this.cmbInvAcctNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbInvAcctNum.Caption = "";
            this.cmbInvAcctNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbInvAcctNum.ColumnHeaders = false;
            this.cmbInvAcctNum.ContentHeight = 16;
            this.cmbInvAcctNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbInvAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbInvAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbInvAcctNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbInvAcctNum.EditorFont = new System.Drawing.Font(this.Font.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbInvAcctNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbInvAcctNum.Location = new System.Drawing.Point(233, 147);
            this.cmbInvAcctNum.MatchEntryTimeout = ((long)(2000));
            this.cmbInvAcctNum.MaxDropDownItems = ((short)(10));
            this.cmbInvAcctNum.MaxLength = 32767;
            this.cmbInvAcctNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbInvAcctNum.Name = "cmbInvAcctNum";
            this.cmbInvAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbInvAcctNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbInvAcctNum.Size = new System.Drawing.Size(95, 20);
            this.cmbInvAcctNum.TabIndex = 124;
            this.cmbInvAcctNum.TabStop = false;
            this.cmbInvAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbInvAcctNum.SelectionChangeCommitted += new System.EventHandler(this.cmbInvAcctNum_SelectionChangeCommitted);
            this.cmbInvAcctNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbInvAcctNum_KeyPress);
            // 
            // lblAcctName
            // 
            this.lblAcctName.BackColor = System.Drawing.Color.Transparent;
            this.lblAcctName.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAcctName.Location = new System.Drawing.Point(355, 125);
            this.lblAcctName.Name = "lblAcctName";
            this.lblAcctName.Size = new System.Drawing.Size(147, 20);
            this.lblAcctName.TabIndex = 134;
            this.lblAcctName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblAcctNum
            // 
            this.lblAcctNum.BackColor = System.Drawing.Color.Transparent;
            this.lblAcctNum.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAcctNum.Location = new System.Drawing.Point(230, 125);
            this.lblAcctNum.Name = "lblAcctNum";
            this.lblAcctNum.Size = new System.Drawing.Size(113, 20);
            this.lblAcctNum.TabIndex = 133;
            this.lblAcctNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblInvSetup
            // 
            this.lblInvSetup.AutoSize = true;
            this.lblInvSetup.BackColor = System.Drawing.Color.Transparent;
            this.lblInvSetup.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvSetup.Location = new System.Drawing.Point(18, 37);
            this.lblInvSetup.Name = "lblInvSetup";
            this.lblInvSetup.Size = new System.Drawing.Size(159, 15);
            this.lblInvSetup.TabIndex = 142;
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font(this.Font.FontFamily, 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(16, 46);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(626, 259);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 141;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(532, 338);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 147;
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // cmbInvAcctName
            // 
            this.cmbInvAcctName.AddItemSeparator = ';';
            this.cmbInvAcctName.AutoCompletion = true;
            this.cmbInvAcctName.AutoDropDown = true;
            this.cmbInvAcctName.AutoSize = false;
            this.cmbInvAcctName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbInvAcctName.Caption = "";
            this.cmbInvAcctName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbInvAcctName.ColumnHeaders = false;
            this.cmbInvAcctName.ContentHeight = 16;
            this.cmbInvAcctName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbInvAcctName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbInvAcctName.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbInvAcctName.EditorBackColor = System.Drawing.Color.White;
            this.cmbInvAcctName.EditorFont = new System.Drawing.Font(this.Font.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbInvAcctName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbInvAcctName.Location = new System.Drawing.Point(358, 147);
            this.cmbInvAcctName.MatchEntryTimeout = ((long)(2000));
            this.cmbInvAcctName.MaxDropDownItems = ((short)(10));
            this.cmbInvAcctName.MaxLength = 32767;
            this.cmbInvAcctName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbInvAcctName.Name = "cmbInvAcctName";
            this.cmbInvAcctName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbInvAcctName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbInvAcctName.Size = new System.Drawing.Size(191, 20);
            this.cmbInvAcctName.TabIndex = 148;
            this.cmbInvAcctName.TabStop = false;
            this.cmbInvAcctName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbInvAcctName.SelectionChangeCommitted += new System.EventHandler(this.cmbInvAcctName_SelectionChangeCommitted);
            this.cmbInvAcctName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbInvAcctName_KeyPress);
            // 
            // lblInvInfo
            // 
            this.lblInvInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblInvInfo.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvInfo.ForeColor = System.Drawing.Color.Black;
            this.lblInvInfo.Location = new System.Drawing.Point(80, 65);
            this.lblInvInfo.Name = "lblInvInfo";
            this.lblInvInfo.Size = new System.Drawing.Size(499, 41);
            this.lblInvInfo.TabIndex = 149;
            // 
            // llblBegInv
            // 
            this.llblBegInv.BackColor = System.Drawing.Color.Transparent;
            this.llblBegInv.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.llblBegInv.Location = new System.Drawing.Point(89, 188);
            this.llblBegInv.Name = "llblBegInv";
            this.llblBegInv.Size = new System.Drawing.Size(138, 20);
            this.llblBegInv.TabIndex = 150;
            this.llblBegInv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblEndInv
            // 
            this.lblEndInv.BackColor = System.Drawing.Color.Transparent;
            this.lblEndInv.Font = new System.Drawing.Font(this.Font.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndInv.Location = new System.Drawing.Point(89, 240);
            this.lblEndInv.Name = "lblEndInv";
            this.lblEndInv.Size = new System.Drawing.Size(138, 20);
            this.lblEndInv.TabIndex = 151;
            this.lblEndInv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // cmbBegInvAcctName
            // 
            this.cmbBegInvAcctName.AddItemSeparator = ';';
            this.cmbBegInvAcctName.AutoCompletion = true;
            this.cmbBegInvAcctName.AutoDropDown = true;
            this.cmbBegInvAcctName.AutoSize = false;
            this.cmbBegInvAcctName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbBegInvAcctName.Caption = "";
            this.cmbBegInvAcctName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbBegInvAcctName.ColumnHeaders = false;
            this.cmbBegInvAcctName.ContentHeight = 16;
            this.cmbBegInvAcctName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbBegInvAcctName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbBegInvAcctName.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbBegInvAcctName.EditorBackColor = System.Drawing.Color.White;
            this.cmbBegInvAcctName.EditorFont = new System.Drawing.Font(this.Font.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbBegInvAcctName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbBegInvAcctName.Location = new System.Drawing.Point(358, 188);
            this.cmbBegInvAcctName.MatchEntryTimeout = ((long)(2000));
            this.cmbBegInvAcctName.MaxDropDownItems = ((short)(10));
            this.cmbBegInvAcctName.MaxLength = 32767;
            this.cmbBegInvAcctName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbBegInvAcctName.Name = "cmbBegInvAcctName";
            this.cmbBegInvAcctName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbBegInvAcctName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbBegInvAcctName.Size = new System.Drawing.Size(191, 20);
            this.cmbBegInvAcctName.TabIndex = 153;
            this.cmbBegInvAcctName.TabStop = false;
            this.cmbBegInvAcctName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbBegInvAcctName.SelectionChangeCommitted += new System.EventHandler(this.cmbBegInvAcctName_SelectionChangeCommitted);
            this.cmbBegInvAcctName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbBegInvAcctName_KeyPress);
            // 
            // cmbBegInvAcctNum
            // 
            this.cmbBegInvAcctNum.AddItemSeparator = ';';
            this.cmbBegInvAcctNum.AutoCompletion = true;
            this.cmbBegInvAcctNum.AutoDropDown = true;
            this.cmbBegInvAcctNum.AutoSize = false;
            this.cmbBegInvAcctNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbBegInvAcctNum.Caption = "";
            this.cmbBegInvAcctNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbBegInvAcctNum.ColumnHeaders = false;
            this.cmbBegInvAcctNum.ContentHeight = 16;
            this.cmbBegInvAcctNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbBegInvAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbBegInvAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbBegInvAcctNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbBegInvAcctNum.EditorFont = new System.Drawing.Font(this.Font.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbBegInvAcctNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbBegInvAcctNum.Location = new System.Drawing.Point(233, 188);
            this.cmbBegInvAcctNum.MatchEntryTimeout = ((long)(2000));
            this.cmbBegInvAcctNum.MaxDropDownItems = ((short)(10));
            this.cmbBegInvAcctNum.MaxLength = 32767;
            this.cmbBegInvAcctNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbBegInvAcctNum.Name = "cmbBegInvAcctNum";
            this.cmbBegInvAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbBegInvAcctNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbBegInvAcctNum.Size = new System.Drawing.Size(95, 20);
            this.cmbBegInvAcctNum.TabIndex = 152;
            this.cmbBegInvAcctNum.TabStop = false;
            this.cmbBegInvAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbBegInvAcctNum.SelectionChangeCommitted += new System.EventHandler(this.cmbBegInvAcctNum_SelectionChangeCommitted);
            this.cmbBegInvAcctNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbBegInvAcctNum_KeyPress);
            // 
            // cmbEndInvAcctName
            // 
            this.cmbEndInvAcctName.AddItemSeparator = ';';
            this.cmbEndInvAcctName.AutoCompletion = true;
            this.cmbEndInvAcctName.AutoDropDown = true;
            this.cmbEndInvAcctName.AutoSize = false;
            this.cmbEndInvAcctName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbEndInvAcctName.Caption = "";
            this.cmbEndInvAcctName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbEndInvAcctName.ColumnHeaders = false;
            this.cmbEndInvAcctName.ContentHeight = 16;
            this.cmbEndInvAcctName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbEndInvAcctName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbEndInvAcctName.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbEndInvAcctName.EditorBackColor = System.Drawing.Color.White;
            this.cmbEndInvAcctName.EditorFont = new System.Drawing.Font(this.Font.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbEndInvAcctName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbEndInvAcctName.Location = new System.Drawing.Point(358, 240);
            this.cmbEndInvAcctName.MatchEntryTimeout = ((long)(2000));
            this.cmbEndInvAcctName.MaxDropDownItems = ((short)(10));
            this.cmbEndInvAcctName.MaxLength = 32767;
            this.cmbEndInvAcctName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbEndInvAcctName.Name = "cmbEndInvAcctName";
            this.cmbEndInvAcctName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbEndInvAcctName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbEndInvAcctName.Size = new System.Drawing.Size(191, 20);
            this.cmbEndInvAcctName.TabIndex = 155;
            this.cmbEndInvAcctName.TabStop = false;
            this.cmbEndInvAcctName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbEndInvAcctName.SelectionChangeCommitted += new System.EventHandler(this.cmbEndInvAcctName_SelectionChangeCommitted);
            this.cmbEndInvAcctName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbEndInvAcctName_KeyPress);
            // 
            // cmbEndInvAcctNum
            // 
            this.cmbEndInvAcctNum.AddItemSeparator = ';';
            this.cmbEndInvAcctNum.AutoCompletion = true;
            this.cmbEndInvAcctNum.AutoDropDown = true;
            this.cmbEndInvAcctNum.AutoSize = false;
            this.cmbEndInvAcctNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbEndInvAcctNum.Caption = "";
            this.cmbEndInvAcctNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbEndInvAcctNum.ColumnHeaders = false;
            this.cmbEndInvAcctNum.ContentHeight = 16;
            this.cmbEndInvAcctNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbEndInvAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbEndInvAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbEndInvAcctNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbEndInvAcctNum.EditorFont = new System.Drawing.Font(this.Font.FontFamily, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbEndInvAcctNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbEndInvAcctNum.Location = new System.Drawing.Point(234, 240);
            this.cmbEndInvAcctNum.MatchEntryTimeout = ((long)(2000));
            this.cmbEndInvAcctNum.MaxDropDownItems = ((short)(10));
            this.cmbEndInvAcctNum.MaxLength = 32767;
            this.cmbEndInvAcctNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbEndInvAcctNum.Name = "cmbEndInvAcctNum";
            this.cmbEndInvAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbEndInvAcctNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbEndInvAcctNum.Size = new System.Drawing.Size(95, 20);
            this.cmbEndInvAcctNum.TabIndex = 154;
            this.cmbEndInvAcctNum.TabStop = false;
            this.cmbEndInvAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbEndInvAcctNum.SelectionChangeCommitted += new System.EventHandler(this.cmbEndInvAcctNum_SelectionChangeCommitted);
            this.cmbEndInvAcctNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbEndInvAcctNum_KeyPress);
            // 
            // frmSetInventoryAccounts
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(669, 400);
            this.Controls.Add(this.cmbEndInvAcctName);
            this.Controls.Add(this.cmbEndInvAcctNum);
            this.Controls.Add(this.cmbBegInvAcctName);
            this.Controls.Add(this.cmbBegInvAcctNum);
            this.Controls.Add(this.lblEndInv);
            this.Controls.Add(this.llblBegInv);
            this.Controls.Add(this.lblInvInfo);
            this.Controls.Add(this.cmbInvAcctName);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.lblAcctName);
            this.Controls.Add(this.lblAcctNum);
            this.Controls.Add(this.cmbInvAcctNum);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblInvAcctName);
            this.Controls.Add(this.lblInvSetup);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmSetInventoryAccounts";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            ((System.ComponentModel.ISupportInitialize)(this.cmbInvAcctNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbInvAcctName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBegInvAcctName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBegInvAcctNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndInvAcctName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndInvAcctNum)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label lblInvAcctName;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1List.C1Combo cmbInvAcctNum;
        private System.Windows.Forms.Label lblAcctName;
        private System.Windows.Forms.Label lblAcctNum;
        private System.Windows.Forms.Label lblInvSetup;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1List.C1Combo cmbInvAcctName;
        private System.Windows.Forms.Label lblInvInfo;
        private System.Windows.Forms.Label llblBegInv;
        private System.Windows.Forms.Label lblEndInv;
        private C1.Win.C1List.C1Combo cmbBegInvAcctName;
        private C1.Win.C1List.C1Combo cmbBegInvAcctNum;
        private C1.Win.C1List.C1Combo cmbEndInvAcctName;
        private C1.Win.C1List.C1Combo cmbEndInvAcctNum;
    }
}
