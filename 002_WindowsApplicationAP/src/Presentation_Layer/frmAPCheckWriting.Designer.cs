namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAPCheckWriting
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
        /// Required method for Designer support.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPCheckWriting));
            this.grdCheckWriting = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnPaySelected = new C1.Win.C1Input.C1Button();
            this.lblCurrentBalance = new System.Windows.Forms.Label();
            this.lblCheckingAccount = new System.Windows.Forms.Label();
            this.lblCheckDate = new System.Windows.Forms.Label();
            this.cmbCheckingAccount = new C1.Win.C1List.C1Combo();
            this.checkDate = new C1.Win.C1Input.C1DateEdit();
            this.txtCurrentBalance = new C1.Win.C1Input.C1TextBox();
            this.lblNumOfChecks = new System.Windows.Forms.Label();
            this.lblNumOfChecksDisplay = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            this.btnSelectAll = new C1.Win.C1Input.C1Button();
            this.btnClearAll = new C1.Win.C1Input.C1Button();
            this.grdPaymentSelections = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblTotalAmountDisplay = new System.Windows.Forms.Label();
            this.lblTotalAmount = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.lblCheckTheEntries = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdCheckWriting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdPaymentSelections)).BeginInit();
            this.SuspendLayout();
            // 
            // grdCheckWriting
            // 
            this.grdCheckWriting.AllowDelete = true;
            this.grdCheckWriting.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdCheckWriting.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdCheckWriting.AutoGenerateColumns = false;
            this.grdCheckWriting.ColumnInfo = resources.GetString("grdCheckWriting.ColumnInfo");
            this.grdCheckWriting.ExtendLastCol = true;
            this.grdCheckWriting.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdCheckWriting.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.grdCheckWriting.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdCheckWriting.Location = new System.Drawing.Point(12, 73);
            this.grdCheckWriting.Name = "grdCheckWriting";
            this.grdCheckWriting.Rows.Count = 1;
            this.grdCheckWriting.Rows.DefaultSize = 20;
            this.grdCheckWriting.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdCheckWriting.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCheckWriting.ShowCursor = true;
            this.grdCheckWriting.Size = new System.Drawing.Size(824, 288);
            this.grdCheckWriting.StyleInfo = resources.GetString("grdCheckWriting.StyleInfo");
            this.grdCheckWriting.TabIndex = 10;
            this.grdCheckWriting.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdCheckWriting_AfterEdit);
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(862, 449);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 36;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnPaySelected
            // 
            this.btnPaySelected.BackColor = System.Drawing.Color.Transparent;
            this.btnPaySelected.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPaySelected.Location = new System.Drawing.Point(862, 366);
            this.btnPaySelected.Name = "btnPaySelected";
            this.btnPaySelected.Size = new System.Drawing.Size(110, 35);
            this.btnPaySelected.TabIndex = 35;
            this.btnPaySelected.Text = "Pay Selected";
            this.btnPaySelected.UseVisualStyleBackColor = true;
            this.btnPaySelected.Click += new System.EventHandler(this.btnPaySelected_Click);
            // 
            // lblCurrentBalance
            // 
            this.lblCurrentBalance.AutoSize = true;
            this.lblCurrentBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblCurrentBalance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCurrentBalance.Location = new System.Drawing.Point(279, 14);
            this.lblCurrentBalance.Name = "lblCurrentBalance";
            this.lblCurrentBalance.Size = new System.Drawing.Size(95, 15);
            this.lblCurrentBalance.TabIndex = 112;
            this.lblCurrentBalance.Text = "Current Balance:";
            // 
            // lblCheckingAccount
            // 
            this.lblCheckingAccount.AutoSize = true;
            this.lblCheckingAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckingAccount.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckingAccount.Location = new System.Drawing.Point(147, 14);
            this.lblCheckingAccount.Name = "lblCheckingAccount";
            this.lblCheckingAccount.Size = new System.Drawing.Size(83, 15);
            this.lblCheckingAccount.TabIndex = 114;
            this.lblCheckingAccount.Text = "Checking Account:";
            // 
            // lblCheckDate
            // 
            this.lblCheckDate.AutoSize = true;
            this.lblCheckDate.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckDate.Location = new System.Drawing.Point(17, 14);
            this.lblCheckDate.Name = "lblCheckDate";
            this.lblCheckDate.Size = new System.Drawing.Size(70, 15);
            this.lblCheckDate.TabIndex = 115;
            this.lblCheckDate.Text = "Check Date:";
            // 
            // cmbCheckingAccount
            // 
            this.cmbCheckingAccount.AddItemSeparator = ';';
            this.cmbCheckingAccount.AutoCompletion = true;
            this.cmbCheckingAccount.AutoSize = false;
            this.cmbCheckingAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCheckingAccount.Caption = "";
            this.cmbCheckingAccount.CaptionHeight = 23;
            this.cmbCheckingAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCheckingAccount.ColumnCaptionHeight = 23;
            this.cmbCheckingAccount.ColumnFooterHeight = 23;
            this.cmbCheckingAccount.ContentHeight = 16;
            this.cmbCheckingAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCheckingAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCheckingAccount.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCheckingAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCheckingAccount.EditorFont = new System.Drawing.Font("Segoe UI", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCheckingAccount.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCheckingAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCheckingAccount.Images"))));
            this.cmbCheckingAccount.ItemHeight = 21;
            this.cmbCheckingAccount.Location = new System.Drawing.Point(152, 30);
            this.cmbCheckingAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCheckingAccount.MaxDropDownItems = ((short)(10));
            this.cmbCheckingAccount.MaxLength = 32767;
            this.cmbCheckingAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCheckingAccount.Name = "cmbCheckingAccount";
            this.cmbCheckingAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCheckingAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCheckingAccount.Size = new System.Drawing.Size(124, 20);
            this.cmbCheckingAccount.TabIndex = 2;
            this.cmbCheckingAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCheckingAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbCheckingAccount_SelectionChangeCommitted);
            this.cmbCheckingAccount.PropBag = resources.GetString("cmbCheckingAccount.PropBag");
            // 
            // checkDate
            // 
            this.checkDate.AutoSize = false;
            this.checkDate.BackColor = System.Drawing.Color.White;
            this.checkDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.checkDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.checkDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.checkDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.checkDate.DisplayFormat.EmptyAsNull = true;
            this.checkDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.checkDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.checkDate.EditFormat.EmptyAsNull = true;
            this.checkDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.checkDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.checkDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.checkDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.checkDate.Location = new System.Drawing.Point(21, 30);
            this.checkDate.Name = "checkDate";
            this.checkDate.Size = new System.Drawing.Size(124, 20);
            this.checkDate.TabIndex = 1;
            this.checkDate.Tag = null;
            this.checkDate.Value = new System.DateTime(((long)(0)));
            this.checkDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.checkDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.checkDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.checkDate_DropDownClosed);
            this.checkDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.checkDate_KeyPress);
            // 
            // txtCurrentBalance
            // 
            this.txtCurrentBalance.AutoSize = false;
            this.txtCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCurrentBalance.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCurrentBalance.Location = new System.Drawing.Point(282, 30);
            this.txtCurrentBalance.Name = "txtCurrentBalance";
            this.txtCurrentBalance.Size = new System.Drawing.Size(124, 20);
            this.txtCurrentBalance.TabIndex = 4;
            this.txtCurrentBalance.Tag = null;
            this.txtCurrentBalance.TextDetached = true;
            this.txtCurrentBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblNumOfChecks
            // 
            this.lblNumOfChecks.BackColor = System.Drawing.Color.Transparent;
            this.lblNumOfChecks.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblNumOfChecks.Location = new System.Drawing.Point(498, 491);
            this.lblNumOfChecks.Name = "lblNumOfChecks";
            this.lblNumOfChecks.Size = new System.Drawing.Size(226, 22);
            this.lblNumOfChecks.TabIndex = 117;
            this.lblNumOfChecks.Text = "Number of Checks:";
            this.lblNumOfChecks.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblNumOfChecksDisplay
            // 
            this.lblNumOfChecksDisplay.BackColor = System.Drawing.Color.Transparent;
            this.lblNumOfChecksDisplay.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblNumOfChecksDisplay.Location = new System.Drawing.Point(732, 491);
            this.lblNumOfChecksDisplay.Name = "lblNumOfChecksDisplay";
            this.lblNumOfChecksDisplay.Size = new System.Drawing.Size(99, 22);
            this.lblNumOfChecksDisplay.TabIndex = 118;
            this.lblNumOfChecksDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(615, 14);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(250, 22);
            this.label1.TabIndex = 119;
            this.label1.Text = "Vendor Name:";
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorName.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font("Segoe UI", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorName.Images"))));
            this.cmbVendorName.Location = new System.Drawing.Point(619, 30);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = "cmbVendorName";
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(199, 20);
            this.cmbVendorName.TabIndex = 121;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.PropBag = resources.GetString("cmbVendorName.PropBag");
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.BackColor = System.Drawing.Color.Transparent;
            this.btnSelectAll.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSelectAll.Location = new System.Drawing.Point(862, 73);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new System.Drawing.Size(110, 35);
            this.btnSelectAll.TabIndex = 123;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            this.btnSelectAll.Click += new System.EventHandler(this.btnSelectAll_Click);
            // 
            // btnClearAll
            // 
            this.btnClearAll.BackColor = System.Drawing.Color.Transparent;
            this.btnClearAll.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClearAll.Location = new System.Drawing.Point(862, 114);
            this.btnClearAll.Name = "btnClearAll";
            this.btnClearAll.Size = new System.Drawing.Size(110, 35);
            this.btnClearAll.TabIndex = 124;
            this.btnClearAll.Text = "Clear All";
            this.btnClearAll.UseVisualStyleBackColor = true;
            this.btnClearAll.Click += new System.EventHandler(this.btnClearAll_Click);
            // 
            // grdPaymentSelections
            // 
            this.grdPaymentSelections.AllowDelete = true;
            this.grdPaymentSelections.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdPaymentSelections.AllowEditing = false;
            this.grdPaymentSelections.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdPaymentSelections.AutoGenerateColumns = false;
            this.grdPaymentSelections.ColumnInfo = resources.GetString("grdPaymentSelections.ColumnInfo");
            this.grdPaymentSelections.ExtendLastCol = true;
            this.grdPaymentSelections.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdPaymentSelections.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.grdPaymentSelections.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdPaymentSelections.Location = new System.Drawing.Point(472, 366);
            this.grdPaymentSelections.Name = "grdPaymentSelections";
            this.grdPaymentSelections.Rows.Count = 1;
            this.grdPaymentSelections.Rows.DefaultSize = 20;
            this.grdPaymentSelections.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdPaymentSelections.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdPaymentSelections.ShowCursor = true;
            this.grdPaymentSelections.Size = new System.Drawing.Size(364, 118);
            this.grdPaymentSelections.StyleInfo = resources.GetString("grdPaymentSelections.StyleInfo");
            this.grdPaymentSelections.TabIndex = 125;
            // 
            // lblTotalAmountDisplay
            // 
            this.lblTotalAmountDisplay.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalAmountDisplay.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalAmountDisplay.Location = new System.Drawing.Point(732, 513);
            this.lblTotalAmountDisplay.Name = "lblTotalAmountDisplay";
            this.lblTotalAmountDisplay.Size = new System.Drawing.Size(99, 22);
            this.lblTotalAmountDisplay.TabIndex = 127;
            this.lblTotalAmountDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblTotalAmount
            // 
            this.lblTotalAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalAmount.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalAmount.Location = new System.Drawing.Point(499, 514);
            this.lblTotalAmount.Name = "lblTotalAmount";
            this.lblTotalAmount.Size = new System.Drawing.Size(226, 22);
            this.lblTotalAmount.TabIndex = 126;
            this.lblTotalAmount.Text = "Total Amount:";
            this.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(236, 365);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(226, 22);
            this.label2.TabIndex = 128;
            this.label2.Text = "Payment Selections:";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label4
            // 
            this.label4.BackColor = System.Drawing.Color.DodgerBlue;
            this.label4.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(654, 63);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(2, 10);
            this.label4.TabIndex = 215;
            // 
            // label5
            // 
            this.label5.BackColor = System.Drawing.Color.DodgerBlue;
            this.label5.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new System.Drawing.Point(654, 61);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(44, 2);
            this.label5.TabIndex = 214;
            // 
            // lblCheckTheEntries
            // 
            this.lblCheckTheEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckTheEntries.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckTheEntries.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblCheckTheEntries.Location = new System.Drawing.Point(673, 50);
            this.lblCheckTheEntries.Name = "lblCheckTheEntries";
            this.lblCheckTheEntries.Size = new System.Drawing.Size(270, 20);
            this.lblCheckTheEntries.TabIndex = 216;
            this.lblCheckTheEntries.Text = "Check the entries that you want to pay";
            this.lblCheckTheEntries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // frmAPCheckWriting
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(988, 572);
            this.Controls.Add(this.lblCheckTheEntries);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.lblTotalAmountDisplay);
            this.Controls.Add(this.lblTotalAmount);
            this.Controls.Add(this.grdPaymentSelections);
            this.Controls.Add(this.btnClearAll);
            this.Controls.Add(this.btnSelectAll);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblNumOfChecksDisplay);
            this.Controls.Add(this.lblNumOfChecks);
            this.Controls.Add(this.txtCurrentBalance);
            this.Controls.Add(this.checkDate);
            this.Controls.Add(this.cmbCheckingAccount);
            this.Controls.Add(this.lblCheckDate);
            this.Controls.Add(this.lblCheckingAccount);
            this.Controls.Add(this.lblCurrentBalance);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnPaySelected);
            this.Controls.Add(this.grdCheckWriting);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPCheckWriting";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Check Writing";
            ((System.ComponentModel.ISupportInitialize)(this.grdCheckWriting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckingAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdPaymentSelections)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1FlexGrid.C1FlexGrid grdCheckWriting;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnPaySelected;
        private System.Windows.Forms.Label lblCurrentBalance;
        private System.Windows.Forms.Label lblCheckingAccount;
        private System.Windows.Forms.Label lblCheckDate;
        private C1.Win.C1List.C1Combo cmbCheckingAccount;
        private C1.Win.C1Input.C1DateEdit checkDate;
        private C1.Win.C1Input.C1TextBox txtCurrentBalance;
        private System.Windows.Forms.Label lblNumOfChecks;
        private System.Windows.Forms.Label lblNumOfChecksDisplay;
        private System.Windows.Forms.Label label1;
        private C1.Win.C1List.C1Combo cmbVendorName;
        private C1.Win.C1Input.C1Button btnSelectAll;
        private C1.Win.C1Input.C1Button btnClearAll;
        private C1.Win.C1FlexGrid.C1FlexGrid grdPaymentSelections;
        private System.Windows.Forms.Label lblTotalAmountDisplay;
        private System.Windows.Forms.Label lblTotalAmount;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label lblCheckTheEntries;
    }
}
