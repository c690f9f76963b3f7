using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1FlexGrid;
using System.Xml.Serialization;
using System.IO;

namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// This class defines the form for selecting a general ledger chart of accounts template and saving it as 
    /// the client's chart of accounts.
    /// </summary>
    public class frmCreateCOAFromTemplates : C1.Win.C1Ribbon.C1RibbonForm
    {
        // Path to the COA Templates folder
        private string coaTemplatePath = APGlobalVariables.coaTemplatePath;

        // Application Controller
        private APController apc = null;

        // GL Setup object
        private GLSetup glSetup = null;

        #region CONSTRUCTORS

        /// <summary>
        /// Purpose: Default constructor 
        /// Description: The method initializes the form's components, the template combo box and the grid.
        /// </summary>
        public frmCreateCOAFromTemplates() : base()
        {
            // The grid stays empty until a template is picked, because the combo change event is
            // what fills it.
            InitializeComponent();
            init();
        }

        /// <summary>
        /// Purpose: Second constructor 
        /// Description: The method initializes the form's components, the template combo box and the grid.
        /// </summary>
        /// <param name="i">int</param>
        public frmCreateCOAFromTemplates(int i) : base()
        {
            // This constructor does the same setup as the default one.
            InitializeComponent();
            init();
        }
        #endregion CONSTRUCTORS

        #region USER FUNCTIONS

        /// <summary>
        /// The combo is filled before the grid is configured and focus is set, so the user can pick
        /// a template straight away.
        /// </summary>
        private void init()
        {
            // Initalize combo box
            initCmbCOATemplates();
            // Initialize flex grid
            initSettingsForTree();

            // Set focus to combo box
            cmbCOATemplates.Select();
        }

        /// <summary>
        /// Purpose: To initialize settings in the tree grid
        /// </summary>
        private void initSettingsForTree()
        {
            // Initialize tree settings of grid
            grdCOAs.Tree.Column = 0;
            // Lines connect parent and child nodes, and Symbols adds the expand and collapse
            // buttons.
            grdCOAs.Tree.Style = TreeStyleFlags.Lines | TreeStyleFlags.Symbols;

            // Let node rows spill into empty adjacent cells
            grdCOAs.AllowMerging = AllowMergingEnum.Nodes;

            // Change text alignment of grid cells
            CellStyle cHeaders = grdCOAs.Styles.Normal;
            // Normal is the base style for every cell, so this left-aligns the whole grid, not
            // just the headers.
            cHeaders.TextAlign = TextAlignEnum.LeftCenter;
        }

        /// <summary>
        /// Purpose: To populate the combo box based on a value list  
        /// </summary>
        private void initCmbCOATemplates()
        {
            // Define value list
            List<string> ListValues = new List<string>();
            // The order of these entries must match the index-to-file mapping in templateSelected.
            // Inserting or reordering an entry here shifts which XML file each label loads.
            ListValues.Add("1: Basic Construction");
            ListValues.Add("2: Tax Exempt Construction");
            ListValues.Add("3: Developer");
            ListValues.Add("4: Developer & Managemet");
            ListValues.Add("5: Developer & Fund Accounting");
            ListValues.Add("6: Management & Development");

            // Populate combo box based on value list
            cmbCOATemplates.DataSource = ListValues.ToArray();
        }

        /// <summary>
        /// Purpose: To read xml and store contents into a list of ChartAccountDataTransfer 
        /// </summary>
        /// <param name="xmlFileName">string</param>
        /// <returns>List of ChartAccountDataTransfer</returns>
        private List<ChartAccountDataTransfer> readXml(string xmlFileName)
        {
            // Create an instance of this specific type
            XmlSerializer serializer = new XmlSerializer(typeof(List<ChartAccountDataTransfer>));

            // Define fileName and path
            string fileName = coaTemplatePath + xmlFileName;

            // Read xml file
            FileStream fileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);

            // De-serialize current XML file
            List<ChartAccountDataTransfer> accounts = (List<ChartAccountDataTransfer>)serializer.Deserialize(fileStream);

            // Close up file
            fileStream.Close();

            return accounts;
        }

        /// <summary>
        /// Purpose: To determine the template selected 
        /// </summary>
        private void displayCOATemplate()
        {
            // Determine template selected
            int index = cmbCOATemplates.SelectedIndex;
            // templateSelected looks at the combo's SelectedIndex directly, not the index passed
            // in. Any index outside 0 to 5 gives an empty file name, so only the template folder
            // path is opened.
            string xmlTemplate = templateSelected(index);

            // Get corresponding xml file for the template selected
            List<ChartAccountDataTransfer> accounts = new List<ChartAccountDataTransfer>();
            // The empty list created above is replaced by the deserialized one.
            accounts = readXml(xmlTemplate);

            // Delete current rows in grid, if there's any, so you can display the selected template
            deleteRowsFromGrid();

            // Display template selected in grid
            displayGrid(accounts);
        }

        /// <summary>
        /// Purpose: To return the template selected 
        /// </summary>
        /// <param name="index"> int</param>
        /// <returns>string</returns>
        private string templateSelected(int index)
        {
            // Construction
            if (cmbCOATemplates.SelectedIndex == 0)
                return "Constuction 1.xml";
            // Tax Exempt Construction
            else if (cmbCOATemplates.SelectedIndex == 1)
                return "Constuction 2.xml";
            // Developer
            else if (cmbCOATemplates.SelectedIndex == 2)
                return "Developer 1.xml";
            // Developer & Management
            else if (cmbCOATemplates.SelectedIndex == 3)
                return "Developer 2.xml";
            // Developer & Fund Accounting
            else if (cmbCOATemplates.SelectedIndex == 4)
                return "Developer 3.xml";
            // Management & Development
            else if (cmbCOATemplates.SelectedIndex == 5)
                return "Management & Development.xml";
            else
                return string.Empty;
        }

        /// <summary>
        /// Purpose: To delete rows from grid
        /// </summary>
        private void deleteRowsFromGrid()
        {
            // Row 0 is the fixed header row, so removal starts at 1 and keeps it. When only the
            // header is present the count is 0 and nothing is removed.
            grdCOAs.Rows.RemoveRange(1, grdCOAs.Rows.Count - 1);
        }

        /// <summary>
        /// Purpose: To display in grid
        /// Parm: chartAccountDisplayList List<ChartAccountDataTransfer>
        /// </summary>
        public void displayGrid(List<ChartAccountDataTransfer> chartAccountDisplayList)
        {
            // Represents a row
            int f = 1;

            // Used to determine levels
            int level = 0;

            // Suppresses drawing until we're done with form
            grdCOAs.Redraw = false;

            // Populate grid
            foreach (ChartAccountDataTransfer i in chartAccountDisplayList)
            {
                // Add a new row
                if (chartAccountDisplayList.Count >= grdCOAs.Rows.Count)
                    grdCOAs.Rows.Add();

                // f starts at 1 so the template rows are written below the header row, in the same
                // order as the XML file.
                grdCOAs[f, "Account #"] = i.account;
                grdCOAs[f, "Name"] = i.accountName;

                // A consThru of zero means there is no "through" account, so the cell is left
                // blank rather than showing 0.
                if (i.consThru != 0f)
                    grdCOAs[f, "To"] = i.consThru;
                else
                    grdCOAs[f, "To"] = "";

                grdCOAs[f, "Type"] = i.type;

                // Only the Header, Group and SubGroup types (and their Total forms) set the level.
                // Any other type keeps the level of the row above it, so detail rows nest under
                // the last header seen. The first row defaults to level 0.
                if (i.type.Equals("Header") || i.type.Equals("Total"))
                {
                    level = 0;
                    // The back colour marks the tree level, so rows at the same level share a
                    // colour.
                    grdCOAs.Rows[f].StyleNew.BackColor = Color.NavajoWhite;
                }
                else if (i.type.Equals("HeaderGroup") || i.type.Equals("TotalGroup"))
                {
                    level = 1;
                    grdCOAs.Rows[f].StyleNew.BackColor = Color.PeachPuff;
                }
                else if (i.type.Equals("HeaderSubGroup") || i.type.Equals("TotalSubGroup"))
                {
                    level = 2;
                    grdCOAs.Rows[f].StyleNew.BackColor = Color.PapayaWhip;
                }

                // Setup tree group
                grdCOAs.Rows[f].IsNode = true;
                // The node level sets the indentation and outline depth of the tree drawn in
                // column 0. Levels 0, 1 and 2 match the three colour bands above.
                grdCOAs.Rows[f].Node.Level = level;

                f++;
            }

            // Enables draw
            grdCOAs.Redraw = true;
        }

        /// <summary>
        /// Purpose: To convert from list of ChartAccountDataTransfer into list of GroupChartOfAccounts
        /// Params: accounts List<ChartAccountDataTransfer>
        /// </summary>
        private List<GroupChartOfAccounts> convertToGroupCOA(List<ChartAccountDataTransfer> accounts)
        {
            // Define object
            GroupChartOfAccounts groupCOA = null;

            // Represents a serial number
            long i = 1;

            // List of headers
            List<ChartAccountDataTransfer> headers = accounts.FindAll(i1 => i1.type == "Header");
            // List of totals
            List<ChartAccountDataTransfer> totals = accounts.FindAll(i2 => i2.type == "Total");

            // List to return
            List<GroupChartOfAccounts> groupCOAs = new List<GroupChartOfAccounts>();

            // Convert data into list of GroupChartOfAccounts
            foreach (ChartAccountDataTransfer ca in headers)
            {
                // Each header gets its own object, so entries added to the list never share state.
                groupCOA = new GroupChartOfAccounts();

                // Serial number
                groupCOA.id = i;

                // Populate object
                groupCOA.headerAccount = ca.account;
                groupCOA.headerName = ca.accountName;

                // Find corresponding total account and add to collection
                ChartAccountDataTransfer cTemp = totals.Find(i3 => i3.accountName == "Total " + groupCOA.headerName); 
                // A header is kept only if a total is named exactly "Total " plus the header name.
                // Unmatched headers are dropped and do not use up an id, so ids stay consecutive.
                // For example, if headers A, B and C exist and only B lacks "Total B", the results
                // are A=1 and C=2.
                if(cTemp != null)
                {
                    groupCOA.totalAccount = cTemp.account;
                    groupCOA.totalName = cTemp.accountName;

                    // Add to collection
                    groupCOAs.Add(groupCOA);

                    // Update serial number
                    i++;
                }             
            }

            // This may be empty if no header has a matching total. The result is still passed to
            // the save step.
            return groupCOAs;
        }

        /// <summary>
        /// Purpose: To convert from list of ChartAccountDataTransfer into list of ChartOfAccounts 
        /// Params: accounts List<ChartAccountDataTransfer>
        /// </summary>
        private List<ChartOfAccounts> convertToCOA(List<ChartAccountDataTransfer> accounts)
        {
            // Define list
            List<ChartOfAccounts> COAs = new List<ChartOfAccounts>();

            // Define object
            ChartOfAccounts coa = null;

            // Convert data into list of ChartOfAccounts
            foreach(ChartAccountDataTransfer ca in accounts)
            {
                coa = new ChartOfAccounts();

                // Populate object
                coa.accountName = ca.accountName;
                coa.accountNumber = ca.account;
                // idGroup and accountType come straight from the template. They are not linked to
                // the ids generated in convertToGroupCOA.
                coa.idGroup = ca.idGroup;
                coa.accountType = ca.accountType;
                // Every account created from a template starts out active.
                coa.accountActive = true;

                COAs.Add(coa);
            }

            // There is one entry per input item, in input order. Empty input gives an empty list.
            return COAs;            
        }

        /// <summary>
        /// Purpose: To save into the DB the list of group Chart of Accounts 
        /// Params: List<GroupChartOfAccounts> groupCOAs
        /// </summary>
        /// <param name="groupCOAs"></param>
        private void saveGroupCOAs(List<GroupChartOfAccounts> groupCOAs)
        {
            // Controller instance to handle DB transactions
            apc = new APController();

            // Delete current records in the DB
            apc.EmptyGLRangeOfAccounts();

            // Reset PK
            apc.ResetPKtoGLGroupChartOfAccounts();

            // Save new entries in the DB
            apc.SaveGLGroupChartOfAccounts(groupCOAs);
        }

        /// <summary>
        /// Purpose: To save into the DB the list of Chart of Accounts 
        /// Params: COAs List<ChartOfAccounts>
        /// </summary>
        /// <param name="COAs"></param>
        private void saveCOAs(List<ChartOfAccounts> COAs)
        {
            // Save list of chart of accounts in the db
            apc.SaveGLChartOfAccounts(COAs);
        }

        #endregion USER FUNCTIONS

        #region EVENTS

        /// <summary>
        /// Purpose: To save into the DB the list of template Chart of Accounts and GLAccounts breakdown
        /// Params: Button
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnSave_Click(object sender, EventArgs e)
        {
            string message = "";

            // The designer starts the grid with one row, the header, so a count of 1 means no
            // template has been shown yet. Save then stops here without touching the database.
            if (grdCOAs.Rows.Count == 1)
            {
                message = "Please select a Chart of Account template.";

                MessageBox.Show(message, "Create Template", MessageBoxButtons.OK, MessageBoxIcon.Stop);

                // Set focus on combo box
                cmbCOATemplates.Select();
            }
            else
            {
                // Determine which template is selected
                int index = cmbCOATemplates.SelectedIndex;

                // Retrieve selected template
                string xmlTemplate = templateSelected(index);

                // Get corresponding xml file for the selected template
                List<ChartAccountDataTransfer> accounts = new List<ChartAccountDataTransfer>();
                // The template is read again from disk rather than taken from the grid, so what
                // gets saved is whatever file the current selection maps to.
                accounts = readXml(xmlTemplate);

                // Unique accounts
                List<ChartAccountDataTransfer> uniqueAccounts = accounts.FindAll(i1 => i1.type == "Unique");

                // Create a list of group Chart of Accounts (Revenues/Expenses)
                List<ChartAccountDataTransfer> groupCOA = accounts.FindAll(i2 => i2.type == "Header");

                // Create a list of group Chart of Accounts (Balance Sheet Assets)
                List<ChartAccountDataTransfer> groupCOASheetAssets = accounts.FindAll(i2 => i2.type == "Header");

                // Create a list of group Chart of Accounts (Balance Sheet Liabilities)
                List<ChartAccountDataTransfer> groupCOASheetLiabilities = accounts.FindAll(i2 => i2.type == "HeaderSubGroup" || i2.type == "HeaderSubGroupContrarivo");

                // Create a list of group Chart of Accounts (Balance Sheet Liabilities and Equity)
                List<ChartAccountDataTransfer> groupCOASheetLiabilitiesEquity = accounts.FindAll(i2 => i2.type == "HeaderSubGroupContrarivo");

                // Convert group accounts list into group chart of accounts
                List<GroupChartOfAccounts> gCOASheetList = convertToGroupCOA(accounts);

                // Convert list
                List<ChartOfAccounts> coaList = convertToCOA(uniqueAccounts);

                // Save accounts into DB
                saveGroupCOAs(gCOASheetList);
                // This must run after saveGroupCOAs, because apc is created there. Calling it
                // first would leave apc null.
                saveCOAs(coaList);

                // Ask user if he/she wants to create the income statement and balance sheet reports.
                DialogResult result = MessageBox.Show("Would you like to set up report groups?",
                    "Create Reports", MessageBoxButtons.YesNo, MessageBoxIcon.Information);

                // Choosing Yes leaves the year end and year-end close to the ledger setup form.
                // Only No sets them here, to December, and saves the close date.
                if (result == DialogResult.Yes)
                {
                    // Display GL setup form
                    frmGLSetupInformationAndOptions f = new frmGLSetupInformationAndOptions();
                    // This is shown modally, so this form closes only after ledger setup is
                    // dismissed.
                    f.ShowDialog();
                }
                else
                {
                    // Get current GL Setup
                    glSetup = apc.populateGLSetup() ?? new GLSetup();

                    // Business year end is December
                    glSetup.businessYearEnd = "12";

                    // Update GL setup
                    if (glSetup.id == 0) apc.SaveGLSetup(glSetup); else apc.UpdateGLSetup(glSetup);

                    // Save year end close
                    saveYearEndClose();
                }

                // Set template as used and close the form.
                DialogResult = DialogResult.OK;
                // DialogResult is set before Close so the caller sees OK and can tell the template
                // was applied, unlike closing with the Close button.
                Close();
            }
        }

        /// <summary>
        /// Purpose: To save the year end close 
        /// </summary>
        private void saveYearEndClose()
        {
            // Create year end close
            GLYearEndCloseTable yrClose = new GLYearEndCloseTable();

            // Represents a business year end
            int businessYearEnd = int.Parse(glSetup.businessYearEnd);

            // Set up year and current date
            // If the business year end is December, the business year end date should the end of the current year
            if (businessYearEnd == 12)
                yrClose.date = new DateTime(DateTime.Now.Year, businessYearEnd, 
                                            DateTime.DaysInMonth(DateTime.Now.Year, businessYearEnd));
            else
                yrClose.date = new DateTime(DateTime.Now.Year + 1, businessYearEnd,
                                            DateTime.DaysInMonth(DateTime.Now.Year + 1, businessYearEnd));

            // Save year end close
            apc.SaveGLYearEndClose(yrClose);
        }

        /// <summary>
        /// Purpose: To populate and display grid based on selected template 
        /// Params: sender, e
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbCOATemplates_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Display selected template in grid
            displayCOATemplate();    
        }

        /// <summary>
        /// Purpose: To close form 
        /// Params: Button
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnClose_Click(object sender, EventArgs e)
        {
            // Closing without saving leaves DialogResult unset.
            Close();
        }

        #endregion EVENTS

        #region DISPOSE

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // The components container holds only non-control components. The controls are
            // disposed by the base form.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #endregion DISPOSE

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCreateCOAFromTemplates));
            this.cmbCOATemplates = new C1.Win.C1List.C1Combo();
            this.lblPleaseSelect = new System.Windows.Forms.Label();
            this.grdCOAs = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCOATemplates)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbCOATemplates
            // 
            this.cmbCOATemplates.AddItemSeparator = ';';
            this.cmbCOATemplates.AutoCompletion = true;
            this.cmbCOATemplates.AutoSize = false;
            this.cmbCOATemplates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCOATemplates.Caption = "";
            this.cmbCOATemplates.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCOATemplates.ColumnHeaders = false;
            this.cmbCOATemplates.ContentHeight = 16;
            this.cmbCOATemplates.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCOATemplates.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbCOATemplates.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCOATemplates.EditorBackColor = System.Drawing.Color.White;
            this.cmbCOATemplates.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCOATemplates.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCOATemplates.ExtendRightColumn = true;
            this.cmbCOATemplates.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbCOATemplates.Location = new System.Drawing.Point(328, 18);
            this.cmbCOATemplates.MatchEntryTimeout = ((long)(2000));
            this.cmbCOATemplates.MaxDropDownItems = ((short)(10));
            this.cmbCOATemplates.MaxLength = 32767;
            this.cmbCOATemplates.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCOATemplates.Name = "cmbCOATemplates";
            this.cmbCOATemplates.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCOATemplates.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCOATemplates.Size = new System.Drawing.Size(238, 20);
            this.cmbCOATemplates.TabIndex = 165;
            this.cmbCOATemplates.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCOATemplates.SelectionChangeCommitted += new System.EventHandler(this.cmbCOATemplates_SelectionChangeCommitted);
            this.cmbCOATemplates.PropBag = resources.GetString("cmbCOATemplates.PropBag");
            // 
            // lblPleaseSelect
            // 
            this.lblPleaseSelect.BackColor = System.Drawing.Color.Transparent;
            this.lblPleaseSelect.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPleaseSelect.Location = new System.Drawing.Point(19, 18);
            this.lblPleaseSelect.Name = "lblPleaseSelect";
            this.lblPleaseSelect.Size = new System.Drawing.Size(435, 20);
            this.lblPleaseSelect.TabIndex = 164;
            this.lblPleaseSelect.Text = "Please select a Chart of Accounts Template:";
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
            this.grdCOAs.Location = new System.Drawing.Point(24, 54);
            this.grdCOAs.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.grdCOAs.Name = "grdCOAs";
            this.grdCOAs.Rows.Count = 1;
            this.grdCOAs.Rows.DefaultSize = 19;
            this.grdCOAs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdCOAs.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCOAs.Size = new System.Drawing.Size(542, 450);
            this.grdCOAs.StyleInfo = resources.GetString("grdCOAs.StyleInfo");
            this.grdCOAs.TabIndex = 161;
            this.grdCOAs.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(457, 514);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 167;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(328, 514);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 166;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // frmCreateCOAFromTemplates
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(596, 561);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.cmbCOATemplates);
            this.Controls.Add(this.lblPleaseSelect);
            this.Controls.Add(this.grdCOAs);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCreateCOAFromTemplates";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Create Chart of Accounts from Templates";
            ((System.ComponentModel.ISupportInitialize)(this.cmbCOATemplates)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion

        #region Data Members

        /// <summary>
        /// Created by the designer. It stays null when the form has no non-control components.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbCOATemplates;
        private System.Windows.Forms.Label lblPleaseSelect;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCOAs;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;
        #endregion Data Members

    }
}
