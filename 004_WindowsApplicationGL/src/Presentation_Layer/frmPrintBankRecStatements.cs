/*
 * Lists saved bank reconciliation folders and lets the user pick one to print. The constructor
 * loads the chart of accounts, then scans a temp directory for subfolders whose names start with
 * "20_". It splits each folder name into a processed date and an account number, looks up the
 * account name, sorts newest first, and fills the grid. The grid's check column allows only one
 * checked row. Print requires exactly one checked row and hands its folder name to the statement
 * printing form.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmPrintBankRecStatements : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Chart of accounts loaded once by IniData and searched by GetAccountName for every folder
        /// entry.
        /// </summary>
        private List<ChartOfAccountsTable> coas = new List<ChartOfAccountsTable>();
        /// <summary>
        /// Collects formatted entries, then is replaced by the same list sorted by date.
        /// </summary>
        private List<BankRecPrintingTable> bankRecPrintingEntries =
            new List<BankRecPrintingTable>();

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1FlexGrid.C1FlexGrid grdPrintBankRec;
        private System.Windows.Forms.Label lblPrintInfo;

        public frmPrintBankRecStatements()
        {
            InitializeComponent();
            // Must run before the formatting below, because GetAccountName reads coas.
            IniData();

            List<BankRecPrintingTable> filesToPrintEntries = FormatBankReconcilationForPrinting();
            FillGrdPrintBankRec(filesToPrintEntries);
        }

        private void IniData()
        {
            GLController glController = new GLController();
            coas = glController.populateChartOfAccounts();
        }

        private string GetAccountName(string accountNumber)
        {
            // The folder's account text is parsed as a float for the comparison, so non-numeric
            // text throws FormatException. An unmatched account gives an empty name.
            ChartOfAccountsTable coa = coas.Find(i => i.accountNumber == float.Parse(accountNumber));
            return coa != null ? coa.accountName : string.Empty;
        }

        private void DeleteRowsFromGrid()
        {
            // Delete all rows but the gridheader
            grdPrintBankRec.Rows.RemoveRange(1, grdPrintBankRec.Rows.Count - 1);
        }

        private void FillGrdPrintBankRec(List<BankRecPrintingTable> filesToPrintEntries)
        {
            DeleteRowsFromGrid();
            // Row 0 is the fixed header, so data starts at row 1.
            int i = 1;

            // Redraw is suspended while cells are filled and restored after the loop.
            grdPrintBankRec.Redraw = false;
            foreach (BankRecPrintingTable entry in filesToPrintEntries)
            {
                // After clearing, Rows.Count is 1. For 3 entries the row count grows 1→2→3→4,
                // which gives one data row per entry.
                if (filesToPrintEntries.Count >= grdPrintBankRec.Rows.Count)
                    grdPrintBankRec.Rows.Add();

                grdPrintBankRec[i, "accountNumber"] = entry.accountNumber;
                grdPrintBankRec[i, "accountName"] = entry.accountName;
                grdPrintBankRec[i, "processedDate"] = entry.dateProcessed;
                // Every row starts unchecked, so the later bool casts on this cell find a value.
                grdPrintBankRec[i, "checkBox"] = false;
                grdPrintBankRec[i, "directoryName"] = entry.directoryName;

                i++;
            }

            grdPrintBankRec.Redraw = true;
            grdPrintBankRec.Select(grdPrintBankRec.Row, grdPrintBankRec.Col);
        }

        private List<BankRecPrintingTable> FormatEntriesForPrinting(List<string> bankRecDirEntries)
        {
            BankRecPrintingTable entry = null;

            foreach(string e in bankRecDirEntries)
            {
                entry = new BankRecPrintingTable();
                // The part after the first underscore is the processed date and the part after the
                // second is the account number. A name with fewer than three parts throws
                // IndexOutOfRangeException.
                string[] fields = e.Split('_');
                
                entry.directoryName = e;
                entry.accountNumber = fields[2];
                entry.dateProcessed = fields[1];
                entry.dateProcessedBack = GetDateTime(entry.dateProcessed);
                entry.accountName = GetAccountName(entry.accountNumber);
                
                bankRecPrintingEntries.Add(entry);
            }

            // Sorting on the parsed date, not the text, puts the most recent folders first.
            bankRecPrintingEntries = bankRecPrintingEntries.OrderByDescending(i =>
                i.dateProcessedBack).ToList();

            return bankRecPrintingEntries;
        }

        private DateTime? GetDateTime(string date)
        {
            // DateTime.Parse throws on text it can't read, so this never returns null despite the
            // nullable type.
            return DateTime.Parse(date);
        }

        private List<string> GetBankRecDirEntries()
        {
            List<string> bankRecDirEntries = new List<string>();
            // The folder name is appended directly, so the configured path must already end with a
            // separator.
            string path = VeltaTec.bankRecPath;

            string tmpDir = path + "BankRecTEMP";

            var directory = new DirectoryInfo(tmpDir);

            // Only immediate subfolders matching the pattern are returned. A missing temp
            // directory throws DirectoryNotFoundException.
            var innerDirectories = directory.GetDirectories("20_*");

            foreach (var dir in innerDirectories)
            {
                string directoryName = new DirectoryInfo(dir.Name).Name;
                bankRecDirEntries.Add(directoryName);
            }

            return bankRecDirEntries;
        }

        private List<BankRecPrintingTable> FormatBankReconcilationForPrinting()
        {
            List<string> bankRecDirEntries = GetBankRecDirEntries();

            // Format the data for printing
            List<BankRecPrintingTable> filesToPrintEntries =
                FormatEntriesForPrinting(bankRecDirEntries);
            return filesToPrintEntries;
        }

        private int SelectedEntry()
        {
            // Counts the checked entries
            int checkedCounter = 0;
            // Starts at 1 to skip the header row. Null cells count as unchecked.
            for (int r = 1; r < grdPrintBankRec.Rows.Count; r++)
            {
                if (grdPrintBankRec[r, "checkBox"] != null)
                {
                    bool checkedEntry = (bool)grdPrintBankRec[r, "checkBox"];
                    if (checkedEntry)
                    {
                        checkedCounter++;
                    }
                }
            }

            return checkedCounter;
        }

        private BankRecPrintingTable GetInfoFromGrdPrintBankRec()
        {
            BankRecPrintingTable entry = null;

            // Returns the first checked row's folder name, or null if none is checked. The caller
            // has already confirmed exactly one check.
            for (int r = 1; r < grdPrintBankRec.Rows.Count; r++)
            {
                bool checkedEntry = (bool)grdPrintBankRec[r, "checkBox"];
                if (checkedEntry)
                {
                    entry = new BankRecPrintingTable();
                    entry.directoryName = grdPrintBankRec[r, "directoryName"].ToString();
                    break;
                }
            }

            return entry;
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // Each call rescans the whole grid, so the check count is computed twice on the
            // multiple-selection path.
            if (SelectedEntry() == 0)
            {
                MessageBox.Show("An account must be selected in order to print." +
                    " Please retry", "AME Financials", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (SelectedEntry() > 1)
            {
                MessageBox.Show("Only one account can be selected in order to print." +
                    " Please retry", "AME Financials", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                // Gets the information to print from the grdPrintBankRec grid
                BankRecPrintingTable entry = GetInfoFromGrdPrintBankRec();

                // Opens the frmBankReconcilationPrintStatements
                if (entry != null)
                {
                    frmBankReconcilationPrintStatements fPrint = 
                        new frmBankReconcilationPrintStatements(entry.directoryName);
                }
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void grdPrintBankRec_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
            // Column 3 is the check column. Checking one row clears every other data row, starting
            // at Rows.Fixed, so at most one row stays checked.
            if (e.Col == 3)
            {
                if (grdPrintBankRec.GetCellCheck(e.Row, e.Col) == C1.Win.C1FlexGrid.CheckEnum.Checked)
                {
                    for (int i = grdPrintBankRec.Rows.Fixed; i < grdPrintBankRec.Rows.Count; i++)
                    {
                        if (i != e.Row)
                        {
                            grdPrintBankRec.SetCellCheck(i, e.Col, C1.Win.C1FlexGrid.CheckEnum.Unchecked);
                        }
                    }
                }
            }
        }

        protected override void Dispose(bool disposing)
        {
            // Releases designer-created components before the base form disposes its controls.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The grid's columns come from the resource string, so the column keys used above
        /// ("checkBox", "directoryName" and the rest) must match its column names.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPrintBankRecStatements));
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.grdPrintBankRec = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblPrintInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdPrintBankRec)).BeginInit();
            this.SuspendLayout();
            // 
            // btnPrint
            // 
            this.btnPrint.BackColor = System.Drawing.Color.Transparent;
            this.btnPrint.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrint.Location = new System.Drawing.Point(668, 46);
            this.btnPrint.Name = nameof(btnPrint);
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 132;
            this.btnPrint.Text = string.Empty;
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.BackColor = System.Drawing.Color.Transparent;
            this.btnClose.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(668, 87);
            this.btnClose.Name = nameof(btnClose);
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 131;
            this.btnClose.Text = string.Empty;
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // grdPrintBankRec
            // 
            this.grdPrintBankRec.AllowDelete = true;
            this.grdPrintBankRec.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdPrintBankRec.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdPrintBankRec.AutoGenerateColumns = false;
            this.grdPrintBankRec.ColumnInfo = resources.GetString("grdPrintBankRec.ColumnInfo");
            this.grdPrintBankRec.ExtendLastCol = true;
            this.grdPrintBankRec.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdPrintBankRec.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F);
            this.grdPrintBankRec.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None;
            this.grdPrintBankRec.Location = new System.Drawing.Point(24, 46);
            this.grdPrintBankRec.Name = nameof(grdPrintBankRec);
            this.grdPrintBankRec.Rows.Count = 1;
            this.grdPrintBankRec.Rows.DefaultSize = 20;
            this.grdPrintBankRec.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdPrintBankRec.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdPrintBankRec.ShowCursor = true;
            this.grdPrintBankRec.Size = new System.Drawing.Size(632, 278);
            this.grdPrintBankRec.StyleInfo = resources.GetString("grdPrintBankRec.StyleInfo");
            this.grdPrintBankRec.TabIndex = 130;
            this.grdPrintBankRec.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdPrintBankRec_AfterEdit);
            // 
            // lblPrintInfo
            // 
            this.lblPrintInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblPrintInfo.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPrintInfo.Location = new System.Drawing.Point(21, 18);
            this.lblPrintInfo.Name = nameof(lblPrintInfo);
            this.lblPrintInfo.Size = new System.Drawing.Size(556, 15);
            this.lblPrintInfo.TabIndex = 133;
            this.lblPrintInfo.Text = string.Empty;
            // 
            // frmPrintBankRecStatements
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(803, 376);
            this.Controls.Add(this.lblPrintInfo);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.grdPrintBankRec);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = nameof(frmPrintBankRecStatements);
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = string.Empty;
            ((System.ComponentModel.ISupportInitialize)(this.grdPrintBankRec)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
