namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmTestGrid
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmTestGrid));
            this.grdTest = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.cmbAccounts = new C1.Win.C1List.C1Combo();
            this.cmbDescription = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            ((System.ComponentModel.ISupportInitialize)(this.grdTest)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            this.SuspendLayout();
            // 
            // grdTest
            // 
            this.grdTest.AllowAddNew = true;
            this.grdTest.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdTest.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdTest.AutoGenerateColumns = false;
            this.grdTest.BackColor = System.Drawing.Color.White;
            this.grdTest.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdTest.ColumnInfo = resources.GetString("grdTest.ColumnInfo");
            this.grdTest.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw;
            this.grdTest.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdTest.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.grdTest.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdTest.Location = new System.Drawing.Point(94, 135);
            this.grdTest.Name = "grdTest";
            this.grdTest.Rows.Count = 2;
            this.grdTest.Rows.DefaultSize = 27;
            this.grdTest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdTest.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdTest.ShowCursor = true;
            this.grdTest.Size = new System.Drawing.Size(856, 150);
            this.grdTest.StyleInfo = resources.GetString("grdTest.StyleInfo");
            this.grdTest.TabIndex = 7;
            this.grdTest.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdTest.EnterCell += new System.EventHandler(this.grdTest_EnterCell);
            this.grdTest.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdTest_AfterEdit);
            this.grdTest.Enter += new System.EventHandler(this.grdTest_Enter);
            this.grdTest.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.grdTest_KeyPress);
            // 
            // cmbAccounts
            // 
            this.cmbAccounts.AddItemSeparator = ';';
            this.cmbAccounts.AutoCompletion = true;
            this.cmbAccounts.AutoDropDown = true;
            this.cmbAccounts.Caption = "";
            this.cmbAccounts.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbAccounts.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbAccounts.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbAccounts.EditorBackColor = System.Drawing.Color.White;
            this.cmbAccounts.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbAccounts.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbAccounts.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbAccounts.Images"))));
            this.cmbAccounts.Location = new System.Drawing.Point(94, 291);
            this.cmbAccounts.MatchEntryTimeout = 2000L;
            this.cmbAccounts.MaxDropDownItems = 5;
            this.cmbAccounts.MaxLength = 32767;
            this.cmbAccounts.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbAccounts.Name = "cmbAccounts";
            this.cmbAccounts.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbAccounts.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbAccounts.Size = new System.Drawing.Size(121, 27);
            this.cmbAccounts.TabIndex = 8;
            this.cmbAccounts.Text = "cmbAccounts";
            this.cmbAccounts.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbAccounts.SelectionChangeCommitted += new System.EventHandler(this.cmbAccounts_SelectionChangeCommitted);
            this.cmbAccounts.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbAccounts_KeyPress);
            this.cmbAccounts.PropBag = resources.GetString("cmbAccounts.PropBag");
            // 
            // cmbDescription
            // 
            this.cmbDescription.AddItemSeparator = ';';
            this.cmbDescription.AutoCompletion = true;
            this.cmbDescription.AutoDropDown = true;
            this.cmbDescription.Caption = "";
            this.cmbDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDescription.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDescription.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDescription.EditorBackColor = System.Drawing.SystemColors.Window;
            this.cmbDescription.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbDescription.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDescription.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDescription.Images"))));
            this.cmbDescription.Location = new System.Drawing.Point(233, 291);
            this.cmbDescription.MatchEntryTimeout = 2000L;
            this.cmbDescription.MaxDropDownItems = 5;
            this.cmbDescription.MaxLength = 32767;
            this.cmbDescription.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDescription.Name = "cmbDescription";
            this.cmbDescription.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDescription.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDescription.Size = new System.Drawing.Size(121, 27);
            this.cmbDescription.TabIndex = 9;
            this.cmbDescription.Text = "cmbDescription";
            this.cmbDescription.SelectionChangeCommitted += new System.EventHandler(this.cmbDescription_SelectionChangeCommitted);
            this.cmbDescription.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDescription_KeyPress);
            this.cmbDescription.PropBag = resources.GetString("cmbDescription.PropBag");
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoDropDown = true;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(583, 291);
            this.cmbDept.MatchEntryTimeout = 2000L;
            this.cmbDept.MaxDropDownItems = 5;
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 10;
            this.cmbDept.Text = "cmbDept";
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // frmTestGrid
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1045, 421);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.cmbDescription);
            this.Controls.Add(this.cmbAccounts);
            this.Controls.Add(this.grdTest);
            this.Name = "frmTestGrid";
            this.Text = "frmTestGrid";
            ((System.ComponentModel.ISupportInitialize)(this.grdTest)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        private C1.Win.C1FlexGrid.C1FlexGrid grdTest;
        private C1.Win.C1List.C1Combo cmbAccounts;
        private C1.Win.C1List.C1Combo cmbDescription;
        private C1.Win.C1List.C1Combo cmbDept;
    }
}
