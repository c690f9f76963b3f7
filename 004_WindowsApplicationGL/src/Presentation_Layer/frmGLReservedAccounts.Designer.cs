namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmGLReservedAccounts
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLReservedAccounts));
            this.grdInventory = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdAP = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdAR = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblSelect = new System.Windows.Forms.Label();
            this.lblInventory = new System.Windows.Forms.Label();
            this.lblAP = new System.Windows.Forms.Label();
            this.lbAR = new System.Windows.Forms.Label();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.c1InputPanel2 = new C1.Win.C1InputPanel.C1InputPanel();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdInventory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAR)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            this.SuspendLayout();
            // 
            // grdInventory
            // 
            this.grdInventory.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdInventory.AutoGenerateColumns = false;
            this.grdInventory.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None;
            this.grdInventory.ColumnInfo = resources.GetString("grdInventory.ColumnInfo");
            this.grdInventory.Cursor = System.Windows.Forms.Cursors.Default;
            this.grdInventory.ExtendLastCol = true;
            this.grdInventory.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdInventory.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never;
            this.grdInventory.Location = new System.Drawing.Point(65, 422);
            this.grdInventory.Name = "grdInventory";
            this.grdInventory.Rows.Count = 3;
            this.grdInventory.Rows.DefaultSize = 25;
            this.grdInventory.Rows.Fixed = 0;
            this.grdInventory.Rows.MaxSize = 18;
            this.grdInventory.ScrollBars = System.Windows.Forms.ScrollBars.None;
            this.grdInventory.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ColumnRange;
            this.grdInventory.Size = new System.Drawing.Size(275, 54);
            this.grdInventory.TabIndex = 68;
            this.grdInventory.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdInventory.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdInventory.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdInventory.Leave += new System.EventHandler(this.grdInventory_Leave);
            // 
            // grdAP
            // 
            this.grdAP.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdAP.AutoGenerateColumns = false;
            this.grdAP.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None;
            this.grdAP.ColumnInfo = resources.GetString("grdAP.ColumnInfo");
            this.grdAP.Cursor = System.Windows.Forms.Cursors.Default;
            this.grdAP.ExtendLastCol = true;
            this.grdAP.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdAP.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never;
            this.grdAP.Location = new System.Drawing.Point(65, 284);
            this.grdAP.Name = "grdAP";
            this.grdAP.Rows.Count = 3;
            this.grdAP.Rows.DefaultSize = 25;
            this.grdAP.Rows.Fixed = 0;
            this.grdAP.Rows.MaxSize = 18;
            this.grdAP.ScrollBars = System.Windows.Forms.ScrollBars.None;
            this.grdAP.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ColumnRange;
            this.grdAP.Size = new System.Drawing.Size(275, 54);
            this.grdAP.TabIndex = 67;
            this.grdAP.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdAP.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdAP.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdAP.Leave += new System.EventHandler(this.grdAP_Leave);
            // 
            // grdAR
            // 
            this.grdAR.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdAR.AutoGenerateColumns = false;
            this.grdAR.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None;
            this.grdAR.ColumnInfo = resources.GetString("grdAR.ColumnInfo");
            this.grdAR.Cursor = System.Windows.Forms.Cursors.Default;
            this.grdAR.ExtendLastCol = true;
            this.grdAR.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdAR.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never;
            this.grdAR.Location = new System.Drawing.Point(65, 59);
            this.grdAR.Name = "grdAR";
            this.grdAR.Rows.Count = 8;
            this.grdAR.Rows.DefaultSize = 25;
            this.grdAR.Rows.Fixed = 0;
            this.grdAR.Rows.MaxSize = 18;
            this.grdAR.ScrollBars = System.Windows.Forms.ScrollBars.None;
            this.grdAR.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ColumnRange;
            this.grdAR.Size = new System.Drawing.Size(275, 146);
            this.grdAR.TabIndex = 66;
            this.grdAR.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdAR.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdAR.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdAR.Leave += new System.EventHandler(this.grdAR_Leave);
            // 
            // lblSelect
            // 
            this.lblSelect.BackColor = System.Drawing.Color.Transparent;
            this.lblSelect.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelect.ForeColor = System.Drawing.Color.White;
            this.lblSelect.Location = new System.Drawing.Point(47, 36);
            this.lblSelect.Name = "lblSelect";
            this.lblSelect.Size = new System.Drawing.Size(314, 20);
            this.lblSelect.TabIndex = 65;
            this.lblSelect.Text = "Select the accounts to add to the chart";
            // 
            // lblInventory
            // 
            this.lblInventory.AutoSize = true;
            this.lblInventory.BackColor = System.Drawing.Color.Transparent;
            this.lblInventory.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInventory.Location = new System.Drawing.Point(33, 380);
            this.lblInventory.Name = "lblInventory";
            this.lblInventory.Size = new System.Drawing.Size(92, 22);
            this.lblInventory.TabIndex = 61;
            this.lblInventory.Text = "Inventory";
            // 
            // lblAP
            // 
            this.lblAP.AutoSize = true;
            this.lblAP.BackColor = System.Drawing.Color.Transparent;
            this.lblAP.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAP.Location = new System.Drawing.Point(33, 242);
            this.lblAP.Name = "lblAP";
            this.lblAP.Size = new System.Drawing.Size(170, 22);
            this.lblAP.TabIndex = 60;
            this.lblAP.Text = "Accounts Payable";
            // 
            // lbAR
            // 
            this.lbAR.AutoSize = true;
            this.lbAR.BackColor = System.Drawing.Color.Transparent;
            this.lbAR.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbAR.Location = new System.Drawing.Point(33, 18);
            this.lbAR.Name = "lbAR";
            this.lbAR.Size = new System.Drawing.Size(197, 22);
            this.lbAR.TabIndex = 59;
            this.lbAR.Text = "Accounts Receivable";
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(417, 72);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 57;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(417, 114);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 58;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(417, 30);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 56;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(12, 30);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(390, 196);
            this.c1InputPanel1.TabIndex = 62;
            // 
            // c1InputPanel2
            // 
            this.c1InputPanel2.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel2.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel2.BorderThickness = 1;
            this.c1InputPanel2.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel2.Location = new System.Drawing.Point(10, 252);
            this.c1InputPanel2.Name = "c1InputPanel2";
            this.c1InputPanel2.Size = new System.Drawing.Size(392, 108);
            this.c1InputPanel2.TabIndex = 63;
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(10, 393);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(392, 110);
            this.c1InputPanel3.TabIndex = 64;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.ForeColor = System.Drawing.Color.White;
            this.label1.Location = new System.Drawing.Point(47, 260);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(314, 20);
            this.label1.TabIndex = 69;
            this.label1.Text = "Select the accounts to add to the chart";
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.ForeColor = System.Drawing.Color.White;
            this.label2.Location = new System.Drawing.Point(47, 399);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(314, 20);
            this.label2.TabIndex = 70;
            this.label2.Text = "Select the accounts to add to the chart";
            // 
            // frmGLReservedAccounts
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(544, 533);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.grdInventory);
            this.Controls.Add(this.grdAP);
            this.Controls.Add(this.grdAR);
            this.Controls.Add(this.lblSelect);
            this.Controls.Add(this.lblInventory);
            this.Controls.Add(this.lblAP);
            this.Controls.Add(this.lbAR);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.c1InputPanel2);
            this.Controls.Add(this.c1InputPanel3);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLReservedAccounts";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Reserved Accounts";
            ((System.ComponentModel.ISupportInitialize)(this.grdInventory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAR)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1FlexGrid.C1FlexGrid grdInventory;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAP;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAR;
        private System.Windows.Forms.Label lblSelect;
        private System.Windows.Forms.Label lblInventory;
        private System.Windows.Forms.Label lblAP;
        private System.Windows.Forms.Label lbAR;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel2;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
    }
}
