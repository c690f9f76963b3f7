namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmGLReportOptions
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLReportOptions));
            this.chkBoxSuppressCashAccountCredit = new C1.Win.C1Input.C1CheckBox();
            this.cmbEndAtAccountNumber = new C1.Win.C1List.C1Combo();
            this.cmbStartAtAccountNumber = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblEndAtAccountNumber = new System.Windows.Forms.Label();
            this.lblStartAtAccountNumber = new System.Windows.Forms.Label();
            this.lblDepartment = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrintExtraEntry = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxSuppressCashAccountDebit = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintInSpecialFormat = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintTotalsOnly = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndAtAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbStartAtAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            this.SuspendLayout();
            // 
            // chkBoxSuppressCashAccountCredit
            // 
            this.chkBoxSuppressCashAccountCredit.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSuppressCashAccountCredit.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSuppressCashAccountCredit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSuppressCashAccountCredit.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSuppressCashAccountCredit.Location = new System.Drawing.Point(68, 328);
            this.chkBoxSuppressCashAccountCredit.Name = "chkBoxSuppressCashAccountCredit";
            this.chkBoxSuppressCashAccountCredit.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSuppressCashAccountCredit.Size = new System.Drawing.Size(345, 20);
            this.chkBoxSuppressCashAccountCredit.TabIndex = 146;
            this.chkBoxSuppressCashAccountCredit.Text = "";
            this.chkBoxSuppressCashAccountCredit.UseCompatibleTextRendering = true;
            this.chkBoxSuppressCashAccountCredit.UseVisualStyleBackColor = false;
            this.chkBoxSuppressCashAccountCredit.Value = null;
            this.chkBoxSuppressCashAccountCredit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSuppressCashAccountCredit.CheckedChanged += new System.EventHandler(this.chkBoxSuppressCashAccountCredit_CheckedChanged);
            // 
            // cmbEndAtAccountNumber
            // 
            this.cmbEndAtAccountNumber.AddItemSeparator = ';';
            this.cmbEndAtAccountNumber.AutoCompletion = true;
            this.cmbEndAtAccountNumber.AutoSize = false;
            this.cmbEndAtAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbEndAtAccountNumber.Caption = "";
            this.cmbEndAtAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbEndAtAccountNumber.ColumnHeaders = false;
            this.cmbEndAtAccountNumber.ContentHeight = 16;
            this.cmbEndAtAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbEndAtAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbEndAtAccountNumber.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbEndAtAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbEndAtAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbEndAtAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbEndAtAccountNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbEndAtAccountNumber.Images"))));
            this.cmbEndAtAccountNumber.Location = new System.Drawing.Point(254, 196);
            this.cmbEndAtAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbEndAtAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbEndAtAccountNumber.MaxLength = 32767;
            this.cmbEndAtAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbEndAtAccountNumber.Name = "cmbEndAtAccountNumber";
            this.cmbEndAtAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbEndAtAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbEndAtAccountNumber.Size = new System.Drawing.Size(110, 20);
            this.cmbEndAtAccountNumber.TabIndex = 142;
            this.cmbEndAtAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbEndAtAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbEndAtAccountNumber_SelectionChangeCommitted);
            this.cmbEndAtAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbEndAtAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbEndAtAccountNumber_KeyPress);
            this.cmbEndAtAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbEndAtAccountNumber.PropBag = resources.GetString("cmbEndAtAccountNumber.PropBag");
            // 
            // cmbStartAtAccountNumber
            // 
            this.cmbStartAtAccountNumber.AddItemSeparator = ';';
            this.cmbStartAtAccountNumber.AutoCompletion = true;
            this.cmbStartAtAccountNumber.AutoSize = false;
            this.cmbStartAtAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbStartAtAccountNumber.Caption = "";
            this.cmbStartAtAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbStartAtAccountNumber.ColumnHeaders = false;
            this.cmbStartAtAccountNumber.ContentHeight = 16;
            this.cmbStartAtAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbStartAtAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbStartAtAccountNumber.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbStartAtAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbStartAtAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbStartAtAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbStartAtAccountNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbStartAtAccountNumber.Images"))));
            this.cmbStartAtAccountNumber.Location = new System.Drawing.Point(254, 163);
            this.cmbStartAtAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbStartAtAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbStartAtAccountNumber.MaxLength = 32767;
            this.cmbStartAtAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbStartAtAccountNumber.Name = "cmbStartAtAccountNumber";
            this.cmbStartAtAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbStartAtAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbStartAtAccountNumber.Size = new System.Drawing.Size(110, 20);
            this.cmbStartAtAccountNumber.TabIndex = 141;
            this.cmbStartAtAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbStartAtAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbStartAtAccountNumber_SelectionChangeCommitted);
            this.cmbStartAtAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbStartAtAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbStartAtAccountNumber_KeyPress);
            this.cmbStartAtAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbStartAtAccountNumber.PropBag = resources.GetString("cmbStartAtAccountNumber.PropBag");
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
            this.cmbDept.Location = new System.Drawing.Point(254, 130);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 140;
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
            this.lblEndAtAccountNumber.Location = new System.Drawing.Point(68, 196);
            this.lblEndAtAccountNumber.Name = "lblEndAtAccountNumber";
            this.lblEndAtAccountNumber.Size = new System.Drawing.Size(202, 20);
            this.lblEndAtAccountNumber.TabIndex = 156;
            this.lblEndAtAccountNumber.Text = "";
            // 
            // lblStartAtAccountNumber
            // 
            this.lblStartAtAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblStartAtAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartAtAccountNumber.Location = new System.Drawing.Point(68, 163);
            this.lblStartAtAccountNumber.Name = "lblStartAtAccountNumber";
            this.lblStartAtAccountNumber.Size = new System.Drawing.Size(208, 20);
            this.lblStartAtAccountNumber.TabIndex = 155;
            this.lblStartAtAccountNumber.Text = "";
            // 
            // lblDepartment
            // 
            this.lblDepartment.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartment.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(68, 130);
            this.lblDepartment.Name = "lblDepartment";
            this.lblDepartment.Size = new System.Drawing.Size(103, 20);
            this.lblDepartment.TabIndex = 154;
            this.lblDepartment.Text = "";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(378, 421);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 149;
            this.btnClose.Text = "";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(254, 421);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 148;
            this.btnOk.Text = "";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrintExtraEntry
            // 
            this.chkBoxPrintExtraEntry.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintExtraEntry.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintExtraEntry.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintExtraEntry.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintExtraEntry.Location = new System.Drawing.Point(68, 262);
            this.chkBoxPrintExtraEntry.Name = "chkBoxPrintExtraEntry";
            this.chkBoxPrintExtraEntry.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintExtraEntry.Size = new System.Drawing.Size(264, 20);
            this.chkBoxPrintExtraEntry.TabIndex = 144;
            this.chkBoxPrintExtraEntry.Text = "";
            this.chkBoxPrintExtraEntry.UseCompatibleTextRendering = true;
            this.chkBoxPrintExtraEntry.UseVisualStyleBackColor = false;
            this.chkBoxPrintExtraEntry.Value = null;
            this.chkBoxPrintExtraEntry.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintExtraEntry.CheckedChanged += new System.EventHandler(this.chkBoxPrintExtraEntry_CheckedChanged);
            // 
            // chkBoxSuppressCashAccountDebit
            // 
            this.chkBoxSuppressCashAccountDebit.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSuppressCashAccountDebit.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSuppressCashAccountDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSuppressCashAccountDebit.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSuppressCashAccountDebit.Location = new System.Drawing.Point(68, 295);
            this.chkBoxSuppressCashAccountDebit.Name = "chkBoxSuppressCashAccountDebit";
            this.chkBoxSuppressCashAccountDebit.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSuppressCashAccountDebit.Size = new System.Drawing.Size(339, 20);
            this.chkBoxSuppressCashAccountDebit.TabIndex = 145;
            this.chkBoxSuppressCashAccountDebit.Text = "";
            this.chkBoxSuppressCashAccountDebit.UseCompatibleTextRendering = true;
            this.chkBoxSuppressCashAccountDebit.UseVisualStyleBackColor = false;
            this.chkBoxSuppressCashAccountDebit.Value = null;
            this.chkBoxSuppressCashAccountDebit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSuppressCashAccountDebit.CheckedChanged += new System.EventHandler(this.chkBoxSuppressCashAccountDebit_CheckedChanged);
            // 
            // chkBoxPrintInSpecialFormat
            // 
            this.chkBoxPrintInSpecialFormat.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintInSpecialFormat.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintInSpecialFormat.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintInSpecialFormat.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintInSpecialFormat.Location = new System.Drawing.Point(68, 361);
            this.chkBoxPrintInSpecialFormat.Name = "chkBoxPrintInSpecialFormat";
            this.chkBoxPrintInSpecialFormat.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintInSpecialFormat.Size = new System.Drawing.Size(402, 20);
            this.chkBoxPrintInSpecialFormat.TabIndex = 147;
            this.chkBoxPrintInSpecialFormat.Text = "";
            this.chkBoxPrintInSpecialFormat.UseCompatibleTextRendering = true;
            this.chkBoxPrintInSpecialFormat.UseVisualStyleBackColor = false;
            this.chkBoxPrintInSpecialFormat.Value = null;
            this.chkBoxPrintInSpecialFormat.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintTotalsOnly
            // 
            this.chkBoxPrintTotalsOnly.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintTotalsOnly.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintTotalsOnly.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintTotalsOnly.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintTotalsOnly.Location = new System.Drawing.Point(68, 229);
            this.chkBoxPrintTotalsOnly.Name = "chkBoxPrintTotalsOnly";
            this.chkBoxPrintTotalsOnly.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintTotalsOnly.Size = new System.Drawing.Size(172, 20);
            this.chkBoxPrintTotalsOnly.TabIndex = 143;
            this.chkBoxPrintTotalsOnly.Text = "";
            this.chkBoxPrintTotalsOnly.UseCompatibleTextRendering = true;
            this.chkBoxPrintTotalsOnly.UseVisualStyleBackColor = false;
            this.chkBoxPrintTotalsOnly.Value = null;
            this.chkBoxPrintTotalsOnly.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintTotalsOnly.CheckedChanged += new System.EventHandler(this.chkBoxPrintTotalsOnly_CheckedChanged);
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
            this.dateEnding.Location = new System.Drawing.Point(254, 97);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 139;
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
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.Location = new System.Drawing.Point(254, 64);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 138;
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
            this.lblReportOptions.Location = new System.Drawing.Point(54, 33);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 153;
            this.lblReportOptions.Text = "";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(68, 64);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 152;
            this.lblStartingDate.Text = "";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(68, 97);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 151;
            this.lblEndingDate.Text = "";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(41, 42);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(447, 373);
            this.inputPanelGeneralLedgerReport.TabIndex = 150;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // frmGLReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(526, 470);
            this.Controls.Add(this.chkBoxSuppressCashAccountCredit);
            this.Controls.Add(this.cmbEndAtAccountNumber);
            this.Controls.Add(this.cmbStartAtAccountNumber);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblEndAtAccountNumber);
            this.Controls.Add(this.lblStartAtAccountNumber);
            this.Controls.Add(this.lblDepartment);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrintExtraEntry);
            this.Controls.Add(this.chkBoxSuppressCashAccountDebit);
            this.Controls.Add(this.chkBoxPrintInSpecialFormat);
            this.Controls.Add(this.chkBoxPrintTotalsOnly);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "";
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndAtAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbStartAtAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1Input.C1CheckBox chkBoxSuppressCashAccountCredit;
        private C1.Win.C1List.C1Combo cmbEndAtAccountNumber;
        private C1.Win.C1List.C1Combo cmbStartAtAccountNumber;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblEndAtAccountNumber;
        private System.Windows.Forms.Label lblStartAtAccountNumber;
        private System.Windows.Forms.Label lblDepartment;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintExtraEntry;
        private C1.Win.C1Input.C1CheckBox chkBoxSuppressCashAccountDebit;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintInSpecialFormat;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintTotalsOnly;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
    }
}
