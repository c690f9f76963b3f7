namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmVendorActivityReportOptionsNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmVendorActivityReportOptionsNew));
            this.cmbVendorId = new C1.Win.C1List.C1Combo();
            this.lblVendorId = new System.Windows.Forms.Label();
            this.chkBoxSuppressVendorsWithZeroActivity = new C1.Win.C1Input.C1CheckBox();
            this.cmbCreditAccount = new C1.Win.C1List.C1Combo();
            this.cmbDebitAccount = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblEndAtAccountNumber = new System.Windows.Forms.Label();
            this.lblForDebitAccount = new System.Windows.Forms.Label();
            this.lblDepartment = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrint1099VendorsOnly = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbVendorId
            // 
            this.cmbVendorId.AddItemSeparator = ';';
            this.cmbVendorId.AutoCompletion = true;
            this.cmbVendorId.AutoDropDown = true;
            this.cmbVendorId.AutoSelect = true;
            this.cmbVendorId.AutoSize = false;
            this.cmbVendorId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorId.Caption = "";
            this.cmbVendorId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorId.ContentHeight = 16;
            this.cmbVendorId.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorId.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorId.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorId.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorId.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorId.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorId.Images"))));
            this.cmbVendorId.Location = new System.Drawing.Point(255, 124);
            this.cmbVendorId.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorId.MaxDropDownItems = ((short)(10));
            this.cmbVendorId.MaxLength = 32767;
            this.cmbVendorId.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorId.Name = "cmbVendorId";
            this.cmbVendorId.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorId.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorId.Size = new System.Drawing.Size(110, 20);
            this.cmbVendorId.TabIndex = 161;
            this.cmbVendorId.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorId.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorId_SelectionChangeCommitted);
            this.cmbVendorId.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorId.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorId_KeyPress);
            this.cmbVendorId.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorId.PropBag = resources.GetString("cmbVendorId.PropBag");
            // 
            // lblVendorId
            // 
            this.lblVendorId.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblVendorId.Location = new System.Drawing.Point(69, 124);
            this.lblVendorId.Name = "lblVendorId";
            this.lblVendorId.Size = new System.Drawing.Size(103, 20);
            this.lblVendorId.TabIndex = 176;
            this.lblVendorId.Text = "Vendor ID:";
            // 
            // chkBoxSuppressVendorsWithZeroActivity
            // 
            this.chkBoxSuppressVendorsWithZeroActivity.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSuppressVendorsWithZeroActivity.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSuppressVendorsWithZeroActivity.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSuppressVendorsWithZeroActivity.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSuppressVendorsWithZeroActivity.Location = new System.Drawing.Point(73, 314);
            this.chkBoxSuppressVendorsWithZeroActivity.Name = "chkBoxSuppressVendorsWithZeroActivity";
            this.chkBoxSuppressVendorsWithZeroActivity.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSuppressVendorsWithZeroActivity.Size = new System.Drawing.Size(345, 20);
            this.chkBoxSuppressVendorsWithZeroActivity.TabIndex = 168;
            this.chkBoxSuppressVendorsWithZeroActivity.Text = "Suppress Vendors With Zero Activity";
            this.chkBoxSuppressVendorsWithZeroActivity.UseCompatibleTextRendering = true;
            this.chkBoxSuppressVendorsWithZeroActivity.UseVisualStyleBackColor = false;
            this.chkBoxSuppressVendorsWithZeroActivity.Value = null;
            this.chkBoxSuppressVendorsWithZeroActivity.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSuppressVendorsWithZeroActivity.Click += new System.EventHandler(this.chkBoxSuppressVendorsWithZeroActivity_CheckedChanged);
            // 
            // cmbCreditAccount
            // 
            this.cmbCreditAccount.AddItemSeparator = ';';
            this.cmbCreditAccount.AutoCompletion = true;
            this.cmbCreditAccount.AutoSize = false;
            this.cmbCreditAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCreditAccount.Caption = "";
            this.cmbCreditAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCreditAccount.ColumnHeaders = false;
            this.cmbCreditAccount.ContentHeight = 16;
            this.cmbCreditAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCreditAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCreditAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbCreditAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCreditAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCreditAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCreditAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCreditAccount.Images"))));
            this.cmbCreditAccount.Location = new System.Drawing.Point(255, 194);
            this.cmbCreditAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCreditAccount.MaxDropDownItems = ((short)(10));
            this.cmbCreditAccount.MaxLength = 32767;
            this.cmbCreditAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCreditAccount.Name = "cmbCreditAccount";
            this.cmbCreditAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCreditAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCreditAccount.Size = new System.Drawing.Size(110, 20);
            this.cmbCreditAccount.TabIndex = 163;
            this.cmbCreditAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCreditAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbCreditAccount_SelectionChangeCommitted);
            this.cmbCreditAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCreditAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCreditAccount_KeyPress);
            this.cmbCreditAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCreditAccount.PropBag = resources.GetString("cmbCreditAccount.PropBag");
            // 
            // cmbDebitAccount
            // 
            this.cmbDebitAccount.AddItemSeparator = ';';
            this.cmbDebitAccount.AutoCompletion = true;
            this.cmbDebitAccount.AutoSize = false;
            this.cmbDebitAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDebitAccount.Caption = "";
            this.cmbDebitAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDebitAccount.ColumnHeaders = false;
            this.cmbDebitAccount.ContentHeight = 16;
            this.cmbDebitAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDebitAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDebitAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDebitAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbDebitAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDebitAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDebitAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDebitAccount.Images"))));
            this.cmbDebitAccount.Location = new System.Drawing.Point(255, 158);
            this.cmbDebitAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbDebitAccount.MaxDropDownItems = ((short)(10));
            this.cmbDebitAccount.MaxLength = 32767;
            this.cmbDebitAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDebitAccount.Name = "cmbDebitAccount";
            this.cmbDebitAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDebitAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDebitAccount.Size = new System.Drawing.Size(110, 20);
            this.cmbDebitAccount.TabIndex = 162;
            this.cmbDebitAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDebitAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbDebitAccount_SelectionChangeCommitted);
            this.cmbDebitAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDebitAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDebitAccount_KeyPress);
            this.cmbDebitAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDebitAccount.PropBag = resources.GetString("cmbDebitAccount.PropBag");
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(255, 232);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 164;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // lblEndAtAccountNumber
            // 
            this.lblEndAtAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblEndAtAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndAtAccountNumber.Location = new System.Drawing.Point(69, 194);
            this.lblEndAtAccountNumber.Name = "lblEndAtAccountNumber";
            this.lblEndAtAccountNumber.Size = new System.Drawing.Size(202, 20);
            this.lblEndAtAccountNumber.TabIndex = 175;
            this.lblEndAtAccountNumber.Text = "For Credit AP Account:";
            // 
            // lblForDebitAccount
            // 
            this.lblForDebitAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblForDebitAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblForDebitAccount.Location = new System.Drawing.Point(69, 158);
            this.lblForDebitAccount.Name = "lblForDebitAccount";
            this.lblForDebitAccount.Size = new System.Drawing.Size(208, 20);
            this.lblForDebitAccount.TabIndex = 174;
            this.lblForDebitAccount.Text = "For Debit AP Account:";
            // 
            // lblDepartment
            // 
            this.lblDepartment.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartment.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(69, 232);
            this.lblDepartment.Name = "lblDepartment";
            this.lblDepartment.Size = new System.Drawing.Size(103, 20);
            this.lblDepartment.TabIndex = 173;
            this.lblDepartment.Text = "Department:";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(308, 384);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 166;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(184, 384);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 165;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrint1099VendorsOnly
            // 
            this.chkBoxPrint1099VendorsOnly.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrint1099VendorsOnly.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrint1099VendorsOnly.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrint1099VendorsOnly.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrint1099VendorsOnly.Location = new System.Drawing.Point(73, 275);
            this.chkBoxPrint1099VendorsOnly.Name = "chkBoxPrint1099VendorsOnly";
            this.chkBoxPrint1099VendorsOnly.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrint1099VendorsOnly.Size = new System.Drawing.Size(248, 20);
            this.chkBoxPrint1099VendorsOnly.TabIndex = 167;
            this.chkBoxPrint1099VendorsOnly.Text = "Print 1099 Vendors Only";
            this.chkBoxPrint1099VendorsOnly.UseCompatibleTextRendering = true;
            this.chkBoxPrint1099VendorsOnly.UseVisualStyleBackColor = false;
            this.chkBoxPrint1099VendorsOnly.Value = null;
            this.chkBoxPrint1099VendorsOnly.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrint1099VendorsOnly.Click += new System.EventHandler(this.chkBoxPrint1099VendorsOnly_CheckedChanged);
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(255, 91);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 160;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateStarting
            // 
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = System.Drawing.SystemColors.Window;
            this.dateStarting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateShortTime;
            this.dateStarting.Location = new System.Drawing.Point(255, 58);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 159;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(((long)(0)));
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStarting_KeyPress);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(55, 28);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 172;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(69, 58);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 171;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(69, 91);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 170;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(42, 36);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(376, 330);
            this.inputPanelGeneralLedgerReport.TabIndex = 169;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // frmVendorActivityReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(460, 447);
            this.Controls.Add(this.cmbVendorId);
            this.Controls.Add(this.lblVendorId);
            this.Controls.Add(this.chkBoxSuppressVendorsWithZeroActivity);
            this.Controls.Add(this.cmbCreditAccount);
            this.Controls.Add(this.cmbDebitAccount);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblEndAtAccountNumber);
            this.Controls.Add(this.lblForDebitAccount);
            this.Controls.Add(this.lblDepartment);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrint1099VendorsOnly);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmVendorActivityReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Vendor Activity Report";
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1List.C1Combo cmbVendorId;
        private System.Windows.Forms.Label lblVendorId;
        private C1.Win.C1Input.C1CheckBox chkBoxSuppressVendorsWithZeroActivity;
        private C1.Win.C1List.C1Combo cmbCreditAccount;
        private C1.Win.C1List.C1Combo cmbDebitAccount;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblEndAtAccountNumber;
        private System.Windows.Forms.Label lblForDebitAccount;
        private System.Windows.Forms.Label lblDepartment;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrint1099VendorsOnly;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
    }
}
