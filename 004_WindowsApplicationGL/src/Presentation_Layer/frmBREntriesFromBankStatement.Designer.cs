using System;
using System.Windows.Forms;
using C1.Win.C1Input;


namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmBREntriesFromBankStatement
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnPrint;
        private System.Windows.Forms.Label lblShowInfo;
        private C1.Win.C1FlexGrid.C1FlexGrid grdGLEntries;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankStatements;
        private C1.Win.C1Input.C1TextBox txtTotals;
        private Label lblTotals;
        private C1.Win.C1Input.C1TextBox txtTotalBank;
        private Label lblTotalsBanks;
        private Label lblShowInfo2;
        private Label lblGrandTotal;
        private C1.Win.C1Input.C1TextBox txtBoxGrandTotal;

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBREntriesFromBankStatement));
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.lblShowInfo = new System.Windows.Forms.Label();
            this.grdGLEntries = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdBankStatements = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.txtTotals = new C1.Win.C1Input.C1TextBox();
            this.lblTotals = new System.Windows.Forms.Label();
            this.txtTotalBank = new C1.Win.C1Input.C1TextBox();
            this.lblTotalsBanks = new System.Windows.Forms.Label();
            this.lblShowInfo2 = new System.Windows.Forms.Label();
            this.lblGrandTotal = new System.Windows.Forms.Label();
            this.txtBoxGrandTotal = new C1.Win.C1Input.C1TextBox();
            ((System.ComponentModel.ISupportInitialize)(this.grdGLEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankStatements)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotals)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalBank)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBoxGrandTotal)).BeginInit();
            this.SuspendLayout();
            //
            // btnClose
            //
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(1023, 126);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 179;
            this.btnClose.Text = "&Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            //
            // btnPrint
            //
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(1023, 70);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 178;
            this.btnPrint.Text = "&Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            //
            // lblShowInfo
            //
            this.lblShowInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblShowInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblShowInfo.Location = new System.Drawing.Point(19, 31);
            this.lblShowInfo.Name = "lblShowInfo";
            this.lblShowInfo.Size = new System.Drawing.Size(480, 20);
            this.lblShowInfo.TabIndex = 176;
            this.lblShowInfo.Text = "label1";
            //
            // grdGLEntries
            //
            this.grdGLEntries.AllowDelete = true;
            this.grdGLEntries.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdGLEntries.AllowEditing = false;
            this.grdGLEntries.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdGLEntries.AutoGenerateColumns = false;
            this.grdGLEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdGLEntries.ColumnInfo = resources.GetString("grdGLEntries.ColumnInfo");
            this.grdGLEntries.ExtendLastCol = true;
            this.grdGLEntries.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdGLEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdGLEntries.Location = new System.Drawing.Point(12, 70);
            this.grdGLEntries.Name = "grdGLEntries";
            this.grdGLEntries.Rows.Count = 1;
            this.grdGLEntries.Rows.DefaultSize = 20;
            this.grdGLEntries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdGLEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdGLEntries.ShowCursor = true;
            this.grdGLEntries.ShowErrors = true;
            this.grdGLEntries.Size = new System.Drawing.Size(498, 389);
            this.grdGLEntries.StyleInfo = resources.GetString("grdGLEntries.StyleInfo");
            this.grdGLEntries.TabIndex = 175;
            this.grdGLEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            //
            // grdBankStatements
            //
            this.grdBankStatements.AllowDelete = true;
            this.grdBankStatements.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdBankStatements.AllowEditing = false;
            this.grdBankStatements.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdBankStatements.AutoGenerateColumns = false;
            this.grdBankStatements.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdBankStatements.ColumnInfo = resources.GetString("grdBankStatements.ColumnInfo");
            this.grdBankStatements.ExtendLastCol = true;
            this.grdBankStatements.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdBankStatements.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdBankStatements.Location = new System.Drawing.Point(520, 70);
            this.grdBankStatements.Name = "grdBankStatements";
            this.grdBankStatements.Rows.Count = 1;
            this.grdBankStatements.Rows.DefaultSize = 20;
            this.grdBankStatements.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdBankStatements.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdBankStatements.ShowCursor = true;
            this.grdBankStatements.ShowErrors = true;
            this.grdBankStatements.Size = new System.Drawing.Size(493, 389);
            this.grdBankStatements.StyleInfo = resources.GetString("grdBankStatements.StyleInfo");
            this.grdBankStatements.TabIndex = 180;
            this.grdBankStatements.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            //
            // txtTotals
            //
            this.txtTotals.AutoSize = false;
            this.txtTotals.BackColor = System.Drawing.Color.Transparent;
            this.txtTotals.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotals.DataType = typeof(decimal);
            this.txtTotals.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.Content | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.EditMode)));
            this.txtTotals.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.Content | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.EditMode)));
            this.txtTotals.Enabled = false;
            this.txtTotals.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotals.Location = new System.Drawing.Point(465, 465);
            this.txtTotals.Name = "txtTotals";
            this.txtTotals.ReadOnly = true;
            this.txtTotals.Size = new System.Drawing.Size(165, 20);
            this.txtTotals.TabIndex = 182;
            this.txtTotals.Tag = null;
            this.txtTotals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotals.TextDetached = true;
            this.txtTotals.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            //
            // lblTotals
            //
            this.lblTotals.BackColor = System.Drawing.Color.Transparent;
            this.lblTotals.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotals.Location = new System.Drawing.Point(396, 464);
            this.lblTotals.Name = "lblTotals";
            this.lblTotals.Size = new System.Drawing.Size(88, 20);
            this.lblTotals.TabIndex = 181;
            this.lblTotals.Text = "Total Debits:";
            this.lblTotals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            //
            // txtTotalBank
            //
            this.txtTotalBank.AutoSize = false;
            this.txtTotalBank.BackColor = System.Drawing.Color.Transparent;
            this.txtTotalBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotalBank.DataType = typeof(decimal);
            this.txtTotalBank.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.Content | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.EditMode)));
            this.txtTotalBank.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.Content | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.EditMode)));
            this.txtTotalBank.Enabled = false;
            this.txtTotalBank.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotalBank.Location = new System.Drawing.Point(465, 487);
            this.txtTotalBank.Name = "txtTotalBank";
            this.txtTotalBank.ReadOnly = true;
            this.txtTotalBank.Size = new System.Drawing.Size(165, 20);
            this.txtTotalBank.TabIndex = 184;
            this.txtTotalBank.Tag = null;
            this.txtTotalBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotalBank.TextDetached = true;
            this.txtTotalBank.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            //
            // lblTotalsBanks
            //
            this.lblTotalsBanks.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalsBanks.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalsBanks.Location = new System.Drawing.Point(396, 486);
            this.lblTotalsBanks.Name = "lblTotalsBanks";
            this.lblTotalsBanks.Size = new System.Drawing.Size(88, 20);
            this.lblTotalsBanks.TabIndex = 183;
            this.lblTotalsBanks.Text = "Total Debits:";
            this.lblTotalsBanks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            //
            // lblShowInfo2
            //
            this.lblShowInfo2.BackColor = System.Drawing.Color.Transparent;
            this.lblShowInfo2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblShowInfo2.Location = new System.Drawing.Point(521, 31);
            this.lblShowInfo2.Name = "lblShowInfo2";
            this.lblShowInfo2.Size = new System.Drawing.Size(480, 36);
            this.lblShowInfo2.TabIndex = 185;
            this.lblShowInfo2.Text = "label1";
            //
            // lblGrandTotal
            //
            this.lblGrandTotal.BackColor = System.Drawing.Color.Transparent;
            this.lblGrandTotal.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblGrandTotal.Location = new System.Drawing.Point(410, 510);
            this.lblGrandTotal.Name = "lblGrandTotal";
            this.lblGrandTotal.Size = new System.Drawing.Size(52, 20);
            this.lblGrandTotal.TabIndex = 186;
            this.lblGrandTotal.Text = "Total:";
            this.lblGrandTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            //
            // txtBoxGrandTotal
            //
            this.txtBoxGrandTotal.AutoSize = false;
            this.txtBoxGrandTotal.BackColor = System.Drawing.Color.Transparent;
            this.txtBoxGrandTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtBoxGrandTotal.DataType = typeof(decimal);
            this.txtBoxGrandTotal.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.Content | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.EditMode)));
            this.txtBoxGrandTotal.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.Content | C1.Win.C1Input.FormatInfoInheritFlags.NullText)
                        | C1.Win.C1Input.FormatInfoInheritFlags.EditMode)));
            this.txtBoxGrandTotal.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBoxGrandTotal.Location = new System.Drawing.Point(464, 513);
            this.txtBoxGrandTotal.Name = "txtBoxGrandTotal";
            this.txtBoxGrandTotal.ReadOnly = true;
            this.txtBoxGrandTotal.Size = new System.Drawing.Size(165, 20);
            this.txtBoxGrandTotal.TabIndex = 187;
            this.txtBoxGrandTotal.Tag = null;
            this.txtBoxGrandTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtBoxGrandTotal.TextDetached = true;
            this.txtBoxGrandTotal.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            //
            // frmBREntriesFromBankStatement
            //
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(1144, 552);
            this.Controls.Add(this.txtBoxGrandTotal);
            this.Controls.Add(this.lblGrandTotal);
            this.Controls.Add(this.lblShowInfo2);
            this.Controls.Add(this.txtTotalBank);
            this.Controls.Add(this.lblTotalsBanks);
            this.Controls.Add(this.txtTotals);
            this.Controls.Add(this.lblTotals);
            this.Controls.Add(this.grdBankStatements);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.lblShowInfo);
            this.Controls.Add(this.grdGLEntries);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBREntriesFromBankStatement";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Bank Review...";
            ((System.ComponentModel.ISupportInitialize)(this.grdGLEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankStatements)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotals)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalBank)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBoxGrandTotal)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion
    }
}
