/*
 * Lets the user review bank reconciliation entries and set or unset their cleared flag before
 * writing them back through GLController. The Options constructor loads entries from the
 * controller and orders them by date. It then copies them into two lists, one of rows with a
 * nonzero debit and one of rows with a nonzero credit, and binds each list to its own grid. Both
 * grids sit at the same place: Next and Back bring one or the other to the front, and
 * grdDebitActive records which list Select All and Clear All change. Header clicks reorder the
 * bound list in place, toggling direction through orderDebits or orderCredits. OK is enabled only
 * while the credit grid is shown; it asks for confirmation and then writes both lists through the
 * controller.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;

using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using System.Security;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// All edits live only in the fields below until OK is confirmed; closing by any other path
    /// leaves the ledger untouched.
    /// </summary>
    public class frmBankReconciliationResetFlags : C1RibbonForm
    {

        #region --Class Variables--

        //*****************************************FIELDS**********************************************
        GLController glController;
        //**********************************************************************************************
        List<BankRecTable> bankReconcilationEntries;
        /// <summary>
        /// Copies of the entries with a nonzero debitAmount, bound to grdBankReconcilationDebits;
        /// header sorting, Select All, Clear All and the grid's checkbox edits all change this
        /// list, and saveForm writes it.
        /// </summary>
        List<BankRecTable> bankReconcilationDebitEntries;
        /// <summary>
        /// Copies of the entries with a nonzero creditAmount, sign flipped, bound to
        /// grdBankReconcilationCredits and written by saveForm alongside the debit list.
        /// </summary>
        List<BankRecTable> bankReconcilationCreditEntries;
        /// <summary>
        /// True while the debit grid is in front; Next sets it false and Back sets it true, and
        /// Select All and Clear All use it to pick which list to change.
        /// </summary>
        bool grdDebitActive;
        /// <summary>
        /// One order is shared by all debit columns, so the next direction recorded after sorting
        /// one column carries over to the next column clicked.
        /// </summary>
        SortFlags orderDebits;
        /// <summary>
        /// Plays the same role as orderDebits for the credit grid; it is kept separately, so
        /// sorting one grid does not change the other grid's next direction.
        /// </summary>
        SortFlags orderCredits;

        /// <summary>
        /// Designer container for components; Dispose releases it only when it is not null.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Both grids get the same location and size in InitializeComponent, so only the one
        /// brought to the front can be seen.
        /// </summary>
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankReconcilationDebits;
        private System.Windows.Forms.Label lblCheckTheEntries;
        private C1.Win.C1Input.C1Button btnBack;
        private C1.Win.C1Input.C1Button btnSelectAll;
        private C1.Win.C1Input.C1Button btnClearAll;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnNext;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankReconcilationCredits;
        private System.Windows.Forms.Label lblDeposits;
        private System.Windows.Forms.Label lblChecks;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;

        #endregion

        #region --Constructor--
        /// <summary>
        /// Builds the controls only: initGrd and initData are not run, so the grids keep the
        /// designer's Row selection mode and are left unbound.
        /// </summary>
        public frmBankReconciliationResetFlags()
        {
            //Field initialize
            glController = null;
            bankReconcilationEntries = null;
            bankReconcilationDebitEntries = null;
            bankReconcilationCreditEntries = null;
            grdDebitActive = false;
            // None means no header click has chosen a direction yet.
            orderDebits = SortFlags.None;
            orderCredits = SortFlags.None;
            InitializeComponent();

        }//---------------------------------------------------------------------

        /// <summary>
        /// The order matters: InitializeComponent must create the grids before initGrd changes
        /// their selection mode and initData binds data to them.
        /// </summary>
        public frmBankReconciliationResetFlags(Options options)
        {
            //Field initialize
            glController = null;
            bankReconcilationEntries = null;
            bankReconcilationDebitEntries = null;
            bankReconcilationCreditEntries = null;
            grdDebitActive = false;
            orderDebits = SortFlags.None;
            orderCredits = SortFlags.None;
            InitializeComponent();
            initGrd();
            initData(options);
        }//----------------------------------------------------------------------
        #endregion

        #region --Methods--


        /// <summary>
        /// Replaces the Row selection mode assigned in InitializeComponent with ListBox mode on
        /// both grids, so it has to run after InitializeComponent.
        /// </summary>
        private void initGrd()
        {
            grdBankReconcilationDebits.SelectionMode = SelectionModeEnum.ListBox;
            grdBankReconcilationCredits.SelectionMode = SelectionModeEnum.ListBox;
        }//------------------------------------------------------------------------

        private void initData(Options options)
        {
            //Instantiate an object of my controler class
            glController = new GLController();
            // initDataForReports is called on the new controller before it is asked for the
            // entries.
            glController.initDataForReports();
            bankReconcilationEntries = glController.populateBankReconcilation(options);
            // Sorting by date before the split starts both grids in date order. Rows without an
            // entryDate come first here, and sorting by column 0 later treats them as earlier than any date.
            bankReconcilationEntries = bankReconcilationEntries.OrderBy(i => i.entryDate).ToList();
            // Both split methods read the date-sorted list, so each grid starts with its rows in
            // that date order.
            setBankReconcilationDebitEntries();
            setBankReconcilationCreditEntries();
            // OK stays disabled until Next shows the credit grid; grdDebitActive starts true
            // because the designer z-order leaves the debit grid in front.
            btnOk.Enabled = false;
            grdDebitActive = true;
        }//------------------------------------------------------------------------

        //This method is called to filter the bankReconcilationEntries to extract those
        // having just debit amounts
        private void setBankReconcilationDebitEntries()
        {
            // The entries are copied rather than shared, so cleared edits in the grid change the
            // copies while bankReconcilationEntries keeps its loaded values. creditAmount is not
            // copied, so it keeps its default value in this list.
            bankReconcilationDebitEntries = new List<BankRecTable>();
            BankRecTable brec = null;
            foreach (BankRecTable bre in bankReconcilationEntries)
            {
                // An entry with both amounts nonzero appears in both lists; an entry with both
                // amounts zero appears in neither.
                if(bre.debitAmount != 0)
                {
                    brec = new BankRecTable();
                    brec.checkNumber = bre.checkNumber;
                    brec.cleared = bre.cleared;
                    brec.debitAmount = bre.debitAmount;
                    brec.entryDate = bre.entryDate;
                    brec.vendorDescription = bre.vendorDescription;
                    brec.idLedgerDetails = bre.idLedgerDetails;

                    bankReconcilationDebitEntries.Add(brec);
                }
            }

            // AutoGenerateColumns is off, so the columns come from the designer ColumnInfo and are
            // then renamed from their designer keys. Once renamed, the old keys no longer find
            // these columns, so this renaming runs once per form, as initData calls it.
            grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
            grdBankReconcilationDebits.Cols["colCleared"].Name = "Cleared";
            grdBankReconcilationDebits.Cols["colEntryDate"].Name = "EntryDate";
            grdBankReconcilationDebits.Cols["colVendorDescription"].Name = "Description";
            grdBankReconcilationDebits.Cols["colDebitAmount"].Name = "Amount";
            grdBankReconcilationDebits.Cols["colCheckNumber"].Name = "CheckNumber";
            grdBankReconcilationDebits.Cols["colidLedgerHeader"].Name = "IdLedgerHeader";
            grdBankReconcilationDebits.Cols["colidLedgerDetails"].Name = "IdLedgerDetails";
        }//------------------------------------------------------------------

        //This method is called to filter the bankReconcilationEntries to extract those
        // having just credit amounts
        private void setBankReconcilationCreditEntries()
        {
            bankReconcilationCreditEntries = new List<BankRecTable>();
            BankRecTable brec = null;
            foreach (BankRecTable bre in bankReconcilationEntries)
            {
                if (bre.creditAmount != 0)
                {
                    brec = new BankRecTable();
                    brec.checkNumber = bre.checkNumber;
                    brec.cleared = bre.cleared;
                    // The sign is flipped for display and sorting: a stored creditAmount of -150
                    // becomes 150 here, so the ascending sort on column 3 orders credits by the
                    // value shown.
                    brec.creditAmount = -1 * bre.creditAmount;
                    brec.entryDate = bre.entryDate;
                    brec.vendorDescription = bre.vendorDescription;
                    brec.idLedgerDetails = bre.idLedgerDetails;

                    bankReconcilationCreditEntries.Add(brec);
                }
            }

            // Same one-time binding and renaming as the debit grid, with colCreditAmount in the
            // Amount position.
            grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, "", true);
            grdBankReconcilationCredits.Cols["colCleared"].Name = "Cleared";
            grdBankReconcilationCredits.Cols["colEntryDate"].Name = "EntryDate";
            grdBankReconcilationCredits.Cols["colVendorDescription"].Name = "Description";
            grdBankReconcilationCredits.Cols["colCreditAmount"].Name = "Amount";
            grdBankReconcilationCredits.Cols["colCheckNumber"].Name = "CheckNumber";
            grdBankReconcilationCredits.Cols["colidLedgerHeader"].Name = "IdLedgerHeader";
            grdBankReconcilationCredits.Cols["colidLedgerDetails"].Name = "IdLedgerDetails";
        }//------------------------------------------------------------------

        /// <summary>
        /// Sorts the debit list by the clicked header: column 0 by entryDate, 1 by checkNumber, 2
        /// by vendorDescription, 3 by debitAmount. Each header click sorts in the direction held in
        /// orderDebits and then stores the opposite direction for the next click.
        /// </summary>
        private void grdBankReconcilationDebits_MouseClick(object sender, MouseEventArgs e)
        {
            HitTestInfo ht = grdBankReconcilationDebits.HitTest(e.X, e.Y);
            // Only a first click in column 0 turns None into Ascending; a first click in another
            // column leaves None, which the checks below treat the same as Ascending.
            if (orderDebits.ToString() == "None")
            {
                if(ht.Column == 0) orderDebits = SortFlags.Ascending;
            }
            // Any click inside a column, header or not, stores the current order in that column's
            // Sort; only header clicks below actually reorder the list.
            if (ht.Column >= 0)
                grdBankReconcilationDebits.Cols[ht.Column].Sort = orderDebits;

            // Trace for column 0: the first header click stores Ascending, sorts oldest first and
            // sets orderDebits to Descending. The second click stores Descending, sorts newest
            // first and sets orderDebits back to Ascending.
            if(ht.Type.ToString() == "ColumnHeader")
            {
                if(ht.Column == 0)
                {
                    if(grdBankReconcilationDebits.Cols[0].Sort.ToString() != "Descending")
                    {
                        // Nullable.Compare places entries with no entryDate before any dated
                        // entry. List.Sort is not stable, so entries with equal dates may swap
                        // places between clicks.
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return Nullable.Compare(br1.entryDate, br2.entryDate); });
                        orderDebits = SortFlags.Descending;
                    }
                    else if(grdBankReconcilationDebits.Cols[0].Sort.ToString() == "Descending")
                    {
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return Nullable.Compare(br2.entryDate, br1.entryDate); });
                        orderDebits = SortFlags.Ascending;
                    }

                    // The grid stays bound to this same list object, which was reordered in place,
                    // and is refreshed afterwards.
                    grdBankReconcilationDebits.Refresh();
                }
                else if(ht.Column == 1)
                {
                    if(grdBankReconcilationDebits.Cols[1].Sort.ToString() != "Descending")
                    {
                        // checkNumber is compared with its own CompareTo, so the order follows
                        // that field's type.
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br1.checkNumber.CompareTo(br2.checkNumber); });
                        orderDebits = SortFlags.Descending;
                    }
                    else if(grdBankReconcilationDebits.Cols[1].Sort.ToString() == "Descending")
                    {
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br2.checkNumber.CompareTo(br1.checkNumber); });
                        orderDebits = SortFlags.Ascending;
                    }

                    grdBankReconcilationDebits.Refresh();
                }
                else if(ht.Column == 2)
                {
                    if(grdBankReconcilationDebits.Cols[2].Sort.ToString() != "Descending")
                    {
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br1.vendorDescription.CompareTo(br2.vendorDescription); });
                        // ShowSortAt is called only here, for the ascending description sort; the
                        // other columns rely on the Sort value stored above.
                        grdBankReconcilationDebits.ShowSortAt(SortFlags.Ascending,ht.Column);
                        orderDebits = SortFlags.Descending;
                    }
                    else if(grdBankReconcilationDebits.Cols[2].Sort.ToString() == "Descending")
                    {
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br2.vendorDescription.CompareTo(br1.vendorDescription); });
                        orderDebits = SortFlags.Ascending;
                    }


                    grdBankReconcilationDebits.Refresh();
                }
                else if(ht.Column == 3)
                {
                    if(grdBankReconcilationDebits.Cols[3].Sort.ToString() != "Descending")
                    {
                        // Amounts compare numerically; for example, 20, 5 and 100 sort as 5, 20
                        // and 100, and the reverse on the next header click.
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br1.debitAmount.CompareTo(br2.debitAmount); });
                        orderDebits = SortFlags.Descending;
                    }
                    else if(grdBankReconcilationDebits.Cols[3].Sort.ToString() == "Descending")
                    {
                        bankReconcilationDebitEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br2.debitAmount.CompareTo(br1.debitAmount); });
                        orderDebits = SortFlags.Ascending;
                    }

                    grdBankReconcilationDebits.Refresh();
                }
            }
        }//----------------------------------------------------------------------

        /// <summary>
        /// Mirrors the debit handler on bankReconcilationCreditEntries and orderCredits, with
        /// column 3 comparing the sign-flipped creditAmount stored when the list was built.
        /// </summary>
        private void grdBankReconcilationCredits_MouseClick(object sender, MouseEventArgs e)
        {
            HitTestInfo ht = grdBankReconcilationCredits.HitTest(e.X, e.Y);
            if (orderCredits.ToString() == "None")
            {
                if (ht.Column == 0) orderCredits = SortFlags.Ascending;
            }
            if (ht.Column >= 0)
                grdBankReconcilationCredits.Cols[ht.Column].Sort = orderCredits;

            if (ht.Type.ToString() == "ColumnHeader")
            {
                if (ht.Column == 0)
                {
                    if (grdBankReconcilationCredits.Cols[0].Sort.ToString() != "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return Nullable.Compare(br1.entryDate, br2.entryDate); });
                        orderCredits = SortFlags.Descending;
                    }
                    else if (grdBankReconcilationCredits.Cols[0].Sort.ToString() == "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return Nullable.Compare(br2.entryDate, br1.entryDate); });
                        orderCredits = SortFlags.Ascending;
                    }

                    grdBankReconcilationCredits.Refresh();
                }
                else if (ht.Column == 1)
                {
                    if (grdBankReconcilationCredits.Cols[1].Sort.ToString() != "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br1.checkNumber.CompareTo(br2.checkNumber); });
                        orderCredits = SortFlags.Descending;
                    }
                    else if (grdBankReconcilationCredits.Cols[1].Sort.ToString() == "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br2.checkNumber.CompareTo(br1.checkNumber); });
                        orderCredits = SortFlags.Ascending;
                    }

                    grdBankReconcilationCredits.Refresh();
                }
                else if (ht.Column == 2)
                {
                    if (grdBankReconcilationCredits.Cols[2].Sort.ToString() != "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br1.vendorDescription.CompareTo(br2.vendorDescription); });
                        grdBankReconcilationCredits.ShowSortAt(SortFlags.Ascending, ht.Column);
                        orderCredits = SortFlags.Descending;
                    }
                    else if (grdBankReconcilationCredits.Cols[2].Sort.ToString() == "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br2.vendorDescription.CompareTo(br1.vendorDescription); });
                        orderCredits = SortFlags.Ascending;
                    }


                    grdBankReconcilationCredits.Refresh();
                }
                else if (ht.Column == 3)
                {
                    if (grdBankReconcilationCredits.Cols[3].Sort.ToString() != "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br1.creditAmount.CompareTo(br2.creditAmount); });
                        orderCredits = SortFlags.Descending;
                    }
                    else if (grdBankReconcilationCredits.Cols[3].Sort.ToString() == "Descending")
                    {
                        bankReconcilationCreditEntries.Sort(delegate (BankRecTable br1, BankRecTable br2)
                        { return br2.creditAmount.CompareTo(br1.creditAmount); });
                        orderCredits = SortFlags.Ascending;
                    }

                    grdBankReconcilationCredits.Refresh();
                }
            }
        }//----------------------------------------------------------------------

        /// <summary>
        /// Closes without calling saveForm, so cleared changes made in either grid are dropped.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }//---------------------------------------------------------------------

        /// <summary>
        /// Brings the credit grid and its label over the debit ones at the same position, enables
        /// OK, and points Select All and Clear All at the credit list.
        /// </summary>
        private void btnNext_Click(object sender, EventArgs e)
        {
            lblChecks.BringToFront();
            grdBankReconcilationCredits.BringToFront();
            btnOk.Enabled = true;
            grdDebitActive = false;
        }//--------------------------------------------------------------------

        /// <summary>
        /// Reverses Next: the debit grid and its label return to the front, OK is disabled again,
        /// and Select All and Clear All act on the debit list.
        /// </summary>
        private void btnBack_Click(object sender, EventArgs e)
        {
            lblDeposits.BringToFront();
            grdBankReconcilationDebits.BringToFront();
            btnOk.Enabled = false;
            grdDebitActive = true;
        }//--------------------------------------------------------------------

        //This method is called to update the fields Cleared in the ledger details table
        private void saveForm()
        {
            // Both lists are written whichever grid is in front, debits first. Each copy carries
            // idLedgerDetails and its current cleared value.
            glController.updateLedgerDetails(bankReconcilationDebitEntries);
            glController.updateLedgerDetails(bankReconcilationCreditEntries);
        }//---------------------------------------------------------------------------

        /// <summary>
        /// Sets cleared to true on every row of the list for the grid in front; an empty list
        /// leaves nothing to change.
        /// </summary>
        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            if (grdDebitActive)
            {
                for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
                {
                    bankReconcilationDebitEntries[i].cleared = true;
                }
                // Binding the same list again and refreshing makes the grid show the changed
                // cleared values.
                grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
                grdBankReconcilationDebits.Refresh();
            }
            else
            {
                for (int i = 0; i < bankReconcilationCreditEntries.Count; i++)
                {
                    bankReconcilationCreditEntries[i].cleared = true;
                }
                grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, "", true);
                grdBankReconcilationCredits.Refresh();
            }
        }//----------------------------------------------------------------------------

        /// <summary>
        /// Mirrors Select All but sets cleared to false on every row of the active list.
        /// </summary>
        private void btnClearAll_Click(object sender, EventArgs e)
        {
            if (grdDebitActive)
            {
                for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
                {
                    bankReconcilationDebitEntries[i].cleared = false;
                }
                grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
                grdBankReconcilationDebits.Refresh();
            }
            else
            {
                for (int i = 0; i < bankReconcilationCreditEntries.Count; i++)
                {
                    bankReconcilationCreditEntries[i].cleared = false;
                }
                grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, "", true);
                grdBankReconcilationCredits.Refresh();
            }
        }//--------------------------------------------------------------------

        /// <summary>
        /// Any answer other than Yes skips saveForm, but the form closes either way.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            DialogResult result = MessageBox.Show("Do you agree to reset the cleared flags?",
                "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (result == System.Windows.Forms.DialogResult.Yes)
                saveForm();
            this.Close();
        }//--------------------------------------------------------------------

        private void btnSelectAllTabDepositsAndCredits_Click(object sender, EventArgs e)
        {

        }//------------------------------------------------------

        private void btnClearAllTabDepositsAndCredits_Click(object sender, EventArgs e)
        {

        }//------------------------------------------------

        private void btnNextTabDepositsAndCredit_Click(object sender, EventArgs e)
        {

        }//-----------------------------------------------

        private void btnCloseTabDepositsAndCredits_Click(object sender, EventArgs e)
        {

        }//------------------------------------------------------------

        #endregion

        #region --Designer--

        /// <summary>
        /// Releases the designer container only on an explicit dispose, then lets the base form
        /// release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Places both grids at the same location and size, so which one is visible depends only on
        /// z-order. Because grdBankReconcilationDebits and lblDeposits are added to Controls before
        /// the credit grid and lblChecks, they start in front. Column layout and styles are read
        /// from the form's resources, and a Rows.Count of 1 leaves only the header row until data
        /// is bound.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBankReconciliationResetFlags));
            this.grdBankReconcilationDebits = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblCheckTheEntries = new System.Windows.Forms.Label();
            this.btnBack = new C1.Win.C1Input.C1Button();
            this.btnSelectAll = new C1.Win.C1Input.C1Button();
            this.btnClearAll = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnNext = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.grdBankReconcilationCredits = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblDeposits = new System.Windows.Forms.Label();
            this.lblChecks = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationDebits)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationCredits)).BeginInit();
            this.SuspendLayout();
            // 
            // grdBankReconcilationDebits
            // 
            this.grdBankReconcilationDebits.AllowDelete = true;
            this.grdBankReconcilationDebits.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdBankReconcilationDebits.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdBankReconcilationDebits.AutoGenerateColumns = false;
            this.grdBankReconcilationDebits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdBankReconcilationDebits.ColumnInfo = resources.GetString("grdBankReconcilationDebits.ColumnInfo");
            this.grdBankReconcilationDebits.ExtendLastCol = true;
            this.grdBankReconcilationDebits.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdBankReconcilationDebits.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdBankReconcilationDebits.Location = new System.Drawing.Point(31, 64);
            this.grdBankReconcilationDebits.Name = "grdBankReconcilationDebits";
            this.grdBankReconcilationDebits.Rows.Count = 1;
            this.grdBankReconcilationDebits.Rows.DefaultSize = 20;
            this.grdBankReconcilationDebits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdBankReconcilationDebits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdBankReconcilationDebits.Size = new System.Drawing.Size(802, 523);
            this.grdBankReconcilationDebits.StyleInfo = resources.GetString("grdBankReconcilationDebits.StyleInfo");
            this.grdBankReconcilationDebits.TabIndex = 51;
            this.grdBankReconcilationDebits.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdBankReconcilationDebits.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdBankReconcilationDebits_MouseClick);
            // 
            // lblCheckTheEntries
            // 
            this.lblCheckTheEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckTheEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckTheEntries.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblCheckTheEntries.Location = new System.Drawing.Point(390, 41);
            this.lblCheckTheEntries.Name = "lblCheckTheEntries";
            this.lblCheckTheEntries.Size = new System.Drawing.Size(248, 20);
            this.lblCheckTheEntries.TabIndex = 60;
            this.lblCheckTheEntries.Text = "Check the entries that have cleared the bank";
            this.lblCheckTheEntries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btnBack
            // 
            this.btnBack.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnBack.Location = new System.Drawing.Point(860, 550);
            this.btnBack.Name = "btnBack";
            this.btnBack.Size = new System.Drawing.Size(110, 35);
            this.btnBack.TabIndex = 57;
            this.btnBack.Text = "Back";
            this.btnBack.UseVisualStyleBackColor = true;
            this.btnBack.Click += new System.EventHandler(this.btnBack_Click);
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnSelectAll.Location = new System.Drawing.Point(860, 146);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new System.Drawing.Size(110, 35);
            this.btnSelectAll.TabIndex = 53;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            this.btnSelectAll.Click += new System.EventHandler(this.btnSelectAll_Click);
            // 
            // btnClearAll
            // 
            this.btnClearAll.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnClearAll.Location = new System.Drawing.Point(860, 187);
            this.btnClearAll.Name = "btnClearAll";
            this.btnClearAll.Size = new System.Drawing.Size(110, 35);
            this.btnClearAll.TabIndex = 54;
            this.btnClearAll.Text = "Clear All";
            this.btnClearAll.UseVisualStyleBackColor = true;
            this.btnClearAll.Click += new System.EventHandler(this.btnClearAll_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnCancel.Location = new System.Drawing.Point(860, 105);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 55;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnNext
            // 
            this.btnNext.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnNext.Location = new System.Drawing.Point(860, 498);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new System.Drawing.Size(110, 35);
            this.btnNext.TabIndex = 56;
            this.btnNext.Text = "Next";
            this.btnNext.UseVisualStyleBackColor = true;
            this.btnNext.Click += new System.EventHandler(this.btnNext_Click);
            // 
            // btnOk
            // 
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.btnOk.Location = new System.Drawing.Point(860, 64);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 52;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // grdBankReconcilationCredits
            // 
            this.grdBankReconcilationCredits.AllowDelete = true;
            this.grdBankReconcilationCredits.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdBankReconcilationCredits.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdBankReconcilationCredits.AutoGenerateColumns = false;
            this.grdBankReconcilationCredits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdBankReconcilationCredits.ColumnInfo = resources.GetString("grdBankReconcilationCredits.ColumnInfo");
            this.grdBankReconcilationCredits.ExtendLastCol = true;
            this.grdBankReconcilationCredits.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdBankReconcilationCredits.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.grdBankReconcilationCredits.Location = new System.Drawing.Point(31, 64);
            this.grdBankReconcilationCredits.Name = "grdBankReconcilationCredits";
            this.grdBankReconcilationCredits.Rows.Count = 1;
            this.grdBankReconcilationCredits.Rows.DefaultSize = 20;
            this.grdBankReconcilationCredits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdBankReconcilationCredits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdBankReconcilationCredits.Size = new System.Drawing.Size(802, 523);
            this.grdBankReconcilationCredits.StyleInfo = resources.GetString("grdBankReconcilationCredits.StyleInfo");
            this.grdBankReconcilationCredits.TabIndex = 58;
            this.grdBankReconcilationCredits.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdBankReconcilationCredits.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdBankReconcilationCredits_MouseClick);
            // 
            // lblDeposits
            // 
            this.lblDeposits.BackColor = System.Drawing.Color.Transparent;
            this.lblDeposits.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeposits.Location = new System.Drawing.Point(35, 41);
            this.lblDeposits.Name = "lblDeposits";
            this.lblDeposits.Size = new System.Drawing.Size(223, 21);
            this.lblDeposits.TabIndex = 59;
            this.lblDeposits.Text = "Deposits and Credits";
            this.lblDeposits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblChecks
            // 
            this.lblChecks.BackColor = System.Drawing.Color.Transparent;
            this.lblChecks.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblChecks.Location = new System.Drawing.Point(35, 41);
            this.lblChecks.Name = "lblChecks";
            this.lblChecks.Size = new System.Drawing.Size(231, 21);
            this.lblChecks.TabIndex = 63;
            this.lblChecks.Text = "Checks and Payments";
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.DodgerBlue;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(723, 53);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(2, 10);
            this.label2.TabIndex = 215;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.DodgerBlue;
            this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(616, 52);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(108, 2);
            this.label1.TabIndex = 214;
            // 
            // frmBankReconciliationResetFlags
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(999, 616);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.grdBankReconcilationDebits);
            this.Controls.Add(this.lblCheckTheEntries);
            this.Controls.Add(this.btnBack);
            this.Controls.Add(this.btnSelectAll);
            this.Controls.Add(this.btnClearAll);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnNext);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.grdBankReconcilationCredits);
            this.Controls.Add(this.lblDeposits);
            this.Controls.Add(this.lblChecks);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBankReconciliationResetFlags";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Bank Reconciliation - Reset Flags";
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationDebits)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationCredits)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion

    }//End of class
}//End of namespace
