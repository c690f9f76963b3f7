using System.ComponentModel;
using System.Windows.Forms;
using System;
using System.Drawing;


namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLRecurringEntries : global::C1.Win.C1Ribbon.C1RibbonForm
    {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void InitializeComponent()
        {
         global::System.ComponentModel.ComponentResourceManager resources = new global::System.ComponentModel.ComponentResourceManager(typeof(frmAddNewGLRecurringEntries));
            this.txtLastCheck = new global::C1.Win.C1Input.C1TextBox();
            this.cmbJournal = new global::C1.Win.C1List.C1Combo();
            this.cmbVendorCode = new global::C1.Win.C1List.C1Combo();
            this.txtCheckNumber = new global::C1.Win.C1Input.C1TextBox();
            this.txtEntryDescription = new global::C1.Win.C1Input.C1TextBox();
            this.dateEditDate = new global::C1.Win.C1Input.C1DateEdit();
            this.lblEntryDescription = new System.Windows.Forms.Label();
            this.lblCheckNumber = new System.Windows.Forms.Label();
            this.lblJournalNumber = new System.Windows.Forms.Label();
            this.lblVendorCodeAndDesc = new System.Windows.Forms.Label();
            this.lblDate = new System.Windows.Forms.Label();
            this.lblLastCheck = new System.Windows.Forms.Label();
            this.lblDebitTotalAmount = new System.Windows.Forms.Label();
            this.lblCreditTotalAmount = new System.Windows.Forms.Label();
            this.txtCreditTotalAmount = new global::C1.Win.C1Input.C1TextBox();
            this.txtDebitTotalAmount = new global::C1.Win.C1Input.C1TextBox();
            this.inputPanelAddNewGlEntries = new global::C1.Win.C1InputPanel.C1InputPanel();
            this.btnClose = new global::C1.Win.C1Input.C1Button();
            this.btnOk = new global::C1.Win.C1Input.C1Button();
            this.btnSaveAndPost = new global::C1.Win.C1Input.C1Button();
            this.grdDebit = new global::C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdCredit = new global::C1.Win.C1FlexGrid.C1FlexGrid();
            this.cmbDept = new global::C1.Win.C1List.C1Combo();
            this.cmbDescription = new global::C1.Win.C1List.C1Combo();
            this.cmbAccounts = new global::C1.Win.C1List.C1Combo();
            this.c1ContextMenu1 = new global::C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink1 = new global::C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromDebit = new global::C1.Win.C1Command.C1Command();
            this.c1CommandLink3 = new global::C1.Win.C1Command.C1CommandLink();
            this.addRowInDebit = new global::C1.Win.C1Command.C1Command();
            this.c1CommandHolder1 = new global::C1.Win.C1Command.C1CommandHolder();
            this.c1ContextMenu2 = new global::C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink2 = new global::C1.Win.C1Command.C1CommandLink();
            this.deleteRowFromCredit = new global::C1.Win.C1Command.C1Command();
            this.c1CommandLink4 = new global::C1.Win.C1Command.C1CommandLink();
            this.addRowInCredit = new global::C1.Win.C1Command.C1Command();
            this.cmbVendorName = new global::C1.Win.C1List.C1Combo();
            this.btnDebitDelete = new C1.Win.C1Input.C1Button();
            this.btnDebitAddRow = new C1.Win.C1Input.C1Button();
            this.label1 = new System.Windows.Forms.Label();
            this.lblDebit = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.btnCreditDelete = new C1.Win.C1Input.C1Button();
            this.btnCreditAddRow = new C1.Win.C1Input.C1Button();
            this.lblCredit = new System.Windows.Forms.Label();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtLastCheck)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbJournal)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtEntryDescription)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.dateEditDate)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtCreditTotalAmount)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.grdDebit)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.grdCredit)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbDescription)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).BeginInit();
            this.SuspendLayout();
            // 
            // txtLastCheck
            // 
            this.txtLastCheck.AutoSize = false;
            this.txtLastCheck.BackColor = System.Drawing.Color.White;
            this.txtLastCheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtLastCheck.Location = new System.Drawing.Point(413, 49);
            this.txtLastCheck.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378020);
            this.txtLastCheck.ReadOnly = true;
            this.txtLastCheck.Size = new System.Drawing.Size(222, 20);
            this.txtLastCheck.TabIndex = 133;
            this.txtLastCheck.TabStop = false;
            this.txtLastCheck.Tag = null;
            this.txtLastCheck.TextDetached = true;
            this.txtLastCheck.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // cmbJournal
            // 
            this.cmbJournal.AddItemSeparator = ';';
            this.cmbJournal.AutoCompletion = true;
            this.cmbJournal.AutoSize = false;
            this.cmbJournal.Caption = "";
            this.cmbJournal.CharacterCasing = global::System.Windows.Forms.CharacterCasing.Normal;
            this.cmbJournal.ContentHeight = 14;
            this.cmbJournal.DeadAreaBackColor = global::System.Drawing.Color.Empty;
            this.cmbJournal.DropdownPosition = global::C1.Win.C1List.DropdownPositionEnum.PreferredBelow;
            this.cmbJournal.DropMode = global::C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbJournal.EditorBackColor = global::System.Drawing.Color.White;
            this.cmbJournal.EditorFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbJournal.EditorForeColor = global::System.Drawing.SystemColors.WindowText;
            this.cmbJournal.Images.Add(((global::System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378092)))));
            this.cmbJournal.Location = new System.Drawing.Point(165, 99);
            this.cmbJournal.MatchEntryTimeout = ((long)(2000));
            this.cmbJournal.MaxDropDownItems = ((short)(10));
            this.cmbJournal.MaxLength = 32767;
            this.cmbJournal.MouseCursor = global::System.Windows.Forms.Cursors.Default;
            this.cmbJournal.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378130);
            this.cmbJournal.RowDivider.Style = global::C1.Win.C1List.LineStyleEnum.None;
            this.cmbJournal.RowSubDividerColor = global::System.Drawing.Color.DarkGray;
            this.cmbJournal.Size = new System.Drawing.Size(102, 20);
            this.cmbJournal.TabIndex = 126;
            this.cmbJournal.VisualStyle = global::C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbJournal.SelectionChangeCommitted += new System.EventHandler(this.cmbJournal_SelectionChangeCommitted);
            this.cmbJournal.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbJournal.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbJournal_KeyPress);
            this.cmbJournal.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbJournal.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbJournal_MouseDown);
            this.cmbJournal.PropBag = ((string)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378154))));
            // 
            // cmbVendorCode
            // 
            this.cmbVendorCode.AddItemSeparator = ';';
            this.cmbVendorCode.AutoCompletion = true;
            this.cmbVendorCode.AutoDropDown = true;
            this.cmbVendorCode.AutoSelect = true;
            this.cmbVendorCode.AutoSize = false;
            this.cmbVendorCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorCode.Caption = "";
            this.cmbVendorCode.CharacterCasing = global::System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorCode.ContentHeight = 16;
            this.cmbVendorCode.DeadAreaBackColor = global::System.Drawing.Color.Empty;
            this.cmbVendorCode.DropdownPosition = global::C1.Win.C1List.DropdownPositionEnum.PreferredBelow;
            this.cmbVendorCode.EditorBackColor = global::System.Drawing.Color.White;
            this.cmbVendorCode.EditorFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorCode.EditorForeColor = global::System.Drawing.SystemColors.WindowText;
            this.cmbVendorCode.Images.Add(((global::System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378238)))));
            this.cmbVendorCode.Location = new System.Drawing.Point(165, 74);
            this.cmbVendorCode.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorCode.MaxDropDownItems = ((short)(10));
            this.cmbVendorCode.MaxLength = 32767;
            this.cmbVendorCode.MouseCursor = global::System.Windows.Forms.Cursors.Default;
            this.cmbVendorCode.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378282);
            this.cmbVendorCode.RowDivider.Style = global::C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorCode.RowSubDividerColor = global::System.Drawing.Color.DarkGray;
            this.cmbVendorCode.Size = new System.Drawing.Size(102, 20);
            this.cmbVendorCode.TabIndex = 124;
            this.cmbVendorCode.VisualStyle = global::C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorCode.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorCode_SelectionChangeCommitted);
            this.cmbVendorCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorCode_KeyPress);
            this.cmbVendorCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorCode.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorCode_MouseDown);
            this.cmbVendorCode.PropBag = ((string)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378312))));
            // 
            // txtCheckNumber
            // 
            this.txtCheckNumber.AutoSize = false;
            this.txtCheckNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCheckNumber.Location = new System.Drawing.Point(165, 49);
            this.txtCheckNumber.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378358);
            this.txtCheckNumber.Size = new System.Drawing.Size(102, 20);
            this.txtCheckNumber.TabIndex = 123;
            this.txtCheckNumber.Tag = null;
            this.txtCheckNumber.TextDetached = true;
            this.txtCheckNumber.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCheckNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCheckNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCheckNumber_KeyPress);
            this.txtCheckNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtEntryDescription
            // 
            this.txtEntryDescription.AutoSize = false;
            this.txtEntryDescription.BackColor = System.Drawing.Color.White;
            this.txtEntryDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtEntryDescription.Location = new System.Drawing.Point(165, 124);
            this.txtEntryDescription.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378390);
            this.txtEntryDescription.Size = new System.Drawing.Size(470, 20);
            this.txtEntryDescription.TabIndex = 127;
            this.txtEntryDescription.Tag = null;
            this.txtEntryDescription.TextDetached = true;
            this.txtEntryDescription.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtEntryDescription.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtEntryDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtEntryDescription_KeyPress);
            this.txtEntryDescription.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateEditDate
            // 
            this.dateEditDate.AutoSize = false;
            this.dateEditDate.BackColor = System.Drawing.Color.White;
            this.dateEditDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEditDate.Calendar.Font = new global::System.Drawing.Font("Tahoma", 8F);
            this.dateEditDate.Calendar.VisualStyle = global::C1.Win.C1Input.VisualStyle.System;
            this.dateEditDate.Calendar.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEditDate.DisplayFormat.EmptyAsNull = true;
            this.dateEditDate.DisplayFormat.FormatType = global::C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.DisplayFormat.Inherit = ((global::C1.Win.C1Input.FormatInfoInheritFlags)((((global::C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | global::C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | global::C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | global::C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEditDate.EditFormat.EmptyAsNull = true;
            this.dateEditDate.EditFormat.FormatType = global::C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.EditFormat.Inherit = ((global::C1.Win.C1Input.FormatInfoInheritFlags)((((global::C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | global::C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | global::C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | global::C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEditDate.Font = new global::System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEditDate.FormatType = global::C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.Location = new System.Drawing.Point(165, 24);
            this.dateEditDate.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378492);
            this.dateEditDate.Size = new System.Drawing.Size(102, 20);
            this.dateEditDate.TabIndex = 122;
            this.dateEditDate.Tag = null;
            this.dateEditDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEditDate.VisibleButtons = global::C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEditDate.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEditDate.DropDownClosed += new global::C1.Win.C1Input.DropDownClosedEventHandler(this.dateEditDate_DropDownClosed);
            this.dateEditDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEditDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEditDate_KeyPress);
            this.dateEditDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblEntryDescription
            // 
            this.lblEntryDescription.BackColor = System.Drawing.Color.Transparent;
            this.lblEntryDescription.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEntryDescription.Location = new System.Drawing.Point(28, 124);
            this.lblEntryDescription.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378564);
            this.lblEntryDescription.Size = new System.Drawing.Size(151, 20);
            this.lblEntryDescription.TabIndex = 132;
            this.lblEntryDescription.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378606);
            this.lblEntryDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblCheckNumber
            // 
            this.lblCheckNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckNumber.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckNumber.Location = new System.Drawing.Point(26, 49);
            this.lblCheckNumber.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378688);
            this.lblCheckNumber.Size = new System.Drawing.Size(115, 20);
            this.lblCheckNumber.TabIndex = 129;
            this.lblCheckNumber.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378720);
            this.lblCheckNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblJournalNumber
            // 
            this.lblJournalNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblJournalNumber.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblJournalNumber.Location = new System.Drawing.Point(26, 99);
            this.lblJournalNumber.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378794);
            this.lblJournalNumber.Size = new System.Drawing.Size(136, 20);
            this.lblJournalNumber.TabIndex = 131;
            this.lblJournalNumber.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378830);
            this.lblJournalNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblVendorCodeAndDesc
            // 
            this.lblVendorCodeAndDesc.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorCodeAndDesc.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblVendorCodeAndDesc.Location = new System.Drawing.Point(26, 74);
            this.lblVendorCodeAndDesc.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378906);
            this.lblVendorCodeAndDesc.Size = new System.Drawing.Size(203, 20);
            this.lblVendorCodeAndDesc.TabIndex = 130;
            this.lblVendorCodeAndDesc.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(378950);
            this.lblVendorCodeAndDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDate
            // 
            this.lblDate.BackColor = System.Drawing.Color.Transparent;
            this.lblDate.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDate.Location = new System.Drawing.Point(26, 24);
            this.lblDate.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379038);
            this.lblDate.Size = new System.Drawing.Size(80, 20);
            this.lblDate.TabIndex = 128;
            this.lblDate.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379056);
            this.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblLastCheck
            // 
            this.lblLastCheck.BackColor = System.Drawing.Color.Transparent;
            this.lblLastCheck.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLastCheck.Location = new System.Drawing.Point(295, 49);
            this.lblLastCheck.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379112);
            this.lblLastCheck.Size = new System.Drawing.Size(179, 20);
            this.lblLastCheck.TabIndex = 134;
            this.lblLastCheck.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379140);
            // 
            // lblDebitTotalAmount
            // 
            this.lblDebitTotalAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblDebitTotalAmount.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebitTotalAmount.ImageAlign = global::System.Drawing.ContentAlignment.MiddleRight;
            this.lblDebitTotalAmount.Location = new System.Drawing.Point(459, 211);
            this.lblDebitTotalAmount.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379220);
            this.lblDebitTotalAmount.Size = new System.Drawing.Size(141, 20);
            this.lblDebitTotalAmount.TabIndex = 142;
            this.lblDebitTotalAmount.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379262);
            this.lblDebitTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblCreditTotalAmount
            // 
            this.lblCreditTotalAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblCreditTotalAmount.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCreditTotalAmount.Location = new System.Drawing.Point(459, 392);
            this.lblCreditTotalAmount.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379336);
            this.lblCreditTotalAmount.Size = new System.Drawing.Size(141, 20);
            this.lblCreditTotalAmount.TabIndex = 143;
            this.lblCreditTotalAmount.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379380);
            this.lblCreditTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtCreditTotalAmount
            // 
            this.txtCreditTotalAmount.BackColor = System.Drawing.Color.White;
            this.txtCreditTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCreditTotalAmount.Location = new System.Drawing.Point(606, 391);
            this.txtCreditTotalAmount.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379410);
            this.txtCreditTotalAmount.ReadOnly = true;
            this.txtCreditTotalAmount.Size = new System.Drawing.Size(102, 18);
            this.txtCreditTotalAmount.TabIndex = 139;
            this.txtCreditTotalAmount.TabStop = false;
            this.txtCreditTotalAmount.Tag = null;
            this.txtCreditTotalAmount.TextDetached = true;
            this.txtCreditTotalAmount.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtDebitTotalAmount
            // 
            this.txtDebitTotalAmount.BackColor = System.Drawing.Color.White;
            this.txtDebitTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDebitTotalAmount.Location = new System.Drawing.Point(606, 210);
            this.txtDebitTotalAmount.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379454);
            this.txtDebitTotalAmount.ParseInfo.NumberStyle = ((global::C1.Win.C1Input.NumberStyleFlags)(((((global::C1.Win.C1Input.NumberStyleFlags.AllowLeadingWhite | global::C1.Win.C1Input.NumberStyleFlags.AllowTrailingWhite)
                        | global::C1.Win.C1Input.NumberStyleFlags.AllowLeadingSign)
                        | global::C1.Win.C1Input.NumberStyleFlags.AllowDecimalPoint)
                        | global::C1.Win.C1Input.NumberStyleFlags.AllowExponent)));
            this.txtDebitTotalAmount.ReadOnly = true;
            this.txtDebitTotalAmount.Size = new System.Drawing.Size(102, 18);
            this.txtDebitTotalAmount.TabIndex = 138;
            this.txtDebitTotalAmount.TabStop = false;
            this.txtDebitTotalAmount.Tag = null;
            this.txtDebitTotalAmount.TextDetached = true;
            this.txtDebitTotalAmount.VisualStyleBaseStyle = global::C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelAddNewGlEntries
            // 
            this.inputPanelAddNewGlEntries.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Font = new global::System.Drawing.Font("Times New Roman", 9F);
            this.inputPanelAddNewGlEntries.Location = new System.Drawing.Point(13, 190);
            this.inputPanelAddNewGlEntries.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379516);
            this.inputPanelAddNewGlEntries.Size = new System.Drawing.Size(732, 354);
            this.inputPanelAddNewGlEntries.TabIndex = 137;
            this.inputPanelAddNewGlEntries.TabStop = false;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new global::System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(635, 550);
            this.btnClose.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379614);
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 131;
            this.btnClose.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379634);
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new global::System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(512, 550);
            this.btnOk.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379692);
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 130;
            this.btnOk.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379706);
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // btnSaveAndPost
            // 
            this.btnSaveAndPost.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSaveAndPost.Font = new global::System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSaveAndPost.Location = new System.Drawing.Point(12, 550);
            this.btnSaveAndPost.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379758);
            this.btnSaveAndPost.Size = new System.Drawing.Size(110, 35);
            this.btnSaveAndPost.TabIndex = 149;
            this.btnSaveAndPost.TabStop = false;
            this.btnSaveAndPost.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379790);
            this.btnSaveAndPost.UseVisualStyleBackColor = true;
            this.btnSaveAndPost.Click += new System.EventHandler(this.btnSaveAndPost_Click);
            // 
            // grdDebit
            // 
            this.grdDebit.AllowAddNew = true;
            this.grdDebit.AllowDragging = global::C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdDebit.AllowResizing = global::C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdDebit.AutoGenerateColumns = false;
            this.grdDebit.BackColor = global::System.Drawing.Color.White;
            this.grdDebit.BorderStyle = global::C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdDebit.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379820));
            this.grdDebit.ExtendLastCol = true;
            this.grdDebit.FocusRect = global::C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdDebit.Font = new global::System.Drawing.Font("Arial", 9F);
            this.grdDebit.KeyActionEnter = global::C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdDebit.Location = new System.Drawing.Point(45, 232);
            this.grdDebit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379906);
            this.grdDebit.Rows.Count = 2;
            this.grdDebit.Rows.DefaultSize = 20;
            this.grdDebit.ScrollBars = global::System.Windows.Forms.ScrollBars.Vertical;
            this.grdDebit.SelectionMode = global::C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdDebit.ShowCursor = true;
            this.grdDebit.Size = new System.Drawing.Size(664, 104);
            this.grdDebit.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379926));
            this.grdDebit.TabIndex = 128;
            this.grdDebit.VisualStyle = global::C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdDebit.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdDebit.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdDebit.AfterEdit += new global::C1.Win.C1FlexGrid.RowColEventHandler(this.grd_AfterEdit);
            this.grdDebit.Enter += new System.EventHandler(this.grdDebit_Enter);
            this.grdDebit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grd_KeyPress);
            this.grdDebit.Leave += new System.EventHandler(this.grdDebit_Leave);
            this.grdDebit.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdDebit_MouseClick);
            // 
            // grdCredit
            // 
            this.grdCredit.AllowAddNew = true;
            this.grdCredit.AllowDragging = global::C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdCredit.AllowResizing = global::C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdCredit.AutoGenerateColumns = false;
            this.grdCredit.BorderStyle = global::C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdCredit.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(379966));
            this.grdCredit.ExtendLastCol = true;
            this.grdCredit.FocusRect = global::C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdCredit.Font = new global::System.Drawing.Font("Arial", 9F);
            this.grdCredit.KeyActionEnter = global::C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdCredit.Location = new System.Drawing.Point(43, 412);
            this.grdCredit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380054);
            this.grdCredit.Rows.Count = 2;
            this.grdCredit.Rows.DefaultSize = 20;
            this.grdCredit.ScrollBars = global::System.Windows.Forms.ScrollBars.Vertical;
            this.grdCredit.SelectionMode = global::C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCredit.ShowCursor = true;
            this.grdCredit.Size = new System.Drawing.Size(664, 104);
            this.grdCredit.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380076));
            this.grdCredit.TabIndex = 129;
            this.grdCredit.VisualStyle = global::C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdCredit.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdCredit.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdCredit.AfterEdit += new global::C1.Win.C1FlexGrid.RowColEventHandler(this.grd_AfterEdit);
            this.grdCredit.Enter += new System.EventHandler(this.grdCredit_Enter);
            this.grdCredit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grd_KeyPress);
            this.grdCredit.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdCredit_MouseClick);
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoDropDown = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = global::System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 23;
            this.cmbDept.DeadAreaBackColor = global::System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = global::C1.Win.C1List.DropdownPositionEnum.PreferredBelow;
            this.cmbDept.DropMode = global::C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = global::System.Drawing.Color.White;
            this.cmbDept.EditorFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = global::System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((global::System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380162)))));
            this.cmbDept.Location = new System.Drawing.Point(382, 559);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(5));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = global::System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380194);
            this.cmbDept.RowDivider.Style = global::C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = global::System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 155;
            this.cmbDept.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380212);
            this.cmbDept.VisualStyle = global::C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            this.cmbDept.PropBag = ((string)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380230))));
            // 
            // cmbDescription
            // 
            this.cmbDescription.AddItemSeparator = ';';
            this.cmbDescription.AutoCompletion = true;
            this.cmbDescription.AutoDropDown = true;
            this.cmbDescription.Caption = "";
            this.cmbDescription.CharacterCasing = global::System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDescription.DeadAreaBackColor = global::System.Drawing.Color.Empty;
            this.cmbDescription.DropdownPosition = global::C1.Win.C1List.DropdownPositionEnum.PreferredBelow;
            this.cmbDescription.EditorBackColor = global::System.Drawing.SystemColors.Window;
            this.cmbDescription.EditorFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDescription.EditorForeColor = global::System.Drawing.SystemColors.WindowText;
            this.cmbDescription.Images.Add(((global::System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380308)))));
            this.cmbDescription.Location = new System.Drawing.Point(255, 558);
            this.cmbDescription.MatchEntryTimeout = ((long)(2000));
            this.cmbDescription.MaxDropDownItems = ((short)(5));
            this.cmbDescription.MaxLength = 32767;
            this.cmbDescription.MouseCursor = global::System.Windows.Forms.Cursors.Default;
            this.cmbDescription.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380354);
            this.cmbDescription.RowDivider.Style = global::C1.Win.C1List.LineStyleEnum.None;
            this.cmbDescription.RowSubDividerColor = global::System.Drawing.Color.DarkGray;
            this.cmbDescription.Size = new System.Drawing.Size(121, 21);
            this.cmbDescription.TabIndex = 154;
            this.cmbDescription.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380386);
            this.cmbDescription.SelectionChangeCommitted += new System.EventHandler(this.cmbDescription_SelectionChangeCommitted);
            this.cmbDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDescription_KeyPress);
            this.cmbDescription.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDescription_MouseDown);
            this.cmbDescription.PropBag = ((string)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380418))));
            // 
            // cmbAccounts
            // 
            this.cmbAccounts.AddItemSeparator = ';';
            this.cmbAccounts.AutoCompletion = true;
            this.cmbAccounts.AutoDropDown = true;
            this.cmbAccounts.Caption = "";
            this.cmbAccounts.CharacterCasing = global::System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccounts.DeadAreaBackColor = global::System.Drawing.Color.Empty;
            this.cmbAccounts.DropdownPosition = global::C1.Win.C1List.DropdownPositionEnum.PreferredBelow;
            this.cmbAccounts.EditorBackColor = global::System.Drawing.Color.White;
            this.cmbAccounts.EditorFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccounts.EditorForeColor = global::System.Drawing.SystemColors.WindowText;
            this.cmbAccounts.Images.Add(((global::System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380510)))));
            this.cmbAccounts.Location = new System.Drawing.Point(140, 559);
            this.cmbAccounts.MatchEntryTimeout = ((long)(2000));
            this.cmbAccounts.MaxDropDownItems = ((short)(8));
            this.cmbAccounts.MaxLength = 32767;
            this.cmbAccounts.MouseCursor = global::System.Windows.Forms.Cursors.Default;
            this.cmbAccounts.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380550);
            this.cmbAccounts.RowDivider.Style = global::C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccounts.RowSubDividerColor = global::System.Drawing.Color.DarkGray;
            this.cmbAccounts.Size = new System.Drawing.Size(121, 21);
            this.cmbAccounts.TabIndex = 153;
            this.cmbAccounts.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380576);
            this.cmbAccounts.VisualStyle = global::C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccounts.SelectionChangeCommitted += new System.EventHandler(this.cmbAccounts_SelectionChangeCommitted);
            this.cmbAccounts.TextChanged += new System.EventHandler(this.cmbAccounts_TextChanged);
            this.cmbAccounts.KeyDown += new System.Windows.Forms.KeyEventHandler(this.cmbAccounts_KeyDown);
            this.cmbAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccounts_KeyPress);
            this.cmbAccounts.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccounts_MouseDown);
            this.cmbAccounts.PropBag = ((string)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380602))));
            // 
            // c1ContextMenu1
            // 
            this.c1ContextMenu1.CommandLinks.AddRange(new global::C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink1,
            this.c1CommandLink3});
            this.c1ContextMenu1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380644);
            this.c1ContextMenu1.ShortcutText = "";
            this.c1ContextMenu1.VisualStyleBase = global::C1.Win.C1Command.VisualStyle.Office2007Blue;
            // 
            // c1CommandLink1
            // 
            this.c1CommandLink1.Command = this.deleteRowFromDebit;
            // 
            // deleteRowFromDebit
            // 
            this.deleteRowFromDebit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380676);
            this.deleteRowFromDebit.ShortcutText = "";
            this.deleteRowFromDebit.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380716);
            // 
            // c1CommandLink3
            // 
            this.c1CommandLink3.Command = this.addRowInDebit;
            this.c1CommandLink3.SortOrder = 1;
            // 
            // addRowInDebit
            // 
            this.addRowInDebit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380762);
            this.addRowInDebit.ShortcutText = "";
            this.addRowInDebit.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380792);
            // 
            // c1CommandHolder1
            // 
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu1);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromDebit);
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu2);
            this.c1CommandHolder1.Commands.Add(this.deleteRowFromCredit);
            this.c1CommandHolder1.Commands.Add(this.addRowInDebit);
            this.c1CommandHolder1.Commands.Add(this.addRowInCredit);
            this.c1CommandHolder1.Owner = this;
            this.c1CommandHolder1.CommandClick += new global::C1.Win.C1Command.CommandClickEventHandler(this.c1CommandHolder1_CommandClick);
            // 
            // c1ContextMenu2
            // 
            this.c1ContextMenu2.CommandLinks.AddRange(new global::C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink2,
            this.c1CommandLink4});
            this.c1ContextMenu2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380810);
            this.c1ContextMenu2.ShortcutText = "";
            this.c1ContextMenu2.VisualStyleBase = global::C1.Win.C1Command.VisualStyle.Office2007Blue;
            // 
            // c1CommandLink2
            // 
            this.c1CommandLink2.Command = this.deleteRowFromCredit;
            // 
            // deleteRowFromCredit
            // 
            this.deleteRowFromCredit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380842);
            this.deleteRowFromCredit.ShortcutText = "";
            this.deleteRowFromCredit.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380884);
            // 
            // c1CommandLink4
            // 
            this.c1CommandLink4.Command = this.addRowInCredit;
            this.c1CommandLink4.SortOrder = 1;
            // 
            // addRowInCredit
            // 
            this.addRowInCredit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380932);
            this.addRowInCredit.ShortcutText = "";
            this.addRowInCredit.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(380964);
            // 
            // cmbVendorName
            // 
            this.cmbVendorName.AddItemSeparator = ';';
            this.cmbVendorName.AutoCompletion = true;
            this.cmbVendorName.AutoDropDown = true;
            this.cmbVendorName.AutoSelect = true;
            this.cmbVendorName.AutoSize = false;
            this.cmbVendorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorName.Caption = "";
            this.cmbVendorName.CharacterCasing = global::System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorName.ContentHeight = 16;
            this.cmbVendorName.DeadAreaBackColor = global::System.Drawing.Color.Empty;
            this.cmbVendorName.DropdownPosition = global::C1.Win.C1List.DropdownPositionEnum.PreferredBelow;
            this.cmbVendorName.EditorBackColor = global::System.Drawing.Color.White;
            this.cmbVendorName.EditorFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorName.EditorForeColor = global::System.Drawing.SystemColors.WindowText;
            this.cmbVendorName.Images.Add(((global::System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381026)))));
            this.cmbVendorName.Location = new System.Drawing.Point(273, 75);
            this.cmbVendorName.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorName.MaxDropDownItems = ((short)(10));
            this.cmbVendorName.MaxLength = 32767;
            this.cmbVendorName.MouseCursor = global::System.Windows.Forms.Cursors.Default;
            this.cmbVendorName.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381070);
            this.cmbVendorName.RowDivider.Style = global::C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorName.RowSubDividerColor = global::System.Drawing.Color.DarkGray;
            this.cmbVendorName.Size = new System.Drawing.Size(362, 20);
            this.cmbVendorName.TabIndex = 125;
            this.cmbVendorName.VisualStyle = global::C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorName.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorName_SelectionChangeCommitted);
            this.cmbVendorName.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorName_KeyPress);
            this.cmbVendorName.Leave += new System.EventHandler(this.cmbVendorName_Leave);
            this.cmbVendorName.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbVendorName_MouseDown);
            this.cmbVendorName.PropBag = ((string)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381100))));
            // 
            // btnDebitDelete
            // 
            this.btnDebitDelete.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnDebitDelete.BackColor = System.Drawing.Color.Transparent;
            this.btnDebitDelete.FlatAppearance.BorderSize = 0;
            this.btnDebitDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnDebitDelete.Image = ((System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381146))));
            this.btnDebitDelete.Location = new System.Drawing.Point(68, 211);
            this.btnDebitDelete.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381190);
            this.btnDebitDelete.Size = new System.Drawing.Size(22, 16);
            this.btnDebitDelete.TabIndex = 182;
            this.btnDebitDelete.TabStop = false;
            this.btnDebitDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnDebitDelete.UseVisualStyleBackColor = true;
            this.btnDebitDelete.Click += new System.EventHandler(this.btnDebitDelete_Click);
            this.btnDebitDelete.MouseHover += new System.EventHandler(this.btnDebitDelete_MouseHover);
            // 
            // btnDebitAddRow
            // 
            this.btnDebitAddRow.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnDebitAddRow.BackColor = System.Drawing.Color.Transparent;
            this.btnDebitAddRow.FlatAppearance.BorderSize = 0;
            this.btnDebitAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnDebitAddRow.Image = global::WindowsApplication_GL.Properties.Resources.row_add_greed;
            this.btnDebitAddRow.Location = new System.Drawing.Point(45, 211);
            this.btnDebitAddRow.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381222);
            this.btnDebitAddRow.Size = new System.Drawing.Size(22, 16);
            this.btnDebitAddRow.TabIndex = 181;
            this.btnDebitAddRow.TabStop = false;
            this.btnDebitAddRow.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnDebitAddRow.UseVisualStyleBackColor = true;
            this.btnDebitAddRow.Click += new System.EventHandler(this.btnDebitAddRow_Click);
            this.btnDebitAddRow.MouseHover += new System.EventHandler(this.btnDebitAddRow_MouseHover);
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.ForeColor = System.Drawing.Color.DodgerBlue;
            this.label1.Location = new System.Drawing.Point(140, 212);
            this.label1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381298);
            this.label1.Size = new System.Drawing.Size(293, 17);
            this.label1.TabIndex = 180;
            this.label1.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381314);
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDebit
            // 
            this.lblDebit.BackColor = System.Drawing.Color.Transparent;
            this.lblDebit.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDebit.Location = new System.Drawing.Point(95, 210);
            this.lblDebit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381452);
            this.lblDebit.Size = new System.Drawing.Size(57, 20);
            this.lblDebit.TabIndex = 179;
            this.lblDebit.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381472);
            this.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label3
            // 
            this.label3.BackColor = System.Drawing.Color.Transparent;
            this.label3.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.ForeColor = System.Drawing.Color.DodgerBlue;
            this.label3.Location = new System.Drawing.Point(140, 393);
            this.label3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381530);
            this.label3.Size = new System.Drawing.Size(293, 17);
            this.label3.TabIndex = 186;
            this.label3.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381546);
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnCreditDelete
            // 
            this.btnCreditDelete.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCreditDelete.BackColor = System.Drawing.Color.Transparent;
            this.btnCreditDelete.FlatAppearance.BorderSize = 0;
            this.btnCreditDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnCreditDelete.Image = ((System.Drawing.Image)(resources.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381640))));
            this.btnCreditDelete.Location = new System.Drawing.Point(68, 392);
            this.btnCreditDelete.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381686);
            this.btnCreditDelete.Size = new System.Drawing.Size(22, 16);
            this.btnCreditDelete.TabIndex = 185;
            this.btnCreditDelete.TabStop = false;
            this.btnCreditDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnCreditDelete.UseVisualStyleBackColor = true;
            this.btnCreditDelete.Click += new System.EventHandler(this.btnCreditDelete_Click);
            this.btnCreditDelete.MouseHover += new System.EventHandler(this.btnCreditDelete_MouseHover);
            // 
            // btnCreditAddRow
            // 
            this.btnCreditAddRow.AutoSizeMode = global::System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCreditAddRow.BackColor = System.Drawing.Color.Transparent;
            this.btnCreditAddRow.FlatAppearance.BorderSize = 0;
            this.btnCreditAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnCreditAddRow.Image = global::WindowsApplication_GL.Properties.Resources.row_add_greed;
            this.btnCreditAddRow.Location = new System.Drawing.Point(45, 392);
            this.btnCreditAddRow.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381720);
            this.btnCreditAddRow.Size = new System.Drawing.Size(22, 16);
            this.btnCreditAddRow.TabIndex = 184;
            this.btnCreditAddRow.TabStop = false;
            this.btnCreditAddRow.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnCreditAddRow.UseVisualStyleBackColor = true;
            this.btnCreditAddRow.Click += new System.EventHandler(this.btnCreditAddRow_Click);
            this.btnCreditAddRow.MouseHover += new System.EventHandler(this.btnCreditAddRow_MouseHover);
            // 
            // lblCredit
            // 
            this.lblCredit.BackColor = System.Drawing.Color.Transparent;
            this.lblCredit.Font = new System.Drawing.Font("Arial", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCredit.Location = new System.Drawing.Point(95, 390);
            this.lblCredit.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381798);
            this.lblCredit.Size = new System.Drawing.Size(57, 20);
            this.lblCredit.TabIndex = 183;
            this.lblCredit.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381820);
            this.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // frmAddNewGLRecurringEntries
            // 
            this.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new global::System.Drawing.Size(758, 599);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.btnCreditDelete);
            this.Controls.Add(this.btnCreditAddRow);
            this.Controls.Add(this.lblCredit);
            this.Controls.Add(this.btnDebitDelete);
            this.Controls.Add(this.btnDebitAddRow);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblDebit);
            this.Controls.Add(this.cmbVendorName);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbDescription);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.grdCredit);
            this.Controls.Add(this.grdDebit);
            this.Controls.Add(this.btnSaveAndPost);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblDebitTotalAmount);
            this.Controls.Add(this.lblCreditTotalAmount);
            this.Controls.Add(this.txtCreditTotalAmount);
            this.Controls.Add(this.txtDebitTotalAmount);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.Controls.Add(this.txtLastCheck);
            this.Controls.Add(this.cmbJournal);
            this.Controls.Add(this.cmbVendorCode);
            this.Controls.Add(this.txtCheckNumber);
            this.Controls.Add(this.txtEntryDescription);
            this.Controls.Add(this.dateEditDate);
            this.Controls.Add(this.lblEntryDescription);
            this.Controls.Add(this.lblCheckNumber);
            this.Controls.Add(this.lblJournalNumber);
            this.Controls.Add(this.lblVendorCodeAndDesc);
            this.Controls.Add(this.lblDate);
            this.Controls.Add(this.lblLastCheck);
            this.FormBorderStyle = global::System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381836);
            this.ShowIcon = false;
            this.StartPosition = global::System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(381894);
            this.FormClosing += new global::System.Windows.Forms.FormClosingEventHandler(this.frmAddNewGLRecurringEntries_FormClosing);
            ((global::System.ComponentModel.ISupportInitialize)(this.txtLastCheck)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbJournal)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbVendorCode)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtCheckNumber)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtEntryDescription)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.dateEditDate)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtCreditTotalAmount)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.txtDebitTotalAmount)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.grdDebit)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.grdCredit)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbDescription)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.cmbVendorName)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
