/*
 * Lets the user choose a posting date and a day count, lists the recurring general-ledger entries
 * dated on or before that date minus those days, and posts the checked rows into the ledger. The
 * constructor loads the recurring entries, vendors, setup and year-end close record once, and
 * every later display and post works from those lists. Displaying runs from the date box to the
 * combo, then through dateToPostEmpty, postHandler, deleteRowsFromGrid and fillGrd. Posting runs
 * btnPost_Click, then postRecurringEntries, which may warn about a closed period and then saves a
 * ledger header, its details and the updated recurring entry for each checked row before closing
 * the form.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer {
    public partial class frmPostRecurringEntriesToGL : C1.Win.C1Ribbon.C1RibbonForm {
        /// <summary>
        /// Controller that every load and save on this form goes through.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Full recurring-entry list loaded at startup; postHandler filters it in memory, so
        /// entries added elsewhere after the form opens are not shown.
        /// </summary>
        private List<GLRecurringEntriesTable> recurringEntries;
        /// <summary>
        /// Vendor list fillGrd searches to turn an entry's vendor key into the vendor code shown in
        /// the grid.
        /// </summary>
        private List<MainVendorTable> vendors;
        /// <summary>
        /// Setup record whose businessYearEnd text picks which closed-period test
        /// postRecurringEntries runs.
        /// </summary>
        private GLSetupTable glSetup;
        /// <summary>
        /// Year-end close record whose date is the reference point for both closed-period tests.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose; 

        /// <summary>
        /// Builds the controller before InitializeComponent, and sets up the controls before
        /// loading data.
        /// </summary>
        public frmPostRecurringEntriesToGL() {
            glc = new GLController();
            recurringEntries = null;
            vendors = null;
            glSetup = null;
            glYearEndClose = null;
            // Must run before initFormControls, which touches dateToPost, grdPost and cmbNumOfDays
            // created here.
            InitializeComponent();
            initFormControls();
            initData();
        }

        /// <summary>
        /// Loads the four lookups once; they are not reloaded after a post, and the form closes
        /// after posting anyway.
        /// </summary>
        private void initData() {
            recurringEntries = glc.populateGLRecurringEntries();
            vendors = glc.populateMainVendors();
            glSetup = glc.populateGLSetup();
            glYearEndClose = glc.populateGLYearEndClose();
        }

        /// <summary>
        /// Supplies the day choices for cmbNumOfDays: every whole day from 0 to 62 plus 365, as
        /// strings that postHandler later parses with int.Parse.
        /// </summary>
        private string[] builtNumOfDays() {
            string[] days = { "0","1","2","3","4","5","6","7","8","9","10",
                              "11","12","13","14","15","16","17","18","19",
                              "20","21","22","23","24","25","26","27","28",
                              "29","30","31","32","33","34","35","36","37",
                              "38","39","40","41","42","43","44","45","46",
                              "47","48","49","50","51","52","53","54","55",
                              "56","57","58","59","60","61","62","365"
                            };

            return days;
        }

        // formatting
        private void initFormControls() {
            // Clears the designer's sample date so the box starts empty; every display and post
            // path then refuses to continue until the user picks a date, because they test
            // dateToPost.Text for empty.
            dateToPost.Value = DBNull.Value;
            initGrd();
            initCmbNumOfDays();
        }

        /// <summary>
        /// Hides the combo's header row and binds it to the fixed day list.
        /// </summary>
        private void initCmbNumOfDays() {
            cmbNumOfDays.ColumnHeaders = false;
            cmbNumOfDays.DataSource = builtNumOfDays();
        }

        /// <summary>
        /// Replaces the grid renderer only to change the colour of the highlighted row.
        /// </summary>
        private void initGrd() {
            // select row highlighter
            C1.Win.C1FlexGrid.GridRendererOffice2007Blue r = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue();
            r.Highlight = Color.BlanchedAlmond;
            grdPost.Renderer = r;
        }

        // grid methods
        private void unsetCheckTrue() {
            // Starts at row 1 because row 0 is the grid's header row; with only the header the
            // loop does nothing.
            for (int i = 1; i < grdPost.Rows.Count; i++) {
                grdPost.SetCellCheck(i, 0, C1.Win.C1FlexGrid.CheckEnum.Unchecked);
            }
        }

        private void setCheckTrue() {
            for (int i = 1; i < grdPost.Rows.Count; i++) {
                grdPost.SetCellCheck(i, 0, C1.Win.C1FlexGrid.CheckEnum.Checked);
            }
        }

        /// <summary>
        /// Copies the date box text into every row's datePosted cell; this column is for display
        /// only, since posting reads dateToPost.Value directly.
        /// </summary>
        private void setDateToPost() {
            for (int i = 1; i < grdPost.Rows.Count; i++) {
                grdPost[i, grdPost.Cols["datePosted"].Index] = dateToPost.Text;
            }
        }

        /// <summary>
        /// Blanks datePosted on every data row to match the unchecked boxes set by unsetCheckTrue.
        /// </summary>
        private void clearDateToPost() {
            for (int i = 1; i < grdPost.Rows.Count; i++) {
                grdPost[i, grdPost.Cols["datePosted"].Index] = string.Empty;
            }
        }

        /// <summary>
        /// Copies each detail line of the recurring entry into a new ledger detail tied to
        /// idLedger, keeping amount, credit flag, account and department; a recurring entry with no
        /// details gives an empty list.
        /// </summary>
        private List<LedgerDetailsTable> getLedgerDetails(long idLedger,long idRecurringEntry) {
            List<LedgerDetailsTable> ledgerDetails = new List<LedgerDetailsTable>();
            LedgerDetailsTable ledgerDetail = null;

            List<GLRecurringEntriesDetailsTable> recurringEntriesDetails = glc.populateGLRecurringEntriesDetails(idRecurringEntry);
            foreach (GLRecurringEntriesDetailsTable recurringEntryDetail in recurringEntriesDetails) {
                ledgerDetail = new LedgerDetailsTable();
                ledgerDetail.amount = recurringEntryDetail.amount;
                ledgerDetail.credit = recurringEntryDetail.credit;
                ledgerDetail.idAccount = recurringEntryDetail.idAccount;
                ledgerDetail.idDepartment = recurringEntryDetail.idDepartment;
                ledgerDetail.idLedger = idLedger;
                ledgerDetails.Add(ledgerDetail);
            }
            return ledgerDetails;
        }

        private List<LedgerDetailsTable> createGLLedgerDetails(long idLedger,long idRecurringEntry) {
            return getLedgerDetails(idLedger,idRecurringEntry);
        }
        
        /// <summary>
        /// Builds the entry to post for one grid row: reloads the full record through the
        /// controller by the row's id, then replaces its entry date with the chosen posting date,
        /// so the date saved later is the posting date and not the original one.
        /// </summary>
        private GLRecurringEntriesTable getDataFromGrid(int row) {
            // The "id" cell is written by fillGrd, so every row filled there can be parsed here.
            long idRecurringEntry = long.Parse(grdPost[row, "id"].ToString());
            GLRecurringEntriesTable recurringEntry = glc.populateGLRecurringEntries(idRecurringEntry);
            // The entry date is the date to post chosen by the user.
            recurringEntry.entryDate = (DateTime)dateToPost.Value;

            recurringEntry.checkNumber = grdPost[row, "checkNumber"].ToString();
            recurringEntry.id = long.Parse(grdPost[row, "id"].ToString());

            return recurringEntry;
        }

        private GLRecurringEntriesTable createRecurringEntry(int row) {
            return getDataFromGrid(row);
        }

        /// <summary>
        /// Maps the recurring entry onto a new ledger header; the id is left unset here and is read
        /// back after glc.saveLedger.
        /// </summary>
        private LedgerTable createGLLedgerEntry(GLRecurringEntriesTable recurringEntry) {
            LedgerTable ledgerEntry = new LedgerTable();
            ledgerEntry.additionalEntryDesc = recurringEntry.additionalEntryDesc;
            ledgerEntry.checkNumber = recurringEntry.checkNumber;
            ledgerEntry.entryDate = recurringEntry.entryDate;
            ledgerEntry.idVendor = recurringEntry.idVendor;
            ledgerEntry.totalAmount = recurringEntry.totalAmount;
            ledgerEntry.vendorItemDesc = recurringEntry.vendorItemDesc;
            // The same fixed ledger type value is written on every header this form creates.
            ledgerEntry.ledgerTypeEntries = 6;
            return ledgerEntry;
        }

        private LedgerTable createLedgerEntry(){
            return new LedgerTable();
        }

        private void postRecurringEntries() {
            // warn when the date to post falls in a closed year or period
            if (dateToPost.Text != string.Empty) {
                // Convert.ToDateTime is reached only when the box has text, so the value is a date
                // here.
                DateTime postDate = Convert.ToDateTime(dateToPost.Value);

                // When businessYearEnd is "Yes", only the calendar year is compared: with a close
                // date in 2013, any post dated 2012 or earlier triggers the warning.
                if (glSetup.businessYearEnd.Equals("Yes")) {
                    if (postDate.Year < glYearEndClose.date.Value.Year) {
                        DialogResult r = MessageBox.Show("You are attempting to post a recurring entry into "
                                                            + postDate.Year.ToString()
                                                            + ".  This business has been configured to automatically  "
                                                            + "close a period of 12 full months at the end of each year.  "
                                                            + "As a result, it appears this business is no longer "
                                                            + "maintaining entry activity for the year that you are posting into. "
                                                            + "\r\n"
                                                            + "\r\n"
                                                            + "Do you want to continue posting your entries?"
                                                            , "Ledger Entry Posting!"
                                                            , MessageBoxButtons.YesNo
                                                            , MessageBoxIcon.Warning);
                        if (r == DialogResult.No) {
                            return;
                        }
                    }
                } else {
                    // Otherwise the start of the still-open period is computed as the first day of
                    // the month after the close month, one year back. For a close date of
                    // 2014-06-30: testMonth 7, period start 2013-07-01, so posts before 2013-07-01
                    // trigger the warning.
                    int testMonth = glYearEndClose.date.Value.Month + 1;
                    // A December close date gives month 13, which wraps to January of the next
                    // year. 2013-12-31 then gives a period start of 2013-01-01.
                    if (testMonth == 13) testMonth = 1;
                    DateTime? firstDayOfPeriodEnd = new DateTime(glYearEndClose.date.Value.Year - (testMonth == 1 ? 0 : 1)
                                                                , testMonth
                                                                , 1);

                    // Used only in the warning text; for the 2014-06-30 example it gives
                    // 2012-07-01.
                    DateTime? firstDayOfPreviousMonth = new DateTime(firstDayOfPeriodEnd.Value.Year - 1
                                                                    , firstDayOfPeriodEnd.Value.Month
                                                                    , 1);
                    
                    // Also used only in the warning text. Math.Min caps the day at the prior
                    // year's month length, so a close on 2016-02-29 gives 2015-02-28 instead of
                    // throwing from the DateTime constructor.
                    DateTime? periodEndDate = new DateTime(glYearEndClose.date.Value.Year-1
                                                            , glYearEndClose.date.Value.Month
                                                            , Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month)));

                    // Choosing No cancels the whole post before any row is saved; Yes goes on to
                    // the loop.
                    if (postDate < firstDayOfPeriodEnd.Value){
                        DialogResult r = MessageBox.Show("You are attempting to post a recurring entry on a date before the "
                                                            + firstDayOfPreviousMonth.Value.ToShortDateString()
                                                            + " and "
                                                            + periodEndDate.Value.ToShortDateString()
                                                            + " accounting period.  "
                                                            + "This business has been configured to close a "
                                                            + "12-month accounting period at the end of each year.   "
                                                            + "As a result, it appears this business is no longer "
                                                            + "maintaining entry activity in the affected period. "
                                                            + "Do you want to continue posting your entries?"
                                                            , "Ledger Entry Posting!"
                                                            , MessageBoxButtons.YesNo
                                                            , MessageBoxIcon.Warning);
                        if (r == DialogResult.No) {
                            return;
                        }
                    }
                }
            }

            // Each checked data row is posted on its own and in grid order; unchecked rows are
            // skipped.
            for (int i = 1; i < grdPost.Rows.Count; i++) {
                C1.Win.C1FlexGrid.CheckEnum isPosted = grdPost.GetCellCheck(i,0);
                if (isPosted == C1.Win.C1FlexGrid.CheckEnum.Checked) {
                   //save ledger
                    GLRecurringEntriesTable recurringEntry = createRecurringEntry(i);
                    LedgerTable ledgerEntry = createGLLedgerEntry(recurringEntry);
                    // The header is saved first because the details and the recurring entry both
                    // need the id the save leaves on ledgerEntry.
                    glc.saveLedger(ledgerEntry);
                    recurringEntry.idLedger = ledgerEntry.id;
                    // Details are built from the recurring entry's stored detail lines, not from
                    // grid cells.
                    List<LedgerDetailsTable> ledgerDetails = createGLLedgerDetails(ledgerEntry.id,recurringEntry.id);
                    glc.saveLedgerDetails(ledgerDetails);
                    // Updated last so the recurring entry keeps the new ledger id, posting date
                    // and check number from the grid.
                    glc.updateGLRecurringEntries(recurringEntry);
                }
            }

            // Shown after the loop even when no row was checked, and the form then closes.
            MessageBox.Show("Entries successfully posted to the General Ledger!", 
                            "General Ledger Data Updated!", 
                            MessageBoxButtons.OK, 
                            MessageBoxIcon.Information);
            Close();
        }

        private void deleteRowsFromGrid() {
            // Removes every row after the header; with only the header the count is 0 and nothing
            // is removed.
            grdPost.Rows.RemoveRange(1, grdPost.Rows.Count - 1);
        }

        /// <summary>
        /// Writes one grid row per entry, starting at row 1, after deleteRowsFromGrid has left only
        /// the header.
        /// </summary>
        private void fillGrd(List<GLRecurringEntriesTable> glRecurringEntries) {
            MainVendorTable mainVendor = null;
            int i = 1;

            // Turning redraw off avoids a repaint for each cell written; it is turned back on
            // after the loop.
            grdPost.Redraw = false;
            foreach (GLRecurringEntriesTable glRecurringEntry in glRecurringEntries) {
                // With the grid reduced to its header, this adds one row per entry: for two
                // entries the count goes 1 to 2, then 2 to 3, giving rows 1 and 2.
                if (glRecurringEntries.Count >= grdPost.Rows.Count) grdPost.Rows.Add();
                grdPost[i, "date"] = glRecurringEntry.entryDate;
                grdPost[i, "checkNumber"] = glRecurringEntry.checkNumber;
                // Formats with thousands separators and two decimals, so 1234.5 shows as
                // "1,234.50".
                grdPost[i, "amount"] = glRecurringEntry.totalAmount.ToString("#,#.00");

                // matching the vendor id to its id
                mainVendor = vendors.Find(delegate(MainVendorTable m) { return (m.id == glRecurringEntry.idVendor); });
                // When no vendor matches, the vendorId cell of the newly added row stays empty.
                if (mainVendor != null) grdPost[i, "vendorId"] = mainVendor.vendorID;
                grdPost[i, "vendorItemDesc"] = glRecurringEntry.vendorItemDesc;
                // The id is stored so getDataFromGrid can reload the full record when posting.
                grdPost[i, "id"] = glRecurringEntry.id;
                     
                i++;
            }
            grdPost.Redraw = true;
        }

        private void btnCancel_Click(object sender, EventArgs e) {
            Close();
        }
        
        /// <summary>
        /// Does nothing when the grid holds only its header.
        /// </summary>
        private void btnClearAll_Click(object sender, EventArgs e) {
            if (grdPost.Rows.Count > 1) {
                unsetCheckTrue();
                clearDateToPost();
            }
        }

        private void btnSelectAll_Click(object sender, EventArgs e) {
            if (grdPost.Rows.Count > 1) {
                setCheckTrue();
                setDateToPost();
            }
        }

        /// <summary>
        /// Checks in order: a date is present, its year passes the expiration check, and at least
        /// one data row is shown; only then does posting start.
        /// </summary>
        private void btnPost_Click(object sender, EventArgs e) {
            // Checks if the field is empty.
            if (dateToPost.Text == string.Empty) {
                MessageBox.Show("The Date to Post is Mandatory!",
                "Null Value Encountered!",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error);
                dateToPost.Focus();
            } else {
                AlneRel utility = new AlneRel();
                if (dateToPost.Text != string.Empty) {
                    if (utility.checkExpirationDate(((DateTime)dateToPost.Value).Year)) {
                        MessageBox.Show("The selected year has past the product's expiration date!"
                                        , "Invalid Date!"
                                        , MessageBoxButtons.OK
                                        , MessageBoxIcon.Error);
                        dateToPost.Focus();
                        return;
                    }
                }
                // A row count of 1 means only the header, so nothing has been displayed yet.
                if (grdPost.Rows.Count == 1) {
                    MessageBox.Show("Please display some students to make your post!",
                    "Null Value Encountered!",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error);
                    cmbNumOfDays.Focus();
                } else postRecurringEntries();
            }
        }

        /// <summary>
        /// Enter (character 13) moves focus to the day combo; marking it handled keeps the key from
        /// being processed further.
        /// </summary>
        private void dateToPost_KeyPress(object sender, KeyPressEventArgs e) {
            if (e.KeyChar == (char)13) {
                cmbNumOfDays.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Sends a Tab after a date is picked from the calendar so focus moves on to the next
        /// control.
        /// </summary>
        private void dateToPost_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e) {
            SendKeys.Send("{TAB}");
        }
       
        // change the background color of the textboxes
        private void colorBackground_Enter(object sender, EventArgs e) {
            // Highlights the focused input; the combo uses EditorBackColor because that property
            // colours its edit area.
            if (sender is C1.Win.C1Input.C1DateEdit) {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            } else if (sender is C1.Win.C1Input.C1TextBox) {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            } else if (sender is C1.Win.C1List.C1Combo) {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Restores white on leaving, undoing colorBackground_Enter for the same control types.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e) {
            if (sender is C1.Win.C1Input.C1DateEdit) {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            } else if (sender is C1.Win.C1Input.C1TextBox) {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            } else if (sender is C1.Win.C1List.C1Combo) {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        /// <summary>
        /// Returns true when displaying must stop: either no date is chosen or its year fails the
        /// expiration check. In both cases it shows a message and puts focus back on the date box
        /// first.
        /// </summary>
        private bool dateToPostEmpty() {
            if (dateToPost.Text != string.Empty) {
                AlneRel utility = new AlneRel();
                if (utility.checkExpirationDate(((DateTime)dateToPost.Value).Year)) {
                    MessageBox.Show("The selected year has past the product's expiration date!"
                                    , "Invalid Date!"
                                    , MessageBoxButtons.OK
                                    , MessageBoxIcon.Error);
                    dateToPost.Focus();
                    return true;
                }
            } else if (dateToPost.Text == string.Empty) {
                MessageBox.Show("The Date to Post Required to Display Entries!",
                                "No Date to Post Value Selected!!",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error);
                dateToPost.Focus();
                return true;
            }

            return false;
        }

        /// <summary>
        /// Filters the loaded entries to those dated on or before the posting date minus the chosen
        /// days and shows them. For 2014-01-31 and 30 days the cutoff is 2014-01-01, and an entry
        /// dated 2014-01-01 is included.
        /// </summary>
        private void postHandler() {
            if (cmbNumOfDays.Text != string.Empty) {
                DateTime post = (DateTime)dateToPost.Value;
                // Day text comes from the fixed list of whole numbers or from typing into the
                // combo.
                int days = int.Parse(cmbNumOfDays.Text);

                // date posted minus the selected number of days
                post = post.AddDays(-days);

                // filling the grid with the entries dated on or before that date
                List<GLRecurringEntriesTable>  g = recurringEntries.FindAll(i => i.entryDate <= post);
                deleteRowsFromGrid();
                fillGrd(g);
            } else {
                // With no day count the combo is closed and the grid is left as it was.
                cmbNumOfDays.CloseCombo();
                MessageBox.Show("The Number of Days is Empty!\n\nDisplaying All Entries!",
                                "Null Value Encountered!",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error);
                cmbNumOfDays.Focus();
            }
        }

        /// <summary>
        /// On Enter, and only when the date passes dateToPostEmpty, an empty combo is opened for a
        /// choice, otherwise the grid is refreshed; the key is marked handled only on that path.
        /// </summary>
        private void cmbNumOfDays_KeyPress(object sender, KeyPressEventArgs e) {
            if (e.KeyChar == (char)13) {
                if (!dateToPostEmpty()) {
                    if (cmbNumOfDays.Text == string.Empty) {
                        cmbNumOfDays.OpenCombo();
                    } else postHandler();
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Picking a day from the list refreshes the grid at once, using the same date check as
        /// pressing Enter.
        /// </summary>
        private void cmbNumOfDays_SelectionChangeCommitted(object sender, EventArgs e) {
            if (!dateToPostEmpty()) {
                postHandler();
            }
        }

        /// <summary>
        /// After a click in the isPosted column, mirrors that row's check state into its datePosted
        /// cell: the date text when checked, empty when not.
        /// </summary>
        private void grdPost_Click(object sender, EventArgs e) {
            if (grdPost.Col == grdPost.Cols["isPosted"].Index) {
                if(grdPost.GetCellCheck(grdPost.Row,grdPost.Cols["isPosted"].Index) == C1.Win.C1FlexGrid.CheckEnum.Checked){
                    grdPost[grdPost.Row, grdPost.Cols["datePosted"].Index] = dateToPost.Text;
                } else grdPost[grdPost.Row, grdPost.Cols["datePosted"].Index] = string.Empty;
            }
        }
    }
}
