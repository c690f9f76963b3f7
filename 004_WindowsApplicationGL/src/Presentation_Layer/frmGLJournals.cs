/*
 * Lists the general-ledger journals in a grid and lets the user add, edit or delete them. The
 * constructor builds the designer controls, switches the grid to multi-row selection and fills it
 * from the controller's journal list. Delete asks once for confirmation over every selected row,
 * then stops at the first row that has a default code or is referenced by a ledger entry. Update
 * and double-click share one handler that opens the edit form for a single journal. Closing this
 * form also closes any open form registered under the add-journal name.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Data;
namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLJournals : C1.Win.C1Ribbon.C1RibbonForm
    {
        public frmGLJournals()
        {
            InitializeComponent();
            initGrdJournals();
            populateGrdJournals();
        }
        private void initGrdJournals()
        {
            // ListBox mode replaces the designer's Row mode so several rows can be selected at
            // once, which the delete handler walks through Rows.Selected.
            grdJournals.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
            grdJournals.ShowCursor = true;
        }
        /// <summary>
        /// Loads the whole ledger list and searches it in order for any entry with this numeric
        /// journal ID, so the cost grows with the ledger size.
        /// </summary>
        public bool journalCheckingForReferences(long idJournal)
        {
            GLController myGLController = new GLController();
            List<LedgerTable> ledger = myGLController.populateLedger();
            LedgerTable crrLedger = ledger.Find(delegate(LedgerTable i) { return i.idJournal == idJournal; });
            if (crrLedger == null)
                return false;
            else
                return true;
        }
        public void populateGrdJournals()
        {
            GLController myGLController = new GLController();

            List<JournalTable> _journalTable = myGLController.populateJournal();
            // Writing starts at row 1 because row 0 is the fixed header row set up in the
            // designer.
            int r = 1;

            foreach (JournalTable _journal in _journalTable)
            {
                // A row is added unless the list is shorter than the grid's row count; from one
                // header row with 3 journals the counts 1, 2 and 3 are never above 3, so three
                // rows are added and rows 1 to 3 are filled.
                if (!(_journalTable.Count < grdJournals.Rows.Count))
                    grdJournals.Rows.Add();

                // These column keys must match the names in the column layout loaded from the
                // form's resources.
                grdJournals[r, grdJournals.Cols["ID_Journal"].Index] = _journal.journalID;
                grdJournals[r, grdJournals.Cols["Περιγραφή"].Index] = _journal.journalName;
                grdJournals[r, grdJournals.Cols["ID"].Index] = _journal.id;
                r++;
            }
            grdJournals.Select(grdJournals.Row, grdJournals.Col);
        }
        /*
         * δεν μπορεί να γίνει διαγραφή αυτών 
         * ΓΕ – Γενικό Ημερολόγιο
ΑΒ – Βιβλίο Αγορών		
ΠΩ – Βιβλίο Πωλήσεων
ΤΠ – Ταμείο Πληρωμών
         */
        private bool journalDefaultValues(string journalId)
        {
            // Exact string comparison, so case and extra spaces matter, and a null journalId
            // throws here.
            if (journalId.Equals("ΓΕ"))
                return true;
            else if (journalId.Equals("ΑΒ"))
                return true;
            else if (journalId.Equals("ΠΩ"))
                return true;
            else if (journalId.Equals("ΤΠ"))
                return true;
            else
                return false;
        }
        private void btnAdd_Click(object sender, EventArgs e)
        {
            frmAddNewGLJournal _frmAddNewGLJournal = new frmAddNewGLJournal();
            _frmAddNewGLJournal.VisualStyle = VeltaTec.visualStyle;
            // Show opens the form modelessly, so this handler returns at once and both forms stay
            // usable.
            _frmAddNewGLJournal.Show();
        }
        private void btnDelete_Click(object sender, EventArgs e)
        {
            GLController myGLController = new GLController();
            string itemsToDelete = string.Empty;
            // This first pass only builds the confirmation text, one description per line.
            foreach (C1.Win.C1FlexGrid.Row selectedRow in grdJournals.Rows.Selected)
            {
                int rw = selectedRow.Index;
                itemsToDelete = itemsToDelete + grdJournals[rw, grdJournals.Cols["Περιγραφή"].Index].ToString() + "\n";
            }

            DialogResult dialogResult = MessageBox.Show("Είστε σίγουροι ότι θέλετε να διαγράψετε τα παρακάτω ημερολόγια;\n" + itemsToDelete, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (dialogResult == DialogResult.Yes)
            {
                // A row that fails either check ends the whole loop with return, so rows deleted
                // earlier in this pass stay removed from the database and the grid.
                foreach (C1.Win.C1FlexGrid.Row selectedRow in grdJournals.Rows.Selected)
                {
                    int rw = selectedRow.Index;

                    // The default check reads the code column, while the reference check and the
                    // deletion use the numeric ID column.
                    if (journalDefaultValues(grdJournals[rw, grdJournals.Cols["ID_Journal"].Index].ToString()))
                    {
                        MessageBox.Show("Δεν μπορεί να γίνει διαγραφή αυτού του ημερολογίου. Ανήκει στις προκαθορισμένες αξίες.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        return;
                    }
                    /* Δεν μπορεί να γίνει διαγραφή αυτού του ημερολογίου. ΠΡΟΣΟΧΗ! Είναι αναφορτικό στον Γ/Λ
                     * εκ τούτου από την στιγμή που ενημερώθηκε βάση δεδομένων με στοιχεία άμεσα η έμμεσα έτσι
                     * ώστε να αποτελέσει αντικείμενο αναφοράς υποχρεωτικός ψέγεται διαγραφή αυτού ήδη για να
                     * μην χαθεί η συνέχεια του σε υπόλοιπο ποσού εκ της συνεχούς αυτής χρήσεως ως αναφοράς
                     */
                    if (journalCheckingForReferences(Int64.Parse(grdJournals[rw, grdJournals.Cols["ID"].Index].ToString())))
                    {
                        MessageBox.Show("Δεν μπορεί να γίνει διαγραφή αυτού του ημερολογίου. ΠΡΟΣΟΧΗ! Είναι αναφορτικό στον Γενικό Λογιαριασμό εκ τούτου από την στιγμή που ενημερώθηκε βάση δεδομένων με στοιχεία άμεσα ή έμμεσα έτσι ώστε να αποτελέσει αντικείμενο αναφοράς υποχρεωτικός απαγορεύεται διαγραφή αυτού ήδη για να μην χαθεί η συνέχεια του σε υπόλοιπο ποσού εκ της συνεχούς αυτής χρήσεως ως αναφοράς.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        return;
                    }
                    myGLController.deleteJournal(Int64.Parse(grdJournals[rw, grdJournals.Cols["ID"].Index].ToString()));
                    grdJournals.Rows.Remove(selectedRow);
                }
            }

            grdJournals.Select(grdJournals.Row, grdJournals.Col);
        }
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();

        }
        private void updateHandler()
        {
            int numSelectRows = grdJournals.Rows.Selected.Count;
            if (numSelectRows > 1)
            {
                MessageBox.Show("Δεν μπορείτε να επιλέξετε 2 ή περισσότερες επιλογές για ενημέρωση.", "Σφάλμα", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            else
            {
                // The direct cast needs the ID cell of the selected row to hold a boxed Int64
                // value.
                Int64 idJournal = (Int64)grdJournals[grdJournals.RowSel, grdJournals.Cols["ID"].Index];
                // Here the protected journals are recognised by ID 1 to 4, whereas delete
                // recognises them by code.
                if (idJournal >= 1 && idJournal <= 4) //απαγόρευση ενημέρωσης στα βασικά journal
                {
                    MessageBox.Show("Δεν μπορεί να γίνει άνοιγμα αυτού του ημερολογίου. ΠΡΟΣΟΧΗ! Ανήκει στις προκαθορισμένες αξίες.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    return;
                }
                // The constructor overload that takes an ID opens the form for this existing
                // journal.
                frmAddNewGLJournal _frmAddNewGLJournal = new frmAddNewGLJournal(idJournal);

                _frmAddNewGLJournal.VisualStyle = VeltaTec.visualStyle;
                _frmAddNewGLJournal.Show();
            }
        }
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            updateHandler();
        }

        private void grdJournals_DoubleClick(object sender, EventArgs e)
        {
            updateHandler();

        }
        private void formClosed()
        {
            // Application.OpenForms returns null when no open form has this name, so the close
            // runs only when one is found.
            Form frmGLAddNewJournal = Application.OpenForms["frmGLAddNewJournal"];
            if (frmGLAddNewJournal != null)
                frmGLAddNewJournal.Close();
        }
        private void frmGLJournals_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }
    }
}
