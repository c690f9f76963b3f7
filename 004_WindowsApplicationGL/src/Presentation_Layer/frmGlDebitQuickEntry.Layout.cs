/*
 * Builds the form's controls and wires their events, taking grid columns and combo settings from
 * resources.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace WindowsApplication_GL.Presentation_Layer {
    public partial class frmGlDebitQuickEntry : C1RibbonForm {

        /// <summary>
        /// BeginInit and SuspendLayout hold updates until every property is set.
        /// </summary>
        private void InitializeComponent() {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGlDebitQuickEntry));
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.chkAutoIncrement = new System.Windows.Forms.CheckBox();
            this.cmbCashAccountName = new C1.Win.C1List.C1Combo();
            this.cmbCashAccountNumber = new C1.Win.C1List.C1Combo();
            this.dateEditDate = new C1.Win.C1Input.C1DateEdit();
            this.lblCashAccount = new System.Windows.Forms.Label();
            this.lblDate = new System.Windows.Forms.Label();
            this.grdDebit = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.lblDebitTotalAmount = new System.Windows.Forms.Label();
            this.txtDebitTotalAmount = new C1.Win.C1Input.C1TextBox();
            this.cmbAccountNumber = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.cmbAccountName = new C1.Win.C1List.C1Combo();
            this.cmbVendorId = new C1.Win.C1List.C1Combo();
            this.cmbVendorDescription = new C1.Win.C1List.C1Combo();
            this.lblDebit = new System.Windows.Forms.Label();
            this.btnDebitDelete = new C1.Win.C1Input.C1Button();
            this.c1ContextMenu1 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink1 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromDebit = new C1.Win.C1Command.C1Command();
            this.c1CommandHolder1 = new C1.Win.C1Command.C1CommandHolder();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdDebit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccountName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).BeginInit();
            this.SuspendLayout();
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.c1InputPanel1.Location = new System.Drawing.Point(12, 12);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(968, 391);
            this.c1InputPanel1.TabIndex = 16;
            // 
            // chkAutoIncrement
            // 
            this.chkAutoIncrement.AutoSize = true;
            this.chkAutoIncrement.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkAutoIncrement.Location = new System.Drawing.Point(304, 111);
            this.chkAutoIncrement.Name = "chkAutoIncrement";
            this.chkAutoIncrement.Size = new System.Drawing.Size(237, 19);
            this.chkAutoIncrement.TabIndex = 21;
            this.chkAutoIncrement.Text = "Auto Increment";
            this.chkAutoIncrement.UseVisualStyleBackColor = true;
            // 
            // cmbCashAccountName
            // 
            this.cmbCashAccountName.AddItemSeparator = ';';
            this.cmbCashAccountName.AutoCompletion = true;
            this.cmbCashAccountName.AutoDropDown = true;
            this.cmbCashAccountName.AutoSize = false;
            this.cmbCashAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCashAccountName.Caption = "";
            this.cmbCashAccountName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCashAccountName.ContentHeight = 16;
            this.cmbCashAccountName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCashAccountName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCashAccountName.EditorBackColor = System.Drawing.Color.White;
            this.cmbCashAccountName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAccountName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCashAccountName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCashAccountName.Images"))));
            this.cmbCashAccountName.Location = new System.Drawing.Point(225, 37);
            this.cmbCashAccountName.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAccountName.MaxDropDownItems = ((short)(10));
            this.cmbCashAccountName.MaxLength = 32767;
            this.cmbCashAccountName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCashAccountName.Name = "cmbCashAccountName";
            this.cmbCashAccountName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAccountName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCashAccountName.Size = new System.Drawing.Size(362, 20);
            this.cmbCashAccountName.TabIndex = 3;
            this.cmbCashAccountName.Text = "";
            this.cmbCashAccountName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAccountName.SelectionChangeCommitted += new System.EventHandler(this.cmbCashAccountName_SelectionChangeCommitted);
            this.cmbCashAccountName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashAccountName_KeyPress);
            this.cmbCashAccountName.PropBag = resources.GetString("cmbCashAccountName.PropBag");
            // 
            // cmbCashAccountNumber
            // 
            this.cmbCashAccountNumber.AddItemSeparator = ';';
            this.cmbCashAccountNumber.AutoCompletion = true;
            this.cmbCashAccountNumber.AutoDropDown = true;
            this.cmbCashAccountNumber.AutoSize = false;
            this.cmbCashAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCashAccountNumber.Caption = "";
            this.cmbCashAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCashAccountNumber.ContentHeight = 16;
            this.cmbCashAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCashAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCashAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbCashAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCashAccountNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCashAccountNumber.Images"))));
            this.cmbCashAccountNumber.Location = new System.Drawing.Point(117, 37);
            this.cmbCashAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbCashAccountNumber.MaxLength = 32767;
            this.cmbCashAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCashAccountNumber.Name = "cmbCashAccountNumber";
            this.cmbCashAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCashAccountNumber.Size = new System.Drawing.Size(102, 20);
            this.cmbCashAccountNumber.TabIndex = 2;
            this.cmbCashAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbCashAccountNumber_SelectionChangeCommitted);
            this.cmbCashAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCashAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashAccountNumber_KeyPress);
            this.cmbCashAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCashAccountNumber.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbCashAccountNumber_MouseDown);
            this.cmbCashAccountNumber.PropBag = resources.GetString("cmbCashAccountNumber.PropBag");
            // 
            // dateEditDate
            // 
            this.dateEditDate.AutoSize = false;
            this.dateEditDate.BackColor = System.Drawing.Color.White;
            this.dateEditDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEditDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateEditDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateEditDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEditDate.DisplayFormat.EmptyAsNull = true;
            this.dateEditDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEditDate.EditFormat.EmptyAsNull = true;
            this.dateEditDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEditDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEditDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.Location = new System.Drawing.Point(117, 65);
            this.dateEditDate.Name = "dateEditDate";
            this.dateEditDate.Size = new System.Drawing.Size(102, 20);
            this.dateEditDate.TabIndex = 4;
            this.dateEditDate.Tag = null;
            this.dateEditDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEditDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEditDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEditDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEditDate_DropDownClosed);
            this.dateEditDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEditDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEditDate_KeyPress);
            this.dateEditDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblCashAccount
            // 
            this.lblCashAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblCashAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAccount.Location = new System.Drawing.Point(25, 37);
            this.lblCashAccount.Name = "lblCashAccount";
            this.lblCashAccount.Size = new System.Drawing.Size(86, 20);
            this.lblCashAccount.TabIndex = 114;
            this.lblCashAccount.Text = "Cash Account";
            this.lblCashAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDate
            // 
            this.lblDate.BackColor = System.Drawing.Color.Transparent;
            this.lblDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDate.Location = new System.Drawing.Point(26, 64);
            this.lblDate.Name = "lblDate";
            this.lblDate.Size = new System.Drawing.Size(54, 20);
            this.lblDate.TabIndex = 113;
            this.lblDate.Text = "Date";
            this.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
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
            this.grdDebit.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdDebit.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdDebit.Location = new System.Drawing.Point(28, 136);
            this.grdDebit.Name = "grdDebit";
            this.grdDebit.Rows.Count = 2;
            this.grdDebit.Rows.DefaultSize = 20;
            this.grdDebit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdDebit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdDebit.ShowCursor = true;
            this.grdDebit.Size = new System.Drawing.Size(936, 255);
            this.grdDebit.StyleInfo = resources.GetString("grdDebit.StyleInfo");
            this.grdDebit.TabIndex = 115;
            this.grdDebit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdDebit.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdDebit.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdDebit.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdDebit_AfterEdit);
            this.grdDebit.Enter += new System.EventHandler(this.grdDebit_Enter);
            this.grdDebit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grdDebit_KeyPress);
            this.grdDebit.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdDebit_MouseClick);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(870, 416);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 117;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(736, 416);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 116;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblDebitTotalAmount
            // 
            this.lblDebitTotalAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblDebitTotalAmount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebitTotalAmount.ImageAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblDebitTotalAmount.Location = new System.Drawing.Point(715, 112);
            this.lblDebitTotalAmount.Name = "lblDebitTotalAmount";
            this.lblDebitTotalAmount.Size = new System.Drawing.Size(141, 20);
            this.lblDebitTotalAmount.TabIndex = 124;
            this.lblDebitTotalAmount.Text = "Total Amount:";
            this.lblDebitTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtDebitTotalAmount
            // 
            this.txtDebitTotalAmount.BackColor = System.Drawing.Color.White;
            this.txtDebitTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDebitTotalAmount.Location = new System.Drawing.Point(862, 111);
            this.txtDebitTotalAmount.Name = "txtDebitTotalAmount";
            this.txtDebitTotalAmount.ParseInfo.NumberStyle = ((C1.Win.C1Input.NumberStyleFlags)((((C1.Win.C1Input.NumberStyleFlags.AllowDecimalPoint | C1.Win.C1Input.NumberStyleFlags.AllowExponent) | C1.Win.C1Input.NumberStyleFlags.AllowLeadingSign) | C1.Win.C1Input.NumberStyleFlags.AllowLeadingWhite) | C1.Win.C1Input.NumberStyleFlags.AllowTrailingWhite));
            this.txtDebitTotalAmount.ReadOnly = true;
            this.txtDebitTotalAmount.Size = new System.Drawing.Size(102, 18);
            this.txtDebitTotalAmount.TabIndex = 123;
            this.txtDebitTotalAmount.TabStop = false;
            this.txtDebitTotalAmount.Tag = null;
            this.txtDebitTotalAmount.TextDetached = true;
            this.txtDebitTotalAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // cmbAccountNumber
            // 
            this.cmbAccountNumber.AddItemSeparator = ';';
            this.cmbAccountNumber.AutoCompletion = true;
            this.cmbAccountNumber.AutoDropDown = true;
            this.cmbAccountNumber.Caption = "";
            this.cmbAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccountNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAccountNumber.Images"))));
            this.cmbAccountNumber.Location = new System.Drawing.Point(337, 419);
            this.cmbAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbAccountNumber.MaxDropDownItems = ((short)(8));
            this.cmbAccountNumber.MaxLength = 32767;
            this.cmbAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccountNumber.Name = "cmbAccountNumber";
            this.cmbAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccountNumber.Size = new System.Drawing.Size(121, 21);
            this.cmbAccountNumber.TabIndex = 127;
            this.cmbAccountNumber.Text = "cmbAccountNumber";
            this.cmbAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbAccountNumber_SelectionChangeCommitted);
            this.cmbAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccountNumber_KeyPress);
            this.cmbAccountNumber.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccountNumber_MouseDown);
            this.cmbAccountNumber.PropBag = resources.GetString("cmbAccountNumber.PropBag");
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 23;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(466, 459);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(5));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 130;
            this.cmbDept.Text = "cmbDept";
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // cmbAccountName
            // 
            this.cmbAccountName.AddItemSeparator = ';';
            this.cmbAccountName.AutoCompletion = true;
            this.cmbAccountName.AutoDropDown = true;
            this.cmbAccountName.Caption = "";
            this.cmbAccountName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccountName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccountName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbAccountName.EditorBackColor = System.Drawing.SystemColors.Window;
            this.cmbAccountName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccountName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccountName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAccountName.Images"))));
            this.cmbAccountName.Location = new System.Drawing.Point(339, 458);
            this.cmbAccountName.MatchEntryTimeout = ((long)(2000));
            this.cmbAccountName.MaxDropDownItems = ((short)(5));
            this.cmbAccountName.MaxLength = 32767;
            this.cmbAccountName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccountName.Name = "cmbAccountName";
            this.cmbAccountName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccountName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccountName.Size = new System.Drawing.Size(121, 21);
            this.cmbAccountName.TabIndex = 129;
            this.cmbAccountName.Text = "cmbAccountName";
            this.cmbAccountName.SelectionChangeCommitted += new System.EventHandler(this.cmbAccountName_SelectionChangeCommitted);
            this.cmbAccountName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccountName_KeyPress);
            this.cmbAccountName.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccountName_MouseDown);
            this.cmbAccountName.PropBag = resources.GetString("cmbAccountName.PropBag");
            // 
            // cmbVendorId
            // 
            this.cmbVendorId.AddItemSeparator = ';';
            this.cmbVendorId.AutoCompletion = true;
            this.cmbVendorId.AutoDropDown = true;
            this.cmbVendorId.AutoSize = false;
            this.cmbVendorId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorId.Caption = "";
            this.cmbVendorId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorId.ContentHeight = 23;
            this.cmbVendorId.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorId.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorId.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbVendorId.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorId.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorId.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorId.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorId.Images"))));
            this.cmbVendorId.Location = new System.Drawing.Point(189, 419);
            this.cmbVendorId.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorId.MaxDropDownItems = ((short)(5));
            this.cmbVendorId.MaxLength = 32767;
            this.cmbVendorId.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorId.Name = "cmbVendorId";
            this.cmbVendorId.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorId.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorId.Size = new System.Drawing.Size(121, 27);
            this.cmbVendorId.TabIndex = 131;
            this.cmbVendorId.Text = "cmbVendorId";
            this.cmbVendorId.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorId.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorId_SelectionChangeCommitted);
            this.cmbVendorId.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorId_KeyPress);
            this.cmbVendorId.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorId_MouseDown);
            this.cmbVendorId.PropBag = resources.GetString("cmbVendorId.PropBag");
            // 
            // cmbVendorDescription
            // 
            this.cmbVendorDescription.AddItemSeparator = ';';
            this.cmbVendorDescription.AutoCompletion = true;
            this.cmbVendorDescription.AutoDropDown = true;
            this.cmbVendorDescription.AutoSize = false;
            this.cmbVendorDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorDescription.Caption = "";
            this.cmbVendorDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorDescription.ContentHeight = 23;
            this.cmbVendorDescription.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorDescription.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorDescription.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbVendorDescription.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorDescription.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorDescription.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorDescription.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorDescription.Images"))));
            this.cmbVendorDescription.Location = new System.Drawing.Point(189, 459);
            this.cmbVendorDescription.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorDescription.MaxDropDownItems = ((short)(5));
            this.cmbVendorDescription.MaxLength = 32767;
            this.cmbVendorDescription.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorDescription.Name = "cmbVendorDescription";
            this.cmbVendorDescription.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorDescription.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorDescription.Size = new System.Drawing.Size(121, 27);
            this.cmbVendorDescription.TabIndex = 132;
            this.cmbVendorDescription.Text = "cmbVendorDescription";
            this.cmbVendorDescription.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorDescription.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorDescription_SelectionChangeCommitted);
            this.cmbVendorDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorDescription_KeyPress);
            this.cmbVendorDescription.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorDescription_MouseDown);
            this.cmbVendorDescription.PropBag = resources.GetString("cmbVendorDescription.PropBag");
            // 
            // lblDebit
            // 
            this.lblDebit.BackColor = System.Drawing.Color.Transparent;
            this.lblDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebit.Location = new System.Drawing.Point(64, 106);
            this.lblDebit.Name = "lblDebit";
            this.lblDebit.Size = new System.Drawing.Size(121, 20);
            this.lblDebit.TabIndex = 134;
            this.lblDebit.Text = "Debit";
            this.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnDebitDelete
            // 
            this.btnDebitDelete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnDebitDelete.BackColor = System.Drawing.Color.Transparent;
            this.btnDebitDelete.FlatAppearance.BorderSize = 0;
            this.btnDebitDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnDebitDelete.Image = global::WindowsApplication_GL.Properties.Resources._24;
            this.btnDebitDelete.Location = new System.Drawing.Point(32, 103);
            this.btnDebitDelete.Name = "btnDebitDelete";
            this.btnDebitDelete.Size = new System.Drawing.Size(29, 22);
            this.btnDebitDelete.TabIndex = 133;
            this.btnDebitDelete.TabStop = false;
            this.btnDebitDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnDebitDelete.UseVisualStyleBackColor = true;
            this.btnDebitDelete.Click += new System.EventHandler(this.btnDebitDelete_Click);
            // 
            // c1ContextMenu1
            // 
            this.c1ContextMenu1.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink1});
            this.c1ContextMenu1.Name = "c1ContextMenu1";
            this.c1ContextMenu1.ShortcutText = "";
            this.c1ContextMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            // 
            // c1CommandLink1
            // 
            this.c1CommandLink1.Command = this.deleteRowFromDebit;
            // 
            // deleteRowFromDebit
            // 
            this.deleteRowFromDebit.Name = "deleteRowFromDebit";
            this.deleteRowFromDebit.ShortcutText = "";
            this.deleteRowFromDebit.Text = "Delete Row From Debit";
            // 
            // c1CommandHolder1
            // 
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu1);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromDebit);
            this.c1CommandHolder1.Owner = this;
            this.c1CommandHolder1.CommandClick += new C1.Win.C1Command.CommandClickEventHandler(this.c1CommandHolder1_CommandClick);
            // 
            // frmGlDebitQuickEntry
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ClientSize = new System.Drawing.Size(989, 476);
            this.Controls.Add(this.lblDebit);
            this.Controls.Add(this.btnDebitDelete);
            this.Controls.Add(this.cmbVendorDescription);
            this.Controls.Add(this.cmbVendorId);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbAccountName);
            this.Controls.Add(this.cmbAccountNumber);
            this.Controls.Add(this.lblDebitTotalAmount);
            this.Controls.Add(this.txtDebitTotalAmount);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.grdDebit);
            this.Controls.Add(this.cmbCashAccountName);
            this.Controls.Add(this.cmbCashAccountNumber);
            this.Controls.Add(this.dateEditDate);
            this.Controls.Add(this.lblCashAccount);
            this.Controls.Add(this.lblDate);
            this.Controls.Add(this.chkAutoIncrement);
            this.Controls.Add(this.c1InputPanel1);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGlDebitQuickEntry";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "GL Debit Quick Entry";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmGlDebitQuickEntry_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEditDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdDebit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccountName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
