namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmGLCheckWriting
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLCheckWriting));
            this.grdGLCheckEntries = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnUpdate = new C1.Win.C1Input.C1Button();
            this.btnDelete = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnAdd = new C1.Win.C1Input.C1Button();
            this.cmbYears = new System.Windows.Forms.ComboBox();
            this.cmbMonths = new System.Windows.Forms.ComboBox();
            this.chkBoxRetainDisplay = new C1.Win.C1Input.C1CheckBox();
            this.lblSelectTime = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdGLCheckEntries)).BeginInit();
            this.SuspendLayout();
            // 
            // grdGLCheckEntries
            // 
            this.grdGLCheckEntries.AllowDelete = true;
            this.grdGLCheckEntries.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdGLCheckEntries.AllowEditing = false;
            this.grdGLCheckEntries.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdGLCheckEntries.AutoGenerateColumns = false;
            this.grdGLCheckEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdGLCheckEntries.ColumnInfo = resources.GetString("grdGLCheckEntries.ColumnInfo");
            this.grdGLCheckEntries.ExtendLastCol = true;
            this.grdGLCheckEntries.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdGLCheckEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdGLCheckEntries.Location = new System.Drawing.Point(22, 25);
            this.grdGLCheckEntries.Name = "grdGLCheckEntries";
            this.grdGLCheckEntries.Rows.Count = 1;
            this.grdGLCheckEntries.Rows.DefaultSize = 20;
            this.grdGLCheckEntries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdGLCheckEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Column;
            this.grdGLCheckEntries.ShowCursor = true;
            this.grdGLCheckEntries.ShowErrors = true;
            this.grdGLCheckEntries.Size = new System.Drawing.Size(621, 389);
            this.grdGLCheckEntries.StyleInfo = resources.GetString("grdGLCheckEntries.StyleInfo");
            this.grdGLCheckEntries.TabIndex = 33;
            this.grdGLCheckEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdGLCheckEntries.AfterSort += new C1.Win.C1FlexGrid.SortColEventHandler(this.grdGLCheckEntries_AfterSort);
            this.grdGLCheckEntries.DoubleClick += new System.EventHandler(this.grdGLCheckEntries_DoubleClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnPrint.Location = new System.Drawing.Point(660, 187);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 151;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnUpdate.Location = new System.Drawing.Point(660, 66);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(110, 35);
            this.btnUpdate.TabIndex = 148;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnDelete.Location = new System.Drawing.Point(660, 107);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(110, 35);
            this.btnDelete.TabIndex = 149;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClose.Location = new System.Drawing.Point(660, 146);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 150;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnAdd.Location = new System.Drawing.Point(660, 25);
            this.btnAdd.Margin = new System.Windows.Forms.Padding(2);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(110, 35);
            this.btnAdd.TabIndex = 147;
            this.btnAdd.Text = "Add";
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // cmbYears
            // 
            this.cmbYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbYears.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbYears.FormattingEnabled = true;
            this.cmbYears.Location = new System.Drawing.Point(385, 420);
            this.cmbYears.Name = "cmbYears";
            this.cmbYears.Size = new System.Drawing.Size(142, 21);
            this.cmbYears.TabIndex = 154;
            this.cmbYears.SelectionChangeCommitted += new System.EventHandler(this.cmbYears_SelectionChangeCommitted);
            // 
            // cmbMonths
            // 
            this.cmbMonths.BackColor = System.Drawing.Color.White;
            this.cmbMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbMonths.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbMonths.Location = new System.Drawing.Point(236, 420);
            this.cmbMonths.Name = "cmbMonths";
            this.cmbMonths.Size = new System.Drawing.Size(143, 21);
            this.cmbMonths.TabIndex = 153;
            this.cmbMonths.SelectionChangeCommitted += new System.EventHandler(this.cmbMonths_SelectionChangeCommitted);
            // 
            // chkBoxRetainDisplay
            // 
            this.chkBoxRetainDisplay.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxRetainDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxRetainDisplay.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxRetainDisplay.ForeColor = System.Drawing.Color.Black;
            this.chkBoxRetainDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.chkBoxRetainDisplay.Location = new System.Drawing.Point(25, 449);
            this.chkBoxRetainDisplay.Name = "chkBoxRetainDisplay";
            this.chkBoxRetainDisplay.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxRetainDisplay.Size = new System.Drawing.Size(591, 31);
            this.chkBoxRetainDisplay.TabIndex = 152;
            this.chkBoxRetainDisplay.Text = "Retain the displayed time period as the default";
            this.chkBoxRetainDisplay.UseVisualStyleBackColor = false;
            this.chkBoxRetainDisplay.Value = null;
            this.chkBoxRetainDisplay.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblSelectTime
            // 
            this.lblSelectTime.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectTime.Location = new System.Drawing.Point(23, 420);
            this.lblSelectTime.Name = "lblSelectTime";
            this.lblSelectTime.Size = new System.Drawing.Size(280, 23);
            this.lblSelectTime.TabIndex = 155;
            this.lblSelectTime.Text = "Select Time Period:";
            // 
            // frmGLCheckWriting
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(782, 527);
            this.Controls.Add(this.cmbYears);
            this.Controls.Add(this.cmbMonths);
            this.Controls.Add(this.chkBoxRetainDisplay);
            this.Controls.Add(this.lblSelectTime);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnUpdate);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.grdGLCheckEntries);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLCheckWriting";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Check Writing";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmGLCheckWriting_FormClosing);
            this.Load += new System.EventHandler(this.frmGLCheckWriting_Load);
            ((System.ComponentModel.ISupportInitialize)(this.grdGLCheckEntries)).EndInit();
            this.ResumeLayout(false);

        }

        private C1.Win.C1FlexGrid.C1FlexGrid grdGLCheckEntries;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Button btnUpdate;
        private C1.Win.C1Input.C1Button btnDelete;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnAdd;
        private System.Windows.Forms.ComboBox cmbYears;
        private System.Windows.Forms.ComboBox cmbMonths;
        private C1.Win.C1Input.C1CheckBox chkBoxRetainDisplay;
        private System.Windows.Forms.Label lblSelectTime;
    }
}
