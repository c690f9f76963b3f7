namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmCheckRegisterReportOptionsNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCheckRegisterReportOptionsNew));
            this.rbSortByEntryDate = new System.Windows.Forms.RadioButton();
            this.rbSortByCheckNumber = new System.Windows.Forms.RadioButton();
            this.cmbBeginCashAcct = new C1.Win.C1List.C1Combo();
            this.lblBeginCashAccount = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.cmbEndCashAcct = new C1.Win.C1List.C1Combo();
            this.cmbCashAcctNumber = new C1.Win.C1List.C1Combo();
            this.lblEndCashAcct = new System.Windows.Forms.Label();
            this.lblCashAcctNumner = new System.Windows.Forms.Label();
            this.chkUseAlternateFormat = new C1.Win.C1Input.C1CheckBox();
            this.chkUseMultipleCashAcctNums = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblDept = new System.Windows.Forms.Label();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBeginCashAcct)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndCashAcct)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAcctNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            this.SuspendLayout();
            // 
            // rbSortByEntryDate
            // 
            this.rbSortByEntryDate.AutoSize = true;
            this.rbSortByEntryDate.Location = new System.Drawing.Point(77, 203);
            this.rbSortByEntryDate.Name = "rbSortByEntryDate";
            this.rbSortByEntryDate.Size = new System.Drawing.Size(112, 17);
            this.rbSortByEntryDate.TabIndex = 191;
            this.rbSortByEntryDate.Text = "Sort by Entry Date";
            this.rbSortByEntryDate.UseVisualStyleBackColor = true;
            // 
            // rbSortByCheckNumber
            // 
            this.rbSortByCheckNumber.AutoSize = true;
            this.rbSortByCheckNumber.Location = new System.Drawing.Point(77, 237);
            this.rbSortByCheckNumber.Name = "rbSortByCheckNumber";
            this.rbSortByCheckNumber.Size = new System.Drawing.Size(133, 17);
            this.rbSortByCheckNumber.TabIndex = 190;
            this.rbSortByCheckNumber.Text = "Sort by Check Number";
            this.rbSortByCheckNumber.UseVisualStyleBackColor = true;
            // 
            // cmbBeginCashAcct
            // 
            this.cmbBeginCashAcct.AddItemSeparator = ';';
            this.cmbBeginCashAcct.AutoCompletion = true;
            this.cmbBeginCashAcct.AutoSize = false;
            this.cmbBeginCashAcct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbBeginCashAcct.Caption = "";
            this.cmbBeginCashAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbBeginCashAcct.ColumnHeaders = false;
            this.cmbBeginCashAcct.ContentHeight = 16;
            this.cmbBeginCashAcct.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbBeginCashAcct.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbBeginCashAcct.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbBeginCashAcct.EditorBackColor = System.Drawing.Color.White;
            this.cmbBeginCashAcct.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbBeginCashAcct.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbBeginCashAcct.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbBeginCashAcct.Images"))));
            this.cmbBeginCashAcct.Location = new System.Drawing.Point(254, 326);
            this.cmbBeginCashAcct.MatchEntryTimeout = ((long)(2000));
            this.cmbBeginCashAcct.MaxDropDownItems = ((short)(10));
            this.cmbBeginCashAcct.MaxLength = 32767;
            this.cmbBeginCashAcct.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbBeginCashAcct.Name = "cmbBeginCashAcct";
            this.cmbBeginCashAcct.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbBeginCashAcct.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbBeginCashAcct.Size = new System.Drawing.Size(110, 20);
            this.cmbBeginCashAcct.TabIndex = 177;
            this.cmbBeginCashAcct.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbBeginCashAcct.SelectionChangeCommitted += new System.EventHandler(this.cmbBeginCashAcct_SelectionChangeCommitted);
            this.cmbBeginCashAcct.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbBeginCashAcct.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbBeginCashAcct_KeyPress);
            this.cmbBeginCashAcct.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbBeginCashAcct.PropBag = resources.GetString("cmbBeginCashAcct.PropBag");
            // 
            // lblBeginCashAccount
            // 
            this.lblBeginCashAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblBeginCashAccount.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBeginCashAccount.Location = new System.Drawing.Point(74, 326);
            this.lblBeginCashAccount.Name = "lblBeginCashAccount";
            this.lblBeginCashAccount.Size = new System.Drawing.Size(207, 20);
            this.lblBeginCashAccount.TabIndex = 189;
            this.lblBeginCashAccount.Text = "Beginning Cash Account Number";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(304, 498);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 180;
            this.btnClose.Text = "Cancel";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(182, 498);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 179;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // cmbEndCashAcct
            // 
            this.cmbEndCashAcct.AddItemSeparator = ';';
            this.cmbEndCashAcct.AutoCompletion = true;
            this.cmbEndCashAcct.AutoSize = false;
            this.cmbEndCashAcct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbEndCashAcct.Caption = "";
            this.cmbEndCashAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbEndCashAcct.ColumnHeaders = false;
            this.cmbEndCashAcct.ContentHeight = 16;
            this.cmbEndCashAcct.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbEndCashAcct.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbEndCashAcct.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbEndCashAcct.EditorBackColor = System.Drawing.Color.White;
            this.cmbEndCashAcct.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbEndCashAcct.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbEndCashAcct.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbEndCashAcct.Images"))));
            this.cmbEndCashAcct.Location = new System.Drawing.Point(254, 359);
            this.cmbEndCashAcct.MatchEntryTimeout = ((long)(2000));
            this.cmbEndCashAcct.MaxDropDownItems = ((short)(10));
            this.cmbEndCashAcct.MaxLength = 32767;
            this.cmbEndCashAcct.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbEndCashAcct.Name = "cmbEndCashAcct";
            this.cmbEndCashAcct.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbEndCashAcct.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbEndCashAcct.Size = new System.Drawing.Size(110, 20);
            this.cmbEndCashAcct.TabIndex = 178;
            this.cmbEndCashAcct.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbEndCashAcct.SelectionChangeCommitted += new System.EventHandler(this.cmbEndCashAcct_SelectionChangeCommitted);
            this.cmbEndCashAcct.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbEndCashAcct.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbEndCashAcct_KeyPress);
            this.cmbEndCashAcct.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbEndCashAcct.PropBag = resources.GetString("cmbEndCashAcct.PropBag");
            // 
            // cmbCashAcctNumber
            // 
            this.cmbCashAcctNumber.AddItemSeparator = ';';
            this.cmbCashAcctNumber.AutoCompletion = true;
            this.cmbCashAcctNumber.AutoSize = false;
            this.cmbCashAcctNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCashAcctNumber.Caption = "";
            this.cmbCashAcctNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCashAcctNumber.ColumnHeaders = false;
            this.cmbCashAcctNumber.ContentHeight = 16;
            this.cmbCashAcctNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCashAcctNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCashAcctNumber.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbCashAcctNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbCashAcctNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAcctNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCashAcctNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCashAcctNumber.Images"))));
            this.cmbCashAcctNumber.Location = new System.Drawing.Point(251, 123);
            this.cmbCashAcctNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAcctNumber.MaxDropDownItems = ((short)(10));
            this.cmbCashAcctNumber.MaxLength = 32767;
            this.cmbCashAcctNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCashAcctNumber.Name = "cmbCashAcctNumber";
            this.cmbCashAcctNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAcctNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCashAcctNumber.Size = new System.Drawing.Size(110, 20);
            this.cmbCashAcctNumber.TabIndex = 176;
            this.cmbCashAcctNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAcctNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbCashAcctNumber_SelectionChangeCommitted);
            this.cmbCashAcctNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCashAcctNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashAcctNumber_KeyPress);
            this.cmbCashAcctNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCashAcctNumber.PropBag = resources.GetString("cmbCashAcctNumber.PropBag");
            // 
            // lblEndCashAcct
            // 
            this.lblEndCashAcct.BackColor = System.Drawing.Color.Transparent;
            this.lblEndCashAcct.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndCashAcct.Location = new System.Drawing.Point(74, 359);
            this.lblEndCashAcct.Name = "lblEndCashAcct";
            this.lblEndCashAcct.Size = new System.Drawing.Size(183, 20);
            this.lblEndCashAcct.TabIndex = 188;
            this.lblEndCashAcct.Text = "Ending Cash Account Number";
            // 
            // lblCashAcctNumner
            // 
            this.lblCashAcctNumner.BackColor = System.Drawing.Color.Transparent;
            this.lblCashAcctNumner.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAcctNumner.Location = new System.Drawing.Point(71, 123);
            this.lblCashAcctNumner.Name = "lblCashAcctNumner";
            this.lblCashAcctNumner.Size = new System.Drawing.Size(190, 20);
            this.lblCashAcctNumner.TabIndex = 187;
            this.lblCashAcctNumner.Text = "Cash Account Number";
            // 
            // chkUseAlternateFormat
            // 
            this.chkUseAlternateFormat.BackColor = System.Drawing.Color.Transparent;
            this.chkUseAlternateFormat.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkUseAlternateFormat.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkUseAlternateFormat.ForeColor = System.Drawing.Color.Black;
            this.chkUseAlternateFormat.Location = new System.Drawing.Point(74, 422);
            this.chkUseAlternateFormat.Name = "chkUseAlternateFormat";
            this.chkUseAlternateFormat.Padding = new System.Windows.Forms.Padding(1);
            this.chkUseAlternateFormat.Size = new System.Drawing.Size(320, 20);
            this.chkUseAlternateFormat.TabIndex = 182;
            this.chkUseAlternateFormat.Text = "Use Alternate Format";
            this.chkUseAlternateFormat.UseVisualStyleBackColor = true;
            this.chkUseAlternateFormat.Value = null;
            this.chkUseAlternateFormat.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkUseMultipleCashAcctNums
            // 
            this.chkUseMultipleCashAcctNums.BackColor = System.Drawing.Color.Transparent;
            this.chkUseMultipleCashAcctNums.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkUseMultipleCashAcctNums.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkUseMultipleCashAcctNums.ForeColor = System.Drawing.Color.Black;
            this.chkUseMultipleCashAcctNums.Location = new System.Drawing.Point(74, 270);
            this.chkUseMultipleCashAcctNums.Name = "chkUseMultipleCashAcctNums";
            this.chkUseMultipleCashAcctNums.Padding = new System.Windows.Forms.Padding(1);
            this.chkUseMultipleCashAcctNums.Size = new System.Drawing.Size(260, 20);
            this.chkUseMultipleCashAcctNums.TabIndex = 181;
            this.chkUseMultipleCashAcctNums.Text = "Use Multiple Cash Account Numbers";
            this.chkUseMultipleCashAcctNums.UseVisualStyleBackColor = true;
            this.chkUseMultipleCashAcctNums.Value = null;
            this.chkUseMultipleCashAcctNums.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkUseMultipleCashAcctNums.Click += new System.EventHandler(this.chkUseMultipleCashAcctNums_Click);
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
            this.dateEnding.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(251, 93);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 175;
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
            this.dateStarting.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateShortTime;
            this.dateStarting.Location = new System.Drawing.Point(251, 63);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 174;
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
            this.lblReportOptions.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(51, 27);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 186;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(71, 63);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 185;
            this.lblStartingDate.Text = "Starting Date";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(71, 93);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 184;
            this.lblEndingDate.Text = "Ending Date";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(40, 37);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(374, 455);
            this.inputPanelGeneralLedgerReport.TabIndex = 183;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // lblDept
            // 
            this.lblDept.BackColor = System.Drawing.Color.Transparent;
            this.lblDept.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDept.Location = new System.Drawing.Point(71, 154);
            this.lblDept.Name = "lblDept";
            this.lblDept.Size = new System.Drawing.Size(140, 24);
            this.lblDept.TabIndex = 193;
            this.lblDept.Text = "Department";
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
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(252, 153);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 192;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // frmCheckRegisterReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(454, 545);
            this.Controls.Add(this.lblDept);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.rbSortByEntryDate);
            this.Controls.Add(this.rbSortByCheckNumber);
            this.Controls.Add(this.cmbBeginCashAcct);
            this.Controls.Add(this.lblBeginCashAccount);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.cmbEndCashAcct);
            this.Controls.Add(this.cmbCashAcctNumber);
            this.Controls.Add(this.lblEndCashAcct);
            this.Controls.Add(this.lblCashAcctNumner);
            this.Controls.Add(this.chkUseAlternateFormat);
            this.Controls.Add(this.chkUseMultipleCashAcctNums);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCheckRegisterReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Check Register Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbBeginCashAcct)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndCashAcct)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAcctNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.RadioButton rbSortByEntryDate;
        private System.Windows.Forms.RadioButton rbSortByCheckNumber;
        private C1.Win.C1List.C1Combo cmbBeginCashAcct;
        private System.Windows.Forms.Label lblBeginCashAccount;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1List.C1Combo cmbEndCashAcct;
        private C1.Win.C1List.C1Combo cmbCashAcctNumber;
        private System.Windows.Forms.Label lblEndCashAcct;
        private System.Windows.Forms.Label lblCashAcctNumner;
        private C1.Win.C1Input.C1CheckBox chkUseAlternateFormat;
        private C1.Win.C1Input.C1CheckBox chkUseMultipleCashAcctNums;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
        private System.Windows.Forms.Label lblDept;
        private C1.Win.C1List.C1Combo cmbDept;
    }
}
