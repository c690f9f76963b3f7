/*
 * Shows the general ledger's fixed assets in a grid and lets the user add, edit, delete and print
 * them. The constructor builds the controls and switches the grid to multi-row ListBox selection.
 * It then loads every asset record from GLController into both the grid and the fixedAssetEntries
 * cache, and hides the print options. Add and Update open frmAddNewGLFixedAsset, but only while no
 * form of that name is open; Delete confirms, then removes records through the controller and from
 * the grid. Printing takes two steps: Print reveals a choice between all entries and selected
 * rows, and Print Now maps the chosen rows back to cached records by id for the report form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmGLFixedAssetsAndDepreciation : C1.Win.C1Ribbon.C1RibbonForm
    {
        GLController glc;
        /// <summary>
        /// Cache of the records from the last fillGrdFixedAssets call; Print Now looks records up
        /// here by id instead of rebuilding them from grid cells.
        /// </summary>
        List<GLAssetsTable> fixedAssetEntries;

        private System.ComponentModel.IContainer components = null;
        private C1Button btnUpdate;
        private C1Button btnDelete;
        private C1Button btnClose;
        private C1Button btnAdd;
        private C1FlexGrid grdFixedAssets;
        private C1CheckBox chkBoxSelected;
        private C1CheckBox chkBoxAllEntries;
        private System.Windows.Forms.Label lblPrintSelection;
        private C1Button btnPrint;
        private C1InputPanel inputPanelPrintSelection;
        private C1Button btnPrintNow;

        public frmGLFixedAssetsAndDepreciation()
        {
            glc = new GLController();
            fixedAssetEntries = null;
            InitializeComponent();
            // Must run after InitializeComponent, because it overrides the designer's Row
            // selection mode with ListBox, which is what lets Delete and Print act on several
            // rows.
            initGrdFixedAssets();
            fillGrdFixedAssets();
            hideControls();
        }

        void initGrdFixedAssets()
        {
            C1.Win.C1FlexGrid.GridRendererOffice2007Blue renderer = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue();
            renderer.Highlight = Color.BlanchedAlmond;

            grdFixedAssets.Renderer = renderer;
            grdFixedAssets.Renderer = renderer;
            // ListBox mode allows several rows to be selected at once, which populates
            // Rows.Selected for the delete and print loops.
            grdFixedAssets.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
            grdFixedAssets.ShowCursor = true;
        }

        public void fillGrdFixedAssets()
        {
            fixedAssetEntries = glc.populateGLAssets();

            // Row 0 is the fixed header row, so data starts at row 1.
            int i = 1;
            foreach (GLAssetsTable o in fixedAssetEntries)
            {
                // The grid starts with one row, so rows are added until it holds one more than the
                // entry count: with 3 entries, Rows.Count goes 1→2→3→4 across the loop. On a later
                // refill with a grid already that large, no rows are added and existing cells are
                // overwritten.
                if (fixedAssetEntries.Count >= grdFixedAssets.Rows.Count) grdFixedAssets.Rows.Add();
                // Cells are addressed by column name, so these keys must match the columns defined
                // in the grid's ColumnInfo resource.
                grdFixedAssets[i, "assetID"] = o.assetID;
                grdFixedAssets[i, "assetName"] = o.assetName;
                grdFixedAssets[i, "numberOfMonth"] = o.numberOfMonth;
                if (o.saleDate != null) grdFixedAssets[i, "saleDate"] = o.saleDate;
                grdFixedAssets[i, "lastPosted"] = o.lastPosted;
                grdFixedAssets[i, "id"] = o.id;
                i++;
            }
            // Re-selects the cell under the cursor so the highlight reflects the refreshed rows.
            grdFixedAssets.Select(grdFixedAssets.Row, grdFixedAssets.Col);
        }

        Form winformOpen(string formName)
        {
            // OpenForms returns null when no open form has this name, which callers treat as "not
            // open".
            return Application.OpenForms[formName];
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmAddNewGLFixedAsset") != null)
            {
                MessageBox.Show("The frmAddNewGLFixedAsset must be closed to proceed.", "Close frmAddNewGLFixedAsset", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (glc.glRoaEmpty())
            {
                MessageBox.Show("Rate of Amortisation table is empty." + Environment.NewLine
                  + "Add rate of amortisation to proceed.", "No Rate of Amortisation", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                // Add passes 0, whereas Update passes the selected row's stored id.
                frmAddNewGLFixedAsset frmFixedAsset = new frmAddNewGLFixedAsset(0);

                frmFixedAsset.VisualStyle = VeltaTec.visualStyle;
                frmFixedAsset.Show();
            }
        }

        void btnUpdateHandler()
        {
            if (winformOpen("frmAddNewGLFixedAsset") != null)
            {
                MessageBox.Show("The frmAddNewGLFixedAsset must be closed to proceed.", "Close frmAddNewGLFixedAsset", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (grdFixedAssets.RowSel < 0)
            {
                MessageBox.Show("Select a row to update.", "No Selected Row", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                // The hidden "id" cell holds the record key; it is read as text and parsed because
                // the cell is typed as object.
                long id = long.Parse(grdFixedAssets[grdFixedAssets.RowSel, "id"].ToString());
                frmAddNewGLFixedAsset frmFixedAsset = new frmAddNewGLFixedAsset(id);

                frmFixedAsset.VisualStyle = VeltaTec.visualStyle;
                frmFixedAsset.Show();
            }
        }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            btnUpdateHandler();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Returns false for every id; nothing in this form calls it.
        /// </summary>
        bool isFixedAssetsBeingReferenced(long id)
        {
            bool isReferenced = false;
            return isReferenced;
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {

            int newRows = grdFixedAssets.Rows.Selected.Count;
            if (newRows == 0)
            {
                MessageBox.Show("Nothing selected!" + Environment.NewLine
                    + "Select a row to delete.",
                    "No Selection", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            string rowsSelected = string.Empty;
            // Builds the prompt text, e.g. "A1, A2, " for two selected rows; the trailing
            // separator stays in the message.
            foreach (Row row in grdFixedAssets.Rows.Selected)
            {
                int index = row.Index;
                rowsSelected += grdFixedAssets[index, grdFixedAssets.Cols["assetID"].Index] + ", ";
            }
            DialogResult dialogResult = MessageBox.Show(
                "Do you want to delete fixed asset with asset ID " + rowsSelected,
                "Delete Selected Rows", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (dialogResult == DialogResult.Yes)
            {
                foreach (Row row in grdFixedAssets.Rows.Selected)
                {
                    int index = row.Index;

                    // Removes the record through the controller before dropping its grid row, so
                    // the grid only loses rows whose delete was requested. The fixedAssetEntries
                    // cache is left as is, but deleted ids no longer appear in the grid, so Print
                    // Now cannot reach them.
                    glc.deleteGLAssets(long.Parse(grdFixedAssets[index, grdFixedAssets.Cols["id"].Index].ToString()));
                    grdFixedAssets.Rows.Remove(row);
                }
            }

            grdFixedAssets.Select(grdFixedAssets.Row, grdFixedAssets.Col);
        }

        private void hideControls()
        {
            btnPrintNow.Visible = false;
            inputPanelPrintSelection.Visible = false;
            lblPrintSelection.Visible = false;
            chkBoxAllEntries.Visible = false;
            chkBoxSelected.Visible = false;
        }

        private void unHideControls()
        {
            btnPrintNow.Visible = true;
            inputPanelPrintSelection.Visible = true;
            lblPrintSelection.Visible = true;
            // BringToFront keeps the label and checkboxes drawn above inputPanelPrintSelection,
            // which overlaps them.
            lblPrintSelection.BringToFront();
            chkBoxAllEntries.Visible = true;
            chkBoxAllEntries.BringToFront();
            chkBoxSelected.Visible = true;
            chkBoxSelected.BringToFront();
        }

        private void grdFixedAssets_DoubleClick(object sender, EventArgs e)
        {
            btnUpdateHandler();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // Print Now sits at almost the same position as Print, so hiding Print makes Print Now
            // appear in its place. Nothing shown calls hideControls again, so the options stay
            // visible for the rest of the form's life.
            btnPrint.Visible = false;
            btnPrintNow.BringToFront();
            btnPrintNow.Focus();
            unHideControls();
        }

        private void btnPrintNow_Click(object sender, EventArgs e)
        {

            long id;
            GLAssetsTable glat;
            List<GLAssetsTable> gLAssetsTables = new List<GLAssetsTable>();
            id = 0;
            glat = null;

            if (chkBoxAllEntries.Checked)
            {
                // Walks every data row, skipping the header, in grid order; the cast requires the
                // "id" cell to hold a boxed long.
                for (int i = 1; i < grdFixedAssets.Rows.Count; i++)
                {
                    id = (long)grdFixedAssets.GetData(i, "id");
                    glat = fixedAssetEntries.Find(asset => asset.id == id);
                    // Rows whose id has no cached record are skipped rather than failing the
                    // print.
                    if (glat != null)
                    {
                        gLAssetsTables.Add(glat);
                    }
                }
            }
            else if (chkBoxSelected.Checked)
            {
                foreach (Row row in grdFixedAssets.Rows.Selected)
                {
                    int index = row.Index;
                    id = (long)grdFixedAssets.GetData(index, "id");
                    glat = fixedAssetEntries.Find(i => i.id == id);
                    if (glat != null)
                    {
                        gLAssetsTables.Add(glat);
                    }
                }
            }

            // Also reached when neither box is checked, since both branches above are then skipped
            // and the list stays empty.
            if (gLAssetsTables.Count == 0)
            {
                MessageBox.Show("Nothing selected to print." + Environment.NewLine
                    + "Select rows to print or select all" + Environment.NewLine
                    + "entries to print.", "Nothing selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            else
            {
                // The report form receives only the collected records; whatever it does with them
                // happens inside its constructor.
                frmReportFixedAssets frmReportGLFixedAssetsPrint = new frmReportFixedAssets(gLAssetsTables);
            }
        }

        /// <summary>
        /// Together with chkBoxSelected_Click this makes the two boxes act like radio buttons: a
        /// click always checks the clicked box and clears the other. All Entries starts checked by
        /// design.
        /// </summary>
        private void chkBoxAllEntries_Click(object sender, EventArgs e)
        {
            chkBoxAllEntries.Checked = true;
            chkBoxSelected.Checked = false;
        }

        private void chkBoxSelected_Click(object sender, EventArgs e)
        {
            chkBoxSelected.Checked = true;
            chkBoxAllEntries.Checked = false;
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
        /// Designer-generated layout; btnClose is wired to btnCancel_Click, and the grid's columns
        /// come from the ColumnInfo resource string.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLFixedAssetsAndDepreciation));
            this.btnUpdate = new C1.Win.C1Input.C1Button();
            this.btnDelete = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnAdd = new C1.Win.C1Input.C1Button();
            this.grdFixedAssets = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.chkBoxSelected = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxAllEntries = new C1.Win.C1Input.C1CheckBox();
            this.lblPrintSelection = new System.Windows.Forms.Label();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.inputPanelPrintSelection = new C1.Win.C1InputPanel.C1InputPanel();
            this.btnPrintNow = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.grdFixedAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelPrintSelection)).BeginInit();
            this.SuspendLayout();
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnUpdate.Location = new System.Drawing.Point(721, 72);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(110, 35);
            this.btnUpdate.TabIndex = 47;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnDelete.Location = new System.Drawing.Point(721, 113);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(110, 35);
            this.btnDelete.TabIndex = 48;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnClose.Location = new System.Drawing.Point(721, 154);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 49;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnAdd.Location = new System.Drawing.Point(721, 31);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(110, 35);
            this.btnAdd.TabIndex = 46;
            this.btnAdd.Text = "Add";
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // grdFixedAssets
            // 
            this.grdFixedAssets.AllowDelete = true;
            this.grdFixedAssets.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdFixedAssets.AllowEditing = false;
            this.grdFixedAssets.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdFixedAssets.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdFixedAssets.ColumnInfo = resources.GetString("grdFixedAssets.ColumnInfo");
            this.grdFixedAssets.ExtendLastCol = true;
            this.grdFixedAssets.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdFixedAssets.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.grdFixedAssets.Location = new System.Drawing.Point(24, 31);
            this.grdFixedAssets.Name = "grdFixedAssets";
            this.grdFixedAssets.Rows.Count = 1;
            this.grdFixedAssets.Rows.DefaultSize = 20;
            this.grdFixedAssets.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdFixedAssets.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdFixedAssets.Size = new System.Drawing.Size(690, 389);
            this.grdFixedAssets.StyleInfo = resources.GetString("grdFixedAssets.StyleInfo");
            this.grdFixedAssets.TabIndex = 45;
            this.grdFixedAssets.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdFixedAssets.DoubleClick += new System.EventHandler(this.grdFixedAssets_DoubleClick);
            // 
            // chkBoxSelected
            // 
            this.chkBoxSelected.AutoSize = true;
            this.chkBoxSelected.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSelected.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSelected.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSelected.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.chkBoxSelected.Location = new System.Drawing.Point(730, 278);
            this.chkBoxSelected.Name = "chkBoxSelected";
            this.chkBoxSelected.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSelected.Size = new System.Drawing.Size(76, 21);
            this.chkBoxSelected.TabIndex = 153;
            this.chkBoxSelected.Text = "Selected";
            this.chkBoxSelected.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkBoxSelected.UseVisualStyleBackColor = false;
            this.chkBoxSelected.Value = null;
            this.chkBoxSelected.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSelected.Click += new System.EventHandler(this.chkBoxSelected_Click);
            // 
            // chkBoxAllEntries
            // 
            this.chkBoxAllEntries.AutoSize = true;
            this.chkBoxAllEntries.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxAllEntries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.chkBoxAllEntries.Checked = true;
            this.chkBoxAllEntries.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkBoxAllEntries.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxAllEntries.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.chkBoxAllEntries.Location = new System.Drawing.Point(730, 253);
            this.chkBoxAllEntries.Name = "chkBoxAllEntries";
            this.chkBoxAllEntries.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxAllEntries.Size = new System.Drawing.Size(82, 21);
            this.chkBoxAllEntries.TabIndex = 152;
            this.chkBoxAllEntries.Text = "All Entries";
            this.chkBoxAllEntries.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.chkBoxAllEntries.UseVisualStyleBackColor = false;
            this.chkBoxAllEntries.Value = true;
            this.chkBoxAllEntries.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxAllEntries.Click += new System.EventHandler(this.chkBoxAllEntries_Click);
            // 
            // lblPrintSelection
            // 
            this.lblPrintSelection.AutoSize = true;
            this.lblPrintSelection.BackColor = System.Drawing.Color.Transparent;
            this.lblPrintSelection.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPrintSelection.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(27)))), ((int)(((byte)(63)))), ((int)(((byte)(139)))));
            this.lblPrintSelection.Location = new System.Drawing.Point(726, 235);
            this.lblPrintSelection.Name = "lblPrintSelection";
            this.lblPrintSelection.Size = new System.Drawing.Size(86, 15);
            this.lblPrintSelection.TabIndex = 154;
            this.lblPrintSelection.Text = "Print Selection";
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnPrint.Location = new System.Drawing.Point(721, 197);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 151;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // inputPanelPrintSelection
            // 
            this.inputPanelPrintSelection.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelPrintSelection.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelPrintSelection.BorderThickness = 1;
            this.inputPanelPrintSelection.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelPrintSelection.Location = new System.Drawing.Point(721, 247);
            this.inputPanelPrintSelection.Name = "inputPanelPrintSelection";
            this.inputPanelPrintSelection.Size = new System.Drawing.Size(110, 64);
            this.inputPanelPrintSelection.TabIndex = 155;
            this.inputPanelPrintSelection.TabStop = false;
            this.inputPanelPrintSelection.VisualStyle = C1.Win.C1InputPanel.VisualStyle.Office2007Blue;
            // 
            // btnPrintNow
            // 
            this.btnPrintNow.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.btnPrintNow.Location = new System.Drawing.Point(720, 197);
            this.btnPrintNow.Name = "btnPrintNow";
            this.btnPrintNow.Size = new System.Drawing.Size(110, 35);
            this.btnPrintNow.TabIndex = 156;
            this.btnPrintNow.Text = "Print Now";
            this.btnPrintNow.UseVisualStyleBackColor = true;
            this.btnPrintNow.Click += new System.EventHandler(this.btnPrintNow_Click);
            // 
            // frmGLFixedAssetsAndDepreciation
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(850, 455);
            this.Controls.Add(this.chkBoxSelected);
            this.Controls.Add(this.chkBoxAllEntries);
            this.Controls.Add(this.lblPrintSelection);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnUpdate);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.grdFixedAssets);
            this.Controls.Add(this.inputPanelPrintSelection);
            this.Controls.Add(this.btnPrintNow);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLFixedAssetsAndDepreciation";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Fixed Assets and Depreciation";
            ((System.ComponentModel.ISupportInitialize)(this.grdFixedAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelPrintSelection)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
