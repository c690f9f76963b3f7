/*
 * Lets the user view and edit one yearly budget amount per chart-of-accounts row, for a chosen
 * year and department, and writes the changes back through GLController. The constructor loads
 * group accounts, accounts, existing budgets and departments, fills the year and department
 * combos, and then fills the grid; displayBudget has to run after the combos because it reads the
 * year and department from their text. Each grid row carries hidden IDCOA, IDBUDGET and FLAG
 * values beside the amount, and on Save getDataFromGrid sorts the rows into new, update and delete
 * lists that saveBudgetForm sends in that order. Changing the year or department reruns validation
 * and rebuilds the grid from the budget list loaded at start, and Print turns the current grid
 * rows into report rows.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Collections.Generic;
using C1.Win.C1Ribbon;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using C1.C1Report;
using System.Drawing;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmSetYearlyBudgets : C1RibbonForm
    {
        private GLController glc = new GLController();
        /// <summary>
        /// Budgets as loaded once in initData; the grid is filled from this list and it is not
        /// reloaded after later edits.
        /// </summary>
        private List<BudgetTable> budgetEntries = null;
        private List<ChartOfAccountsTable> coas = null;
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        private List<MainDepartmentsTable> depts = null;
        /// <summary>
        /// Second result of GetBudgetAmount and getBudgetAmount: the id of the budget they found,
        /// or 0 if none, so it must be read right after the call, before the next lookup overwrites
        /// it.
        /// </summary>
        private long idBudget = 0;
        /// <summary>
        /// These three lists are built again by getDataFromGrid on every save and are only read by
        /// saveBudgetForm.
        /// </summary>
        private List<BudgetTable> updateEntries = null;
        private List<BudgetTable> newEntries = null;
        private List<BudgetTable> deleteEntries = null;

        public frmSetYearlyBudgets()
        {
            InitializeComponent();
            // Order matters: initData fills the combos, and displayBudget parses cmbYear.Text, so
            // the grid can only be filled once a year is selected.
            initData();
            initFrmControls();
            displayBudget();
        }

        private void initData()
        {
            gcoas = glc.populateGroupChartOfAccounts();
            // Indexes 6 and 11 need at least twelve group entries; with fewer, the list indexer
            // throws ArgumentOutOfRangeException and the form cannot be built.
            coas = glc.populateChartOfAccounts(gcoas[6].headerAccount, gcoas[11].totalAccount);
            budgetEntries = glc.populateBudget();
            initCmbDept();

            // depts is assigned inside initCmbDept, so that call must come before this check; with
            // no departments left the department controls are hidden and lookups ignore the
            // department.
            if (depts.Count > 0)
                cmbDept.SelectedIndex = 0;
            else if (depts.Count == 0)
            {
                lblDeptEndOfMonth.Visible = false;
                cmbDept.Visible = false;
            }

            initCmbYears();
            setLblDeptInfo();
        }

        private void initFrmControls()
        {
            initGrid();
            initStyles();
        }

        private void initGrid()
        {
            GridRendererOffice2007Blue grid2007Renderer = new GridRendererOffice2007Blue();
            grid2007Renderer.Highlight = Color.BlanchedAlmond;

            grdAccounts.Renderer = grid2007Renderer;

            // Replaces the Row selection mode set in the designer.
            grdAccounts.SelectionMode = SelectionModeEnum.ListBox;
            grdAccounts.ShowCursor = true;
            grdAccounts.AutoResize = false;
        }

        private void initStyles()
        {
            // Registers the named styles "CellEdit" and "CellNormal" that the EnterCell and
            // LeaveCell handlers apply by name.
            setStylesCellEnter(grdAccounts);
            setStylesCellLeave(grdAccounts);
        }

        private void setStylesCellEnter(C1FlexGrid grid)
        {
            CellStyle cs1 = grid.Styles.Add("CellEdit");
            cs1.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1FlexGrid grid)
        {
            CellStyle cs0 = grid.Styles.Add("CellNormal");
            cs0.BackColor = Color.White;
        }

        private void activeGridCellBackground(C1FlexGrid grid)
        {
            // Column 3 of the current row is highlighted whatever column was entered; the solid
            // focus rectangle is drawn only when the cursor is on column 3 itself.
            grid.SetCellStyle(grid.Row, 3, "CellEdit");

            if (grid.Col == 3)
            {
                grid.FocusRect = FocusRectEnum.Solid;
            }
            else
            {
                grid.FocusRect = FocusRectEnum.None;
            }
        }

        private void inactiveGridCellBackground(C1FlexGrid grid)
        {
            // Row 0 is the fixed header row, so it is never given the normal cell style.
            if (grid.Row > 0)
            {
                grid.SetCellStyle(grid.Row, 3, "CellNormal");

                if (grid.Col == 3)
                {
                    grid.FocusRect = FocusRectEnum.None;
                }
            }
        }

        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1FlexGrid)sender);
        }

        private void setLblDeptInfo()
        {
            // Both branches enable editing, Save and Reset; they differ only in the label text,
            // which is blank when the combo text matches no department.
            if (cmbDept.Text == "Main Departments")
            {
                lblDeptInfo.Text = "Main Departments";
                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
                btnReset.Enabled = true;
            }
            else
            {
                MainDepartmentsTable mdt = depts.Find(i => i.departmentID == cmbDept.Text);

                if (mdt != null)
                    lblDeptInfo.Text = "Department: " + mdt.departmentName;
                else
                    lblDeptInfo.Text = string.Empty;

                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
                btnReset.Enabled = true;
            }
        }

        /// <summary>
        /// Returns the widest measured text of the named column across all list items, with a floor
        /// of 20 pixels; for example, text widths of 15 and 42 give 42, and an empty list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string str = string.Empty;
            int calcDropDownWidth = 20;
            int width = 0;

            for (int pos = 0; pos < cmb.ListCount; pos++)
            {
                str = cmb.GetItemText(pos, colName);
                width = TextRenderer.MeasureText(str, cmb.Font).Width;

                if (width > calcDropDownWidth)
                {
                    calcDropDownWidth = width;
                }
            }

            return calcDropDownWidth;
        }

        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string str = string.Empty;
            int calcDropDownWidth = 20;
            int width = 0;

            for (int pos = 0; pos < cmb.ListCount; pos++)
            {
                str = cmb.GetItemText(pos, colName);
                width = TextRenderer.MeasureText(str, cmb.Font).Width;

                if (width > calcDropDownWidth)
                {
                    calcDropDownWidth = width;
                }
            }

            // Same measure as getDropDownWidthCol1, widened by the system vertical scroll bar
            // width so the last column is not hidden when the list scrolls.
            return calcDropDownWidth + SystemInformation.VerticalScrollBarWidth;
        }

        private void initCmbDept()
        {
            MainDepartmentsTable mdt = null;

            // The list is fetched again on each call, which is why calling this from the MouseDown
            // and Enter handlers does not pile up extra "Main Departments" entries.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // Returns before binding, so an empty list leaves the combo without a data source;
            // initData then hides it.
            if (depts.Count == 0)
                return;

            // Added only when real departments exist. The "Main Departments" entry at index 0 has
            // departmentID "-1", the code the combo shows; GetIdDept finds it as a row of id 0, the
            // department the main budgets are kept under.
            mdt = new MainDepartmentsTable();
            mdt.departmentID = "-1";
            mdt.departmentName = "Main Departments";
            depts.Insert(0, mdt);

            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            cmbDept.ValueMember = "departmentID";
            // The combo shows the department code, and the code is also what every lookup compares
            // against departmentID.
            cmbDept.DisplayMember = "departmentID";

            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            int nWidthCol0 = getDropDownWidthCol1(cmbDept, "departmentID");
            int nWidthCol1 = getDropDownWidthCol2(cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = nWidthCol0;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = nWidthCol1;

            // The drop-down is exactly as wide as both columns put together, one measured per
            // column.
            cmbDept.DropDownWidth = nWidthCol0 + nWidthCol1;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so only one "0000" department is removed if
            // several exist.
            int pos = departments.FindIndex(i => i.departmentID == "0000");
            
            if (pos != -1)
                departments.RemoveAt(pos);

            return departments;
        }

        private int GetCurrentYear()
        {
            int year = 0;

            // The latest year offered is the year of VeltaTec.expirationDate, not today's year.
            year = VeltaTec.expirationDate.Value.Year;

            return year;
        }

        private int getCurrentYear()
        {
            DateTime getDate = DateTime.Today;
            int year = getDate.Year;

            return year;
        }

        private List<string> buildYearList()
        {
            List<string> yearList = new List<string>();
            int startYear = glc.getLowestYear();
            int finishYear = GetCurrentYear();

            if (startYear != 0)
            {
                // Years run downward, so the newest year is first and becomes the default
                // selection; when getLowestYear returns 0 only the newest year is listed.
                for (int i = finishYear; i >= startYear; i--)
                {
                    yearList.Add(i.ToString());
                }
            }
            else
                yearList.Add(finishYear.ToString());

            return yearList;
        }

        private void initCmbYears()
        {
            List<string> yearList = buildYearList();

            // A single year N gets N-1 added after it, so the combo always offers at least two
            // years.
            if (yearList.Count == 1)
            {
                int yearItem = int.Parse(yearList[0]);
                yearItem--;
                yearList.Add(yearItem.ToString());
            }

            cmbYear.DataSource = yearList.ToArray();
            cmbYear.SelectedIndex = 0;
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void createBudgetEntries()
        {
            getDataFromGrid();
        }

        private void getDataFromGrid()
        {
            updateEntries = new List<BudgetTable>();
            deleteEntries = new List<BudgetTable>();
            newEntries = new List<BudgetTable>();
            BudgetTable budgetEntry = null;
            BudgetTable deleteEntry = null;
            BudgetTable newEntry = null;
            int year = int.Parse(cmbYear.Text);
            long idDept = GetIdDept();

            // Budgets shown under "Main Departments" are stored with department id 0.
            if (idDept == -1)
                idDept = 0;

            for (int row = 1; row < grdAccounts.Rows.Count; row++)
            {
                // FLAG 1 means the row was loaded with an existing budget: a zero amount turns it
                // into a delete by IDBUDGET, and any other amount into an update. FLAG 0 rows
                // become new entries only when their amount is non-zero, and FLAG 0 rows left at
                // zero are skipped.
                if ((long)grdAccounts.GetData(row, "FLAG") != 0)
                {
                    if ((decimal)grdAccounts.GetData(row, "YEARLYAMOUNT") == 0)
                    {
                        deleteEntry = new BudgetTable();
                        deleteEntry.id = long.Parse(grdAccounts[row, "IDBUDGET"].ToString());
                        deleteEntries.Add(deleteEntry);
                    }
                    else
                    {
                        budgetEntry = new BudgetTable();
                        budgetEntry.year = year;
                        budgetEntry.idCoa = long.Parse(grdAccounts[row, "IDCOA"].ToString());
                        budgetEntry.id = long.Parse(grdAccounts[row, "IDBUDGET"].ToString());
                        budgetEntry.idDept = idDept;
                        budgetEntry.yearlyAmount = decimal.Parse(grdAccounts[row, "YEARLYAMOUNT"].ToString());
                        updateEntries.Add(budgetEntry);
                    }
                }
                else if ((long)grdAccounts.GetData(row, "FLAG") == 0)
                {
                    if ((decimal)grdAccounts.GetData(row, "YEARLYAMOUNT") != 0)
                    {
                        newEntry = new BudgetTable();
                        newEntry.year = year;
                        newEntry.idCoa = long.Parse(grdAccounts[row, "IDCOA"].ToString());
                        // For a FLAG 0 row IDBUDGET was written as 0 by displayBudget, so new
                        // entries carry id 0.
                        newEntry.id = long.Parse(grdAccounts[row, "IDBUDGET"].ToString());
                        newEntry.idDept = idDept;
                        newEntry.yearlyAmount = decimal.Parse(grdAccounts[row, "YEARLYAMOUNT"].ToString());
                        newEntries.Add(newEntry);
                    }
                }
            }
        }

        private decimal GetBudgetAmount(long idCoa, int year, long idDept)
        {
            int _year = year;
            long _idCoa = idCoa;
            long _idDept = idDept;
            BudgetTable budget = null;
            decimal yearlyAmount = 0;

            // Only entries with a non-zero amount count, so a stored zero reads as no budget and
            // its row gets FLAG 0. With no departments the department id is not compared, and the
            // first entry for the year and account wins.
            if (depts.Count == 0)
            {
                budget = budgetEntries.Find(i => i.year == _year && i.idCoa == _idCoa && i.yearlyAmount != 0);
            }
            else
            {
                // -1 stands for "Main Departments" and is looked up as department 0, matching the
                // id getDataFromGrid saves under.
                if (_idDept == -1)
                {
                    budget = budgetEntries.Find(i => i.year == _year && i.idCoa == _idCoa && i.idDept == 0 && i.yearlyAmount != 0);
                }
                else
                {
                    budget = budgetEntries.Find(i => i.year == _year && i.idCoa == _idCoa && i.idDept == _idDept && i.yearlyAmount != 0);
                }
            }
     
            if (budget != null)
            {
                idBudget = budget.id;
                yearlyAmount = budget.yearlyAmount;
            }
            else
                idBudget = 0;

            return yearlyAmount;
        }

        private decimal getBudgetAmount(long idCoa, int year, long idDept)
        {
            int _year = year;
            long _idCoa = idCoa;
            long _idDept = idDept;
            BudgetTable budget = null;
            decimal yearlyAmount = 0;

            // Department 0 means "all": with departments it sums every department's amount for the
            // account and year, and idBudget ends as 0 because no single entry is picked. -2 reads
            // the department 0 entry alone.
            if (_idDept == 0)
            {
                if (depts.Count == 0)
                {
                    budget = budgetEntries.Find(i => i.year == _year && i.idCoa == _idCoa && i.idDept == 0 && i.yearlyAmount != 0);
                }
                else
                {
                    yearlyAmount = budgetEntries.FindAll(i => i.year == _year && i.idCoa == _idCoa && i.yearlyAmount != 0).Sum(i => i.yearlyAmount);
                }
            }
            else if (_idDept == -2)
            {
                budget = budgetEntries.Find(i => i.year == _year && i.idCoa == _idCoa && i.idDept == 0 && i.yearlyAmount != 0);
            }
            else
            {
                budget = budgetEntries.Find(i => i.year == _year && i.idCoa == _idCoa && i.idDept == _idDept && i.yearlyAmount != 0);
            }

            if (budget != null)
            {
                idBudget = budget.id;
                yearlyAmount = budget.yearlyAmount;
            }
            else
                idBudget = 0;

            return yearlyAmount;
        }

        private bool validateInput()
        {
            AlneRel ameUtil = new AlneRel();

            // The expiration check runs first; when checkExpirationDate returns true for the
            // selected year, nothing further is checked.
            if (cmbYear.Text != string.Empty)
            {
                if (ameUtil.checkExpirationDate(int.Parse(cmbYear.Text)))
                {
                    MessageBox.Show("Cannot add Budgets. Verify Application Expiration Date.", "Set Yearly Budgets", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbYear.Focus();
                    return false;
                }
            }

            if (cmbYear.Text == string.Empty)
            {
                MessageBox.Show("Please select one valid year.", "Set Yearly Budgets", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbYear.Focus();
                return false;
            }
            else
            {
                // With departments present the combo text must be non-empty and equal to some
                // departmentID in depts, the inserted "Main Departments" entry included.
                if (depts.Count > 0)
                {
                    if (cmbDept.Text == string.Empty)
                    {
                        MessageBox.Show("Please select one valid department.", "Set Yearly Budgets", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return false;
                    }

                    if (!deptEntryFound(cmbDept.Text))
                    {
                        MessageBox.Show("You MUST select a valid department.", "Set Yearly Budgets", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();

                        return false;
                    }
                }

                return true;
            }
        }

        private long GetIdDept()
        {
            // Compares the literal text; any other text is looked up by departmentID, and 0 is
            // returned when no department matches.
            if (cmbDept.Text.Equals("Main Departments"))
            {
                return -1;
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                if(dept != null)
                    return dept.id;

                return 0;
            }
        }

        private long getIdDept()
        {
            // Mapping used with getBudgetAmount: empty or "ALL" gives 0 (sum over departments),
            // the main entry gives -2, otherwise the department id, or 0 when not found.
            if (cmbDept.Text == string.Empty || cmbDept.Text == "ALL")
            {
                return 0;
            }
            else if(cmbDept.Text.Equals("Main Departments"))
            {
                return -2;
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
                if (dept != null)
                    return dept.id;

                return 0;
            }
        }

        private void displayBudget()
        {
            int rowPos = 1;
            decimal Amount = 0;

            // Redraw is turned off while rows are filled so the grid repaints once at the end.
            grdAccounts.Redraw = false;

            foreach (ChartOfAccountsTable coa in coas)
            {
                // Rows are added only while the grid has no more rows than accounts, so the first
                // call grows it to the header plus one row per account and later calls overwrite
                // those rows. With 3 accounts the count goes 1, 2, 3, 4, and a second call adds
                // none.
                if (!(grdAccounts.Rows.Count > coas.Count))
                    grdAccounts.Rows.Add();

                grdAccounts[rowPos, "ACCOUNTNUMBER"] = coa.accountNumber;
                grdAccounts[rowPos, "ACCOUNTNAME"] = coa.accountName;
                grdAccounts[rowPos, "IDCOA"] = coa.id;

                // The year and department are read from the combos again for each row, and
                // idBudget must be read straight after this call.
                Amount = GetBudgetAmount(coa.id, int.Parse(cmbYear.Text), GetIdDept());

                grdAccounts[rowPos, "IDBUDGET"] = idBudget;
                // FLAG marks the rows whose budget is already in the database (see getDataFromGrid).
                grdAccounts[rowPos, "FLAG"] = (idBudget != 0 ? 1 : 0);
                grdAccounts[rowPos, "YEARLYAMOUNT"] = Amount;

                rowPos++;
            }

            grdAccounts.Redraw = true;

            if (coas.Count != 0)
            {
                // Puts the cursor on column 3 of the first account row, the column the cell-enter
                // styling highlights.
                grdAccounts.Select(1, 3);
                grdAccounts.Focus();
            }
        }

        private void saveBudgetForm()
        {
            createBudgetEntries();

            // Sends inserts, then updates, then deletes, skipping any empty list, and closes the
            // form afterwards, so the next opening reloads the budgets.
            if(newEntries.Count>0)
                glc.saveBudget(newEntries);

            if(updateEntries.Count>0)
                glc.updateBudget(updateEntries);

            if(deleteEntries.Count>0)
                glc.deleteBudget(deleteEntries);

            MessageBox.Show("Yearly budgets saved successfully.", "Set Yearly Budgets", MessageBoxButtons.OK, MessageBoxIcon.Information);
            this.Close();
        }

        private void resetHandler()
        {
            // Only the grid values change; nothing is written until Save, where loaded rows now at
            // zero become deletes.
            for (int row = 1; row < grdAccounts.Rows.Count; row++)
            {
                grdAccounts[row, "YEARLYAMOUNT"] = 0;
            }

            grdAccounts.Refresh();
        }

        private void btnReset_Click(object sender, EventArgs e)
        {
            if (validateInput())
            {
                DialogResult result = MessageBox.Show("This action will reset quarterly budget entries back to zero. Are you sure you want to execute this statement?", "Set Yearly Budgets", MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (result == System.Windows.Forms.DialogResult.Yes)
                {
                    resetHandler();
                }
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // A single row is only the header, meaning no accounts were loaded, so there is
            // nothing to save.
            if (grdAccounts.Rows.Count == 1)
                return;

            if (validateInput())
                saveBudgetForm();
        }

        private List<ReportBudgetTable> setDataForPrint()
        {
            List<ReportBudgetTable> budgets = new List<ReportBudgetTable>();
            ReportBudgetTable rbt = null;
            string dept = string.Empty;

            // Builds one department caption shared by every report row; with no departments and
            // text other than these two, the caption stays empty.
            if (cmbDept.Text == "ALL")
            {
                dept = "ALL DEPARTMENTS";
            }
            else if(cmbDept.Text == "Main Departments")
            { 
                dept = "MAIN DEPARTMENTS";
            }
            else
            {
                if(depts.Count != 0)
                    dept = "("+ cmbDept.Text + ") " + depts.Find(i => i.departmentID == cmbDept.Text).departmentName + " DEPARTMENT";
            }

            for (int row = 1; row < grdAccounts.Rows.Count; row++)
            { 
                rbt = new ReportBudgetTable();
                rbt.yearBudget = cmbYear.Text;
                // accountType receives the account number as well.
                rbt.accountType = grdAccounts[row, "ACCOUNTNUMBER"].ToString();
                rbt.accountNumber = grdAccounts[row, "ACCOUNTNUMBER"].ToString();
                rbt.description = "" + grdAccounts[row, "ACCOUNTNAME"].ToString();
                rbt.yearlyAmount = decimal.Parse(grdAccounts[row, "YEARLYAMOUNT"].ToString());
                rbt.dept = dept;
                // Rounded to whole units with thousands separators; for example 1234567.8 becomes
                // "1,234,568".
                rbt.yearlyAmountStr = rbt.yearlyAmount.ToString("#,##0");
                budgets.Add(rbt);
            }

            return budgets;
        }

        private bool deptEntryFound(string dept)
        {
            // An empty name counts as found here, but validateInput already rejects an empty
            // department before calling this.
            if (dept.Equals(String.Empty))
                return true;

            MainDepartmentsTable dpt = depts.Find(i => i.departmentID == dept);

            if (dpt == null)
                return false;
            else
                return true;
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // gcoas is the group list loaded at start, so this test does not look at the grid
            // rows.
            if (gcoas.Count == 0)
            {
                MessageBox.Show("No data to display.", "Set Yearly Budgets", MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            else
            {
                if (!validateInput())
                    return;

                List<ReportBudgetTable> budgets = setDataForPrint();
                // The report rows are handed to frmReportBudget's constructor; nothing else is
                // done with the form here.
                frmReportBudget frmReport = new frmReportBudget(budgets);
            }
        }

        private void cmbYear_KeyPress(object sender, KeyPressEventArgs e)
        {
            // On Enter the key is marked handled and the grid is rebuilt for the typed year, but
            // only after validation passes.
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                if (validateInput())
                {
                    e.Handled = true;
                    displayBudget();
                }
            }
        }

        private void cmbYear_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if(validateInput())
                displayBudget();
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                if (validateInput())
                {
                    // Reloads and rebinds the department list before refilling the grid for the
                    // chosen department.
                    initCmbDept();
                    e.Handled = true;
                    displayBudget();
                }
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (validateInput())
            {
                // The grid is refilled first and the label after it, both from the committed combo
                // text.
                displayBudget();
                setLblDeptInfo();
            }
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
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

        private void colorBackground_Leave(object sender, EventArgs e)
        {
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

        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            // Rebinds the department list each time the combo is clicked, just before its
            // drop-down opens.
            initCmbDept();
        }
    }
}
