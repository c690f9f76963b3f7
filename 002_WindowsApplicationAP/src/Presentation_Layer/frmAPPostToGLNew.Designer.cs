namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAPPostToGLNew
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPPostToGLNew));
            this.lblEnterInvoiceDate = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnPost = new C1.Win.C1Input.C1Button();
            this.grdPost = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.inputPanelAddNewGlEntries = new C1.Win.C1InputPanel.C1InputPanel();
            this.txtCurrentPostingMethod = new C1.Win.C1Input.C1TextBox();
            this.dateToDate = new C1.Win.C1Input.C1DateEdit();
            this.dateGLPostingDate = new C1.Win.C1Input.C1DateEdit();
            this.dateFrom = new C1.Win.C1Input.C1DateEdit();
            this.lblCurrentPostingMethod = new System.Windows.Forms.Label();
            this.lblToDate = new System.Windows.Forms.Label();
            this.lblFromDate = new System.Windows.Forms.Label();
            this.rbPostUsingThisDate = new System.Windows.Forms.RadioButton();
            this.rbPostByCheckDate = new System.Windows.Forms.RadioButton();
            this.btnShowEntries = new C1.Win.C1Input.C1Button();
            this.lblInvoiceNoPaidInfo = new System.Windows.Forms.Label();
            this.lblCashBasisInfo = new System.Windows.Forms.Label();
            this.rbPostByInvoiceDate = new System.Windows.Forms.RadioButton();
            this.lblSelectPostingDate = new System.Windows.Forms.Label();
            this.lblcClickShowEntries = new System.Windows.Forms.Label();
            this.lblCreditTotal = new System.Windows.Forms.Label();
            this.lblTotalDebit = new System.Windows.Forms.Label();
            this.txtTotalCredit = new C1.Win.C1Input.C1TextBox();
            this.txtTotalDebit = new C1.Win.C1Input.C1TextBox();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.lblYearEndWarning = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdPost)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentPostingMethod)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateToDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateGLPostingDate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFrom)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalCredit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalDebit)).BeginInit();
            this.SuspendLayout();
            // 
            // lblEnterInvoiceDate
            // 
            this.lblEnterInvoiceDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterInvoiceDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnterInvoiceDate.Location = new System.Drawing.Point(13, 17);
            this.lblEnterInvoiceDate.Name = "lblEnterInvoiceDate";
            this.lblEnterInvoiceDate.Size = new System.Drawing.Size(404, 15);
            this.lblEnterInvoiceDate.TabIndex = 299;
            this.lblEnterInvoiceDate.Text = "Enter Invoice Date";
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClose.Location = new System.Drawing.Point(1082, 577);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(90, 35);
            this.btnClose.TabIndex = 298;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnPost
            // 
            this.btnPost.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnPost.Location = new System.Drawing.Point(1082, 317);
            this.btnPost.Margin = new System.Windows.Forms.Padding(2);
            this.btnPost.Name = "btnPost";
            this.btnPost.Size = new System.Drawing.Size(90, 35);
            this.btnPost.TabIndex = 297;
            this.btnPost.Text = "Post";
            this.btnPost.UseVisualStyleBackColor = true;
            this.btnPost.Click += new System.EventHandler(this.btnPost_Click);
            // 
            // grdPost
            // 
            this.grdPost.AllowDelete = true;
            this.grdPost.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdPost.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdPost.AutoGenerateColumns = false;
            this.grdPost.ColumnInfo = resources.GetString("grdPost.ColumnInfo");
            this.grdPost.ExtendLastCol = true;
            this.grdPost.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdPost.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdPost.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdPost.Location = new System.Drawing.Point(36, 271);
            this.grdPost.Name = "grdPost";
            this.grdPost.Rows.Count = 1;
            this.grdPost.Rows.DefaultSize = 20;
            this.grdPost.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdPost.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdPost.ShowCursor = true;
            this.grdPost.Size = new System.Drawing.Size(1033, 341);
            this.grdPost.StyleInfo = resources.GetString("grdPost.StyleInfo");
            this.grdPost.TabIndex = 296;
            // 
            // inputPanelAddNewGlEntries
            // 
            this.inputPanelAddNewGlEntries.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelAddNewGlEntries.Location = new System.Drawing.Point(15, 250);
            this.inputPanelAddNewGlEntries.Name = "inputPanelAddNewGlEntries";
            this.inputPanelAddNewGlEntries.Size = new System.Drawing.Size(1183, 440);
            this.inputPanelAddNewGlEntries.TabIndex = 295;
            this.inputPanelAddNewGlEntries.TabStop = false;
            // 
            // txtCurrentPostingMethod
            // 
            this.txtCurrentPostingMethod.AutoSize = false;
            this.txtCurrentPostingMethod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCurrentPostingMethod.Enabled = false;
            this.txtCurrentPostingMethod.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCurrentPostingMethod.Location = new System.Drawing.Point(212, 93);
            this.txtCurrentPostingMethod.Name = "txtCurrentPostingMethod";
            this.txtCurrentPostingMethod.ReadOnly = true;
            this.txtCurrentPostingMethod.Size = new System.Drawing.Size(124, 20);
            this.txtCurrentPostingMethod.TabIndex = 400;
            this.txtCurrentPostingMethod.Tag = null;
            this.txtCurrentPostingMethod.TextDetached = true;
            this.txtCurrentPostingMethod.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateToDate
            // 
            this.dateToDate.AutoSize = false;
            this.dateToDate.BackColor = System.Drawing.Color.White;
            this.dateToDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateToDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateToDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateToDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToDate.DisplayFormat.EmptyAsNull = true;
            this.dateToDate.DisplayFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateToDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateToDate.EditFormat.EmptyAsNull = true;
            this.dateToDate.EditFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateToDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateToDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateToDate.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateToDate.Location = new System.Drawing.Point(212, 66);
            this.dateToDate.Name = "dateToDate";
            this.dateToDate.Size = new System.Drawing.Size(102, 20);
            this.dateToDate.TabIndex = 288;
            this.dateToDate.Tag = null;
            this.dateToDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateToDate.VisibleButtons = ((C1.Win.C1Input.DropDownControlButtonFlags)(2));
            this.dateToDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateToDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateFrom_DropDownClosed);
            this.dateToDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateToDate_KeyPress);
            // 
            // dateGLPostingDate
            // 
            this.dateGLPostingDate.AutoSize = false;
            this.dateGLPostingDate.BackColor = System.Drawing.Color.White;
            this.dateGLPostingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateGLPostingDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateGLPostingDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateGLPostingDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateGLPostingDate.DisplayFormat.EmptyAsNull = true;
            this.dateGLPostingDate.DisplayFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateGLPostingDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateGLPostingDate.EditFormat.EmptyAsNull = true;
            this.dateGLPostingDate.EditFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateGLPostingDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateGLPostingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateGLPostingDate.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(24));
            this.dateGLPostingDate.Location = new System.Drawing.Point(516, 151);
            this.dateGLPostingDate.Name = "dateGLPostingDate";
            this.dateGLPostingDate.Size = new System.Drawing.Size(102, 20);
            this.dateGLPostingDate.TabIndex = 289;
            this.dateGLPostingDate.Tag = null;
            this.dateGLPostingDate.Value = new System.DateTime(((long)(0)));
            this.dateGLPostingDate.VisibleButtons = ((C1.Win.C1Input.DropDownControlButtonFlags)(2));
            this.dateGLPostingDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateGLPostingDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateGLPostingDate_DropDownClosed);
            this.dateGLPostingDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateGLPostingDate_KeyPress);
            // 
            // dateFrom
            // 
            this.dateFrom.AutoSize = false;
            this.dateFrom.BackColor = System.Drawing.Color.White;
            this.dateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateFrom.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.dateFrom.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateFrom.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateFrom.DisplayFormat.EmptyAsNull = true;
            this.dateFrom.DisplayFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateFrom.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateFrom.EditFormat.EmptyAsNull = true;
            this.dateFrom.EditFormat.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateFrom.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(204));
            this.dateFrom.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateFrom.FormatType = ((C1.Win.C1Input.FormatTypeEnum)(18));
            this.dateFrom.Location = new System.Drawing.Point(212, 39);
            this.dateFrom.Name = "dateFrom";
            this.dateFrom.Size = new System.Drawing.Size(102, 20);
            this.dateFrom.TabIndex = 287;
            this.dateFrom.Tag = null;
            this.dateFrom.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateFrom.VisibleButtons = ((C1.Win.C1Input.DropDownControlButtonFlags)(2));
            this.dateFrom.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateFrom.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateFrom_DropDownClosed);
            this.dateFrom.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateFrom_KeyPress);
            // 
            // lblCurrentPostingMethod
            // 
            this.lblCurrentPostingMethod.AutoSize = true;
            this.lblCurrentPostingMethod.BackColor = System.Drawing.Color.Transparent;
            this.lblCurrentPostingMethod.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCurrentPostingMethod.Location = new System.Drawing.Point(37, 93);
            this.lblCurrentPostingMethod.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblCurrentPostingMethod.Name = "lblCurrentPostingMethod";
            this.lblCurrentPostingMethod.Size = new System.Drawing.Size(139, 15);
            this.lblCurrentPostingMethod.TabIndex = 292;
            this.lblCurrentPostingMethod.Text = "Current Posting Method";
            // 
            // lblToDate
            // 
            this.lblToDate.AutoSize = true;
            this.lblToDate.BackColor = System.Drawing.Color.Transparent;
            this.lblToDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblToDate.Location = new System.Drawing.Point(37, 67);
            this.lblToDate.Name = "lblToDate";
            this.lblToDate.Size = new System.Drawing.Size(151, 15);
            this.lblToDate.TabIndex = 290;
            this.lblToDate.Text = "To Date";
            // 
            // lblFromDate
            // 
            this.lblFromDate.AutoSize = true;
            this.lblFromDate.BackColor = System.Drawing.Color.Transparent;
            this.lblFromDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFromDate.Location = new System.Drawing.Point(37, 42);
            this.lblFromDate.Name = "lblFromDate";
            this.lblFromDate.Size = new System.Drawing.Size(154, 15);
            this.lblFromDate.TabIndex = 289;
            this.lblFromDate.Text = "From Date";
            // 
            // rbPostUsingThisDate
            // 
            this.rbPostUsingThisDate.AutoSize = true;
            this.rbPostUsingThisDate.Location = new System.Drawing.Point(355, 152);
            this.rbPostUsingThisDate.Name = "rbPostUsingThisDate";
            this.rbPostUsingThisDate.Size = new System.Drawing.Size(155, 19);
            this.rbPostUsingThisDate.TabIndex = 291;
            this.rbPostUsingThisDate.Text = "Post Using This Date";
            this.rbPostUsingThisDate.UseVisualStyleBackColor = true;
            this.rbPostUsingThisDate.Click += new System.EventHandler(this.rbPostUsingThisDate_Click);
            // 
            // rbPostByCheckDate
            // 
            this.rbPostByCheckDate.AutoSize = true;
            this.rbPostByCheckDate.Location = new System.Drawing.Point(207, 151);
            this.rbPostByCheckDate.Name = "rbPostByCheckDate";
            this.rbPostByCheckDate.Size = new System.Drawing.Size(131, 19);
            this.rbPostByCheckDate.TabIndex = 290;
            this.rbPostByCheckDate.Text = "Post By Check Date";
            this.rbPostByCheckDate.UseVisualStyleBackColor = true;
            this.rbPostByCheckDate.Click += new System.EventHandler(this.rbPostByCheckDate_Click);
            // 
            // btnShowEntries
            // 
            this.btnShowEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnShowEntries.Location = new System.Drawing.Point(41, 218);
            this.btnShowEntries.Margin = new System.Windows.Forms.Padding(2);
            this.btnShowEntries.Name = "btnShowEntries";
            this.btnShowEntries.Size = new System.Drawing.Size(148, 20);
            this.btnShowEntries.TabIndex = 292;
            this.btnShowEntries.Text = "Show Entries";
            this.btnShowEntries.UseVisualStyleBackColor = true;
            this.btnShowEntries.Click += new System.EventHandler(this.btnShowEntries_Click);
            // 
            // lblInvoiceNoPaidInfo
            // 
            this.lblInvoiceNoPaidInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblInvoiceNoPaidInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblInvoiceNoPaidInfo.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.lblInvoiceNoPaidInfo.Location = new System.Drawing.Point(205, 173);
            this.lblInvoiceNoPaidInfo.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblInvoiceNoPaidInfo.Name = "lblInvoiceNoPaidInfo";
            this.lblInvoiceNoPaidInfo.Size = new System.Drawing.Size(751, 15);
            this.lblInvoiceNoPaidInfo.TabIndex = 303;
            this.lblInvoiceNoPaidInfo.Text = "Invoices not paid are posted with the invoice date";
            this.lblInvoiceNoPaidInfo.Visible = false;
            // 
            // lblCashBasisInfo
            // 
            this.lblCashBasisInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblCashBasisInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashBasisInfo.Location = new System.Drawing.Point(353, 95);
            this.lblCashBasisInfo.Name = "lblCashBasisInfo";
            this.lblCashBasisInfo.Size = new System.Drawing.Size(509, 15);
            this.lblCashBasisInfo.TabIndex = 401;
            this.lblCashBasisInfo.Text = "Posting method information";
            // 
            // rbPostByInvoiceDate
            // 
            this.rbPostByInvoiceDate.AutoSize = true;
            this.rbPostByInvoiceDate.Location = new System.Drawing.Point(39, 151);
            this.rbPostByInvoiceDate.Name = "rbPostByInvoiceDate";
            this.rbPostByInvoiceDate.Size = new System.Drawing.Size(135, 19);
            this.rbPostByInvoiceDate.TabIndex = 289;
            this.rbPostByInvoiceDate.Text = "Post By Invoice Date";
            this.rbPostByInvoiceDate.UseVisualStyleBackColor = true;
            this.rbPostByInvoiceDate.Click += new System.EventHandler(this.rbPostByInvoiceDate_Click);
            // 
            // lblSelectPostingDate
            // 
            this.lblSelectPostingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectPostingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectPostingDate.Location = new System.Drawing.Point(13, 126);
            this.lblSelectPostingDate.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblSelectPostingDate.Name = "lblSelectPostingDate";
            this.lblSelectPostingDate.Size = new System.Drawing.Size(233, 15);
            this.lblSelectPostingDate.TabIndex = 402;
            this.lblSelectPostingDate.Text = "Select Posting Date";
            // 
            // lblcClickShowEntries
            // 
            this.lblcClickShowEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblcClickShowEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblcClickShowEntries.Location = new System.Drawing.Point(13, 194);
            this.lblcClickShowEntries.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblcClickShowEntries.Name = "lblcClickShowEntries";
            this.lblcClickShowEntries.Size = new System.Drawing.Size(665, 15);
            this.lblcClickShowEntries.TabIndex = 403;
            this.lblcClickShowEntries.Text = "Click Show Entries";
            // 
            // lblCreditTotal
            // 
            this.lblCreditTotal.BackColor = System.Drawing.Color.Transparent;
            this.lblCreditTotal.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCreditTotal.Location = new System.Drawing.Point(813, 648);
            this.lblCreditTotal.Name = "lblCreditTotal";
            this.lblCreditTotal.Size = new System.Drawing.Size(86, 15);
            this.lblCreditTotal.TabIndex = 404;
            this.lblCreditTotal.Text = "Total Credit";
            // 
            // lblTotalDebit
            // 
            this.lblTotalDebit.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalDebit.Location = new System.Drawing.Point(813, 623);
            this.lblTotalDebit.Name = "lblTotalDebit";
            this.lblTotalDebit.Size = new System.Drawing.Size(87, 15);
            this.lblTotalDebit.TabIndex = 405;
            this.lblTotalDebit.Text = "Total Debit";
            // 
            // txtTotalCredit
            // 
            this.txtTotalCredit.AutoSize = false;
            this.txtTotalCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotalCredit.Enabled = false;
            this.txtTotalCredit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotalCredit.Location = new System.Drawing.Point(904, 646);
            this.txtTotalCredit.Name = "txtTotalCredit";
            this.txtTotalCredit.Size = new System.Drawing.Size(165, 20);
            this.txtTotalCredit.TabIndex = 406;
            this.txtTotalCredit.Tag = null;
            this.txtTotalCredit.TextDetached = true;
            this.txtTotalCredit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtTotalDebit
            // 
            this.txtTotalDebit.AutoSize = false;
            this.txtTotalDebit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotalDebit.Enabled = false;
            this.txtTotalDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotalDebit.Location = new System.Drawing.Point(904, 620);
            this.txtTotalDebit.Name = "txtTotalDebit";
            this.txtTotalDebit.Size = new System.Drawing.Size(165, 20);
            this.txtTotalDebit.TabIndex = 407;
            this.txtTotalDebit.Tag = null;
            this.txtTotalDebit.TextDetached = true;
            this.txtTotalDebit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnPrint.Location = new System.Drawing.Point(1082, 271);
            this.btnPrint.Margin = new System.Windows.Forms.Padding(2);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(90, 35);
            this.btnPrint.TabIndex = 408;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            this.btnPrint.MouseHover += new System.EventHandler(this.btnPrint_MouseHover);
            // 
            // lblYearEndWarning
            // 
            this.lblYearEndWarning.BackColor = System.Drawing.Color.Transparent;
            this.lblYearEndWarning.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndWarning.ForeColor = System.Drawing.Color.Red;
            this.lblYearEndWarning.Location = new System.Drawing.Point(36, 625);
            this.lblYearEndWarning.Name = "lblYearEndWarning";
            this.lblYearEndWarning.Size = new System.Drawing.Size(593, 57);
            this.lblYearEndWarning.TabIndex = 409;
            this.lblYearEndWarning.Text = resources.GetString("lblYearEndWarning.Text");
            // 
            // frmAPPostToGLNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(1220, 736);
            this.Controls.Add(this.lblYearEndWarning);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.txtTotalDebit);
            this.Controls.Add(this.txtTotalCredit);
            this.Controls.Add(this.lblTotalDebit);
            this.Controls.Add(this.lblCreditTotal);
            this.Controls.Add(this.lblcClickShowEntries);
            this.Controls.Add(this.lblSelectPostingDate);
            this.Controls.Add(this.rbPostByInvoiceDate);
            this.Controls.Add(this.lblCashBasisInfo);
            this.Controls.Add(this.lblInvoiceNoPaidInfo);
            this.Controls.Add(this.btnShowEntries);
            this.Controls.Add(this.rbPostByCheckDate);
            this.Controls.Add(this.rbPostUsingThisDate);
            this.Controls.Add(this.lblEnterInvoiceDate);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnPost);
            this.Controls.Add(this.grdPost);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.Controls.Add(this.txtCurrentPostingMethod);
            this.Controls.Add(this.dateToDate);
            this.Controls.Add(this.dateGLPostingDate);
            this.Controls.Add(this.dateFrom);
            this.Controls.Add(this.lblCurrentPostingMethod);
            this.Controls.Add(this.lblToDate);
            this.Controls.Add(this.lblFromDate);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPPostToGLNew";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "AP Post To GL";
            ((System.ComponentModel.ISupportInitialize)(this.grdPost)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentPostingMethod)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateToDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateGLPostingDate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFrom)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalCredit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalDebit)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label lblEnterInvoiceDate;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnPost;
        private C1.Win.C1FlexGrid.C1FlexGrid grdPost;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelAddNewGlEntries;
        private C1.Win.C1Input.C1TextBox txtCurrentPostingMethod;
        private C1.Win.C1Input.C1DateEdit dateToDate;
        private C1.Win.C1Input.C1DateEdit dateGLPostingDate;
        private C1.Win.C1Input.C1DateEdit dateFrom;
        internal System.Windows.Forms.Label lblCurrentPostingMethod;
        internal System.Windows.Forms.Label lblToDate;
        internal System.Windows.Forms.Label lblFromDate;
        private System.Windows.Forms.RadioButton rbPostUsingThisDate;
        private System.Windows.Forms.RadioButton rbPostByCheckDate;
        private C1.Win.C1Input.C1Button btnShowEntries;
        internal System.Windows.Forms.Label lblInvoiceNoPaidInfo;
        internal System.Windows.Forms.Label lblCashBasisInfo;
        private System.Windows.Forms.RadioButton rbPostByInvoiceDate;
        internal System.Windows.Forms.Label lblSelectPostingDate;
        internal System.Windows.Forms.Label lblcClickShowEntries;
        internal System.Windows.Forms.Label lblCreditTotal;
        internal System.Windows.Forms.Label lblTotalDebit;
        private C1.Win.C1Input.C1TextBox txtTotalCredit;
        private C1.Win.C1Input.C1TextBox txtTotalDebit;
        private C1.Win.C1Input.C1Button btnPrint;
        internal System.Windows.Forms.Label lblYearEndWarning;
    }
}
