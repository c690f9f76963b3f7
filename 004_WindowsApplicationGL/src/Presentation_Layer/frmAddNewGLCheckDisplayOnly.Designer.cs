namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmAddNewGLCheckDisplayOnly
    {
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAddNewGLCheckDisplayOnly));
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnPrintAndSave = new C1.Win.C1Input.C1Button();
            this.cmbVendorCode = new C1.Win.C1List.C1Combo();
            this.lblDebit = new System.Windows.Forms.Label();
            this.btnDebitDelete = new C1.Win.C1Input.C1Button();
            this.lblAccountBalance = new C1.Win.C1Input.C1Label();
            this.lblDollar = new C1.Win.C1Input.C1Label();
            this.chkBoxClearedBank = new C1.Win.C1Input.C1CheckBox();
            this.dateEditInvoiceDate = new C1.Win.C1Input.C1DateEdit();
            this.txtCheckNumber = new C1.Win.C1Input.C1TextBox();
            this.txtAccountBalance = new C1.Win.C1Input.C1TextBox();
            this.txtCheckMemo = new C1.Win.C1Input.C1TextBox();
            this.txtDescription = new C1.Win.C1Input.C1TextBox();
            this.txtInvoiceNumber = new C1.Win.C1Input.C1TextBox();
            this.txtReferenceNum = new C1.Win.C1Input.C1TextBox();
            this.txtZip = new C1.Win.C1Input.C1TextBox();
            this.txtLastCheck = new C1.Win.C1Input.C1TextBox();
            this.txtState = new C1.Win.C1Input.C1TextBox();
            this.txtCity = new C1.Win.C1Input.C1TextBox();
            this.txtStreetAddress2 = new C1.Win.C1Input.C1TextBox();
            this.txtStreetAddress1 = new C1.Win.C1Input.C1TextBox();
            this.dateEditCheckDate = new C1.Win.C1Input.C1DateEdit();
            this.cmbCheckingAccount = new C1.Win.C1List.C1Combo();
            this.lblCheckingAccountId = new C1.Win.C1Input.C1Label();
            this.lblCheckDate = new C1.Win.C1Input.C1Label();
            this.lblVendorCodeAndName = new C1.Win.C1Input.C1Label();
            this.lblStreetAddress1 = new C1.Win.C1Input.C1Label();
            this.lblCityStateZip = new C1.Win.C1Input.C1Label();
            this.lblReference = new C1.Win.C1Input.C1Label();
            this.lblInvoiceNumber = new C1.Win.C1Input.C1Label();
            this.lblDescription = new C1.Win.C1Input.C1Label();
            this.lblCheckMemo = new C1.Win.C1Input.C1Label();
            this.lblStreetAddress2 = new C1.Win.C1Input.C1Label();
            this.lblLastCheck = new C1.Win.C1Input.C1Label();
            this.inputPanelAddNewGlEntries = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblInvoiceDate = new C1.Win.C1Input.C1Label();
            this.lblCheckNumber = new C1.Win.C1Input.C1Label();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.cmbDescription = new C1.Win.C1List.C1Combo();
            this.cmbAccounts = new C1.Win.C1List.C1Combo();
            this.grdDebit = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.txtDebitTotalAmount = new C1.Win.C1Input.C1TextBox();
            this.lblCreditTotalAmount = new System.Windows.Forms.Label();
            this.c1ContextMenu1 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink1 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromDebit = new C1.Win.C1Command.C1Command();
            this.c1CommandHolder1 = new C1.Win.C1Command.C1CommandHolder();
            this.c1ContextMenu2 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink2 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromCredit = new C1.Win.C1Command.C1Command();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblDollar)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditInvoiceDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckMemo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInvoiceNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReferenceNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtZip)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastCheck)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtState)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCity)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStreetAddress2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStreetAddress1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditCheckDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckingAccountId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblVendorCodeAndName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblStreetAddress1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCityStateZip)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblReference)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblInvoiceNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckMemo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblStreetAddress2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblLastCheck)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblInvoiceDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdDebit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            this.SuspendLayout();
            // 
            // btnPrintAndSave
            // 
            this.btnPrintAndSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnPrintAndSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrintAndSave.Location = new System.Drawing.Point(15, 495);
            this.btnPrintAndSave.Name = "btnPrintAndSave";
            this.btnPrintAndSave.Size = new System.Drawing.Size(110, 35);
            this.btnPrintAndSave.TabIndex = 179;
            this.btnPrintAndSave.Text = "PRINT ENTRY";
            this.btnPrintAndSave.UseVisualStyleBackColor = true;
            this.btnPrintAndSave.Click += new System.EventHandler(this.btnPrintAndSave_Click);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(606, 495);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 165;
            this.btnClose.Text = "&CLOSE";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(478, 495);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 164;
            this.btnSave.Text = "&SAVE";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblDebit
            // 
            this.lblDebit.BackColor = System.Drawing.Color.Transparent;
            this.lblDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebit.Location = new System.Drawing.Point(61, 340);
            this.lblDebit.Name = "lblDebit";
            this.lblDebit.Size = new System.Drawing.Size(57, 20);
            this.lblDebit.TabIndex = 171;
            this.lblDebit.Text = "DEBIT";
            this.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnDebitDelete
            // 
            this.btnDebitDelete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnDebitDelete.BackColor = System.Drawing.Color.Transparent;
            this.btnDebitDelete.FlatAppearance.BorderSize = 0;
            this.btnDebitDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnDebitDelete.Image = global::WindowsApplication_GL.Properties.Resources._24;
            this.btnDebitDelete.Location = new System.Drawing.Point(29, 336);
            this.btnDebitDelete.Name = "btnDebitDelete";
            this.btnDebitDelete.Size = new System.Drawing.Size(29, 22);
            this.btnDebitDelete.TabIndex = 170;
            this.btnDebitDelete.TabStop = false;
            this.btnDebitDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnDebitDelete.UseVisualStyleBackColor = true;
            this.btnDebitDelete.Click += new System.EventHandler(this.btnDebitDelete_Click);
            // 
            // lblAccountBalance
            // 
            this.lblAccountBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblAccountBalance.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblAccountBalance.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAccountBalance.ForeColor = System.Drawing.Color.Black;
            this.lblAccountBalance.Location = new System.Drawing.Point(287, 21);
            this.lblAccountBalance.Name = "lblAccountBalance";
            this.lblAccountBalance.Size = new System.Drawing.Size(158, 23);
            this.lblAccountBalance.TabIndex = 163;
            this.lblAccountBalance.Tag = null;
            this.lblAccountBalance.Text = "ACCOUNT BALANCE:";
            this.lblAccountBalance.TextDetached = true;
            this.lblAccountBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblDollar
            // 
            this.lblDollar.BackColor = System.Drawing.Color.Transparent;
            this.lblDollar.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblDollar.ForeColor = System.Drawing.Color.Black;
            this.lblDollar.Location = new System.Drawing.Point(280, 49);
            this.lblDollar.Name = "lblDollar";
            this.lblDollar.Size = new System.Drawing.Size(23, 23);
            this.lblDollar.TabIndex = 165;
            this.lblDollar.Tag = null;
            this.lblDollar.Text = "$";
            this.lblDollar.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblDollar.TextDetached = true;
            this.lblDollar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // chkBoxClearedBank
            // 
            this.chkBoxClearedBank.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxClearedBank.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxClearedBank.Enabled = false;
            this.chkBoxClearedBank.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxClearedBank.ForeColor = System.Drawing.Color.Black;
            this.chkBoxClearedBank.Location = new System.Drawing.Point(522, 224);
            this.chkBoxClearedBank.Name = "chkBoxClearedBank";
            this.chkBoxClearedBank.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxClearedBank.Size = new System.Drawing.Size(151, 20);
            this.chkBoxClearedBank.TabIndex = 160;
            this.chkBoxClearedBank.TabStop = false;
            this.chkBoxClearedBank.Text = "CLEARED BANK";
            this.chkBoxClearedBank.UseVisualStyleBackColor = false;
            this.chkBoxClearedBank.Value = null;
            this.chkBoxClearedBank.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // dateEditInvoiceDate
            // 
            this.dateEditInvoiceDate.AutoSize = false;
            this.dateEditInvoiceDate.BackColor = System.Drawing.Color.White;
            this.dateEditInvoiceDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEditInvoiceDate.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateEditInvoiceDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.dateEditInvoiceDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.dateEditInvoiceDate.DisplayFormat.EmptyAsNull = true;
            this.dateEditInvoiceDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditInvoiceDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateEditInvoiceDate.EditFormat.EmptyAsNull = true;
            this.dateEditInvoiceDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditInvoiceDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateEditInvoiceDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEditInvoiceDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditInvoiceDate.Location = new System.Drawing.Point(404, 225);
            this.dateEditInvoiceDate.Name = "dateEditInvoiceDate";
            this.dateEditInvoiceDate.Size = new System.Drawing.Size(102, 20);
            this.dateEditInvoiceDate.TabIndex = 159;
            this.dateEditInvoiceDate.Tag = null;
            this.dateEditInvoiceDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEditInvoiceDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.dateEditInvoiceDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEditInvoiceDate_DropDownClosed);
            this.dateEditInvoiceDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEditInvoiceDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEditInvoiceDate_KeyPress);
            this.dateEditInvoiceDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbVendorCode
            // 
            this.cmbVendorCode.AddItemSeparator = ';';
            this.cmbVendorCode.AutoCompletion = true;
            this.cmbVendorCode.AutoSize = false;
            this.cmbVendorCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorCode.Caption = "";
            this.cmbVendorCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorCode.ColumnHeaders = false;
            this.cmbVendorCode.ContentHeight = 16;
            this.cmbVendorCode.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorCode.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ListAlignedWithScreen;
            this.cmbVendorCode.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbVendorCode.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorCode.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorCode.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorCode.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorCode.Images"))));
            this.cmbVendorCode.Location = new System.Drawing.Point(171, 79);
            this.cmbVendorCode.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorCode.MaxDropDownItems = ((short)(10));
            this.cmbVendorCode.MaxLength = 32767;
            this.cmbVendorCode.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorCode.Name = "cmbVendorCode";
            this.cmbVendorCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorCode.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorCode.Size = new System.Drawing.Size(102, 20);
            this.cmbVendorCode.TabIndex = 150;
            this.cmbVendorCode.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Blue;
            this.cmbVendorCode.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorCode_SelectionChangeCommitted);
            this.cmbVendorCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorCode_KeyPress);
            this.cmbVendorCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorCode.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorCode_MouseDown);
            this.cmbVendorCode.PropBag = resources.GetString("cmbVendorCode.PropBag");
            // 
            // txtCheckNumber
            // 
            this.txtCheckNumber.AutoSize = false;
            this.txtCheckNumber.BackColor = System.Drawing.Color.White;
            this.txtCheckNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCheckNumber.Location = new System.Drawing.Point(592, 52);
            this.txtCheckNumber.Name = "txtCheckNumber";
            this.txtCheckNumber.Size = new System.Drawing.Size(102, 20);
            this.txtCheckNumber.TabIndex = 149;
            this.txtCheckNumber.Tag = null;
            this.txtCheckNumber.TextDetached = true;
            this.txtCheckNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtCheckNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCheckNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCheckNumber_KeyPress);
            this.txtCheckNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtAccountBalance
            // 
            this.txtAccountBalance.AutoSize = false;
            this.txtAccountBalance.BackColor = System.Drawing.Color.White;
            this.txtAccountBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAccountBalance.Location = new System.Drawing.Point(302, 50);
            this.txtAccountBalance.Name = "txtAccountBalance";
            this.txtAccountBalance.Size = new System.Drawing.Size(120, 20);
            this.txtAccountBalance.TabIndex = 164;
            this.txtAccountBalance.TabStop = false;
            this.txtAccountBalance.Tag = null;
            this.txtAccountBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtAccountBalance.TextDetached = true;
            this.txtAccountBalance.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center;
            this.txtAccountBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // txtCheckMemo
            // 
            this.txtCheckMemo.AutoSize = false;
            this.txtCheckMemo.BackColor = System.Drawing.Color.White;
            this.txtCheckMemo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCheckMemo.Location = new System.Drawing.Point(171, 282);
            this.txtCheckMemo.Name = "txtCheckMemo";
            this.txtCheckMemo.Size = new System.Drawing.Size(523, 20);
            this.txtCheckMemo.TabIndex = 162;
            this.txtCheckMemo.Tag = null;
            this.txtCheckMemo.TextDetached = true;
            this.txtCheckMemo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtCheckMemo.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCheckMemo.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCheckMemo_KeyPress);
            this.txtCheckMemo.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtDescription
            // 
            this.txtDescription.AutoSize = false;
            this.txtDescription.BackColor = System.Drawing.Color.White;
            this.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDescription.Location = new System.Drawing.Point(171, 253);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Size = new System.Drawing.Size(523, 20);
            this.txtDescription.TabIndex = 161;
            this.txtDescription.Tag = null;
            this.txtDescription.TextDetached = true;
            this.txtDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtDescription.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtDescription_KeyPress);
            this.txtDescription.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtInvoiceNumber
            // 
            this.txtInvoiceNumber.AutoSize = false;
            this.txtInvoiceNumber.BackColor = System.Drawing.Color.White;
            this.txtInvoiceNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtInvoiceNumber.Location = new System.Drawing.Point(171, 224);
            this.txtInvoiceNumber.Name = "txtInvoiceNumber";
            this.txtInvoiceNumber.Size = new System.Drawing.Size(118, 20);
            this.txtInvoiceNumber.TabIndex = 158;
            this.txtInvoiceNumber.Tag = null;
            this.txtInvoiceNumber.TextDetached = true;
            this.txtInvoiceNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtInvoiceNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtInvoiceNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtInvoiceNumber_KeyPress);
            this.txtInvoiceNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtReferenceNum
            // 
            this.txtReferenceNum.AutoSize = false;
            this.txtReferenceNum.BackColor = System.Drawing.Color.White;
            this.txtReferenceNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtReferenceNum.Location = new System.Drawing.Point(171, 195);
            this.txtReferenceNum.Name = "txtReferenceNum";
            this.txtReferenceNum.Size = new System.Drawing.Size(374, 20);
            this.txtReferenceNum.TabIndex = 157;
            this.txtReferenceNum.Tag = null;
            this.txtReferenceNum.TextDetached = true;
            this.txtReferenceNum.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtReferenceNum.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtReferenceNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtReferenceNum_KeyPress);
            this.txtReferenceNum.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtZip
            // 
            this.txtZip.AutoSize = false;
            this.txtZip.BackColor = System.Drawing.Color.White;
            this.txtZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtZip.Location = new System.Drawing.Point(492, 166);
            this.txtZip.Name = "txtZip";
            this.txtZip.Size = new System.Drawing.Size(202, 20);
            this.txtZip.TabIndex = 156;
            this.txtZip.Tag = null;
            this.txtZip.TextDetached = true;
            this.txtZip.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtZip.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtZip.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtZip_KeyPress);
            this.txtZip.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtLastCheck
            // 
            this.txtLastCheck.AutoSize = false;
            this.txtLastCheck.BackColor = System.Drawing.Color.White;
            this.txtLastCheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtLastCheck.Location = new System.Drawing.Point(593, 22);
            this.txtLastCheck.Name = "txtLastCheck";
            this.txtLastCheck.ReadOnly = true;
            this.txtLastCheck.Size = new System.Drawing.Size(102, 20);
            this.txtLastCheck.TabIndex = 167;
            this.txtLastCheck.TabStop = false;
            this.txtLastCheck.Tag = null;
            this.txtLastCheck.TextDetached = true;
            this.txtLastCheck.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // txtState
            // 
            this.txtState.AutoSize = false;
            this.txtState.BackColor = System.Drawing.Color.White;
            this.txtState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtState.Location = new System.Drawing.Point(436, 166);
            this.txtState.Name = "txtState";
            this.txtState.Size = new System.Drawing.Size(50, 20);
            this.txtState.TabIndex = 155;
            this.txtState.Tag = null;
            this.txtState.TextDetached = true;
            this.txtState.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtState.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtState.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtState_KeyPress);
            this.txtState.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtCity
            // 
            this.txtCity.AutoSize = false;
            this.txtCity.BackColor = System.Drawing.Color.White;
            this.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCity.Location = new System.Drawing.Point(171, 166);
            this.txtCity.Name = "txtCity";
            this.txtCity.Size = new System.Drawing.Size(259, 20);
            this.txtCity.TabIndex = 154;
            this.txtCity.Tag = null;
            this.txtCity.TextDetached = true;
            this.txtCity.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtCity.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCity.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCity_KeyPress);
            this.txtCity.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtStreetAddress2
            // 
            this.txtStreetAddress2.AutoSize = false;
            this.txtStreetAddress2.BackColor = System.Drawing.Color.White;
            this.txtStreetAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtStreetAddress2.Location = new System.Drawing.Point(171, 137);
            this.txtStreetAddress2.Name = "txtStreetAddress2";
            this.txtStreetAddress2.Size = new System.Drawing.Size(523, 20);
            this.txtStreetAddress2.TabIndex = 153;
            this.txtStreetAddress2.Tag = null;
            this.txtStreetAddress2.TextDetached = true;
            this.txtStreetAddress2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtStreetAddress2.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtStreetAddress2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtStreetAddress2_KeyPress);
            this.txtStreetAddress2.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtStreetAddress1
            // 
            this.txtStreetAddress1.AutoSize = false;
            this.txtStreetAddress1.BackColor = System.Drawing.Color.White;
            this.txtStreetAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtStreetAddress1.Location = new System.Drawing.Point(171, 108);
            this.txtStreetAddress1.Name = "txtStreetAddress1";
            this.txtStreetAddress1.Size = new System.Drawing.Size(523, 20);
            this.txtStreetAddress1.TabIndex = 152;
            this.txtStreetAddress1.Tag = null;
            this.txtStreetAddress1.TextDetached = true;
            this.txtStreetAddress1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtStreetAddress1.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtStreetAddress1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtStreetAddress1_KeyPress);
            this.txtStreetAddress1.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateEditCheckDate
            // 
            this.dateEditCheckDate.AutoSize = false;
            this.dateEditCheckDate.BackColor = System.Drawing.Color.White;
            this.dateEditCheckDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEditCheckDate.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateEditCheckDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.dateEditCheckDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.dateEditCheckDate.DisplayFormat.EmptyAsNull = true;
            this.dateEditCheckDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditCheckDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateEditCheckDate.EditFormat.EmptyAsNull = true;
            this.dateEditCheckDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditCheckDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateEditCheckDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEditCheckDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditCheckDate.Location = new System.Drawing.Point(171, 50);
            this.dateEditCheckDate.Name = "dateEditCheckDate";
            this.dateEditCheckDate.Size = new System.Drawing.Size(102, 20);
            this.dateEditCheckDate.TabIndex = 148;
            this.dateEditCheckDate.Tag = null;
            this.dateEditCheckDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEditCheckDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEditCheckDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.dateEditCheckDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEditCheckDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEditCheckDate_KeyPress);
            this.dateEditCheckDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbCheckingAccount
            // 
            this.cmbCheckingAccount.AddItemSeparator = ';';
            this.cmbCheckingAccount.AutoCompletion = true;
            this.cmbCheckingAccount.AutoSize = false;
            this.cmbCheckingAccount.Caption = "";
            this.cmbCheckingAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCheckingAccount.ContentHeight = 14;
            this.cmbCheckingAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCheckingAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ListAlignedWithScreen;
            this.cmbCheckingAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbCheckingAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCheckingAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCheckingAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCheckingAccount.Images"))));
            this.cmbCheckingAccount.Location = new System.Drawing.Point(171, 21);
            this.cmbCheckingAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCheckingAccount.MaxDropDownItems = ((short)(5));
            this.cmbCheckingAccount.MaxLength = 32767;
            this.cmbCheckingAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCheckingAccount.Name = "cmbCheckingAccount";
            this.cmbCheckingAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCheckingAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCheckingAccount.Size = new System.Drawing.Size(102, 20);
            this.cmbCheckingAccount.TabIndex = 147;
            this.cmbCheckingAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Blue;
            this.cmbCheckingAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbCheckingAccount_SelectionChangeCommitted);
            this.cmbCheckingAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCheckingAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCheckingAccount_KeyPress);
            this.cmbCheckingAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCheckingAccount.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbCheckingAccount_MouseDown);
            this.cmbCheckingAccount.PropBag = resources.GetString("cmbCheckingAccount.PropBag");
            // 
            // lblCheckingAccountId
            // 
            this.lblCheckingAccountId.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckingAccountId.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckingAccountId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckingAccountId.ForeColor = System.Drawing.Color.Black;
            this.lblCheckingAccountId.Location = new System.Drawing.Point(19, 21);
            this.lblCheckingAccountId.Name = "lblCheckingAccountId";
            this.lblCheckingAccountId.Size = new System.Drawing.Size(172, 20);
            this.lblCheckingAccountId.TabIndex = 146;
            this.lblCheckingAccountId.Tag = null;
            this.lblCheckingAccountId.Text = "CHECKING ACCOUNT:";
            this.lblCheckingAccountId.TextDetached = true;
            this.lblCheckingAccountId.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCheckDate
            // 
            this.lblCheckDate.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckDate.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckDate.ForeColor = System.Drawing.Color.Black;
            this.lblCheckDate.Location = new System.Drawing.Point(19, 50);
            this.lblCheckDate.Name = "lblCheckDate";
            this.lblCheckDate.Size = new System.Drawing.Size(160, 20);
            this.lblCheckDate.TabIndex = 137;
            this.lblCheckDate.Tag = null;
            this.lblCheckDate.Text = "CHECKDATE:";
            this.lblCheckDate.TextDetached = true;
            this.lblCheckDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblVendorCodeAndName
            // 
            this.lblVendorCodeAndName.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorCodeAndName.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblVendorCodeAndName.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblVendorCodeAndName.ForeColor = System.Drawing.Color.Black;
            this.lblVendorCodeAndName.Location = new System.Drawing.Point(19, 79);
            this.lblVendorCodeAndName.Name = "lblVendorCodeAndName";
            this.lblVendorCodeAndName.Size = new System.Drawing.Size(211, 20);
            this.lblVendorCodeAndName.TabIndex = 138;
            this.lblVendorCodeAndName.Tag = null;
            this.lblVendorCodeAndName.Text = "PAYEE CODE AND NAME:";
            this.lblVendorCodeAndName.TextDetached = true;
            this.lblVendorCodeAndName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblStreetAddress1
            // 
            this.lblStreetAddress1.BackColor = System.Drawing.Color.Transparent;
            this.lblStreetAddress1.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblStreetAddress1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStreetAddress1.ForeColor = System.Drawing.Color.Black;
            this.lblStreetAddress1.Location = new System.Drawing.Point(19, 108);
            this.lblStreetAddress1.Name = "lblStreetAddress1";
            this.lblStreetAddress1.Size = new System.Drawing.Size(145, 20);
            this.lblStreetAddress1.TabIndex = 139;
            this.lblStreetAddress1.Tag = null;
            this.lblStreetAddress1.Text = "STREET ADDRESS 1:";
            this.lblStreetAddress1.TextDetached = true;
            this.lblStreetAddress1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCityStateZip
            // 
            this.lblCityStateZip.BackColor = System.Drawing.Color.Transparent;
            this.lblCityStateZip.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCityStateZip.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCityStateZip.ForeColor = System.Drawing.Color.Black;
            this.lblCityStateZip.Location = new System.Drawing.Point(19, 166);
            this.lblCityStateZip.Name = "lblCityStateZip";
            this.lblCityStateZip.Size = new System.Drawing.Size(160, 20);
            this.lblCityStateZip.TabIndex = 140;
            this.lblCityStateZip.Tag = null;
            this.lblCityStateZip.Text = "CITY STATE ZIP:";
            this.lblCityStateZip.TextDetached = true;
            this.lblCityStateZip.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblReference
            // 
            this.lblReference.BackColor = System.Drawing.Color.Transparent;
            this.lblReference.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblReference.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReference.ForeColor = System.Drawing.Color.Black;
            this.lblReference.Location = new System.Drawing.Point(19, 195);
            this.lblReference.Name = "lblReference";
            this.lblReference.Size = new System.Drawing.Size(160, 20);
            this.lblReference.TabIndex = 141;
            this.lblReference.Tag = null;
            this.lblReference.Text = "REFERENCE:";
            this.lblReference.TextDetached = true;
            this.lblReference.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblInvoiceNumber
            // 
            this.lblInvoiceNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblInvoiceNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblInvoiceNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvoiceNumber.ForeColor = System.Drawing.Color.Black;
            this.lblInvoiceNumber.Location = new System.Drawing.Point(19, 224);
            this.lblInvoiceNumber.Name = "lblInvoiceNumber";
            this.lblInvoiceNumber.Size = new System.Drawing.Size(144, 20);
            this.lblInvoiceNumber.TabIndex = 142;
            this.lblInvoiceNumber.Tag = null;
            this.lblInvoiceNumber.Text = "INVOICE#:";
            this.lblInvoiceNumber.TextDetached = true;
            this.lblInvoiceNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblDescription
            // 
            this.lblDescription.BackColor = System.Drawing.Color.Transparent;
            this.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblDescription.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDescription.ForeColor = System.Drawing.Color.Black;
            this.lblDescription.Location = new System.Drawing.Point(19, 253);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(128, 20);
            this.lblDescription.TabIndex = 143;
            this.lblDescription.Tag = null;
            this.lblDescription.Text = "DESCRIPTION";
            this.lblDescription.TextDetached = true;
            this.lblDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCheckMemo
            // 
            this.lblCheckMemo.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckMemo.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckMemo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckMemo.ForeColor = System.Drawing.Color.Black;
            this.lblCheckMemo.Location = new System.Drawing.Point(19, 282);
            this.lblCheckMemo.Name = "lblCheckMemo";
            this.lblCheckMemo.Size = new System.Drawing.Size(144, 20);
            this.lblCheckMemo.TabIndex = 144;
            this.lblCheckMemo.Tag = null;
            this.lblCheckMemo.Text = "CHECK MEMO:";
            this.lblCheckMemo.TextDetached = true;
            this.lblCheckMemo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblStreetAddress2
            // 
            this.lblStreetAddress2.BackColor = System.Drawing.Color.Transparent;
            this.lblStreetAddress2.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblStreetAddress2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStreetAddress2.ForeColor = System.Drawing.Color.Black;
            this.lblStreetAddress2.Location = new System.Drawing.Point(19, 137);
            this.lblStreetAddress2.Name = "lblStreetAddress2";
            this.lblStreetAddress2.Size = new System.Drawing.Size(145, 20);
            this.lblStreetAddress2.TabIndex = 145;
            this.lblStreetAddress2.Tag = null;
            this.lblStreetAddress2.Text = "STREET ADDRESS 2:";
            this.lblStreetAddress2.TextDetached = true;
            this.lblStreetAddress2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblLastCheck
            // 
            this.lblLastCheck.BackColor = System.Drawing.Color.Transparent;
            this.lblLastCheck.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblLastCheck.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLastCheck.ForeColor = System.Drawing.Color.Black;
            this.lblLastCheck.Location = new System.Drawing.Point(451, 21);
            this.lblLastCheck.Name = "lblLastCheck";
            this.lblLastCheck.Size = new System.Drawing.Size(173, 23);
            this.lblLastCheck.TabIndex = 166;
            this.lblLastCheck.Tag = null;
            this.lblLastCheck.Text = "LAST CHECK #:";
            this.lblLastCheck.TextDetached = true;
            this.lblLastCheck.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // inputPanelAddNewGlEntries
            // 
            this.inputPanelAddNewGlEntries.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelAddNewGlEntries.Location = new System.Drawing.Point(15, 327);
            this.inputPanelAddNewGlEntries.Name = "inputPanelAddNewGlEntries";
            this.inputPanelAddNewGlEntries.Size = new System.Drawing.Size(701, 159);
            this.inputPanelAddNewGlEntries.TabIndex = 174;
            this.inputPanelAddNewGlEntries.TabStop = false;
            // 
            // lblInvoiceDate
            // 
            this.lblInvoiceDate.BackColor = System.Drawing.Color.Transparent;
            this.lblInvoiceDate.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblInvoiceDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvoiceDate.ForeColor = System.Drawing.Color.Black;
            this.lblInvoiceDate.Location = new System.Drawing.Point(323, 224);
            this.lblInvoiceDate.Name = "lblInvoiceDate";
            this.lblInvoiceDate.Size = new System.Drawing.Size(112, 20);
            this.lblInvoiceDate.TabIndex = 162;
            this.lblInvoiceDate.Tag = null;
            this.lblInvoiceDate.Text = "INVOICE DATE:";
            this.lblInvoiceDate.TextDetached = true;
            this.lblInvoiceDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCheckNumber
            // 
            this.lblCheckNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckNumber.ForeColor = System.Drawing.Color.Black;
            this.lblCheckNumber.Location = new System.Drawing.Point(484, 52);
            this.lblCheckNumber.Name = "lblCheckNumber";
            this.lblCheckNumber.Size = new System.Drawing.Size(140, 20);
            this.lblCheckNumber.TabIndex = 175;
            this.lblCheckNumber.Tag = null;
            this.lblCheckNumber.Text = "CHECK NUMBER:";
            this.lblCheckNumber.TextDetached = true;
            this.lblCheckNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoDropDown = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 23;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ListAlignedWithScreen;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(371, 496);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(5));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 183;
            this.cmbDept.Text = "BUS_ADMIN";
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // cmbDescription
            // 
            this.cmbDescription.AddItemSeparator = ';';
            this.cmbDescription.AutoCompletion = true;
            this.cmbDescription.AutoDropDown = true;
            this.cmbDescription.Caption = "";
            this.cmbDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDescription.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDescription.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ListAlignedWithScreen;
            this.cmbDescription.EditorBackColor = System.Drawing.Color.White;
            this.cmbDescription.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDescription.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDescription.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDescription.Images"))));
            this.cmbDescription.Location = new System.Drawing.Point(147, 492);
            this.cmbDescription.MatchEntryTimeout = ((long)(2000));
            this.cmbDescription.MaxDropDownItems = ((short)(5));
            this.cmbDescription.MaxLength = 32767;
            this.cmbDescription.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDescription.Name = "cmbDescription";
            this.cmbDescription.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDescription.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDescription.Size = new System.Drawing.Size(121, 21);
            this.cmbDescription.TabIndex = 182;
            this.cmbDescription.Text = "PREPAID PURCHASES";
            this.cmbDescription.SelectionChangeCommitted += new System.EventHandler(this.cmbDescription_SelectionChangeCommitted);
            this.cmbDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDescription_KeyPress);
            this.cmbDescription.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDescription_MouseDown);
            this.cmbDescription.PropBag = resources.GetString("cmbDescription.PropBag");
            // 
            // cmbAccounts
            // 
            this.cmbAccounts.AddItemSeparator = ';';
            this.cmbAccounts.AutoCompletion = true;
            this.cmbAccounts.AutoDropDown = true;
            this.cmbAccounts.Caption = "";
            this.cmbAccounts.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccounts.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccounts.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ListAlignedWithScreen;
            this.cmbAccounts.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccounts.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccounts.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccounts.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAccounts.Images"))));
            this.cmbAccounts.Location = new System.Drawing.Point(274, 503);
            this.cmbAccounts.MatchEntryTimeout = ((long)(2000));
            this.cmbAccounts.MaxDropDownItems = ((short)(8));
            this.cmbAccounts.MaxLength = 32767;
            this.cmbAccounts.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccounts.Name = "cmbAccounts";
            this.cmbAccounts.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccounts.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccounts.Size = new System.Drawing.Size(121, 21);
            this.cmbAccounts.TabIndex = 181;
            this.cmbAccounts.Text = "PREPAID EXPENSES";
            this.cmbAccounts.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Blue;
            this.cmbAccounts.SelectionChangeCommitted += new System.EventHandler(this.cmbAccounts_SelectionChangeCommitted);
            this.cmbAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccounts_KeyPress);
            this.cmbAccounts.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccounts_MouseDown);
            this.cmbAccounts.PropBag = resources.GetString("cmbAccounts.PropBag");
            // 
            // grdDebit
            // 
            this.grdDebit.AllowAddNew = true;
            this.grdDebit.AllowDelete = true;
            this.grdDebit.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdDebit.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdDebit.AutoGenerateColumns = false;
            this.grdDebit.BackColor = System.Drawing.Color.White;
            this.grdDebit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdDebit.ColumnInfo = resources.GetString("grdDebit.ColumnInfo");
            this.grdDebit.ExtendLastCol = true;
            this.grdDebit.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Heavy;
            this.grdDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdDebit.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdDebit.Location = new System.Drawing.Point(29, 366);
            this.grdDebit.Name = "grdDebit";
            this.grdDebit.Rows.Count = 2;
            this.grdDebit.Rows.DefaultSize = 20;
            this.grdDebit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdDebit.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.AlwaysVisible;
            this.grdDebit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdDebit.ShowCursor = true;
            this.grdDebit.Size = new System.Drawing.Size(664, 104);
            this.grdDebit.StyleInfo = resources.GetString("grdDebit.StyleInfo");
            this.grdDebit.TabIndex = 163;
            this.grdDebit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue;
            this.grdDebit.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdDebit.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdDebit.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdDebit_AfterEdit);
            this.grdDebit.Enter += new System.EventHandler(this.grdDebit_Enter);
            this.grdDebit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grdDebit_KeyPress);
            this.grdDebit.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdDebit_MouseClick);
            // 
            // txtDebitTotalAmount
            // 
            this.txtDebitTotalAmount.BackColor = System.Drawing.Color.White;
            this.txtDebitTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDebitTotalAmount.Location = new System.Drawing.Point(589, 339);
            this.txtDebitTotalAmount.Name = "txtDebitTotalAmount";
            this.txtDebitTotalAmount.ParseInfo.NumberStyle = ((C1.Win.C1Input.NumberStyleFlags)(167));
            this.txtDebitTotalAmount.ReadOnly = true;
            this.txtDebitTotalAmount.Size = new System.Drawing.Size(102, 18);
            this.txtDebitTotalAmount.TabIndex = 186;
            this.txtDebitTotalAmount.TabStop = false;
            this.txtDebitTotalAmount.Tag = null;
            this.txtDebitTotalAmount.TextDetached = true;
            this.txtDebitTotalAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCreditTotalAmount
            // 
            this.lblCreditTotalAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblCreditTotalAmount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCreditTotalAmount.Location = new System.Drawing.Point(447, 340);
            this.lblCreditTotalAmount.Name = "lblCreditTotalAmount";
            this.lblCreditTotalAmount.Size = new System.Drawing.Size(141, 20);
            this.lblCreditTotalAmount.TabIndex = 187;
            this.lblCreditTotalAmount.Text = "TOTAL AMOUNT:";
            this.lblCreditTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // c1ContextMenu1
            // 
            this.c1ContextMenu1.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink1});
            this.c1ContextMenu1.Name = "c1ContextMenu1";
            this.c1ContextMenu1.ShortcutText = "";
            this.c1ContextMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue;
            // 
            // c1CommandLink1
            // 
            this.c1CommandLink1.Command = this.deleteRowFromDebit;
            // 
            // deleteRowFromDebit
            // 
            this.deleteRowFromDebit.Name = "deleteRowFromDebit";
            this.deleteRowFromDebit.ShortcutText = "";
            this.deleteRowFromDebit.Text = "Delete Row";
            // 
            // c1CommandHolder1
            // 
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu1);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromDebit);
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu2);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromCredit);
            this.c1CommandHolder1.Owner = this;
            this.c1CommandHolder1.CommandClick += new C1.Win.C1Command.CommandClickEventHandler(this.c1CommandHolder1_CommandClick);
            // 
            // c1ContextMenu2
            // 
            this.c1ContextMenu2.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink2});
            this.c1ContextMenu2.Name = "c1ContextMenu2";
            this.c1ContextMenu2.ShortcutText = "";
            this.c1ContextMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue;
            // 
            // c1CommandLink2
            // 
            this.c1CommandLink2.Command = this.deleteRowFromCredit;
            // 
            // deleteRowFromCredit
            // 
            this.deleteRowFromCredit.Name = "deleteRowFromCredit";
            this.deleteRowFromCredit.ShortcutText = "";
            this.deleteRowFromCredit.Text = "Delete Row";
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ListAlignedWithScreen;
            this.cmbVendorName.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorName.Images"))));
            this.cmbVendorName.Location = new System.Drawing.Point(279, 79);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = "cmbVendorName";
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(412, 20);
            this.cmbVendorName.TabIndex = 151;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorName_KeyPress);
            this.cmbVendorName.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorName_MouseDown);
            this.cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
            // 
            // frmAddNewGLCheckDisplayOnly
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(761, 551);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.lblCreditTotalAmount);
            this.Controls.Add(this.txtDebitTotalAmount);
            this.Controls.Add(this.grdDebit);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbDescription);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.btnPrintAndSave);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.lblDebit);
            this.Controls.Add(this.btnDebitDelete);
            this.Controls.Add(this.lblAccountBalance);
            this.Controls.Add(this.lblDollar);
            this.Controls.Add(this.chkBoxClearedBank);
            this.Controls.Add(this.dateEditInvoiceDate);
            this.Controls.Add(this.cmbVendorCode);
            this.Controls.Add(this.txtCheckNumber);
            this.Controls.Add(this.txtAccountBalance);
            this.Controls.Add(this.txtCheckMemo);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.txtInvoiceNumber);
            this.Controls.Add(this.txtReferenceNum);
            this.Controls.Add(this.txtZip);
            this.Controls.Add(this.txtLastCheck);
            this.Controls.Add(this.txtState);
            this.Controls.Add(this.txtCity);
            this.Controls.Add(this.txtStreetAddress2);
            this.Controls.Add(this.txtStreetAddress1);
            this.Controls.Add(this.dateEditCheckDate);
            this.Controls.Add(this.cmbCheckingAccount);
            this.Controls.Add(this.lblCheckingAccountId);
            this.Controls.Add(this.lblCheckDate);
            this.Controls.Add(this.lblVendorCodeAndName);
            this.Controls.Add(this.lblStreetAddress1);
            this.Controls.Add(this.lblCityStateZip);
            this.Controls.Add(this.lblReference);
            this.Controls.Add(this.lblInvoiceNumber);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblCheckMemo);
            this.Controls.Add(this.lblStreetAddress2);
            this.Controls.Add(this.lblLastCheck);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.Controls.Add(this.lblInvoiceDate);
            this.Controls.Add(this.lblCheckNumber);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAddNewGLCheckDisplayOnly";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmAddNewGLCheck_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblDollar)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditInvoiceDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckMemo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInvoiceNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReferenceNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtZip)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastCheck)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtState)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCity)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStreetAddress2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStreetAddress1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditCheckDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckingAccountId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblVendorCodeAndName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblStreetAddress1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCityStateZip)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblReference)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblInvoiceNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckMemo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblStreetAddress2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblLastCheck)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblInvoiceDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdDebit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnPrintAndSave;
        private C1.Win.C1List.C1Combo cmbVendorCode;
        private System.Windows.Forms.Label lblDebit;
        private C1.Win.C1Input.C1Button btnDebitDelete;
        private C1.Win.C1Input.C1Label lblAccountBalance;
        private C1.Win.C1Input.C1Label lblDollar;
        private C1.Win.C1Input.C1CheckBox chkBoxClearedBank;
        private C1.Win.C1Input.C1DateEdit dateEditInvoiceDate;
        private C1.Win.C1Input.C1TextBox txtCheckNumber;
        private C1.Win.C1Input.C1TextBox txtAccountBalance;
        private C1.Win.C1Input.C1TextBox txtCheckMemo;
        private C1.Win.C1Input.C1TextBox txtDescription;
        private C1.Win.C1Input.C1TextBox txtInvoiceNumber;
        private C1.Win.C1Input.C1TextBox txtReferenceNum;
        private C1.Win.C1Input.C1TextBox txtZip;
        private C1.Win.C1Input.C1TextBox txtLastCheck;
        private C1.Win.C1Input.C1TextBox txtState;
        private C1.Win.C1Input.C1TextBox txtCity;
        private C1.Win.C1Input.C1TextBox txtStreetAddress2;
        private C1.Win.C1Input.C1TextBox txtStreetAddress1;
        private C1.Win.C1Input.C1DateEdit dateEditCheckDate;
        private C1.Win.C1List.C1Combo cmbCheckingAccount;
        private C1.Win.C1Input.C1Label lblCheckingAccountId;
        private C1.Win.C1Input.C1Label lblCheckDate;
        private C1.Win.C1Input.C1Label lblVendorCodeAndName;
        private C1.Win.C1Input.C1Label lblStreetAddress1;
        private C1.Win.C1Input.C1Label lblCityStateZip;
        private C1.Win.C1Input.C1Label lblReference;
        private C1.Win.C1Input.C1Label lblInvoiceNumber;
        private C1.Win.C1Input.C1Label lblDescription;
        private C1.Win.C1Input.C1Label lblCheckMemo;
        private C1.Win.C1Input.C1Label lblStreetAddress2;
        private C1.Win.C1Input.C1Label lblLastCheck;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelAddNewGlEntries;
        private C1.Win.C1Input.C1Label lblInvoiceDate;
        private C1.Win.C1Input.C1Label lblCheckNumber;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1List.C1Combo cmbDescription;
        private C1.Win.C1List.C1Combo cmbAccounts;
        private C1.Win.C1FlexGrid.C1FlexGrid grdDebit;
        private C1.Win.C1Input.C1TextBox txtDebitTotalAmount;
        private System.Windows.Forms.Label lblCreditTotalAmount;
        private C1.Win.C1Command.C1Command deleteRowFromDebit;
        private C1.Win.C1Command.C1Command deleteRowFromCredit;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink1;
        private C1.Win.C1Command.C1CommandHolder c1CommandHolder1;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink2;
        private C1.Win.C1List.C1Combo cmbVendorName;

    }
}
