/*
 * Lets a user tick general ledger entries in a grid and reverse their posting. Reversing clears
 * the GL link on the related AP ledger rows and AP payments and deletes GL records through
 * APController. The constructor that takes a list loads vendors, keeps the list in
 * glLedgerUnpostEntries and fills one grid row per entry. Unpost narrows that shared list to the
 * ticked entries, runs the accrual handler on it and then restores the full list. Each handler
 * counts its changes, shows a message and sets DialogResult to OK after a nonzero count.
 */
#pragma warning disable IDE1006 // Ignorar advertencias de nombres en mayúsculas
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
#pragma warning restore IDE1006 // Ignorar advertencias de nombres en mayúsculas

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAPUnpostSelectedGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// One controller instance serves every read and write the form makes.
        /// </summary>
        APController apc = new APController();
        /// <summary>
        /// Filled by InitData and read only to turn a ledger's idVendor into a vendor name in the
        /// grid.
        /// </summary>
        List<MainVendor> vendors = new List<MainVendor>();
        /// <summary>
        /// The handlers read this field rather than a parameter, so btnUnpost_Click swaps in the
        /// ticked subset while a handler runs.
        /// </summary>
        List<Ledger> glLedgerUnpostEntries = new List<Ledger>();
        /// <summary>
        /// Caches for the id-range handler, which fills them with one range query each and then
        /// searches them in memory for every entry.
        /// </summary>
        List<APLedger> globalAPLedgers = new List<APLedger>();
        List<APPayments> globalApPaymentsEntries = new List<APPayments>();
        List<APPaymentDetails> globalApPaymentsDetailsEntries = new List<APPaymentDetails>();

        private IContainer components = null;
        private C1Button btnSelectAll;
        private C1Button btnClearAll;
        private C1Button btnCancel;
        private C1Button btnUnpost;
        private C1FlexGrid grdSelectGLEntries;
        private Label lblSelectEntries;
        private Label label1;
        private Label label2;
        private Label label3;

        /// <summary>
        /// InitData is not called here, so vendors stays empty and the grid stays empty.
        /// </summary>
        public frmAPUnpostSelectedGLEntries()
        {
            InitializeComponent();
        }

        private void InitData()
        {
            vendors = apc.populateMainVendors();
        }

        /// <summary>
        /// InitData must run before FillGrdSelectGLEntries, because the fill looks up vendor names
        /// in the loaded list.
        /// </summary>
        public frmAPUnpostSelectedGLEntries(List<Ledger> ledgerEntries)
        {
            InitializeComponent();
            InitData();
            this.glLedgerUnpostEntries = ledgerEntries;
            FillGrdSelectGLEntries(ledgerEntries);
        }

        /// <summary>
        /// Data rows start at row 1 because row 0 is the header row (the designer sets Rows.Count
        /// to 1). Redraw is off during the loop so the grid repaints once at the end.
        /// </summary>
        void FillGrdSelectGLEntries(List<Ledger> ledgerEntries)
        {
            MainVendor vendor = null;
            grdSelectGLEntries.Redraw = false;
            int row = 1;

            foreach (var ledger in ledgerEntries)
            {
                // A row is added while the entry count is at least the row count. With 3 entries
                // the grid grows from 1 to 2, 3 and 4 rows, which gives data rows 1 to 3.
                if (ledgerEntries.Count >= grdSelectGLEntries.Rows.Count)
                {
                    grdSelectGLEntries.Rows.Add();
                }

                grdSelectGLEntries[row, GLEntriesWindowProperty.DATE] = ledger.entryDate;
                grdSelectGLEntries[row, GLEntriesWindowProperty.CHECK_NUMBER] = ledger.checkNumber;
                grdSelectGLEntries[row, GLEntriesWindowProperty.TOTAL_AMOUNT] = ledger.totalAmount;

                // A matching vendor supplies its name; without a match the entry's own
                // vendorItemDesc is shown.
                vendor = vendors.Find((i) => i.id == ledger.idVendor);

                if (vendor == null)
                {
                    grdSelectGLEntries[row, GLEntriesWindowProperty.VENDOR] = ledger.vendorItemDesc;
                }
                else
                {
                    grdSelectGLEntries[row, GLEntriesWindowProperty.VENDOR] = vendor.vendorName;
                }
                grdSelectGLEntries[row, GLEntriesWindowProperty.BATCH_NUMBER] = ledger.groupID;
                // The stored ledger id lets the click handler and Unpost map a grid row back to
                // its entry.
                grdSelectGLEntries[row, GLEntriesWindowProperty.ID_LEDGER] = ledger.id;
                grdSelectGLEntries[row, GLEntriesWindowProperty.STATUS] = "";
                row++;
            }
            grdSelectGLEntries.Redraw = true;

        }

        /// <summary>
        /// Removes every row after header row 0; when Rows.Count is 1 the range is empty and
        /// nothing is removed.
        /// </summary>
        void DeleteRowsFromGrd()
        {
            grdSelectGLEntries.Rows.RemoveRange(1, grdSelectGLEntries.Rows.Count - 1);
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // Column 6 is the check column that btnUnpost_Click reads, and header row 0 is
            // skipped.
            for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
            {
                grdSelectGLEntries.SetCellCheck(i, 6, CheckEnum.Checked);
            }
        }

        private void btnClearAll_Click(object sender, EventArgs e)
        {
            for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
            {
                grdSelectGLEntries.SetCellCheck(i, 6, CheckEnum.Unchecked);
            }
        }

        /// <summary>
        /// Clears the payment's GL posted flag, posting date and ledger link, then saves it through
        /// the controller.
        /// </summary>
        void UpdateAPPayments(APPayments apPayment)
        {
            apPayment.postedGL = false;
            apPayment.datePostedGL = null;
            apPayment.idLedger = null;
            apc.UpdateAPPayment(apPayment);
        }

        /// <summary>
        /// Clears the AP ledger's posted flag, posting date and GL link, then saves it through the
        /// controller.
        /// </summary>
        void UpdateAPLedger(APLedger apLedger)
        {
            apLedger.postedToGL = false;
            apLedger.datePostedGL = null;
            apLedger.idLedger = null;
            apc.UpdateAPLedger(apLedger);
        }

        /// <summary>
        /// Sorting by id makes element 0 the lowest id and the last element the highest, and these
        /// bound the range queries. For example, ids 42, 7 and 19 give the range 7 to 42. The entry
        /// list and the payments fetched for that range must each hold at least one item for the
        /// indexing to work.
        /// </summary>
        void UnpostAPEntriesFromGLAccrualByIdRangeHandler()
        {
            int count = 0;
            glLedgerUnpostEntries = glLedgerUnpostEntries.OrderBy(i => i.id).ToList();
            long idLedgerMin = 0;
            long idLedgerMax = 0;
            idLedgerMin = glLedgerUnpostEntries[0].id;
            idLedgerMax = glLedgerUnpostEntries[glLedgerUnpostEntries.Count - 1].id;
            // The range can return records for ids that are not in the list; the Find calls below
            // match only records whose idLedger equals a listed entry.
            globalAPLedgers = apc.PopulateAPLedgerByIDLedger(idLedgerMin, idLedgerMax);


            globalApPaymentsEntries = apc.PopulateAPPaymentsByIDLedgerEntries(idLedgerMin, idLedgerMax);
            globalApPaymentsEntries = globalApPaymentsEntries.OrderBy(i => i.id).ToList();
            long idPaymentsMin = 0;
            long idPaymentsMax = 0;
            idPaymentsMin = globalApPaymentsEntries[0].id;
            idPaymentsMax = globalApPaymentsEntries[globalApPaymentsEntries.Count - 1].id;

            // Payment details are fetched over the span of payment ids and then grouped in memory
            // by idAPPayments.
            globalApPaymentsDetailsEntries = apc.PopulateAPPaymentDetails(idPaymentsMin, idPaymentsMax);
            foreach (var glLedgerUnpost in glLedgerUnpostEntries)
            {
                // A posted AP ledger is unposted and its GL entry deleted when it is unpaid, or
                // when it is paid and idMainCheckRegister is 0 (the case marked Manual). A paid
                // entry that has a check register is left to the payment loop.
                APLedger apLedger = globalAPLedgers.Find((i) => i.idLedger == glLedgerUnpost.id);
                if (apLedger != null)
                {
                    if (apLedger.postedToGL)
                    {
                        if (apLedger.paid)
                        {
                            if (glLedgerUnpost.idMainCheckRegister == 0) //Manual
                            {
                                count++;
                                UpdateAPLedger(apLedger);
                                apc.deleteGLLedger(glLedgerUnpost.id);
                            }

                        }
                        else
                        {
                            count++;
                            UpdateAPLedger(apLedger);
                            apc.deleteGLLedger(glLedgerUnpost.id);
                        }
                    }
                }

                // Each payment linked to this GL entry is cleared once for every detail whose AP
                // ledger still loads, and each of those details adds one to count.
                var apPayments = globalApPaymentsEntries.FindAll((i) => i.idLedger == glLedgerUnpost.id);
                foreach (var apPayment in apPayments)
                {
                    var apPaymentDetails = globalApPaymentsDetailsEntries.FindAll((i) => i.idAPPayments == apPayment.id);
                    foreach (var apPaymentDetail in apPaymentDetails)
                    {
                        APLedger apLedger2 = apc.populateAPLedger(apPaymentDetail.idAPLedger);
                        if (apLedger2 != null)
                        {
                            count++;
                            if (apLedger != null) UpdateAPLedger(apLedger);
                            UpdateAPPayments(apPayment);
                        }
                    }
                }
            }

            // Any change at all counts as success; acknowledging the message closes a modal form
            // with OK.
            if (count > 0)
            {
                DialogResult dr = MessageBox.Show("Records unposted successfully", "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                if (dr == DialogResult.OK)
                {
                    this.DialogResult = DialogResult.OK;
                }
            }
            else
                MessageBox.Show("Nothing to unpost", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }

        /// <summary>
        /// Follows the same decision rules as the id-range handler, but queries the controller for
        /// each entry instead of using cached lists.
        /// </summary>
        void UnpostAPEntriesFromGLAccrualHandler()
        {
            int count = 0;
            foreach (var ledgerUnpost in glLedgerUnpostEntries)
            {
                APLedger apLedger = apc.PopulateAPLedgerByIDLedger(ledgerUnpost.id);
                if (apLedger != null)
                {
                    if (apLedger.postedToGL)
                    {
                        if (apLedger.paid)
                        {
                            if (ledgerUnpost.idMainCheckRegister == 0) //Manual
                            {
                                count++;
                                UpdateAPLedger(apLedger);
                                apc.deleteGLLedger(ledgerUnpost.id);
                            }

                        }
                        else
                        {
                            count++;
                            UpdateAPLedger(apLedger);
                            apc.deleteGLLedger(ledgerUnpost.id);
                        }
                    }
                }

                var apPayments = apc.PopulateAPPaymentsByIDLedgerEntries(ledgerUnpost.id);
                // Taking count before the payment loop lets the check below see whether this
                // entry's payments changed anything.
                int countBeforePayments = count;
                foreach (var apPayment in apPayments)
                {
                    var apPaymentDetails = apc.populateAPPaymentsDetailsByIdAPPayments(apPayment.id);
                    foreach (var apPaymentDetail in apPaymentDetails)
                    {
                        APLedger apLedger2 = apc.populateAPLedger(apPaymentDetail.idAPLedger);
                        if (apLedger2 != null)
                        {
                            count++;
                            if (apLedger != null) UpdateAPLedger(apLedger);
                            UpdateAPPayments(apPayment);
                        }
                    }
                }

                // A check's GL entry is removed once its payment is unlinked.
                if (count > countBeforePayments)
                    apc.deleteGLLedger(ledgerUnpost.id);
            }

            if (count > 0)
            {
                DialogResult dr = MessageBox.Show("Records unposted successfully", "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                if (dr == DialogResult.OK)
                {
                    this.DialogResult = DialogResult.OK;
                }
            }
            else
                MessageBox.Show("Nothing to unpost", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }

        /// <summary>
        /// Starts from the payment instead of the AP ledger. Each entry whose id loads a payment
        /// adds one to count and has every AP ledger in that payment's details cleared.
        /// </summary>
        void UnpostAPEntriesFromGLCashBasisHandler()
        {
            int count = 0;
            foreach (var ledgerUnpost in glLedgerUnpostEntries)
            {
                APPayments apPayments = apc.PopulateAPPaymentsByIdLedger(ledgerUnpost.id);
                if (apPayments != null)
                {
                    count++;
                    var apPaymentDetails = apc.populateAPPaymentsDetailsByIdAPPayments(apPayments.id);
                    foreach (var apPaymentDetail in apPaymentDetails)
                    {
                        APLedger apLedger = apc.populateAPLedger(apPaymentDetail.idAPLedger);
                        UpdateAPLedger(apLedger);
                    }
                    // The payment is cleared and the GL entry and check register are deleted only
                    // when a check register loads for the entry's idMainCheckRegister.
                    MainCheckRegister mcr = apc.populateMainCheckRegister(ledgerUnpost.idMainCheckRegister);
                    if (mcr != null)
                    {
                        if (apPayments != null) UpdateAPPayments(apPayments);
                        apc.DeleteGLLedger(ledgerUnpost.id, false);
                        apc.DeleteMainCheckRegister(mcr.id, false);
                    }
                }
            }

            if (count > 0)
            {
                DialogResult dr = MessageBox.Show("Records unposted successfully", "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                if (dr == DialogResult.OK)
                {
                    this.DialogResult = DialogResult.OK;
                }
            }
            else
                MessageBox.Show("Nothing to unpost", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }

        /// <summary>
        /// Ticked rows mark their entry with ledgerTypeEntries = 1, and the list is then cut down
        /// to those entries for the unpost; the form's list is whole again afterwards.
        /// Column 7 must hold the ledger id as a boxed long for the cast.
        /// </summary>
        private void btnUnpost_Click(object sender, EventArgs e)
        {
            // Reads the tick in column 6 and the ledger id in column 7 of each data row, skipping
            // header row 0.
            for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
            {
                CheckEnum check = grdSelectGLEntries.GetCellCheck(i, 6);

                if (check == CheckEnum.Checked)
                {
                    long id = (long)grdSelectGLEntries.GetData(i, 7);
                    var entry = glLedgerUnpostEntries.Find((l) => l.id == id);
                    if (entry != null) entry.ledgerTypeEntries = 1;
                }
            }

            // Keeps the full list so it can be put back once the handler has run on the ticked
            // subset.
            var allEntries = glLedgerUnpostEntries;
            glLedgerUnpostEntries = glLedgerUnpostEntries.FindAll((i) => i.ledgerTypeEntries == 1);

            UnpostAPEntriesFromGLAccrualHandler();

            glLedgerUnpostEntries = allEntries;
        }

        /// <summary>
        /// Copies the clicked row's SELECTED value onto every row with the same ledger id, so rows
        /// for one GL entry are ticked or cleared together. A null SELECTED cell leaves every row
        /// as it is.
        /// </summary>
        private void grdSelectGLEntries_Click(object sender, EventArgs e)
        {
            int rowSel = grdSelectGLEntries.RowSel;
            if (grdSelectGLEntries[rowSel, GLEntriesWindowProperty.SELECTED] != null)
            {
                bool everythingChecked = (bool)grdSelectGLEntries[rowSel, GLEntriesWindowProperty.SELECTED];

                if (everythingChecked)
                {
                    long glLedgerId = (long)grdSelectGLEntries[rowSel, GLEntriesWindowProperty.ID_LEDGER];

                    for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
                    {
                        if ((long)grdSelectGLEntries[i, GLEntriesWindowProperty.ID_LEDGER] == glLedgerId)
                            grdSelectGLEntries[i, GLEntriesWindowProperty.SELECTED] = true;
                    }
                }
                else
                {
                    long glLedgerId = (long)grdSelectGLEntries[rowSel, GLEntriesWindowProperty.ID_LEDGER];

                    for (int i = 1; i < grdSelectGLEntries.Rows.Count; i++)
                    {
                        if ((long)grdSelectGLEntries[i, GLEntriesWindowProperty.ID_LEDGER] == glLedgerId)
                            grdSelectGLEntries[i, GLEntriesWindowProperty.SELECTED] = false;
                    }
                }

            }
        }

        /// <summary>
        /// Releases the designer's component container before the base form disposes its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Places the buttons to the right of the grid and loads the grid's column layout and
        /// styles from the form's resources.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmAPUnpostSelectedGLEntries));
            this.btnSelectAll = new C1Button();
            this.btnClearAll = new C1Button();
            this.btnCancel = new C1Button();
            this.btnUnpost = new C1Button();
            this.grdSelectGLEntries = new C1FlexGrid();
            this.lblSelectEntries = new Label();
            this.label1 = new Label();
            this.label2 = new Label();
            this.label3 = new Label();
            ((ISupportInitialize)(this.grdSelectGLEntries)).BeginInit();
            this.SuspendLayout();
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.Font = new Font("Microsoft Sans Serif", 9F);
            this.btnSelectAll.Location = new Point(832, 130);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new Size(110, 35);
            this.btnSelectAll.TabIndex = 56;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            this.btnSelectAll.Click += new EventHandler(this.btnSelectAll_Click);
            // 
            // btnClearAll
            // 
            this.btnClearAll.Font = new Font("Microsoft Sans Serif", 9F);
            this.btnClearAll.Location = new Point(832, 171);
            this.btnClearAll.Name = "btnClearAll";
            this.btnClearAll.Size = new Size(110, 35);
            this.btnClearAll.TabIndex = 57;
            this.btnClearAll.Text = "Clear All";
            this.btnClearAll.UseVisualStyleBackColor = true;
            this.btnClearAll.Click += new EventHandler(this.btnClearAll_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Font = new Font("Microsoft Sans Serif", 9F);
            this.btnCancel.Location = new Point(832, 212);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(110, 35);
            this.btnCancel.TabIndex = 58;
            this.btnCancel.Text = "Close";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            // 
            // btnUnpost
            // 
            this.btnUnpost.Font = new Font("Microsoft Sans Serif", 9F);
            this.btnUnpost.Location = new Point(832, 72);
            this.btnUnpost.Name = "btnUnpost";
            this.btnUnpost.Size = new Size(110, 35);
            this.btnUnpost.TabIndex = 59;
            this.btnUnpost.Text = "Unpost";
            this.btnUnpost.UseVisualStyleBackColor = true;
            this.btnUnpost.Click += new EventHandler(this.btnUnpost_Click);
            // 
            // grdSelectGLEntries
            // 
            this.grdSelectGLEntries.AllowDelete = true;
            this.grdSelectGLEntries.AllowDragging = AllowDraggingEnum.None;
            this.grdSelectGLEntries.AllowResizing = AllowResizingEnum.None;
            this.grdSelectGLEntries.AutoGenerateColumns = false;
            this.grdSelectGLEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdSelectGLEntries.ColumnInfo = resources.GetString("grdSelectGLEntries.ColumnInfo");
            this.grdSelectGLEntries.ExtendLastCol = true;
            this.grdSelectGLEntries.FocusRect = FocusRectEnum.None;
            this.grdSelectGLEntries.Font = new Font("Microsoft Sans Serif", 9F);
            this.grdSelectGLEntries.Location = new Point(32, 72);
            this.grdSelectGLEntries.Name = "grdSelectGLEntries";
            this.grdSelectGLEntries.Rows.Count = 1;
            this.grdSelectGLEntries.Rows.DefaultSize = 20;
            this.grdSelectGLEntries.ScrollBars = ScrollBars.Vertical;
            this.grdSelectGLEntries.SelectionMode = SelectionModeEnum.Row;
            this.grdSelectGLEntries.ShowCursor = true;
            this.grdSelectGLEntries.ShowErrors = true;
            this.grdSelectGLEntries.Size = new Size(775, 389);
            this.grdSelectGLEntries.StyleInfo = resources.GetString("grdSelectGLEntries.StyleInfo");
            this.grdSelectGLEntries.TabIndex = 60;
            this.grdSelectGLEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdSelectGLEntries.Click += new EventHandler(this.grdSelectGLEntries_Click);
            // 
            // lblSelectEntries
            // 
            this.lblSelectEntries.BackColor = Color.Transparent;
            this.lblSelectEntries.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblSelectEntries.ForeColor = SystemColors.HotTrack;
            this.lblSelectEntries.Location = new Point(29, 475);
            this.lblSelectEntries.Name = "lblSelectEntries";
            this.lblSelectEntries.Size = new Size(570, 35);
            this.lblSelectEntries.TabIndex = 151;
            this.lblSelectEntries.Text = "Check the entries you want to unpost and click Unpost. The related AP entries will be unlinked from the general ledger.";
            // 
            // label1
            // 
            this.label1.BackColor = Color.Transparent;
            this.label1.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new Point(29, 49);
            this.label1.Name = "label1";
            this.label1.Size = new Size(479, 20);
            this.label1.TabIndex = 158;
            this.label1.Text = "Select the general ledger entries to unpost";
            // 
            // label2
            // 
            this.label2.BackColor = Color.DodgerBlue;
            this.label2.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new Point(511, 59);
            this.label2.Name = "label2";
            this.label2.Size = new Size(250, 2);
            this.label2.TabIndex = 217;
            // 
            // label3
            // 
            this.label3.BackColor = Color.DodgerBlue;
            this.label3.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new Point(759, 61);
            this.label3.Name = "label3";
            this.label3.Size = new Size(2, 11);
            this.label3.TabIndex = 216;
            // 
            // frmAPUnpostSelectedGLEntries
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.CaptionFont = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.CausesValidation = false;
            this.ClientSize = new Size(968, 536);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblSelectEntries);
            this.Controls.Add(this.grdSelectGLEntries);
            this.Controls.Add(this.btnUnpost);
            this.Controls.Add(this.btnSelectAll);
            this.Controls.Add(this.btnClearAll);
            this.Controls.Add(this.btnCancel);
            this.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAPUnpostSelectedGLEntries";
            this.ShowIcon = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Unpost Selected GL Entries";
            ((ISupportInitialize)(this.grdSelectGLEntries)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
