/*
 * Sets up a fixed-size dialog where the user picks a year, a month and a department, filling the
 * three combo boxes when the form is built. The year list runs from the current year down to the
 * oldest year the GL controller reports. The month list holds twelve fixed names and starts on
 * today's month. The department list puts two extra rows ahead of the controller's departments.
 * Only the cancel button has a handler, and it closes the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmSetEndOfMonthBalances : Form
    {
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbYear;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1TextBox txtTotalBalance;
        private C1.Win.C1Input.C1Label lblTotalBalance;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAccounts;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnSave;
        private System.Windows.Forms.Label lblDeptEndOfMonth;
        private System.Windows.Forms.Label lblYearEndOfMonth;
        private C1.Win.C1Input.C1Label lbSetEndOfMonthBalances;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetBeginningOfYearBalances;
        private C1.Win.C1List.C1Combo cmbMonth;
        private System.Windows.Forms.Label lblMonth;

        #region frmSetEndOfMonthBalances
        public frmSetEndOfMonthBalances()
        {
            InitializeComponent();
            // This must run after InitializeComponent, because it writes to combo and text box
            // fields that InitializeComponent creates; in the other order those fields would still
            // be null.
            initFrmControls();
        }

        private void initFrmControls()
        {
            initCmbYears();
            initCmbDept();
            initCmbMonth();
            // The total box starts with fixed text; InitializeComponent makes it read-only, so the
            // user cannot change it.
            txtTotalBalance.Text = "و.س 0,000";
        }

        /// <summary>
        /// The list position equals the calendar month number minus one, which initCmbMonth relies
        /// on when it picks the selected index.
        /// </summary>
        private List<String> buildMonthList()
        {
            List<string> monthsList = new List<string>();
            monthsList.Add("كانون الثاني");
            monthsList.Add("شباط");
            monthsList.Add("آذار");
            monthsList.Add("نيسان");
            monthsList.Add("أيار");
            monthsList.Add("حزيران");
            monthsList.Add("تموز");
            monthsList.Add("آب");
            monthsList.Add("أيلول");
            monthsList.Add("تشرين الأول");
            monthsList.Add("تشرين الثاني");
            monthsList.Add("كانون الأول");
            return monthsList;            
        }

        /// <summary>
        /// Measures each row as name, eight spaces, then ID in the combo's font and keeps the
        /// widest, but never less than 65. It then adds a scroll bar width so the bar does not
        /// cover text; for example, a widest row of 140 px plus a 17 px bar gives 157.
        /// </summary>
        private int GetDropDownWidthDept(C1.Win.C1List.C1Combo cmb)
        {
            int maxWidth = 65;
            int currentWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string first = cmb.GetItemText(i, "departmentName");
                string second = cmb.GetItemText(i, "departmentID");
                currentWidth = TextRenderer.MeasureText(first + "        " + second, cmb.Font).Width;
                if (currentWidth > maxWidth)
                {
                    maxWidth = currentWidth;
                }
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        private void initCmbDept()
        {
            GLController glController = new GLController();

            List<MainDepartmentsTable> departments = glController.populateMainDepartments();
            MainDepartmentsTable row = new MainDepartmentsTable();

            // These two rows go before the controller's departments: index 0 has ID "-" and index
            // 1 has ID "0".
            row.departmentID = "-";
            row.departmentName = "كل الأقسام";
            departments.Insert(0, row);

            row = new MainDepartmentsTable();
            row.departmentID = "0";
            row.departmentName = "بدون قسم";
            departments.Insert(1, row);

            cmbDept.DataSource = departments;
            // This must come after DataSource, since the display columns come from the bound type;
            // hiding these leaves only name and ID in the drop-down.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].AutoSize();
            cmbDept.Splits[0].DisplayColumns["departmentID"].AutoSize();
            // The combo's value is the department name, not its ID.
            cmbDept.ValueMember = "departmentName";
            cmbDept.SelectedIndex = 0;
            cmbDept.ExtendRightColumn = true;
            // The width is measured last, because GetDropDownWidthDept walks the bound rows
            // through ListCount.
            cmbDept.DropDownWidth = GetDropDownWidthDept(cmbDept);
        }

        private void initCmbMonth()
        {
            cmbMonth.DataSource = buildMonthList().ToArray();
            // Months 1 to 12 map to indexes 0 to 11, so March (3) selects index 2.
            cmbMonth.SelectedIndex = getCurrentMonth()-1;
            cmbMonth.DropDownWidth = 150;
        }

        private int getCurrentMonth()
        {
            return DateTime.Today.Month;
        }

        private string getCurrentYear()
        {
            return DateTime.Today.Year.ToString();
        }

        private List<String> buildYearList()
        {
            string currentYear = string.Empty;
            List<string> yearsList = new List<string>();
            currentYear = getCurrentYear();
            // Newest first, down to the year of the oldest ledger entry; an empty ledger gives 0.
            int lowestYear = new GLController().getLowestYear();
            for (int year = int.Parse(currentYear); lowestYear != 0 && year >= lowestYear; year--)
                yearsList.Add(year.ToString());
            // The current year is always in the list. If the ledger is empty, or its lowest year
            // is above the current year, the loop adds nothing and the current year is inserted
            // here. With current year Y and lowest year Y-2, the list is Y, Y-1, Y-2.
            if (yearsList.Find(i => i == currentYear) == null)
            {
                yearsList.Insert(0, currentYear);
            }

            return yearsList;
        }

        private void initCmbYears()
        {
            cmbYear.DataSource = buildYearList().ToArray();
            // Index 0 is always the current year, whether the loop added it first or the fallback
            // inserted it.
            cmbYear.SelectedIndex = 0;
        }
        #endregion

        #region Events

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        #endregion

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
        /// Builds each control and sets its layout and style; BeginInit/EndInit wrap the setup of
        /// the C1 controls, and layout is suspended until every control has been added.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetEndOfMonthBalances));
            this.cmbYear = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.txtTotalBalance = new C1.Win.C1Input.C1TextBox();
            this.lblTotalBalance = new C1.Win.C1Input.C1Label();
            this.grdAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.lblDeptEndOfMonth = new System.Windows.Forms.Label();
            this.lblYearEndOfMonth = new System.Windows.Forms.Label();
            this.lbSetEndOfMonthBalances = new C1.Win.C1Input.C1Label();
            this.inputPanelSetBeginningOfYearBalances = new C1.Win.C1InputPanel.C1InputPanel();
            this.cmbMonth = new C1.Win.C1List.C1Combo();
            this.lblMonth = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetEndOfMonthBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbMonth)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbYear
            // 
            this.cmbYear.AddItemSeparator = ';';
            this.cmbYear.AutoCompletion = true;
            this.cmbYear.AutoSize = false;
            this.cmbYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbYear.Caption = "";
            this.cmbYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbYear.ColumnHeaders = false;
            this.cmbYear.ContentHeight = 23;
            this.cmbYear.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbYear.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbYear.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbYear.EditorBackColor = System.Drawing.Color.White;
            this.cmbYear.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbYear.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbYear.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbYear.Images"))));
            this.cmbYear.Location = new System.Drawing.Point(93, 88);
            this.cmbYear.MatchEntryTimeout = 2000L;
            this.cmbYear.MaxDropDownItems = ((short)(10));
            this.cmbYear.MaxLength = 32767;
            this.cmbYear.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbYear.Name = "cmbYear";
            this.cmbYear.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbYear.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbYear.Size = new System.Drawing.Size(70, 27);
            this.cmbYear.TabIndex = 0;
            this.cmbYear.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbYear.PropBag = resources.GetString("cmbYear.PropBag");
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
            this.cmbDept.ContentHeight = 23;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(501, 88);
            this.cmbDept.MatchEntryTimeout = 2000L;
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 27);
            this.cmbDept.TabIndex = 2;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // txtTotalBalance
            // 
            this.txtTotalBalance.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.txtTotalBalance.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.txtTotalBalance.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtTotalBalance.Location = new System.Drawing.Point(685, 648);
            this.txtTotalBalance.Name = "txtTotalBalance";
            this.txtTotalBalance.ParseInfo.NumberStyle = C1.Win.C1Input.NumberStyleFlags.Integer | C1.Win.C1Input.NumberStyleFlags.AllowDecimalPoint | C1.Win.C1Input.NumberStyleFlags.AllowExponent;
            this.txtTotalBalance.ReadOnly = true;
            this.txtTotalBalance.Size = new System.Drawing.Size(100, 19);
            this.txtTotalBalance.TabIndex = 47;
            this.txtTotalBalance.TabStop = false;
            this.txtTotalBalance.Tag = null;
            this.txtTotalBalance.TextDetached = true;
            // 
            // lblTotalBalance
            // 
            this.lblTotalBalance.AutoSize = true;
            this.lblTotalBalance.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblTotalBalance.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalBalance.Location = new System.Drawing.Point(505, 648);
            this.lblTotalBalance.Name = "lblTotalBalance";
            this.lblTotalBalance.Size = new System.Drawing.Size(136, 22);
            this.lblTotalBalance.TabIndex = 46;
            this.lblTotalBalance.Tag = null;
            this.lblTotalBalance.Text = "مجموع الأرصدة";
            this.lblTotalBalance.TextDetached = true;
            // 
            // grdAccounts
            // 
            this.grdAccounts.AllowDelete = true;
            this.grdAccounts.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdAccounts.AllowEditing = false;
            this.grdAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdAccounts.ColumnInfo = resources.GetString("grdAccounts.ColumnInfo");
            this.grdAccounts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdAccounts.Font = new System.Drawing.Font("Tahoma", 9F);
            this.grdAccounts.Location = new System.Drawing.Point(29, 182);
            this.grdAccounts.Name = "grdAccounts";
            this.grdAccounts.Rows.Count = 1;
            this.grdAccounts.Rows.DefaultSize = 27;
            this.grdAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdAccounts.Size = new System.Drawing.Size(756, 438);
            this.grdAccounts.StyleInfo = resources.GetString("grdAccounts.StyleInfo");
            this.grdAccounts.TabIndex = 3;
            this.grdAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(675, 111);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "إلغاء";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(677, 54);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 4;
            this.btnSave.Text = "حفظ";
            this.btnSave.UseVisualStyleBackColor = true;
            // 
            // lblDeptEndOfMonth
            // 
            this.lblDeptEndOfMonth.AutoSize = true;
            this.lblDeptEndOfMonth.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptEndOfMonth.Location = new System.Drawing.Point(395, 88);
            this.lblDeptEndOfMonth.Name = "lblDeptEndOfMonth";
            this.lblDeptEndOfMonth.Size = new System.Drawing.Size(103, 22);
            this.lblDeptEndOfMonth.TabIndex = 42;
            this.lblDeptEndOfMonth.Text = "القسم";
            // 
            // lblYearEndOfMonth
            // 
            this.lblYearEndOfMonth.AutoSize = true;
            this.lblYearEndOfMonth.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndOfMonth.Location = new System.Drawing.Point(43, 88);
            this.lblYearEndOfMonth.Name = "lblYearEndOfMonth";
            this.lblYearEndOfMonth.Size = new System.Drawing.Size(48, 22);
            this.lblYearEndOfMonth.TabIndex = 41;
            this.lblYearEndOfMonth.Text = "السنة";
            // 
            // lbSetEndOfMonthBalances
            // 
            this.lbSetEndOfMonthBalances.AutoSize = true;
            this.lbSetEndOfMonthBalances.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lbSetEndOfMonthBalances.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lbSetEndOfMonthBalances.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lbSetEndOfMonthBalances.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbSetEndOfMonthBalances.ForeColor = System.Drawing.Color.Black;
            this.lbSetEndOfMonthBalances.Location = new System.Drawing.Point(47, 33);
            this.lbSetEndOfMonthBalances.Name = "lbSetEndOfMonthBalances";
            this.lbSetEndOfMonthBalances.Size = new System.Drawing.Size(270, 24);
            this.lbSetEndOfMonthBalances.TabIndex = 40;
            this.lbSetEndOfMonthBalances.Tag = null;
            this.lbSetEndOfMonthBalances.Text = "تحديد أرصدة نهاية الشهر";
            this.lbSetEndOfMonthBalances.TextDetached = true;
            this.lbSetEndOfMonthBalances.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelSetBeginningOfYearBalances
            // 
            this.inputPanelSetBeginningOfYearBalances.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.inputPanelSetBeginningOfYearBalances.BorderColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.inputPanelSetBeginningOfYearBalances.BorderThickness = 1;
            this.inputPanelSetBeginningOfYearBalances.Font = new System.Drawing.Font("Tahoma", 9F);
            this.inputPanelSetBeginningOfYearBalances.Location = new System.Drawing.Point(29, 44);
            this.inputPanelSetBeginningOfYearBalances.Name = "inputPanelSetBeginningOfYearBalances";
            this.inputPanelSetBeginningOfYearBalances.Size = new System.Drawing.Size(626, 115);
            this.inputPanelSetBeginningOfYearBalances.TabIndex = 39;
            this.inputPanelSetBeginningOfYearBalances.TabStop = false;
            // 
            // cmbMonth
            // 
            this.cmbMonth.AddItemSeparator = ';';
            this.cmbMonth.AutoCompletion = true;
            this.cmbMonth.AutoSize = false;
            this.cmbMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbMonth.Caption = "";
            this.cmbMonth.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbMonth.ColumnHeaders = false;
            this.cmbMonth.ContentHeight = 23;
            this.cmbMonth.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbMonth.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbMonth.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbMonth.EditorBackColor = System.Drawing.Color.White;
            this.cmbMonth.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbMonth.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbMonth.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbMonth.Images"))));
            this.cmbMonth.Location = new System.Drawing.Point(248, 88);
            this.cmbMonth.MatchEntryTimeout = 2000L;
            this.cmbMonth.MaxDropDownItems = ((short)(10));
            this.cmbMonth.MaxLength = 32767;
            this.cmbMonth.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbMonth.Name = "cmbMonth";
            this.cmbMonth.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbMonth.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbMonth.Size = new System.Drawing.Size(121, 27);
            this.cmbMonth.TabIndex = 1;
            this.cmbMonth.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbMonth.PropBag = resources.GetString("cmbMonth.PropBag");
            // 
            // lblMonth
            // 
            this.lblMonth.AutoSize = true;
            this.lblMonth.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMonth.Location = new System.Drawing.Point(189, 88);
            this.lblMonth.Name = "lblMonth";
            this.lblMonth.Size = new System.Drawing.Size(59, 22);
            this.lblMonth.TabIndex = 51;
            this.lblMonth.Text = "الشهر";
            // 
            // frmSetEndOfMonthBalances
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.ClientSize = new System.Drawing.Size(816, 703);
            this.ControlBox = false;
            this.Controls.Add(this.lblMonth);
            this.Controls.Add(this.cmbMonth);
            this.Controls.Add(this.cmbYear);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.txtTotalBalance);
            this.Controls.Add(this.lblTotalBalance);
            this.Controls.Add(this.grdAccounts);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.lblDeptEndOfMonth);
            this.Controls.Add(this.lblYearEndOfMonth);
            this.Controls.Add(this.lbSetEndOfMonthBalances);
            this.Controls.Add(this.inputPanelSetBeginningOfYearBalances);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "frmSetEndOfMonthBalances";
            this.Text = "أرصدة نهاية الشهر";
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetEndOfMonthBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbMonth)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
