/*
 * Lays out the consolidation form's company ID boxes, period date pickers, company grid and
 * progress area, wiring Start, Close and a cancellable, progress-reporting background worker.
 */
#region using declarations

using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using WELSANOR.Datasets;
using WELSANOR;
using WELSANOR.Datasets.dsDataTableAdapters;

#endregion using declarations


namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmConsolidateBusinesses : C1RibbonForm
    {
        /// <summary>
        /// Layout stays suspended and the C1 controls stay in BeginInit until every property and
        /// child control is set.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmConsolidateBusinesses));
            this.lblSelectCompanies = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.lblUseThisCompany = new System.Windows.Forms.Label();
            this.lblEnterConsolidate = new System.Windows.Forms.Label();
            this.txtBasisCompany = new C1.Win.C1Input.C1TextBox();
            this.txtConsolidatedCompanyID = new C1.Win.C1Input.C1TextBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStart = new C1.Win.C1Input.C1DateEdit();
            this.grdSelect = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.inputPanelProgress = new C1.Win.C1InputPanel.C1InputPanel();
            this.c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblConverting = new System.Windows.Forms.Label();
            this.lblImportantNote = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.lblBlank1 = new System.Windows.Forms.Label();
            this.lblBlank2 = new System.Windows.Forms.Label();
            this.btnStart = new C1.Win.C1Input.C1Button();
            this.chkCheckHereExists = new System.Windows.Forms.CheckBox();
            this.lblFile = new System.Windows.Forms.Label();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.progressBar1 = new System.Windows.Forms.ProgressBar();
            ((System.ComponentModel.ISupportInitialize)(this.txtBasisCompany)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtConsolidatedCompanyID)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStart)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdSelect)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelProgress)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).BeginInit();
            this.SuspendLayout();
            // 
            // lblSelectCompanies
            // 
            this.lblSelectCompanies.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectCompanies.Location = new System.Drawing.Point(28, 125);
            this.lblSelectCompanies.Name = "lblSelectCompanies";
            this.lblSelectCompanies.Size = new System.Drawing.Size(198, 20);
            this.lblSelectCompanies.TabIndex = 90;
            this.lblSelectCompanies.Text = "Select the companies to include:";
            this.lblSelectCompanies.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Location = new System.Drawing.Point(28, 73);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(158, 20);
            this.lblStartingDate.TabIndex = 91;
            this.lblStartingDate.Text = "Beginning period:";
            this.lblStartingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Location = new System.Drawing.Point(28, 100);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(222, 20);
            this.lblEndingDate.TabIndex = 92;
            this.lblEndingDate.Text = "Ending period:";
            this.lblEndingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblUseThisCompany
            // 
            this.lblUseThisCompany.BackColor = System.Drawing.Color.Transparent;
            this.lblUseThisCompany.Location = new System.Drawing.Point(28, 46);
            this.lblUseThisCompany.Name = "lblUseThisCompany";
            this.lblUseThisCompany.Size = new System.Drawing.Size(240, 20);
            this.lblUseThisCompany.TabIndex = 93;
            this.lblUseThisCompany.Text = "Use this company ID:";
            this.lblUseThisCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblEnterConsolidate
            // 
            this.lblEnterConsolidate.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterConsolidate.Location = new System.Drawing.Point(28, 19);
            this.lblEnterConsolidate.Name = "lblEnterConsolidate";
            this.lblEnterConsolidate.Size = new System.Drawing.Size(211, 20);
            this.lblEnterConsolidate.TabIndex = 94;
            this.lblEnterConsolidate.Text = "Enter the consolidate operation:";
            this.lblEnterConsolidate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtBasisCompany
            // 
            this.txtBasisCompany.AutoSize = false;
            this.txtBasisCompany.BackColor = System.Drawing.Color.White;
            this.txtBasisCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtBasisCompany.Location = new System.Drawing.Point(260, 47);
            this.txtBasisCompany.Name = "txtBasisCompany";
            this.txtBasisCompany.Size = new System.Drawing.Size(111, 20);
            this.txtBasisCompany.TabIndex = 98;
            this.txtBasisCompany.Tag = null;
            this.txtBasisCompany.TextDetached = true;
            this.txtBasisCompany.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtBasisCompany.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtBasisCompany.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.txtBasisCompany.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBasisCompany_KeyPress);
            // 
            // txtConsolidatedCompanyID
            // 
            this.txtConsolidatedCompanyID.AutoSize = false;
            this.txtConsolidatedCompanyID.BackColor = System.Drawing.Color.White;
            this.txtConsolidatedCompanyID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtConsolidatedCompanyID.Location = new System.Drawing.Point(260, 19);
            this.txtConsolidatedCompanyID.Name = "txtConsolidatedCompanyID";
            this.txtConsolidatedCompanyID.Size = new System.Drawing.Size(111, 20);
            this.txtConsolidatedCompanyID.TabIndex = 99;
            this.txtConsolidatedCompanyID.Tag = null;
            this.txtConsolidatedCompanyID.TextDetached = true;
            this.txtConsolidatedCompanyID.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtConsolidatedCompanyID.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtConsolidatedCompanyID.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.txtConsolidatedCompanyID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtConsolidatedCompanyID_KeyPress);
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.Color.White;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateEnding.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateEnding.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(260, 103);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(111, 20);
            this.dateEnding.TabIndex = 100;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            // 
            // dateStart
            // 
            this.dateStart.AutoSize = false;
            this.dateStart.BackColor = System.Drawing.Color.White;
            this.dateStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateStart.Calendar.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.dateStart.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateStart.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStart.DisplayFormat.EmptyAsNull = true;
            this.dateStart.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStart.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStart.EditFormat.EmptyAsNull = true;
            this.dateStart.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStart.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStart.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStart.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStart.Location = new System.Drawing.Point(260, 75);
            this.dateStart.Name = "dateStart";
            this.dateStart.Size = new System.Drawing.Size(111, 20);
            this.dateStart.TabIndex = 101;
            this.dateStart.Tag = null;
            this.dateStart.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateStart.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStart.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStart.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStart_DropDownClosed);
            this.dateStart.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStart.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.dateStart.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStart_KeyPress);
            // 
            // grdSelect
            // 
            this.grdSelect.AllowDelete = true;
            this.grdSelect.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdSelect.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdSelect.AutoGenerateColumns = false;
            this.grdSelect.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdSelect.ColumnInfo = resources.GetString("grdSelect.ColumnInfo");
            this.grdSelect.ExtendLastCol = true;
            this.grdSelect.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdSelect.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdSelect.Location = new System.Drawing.Point(31, 148);
            this.grdSelect.Name = "grdSelect";
            this.grdSelect.Rows.Count = 2;
            this.grdSelect.Rows.DefaultSize = 20;
            this.grdSelect.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdSelect.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdSelect.ShowCursor = true;
            this.grdSelect.Size = new System.Drawing.Size(664, 164);
            this.grdSelect.StyleInfo = resources.GetString("grdSelect.StyleInfo");
            this.grdSelect.TabIndex = 103;
            this.grdSelect.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(580, 429);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 108;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // inputPanelProgress
            // 
            this.inputPanelProgress.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelProgress.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelProgress.BorderThickness = 1;
            this.inputPanelProgress.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelProgress.Location = new System.Drawing.Point(31, 335);
            this.inputPanelProgress.Name = "inputPanelProgress";
            this.inputPanelProgress.Size = new System.Drawing.Size(664, 71);
            this.inputPanelProgress.TabIndex = 125;
            this.inputPanelProgress.TabStop = false;
            // 
            // c1InputPanel1
            // 
            this.c1InputPanel1.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel1.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel1.BorderThickness = 1;
            this.c1InputPanel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.c1InputPanel1.Location = new System.Drawing.Point(31, 480);
            this.c1InputPanel1.Name = "c1InputPanel1";
            this.c1InputPanel1.Size = new System.Drawing.Size(664, 42);
            this.c1InputPanel1.TabIndex = 126;
            this.c1InputPanel1.TabStop = false;
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(48, 326);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(56, 15);
            this.lblReportOptions.TabIndex = 133;
            this.lblReportOptions.Text = "Converting:";
            // 
            // lblConverting
            // 
            this.lblConverting.BackColor = System.Drawing.Color.Transparent;
            this.lblConverting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblConverting.Location = new System.Drawing.Point(80, 344);
            this.lblConverting.Name = "lblConverting";
            this.lblConverting.Size = new System.Drawing.Size(94, 15);
            this.lblConverting.TabIndex = 134;
            this.lblConverting.Text = "000 00/00/00";
            // 
            // lblImportantNote
            // 
            this.lblImportantNote.BackColor = System.Drawing.Color.Transparent;
            this.lblImportantNote.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblImportantNote.Location = new System.Drawing.Point(48, 471);
            this.lblImportantNote.Name = "lblImportantNote";
            this.lblImportantNote.Size = new System.Drawing.Size(89, 15);
            this.lblImportantNote.TabIndex = 136;
            this.lblImportantNote.Text = "Important note:";
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.label1.Location = new System.Drawing.Point(62, 495);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(604, 15);
            this.label1.TabIndex = 137;
            this.label1.Text = "The previous consolidation files for the ending date will be overwritten.";
            // 
            // lblBlank1
            // 
            this.lblBlank1.BackColor = System.Drawing.Color.Transparent;
            this.lblBlank1.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.lblBlank1.Location = new System.Drawing.Point(387, 75);
            this.lblBlank1.Name = "lblBlank1";
            this.lblBlank1.Size = new System.Drawing.Size(222, 20);
            this.lblBlank1.TabIndex = 138;
            this.lblBlank1.Text = "(YYMMDD)";
            this.lblBlank1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblBlank2
            // 
            this.lblBlank2.BackColor = System.Drawing.Color.Transparent;
            this.lblBlank2.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.lblBlank2.Location = new System.Drawing.Point(387, 103);
            this.lblBlank2.Name = "lblBlank2";
            this.lblBlank2.Size = new System.Drawing.Size(222, 20);
            this.lblBlank2.TabIndex = 139;
            this.lblBlank2.Text = "(YYMMDD)";
            this.lblBlank2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnStart
            // 
            this.btnStart.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnStart.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnStart.Location = new System.Drawing.Point(464, 429);
            this.btnStart.Name = "btnStart";
            this.btnStart.Size = new System.Drawing.Size(110, 35);
            this.btnStart.TabIndex = 140;
            this.btnStart.Text = "Start";
            this.btnStart.UseVisualStyleBackColor = true;
            this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
            // 
            // chkCheckHereExists
            // 
            this.chkCheckHereExists.AutoSize = true;
            this.chkCheckHereExists.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkCheckHereExists.ForeColor = System.Drawing.SystemColors.HotTrack;
            this.chkCheckHereExists.Location = new System.Drawing.Point(390, 21);
            this.chkCheckHereExists.Name = "chkCheckHereExists";
            this.chkCheckHereExists.Size = new System.Drawing.Size(227, 19);
            this.chkCheckHereExists.TabIndex = 141;
            this.chkCheckHereExists.TabStop = false;
            this.chkCheckHereExists.Text = "This consolidation method already exists.";
            this.chkCheckHereExists.UseVisualStyleBackColor = true;
            // 
            // lblFile
            // 
            this.lblFile.BackColor = System.Drawing.Color.Transparent;
            this.lblFile.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFile.Location = new System.Drawing.Point(165, 344);
            this.lblFile.Name = "lblFile";
            this.lblFile.Size = new System.Drawing.Size(513, 15);
            this.lblFile.TabIndex = 143;
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.WorkerReportsProgress = true;
            this.backgroundWorker1.WorkerSupportsCancellation = true;
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            this.backgroundWorker1.ProgressChanged += new System.ComponentModel.ProgressChangedEventHandler(this.backgroundWorker1_ProgressChanged);
            this.backgroundWorker1.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker1_RunWorkerCompleted);
            // 
            // progressBar1
            // 
            this.progressBar1.Location = new System.Drawing.Point(83, 363);
            this.progressBar1.Name = "progressBar1";
            this.progressBar1.Size = new System.Drawing.Size(583, 23);
            this.progressBar1.TabIndex = 144;
            // 
            // frmConsolidateBusinesses
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(726, 528);
            this.Controls.Add(this.progressBar1);
            this.Controls.Add(this.lblFile);
            this.Controls.Add(this.chkCheckHereExists);
            this.Controls.Add(this.btnStart);
            this.Controls.Add(this.lblBlank2);
            this.Controls.Add(this.lblBlank1);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblImportantNote);
            this.Controls.Add(this.lblConverting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.c1InputPanel1);
            this.Controls.Add(this.inputPanelProgress);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.grdSelect);
            this.Controls.Add(this.dateStart);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.txtConsolidatedCompanyID);
            this.Controls.Add(this.txtBasisCompany);
            this.Controls.Add(this.lblEnterConsolidate);
            this.Controls.Add(this.lblUseThisCompany);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblSelectCompanies);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmConsolidateBusinesses";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Consolidate serveral companies";
            ((System.ComponentModel.ISupportInitialize)(this.txtBasisCompany)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtConsolidatedCompanyID)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStart)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdSelect)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelProgress)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
