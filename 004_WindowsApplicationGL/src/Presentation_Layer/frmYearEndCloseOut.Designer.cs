namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmYearEndCloseOut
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmYearEndCloseOut));
            this.cmbAccounts = new C1.Win.C1List.C1Combo();
            this.txtPercentageLeft = new C1.Win.C1Input.C1TextBox();
            this.txtAmountLeft = new C1.Win.C1Input.C1TextBox();
            this.dateYearEndMonth = new C1.Win.C1Input.C1DateEdit();
            this.btnCalculateCloseOutAmount = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.grdAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.txtYearEndCloseOutAmount = new C1.Win.C1Input.C1TextBox();
            this.lblInfo = new System.Windows.Forms.Label();
            this.lblYearEndCloseOut = new System.Windows.Forms.Label();
            this.lblYearEndMonth = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.lblMonthSetup = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPercentageLeft)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAmountLeft)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateYearEndMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtYearEndCloseOutAmount)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbAccounts
            // 
            this.cmbAccounts.AddItemSeparator = ';';
            this.cmbAccounts.AutoCompletion = true;
            this.cmbAccounts.AutoDropDown = true;
            this.cmbAccounts.Caption = "";
            this.cmbAccounts.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccounts.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccounts.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccounts.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbAccounts.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccounts.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAccounts.Images"))));
            this.cmbAccounts.Location = new System.Drawing.Point(33, 386);
            this.cmbAccounts.MatchEntryTimeout = ((long)(2000));
            this.cmbAccounts.MaxDropDownItems = ((short)(5));
            this.cmbAccounts.MaxLength = 32767;
            this.cmbAccounts.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccounts.Name = "cmbAccounts";
            this.cmbAccounts.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccounts.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccounts.Size = new System.Drawing.Size(121, 21);
            this.cmbAccounts.TabIndex = 152;
            this.cmbAccounts.Text = "";
            this.cmbAccounts.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccounts.SelectionChangeCommitted += new System.EventHandler(this.cmbAccounts_SelectionChangeCommitted);
            this.cmbAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccounts_KeyPress);
            this.cmbAccounts.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbAccounts_MouseDown);
            this.cmbAccounts.PropBag = resources.GetString("cmbAccounts.PropBag");
            // 
            // txtPercentageLeft
            // 
            this.txtPercentageLeft.AutoSize = false;
            this.txtPercentageLeft.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(187)))), ((int)(((byte)(198)))));
            this.txtPercentageLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtPercentageLeft.DataType = typeof(decimal);
            this.txtPercentageLeft.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber;
            this.txtPercentageLeft.Enabled = false;
            this.txtPercentageLeft.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber;
            this.txtPercentageLeft.Location = new System.Drawing.Point(447, 206);
            this.txtPercentageLeft.Name = "txtPercentageLeft";
            this.txtPercentageLeft.Size = new System.Drawing.Size(25, 20);
            this.txtPercentageLeft.TabIndex = 151;
            this.txtPercentageLeft.TabStop = false;
            this.txtPercentageLeft.Tag = null;
            this.txtPercentageLeft.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtPercentageLeft.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtAmountLeft
            // 
            this.txtAmountLeft.AutoSize = false;
            this.txtAmountLeft.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(187)))), ((int)(((byte)(198)))));
            this.txtAmountLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAmountLeft.DataType = typeof(decimal);
            this.txtAmountLeft.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency;
            this.txtAmountLeft.Enabled = false;
            this.txtAmountLeft.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber;
            this.txtAmountLeft.Location = new System.Drawing.Point(571, 206);
            this.txtAmountLeft.Name = "txtAmountLeft";
            this.txtAmountLeft.Size = new System.Drawing.Size(110, 20);
            this.txtAmountLeft.TabIndex = 149;
            this.txtAmountLeft.TabStop = false;
            this.txtAmountLeft.Tag = null;
            this.txtAmountLeft.TextDetached = true;
            this.txtAmountLeft.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAmountLeft.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateYearEndMonth
            // 
            this.dateYearEndMonth.AutoSize = false;
            this.dateYearEndMonth.BackColor = System.Drawing.SystemColors.Window;
            this.dateYearEndMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateYearEndMonth.Calendar.DayNameLength = 1;
            this.dateYearEndMonth.CustomFormat = "MM/yyyy";
            this.dateYearEndMonth.DisplayFormat.CustomFormat = "MM/yyyy";
            this.dateYearEndMonth.DisplayFormat.EmptyAsNull = true;
            this.dateYearEndMonth.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateYearEndMonth.EditFormat.CustomFormat = "MM/yyyy";
            this.dateYearEndMonth.EditFormat.EmptyAsNull = true;
            this.dateYearEndMonth.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateYearEndMonth.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateYearEndMonth.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateYearEndMonth.Location = new System.Drawing.Point(216, 53);
            this.dateYearEndMonth.Name = "dateYearEndMonth";
            this.dateYearEndMonth.Size = new System.Drawing.Size(110, 20);
            this.dateYearEndMonth.TabIndex = 138;
            this.dateYearEndMonth.Tag = null;
            this.dateYearEndMonth.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateYearEndMonth.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None;
            this.dateYearEndMonth.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateYearEndMonth.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateYearEndMonth.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateYearEndMonth_KeyPress);
            this.dateYearEndMonth.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // btnCalculateCloseOutAmount
            // 
            this.btnCalculateCloseOutAmount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCalculateCloseOutAmount.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.btnCalculateCloseOutAmount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCalculateCloseOutAmount.Location = new System.Drawing.Point(344, 53);
            this.btnCalculateCloseOutAmount.Name = "btnCalculateCloseOutAmount";
            this.btnCalculateCloseOutAmount.Size = new System.Drawing.Size(184, 20);
            this.btnCalculateCloseOutAmount.TabIndex = 148;
            this.btnCalculateCloseOutAmount.Text = "Calculate Close Out Amount";
            this.btnCalculateCloseOutAmount.UseVisualStyleBackColor = true;
            this.btnCalculateCloseOutAmount.Click += new System.EventHandler(this.btnCalculateCloseOutAmount_Click);
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(571, 386);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 143;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(450, 386);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 142;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // grdAccounts
            // 
            this.grdAccounts.AllowAddNew = true;
            this.grdAccounts.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdAccounts.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdAccounts.AutoGenerateColumns = false;
            this.grdAccounts.BackColor = System.Drawing.Color.White;
            this.grdAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdAccounts.ColumnInfo = resources.GetString("grdAccounts.ColumnInfo");
            this.grdAccounts.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw;
            this.grdAccounts.ExtendLastCol = true;
            this.grdAccounts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdAccounts.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdAccounts.Location = new System.Drawing.Point(25, 227);
            this.grdAccounts.Name = "grdAccounts";
            this.grdAccounts.Rows.Count = 2;
            this.grdAccounts.Rows.DefaultSize = 20;
            this.grdAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdAccounts.ShowCursor = true;
            this.grdAccounts.Size = new System.Drawing.Size(656, 150);
            this.grdAccounts.StyleInfo = resources.GetString("grdAccounts.StyleInfo");
            this.grdAccounts.TabIndex = 140;
            this.grdAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdAccounts.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdAccounts.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdAccounts.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdAccounts_AfterEdit);
            this.grdAccounts.Enter += new System.EventHandler(this.grdAccounts_Enter);
            this.grdAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grdAccounts_KeyPress);
            // 
            // txtYearEndCloseOutAmount
            // 
            this.txtYearEndCloseOutAmount.AutoSize = false;
            this.txtYearEndCloseOutAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtYearEndCloseOutAmount.DataType = typeof(decimal);
            this.txtYearEndCloseOutAmount.Location = new System.Drawing.Point(216, 82);
            this.txtYearEndCloseOutAmount.Name = "txtYearEndCloseOutAmount";
            this.txtYearEndCloseOutAmount.Size = new System.Drawing.Size(110, 20);
            this.txtYearEndCloseOutAmount.TabIndex = 141;
            this.txtYearEndCloseOutAmount.Tag = null;
            this.txtYearEndCloseOutAmount.TextDetached = true;
            this.txtYearEndCloseOutAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblInfo
            // 
            this.lblInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInfo.Location = new System.Drawing.Point(58, 116);
            this.lblInfo.Name = "lblInfo";
            this.lblInfo.Size = new System.Drawing.Size(584, 110);
            this.lblInfo.TabIndex = 147;
            this.lblInfo.Text = resources.GetString("lblInfo.Text");
            // 
            // lblYearEndCloseOut
            // 
            this.lblYearEndCloseOut.BackColor = System.Drawing.Color.Transparent;
            this.lblYearEndCloseOut.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndCloseOut.Location = new System.Drawing.Point(21, 82);
            this.lblYearEndCloseOut.Name = "lblYearEndCloseOut";
            this.lblYearEndCloseOut.Size = new System.Drawing.Size(238, 20);
            this.lblYearEndCloseOut.TabIndex = 146;
            this.lblYearEndCloseOut.Text = "Year-End Close Out Amount:";
            // 
            // lblYearEndMonth
            // 
            this.lblYearEndMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblYearEndMonth.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndMonth.Location = new System.Drawing.Point(21, 53);
            this.lblYearEndMonth.Name = "lblYearEndMonth";
            this.lblYearEndMonth.Size = new System.Drawing.Size(207, 20);
            this.lblYearEndMonth.TabIndex = 145;
            this.lblYearEndMonth.Text = "Year-End Month:";
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(373, 205);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(70, 22);
            this.label1.TabIndex = 153;
            this.label1.Text = "% Left:";
            this.label1.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(475, 205);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(90, 22);
            this.label2.TabIndex = 154;
            this.label2.Text = "Amount Left:";
            this.label2.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblMonthSetup
            // 
            this.lblMonthSetup.BackColor = System.Drawing.Color.Transparent;
            this.lblMonthSetup.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMonthSetup.ForeColor = System.Drawing.Color.MidnightBlue;
            this.lblMonthSetup.Location = new System.Drawing.Point(21, 9);
            this.lblMonthSetup.Name = "lblMonthSetup";
            this.lblMonthSetup.Size = new System.Drawing.Size(367, 20);
            this.lblMonthSetup.TabIndex = 155;
            this.lblMonthSetup.Text = "GL Setup -- Year End is in";
            // 
            // frmYearEndCloseOut
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(708, 474);
            this.Controls.Add(this.lblMonthSetup);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.txtPercentageLeft);
            this.Controls.Add(this.txtAmountLeft);
            this.Controls.Add(this.dateYearEndMonth);
            this.Controls.Add(this.btnCalculateCloseOutAmount);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.grdAccounts);
            this.Controls.Add(this.txtYearEndCloseOutAmount);
            this.Controls.Add(this.lblInfo);
            this.Controls.Add(this.lblYearEndCloseOut);
            this.Controls.Add(this.lblYearEndMonth);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmYearEndCloseOut";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Year-End Close Out";
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPercentageLeft)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAmountLeft)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateYearEndMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtYearEndCloseOutAmount)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private C1.Win.C1List.C1Combo cmbAccounts;
        private C1.Win.C1Input.C1TextBox txtPercentageLeft;
        private C1.Win.C1Input.C1TextBox txtAmountLeft;
        private C1.Win.C1Input.C1DateEdit dateYearEndMonth;
        private C1.Win.C1Input.C1Button btnCalculateCloseOutAmount;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAccounts;
        private C1.Win.C1Input.C1TextBox txtYearEndCloseOutAmount;
        private System.Windows.Forms.Label lblInfo;
        private System.Windows.Forms.Label lblYearEndCloseOut;
        private System.Windows.Forms.Label lblYearEndMonth;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lblMonthSetup;
    }
}
