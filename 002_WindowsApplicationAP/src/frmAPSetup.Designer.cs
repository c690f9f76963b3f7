namespace WindowsApplication_AP
{
    partial class frmAPSetup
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPSetup));
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.label1 = new System.Windows.Forms.Label();
            this.btnClickHere = new C1.Win.C1Input.C1Button();
            this.c1DockingTabGLSetUp = new C1.Win.C1Command.C1DockingTab();
            this.tabApAccountSetup = new C1.Win.C1Command.C1DockingTabPage();
            this.lblCannotChangeAP = new System.Windows.Forms.Label();
            this.lblAPAcctNotFound = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.lblAPAcctFound = new System.Windows.Forms.Label();
            this.cmbAcctNum = new C1.Win.C1List.C1Combo();
            this.cmbAcctName = new C1.Win.C1List.C1Combo();
            this.lblAPAcctFoundVerification = new System.Windows.Forms.Label();
            this.tabAPPreferences = new C1.Win.C1Command.C1DockingTabPage();
            this.chkBoxPreviewChecks = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPostToGLOnCashBasis = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPostToGLOnAccrualBasis = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxUseVendorPayTerms = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxUseCurrentDateForInvoiceDate = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxAllowDuplicateInvoiceNumber = new C1.Win.C1Input.C1CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.c1DockingTabGLSetUp)).BeginInit();
            this.c1DockingTabGLSetUp.SuspendLayout();
            this.tabApAccountSetup.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctName)).BeginInit();
            this.tabAPPreferences.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(490, 354);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 114;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(366, 354);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 113;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(30, 174);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(632, 28);
            this.label1.TabIndex = 115;
            this.label1.Text = "To create and link an Accounts Payable account now, please";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnClickHere
            // 
            this.btnClickHere.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClickHere.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(195)))), ((int)(((byte)(235)))));
            this.btnClickHere.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClickHere.Location = new System.Drawing.Point(420, 180);
            this.btnClickHere.Name = "btnClickHere";
            this.btnClickHere.Size = new System.Drawing.Size(101, 22);
            this.btnClickHere.TabIndex = 117;
            this.btnClickHere.Text = "Click Here";
            this.btnClickHere.UseVisualStyleBackColor = true;
            this.btnClickHere.Click += new System.EventHandler(this.btnClickHere_Click);
            // 
            // c1DockingTabGLSetUp
            // 
            this.c1DockingTabGLSetUp.Controls.Add(this.tabApAccountSetup);
            this.c1DockingTabGLSetUp.Controls.Add(this.tabAPPreferences);
            this.c1DockingTabGLSetUp.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.c1DockingTabGLSetUp.Location = new System.Drawing.Point(38, 24);
            this.c1DockingTabGLSetUp.Name = "c1DockingTabGLSetUp";
            this.c1DockingTabGLSetUp.Size = new System.Drawing.Size(563, 313);
            this.c1DockingTabGLSetUp.TabIndex = 128;
            this.c1DockingTabGLSetUp.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007;
            this.c1DockingTabGLSetUp.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            // 
            // tabApAccountSetup
            // 
            this.tabApAccountSetup.Controls.Add(this.lblCannotChangeAP);
            this.tabApAccountSetup.Controls.Add(this.lblAPAcctNotFound);
            this.tabApAccountSetup.Controls.Add(this.label2);
            this.tabApAccountSetup.Controls.Add(this.lblAPAcctFound);
            this.tabApAccountSetup.Controls.Add(this.cmbAcctNum);
            this.tabApAccountSetup.Controls.Add(this.cmbAcctName);
            this.tabApAccountSetup.Controls.Add(this.lblAPAcctFoundVerification);
            this.tabApAccountSetup.Controls.Add(this.btnClickHere);
            this.tabApAccountSetup.Controls.Add(this.label1);
            this.tabApAccountSetup.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabApAccountSetup.Location = new System.Drawing.Point(1, 25);
            this.tabApAccountSetup.Name = "tabApAccountSetup";
            this.tabApAccountSetup.Size = new System.Drawing.Size(561, 287);
            this.tabApAccountSetup.TabIndex = 0;
            this.tabApAccountSetup.Text = "AP Account Setup";
            // 
            // lblCannotChangeAP
            // 
            this.lblCannotChangeAP.BackColor = System.Drawing.Color.Transparent;
            this.lblCannotChangeAP.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCannotChangeAP.Location = new System.Drawing.Point(42, 23);
            this.lblCannotChangeAP.Name = "lblCannotChangeAP";
            this.lblCannotChangeAP.Size = new System.Drawing.Size(451, 39);
            this.lblCannotChangeAP.TabIndex = 141;
            this.lblCannotChangeAP.Text = "The Accounts Payable account cannot be changed because transactions have already been posted to the GL.";
            this.lblCannotChangeAP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblCannotChangeAP.Visible = false;
            // 
            // lblAPAcctNotFound
            // 
            this.lblAPAcctNotFound.BackColor = System.Drawing.Color.Transparent;
            this.lblAPAcctNotFound.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAPAcctNotFound.Location = new System.Drawing.Point(32, 23);
            this.lblAPAcctNotFound.Name = "lblAPAcctNotFound";
            this.lblAPAcctNotFound.Size = new System.Drawing.Size(451, 39);
            this.lblAPAcctNotFound.TabIndex = 140;
            this.lblAPAcctNotFound.Text = "No Accounts Payable account is linked yet. Please select the account used to track the AP balance.";
            this.lblAPAcctNotFound.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(51, 77);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(189, 21);
            this.label2.TabIndex = 139;
            this.label2.Text = "Accounts Payable:";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblAPAcctFound
            // 
            this.lblAPAcctFound.BackColor = System.Drawing.Color.Transparent;
            this.lblAPAcctFound.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAPAcctFound.Location = new System.Drawing.Point(29, 25);
            this.lblAPAcctFound.Name = "lblAPAcctFound";
            this.lblAPAcctFound.Size = new System.Drawing.Size(282, 27);
            this.lblAPAcctFound.TabIndex = 138;
            this.lblAPAcctFound.Text = "An Accounts Payable account was found.";
            this.lblAPAcctFound.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // cmbAcctNum
            // 
            this.cmbAcctNum.AddItemSeparator = ';';
            this.cmbAcctNum.AutoCompletion = true;
            this.cmbAcctNum.AutoSize = false;
            this.cmbAcctNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbAcctNum.Caption = "";
            this.cmbAcctNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAcctNum.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbAcctNum.ContentHeight = 16;
            this.cmbAcctNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Default;
            this.cmbAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbAcctNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbAcctNum.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAcctNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAcctNum.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAcctNum.Images"))));
            this.cmbAcctNum.Location = new System.Drawing.Point(54, 102);
            this.cmbAcctNum.MatchEntryTimeout = ((long)(2000));
            this.cmbAcctNum.MaxDropDownItems = ((short)(10));
            this.cmbAcctNum.MaxLength = 32767;
            this.cmbAcctNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAcctNum.Name = "cmbAcctNum";
            this.cmbAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAcctNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAcctNum.Size = new System.Drawing.Size(102, 20);
            this.cmbAcctNum.TabIndex = 135;
            this.cmbAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAcctNum.SelectionChangeCommitted += new System.EventHandler(this.cmbAcctNum_SelectionChangeCommitted);
            this.cmbAcctNum.PropBag = resources.GetString("cmbAcctNum.PropBag");
            // 
            // cmbAcctName
            // 
            this.cmbAcctName.AddItemSeparator = ';';
            this.cmbAcctName.AutoCompletion = true;
            this.cmbAcctName.AutoSize = false;
            this.cmbAcctName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbAcctName.Caption = "";
            this.cmbAcctName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAcctName.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbAcctName.ContentHeight = 16;
            this.cmbAcctName.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAcctName.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Default;
            this.cmbAcctName.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbAcctName.EditorBackColor = System.Drawing.Color.White;
            this.cmbAcctName.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAcctName.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAcctName.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAcctName.Images"))));
            this.cmbAcctName.Location = new System.Drawing.Point(162, 102);
            this.cmbAcctName.MatchEntryTimeout = ((long)(2000));
            this.cmbAcctName.MaxDropDownItems = ((short)(10));
            this.cmbAcctName.MaxLength = 32767;
            this.cmbAcctName.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAcctName.Name = "cmbAcctName";
            this.cmbAcctName.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAcctName.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAcctName.Size = new System.Drawing.Size(362, 20);
            this.cmbAcctName.TabIndex = 136;
            this.cmbAcctName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAcctName.SelectionChangeCommitted += new System.EventHandler(this.cmbAcctName_SelectionChangeCommitted);
            this.cmbAcctName.PropBag = resources.GetString("cmbAcctName.PropBag");
            // 
            // lblAPAcctFoundVerification
            // 
            this.lblAPAcctFoundVerification.BackColor = System.Drawing.Color.Transparent;
            this.lblAPAcctFoundVerification.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAPAcctFoundVerification.Location = new System.Drawing.Point(53, 140);
            this.lblAPAcctFoundVerification.Name = "lblAPAcctFoundVerification";
            this.lblAPAcctFoundVerification.Size = new System.Drawing.Size(451, 39);
            this.lblAPAcctFoundVerification.TabIndex = 137;
            this.lblAPAcctFoundVerification.Text = "Please verify that the account shown above is the account used to track the Accounts Payable balance.";
            this.lblAPAcctFoundVerification.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // tabAPPreferences
            // 
            this.tabAPPreferences.Controls.Add(this.chkBoxAllowDuplicateInvoiceNumber);
            this.tabAPPreferences.Controls.Add(this.chkBoxPreviewChecks);
            this.tabAPPreferences.Controls.Add(this.chkBoxPostToGLOnCashBasis);
            this.tabAPPreferences.Controls.Add(this.chkBoxPostToGLOnAccrualBasis);
            this.tabAPPreferences.Controls.Add(this.chkBoxUseVendorPayTerms);
            this.tabAPPreferences.Controls.Add(this.chkBoxUseCurrentDateForInvoiceDate);
            this.tabAPPreferences.Location = new System.Drawing.Point(1, 25);
            this.tabAPPreferences.Name = "tabAPPreferences";
            this.tabAPPreferences.Size = new System.Drawing.Size(561, 287);
            this.tabAPPreferences.TabIndex = 1;
            this.tabAPPreferences.Text = "AP Preferences";
            // 
            // chkBoxPreviewChecks
            // 
            this.chkBoxPreviewChecks.AutoSize = true;
            this.chkBoxPreviewChecks.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPreviewChecks.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkBoxPreviewChecks.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPreviewChecks.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPreviewChecks.Location = new System.Drawing.Point(46, 103);
            this.chkBoxPreviewChecks.Name = "chkBoxPreviewChecks";
            this.chkBoxPreviewChecks.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPreviewChecks.Size = new System.Drawing.Size(114, 21);
            this.chkBoxPreviewChecks.TabIndex = 141;
            this.chkBoxPreviewChecks.Text = "Preview Checks";
            this.chkBoxPreviewChecks.UseVisualStyleBackColor = true;
            this.chkBoxPreviewChecks.Value = null;
            this.chkBoxPreviewChecks.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPostToGLOnCashBasis
            // 
            this.chkBoxPostToGLOnCashBasis.AutoSize = true;
            this.chkBoxPostToGLOnCashBasis.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPostToGLOnCashBasis.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkBoxPostToGLOnCashBasis.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPostToGLOnCashBasis.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPostToGLOnCashBasis.Location = new System.Drawing.Point(46, 21);
            this.chkBoxPostToGLOnCashBasis.Name = "chkBoxPostToGLOnCashBasis";
            this.chkBoxPostToGLOnCashBasis.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPostToGLOnCashBasis.Size = new System.Drawing.Size(169, 21);
            this.chkBoxPostToGLOnCashBasis.TabIndex = 140;
            this.chkBoxPostToGLOnCashBasis.Text = "Post To GL On Cash Basis";
            this.chkBoxPostToGLOnCashBasis.UseVisualStyleBackColor = true;
            this.chkBoxPostToGLOnCashBasis.Value = null;
            this.chkBoxPostToGLOnCashBasis.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPostToGLOnCashBasis.Click += new System.EventHandler(this.chkBoxPostToGLOnCashBasis_Click);
            // 
            // chkBoxPostToGLOnAccrualBasis
            // 
            this.chkBoxPostToGLOnAccrualBasis.AutoSize = true;
            this.chkBoxPostToGLOnAccrualBasis.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPostToGLOnAccrualBasis.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkBoxPostToGLOnAccrualBasis.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPostToGLOnAccrualBasis.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPostToGLOnAccrualBasis.Location = new System.Drawing.Point(46, 59);
            this.chkBoxPostToGLOnAccrualBasis.Name = "chkBoxPostToGLOnAccrualBasis";
            this.chkBoxPostToGLOnAccrualBasis.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPostToGLOnAccrualBasis.Size = new System.Drawing.Size(144, 21);
            this.chkBoxPostToGLOnAccrualBasis.TabIndex = 139;
            this.chkBoxPostToGLOnAccrualBasis.Text = "Post To GL On Accrual";
            this.chkBoxPostToGLOnAccrualBasis.UseVisualStyleBackColor = true;
            this.chkBoxPostToGLOnAccrualBasis.Value = null;
            this.chkBoxPostToGLOnAccrualBasis.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPostToGLOnAccrualBasis.Click += new System.EventHandler(this.chkBoxPostToGLOnAccrualBasis_Click);
            // 
            // chkBoxUseVendorPayTerms
            // 
            this.chkBoxUseVendorPayTerms.AutoSize = true;
            this.chkBoxUseVendorPayTerms.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxUseVendorPayTerms.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkBoxUseVendorPayTerms.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxUseVendorPayTerms.ForeColor = System.Drawing.Color.Black;
            this.chkBoxUseVendorPayTerms.Location = new System.Drawing.Point(46, 152);
            this.chkBoxUseVendorPayTerms.Name = "chkBoxUseVendorPayTerms";
            this.chkBoxUseVendorPayTerms.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxUseVendorPayTerms.Size = new System.Drawing.Size(153, 21);
            this.chkBoxUseVendorPayTerms.TabIndex = 136;
            this.chkBoxUseVendorPayTerms.Text = "Use Vendor Pay Terms";
            this.chkBoxUseVendorPayTerms.UseVisualStyleBackColor = true;
            this.chkBoxUseVendorPayTerms.Value = null;
            this.chkBoxUseVendorPayTerms.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxUseCurrentDateForInvoiceDate
            // 
            this.chkBoxUseCurrentDateForInvoiceDate.AutoSize = true;
            this.chkBoxUseCurrentDateForInvoiceDate.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxUseCurrentDateForInvoiceDate.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkBoxUseCurrentDateForInvoiceDate.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxUseCurrentDateForInvoiceDate.ForeColor = System.Drawing.Color.Black;
            this.chkBoxUseCurrentDateForInvoiceDate.Location = new System.Drawing.Point(46, 200);
            this.chkBoxUseCurrentDateForInvoiceDate.Name = "chkBoxUseCurrentDateForInvoiceDate";
            this.chkBoxUseCurrentDateForInvoiceDate.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxUseCurrentDateForInvoiceDate.Size = new System.Drawing.Size(209, 21);
            this.chkBoxUseCurrentDateForInvoiceDate.TabIndex = 135;
            this.chkBoxUseCurrentDateForInvoiceDate.Text = "Use Current Date For Invoice Date";
            this.chkBoxUseCurrentDateForInvoiceDate.UseVisualStyleBackColor = true;
            this.chkBoxUseCurrentDateForInvoiceDate.Value = null;
            this.chkBoxUseCurrentDateForInvoiceDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxAllowDuplicateInvoiceNumber
            // 
            this.chkBoxAllowDuplicateInvoiceNumber.AutoSize = true;
            this.chkBoxAllowDuplicateInvoiceNumber.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxAllowDuplicateInvoiceNumber.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.chkBoxAllowDuplicateInvoiceNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxAllowDuplicateInvoiceNumber.ForeColor = System.Drawing.Color.Black;
            this.chkBoxAllowDuplicateInvoiceNumber.Location = new System.Drawing.Point(46, 245);
            this.chkBoxAllowDuplicateInvoiceNumber.Name = "chkBoxAllowDuplicateInvoiceNumber";
            this.chkBoxAllowDuplicateInvoiceNumber.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxAllowDuplicateInvoiceNumber.Size = new System.Drawing.Size(201, 21);
            this.chkBoxAllowDuplicateInvoiceNumber.TabIndex = 142;
            this.chkBoxAllowDuplicateInvoiceNumber.Text = "Allow Duplicate Invoice Number";
            this.chkBoxAllowDuplicateInvoiceNumber.UseVisualStyleBackColor = true;
            this.chkBoxAllowDuplicateInvoiceNumber.Value = null;
            this.chkBoxAllowDuplicateInvoiceNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmAPSetup
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(640, 404);
            this.Controls.Add(this.c1DockingTabGLSetUp);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPSetup";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Accounts Payable Setup";
            ((System.ComponentModel.ISupportInitialize)(this.c1DockingTabGLSetUp)).EndInit();
            this.c1DockingTabGLSetUp.ResumeLayout(false);
            this.tabApAccountSetup.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAcctName)).EndInit();
            this.tabAPPreferences.ResumeLayout(false);
            this.tabAPPreferences.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private System.Windows.Forms.Label label1;
        private C1.Win.C1Input.C1Button btnClickHere;
        public C1.Win.C1Command.C1DockingTab c1DockingTabGLSetUp;
        private C1.Win.C1Command.C1DockingTabPage tabApAccountSetup;
        private C1.Win.C1Command.C1DockingTabPage tabAPPreferences;
        private C1.Win.C1Input.C1CheckBox chkBoxPostToGLOnCashBasis;
        private C1.Win.C1Input.C1CheckBox chkBoxPostToGLOnAccrualBasis;
        private C1.Win.C1Input.C1CheckBox chkBoxUseVendorPayTerms;
        private C1.Win.C1Input.C1CheckBox chkBoxUseCurrentDateForInvoiceDate;
        private C1.Win.C1Input.C1CheckBox chkBoxPreviewChecks;
        private System.Windows.Forms.Label lblAPAcctNotFound;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lblAPAcctFound;
        private C1.Win.C1List.C1Combo cmbAcctNum;
        private C1.Win.C1List.C1Combo cmbAcctName;
        private System.Windows.Forms.Label lblAPAcctFoundVerification;
        private System.Windows.Forms.Label lblCannotChangeAP;
        private C1.Win.C1Input.C1CheckBox chkBoxAllowDuplicateInvoiceNumber;
    }
}
