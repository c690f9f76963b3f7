/*
 * Edits the opening balance of one chart-of-accounts entry for one year and department, as used by
 * bank reconciliation. The year/account constructor loads that account's GL master rows, the
 * account itself and the departments, fills the year and department combos, and then
 * FillGrdAccounts shows the stored balance and its master row id in the grid. On save, GetEntries
 * sorts the grid rows into new, update and delete lists by that row id and balance. New and
 * updated balances are logged to a history table and written to a bank beginning-balance XML file
 * before the controller persists all three lists. getIdDept and getOpeningBalancesFromMaster share
 * the department codes 0 and -2, and the field idMaster carries each lookup's row id back to the
 * grid.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Drawing;
using System.Text;
using System.Windows.Forms;

using System.Xml.Serialization;
using System.IO;
using C1.Win.C1List;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1Ribbon;
using C1.C1Report;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Closes with DialogResult.OK after a successful save, or through btnCancel_Click without
    /// setting it; all working state is built by the year/account constructor.
    /// </summary>
    public class frmSetBegBalancesBankRec : C1RibbonForm
    {


        #region variable declerations
        /// <summary>
        /// Used for every load at construction and for the history save; btnSave_Click creates a
        /// separate controller instance for the GL master writes.
        /// </summary>
        private GLController glc = new GLController();

        /// <summary>
        /// GL master rows for the one account, loaded once in InitData and searched by year,
        /// account and department; they are not reloaded while the form is open.
        /// </summary>
        private List<GLMasterTable> masterEntries = null;
        /// <summary>
        /// Holds at most one account, the one passed to the constructor, so the grid has at most
        /// one data row and each save list at most one entry.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Departments from the controller without the "-1" entry, plus an all-departments entry at
        /// index 0 and a deleted-departments entry at the end; when no real departments remain,
        /// neither synthetic entry is added and the list is empty.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;

        /// <summary>
        /// Rebuilt by each GetEntries call from the grid and read by btnSave_Click right after.
        /// </summary>
        private List<GLMasterTable> updateEntries = null;
        private List<GLMasterTable> newEntries = null;
        private List<GLMasterTable> deleteEntries = null;

        private Label lblDeptInfo;

        // track year 
        private int yearForSettingBalances = 0;
        /// <summary>
        /// Side result of getOpeningBalancesFromMaster: the id of the matched master row, or 0 when
        /// none matched; FillGrdAccounts copies it into the row's glMasterId cell right after each
        /// lookup, so no other lookup may run between the two.
        /// </summary>
        private long idMaster = 0;

        private System.ComponentModel.IContainer components = null;
        #endregion


        #region InitializeFormData
        private System.Windows.Forms.Label lblDeptEndOfMonth;
        private System.Windows.Forms.Label lblYearEndOfMonth;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1List.C1Combo cmbYear;
        private C1.Win.C1Input.C1Label lbSetBeginningOfYear;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetBeginningOfYearBalances;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAccounts;
        private C1.Win.C1Input.C1Label lblTotalBalanceAmount;
        private C1.Win.C1Input.C1Label lblTotalBalance;
        private C1.Win.C1List.C1Combo cmbDept;
        /// <summary>
        /// Builds only the controls: the data fields stay null and the grid and combos get no
        /// items.
        /// </summary>
        public frmSetBegBalancesBankRec()
        {
            
            InitializeComponent();
        }

        /// <summary>
        /// The year is stored first because InitCmbYears reads it, and InitData must run before
        /// FillGrdAccounts, which parses cmbYear.Text and reads coas, depts and masterEntries.
        /// </summary>
        public frmSetBegBalancesBankRec(int year, long idCOA)
        {
            InitializeComponent();

            yearForSettingBalances = year;
            InitData(idCOA);
            InitFrmControls();
            FillGrdAccounts();
        }

        /// <summary>
        /// Loads the account's master rows and the account itself; if populateChartOfAccounts
        /// returns null, coas stays empty and the grid gets no data rows.
        /// </summary>
        private void InitData(long idCOA)
        {
            masterEntries = glc.PopulateGLMaster(idCOA);
            coas = new List<ChartOfAccountsTable>();
            ChartOfAccountsTable coa = glc.populateChartOfAccounts(idCOA);
            if (coa != null) coas.Add(coa);

            InitCmbDept();

            // With departments present, the first entry (the inserted all-departments row) is
            // selected; with none, the department label and combo are hidden and validateInput
            // skips its department checks.
            if (depts.Count > 0) cmbDept.SelectedIndex = 0;
            else if (depts.Count == 0)
            {
                lblDeptEndOfMonth.Visible = false;
                cmbDept.Visible = false;
            }
                
            InitCmbYears();

            // Runs after the department selection above, so the label and editing state match the
            // selected entry.
            SetLblDeptInfo();
        }

        private void InitFrmControls()
        {
            InitGrid();
            InitStyles();
            // Disabled after InitData has chosen index 0, so the department stays on that first
            // entry unless code changes the selection.
            cmbDept.Enabled = false;
        }

        private void InitGrid()
        {
            GridRendererOffice2007Blue gridRenderer = new GridRendererOffice2007Blue();
            gridRenderer.Highlight = Color.BlanchedAlmond;
            grdAccounts.Renderer = gridRenderer;

            // Overrides the Row selection mode set in the designer.
            grdAccounts.SelectionMode = SelectionModeEnum.ListBox;
            grdAccounts.ShowCursor = true;
            grdAccounts.AutoResize = false;
        }

        private void InitStyles()
        {
            SetStylesCellEnter(grdAccounts);
            SetStylesCellLeave(grdAccounts);
        }

        private void InitCmbYears()
        {
            List<string> yearsList = BuildYearList();

            cmbYear.DataSource = yearsList.ToArray();
            // The list holds only the constructor's year, so index 0 is that year.
            cmbYear.SelectedIndex = 0;

        }

        /// <summary>
        /// Compares the combo text with the two literal captions; any other text is looked up as a
        /// departmentID in depts, where a match shows that department's name. Only the
        /// deleted-departments caption disables editing and saving.
        /// </summary>
        private void SetLblDeptInfo()
        {
            if (cmbDept.Text == "All Departments")
            {
                lblDeptInfo.Text = "Starting Balances are used for all selected departments";
                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
            }
            else if (cmbDept.Text == "[Deleted Departments]")
            {
                lblDeptInfo.Text = "No starting balances can be set for a ALL deleted departments.";
                grdAccounts.AllowEditing = false;
                btnSave.Enabled = false;
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(delegate (MainDepartmentsTable i)
                {
                    return i.departmentID == cmbDept.Text;
                });

                if (dept != null) lblDeptInfo.Text = "Starting balances stored for Department " + dept.departmentName;
                else lblDeptInfo.Text = string.Empty;
                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
            }
        }

        
        private void InitCmbDept()
        {
            MainDepartmentsTable dept = null;

            depts = glc.populateMainDepartments();
            // remove active depts which have no entries in master
            depts = DeptSpecialCase(depts);

            // Without real departments the synthetic entries are not added and the combo is left
            // unbound.
            if (depts.Count == 0) return;

            //add ALL Departments
            dept = new MainDepartmentsTable();
            // The departmentID values of the synthetic entries are what getIdDept and
            // deptEntryFound compare against the combo text.
            dept.departmentID = "*ALL DEPARTMENTS";
            dept.departmentName = "For all selected departments";
            depts.Insert(0, dept);

            dept = new MainDepartmentsTable();
            dept.departmentID = "*DELETED DEPARTMENTS";
            dept.departmentName = "For all deleted departments";
            depts.Add(dept);

            // Rebinding replaces the combo's items on every call, including the reloads triggered
            // on Enter and MouseDown.
            cmbDept.DataSource = depts;

            // Only departmentID and departmentName stay visible; the id column bound from
            // MainDepartmentsTable is hidden.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.General;

            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";

            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // will autsize the column depending on the largest account name
            int col0Width = GetDropDownWidthCol1(cmbDept, "departmentID");

            // compute what the width of the second column should be
            int col1Width = GetDropDownWidthCol2(cmbDept, "departmentName");

            // adjust the width
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col0Width;
            // Each column gets the widest text measured in it, and the drop-down width below is
            // their sum, e.g. 60 + 167 gives 227.
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col1Width;

            // adjust the combobox drop down width accordingly
            cmbDept.DropDownWidth = (col0Width + col1Width);
        }

        /// <summary>
        /// Removes only the first department whose departmentID is "-1" and returns the same list
        /// object, now changed, rather than a copy.
        /// </summary>
        private List<MainDepartmentsTable> DeptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "-1");

            
             if (index != -1) departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Returns the widest rendered text in the column across all combo items, measured in the
        /// combo's font, with 20 pixels as the floor; e.g. items measuring 45 and 80 give 80, and
        /// an empty list gives 20.
        /// </summary>
        public int GetDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string zz = string.Empty;
            int maxWidth = 20;
            int tempWidth = 0;

            // measure each item in the list then keep the longest width

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string s = cmb.GetItemText(i, colName);
                tempWidth = TextRenderer.MeasureText(s, cmb.Font).Width;
                if (tempWidth > maxWidth)
                {
                    maxWidth = tempWidth;
                }
            }
            return maxWidth;
        }

        /// <summary>
        /// Same measurement as GetDropDownWidthCol1 plus the system vertical scroll bar width; e.g.
        /// a widest name of 150 with a 17-pixel scroll bar gives 167.
        /// </summary>
        public int GetDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string zz = string.Empty;
            int maxWidth = 20;
            int tempWidth = 0;

            // measure each item in the list then keep the longest width

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string s = cmb.GetItemText(i, colName);
                tempWidth = TextRenderer.MeasureText(s, cmb.Font).Width;
                if (tempWidth > maxWidth)
                {
                    maxWidth = tempWidth;
                }
            }

            // add the vertical scroll bar
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        #endregion


        #region private methods

        /// <summary>
        /// get opeing balances for the year for selected accounts
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            // Every branch matches only rows with a nonzero opening balance, so a stored zero
            // reads as no row: the result is 0 and idMaster becomes 0.
            decimal openingBalances = 0;
            // Department 0 with departments present reads the entry stored under department 0,
            // the key GetEntries writes for it, so a save updates that entry instead of adding one.
            if (idDept == 0)
            {
                // With no departments at all, a row from any department is accepted for the year
                // and account, namely the first such row in masterEntries order.
                if (depts.Count == 0)
                {
                    entry = masterEntries.Find(i => i.beginningYear == year &&
                  i.idChartOfAccounts == idCoa && i.openingBalance != 0);
                }
                else
                {
                    // use the beginning balance of the account stored for all departments (department 0)
                    entry = masterEntries.Find(i => i.beginningYear == year &&
                   i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0);
                }
            }
            else if (idDept == -2)
            {
                // The deleted-departments code -2 reads the department 0 row, which is the same
                // key GetEntries maps -2 to when writing.
                entry = masterEntries.Find(i => i.beginningYear == year &&
                 i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0);
            }
            else
            {
                entry = masterEntries.Find(i => i.beginningYear == year &&
             i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);
            }

            if (entry != null)
            {
                idMaster = entry.id;
                openingBalances = entry.openingBalance;
            }
            else idMaster = 0;

            return openingBalances;
        }

        private bool validateInput()
        {
            AlneRel utilities = new AlneRel();

            // check for expiration date.
            if (cmbYear.Text != string.Empty)
            {
                // The year text is parsed before the empty check below, so this runs only for
                // nonempty text, and non-numeric text makes int.Parse throw.
                if (utilities.checkExpirationDate(int.Parse(cmbYear.Text)))
                {
                    MessageBox.Show("Sorry, you can't select this year.HandyLedger Expiration date expired", "Handy Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbYear.Focus();
                    return false;
                }
            }

            if (cmbYear.Text == string.Empty)
            {
                MessageBox.Show("Please select a year.", "Missing Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbYear.Focus();
                return false;
            }

            // Department checks apply only when departments were loaded; the text must equal a
            // departmentID in depts, which includes the two synthetic entries.
            if (depts.Count > 0)
            {
                if (cmbDept.Text == string.Empty)
                {
                    MessageBox.Show("Please select a department.", "Missing Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                    return false;
                }

                if (!deptEntryFound(cmbDept.Text))
                {
                    MessageBox.Show("Invalid Department Number entered.", "Invalid Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                    return false;
                }
            }

            return true;
        }
    

        /// <summary>
        /// Maps the combo text to a department key: 0 for empty text, for the "All Departments"
        /// caption or for an unmatched id; -2 for the deleted-departments entry; otherwise the
        /// matching department's id, including whatever id the synthetic all-departments object
        /// holds.
        /// </summary>
        private long getIdDept()
        {
            if (cmbDept.Text == string.Empty || cmbDept.Text == "All Departments") return 0;
            else if (cmbDept.Text.Equals("*DELETED DEPARTMENTS")) return -2;

            MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
            if (dept != null) return dept.id;
            else
            {
                return 0;
            }
        }
       
        /// <summary>
        /// Rebuilds the grid from coas; row 0 is the header, so data starts at row 1 and the total
        /// covers only the rows written here.
        /// </summary>
        private void FillGrdAccounts()
        {
            decimal totalBalance = 0;
            decimal entryAmount = 0;
            grdAccounts.Redraw = false;

            int row = 1;
            foreach (ChartOfAccountsTable entry in coas)
            {
                // A row is added only while the grid has no more rows than accounts, so refills
                // reuse rows: with one account, the first fill goes from 1 to 2 rows and later
                // fills add none.
                if (!(grdAccounts.Rows.Count > coas.Count)) grdAccounts.Rows.Add();

                grdAccounts[row, "accountActive"] = entry.accountActive ? "Yes" : "No";
                grdAccounts[row, "accountNumber"] = entry.accountNumber;
                grdAccounts[row, "accountName"] = entry.accountName;
                grdAccounts[row, "id"] = entry.id;

                // Must come before the next line, which reads the idMaster this lookup sets.
                entryAmount = getOpeningBalancesFromMaster(entry.id, int.Parse(cmbYear.Text), getIdDept());
                grdAccounts[row, "openingBalance"] = entryAmount;
                grdAccounts[row, "glMasterId"] = idMaster;

                totalBalance += entryAmount;
                row++;
            }
            grdAccounts.Redraw = true;

            // With an account present, selects column 3 of the first data row, the column the cell
            // styles highlight.
            if(coas.Count != 0)
            {
                grdAccounts.Select(1, 3);
                grdAccounts.Focus();
            }

            // A zero total shows as "0.00"; other totals use N2, e.g. 1234.5 shows as 1,234.50
            // under comma grouping.
            if(totalBalance == 0) lblTotalBalanceAmount.Text = "0.00";
            else lblTotalBalanceAmount.Text = totalBalance.ToString("N2");
        }

        /// <summary>
        /// Returns the year of the expiration date held by VeltaTec, whereas getCurrentYear below
        /// uses today's date.
        /// </summary>
        private int GetCurrentYear()
        {
            int year = 0;

            // get expiration date set for displaying years in comboo box
            year = VeltaTec.expirationDate.Value.Year;

            return year;
        }

        private int getCurrentYear()
        {
            DateTime date = System.DateTime.Today;
            int year = date.Year;

            return year;
        }

        /// <summary>
        /// local function to calculate total balances shown
        /// </summary>
        /// <returns></returns>
        private decimal getColumnTotal()
        {
            decimal balance = 0;
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                // The unboxing cast needs each cell to hold a decimal, as FillGrdAccounts stores;
                // a cell holding another type or null would throw here.
                balance += (decimal)grdAccounts.GetData(i, "openingBalance");
            }
            return balance;
        }

        private void grdAccounts_AfterEdit(object sender, RowColEventArgs e)
        {
            // Only edits in the openingBalance column refresh the total, which is recomputed from
            // every data row rather than adjusted by the edited amount.
            if (e.Col == grdAccounts.Cols["openingBalance"].Index)
            {
                lblTotalBalanceAmount.Text = getColumnTotal().ToString("N2");
            }
        }

        private void GetEntries()
        {

            updateEntries = new List<GLMasterTable>();
            deleteEntries = new List<GLMasterTable>();
            newEntries = new List<GLMasterTable>();

            GLMasterTable entry = null;
            GLMasterTable deleteEntry = null;
            GLMasterTable newEntry = null;


            int year = int.Parse(cmbYear.Text);
            long idDept = getIdDept();

            // Deleted-departments balances are written under department 0, the key
            // getOpeningBalancesFromMaster reads for -2.
            if (idDept == -2) idDept = 0;

            // if the GLMaster idMaster (not the account id is 0, this is a new entry)
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                // glMasterId holds the boxed long copied from idMaster, so this cast matches what
                // FillGrdAccounts stored.
                if ((long)grdAccounts.GetData(i, "glMasterId") != 0)
                {
                    // Example: glMasterId 57 with balance 0 becomes a delete of row 57, glMasterId
                    // 57 with 900 becomes an update, and glMasterId 0 becomes a new row whatever
                    // its balance, 0 included.
                    if ((decimal)grdAccounts.GetData(i, "openingBalance") == 0)
                    {
                        // opening balance sit to 0, delete the entry so we don't have an entry with 0 balance
                        deleteEntry = new GLMasterTable();
                        // Delete entries carry only the master id; year, account, department and
                        // balance are left unset.
                        deleteEntry.id = long.Parse(grdAccounts[i, "glMasterId"].ToString());
                        deleteEntries.Add(deleteEntry);
                    }
                    else
                    {
                        entry = new GLMasterTable();
                        entry.beginningYear = year;
                        entry.idChartOfAccounts = long.Parse(grdAccounts[i, "id"].ToString());
                        entry.id = long.Parse(grdAccounts[i, "glMasterId"].ToString());
                        entry.idDepartment = idDept;
                        entry.openingBalance = decimal.Parse(grdAccounts[i, "openingBalance"].ToString());
                        updateEntries.Add(entry);
                    }
                }
                else if ((long)grdAccounts.GetData(i, "glMasterId") == 0)
                {
                    newEntry = new GLMasterTable();
                    newEntry.beginningYear = year;
                    newEntry.idChartOfAccounts = long.Parse(grdAccounts[i, "id"].ToString());
                    // The id copied here is always 0, since this branch runs only for rows whose
                    // glMasterId is 0.
                    newEntry.id = long.Parse(grdAccounts[i, "glMasterId"].ToString());
                    newEntry.idDepartment = idDept;
                    newEntry.openingBalance = decimal.Parse(grdAccounts[i, "openingBalance"].ToString());
                    newEntries.Add(newEntry);
                }
            }
        }

        /// <summary>
        /// Offers only the year passed to the constructor, so the year combo has a single item.
        /// </summary>
        private List<string> BuildYearList()
        {
            List<string> list = new List<string>();
            list.Add(yearForSettingBalances.ToString());
            return list;
        }

        

        #endregion

        #region SaveBankReconciliationXml


        /// <summary>
        /// Used to create the data committed to the bank beginning balances xml.
        /// Will not save if entry is a delete.
        /// </summary>
        /// <param name="masterEntry"></param>
        /// <returns></returns>
        private BankRecBalancesTable SetGLBankRecBalance(GLMasterTable masterEntry, long idMainDeleteHistory)
        {

            BankRecBalancesTable bankRecBalancesTable = new BankRecBalancesTable();

            // set bank beginnig fields
            ChartOfAccountsTable coa = coas.Find(i => i.id == masterEntry.idChartOfAccounts);
            // When the account is not in coas, the name, number and COA id keep their default
            // values; year, balance, date, history id and source tag are set either way.
            if (coa != null)
            {
                bankRecBalancesTable.accountName = coa.accountName;
                bankRecBalancesTable.accountNumber = coa.accountNumber;
                bankRecBalancesTable.idCOA = coa.id;

            }
            bankRecBalancesTable.year = masterEntry.beginningYear;
            bankRecBalancesTable.createdDate = DateTime.Today;
            bankRecBalancesTable.idMainDeleteHistory = idMainDeleteHistory;
            bankRecBalancesTable.openingBalances = masterEntry.openingBalance;
            // Fixed source tag that marks records written by this form.
            bankRecBalancesTable.from = "SetBeginningBalancesBankRec";

            return bankRecBalancesTable;

        }

        /// <summary>
        /// converts beginning GlMaster balance to a xml BankBeginingBalances
        /// </summary>
        /// <param name="bankRecBalancesTable"></param>
        private void SaveGLBankRecBalanceXml(BankRecBalancesTable bankRecBalancesTable)
        {
            // StreamWriter on a path creates or overwrites the file, so the file holds only the
            // last record serialized by any call.
            String path = VeltaTec.dataPath + VeltaTec.companyId + "BankBeginingBalances.xml";
            XmlSerializer ser = new XmlSerializer(typeof(BankRecBalancesTable));
            TextWriter writer = new StreamWriter(path);
            try
            {
                ser.Serialize(writer, bankRecBalancesTable);
            }
            catch (Exception ex)
            {
                // A serialization error is shown in a message box and the writer is still closed
                // below.
                MessageBox.Show(ex.ToString());
            }
            writer.Close();
        }

        /// <summary>
        /// Create a MainDeleteHistoryTable entry to record the change to bank beginning GL balance;
        /// of maser balance is null(0) or non existent
        /// </summary>
        /// <param name="masterEntry"></param>
        /// <returns>idMainDeleteeHistory</returns>
        private long RecordHistoryForAccount(GLMasterTable masterEntry)
        {
            MainDeleteHistoryTable mainDeleteHistoryTable = new MainDeleteHistoryTable();
            string historyDetail = "Bank Balances Starting balance is modified from 0 to : ";
            string tableEntry = string.Empty;

            ChartOfAccountsTable coa = coas.Find(i => i.id == masterEntry.idChartOfAccounts);

            if (coa != null)
            {
                // Without a matching account the description keeps only its fixed prefix.
                historyDetail = historyDetail + coa.accountNumber.ToString() + " " + coa.accountName +
                       " for year " + masterEntry.beginningYear.ToString();
            }

            tableEntry = "id = " + masterEntry.idChartOfAccounts.ToString() + " year = 0";


            mainDeleteHistoryTable.deleteDate = DateTime.Now;
            mainDeleteHistoryTable.description = historyDetail;
            mainDeleteHistoryTable.tableName = "BankStartingGlBalance";
            mainDeleteHistoryTable.moduleID = 1;
            // oldAmount receives the entry's opening balance as it is about to be saved, which is
            // the new value.
            mainDeleteHistoryTable.oldAmount = masterEntry.openingBalance;

            glc.SaveMainDeleteHistory(mainDeleteHistoryTable);

            // Returns the id the table object holds after SaveMainDeleteHistory;
            // SetGLBankRecBalance stores that value in the XML record.
            return mainDeleteHistoryTable.id;
        }

        #endregion



        #region Button Events

        /// <summary>
        /// button click save
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnSave_Click(object sender, EventArgs e)
        {
            // An invalid year or department shows a message and leaves the form open with nothing
            // saved.
            if (!validateInput()) return;
            // Row 0 is the header, so saving needs at least one data row; otherwise the click does
            // nothing more.
            if (grdAccounts.Rows.Count > 1)
            {
                GLController cont = new GLController();
                GetEntries();

                // Because coas holds at most one account, each list has at most one entry, so
                // index 0 covers it.
                if (newEntries.Count > 0)
                {
                    // For new and updated balances the history row is saved first, then the XML
                    // record carrying its id, then the GL master change; deletes go to neither the
                    // history nor the XML.
                    long idMainDeleteHistoryTable = RecordHistoryForAccount(newEntries[0]);

                    BankRecBalancesTable bankRecBalancesTable = SetGLBankRecBalance(newEntries[0], idMainDeleteHistoryTable);
                    SaveGLBankRecBalanceXml(bankRecBalancesTable);

                    cont.saveGLMaster(newEntries);
                }
                if (updateEntries.Count > 0)
                {
                    long idMainDeleteHistoryTable = RecordHistoryForAccount(updateEntries[0]);

                    BankRecBalancesTable bankRecBalancesTable = SetGLBankRecBalance(updateEntries[0], idMainDeleteHistoryTable);
                    SaveGLBankRecBalanceXml(bankRecBalancesTable);
                    cont.updateGLMaster(updateEntries);
                }
                if (deleteEntries.Count > 0)
                {
                    cont.deleteGLMaster(deleteEntries);
                }
                MessageBox.Show("Saved. Closing....", "Handy Ledger", MessageBoxButtons.OK, MessageBoxIcon.Information);
                // OK tells the caller that the balance was saved before the form closes.
                DialogResult = DialogResult.OK;
                Close();
            }
        }
 
        #endregion

        #region combo functions

        /// <summary>
        /// Empty text counts as found; validateInput rejects empty text before calling this, so
        /// only nonempty ids reach the lookup.
        /// </summary>
        private bool deptEntryFound(string dept)
        {
            if (dept.Equals(string.Empty)) return true;

            MainDepartmentsTable entry = depts.Find(i => i.departmentID == dept);

            if (entry == null) return false;
            else return true;
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is Enter; only Enter triggers validation, a department reload and a
            // grid refill.
            if (e.KeyChar == (char)13)
            {
                if (validateInput())
                {
                    // InitCmbDept fetches the departments again and rebinds the combo before the
                    // grid is refilled.
                    InitCmbDept();
                    e.Handled = true;
                    FillGrdAccounts();
                }
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (validateInput())
            {
                FillGrdAccounts();
                // The grid is refilled before the label and editing state are updated for the
                // newly chosen department.
                SetLblDeptInfo();
            }
        }

        private void cmbYear_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                if (validateInput())
                {
                    e.Handled = true;
                    FillGrdAccounts();
                }
            }
        }

        private void cmbYear_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Refills only after validation passes, so an invalid year leaves the previous grid
            // values in place.
            if (validateInput()) FillGrdAccounts();
        }

        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            // Reloads the department list from the controller each time the combo is pressed, so
            // the drop-down reflects the departments as stored at that moment.
            InitCmbDept();
        }


        #endregion

        #region form styles

        private void colorBackground_Enter(object sender, System.EventArgs e)
        {
            // Highlights the focused input: date and text boxes through BackColor, C1Combo through
            // EditorBackColor; other control types are left unchanged.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
            }
        }

        private void colorBackground_Leave(object sender, System.EventArgs e)
        {
            // Restores white on leave for the same three control types.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            }
        }

        private void SetStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Registers the named styles the grid's cell enter and leave handlers apply;
            // InitStyles calls this once per form.
            C1.Win.C1FlexGrid.CellStyle style = grid.Styles.Add("StyleCellEnter");
            style.BackColor = System.Drawing.Color.BlanchedAlmond;

        }

        private void SetStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            C1.Win.C1FlexGrid.CellStyle style = grid.Styles.Add("StyleCellLeave");
            style.BackColor = System.Drawing.Color.White;
        }

        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Only column 3 of the current row is restyled, whatever column is current; the solid
            // focus rectangle appears only when column 3 itself is current.
            grid.SetCellStyle(grid.Row, 3, "StyleCellEnter");
            if (grid.Col == 3)
            {
                grid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid;
            }
            else
            {
                grid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            }

        }

        private void inactiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Row 0 is the header and a negative row means no current row, so only data rows are
            // restored.
            if (grid.Row > 0)
            {
                grid.SetCellStyle(grid.Row, 3, "StyleCellLeave");
                if (grid.Col == 3)
                {
                    grid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
                }
            }
        }

        /// <summary>
        /// Overload that applies the enter style to any given cell, not just column 3 of the
        /// current row.
        /// </summary>
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "StyleCellEnter");
        }

        private void gridCellColorBackground_EnterCell(object sender, System.EventArgs e)
        {
            activeGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, System.EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }


        #endregion

        #region Dispose & Initialize Component

        protected override void Dispose(bool disposing)
        {
            // Releases the designer container's components when disposing, then lets the base form
            // dispose the rest.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Grid columns and combo layouts come from resource strings, and the Save and Cancel
        /// buttons are the only controls given Click handlers here.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetBegBalancesBankRec));
            this.lblDeptInfo = new System.Windows.Forms.Label();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblTotalBalanceAmount = new C1.Win.C1Input.C1Label();
            this.grdAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.cmbYear = new C1.Win.C1List.C1Combo();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.lblDeptEndOfMonth = new System.Windows.Forms.Label();
            this.lblYearEndOfMonth = new System.Windows.Forms.Label();
            this.lbSetBeginningOfYear = new C1.Win.C1Input.C1Label();
            this.inputPanelSetBeginningOfYearBalances = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblTotalBalance = new C1.Win.C1Input.C1Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalanceAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetBeginningOfYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalance)).BeginInit();
            this.SuspendLayout();
            // 
            // lblDeptInfo
            // 
            this.lblDeptInfo.Font = new System.Drawing.Font("Zurich BlkEx BT", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptInfo.ForeColor = System.Drawing.SystemColors.Highlight;
            this.lblDeptInfo.Location = new System.Drawing.Point(14, 111);
            this.lblDeptInfo.Name = "lblDeptInfo";
            this.lblDeptInfo.Size = new System.Drawing.Size(596, 20);
            this.lblDeptInfo.TabIndex = 72;
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Zurich BlkEx BT", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(298, 50);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(76, 20);
            this.cmbDept.TabIndex = 71;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // lblTotalBalanceAmount
            // 
            this.lblTotalBalanceAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblTotalBalanceAmount.Font = new System.Drawing.Font("Zurich BlkEx BT", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalBalanceAmount.ForeColor = System.Drawing.Color.Black;
            this.lblTotalBalanceAmount.Location = new System.Drawing.Point(484, 240);
            this.lblTotalBalanceAmount.Name = "lblTotalBalanceAmount";
            this.lblTotalBalanceAmount.Size = new System.Drawing.Size(126, 20);
            this.lblTotalBalanceAmount.TabIndex = 70;
            this.lblTotalBalanceAmount.Tag = null;
            this.lblTotalBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblTotalBalanceAmount.TextDetached = true;
            this.lblTotalBalanceAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // grdAccounts
            // 
            this.grdAccounts.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdAccounts.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdAccounts.AutoGenerateColumns = false;
            this.grdAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdAccounts.ColumnInfo = resources.GetString("grdAccounts.ColumnInfo");
            this.grdAccounts.ExtendLastCol = true;
            this.grdAccounts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdAccounts.Font = new System.Drawing.Font("Calibri", 9F);
            this.grdAccounts.Location = new System.Drawing.Point(14, 133);
            this.grdAccounts.Name = "grdAccounts";
            this.grdAccounts.Rows.Count = 1;
            this.grdAccounts.Rows.DefaultSize = 20;
            this.grdAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdAccounts.Size = new System.Drawing.Size(596, 92);
            this.grdAccounts.StyleInfo = resources.GetString("grdAccounts.StyleInfo");
            this.grdAccounts.TabIndex = 68;
            this.grdAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            // 
            // cmbYear
            // 
            this.cmbYear.AddItemSeparator = ';';
            this.cmbYear.AutoCompletion = true;
            this.cmbYear.AutoSize = false;
            this.cmbYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbYear.Caption = "";
            this.cmbYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbYear.ColumnHeaders = false;
            this.cmbYear.ContentHeight = 16;
            this.cmbYear.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbYear.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbYear.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbYear.EditorBackColor = System.Drawing.Color.White;
            this.cmbYear.EditorFont = new System.Drawing.Font("Zurich BlkEx BT", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbYear.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbYear.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbYear.Images"))));
            this.cmbYear.Location = new System.Drawing.Point(83, 50);
            this.cmbYear.MatchEntryTimeout = ((long)(2000));
            this.cmbYear.MaxDropDownItems = ((short)(10));
            this.cmbYear.MaxLength = 32767;
            this.cmbYear.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbYear.Name = "cmbYear";
            this.cmbYear.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbYear.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbYear.Size = new System.Drawing.Size(71, 20);
            this.cmbYear.TabIndex = 67;
            this.cmbYear.TabStop = false;
            this.cmbYear.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbYear.PropBag = resources.GetString("cmbYear.PropBag");
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(500, 68);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 66;
            this.btnCancel.TabStop = false;
            this.btnCancel.Text = "&Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(500, 27);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 65;
            this.btnSave.TabStop = false;
            this.btnSave.Text = "&Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblDeptEndOfMonth
            // 
            this.lblDeptEndOfMonth.Font = new System.Drawing.Font("Zurich BlkEx BT", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptEndOfMonth.Location = new System.Drawing.Point(202, 50);
            this.lblDeptEndOfMonth.Name = "lblDeptEndOfMonth";
            this.lblDeptEndOfMonth.Size = new System.Drawing.Size(103, 20);
            this.lblDeptEndOfMonth.TabIndex = 64;
            this.lblDeptEndOfMonth.Text = "Department:";
            // 
            // lblYearEndOfMonth
            // 
            this.lblYearEndOfMonth.Font = new System.Drawing.Font("Zurich BlkEx BT", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndOfMonth.Location = new System.Drawing.Point(50, 50);
            this.lblYearEndOfMonth.Name = "lblYearEndOfMonth";
            this.lblYearEndOfMonth.Size = new System.Drawing.Size(48, 20);
            this.lblYearEndOfMonth.TabIndex = 63;
            this.lblYearEndOfMonth.Text = "Year:";
            // 
            // lbSetBeginningOfYear
            // 
            this.lbSetBeginningOfYear.BackColor = System.Drawing.Color.Transparent;
            this.lbSetBeginningOfYear.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lbSetBeginningOfYear.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lbSetBeginningOfYear.Font = new System.Drawing.Font("Zurich BlkEx BT", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbSetBeginningOfYear.ForeColor = System.Drawing.Color.Black;
            this.lbSetBeginningOfYear.Location = new System.Drawing.Point(24, 17);
            this.lbSetBeginningOfYear.Name = "lbSetBeginningOfYear";
            this.lbSetBeginningOfYear.Size = new System.Drawing.Size(185, 20);
            this.lbSetBeginningOfYear.TabIndex = 62;
            this.lbSetBeginningOfYear.Tag = null;
            this.lbSetBeginningOfYear.Text = "Set Bank Beginning Balances";
            this.lbSetBeginningOfYear.TextDetached = true;
            this.lbSetBeginningOfYear.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelSetBeginningOfYearBalances
            // 
            this.inputPanelSetBeginningOfYearBalances.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelSetBeginningOfYearBalances.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelSetBeginningOfYearBalances.BorderThickness = 1;
            this.inputPanelSetBeginningOfYearBalances.Font = new System.Drawing.Font("Calibri", 9F);
            this.inputPanelSetBeginningOfYearBalances.Location = new System.Drawing.Point(14, 27);
            this.inputPanelSetBeginningOfYearBalances.Name = "inputPanelSetBeginningOfYearBalances";
            this.inputPanelSetBeginningOfYearBalances.Size = new System.Drawing.Size(394, 76);
            this.inputPanelSetBeginningOfYearBalances.TabIndex = 61;
            this.inputPanelSetBeginningOfYearBalances.TabStop = false;
            // 
            // lblTotalBalance
            // 
            this.lblTotalBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalBalance.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblTotalBalance.Font = new System.Drawing.Font("Zurich BlkEx BT", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalBalance.ForeColor = System.Drawing.Color.Black;
            this.lblTotalBalance.Location = new System.Drawing.Point(358, 240);
            this.lblTotalBalance.Name = "lblTotalBalance";
            this.lblTotalBalance.Size = new System.Drawing.Size(150, 20);
            this.lblTotalBalance.TabIndex = 69;
            this.lblTotalBalance.Tag = null;
            this.lblTotalBalance.Text = "Balance";
            this.lblTotalBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblTotalBalance.TextDetached = true;
            this.lblTotalBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmSetBegBalancesBankRec
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(625, 288);
            this.Controls.Add(this.lblDeptInfo);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblTotalBalanceAmount);
            this.Controls.Add(this.grdAccounts);
            this.Controls.Add(this.cmbYear);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.lblDeptEndOfMonth);
            this.Controls.Add(this.lblYearEndOfMonth);
            this.Controls.Add(this.lbSetBeginningOfYear);
            this.Controls.Add(this.inputPanelSetBeginningOfYearBalances);
            this.Controls.Add(this.lblTotalBalance);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmSetBegBalancesBankRec";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Handy Ledger";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalanceAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetBeginningOfYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalance)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        #region Private Methods

        /// <summary>
        /// cancel button click event
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closes without setting DialogResult, unlike btnSave_Click, which sets OK first;
            // nothing is saved on this path.
            Close();
        }

        #endregion
    }


}
