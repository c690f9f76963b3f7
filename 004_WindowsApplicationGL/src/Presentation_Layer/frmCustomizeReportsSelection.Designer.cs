namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmCustomizeReportsSelection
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCustomizeReportsSelection));
            this.cmbReportSelection = new C1.Win.C1List.C1Combo();
            this.lblSelectReport = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOK = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.cmbReportSelection)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbReportSelection
            // 
            this.cmbReportSelection.AddItemSeparator = ';';
            this.cmbReportSelection.AutoCompletion = true;
            this.cmbReportSelection.AutoSize = false;
            this.cmbReportSelection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbReportSelection.Caption = "";
            this.cmbReportSelection.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbReportSelection.ColumnHeaders = false;
            this.cmbReportSelection.ContentHeight = 16;
            this.cmbReportSelection.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbReportSelection.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbReportSelection.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbReportSelection.EditorBackColor = System.Drawing.Color.White;
            this.cmbReportSelection.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbReportSelection.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbReportSelection.ExtendRightColumn = true;
            this.cmbReportSelection.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbReportSelection.Images"))));
            this.cmbReportSelection.Location = new System.Drawing.Point(71, 105);
            this.cmbReportSelection.MatchEntryTimeout = ((long)(2000));
            this.cmbReportSelection.MaxDropDownItems = ((short)(10));
            this.cmbReportSelection.MaxLength = 32767;
            this.cmbReportSelection.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbReportSelection.Name = "cmbReportSelection";
            this.cmbReportSelection.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbReportSelection.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbReportSelection.Size = new System.Drawing.Size(440, 20);
            this.cmbReportSelection.TabIndex = 167;
            this.cmbReportSelection.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbReportSelection.PropBag = resources.GetString("cmbReportSelection.PropBag");
            // 
            // lblSelectReport
            // 
            this.lblSelectReport.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectReport.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectReport.Location = new System.Drawing.Point(49, 61);
            this.lblSelectReport.Name = "lblSelectReport";
            this.lblSelectReport.Size = new System.Drawing.Size(359, 20);
            this.lblSelectReport.TabIndex = 166;
            this.lblSelectReport.Text = "Select the report you want to customize:";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(401, 169);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 169;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOK
            // 
            this.btnOK.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOK.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOK.Location = new System.Drawing.Point(272, 169);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(110, 35);
            this.btnOK.TabIndex = 168;
            this.btnOK.Text = "OK";
            this.btnOK.UseVisualStyleBackColor = true;
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // frmCustomizeReportsSelection
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(594, 229);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.cmbReportSelection);
            this.Controls.Add(this.lblSelectReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCustomizeReportsSelection";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Customize Reports";
            ((System.ComponentModel.ISupportInitialize)(this.cmbReportSelection)).EndInit();
            this.ResumeLayout(false);

        }

        private C1.Win.C1List.C1Combo cmbReportSelection;
        private System.Windows.Forms.Label lblSelectReport;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOK;
    }
}
