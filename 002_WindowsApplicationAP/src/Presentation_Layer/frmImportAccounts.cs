/*
 * Lets the user pick another company's database stored next to the current one, shows its group
 * and posting chart of accounts as a tree in the grid, and copies them into the current company.
 * The constructor builds the company list once. Committing a selection, or pressing Enter, clears
 * the grid and reloads that company's accounts through the shared controller, keeping the raw
 * lists in fields. Save writes exactly those last-loaded lists, then either opens the ledger
 * settings dialog or stores a year-end month of 12 with a matching close record, and closes the
 * form with OK.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using System.Collections.Generic;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmImportAccounts : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Appended after each company folder by buildConnectionString, so every candidate company
        /// must keep its database under this same file name.
        /// </summary>
        private const String sica = "MyDatabase.sdf;password=<database-password>";

        /// <summary>
        /// Raw lists from the last company shown; saveCOAs writes these, so what is saved is always
        /// what was last loaded into the grid.
        /// </summary>
        private List<GroupChartOfAccounts> importedGroupCOAs = null;
        private List<ChartOfAccounts> importedCOAs = null;
        /// <summary>
        /// Bound as the combo's data source, so a combo SelectedIndex indexes straight into this
        /// list.
        /// </summary>
        private List<CreateCOATable> companies = null;
        /// <summary>
        /// Created in initCmbBusinessId and reused by every later load and save, so that method
        /// must run before view or saveCOAs.
        /// </summary>
        private APController apc = null;
        /// <summary>
        /// Set only in the No branch of btnSave_Click and read by saveYearEndClose, which must
        /// therefore run after it.
        /// </summary>
        private GLSetup glSetup = null;

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblCOA;
        private C1.Win.C1List.C1Combo cmbBusinessId;
        private System.Windows.Forms.Label lblPleaseSelect;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCOAs;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;

        public frmImportAccounts()
        {
            InitializeComponent();
            initData();
        }
        
        /// <summary>
        /// This function is used to initialize all our data
        /// </summary>
        private void initData()
        {            
            initCmbBusinessId();
            cmbBusinessId.Select();
        }

        private String buildConnectionString(String folderName)
        {
            return "Data Source=" + folderName + @"\" + sica;
        }

        private void initCmbBusinessId()
        {
            // folder2 is the current company's own folder; the exact string compare below skips
            // it, so it only matches when the directory path has the same form.
            String folder = APGlobalVariables.dataPath;
            String folder2 = APGlobalVariables.dataPath + APGlobalVariables.companyId;
            String ss = String.Empty;
            companies = new List<CreateCOATable>();
            CreateCOATable company = null;
            MainBusinessInfo mbi = null;
            apc = new APController();
            String[] dirs = System.IO.Directory.GetDirectories(folder);

            foreach (String dir in dirs)
            {
                if (dir != folder2)
                {
                    // A subfolder is listed only if it holds the database file and its business
                    // info loads as non-null; other folders are silently skipped.
                    if (System.IO.File.Exists(dir + @"\MyDatabase.sdf"))
                    {
                        company = new CreateCOATable();
                        company.connectionString = buildConnectionString(dir);
                        mbi = apc.PopulateMainBusinessInfo(company.connectionString);

                        if (mbi != null)
                        {
                            company.BusinessID = mbi.businessID;
                            company.BusinessName = mbi.businessName;
                            companies.Add(company);
                        }
                    }
                }
            }

            cmbBusinessId.DataSource = companies;
            // The connection string stays in the bound objects for view() but is hidden from the
            // drop-down.
            cmbBusinessId.Splits[0].DisplayColumns["connectionString"].Visible = false;
            cmbBusinessId.Splits[0].DisplayColumns["BusinessID"].AllowSizing = true;
            cmbBusinessId.Splits[0].DisplayColumns["BusinessName"].AllowSizing = true;
            cmbBusinessId.DisplayMember = "BusinessName";
            cmbBusinessId.ColumnHeaders = true;
            cmbBusinessId.ExtendRightColumn = true;
            cmbBusinessId.DropDownWidth = 300;
        }

        /// <summary>
        /// This is just to initialize the settings so that we could do tree
        /// </summary>
        private void initSettingsForTree()
        {
            // Column 0 carries the tree lines, so node levels set in displayGrid show as
            // indentation there.
            grdCOAs.Tree.Column = 0;
            grdCOAs.Tree.Style = TreeStyleFlags.Complete;
            grdCOAs.AllowMerging = AllowMergingEnum.FixedOnly;
                        
            CellStyle cs = grdCOAs.Styles.Normal;
            cs.TextAlign = TextAlignEnum.LeftCenter;            
        }

        /// <summary>
        /// This is to show the chart of accounts.
        /// </summary>
        private void showChartOfAccounts(ImportAccountOptions options)
        {
            List<ChartAccountDataTransfer> chartOfAccounts = new List<ChartAccountDataTransfer>();
            chartOfAccounts = importAccounts(options);            

            displayGrid(chartOfAccounts);
        }

        /// <summary>
        /// This is the main function to show all the data in the grid
        /// </summary>
        private void showDataInGrid(ImportAccountOptions options)
        {
            showChartOfAccounts(options);
        }

        /// <summary>
        /// This function gets the list of group chart of accounts and chart of accounts
        /// then we create class chartaccountdatatransfer to hold the necessary information to
        /// build the tree node. Finally, the list of data is sorted based on the Account number.
        /// Return type: List<ChartAccountDataTransfer>
        /// </summary>
        /// <param name="options"></param>
        private List<ChartAccountDataTransfer> importAccounts(ImportAccountOptions options)
        {
            // Both lists are replaced on every load, so switching companies discards the previous
            // company's data.
            importedGroupCOAs = new List<GroupChartOfAccounts>();
            importedCOAs = new List<ChartOfAccounts>();
            importedGroupCOAs = apc.PopulateGroupChartOfAccounts(options.connectionString);
            importedCOAs = apc.PopulateChartOfAccounts(options.connectionString);

            List<ChartAccountDataTransfer> chartOfAccounts = new List<ChartAccountDataTransfer>();

            ChartAccountDataTransfer cadt = null;            
            // Each group record yields two rows: this loop adds its header (or subgroup) row, and
            // the next loop adds its total (or subtotal) row. With n groups and m accounts the
            // result holds 2n + m entries.
            for (int i = 0; i < importedGroupCOAs.Count; i++)
            {
                cadt = new ChartAccountDataTransfer();
                cadt.account = importedGroupCOAs[i].headerAccount;
                cadt.accountName = importedGroupCOAs[i].headerName;
                cadt.consThru = importedGroupCOAs[i].consolidateThru;
                cadt.subGroup = importedGroupCOAs[i].subGroup;
                
                    if (cadt.subGroup) cadt.type = "subgroup"; else cadt.type = "header"; 

                chartOfAccounts.Add(cadt);
            }

            for (int i = 0; i < importedGroupCOAs.Count; i++)
            {
                cadt = new ChartAccountDataTransfer();
                cadt.account = importedGroupCOAs[i].totalAccount;
                cadt.accountName = importedGroupCOAs[i].totalName;
                cadt.consThru = importedGroupCOAs[i].consolidateThru;
                cadt.subGroup = importedGroupCOAs[i].subGroup;

                if (cadt.subGroup) cadt.type = "subtotal"; else cadt.type = "total";

                chartOfAccounts.Add(cadt);
            }

            for (int i = 0; i < importedCOAs.Count; i++)
            {
                cadt = new ChartAccountDataTransfer();
                cadt.account = importedCOAs[i].accountNumber;
                cadt.accountName = importedCOAs[i].accountName;
                cadt.consThru = importedCOAs[i].accountConsolidateThru;
                cadt.idGroup = importedCOAs[i].idGroup;
                // idGroup decides the section: 13 or higher gives a "bs" type, 12 or lower a "pl"
                // type; inactive accounts get the "other" suffix. Example: an inactive account
                // with idGroup 5 becomes "pl account other".
                if (importedCOAs[i].accountActive)
                    cadt.type = (cadt.idGroup > 12) ? "bs account" : "pl account";
                else
                    cadt.type = (cadt.idGroup > 12) ? "bs account other" : "pl account other"; 

                chartOfAccounts.Add(cadt);
            }
            
            // OrderBy is a stable sort, so entries with equal account values keep their insertion
            // order: headers, then totals, then posting accounts.
            chartOfAccounts = chartOfAccounts.OrderBy(i => i.account).ToList();
            return chartOfAccounts;
        }        
        
        public void setNode(int rowCount, ChartAccountDataTransfer coa)
        {
            grdCOAs[rowCount, "account"] = coa.account;
            grdCOAs[rowCount, "name"] = coa.accountName;
            // A consThru of 0 is shown as an empty cell rather than a zero.
            if (coa.consThru != 0)            
                grdCOAs[rowCount, "consThru"] = coa.consThru;            
            else            
                grdCOAs[rowCount, "consThru"] = "";
                        
            grdCOAs[rowCount, "type"] = coa.type;
            grdCOAs[rowCount, "id"] = coa.id;
            grdCOAs[rowCount, "idGroup"] = coa.idGroup;
        }

        /// <summary>
        /// This is to display all the necessary data in the grid based on specific options
        /// and connection string
        /// </summary>
        public void displayGrid(List<ChartAccountDataTransfer> coaList)
        {
            // Row 0 is the fixed header row, so data rows start at 1; rowCount must stay in step
            // with the rows AddNode appends.
            int rowCount = 1;
            grdCOAs.Redraw = false;
            foreach (ChartAccountDataTransfer coa in coaList)                                    
            {
                // Every type built by importAccounts matches one of these four branches, so each
                // entry adds one row. Node levels: headers 0, totals 1, active accounts 2 (then
                // shown at level 1), inactive accounts 3.
                if (coa.type == "header" || coa.type == "subgroup")                
                {
                    grdCOAs.Rows.AddNode(0);
                    setNode(rowCount, coa);
                    grdCOAs.Rows[rowCount].StyleNew.BackColor = Color.NavajoWhite;
                }
                else if(coa.type == "total" || coa.type == "subtotal")                
                {
                    grdCOAs.Rows.AddNode(1);
                    setNode(rowCount, coa);
                    grdCOAs.Rows[rowCount].StyleNew.BackColor = Color.PapayaWhip;
                }                
                else if (coa.type == "bs account" ||  coa.type == "pl account")
                {
                    grdCOAs.Rows.AddNode(2);
                    grdCOAs.Rows[rowCount].Node.Level = 1;
                    setNode(rowCount, coa);
                    grdCOAs.Rows[rowCount].StyleNew.BackColor = Color.PeachPuff;
                }
                else if (coa.type == "bs account other" || coa.type == "pl account other")
                {
                    // Changes the shared object in place, so the grid shows inactive accounts with
                    // the same type text as active ones; only their level and colour tell them
                    // apart.
                    coa.type = (coa.type == "bs account other") ? "bs account" : "pl account";
                    grdCOAs.Rows.AddNode(3);
                    setNode(rowCount, coa);
                    grdCOAs.Rows[rowCount].StyleNew.BackColor = Color.PapayaWhip;
                }       
                rowCount++;
            }
            grdCOAs.Redraw = true;
        }

        public void clearGrid()
        {
            // The count is taken before the loop because it shrinks with each removal; removing
            // row 1 each time leaves only the fixed header row.
            int i = grdCOAs.Rows.Count;
            grdCOAs.Redraw = false;
            for (int j = 1; j < i; j++)
            {
                grdCOAs.RemoveItem(1);
            }
            grdCOAs.Redraw = true;
        }
        #region EVENTS
        /// <summary>
        /// This is to select the connection string
        /// </summary>        
        private void cmbBusinessId_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                view();
                e.Handled = true;
            }
        }

        private void cmbBusinessId_SelectionChangeCommitted(object sender, EventArgs e)
        {
            view();            
        }

        private void view()
        {            
            // Returns without changing anything when nothing is selected or the list is empty.
            if (cmbBusinessId.SelectedIndex < 0 || cmbBusinessId.SelectedIndex >= companies.Count)
                return;
            ImportAccountOptions options = new ImportAccountOptions();            
            options.connectionString = companies[cmbBusinessId.SelectedIndex].connectionString;
            // The grid is cleared first so that a new selection replaces the previous rows instead
            // of adding to them.
            clearGrid();
            initSettingsForTree();
            showDataInGrid(options);
        }

        private void saveCOAs()
        {
            // The target ranges and group table are reset before the imported groups and then the
            // accounts are written, so existing entries are replaced rather than merged.
            apc.EmptyGLRangeOfAccounts();
            apc.ResetPKtoGLGroupChartOfAccounts();
            apc.SaveGLGroupChartOfAccounts(importedGroupCOAs);
            apc.SaveGLChartOfAccounts(importedCOAs);            
        }
        
        private void btnSave_Click(object sender, EventArgs e)
        {
            // A count of 1 means only the header row is present, so no company's accounts have
            // been loaded yet.
            if (grdCOAs.Rows.Count == 1)
            {
                MessageBox.Show("Please select a company that has chart of accounts.", "Information",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbBusinessId.Select();                
            }
            else
            {
                saveCOAs();
                DialogResult dr = MessageBox.Show("Imports are successful, would you like to configure " +
                    "General Ledger Settings?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dr == DialogResult.Yes)
                {
                    frmGLSetupInformationAndOptions glsione = new frmGLSetupInformationAndOptions();
                    glsione.ShowDialog();
                }
                else
                {
                    // Uses a new setup when none is stored; an id of 0 marks an unsaved record,
                    // which is inserted instead of updated.
                    glSetup = apc.PopulateGLSetup() ?? new GLSetup();
                    glSetup.businessYearEnd = "12";
                    if (glSetup.id == 0) apc.SaveGLSetup(glSetup); else apc.UpdateGLSetup(glSetup);
                    // Called after glSetup is assigned, because it reads businessYearEnd from that
                    // field.
                    saveYearEndClose();
                }
                this.DialogResult = DialogResult.OK;
                this.Close();
            }            
        }
        private void saveYearEndClose()
        {
            GLYearEndCloseTable yec = new GLYearEndCloseTable();
            // Month 12 gives the last day of December this year; any other month gives the last
            // day of that month next year. Example: in year Y with "12", the date is 31 December
            // Y.
            int intMonth = Int32.Parse(glSetup.businessYearEnd);
            if (intMonth == 12)
                yec.date = new DateTime(DateTime.Now.Year, intMonth, DateTime.DaysInMonth(DateTime.Now.Year, intMonth));
            else
                yec.date = new DateTime(DateTime.Now.Year + 1, intMonth, DateTime.DaysInMonth(DateTime.Now.Year + 1, intMonth));
            apc.SaveGLYearEndClose(yec);
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        #endregion

        protected override void Dispose(bool disposing)
        {
            // Only managed components are released when called from Dispose; the base class then
            // handles the form's own resources.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmImportAccounts));
            this.lblCOA = new System.Windows.Forms.Label();
            this.cmbBusinessId = new C1.Win.C1List.C1Combo();
            this.lblPleaseSelect = new System.Windows.Forms.Label();
            this.grdCOAs = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBusinessId)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).BeginInit();
            this.SuspendLayout();
            // 
            // lblCOA
            // 
            this.lblCOA.BackColor = System.Drawing.Color.Transparent;
            this.lblCOA.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCOA.Location = new System.Drawing.Point(24, 53);
            this.lblCOA.Name = "lblCOA";
            this.lblCOA.Size = new System.Drawing.Size(174, 22);
            this.lblCOA.TabIndex = 162;
            this.lblCOA.Text = "Chart of Accounts";
            // 
            // cmbBusinessId
            // 
            this.cmbBusinessId.AddItemSeparator = ';';
            this.cmbBusinessId.AutoCompletion = true;
            this.cmbBusinessId.AutoSize = false;
            this.cmbBusinessId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbBusinessId.Caption = "";
            this.cmbBusinessId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbBusinessId.ColumnHeaders = false;
            this.cmbBusinessId.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbBusinessId.ContentHeight = 16;
            this.cmbBusinessId.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbBusinessId.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbBusinessId.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbBusinessId.EditorBackColor = System.Drawing.Color.White;
            this.cmbBusinessId.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbBusinessId.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbBusinessId.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbBusinessId.Images"))));
            this.cmbBusinessId.Location = new System.Drawing.Point(381, 21);
            this.cmbBusinessId.MatchEntryTimeout = ((long)(2000));
            this.cmbBusinessId.MaxDropDownItems = ((short)(10));
            this.cmbBusinessId.MaxLength = 32767;
            this.cmbBusinessId.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbBusinessId.Name = "cmbBusinessId";
            this.cmbBusinessId.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbBusinessId.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbBusinessId.Size = new System.Drawing.Size(262, 20);
            this.cmbBusinessId.TabIndex = 160;
            this.cmbBusinessId.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbBusinessId.SelectionChangeCommitted += new System.EventHandler(this.cmbBusinessId_SelectionChangeCommitted);
            this.cmbBusinessId.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbBusinessId_KeyPress);
            this.cmbBusinessId.PropBag = resources.GetString("cmbBusinessId.PropBag");
            // 
            // lblPleaseSelect
            // 
            this.lblPleaseSelect.BackColor = System.Drawing.Color.Transparent;
            this.lblPleaseSelect.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPleaseSelect.Location = new System.Drawing.Point(27, 21);
            this.lblPleaseSelect.Name = "lblPleaseSelect";
            this.lblPleaseSelect.Size = new System.Drawing.Size(395, 20);
            this.lblPleaseSelect.TabIndex = 158;
            this.lblPleaseSelect.Text = "Please select the company to import from:";
            // 
            // grdCOAs
            // 
            this.grdCOAs.AllowEditing = false;
            this.grdCOAs.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdCOAs.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D;
            this.grdCOAs.ColumnInfo = resources.GetString("grdCOAs.ColumnInfo");
            this.grdCOAs.ExtendLastCol = true;
            this.grdCOAs.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdCOAs.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.grdCOAs.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never;
            this.grdCOAs.Location = new System.Drawing.Point(28, 74);
            this.grdCOAs.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.grdCOAs.Name = "grdCOAs";
            this.grdCOAs.Rows.Count = 1;
            this.grdCOAs.Rows.DefaultSize = 19;
            this.grdCOAs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdCOAs.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCOAs.Size = new System.Drawing.Size(615, 370);
            this.grdCOAs.StyleInfo = resources.GetString("grdCOAs.StyleInfo");
            this.grdCOAs.TabIndex = 155;
            this.grdCOAs.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(533, 459);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 166;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(417, 459);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 165;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // frmImportAccounts
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(674, 526);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.lblCOA);
            this.Controls.Add(this.cmbBusinessId);
            this.Controls.Add(this.lblPleaseSelect);
            this.Controls.Add(this.grdCOAs);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmImportAccounts";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Import Chart of Accounts";
            ((System.ComponentModel.ISupportInitialize)(this.cmbBusinessId)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
