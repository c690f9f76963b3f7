namespace WindowsApplication_GL.Presentation_Layer {
    partial class frmPostRecurringEntriesToGL {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent() {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPostRecurringEntriesToGL));
            this.btnClearAll = new C1.Win.C1Input.C1Button();
            this.btnPost = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSelectAll = new C1.Win.C1Input.C1Button();
            this.grdPost = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblCheckTheEntriesToBePosted = new System.Windows.Forms.Label();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.dateToPost = new C1.Win.C1Input.C1DateEdit();
            this.lblDaysAgo = new System.Windows.Forms.Label();
            this.cmbNumOfDays = new C1.Win.C1List.C1Combo();
            this.lblDateToPostSelectedEntries = new System.Windows.Forms.Label();
            this.lblDisplayEntriesLastPosted = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdPost)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateToPost)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbNumOfDays)).BeginInit();
            this.SuspendLayout();
            // 
            // btnClearAll
            // 
            this.btnClearAll.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClearAll.Location = new System.Drawing.Point(651, 149);
            this.btnClearAll.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.btnClearAll.Name = "btnClearAll";
            this.btnClearAll.Size = new System.Drawing.Size(110, 35);
            this.btnClearAll.TabIndex = 4;
            this.btnClearAll.Text = "Clear All";
            this.btnClearAll.UseVisualStyleBackColor = true;
            this.btnClearAll.Click += new System.EventHandler(this.btnClearAll_Click);
            // 
            // btnPost
            // 
            this.btnPost.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnPost.Location = new System.Drawing.Point(651, 192);
            this.btnPost.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.btnPost.Name = "btnPost";
            this.btnPost.Size = new System.Drawing.Size(110, 35);
            this.btnPost.TabIndex = 5;
            this.btnPost.Text = "Post";
            this.btnPost.UseVisualStyleBackColor = true;
            this.btnPost.Click += new System.EventHandler(this.btnPost_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClose.Location = new System.Drawing.Point(651, 235);
            this.btnClose.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 6;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnSelectAll.Location = new System.Drawing.Point(651, 106);
            this.btnSelectAll.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new System.Drawing.Size(110, 35);
            this.btnSelectAll.TabIndex = 3;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            this.btnSelectAll.Click += new System.EventHandler(this.btnSelectAll_Click);
            // 
            // grdPost
            // 
            this.grdPost.AllowDelete = true;
            this.grdPost.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdPost.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdPost.AutoGenerateColumns = false;
            this.grdPost.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdPost.ColumnInfo = resources.GetString("grdPost.ColumnInfo");
            this.grdPost.ExtendLastCol = true;
            this.grdPost.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdPost.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.grdPost.Location = new System.Drawing.Point(29, 107);
            this.grdPost.Name = "grdPost";
            this.grdPost.Rows.Count = 1;
            this.grdPost.Rows.DefaultSize = 20;
            this.grdPost.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdPost.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdPost.ShowCursor = true;
            this.grdPost.Size = new System.Drawing.Size(597, 356);
            this.grdPost.StyleInfo = resources.GetString("grdPost.StyleInfo");
            this.grdPost.TabIndex = 45;
            this.grdPost.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdPost.Click += new System.EventHandler(this.grdPost_Click);
            // 
            // lblCheckTheEntriesToBePosted
            // 
            this.lblCheckTheEntriesToBePosted.AutoSize = true;
            this.lblCheckTheEntriesToBePosted.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckTheEntriesToBePosted.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblCheckTheEntriesToBePosted.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblCheckTheEntriesToBePosted.Location = new System.Drawing.Point(31, 84);
            this.lblCheckTheEntriesToBePosted.Name = "lblCheckTheEntriesToBePosted";
            this.lblCheckTheEntriesToBePosted.Size = new System.Drawing.Size(272, 15);
            this.lblCheckTheEntriesToBePosted.TabIndex = 44;
            this.lblCheckTheEntriesToBePosted.Text = "Check The Entries To Be Posted Below:";
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.Color.DodgerBlue;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Arial", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(14, 99);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(231, 48);
            this.c1InputPanel1.TabIndex = 46;
            // 
            // dateToPost
            // 
            this.dateToPost.AutoSize = false;
            this.dateToPost.BackColor = System.Drawing.Color.White;
            this.dateToPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // 
            // 
            // 
            this.dateToPost.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateToPost.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateToPost.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToPost.DisplayFormat.EmptyAsNull = true;
            this.dateToPost.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateToPost.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateToPost.EditFormat.EmptyAsNull = true;
            this.dateToPost.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateToPost.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateToPost.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.dateToPost.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateToPost.Location = new System.Drawing.Point(266, 21);
            this.dateToPost.Name = "dateToPost";
            this.dateToPost.Size = new System.Drawing.Size(124, 20);
            this.dateToPost.TabIndex = 1;
            this.dateToPost.Tag = null;
            this.dateToPost.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateToPost.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateToPost.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToPost.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateToPost_DropDownClosed);
            this.dateToPost.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateToPost.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateToPost_KeyPress);
            this.dateToPost.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblDaysAgo
            // 
            this.lblDaysAgo.BackColor = System.Drawing.Color.Transparent;
            this.lblDaysAgo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblDaysAgo.Location = new System.Drawing.Point(342, 48);
            this.lblDaysAgo.Name = "lblDaysAgo";
            this.lblDaysAgo.Size = new System.Drawing.Size(103, 20);
            this.lblDaysAgo.TabIndex = 50;
            this.lblDaysAgo.Text = "Days Ago";
            // 
            // cmbNumOfDays
            // 
            this.cmbNumOfDays.AddItemSeparator = ';';
            this.cmbNumOfDays.AutoCompletion = true;
            this.cmbNumOfDays.AutoDropDown = true;
            this.cmbNumOfDays.AutoSize = false;
            this.cmbNumOfDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbNumOfDays.Caption = "";
            this.cmbNumOfDays.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbNumOfDays.ContentHeight = 16;
            this.cmbNumOfDays.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbNumOfDays.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.BelowLeft;
            this.cmbNumOfDays.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbNumOfDays.EditorBackColor = System.Drawing.Color.White;
            this.cmbNumOfDays.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.cmbNumOfDays.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbNumOfDays.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbNumOfDays.Location = new System.Drawing.Point(266, 48);
            this.cmbNumOfDays.MatchEntryTimeout = ((long)(2000));
            this.cmbNumOfDays.MaxDropDownItems = ((short)(10));
            this.cmbNumOfDays.MaxLength = 32767;
            this.cmbNumOfDays.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbNumOfDays.Name = "cmbNumOfDays";
            this.cmbNumOfDays.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbNumOfDays.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbNumOfDays.Size = new System.Drawing.Size(75, 20);
            this.cmbNumOfDays.TabIndex = 2;
            this.cmbNumOfDays.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbNumOfDays.SelectionChangeCommitted += new System.EventHandler(this.cmbNumOfDays_SelectionChangeCommitted);
            this.cmbNumOfDays.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbNumOfDays.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbNumOfDays_KeyPress);
            this.cmbNumOfDays.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbNumOfDays.PropBag = resources.GetString("cmbNumOfDays.PropBag");
            // 
            // lblDateToPostSelectedEntries
            // 
            this.lblDateToPostSelectedEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblDateToPostSelectedEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblDateToPostSelectedEntries.Location = new System.Drawing.Point(31, 21);
            this.lblDateToPostSelectedEntries.Name = "lblDateToPostSelectedEntries";
            this.lblDateToPostSelectedEntries.Size = new System.Drawing.Size(306, 20);
            this.lblDateToPostSelectedEntries.TabIndex = 48;
            this.lblDateToPostSelectedEntries.Text = "Date To Post Selected Entries:";
            // 
            // lblDisplayEntriesLastPosted
            // 
            this.lblDisplayEntriesLastPosted.BackColor = System.Drawing.Color.Transparent;
            this.lblDisplayEntriesLastPosted.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblDisplayEntriesLastPosted.Location = new System.Drawing.Point(31, 48);
            this.lblDisplayEntriesLastPosted.Name = "lblDisplayEntriesLastPosted";
            this.lblDisplayEntriesLastPosted.Size = new System.Drawing.Size(307, 20);
            this.lblDisplayEntriesLastPosted.TabIndex = 47;
            this.lblDisplayEntriesLastPosted.Text = "Display Entries Last Posted At This Date:";
            // 
            // frmPostRecurringEntriesToGL
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(786, 488);
            this.Controls.Add(this.dateToPost);
            this.Controls.Add(this.lblDaysAgo);
            this.Controls.Add(this.cmbNumOfDays);
            this.Controls.Add(this.lblDateToPostSelectedEntries);
            this.Controls.Add(this.lblDisplayEntriesLastPosted);
            this.Controls.Add(this.grdPost);
            this.Controls.Add(this.lblCheckTheEntriesToBePosted);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.btnClearAll);
            this.Controls.Add(this.btnPost);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSelectAll);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPostRecurringEntriesToGL";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Post Recurring Entries To G.L.";
            ((System.ComponentModel.ISupportInitialize)(this.grdPost)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateToPost)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbNumOfDays)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private C1.Win.C1Input.C1Button btnClearAll;
        private C1.Win.C1Input.C1Button btnPost;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSelectAll;
        private C1.Win.C1FlexGrid.C1FlexGrid grdPost;
        private System.Windows.Forms.Label lblCheckTheEntriesToBePosted;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private C1.Win.C1Input.C1DateEdit dateToPost;
        private System.Windows.Forms.Label lblDaysAgo;
        private C1.Win.C1List.C1Combo cmbNumOfDays;
        private System.Windows.Forms.Label lblDateToPostSelectedEntries;
        private System.Windows.Forms.Label lblDisplayEntriesLastPosted;
    }
}
