/*
 * Loads a chart-of-accounts template from an XML file, shows it in a read-only tree grid, and on
 * Save writes it to the GL tables through APController. The constructor builds the controls, sets
 * up the tree, then reads the XML and fills one grid row per entry. Save reads the XML again
 * instead of the grid. It splits the entries by type into group entries (SUMMARY/TOTAL) and plain
 * accounts (NONE/INSERT), saves the groups before the accounts, then either opens the GL setup
 * form or stores a year-end month of 12 and a year-end close date.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using System.Xml.Serialization;
using System.IO;

using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmCreateDefaultCOA : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Copied from the global at construction; readDefaultCOAsXml appends the file name by
        /// plain concatenation, so this value has to end with a path separator.
        /// </summary>
        String coaTemplatePath = APGlobalVariables.coaTemplatePath;
        /// <summary>
        /// Set only in the No branch of btnSave_Click and read by saveYearEndClose, so it must be
        /// assigned before saveYearEndClose runs.
        /// </summary>
        private GLSetup glSetup = null;
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblMessage;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCOAs;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;

        public frmCreateDefaultCOA()
        {
            InitializeComponent();
            initSettingsForTree();
            displayDefaultCOAs();
        }

        void initSettingsForTree()
        {
            // Column 0 draws the tree lines; Nodes merging joins node cells and Spill lets long
            // text run into empty cells beside it.
            this.grdCOAs.Tree.Column = 0;
            this.grdCOAs.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Simple;
            this.grdCOAs.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes | C1.Win.C1FlexGrid.AllowMergingEnum.Spill ;
            C1.Win.C1FlexGrid.CellStyle style = this.grdCOAs.Styles.Normal;
            style.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter;
  
        }

        void displayDefaultCOAs()
        {
            List<ChartAccountDataTransfer> chartAccounts = new List<ChartAccountDataTransfer>();
            chartAccounts = readDefaultCOAsXml();
            // The form height follows the grid's designer height, not the number of rows loaded.
            this.Height = this.grdCOAs.Height + 150;
            displayGrid(chartAccounts);
        }

        /// <summary>
        /// Writes rows from 1 upward, since the grid starts with Rows.Count = 1. Cells are
        /// addressed by column names that come from the ColumnInfo resource loaded in
        /// InitializeComponent.
        /// </summary>
        public void displayGrid(List<ChartAccountDataTransfer> chartAccountDisplayList)
        {
            int row = 1;
            int nodeLevel = 0;
            grdCOAs.Redraw = false;
            foreach (ChartAccountDataTransfer chartAccount in chartAccountDisplayList)
            {
                // The test compares against the list size, not the current row. With 3 entries and
                // a 1-row grid, rows are added on every pass (1→2→3→4), giving rows 1 to 3 for
                // data.
                if (chartAccountDisplayList.Count >= grdCOAs.Rows.Count)
                    grdCOAs.Rows.Add();
                grdCOAs[row, "FullColumnPath"] = chartAccount.account;
                grdCOAs[row, "AccountName"] = chartAccount.accountName;
                // A roll-up value of 0 is shown as an empty cell.
                if (chartAccount.consThru!= 0)
                    grdCOAs[row, "NumRollUpThru"] = chartAccount.consThru;
                else
                    grdCOAs[row, "NumRollUpThru"] = "";
                grdCOAs[row, "LevelAccountType"] = chartAccount.type;
                // The type picks both the tree level and the row colour. Types not listed here get
                // no colour and keep the level of the previous row; for example, a NONE row after
                // an ASSETS row stays at level 1.
                if (chartAccount.type.Equals("PROFIT") || chartAccount.type.Equals("OTHER"))
                {
                    nodeLevel = 0;
                    grdCOAs.Rows[row].StyleNew.BackColor = Color.NavajoWhite;
                }
                else if (chartAccount.type.Equals("BALANCE") || chartAccount.type.Equals("ASSETS"))
                {
                    nodeLevel = 1;
                    grdCOAs.Rows[row].StyleNew.BackColor = Color.PeachPuff;
                }
                else if (chartAccount.type.Equals("LIABILITY") || chartAccount.type.Equals("CAPITAL"))
                {
                    nodeLevel = 2;
                    grdCOAs.Rows[row].StyleNew.BackColor = Color.PapayaWhip;
                }

                //it set to TRUE to made visible node/grouping strip
                grdCOAs.Rows[row].IsNode = true;

                //we can fake that we have multiple level tree so as to allign accouns with SUMMARY row and their totals
                grdCOAs.Rows[row].Node.Level = nodeLevel;

                row++;
            }
            grdCOAs.Redraw = true; 
        }

        /// <summary>
        /// Pairs each SUMMARY entry with the first TOTAL entry named "Total " plus its name, so
        /// "Assets" pairs with "Total Assets". A summary with no match is dropped and uses up no
        /// id, so ids run 1, 2, 3 with no gaps.
        /// </summary>
        List<GroupChartOfAccounts> convertToGroupCOA(List<ChartAccountDataTransfer> accounts)
        {
            long grpID = 1;
            List<ChartAccountDataTransfer> groupCOAs = accounts.FindAll(i => i.type == "SUMMARY");
            List<ChartAccountDataTransfer> totalCOAs = accounts.FindAll(i => i.type == "TOTAL");
            List<GroupChartOfAccounts> groupAccounts = new List<GroupChartOfAccounts>();
            GroupChartOfAccounts groupCOA = null;

            foreach (ChartAccountDataTransfer groupCOA_Temp in groupCOAs)
            {
                groupCOA = new GroupChartOfAccounts();
                groupCOA.id = grpID;
                groupCOA.headerAccount = groupCOA_Temp.account;
                groupCOA.headerName = groupCOA_Temp.accountName;
                ChartAccountDataTransfer totalCOA = totalCOAs.Find(i => i.accountName == "Total " + groupCOA.headerName);
                if (totalCOA != null)
                {
                    groupCOA.totalAccount = totalCOA.account;
                    groupCOA.totalName = totalCOA.accountName;
                    groupAccounts.Add(groupCOA);
                    grpID++;
                }
            }

            return groupAccounts;
        }

        /// <summary>
        /// Every converted account is marked active. accountType and idGroup come straight from the
        /// template, not from the display type.
        /// </summary>
        List<ChartOfAccounts> convertToCOA(List<ChartAccountDataTransfer> accounts)
        {
            List<ChartOfAccounts> chartAccounts = new List<ChartOfAccounts>();
            ChartOfAccounts chartAccount = null;

            foreach (ChartAccountDataTransfer account in accounts)
            {
                chartAccount = new ChartOfAccounts();
                chartAccount.accountName = account.accountName;
                chartAccount.accountNumber = account.account;
                chartAccount.accountType = account.accountType;
                chartAccount.idGroup = account.idGroup;
                chartAccount.accountActive = true;
                chartAccounts.Add(chartAccount);
            }

            return chartAccounts;
        }

        /// <summary>
        /// Deserializes the whole template list in one call; a missing file makes the FileStream
        /// constructor throw.
        /// </summary>
        private List<ChartAccountDataTransfer> readDefaultCOAsXml()
        {
            XmlSerializer ser = new XmlSerializer(typeof(List<ChartAccountDataTransfer>));
            String coaTemplatePath = this.coaTemplatePath + @"CoATemplate.xml";
            FileStream fs = new FileStream(coaTemplatePath, FileMode.Open, FileAccess.Read, FileShare.Read);
            List<ChartAccountDataTransfer> templates = (List<ChartAccountDataTransfer>)ser.Deserialize(fs);
            fs.Close();
            return templates;
        }

        /// <summary>
        /// Empties the range table and resets the key before saving, so stored group numbering
        /// starts again at 1, the same start as the ids given in convertToGroupCOA.
        /// </summary>
        void saveGroupCOAs(List<GroupChartOfAccounts> groupCOAs)
        {
            APController apController = new APController();
            apController.EmptyGLRangeOfAccounts();
            apController.ResetPKtoGLGroupChartOfAccounts();//Start numbering again from 1
            apController.SaveGLGroupChartOfAccounts(groupCOAs);
        }

        void saveCOAs(List<ChartOfAccounts> COAs)
        {
            APController apController = new APController();
            apController.SaveGLChartOfAccounts(COAs);
        }
      
        private void btnSave_Click(object sender, EventArgs e)
        {
            List<ChartAccountDataTransfer> chartAccounts = readDefaultCOAsXml();

            // Only these four types are saved; PROFIT, BALANCE and the other heading types are
            // shown in the grid but never stored.
            List<ChartAccountDataTransfer> groupCOAs = chartAccounts.FindAll(i => i.type == "SUMMARY" || i.type == "TOTAL");
            List<ChartAccountDataTransfer> COAs = chartAccounts.FindAll(i => i.type == "NONE" || i.type == "INSERT");

            List<GroupChartOfAccounts> grpChartAccList = convertToGroupCOA(groupCOAs);
            
            List<ChartOfAccounts> chartAccList = convertToCOA(COAs);
            // Groups are saved before accounts, and only the group save clears tables first.
            saveGroupCOAs(grpChartAccList);
            saveCOAs(chartAccList);

            // Yes opens the GL setup dialog modally; No stores default year-end settings directly.
            DialogResult dr = MessageBox.Show(welsaFen2020.APP_GLOBAL.CAPStrings.Default.defaultCOACreated ,welsaFen2020.APP_GLOBAL.CAPStrings.Default.confirmMsg , MessageBoxButtons.YesNo, MessageBoxIcon.Information);
            if (dr == DialogResult.Yes) {
                frmGLSetupInformationAndOptions frmGLSetupInformationAndOptions = new frmGLSetupInformationAndOptions();
                frmGLSetupInformationAndOptions.ShowDialog();
            }
            else {
                APController apController = new APController();
                // A null result is replaced by a new GLSetup, whose id of 0 sends it to insert
                // rather than update.
                glSetup = apController.populateGLSetup() ?? new GLSetup();
                glSetup.businessYearEnd = "12";
                if (glSetup.id == 0) apController.SaveGLSetup(glSetup); else apController.UpdateGLSetup(glSetup);
                saveYearEndClose();
            }
            // Set on both branches, so the caller sees OK after any save; the Close button leaves
            // the default result.
            this.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.Close();
        }

        void saveYearEndClose() {
            APController apController = new APController();
            GLYearEndCloseTable yearEndClose = new GLYearEndCloseTable();
            // The caller always stores "12", so the date becomes the last day of December in the
            // current year. Any other month would give the last day of that month in the next
            // year.
            int month = int.Parse(glSetup.businessYearEnd);
            if (month == 12)
                yearEndClose.date = new DateTime(DateTime.Now.Year, month, DateTime.DaysInMonth(DateTime.Now.Year, month));
            else
                yearEndClose.date = new DateTime(DateTime.Now.Year +1, month, DateTime.DaysInMonth(DateTime.Now.Year +1, month));
            apController.SaveGLYearEndClose(yearEndClose);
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
        /// The grid's column layout and styles come from the resource strings, including the named
        /// columns that displayGrid writes to.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCreateDefaultCOA));
            this.lblMessage = new System.Windows.Forms.Label();
            this.grdCOAs = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).BeginInit();
            this.SuspendLayout();
            // 
            // lblMessage
            // 
            this.lblMessage.BackColor = System.Drawing.Color.Transparent;
            this.lblMessage.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMessage.Location = new System.Drawing.Point(29, 20);
            this.lblMessage.Name = "lblMessage";
            this.lblMessage.Size = new System.Drawing.Size(329, 20);
            this.lblMessage.TabIndex = 142;
            this.lblMessage.Text = "Default Chart of Accounts";
            // 
            // grdCOAs
            // 
            this.grdCOAs.AllowEditing = false;
            this.grdCOAs.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdCOAs.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D;
            this.grdCOAs.ColumnInfo = resources.GetString("grdCOAs.ColumnInfo");
            this.grdCOAs.ExtendLastCol = true;
            this.grdCOAs.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdCOAs.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 8F);
            this.grdCOAs.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never;
            this.grdCOAs.Location = new System.Drawing.Point(24, 44);
            this.grdCOAs.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.grdCOAs.Name = "grdCOAs";
            this.grdCOAs.Rows.Count = 1;
            this.grdCOAs.Rows.DefaultSize = 25;
            this.grdCOAs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdCOAs.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdCOAs.Size = new System.Drawing.Size(638, 456);
            this.grdCOAs.StyleInfo = resources.GetString("grdCOAs.StyleInfo");
            this.grdCOAs.TabIndex = 139;
            this.grdCOAs.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(552, 511);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 144;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(428, 511);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 143;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // frmCreateDefaultCOA
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(684, 568);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.lblMessage);
            this.Controls.Add(this.grdCOAs);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCreateDefaultCOA";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Create Default Chart of Accounts";
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
