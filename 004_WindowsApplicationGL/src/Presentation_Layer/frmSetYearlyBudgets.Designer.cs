namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmSetYearlyBudgets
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

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetYearlyBudgets));
            this.btnReset = new C1.Win.C1Input.C1Button();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.cmbYear = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.lblDeptEndOfMonth = new System.Windows.Forms.Label();
            this.lblYearEndOfMonth = new System.Windows.Forms.Label();
            this.lbSetYearlyBudgets = new C1.Win.C1Input.C1Label();
            this.inputPanelSetBeginningOfYearBalances = new C1.Win.C1InputPanel.C1InputPanel();
            this.grdAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblDeptInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetYearlyBudgets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // btnReset
            // 
            this.btnReset.Location = new System.Drawing.Point(530, 148);
            this.btnReset.Name = "btnReset";
            this.btnReset.Size = new System.Drawing.Size(110, 35);
            this.btnReset.TabIndex = 61;
            this.btnReset.Text = "Reset";
            this.btnReset.UseVisualStyleBackColor = true;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(530, 107);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 60;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // cmbYear
            // 
            this.cmbYear.AddItemSeparator = ';';
            this.cmbYear.AutoCompletion = true;
            this.cmbYear.AutoSize = false;
            this.cmbYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbYear.Caption = "";
            this.cmbYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbYear.ColumnHeaders = false;
            this.cmbYear.ContentHeight = 16;
            this.cmbYear.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbYear.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbYear.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbYear.EditorBackColor = System.Drawing.Color.White;
            this.cmbYear.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbYear.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbYear.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbYear.Images"))));
            this.cmbYear.Location = new System.Drawing.Point(119, 46);
            this.cmbYear.MatchEntryTimeout = ((long)(2000));
            this.cmbYear.MaxDropDownItems = ((short)(10));
            this.cmbYear.MaxLength = 32767;
            this.cmbYear.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbYear.Name = "cmbYear";
            this.cmbYear.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbYear.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbYear.Size = new System.Drawing.Size(76, 20);
            this.cmbYear.TabIndex = 10;
            this.cmbYear.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbYear.SelectionChangeCommitted += new System.EventHandler(this.cmbYear_SelectionChangeCommitted);
            this.cmbYear.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbYear_KeyPress);
            this.cmbYear.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbYear.PropBag = resources.GetString("cmbYear.PropBag");
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(305, 46);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(76, 20);
            this.cmbDept.TabIndex = 2;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(530, 66);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 57;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(530, 25);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 56;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblDeptEndOfMonth
            // 
            this.lblDeptEndOfMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblDeptEndOfMonth.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptEndOfMonth.Location = new System.Drawing.Point(219, 46);
            this.lblDeptEndOfMonth.Name = "lblDeptEndOfMonth";
            this.lblDeptEndOfMonth.Size = new System.Drawing.Size(103, 20);
            this.lblDeptEndOfMonth.TabIndex = 55;
            this.lblDeptEndOfMonth.Text = "Department:";
            // 
            // lblYearEndOfMonth
            // 
            this.lblYearEndOfMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblYearEndOfMonth.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndOfMonth.Location = new System.Drawing.Point(76, 46);
            this.lblYearEndOfMonth.Name = "lblYearEndOfMonth";
            this.lblYearEndOfMonth.Size = new System.Drawing.Size(48, 20);
            this.lblYearEndOfMonth.TabIndex = 54;
            this.lblYearEndOfMonth.Text = "Year:";
            // 
            // lbSetYearlyBudgets
            // 
            this.lbSetYearlyBudgets.BackColor = System.Drawing.Color.Transparent;
            this.lbSetYearlyBudgets.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lbSetYearlyBudgets.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lbSetYearlyBudgets.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbSetYearlyBudgets.ForeColor = System.Drawing.Color.Black;
            this.lbSetYearlyBudgets.Location = new System.Drawing.Point(15, 16);
            this.lbSetYearlyBudgets.Name = "lbSetYearlyBudgets";
            this.lbSetYearlyBudgets.Size = new System.Drawing.Size(163, 20);
            this.lbSetYearlyBudgets.TabIndex = 53;
            this.lbSetYearlyBudgets.Tag = null;
            this.lbSetYearlyBudgets.Text = "Set Yearly Budgets";
            this.lbSetYearlyBudgets.TextDetached = true;
            this.lbSetYearlyBudgets.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelSetBeginningOfYearBalances
            // 
            this.inputPanelSetBeginningOfYearBalances.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelSetBeginningOfYearBalances.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelSetBeginningOfYearBalances.BorderThickness = 1;
            this.inputPanelSetBeginningOfYearBalances.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelSetBeginningOfYearBalances.Location = new System.Drawing.Point(12, 25);
            this.inputPanelSetBeginningOfYearBalances.Name = "inputPanelSetBeginningOfYearBalances";
            this.inputPanelSetBeginningOfYearBalances.Size = new System.Drawing.Size(507, 60);
            this.inputPanelSetBeginningOfYearBalances.TabIndex = 52;
            this.inputPanelSetBeginningOfYearBalances.TabStop = false;
            // 
            // grdAccounts
            // 
            this.grdAccounts.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdAccounts.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdAccounts.AutoGenerateColumns = false;
            this.grdAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdAccounts.ColumnInfo = resources.GetString("grdAccounts.ColumnInfo");
            this.grdAccounts.ExtendLastCol = true;
            this.grdAccounts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdAccounts.Location = new System.Drawing.Point(16, 111);
            this.grdAccounts.Name = "grdAccounts";
            this.grdAccounts.Rows.Count = 1;
            this.grdAccounts.Rows.DefaultSize = 20;
            this.grdAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdAccounts.Size = new System.Drawing.Size(506, 464);
            this.grdAccounts.StyleInfo = resources.GetString("grdAccounts.StyleInfo");
            this.grdAccounts.TabIndex = 1;
            this.grdAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdAccounts.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdAccounts.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            // 
            // lblDeptInfo
            // 
            this.lblDeptInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptInfo.ForeColor = System.Drawing.SystemColors.Highlight;
            this.lblDeptInfo.Location = new System.Drawing.Point(11, 88);
            this.lblDeptInfo.Name = "lblDeptInfo";
            this.lblDeptInfo.Size = new System.Drawing.Size(508, 20);
            this.lblDeptInfo.TabIndex = 63;
            this.lblDeptInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // frmSetYearlyBudgets
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(651, 609);
            this.Controls.Add(this.lblDeptInfo);
            this.Controls.Add(this.grdAccounts);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.cmbYear);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.lblDeptEndOfMonth);
            this.Controls.Add(this.lblYearEndOfMonth);
            this.Controls.Add(this.lbSetYearlyBudgets);
            this.Controls.Add(this.inputPanelSetBeginningOfYearBalances);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmSetYearlyBudgets";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Set Yearly Budgets";
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetYearlyBudgets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).EndInit();
            this.ResumeLayout(false);
        }

        private C1.Win.C1Input.C1Button btnReset;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1List.C1Combo cmbYear;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnSave;
        private System.Windows.Forms.Label lblDeptEndOfMonth;
        private System.Windows.Forms.Label lblYearEndOfMonth;
        private C1.Win.C1Input.C1Label lbSetYearlyBudgets;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetBeginningOfYearBalances;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAccounts;
        private System.Windows.Forms.Label lblDeptInfo;
    }
}
