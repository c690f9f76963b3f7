using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Data;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

/*
 * This form is used to post the Fixed Asset Entries into the GL
 * It only shows the Entries that have not been sold yet. A sold Fixed
 * Asset entry is an entry in the GLAssets table where saleDate is <> null. 
*/

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmPostFixedAssetDepreciationToGL : C1RibbonForm
    {
        // Creating and instance of the GLController Class
        GLController glc = new GLController();
        // List to hold the entries from the GLAssets table, populated by populateGLAssets method from GLController class
        List<GLAssetsTable> fixedAssetEntries = null;
        GLSetupTable glSetup = null;
        GLYearEndCloseTable glYearEndClose = null;

        public frmPostFixedAssetDepreciationToGL()
        {
            InitializeComponent();
            
            initFormControls();                 // Initializes the form controls
            initData();                         // Populates the local data structures with the GL data
        }// End frmPostFixedAssetDepreciationToGL constructor

        private void initData()
        {
            fixedAssetEntries = glc.populateGLAssets();       // Populating the fixedAssetEntries list with the existing entries in the GLAssets table
            glSetup = glc.populateGLSetup();
            glYearEndClose = glc.populateGLYearEndClose();
        }// End initData method

        #region Single Util Methods
        // This method will return an array of strings with numbers from 1 to 40 to populate the components combo box
        private string[] builtNumOfDays()
        {
            string[] numOfdays = { "1", "2", "3", "4", "5", "6", "7", "8", "9", "10",
                                          "11", "12", "13", "14", "15", "16", "17", "18", "19", "20",
                                          "21", "22", "23", "24", "25", "26", "27", "28", "29", "30",
                                          "31", "32", "33", "34", "35", "36", "37", "38", "39", "40" };

            return numOfdays;
        } // End builtNumOfDays method   

        #region  Form Initialization
        // This method sets the entry controls (the date, the grid and the combo box)
        private void initFormControls()
        {
            // This clears the date set in the designer, so the user must pick a posting date.
            dateToPost.Value = System.DBNull.Value;  // clearing the date to the dateToPostEntries control
            initGrd();                               // initializes the grid with all the necessary controls property settings
            initCmbNumOfDays();
        } // End initFormControls method

        // This is to populate the combo box with the number of days
        private void initCmbNumOfDays()
        {
            cmbNumOfDays.ColumnHeaders = false;
            // The list offers 1 to 40 days, and postHandler parses the chosen text as an int.
            cmbNumOfDays.DataSource = builtNumOfDays();     // Built the number of days from 1 to 40 in a array of string that will populate the drop down box
        } // End initCmbNumOfDays method

        // This method sets the appearance and properties of the entries in the grid control
        private void initGrd()
        {
            C1.Win.C1FlexGrid.GridRendererOffice2007Blue renderer = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue();
            renderer.Highlight = Color.BlanchedAlmond;
            grdPost.Renderer = renderer;
        } // End initGrd method

        #endregion

        // This method return a bool value whether or not any number of entries have been checked.
        private bool nothingChecked()
        {
            bool checkedFlag = true;

            // Row 0 is the header, so the check cells start at row 1. The method returns true when
            // no row is checked.
            for (int i = 1; i < grdPost.Rows.Count; i++)
            {
                C1.Win.C1FlexGrid.CheckEnum check = grdPost.GetCellCheck(i, 0);

                if (check == C1.Win.C1FlexGrid.CheckEnum.Checked)
                {
                    checkedFlag = false;
                } // End if statement
            } //  End for statement

            return checkedFlag;
        } // End nothingChecked method

        // Method to uncheck all entries in the grid control
        private void unsetCheckTrue()
        {
            for (int i = 1; i < grdPost.Rows.Count; i++)
            {
                grdPost.SetCellCheck(i, 0, C1.Win.C1FlexGrid.CheckEnum.Unchecked);
            } // End for statement
        } // End unsetCheckTrue method

        // Method to check all the entries in the grid control
        private void setCheckTrue()
        {
            for (int i = 1; i < grdPost.Rows.Count; i++)
            {
                decimal mDepreciationVal = decimal.Parse(grdPost.GetData(i, grdPost.Cols["MonthlyDepr"].Index).ToString());
                // Select All skips rows whose monthly depreciation is zero, so those rows cannot
                // be posted through this button.
                if (mDepreciationVal != 0)
                    grdPost.SetCellCheck(i, 0, C1.Win.C1FlexGrid.CheckEnum.Checked);
            } // End for statement
        } // End setCheckTrue method        

        private List<LedgerDetailsTable> getLedgerDetails( long idLedger, long idFixedAssetEntry)
        {
            List<LedgerDetailsTable> glLedgerDetails = new List<LedgerDetailsTable>();
            LedgerDetailsTable glLedgerDetail = null;
            // Getting the GLAssetsTable object from the collection with the id we passed by parameter
            GLAssetsTable assetEntry = fixedAssetEntries.Find(i => i.id == idFixedAssetEntry);

            #region Account for Expense

            glLedgerDetail = new LedgerDetailsTable();
            // The debit and credit rows both use the same monthly amount, so each posted ledger
            // balances.
            glLedgerDetail.amount = Convert.ToDecimal(assetEntry.monthlyDepreciation);
            glLedgerDetail.credit = false;
            glLedgerDetail.idLedger = idLedger;
            glLedgerDetail.idAccount = assetEntry.expenseAccount;
            glLedgerDetail.idDepartment = assetEntry.departmentID;

            // Adding the glLedgerDetail object to the collection
            glLedgerDetails.Add(glLedgerDetail);

            #endregion

            #region Contra Account

            glLedgerDetail = new LedgerDetailsTable();
            glLedgerDetail.amount = Convert.ToDecimal(assetEntry.monthlyDepreciation);
            glLedgerDetail.credit = true;
            glLedgerDetail.idLedger = idLedger;
            glLedgerDetail.idAccount = assetEntry.contraAccount;
            glLedgerDetail.idDepartment = assetEntry.departmentID;

            // Adding the glLedgerDetail object to the collection
            glLedgerDetails.Add(glLedgerDetail);

            #endregion

            return glLedgerDetails;
        } // End getLedgerDetails method
        
        // Method to create the ledger details entries for a given fixed asset entry
        private List<LedgerDetailsTable> createGLLedgerDetails( long idLedger, long idAssetEntry)
        {
            // To hold the list of entries to populate the GLLedgerDetails in given fixed asset entry
            List<LedgerDetailsTable> glLedgerDetails = getLedgerDetails(idLedger, idAssetEntry);

            return glLedgerDetails;
        } // End createGLLedgerDetails method

        // Method to retrieve the selected Fixed Asset entry from the grid
        private GLAssetsTable getDataFromGrid(int row)
        {
            // Getting id from the selected entry selected from the grid
            long id = long.Parse(grdPost[row, "id"].ToString());
            // Getting the GLAssetsTable object from the collection
            GLAssetsTable toPostAsset = fixedAssetEntries.Find(i => i.id == id);

            /*
            * Adding the monthly depreciation for this period to the accumulated depreciation and updating the lastPosted field
            */
            if (toPostAsset != null)
            {
                // The cached asset is changed in place here, before the caller checks it. The
                // fully depreciated test in postFixedAssetEntries therefore sees the total after
                // this month is added. For example, a book value of 1000, a residual of 100, an
                // accumulation of 850 and a monthly amount of 50 give 900 + 100 = 1000, so that
                // last month still posts.
                toPostAsset.accumDepreciation += toPostAsset.monthlyDepreciation;
                // The ledger entry date is taken from this value later, so this assignment must
                // happen before createGLLedgerEntry is called. The text is parsed with the current
                // culture.
                toPostAsset.lastPosted = Convert.ToDateTime(dateToPost.Text);
            } 

            return toPostAsset;
        } // End getDataFromGrid method

        // Method to create the fixed asset object from the entry in data grid
        private GLAssetsTable createFixedAssetEntry(int row)
        {
            // Retrieving the selected Fixed Asset entry from the grid
            GLAssetsTable toPostAsset = getDataFromGrid(row);

            return toPostAsset;
        } // End createFixedAssetEntry method

        // Method to create the ledger object and certain properties from the fixed asset entry
        private LedgerTable createGLLedgerEntry(GLAssetsTable fixedAssetEntry)
        {         
            LedgerTable glLedger = new LedgerTable();

            glLedger.vendorItemDesc = fixedAssetEntry.assetName;
            // This holds the posting date only because getDataFromGrid set lastPosted just before.
            glLedger.entryDate = fixedAssetEntry.lastPosted;
            // Type 7 marks a depreciation entry in this system.
            glLedger.ledgerTypeEntries = 7;     // This means the ledger entry for a Depreciation Entry, and that is equal to 7 for this system
            glLedger.totalAmount = Convert.ToDecimal(fixedAssetEntry.monthlyDepreciation);
            glLedger.createDate = DateTime.Today;

            return glLedger;
        } // End createGLLedgerEntry method

        // Method to manage the posting of entries to the GL
        private void postFixedAssetEntries()
        {
            /*
             * First, this method verifies if the date to posted is not less than the current fiscal year
             */
            if (dateToPost.Text != String.Empty)
            {
                DateTime postedDate = Convert.ToDateTime(dateToPost.Value);

                // The fiscal year end in Dec 31
                if (glSetup.businessYearEnd.Equals("Dec 31"))
                {
                    // Only the years are compared, so any date within the closing year passes
                    // without a warning.
                    if (postedDate.Year < glYearEndClose.date.Value.Year)
                    {
                        DialogResult response = MessageBox.Show("Posted date is set to " + postedDate.Year.ToString()
                                                                + ". "
                                                                + Environment.NewLine +
                                                                "That is less than the current fiscal year openned. "
                                                                + Environment.NewLine +
                                                                "Do you wish to proceed?"
                                                                , "Warning Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning);
                        if (response == DialogResult.No)
                            return;
                    } // End
                } // End if statement
                // The fiscal year is in a 12 months cycle and don't follow the calendar year. Example: Business fiscal can be Jun 01, 2015 - Jun 01, 2016
                else  
                {
                    // The fiscal year is taken to start the month after the closing month. A
                    // December close gives 13, which wraps to January.
                    int startingMonth = glYearEndClose.date.Value.Month + 1;
                    if (startingMonth == 13)
                        startingMonth = 1;
                    // For example, a close date of 2015-05-31 gives a start of 2014-06-01, an
                    // ending of 2013-06-01 and a currentDate of 2014-05-31. The last two values
                    // are used only in the warning text.
                    DateTime? beginningDateFiscalYear = new DateTime(glYearEndClose.date.Value.Year - (startingMonth == 1 ? 0 : 1), startingMonth, 1);
                    DateTime? endingDateFiscalYear = new DateTime(beginningDateFiscalYear.Value.Year - 1, beginningDateFiscalYear.Value.Month, 1);
                    DateTime? currentDate = new DateTime(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month, Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month)));

                    // Only dates before the fiscal start trigger a warning, and answering Yes
                    // continues with the posting.
                    if (postedDate < beginningDateFiscalYear.Value)
                    {
                        DialogResult response = MessageBox.Show("Posted date is out of the current fiscal year range! "
                                                                + Environment.NewLine +
                                                                "The fiscal year must be the year betweeen " + endingDateFiscalYear.Value.ToShortDateString()
                                                                + " and " + currentDate.Value.ToShortDateString() + "."
                                                                + Environment.NewLine +
                                                                "Do you wish to proceed?"
                                                                , "Warning Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning);
                        if (response == DialogResult.No)
                            return;
                    } // End if
                } // End else

            } // End if statement
          
            /*
             * Second, this method take all the entries checked in the grid to post them to the GL
             *         Three tables are updated by the posting: first the code updates the GLAssets table with the posting date of the last depreciation posted,
             *                                                  then adds and entries in the GLLedger table and the corresponding debits plus credits entry to the GLLedgerDetails
             */
            bool invalidEntries = false;

            for (int i = 1; i < grdPost.Rows.Count; i++)      // This loop starts at row 1 because row 0 is the control row
            {
                C1.Win.C1FlexGrid.CheckEnum check = grdPost.GetCellCheck(i, 0);

                // Check if the entry has been selected. Cells < 0 > of grid is of the type checkbox
                if (check == C1.Win.C1FlexGrid.CheckEnum.Checked)
                {
                    // The flag is reset for every checked row, so the message after the loop
                    // depends only on the last checked row.
                    invalidEntries = false;
                    // Populating the GLAssetTable
                    GLAssetsTable glAssetEntry = createFixedAssetEntry(i);

                    // Accumulated amount cannot be greater than depreciable amount
                    if ( (glAssetEntry.accumDepreciation + glAssetEntry.residualValue) > glAssetEntry.bookValue)
                    {
                        MessageBox.Show("Fixed Asset " + glAssetEntry.assetName + " depreciation expired! " + Environment.NewLine +
                                        "Already fully depreciated!", "Invalid Posting Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        invalidEntries = true;
                    } // End inner if
                    else
                    {                     
                        if (glAssetEntry != null)
                        {
                            // Updating the record in the GLAsset table with current posting process
                            glc.updateGLAssets(glAssetEntry);

                            // Populating the GLLedgerTable collection           
                            LedgerTable ledger = createGLLedgerEntry(glAssetEntry);

                            // Committing record to the database
                            glc.saveLedger(ledger);

                            // Populating the GLLedgerDetailTable collection                    
                            List<LedgerDetailsTable> glLedgerDetails = createGLLedgerDetails(ledger.id, glAssetEntry.id);

                            // Committing record to the database
                            glc.saveLedgerDetails(glLedgerDetails);
                        } // End 2nd if                       
                    } //  End else statement
                } // End 1st if
            } // End for statement

            // Display message telling that there are invalid entries
            if (invalidEntries)
                MessageBox.Show("There are invalid entries. Please verified " + Environment.NewLine +
                                "the net value of the depreciable asset, account discount" + Environment.NewLine +
                                "method and monthly depreciation amount. Also, verify if any entry" + Environment.NewLine +
                                "has already expired!", "No entries posted", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);

            // Close the current form
            Close();
        } // End postFixedAssetEntries method


        #region Methods for deleting entries from grid
        // This method will remove all the rows in the grid except header row
        private void deleteRowsFromGrid()
        {
            // Row 0 is the header and is kept. With only the header present, this removes nothing.
            grdPost.Rows.RemoveRange(1, (grdPost.Rows.Count - 1));
        } // End deleteRowsFromGrid method
        #endregion  

        // This method is to populate the grid with the Fixed Asset entries that were not sold yet
        private void fillGrd(List<GLAssetsTable> assetEntries)
        {          
            int j = 1;
            grdPost.Redraw = false;
            foreach (GLAssetsTable entry in assetEntries)
            {
                // The grid is cleared to the header first, so a row is added for each entry. For
                // example, 3 entries grow the grid from 1 row to 4.
                if (assetEntries.Count >= grdPost.Rows.Count)
                    grdPost.Rows.Add();

                grdPost[j, "AssetName"] = entry.assetName;
                grdPost[j, "LastPosted"] = entry.lastPosted;
                grdPost[j, "MonthlyDepr"] = entry.monthlyDepreciation.ToString("f2");
                // The net book value column is computed here and is not read from the asset.
                grdPost[j, "NetBookVal"] = (entry.bookValue - entry.accumDepreciation);
                grdPost[j, "id"] = entry.id;
                         
                j++;
            } // End foreach loop
            grdPost.Redraw = true;
        }// End fillGrd method
        #endregion

        #region Event Handler
        // Event handler to catch the click event on the CLOSE button
        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        } // End btnCancel_Click method

        private void btnClearAll_Click(object sender, EventArgs e)
        {
            if (grdPost.Rows.Count > 1)
            {
                unsetCheckTrue();
            } // End if statement
        } // End btnClearAll_Click method

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            if (grdPost.Rows.Count > 1)
            {
                setCheckTrue();
            } // End if statement
        } // End btnSelectAll_Click method

        private void btnPost_Click(object sender, EventArgs e)
        {
            // Must verify the date to post is not empty
            if (dateToPost.Text == string.Empty)
            {
                MessageBox.Show("Please enter a date to be chosen in order to post entries", "Empty Date Alert!", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateToPost.Focus();
            }// End if statement
            
            else
            {
                AlneRel ameUtil = new AlneRel();

                if (dateToPost.Text != string.Empty)
                {
                    // Posting stops for a posting year that checkExpirationDate reports, before
                    // any grid checks run.
                    if (ameUtil.checkExpirationDate(((DateTime)dateToPost.Value).Year))
                    {
                        MessageBox.Show("Date expired." + Environment.NewLine +
                                        "Please contact your IxmeRa representative for further assistance", "Date Expired!", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                        dateToPost.Focus();
                        return;
                    } // End if statement
                } // End if statement

                // A grid with only the header row was never filled by choosing a number of days.
                if (grdPost.Rows.Count == 1)
                {
                    MessageBox.Show("No entries selected! " + Environment.NewLine + "Please select number of days and choose a valid date to be populated", 
                                    "Number of entries selected", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    cmbNumOfDays.Focus();
                } // End 2nd if
                else
                    postFixedAssetEntries();                      
            }
        } // End btnPost_Click method

        private void dateToPost_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                // Enter moves focus to the day count instead of being passed to the date control.
                cmbNumOfDays.Focus();
                e.Handled = true;
            } // End if statement
        } // End  dateToPost_KeyPress method

        private void dateToPost_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // This sends an Alt key press after the calendar closes.
            SendKeys.Send("%");
        } // End dateToPost_DropDownClosed method

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                C1.Win.C1Input.C1DateEdit tmp = (C1.Win.C1Input.C1DateEdit)sender;
                tmp.BackColor = Color.BlanchedAlmond;
            } // End if statement
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                C1.Win.C1Input.C1TextBox tmp = (C1.Win.C1Input.C1TextBox)sender;
                tmp.BackColor = Color.BlanchedAlmond;
            } // End if statement
            else if (sender is C1.Win.C1List.C1Combo)
            {
                C1.Win.C1List.C1Combo tmp = (C1.Win.C1List.C1Combo)sender;
                tmp.EditorBackColor = Color.BlanchedAlmond;
            } // End if statement
        } // End colorBackground_Enter method

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                C1.Win.C1Input.C1DateEdit tmp = (C1.Win.C1Input.C1DateEdit)sender;
                tmp.BackColor = Color.White;
            } // End if statement
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                C1.Win.C1Input.C1TextBox tmp = (C1.Win.C1Input.C1TextBox)sender;
                tmp.BackColor = Color.White;
            } // End if statement
            else if (sender is C1.Win.C1List.C1Combo)
            {
                C1.Win.C1List.C1Combo tmp = (C1.Win.C1List.C1Combo)sender;
                tmp.EditorBackColor = Color.White;
            } // End if statement
        } // End colorBackground_Leave method

        // Method to verify the posting date
        private bool dateToPostEmpty()
        {
            if (dateToPost.Text != string.Empty)
            {
                AlneRel ameUtil = new AlneRel();

                // This check runs only when a date is present, so an empty date reaches the branch
                // below instead.
                if (ameUtil.checkExpirationDate(((DateTime)dateToPost.Value).Year))
                {
                    MessageBox.Show("Date expired." +Environment.NewLine +
                                    "Please contact your IxmeRa representative for further assistance", "Date Expired!", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    dateToPost.Focus();
                    // True means a message was already shown and the caller must not refresh the
                    // grid.
                    return true;
                } // End if statement
            } else if (dateToPost.Text == string.Empty)
            {
                MessageBox.Show("There's no date to post!" + Environment.NewLine +
                                "Please select or type the date in the date control", "Null Date Posting", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateToPost.Focus();
                return true;
            } // End
            return false;
        } // End dateToPostEmpty method

        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            // This rebuilds the date with no time of day. The control can hold a time, and that
            // would shift the lastPosted comparison.
            DateTime dateToPost = new DateTime(year, month, day);

            return dateToPost;
        } // End convertToDateTime method

        // Refractoring postHandler this method because of the cmd Key press and selection committed of the combo class
        private void postHandler()
        {
            // The data is reloaded on every refresh, so the filter runs on what the controller
            // returns now and not on objects changed by an earlier post.
            initData();

            if (cmbNumOfDays.Text != string.Empty)
            {
                DateTime postDate = convertToDateTime(dateToPost);
                int numOfDays = int.Parse(cmbNumOfDays.Text);
                // For example, a post date of 2016-03-31 with 30 days gives 2016-03-01. Assets
                // last posted on or before that day and not sold are listed.
                postDate = postDate.AddDays(-numOfDays);

                List<GLAssetsTable> assetsEnty = fixedAssetEntries.FindAll(i => i.lastPosted <= postDate);
                assetsEnty = assetsEnty.FindAll(i => i.saleDate == null);
                deleteRowsFromGrid();
                fillGrd(assetsEnty);
            } // End if statement
            else
            {
                cmbNumOfDays.CloseCombo();
                MessageBox.Show("Please choose the number of days to be populated in the grid control", "No Days Selected", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                cmbNumOfDays.Focus();
            } // End else statement
        } // End postHandler method

        private void cmbNumOfDays_KeyPress(object sender, KeyPressEventArgs e)
        {      
            if (e.KeyChar == (char)Keys.Enter)
            {
                if (dateToPostEmpty() == false)
                {
                    // An empty day count opens the list instead of filtering the grid.
                    if (cmbNumOfDays.Text == string.Empty)
                    {
                        cmbNumOfDays.OpenCombo();
                    } // End nested if statement
                    else
                        postHandler();
                    // The Enter key is marked handled only when the date passed the check.
                    e.Handled = true;
                } // End if statement                
            } // End if
        } // End cmbNumOfDays_KeyPress

        private void cmbNumOfDays_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (dateToPostEmpty() == false)
            {
                postHandler();
            }           
        } // End cmbNumOfDays_SelectionChangeCommitted method

        // Method to check if net Depreciation value is not zero. If zero, don't allow posting and inform the user
        private void grdPost_Click(object sender, EventArgs e)
        {
            if (grdPost.Col == grdPost.Cols["Post"].Index)
            {
                if (grdPost.GetCellCheck(grdPost.Row, grdPost.Cols["Post"].Index) == C1.Win.C1FlexGrid.CheckEnum.Checked)
                {
                    decimal mDepreciationVal = decimal.Parse(grdPost[grdPost.Row, grdPost.Cols["MonthlyDepr"].Index].ToString());
                    if (mDepreciationVal == 0)
                    {
                        string fixedAsset = grdPost[grdPost.Row, grdPost.Cols["AssetName"].Index].ToString();
                        MessageBox.Show("Fixed Asset " + fixedAsset + " has a zero net value!" + Environment.NewLine +
                                        "No posting is allowed!"
                                        , "No entries posted", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        // Column 0 is unchecked directly, whatever column the click was in.
                        grdPost.SetCellCheck(grdPost.Row, 0, C1.Win.C1FlexGrid.CheckEnum.Unchecked);
                    } // End 2nd if
                } // End 1st if
            } // End 0th if
        } // End grdPost_Click method

        #endregion
    } // End frmPostFixedAssetDepreciationToGL class
    
} // End Namespace
