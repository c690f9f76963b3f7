/*
 * Shows ledger entries that are linked to a check register for a chosen month and year, and lets
 * the user add, update, delete and print those checks. The constructor loads lookup data and sets
 * the period combo boxes, and the Load event fills the grid through
 * selectedDatesforGrdGLCheckEntries. Changing either combo refills the grid. A sort the user makes
 * on the grid is recorded in AfterSort and replayed on the next refill, and the row and top-row
 * position saved before a child form opens is restored on that refill. Deleting updates the
 * ledger, the check register and the account balance, and printing turns each selected row into a
 * GLPrintChecksTable that is handed to frmGLPrintChecks; closing saves the displayed period back
 * to the GL setup.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using System.Linq;
using System.Globalization;
using WindowsApplication_GL.Business_Layer;
using WindowsApplication_GL.Presentation_Layer;
using WELSANOR;


namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLCheckWriting : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// ALL is first so that each month's numeric value equals its calendar month number
        /// (January = 1 … December = 12). The month combo is bound to these names in declaration
        /// order, so its SelectedIndex doubles as the month number, with 0 meaning every month.
        /// </summary>
        public enum Months
        {
            ALL,
            January,
            February,
            March,
            April,
            May,
            June,
            July,
            August,
            September,
            October,
            November,
            December
        };

        /// <summary>
        /// Single controller instance used for every load, update and delete in this form.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Loaded in initGrid and kept for the whole life of the form; its retained period fields
        /// drive the combo defaults at start-up and are written back by
        /// retainDiplayedTimePeriodDefault on close.
        /// </summary>
        GLSetupTable glSetupTable = null;
        List<GLMasterTable> masterEntries = null;
        /// <summary>
        /// Vendor list used to turn a ledger's idVendor into a payee name;
        /// selectedDatesforGrdGLCheckEntries reloads it before every fill so vendors added while
        /// the form is open are found.
        /// </summary>
        List<MainVendorTable> vendors = null;
        /// <summary>
        /// Loaded once in the constructor, so btnAdd_Click checks the accounts as they were when
        /// the form opened.
        /// </summary>
        List<MainCheckingAccountsTable> mainCheckingAccounts = null;
        /// <summary>
        /// Year-end close record that yearEndClose compares an end date against.
        /// </summary>
        GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// A second GL setup object, loaded separately in initData; only yearEndClose reads it, for
        /// businessYearEnd, while the retained-period settings go through glSetupTable.
        /// </summary>
        GLSetupTable glSetup = null;
        /// <summary>
        /// Grid row and top row saved before an add or update form opens; fillGrdGLCheckingAccount
        /// restores them after the next refill, and a period change resets both to 0.
        /// </summary>
        int grdGLEntriesRowSelected = 0;
        int grdGLEntriesTopRow = 0;
        /// <summary>
        /// Together with grdGLEntriesSortedOrder this remembers the grid's last column sort so the
        /// refill can reproduce it in the list before the rows are written; refilling the grid
        /// would otherwise lose the order the user chose.
        /// </summary>
        int grdGLEntriesColSorted = -1;  //if -1, it is not sorted
        int grdGLEntriesSortedOrder = 0;  //0 = ascending; 1=descendingsortOrder

        /// <summary>
        /// Only its type is read, to list the Months names for the month combo.
        /// </summary>
        Months newMonth  = frmGLCheckWriting.Months.ALL;


        /// <summary>
        /// The order of the calls matters: initGrid loads glSetupTable and sets the retain check
        /// box, and initCmbMonths and initCmbYears both read that check box and table to pick their
        /// defaults. The grid itself is filled later, in the Load handler.
        /// </summary>
        public frmGLCheckWriting()
        {
            InitializeComponent();

            initData();
            initGrid();
            initVendors();
            
            initCmbMonths();
            initCmbYears();
        }

        /// <summary>
        /// Loads the checking accounts, the year-end close record and a GL setup object, and clears
        /// the remembered sort column.
        /// </summary>
        private void initData()
        {
            grdGLEntriesColSorted = -1;
            mainCheckingAccounts = glc.populateMainCheckingAccounts();
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        /// <summary>
        /// Loads the GL setup and master entries, sets the grid renderer with its highlight colour,
        /// and sets the retain check box from the stored setting.
        /// </summary>
        private void initGrid()
        {
            glSetupTable = glc.populateGLSetup();
            masterEntries = glc.populateGLMaster();

            grdGLCheckEntries.Renderer = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue { Highlight = Color.BlanchedAlmond };
            // ListBox mode replaces the Column mode set in the designer and allows several whole
            // rows to be selected; btnDelete_Click and the print setup walk Rows.Selected.
            grdGLCheckEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;

            chkBoxRetainDisplay.Checked = glSetupTable.retainedDisplayedPeriod;
        }

        /// <summary>
        /// Loads the vendor list for the first payee lookups.
        /// </summary>
        private void initVendors()
        {
            vendors = glc.populateMainVendors();
        }

        /// <summary>
        /// Keeps a stored month index within 0..12 and maps anything outside that range to ALL, so
        /// the month combo is never given an index it does not have. For example, 13 or -1 both
        /// return 0.
        /// </summary>
        private int checkRetainedMonth(int retainedMonth)
        {
            if ((retainedMonth >= 0) && (retainedMonth <= (int)frmGLCheckWriting.Months.December))
                return retainedMonth;
            else
                return (int)frmGLCheckWriting.Months.ALL;
        }

        /// <summary>
        /// Binds the month names and selects either the stored month or ALL, depending on the
        /// retain check box.
        /// </summary>
        private void initCmbMonths()
        {
            cmbMonths.DataSource = Enum.GetNames(newMonth.GetType());
            cmbMonths.BackColor = Color.BlanchedAlmond;

            // int.Parse throws a FormatException if the stored month text is not an integer; a
            // numeric but out-of-range value is brought back to ALL by checkRetainedMonth.
            if (chkBoxRetainDisplay.Checked)
                cmbMonths.SelectedIndex = checkRetainedMonth(int.Parse(glSetupTable.retainedMonth));
            else
                cmbMonths.SelectedIndex = (int)frmGLCheckWriting.Months.ALL;
        }

        /// <summary>
        /// Binds the year list and selects either the stored year or the blank first entry.
        /// </summary>
        private void initCmbYears()
        {
            List<String> yearList = buildYearList();
            cmbYears.DataSource = yearList;

            if (chkBoxRetainDisplay.Checked)
            {
                // The stored year is matched as text, so a stored blank matches the blank entry at
                // index 0; a year no longer in the list falls back to index 0.
                int yearIndex = yearList.FindIndex(i => i.Equals(glSetupTable.retainedYear));
                if (yearIndex != -1)
                    cmbYears.SelectedIndex = yearIndex;
                else
                    cmbYears.SelectedIndex = 0;
            }
            else
            {
                cmbYears.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// Returns the year of the system clock's current date.
        /// </summary>
        private int getCurrentYear()
        {
            DateTime today = DateTime.Today;
            return today.Year;
        }

        /// <summary>
        /// Returns the year of the static expirationDate value; buildYearList uses this method, so
        /// the newest year offered comes from that value rather than from the clock.
        /// </summary>
        private int GetCurrentYear()
        {
            int year = 0;
            year = VeltaTec.expirationDate.Value.Year;
            return year;
        }


        /// <summary>
        /// Builds the year choices from the newest year down to the lowest year that glc reports,
        /// with a blank entry first that stands for all years. For example, with a current year Y
        /// and a lowest year Y−2, the list is " ", Y, Y−1, Y−2, and cmbYears index 0 is the blank
        /// entry.
        /// </summary>
        private List<string> buildYearList()
        {
            List<string> years = new List<string>();
            int lowestYear = glc.getLowestYear();
            int currentYear = GetCurrentYear();

            // A lowest year of 0 is taken as no data, and only the current year is offered; if the
            // lowest year is above the current year, the loop adds nothing and only the blank
            // entry remains.
            if (lowestYear != 0)
            {
                for (int i = currentYear; i >= lowestYear; i--)
                {
                    years.Add(i.ToString());
                }
            }
            else
                years.Add(currentYear.ToString());

            //for combobox to default show to unselect yet
            years.Insert(0, " ");

            return years;
        }

        /// <summary>
        /// Row 0 is the fixed header row, so every data row from index 1 on is removed; with only
        /// the header present the range is empty and nothing changes.
        /// </summary>
        private void deleteRowsFromGrid()
        {
            grdGLCheckEntries.Rows.RemoveRange(1, grdGLCheckEntries.Rows.Count - 1);
        }

        /// <summary>
        /// Fills vendorNameForSortingOnly on each entry so a payee sort can order by the same text
        /// the grid shows. The entries are changed in place and the same list is returned.
        /// </summary>
        public List<LedgerTable> SortLedgerEntriesBasedOnVendorNames(List<LedgerTable> sortLedgerEntries)
        {
            MainVendorTable ven = null;
            //there could be entries not having vendor attaches eg Adjust Entry.. In that case
            //the entry description is used for sorting instead of the vendor name.
            for (int i = 0; i < sortLedgerEntries.Count; i++)
            {
                // A linear search per entry; an entry whose idVendor matches no vendor falls back
                // to its vendorItemDesc.
                ven = vendors.Find(j => j.id == sortLedgerEntries[i].idVendor);
                if (ven == null)
                    //this is for an Adjust Entry, for which there is no vendor attached
                    sortLedgerEntries[i].vendorNameForSortingOnly = sortLedgerEntries[i].vendorItemDesc;
                else
                    sortLedgerEntries[i].vendorNameForSortingOnly = ven.vendorName;
            }
            return sortLedgerEntries;
        }


        /// <summary>
        /// Rebuilds the grid for the period chosen in the two combos. It loads the matching ledger
        /// entries, keeps only those with a check register, orders them by the remembered sort or
        /// by entry date, clears the grid and writes the rows.
        /// </summary>
        public void selectedDatesforGrdGLCheckEntries()
        {
            // Reloaded here so payee names reflect vendors added or renamed since the form opened.
            vendors = glc.populateMainVendors();

            DateTime firstDayOfMonth = DateTime.MinValue;
            DateTime lastDayOfMonth = DateTime.MinValue;
            List<LedgerTable> ledgerEntries = null;

            // Index 0 in both combos means "all": ALL in the month combo and the blank entry in
            // the year combo.
            if ((cmbMonths.SelectedIndex == 0) && (cmbYears.SelectedIndex == 0))
            {//all months and all years
                ledgerEntries = glc.populateLedger();
            }
            else if ((cmbMonths.SelectedIndex != 0) && (cmbYears.SelectedIndex == 0))
            {//all years for selected month
                ledgerEntries = glc.populateLedger();
                // Keeps entries whose month equals the combo index in any year; this assumes every
                // loaded entry has an entryDate, since .Value is read directly.
                ledgerEntries = ledgerEntries.FindAll(i => i.entryDate.Value.Month == cmbMonths.SelectedIndex);
            }
            else
            {// all months for selected year or selected year and month
                // Reached whenever a real year is chosen; the blank entry is index 0 and never
                // gets here, so the text is a year string produced by buildYearList.
                int year = int.Parse(cmbYears.Text);
                if (cmbMonths.SelectedIndex == 0)
                {
                    firstDayOfMonth = new DateTime(year, 1, 1);
                    lastDayOfMonth = new DateTime(year, 12, 31);
                }
                else
                {
                    // The date range covers the whole chosen month, with the last day taken from
                    // DaysInMonth; for example, month 2 of a leap year gives day 29 and of other
                    // years day 28.
                    firstDayOfMonth = new DateTime(year, cmbMonths.SelectedIndex, 1);
                    lastDayOfMonth = new DateTime(year, cmbMonths.SelectedIndex, DateTime.DaysInMonth(year, cmbMonths.SelectedIndex));
                }
                // Only this branch filters by date range in the controller call; the other two
                // load the whole ledger and filter in memory.
                ledgerEntries = glc.populateLedger(firstDayOfMonth, lastDayOfMonth);
            }
 
            //keep only entries linked to a check register
            ledgerEntries = ledgerEntries.FindAll(i => i.idMainCheckRegister != 0 );
            // Column index 0 orders by entryDate, 1 by checkNumber, 2 by totalAmount and 3 by
            // payee name; any other recorded column index leaves the filtered order unchanged.
            if (grdGLEntriesColSorted != -1)
            {
                //if sorted by column
                if (grdGLEntriesSortedOrder == 0)
                {//sorting in ascending order
                    if(grdGLEntriesColSorted==0)
                        ledgerEntries = ledgerEntries.OrderBy(i => i.entryDate).ToList();
                    else if(grdGLEntriesColSorted==1)
                        ledgerEntries = ledgerEntries.OrderBy(i => i.checkNumber).ToList();
                    else if(grdGLEntriesColSorted==2)
                        ledgerEntries = ledgerEntries.OrderBy(i => i.totalAmount).ToList();
                    else if(grdGLEntriesColSorted==3)
                    {
                        // The sort key has to be filled in before OrderBy runs, because it is not
                        // stored with the entry.
                        ledgerEntries = SortLedgerEntriesBasedOnVendorNames(ledgerEntries);
                        ledgerEntries = ledgerEntries.OrderBy(i => i.vendorNameForSortingOnly).ToList();
                    }
                }
                else 
                {// orting in descending order
                    if (grdGLEntriesColSorted == 0)
                        ledgerEntries = ledgerEntries.OrderByDescending(i => i.entryDate).ToList();
                    else if (grdGLEntriesColSorted == 1)
                        ledgerEntries = ledgerEntries.OrderByDescending(i => i.checkNumber).ToList();
                    else if (grdGLEntriesColSorted == 2)
                        ledgerEntries = ledgerEntries.OrderByDescending(i => i.totalAmount).ToList();
                    else if (grdGLEntriesColSorted == 3)
                    {
                        ledgerEntries = SortLedgerEntriesBasedOnVendorNames(ledgerEntries);
                        ledgerEntries = ledgerEntries.OrderByDescending(i => i.vendorNameForSortingOnly).ToList();
                    }
                }
            }
            else
            {
                //not sorted - default
                ledgerEntries = ledgerEntries.OrderBy(i => i.entryDate).ToList();
            }

            // The grid is cleared before every fill. Filling only adds rows, so it never shrinks a
            // grid that holds more rows than the new list.
            deleteRowsFromGrid();
            // When the filtered list is empty the grid is left with just its header row.
            if (ledgerEntries.Count > 0)
                fillGrdGLCheckingAccount(ledgerEntries);
        }

        /// <summary>
        /// Loads the ledger by id and returns the check register it points to.
        /// </summary>
        public long getMainCheckRegisterId(long idLedger)
        {
            LedgerTable ledger = glc.populateLedger(idLedger);
            return ledger.idMainCheckRegister;
        }

        /// <summary>
        /// Writes one grid row per ledger, then restores the saved scroll position and selection.
        /// </summary>
        private void fillGrdGLCheckingAccount(List<LedgerTable> ledgers)
        {
            // Despite its name, this counts grid rows; it starts at 1 because row 0 is the header.
            int col = 1;
            MainVendorTable ven = null;
            // Redraw is turned off while the cells are set and on again afterwards, so the grid
            // repaints once rather than after each cell.
            grdGLCheckEntries.Redraw = false;
            foreach (LedgerTable ledger in ledgers)
            {
                // This relies on the grid holding only the header when the fill starts. For
                // example, with 3 ledgers the row count goes from 1 to 2, 3 and 4, one row per
                // ledger plus the header; after that the loop ends.
                if ((ledgers.Count >= grdGLCheckEntries.Rows.Count))
                    grdGLCheckEntries.Rows.Add();

                // Cells are addressed by column name, so the order of columns in the designer
                // resource does not affect this code.
                grdGLCheckEntries[col, "checkDate"] = ledger.entryDate;
                grdGLCheckEntries[col, "num"] = ledger.checkNumber;
                grdGLCheckEntries[col, "amount"] = ledger.totalAmount;
                ven = vendors.Find(i => i.id == ledger.idVendor);
                // A ledger with no matching vendor shows its vendorItemDesc as the payee, which is
                // the same fallback the payee sort uses.
                if (ven == null)
                {
                    //this is for an Adjust Entry, for which there is no vendor attached
                    grdGLCheckEntries[col, "payee"] = ledger.vendorItemDesc;
                }
                else
                {
                    grdGLCheckEntries[col, "payee"] = ven.vendorName;
                }
                // The hidden idLedger value is what the update, delete and print handlers read to
                // reload the full ledger.
                grdGLCheckEntries[col, "idLedger"] = ledger.id;
                col++;
            }
            grdGLCheckEntries.Redraw = true;
            // Restores the saved scroll position; after a period change it is 0.
            grdGLCheckEntries.TopRow = grdGLEntriesTopRow;

            // A saved row index greater than 0 is reselected; otherwise the grid's current cell is
            // selected again.
            if (grdGLEntriesRowSelected > 0)
                grdGLCheckEntries.Select(grdGLEntriesRowSelected, grdGLCheckEntries.Col);
            else
                grdGLCheckEntries.Select(grdGLCheckEntries.Row, grdGLCheckEntries.Col);
        }


        /// <summary>
        /// Writes the retain flag, the month index as text and the year text to the GL setup. When
        /// the blank year is shown, a blank string is stored, and initCmbYears later matches it
        /// back to index 0.
        /// </summary>
        private void retainDiplayedTimePeriodDefault()
        {
            glSetupTable.retainedDisplayedPeriod = chkBoxRetainDisplay.Checked;
            // Stored as the index text, for example "3" for March, which initCmbMonths parses back
            // with int.Parse.
            glSetupTable.retainedMonth = cmbMonths.SelectedIndex.ToString();
            glSetupTable.retainedYear = cmbYears.Text;

            glc.updateGLSetup(glSetupTable);
        }

        /// <summary>
        /// The first fill happens here rather than in the constructor.
        /// </summary>
        private void frmGLCheckWriting_Load(object sender, EventArgs e)
        {
            selectedDatesforGrdGLCheckEntries();
        }

        /// <summary>
        /// A new period discards the saved row, scroll and sort state so the refill starts at the
        /// top in date order.
        /// </summary>
        private void cmbMonths_SelectionChangeCommitted(object sender, EventArgs e)
        {
            grdGLEntriesRowSelected = 0;
            grdGLEntriesTopRow = 0;
            grdGLEntriesColSorted = -1;
            grdGLEntriesSortedOrder = 0;

            // Clears the grid before the refill; selectedDatesforGrdGLCheckEntries clears it again
            // itself.
            deleteRowsFromGrid();
            selectedDatesforGrdGLCheckEntries();
        }

        private void cmbYears_SelectionChangeCommitted(object sender, EventArgs e)
        {
            grdGLEntriesRowSelected = 0;
            grdGLEntriesTopRow = 0;
            grdGLEntriesColSorted = -1;
            grdGLEntriesSortedOrder = 0;

            // Closes the drop-down list before the grid is rebuilt.
            cmbYears.DroppedDown = false;
            deleteRowsFromGrid();
            selectedDatesforGrdGLCheckEntries();
        }

        //open selected form, else return null
        private Form winformOpen(String formName)
        {
            // Application.OpenForms looks up an open form by its Name and gives null when none is
            // open.
            return Application.OpenForms[formName];
        }

        /// <summary>
        /// Decides whether userOptions.endDate falls in a period allowed by the year-end close
        /// record. Different rules apply depending on whether the business year end is "Dec-01".
        /// </summary>
        private Boolean yearEndClose(Options userOptions)
        {
            int currentYear = DateTime.Today.Year;
            
            // For a "Dec-01" year end, an end date in the current year is allowed only when the
            // close record's year is that same year or the year before; an end date in any other
            // year skips this block and reaches the final return true.
            if (glSetup.businessYearEnd == "Dec-01")
            {
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if ((userOptions.endDate.Value.Year-1) == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else
            {
                DateTime lastDay;
                // The last day of the end date's month, for example the 31st when the end date
                // falls in March.
                lastDay = new DateTime(userOptions.endDate.Value.Year, 
                                        userOptions.endDate.Value.Month, 
                                        DateTime.DaysInMonth(userOptions.endDate.Value.Year, 
                                                             userOptions.endDate.Value.Month));
                // One year is subtracted from that last day; the result is allowed only if it is
                // strictly earlier than the close date, and an equal date returns false.
                int yearCompare = DateTime.Compare(lastDay.AddYears(-1), glYearEndClose.date.Value);
                if (yearCompare < 0)
                    return true;
                else
                    return false;
            }

            // Reached only by the "Dec-01" branch when the end date is not in the current year.
            return true;
        }


        //Add new check
        private void btnAdd_Click(object sender, EventArgs e)
        {
 
            // Only one entry form may be open at a time; a second would be blocked here.
            if (winformOpen("frmAddNewGLCheck") != null)
            {
                //give prompt to user
                MessageBox.Show("Please close entry form before adding any additional entries.",
                                "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else if (glc.glRoaEmpty())
            {
                // This message is shown whenever glRoaEmpty returns true, and no entry form is
                // opened.
                MessageBox.Show("Error in reference to RoA file.  There could be more than " +
                                "one RoA.  Please make sure RoAs are empty",
                                 "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            else
            {
                //chk for valid checking account
                if (mainCheckingAccounts.Count == 1)
                {
                    // With exactly one account whose accountType is 1, the user is sent to set up
                    // a checking account and no entry form is opened.
                    if (mainCheckingAccounts[0].accountType == 1)
                    {
                        MessageBox.Show("There are no checking accounts entered.  Please go to the setup menu, " + 
                                        "property setup, and then Main Checking Account to set up your account",
                                        "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        return;
                    }
                }
                

                Options userOptions = new Options();
                userOptions.endDate = DateTime.Today;

                // The current selection and scroll are saved so that the next refill can bring the
                // user back to the same place.
                grdGLEntriesRowSelected = grdGLCheckEntries.RowSel;
                grdGLEntriesTopRow = grdGLCheckEntries.TopRow;
                // Passes 0, where updateHandler passes the id of an existing ledger.
                frmAddNewGLCheck newEntry = new frmAddNewGLCheck(0);
                newEntry.VisualStyle = VeltaTec.visualStyle;
                newEntry.Show();
            }
        }

        //update previously entered Ledger Entry
        private void updateHandler()
        {
            // Shared by the Update button and a grid double-click. It opens either a read-only
            // form or an editable form for the selected row's ledger.
            int rowChosen = grdGLCheckEntries.RowSel;
            grdGLEntriesRowSelected = rowChosen;
            grdGLEntriesTopRow = grdGLCheckEntries.TopRow;


            // RowSel is -1 when no row is selected.
            if (rowChosen == -1)
            {
                //give prompt to user
                MessageBox.Show("Please select an entry to update.",
                                "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            // A row count of 1 means only the header is present.
            if (grdGLCheckEntries.Rows.Count == 1)
            {
            //check size of grid
                MessageBox.Show("Please create an entry before attempting an update.",
                                "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            // The hidden idLedger cell is read back, and the ledger is reloaded from storage
            // rather than from the grid.
            long id = long.Parse(grdGLCheckEntries[rowChosen, "idLedger"].ToString());
            LedgerTable ledger = glc.populateLedger(id);
            if (ledger != null)
            {
                // Entries with ledgerTypeEntries 4 open in the display-only form in "Edit" mode
                // without asking; all other types ask for confirmation first and then open
                // frmAddNewGLCheck.
                if (ledger.ledgerTypeEntries == 4)
                {
                    frmAddNewGLCheckDisplayOnly newEntry = new frmAddNewGLCheckDisplayOnly(id,"Edit");
                    newEntry.VisualStyle = VeltaTec.visualStyle;
                    newEntry.Show();
                }
                else
                {
                    DialogResult dialogResult = MessageBox.Show("Are you sure you want to update this entry?",
                                                        "Check Writing", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                    if (dialogResult == DialogResult.Yes)
                    {
                        frmAddNewGLCheck newEntry = new frmAddNewGLCheck(id);
                        newEntry.VisualStyle = VeltaTec.visualStyle;
                        newEntry.Show();
                    }
                }
            }
        }
        private void btnUpdate_Click(object sender, EventArgs e)
        {
            updateHandler();
            
        }

        /// <summary>
        /// Deletes each selected row's ledger and its check register after one confirmation, then
        /// returns the check amount to the checking account balance.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (grdGLCheckEntries.Rows.Count == 1)
            {
           //check size of grid
                MessageBox.Show("There are no entries to delete.",
                                "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }

            DialogResult dialogResult = MessageBox.Show("Are you sure you want to delete this entry?",
                "Check Writing", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (dialogResult == DialogResult.Yes)
            {
                // Identify selected row(s)
                foreach (C1.Win.C1FlexGrid.Row r in grdGLCheckEntries.Rows.Selected)
                {
                    // Each selected row is checked separately, so a mixed selection deletes the
                    // plain entries and shows a message for each blocked entry.
                    int rowChosen = r.Index;
 
                    long id = long.Parse(grdGLCheckEntries[rowChosen, "idLedger"].ToString());
                    LedgerTable ledger = glc.populateLedger(id);
                    if (ledger != null)
                    {
                        // Types 2 and 3 belong to the Check Register or Deposit Slip, and type 4
                        // is a linked adjusting entry; neither kind is deleted from this form.
                        if ((ledger.ledgerTypeEntries == 2) ||
                            (ledger.ledgerTypeEntries == 3))
                        {
                            MessageBox.Show("Please delete this entry in Check Register or Deposit Slip.",
                                            "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        }
                        else if (ledger.ledgerTypeEntries == 4)
                        {
                            MessageBox.Show("You cannot delete manually entered adjusting entries manually because they are linked to main transaction detail tables.",
                                            "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        }
                        else
                        {
                            // Nothing is deleted when the ledger's check register cannot be
                            // loaded.
                            MainCheckRegisterTable mainCheckRegister = glc.populateMainCheckRegister(ledger.idMainCheckRegister);
                            if (mainCheckRegister != null)
                            {
                                //delete from ledger
                                glc.deleteLedger(ledger.id);
                              
                                //delete from main_Check_Register
                                glc.deleteMainCheckRegister(mainCheckRegister.id);

                                //update Main_Checking_Accounts
                                updateMainCheckingAccount(mainCheckRegister.idCheckingAccount, mainCheckRegister.checkTotalAmount);

                                //remove from grid
                                grdGLCheckEntries.Rows.Remove(r);

                            }
                        }
                    }
                }
            }
            // Reselects the grid's current cell after rows have been removed.
            grdGLCheckEntries.Select(grdGLCheckEntries.Row, grdGLCheckEntries.Col);

        }

        //update ending balance  for main checking account
        private void updateMainCheckingAccount(long idMainCheckingAccount, decimal checkAmount)
        {
            // Adds the deleted check's total back onto the account balance. For example, a balance
            // of 500 with a deleted check of 120 becomes 620.
            MainCheckingAccountsTable mainCheckingAccount = glc.populateMainCheckingAccounts(idMainCheckingAccount);
            mainCheckingAccount.accountBalance = mainCheckingAccount.accountBalance + checkAmount;
            glc.updateMainCheckingAccounts(mainCheckingAccount);
        }

        //add info to history file
        private void addMainDeleteHistory(LedgerTable ledger)
        {
            // Builds a delete-history record with fixed values: description "GL", moduleID 1 and
            // table name "Ledger". The amount and the original create date come from the ledger.
            MainDeleteHistoryTable mainDeleteHistory = new MainDeleteHistoryTable();

            mainDeleteHistory.deleteDate = DateTime.Today;
            mainDeleteHistory.description = "GL";
            mainDeleteHistory.moduleID = 1;
            mainDeleteHistory.oldAmount = ledger.totalAmount;
            mainDeleteHistory.oldDate = ledger.createDate;
            mainDeleteHistory.tableName = "Ledger";  //which table is being deleted
            
            glc.SaveMainDeleteHistory(mainDeleteHistory);
        }

        private void grdGLCheckEntries_DoubleClick(object sender, EventArgs e)
        {
            updateHandler();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            retainDiplayedTimePeriodDefault();
            Close();
        }

        /// <summary>
        /// Used on every close path. btnClose_Click saves the period and then calls Close, which
        /// raises FormClosing and runs this again, so the setting is written twice on that path.
        /// </summary>
        private void formClosed()
        {
            retainDiplayedTimePeriodDefault();

            // An entry form left open would otherwise stay open after the list it belongs to has
            // closed.
            Form entryForm = Application.OpenForms["frmAddNewGLCheck"];
            if (entryForm != null)
                entryForm.Close();
        }

        /// <summary>
        /// Runs for any close, including the title-bar button and Alt+F4.
        /// </summary>
        private void frmGLCheckWriting_FormClosing(object sender, FormClosingEventArgs e)
        {
            //Sense alt-F4 or the red "X" and call the close event
            formClosed();
        }

        /// <summary>
        /// Builds a one-line vendor address: address1 and address2 each followed by a space, then
        /// "city, state zip". It returns an empty string when the vendor or its address record is
        /// not found. For example, parts A1, C, S and Z with no address2 give "A1 C, S Z".
        /// </summary>
        private string PayToVendorAddress(LedgerTable ledger)
        {
            string address1 = string.Empty;
            string address2 = string.Empty;
            string city = string.Empty;
            string state = string.Empty;
            string zip = string.Empty;
            string vendorAddress = string.Empty;

            MainVendorTable ven = glc.populateMainVendors(ledger.idVendor);
            if (ven != null)
            {
                MainAddressInfoTable addressInfo = glc.populateMainAddresInfo(ven.idAddressInfo);
                if (addressInfo != null)
                {
                    if (addressInfo.address1 != string.Empty)
                        address1 = addressInfo.address1;
                    if (addressInfo.address2 != string.Empty)
                        address2 = addressInfo.address2;
                    if (addressInfo.city != string.Empty)
                        city = addressInfo.city;
                    if (addressInfo.state != string.Empty)
                        state = addressInfo.state;
                    if (addressInfo.zip != string.Empty)
                        zip = addressInfo.zip;

                    if (address1 != string.Empty) vendorAddress = vendorAddress + address1 + " ";
                    if (address2 != string.Empty) vendorAddress = vendorAddress + address2 + " ";
                    // City, state and zip are always joined with the comma and spaces, so empty
                    // values still leave ", " in the result.
                    vendorAddress = vendorAddress + city + ", " + state + " " + zip;
                }
            }

            return vendorAddress;
        }




        //Create an address for "the order of"" block.  This block always contains
        //Vendor name defined by user + Vendor address listed in vendor address info table
        private string payToTheOrder(LedgerTable ledger, string vendorName)
        {
            string address1 = string.Empty;
            string address2 = string.Empty;
            string city = string.Empty;
            string state = string.Empty;
            string zip = string.Empty;
            string vendorAddress = string.Empty;



            // Unlike PayToVendorAddress, lines are joined with "\n" and the payee name comes
            // first. A ledger with no vendor returns just the name, while a vendor found without
            // an address record returns an empty string.
            MainVendorTable ven = glc.populateMainVendors(ledger.idVendor);
            if (ven != null)
            {
                MainAddressInfoTable addressInfo = glc.populateMainAddresInfo(ven.idAddressInfo);
                if (addressInfo != null)
                {
                    if (addressInfo.address1 != string.Empty)
                        address1 = addressInfo.address1;
                    if (addressInfo.address2 != string.Empty)
                        address2 = addressInfo.address2;
                    if (addressInfo.city != string.Empty)
                        city = addressInfo.city;
                    if (addressInfo.state != string.Empty)
                        state = addressInfo.state;
                    if (addressInfo.zip != string.Empty)
                        zip = addressInfo.zip;

                    vendorAddress = vendorName + "\n";
                    if (address1 != string.Empty) vendorAddress = vendorAddress + address1 + "\n";
                    if (address2 != string.Empty) vendorAddress = vendorAddress + address2 + "\n";
                    vendorAddress = vendorAddress + city + ", " + state + " " + zip;
                }
            }
            else
                return vendorName;
           
            return vendorAddress;
        }



        //convert amount to words
        private String numberToWords(int number)
        {
            // Converts an integer to English words by recursion over millions, thousands and
            // hundreds, handling the last two digits with lookup tables. For example, 1234 gives
            // "one thousand " + "two hundred " + "thirty-four" = "one thousand two hundred
            // thirty-four".
            if (number == 0)
                return "zero";

            // A negative number is spelled as its absolute value prefixed with "minus".
            if (number < 0)
                return "minus " + numberToWords(Math.Abs(number));
            string words = "";

            // Each block divides to get the count, spells it by recursion, and keeps the remainder
            // for the next block; a remainder of 0 leaves a trailing space, so 2000 gives "two
            // thousand ".
            if ((number / 1000000) > 0)
            {
                words += numberToWords(number / 1000000) + " million ";
                number %= 1000000;
            }
            if ((number / 1000) > 0)
            {
                words += numberToWords(number / 1000) + " thousand ";
                number %= 1000;
            }
            if ((number / 100) > 0)
            {
                words += numberToWords(number / 100) + " hundred ";
                number %= 100;
            }
            if (number > 0)
            {
                var unitsMap = new[] { "zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine", "ten", "eleven", "twelve", "thirteen", "fourteen", "fifteen", "sixteen", "seventeen", "eighteen", "nineteen" };
                var tensMap = new[] { "zero", "ten", "twenty", "thirty", "forty", "fifty", "sixty", "seventy", "eighty", "ninety" };

                // Values below 20 come straight from unitsMap, and values from 20 to 99 are the
                // tens word plus a hyphen and the unit, except for exact tens such as "forty".
                if (number < 20)
                    words += unitsMap[number];
                else
                {
                    words += tensMap[number / 10];
                    if ((number % 10) > 0)
                        words += "-" + unitsMap[number % 10];
                }
            }
            return words; 
        }


        //main call for creating the paies to tthe order od
        private String digitsToWords(String amount)
        {
            // Spells the whole-unit part of an amount string in upper-case words and appends the
            // text after the decimal point as a fraction of 100. For example, "1234.50" gives "ONE
            // THOUSAND TWO HUNDRED THIRTY-FOUR AND 50/100".
            string leftLoc = string.Empty;
            string rightLoc = string.Empty;
            string checkPayAmount = string.Empty;

            // Only '.' is recognised as the decimal separator. Without one, the words are followed
            // directly by "/100" with no "AND".
            if (amount.Contains('.'))
            {
                string[] digits = amount.Split('.');

                leftLoc = digits[0];
                rightLoc = digits[1];

                checkPayAmount = numberToWords(int.Parse(leftLoc)).ToUpper();
                checkPayAmount = checkPayAmount + " AND " + rightLoc.ToUpper() + "/100";
            }
            else
            {
                checkPayAmount = numberToWords(int.Parse(amount)).ToUpper();
                checkPayAmount += "/100";
            }
 

            return checkPayAmount;
        }

        private List<GLPrintChecksTable> GetAccountFromLedgerDetails(long id)
        {
            List<GLPrintChecksTable> checks = new List<GLPrintChecksTable>();
            // Always returns exactly five slots, unused ones left empty, so callers can read c[0]
            // to c[4] without a bounds check. A ledger with more than five non-credit details has
            // no slot for the sixth, and checks[cnt] would throw.
            for (int i = 0; i < 5; i++)
            {
                checks.Add(new GLPrintChecksTable());
            }

            string strVendorId = string.Empty;
            ChartOfAccountsTable chart = null;
            MainDepartmentsTable mainDept = null;
            
            // Credit details are dropped; only debit lines are listed on the check stub.
            List<LedgerDetailsTable> ledgerDetails = glc.populateLedgerDetailsByIdLedger(id);
            //filter out negative number ledger details
            ledgerDetails = ledgerDetails.FindAll(i => i.credit == false);

            int cnt = 0;
            foreach (LedgerDetailsTable ledgerDetail in ledgerDetails)
            {
                chart = glc.populateChartOfAccounts(ledgerDetail.idAccount);
                checks[cnt].accountNumber = chart.accountNumber.ToString();
                checks[cnt].description = chart.accountName;
                checks[cnt].amountPaid = ledgerDetail.amount.ToString();

                mainDept = glc.populateMainDepartments(ledgerDetail.idDepartment);
                // Uses the department's departmentID when it is found, and otherwise shows the raw
                // idDepartment number.
                if (mainDept != null)
                {
                    checks[cnt].department = mainDept.departmentID;
                }
                else
                    checks[cnt].department = ledgerDetail.idDepartment.ToString();
                cnt++;
            }

            return checks;
        }
        
        /// <summary>
        /// Returns the chart account of the ledger's first non-credit detail, or null when it has
        /// none.
        /// </summary>
        private ChartOfAccountsTable getAccountInfo(long id)
        {
            List<LedgerDetailsTable> ledgerDetails = glc.populateLedgerDetailsByIdLedger(id);
            LedgerDetailsTable ledgerDetail = null;
            ChartOfAccountsTable chart=null;


            ledgerDetail =ledgerDetails.Find(i=>i.credit==false);
            if (ledgerDetail != null)
            {
                chart = glc.populateChartOfAccounts(ledgerDetail.idAccount);
            }

            return chart;
         }

        //pdf sectopm
        private List<GLPrintChecksTable> SetUpDataForChecks()
        {
            //an instance of main_security_manager can be used to decrypt. Encrypt is public
            MainSecurityManager mainSecurityManager = new MainSecurityManager();

            // Builds one print record per selected grid row; btnPrint_Click uses this method. Each
            // record combines the checking account's business and bank details, MICR fields for
            // some formats, the payee block, the amounts in figures and words, and one or five
            // account lines depending on checkFormat.
            List<GLPrintChecksTable> checks = new List<GLPrintChecksTable>();
            GLPrintChecksTable check = null;

            //get all selected checks
            foreach (C1.Win.C1FlexGrid.Row r in grdGLCheckEntries.Rows.Selected)
            {
                check = new GLPrintChecksTable();

                //found to be selected
                int i = r.Index;

                // The ledger, vendor, register and account are all reloaded from storage using the
                // row's hidden idLedger; the vendor may be null for adjusting entries, but the
                // register and account must exist, since their fields are read without a check.
                long id = long.Parse(grdGLCheckEntries[i, "idLedger"].ToString());
                LedgerTable ledger = glc.populateLedger(id);
                MainVendorTable vendor = glc.populateMainVendors(ledger.idVendor);
                MainCheckRegisterTable checkRegister = glc.populateMainCheckRegister(ledger.idMainCheckRegister);
                MainCheckingAccountsTable chkAcct = glc.populateMainCheckingAccounts(checkRegister.idCheckingAccount);

                //get checking account info
                check.businessName = chkAcct.compInfo1;
                check.businessAddress = chkAcct.compInfo2 + "\n" + chkAcct.compInfo3 + "\n" + chkAcct.compInfo4;

                check.bankName = chkAcct.bankInfo1;
                check.bankAddress = chkAcct.bankInfo2 + "\n" + chkAcct.bankInfo3 + "\n" + chkAcct.bankInfo4;

                // The account's AP check format number chooses the MICR, payee and account-line
                // branches below.
                check.checkFormat = chkAcct.checkFormatAP;   //use AP format type which determines layout

                if (chkAcct.glSignatureId != 0)
                    check.idMainSignature = chkAcct.glSignatureId;

                //MICR routing Info, (biginning of file name checkFormatAP gives number).  
                switch (check.checkFormat)
                {
                    // Only formats 4, 5, 6, 7, 11 and 12 get MICR data.
                    case 4:
                    case 5:
                    case 6:
                    case 7:
                    case 11:
                    case 12:
                        {
                            // The check number is wrapped in 'C' characters, and the routing
                            // number has its dashes removed. The routing and account numbers are
                            // stored encrypted and are decrypted here only for the MICR line.
                            check.checkNumberMICR = "C" + ledger.checkNumber + "C";
                            check.routingNumberMICR = mainSecurityManager.StringDecrypt(chkAcct.routingNumber, VeltaTec.flipFlop);
                            check.routingNumberMICR = check.routingNumberMICR.Replace("-", "");
                            check.bankAccountNumberMICR = mainSecurityManager.StringDecrypt(chkAcct.accountNumber, VeltaTec.flipFlop);
                            break;
                        }
                    default:
                        break;
                }


                // The check number, date, payee and amount are read back from the grid cells as
                // displayed text rather than from the ledger.
                check.checkNumber = grdGLCheckEntries[i, "num"].ToString();
                check.checkDate = grdGLCheckEntries[i, "checkDate"].ToString();


                switch (check.checkFormat)
                {
                    // Formats 0, 1, 2, 3, 9 and 10 print the payee and a one-line address as
                    // separate fields; all other formats print one multi-line "pay to the order
                    // of" block.
                    case 0:
                    case 1:
                    case 2:
                    case 3:
                    case 9:
                    case 10:
                        {
                            check.payToVendor = grdGLCheckEntries[i, "payee"].ToString();

                            //address information
                            check.payToVendorAddress = PayToVendorAddress(ledger);
                            break;
                        }
                    default:  //used for "pay to the order of" checks
                        {
                            check.payToName = payToTheOrder(ledger, grdGLCheckEntries[i, "payee"].ToString());
                            break;
                        }
                }



                check.amountDue = grdGLCheckEntries[i, "amount"].ToString();
                check.amountPaid = grdGLCheckEntries[i, "amount"].ToString();
 
                check.checkMemo = checkRegister.memoCheck;

                // The account number is filled in only when the ledger has a vendor.
                if (vendor != null) check.acctNumberOrCreditCard = vendor.accountNumber;
                check.invoiceNo = ledger.invoiceNumber;



                check.invoiceDescription = ledger.additionalEntryDesc;
                if (ledger.invoiceDate.HasValue)
                    check.invoiceDate = ledger.invoiceDate.Value.ToShortDateString();

                decimal amt = decimal.Parse(check.amountPaid);
                // Formatting with "0.00" in the invariant culture always gives a '.' and two
                // decimals, so digitsToWords always takes its "AND nn/100" branch; 120.5 becomes
                // "120.50" and ends in "AND 50/100".
                check.payAmountInWords = digitsToWords(amt.ToString("0.00", CultureInfo.InvariantCulture));

                switch (check.checkFormat)
                {
                    // Formats 0, 2, 4, 6, 9 and 11 list up to five debit account lines; the others
                    // show only the first debit account.
                    case 0:
                    case 2:
                    case 4:
                    case 6:
                    case 9:
                    case 11:
                        {
                            List<GLPrintChecksTable> c = GetAccountFromLedgerDetails(ledger.id);

                            check.accountNumber1 = c[0].accountNumber;
                            check.description1 = c[0].description;
                            check.amountPaid1 = c[0].amountPaid;
                            check.department1 = c[0].department;

                            check.accountNumber2 = c[1].accountNumber;
                            check.description2 = c[1].description;
                            check.amountPaid2 = c[1].amountPaid;
                            check.department2 = c[1].department;

                            check.accountNumber3 = c[2].accountNumber;
                            check.description3 = c[2].description;
                            check.amountPaid3 = c[2].amountPaid;
                            check.department3 = c[2].department;

                            check.accountNumber4 = c[3].accountNumber;
                            check.description4 = c[3].description;
                            check.amountPaid4 = c[3].amountPaid;
                            check.department4 = c[3].department;


                            check.accountNumber5 = c[4].accountNumber;
                            check.description5 = c[4].description;
                            check.amountPaid5 = c[4].amountPaid;
                            check.department5 = c[4].department;
                        }
                        break;

                    default:
                        {
                            ChartOfAccountsTable chart = getAccountInfo(ledger.id);
                            if (chart != null)
                            {
                                check.accountNumber = chart.accountNumber.ToString();
                                check.description = chart.accountName;
                            }

                            

                        }
                        break;
                }
                

           

                 check.totalAmountDue = check.amountDue;
                check.totalAmountPaid = check.amountPaid;

                decimal totAmount = decimal.Parse(check.totalAmountPaid);
                // The leading asterisk and thousands grouping give, for example, "*1,234.50" for
                // 1234.5, with separators taken from the current culture.
                check.totalAmountPaidCheck = "*" + totAmount.ToString("###,###,###,##0.00");
                check.pageOptions = "1-1";

                // The payee text is also used as the remittance name on the stub.
                check.remittedTo = grdGLCheckEntries[i, "payee"].ToString();  //for stub

                checks.Add(check);
            }
            return checks;
        }


        /// <summary>
        /// Builds print records the same way as SetUpDataForChecks, with these differences: MICR
        /// data only for formats 4 to 7; no memo, vendor account, invoice number, description or
        /// date; and the amount in words built from the decimal's own ToString, in the current
        /// culture, so it has as many decimals as the parsed amount.
        /// </summary>
        private List<GLPrintChecksTable> SetUpDataForChecks1()
        {
            //an instance of main_security_manager can be used to decrypt. Encrypt is public
            MainSecurityManager mainSecurityManager = new MainSecurityManager();

            List<GLPrintChecksTable> checks = new List<GLPrintChecksTable>();
            GLPrintChecksTable check = null;
            // This record is created but not added to the returned list.
            GLPrintChecksTable finChecks = new GLPrintChecksTable();

            //get all selected checks
            foreach (C1.Win.C1FlexGrid.Row r in grdGLCheckEntries.Rows.Selected)
            {

                check = new GLPrintChecksTable();

                //found to be selected
                int i = r.Index;

                long id = long.Parse(grdGLCheckEntries[i, "idLedger"].ToString());
                LedgerTable ledger = glc.populateLedger(id);
                MainCheckRegisterTable checkRegister = glc.populateMainCheckRegister(ledger.idMainCheckRegister);
                MainCheckingAccountsTable chkAcct = glc.populateMainCheckingAccounts(checkRegister.idCheckingAccount);

                //get checking account info
                check.businessName = chkAcct.compInfo1;
                check.businessAddress = chkAcct.compInfo2 + "\n" + chkAcct.compInfo3 + "\n" + chkAcct.compInfo4;

                check.bankName = chkAcct.bankInfo1;
                check.bankAddress = chkAcct.bankInfo2 + "\n" + chkAcct.bankInfo3 + "\n" + chkAcct.bankInfo4;

                check.checkFormat = chkAcct.checkFormatAP;   //use AP format type which determines layout

                if (chkAcct.glSignatureId != 0)
                    check.idMainSignature = chkAcct.glSignatureId;

                //MICR routing Info, (biginning of file name checkFormatAP gives number).  
                switch (check.checkFormat)
                {
                    case 4:
                    case 5:
                    case 6:
                    case 7:
                        {
                            check.checkNumberMICR = "C" + ledger.checkNumber + "C";
                            check.routingNumberMICR = mainSecurityManager.StringDecrypt(chkAcct.routingNumber, VeltaTec.flipFlop);
                            check.routingNumberMICR = check.routingNumberMICR.Replace("-", "");
                            check.bankAccountNumberMICR = mainSecurityManager.StringDecrypt(chkAcct.accountNumber, VeltaTec.flipFlop);
                            break;
                        }
                    default:
                        break;
                }


                check.checkNumber = grdGLCheckEntries[i, "num"].ToString();
                check.checkDate = grdGLCheckEntries[i, "checkDate"].ToString();


                switch (check.checkFormat)
                {
                    case 0:
                    case 1:
                    case 2:
                    case 3:
                    case 9:
                    case 10:
                        {
                            check.payToVendor = grdGLCheckEntries[i, "payee"].ToString();

                            //address information
                            check.payToVendorAddress = PayToVendorAddress(ledger);
                            break;
                        }
                    default:  //used for "pay to the order of" checks
                        {
                            check.payToName = payToTheOrder(ledger, grdGLCheckEntries[i, "payee"].ToString());
                            break;
                        }
                }



                check.amountDue = grdGLCheckEntries[i, "amount"].ToString();
                check.amountPaid = grdGLCheckEntries[i, "amount"].ToString();

 
                decimal amt = decimal.Parse(check.amountPaid);
                check.payAmountInWords = digitsToWords(amt.ToString());

                switch (check.checkFormat)
                {
                    case 0:
                    case 2:
                    case 4:
                    case 6:
                    case 9:
                    case 11:
                        {
                            List<GLPrintChecksTable> c = GetAccountFromLedgerDetails(ledger.id);

                            check.accountNumber1 = c[0].accountNumber;
                            check.description1 = c[0].description;
                            check.amountPaid1 = c[0].amountPaid;
                            check.department1 = c[0].department;

                            check.accountNumber2 = c[1].accountNumber;
                            check.description2 = c[1].description;
                            check.amountPaid2 = c[1].amountPaid;
                            check.department2 =c[1].department;

                            check.accountNumber3 = c[2].accountNumber;
                            check.description3 = c[2].description;
                            check.amountPaid3 = c[2].amountPaid;
                            check.department3 =c[2].department;

                            check.accountNumber4 = c[3].accountNumber;
                            check.description4 = c[3].description;
                            check.amountPaid4 = c[3].amountPaid;
                            check.department4 = c[3].department;


                            check.accountNumber5 = c[4].accountNumber;
                            check.description5 = c[4].description;
                            check.amountPaid5 = c[4].amountPaid;
                            check.department5 = c[4].department;
                        }
                        break;

                    default:
                        {
                            ChartOfAccountsTable chart = getAccountInfo(ledger.id);
                            if (chart != null)
                            {
                                check.accountNumber = chart.accountNumber.ToString();
                                check.description = chart.accountName;
                            }



                        }
                        break;
                }
 


                check.totalAmountDue = check.amountDue;
                check.totalAmountPaid = check.amountPaid;

                decimal totAmount = decimal.Parse(check.totalAmountPaid);
                check.totalAmountPaidCheck = "*" + totAmount.ToString("###,###,###,##0.00");
                check.pageOptions = "1-1";

                check.remittedTo = grdGLCheckEntries[i, "payee"].ToString();  //for stub

                checks.Add(check); 
            }
            return checks;
        }
        /// <summary>
        /// Builds a one-element print list for a single grid row. The rules follow
        /// SetUpDataForChecks1, except that pageOptions is not set and remittedTo is set only in
        /// the single-account branch when a chart account is found.
        /// </summary>
        private List<GLPrintChecksTable> setUpDataForCheck(int grdRow)
        {
            //an instance of main_security_manager can be used to decrypt. Encrypt is public
            MainSecurityManager mainSecurityManager = new MainSecurityManager();

            List<GLPrintChecksTable> checks = new List<GLPrintChecksTable>();
            GLPrintChecksTable check = new GLPrintChecksTable();

            //found to be selected
            long id = long.Parse(grdGLCheckEntries[grdRow, "idLedger"].ToString());
            LedgerTable ledger = glc.populateLedger(id);
            MainCheckRegisterTable checkRegister = glc.populateMainCheckRegister(ledger.idMainCheckRegister);
            MainCheckingAccountsTable chkAcct = glc.populateMainCheckingAccounts(checkRegister.idCheckingAccount);

            //get checking account info
            check.businessName = chkAcct.compInfo1;
            check.businessAddress = chkAcct.compInfo2 + "\n" + chkAcct.compInfo3 + "\n" + chkAcct.compInfo4;

            check.bankName = chkAcct.bankInfo1;
            check.bankAddress = chkAcct.bankInfo2 + "\n" + chkAcct.bankInfo3 + "\n" + chkAcct.bankInfo4;

            check.checkFormat = chkAcct.checkFormatAP;   //use AP format type which determines layout
            
            if (chkAcct.glSignatureId != 0)
                check.idMainSignature = chkAcct.glSignatureId;

            //MICR routing Info, (biginning of file name checkFormatAP gives number).  
            switch (check.checkFormat)
            {
                case 4:
                case 5:
                case 6:
                case 7:
                    {
                        check.checkNumberMICR = "C" + ledger.checkNumber + "C";
                        check.routingNumberMICR = mainSecurityManager.StringDecrypt(chkAcct.routingNumber , VeltaTec.flipFlop);
                        check.routingNumberMICR = check.routingNumberMICR.Replace("-", "");
                        check.bankAccountNumberMICR = mainSecurityManager.StringDecrypt(chkAcct.accountNumber, VeltaTec.flipFlop);
                        break;
                    }
                default:
                    break;
            }


            check.checkNumber = grdGLCheckEntries[grdRow, "num"].ToString();
            check.checkDate = grdGLCheckEntries[grdRow, "checkDate"].ToString();
            //check to see if payee or vendor to print
            switch (check.checkFormat)
            {
                case 0:
                case 1:
                case 2:
                case 3:
                case 9:
                case 10:
                    {
                        check.payToVendor = grdGLCheckEntries[grdRow, "payee"].ToString();
                        
                        //address information
                        check.payToVendorAddress = PayToVendorAddress(ledger);
                        break;
                    }
                default:  //used for "pay to the order of" checks
                    {
                        check.payToName = payToTheOrder (ledger ,grdGLCheckEntries[grdRow, "payee"].ToString());
                        break;
                    }
            }


            check.amountDue = grdGLCheckEntries[grdRow, "amount"].ToString();
            check.amountPaid = grdGLCheckEntries[grdRow, "amount"].ToString();

            decimal amt = decimal.Parse(check.amountPaid);
            check.payAmountInWords = digitsToWords(amt.ToString());

            switch (check.checkFormat)
            {
                case 0:
                case 2:
                case 4:
                case 6:
                case 9:
                case 11:
                    {
                        List<GLPrintChecksTable> c = GetAccountFromLedgerDetails(ledger.id);

                        check.accountNumber1 = c[0].accountNumber;
                        check.description1 = c[0].description;
                        check.amountPaid1 = c[0].amountPaid;
                        check.department1 = c[0].department;

                        check.accountNumber2 = c[1].accountNumber;
                        check.description2 = c[1].description;
                        check.amountPaid2 = c[1].amountPaid;
                        check.department2 = c[1].department;

                        check.accountNumber3 = c[2].accountNumber;
                        check.description3 = c[2].description;
                        check.amountPaid3 = c[2].amountPaid;
                        check.department3 = c[2].department;

                        check.accountNumber4 = c[3].accountNumber;
                        check.description4 = c[3].description;
                        check.amountPaid4 = c[3].amountPaid;
                        check.department4 = c[3].department;


                        check.accountNumber5 = c[4].accountNumber;
                        check.description5 = c[4].description;
                        check.amountPaid5 = c[4].amountPaid;
                        check.department5 = c[4].department;
                    }
                    break;

                default:
                    {
                        ChartOfAccountsTable chart = getAccountInfo(ledger.id);
                        if (chart != null)
                        {
                            check.accountNumber = chart.accountNumber.ToString();
                            check.description = chart.accountName;

                            // Here the stub's remittance name depends on a chart account being
                            // found, unlike the other two builders, which always set it.
                            check.remittedTo = grdGLCheckEntries[grdRow, "payee"].ToString();  //for stub
                        }



                    }
                    break;
            }



            check.totalAmountDue = check.amountDue;
            check.totalAmountPaid = check.amountPaid;

            decimal totAmount = decimal.Parse(check.totalAmountPaid);
            check.totalAmountPaidCheck = "*" + totAmount.ToString("###,###,###,##0.00");
 
            checks.Add(check);

            return checks;
        }
 

        /// <summary>
        /// Prints the selected rows by building their records and passing them to the print form.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {

            // A row count of 1 means only the header row is present, so there is nothing to print.
            if (grdGLCheckEntries.Rows.Count == 1)
            {
            //check size of grid
                MessageBox.Show("There are no entries to print.",
                                "Check Writing", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return;
            }


            List<GLPrintChecksTable> checks = null;
            checks = SetUpDataForChecks();

            // The print form receives the list through its constructor; this handler does nothing
            // further with it.
            frmGLPrintChecks printCheck = new frmGLPrintChecks(checks);
        }


        private void c1Button1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Records the column and direction of the sort the grid just made, so the next refill can
        /// rebuild the rows in the same order; any SortFlags value other than Ascending or
        /// Descending leaves the stored direction as it was.
        /// </summary>
        private void grdGLCheckEntries_AfterSort(object sender, C1.Win.C1FlexGrid.SortColEventArgs e)
        {
            grdGLEntriesColSorted = e.Col;
            if (e.Order == C1.Win.C1FlexGrid.SortFlags.Ascending)
                grdGLEntriesSortedOrder = 0;
            else if (e.Order == C1.Win.C1FlexGrid.SortFlags.Descending)
                 grdGLEntriesSortedOrder = 1;
        }
    }
}
