namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmBudgetComparativeReportOptionsNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBudgetComparativeReportOptionsNew));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintDisclaimerLetter = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblDepartment = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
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
            this.cmbDept.Location = new System.Drawing.Point(253, 134);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 135;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(291, 287);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 140;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(174, 287);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 139;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrintCoverSheet
            // 
            this.chkBoxPrintCoverSheet.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(63, 179);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(178, 24);
            this.chkBoxPrintCoverSheet.TabIndex = 137;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintDisclaimerLetter
            // 
            this.chkBoxPrintDisclaimerLetter.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintDisclaimerLetter.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintDisclaimerLetter.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintDisclaimerLetter.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintDisclaimerLetter.Location = new System.Drawing.Point(62, 219);
            this.chkBoxPrintDisclaimerLetter.Name = "chkBoxPrintDisclaimerLetter";
            this.chkBoxPrintDisclaimerLetter.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintDisclaimerLetter.Size = new System.Drawing.Size(212, 24);
            this.chkBoxPrintDisclaimerLetter.TabIndex = 138;
            this.chkBoxPrintDisclaimerLetter.Text = "Print Disclaimer Letter";
            this.chkBoxPrintDisclaimerLetter.UseVisualStyleBackColor = true;
            this.chkBoxPrintDisclaimerLetter.Value = null;
            this.chkBoxPrintDisclaimerLetter.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.CaretAtStart;
            this.dateEnding.Location = new System.Drawing.Point(253, 101);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(106, 20);
            this.dateEnding.TabIndex = 134;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateStarting
            // 
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = System.Drawing.SystemColors.Window;
            this.dateStarting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.Location = new System.Drawing.Point(253, 68);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(106, 20);
            this.dateStarting.TabIndex = 132;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStarting_KeyPress);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(44, 30);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 143;
            this.lblReportOptions.Text = "Report Options";
            this.lblReportOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(58, 66);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(160, 24);
            this.lblStartingDate.TabIndex = 142;
            this.lblStartingDate.Text = "Starting Date";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(59, 99);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(159, 24);
            this.lblEndingDate.TabIndex = 141;
            this.lblEndingDate.Text = "Ending Date";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(31, 39);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(370, 232);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 133;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // lblDepartment
            // 
            this.lblDepartment.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartment.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(60, 134);
            this.lblDepartment.Name = "lblDepartment";
            this.lblDepartment.Size = new System.Drawing.Size(159, 24);
            this.lblDepartment.TabIndex = 144;
            this.lblDepartment.Text = "Department";
            // 
            // frmBudgetComparativeReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(432, 339);
            this.Controls.Add(this.lblDepartment);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.chkBoxPrintDisclaimerLetter);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBudgetComparativeReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Budget Comparative Income Statement";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintDisclaimerLetter;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private System.Windows.Forms.Label lblDepartment;
    }
}
