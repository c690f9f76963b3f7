namespace WindowsApplication_AP.Presentation_Layer
{
	partial class frmMasterChartOfAccountsPrintOptions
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
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmMasterChartOfAccountsPrintOptions));
			this.lblPrintOptions = new System.Windows.Forms.Label();
			this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
			this.radioBtnAccountBalancesDept = new System.Windows.Forms.RadioButton();
			this.radioBtnAccountNumberAndNames = new System.Windows.Forms.RadioButton();
			this.radioBtnAccountBalances = new System.Windows.Forms.RadioButton();
			this.grpBoxAccountBalances = new System.Windows.Forms.GroupBox();
			this.dateBeginningOfAYear = new C1.Win.C1Input.C1DateEdit();
			this.dateMonthEnding = new C1.Win.C1Input.C1DateEdit();
			this.radioBtnBeginningYear = new System.Windows.Forms.RadioButton();
			this.radioBtnMonthEnding = new System.Windows.Forms.RadioButton();
			this.grpBoxDept = new System.Windows.Forms.GroupBox();
			this.cmbDept = new C1.Win.C1List.C1Combo();
			this.lblDept = new C1.Win.C1Input.C1Label();
			this.btnPrint = new C1.Win.C1Input.C1Button();
			this.btnClose = new C1.Win.C1Input.C1Button();
			this.lblSortBy = new C1.Win.C1Input.C1Label();
			this.sortBy = new System.Windows.Forms.GroupBox();
			this.rbAcctName = new System.Windows.Forms.RadioButton();
			this.rbAcctNumber = new System.Windows.Forms.RadioButton();
			((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
			this.grpBoxAccountBalances.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dateBeginningOfAYear)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dateMonthEnding)).BeginInit();
			this.grpBoxDept.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lblDept)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lblSortBy)).BeginInit();
			this.sortBy.SuspendLayout();
			this.SuspendLayout();
			// 
			// lblPrintOptions
			// 
			this.lblPrintOptions.AutoSize = true;
			this.lblPrintOptions.BackColor = System.Drawing.Color.Transparent;
			this.lblPrintOptions.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblPrintOptions.Location = new System.Drawing.Point(19, 9);
			this.lblPrintOptions.Name = "lblPrintOptions";
			this.lblPrintOptions.Size = new System.Drawing.Size(77, 15);
			this.lblPrintOptions.TabIndex = 134;
			this.lblPrintOptions.Text = "";
			// 
			// inputPanelGeneralLedgerReport
			// 
			this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
			this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
			this.inputPanelGeneralLedgerReport.BorderThickness = 1;
			this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("", 9F);
			this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(13, 19);
			this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
			this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(568, 238);
			this.inputPanelGeneralLedgerReport.TabIndex = 133;
			this.inputPanelGeneralLedgerReport.TabStop = false;
			// 
			// radioBtnAccountBalancesDept
			// 
			this.radioBtnAccountBalancesDept.AutoSize = true;
			this.radioBtnAccountBalancesDept.Location = new System.Drawing.Point(39, 137);
			this.radioBtnAccountBalancesDept.Name = "radioBtnAccountBalancesDept";
			this.radioBtnAccountBalancesDept.Size = new System.Drawing.Size(185, 17);
			this.radioBtnAccountBalancesDept.TabIndex = 140;
			this.radioBtnAccountBalancesDept.Text = "";
			this.radioBtnAccountBalancesDept.UseVisualStyleBackColor = true;
			this.radioBtnAccountBalancesDept.CheckedChanged += new System.EventHandler(this.radioBtnAccountBalancesDept_CheckedChanged);
			// 
			// radioBtnAccountNumberAndNames
			// 
			this.radioBtnAccountNumberAndNames.AutoSize = true;
			this.radioBtnAccountNumberAndNames.Location = new System.Drawing.Point(38, 51);
			this.radioBtnAccountNumberAndNames.Name = "radioBtnAccountNumberAndNames";
			this.radioBtnAccountNumberAndNames.Size = new System.Drawing.Size(187, 17);
			this.radioBtnAccountNumberAndNames.TabIndex = 139;
			this.radioBtnAccountNumberAndNames.Text = "";
			this.radioBtnAccountNumberAndNames.UseVisualStyleBackColor = true;
			this.radioBtnAccountNumberAndNames.CheckedChanged += new System.EventHandler(this.radioBtnAccountNumberAndNames_CheckedChanged);
			// 
			// radioBtnAccountBalances
			// 
			this.radioBtnAccountBalances.AutoSize = true;
			this.radioBtnAccountBalances.Location = new System.Drawing.Point(39, 92);
			this.radioBtnAccountBalances.Name = "radioBtnAccountBalances";
			this.radioBtnAccountBalances.Size = new System.Drawing.Size(112, 17);
			this.radioBtnAccountBalances.TabIndex = 138;
			this.radioBtnAccountBalances.Text = "";
			this.radioBtnAccountBalances.UseVisualStyleBackColor = true;
			this.radioBtnAccountBalances.CheckedChanged += new System.EventHandler(this.radioBtnAccountBalances_CheckedChanged);
			// 
			// grpBoxAccountBalances
			// 
			this.grpBoxAccountBalances.Controls.Add(this.dateBeginningOfAYear);
			this.grpBoxAccountBalances.Controls.Add(this.dateMonthEnding);
			this.grpBoxAccountBalances.Controls.Add(this.radioBtnBeginningYear);
			this.grpBoxAccountBalances.Controls.Add(this.radioBtnMonthEnding);
			this.grpBoxAccountBalances.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.grpBoxAccountBalances.Location = new System.Drawing.Point(284, 83);
			this.grpBoxAccountBalances.Name = "grpBoxAccountBalances";
			this.grpBoxAccountBalances.Size = new System.Drawing.Size(282, 94);
			this.grpBoxAccountBalances.TabIndex = 143;
			this.grpBoxAccountBalances.TabStop = false;
			this.grpBoxAccountBalances.Visible = false;
			// 
			// dateBeginningOfAYear
			// 
			this.dateBeginningOfAYear.AutoSize = false;
			this.dateBeginningOfAYear.BackColor = System.Drawing.Color.White;
			this.dateBeginningOfAYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.dateBeginningOfAYear.Calendar.Font = new System.Drawing.Font("", 8F);
			this.dateBeginningOfAYear.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateBeginningOfAYear.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateBeginningOfAYear.CustomFormat = "";
			this.dateBeginningOfAYear.DisplayFormat.EmptyAsNull = true;
			this.dateBeginningOfAYear.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
			this.dateBeginningOfAYear.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
			this.dateBeginningOfAYear.EditFormat.EmptyAsNull = true;
			this.dateBeginningOfAYear.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
			this.dateBeginningOfAYear.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
			this.dateBeginningOfAYear.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.dateBeginningOfAYear.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
			this.dateBeginningOfAYear.Location = new System.Drawing.Point(173, 59);
			this.dateBeginningOfAYear.Name = "dateBeginningOfAYear";
			this.dateBeginningOfAYear.Size = new System.Drawing.Size(87, 20);
			this.dateBeginningOfAYear.TabIndex = 143;
			this.dateBeginningOfAYear.Tag = null;
			this.dateBeginningOfAYear.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
			this.dateBeginningOfAYear.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None;
			this.dateBeginningOfAYear.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateBeginningOfAYear.Click += new System.EventHandler(this.dateBeginningOfAYear_Click);
			this.dateBeginningOfAYear.Enter += new System.EventHandler(this.colorBackground_Enter);
			this.dateBeginningOfAYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateBeginningOfAYear_KeyPress);
			this.dateBeginningOfAYear.Leave += new System.EventHandler(this.colorBackground_Leave);
			// 
			// dateMonthEnding
			// 
			this.dateMonthEnding.AutoSize = false;
			this.dateMonthEnding.BackColor = System.Drawing.Color.White;
			this.dateMonthEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.dateMonthEnding.Calendar.Font = new System.Drawing.Font("", 8F);
			this.dateMonthEnding.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateMonthEnding.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateMonthEnding.CustomFormat = "";
			this.dateMonthEnding.DisplayFormat.CustomFormat = "";
			this.dateMonthEnding.DisplayFormat.EmptyAsNull = true;
			this.dateMonthEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
			this.dateMonthEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
			this.dateMonthEnding.EditFormat.CustomFormat = "";
			this.dateMonthEnding.EditFormat.EmptyAsNull = true;
			this.dateMonthEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
			this.dateMonthEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
			this.dateMonthEnding.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.dateMonthEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
			this.dateMonthEnding.Location = new System.Drawing.Point(173, 26);
			this.dateMonthEnding.Name = "dateMonthEnding";
			this.dateMonthEnding.Size = new System.Drawing.Size(87, 20);
			this.dateMonthEnding.TabIndex = 142;
			this.dateMonthEnding.Tag = null;
			this.dateMonthEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
			this.dateMonthEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None;
			this.dateMonthEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateMonthEnding.Click += new System.EventHandler(this.dateMonthEnding_Click);
			this.dateMonthEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
			this.dateMonthEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateMonthEnding_KeyPress);
			this.dateMonthEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
			// 
			// radioBtnBeginningYear
			// 
			this.radioBtnBeginningYear.AutoSize = true;
			this.radioBtnBeginningYear.Location = new System.Drawing.Point(10, 57);
			this.radioBtnBeginningYear.Name = "radioBtnBeginningYear";
			this.radioBtnBeginningYear.Size = new System.Drawing.Size(143, 17);
			this.radioBtnBeginningYear.TabIndex = 141;
			this.radioBtnBeginningYear.Text = "";
			this.radioBtnBeginningYear.UseVisualStyleBackColor = true;
			this.radioBtnBeginningYear.CheckedChanged += new System.EventHandler(this.radioBtnBeginningYear_CheckedChanged);
			// 
			// radioBtnMonthEnding
			// 
			this.radioBtnMonthEnding.AutoSize = true;
			this.radioBtnMonthEnding.Location = new System.Drawing.Point(10, 24);
			this.radioBtnMonthEnding.Name = "radioBtnMonthEnding";
			this.radioBtnMonthEnding.Size = new System.Drawing.Size(131, 17);
			this.radioBtnMonthEnding.TabIndex = 139;
			this.radioBtnMonthEnding.Text = "";
			this.radioBtnMonthEnding.UseVisualStyleBackColor = true;
			this.radioBtnMonthEnding.CheckedChanged += new System.EventHandler(this.radioBtnMonthEnding_CheckedChanged);
			// 
			// grpBoxDept
			// 
			this.grpBoxDept.Controls.Add(this.cmbDept);
			this.grpBoxDept.Controls.Add(this.lblDept);
			this.grpBoxDept.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.grpBoxDept.Location = new System.Drawing.Point(274, 181);
			this.grpBoxDept.Name = "grpBoxDept";
			this.grpBoxDept.Size = new System.Drawing.Size(282, 50);
			this.grpBoxDept.TabIndex = 144;
			this.grpBoxDept.TabStop = false;
			this.grpBoxDept.Visible = false;
			// 
			// cmbDept
			// 
			this.cmbDept.AddItemSeparator = ';';
			this.cmbDept.AutoCompletion = true;
			this.cmbDept.AutoSize = false;
			this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cmbDept.Caption = "";
			this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
			this.cmbDept.ContentHeight = 16;
			this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
			this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
			this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
			this.cmbDept.EditorBackColor = System.Drawing.Color.White;
			this.cmbDept.EditorFont = new System.Drawing.Font("", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
			this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
			this.cmbDept.Location = new System.Drawing.Point(173, 12);
			this.cmbDept.MatchEntryTimeout = ((long)(2000));
			this.cmbDept.MaxDropDownItems = ((short)(5));
			this.cmbDept.MaxLength = 32767;
			this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
			this.cmbDept.Name = "cmbDept";
			this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
			this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
			this.cmbDept.Size = new System.Drawing.Size(87, 20);
			this.cmbDept.TabIndex = 144;
			this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
			this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
			this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
			this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
			this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
			this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
			// 
			// lblDept
			// 
			this.lblDept.AutoSize = true;
			this.lblDept.BackColor = System.Drawing.Color.Transparent;
			this.lblDept.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.lblDept.ForeColor = System.Drawing.Color.Black;
			this.lblDept.Location = new System.Drawing.Point(10, 12);
			this.lblDept.Name = "lblDept";
			this.lblDept.Size = new System.Drawing.Size(93, 13);
			this.lblDept.TabIndex = 0;
			this.lblDept.Tag = null;
			this.lblDept.Text = "";
			this.lblDept.TextDetached = true;
			this.lblDept.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// btnPrint
			// 
			this.btnPrint.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.btnPrint.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnPrint.Location = new System.Drawing.Point(355, 273);
			this.btnPrint.Name = "btnPrint";
			this.btnPrint.Size = new System.Drawing.Size(110, 35);
			this.btnPrint.TabIndex = 145;
			this.btnPrint.Text = "";
			this.btnPrint.UseVisualStyleBackColor = true;
			this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
			// 
			// btnClose
			// 
			this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.btnClose.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnClose.Location = new System.Drawing.Point(471, 273);
			this.btnClose.Name = "btnClose";
			this.btnClose.Size = new System.Drawing.Size(110, 35);
			this.btnClose.TabIndex = 146;
			this.btnClose.Text = "";
			this.btnClose.UseVisualStyleBackColor = true;
			this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// lblSortBy
			// 
			this.lblSortBy.AutoSize = true;
			this.lblSortBy.BackColor = System.Drawing.Color.Transparent;
			this.lblSortBy.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.lblSortBy.ForeColor = System.Drawing.Color.Black;
			this.lblSortBy.Location = new System.Drawing.Point(274, 25);
			this.lblSortBy.Name = "lblSortBy";
			this.lblSortBy.Size = new System.Drawing.Size(44, 13);
			this.lblSortBy.TabIndex = 145;
			this.lblSortBy.Tag = null;
			this.lblSortBy.Text = "";
			this.lblSortBy.TextDetached = true;
			this.lblSortBy.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// sortBy
			// 
			this.sortBy.Controls.Add(this.rbAcctName);
			this.sortBy.Controls.Add(this.rbAcctNumber);
			this.sortBy.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.sortBy.Location = new System.Drawing.Point(284, 38);
			this.sortBy.Name = "sortBy";
			this.sortBy.Size = new System.Drawing.Size(282, 38);
			this.sortBy.TabIndex = 147;
			this.sortBy.TabStop = false;
			// 
			// rbAcctName
			// 
			this.rbAcctName.AutoSize = true;
			this.rbAcctName.Location = new System.Drawing.Point(139, 15);
			this.rbAcctName.Name = "rbAcctName";
			this.rbAcctName.Size = new System.Drawing.Size(96, 17);
			this.rbAcctName.TabIndex = 150;
			this.rbAcctName.Text = "";
			this.rbAcctName.UseVisualStyleBackColor = true;
			// 
			// rbAcctNumber
			// 
			this.rbAcctNumber.AutoSize = true;
			this.rbAcctNumber.Location = new System.Drawing.Point(6, 14);
			this.rbAcctNumber.Name = "rbAcctNumber";
			this.rbAcctNumber.Size = new System.Drawing.Size(105, 17);
			this.rbAcctNumber.TabIndex = 149;
			this.rbAcctNumber.Text = "";
			this.rbAcctNumber.UseVisualStyleBackColor = true;
			// 
			// frmMasterChartOfAccountsPrintOptions
			// 
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			this.ClientSize = new System.Drawing.Size(593, 322);
			this.Controls.Add(this.sortBy);
			this.Controls.Add(this.lblSortBy);
			this.Controls.Add(this.btnClose);
			this.Controls.Add(this.btnPrint);
			this.Controls.Add(this.grpBoxDept);
			this.Controls.Add(this.grpBoxAccountBalances);
			this.Controls.Add(this.radioBtnAccountBalancesDept);
			this.Controls.Add(this.radioBtnAccountNumberAndNames);
			this.Controls.Add(this.radioBtnAccountBalances);
			this.Controls.Add(this.lblPrintOptions);
			this.Controls.Add(this.inputPanelGeneralLedgerReport);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmMasterChartOfAccountsPrintOptions";
			this.ShowIcon = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "";
			((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
			this.grpBoxAccountBalances.ResumeLayout(false);
			this.grpBoxAccountBalances.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.dateBeginningOfAYear)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dateMonthEnding)).EndInit();
			this.grpBoxDept.ResumeLayout(false);
			this.grpBoxDept.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lblDept)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lblSortBy)).EndInit();
			this.sortBy.ResumeLayout(false);
			this.sortBy.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();
		}

		#endregion

		private System.Windows.Forms.Label lblPrintOptions;
		private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
		private System.Windows.Forms.RadioButton radioBtnAccountBalancesDept;
		private System.Windows.Forms.RadioButton radioBtnAccountNumberAndNames;
		private System.Windows.Forms.RadioButton radioBtnAccountBalances;
		private System.Windows.Forms.GroupBox grpBoxAccountBalances;
		private C1.Win.C1Input.C1DateEdit dateBeginningOfAYear;
		private C1.Win.C1Input.C1DateEdit dateMonthEnding;
		private System.Windows.Forms.RadioButton radioBtnBeginningYear;
		private System.Windows.Forms.RadioButton radioBtnMonthEnding;
		private System.Windows.Forms.GroupBox grpBoxDept;
		private C1.Win.C1List.C1Combo cmbDept;
		private C1.Win.C1Input.C1Label lblDept;
		private C1.Win.C1Input.C1Button btnPrint;
		private C1.Win.C1Input.C1Button btnClose;
		private C1.Win.C1Input.C1Label lblSortBy;
		private System.Windows.Forms.GroupBox sortBy;
		private System.Windows.Forms.RadioButton rbAcctName;
		private System.Windows.Forms.RadioButton rbAcctNumber;
	}
}
