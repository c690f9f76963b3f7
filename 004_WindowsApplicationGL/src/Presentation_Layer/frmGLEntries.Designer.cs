namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLEntries : C1.Win.C1Ribbon.C1RibbonForm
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
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLEntries));
            this.btnUpdate = new C1.Win.C1Input.C1Button();
            this.btnDelete = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnAdd = new C1.Win.C1Input.C1Button();
            this.grdGLEntries = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.lblLocationReference = new C1.Win.C1Input.C1Label();
            this.cmbYears = new System.Windows.Forms.ComboBox();
            this.cmbMonths = new System.Windows.Forms.ComboBox();
            this.chkBoxRetainDisplay = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxSelected = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxCheck = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxDate = new C1.Win.C1Input.C1CheckBox();
            this.lblSortBy = new System.Windows.Forms.Label();
            this.inputPanelSortBy = new C1.Win.C1InputPanel.C1InputPanel();
            this.chkBoxAllEntries = new C1.Win.C1Input.C1CheckBox();
            this.lblPrintSelection = new System.Windows.Forms.Label();
            this.inputPanelPrintSelection = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnListOptions = new C1.Win.C1Input.C1Button();
            this.btnQuickDebit = new C1.Win.C1Input.C1Button();
            this.btnQuickCredit = new C1.Win.C1Input.C1Button();
            this.lblSelectTime = new System.Windows.Forms.Label();
            this.btnPrintNow = new C1.Win.C1Input.C1Button();
            this.tabFilterGL = new C1.Win.C1Command.C1DockingTab();
            this.c1DockingTabPage1 = new C1.Win.C1Command.C1DockingTabPage();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblAmount = new C1.Win.C1Input.C1Label();
            this.lblCheckNumber = new C1.Win.C1Input.C1Label();
            this.cmbCreditDept = new C1.Win.C1List.C1Combo();
            this.cmbDebitDept = new C1.Win.C1List.C1Combo();
            this.btnGLFilterDone = new C1.Win.C1Input.C1Button();
            this.btnGLFilterOK = new C1.Win.C1Input.C1Button();
            this.cmbJournalNum = new C1.Win.C1List.C1Combo();
            this.cmbCheckStatus = new C1.Win.C1List.C1Combo();
            this.lblCheckStatus = new System.Windows.Forms.Label();
            this.txtAmount = new C1.Win.C1Input.C1TextBox();
            this.txtCheckNum = new C1.Win.C1Input.C1TextBox();
            this.cmbVendorIDCode = new C1.Win.C1List.C1Combo();
            this.cmbCreditAcctNum = new C1.Win.C1List.C1Combo();
            this.cmbDebitAcctNum = new C1.Win.C1List.C1Combo();
            this.lblCreditAccount = new System.Windows.Forms.Label();
            this.lblDebitAccount = new System.Windows.Forms.Label();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.lblDebitDepartmentCode = new C1.Win.C1Input.C1Label();
            this.lblCreditDepartmentCode = new C1.Win.C1Input.C1Label();
            this.lblVendorIDCode = new System.Windows.Forms.Label();
            this.lblJournalNumber = new System.Windows.Forms.Label();
            this.btnClosePrint = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.grdGLEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblLocationReference)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSortBy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelPrintSelection)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabFilterGL)).BeginInit();
            this.tabFilterGL.SuspendLayout();
            this.c1DockingTabPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournalNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorIDCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditAcctNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitAcctNum)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblDebitDepartmentCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCreditDepartmentCode)).BeginInit();
            this.SuspendLayout();
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnUpdate.Location = new System.Drawing.Point(684, 67);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(110, 35);
            this.btnUpdate.TabIndex = 34;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnDelete.Location = new System.Drawing.Point(684, 108);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(110, 35);
            this.btnDelete.TabIndex = 35;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClose.Location = new System.Drawing.Point(684, 147);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 36;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnAdd.Location = new System.Drawing.Point(684, 26);
            this.btnAdd.Margin = new System.Windows.Forms.Padding(2);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(110, 35);
            this.btnAdd.TabIndex = 33;
            this.btnAdd.Text = "Add";
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // grdGLEntries
            // 
            this.grdGLEntries.AllowDelete = true;
            this.grdGLEntries.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdGLEntries.AllowEditing = false;
            this.grdGLEntries.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdGLEntries.AutoGenerateColumns = false;
            this.grdGLEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdGLEntries.ColumnInfo = resources.GetString("grdGLEntries.ColumnInfo");
            this.grdGLEntries.ExtendLastCol = true;
            this.grdGLEntries.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdGLEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdGLEntries.Location = new System.Drawing.Point(22, 25);
            this.grdGLEntries.Name = "grdGLEntries";
            this.grdGLEntries.Rows.Count = 1;
            this.grdGLEntries.Rows.DefaultSize = 20;
            this.grdGLEntries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdGLEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdGLEntries.ShowCursor = true;
            this.grdGLEntries.ShowErrors = true;
            this.grdGLEntries.Size = new System.Drawing.Size(640, 389);
            this.grdGLEntries.StyleInfo = resources.GetString("grdGLEntries.StyleInfo");
            this.grdGLEntries.TabIndex = 32;
            this.grdGLEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdGLEntries.AfterSort += new C1.Win.C1FlexGrid.SortColEventHandler(this.grdGLEntries_AfterSort);
            this.grdGLEntries.DoubleClick += new System.EventHandler(this.grdGLEntries_DoubleClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnPrint.Location = new System.Drawing.Point(684, 306);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 37;
            this.btnPrint.Text = "Save";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // lblLocationReference
            // 
            this.lblLocationReference.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(234)))), ((int)(((byte)(242)))), ((int)(((byte)(251)))));
            this.lblLocationReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblLocationReference.ForeColor = System.Drawing.Color.Black;
            this.lblLocationReference.Location = new System.Drawing.Point(818, 25);
            this.lblLocationReference.Name = "lblLocationReference";
            this.lblLocationReference.Size = new System.Drawing.Size(10, 23);
            this.lblLocationReference.TabIndex = 134;
            this.lblLocationReference.Tag = null;
            this.lblLocationReference.Visible = false;
            // 
            // cmbYears
            // 
            this.cmbYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbYears.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbYears.FormattingEnabled = true;
            this.cmbYears.Location = new System.Drawing.Point(383, 422);
            this.cmbYears.Name = "cmbYears";
            this.cmbYears.Size = new System.Drawing.Size(142, 21);
            this.cmbYears.TabIndex = 138;
            this.cmbYears.SelectionChangeCommitted += new System.EventHandler(this.cmbYears_SelectionChangeCommitted);
            // 
            // cmbMonths
            // 
            this.cmbMonths.BackColor = System.Drawing.Color.White;
            this.cmbMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbMonths.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbMonths.ItemHeight = 13;
            this.cmbMonths.Location = new System.Drawing.Point(234, 422);
            this.cmbMonths.Name = "cmbMonths";
            this.cmbMonths.Size = new System.Drawing.Size(143, 21);
            this.cmbMonths.TabIndex = 137;
            this.cmbMonths.SelectionChangeCommitted += new System.EventHandler(this.cmbMonths_SelectionChangeCommitted);
            // 
            // chkBoxRetainDisplay
            // 
            this.chkBoxRetainDisplay.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxRetainDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxRetainDisplay.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.chkBoxRetainDisplay.ForeColor = System.Drawing.Color.Black;
            this.chkBoxRetainDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.chkBoxRetainDisplay.Location = new System.Drawing.Point(23, 451);
            this.chkBoxRetainDisplay.Name = "chkBoxRetainDisplay";
            this.chkBoxRetainDisplay.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxRetainDisplay.Size = new System.Drawing.Size(591, 31);
            this.chkBoxRetainDisplay.TabIndex = 136;
            this.chkBoxRetainDisplay.Text = "     Retain current display for next time";
            this.chkBoxRetainDisplay.UseVisualStyleBackColor = false;
            this.chkBoxRetainDisplay.Value = null;
            this.chkBoxRetainDisplay.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxSelected
            // 
            this.chkBoxSelected.AutoSize = true;
            this.chkBoxSelected.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSelected.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSelected.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.chkBoxSelected.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.chkBoxSelected.Location = new System.Drawing.Point(694, 385);
            this.chkBoxSelected.Name = "chkBoxSelected";
            this.chkBoxSelected.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSelected.Size = new System.Drawing.Size(76, 21);
            this.chkBoxSelected.TabIndex = 144;
            this.chkBoxSelected.Text = "Selected";
            this.chkBoxSelected.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkBoxSelected.UseVisualStyleBackColor = false;
            this.chkBoxSelected.Value = null;
            this.chkBoxSelected.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSelected.Click += new System.EventHandler(this.chkBoxSelected_Click);
            // 
            // chkBoxCheck
            // 
            this.chkBoxCheck.AutoSize = true;
            this.chkBoxCheck.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxCheck.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxCheck.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.chkBoxCheck.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.chkBoxCheck.Location = new System.Drawing.Point(694, 464);
            this.chkBoxCheck.Name = "chkBoxCheck";
            this.chkBoxCheck.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxCheck.Size = new System.Drawing.Size(72, 21);
            this.chkBoxCheck.TabIndex = 147;
            this.chkBoxCheck.Text = "Check#";
            this.chkBoxCheck.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkBoxCheck.UseVisualStyleBackColor = false;
            this.chkBoxCheck.Value = null;
            this.chkBoxCheck.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxCheck.Click += new System.EventHandler(this.chkBoxCheck_Click);
            // 
            // chkBoxDate
            // 
            this.chkBoxDate.AutoSize = true;
            this.chkBoxDate.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxDate.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxDate.Checked = true;
            this.chkBoxDate.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkBoxDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.chkBoxDate.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.chkBoxDate.Location = new System.Drawing.Point(695, 437);
            this.chkBoxDate.Name = "chkBoxDate";
            this.chkBoxDate.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxDate.Size = new System.Drawing.Size(54, 21);
            this.chkBoxDate.TabIndex = 148;
            this.chkBoxDate.Text = "Date";
            this.chkBoxDate.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkBoxDate.UseVisualStyleBackColor = false;
            this.chkBoxDate.Value = true;
            this.chkBoxDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxDate.Click += new System.EventHandler(this.chkBoxDate_Click);
            // 
            // lblSortBy
            // 
            this.lblSortBy.AutoSize = true;
            this.lblSortBy.BackColor = System.Drawing.Color.Transparent;
            this.lblSortBy.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblSortBy.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.lblSortBy.Location = new System.Drawing.Point(688, 418);
            this.lblSortBy.Name = "lblSortBy";
            this.lblSortBy.Size = new System.Drawing.Size(45, 15);
            this.lblSortBy.TabIndex = 149;
            this.lblSortBy.Text = "Sort By";
            // 
            // inputPanelSortBy
            // 
            this.inputPanelSortBy.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelSortBy.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelSortBy.BorderThickness = 1;
            this.inputPanelSortBy.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelSortBy.Location = new System.Drawing.Point(683, 430);
            this.inputPanelSortBy.Name = "inputPanelSortBy";
            this.inputPanelSortBy.Size = new System.Drawing.Size(110, 64);
            this.inputPanelSortBy.TabIndex = 146;
            this.inputPanelSortBy.TabStop = false;
            // 
            // chkBoxAllEntries
            // 
            this.chkBoxAllEntries.AutoSize = true;
            this.chkBoxAllEntries.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxAllEntries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.chkBoxAllEntries.Checked = true;
            this.chkBoxAllEntries.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkBoxAllEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.chkBoxAllEntries.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.chkBoxAllEntries.Location = new System.Drawing.Point(694, 360);
            this.chkBoxAllEntries.Name = "chkBoxAllEntries";
            this.chkBoxAllEntries.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxAllEntries.Size = new System.Drawing.Size(82, 21);
            this.chkBoxAllEntries.TabIndex = 143;
            this.chkBoxAllEntries.Text = "All Entries";
            this.chkBoxAllEntries.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkBoxAllEntries.UseVisualStyleBackColor = false;
            this.chkBoxAllEntries.Value = true;
            this.chkBoxAllEntries.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxAllEntries.Click += new System.EventHandler(this.chkBoxAllEntries_Click);
            // 
            // lblPrintSelection
            // 
            this.lblPrintSelection.AutoSize = true;
            this.lblPrintSelection.BackColor = System.Drawing.Color.Transparent;
            this.lblPrintSelection.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblPrintSelection.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.lblPrintSelection.Location = new System.Drawing.Point(690, 343);
            this.lblPrintSelection.Name = "lblPrintSelection";
            this.lblPrintSelection.Size = new System.Drawing.Size(86, 15);
            this.lblPrintSelection.TabIndex = 145;
            this.lblPrintSelection.Text = "Print Selection";
            // 
            // inputPanelPrintSelection
            // 
            this.inputPanelPrintSelection.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelPrintSelection.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelPrintSelection.BorderThickness = 1;
            this.inputPanelPrintSelection.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelPrintSelection.Location = new System.Drawing.Point(684, 353);
            this.inputPanelPrintSelection.Name = "inputPanelPrintSelection";
            this.inputPanelPrintSelection.Size = new System.Drawing.Size(110, 64);
            this.inputPanelPrintSelection.TabIndex = 142;
            this.inputPanelPrintSelection.TabStop = false;
            this.inputPanelPrintSelection.VisualStyle = C1.Win.C1InputPanel.VisualStyle.Office2007Blue;
            // 
            // btnListOptions
            // 
            this.btnListOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnListOptions.Location = new System.Drawing.Point(683, 186);
            this.btnListOptions.Name = "btnListOptions";
            this.btnListOptions.Size = new System.Drawing.Size(110, 35);
            this.btnListOptions.TabIndex = 141;
            this.btnListOptions.Text = "List Options";
            this.btnListOptions.UseVisualStyleBackColor = true;
            this.btnListOptions.Click += new System.EventHandler(this.btnListOptions_Click);
            // 
            // btnQuickDebit
            // 
            this.btnQuickDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnQuickDebit.Location = new System.Drawing.Point(684, 227);
            this.btnQuickDebit.Name = "btnQuickDebit";
            this.btnQuickDebit.Size = new System.Drawing.Size(110, 35);
            this.btnQuickDebit.TabIndex = 140;
            this.btnQuickDebit.Text = "Quick Debit";
            this.btnQuickDebit.UseVisualStyleBackColor = true;
            this.btnQuickDebit.Click += new System.EventHandler(this.btnQuickDebit_Click);
            // 
            // btnQuickCredit
            // 
            this.btnQuickCredit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnQuickCredit.Location = new System.Drawing.Point(684, 267);
            this.btnQuickCredit.Name = "btnQuickCredit";
            this.btnQuickCredit.Size = new System.Drawing.Size(110, 35);
            this.btnQuickCredit.TabIndex = 139;
            this.btnQuickCredit.Text = "Quick Credit";
            this.btnQuickCredit.UseVisualStyleBackColor = true;
            this.btnQuickCredit.Click += new System.EventHandler(this.btnQuickCredit_Click);
            // 
            // lblSelectTime
            // 
            this.lblSelectTime.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectTime.CausesValidation = false;
            this.lblSelectTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectTime.Location = new System.Drawing.Point(21, 422);
            this.lblSelectTime.Name = "lblSelectTime";
            this.lblSelectTime.Size = new System.Drawing.Size(280, 23);
            this.lblSelectTime.TabIndex = 150;
            this.lblSelectTime.Text = "Select Time Period";
            // 
            // btnPrintNow
            // 
            this.btnPrintNow.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnPrintNow.Location = new System.Drawing.Point(684, 307);
            this.btnPrintNow.Name = "btnPrintNow";
            this.btnPrintNow.Size = new System.Drawing.Size(110, 35);
            this.btnPrintNow.TabIndex = 151;
            this.btnPrintNow.Text = "Print";
            this.btnPrintNow.UseVisualStyleBackColor = true;
            this.btnPrintNow.Click += new System.EventHandler(this.btnPrintNow_Click);
            // 
            // tabFilterGL
            // 
            this.tabFilterGL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.tabFilterGL.Controls.Add(this.c1DockingTabPage1);
            this.tabFilterGL.Location = new System.Drawing.Point(367, 26);
            this.tabFilterGL.Name = "tabFilterGL";
            this.tabFilterGL.Size = new System.Drawing.Size(282, 385);
            this.tabFilterGL.TabAreaBorder = true;
            this.tabFilterGL.TabIndex = 152;
            this.tabFilterGL.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007;
            this.tabFilterGL.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            // 
            // c1DockingTabPage1
            // 
            this.c1DockingTabPage1.Controls.Add(this.dateStarting);
            this.c1DockingTabPage1.Controls.Add(this.lblAmount);
            this.c1DockingTabPage1.Controls.Add(this.lblCheckNumber);
            this.c1DockingTabPage1.Controls.Add(this.cmbCreditDept);
            this.c1DockingTabPage1.Controls.Add(this.cmbDebitDept);
            this.c1DockingTabPage1.Controls.Add(this.btnGLFilterDone);
            this.c1DockingTabPage1.Controls.Add(this.btnGLFilterOK);
            this.c1DockingTabPage1.Controls.Add(this.cmbJournalNum);
            this.c1DockingTabPage1.Controls.Add(this.cmbCheckStatus);
            this.c1DockingTabPage1.Controls.Add(this.lblCheckStatus);
            this.c1DockingTabPage1.Controls.Add(this.txtAmount);
            this.c1DockingTabPage1.Controls.Add(this.txtCheckNum);
            this.c1DockingTabPage1.Controls.Add(this.cmbVendorIDCode);
            this.c1DockingTabPage1.Controls.Add(this.cmbCreditAcctNum);
            this.c1DockingTabPage1.Controls.Add(this.cmbDebitAcctNum);
            this.c1DockingTabPage1.Controls.Add(this.lblCreditAccount);
            this.c1DockingTabPage1.Controls.Add(this.lblDebitAccount);
            this.c1DockingTabPage1.Controls.Add(this.dateEnding);
            this.c1DockingTabPage1.Controls.Add(this.lblStartingDate);
            this.c1DockingTabPage1.Controls.Add(this.lblEndingDate);
            this.c1DockingTabPage1.Controls.Add(this.lblDebitDepartmentCode);
            this.c1DockingTabPage1.Controls.Add(this.lblCreditDepartmentCode);
            this.c1DockingTabPage1.Controls.Add(this.lblVendorIDCode);
            this.c1DockingTabPage1.Controls.Add(this.lblJournalNumber);
            this.c1DockingTabPage1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.c1DockingTabPage1.Location = new System.Drawing.Point(1, 25);
            this.c1DockingTabPage1.Name = "c1DockingTabPage1";
            this.c1DockingTabPage1.Size = new System.Drawing.Size(280, 359);
            this.c1DockingTabPage1.TabIndex = 0;
            this.c1DockingTabPage1.Text = "GL E";
            // 
            // dateStarting
            // 
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = System.Drawing.SystemColors.Window;
            this.dateStarting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) | C1.Win.C1Input.FormatInfoInheritFlags.CalendarType) | C1.Win.C1Input.FormatInfoInheritFlags.TimeSpanFormat)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) | C1.Win.C1Input.FormatInfoInheritFlags.CalendarType) | C1.Win.C1Input.FormatInfoInheritFlags.TimeSpanFormat)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.RegularDateNoTime;
            this.dateStarting.Location = new System.Drawing.Point(156, 26);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(101, 20);
            this.dateStarting.TabIndex = 0;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(0L);
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStarting_KeyPress);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblAmount
            // 
            this.lblAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblAmount.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblAmount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblAmount.ForeColor = System.Drawing.Color.Black;
            this.lblAmount.Location = new System.Drawing.Point(4, 240);
            this.lblAmount.Name = "lblAmount";
            this.lblAmount.Size = new System.Drawing.Size(71, 22);
            this.lblAmount.TabIndex = 206;
            this.lblAmount.Tag = null;
            this.lblAmount.Text = "Amount:";
            this.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblAmount.TextDetached = true;
            this.lblAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCheckNumber
            // 
            this.lblCheckNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckNumber.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCheckNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblCheckNumber.ForeColor = System.Drawing.Color.Black;
            this.lblCheckNumber.Location = new System.Drawing.Point(4, 216);
            this.lblCheckNumber.Name = "lblCheckNumber";
            this.lblCheckNumber.Size = new System.Drawing.Size(129, 22);
            this.lblCheckNumber.TabIndex = 207;
            this.lblCheckNumber.Tag = null;
            this.lblCheckNumber.Text = "Check Number:";
            this.lblCheckNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblCheckNumber.TextDetached = true;
            this.lblCheckNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // cmbCreditDept
            // 
            this.cmbCreditDept.AddItemSeparator = ';';
            this.cmbCreditDept.AutoCompletion = true;
            this.cmbCreditDept.AutoDropDown = true;
            this.cmbCreditDept.AutoSize = false;
            this.cmbCreditDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCreditDept.Caption = "";
            this.cmbCreditDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCreditDept.ColumnHeaders = false;
            this.cmbCreditDept.ContentHeight = 16;
            this.cmbCreditDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCreditDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbCreditDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCreditDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbCreditDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbCreditDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCreditDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCreditDept.Images"))));
            this.cmbCreditDept.Location = new System.Drawing.Point(156, 170);
            this.cmbCreditDept.MatchEntryTimeout = ((long)(2000));
            this.cmbCreditDept.MaxDropDownItems = ((short)(10));
            this.cmbCreditDept.MaxLength = 32767;
            this.cmbCreditDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCreditDept.Name = "cmbCreditDept";
            this.cmbCreditDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCreditDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCreditDept.Size = new System.Drawing.Size(101, 20);
            this.cmbCreditDept.TabIndex = 6;
            this.cmbCreditDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCreditDept.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbCreditDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCreditDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbCreditDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCreditDept.PropBag = resources.GetString("cmbCreditDept.PropBag");
            // 
            // cmbDebitDept
            // 
            this.cmbDebitDept.AddItemSeparator = ';';
            this.cmbDebitDept.AutoCompletion = true;
            this.cmbDebitDept.AutoDropDown = true;
            this.cmbDebitDept.AutoSize = false;
            this.cmbDebitDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDebitDept.Caption = "";
            this.cmbDebitDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDebitDept.ColumnHeaders = false;
            this.cmbDebitDept.ContentHeight = 16;
            this.cmbDebitDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDebitDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbDebitDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDebitDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDebitDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbDebitDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDebitDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDebitDept.Images"))));
            this.cmbDebitDept.Location = new System.Drawing.Point(156, 146);
            this.cmbDebitDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDebitDept.MaxDropDownItems = ((short)(10));
            this.cmbDebitDept.MaxLength = 32767;
            this.cmbDebitDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDebitDept.Name = "cmbDebitDept";
            this.cmbDebitDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDebitDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDebitDept.Size = new System.Drawing.Size(101, 20);
            this.cmbDebitDept.TabIndex = 5;
            this.cmbDebitDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDebitDept.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbDebitDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDebitDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbDebitDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDebitDept.PropBag = resources.GetString("cmbDebitDept.PropBag");
            // 
            // btnGLFilterDone
            // 
            this.btnGLFilterDone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnGLFilterDone.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnGLFilterDone.Location = new System.Drawing.Point(177, 300);
            this.btnGLFilterDone.Name = "btnGLFilterDone";
            this.btnGLFilterDone.Size = new System.Drawing.Size(80, 20);
            this.btnGLFilterDone.TabIndex = 12;
            this.btnGLFilterDone.Text = "Clear";
            this.btnGLFilterDone.UseVisualStyleBackColor = true;
            this.btnGLFilterDone.Click += new System.EventHandler(this.btnGLFilterDone_Click);
            // 
            // btnGLFilterOK
            // 
            this.btnGLFilterOK.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnGLFilterOK.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnGLFilterOK.Location = new System.Drawing.Point(91, 300);
            this.btnGLFilterOK.Name = "btnGLFilterOK";
            this.btnGLFilterOK.Size = new System.Drawing.Size(80, 20);
            this.btnGLFilterOK.TabIndex = 11;
            this.btnGLFilterOK.Text = "OK";
            this.btnGLFilterOK.UseVisualStyleBackColor = true;
            this.btnGLFilterOK.Click += new System.EventHandler(this.btnGLFilterOK_Click);
            // 
            // cmbJournalNum
            // 
            this.cmbJournalNum.AddItemSeparator = ';';
            this.cmbJournalNum.AutoCompletion = true;
            this.cmbJournalNum.AutoDropDown = true;
            this.cmbJournalNum.AutoSize = false;
            this.cmbJournalNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbJournalNum.Caption = "";
            this.cmbJournalNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbJournalNum.ColumnHeaders = false;
            this.cmbJournalNum.ContentHeight = 16;
            this.cmbJournalNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbJournalNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbJournalNum.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbJournalNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbJournalNum.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbJournalNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbJournalNum.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbJournalNum.Images"))));
            this.cmbJournalNum.Location = new System.Drawing.Point(156, 194);
            this.cmbJournalNum.MatchEntryTimeout = ((long)(2000));
            this.cmbJournalNum.MaxDropDownItems = ((short)(10));
            this.cmbJournalNum.MaxLength = 32767;
            this.cmbJournalNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbJournalNum.Name = "cmbJournalNum";
            this.cmbJournalNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbJournalNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbJournalNum.Size = new System.Drawing.Size(101, 20);
            this.cmbJournalNum.TabIndex = 7;
            this.cmbJournalNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbJournalNum.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbJournalNum.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbJournalNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbJournalNum.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbJournalNum.PropBag = resources.GetString("cmbJournalNum.PropBag");
            // 
            // cmbCheckStatus
            // 
            this.cmbCheckStatus.AddItemSeparator = ';';
            this.cmbCheckStatus.AutoCompletion = true;
            this.cmbCheckStatus.AutoDropDown = true;
            this.cmbCheckStatus.AutoSize = false;
            this.cmbCheckStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCheckStatus.Caption = "";
            this.cmbCheckStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCheckStatus.ColumnHeaders = false;
            this.cmbCheckStatus.ContentHeight = 16;
            this.cmbCheckStatus.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCheckStatus.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbCheckStatus.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCheckStatus.EditorBackColor = System.Drawing.Color.White;
            this.cmbCheckStatus.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbCheckStatus.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCheckStatus.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCheckStatus.Images"))));
            this.cmbCheckStatus.Location = new System.Drawing.Point(156, 266);
            this.cmbCheckStatus.MatchEntryTimeout = ((long)(2000));
            this.cmbCheckStatus.MaxDropDownItems = ((short)(10));
            this.cmbCheckStatus.MaxLength = 32767;
            this.cmbCheckStatus.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCheckStatus.Name = "cmbCheckStatus";
            this.cmbCheckStatus.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCheckStatus.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCheckStatus.Size = new System.Drawing.Size(101, 20);
            this.cmbCheckStatus.TabIndex = 10;
            this.cmbCheckStatus.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCheckStatus.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbCheckStatus.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCheckStatus.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbCheckStatus.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCheckStatus.PropBag = resources.GetString("cmbCheckStatus.PropBag");
            // 
            // lblCheckStatus
            // 
            this.lblCheckStatus.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckStatus.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblCheckStatus.Location = new System.Drawing.Point(4, 264);
            this.lblCheckStatus.Name = "lblCheckStatus";
            this.lblCheckStatus.Size = new System.Drawing.Size(117, 22);
            this.lblCheckStatus.TabIndex = 208;
            this.lblCheckStatus.Text = "Check Status:";
            this.lblCheckStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtAmount
            // 
            this.txtAmount.AutoSize = false;
            this.txtAmount.BackColor = System.Drawing.Color.White;
            this.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAmount.Location = new System.Drawing.Point(156, 242);
            this.txtAmount.Name = "txtAmount";
            this.txtAmount.Size = new System.Drawing.Size(101, 20);
            this.txtAmount.TabIndex = 9;
            this.txtAmount.Tag = null;
            this.txtAmount.TextDetached = true;
            this.txtAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAmount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAmount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1TextBox_KeyPress);
            this.txtAmount.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtCheckNum
            // 
            this.txtCheckNum.AutoSize = false;
            this.txtCheckNum.BackColor = System.Drawing.Color.White;
            this.txtCheckNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCheckNum.Location = new System.Drawing.Point(156, 218);
            this.txtCheckNum.Name = "txtCheckNum";
            this.txtCheckNum.Size = new System.Drawing.Size(101, 20);
            this.txtCheckNum.TabIndex = 8;
            this.txtCheckNum.Tag = null;
            this.txtCheckNum.TextDetached = true;
            this.txtCheckNum.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCheckNum.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtCheckNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1TextBox_KeyPress);
            this.txtCheckNum.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbVendorIDCode
            // 
            this.cmbVendorIDCode.AddItemSeparator = ';';
            this.cmbVendorIDCode.AutoCompletion = true;
            this.cmbVendorIDCode.AutoDropDown = true;
            this.cmbVendorIDCode.AutoSize = false;
            this.cmbVendorIDCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorIDCode.Caption = "";
            this.cmbVendorIDCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorIDCode.ColumnHeaders = false;
            this.cmbVendorIDCode.ContentHeight = 16;
            this.cmbVendorIDCode.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorIDCode.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbVendorIDCode.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbVendorIDCode.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorIDCode.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbVendorIDCode.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorIDCode.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorIDCode.Images"))));
            this.cmbVendorIDCode.Location = new System.Drawing.Point(156, 122);
            this.cmbVendorIDCode.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorIDCode.MaxDropDownItems = ((short)(10));
            this.cmbVendorIDCode.MaxLength = 32767;
            this.cmbVendorIDCode.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorIDCode.Name = "cmbVendorIDCode";
            this.cmbVendorIDCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorIDCode.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorIDCode.Size = new System.Drawing.Size(101, 20);
            this.cmbVendorIDCode.TabIndex = 4;
            this.cmbVendorIDCode.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorIDCode.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbVendorIDCode.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorIDCode.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbVendorIDCode.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorIDCode.PropBag = resources.GetString("cmbVendorIDCode.PropBag");
            // 
            // cmbCreditAcctNum
            // 
            this.cmbCreditAcctNum.AddItemSeparator = ';';
            this.cmbCreditAcctNum.AutoCompletion = true;
            this.cmbCreditAcctNum.AutoDropDown = true;
            this.cmbCreditAcctNum.AutoSize = false;
            this.cmbCreditAcctNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCreditAcctNum.Caption = "";
            this.cmbCreditAcctNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCreditAcctNum.ColumnHeaders = false;
            this.cmbCreditAcctNum.ContentHeight = 16;
            this.cmbCreditAcctNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCreditAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbCreditAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCreditAcctNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbCreditAcctNum.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbCreditAcctNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCreditAcctNum.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCreditAcctNum.Images"))));
            this.cmbCreditAcctNum.Location = new System.Drawing.Point(156, 98);
            this.cmbCreditAcctNum.MatchEntryTimeout = ((long)(2000));
            this.cmbCreditAcctNum.MaxDropDownItems = ((short)(10));
            this.cmbCreditAcctNum.MaxLength = 32767;
            this.cmbCreditAcctNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCreditAcctNum.Name = "cmbCreditAcctNum";
            this.cmbCreditAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCreditAcctNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCreditAcctNum.Size = new System.Drawing.Size(101, 20);
            this.cmbCreditAcctNum.TabIndex = 3;
            this.cmbCreditAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCreditAcctNum.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbCreditAcctNum.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCreditAcctNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbCreditAcctNum.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCreditAcctNum.PropBag = resources.GetString("cmbCreditAcctNum.PropBag");
            // 
            // cmbDebitAcctNum
            // 
            this.cmbDebitAcctNum.AddItemSeparator = ';';
            this.cmbDebitAcctNum.AutoCompletion = true;
            this.cmbDebitAcctNum.AutoDropDown = true;
            this.cmbDebitAcctNum.AutoSize = false;
            this.cmbDebitAcctNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDebitAcctNum.Caption = "";
            this.cmbDebitAcctNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDebitAcctNum.ColumnHeaders = false;
            this.cmbDebitAcctNum.ContentHeight = 16;
            this.cmbDebitAcctNum.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDebitAcctNum.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Free;
            this.cmbDebitAcctNum.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDebitAcctNum.EditorBackColor = System.Drawing.Color.White;
            this.cmbDebitAcctNum.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbDebitAcctNum.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDebitAcctNum.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDebitAcctNum.Images"))));
            this.cmbDebitAcctNum.Location = new System.Drawing.Point(156, 74);
            this.cmbDebitAcctNum.MatchEntryTimeout = ((long)(2000));
            this.cmbDebitAcctNum.MaxDropDownItems = ((short)(10));
            this.cmbDebitAcctNum.MaxLength = 32767;
            this.cmbDebitAcctNum.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDebitAcctNum.Name = "cmbDebitAcctNum";
            this.cmbDebitAcctNum.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDebitAcctNum.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDebitAcctNum.Size = new System.Drawing.Size(101, 20);
            this.cmbDebitAcctNum.TabIndex = 2;
            this.cmbDebitAcctNum.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDebitAcctNum.SelectionChangeCommitted += new System.EventHandler(this.c1Combo_SelectionChangeCommitted);
            this.cmbDebitAcctNum.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDebitAcctNum.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.c1Combo_KeyPress);
            this.cmbDebitAcctNum.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDebitAcctNum.PropBag = resources.GetString("cmbDebitAcctNum.PropBag");
            // 
            // lblCreditAccount
            // 
            this.lblCreditAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblCreditAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblCreditAccount.Location = new System.Drawing.Point(4, 96);
            this.lblCreditAccount.Name = "lblCreditAccount";
            this.lblCreditAccount.Size = new System.Drawing.Size(149, 22);
            this.lblCreditAccount.TabIndex = 202;
            this.lblCreditAccount.Text = "Credit Account:";
            this.lblCreditAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDebitAccount
            // 
            this.lblDebitAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblDebitAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblDebitAccount.Location = new System.Drawing.Point(4, 72);
            this.lblDebitAccount.Name = "lblDebitAccount";
            this.lblDebitAccount.Size = new System.Drawing.Size(143, 22);
            this.lblDebitAccount.TabIndex = 201;
            this.lblDebitAccount.Text = "Debit Account:";
            this.lblDebitAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) | C1.Win.C1Input.FormatInfoInheritFlags.CalendarType) | C1.Win.C1Input.FormatInfoInheritFlags.TimeSpanFormat)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) | C1.Win.C1Input.FormatInfoInheritFlags.CalendarType) | C1.Win.C1Input.FormatInfoInheritFlags.TimeSpanFormat)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate;
            this.dateEnding.Location = new System.Drawing.Point(156, 50);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(101, 20);
            this.dateEnding.TabIndex = 1;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblStartingDate.Location = new System.Drawing.Point(4, 24);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(204, 22);
            this.lblStartingDate.TabIndex = 200;
            this.lblStartingDate.Text = "Starting Date:";
            this.lblStartingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblEndingDate.Location = new System.Drawing.Point(4, 48);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 22);
            this.lblEndingDate.TabIndex = 199;
            this.lblEndingDate.Text = "Ending Date:";
            this.lblEndingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDebitDepartmentCode
            // 
            this.lblDebitDepartmentCode.BackColor = System.Drawing.Color.Transparent;
            this.lblDebitDepartmentCode.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblDebitDepartmentCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblDebitDepartmentCode.ForeColor = System.Drawing.Color.Black;
            this.lblDebitDepartmentCode.Location = new System.Drawing.Point(4, 144);
            this.lblDebitDepartmentCode.Name = "lblDebitDepartmentCode";
            this.lblDebitDepartmentCode.Size = new System.Drawing.Size(198, 22);
            this.lblDebitDepartmentCode.TabIndex = 204;
            this.lblDebitDepartmentCode.Tag = null;
            this.lblDebitDepartmentCode.Text = "Debit Department:";
            this.lblDebitDepartmentCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblDebitDepartmentCode.TextDetached = true;
            this.lblDebitDepartmentCode.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblCreditDepartmentCode
            // 
            this.lblCreditDepartmentCode.BackColor = System.Drawing.Color.Transparent;
            this.lblCreditDepartmentCode.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblCreditDepartmentCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblCreditDepartmentCode.ForeColor = System.Drawing.Color.Black;
            this.lblCreditDepartmentCode.Location = new System.Drawing.Point(4, 168);
            this.lblCreditDepartmentCode.Name = "lblCreditDepartmentCode";
            this.lblCreditDepartmentCode.Size = new System.Drawing.Size(204, 22);
            this.lblCreditDepartmentCode.TabIndex = 205;
            this.lblCreditDepartmentCode.Tag = null;
            this.lblCreditDepartmentCode.Text = "Credit Department:";
            this.lblCreditDepartmentCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.lblCreditDepartmentCode.TextDetached = true;
            this.lblCreditDepartmentCode.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            // 
            // lblVendorIDCode
            // 
            this.lblVendorIDCode.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorIDCode.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblVendorIDCode.Location = new System.Drawing.Point(4, 120);
            this.lblVendorIDCode.Name = "lblVendorIDCode";
            this.lblVendorIDCode.Size = new System.Drawing.Size(138, 22);
            this.lblVendorIDCode.TabIndex = 203;
            this.lblVendorIDCode.Text = "Vendor ID/Code:";
            this.lblVendorIDCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblJournalNumber
            // 
            this.lblJournalNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblJournalNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblJournalNumber.Location = new System.Drawing.Point(4, 192);
            this.lblJournalNumber.Name = "lblJournalNumber";
            this.lblJournalNumber.Size = new System.Drawing.Size(137, 22);
            this.lblJournalNumber.TabIndex = 209;
            this.lblJournalNumber.Text = "Journal Number:";
            this.lblJournalNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnClosePrint
            // 
            this.btnClosePrint.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClosePrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.btnClosePrint.Location = new System.Drawing.Point(684, 497);
            this.btnClosePrint.Name = "btnClosePrint";
            this.btnClosePrint.Size = new System.Drawing.Size(107, 20);
            this.btnClosePrint.TabIndex = 210;
            this.btnClosePrint.Text = "Close Printing";
            this.btnClosePrint.UseVisualStyleBackColor = true;
            this.btnClosePrint.Click += new System.EventHandler(this.btnClosePrint_Click);
            // 
            // frmGLEntries
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.ClientSize = new System.Drawing.Size(818, 527);
            this.Controls.Add(this.grdGLEntries);
            this.Controls.Add(this.btnClosePrint);
            this.Controls.Add(this.chkBoxSelected);
            this.Controls.Add(this.chkBoxCheck);
            this.Controls.Add(this.chkBoxDate);
            this.Controls.Add(this.lblSortBy);
            this.Controls.Add(this.inputPanelSortBy);
            this.Controls.Add(this.chkBoxAllEntries);
            this.Controls.Add(this.lblPrintSelection);
            this.Controls.Add(this.inputPanelPrintSelection);
            this.Controls.Add(this.btnListOptions);
            this.Controls.Add(this.btnQuickDebit);
            this.Controls.Add(this.btnQuickCredit);
            this.Controls.Add(this.cmbYears);
            this.Controls.Add(this.cmbMonths);
            this.Controls.Add(this.chkBoxRetainDisplay);
            this.Controls.Add(this.lblLocationReference);
            this.Controls.Add(this.btnUpdate);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.lblSelectTime);
            this.Controls.Add(this.btnPrintNow);
            this.Controls.Add(this.tabFilterGL);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLEntries";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "GL Entries";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmGLEntries_FormClosing);
            this.Load += new System.EventHandler(this.frmGLEntries_Load);
            ((System.ComponentModel.ISupportInitialize)(this.grdGLEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblLocationReference)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSortBy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelPrintSelection)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabFilterGL)).EndInit();
            this.tabFilterGL.ResumeLayout(false);
            this.c1DockingTabPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCheckNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournalNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCheckStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorIDCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditAcctNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitAcctNum)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblDebitDepartmentCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblCreditDepartmentCode)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1Input.C1Button btnUpdate;
        private C1.Win.C1Input.C1Button btnDelete;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnAdd;
        private C1.Win.C1FlexGrid.C1FlexGrid grdGLEntries;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Label lblLocationReference;
        private System.Windows.Forms.ComboBox cmbYears;
        private System.Windows.Forms.ComboBox cmbMonths;
        private C1.Win.C1Input.C1CheckBox chkBoxRetainDisplay;
        private C1.Win.C1Input.C1CheckBox chkBoxSelected;
        private C1.Win.C1Input.C1CheckBox chkBoxCheck;
        private C1.Win.C1Input.C1CheckBox chkBoxDate;
        private System.Windows.Forms.Label lblSortBy;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSortBy;
        private C1.Win.C1Input.C1CheckBox chkBoxAllEntries;
        private System.Windows.Forms.Label lblPrintSelection;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelPrintSelection;
        private C1.Win.C1Input.C1Button btnListOptions;
        private C1.Win.C1Input.C1Button btnQuickDebit;
        private C1.Win.C1Input.C1Button btnQuickCredit;
        private System.Windows.Forms.Label lblSelectTime;
        private C1.Win.C1Input.C1Button btnPrintNow;
        private C1.Win.C1Command.C1DockingTab tabFilterGL;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage1;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private C1.Win.C1Input.C1Label lblAmount;
        private C1.Win.C1Input.C1Label lblCheckNumber;
        private C1.Win.C1List.C1Combo cmbCreditDept;
        private C1.Win.C1List.C1Combo cmbDebitDept;
        private C1.Win.C1Input.C1Button btnGLFilterDone;
        private C1.Win.C1Input.C1Button btnGLFilterOK;
        private C1.Win.C1List.C1Combo cmbJournalNum;
        private C1.Win.C1List.C1Combo cmbCheckStatus;
        private System.Windows.Forms.Label lblCheckStatus;
        private C1.Win.C1Input.C1TextBox txtAmount;
        private C1.Win.C1Input.C1TextBox txtCheckNum;
        private C1.Win.C1List.C1Combo cmbVendorIDCode;
        private C1.Win.C1List.C1Combo cmbCreditAcctNum;
        private C1.Win.C1List.C1Combo cmbDebitAcctNum;
        private System.Windows.Forms.Label lblCreditAccount;
        private System.Windows.Forms.Label lblDebitAccount;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1Input.C1Label lblDebitDepartmentCode;
        private C1.Win.C1Input.C1Label lblCreditDepartmentCode;
        private System.Windows.Forms.Label lblVendorIDCode;
        private System.Windows.Forms.Label lblJournalNumber;
        private C1.Win.C1Input.C1Button btnClosePrint;
    }
}
