/*
 * Lists general-ledger entries in a C1FlexGrid, filtered by a month combo and a year combo and
 * sorted by the last grid column chosen. The constructor creates a GLController and loads the
 * setup row, then fills both combos, which may restore a retained month and year.
 * selectedDatesforGrdGLEntries is the single refresh path: it picks a date range, asks the
 * controller for entries, sorts them in memory and rewrites the grid rows. Fields shared across
 * calls keep the sort column, sort direction, selected row and top row, so a refresh can restore
 * the user's view; the combo handlers reset some of these before reloading.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Saved form size; the shown code only declares these two fields.
        /// </summary>
        private int frmGlEntriesHeight;
        private int frmGlEntriesWidth;
        private GLController glc = null;
        private GLSetupTable glSetupTable = null;
        private List<LedgerTable> ledgers = null;
        private List<ChartOfAccountsTable> debitCOA = null;
        private List<ChartOfAccountsTable> creditCOA = null;
        private List<MainDepartmentsTable> debitDepts = null;
        private List<MainDepartmentsTable> creditDepts = null;
        private List<JournalTable> journals = null;
        private List<MainVendorTable> vendors = null;
        private List<string> checkStatus = null;
        /// <summary>
        /// Set by the search window; only a year-filtered refresh reads it, letting the start and
        /// end date boxes override the month and year range.
        /// </summary>
        public bool searchActivated = false;
        /// <summary>
        /// Grid row to reselect after a refresh; 0 means none, because row 0 is the fixed header
        /// row.
        /// </summary>
        private int grdGLEntriesRowSelected = 0;
        private int grdGLEntriesTopRow = 0;
        /// <summary>
        /// Index of the last sorted column, from 0 for Date to 4 for the vendor description; -1
        /// means no user sort, so entries are ordered by date ascending.
        /// </summary>
        private int grdGLEntriesColSorted = -1;
        /// <summary>
        /// 0 sorts ascending; any other value sorts descending.
        /// </summary>
        private int grdGLEntriesSortedOrder = 0;
        /// <summary>
        /// Used only for its enum type, so the month combo can list the names of Months.
        /// </summary>
        private Months newMonth = Months.ALL;
        private bool buttonClicked = false;


        public frmGLEntries()
        {
            // initForm must run before both combo setups, since they read glSetupTable and
            // chkBoxRetainDisplay, and the year list calls glc.
            InitializeComponent();
            initGrid();
            initForm();
            initCmbMonths();
            initCmbYears();
            tabFilterGL.Visible = false;
        }
        private void initGrid()
        {
            // Set the grid's highlight style to 'Office2007Blue'.
            C1.Win.C1FlexGrid.GridRendererOffice2007Blue r = new GridRendererOffice2007Blue();
            // Matches the highlight to the BlanchedAlmond used for focused input controls.
            r.Highlight = Color.BlanchedAlmond;
            grdGLEntries.Renderer = r;

            // Select entire rows.
            grdGLEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
        }
        private void hideControls()
        {
            // Hides the print options; unHideControls shows the same set again.
            btnPrintNow.Visible = false;
            inputPanelPrintSelection.Visible = false;
            lblPrintSelection.Visible = false;
            chkBoxAllEntries.Visible = false;
            chkBoxSelected.Visible = false;
            inputPanelSortBy.Visible = false;
            lblSortBy.Visible = false;
            chkBoxCheck.Visible = false;
            chkBoxDate.Visible = false;
            btnClosePrint.Visible = false;
        }
        public bool searchWindow()
        {
            // Reports whether the search tab is on screen; the constructor starts with it hidden.
            if (tabFilterGL.Visible)
            {
                return true;
            }
            else
                return false;
        }
        private void unHideControls()
        {
            btnPrintNow.Visible = true;
            inputPanelPrintSelection.Visible = true;
            lblPrintSelection.Visible = true;
            // BringToFront puts each label and check box at the top of the z-order, so it draws
            // above any sibling control that overlaps it.
            lblPrintSelection.BringToFront();
            chkBoxAllEntries.Visible = true;
            chkBoxAllEntries.BringToFront();
            chkBoxSelected.Visible = true;
            chkBoxSelected.BringToFront();
            inputPanelSortBy.Visible = true;
            lblSortBy.Visible = true;
            lblSortBy.BringToFront();
            chkBoxCheck.Visible = true;
            chkBoxCheck.BringToFront();
            chkBoxDate.Visible = true;
            chkBoxDate.BringToFront();
            btnClosePrint.Visible = true;
        }

        public void initForm()
        {
            grdGLEntriesColSorted = -1;
            glc = new GLController();
            // initDataForReports runs before any query, and the setup row is read before the
            // retain check box is set from it.
            glc.initDataForReports();
            glSetupTable = glc.populateGLSetup();
            chkBoxRetainDisplay.Checked = glSetupTable.retainedDisplayedPeriod;
            hideControls();
            // The vendor list must be loaded before any grid fill, because vendor names are looked
            // up in it.
            vendors = glc.populateMainVendors();
        }
        private int checkRetainedMonth(int retainedMonth)
        {
            // A value from 0 to 12 becomes a combo index: 0 means all months and 1 to 12 are month
            // numbers. Anything else falls back to 0.
            if (retainedMonth >= 0 && retainedMonth <= 12)
            {
                return retainedMonth;
            }
            else
                return 0;
        }
        private void initCmbMonths()
        {
            cmbMonths.DataSource = Enum.GetNames(newMonth.GetType());
            cmbMonths.BackColor = Color.BlanchedAlmond;
            if (chkBoxRetainDisplay.Checked)
            {
                // int.Parse throws if the stored retained month is not numeric; checkRetainedMonth
                // handles only out-of-range numbers.
                cmbMonths.SelectedIndex = checkRetainedMonth(int.Parse(glSetupTable.retainedMonth));
            }
            else
                cmbMonths.SelectedIndex = 0;
        }
        private void BuildCmbYears()
        {
            List<string> sortedYearList = buildYearList();
            cmbYears.DataSource = sortedYearList;
        }
        private void initCmbYears()
        {
            List<string> yearList = buildYearList();
            cmbYears.DataSource = yearList;

            if (chkBoxRetainDisplay.Checked)
            {
                int index = -1;
                // Finds the retained year by exact string match against the list, where "ALL" sits
                // at index 0. Only a year that is found is applied to the selection.
                index = yearList.FindIndex(delegate(string s) { return s == glSetupTable.retainedYear; });
                if (index < 0)
                    index = 0;
                else
                    cmbYears.SelectedIndex = index;
            }
            else
            {
                cmbYears.SelectedIndex = 0;
            }
        }
        private int getRetainedMonth()
        {
            return int.Parse(glSetupTable.retainedMonth);
        }
        private int GetCurrentYear()
        {
            int year = 0;
            // The current year is taken from VeltaTec.expirationDate, not from today's date;
            // getCurrentYear below reads DateTime.Today instead.
            year = VeltaTec.expirationDate.Value.Year;

            return year;
        }
        private int getCurrentYear()
        {
            DateTime myDateTime = DateTime.Today;
            int year = myDateTime.Year;

            return year;
        }
        private void goToNextControl()
        {
            // Sends a Tab key press, so focus moves to the next control in tab order.
            SendKeys.Send("{TAB}");
        }
        private List<string> buildYearList()
        {
            List<string> years = new List<string>();
            // A lowest year of 0 adds just the current year. Otherwise years run downward from the
            // current year, so a lowest year two below the current one gives "ALL", current,
            // current-1, current-2. If the lowest year is above the current year, the loop adds
            // nothing and the list holds only "ALL".
            int lowestYear = glc.getLowestYear();
            int currentYear = GetCurrentYear();
            if (lowestYear != 0)
            {
                for (int yearIndex = currentYear; yearIndex >= lowestYear; yearIndex--)
                {
                    years.Add(yearIndex.ToString());
                }
            }
            else
            {
                years.Add(currentYear.ToString());
            }
            years.Insert(0, "ALL");

            return years;
        }
        /// <summary>
        /// Fills vendorNameForSortingOnly on each entry in place and returns the same list. Entries
        /// whose idVendor matches no loaded vendor use their vendorItemDesc, so they still sort by
        /// the text the grid shows.
        /// </summary>
        public List<LedgerTable> SortLedgerEntriesBasedOnVendorNames(List<LedgerTable> sortLedgerEntries)
        {
            MainVendorTable mainVendor = null;
            for (int index = 0; index < sortLedgerEntries.Count; index++)
            {
                // Linear search over vendors for each entry; vendors must be loaded, since this
                // method does no null check.
                mainVendor = vendors.Find(delegate(MainVendorTable c) { return c.id == sortLedgerEntries[index].idVendor; });
                if (mainVendor == null)
                    sortLedgerEntries[index].vendorNameForSortingOnly = sortLedgerEntries[index].vendorItemDesc;
                else
                    sortLedgerEntries[index].vendorNameForSortingOnly = mainVendor.vendorName;
            }

            return sortLedgerEntries;
        }
        public void selectedDatesforGrdGLEntries()
        {
            DateTime d1 = DateTime.MinValue;
            DateTime d2 = DateTime.MinValue;
            // Reloads vendors on each refresh, so names in the grid and in vendor sorting follow
            // current data.
            vendors = glc.populateMainVendors();
            //handles the first year that was registered with the GL program
            int lowestYear = glc.getLowestYear();

            // Combo index 0 means "ALL" in both combos; two ALLs load the whole ledger with no
            // date range.
            if (cmbMonths.SelectedIndex == 0 && cmbYears.SelectedIndex == 0)
            {
                ledgers = glc.populateLedger();
            }
            else if (cmbMonths.SelectedIndex != 0 && cmbYears.SelectedIndex == 0)
            {
                ledgers = glc.populateLedger();
                // Month without year: loads everything and keeps entries whose month equals the
                // combo index, in any year. Each entry's entryDate must have a value.
                ledgers = ledgers.FindAll(delegate(LedgerTable ledger) { return ledger.entryDate.Value.Month == cmbMonths.SelectedIndex; });
            }
            else
            {
                int currYear = 0;
                // The year text is parsed from the combo; it is numeric here because index 0, the
                // only non-numeric item "ALL", took an earlier branch.
                currYear = Int32.Parse(cmbYears.Text);
                if (cmbMonths.SelectedIndex == 0)
                {
                    d1 = new DateTime(currYear, 01, 01);
                    d2 = new DateTime(currYear, 12, 31);
                }
                else
                {
                    d1 = new DateTime(currYear, cmbMonths.SelectedIndex, 1);
                    // The end day comes from DaysInMonth, so February of a leap year runs from day
                    // 1 to day 29.
                    d2 = new DateTime(currYear, cmbMonths.SelectedIndex, DateTime.DaysInMonth(currYear, cmbMonths.SelectedIndex));
                }
                //if the search window date parameters are trying to be used
                if (searchActivated)
                {
                    if (dateStarting.Text == String.Empty && dateEnding.Text == String.Empty)
                    {
                        // With both search boxes empty, the range widens to the smallest and
                        // largest dates the controller reports; a filled box replaces only its own
                        // end.
                        d1 = glc.getSmallestDate().Value;
                        d2 = glc.getBiggestDate().Value;
                    }
                    else
                    {
                        if (dateStarting.Text != String.Empty)
                        {
                            d1 = getTheDate(dateStarting);
                        }
                        if (dateEnding.Text != String.Empty)
                        {
                            d2 = getTheDate(dateEnding);
                        }
                    }
                }
                ledgers = glc.populateLedger(d1,d2);
            }
            //do a sort on the grid based on what the user pressed last
            if (grdGLEntriesColSorted != -1)
            {
                //sorting in ascending order
                if (grdGLEntriesSortedOrder == 0)
                {
                    // LINQ OrderBy is stable, so entries with equal keys keep the order the
                    // controller returned.
                    if (grdGLEntriesColSorted == 0)
                        //sort by date
                        ledgers = ledgers.OrderBy(item => item.entryDate).ToList();
                    else if (grdGLEntriesColSorted == 1)
                        //sort by check number
                        ledgers = ledgers.OrderBy(item => item.checkNumber).ToList();
                    else if (grdGLEntriesColSorted == 2)
                        //sort by amount
                        ledgers = ledgers.OrderBy(item => item.totalAmount).ToList();
                    else if (grdGLEntriesColSorted == 3)
                    {
                        //sort by vendor
                        ledgers = SortLedgerEntriesBasedOnVendorNames(ledgers);
                        // vendorNameForSortingOnly is filled just before this sort, so the vendor
                        // column sorts by the same text the grid displays.
                        ledgers = ledgers.OrderBy(item => item.vendorNameForSortingOnly).ToList();
                    }
                    else if (grdGLEntriesColSorted == 4)
                        ledgers = ledgers.OrderBy(item => item.vendorItemDesc).ToList();
                }
                else
                {
                    //sorting in descending order
                    if (grdGLEntriesColSorted == 0)
                        //sort by date
                        ledgers = ledgers.OrderByDescending(item => item.entryDate).ToList();
                    else if (grdGLEntriesColSorted == 1)
                        //sort by check number
                        ledgers = ledgers.OrderByDescending(item => item.checkNumber).ToList();
                    else if (grdGLEntriesColSorted == 2)
                        //sort by amount
                        ledgers = ledgers.OrderByDescending(item => item.totalAmount).ToList();
                    else if (grdGLEntriesColSorted == 3)
                    {
                        //sort by vendor
                        ledgers = SortLedgerEntriesBasedOnVendorNames(ledgers);
                        ledgers = ledgers.OrderByDescending(item => item.vendorNameForSortingOnly).ToList();
                    }
                    else if (grdGLEntriesColSorted == 4)
                        ledgers = ledgers.OrderByDescending(item => item.vendorItemDesc).ToList();
                }
            }
            else
            {
                //sort by date by default
                ledgers = ledgers.OrderBy(item => item.entryDate).ToList();
            }
            
            //fill the data grid view with records
            if (ledgers.Count > 0)
                fillGrdGLEntries(ledgers);
            else
                deleteRowsFromGrid();
        }

        private void ledgerCheckRegister()
        {
            List<LedgerTable> testForRecords = ledgers.FindAll(delegate(LedgerTable c) { return c.checkNumber != ""; });
        }
        private void deleteRowsFromGrid()
        {
            // Row 0 is the header and is always kept; with only the header present, the count
            // removed is zero.
            grdGLEntries.Rows.RemoveRange(1, grdGLEntries.Rows.Count - 1);
        }
        private void fillGrdGLEntries(List<LedgerTable> ledgerEntries)
        {
            // Clears the old rows first, so the grid holds only the header before rows are added;
            // Redraw stays off while the cells are written.
            deleteRowsFromGrid();
            MainVendorTable mainVendor = null;
            grdGLEntries.Redraw = false;
            int i = 1;
            foreach (LedgerTable ledger in ledgerEntries)
            {
                // Compares the ledgers field, not the parameter, against the row count. After
                // clearing, two entries add rows until Count is 3, which gives data rows 1 and 2.
                if (ledgers.Count >= grdGLEntries.Rows.Count)
                    grdGLEntries.Rows.Add();
                grdGLEntries[i, "Date"] = ledger.entryDate;
                // Replaces a null check number with an empty string on the entry itself, so the
                // Check cell and later check-number comparisons see an empty string, not null.
                if (ledger.checkNumber == null)
                    ledger.checkNumber = string.Empty;
                grdGLEntries[i, "Check"] = ledger.checkNumber;
                grdGLEntries[i, "Amount"] = ledger.totalAmount;
                mainVendor = vendors.Find(delegate(MainVendorTable c) { return c.id == ledger.idVendor; });
                if (mainVendor == null)
                {
                    grdGLEntries[i, "Vendor"] = ledger.vendorItemDesc;
                }
                else
                {
                    grdGLEntries[i, "Vendor"] = mainVendor.vendorName;
                }
                // Column names such as "ID" and "fromModule" must exist in the grid's column
                // collection, or the indexer fails.
                grdGLEntries[i, "ID"] = ledger.id;
                grdGLEntries[i, "fromModule"] = ledger.fromModule;
                i++;
            }
            grdGLEntries.Redraw = true;
            grdGLEntries.TopRow = grdGLEntriesTopRow;
            //highlight the row that the user originally started with when
            //they started the form
            if (grdGLEntriesRowSelected > 0)
            {
                // If the saved row is one past the new last row, it is moved back: with 5 entries,
                // a saved row of 6 selects row 5.
                if (ledgerEntries.Count == grdGLEntriesRowSelected - 1)
                    grdGLEntriesRowSelected = ledgerEntries.Count;
                grdGLEntries.Select(grdGLEntriesRowSelected, grdGLEntries.Col);
            }
            else
                grdGLEntries.Select(grdGLEntries.Row, grdGLEntries.Col);
        }
        private void colorBackground_Enter(Object sender, EventArgs e)
        {
            // Shared Enter handler for date, text and combo inputs; combos color their editor area
            // through EditorBackColor.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }
        private void colorBackground_Leave(Object sender, EventArgs e)
        {
            // Leave counterpart that sets the same controls back to white.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        private void cmbMonths_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // A month change resets the view and the sort and turns search off, then reloads. The
            // year handler below keeps the sort column and direction.
            grdGLEntriesRowSelected = 0;
            grdGLEntriesTopRow = 0;
            grdGLEntriesColSorted = -1;
            grdGLEntriesSortedOrder = 0;
            searchActivated = false;
            deleteRowsFromGrid();
            selectedDatesforGrdGLEntries();
        }

        private void cmbYears_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Resets the saved row, top row and search, but not the sort, so the last column sort
            // applies to the new year.
            grdGLEntriesRowSelected = 0;
            grdGLEntriesTopRow = 0;
            searchActivated = false;
            deleteRowsFromGrid();
            selectedDatesforGrdGLEntries();
        }
    }
}
