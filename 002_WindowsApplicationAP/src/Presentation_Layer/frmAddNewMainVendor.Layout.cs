/*
 * Builds the two-tab vendor entry form and hooks event handlers to its inputs, grids and buttons.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewMainVendor : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Layout stays suspended until every property is set, then resumes once at the end.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAddNewMainVendor));
            this.Label15 = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.Label10 = new System.Windows.Forms.Label();
            this.Label9 = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.Label16 = new System.Windows.Forms.Label();
            this.C1DockingTabPage2 = new C1.Win.C1Command.C1DockingTabPage();
            this.label18 = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.grdCredit = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdDebit = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.Label13 = new System.Windows.Forms.Label();
            this.C1DockingTab1 = new C1.Win.C1Command.C1DockingTab();
            this.C1DockingTabPage1 = new C1.Win.C1Command.C1DockingTabPage();
            this.cmb1099 = new C1.Win.C1List.C1Combo();
            this.cmbBoxNumber = new C1.Win.C1List.C1Combo();
            this.cmbStates = new C1.Win.C1List.C1Combo();
            this.txtDiscountPercentage = new C1.Win.C1Input.C1TextBox();
            this.txtDaysDiscount = new C1.Win.C1Input.C1TextBox();
            this.txtPaymentTerms = new C1.Win.C1Input.C1TextBox();
            this.txtComments = new C1.Win.C1Input.C1TextBox();
            this.txtReferenceNumber = new C1.Win.C1Input.C1TextBox();
            this.maskedPhoneNumber = new System.Windows.Forms.MaskedTextBox();
            this.maskedZipCode = new System.Windows.Forms.MaskedTextBox();
            this.txtCity = new C1.Win.C1Input.C1TextBox();
            this.txtAddressLine2 = new C1.Win.C1Input.C1TextBox();
            this.txtAddressLine1 = new C1.Win.C1Input.C1TextBox();
            this.txtVendorName = new C1.Win.C1Input.C1TextBox();
            this.txtFederalID = new C1.Win.C1Input.C1TextBox();
            this.txtVendorID = new C1.Win.C1Input.C1TextBox();
            this.Label7 = new System.Windows.Forms.Label();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOK = new C1.Win.C1Input.C1Button();
            this.cmbAccounts = new C1.Win.C1List.C1Combo();
            this.cmbDescription = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.c1ContextMenu1 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink1 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromDebit = new C1.Win.C1Command.C1Command();
            this.c1CommandHolder1 = new C1.Win.C1Command.C1CommandHolder();
            this.c1ContextMenu2 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink2 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromCredit = new C1.Win.C1Command.C1Command();
            this.C1DockingTabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.grdCredit).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.grdDebit).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.C1DockingTab1).BeginInit();
            this.C1DockingTab1.SuspendLayout();
            this.C1DockingTabPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.cmb1099).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbBoxNumber).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbStates).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtDiscountPercentage).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtDaysDiscount).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtPaymentTerms).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtComments).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtReferenceNumber).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtCity).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtAddressLine2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtAddressLine1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtVendorName).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtFederalID).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.txtVendorID).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbAccounts).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbDescription).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbDept).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.c1CommandHolder1).BeginInit();
            this.SuspendLayout();
            // 
            // Label15
            // 
            this.Label15.AutoSize = true;
            this.Label15.BackColor = System.Drawing.Color.Transparent;
            this.Label15.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label15.Location = new System.Drawing.Point(28, 112);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(116, 15);
            this.Label15.TabIndex = 115;
            this.Label15.Text = "1099 Box Code";
            // 
            // Label14
            // 
            this.Label14.AutoSize = true;
            this.Label14.BackColor = System.Drawing.Color.Transparent;
            this.Label14.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label14.Location = new System.Drawing.Point(9, 142);
            this.Label14.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(140, 15);
            this.Label14.TabIndex = 114;
            this.Label14.Text = "Zip Code / Postal Code";
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.BackColor = System.Drawing.Color.Transparent;
            this.Label12.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label12.Location = new System.Drawing.Point(327, 308);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(90, 15);
            this.Label12.TabIndex = 58;
            this.Label12.Text = "1099 Box #:";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.BackColor = System.Drawing.Color.Transparent;
            this.Label11.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label11.Location = new System.Drawing.Point(290, 276);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(127, 15);
            this.Label11.TabIndex = 57;
            this.Label11.Text = "F/Dft for 1099 =Y";
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.BackColor = System.Drawing.Color.Transparent;
            this.Label10.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label10.Location = new System.Drawing.Point(23, 338);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(194, 15);
            this.Label10.TabIndex = 55;
            this.Label10.Text = "Based Upon Goods Received";
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.BackColor = System.Drawing.Color.Transparent;
            this.Label9.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label9.Location = new System.Drawing.Point(73, 308);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(144, 15);
            this.Label9.TabIndex = 53;
            this.Label9.Text = "% Disc if Pd within";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.BackColor = System.Drawing.Color.Transparent;
            this.Label8.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label8.Location = new System.Drawing.Point(36, 276);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(181, 15);
            this.Label8.TabIndex = 51;
            this.Label8.Text = "Days Before Payment Due";
            // 
            // Label16
            // 
            this.Label16.AutoSize = true;
            this.Label16.BackColor = System.Drawing.Color.Transparent;
            this.Label16.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.Label16.Location = new System.Drawing.Point(9, 200);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(144, 15);
            this.Label16.TabIndex = 11;
            this.Label16.Text = "Associated Vendors:";
            // 
            // C1DockingTabPage2
            // 
            this.C1DockingTabPage2.Controls.Add(this.label18);
            this.C1DockingTabPage2.Controls.Add(this.label17);
            this.C1DockingTabPage2.Controls.Add(this.grdCredit);
            this.C1DockingTabPage2.Controls.Add(this.grdDebit);
            this.C1DockingTabPage2.Controls.Add(this.Label16);
            this.C1DockingTabPage2.Controls.Add(this.Label13);
            this.C1DockingTabPage2.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.C1DockingTabPage2.Location = new System.Drawing.Point(1, 25);
            this.C1DockingTabPage2.Name = "C1DockingTabPage2";
            this.C1DockingTabPage2.Size = new System.Drawing.Size(544, 389);
            this.C1DockingTabPage2.TabIndex = 0;
            this.C1DockingTabPage2.TabStop = false;
            this.C1DockingTabPage2.Text = "Miscellaneous";
            // 
            // label18
            // 
            this.label18.BackColor = System.Drawing.Color.Transparent;
            this.label18.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.label18.ForeColor = System.Drawing.SystemColors.ButtonShadow;
            this.label18.Location = new System.Drawing.Point(178, 200);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(234, 15);
            this.label18.TabIndex = 106;
            this.label18.Text = "[F5] Detail of Credit";
            // 
            // label17
            // 
            this.label17.BackColor = System.Drawing.Color.Transparent;
            this.label17.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.label17.ForeColor = System.Drawing.SystemColors.ButtonShadow;
            this.label17.Location = new System.Drawing.Point(178, 11);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(234, 15);
            this.label17.TabIndex = 105;
            this.label17.Text = "[F5] Detail of Debit";
            // 
            // grdCredit
            // 
            this.grdCredit.AllowAddNew = true;
            this.grdCredit.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdCredit.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdCredit.AutoGenerateColumns = false;
            this.grdCredit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdCredit.ColumnInfo = resources.GetString("grdCredit.ColumnInfo");
            this.grdCredit.ExtendLastCol = true;
            this.grdCredit.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdCredit.Font = new System.Drawing.Font("Tahoma", 9F);
            this.grdCredit.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdCredit.Location = new System.Drawing.Point(3, 218);
            this.grdCredit.Name = "grdCredit";
            this.grdCredit.Rows.Count = 2;
            this.grdCredit.Rows.DefaultSize = 20;
            this.grdCredit.ScrollBars = ScrollBars.Vertical;
            this.grdCredit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCredit.ShowCursor = true;
            this.grdCredit.Size = new System.Drawing.Size(532, 156);
            this.grdCredit.StyleInfo = resources.GetString("grdCredit.StyleInfo");
            this.grdCredit.TabIndex = 104;
            this.grdCredit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdCredit.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grd_AfterEdit);
            this.grdCredit.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdCredit_MouseClick);
            // 
            // grdDebit
            // 
            this.grdDebit.AllowAddNew = true;
            this.grdDebit.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdDebit.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdDebit.AutoGenerateColumns = false;
            this.grdDebit.BackColor = System.Drawing.Color.White;
            this.grdDebit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdDebit.ColumnInfo = resources.GetString("grdDebit.ColumnInfo");
            this.grdDebit.ExtendLastCol = true;
            this.grdDebit.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdDebit.Font = new System.Drawing.Font("Tahoma", 9F);
            this.grdDebit.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdDebit.Location = new System.Drawing.Point(3, 29);
            this.grdDebit.Name = "grdDebit";
            this.grdDebit.Rows.Count = 2;
            this.grdDebit.Rows.DefaultSize = 20;
            this.grdDebit.ScrollBars = ScrollBars.Vertical;
            this.grdDebit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdDebit.ShowCursor = true;
            this.grdDebit.Size = new System.Drawing.Size(532, 156);
            this.grdDebit.StyleInfo = resources.GetString("grdDebit.StyleInfo");
            this.grdDebit.TabIndex = 103;
            this.grdDebit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdDebit.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdDebit.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdDebit.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grd_AfterEdit);
            this.grdDebit.Enter += new System.EventHandler(this.grdDebit_Enter);
            this.grdDebit.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdDebit_MouseClick);
            // 
            // Label13
            // 
            this.Label13.AutoSize = true;
            this.Label13.BackColor = System.Drawing.Color.Transparent;
            this.Label13.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.Label13.Location = new System.Drawing.Point(9, 11);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(141, 15);
            this.Label13.TabIndex = 0;
            this.Label13.Text = "Associated Account(s):";
            // 
            // C1DockingTab1
            // 
            this.C1DockingTab1.Controls.Add(this.C1DockingTabPage1);
            this.C1DockingTab1.Controls.Add(this.C1DockingTabPage2);
            this.C1DockingTab1.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.C1DockingTab1.Location = new System.Drawing.Point(13, 12);
            this.C1DockingTab1.Name = "C1DockingTab1";
            this.C1DockingTab1.Size = new System.Drawing.Size(546, 415);
            this.C1DockingTab1.TabIndex = 3;
            this.C1DockingTab1.TabsSpacing = 5;
            this.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007;
            this.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue;
            // 
            // C1DockingTabPage1
            // 
            this.C1DockingTabPage1.Controls.Add(this.cmb1099);
            this.C1DockingTabPage1.Controls.Add(this.cmbBoxNumber);
            this.C1DockingTabPage1.Controls.Add(this.cmbStates);
            this.C1DockingTabPage1.Controls.Add(this.txtDiscountPercentage);
            this.C1DockingTabPage1.Controls.Add(this.txtDaysDiscount);
            this.C1DockingTabPage1.Controls.Add(this.txtPaymentTerms);
            this.C1DockingTabPage1.Controls.Add(this.txtComments);
            this.C1DockingTabPage1.Controls.Add(this.txtReferenceNumber);
            this.C1DockingTabPage1.Controls.Add(this.maskedPhoneNumber);
            this.C1DockingTabPage1.Controls.Add(this.maskedZipCode);
            this.C1DockingTabPage1.Controls.Add(this.txtCity);
            this.C1DockingTabPage1.Controls.Add(this.txtAddressLine2);
            this.C1DockingTabPage1.Controls.Add(this.txtAddressLine1);
            this.C1DockingTabPage1.Controls.Add(this.txtVendorName);
            this.C1DockingTabPage1.Controls.Add(this.txtFederalID);
            this.C1DockingTabPage1.Controls.Add(this.txtVendorID);
            this.C1DockingTabPage1.Controls.Add(this.Label15);
            this.C1DockingTabPage1.Controls.Add(this.Label14);
            this.C1DockingTabPage1.Controls.Add(this.Label12);
            this.C1DockingTabPage1.Controls.Add(this.Label11);
            this.C1DockingTabPage1.Controls.Add(this.Label10);
            this.C1DockingTabPage1.Controls.Add(this.Label9);
            this.C1DockingTabPage1.Controls.Add(this.Label8);
            this.C1DockingTabPage1.Controls.Add(this.Label7);
            this.C1DockingTabPage1.Controls.Add(this.Label5);
            this.C1DockingTabPage1.Controls.Add(this.Label6);
            this.C1DockingTabPage1.Controls.Add(this.Label3);
            this.C1DockingTabPage1.Controls.Add(this.Label1);
            this.C1DockingTabPage1.Controls.Add(this.Label4);
            this.C1DockingTabPage1.Controls.Add(this.Label2);
            this.C1DockingTabPage1.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.C1DockingTabPage1.Location = new System.Drawing.Point(1, 25);
            this.C1DockingTabPage1.Name = "C1DockingTabPage1";
            this.C1DockingTabPage1.Size = new System.Drawing.Size(544, 389);
            this.C1DockingTabPage1.TabIndex = 0;
            this.C1DockingTabPage1.TabStop = false;
            this.C1DockingTabPage1.Text = "Main";
            // 
            // cmb1099
            // 
            this.cmb1099.AddItemSeparator = ';';
            this.cmb1099.AutoCompletion = true;
            this.cmb1099.AutoDropDown = true;
            this.cmb1099.AutoSize = false;
            this.cmb1099.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmb1099.Caption = "";
            this.cmb1099.CharacterCasing = CharacterCasing.Normal;
            this.cmb1099.ColumnHeaders = false;
            this.cmb1099.ContentHeight = 17;
            this.cmb1099.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmb1099.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmb1099.EditorBackColor = System.Drawing.Color.White;
            this.cmb1099.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmb1099.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmb1099.Images.Add((System.Drawing.Image)resources.GetObject("resource.Images"));
            this.cmb1099.Location = new System.Drawing.Point(427, 276);
            this.cmb1099.MatchEntryTimeout = (long)2000;
            this.cmb1099.MaxDropDownItems = (short)10;
            this.cmb1099.MaxLength = 32767;
            this.cmb1099.MouseCursor = Cursors.Default;
            this.cmb1099.Name = "cmb1099";
            this.cmb1099.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmb1099.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmb1099.Size = new System.Drawing.Size(99, 21);
            this.cmb1099.TabIndex = 14;
            this.cmb1099.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmb1099.SelectionChangeCommitted += new System.EventHandler(this.cmb1099_SelectionChangeCommitted);
            this.cmb1099.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmb1099.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmb1099_KeyPress);
            this.cmb1099.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmb1099.PropBag = resources.GetString("cmb1099.PropBag");
            // 
            // cmbBoxNumber
            // 
            this.cmbBoxNumber.AddItemSeparator = ';';
            this.cmbBoxNumber.AutoCompletion = true;
            this.cmbBoxNumber.AutoDropDown = true;
            this.cmbBoxNumber.AutoSize = false;
            this.cmbBoxNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbBoxNumber.Caption = "";
            this.cmbBoxNumber.CharacterCasing = CharacterCasing.Normal;
            this.cmbBoxNumber.ColumnHeaders = false;
            this.cmbBoxNumber.ContentHeight = 17;
            this.cmbBoxNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbBoxNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbBoxNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbBoxNumber.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbBoxNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbBoxNumber.Enabled = false;
            this.cmbBoxNumber.Images.Add((System.Drawing.Image)resources.GetObject("resource.Images1"));
            this.cmbBoxNumber.Location = new System.Drawing.Point(428, 308);
            this.cmbBoxNumber.MatchEntryTimeout = (long)2000;
            this.cmbBoxNumber.MaxDropDownItems = (short)10;
            this.cmbBoxNumber.MaxLength = 32767;
            this.cmbBoxNumber.MouseCursor = Cursors.Default;
            this.cmbBoxNumber.Name = "cmbBoxNumber";
            this.cmbBoxNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbBoxNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbBoxNumber.Size = new System.Drawing.Size(99, 21);
            this.cmbBoxNumber.TabIndex = 15;
            this.cmbBoxNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbBoxNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbBoxNumber_SelectionChangeCommitted);
            this.cmbBoxNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbBoxNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbBoxNumber_KeyPress);
            this.cmbBoxNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbBoxNumber.PropBag = resources.GetString("cmbBoxNumber.PropBag");
            // 
            // cmbStates
            // 
            this.cmbStates.AddItemSeparator = ';';
            this.cmbStates.AutoCompletion = true;
            this.cmbStates.AutoDropDown = true;
            this.cmbStates.AutoSize = false;
            this.cmbStates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbStates.Caption = "";
            this.cmbStates.CharacterCasing = CharacterCasing.Normal;
            this.cmbStates.ColumnHeaders = false;
            this.cmbStates.ContentHeight = 17;
            this.cmbStates.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbStates.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbStates.EditorBackColor = System.Drawing.Color.White;
            this.cmbStates.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbStates.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbStates.Images.Add((System.Drawing.Image)resources.GetObject("resource.Images2"));
            this.cmbStates.Location = new System.Drawing.Point(343, 139);
            this.cmbStates.MatchEntryTimeout = (long)2000;
            this.cmbStates.MaxDropDownItems = (short)10;
            this.cmbStates.MaxLength = 32767;
            this.cmbStates.MouseCursor = Cursors.Default;
            this.cmbStates.Name = "cmbStates";
            this.cmbStates.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbStates.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbStates.Size = new System.Drawing.Size(65, 21);
            this.cmbStates.TabIndex = 6;
            this.cmbStates.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbStates.SelectionChangeCommitted += new System.EventHandler(this.cmbStates_SelectionChangeCommitted);
            this.cmbStates.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbStates.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbStates_KeyPress);
            this.cmbStates.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbStates.PropBag = resources.GetString("cmbStates.PropBag");
            // 
            // txtDiscountPercentage
            // 
            this.txtDiscountPercentage.AutoSize = false;
            this.txtDiscountPercentage.Location = new System.Drawing.Point(227, 308);
            this.txtDiscountPercentage.Name = "txtDiscountPercentage";
            this.txtDiscountPercentage.Size = new System.Drawing.Size(48, 21);
            this.txtDiscountPercentage.TabIndex = 12;
            this.txtDiscountPercentage.Tag = null;
            this.txtDiscountPercentage.TextDetached = true;
            this.txtDiscountPercentage.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtDiscountPercentage.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtDiscountPercentage.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtDiscountPercentage_KeyPress);
            this.txtDiscountPercentage.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtDaysDiscount
            // 
            this.txtDaysDiscount.AutoSize = false;
            this.txtDaysDiscount.Location = new System.Drawing.Point(227, 338);
            this.txtDaysDiscount.Name = "txtDaysDiscount";
            this.txtDaysDiscount.Size = new System.Drawing.Size(48, 21);
            this.txtDaysDiscount.TabIndex = 13;
            this.txtDaysDiscount.Tag = null;
            this.txtDaysDiscount.TextDetached = true;
            this.txtDaysDiscount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtDaysDiscount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtDaysDiscount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtDaysDiscount_KeyPress);
            this.txtDaysDiscount.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtPaymentTerms
            // 
            this.txtPaymentTerms.AutoSize = false;
            this.txtPaymentTerms.Location = new System.Drawing.Point(227, 276);
            this.txtPaymentTerms.Name = "txtPaymentTerms";
            this.txtPaymentTerms.Size = new System.Drawing.Size(48, 21);
            this.txtPaymentTerms.TabIndex = 11;
            this.txtPaymentTerms.Tag = null;
            this.txtPaymentTerms.TextDetached = true;
            this.txtPaymentTerms.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtPaymentTerms.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtPaymentTerms.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtPaymentTerms_KeyPress);
            this.txtPaymentTerms.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtComments
            // 
            this.txtComments.AutoSize = false;
            this.txtComments.Location = new System.Drawing.Point(168, 232);
            this.txtComments.Name = "txtComments";
            this.txtComments.Size = new System.Drawing.Size(358, 21);
            this.txtComments.TabIndex = 10;
            this.txtComments.Tag = null;
            this.txtComments.TextDetached = true;
            this.txtComments.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtComments.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtComments.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtComments_KeyPress);
            this.txtComments.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtReferenceNumber
            // 
            this.txtReferenceNumber.AutoSize = false;
            this.txtReferenceNumber.Location = new System.Drawing.Point(168, 205);
            this.txtReferenceNumber.Name = "txtReferenceNumber";
            this.txtReferenceNumber.Size = new System.Drawing.Size(191, 21);
            this.txtReferenceNumber.TabIndex = 9;
            this.txtReferenceNumber.Tag = null;
            this.txtReferenceNumber.TextDetached = true;
            this.txtReferenceNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtReferenceNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtReferenceNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtReferenceNumber_KeyPress);
            this.txtReferenceNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // maskedPhoneNumber
            // 
            this.maskedPhoneNumber.Location = new System.Drawing.Point(168, 177);
            this.maskedPhoneNumber.Mask = "000-000-0000";
            this.maskedPhoneNumber.Name = "maskedPhoneNumber";
            this.maskedPhoneNumber.Size = new System.Drawing.Size(116, 21);
            this.maskedPhoneNumber.TabIndex = 8;
            this.maskedPhoneNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.maskedPhoneNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.maskedPhoneNumber_KeyPress);
            this.maskedPhoneNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // maskedZipCode
            // 
            this.maskedZipCode.Location = new System.Drawing.Point(414, 139);
            this.maskedZipCode.Mask = "00000-9999";
            this.maskedZipCode.Name = "maskedZipCode";
            this.maskedZipCode.Size = new System.Drawing.Size(112, 21);
            this.maskedZipCode.TabIndex = 7;
            this.maskedZipCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.maskedZipCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.maskedZipCode_KeyPress);
            this.maskedZipCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtCity
            // 
            this.txtCity.AutoSize = false;
            this.txtCity.Location = new System.Drawing.Point(156, 139);
            this.txtCity.Name = "txtCity";
            this.txtCity.Size = new System.Drawing.Size(182, 21);
            this.txtCity.TabIndex = 5;
            this.txtCity.Tag = null;
            this.txtCity.TextDetached = true;
            this.txtCity.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCity.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCity.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCity_KeyPress);
            this.txtCity.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtAddressLine2
            // 
            this.txtAddressLine2.AutoSize = false;
            this.txtAddressLine2.Location = new System.Drawing.Point(156, 109);
            this.txtAddressLine2.Name = "txtAddressLine2";
            this.txtAddressLine2.Size = new System.Drawing.Size(371, 21);
            this.txtAddressLine2.TabIndex = 4;
            this.txtAddressLine2.Tag = null;
            this.txtAddressLine2.TextDetached = true;
            this.txtAddressLine2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAddressLine2.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAddressLine2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAddressLine2_KeyPress);
            this.txtAddressLine2.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtAddressLine1
            // 
            this.txtAddressLine1.AutoSize = false;
            this.txtAddressLine1.Location = new System.Drawing.Point(156, 80);
            this.txtAddressLine1.Name = "txtAddressLine1";
            this.txtAddressLine1.Size = new System.Drawing.Size(371, 21);
            this.txtAddressLine1.TabIndex = 3;
            this.txtAddressLine1.Tag = null;
            this.txtAddressLine1.TextDetached = true;
            this.txtAddressLine1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAddressLine1.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAddressLine1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAddressLine1_KeyPress);
            this.txtAddressLine1.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtVendorName
            // 
            this.txtVendorName.AutoSize = false;
            this.txtVendorName.Location = new System.Drawing.Point(98, 49);
            this.txtVendorName.Name = "txtVendorName";
            this.txtVendorName.Size = new System.Drawing.Size(428, 21);
            this.txtVendorName.TabIndex = 2;
            this.txtVendorName.Tag = null;
            this.txtVendorName.TextDetached = true;
            this.txtVendorName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtVendorName.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtVendorName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtVendorName_KeyPress);
            this.txtVendorName.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtFederalID
            // 
            this.txtFederalID.AutoSize = false;
            this.txtFederalID.Location = new System.Drawing.Point(395, 23);
            this.txtFederalID.Name = "txtFederalID";
            this.txtFederalID.Size = new System.Drawing.Size(131, 21);
            this.txtFederalID.TabIndex = 1;
            this.txtFederalID.Tag = null;
            this.txtFederalID.TextDetached = true;
            this.txtFederalID.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtFederalID.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtFederalID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtFederalID_KeyPress);
            this.txtFederalID.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtVendorID
            // 
            this.txtVendorID.AutoSize = false;
            this.txtVendorID.Location = new System.Drawing.Point(98, 22);
            this.txtVendorID.Name = "txtVendorID";
            this.txtVendorID.Size = new System.Drawing.Size(112, 21);
            this.txtVendorID.TabIndex = 0;
            this.txtVendorID.Tag = null;
            this.txtVendorID.TextDetached = true;
            this.txtVendorID.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtVendorID.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtVendorID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtVendorID_KeyPress);
            this.txtVendorID.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.BackColor = System.Drawing.Color.Transparent;
            this.Label7.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label7.Location = new System.Drawing.Point(71, 235);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(79, 15);
            this.Label7.TabIndex = 49;
            this.Label7.Text = "Comments";
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.BackColor = System.Drawing.Color.Transparent;
            this.Label5.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label5.Location = new System.Drawing.Point(43, 181);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(107, 15);
            this.Label5.TabIndex = 45;
            this.Label5.Text = "Phone/Fax Num:";
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.BackColor = System.Drawing.Color.Transparent;
            this.Label6.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label6.Location = new System.Drawing.Point(18, 208);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(132, 15);
            this.Label6.TabIndex = 47;
            this.Label6.Text = "Reference Number:";
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.BackColor = System.Drawing.Color.Transparent;
            this.Label3.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label3.Location = new System.Drawing.Point(29, 82);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(116, 15);
            this.Label3.TabIndex = 28;
            this.Label3.Text = "Address Line 1:";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.BackColor = System.Drawing.Color.Transparent;
            this.Label1.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label1.Location = new System.Drawing.Point(18, 25);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(74, 15);
            this.Label1.TabIndex = 38;
            this.Label1.Text = "Vendor ID:";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.BackColor = System.Drawing.Color.Transparent;
            this.Label4.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label4.Location = new System.Drawing.Point(271, 25);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(110, 15);
            this.Label4.TabIndex = 43;
            this.Label4.Text = "Federal ID/SS #:";
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.BackColor = System.Drawing.Color.Transparent;
            this.Label2.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.Label2.Location = new System.Drawing.Point(38, 52);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(49, 15);
            this.Label2.TabIndex = 39;
            this.Label2.Text = "Name:";
            // 
            // btnClose
            // 
            this.btnClose.DialogResult = DialogResult.Cancel;
            this.btnClose.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnClose.Location = new System.Drawing.Point(448, 433);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 16;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOK
            // 
            this.btnOK.DialogResult = DialogResult.OK;
            this.btnOK.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnOK.Location = new System.Drawing.Point(332, 433);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(110, 35);
            this.btnOK.TabIndex = 15;
            this.btnOK.Text = "Ok";
            this.btnOK.UseVisualStyleBackColor = true;
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // cmbAccounts
            // 
            this.cmbAccounts.AddItemSeparator = ';';
            this.cmbAccounts.AutoCompletion = true;
            this.cmbAccounts.AutoDropDown = true;
            this.cmbAccounts.Caption = "";
            this.cmbAccounts.CharacterCasing = CharacterCasing.Normal;
            this.cmbAccounts.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccounts.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbAccounts.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccounts.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbAccounts.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccounts.Images.Add((System.Drawing.Image)resources.GetObject("resource.Images3"));
            this.cmbAccounts.Location = new System.Drawing.Point(14, 447);
            this.cmbAccounts.MatchEntryTimeout = (long)2000;
            this.cmbAccounts.MaxDropDownItems = (short)8;
            this.cmbAccounts.MaxLength = 32767;
            this.cmbAccounts.MouseCursor = Cursors.Default;
            this.cmbAccounts.Name = "cmbAccounts";
            this.cmbAccounts.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccounts.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccounts.Size = new System.Drawing.Size(121, 21);
            this.cmbAccounts.TabIndex = 127;
            this.cmbAccounts.Text = "  | Account Owner\r\nAR A/R\r\nAP A/P\r\n";
            this.cmbAccounts.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccounts.SelectionChangeCommitted += new System.EventHandler(this.cmbAccounts_SelectionChangeCommitted);
            this.cmbAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccounts_KeyPress);
            this.cmbAccounts.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccounts_MouseDown);
            this.cmbAccounts.PropBag = resources.GetString("cmbAccounts.PropBag");
            // 
            // cmbDescription
            // 
            this.cmbDescription.AddItemSeparator = ';';
            this.cmbDescription.AutoCompletion = true;
            this.cmbDescription.AutoDropDown = true;
            this.cmbDescription.Caption = "";
            this.cmbDescription.CharacterCasing = CharacterCasing.Normal;
            this.cmbDescription.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDescription.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbDescription.EditorBackColor = System.Drawing.SystemColors.Window;
            this.cmbDescription.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbDescription.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDescription.Images.Add((System.Drawing.Image)resources.GetObject("resource.Images4"));
            this.cmbDescription.Location = new System.Drawing.Point(12, 426);
            this.cmbDescription.MatchEntryTimeout = (long)2000;
            this.cmbDescription.MaxDropDownItems = (short)5;
            this.cmbDescription.MaxLength = 32767;
            this.cmbDescription.MouseCursor = Cursors.Default;
            this.cmbDescription.Name = "cmbDescription";
            this.cmbDescription.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDescription.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDescription.Size = new System.Drawing.Size(121, 21);
            this.cmbDescription.TabIndex = 128;
            this.cmbDescription.Text = "Not acceptable for 1099\r\nWithhold 20% for 1099\r\nPayment Facilitator";
            this.cmbDescription.SelectionChangeCommitted += new System.EventHandler(this.cmbDescription_SelectionChangeCommitted);
            this.cmbDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDescription_KeyPress);
            this.cmbDescription.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDescription_MouseDown);
            this.cmbDescription.PropBag = resources.GetString("cmbDescription.PropBag");
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoDropDown = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 23;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add((System.Drawing.Image)resources.GetObject("resource.Images5"));
            this.cmbDept.Location = new System.Drawing.Point(195, 447);
            this.cmbDept.MatchEntryTimeout = (long)2000;
            this.cmbDept.MaxDropDownItems = (short)5;
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 129;
            this.cmbDept.Text = "11 | AP A/P\r\n13 | AP A/P-Home Office\r\n15 | AP A/P - Misc.\r\n45 | Payroll Deductio" +
    "ns/contr";
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // c1ContextMenu1
            // 
            this.c1ContextMenu1.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink1});
            this.c1ContextMenu1.Name = "c1ContextMenu1";
            this.c1ContextMenu1.ShortcutText = "";
            this.c1ContextMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Windows7;
            // 
            // c1CommandLink1
            // 
            this.c1CommandLink1.Command = this.deleteRowFromDebit;
            this.c1CommandLink1.Text = "Delete Row";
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
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu2);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromDebit);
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
            this.c1ContextMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Windows7;
            // 
            // c1CommandLink2
            // 
            this.c1CommandLink2.Command = this.deleteRowFromCredit;
            this.c1CommandLink2.Text = "Delete Row";
            // 
            // deleteRowFromCredit
            // 
            this.deleteRowFromCredit.Name = "deleteRowFromCredit";
            this.deleteRowFromCredit.ShortcutText = "";
            this.deleteRowFromCredit.Text = "Delete Row";
            // 
            // frmAddNewMainVendor
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(572, 480);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbDescription);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.C1DockingTab1);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOK);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAddNewMainVendor";
            this.ShowIcon = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Add New Vendor";
            this.C1DockingTabPage2.ResumeLayout(false);
            this.C1DockingTabPage2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.grdCredit).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.grdDebit).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.C1DockingTab1).EndInit();
            this.C1DockingTab1.ResumeLayout(false);
            this.C1DockingTabPage1.ResumeLayout(false);
            this.C1DockingTabPage1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.cmb1099).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbBoxNumber).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbStates).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtDiscountPercentage).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtDaysDiscount).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtPaymentTerms).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtComments).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtReferenceNumber).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtCity).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtAddressLine2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtAddressLine1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtVendorName).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtFederalID).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtVendorID).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbAccounts).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbDescription).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.cmbDept).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.c1CommandHolder1).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
