using System;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using ES = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAPEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAddNewAPEntries));
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblItemDescription = new System.Windows.Forms.Label();
            this.lblRecurringPayable = new System.Windows.Forms.Label();
            this.lblDueDate = new System.Windows.Forms.Label();
            this.lblInvoiceDate = new System.Windows.Forms.Label();
            this.lblInvoiceNo = new System.Windows.Forms.Label();
            this.lblIdName = new System.Windows.Forms.Label();
            this.cmbVendorCode = new C1.Win.C1List.C1Combo();
            this.cmbVendorName = new C1.Win.C1List.C1Combo();
            this.txtInvoiceNumber = new C1.Win.C1Input.C1TextBox();
            this.invoiceDueDate = new C1.Win.C1Input.C1DateEdit();
            this.invoiceDate = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxRecurring = new C1.Win.C1Input.C1CheckBox();
            this.txtItemDescription = new C1.Win.C1Input.C1TextBox();
            this.c1InputPanel2 = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.grd = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblDebit = new System.Windows.Forms.Label();
            this.txtAddress = new C1.Win.C1Input.C1TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblVendorId = new System.Windows.Forms.Label();
            this.lblAmount = new System.Windows.Forms.Label();
            this.lblTotalAmount = new System.Windows.Forms.Label();
            this.txtTotalAmount = new C1.Win.C1Input.C1TextBox();
            this.cmbAccounts = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.cmbDescription = new C1.Win.C1List.C1Combo();
            this.lblReferenceNo = new System.Windows.Forms.Label();
            this.lblOrderedBy = new System.Windows.Forms.Label();
            this.txtReferenceNo = new C1.Win.C1Input.C1TextBox();
            this.txtOrderedBy = new C1.Win.C1Input.C1TextBox();
            this.lblLastEntryVendor = new System.Windows.Forms.Label();
            this.lblLastEntryTotal = new System.Windows.Forms.Label();
            this.btnDebitDelete = new C1.Win.C1Input.C1Button();
            this.c1ContextMenu1 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink1 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromDebit = new C1.Win.C1Command.C1Command();
            this.c1CommandHolder1 = new C1.Win.C1Command.C1CommandHolder();
            this.c1ContextMenu2 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink2 = new C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromCredit = new C1.Win.C1Command.C1Command();
            this.lblChangeVendorInformation = new System.Windows.Forms.Label();
            this.lblDebitDeleteInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInvoiceNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.invoiceDueDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.invoiceDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtItemDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grd)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddress)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReferenceNo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOrderedBy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).BeginInit();
            this.SuspendLayout();
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font(ES.eHJNYN113(161634), 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(11, 14);
            this.c1InputPanel1.Name = ES.eHJNYN113(161654);
            this.c1InputPanel1.Size = new System.Drawing.Size(744, 219);
            this.c1InputPanel1.TabIndex = 11;
            // 
            // lblItemDescription
            // 
            this.lblItemDescription.AutoSize = true;
            this.lblItemDescription.BackColor = System.Drawing.Color.Transparent;
            this.lblItemDescription.Font = new System.Drawing.Font(ES.eHJNYN113(161684), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblItemDescription.Location = new System.Drawing.Point(28, 134);
            this.lblItemDescription.Name = ES.eHJNYN113(161728);
            this.lblItemDescription.Size = new System.Drawing.Size(96, 15);
            this.lblItemDescription.TabIndex = 32;
            this.lblItemDescription.Text = ES.eHJNYN113(161768);
            // 
            // lblRecurringPayable
            // 
            this.lblRecurringPayable.AutoSize = true;
            this.lblRecurringPayable.BackColor = System.Drawing.Color.Transparent;
            this.lblRecurringPayable.Font = new System.Drawing.Font(ES.eHJNYN113(161804), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblRecurringPayable.Location = new System.Drawing.Point(28, 187);
            this.lblRecurringPayable.Name = ES.eHJNYN113(161848);
            this.lblRecurringPayable.Size = new System.Drawing.Size(108, 15);
            this.lblRecurringPayable.TabIndex = 33;
            this.lblRecurringPayable.Text = ES.eHJNYN113(161890);
            // 
            // lblDueDate
            // 
            this.lblDueDate.AutoSize = true;
            this.lblDueDate.BackColor = System.Drawing.Color.Transparent;
            this.lblDueDate.Font = new System.Drawing.Font(ES.eHJNYN113(161928), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDueDate.Location = new System.Drawing.Point(27, 107);
            this.lblDueDate.Name = ES.eHJNYN113(161972);
            this.lblDueDate.Size = new System.Drawing.Size(132, 15);
            this.lblDueDate.TabIndex = 34;
            this.lblDueDate.Text = ES.eHJNYN113(161996);
            // 
            // lblInvoiceDate
            // 
            this.lblInvoiceDate.AutoSize = true;
            this.lblInvoiceDate.BackColor = System.Drawing.Color.Transparent;
            this.lblInvoiceDate.Font = new System.Drawing.Font(ES.eHJNYN113(162042), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvoiceDate.Location = new System.Drawing.Point(27, 81);
            this.lblInvoiceDate.Name = ES.eHJNYN113(162086);
            this.lblInvoiceDate.Size = new System.Drawing.Size(147, 15);
            this.lblInvoiceDate.TabIndex = 35;
            this.lblInvoiceDate.Text = ES.eHJNYN113(162118);
            // 
            // lblInvoiceNo
            // 
            this.lblInvoiceNo.AutoSize = true;
            this.lblInvoiceNo.BackColor = System.Drawing.Color.Transparent;
            this.lblInvoiceNo.Font = new System.Drawing.Font(ES.eHJNYN113(162172), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvoiceNo.Location = new System.Drawing.Point(27, 55);
            this.lblInvoiceNo.Name = ES.eHJNYN113(162216);
            this.lblInvoiceNo.Size = new System.Drawing.Size(93, 15);
            this.lblInvoiceNo.TabIndex = 36;
            this.lblInvoiceNo.Text = ES.eHJNYN113(162244);
            // 
            // lblIdName
            // 
            this.lblIdName.AutoSize = true;
            this.lblIdName.BackColor = System.Drawing.Color.Transparent;
            this.lblIdName.Font = new System.Drawing.Font(ES.eHJNYN113(162276), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblIdName.Location = new System.Drawing.Point(27, 29);
            this.lblIdName.Name = ES.eHJNYN113(162320);
            this.lblIdName.Size = new System.Drawing.Size(96, 15);
            this.lblIdName.TabIndex = 37;
            this.lblIdName.Text = ES.eHJNYN113(162342);
            // 
            // cmbVendorCode
            // 
            this.cmbVendorCode.AddItemSeparator = ';';
            this.cmbVendorCode.AutoCompletion = true;
            this.cmbVendorCode.AutoDropDown = true;
            this.cmbVendorCode.AutoSize = false;
            this.cmbVendorCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorCode.Caption = "";
            this.cmbVendorCode.CaptionHeight = 23;
            this.cmbVendorCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorCode.ColumnCaptionHeight = 23;
            this.cmbVendorCode.ColumnFooterHeight = 23;
            this.cmbVendorCode.ContentHeight = 16;
            this.cmbVendorCode.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorCode.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorCode.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorCode.EditorFont = new System.Drawing.Font(ES.eHJNYN113(162374), 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorCode.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorCode.Font = new System.Drawing.Font(ES.eHJNYN113(162418), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorCode.Images.Add(((System.Drawing.Image)(resources.GetObject(ES.eHJNYN113(162462)))));
            this.cmbVendorCode.ItemHeight = 21;
            this.cmbVendorCode.Location = new System.Drawing.Point(185, 30);
            this.cmbVendorCode.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorCode.MaxDropDownItems = ((short)(10));
            this.cmbVendorCode.MaxLength = 32767;
            this.cmbVendorCode.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorCode.Name = ES.eHJNYN113(162506);
            this.cmbVendorCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorCode.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorCode.Size = new System.Drawing.Size(124, 20);
            this.cmbVendorCode.TabIndex = 0;
            this.cmbVendorCode.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorCode.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorCode_SelectionChangeCommitted);
            this.cmbVendorCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorCode_KeyPress);
            this.cmbVendorCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorCode.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorCode_MouseDown);
            this.cmbVendorCode.PropBag = resources.GetString(ES.eHJNYN113(162536));
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoDropDown = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorName.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new System.Drawing.Font(ES.eHJNYN113(162582), 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((System.Drawing.Image)(resources.GetObject(ES.eHJNYN113(162626)))));
            this.cmbVendorName.Location = new System.Drawing.Point(311, 31);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = ES.eHJNYN113(162670);
            this.cmbVendorName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(434, 20);
            this.cmbVendorName.TabIndex = 1;
            this.cmbVendorName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorName_KeyPress);
            this.cmbVendorName.Leave += new System.EventHandler(this.cmbVendorName_Leave);
            this.cmbVendorName.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorName_MouseDown);
            this.cmbVendorName.PropBag = resources.GetString(ES.eHJNYN113(162700));
            // 
            // txtInvoiceNumber
            // 
            this.txtInvoiceNumber.AutoSize = false;
            this.txtInvoiceNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtInvoiceNumber.Font = new System.Drawing.Font(ES.eHJNYN113(162746), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtInvoiceNumber.Location = new System.Drawing.Point(185, 56);
            this.txtInvoiceNumber.Name = ES.eHJNYN113(162790);
            this.txtInvoiceNumber.Size = new System.Drawing.Size(124, 20);
            this.txtInvoiceNumber.TabIndex = 2;
            this.txtInvoiceNumber.Tag = null;
            this.txtInvoiceNumber.TextDetached = true;
            this.txtInvoiceNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtInvoiceNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtInvoiceNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtInvoiceNumber_KeyPress);
            this.txtInvoiceNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // invoiceDueDate
            // 
            this.invoiceDueDate.AutoSize = false;
            this.invoiceDueDate.BackColor = System.Drawing.Color.White;
            this.invoiceDueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.invoiceDueDate.Calendar.Font = new System.Drawing.Font(ES.eHJNYN113(162826), 8F);
            this.invoiceDueDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.invoiceDueDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.invoiceDueDate.DisplayFormat.EmptyAsNull = true;
            this.invoiceDueDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateHourMinute;
            this.invoiceDueDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.invoiceDueDate.EditFormat.EmptyAsNull = true;
            this.invoiceDueDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateHourMinute;
            this.invoiceDueDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.invoiceDueDate.Font = new System.Drawing.Font(ES.eHJNYN113(162842), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.invoiceDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateHourMinute;
            this.invoiceDueDate.Location = new System.Drawing.Point(185, 108);
            this.invoiceDueDate.Name = ES.eHJNYN113(162886);
            this.invoiceDueDate.Size = new System.Drawing.Size(124, 20);
            this.invoiceDueDate.TabIndex = 4;
            this.invoiceDueDate.Tag = null;
            this.invoiceDueDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.invoiceDueDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.invoiceDueDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.invoiceDueDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.invoiceDueDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dueDate_KeyPress);
            this.invoiceDueDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // invoiceDate
            // 
            this.invoiceDate.AutoSize = false;
            this.invoiceDate.BackColor = System.Drawing.Color.White;
            this.invoiceDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.invoiceDate.Calendar.Font = new System.Drawing.Font(ES.eHJNYN113(162918), 8F);
            this.invoiceDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.invoiceDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.invoiceDate.DisplayFormat.EmptyAsNull = true;
            this.invoiceDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateHourMinute;
            this.invoiceDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.invoiceDate.EditFormat.EmptyAsNull = true;
            this.invoiceDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateHourMinute;
            this.invoiceDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.invoiceDate.Font = new System.Drawing.Font(ES.eHJNYN113(162934), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.invoiceDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateHourMinute;
            this.invoiceDate.Location = new System.Drawing.Point(185, 82);
            this.invoiceDate.Name = ES.eHJNYN113(162978);
            this.invoiceDate.Size = new System.Drawing.Size(124, 20);
            this.invoiceDate.TabIndex = 3;
            this.invoiceDate.Tag = null;
            this.invoiceDate.Value = new System.DateTime(0L);
            this.invoiceDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.invoiceDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.invoiceDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.invoiceDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.invoiceDate_KeyPress);
            this.invoiceDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // chkBoxRecurring
            // 
            this.chkBoxRecurring.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxRecurring.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxRecurring.Font = new System.Drawing.Font(ES.eHJNYN113(163004), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxRecurring.ForeColor = System.Drawing.Color.Black;
            this.chkBoxRecurring.Location = new System.Drawing.Point(186, 188);
            this.chkBoxRecurring.Name = ES.eHJNYN113(163048);
            this.chkBoxRecurring.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxRecurring.Size = new System.Drawing.Size(49, 20);
            this.chkBoxRecurring.TabIndex = 0;
            this.chkBoxRecurring.TabStop = false;
            this.chkBoxRecurring.UseVisualStyleBackColor = true;
            this.chkBoxRecurring.Value = null;
            this.chkBoxRecurring.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // txtItemDescription
            // 
            this.txtItemDescription.AutoSize = false;
            this.txtItemDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtItemDescription.Font = new System.Drawing.Font(ES.eHJNYN113(163082), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtItemDescription.Location = new System.Drawing.Point(186, 135);
            this.txtItemDescription.Name = ES.eHJNYN113(163126);
            this.txtItemDescription.Size = new System.Drawing.Size(553, 20);
            this.txtItemDescription.TabIndex = 5;
            this.txtItemDescription.Tag = null;
            this.txtItemDescription.TextDetached = true;
            this.txtItemDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtItemDescription.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtItemDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtItemDescription_KeyPress);
            this.txtItemDescription.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // c1InputPanel2
            // 
            this.c1InputPanel2.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel2.BorderThickness = 1;
            this.c1InputPanel2.Font = new System.Drawing.Font(ES.eHJNYN113(163166), 9F);
            this.c1InputPanel2.Location = new System.Drawing.Point(11, 269);
            this.c1InputPanel2.Name = ES.eHJNYN113(163186);
            this.c1InputPanel2.Size = new System.Drawing.Size(744, 268);
            this.c1InputPanel2.TabIndex = 45;
            // 
            // btnOk
            // 
            this.btnOk.BackColor = System.Drawing.Color.Transparent;
            this.btnOk.Font = new System.Drawing.Font(ES.eHJNYN113(163216), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(511, 548);
            this.btnOk.Name = ES.eHJNYN113(163260);
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 9;
            this.btnOk.Text = ES.eHJNYN113(163274);
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.Transparent;
            this.btnCancel.Font = new System.Drawing.Font(ES.eHJNYN113(163282), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(641, 548);
            this.btnCancel.Name = ES.eHJNYN113(163326);
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 10;
            this.btnCancel.Text = ES.eHJNYN113(163348);
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // grd
            // 
            this.grd.AllowAddNew = true;
            this.grd.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grd.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grd.AutoGenerateColumns = false;
            this.grd.BackColor = System.Drawing.Color.White;
            this.grd.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grd.ColumnInfo = resources.GetString(ES.eHJNYN113(163362));
            this.grd.ExtendLastCol = true;
            this.grd.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grd.Font = new System.Drawing.Font(ES.eHJNYN113(163394), 9F);
            this.grd.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grd.Location = new System.Drawing.Point(31, 341);
            this.grd.Name = ES.eHJNYN113(163438);
            this.grd.Rows.Count = 2;
            this.grd.Rows.DefaultSize = 20;
            this.grd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grd.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grd.ShowCursor = true;
            this.grd.Size = new System.Drawing.Size(714, 150);
            this.grd.StyleInfo = resources.GetString(ES.eHJNYN113(163448));
            this.grd.TabIndex = 8;
            this.grd.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grd.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grd.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grd.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grd_AfterEdit);
            this.grd.Enter += new System.EventHandler(this.grd_Enter);
            this.grd.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grd_KeyPress);
            this.grd.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grd_MouseClick);
            // 
            // lblDebit
            // 
            this.lblDebit.AutoSize = true;
            this.lblDebit.BackColor = System.Drawing.Color.Transparent;
            this.lblDebit.Font = new System.Drawing.Font(ES.eHJNYN113(163478), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebit.Location = new System.Drawing.Point(70, 321);
            this.lblDebit.Name = ES.eHJNYN113(163522);
            this.lblDebit.Size = new System.Drawing.Size(41, 15);
            this.lblDebit.TabIndex = 97;
            this.lblDebit.Text = ES.eHJNYN113(163542);
            this.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtAddress
            // 
            this.txtAddress.AcceptsReturn = true;
            this.txtAddress.AutoSize = false;
            this.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAddress.Font = new System.Drawing.Font(ES.eHJNYN113(163556), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAddress.Location = new System.Drawing.Point(312, 56);
            this.txtAddress.Multiline = true;
            this.txtAddress.Name = ES.eHJNYN113(163600);
            this.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.txtAddress.Size = new System.Drawing.Size(195, 71);
            this.txtAddress.TabIndex = 98;
            this.txtAddress.Tag = null;
            this.txtAddress.TextDetached = true;
            this.txtAddress.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font(ES.eHJNYN113(163624), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(57, 284);
            this.label1.Name = ES.eHJNYN113(163668);
            this.label1.Size = new System.Drawing.Size(107, 15);
            this.label1.TabIndex = 100;
            this.label1.Text = ES.eHJNYN113(163684);
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font(ES.eHJNYN113(163724), 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(185, 280);
            this.c1InputPanel3.Name = ES.eHJNYN113(163744);
            this.c1InputPanel3.Size = new System.Drawing.Size(496, 30);
            this.c1InputPanel3.TabIndex = 101;
            // 
            // lblVendorId
            // 
            this.lblVendorId.AutoSize = true;
            this.lblVendorId.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorId.Font = new System.Drawing.Font(ES.eHJNYN113(163774), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblVendorId.Location = new System.Drawing.Point(198, 285);
            this.lblVendorId.Name = ES.eHJNYN113(163818);
            this.lblVendorId.Size = new System.Drawing.Size(49, 15);
            this.lblVendorId.TabIndex = 102;
            this.lblVendorId.Text = ES.eHJNYN113(163844);
            // 
            // lblAmount
            // 
            this.lblAmount.AutoSize = true;
            this.lblAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblAmount.Font = new System.Drawing.Font(ES.eHJNYN113(163862), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAmount.Location = new System.Drawing.Point(486, 285);
            this.lblAmount.Name = ES.eHJNYN113(163906);
            this.lblAmount.Size = new System.Drawing.Size(52, 15);
            this.lblAmount.TabIndex = 103;
            this.lblAmount.Text = ES.eHJNYN113(163928);
            // 
            // lblTotalAmount
            // 
            this.lblTotalAmount.AutoSize = true;
            this.lblTotalAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalAmount.Font = new System.Drawing.Font(ES.eHJNYN113(163946), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalAmount.Location = new System.Drawing.Point(529, 496);
            this.lblTotalAmount.Name = ES.eHJNYN113(163990);
            this.lblTotalAmount.Size = new System.Drawing.Size(79, 15);
            this.lblTotalAmount.TabIndex = 106;
            this.lblTotalAmount.Text = ES.eHJNYN113(164022);
            // 
            // txtTotalAmount
            // 
            this.txtTotalAmount.AutoSize = false;
            this.txtTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotalAmount.Font = new System.Drawing.Font(ES.eHJNYN113(164050), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotalAmount.Location = new System.Drawing.Point(622, 496);
            this.txtTotalAmount.Name = ES.eHJNYN113(164094);
            this.txtTotalAmount.Size = new System.Drawing.Size(124, 20);
            this.txtTotalAmount.TabIndex = 107;
            this.txtTotalAmount.Tag = null;
            this.txtTotalAmount.TextDetached = true;
            this.txtTotalAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // cmbAccounts
            // 
            this.cmbAccounts.AddItemSeparator = ';';
            this.cmbAccounts.AutoCompletion = true;
            this.cmbAccounts.AutoDropDown = true;
            this.cmbAccounts.Caption = "";
            this.cmbAccounts.CaptionHeight = 17;
            this.cmbAccounts.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccounts.ColumnCaptionHeight = 17;
            this.cmbAccounts.ColumnFooterHeight = 17;
            this.cmbAccounts.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccounts.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbAccounts.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccounts.EditorFont = new System.Drawing.Font(ES.eHJNYN113(164126), 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccounts.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccounts.Font = new System.Drawing.Font(ES.eHJNYN113(164170), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccounts.Images.Add(((System.Drawing.Image)(resources.GetObject(ES.eHJNYN113(164214)))));
            this.cmbAccounts.ItemHeight = 15;
            this.cmbAccounts.Location = new System.Drawing.Point(368, 549);
            this.cmbAccounts.MatchEntryTimeout = ((long)(2000));
            this.cmbAccounts.MaxDropDownItems = ((short)(8));
            this.cmbAccounts.MaxLength = 32767;
            this.cmbAccounts.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccounts.Name = ES.eHJNYN113(164254);
            this.cmbAccounts.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccounts.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccounts.Size = new System.Drawing.Size(121, 21);
            this.cmbAccounts.TabIndex = 108;
            this.cmbAccounts.Text = ES.eHJNYN113(164280);
            this.cmbAccounts.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccounts.SelectionChangeCommitted += new System.EventHandler(this.cmbAccounts_SelectionChangeCommitted);
            this.cmbAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccounts_KeyPress);
            this.cmbAccounts.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccounts_MouseDown);
            this.cmbAccounts.PropBag = resources.GetString(ES.eHJNYN113(164306));
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoDropDown = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CaptionHeight = 17;
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ColumnCaptionHeight = 17;
            this.cmbDept.ColumnFooterHeight = 17;
            this.cmbDept.ContentHeight = 23;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font(ES.eHJNYN113(164348), 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Font = new System.Drawing.Font(ES.eHJNYN113(164392), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject(ES.eHJNYN113(164436)))));
            this.cmbDept.ItemHeight = 15;
            this.cmbDept.Location = new System.Drawing.Point(226, 549);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(5));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = ES.eHJNYN113(164468);
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 110;
            this.cmbDept.Text = ES.eHJNYN113(164486);
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            this.cmbDept.PropBag = resources.GetString(ES.eHJNYN113(164504));
            // 
            // cmbDescription
            // 
            this.cmbDescription.AddItemSeparator = ';';
            this.cmbDescription.AutoCompletion = true;
            this.cmbDescription.AutoDropDown = true;
            this.cmbDescription.Caption = "";
            this.cmbDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDescription.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDescription.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDescription.EditorBackColor = System.Drawing.SystemColors.Window;
            this.cmbDescription.EditorFont = new System.Drawing.Font(ES.eHJNYN113(164538), 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDescription.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDescription.Images.Add(((System.Drawing.Image)(resources.GetObject(ES.eHJNYN113(164582)))));
            this.cmbDescription.Location = new System.Drawing.Point(362, 582);
            this.cmbDescription.MatchEntryTimeout = ((long)(2000));
            this.cmbDescription.MaxDropDownItems = ((short)(5));
            this.cmbDescription.MaxLength = 32767;
            this.cmbDescription.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDescription.Name = ES.eHJNYN113(164628);
            this.cmbDescription.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDescription.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDescription.Size = new System.Drawing.Size(121, 21);
            this.cmbDescription.TabIndex = 109;
            this.cmbDescription.Text = ES.eHJNYN113(164660);
            this.cmbDescription.SelectionChangeCommitted += new System.EventHandler(this.cmbDescription_SelectionChangeCommitted);
            this.cmbDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDescription_KeyPress);
            this.cmbDescription.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDescription_MouseDown);
            this.cmbDescription.PropBag = resources.GetString(ES.eHJNYN113(164692));
            // 
            // lblReferenceNo
            // 
            this.lblReferenceNo.AutoSize = true;
            this.lblReferenceNo.BackColor = System.Drawing.Color.Transparent;
            this.lblReferenceNo.Font = new System.Drawing.Font(ES.eHJNYN113(164740), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReferenceNo.Location = new System.Drawing.Point(29, 162);
            this.lblReferenceNo.Name = ES.eHJNYN113(164784);
            this.lblReferenceNo.Size = new System.Drawing.Size(83, 15);
            this.lblReferenceNo.TabIndex = 111;
            this.lblReferenceNo.Text = ES.eHJNYN113(164816);
            // 
            // lblOrderedBy
            // 
            this.lblOrderedBy.AutoSize = true;
            this.lblOrderedBy.BackColor = System.Drawing.Color.Transparent;
            this.lblOrderedBy.Font = new System.Drawing.Font(ES.eHJNYN113(164844), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblOrderedBy.Location = new System.Drawing.Point(415, 162);
            this.lblOrderedBy.Name = ES.eHJNYN113(164888);
            this.lblOrderedBy.Size = new System.Drawing.Size(68, 15);
            this.lblOrderedBy.TabIndex = 112;
            this.lblOrderedBy.Text = ES.eHJNYN113(164916);
            // 
            // txtReferenceNo
            // 
            this.txtReferenceNo.AutoSize = false;
            this.txtReferenceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtReferenceNo.Enabled = false;
            this.txtReferenceNo.Font = new System.Drawing.Font(ES.eHJNYN113(164940), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtReferenceNo.Location = new System.Drawing.Point(186, 163);
            this.txtReferenceNo.Name = ES.eHJNYN113(164984);
            this.txtReferenceNo.Size = new System.Drawing.Size(216, 20);
            this.txtReferenceNo.TabIndex = 6;
            this.txtReferenceNo.Tag = null;
            this.txtReferenceNo.TextDetached = true;
            this.txtReferenceNo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtReferenceNo.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtReferenceNo.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtReferenceNo_KeyPress);
            this.txtReferenceNo.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtOrderedBy
            // 
            this.txtOrderedBy.AutoSize = false;
            this.txtOrderedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtOrderedBy.Font = new System.Drawing.Font(ES.eHJNYN113(165016), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtOrderedBy.Location = new System.Drawing.Point(523, 163);
            this.txtOrderedBy.Name = ES.eHJNYN113(165060);
            this.txtOrderedBy.Size = new System.Drawing.Size(216, 20);
            this.txtOrderedBy.TabIndex = 7;
            this.txtOrderedBy.Tag = null;
            this.txtOrderedBy.TextDetached = true;
            this.txtOrderedBy.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.txtOrderedBy.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtOrderedBy.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtOrderedBy_KeyPress);
            this.txtOrderedBy.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblLastEntryVendor
            // 
            this.lblLastEntryVendor.BackColor = System.Drawing.Color.Transparent;
            this.lblLastEntryVendor.Font = new System.Drawing.Font(ES.eHJNYN113(165088), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLastEntryVendor.Location = new System.Drawing.Point(242, 285);
            this.lblLastEntryVendor.Name = ES.eHJNYN113(165132);
            this.lblLastEntryVendor.Size = new System.Drawing.Size(247, 22);
            this.lblLastEntryVendor.TabIndex = 113;
            // 
            // lblLastEntryTotal
            // 
            this.lblLastEntryTotal.BackColor = System.Drawing.Color.Transparent;
            this.lblLastEntryTotal.Font = new System.Drawing.Font(ES.eHJNYN113(165172), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLastEntryTotal.Location = new System.Drawing.Point(544, 285);
            this.lblLastEntryTotal.Name = ES.eHJNYN113(165216);
            this.lblLastEntryTotal.Size = new System.Drawing.Size(133, 22);
            this.lblLastEntryTotal.TabIndex = 114;
            // 
            // btnDebitDelete
            // 
            this.btnDebitDelete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnDebitDelete.BackColor = System.Drawing.Color.Transparent;
            this.btnDebitDelete.FlatAppearance.BorderSize = 0;
            this.btnDebitDelete.ForeColor = System.Drawing.SystemColors.ControlText;
            this.btnDebitDelete.Image = global::WindowsApplication_AP.Properties.Resources._24;
            this.btnDebitDelete.Location = new System.Drawing.Point(32, 311);
            this.btnDebitDelete.Name = ES.eHJNYN113(165254);
            this.btnDebitDelete.Size = new System.Drawing.Size(31, 29);
            this.btnDebitDelete.TabIndex = 96;
            this.btnDebitDelete.TabStop = false;
            this.btnDebitDelete.UseVisualStyleBackColor = true;
            this.btnDebitDelete.Click += new System.EventHandler(this.btnDebitDelete_Click);
            this.btnDebitDelete.MouseHover += new System.EventHandler(this.btnDebitDelete_MouseHover);
            // 
            // c1ContextMenu1
            // 
            this.c1ContextMenu1.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink1});
            this.c1ContextMenu1.Name = ES.eHJNYN113(165286);
            this.c1ContextMenu1.ShortcutText = "";
            this.c1ContextMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            // 
            // c1CommandLink1
            // 
            this.c1CommandLink1.Command = this.deleteRowFromDebit;
            // 
            // deleteRowFromDebit
            // 
            this.deleteRowFromDebit.Name = ES.eHJNYN113(165318);
            this.deleteRowFromDebit.ShortcutText = "";
            this.deleteRowFromDebit.Text = ES.eHJNYN113(165358);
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
            this.c1ContextMenu2.Name = ES.eHJNYN113(165404);
            this.c1ContextMenu2.ShortcutText = "";
            this.c1ContextMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            // 
            // c1CommandLink2
            // 
            this.c1CommandLink2.Command = this.deleteRowFromCredit;
            // 
            // deleteRowFromCredit
            // 
            this.deleteRowFromCredit.Name = ES.eHJNYN113(165436);
            this.deleteRowFromCredit.ShortcutText = "";
            this.deleteRowFromCredit.Text = ES.eHJNYN113(165478);
            // 
            // lblChangeVendorInformation
            // 
            this.lblChangeVendorInformation.BackColor = System.Drawing.Color.Transparent;
            this.lblChangeVendorInformation.Font = new System.Drawing.Font(ES.eHJNYN113(165526), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblChangeVendorInformation.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblChangeVendorInformation.Location = new System.Drawing.Point(14, 544);
            this.lblChangeVendorInformation.Name = ES.eHJNYN113(165570);
            this.lblChangeVendorInformation.Size = new System.Drawing.Size(199, 20);
            this.lblChangeVendorInformation.TabIndex = 167;
            this.lblChangeVendorInformation.Text = ES.eHJNYN113(165626);
            this.lblChangeVendorInformation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDebitDeleteInfo
            // 
            this.lblDebitDeleteInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblDebitDeleteInfo.Font = new System.Drawing.Font(ES.eHJNYN113(165690), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebitDeleteInfo.ForeColor = System.Drawing.SystemColors.Highlight;
            this.lblDebitDeleteInfo.Location = new System.Drawing.Point(174, 322);
            this.lblDebitDeleteInfo.Name = ES.eHJNYN113(165734);
            this.lblDebitDeleteInfo.Size = new System.Drawing.Size(434, 17);
            this.lblDebitDeleteInfo.TabIndex = 168;
            this.lblDebitDeleteInfo.Text = ES.eHJNYN113(165774);
            this.lblDebitDeleteInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // frmAddNewAPEntries
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font(ES.eHJNYN113(165926), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ClientSize = new System.Drawing.Size(770, 615);
            this.Controls.Add(this.lblDebitDeleteInfo);
            this.Controls.Add(this.lblChangeVendorInformation);
            this.Controls.Add(this.lblLastEntryTotal);
            this.Controls.Add(this.lblLastEntryVendor);
            this.Controls.Add(this.txtOrderedBy);
            this.Controls.Add(this.txtReferenceNo);
            this.Controls.Add(this.lblOrderedBy);
            this.Controls.Add(this.lblReferenceNo);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbDescription);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.txtTotalAmount);
            this.Controls.Add(this.lblTotalAmount);
            this.Controls.Add(this.lblAmount);
            this.Controls.Add(this.lblVendorId);
            this.Controls.Add(this.c1InputPanel3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.txtAddress);
            this.Controls.Add(this.grd);
            this.Controls.Add(this.lblDebit);
            this.Controls.Add(this.btnDebitDelete);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.c1InputPanel2);
            this.Controls.Add(this.txtItemDescription);
            this.Controls.Add(this.chkBoxRecurring);
            this.Controls.Add(this.invoiceDate);
            this.Controls.Add(this.invoiceDueDate);
            this.Controls.Add(this.txtInvoiceNumber);
            this.Controls.Add(this.cmbVendorCode);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.lblIdName);
            this.Controls.Add(this.lblInvoiceNo);
            this.Controls.Add(this.lblInvoiceDate);
            this.Controls.Add(this.lblDueDate);
            this.Controls.Add(this.lblRecurringPayable);
            this.Controls.Add(this.lblItemDescription);
            this.Controls.Add(this.c1InputPanel1);
            this.Font = new System.Drawing.Font(ES.eHJNYN113(165970), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = ES.eHJNYN113(166014);
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = ES.eHJNYN113(166054);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.frmAddNewAPEntries_FormClosed);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.frmAddNewAPEntries_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInvoiceNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.invoiceDueDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.invoiceDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtItemDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grd)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddress)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReferenceNo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOrderedBy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
