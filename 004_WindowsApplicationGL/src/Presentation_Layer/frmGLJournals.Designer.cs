namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmGLJournals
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLJournals));
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnDelete = new C1.Win.C1Input.C1Button();
            this.btnUpdate = new C1.Win.C1Input.C1Button();
            this.btnAdd = new C1.Win.C1Input.C1Button();
            this.grdJournals = new C1.Win.C1FlexGrid.C1FlexGrid();
            ((System.ComponentModel.ISupportInitialize)(this.grdJournals)).BeginInit();
            this.SuspendLayout();
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(535, 258);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 11;
            this.btnClose.Text = "Κλείσιμο";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnDelete.Location = new System.Drawing.Point(535, 81);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(110, 35);
            this.btnDelete.TabIndex = 10;
            this.btnDelete.Text = "Διαγραφή";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnUpdate.Location = new System.Drawing.Point(535, 122);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(110, 35);
            this.btnUpdate.TabIndex = 9;
            this.btnUpdate.Text = "Ενημέρωση";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnAdd.Location = new System.Drawing.Point(535, 40);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(110, 35);
            this.btnAdd.TabIndex = 8;
            this.btnAdd.Text = "Προσθήκη";
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // grdJournals
            // 
            this.grdJournals.AllowDelete = true;
            this.grdJournals.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdJournals.AllowEditing = false;
            this.grdJournals.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdJournals.AutoGenerateColumns = false;
            this.grdJournals.ColumnInfo = resources.GetString("grdJournals.ColumnInfo");
            this.grdJournals.ExtendLastCol = true;
            this.grdJournals.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdJournals.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdJournals.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut;
            this.grdJournals.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut;
            this.grdJournals.Location = new System.Drawing.Point(31, 40);
            this.grdJournals.Name = "grdJournals";
            this.grdJournals.Rows.Count = 1;
            this.grdJournals.Rows.DefaultSize = 20;
            this.grdJournals.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdJournals.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdJournals.Size = new System.Drawing.Size(484, 253);
            this.grdJournals.StyleInfo = resources.GetString("grdJournals.StyleInfo");
            this.grdJournals.TabIndex = 7;
            this.grdJournals.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdJournals.DoubleClick += new System.EventHandler(this.grdJournals_DoubleClick);
            // 
            // frmGLJournals
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(677, 332);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnUpdate);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.grdJournals);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLJournals";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Ημερολόγια";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmGLJournals_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.grdJournals)).EndInit();
            this.ResumeLayout(false);

        }

        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnDelete;
        private C1.Win.C1Input.C1Button btnUpdate;
        private C1.Win.C1Input.C1Button btnAdd;
        private C1.Win.C1FlexGrid.C1FlexGrid grdJournals;
    }
}
