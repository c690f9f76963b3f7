namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmAddNewGLFixedAsset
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAddNewGLFixedAsset));
            this.cmbDepartmentCode = new C1.Win.C1List.C1Combo();
            this.lblDepartmentCode = new System.Windows.Forms.Label();
            this.dateSaleWrittenOff = new C1.Win.C1Input.C1DateEdit();
            this.dateLastPosted = new C1.Win.C1Input.C1DateEdit();
            this.cmbDepreciationExpenseAccount = new C1.Win.C1List.C1Combo();
            this.cmbDepreciationContraAccount = new C1.Win.C1List.C1Combo();
            this.dateOfPurchased = new C1.Win.C1Input.C1DateEdit();
            this.txtAccumulatedDepreciation = new C1.Win.C1Input.C1TextBox();
            this.txtMonthlyDepreciation = new C1.Win.C1Input.C1TextBox();
            this.txtResidualValue = new C1.Win.C1Input.C1TextBox();
            this.txtNumberOfMonthsDepreciate = new C1.Win.C1Input.C1TextBox();
            this.txtBookValue = new C1.Win.C1Input.C1TextBox();
            this.txtNameOfFixedAsset = new C1.Win.C1Input.C1TextBox();
            this.txtAssetId = new C1.Win.C1Input.C1TextBox();
            this.lblResidualValue = new System.Windows.Forms.Label();
            this.lblMonthlyDepreciation = new System.Windows.Forms.Label();
            this.lblAccumulatedDepreciation = new System.Windows.Forms.Label();
            this.lblLastPosted = new System.Windows.Forms.Label();
            this.lblSaleWritten = new System.Windows.Forms.Label();
            this.lblAssetId = new System.Windows.Forms.Label();
            this.lblNameOfFixedAsset = new System.Windows.Forms.Label();
            this.lblDateOfPurchase = new System.Windows.Forms.Label();
            this.lblBookValue = new System.Windows.Forms.Label();
            this.lblDepreciationExpenseAccount = new System.Windows.Forms.Label();
            this.lblDepreciationContraAccount = new System.Windows.Forms.Label();
            this.lblNumberOfMonthsDepreciate = new System.Windows.Forms.Label();
            this.inputPanelAddNewGlEntries = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnCalculate = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepartmentCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateSaleWrittenOff)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateLastPosted)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepreciationExpenseAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepreciationContraAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateOfPurchased)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccumulatedDepreciation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMonthlyDepreciation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtResidualValue)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNumberOfMonthsDepreciate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBookValue)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNameOfFixedAsset)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAssetId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbDepartmentCode
            // 
            this.cmbDepartmentCode.AddItemSeparator = ';';
            this.cmbDepartmentCode.AutoCompletion = true;
            this.cmbDepartmentCode.AutoSize = false;
            this.cmbDepartmentCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDepartmentCode.Caption = "";
            this.cmbDepartmentCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDepartmentCode.ContentHeight = 16;
            this.cmbDepartmentCode.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDepartmentCode.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDepartmentCode.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDepartmentCode.EditorBackColor = System.Drawing.Color.White;
            this.cmbDepartmentCode.EditorFont = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDepartmentCode.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDepartmentCode.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDepartmentCode.Images"))));
            this.cmbDepartmentCode.Location = new System.Drawing.Point(206, 265);
            this.cmbDepartmentCode.MatchEntryTimeout = ((long)(2000));
            this.cmbDepartmentCode.MaxDropDownItems = ((short)(10));
            this.cmbDepartmentCode.MaxLength = 32767;
            this.cmbDepartmentCode.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDepartmentCode.Name = "cmbDepartmentCode";
            this.cmbDepartmentCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDepartmentCode.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDepartmentCode.Size = new System.Drawing.Size(102, 20);
            this.cmbDepartmentCode.TabIndex = 86;
            this.cmbDepartmentCode.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDepartmentCode.NotInList += new C1.Win.C1List.NotInListEventHandler(this.cmbDepartmentCode_NotInList);
            this.cmbDepartmentCode.SelectionChangeCommitted += new System.EventHandler(this.cmbDepartmentCode_SelectionChangeCommitted);
            this.cmbDepartmentCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDepartmentCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDepartmentCode_KeyPress);
            this.cmbDepartmentCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDepartmentCode.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDepartmentCode_MouseDown);
            this.cmbDepartmentCode.PropBag = resources.GetString("cmbDepartmentCode.PropBag");
            // 
            // lblDepartmentCode
            // 
            this.lblDepartmentCode.AutoEllipsis = true;
            this.lblDepartmentCode.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartmentCode.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartmentCode.Location = new System.Drawing.Point(31, 265);
            this.lblDepartmentCode.Name = "lblDepartmentCode";
            this.lblDepartmentCode.Size = new System.Drawing.Size(151, 20);
            this.lblDepartmentCode.TabIndex = 99;
            this.lblDepartmentCode.Text = "";
            // 
            // dateSaleWrittenOff
            // 
            this.dateSaleWrittenOff.AutoSize = false;
            this.dateSaleWrittenOff.BackColor = System.Drawing.Color.White;
            this.dateSaleWrittenOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateSaleWrittenOff.Calendar.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8F);
            this.dateSaleWrittenOff.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateSaleWrittenOff.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateSaleWrittenOff.DisplayFormat.EmptyAsNull = false;
            this.dateSaleWrittenOff.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateSaleWrittenOff.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateSaleWrittenOff.EditFormat.EmptyAsNull = false;
            this.dateSaleWrittenOff.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateSaleWrittenOff.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateSaleWrittenOff.EmptyAsNull = true;
            this.dateSaleWrittenOff.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateSaleWrittenOff.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateSaleWrittenOff.Location = new System.Drawing.Point(206, 420);
            this.dateSaleWrittenOff.Name = "dateSaleWrittenOff";
            this.dateSaleWrittenOff.Size = new System.Drawing.Size(102, 20);
            this.dateSaleWrittenOff.TabIndex = 91;
            this.dateSaleWrittenOff.Tag = null;
            this.dateSaleWrittenOff.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateSaleWrittenOff.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateSaleWrittenOff.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateSaleWrittenOff.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateSaleWrittenOff.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEdit_KeyPress);
            this.dateSaleWrittenOff.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateLastPosted
            // 
            this.dateLastPosted.AutoSize = false;
            this.dateLastPosted.BackColor = System.Drawing.Color.White;
            this.dateLastPosted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateLastPosted.Calendar.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8F);
            this.dateLastPosted.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateLastPosted.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateLastPosted.DisplayFormat.EmptyAsNull = true;
            this.dateLastPosted.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateLastPosted.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateLastPosted.EditFormat.EmptyAsNull = true;
            this.dateLastPosted.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateLastPosted.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateLastPosted.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateLastPosted.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateLastPosted.Location = new System.Drawing.Point(206, 389);
            this.dateLastPosted.Name = "dateLastPosted";
            this.dateLastPosted.Size = new System.Drawing.Size(102, 20);
            this.dateLastPosted.TabIndex = 90;
            this.dateLastPosted.Tag = null;
            this.dateLastPosted.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateLastPosted.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateLastPosted.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateLastPosted.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEdit_KeyPress);
            this.dateLastPosted.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbDepreciationExpenseAccount
            // 
            this.cmbDepreciationExpenseAccount.AddItemSeparator = ';';
            this.cmbDepreciationExpenseAccount.AutoCompletion = true;
            this.cmbDepreciationExpenseAccount.AutoSize = false;
            this.cmbDepreciationExpenseAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDepreciationExpenseAccount.Caption = "";
            this.cmbDepreciationExpenseAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDepreciationExpenseAccount.ContentHeight = 16;
            this.cmbDepreciationExpenseAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDepreciationExpenseAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDepreciationExpenseAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDepreciationExpenseAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbDepreciationExpenseAccount.EditorFont = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDepreciationExpenseAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDepreciationExpenseAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDepreciationExpenseAccount.Images"))));
            this.cmbDepreciationExpenseAccount.Location = new System.Drawing.Point(206, 234);
            this.cmbDepreciationExpenseAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbDepreciationExpenseAccount.MaxDropDownItems = ((short)(10));
            this.cmbDepreciationExpenseAccount.MaxLength = 32767;
            this.cmbDepreciationExpenseAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDepreciationExpenseAccount.Name = "cmbDepreciationExpenseAccount";
            this.cmbDepreciationExpenseAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDepreciationExpenseAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDepreciationExpenseAccount.Size = new System.Drawing.Size(102, 20);
            this.cmbDepreciationExpenseAccount.TabIndex = 85;
            this.cmbDepreciationExpenseAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDepreciationExpenseAccount.NotInList += new C1.Win.C1List.NotInListEventHandler(this.cmbDepreciationExpenseAccount_NotInList);
            this.cmbDepreciationExpenseAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbDepreciationExpenseAccount_SelectionChangeCommitted);
            this.cmbDepreciationExpenseAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDepreciationExpenseAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDepreciationExpenseAccount_KeyPress);
            this.cmbDepreciationExpenseAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDepreciationExpenseAccount.PropBag = resources.GetString("cmbDepreciationExpenseAccount.PropBag");
            // 
            // cmbDepreciationContraAccount
            // 
            this.cmbDepreciationContraAccount.AddItemSeparator = ';';
            this.cmbDepreciationContraAccount.AutoCompletion = true;
            this.cmbDepreciationContraAccount.AutoSize = false;
            this.cmbDepreciationContraAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDepreciationContraAccount.Caption = "";
            this.cmbDepreciationContraAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDepreciationContraAccount.ColumnHeaders = false;
            this.cmbDepreciationContraAccount.ContentHeight = 16;
            this.cmbDepreciationContraAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDepreciationContraAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDepreciationContraAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDepreciationContraAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbDepreciationContraAccount.EditorFont = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDepreciationContraAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDepreciationContraAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDepreciationContraAccount.Images"))));
            this.cmbDepreciationContraAccount.Location = new System.Drawing.Point(206, 203);
            this.cmbDepreciationContraAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbDepreciationContraAccount.MaxDropDownItems = ((short)(10));
            this.cmbDepreciationContraAccount.MaxLength = 32767;
            this.cmbDepreciationContraAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDepreciationContraAccount.Name = "cmbDepreciationContraAccount";
            this.cmbDepreciationContraAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDepreciationContraAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDepreciationContraAccount.Size = new System.Drawing.Size(102, 20);
            this.cmbDepreciationContraAccount.TabIndex = 82;
            this.cmbDepreciationContraAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDepreciationContraAccount.NotInList += new C1.Win.C1List.NotInListEventHandler(this.cmbDepreciationContraAccount_NotInList);
            this.cmbDepreciationContraAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbDepreciationContraAccount_SelectionChangeCommitted);
            this.cmbDepreciationContraAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDepreciationContraAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDepreciationContraAccount_KeyPress);
            this.cmbDepreciationContraAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDepreciationContraAccount.PropBag = resources.GetString("cmbDepreciationContraAccount.PropBag");
            // 
            // dateOfPurchased
            // 
            this.dateOfPurchased.AutoSize = false;
            this.dateOfPurchased.BackColor = System.Drawing.Color.White;
            this.dateOfPurchased.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateOfPurchased.Calendar.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8F);
            this.dateOfPurchased.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateOfPurchased.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateOfPurchased.DisplayFormat.EmptyAsNull = true;
            this.dateOfPurchased.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateOfPurchased.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateOfPurchased.EditFormat.EmptyAsNull = true;
            this.dateOfPurchased.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateOfPurchased.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateOfPurchased.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateOfPurchased.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateOfPurchased.Location = new System.Drawing.Point(206, 110);
            this.dateOfPurchased.Name = "dateOfPurchased";
            this.dateOfPurchased.Size = new System.Drawing.Size(102, 20);
            this.dateOfPurchased.TabIndex = 76;
            this.dateOfPurchased.Tag = null;
            this.dateOfPurchased.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateOfPurchased.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateOfPurchased.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateOfPurchased.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateOfPurchased_DropDownClosed);
            this.dateOfPurchased.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateOfPurchased.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEdit_KeyPress);
            this.dateOfPurchased.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtAccumulatedDepreciation
            // 
            this.txtAccumulatedDepreciation.AutoSize = false;
            this.txtAccumulatedDepreciation.BackColor = System.Drawing.Color.White;
            this.txtAccumulatedDepreciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAccumulatedDepreciation.Location = new System.Drawing.Point(206, 358);
            this.txtAccumulatedDepreciation.Name = "txtAccumulatedDepreciation";
            this.txtAccumulatedDepreciation.Size = new System.Drawing.Size(102, 20);
            this.txtAccumulatedDepreciation.TabIndex = 89;
            this.txtAccumulatedDepreciation.Tag = null;
            this.txtAccumulatedDepreciation.TextDetached = true;
            this.txtAccumulatedDepreciation.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAccumulatedDepreciation.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAccumulatedDepreciation.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtAccumulatedDepreciation.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtMonthlyDepreciation
            // 
            this.txtMonthlyDepreciation.AutoSize = false;
            this.txtMonthlyDepreciation.BackColor = System.Drawing.Color.White;
            this.txtMonthlyDepreciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtMonthlyDepreciation.Location = new System.Drawing.Point(206, 327);
            this.txtMonthlyDepreciation.Name = "txtMonthlyDepreciation";
            this.txtMonthlyDepreciation.Size = new System.Drawing.Size(102, 20);
            this.txtMonthlyDepreciation.TabIndex = 88;
            this.txtMonthlyDepreciation.Tag = null;
            this.txtMonthlyDepreciation.TextDetached = true;
            this.txtMonthlyDepreciation.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtMonthlyDepreciation.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtMonthlyDepreciation.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtMonthlyDepreciation.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtResidualValue
            // 
            this.txtResidualValue.AutoSize = false;
            this.txtResidualValue.BackColor = System.Drawing.Color.White;
            this.txtResidualValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtResidualValue.Location = new System.Drawing.Point(206, 296);
            this.txtResidualValue.Name = "txtResidualValue";
            this.txtResidualValue.Size = new System.Drawing.Size(102, 20);
            this.txtResidualValue.TabIndex = 87;
            this.txtResidualValue.Tag = null;
            this.txtResidualValue.TextDetached = true;
            this.txtResidualValue.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtResidualValue.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtResidualValue.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtResidualValue.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtNumberOfMonthsDepreciate
            // 
            this.txtNumberOfMonthsDepreciate.AutoSize = false;
            this.txtNumberOfMonthsDepreciate.BackColor = System.Drawing.Color.White;
            this.txtNumberOfMonthsDepreciate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtNumberOfMonthsDepreciate.Location = new System.Drawing.Point(206, 172);
            this.txtNumberOfMonthsDepreciate.Name = "txtNumberOfMonthsDepreciate";
            this.txtNumberOfMonthsDepreciate.Size = new System.Drawing.Size(102, 20);
            this.txtNumberOfMonthsDepreciate.TabIndex = 81;
            this.txtNumberOfMonthsDepreciate.Tag = null;
            this.txtNumberOfMonthsDepreciate.TextDetached = true;
            this.txtNumberOfMonthsDepreciate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtNumberOfMonthsDepreciate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtNumberOfMonthsDepreciate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEdit_KeyPress);
            this.txtNumberOfMonthsDepreciate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtBookValue
            // 
            this.txtBookValue.AutoSize = false;
            this.txtBookValue.BackColor = System.Drawing.Color.White;
            this.txtBookValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtBookValue.Location = new System.Drawing.Point(206, 141);
            this.txtBookValue.Name = "txtBookValue";
            this.txtBookValue.Size = new System.Drawing.Size(102, 20);
            this.txtBookValue.TabIndex = 79;
            this.txtBookValue.Tag = null;
            this.txtBookValue.TextDetached = true;
            this.txtBookValue.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtBookValue.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtBookValue.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtBookValue.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtNameOfFixedAsset
            // 
            this.txtNameOfFixedAsset.AutoSize = false;
            this.txtNameOfFixedAsset.BackColor = System.Drawing.Color.White;
            this.txtNameOfFixedAsset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtNameOfFixedAsset.Location = new System.Drawing.Point(206, 79);
            this.txtNameOfFixedAsset.Name = "txtNameOfFixedAsset";
            this.txtNameOfFixedAsset.Size = new System.Drawing.Size(276, 20);
            this.txtNameOfFixedAsset.TabIndex = 75;
            this.txtNameOfFixedAsset.Tag = null;
            this.txtNameOfFixedAsset.TextDetached = true;
            this.txtNameOfFixedAsset.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtNameOfFixedAsset.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtNameOfFixedAsset.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtNameOfFixedAsset.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtAssetId
            // 
            this.txtAssetId.AutoSize = false;
            this.txtAssetId.BackColor = System.Drawing.Color.White;
            this.txtAssetId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAssetId.Location = new System.Drawing.Point(206, 48);
            this.txtAssetId.Name = "txtAssetId";
            this.txtAssetId.Size = new System.Drawing.Size(102, 20);
            this.txtAssetId.TabIndex = 73;
            this.txtAssetId.Tag = null;
            this.txtAssetId.TextDetached = true;
            this.txtAssetId.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAssetId.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAssetId.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBox_KeyPress);
            this.txtAssetId.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblResidualValue
            // 
            this.lblResidualValue.BackColor = System.Drawing.Color.Transparent;
            this.lblResidualValue.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblResidualValue.Location = new System.Drawing.Point(31, 296);
            this.lblResidualValue.Name = "lblResidualValue";
            this.lblResidualValue.Size = new System.Drawing.Size(169, 20);
            this.lblResidualValue.TabIndex = 98;
            this.lblResidualValue.Text = "";
            // 
            // lblMonthlyDepreciation
            // 
            this.lblMonthlyDepreciation.BackColor = System.Drawing.Color.Transparent;
            this.lblMonthlyDepreciation.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMonthlyDepreciation.Location = new System.Drawing.Point(31, 327);
            this.lblMonthlyDepreciation.Name = "lblMonthlyDepreciation";
            this.lblMonthlyDepreciation.Size = new System.Drawing.Size(178, 20);
            this.lblMonthlyDepreciation.TabIndex = 97;
            this.lblMonthlyDepreciation.Text = "";
            // 
            // lblAccumulatedDepreciation
            // 
            this.lblAccumulatedDepreciation.BackColor = System.Drawing.Color.Transparent;
            this.lblAccumulatedDepreciation.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAccumulatedDepreciation.Location = new System.Drawing.Point(31, 358);
            this.lblAccumulatedDepreciation.Name = "lblAccumulatedDepreciation";
            this.lblAccumulatedDepreciation.Size = new System.Drawing.Size(219, 20);
            this.lblAccumulatedDepreciation.TabIndex = 96;
            this.lblAccumulatedDepreciation.Text = "";
            // 
            // lblLastPosted
            // 
            this.lblLastPosted.BackColor = System.Drawing.Color.Transparent;
            this.lblLastPosted.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLastPosted.Location = new System.Drawing.Point(31, 389);
            this.lblLastPosted.Name = "lblLastPosted";
            this.lblLastPosted.Size = new System.Drawing.Size(233, 20);
            this.lblLastPosted.TabIndex = 95;
            this.lblLastPosted.Text = "";
            // 
            // lblSaleWritten
            // 
            this.lblSaleWritten.BackColor = System.Drawing.Color.Transparent;
            this.lblSaleWritten.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSaleWritten.Location = new System.Drawing.Point(31, 420);
            this.lblSaleWritten.Name = "lblSaleWritten";
            this.lblSaleWritten.Size = new System.Drawing.Size(190, 20);
            this.lblSaleWritten.TabIndex = 94;
            this.lblSaleWritten.Text = "";
            // 
            // lblAssetId
            // 
            this.lblAssetId.BackColor = System.Drawing.Color.Transparent;
            this.lblAssetId.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAssetId.Location = new System.Drawing.Point(32, 48);
            this.lblAssetId.Name = "lblAssetId";
            this.lblAssetId.Size = new System.Drawing.Size(77, 20);
            this.lblAssetId.TabIndex = 74;
            this.lblAssetId.Text = "";
            // 
            // lblNameOfFixedAsset
            // 
            this.lblNameOfFixedAsset.BackColor = System.Drawing.Color.Transparent;
            this.lblNameOfFixedAsset.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblNameOfFixedAsset.Location = new System.Drawing.Point(32, 79);
            this.lblNameOfFixedAsset.Name = "lblNameOfFixedAsset";
            this.lblNameOfFixedAsset.Size = new System.Drawing.Size(180, 20);
            this.lblNameOfFixedAsset.TabIndex = 77;
            this.lblNameOfFixedAsset.Text = "";
            // 
            // lblDateOfPurchase
            // 
            this.lblDateOfPurchase.BackColor = System.Drawing.Color.Transparent;
            this.lblDateOfPurchase.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDateOfPurchase.Location = new System.Drawing.Point(32, 110);
            this.lblDateOfPurchase.Name = "lblDateOfPurchase";
            this.lblDateOfPurchase.Size = new System.Drawing.Size(153, 20);
            this.lblDateOfPurchase.TabIndex = 78;
            this.lblDateOfPurchase.Text = "";
            // 
            // lblBookValue
            // 
            this.lblBookValue.BackColor = System.Drawing.Color.Transparent;
            this.lblBookValue.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBookValue.Location = new System.Drawing.Point(32, 141);
            this.lblBookValue.Name = "lblBookValue";
            this.lblBookValue.Size = new System.Drawing.Size(102, 20);
            this.lblBookValue.TabIndex = 80;
            this.lblBookValue.Text = "";
            // 
            // lblDepreciationExpenseAccount
            // 
            this.lblDepreciationExpenseAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblDepreciationExpenseAccount.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepreciationExpenseAccount.Location = new System.Drawing.Point(32, 234);
            this.lblDepreciationExpenseAccount.Name = "lblDepreciationExpenseAccount";
            this.lblDepreciationExpenseAccount.Size = new System.Drawing.Size(256, 20);
            this.lblDepreciationExpenseAccount.TabIndex = 93;
            this.lblDepreciationExpenseAccount.Text = "";
            // 
            // lblDepreciationContraAccount
            // 
            this.lblDepreciationContraAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblDepreciationContraAccount.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepreciationContraAccount.Location = new System.Drawing.Point(32, 203);
            this.lblDepreciationContraAccount.Name = "lblDepreciationContraAccount";
            this.lblDepreciationContraAccount.Size = new System.Drawing.Size(240, 20);
            this.lblDepreciationContraAccount.TabIndex = 84;
            this.lblDepreciationContraAccount.Text = "";
            // 
            // lblNumberOfMonthsDepreciate
            // 
            this.lblNumberOfMonthsDepreciate.BackColor = System.Drawing.Color.Transparent;
            this.lblNumberOfMonthsDepreciate.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblNumberOfMonthsDepreciate.Location = new System.Drawing.Point(32, 172);
            this.lblNumberOfMonthsDepreciate.Name = "lblNumberOfMonthsDepreciate";
            this.lblNumberOfMonthsDepreciate.Size = new System.Drawing.Size(248, 20);
            this.lblNumberOfMonthsDepreciate.TabIndex = 83;
            this.lblNumberOfMonthsDepreciate.Text = "";
            // 
            // inputPanelAddNewGlEntries
            // 
            this.inputPanelAddNewGlEntries.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F);
            this.inputPanelAddNewGlEntries.Location = new System.Drawing.Point(12, 34);
            this.inputPanelAddNewGlEntries.Name = "inputPanelAddNewGlEntries";
            this.inputPanelAddNewGlEntries.Size = new System.Drawing.Size(499, 435);
            this.inputPanelAddNewGlEntries.TabIndex = 113;
            this.inputPanelAddNewGlEntries.TabStop = false;
            // 
            // btnCalculate
            // 
            this.btnCalculate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCalculate.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCalculate.Location = new System.Drawing.Point(12, 475);
            this.btnCalculate.Name = "btnCalculate";
            this.btnCalculate.Size = new System.Drawing.Size(110, 35);
            this.btnCalculate.TabIndex = 116;
            this.btnCalculate.Text = "";
            this.btnCalculate.UseVisualStyleBackColor = true;
            this.btnCalculate.Click += new System.EventHandler(this.btnCalculate_Click);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(401, 475);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 115;
            this.btnClose.Text = "";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(277, 475);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 114;
            this.btnOk.Text = "";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // frmAddNewGLFixedAsset
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(528, 515);
            this.Controls.Add(this.btnCalculate);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.cmbDepartmentCode);
            this.Controls.Add(this.lblDepartmentCode);
            this.Controls.Add(this.dateSaleWrittenOff);
            this.Controls.Add(this.dateLastPosted);
            this.Controls.Add(this.cmbDepreciationExpenseAccount);
            this.Controls.Add(this.cmbDepreciationContraAccount);
            this.Controls.Add(this.dateOfPurchased);
            this.Controls.Add(this.txtAccumulatedDepreciation);
            this.Controls.Add(this.txtMonthlyDepreciation);
            this.Controls.Add(this.txtResidualValue);
            this.Controls.Add(this.txtNumberOfMonthsDepreciate);
            this.Controls.Add(this.txtBookValue);
            this.Controls.Add(this.txtNameOfFixedAsset);
            this.Controls.Add(this.txtAssetId);
            this.Controls.Add(this.lblResidualValue);
            this.Controls.Add(this.lblMonthlyDepreciation);
            this.Controls.Add(this.lblAccumulatedDepreciation);
            this.Controls.Add(this.lblLastPosted);
            this.Controls.Add(this.lblSaleWritten);
            this.Controls.Add(this.lblAssetId);
            this.Controls.Add(this.lblNameOfFixedAsset);
            this.Controls.Add(this.lblDateOfPurchase);
            this.Controls.Add(this.lblBookValue);
            this.Controls.Add(this.lblDepreciationExpenseAccount);
            this.Controls.Add(this.lblDepreciationContraAccount);
            this.Controls.Add(this.lblNumberOfMonthsDepreciate);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAddNewGLFixedAsset";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmAddNewGLFixedAsset_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepartmentCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateSaleWrittenOff)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateLastPosted)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepreciationExpenseAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDepreciationContraAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateOfPurchased)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccumulatedDepreciation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMonthlyDepreciation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtResidualValue)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNumberOfMonthsDepreciate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBookValue)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNameOfFixedAsset)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAssetId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private C1.Win.C1List.C1Combo cmbDepartmentCode;
        private System.Windows.Forms.Label lblDepartmentCode;
        private C1.Win.C1Input.C1DateEdit dateSaleWrittenOff;
        private C1.Win.C1Input.C1DateEdit dateLastPosted;
        private C1.Win.C1List.C1Combo cmbDepreciationExpenseAccount;
        private C1.Win.C1List.C1Combo cmbDepreciationContraAccount;
        private C1.Win.C1Input.C1DateEdit dateOfPurchased;
        private C1.Win.C1Input.C1TextBox txtAccumulatedDepreciation;
        private C1.Win.C1Input.C1TextBox txtMonthlyDepreciation;
        private C1.Win.C1Input.C1TextBox txtResidualValue;
        private C1.Win.C1Input.C1TextBox txtNumberOfMonthsDepreciate;
        private C1.Win.C1Input.C1TextBox txtBookValue;
        private C1.Win.C1Input.C1TextBox txtNameOfFixedAsset;
        private C1.Win.C1Input.C1TextBox txtAssetId;
        private System.Windows.Forms.Label lblResidualValue;
        private System.Windows.Forms.Label lblMonthlyDepreciation;
        private System.Windows.Forms.Label lblAccumulatedDepreciation;
        private System.Windows.Forms.Label lblLastPosted;
        private System.Windows.Forms.Label lblSaleWritten;
        private System.Windows.Forms.Label lblAssetId;
        private System.Windows.Forms.Label lblNameOfFixedAsset;
        private System.Windows.Forms.Label lblDateOfPurchase;
        private System.Windows.Forms.Label lblBookValue;
        private System.Windows.Forms.Label lblDepreciationExpenseAccount;
        private System.Windows.Forms.Label lblDepreciationContraAccount;
        private System.Windows.Forms.Label lblNumberOfMonthsDepreciate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelAddNewGlEntries;
        private C1.Win.C1Input.C1Button btnCalculate;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
    }
}
