using System;
using System.Data;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Input;
using System.Drawing;
using C1.Win.C1InputPanel;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmPL12MonthReportOptionsNew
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

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPL12MonthReportOptionsNew));
            this.lblDepartmentId = new System.Windows.Forms.Label();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.dateMonthEnding = new C1.Win.C1Input.C1DateEdit();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.lblEndingMonth = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.dateMonthEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // lblDepartmentId
            // 
            this.lblDepartmentId.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartmentId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartmentId.Location = new System.Drawing.Point(57, 92);
            this.lblDepartmentId.Name = "lblDepartmentId";
            this.lblDepartmentId.Size = new System.Drawing.Size(130, 24);
            this.lblDepartmentId.TabIndex = 161;
            this.lblDepartmentId.Text = "Department ID:";
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(38, 25);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 160;
            this.lblReportOptions.Text = "Report Options";
            // 
            // dateMonthEnding
            // 
            this.dateMonthEnding.AutoSize = false;
            this.dateMonthEnding.BackColor = System.Drawing.Color.White;
            this.dateMonthEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateMonthEnding.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateMonthEnding.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateMonthEnding.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateMonthEnding.CustomFormat = "MMM-yyyy";
            this.dateMonthEnding.DisplayFormat.CustomFormat = "MMM-yyyy";
            this.dateMonthEnding.DisplayFormat.EmptyAsNull = true;
            this.dateMonthEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateMonthEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateMonthEnding.EditFormat.CustomFormat = "MM/dd/yyyy";
            this.dateMonthEnding.EditFormat.EmptyAsNull = true;
            this.dateMonthEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateMonthEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(((C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateMonthEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateMonthEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat;
            this.dateMonthEnding.Location = new System.Drawing.Point(286, 61);
            this.dateMonthEnding.Name = "dateMonthEnding";
            this.dateMonthEnding.Size = new System.Drawing.Size(87, 20);
            this.dateMonthEnding.TabIndex = 154;
            this.dateMonthEnding.Tag = null;
            this.dateMonthEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateMonthEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None;
            this.dateMonthEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateMonthEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateMonthEnding_DropDownClosed);
            this.dateMonthEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateMonthEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateMonthEnding_KeyPress);
            this.dateMonthEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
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
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.BestFitCenter;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(286, 96);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(87, 20);
            this.cmbDept.TabIndex = 155;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(292, 157);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 157;
            this.btnClose.Text = "&close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(176, 157);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 156;
            this.btnOk.Text = "&ok";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // lblEndingMonth
            // 
            this.lblEndingMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingMonth.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingMonth.Location = new System.Drawing.Point(56, 59);
            this.lblEndingMonth.Name = "lblEndingMonth";
            this.lblEndingMonth.Size = new System.Drawing.Size(266, 24);
            this.lblEndingMonth.TabIndex = 159;
            this.lblEndingMonth.Text = "Ending month to be displayed in report:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(33, 35);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(369, 108);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 158;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // frmPL12MonthReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(434, 216);
            this.Controls.Add(this.lblDepartmentId);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.dateMonthEnding);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblEndingMonth);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPL12MonthReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "PL 12 Month Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.dateMonthEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        private Label lblDepartmentId;
        private Label lblReportOptions;
        private C1DateEdit dateMonthEnding;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1Button btnClose;
        private C1Button btnOk;
        private Label lblEndingMonth;
        private C1InputPanel inputPanelVerifyGLEntriesAccounts;
    }
}
