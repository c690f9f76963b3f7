/*
 * Shows a preview dialog before a GL import. It lists chart-of-accounts records in a tree grid on
 * the left (grdCOAs) and account groups on the right (grdROA). The constructor turns each group
 * into a header record and a total record, and each account into one record. It sorts these by
 * account number and writes them as tree nodes with a level and colour per type code, then copies
 * each group's header name and account into the right grid. grdROA_Click marks the matching header
 * row in red. Continue and Close close the dialog with OK or Cancel.
 */
using System.Diagnostics;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using System.Drawing;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmPreImportGL : C1.Win.C1Ribbon.C1RibbonForm
    {
        private System.ComponentModel.IContainer components = null;
        private C1FlexGrid grdCOAs;
        private Label lblCOAs;
        private Label lblROAs;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnContinue;
        private Label lblInfo;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1FlexGrid grdROA;

        /// <summary>
        /// Builds only the designer controls, so both grids keep their designer row counts and no
        /// data.
        /// </summary>
        public frmPreImportGL()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The grids must exist before styles, tree settings and rows are applied, so
        /// InitializeComponent runs first. setDisplay's list feeds displayGrid for the left grid,
        /// while fillGrd reads the raw groups for the right grid.
        /// </summary>
        public frmPreImportGL(List<GLGroupChartOfAccountsTable> gcoas, List<ChartOfAccountsTable> coas)
        {
            InitializeComponent();

            initStyles();
            initSettingsForTree();
            List<ChartAccountDataTransfer> new_coas = setDisplay(gcoas, coas);
            displayGrid(new_coas);
            fillGrd(gcoas);
        }
        private void initStyles()
        {
           setStylesCellEnter(grdROA);
            setStylesCellLeave(grdROA);
        }
        private void fillGrd(List<GLGroupChartOfAccountsTable> groupCOAs)
        {
            // Row 0 holds column headers, so data starts at 1. No rows are added here; each group
            // is written into a row already created by the designer's Rows.Count.
            int rith = 1;
            foreach(GLGroupChartOfAccountsTable coa in groupCOAs)
            {
                grdROA[rith, "Account Name"] = coa.headerName;
                grdROA[rith, "Header"] = coa.headerAccount;
                rith++;
            }
        }
        private void initSettingsForTree()
        {
            // Column 0 draws the tree lines, and node merging lets a node's text run across empty
            // neighbouring cells.
            grdCOAs.Tree.Column = 0;
            grdCOAs.Tree.Style = TreeStyleFlags.Complete;
            grdCOAs.AllowMerging = AllowMergingEnum.Nodes;
            // Normal is the base style shared by every cell, so this left-aligns the whole grid.
            CellStyle cs = grdCOAs.Styles.Normal;
            cs.TextAlign = TextAlignEnum.LeftCenter;
        }
        //Method that converts to appropriate Chart of Account data transfer objects for display in grid
        private List<ChartAccountDataTransfer> setDisplay(List <GLGroupChartOfAccountsTable> gcoas, List<ChartOfAccountsTable > coas)
        {
            // Each group adds two records and each account adds one, so 3 groups and 10 accounts
            // give 16 records. A type ending in "GS" marks a subgroup for groups, or an idGroup
            // above 12 for accounts.
            List<ChartAccountDataTransfer> allCOAs = new List<ChartAccountDataTransfer>();
            ChartAccountDataTransfer toDisplay = null;

            for (int j = 0; j < gcoas.Count; j++)
            {
                toDisplay = new ChartAccountDataTransfer();
                toDisplay.account = gcoas[j].headerAccount;
                toDisplay.accountName = gcoas[j].headerName;
                toDisplay.consThru = gcoas[j].consolidateThru;
                toDisplay.subGroup = gcoas[j].subGroup;
                if (toDisplay.subGroup)
                    toDisplay.type = "DHEGS";
                else
                    toDisplay.type = "DHES";
                allCOAs.Add(toDisplay);
            }
            for (int j = 0; j < gcoas.Count; j++)
            {
                toDisplay = new ChartAccountDataTransfer();
                toDisplay.account = gcoas[j].totalAccount;
                toDisplay.accountName = gcoas[j].totalName;
                toDisplay.consThru = gcoas[j].consolidateThru;
                toDisplay.subGroup = gcoas[j].subGroup;
                if (toDisplay.subGroup)
                    toDisplay.type = "TGEGS";
                else
                    toDisplay.type = "TGES";
                allCOAs.Add(toDisplay);
            }
            for (int j = 0; j < coas.Count; j++)
            {
                toDisplay = new ChartAccountDataTransfer();
                toDisplay.account = coas[j].accountNumber;
                toDisplay.accountName = coas[j].accountName;
                toDisplay.consThru = coas[j].accountConsolidateThru;
                toDisplay.idGroup = coas[j].idGroup;

                if (coas[j].accountActive)
                {
                    // For example, an active account with idGroup 13 gets "BBEGS", and an inactive
                    // one with idGroup 5 gets "BIES".
                    if (toDisplay.idGroup > 12)
                        toDisplay.type = "BBEGS";
                    else
                        toDisplay.type = "BBES";
                }
                else
                {
                    if (toDisplay.idGroup > 12)
                        toDisplay.type = "BIEGS";
                    else
                        toDisplay.type = "BIES";
                }
                allCOAs.Add(toDisplay);
            }
            // Sorting by account interleaves headers, accounts and totals into one sequence.
            // OrderBy is stable, so records with equal numbers keep their insertion order:
            // headers, then totals, then accounts.
            allCOAs = allCOAs.OrderBy(i => i.account).ToList();
            return allCOAs;
        }
        public void displayGrid(List<ChartAccountDataTransfer> coaList)
        {
            // Each AddNode appends one row, so rith follows the new row as long as the grid starts
            // with only its header row. Redraw stays off until the loop ends, which avoids a
            // repaint for every row.
            int rith = 1;
            grdCOAs.Redraw = false;
            foreach (ChartAccountDataTransfer coa in coaList)
                {
                    if (coa.type == "BBES" || coa.type == "BIES")
                    {
                        grdCOAs.Rows.AddNode(0);
                        setNode(rith, coa);
                        grdCOAs.Rows[rith].StyleNew.BackColor = Color.NavajoWhite;

                    }
                    else if (coa.type == "BBEGS" || coa.type == "BIEGS")
                    {
                        grdCOAs.Rows.AddNode(1);
                        setNode(rith, coa);
                        grdCOAs.Rows[rith].StyleNew.BackColor = Color.PapayaWhip;
                    }

                    else if (coa.type == "DHES" || coa.type == "DHEGS")
                    {
                        grdCOAs.Rows.AddNode(2);
                        // Header nodes are added at level 2 and then moved to level 1, which
                        // places them above the level-0 and level-1 account rows in the outline.
                        grdCOAs.Rows[rith].Node.Level = 1;
                        setNode(rith, coa);
                        grdCOAs.Rows[rith].StyleNew.BackColor = Color.PeachPuff;
                    }
                    else if (coa.type == "TGEGS" || coa.type == "TGES")
                    {
                    // The total's type code is swapped before it is shown. A total whose subGroup
                    // is true therefore shows "TGES" in the Type column.
                    coa.type = (coa.type == "TGES" ? "TGEGS" : "TGES");
                    grdCOAs.Rows.AddNode(3);
                        setNode(rith, coa);
                        grdCOAs.Rows[rith].StyleNew.BackColor = Color.PapayaWhip;
                    }
                    rith++;
                }
            grdCOAs.Redraw = true;
        }
        public void setNode(int rowCount, ChartAccountDataTransfer coa)
        {
            grdCOAs[rowCount, "Acc#"] = coa.account;
            grdCOAs[rowCount, "Account Name"] = coa.accountName;
            // A zero consolidate-through value is written as an empty string, so the cell looks
            // blank instead of showing 0.
            if (coa.consThru != 0)
                grdCOAs[rowCount, "Cons. Thru"] = coa.consThru;
            else
                grdCOAs[rowCount, "Cons. Thru"] = "";
            grdCOAs[rowCount, "Type"] = coa.type;
            grdCOAs[rowCount, "ID"] = coa.id;
            grdCOAs[rowCount, "idGroup"] = coa.idGroup;
        }
        private void activeGridCellBackground(C1FlexGrid grid)
        {
            // Applies the "Active" named style to the grid's current cell. The style must already
            // exist, as setStylesCellEnter creates it.
            grid.SetCellStyle(grid.Row, grid.Col, "Active");
        }

        private void passiveGridCellBackground(C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, grid.Col, "Passive");
        }

        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            passiveGridCellBackground((C1FlexGrid)sender);
        }

        private void setStylesCellEnter(C1FlexGrid grid)
        {
            CellStyle csActive = grid.Styles.Add("Active");
            csActive.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle csPassive = grid.Styles.Add("Passive");
            csPassive.BackColor = Color.White;
        }

        private void grdROA_GetCellErrorInfo(object sender, GetErrorInfoEventArgs e)
        {
            // Only the Account column is checked. A cell holding "None" gets an error tip such as
            // "None for Cash", built from that row's Account Name cell.
            if (grdROA.Cols[e.Col].Name == "Account")
            {
                if ((string)grdROA[e.Row, e.Col] == "None")
                {
                    string format = "{0} for {1}";
                    e.ErrorText = string.Format(format, grdROA[e.Row, e.Col], grdROA[e.Row, "Account Name"]);
                }
            }
        }

        private void clickHandler(int rowSel)
        {
            // Column 1 of the group grid holds the header account, and it is compared as text with
            // the tree's first column; a row with no data is ignored.
            object headerData = grdROA.GetData(rowSel, 1);
            if (headerData == null)
                return;
            string currentHLHeader = headerData.ToString();
            // If no tree row matches, ithRow stays 0 and the header row is coloured. The loop
            // stops at Rows.Count - 1, so the last row is never compared.
            int ithRow = 0;
            for (int rith = 1; rith < grdCOAs.Rows.Count - 1; rith++)
            {
                if (currentHLHeader == grdCOAs.GetData(rith, 0).ToString())
                { ithRow = rith; break; }
            }
            // Earlier red rows are not reset, so each click can leave another row marked.
            grdCOAs.Rows[ithRow].Style.BackColor = Color.Red;
        }
        private void grdROA_Click(object sender, EventArgs e)
        {
            int ith = grdROA.RowSel;
            clickHandler(ith);
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // The PDF path is joined directly onto reportPath, so reportPath must end with a
            // separator. Process.Start opens the file with the shell's default viewer.
            string fileLocation = VeltaTec.reportPath + "COA.pdf";

            Process.Start(fileLocation);
        }

        private void btnContinue_Click(object sender, EventArgs e)
        {
            // DialogResult is set before Close so the code that called ShowDialog can read OK.
            DialogResult = DialogResult.OK;
            this.Close();
        }
        private void btnClose_Click(object sender, EventArgs e)
        {
            DialogResult = DialogResult.Cancel;
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            // Only components is disposed here; base.Dispose releases the controls added to the
            // form.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The column layouts, grid styles and the info text come from the form's resources instead
        /// of code. grdROA gets 13 rows: one header row and the rows fillGrd writes into.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPreImportGL));
            this.grdCOAs = new C1FlexGrid();
            this.lblCOAs = new Label();
            this.lblROAs = new Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnContinue = new C1.Win.C1Input.C1Button();
            this.lblInfo = new Label();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.grdROA = new C1FlexGrid();
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdROA)).BeginInit();
            this.SuspendLayout();
            // 
            // grdCOAs
            // 
            this.grdCOAs.AllowEditing = false;
            this.grdCOAs.AllowResizing = AllowResizingEnum.None;
            this.grdCOAs.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdCOAs.ColumnInfo = resources.GetString("grdCOAs.ColumnInfo");
            this.grdCOAs.ExtendLastCol = true;
            this.grdCOAs.FocusRect = FocusRectEnum.None;
            this.grdCOAs.Font = new Font("Microsoft Sans Serif", 8F);
            this.grdCOAs.HighLight = HighLightEnum.Never;
            this.grdCOAs.Location = new Point(21, 35);
            this.grdCOAs.Margin = new Padding(3, 4, 3, 4);
            this.grdCOAs.Name = "grdCOAs";
            this.grdCOAs.Rows.Count = 1;
            this.grdCOAs.Rows.DefaultSize = 19;
            this.grdCOAs.ScrollBars = ScrollBars.Vertical;
            this.grdCOAs.SelectionMode = SelectionModeEnum.Row;
            this.grdCOAs.Size = new Size(615, 547);
            this.grdCOAs.StyleInfo = resources.GetString("grdCOAs.StyleInfo");
            this.grdCOAs.TabIndex = 156;
            this.grdCOAs.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // lblCOAs
            // 
            this.lblCOAs.BackColor = Color.Transparent;
            this.lblCOAs.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblCOAs.Location = new Point(19, 12);
            this.lblCOAs.Name = "lblCOAs";
            this.lblCOAs.Size = new Size(196, 20);
            this.lblCOAs.TabIndex = 165;
            this.lblCOAs.Text = "Chart of Accounts";
            this.lblCOAs.TextAlign = ContentAlignment.BottomLeft;
            // 
            // lblROAs
            // 
            this.lblROAs.BackColor = Color.Transparent;
            this.lblROAs.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblROAs.Location = new Point(639, 12);
            this.lblROAs.Name = "lblROAs";
            this.lblROAs.Size = new Size(298, 20);
            this.lblROAs.TabIndex = 166;
            this.lblROAs.Text = "Account Groups";
            this.lblROAs.TextAlign = ContentAlignment.BottomLeft;
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new Point(1001, 82);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(95, 40);
            this.btnClose.TabIndex = 168;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new EventHandler(this.btnClose_Click);
            // 
            // btnContinue
            // 
            this.btnContinue.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnContinue.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnContinue.Location = new Point(1001, 36);
            this.btnContinue.Name = "btnContinue";
            this.btnContinue.Size = new Size(95, 40);
            this.btnContinue.TabIndex = 167;
            this.btnContinue.Text = "Continue";
            this.btnContinue.UseVisualStyleBackColor = true;
            this.btnContinue.Click += new EventHandler(this.btnContinue_Click);
            // 
            // lblInfo
            // 
            this.lblInfo.BackColor = Color.Transparent;
            this.lblInfo.Font = new Font("Microsoft Sans Serif", 11F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblInfo.ForeColor = Color.DarkBlue;
            this.lblInfo.Location = new Point(643, 316);
            this.lblInfo.Name = "lblInfo";
            this.lblInfo.Size = new Size(492, 266);
            this.lblInfo.TabIndex = 169;
            this.lblInfo.Text = resources.GetString("lblInfo.Text");
            // 
            // btnPrint
            // 
            this.btnPrint.AutoSizeMode = AutoSizeMode.GrowAndShrink;
            this.btnPrint.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new Point(1001, 130);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new Size(95, 40);
            this.btnPrint.TabIndex = 170;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new EventHandler(this.btnPrint_Click);
            // 
            // grdROA
            // 
            this.grdROA.AllowDragging = AllowDraggingEnum.None;
            this.grdROA.AllowResizing = AllowResizingEnum.None;
            this.grdROA.AllowSorting = AllowSortingEnum.None;
            this.grdROA.AutoGenerateColumns = false;
            this.grdROA.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdROA.ColumnInfo = resources.GetString("grdROA.ColumnInfo");
            this.grdROA.ExtendLastCol = true;
            this.grdROA.FocusRect = FocusRectEnum.Solid;
            this.grdROA.Font = new Font("Microsoft Sans Serif", 9F);
            this.grdROA.KeyActionEnter = KeyActionEnum.None;
            this.grdROA.Location = new Point(643, 36);
            this.grdROA.Margin = new Padding(3, 4, 3, 4);
            this.grdROA.Name = "grdROA";
            this.grdROA.Rows.Count = 13;
            this.grdROA.Rows.DefaultSize = 20;
            this.grdROA.ScrollBars = ScrollBars.None;
            this.grdROA.SelectionMode = SelectionModeEnum.Row;
            this.grdROA.ShowCursor = true;
            this.grdROA.Size = new Size(352, 262);
            this.grdROA.StyleInfo = resources.GetString("grdROA.StyleInfo");
            this.grdROA.TabIndex = 171;
            this.grdROA.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // frmPreImportGL
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new Size(1147, 605);
            this.Controls.Add(this.grdROA);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.lblInfo);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnContinue);
            this.Controls.Add(this.lblROAs);
            this.Controls.Add(this.lblCOAs);
            this.Controls.Add(this.grdCOAs);
            this.Font = new Font("Microsoft Sans Serif", 8F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPreImportGL";
            this.ShowIcon = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Import GL";
            ((System.ComponentModel.ISupportInitialize)(this.grdCOAs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdROA)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
