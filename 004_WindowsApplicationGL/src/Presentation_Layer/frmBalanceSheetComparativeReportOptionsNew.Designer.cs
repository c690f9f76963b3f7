namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmBalanceSheetComparativeReportOptionsNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBalanceSheetComparativeReportOptionsNew));
            this.chkBoxInclude3rdYear = new C1.Win.C1Input.C1CheckBox();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.dateAsOf = new C1.Win.C1Input.C1DateEdit();
            this.chkBoxPrintSupportingSchedule = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblAsOfDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblDept = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // chkBoxInclude3rdYear
            // 
            this.chkBoxInclude3rdYear.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxInclude3rdYear.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxInclude3rdYear.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxInclude3rdYear.ForeColor = System.Drawing.Color.Black;
            this.chkBoxInclude3rdYear.Location = new System.Drawing.Point(71, 199);
            this.chkBoxInclude3rdYear.Name = "chkBoxInclude3rdYear";
            this.chkBoxInclude3rdYear.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxInclude3rdYear.Size = new System.Drawing.Size(178, 24);
            this.chkBoxInclude3rdYear.TabIndex = 144;
            this.chkBoxInclude3rdYear.Text = "Include 3rd Year";
            this.chkBoxInclude3rdYear.UseVisualStyleBackColor = true;
            this.chkBoxInclude3rdYear.Value = null;
            this.chkBoxInclude3rdYear.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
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
            this.cmbDept.Location = new System.Drawing.Point(223, 90);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(106, 20);
            this.cmbDept.TabIndex = 137;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.MouseClick += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseClick);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(263, 261);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 141;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(147, 261);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 140;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // dateAsOf
            // 
            this.dateAsOf.AutoSize = false;
            this.dateAsOf.BackColor = System.Drawing.Color.White;
            this.dateAsOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateAsOf.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateAsOf.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DisplayFormat.EmptyAsNull = true;
            this.dateAsOf.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOf.EditFormat.EmptyAsNull = true;
            this.dateAsOf.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart)
                        | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateAsOf.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateAsOf.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateAsOf.Location = new System.Drawing.Point(223, 57);
            this.dateAsOf.Name = "dateAsOf";
            this.dateAsOf.Size = new System.Drawing.Size(106, 20);
            this.dateAsOf.TabIndex = 134;
            this.dateAsOf.Tag = null;
            this.dateAsOf.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateAsOf.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateAsOf.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateAsOf.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateAsOf_DropDownClosed);
            this.dateAsOf.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateAsOf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateAsOf_KeyPress);
            this.dateAsOf.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // chkBoxPrintSupportingSchedule
            // 
            this.chkBoxPrintSupportingSchedule.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintSupportingSchedule.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintSupportingSchedule.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintSupportingSchedule.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintSupportingSchedule.Location = new System.Drawing.Point(71, 127);
            this.chkBoxPrintSupportingSchedule.Name = "chkBoxPrintSupportingSchedule";
            this.chkBoxPrintSupportingSchedule.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintSupportingSchedule.Size = new System.Drawing.Size(245, 24);
            this.chkBoxPrintSupportingSchedule.TabIndex = 138;
            this.chkBoxPrintSupportingSchedule.Text = "Print Supporting Schedule";
            this.chkBoxPrintSupportingSchedule.UseVisualStyleBackColor = true;
            this.chkBoxPrintSupportingSchedule.Value = null;
            this.chkBoxPrintSupportingSchedule.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintCoverSheet
            // 
            this.chkBoxPrintCoverSheet.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(71, 163);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(178, 24);
            this.chkBoxPrintCoverSheet.TabIndex = 139;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(53, 24);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 143;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblAsOfDate
            // 
            this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblAsOfDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAsOfDate.Location = new System.Drawing.Point(71, 55);
            this.lblAsOfDate.Name = "lblAsOfDate";
            this.lblAsOfDate.Size = new System.Drawing.Size(140, 24);
            this.lblAsOfDate.TabIndex = 142;
            this.lblAsOfDate.Text = "As of Date:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(40, 32);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(333, 214);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 135;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // lblDept
            // 
            this.lblDept.BackColor = System.Drawing.Color.Transparent;
            this.lblDept.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDept.Location = new System.Drawing.Point(71, 88);
            this.lblDept.Name = "lblDept";
            this.lblDept.Size = new System.Drawing.Size(140, 24);
            this.lblDept.TabIndex = 145;
            this.lblDept.Text = "Department";
            // 
            // frmBalanceSheetComparativeReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(426, 310);
            this.Controls.Add(this.lblDept);
            this.Controls.Add(this.chkBoxInclude3rdYear);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.dateAsOf);
            this.Controls.Add(this.chkBoxPrintSupportingSchedule);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblAsOfDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBalanceSheetComparativeReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Balance Sheet Comparative Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAsOf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1Input.C1CheckBox chkBoxInclude3rdYear;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1DateEdit dateAsOf;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintSupportingSchedule;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblAsOfDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private System.Windows.Forms.Label lblDept;
    }
}
