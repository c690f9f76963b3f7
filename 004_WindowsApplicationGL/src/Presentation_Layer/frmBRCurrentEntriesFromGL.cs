/*
 * Shows the general ledger bank reconciliation entries for the month that ends on options.endDate.
 * It shows either deposits (nonzero debits) or expenses (nonzero credits). The data constructor
 * builds the controls, writes the header label, then filters and sorts the entries by date, fills
 * the grid and sets the totals box. The parameterless constructor only builds the controls. Each
 * fill clears the grid below its header row and ends with a blank row and a Totals row.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Properties;
using WindowsApplication_GL.Business_Layer;


namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmBRCurrentEntriesFromGL : C1RibbonForm
    {
        #region Member Variables
        private System.ComponentModel.IContainer components;
        #endregion

        #region Constructor
        public frmBRCurrentEntriesFromGL()
        {
            this.components = null;
            InitializeComponent();
        }

        /// <summary>
        /// InitializeComponent must run first, because InitForms and the handler write into
        /// controls it creates; options.endDate must have a value or .Value throws.
        /// </summary>
        public frmBRCurrentEntriesFromGL(List<BankRecTable> brEntries, Options options, bool deposits)
        {
            this.components = null;
            InitializeComponent();
            InitForms(options, deposits);
            CurrentEntriesFromGLHandler(brEntries, options, deposits);
        }
        #endregion

        #region Methods

        private void InitForms(Options options, bool deposits)
        {
            string title = string.Empty;
            DateTime beginningOfMonth = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            if(deposits)
                title = "Current Deposits From The General Ledger  -  Only Showing Deposits For ";
            else
                title = "Current Expenses From The General Ledger  -  Only Showing Expenses For ";

            lblShowInfo.Text = title + "Account Numbers: " + options.accountNumbers + "  and  Date From: " + beginningOfMonth.ToShortDateString() + "  To: " + options.endDate.Value.ToShortDateString();
        }

        private void CurrentEntriesFromGLHandler(List<BankRecTable> brEntries, Options options, bool deposits)
        {
            // The window runs from the first of endDate's month to endDate itself, so an end date
            // on the 15th keeps entries dated the 1st through the 15th.
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            List<BankRecTable> currentEntries = new List<BankRecTable>();

            // endDate is nullable, so these are lifted comparisons; an entry whose time of day
            // falls after endDate's time on the same day is left out.
            if (deposits)
                currentEntries = brEntries.FindAll(i => i.entryDate >= startDate && i.entryDate <= options.endDate && i.debitAmount != 0);
            else
                currentEntries = brEntries.FindAll(i => i.entryDate >= startDate && i.entryDate <= options.endDate && i.creditAmount != 0);

            currentEntries = currentEntries.OrderBy(i => i.entryDate).ToList();
            FillGrid(currentEntries, deposits);

            if (deposits)
                txtTotals.Text = currentEntries.Sum(i => i.debitAmount).ToString("C");
            else
                txtTotals.Text = (currentEntries.Sum(i => i.creditAmount) * -1).ToString("C");
        }

        private void DeleteRowsFromGrid()
        {
            // Row 0 is the fixed header, so it is kept; with only the header present this removes
            // nothing.
            grdGLEntries.Rows.RemoveRange(1, grdGLEntries.Rows.Count - 1);
        }

        public void FillGrid(List<BankRecTable> entries, bool deposits)
        {
            DeleteRowsFromGrid();
            int counter = 1;
            // Redraw stays off for the whole fill and is turned back on at the end.
            grdGLEntries.Redraw = false;
            {
                foreach (BankRecTable entry in entries)
                {
                    // After clearing, Rows.Count equals counter at each pass, so one row is added
                    // per entry: two entries take the row count from 1 to 2, then to 3.
                    if ((entries.Count >= grdGLEntries.Rows.Count))
                        grdGLEntries.Rows.Add();

                    this.grdGLEntries[counter, "EntryDate"] = entry.entryDate;
                    this.grdGLEntries[counter, "CheckNumber"] = entry.checkNumber;
                    this.grdGLEntries[counter, "Description"] = entry.vendorDescription;

                    if (deposits)
                        this.grdGLEntries[counter, "Amount"] = entry.debitAmount;
                    else
                        this.grdGLEntries[counter, "Amount"] = entry.creditAmount * -1;

                    // Only data rows get this flag; the spacer row and Totals row leave it unset.
                    this.grdGLEntries[counter, "GeneralLedgerEntry"] = "True";

                    counter += 1;
                }
                // With two entries the loop leaves counter at 3, so row 3 stays blank and the
                // Totals text goes into row 4.
                grdGLEntries.Rows.Add();
                counter += 1;
                grdGLEntries.Rows.Add();
                this.grdGLEntries[counter, "Description"] = "Totals:";
                if (deposits)
                    this.grdGLEntries[counter, "Amount"] = entries.Sum(i => i.debitAmount).ToString("C");
                else
                    this.grdGLEntries[counter, "Amount"] = (entries.Sum(i => i.creditAmount) * -1).ToString("C");
            }
            grdGLEntries.Redraw = true;
        }

        #endregion

        #region Event Handling Methods

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // The preview dialog is maximized before PrintGrid opens it.
            Form print = grdGLEntries.PrintParameters.PrintPreviewDialog;
            print.WindowState = FormWindowState.Maximized;
            grdGLEntries.PrintGrid("", PrintGridFlags.ShowPreviewDialog);
        }

        #endregion

        #region Dispose and Initialize Methods
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The grid's columns, which FillGrid addresses by name, come from the ColumnInfo resource
        /// string, and Rows.Count = 1 leaves only the header row; the label text set here is
        /// replaced by InitForms when data is passed in.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBRCurrentEntriesFromGL));
            this.grdGLEntries = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblShowInfo = new System.Windows.Forms.Label();
            this.lblTotals = new System.Windows.Forms.Label();
            this.txtTotals = new C1.Win.C1Input.C1TextBox();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.grdGLEntries)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotals)).BeginInit();
            this.SuspendLayout();
            // 
            // grdGLEntries
            // 
            this.grdGLEntries.AllowDelete = true;
            this.grdGLEntries.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdGLEntries.AllowEditing = false;
            this.grdGLEntries.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdGLEntries.AutoGenerateColumns = false;
            this.grdGLEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdGLEntries.ColumnInfo = resources.GetString("grdGLEntries.ColumnInfo");
            this.grdGLEntries.ExtendLastCol = true;
            this.grdGLEntries.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdGLEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdGLEntries.Location = new System.Drawing.Point(25, 71);
            this.grdGLEntries.Name = "grdGLEntries";
            this.grdGLEntries.Rows.Count = 1;
            this.grdGLEntries.Rows.DefaultSize = 20;
            this.grdGLEntries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdGLEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdGLEntries.ShowCursor = true;
            this.grdGLEntries.ShowErrors = true;
            this.grdGLEntries.Size = new System.Drawing.Size(487, 389);
            this.grdGLEntries.StyleInfo = resources.GetString("grdGLEntries.StyleInfo");
            this.grdGLEntries.TabIndex = 33;
            this.grdGLEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // lblShowInfo
            // 
            this.lblShowInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblShowInfo.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblShowInfo.Location = new System.Drawing.Point(32, 32);
            this.lblShowInfo.Name = "lblShowInfo";
            this.lblShowInfo.Size = new System.Drawing.Size(480, 20);
            this.lblShowInfo.TabIndex = 109;
            this.lblShowInfo.Text = "Current Checks By Vendor  -  Only showing checks for vendors with account numbers:" +
    "";
            this.lblShowInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblTotals
            // 
            this.lblTotals.BackColor = System.Drawing.Color.Transparent;
            this.lblTotals.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotals.Location = new System.Drawing.Point(193, 481);
            this.lblTotals.Name = "lblTotals";
            this.lblTotals.Size = new System.Drawing.Size(88, 20);
            this.lblTotals.TabIndex = 110;
            this.lblTotals.Text = "Totals";
            this.lblTotals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtTotals
            // 
            this.txtTotals.AutoSize = false;
            this.txtTotals.BackColor = System.Drawing.Color.Transparent;
            this.txtTotals.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotals.DataType = typeof(decimal);
            this.txtTotals.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtTotals.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtTotals.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotals.Location = new System.Drawing.Point(262, 482);
            this.txtTotals.Name = "txtTotals";
            this.txtTotals.ReadOnly = true;
            this.txtTotals.Size = new System.Drawing.Size(165, 20);
            this.txtTotals.TabIndex = 111;
            this.txtTotals.Tag = null;
            this.txtTotals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotals.TextDetached = true;
            this.txtTotals.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // btnPrint
            // 
            this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(518, 71);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 173;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(518, 127);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 174;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // frmBRCurrentEntriesFromGL
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(643, 523);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.txtTotals);
            this.Controls.Add(this.lblTotals);
            this.Controls.Add(this.lblShowInfo);
            this.Controls.Add(this.grdGLEntries);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBRCurrentEntriesFromGL";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Current Entries From General Ledger  -  Bank Reconciliation Process";
            ((System.ComponentModel.ISupportInitialize)(this.grdGLEntries)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotals)).EndInit();
            this.ResumeLayout(false);

        }

        private C1FlexGrid grdGLEntries;

        private Label lblShowInfo;
        private Label lblTotals;
        private C1TextBox txtTotals;

        private C1Button btnPrint;
        private C1Button btnClose;

        #endregion
    }
}
