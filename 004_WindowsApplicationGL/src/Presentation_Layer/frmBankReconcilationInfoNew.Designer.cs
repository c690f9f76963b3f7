using System;
namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmBankReconcilationInfoNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBankReconcilationInfoNew));
            this.lblReconcilationInfo = new System.Windows.Forms.Label();
            this.lblToSpecify = new System.Windows.Forms.Label();
            this.dateReconcilateAsOfDate = new C1.Win.C1Input.C1DateEdit();
            this.cmbCashAccountNumber = new C1.Win.C1List.C1Combo();
            this.lblReconcilateAsOfDate = new System.Windows.Forms.Label();
            this.lblCashAccountNumber = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.inputPanelSetCOADate = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.dateReconcilateAsOfDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetCOADate)).BeginInit();
            this.SuspendLayout();
            // 
            // lblReconcilationInfo
            // 
            this.lblReconcilationInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblReconcilationInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReconcilationInfo.Location = new System.Drawing.Point(42, 17);
            this.lblReconcilationInfo.Name = "lblReconcilationInfo";
            this.lblReconcilationInfo.Size = new System.Drawing.Size(120, 22);
            this.lblReconcilationInfo.TabIndex = 138;
            this.lblReconcilationInfo.Text = "Reconciliation Info";
            // 
            // lblToSpecify
            // 
            this.lblToSpecify.BackColor = System.Drawing.Color.Transparent;
            this.lblToSpecify.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblToSpecify.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblToSpecify.Location = new System.Drawing.Point(24, 128);
            this.lblToSpecify.Name = "lblToSpecify";
            this.lblToSpecify.Size = new System.Drawing.Size(549, 20);
            this.lblToSpecify.TabIndex = 137;
            this.lblToSpecify.Text = "* To specify multiple cash accounts, separate cash account numbers with a  comma";
            // 
            // dateReconcilateAsOfDate
            // 
            this.dateReconcilateAsOfDate.AutoSize = false;
            this.dateReconcilateAsOfDate.BackColor = System.Drawing.SystemColors.Window;
            this.dateReconcilateAsOfDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateReconcilateAsOfDate.Calendar.DayNameLength = 1;
            this.dateReconcilateAsOfDate.DisplayFormat.EmptyAsNull = true;
            this.dateReconcilateAsOfDate.DisplayFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateReconcilateAsOfDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateReconcilateAsOfDate.EditFormat.EmptyAsNull = true;
            this.dateReconcilateAsOfDate.EditFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateReconcilateAsOfDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateReconcilateAsOfDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateReconcilateAsOfDate.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateReconcilateAsOfDate.Location = new System.Drawing.Point(266, 60);
            this.dateReconcilateAsOfDate.Name = "dateReconcilateAsOfDate";
            this.dateReconcilateAsOfDate.Size = new System.Drawing.Size(140, 20);
            this.dateReconcilateAsOfDate.TabIndex = 130;
            this.dateReconcilateAsOfDate.Tag = null;
            this.dateReconcilateAsOfDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateReconcilateAsOfDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateReconcilateAsOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateReconcilateAsOfDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateReconcilateAsOfDate_DropDownClosed);
            this.dateReconcilateAsOfDate.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateReconcilateAsOfDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateReconcilateAsOfDate_KeyPress);
            this.dateReconcilateAsOfDate.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // cmbCashAccountNumber
            // 
            this.cmbCashAccountNumber.AddItemSeparator = ';';
            this.cmbCashAccountNumber.AutoCompletion = true;
            this.cmbCashAccountNumber.AutoSize = false;
            this.cmbCashAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCashAccountNumber.Caption = "";
            this.cmbCashAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCashAccountNumber.ColumnHeaders = false;
            this.cmbCashAccountNumber.ContentHeight = 16;
            this.cmbCashAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCashAccountNumber.DropdownPosition = ((C1.Win.C1List.DropdownPositionEnum)(3));
            this.cmbCashAccountNumber.DropMode = ((C1.Win.C1List.DropModeEnum)(1));
            this.cmbCashAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbCashAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCashAccountNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbCashAccountNumber.Location = new System.Drawing.Point(266, 90);
            this.cmbCashAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbCashAccountNumber.MaxLength = 32767;
            this.cmbCashAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCashAccountNumber.Name = "cmbCashAccountNumber";
            this.cmbCashAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCashAccountNumber.Size = new System.Drawing.Size(234, 20);
            this.cmbCashAccountNumber.TabIndex = 131;
            this.cmbCashAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCashAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashAccountNumber_KeyPress);
            this.cmbCashAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCashAccountNumber.PropBag = resources.GetString("cmbCashAccountNumber.PropBag");
            // 
            // lblReconcilateAsOfDate
            // 
            this.lblReconcilateAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblReconcilateAsOfDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReconcilateAsOfDate.Location = new System.Drawing.Point(42, 60);
            this.lblReconcilateAsOfDate.Name = "lblReconcilateAsOfDate";
            this.lblReconcilateAsOfDate.Size = new System.Drawing.Size(290, 20);
            this.lblReconcilateAsOfDate.TabIndex = 136;
            this.lblReconcilateAsOfDate.Text = "Enter Date to Reconcilate To";
            // 
            // lblCashAccountNumber
            // 
            this.lblCashAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCashAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAccountNumber.Location = new System.Drawing.Point(42, 90);
            this.lblCashAccountNumber.Name = "lblCashAccountNumber";
            this.lblCashAccountNumber.Size = new System.Drawing.Size(211, 20);
            this.lblCashAccountNumber.TabIndex = 135;
            this.lblCashAccountNumber.Text = "Enter Cash Account Number *";
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(475, 190);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 133;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(345, 190);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 132;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // inputPanelSetCOADate
            // 
            this.inputPanelSetCOADate.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelSetCOADate.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelSetCOADate.BorderThickness = 1;
            this.inputPanelSetCOADate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelSetCOADate.Location = new System.Drawing.Point(20, 28);
            this.inputPanelSetCOADate.Name = "inputPanelSetCOADate";
            this.inputPanelSetCOADate.Size = new System.Drawing.Size(565, 150);
            this.inputPanelSetCOADate.TabIndex = 134;
            this.inputPanelSetCOADate.TabStop = false;
            // 
            // frmBankReconcilationInfoNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(605, 243);
            this.Controls.Add(this.lblReconcilationInfo);
            this.Controls.Add(this.lblToSpecify);
            this.Controls.Add(this.dateReconcilateAsOfDate);
            this.Controls.Add(this.cmbCashAccountNumber);
            this.Controls.Add(this.lblReconcilateAsOfDate);
            this.Controls.Add(this.lblCashAccountNumber);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.inputPanelSetCOADate);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBankReconcilationInfoNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Bank Reconciliation -  [New Way]";
            ((System.ComponentModel.ISupportInitialize)(this.dateReconcilateAsOfDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetCOADate)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Label lblReconcilationInfo;
        private System.Windows.Forms.Label lblToSpecify;
        private C1.Win.C1Input.C1DateEdit dateReconcilateAsOfDate;
        private C1.Win.C1List.C1Combo cmbCashAccountNumber;
        private System.Windows.Forms.Label lblReconcilateAsOfDate;
        private System.Windows.Forms.Label lblCashAccountNumber;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetCOADate;
    }
}
