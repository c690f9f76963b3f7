/*
 * Shows a list of general-ledger entries in a grid with a check box on each row and unposts the
 * ones the user ticks. The constructors load the vendor list, keep the entries they are given and
 * fill one grid row per entry. On Unpost, ticked rows are matched back to their entries through
 * the Id column and flagged. The flagged entries are passed to one of two routines, chosen by the
 * flag given to the constructor. One routine only deletes the GL ledger and check register
 * records; the other also marks the linked AP ledger rows and payment as not posted.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAPUnpostSelectedGLEntriesCashBasis : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// All reads, updates and deletes go through this one controller, which every method here
        /// shares.
        /// </summary>
        APController apc = new APController();
        List<MainVendor> vendors = new List<MainVendor>();
        /// <summary>
        /// Holds the caller's entries. btnUnpost_Click swaps it for the ticked subset while it
        /// runs, then puts the full list back.
        /// </summary>
        List<Ledger> glLedgerUnpostEntries = new List<Ledger>();
        /// <summary>
        /// Chooses the unpost path. The one-argument constructor never sets it, so it stays false
        /// and that constructor always uses the full AP unpost.
        /// </summary>
        private bool ledgerEntriesOnlyExist;

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblSelectEntries;
        private C1.Win.C1FlexGrid.C1FlexGrid grdSelectGLEntries;
        private C1.Win.C1Input.C1Button btnUnpost;
        private C1.Win.C1Input.C1Button btnSelectAll;
        private C1.Win.C1Input.C1Button btnClearAll;
        private C1.Win.C1Input.C1Button btnCancel;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;

        public frmAPUnpostSelectedGLEntriesCashBasis()
        {
            InitializeComponent();
        }

        public frmAPUnpostSelectedGLEntriesCashBasis(List<Ledger> ledgerEntries)
        {
            InitializeComponent();
            // Must run before FillGrdSelectGLEntries, which looks up vendor names in this list.
            InitData();
            this.glLedgerUnpostEntries = ledgerEntries;
            FillGrdSelectGLEntries(ledgerEntries);
        }

        public frmAPUnpostSelectedGLEntriesCashBasis(List<Ledger> ledgerEntries, bool result)
        {
            InitializeComponent();
            InitData();
            this.ledgerEntriesOnlyExist = result;
            this.glLedgerUnpostEntries = ledgerEntries;
            FillGrdSelectGLEntries(ledgerEntries);
        }

        private void InitData()
        {
            vendors = apc.populateMainVendors();
        }

        /// <summary>
        /// Row 0 is the header, so data starts at row 1. A row is added while the entry count is at
        /// least the row count. For example, with 3 entries and the grid's starting count of 1, the
        /// count goes 1→2→3→4, which leaves data rows 1 to 3.
        /// </summary>
        private void FillGrdSelectGLEntries(List<Ledger> ledgerEntries)
        {
            MainVendor mainVendor = null;

            grdSelectGLEntries.Redraw = false;
            int ctr = 1;

            foreach (var ledger in ledgerEntries)
            {
                if (ledgerEntries.Count >= grdSelectGLEntries.Rows.Count)
                {
                    grdSelectGLEntries.Rows.Add();
                }

                grdSelectGLEntries[ctr, "Date"] = ledger.entryDate;
                grdSelectGLEntries[ctr, "Check #"] = ledger.checkNumber;
                grdSelectGLEntries[ctr, "Total Amount"] = ledger.totalAmount;

                // The Name cell shows the vendor's name when idVendor matches a loaded vendor, and
                // falls back to vendorItemDesc otherwise.
                mainVendor = vendors.Find(i => i.id == ledger.idVendor);

                if (mainVendor == null)
                {
                    grdSelectGLEntries[ctr, "Name"] = ledger.vendorItemDesc;
                }
                else
                {
                    grdSelectGLEntries[ctr, "Name"] = mainVendor.vendorName;
                }

                // The Unpost handler reads the check box at column index 5 and the id at index 6.
                // Those indexes must point to the Select and Id columns filled here.
                grdSelectGLEntries[ctr, "Id"] = ledger.id;

                grdSelectGLEntries[ctr, "Select"] = false;

                ctr++;
            }

            grdSelectGLEntries.Redraw = true;
        }

        private void btnUnpost_Click(object sender, EventArgs e)
        {
            // Get items selected via the check boxes
            for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
            {
                var check = grdSelectGLEntries.GetCellCheck(i, 5);

                if (check == C1.Win.C1FlexGrid.CheckEnum.Checked)
                {
                    {
                        // The cast assumes the Id cell holds a long.
                        var id = (long)grdSelectGLEntries.GetData(i, 6);

                        // find the ledger only for the remove list
                        var ledger = glLedgerUnpostEntries.Find(l => l.id == id);

                        // mark the selected item
                        if (ledger != null)
                            ledger.ledgerTypeEntries = 1;
                    }
                }
            }

            // keep only the marked items
            var allEntries = glLedgerUnpostEntries;
            // Marks are set on the caller's own objects and are never cleared. Any entry whose
            // ledgerTypeEntries is already 1, whether from an earlier click or from the caller, is
            // therefore included too.
            glLedgerUnpostEntries = glLedgerUnpostEntries.FindAll(i => i.ledgerTypeEntries == 1);

            // unpost
            if (this.ledgerEntriesOnlyExist)
                FixGLEntryOnly();
            else
                UnpostAPEntriesFromGLCashBasisHandler();

            // Restoring the full list lets a later click still match every grid row's id.
            glLedgerUnpostEntries = allEntries;
        }

        /// <summary>
        /// Deletes the ledger and its check register for every flagged entry. The count therefore
        /// equals the number of flagged entries.
        /// </summary>
        private void FixGLEntryOnly()
        {
            int recCount = 0;

            foreach (var parent in glLedgerUnpostEntries)
            {
                recCount += 1;

                // remove the ledger
                apc.deleteGLLedger(parent.id);
                // remove main check register
                apc.deleteMainCheckRegister(parent.idMainCheckRegister);
            }


            // The dialog result becomes OK only after at least one record was processed and the
            // user has dismissed the message.
            if (recCount > 0)
            {
                DialogResult result3 = MessageBox.Show(DoubleEntryMessages.All_Processed, "Task Complete!", MessageBoxButtons.OK, MessageBoxIcon.Information);

                if (result3 == DialogResult.OK)
                {
                    this.DialogResult = DialogResult.OK;
                }
            }
            else
                MessageBox.Show(DoubleEntryMessages.No_Records_Updated, "Task Complete!", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// An entry is processed only when both a payment linked to its ledger id and its check
        /// register are found. Its AP ledger rows are reset first, then the payment, and then the
        /// GL ledger and check register are deleted.
        /// </summary>
        private void UnpostAPEntriesFromGLCashBasisHandler()
        {
            int recCount = 0;

            foreach (var parent in glLedgerUnpostEntries)
            {
                var apPayment = apc.PopulateAPPaymentsByIdLedger(parent.id);

                if (apPayment != null)
                {
                    var checkRegister = apc.populateMainCheckRegister(parent.idMainCheckRegister);

                    // An entry with no check register is left untouched and not counted.
                    if (checkRegister != null)
                    {
                        recCount += 1;

                        var apPaymentsDetailsList = apc.populateAPPaymentsDetailsByIdAPPayments(apPayment.id);

                        foreach (var child in apPaymentsDetailsList)
                        {
                            var apLedger = apc.populateAPLedger(child.idAPLedger);

                            UpdateAPLedger(apLedger);
                        }

                        // update parent tables
                        if (apPayment != null) UpdateAPPayments(apPayment);
                        apc.deleteGLLedger(parent.id);
                        apc.deleteMainCheckRegister(checkRegister.id);
                    }
                }
            }


            // For example, if 3 entries are flagged and one has no payment, recCount is 2 and the
            // "all processed" message is shown.
            if (recCount > 0)
            {
                DialogResult result3 = MessageBox.Show(DoubleEntryMessages.All_Processed, "Task Complete!", MessageBoxButtons.OK, MessageBoxIcon.Information);

                if (result3 == DialogResult.OK)
                {
                    this.DialogResult = DialogResult.OK;
                }
            }
            else
                MessageBox.Show(DoubleEntryMessages.No_Records_Updated, "Task Complete!", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Clearing the posted flag, the posting date and the ledger link detaches this AP ledger
        /// row from the deleted GL entry.
        /// </summary>
        private void UpdateAPLedger(APLedger apLedger)
        {
            apLedger.postedToGL = false;
            apLedger.datePostedGL = null;
            apLedger.idLedger = null;

            // save the updated ledger
            apc.UpdateAPLedger(apLedger);
        }

        /// <summary>
        /// Clears the same three fields on the payment before saving it.
        /// </summary>
        private void UpdateAPPayments(APPayments apPayment)
        {
            apPayment.postedGL = false;
            apPayment.datePostedGL = null;
            apPayment.idLedger = null;

            // update the payment
            apc.UpdateAPPayment(apPayment);            
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // Starts at row 1 so the header row is skipped.
            for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
            {
                grdSelectGLEntries.SetCellCheck(i, 5, C1.Win.C1FlexGrid.CheckEnum.Checked);
            }
        }

        private void btnClearAll_Click(object sender, EventArgs e)
        {
            for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
            {
                grdSelectGLEntries.SetCellCheck(i, 5, C1.Win.C1FlexGrid.CheckEnum.Unchecked);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closes without setting DialogResult to OK.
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
        /// Rows.Count = 1 leaves only the header row, which the fill and check-box loops depend on.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPUnpostSelectedGLEntriesCashBasis));
            this.lblSelectEntries = new System.Windows.Forms.Label();
            this.grdSelectGLEntries = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.btnUnpost = new C1.Win.C1Input.C1Button();
            this.btnSelectAll = new C1.Win.C1Input.C1Button();
            this.btnClearAll = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdSelectGLEntries)).BeginInit();
            this.SuspendLayout();
            // 
            // lblSelectEntries
            // 
            this.lblSelectEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblSelectEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectEntries.Location = new System.Drawing.Point(28, 18);
            this.lblSelectEntries.Name = "lblSelectEntries";
            this.lblSelectEntries.Size = new System.Drawing.Size(479, 20);
            this.lblSelectEntries.TabIndex = 157;
            this.lblSelectEntries.Text = "Select the GL entries to unpost:";
            // 
            // grdSelectGLEntries
            // 
            this.grdSelectGLEntries.AllowDelete = true;
            this.grdSelectGLEntries.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdSelectGLEntries.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdSelectGLEntries.AutoGenerateColumns = false;
            this.grdSelectGLEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdSelectGLEntries.ColumnInfo = resources.GetString("grdSelectGLEntries.ColumnInfo");
            this.grdSelectGLEntries.ExtendLastCol = true;
            this.grdSelectGLEntries.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdSelectGLEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdSelectGLEntries.Location = new System.Drawing.Point(31, 40);
            this.grdSelectGLEntries.Name = "grdSelectGLEntries";
            this.grdSelectGLEntries.Rows.Count = 1;
            this.grdSelectGLEntries.Rows.DefaultSize = 20;
            this.grdSelectGLEntries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdSelectGLEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdSelectGLEntries.ShowCursor = true;
            this.grdSelectGLEntries.ShowErrors = true;
            this.grdSelectGLEntries.Size = new System.Drawing.Size(775, 389);
            this.grdSelectGLEntries.StyleInfo = resources.GetString("grdSelectGLEntries.StyleInfo");
            this.grdSelectGLEntries.TabIndex = 156;
            this.grdSelectGLEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // btnUnpost
            // 
            this.btnUnpost.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnUnpost.Location = new System.Drawing.Point(831, 40);
            this.btnUnpost.Name = "btnUnpost";
            this.btnUnpost.Size = new System.Drawing.Size(110, 35);
            this.btnUnpost.TabIndex = 155;
            this.btnUnpost.Text = "Unpost";
            this.btnUnpost.UseVisualStyleBackColor = true;
            this.btnUnpost.Click += new System.EventHandler(this.btnUnpost_Click);
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnSelectAll.Location = new System.Drawing.Point(831, 82);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new System.Drawing.Size(110, 35);
            this.btnSelectAll.TabIndex = 152;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            this.btnSelectAll.Click += new System.EventHandler(this.btnSelectAll_Click);
            // 
            // btnClearAll
            // 
            this.btnClearAll.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClearAll.Location = new System.Drawing.Point(831, 123);
            this.btnClearAll.Name = "btnClearAll";
            this.btnClearAll.Size = new System.Drawing.Size(110, 35);
            this.btnClearAll.TabIndex = 153;
            this.btnClearAll.Text = "Clear All";
            this.btnClearAll.UseVisualStyleBackColor = true;
            this.btnClearAll.Click += new System.EventHandler(this.btnClearAll_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnCancel.Location = new System.Drawing.Point(831, 164);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 154;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.DodgerBlue;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(729, 29);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(2, 11);
            this.label2.TabIndex = 214;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.DodgerBlue;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(501, 28);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(230, 2);
            this.label1.TabIndex = 215;
            // 
            // frmAPUnpostSelectedGLEntriesCashBasis
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CaptionFont = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(968, 471);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.lblSelectEntries);
            this.Controls.Add(this.grdSelectGLEntries);
            this.Controls.Add(this.btnUnpost);
            this.Controls.Add(this.btnSelectAll);
            this.Controls.Add(this.btnClearAll);
            this.Controls.Add(this.btnCancel);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPUnpostSelectedGLEntriesCashBasis";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Unpost Selected GL Entries - Cash Basis";
            ((System.ComponentModel.ISupportInitialize)(this.grdSelectGLEntries)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
