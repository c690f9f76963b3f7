/*
 * Shows one existing general-ledger entry in a read-only window, found by its ledger id. The
 * second constructor builds the controls, loads the ledger, its detail lines, check register,
 * vendor and journal through a GLController, then copies them into the header fields and the debit
 * and credit grids. Last, it disables the inputs. Each detail line is looked up again by account
 * and department as its grid row is written. The OK and Close buttons only close the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmAddNewGLEntryDisplayOnly : C1.Win.C1Ribbon.C1RibbonForm
    {
        private GLController glc;

        private LedgerTable glLedger;
        private MainCheckRegisterTable checkRegister;
        private List<LedgerDetailsTable> glLedgerDetails;
        private MainVendorTable vendor;
        private JournalTable journal;
        /// <summary>
        /// Module name shown in the window title after "Add a New " or "View ".
        /// </summary>
        private String moduleCheck;

        private IContainer components;
        private C1.Win.C1Input.C1TextBox txtCheckNumber;
        private C1.Win.C1Input.C1TextBox txtEntryDescription;
        private C1.Win.C1Input.C1DateEdit dateEditDate;
        private Label lblEntryDescription;
        private Label lblCheckNumber;
        private Label lblJournalNumber;
        private Label lblVendorCodeAndDesc;
        private Label lblDate;
        private Label lblCredit;
        private Label lblDebit;
        private C1.Win.C1Input.C1Button btnDebitDelete;
        private C1.Win.C1FlexGrid.C1FlexGrid grdDebit;
        private C1.Win.C1Input.C1Button btnCreditDelete;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCredit;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelAddNewGlEntries;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1TextBox txtJournal;
        private C1.Win.C1Input.C1TextBox txtVendorDescription;
        private C1.Win.C1Input.C1TextBox txtVendorCode;
        private Label lblCreditTotal;
        private Label lblDebitTotal;
        private C1.Win.C1Input.C1TextBox txtDebitAmount;
        private C1.Win.C1Input.C1TextBox txtCreditAmount;
        private C1.Win.C1Input.C1CheckBox chkBoxClearedBank;

        public frmAddNewGLEntryDisplayOnly()
        {
            glc = null;
            glLedger = null;
            checkRegister = null;
            glLedgerDetails = null;
            vendor = null;
            journal = null;
            moduleCheck = String.Empty;
            components = null;

            InitializeComponent();
        }

        /// <summary>
        /// The calls must run in this order. InitializeComponent creates the controls the later
        /// steps write to. initData fills the fields that initForm and fillGLGrids read.
        /// disableControllers runs last, after every value is in place.
        /// </summary>
        public frmAddNewGLEntryDisplayOnly(Int64 idLedger, string module)
        {
            glc = null;
            glLedger = null;
            checkRegister = null;
            glLedgerDetails = null;
            vendor = null;
            journal = null;
            moduleCheck = String.Empty;
            components = null;

            moduleCheck = module;

            InitializeComponent();
            initData(idLedger);
            initForm();
            fillGLGrids();
            disableControllers();
        }

        /// <summary>
        /// If populateLedger returns null, the detail, check register, vendor and journal lookups
        /// are skipped and those fields stay null.
        /// </summary>
        private void initData(Int64 idLedger)
        {
            glc = new GLController();
            glLedger = glc.populateLedger(idLedger);
            if (glLedger != null)
            {
                glLedgerDetails = glc.populateLedgerDetailsByIdLedger(idLedger);
                checkRegister = glc.populateMainCheckRegister(glLedger.idMainCheckRegister);
                vendor = glc.populateMainVendors(glLedger.idVendor);
                journal = glc.populateJournal(glLedger.idJournal);
            }
        }
        
        private void initForm()
        {
            chkBoxClearedBank.Checked = false;
            dateEditDate.Value = glLedger.entryDate;

            txtCheckNumber.Text = glLedger.checkNumber;
            // An empty check number picks the "Add a New" title. For example, with module "Check"
            // and check number "1050", the title becomes "View Check".
            if (txtCheckNumber.Text == String.Empty) this.Text = "Add a New " + moduleCheck;
            else this.Text = "View " + moduleCheck;

            // Find returns the first detail marked cleared, or null. So a single cleared line
            // among several is enough to tick the box.
            LedgerDetailsTable cleared = glLedgerDetails.Find(delegate(LedgerDetailsTable i) { return i.cleared; });
            if (cleared != null) chkBoxClearedBank.Checked = true;

            if (vendor != null)
            {
                txtVendorCode.Text = vendor.vendorID;
                txtVendorDescription.Text = vendor.vendorName;
            }
            else
            {
                txtVendorDescription.Text = glLedger.vendorItemDesc;
            }           

            txtEntryDescription.Text = glLedger.additionalEntryDesc;

            txtJournal.Text = journal.journalID;
        }

        private void disableControllers()
        {
            dateEditDate.Enabled = false;
            txtCheckNumber.Enabled = false;
            txtVendorCode.Enabled = false;
            txtVendorDescription.Enabled = false;
            txtVendorDescription.Enabled = false;
            txtEntryDescription.Enabled = false;
            txtJournal.Enabled = false;
        }

        /// <summary>
        /// Cells are addressed by the column keys "accountNumber", "accountDesc",
        /// "debitCreditAmount" and "departmentCode", which come from the ColumnInfo resource
        /// strings loaded in InitializeComponent.
        /// </summary>
        private void fillGLGrids()
        {
            ChartOfAccountsTable ChartOfAccountsTable = null;
            MainDepartmentsTable MainDepartmentsTable = null;

            // Each grid starts with Rows.Count = 2, so row index 1 already exists. Only the second
            // and later matching details add a row. For example, three debit lines fill rows 1, 2
            // and 3 with two Rows.Add calls.
            int i = 1;

            //FILL DEBIT
            txtDebitAmount.Text = this.glLedger.totalAmount.ToString("c");
            txtDebitAmount.Enabled = false;

            foreach (LedgerDetailsTable GLDetailsTable in glLedgerDetails)
            {
                if (!GLDetailsTable.credit)
                {
                    ChartOfAccountsTable = glc.populateChartOfAccounts(GLDetailsTable.idAccount);

                    if (i > 1) grdDebit.Rows.Add();
                    grdDebit[i, "accountNumber"] = ChartOfAccountsTable.accountNumber.ToString();
                    grdDebit[i, "accountDesc"] = ChartOfAccountsTable.accountName.ToString();
                    grdDebit[i, "debitCreditAmount"] = GLDetailsTable.amount.ToString("c");
                    MainDepartmentsTable = glc.populateMainDepartments(GLDetailsTable.idDepartment);
                    // The department cell is written only when departmentID is non-null; otherwise
                    // it keeps whatever the grid holds.
                    if (MainDepartmentsTable.departmentID != null) grdDebit[i, "departmentCode"] = MainDepartmentsTable.departmentID.ToString();
                    i++;
                }
            }

            //FILL CREDIT
            txtCreditAmount.Text = this.glLedger.totalAmount.ToString("c");
            txtCreditAmount.Enabled = false;

            // The row counter is reset so credit lines start at row 1 of their own grid.
            i = 1;
            foreach (LedgerDetailsTable GLDetailsTable in glLedgerDetails)
            {
                if (GLDetailsTable.credit)
                {
                    ChartOfAccountsTable = glc.populateChartOfAccounts(GLDetailsTable.idAccount);

                    if (i > 1) grdCredit.Rows.Add();
                    grdCredit[i, "accountNumber"] = ChartOfAccountsTable.accountNumber.ToString();
                    grdCredit[i, "accountDesc"] = ChartOfAccountsTable.accountName.ToString();
                    grdCredit[i, "debitCreditAmount"] = GLDetailsTable.amount.ToString("c");
                    MainDepartmentsTable = glc.populateMainDepartments(GLDetailsTable.idDepartment);
                    if (MainDepartmentsTable.departmentID != null) grdCredit[i, "departmentCode"] = MainDepartmentsTable.departmentID.ToString();
                    i++;
                }
            }
        }

        /// <summary>
        /// btnOk is created disabled in InitializeComponent, so Close is the usual way out.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The dateEditDate value set here is a design-time placeholder that initForm replaces with
        /// the ledger's entry date.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmAddNewGLEntryDisplayOnly));
            this.txtCheckNumber = new C1.Win.C1Input.C1TextBox();
            this.txtEntryDescription = new C1.Win.C1Input.C1TextBox();
            this.dateEditDate = new C1.Win.C1Input.C1DateEdit();
            this.lblEntryDescription = new Label();
            this.lblCheckNumber = new Label();
            this.lblJournalNumber = new Label();
            this.lblVendorCodeAndDesc = new Label();
            this.lblDate = new Label();
            this.lblCredit = new Label();
            this.lblDebit = new Label();
            this.btnDebitDelete = new C1.Win.C1Input.C1Button();
            this.grdDebit = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnCreditDelete = new C1.Win.C1Input.C1Button();
            this.grdCredit = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.inputPanelAddNewGlEntries = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.txtJournal = new C1.Win.C1Input.C1TextBox();
            this.txtVendorDescription = new C1.Win.C1Input.C1TextBox();
            this.txtVendorCode = new C1.Win.C1Input.C1TextBox();
            this.lblCreditTotal = new Label();
            this.lblDebitTotal = new Label();
            this.txtDebitAmount = new C1.Win.C1Input.C1TextBox();
            this.txtCreditAmount = new C1.Win.C1Input.C1TextBox();
            this.chkBoxClearedBank = new C1.Win.C1Input.C1CheckBox();
            ((ISupportInitialize)(this.txtCheckNumber)).BeginInit();
            ((ISupportInitialize)(this.txtEntryDescription)).BeginInit();
            ((ISupportInitialize)(this.dateEditDate)).BeginInit();
            ((ISupportInitialize)(this.grdDebit)).BeginInit();
            ((ISupportInitialize)(this.grdCredit)).BeginInit();
            ((ISupportInitialize)(this.inputPanelAddNewGlEntries)).BeginInit();
            ((ISupportInitialize)(this.txtJournal)).BeginInit();
            ((ISupportInitialize)(this.txtVendorDescription)).BeginInit();
            ((ISupportInitialize)(this.txtVendorCode)).BeginInit();
            ((ISupportInitialize)(this.txtDebitAmount)).BeginInit();
            ((ISupportInitialize)(this.txtCreditAmount)).BeginInit();
            this.SuspendLayout();
            // 
            // txtCheckNumber
            // 
            this.txtCheckNumber.AutoSize = false;
            this.txtCheckNumber.BorderStyle = BorderStyle.FixedSingle;
            this.txtCheckNumber.Location = new Point(173, 43);
            this.txtCheckNumber.Name = "txtCheckNumber";
            this.txtCheckNumber.Size = new Size(102, 20);
            this.txtCheckNumber.TabIndex = 123;
            this.txtCheckNumber.Tag = null;
            this.txtCheckNumber.TextDetached = true;
            this.txtCheckNumber.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtEntryDescription
            // 
            this.txtEntryDescription.AutoSize = false;
            this.txtEntryDescription.BackColor = Color.White;
            this.txtEntryDescription.BorderStyle = BorderStyle.FixedSingle;
            this.txtEntryDescription.Location = new Point(173, 118);
            this.txtEntryDescription.Name = "txtEntryDescription";
            this.txtEntryDescription.Size = new Size(470, 20);
            this.txtEntryDescription.TabIndex = 127;
            this.txtEntryDescription.Tag = null;
            this.txtEntryDescription.TextDetached = true;
            this.txtEntryDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateEditDate
            // 
            this.dateEditDate.AutoSize = false;
            this.dateEditDate.BackColor = Color.White;
            this.dateEditDate.BorderStyle = BorderStyle.FixedSingle;
            this.dateEditDate.Calendar.Font = new Font(SystemFonts.DefaultFont.FontFamily, 8F);
            this.dateEditDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.dateEditDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEditDate.DisplayFormat.EmptyAsNull = true;
            this.dateEditDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateEditDate.EditFormat.EmptyAsNull = true;
            this.dateEditDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateEditDate.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.dateEditDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEditDate.Location = new Point(173, 18);
            this.dateEditDate.Name = "dateEditDate";
            this.dateEditDate.Size = new Size(102, 20);
            this.dateEditDate.TabIndex = 122;
            this.dateEditDate.Tag = null;
            this.dateEditDate.Value = new DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEditDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEditDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblEntryDescription
            // 
            this.lblEntryDescription.BackColor = Color.Transparent;
            this.lblEntryDescription.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblEntryDescription.Location = new Point(36, 118);
            this.lblEntryDescription.Name = "lblEntryDescription";
            this.lblEntryDescription.Size = new Size(151, 20);
            this.lblEntryDescription.TabIndex = 132;
            this.lblEntryDescription.Text = "Entry Description";
            this.lblEntryDescription.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblCheckNumber
            // 
            this.lblCheckNumber.BackColor = Color.Transparent;
            this.lblCheckNumber.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblCheckNumber.Location = new Point(34, 43);
            this.lblCheckNumber.Name = "lblCheckNumber";
            this.lblCheckNumber.Size = new Size(115, 20);
            this.lblCheckNumber.TabIndex = 129;
            this.lblCheckNumber.Text = "Check Number";
            this.lblCheckNumber.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblJournalNumber
            // 
            this.lblJournalNumber.BackColor = Color.Transparent;
            this.lblJournalNumber.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblJournalNumber.Location = new Point(34, 93);
            this.lblJournalNumber.Name = "lblJournalNumber";
            this.lblJournalNumber.Size = new Size(136, 20);
            this.lblJournalNumber.TabIndex = 131;
            this.lblJournalNumber.Text = "Journal";
            this.lblJournalNumber.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblVendorCodeAndDesc
            // 
            this.lblVendorCodeAndDesc.BackColor = Color.Transparent;
            this.lblVendorCodeAndDesc.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblVendorCodeAndDesc.Location = new Point(34, 68);
            this.lblVendorCodeAndDesc.Name = "lblVendorCodeAndDesc";
            this.lblVendorCodeAndDesc.Size = new Size(203, 20);
            this.lblVendorCodeAndDesc.TabIndex = 130;
            this.lblVendorCodeAndDesc.Text = "Vendor";
            this.lblVendorCodeAndDesc.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblDate
            // 
            this.lblDate.BackColor = Color.Transparent;
            this.lblDate.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblDate.Location = new Point(34, 18);
            this.lblDate.Name = "lblDate";
            this.lblDate.Size = new Size(80, 20);
            this.lblDate.TabIndex = 128;
            this.lblDate.Text = "Date";
            this.lblDate.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblCredit
            // 
            this.lblCredit.BackColor = Color.Transparent;
            this.lblCredit.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Bold, GraphicsUnit.Point);
            this.lblCredit.Location = new Point(66, 389);
            this.lblCredit.Name = "lblCredit";
            this.lblCredit.Size = new Size(83, 20);
            this.lblCredit.TabIndex = 146;
            this.lblCredit.Text = "Credit";
            this.lblCredit.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // lblDebit
            // 
            this.lblDebit.BackColor = Color.Transparent;
            this.lblDebit.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Bold, GraphicsUnit.Point);
            this.lblDebit.Location = new Point(68, 196);
            this.lblDebit.Name = "lblDebit";
            this.lblDebit.Size = new Size(57, 20);
            this.lblDebit.TabIndex = 145;
            this.lblDebit.Text = "Debit";
            this.lblDebit.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // btnDebitDelete
            // 
            this.btnDebitDelete.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnDebitDelete.BackColor = Color.Transparent;
            this.btnDebitDelete.FlatAppearance.BorderSize = 0;
            this.btnDebitDelete.FlatStyle = FlatStyle.Flat;
            this.btnDebitDelete.Image = WindowsApplication_GL.Properties.Resources._24;
            this.btnDebitDelete.Location = new Point(36, 193);
            this.btnDebitDelete.Name = "btnDebitDelete";
            this.btnDebitDelete.Size = new Size(29, 22);
            this.btnDebitDelete.TabIndex = 140;
            this.btnDebitDelete.TabStop = false;
            this.btnDebitDelete.TextAlign = ContentAlignment.MiddleRight;
            this.btnDebitDelete.UseVisualStyleBackColor = true;
            // 
            // grdDebit
            // 
            this.grdDebit.AllowAddNew = true;
            this.grdDebit.AllowDelete = true;
            this.grdDebit.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdDebit.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdDebit.AutoGenerateColumns = false;
            this.grdDebit.BackColor = Color.White;
            this.grdDebit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdDebit.ColumnInfo = resources.GetString("grdDebit.ColumnInfo");
            this.grdDebit.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw;
            this.grdDebit.ExtendLastCol = true;
            this.grdDebit.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdDebit.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F);
            this.grdDebit.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdDebit.Location = new Point(38, 219);
            this.grdDebit.Name = "grdDebit";
            this.grdDebit.Rows.Count = 2;
            this.grdDebit.Rows.DefaultSize = 20;
            this.grdDebit.ScrollBars = ScrollBars.Vertical;
            this.grdDebit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdDebit.ShowCursor = true;
            this.grdDebit.Size = new Size(664, 104);
            this.grdDebit.StyleInfo = resources.GetString("grdDebit.StyleInfo");
            this.grdDebit.TabIndex = 135;
            this.grdDebit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnCreditDelete
            // 
            this.btnCreditDelete.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnCreditDelete.BackColor = Color.Transparent;
            this.btnCreditDelete.FlatAppearance.BorderSize = 0;
            this.btnCreditDelete.FlatStyle = FlatStyle.Flat;
            this.btnCreditDelete.Image = WindowsApplication_GL.Properties.Resources._24;
            this.btnCreditDelete.Location = new Point(33, 388);
            this.btnCreditDelete.Name = "btnCreditDelete";
            this.btnCreditDelete.Size = new Size(29, 22);
            this.btnCreditDelete.TabIndex = 142;
            this.btnCreditDelete.TabStop = false;
            this.btnCreditDelete.TextAlign = ContentAlignment.MiddleRight;
            this.btnCreditDelete.UseVisualStyleBackColor = true;
            // 
            // grdCredit
            // 
            this.grdCredit.AllowAddNew = true;
            this.grdCredit.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdCredit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdCredit.ColumnInfo = resources.GetString("grdCredit.ColumnInfo");
            this.grdCredit.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw;
            this.grdCredit.ExtendLastCol = true;
            this.grdCredit.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            this.grdCredit.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F);
            this.grdCredit.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdCredit.Location = new Point(36, 415);
            this.grdCredit.Name = "grdCredit";
            this.grdCredit.Rows.Count = 2;
            this.grdCredit.Rows.DefaultSize = 20;
            this.grdCredit.ScrollBars = ScrollBars.Vertical;
            this.grdCredit.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCredit.Size = new Size(667, 104);
            this.grdCredit.StyleInfo = resources.GetString("grdCredit.StyleInfo");
            this.grdCredit.TabIndex = 136;
            this.grdCredit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // inputPanelAddNewGlEntries
            // 
            this.inputPanelAddNewGlEntries.BackColor = Color.Transparent;
            this.inputPanelAddNewGlEntries.BorderColor = Color.Gainsboro;
            this.inputPanelAddNewGlEntries.BorderThickness = 1;
            this.inputPanelAddNewGlEntries.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F);
            this.inputPanelAddNewGlEntries.Location = new Point(12, 176);
            this.inputPanelAddNewGlEntries.Name = "inputPanelAddNewGlEntries";
            this.inputPanelAddNewGlEntries.Size = new Size(732, 431);
            this.inputPanelAddNewGlEntries.TabIndex = 147;
            this.inputPanelAddNewGlEntries.TabStop = false;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.btnClose.Location = new Point(593, 542);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(110, 35);
            this.btnClose.TabIndex = 149;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnOk.Enabled = false;
            this.btnOk.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.btnOk.Location = new Point(469, 542);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(110, 35);
            this.btnOk.TabIndex = 148;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            // 
            // txtJournal
            // 
            this.txtJournal.AutoSize = false;
            this.txtJournal.BorderStyle = BorderStyle.FixedSingle;
            this.txtJournal.Location = new Point(173, 94);
            this.txtJournal.Name = "txtJournal";
            this.txtJournal.Size = new Size(124, 18);
            this.txtJournal.TabIndex = 153;
            this.txtJournal.Tag = null;
            this.txtJournal.TextDetached = true;
            this.txtJournal.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtVendorDescription
            // 
            this.txtVendorDescription.AutoSize = false;
            this.txtVendorDescription.BorderStyle = BorderStyle.FixedSingle;
            this.txtVendorDescription.Location = new Point(304, 69);
            this.txtVendorDescription.Name = "txtVendorDescription";
            this.txtVendorDescription.Size = new Size(339, 18);
            this.txtVendorDescription.TabIndex = 152;
            this.txtVendorDescription.Tag = null;
            this.txtVendorDescription.TextDetached = true;
            this.txtVendorDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtVendorCode
            // 
            this.txtVendorCode.AutoSize = false;
            this.txtVendorCode.BorderStyle = BorderStyle.FixedSingle;
            this.txtVendorCode.Location = new Point(173, 69);
            this.txtVendorCode.Name = "txtVendorCode";
            this.txtVendorCode.Size = new Size(124, 18);
            this.txtVendorCode.TabIndex = 151;
            this.txtVendorCode.Tag = null;
            this.txtVendorCode.TextDetached = true;
            this.txtVendorCode.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblCreditTotal
            // 
            this.lblCreditTotal.BackColor = Color.Transparent;
            this.lblCreditTotal.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblCreditTotal.Location = new Point(501, 392);
            this.lblCreditTotal.Name = "lblCreditTotal";
            this.lblCreditTotal.Size = new Size(122, 18);
            this.lblCreditTotal.TabIndex = 156;
            this.lblCreditTotal.Text = "Credit Total";
            this.lblCreditTotal.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblDebitTotal
            // 
            this.lblDebitTotal.BackColor = Color.Transparent;
            this.lblDebitTotal.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.lblDebitTotal.ImageAlign = ContentAlignment.BottomCenter;
            this.lblDebitTotal.Location = new Point(499, 198);
            this.lblDebitTotal.Name = "lblDebitTotal";
            this.lblDebitTotal.Size = new Size(122, 18);
            this.lblDebitTotal.TabIndex = 158;
            this.lblDebitTotal.Text = "Debit Total";
            this.lblDebitTotal.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // txtDebitAmount
            // 
            this.txtDebitAmount.AutoSize = false;
            this.txtDebitAmount.BorderStyle = BorderStyle.FixedSingle;
            this.txtDebitAmount.Location = new Point(617, 198);
            this.txtDebitAmount.Name = "txtDebitAmount";
            this.txtDebitAmount.Size = new Size(86, 20);
            this.txtDebitAmount.TabIndex = 160;
            this.txtDebitAmount.Tag = null;
            this.txtDebitAmount.TextDetached = true;
            this.txtDebitAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtCreditAmount
            // 
            this.txtCreditAmount.AutoSize = false;
            this.txtCreditAmount.BorderStyle = BorderStyle.FixedSingle;
            this.txtCreditAmount.Location = new Point(616, 392);
            this.txtCreditAmount.Name = "txtCreditAmount";
            this.txtCreditAmount.Size = new Size(86, 20);
            this.txtCreditAmount.TabIndex = 161;
            this.txtCreditAmount.Tag = null;
            this.txtCreditAmount.TextDetached = true;
            this.txtCreditAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxClearedBank
            // 
            this.chkBoxClearedBank.BackColor = Color.Transparent;
            this.chkBoxClearedBank.BorderStyle = BorderStyle.None;
            this.chkBoxClearedBank.Enabled = false;
            this.chkBoxClearedBank.Font = new Font(SystemFonts.DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point);
            this.chkBoxClearedBank.ForeColor = Color.Black;
            this.chkBoxClearedBank.Location = new Point(492, 18);
            this.chkBoxClearedBank.Name = "chkBoxClearedBank";
            this.chkBoxClearedBank.Padding = new Padding(1);
            this.chkBoxClearedBank.Size = new Size(151, 20);
            this.chkBoxClearedBank.TabIndex = 163;
            this.chkBoxClearedBank.TabStop = false;
            this.chkBoxClearedBank.Text = "Cleared Bank";
            this.chkBoxClearedBank.UseVisualStyleBackColor = false;
            this.chkBoxClearedBank.Value = null;
            this.chkBoxClearedBank.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmAddNewGLEntryDisplayOnly
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new Size(758, 633);
            this.Controls.Add(this.chkBoxClearedBank);
            this.Controls.Add(this.txtCreditAmount);
            this.Controls.Add(this.txtDebitAmount);
            this.Controls.Add(this.lblDebitTotal);
            this.Controls.Add(this.lblCreditTotal);
            this.Controls.Add(this.txtJournal);
            this.Controls.Add(this.txtVendorDescription);
            this.Controls.Add(this.txtVendorCode);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.lblCredit);
            this.Controls.Add(this.lblDebit);
            this.Controls.Add(this.btnDebitDelete);
            this.Controls.Add(this.grdDebit);
            this.Controls.Add(this.btnCreditDelete);
            this.Controls.Add(this.grdCredit);
            this.Controls.Add(this.txtCheckNumber);
            this.Controls.Add(this.txtEntryDescription);
            this.Controls.Add(this.dateEditDate);
            this.Controls.Add(this.lblEntryDescription);
            this.Controls.Add(this.lblCheckNumber);
            this.Controls.Add(this.lblJournalNumber);
            this.Controls.Add(this.lblVendorCodeAndDesc);
            this.Controls.Add(this.lblDate);
            this.Controls.Add(this.inputPanelAddNewGlEntries);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAddNewGLEntryDisplayOnly";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            ((ISupportInitialize)(this.txtCheckNumber)).EndInit();
            ((ISupportInitialize)(this.txtEntryDescription)).EndInit();
            ((ISupportInitialize)(this.dateEditDate)).EndInit();
            ((ISupportInitialize)(this.grdDebit)).EndInit();
            ((ISupportInitialize)(this.grdCredit)).EndInit();
            ((ISupportInitialize)(this.inputPanelAddNewGlEntries)).EndInit();
            ((ISupportInitialize)(this.txtJournal)).EndInit();
            ((ISupportInitialize)(this.txtVendorDescription)).EndInit();
            ((ISupportInitialize)(this.txtVendorCode)).EndInit();
            ((ISupportInitialize)(this.txtDebitAmount)).EndInit();
            ((ISupportInitialize)(this.txtCreditAmount)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
