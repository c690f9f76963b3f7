/*
 * Lets the user view and edit one budget amount per account for a chosen year, month and
 * department, then save the changes. The constructor loads group accounts, accounts, budget rows
 * and departments through the controller, fills the year, month and department combos, and then
 * fills the grid. Each grid row keeps a hidden budget id; GetBudgetAmount writes that id into the
 * shared idBudget field, and displayBudget must read it right after each call. On save,
 * getDataFromGrid sorts rows into insert, update and delete lists by comparing the hidden id with
 * the amount, and the controller stores them. Changing a combo validates the input again and
 * refills the grid.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmSetMonthlyBudgets : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Controller through which every load and save in this form passes.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Every budget row, loaded once in initData and only read afterwards; all lookups filter
        /// this list in memory. It stays null when there are no group accounts.
        /// </summary>
        private List<BudgetTable> budgetEntries;
        /// <summary>
        /// Accounts shown in the grid, one row per account, in list order.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        private List<GLGroupChartOfAccountsTable> gcoas;
        /// <summary>
        /// Departments from the controller, with the entry whose ID is "Z" removed and a synthetic
        /// "OTODO" entry inserted at index 0 when any remain.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Side result of GetBudgetAmount: the id of the matched budget row, or 0 when none
        /// matched.
        /// </summary>
        private long idBudget;
        /// <summary>
        /// The three change lists are rebuilt from the grid by getDataFromGrid on each save.
        /// </summary>
        private List<BudgetTable> updateEntries;
        private List<BudgetTable> newEntries;
        private List<BudgetTable> deleteEntries;

        public frmSetMonthlyBudgets()
        {
            glc = new GLController();
            budgetEntries = null;
            coas = null;
            gcoas = null;
            depts = null;
            idBudget = 0;
            updateEntries = null;
            newEntries = null;
            deleteEntries = null;

            // Must run before initData, which binds the combos and hides controls that only exist
            // after this call.
            InitializeComponent();

            initData();
            initFrmControls();
            // Reads the year and month combo text, so it has to follow initData, which fills those
            // combos.
            displayBudget();
        }

        private void initData()
        {
            gcoas = glc.populateGroupChartOfAccounts();
            // With no group accounts, coas becomes an empty list, so displayBudget adds no rows.
            // budgetEntries and depts stay null, and the combos stay unbound.
            if (gcoas.Count == 0)
            {
                MessageBox.Show("No hay cuentas disponibles.\nPor favor, coloque éste registro en cero.", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                coas = new List<ChartOfAccountsTable>();
                return;
            }

            // Reads fixed positions 6 and 11 of the group list. A non-empty group list with fewer
            // than twelve entries throws ArgumentOutOfRangeException here.
            coas = glc.populateChartOfAccounts(gcoas[6].headerAccount, gcoas[11].totalAccount);
            budgetEntries = glc.populateBudget();
            // Replaces depts, so it must come before the depts.Count checks below.
            initCmbDept();
            if (depts.Count > 0)
                cmbDept.SelectedIndex = 0;
            else if (depts.Count == 0)
            {
                // With no departments the picker is hidden. GetBudgetAmount then matches rows
                // without regard to department.
                lblDeptEndOfMonth.Visible = false;
                cmbDept.Visible = false;
            }
            initCmbYears();
            initCmbMonth();
            // Reads cmbDept.Text, so the department combo must already be bound and selected.
            setLblDeptInfo();
        }

        private void setLblDeptInfo()
        {
            // The combo displays departmentID, so Text is the ID. "OTODO" is the synthetic
            // all-departments entry from initCmbDept. Both branches enable editing, save and reset
            // in the same way; only the label text differs.
            if (cmbDept.Text == "OTODO")
            {
                lblDeptInfo.Text = "Todos los Departamentos Registrados";
                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
                btnReset.Enabled = true;
            }
            else
            {
                // Looks the displayed ID up in depts. Text that matches no department clears the
                // label.
                MainDepartmentsTable accountB = depts.Find(delegate(MainDepartmentsTable i) { return i.departmentID == cmbDept.Text; });

                if (accountB != null) lblDeptInfo.Text = "Departamento: " + accountB.departmentName;
                else lblDeptInfo.Text = string.Empty;

                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
                btnReset.Enabled = true;
            }
        }

        /*************** Color background on grids for edited cells ***************/

        private void initFrmControls()
        {
            initGrid();
            initStyles();
        }

        private void initGrid()
        {
            grdAccounts.Renderer = new GridRendererOffice2007Blue { Highlight = Color.BlanchedAlmond };
            // Replaces the Row selection mode set in InitializeComponent, because initFrmControls
            // runs after it.
            grdAccounts.SelectionMode = SelectionModeEnum.ListBox;
            grdAccounts.ShowCursor = true;
            // Keeps the column widths that the designer loads from resources.
            grdAccounts.AutoResize = false;
        }

        private void initStyles()
        {
            // Registers the named styles that the EnterCell and LeaveCell handlers apply by name.
            // The styles must exist before a row can be entered, which happens once displayBudget
            // selects a cell.
            setStylesCellEnter(grdAccounts);
            setStylesCellLeave(grdAccounts);
        }

        private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle csCellStyle = grid.Styles.Add("CellStyleEnter");
            csCellStyle.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle csCellStyle = grid.Styles.Add("CellStyleLeave");
            csCellStyle.BackColor = Color.White;
        }

        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Only column 3 of the entered row is tinted. The solid focus rectangle shows only
            // while the cursor is in that column.
            grid.SetCellStyle(grid.Row, 3, "CellStyleEnter");

            if (grid.Col == 3)
            {
                grid.FocusRect = FocusRectEnum.Solid;
            }
            else
            {
                grid.FocusRect = FocusRectEnum.None;
            }
        }

        private void inactiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            // Row 0 is the fixed header row, so it is skipped. Leaving a data row sets its column
            // 3 back to white.
            if (grid.Row > 0)
            {
                grid.SetCellStyle(grid.Row, 3, "CellStyleLeave");

                if (grid.Col == 3)
                {
                    grid.FocusRect = FocusRectEnum.None;
                }
            }
        }

        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        private int getMonth(string month)
        {
            // Exact, case-sensitive match of a Spanish month name to 1–12. For example, "Marzo"
            // gives 3, while "marzo" or any other text gives 0, which validateInput rejects.
            if (month.Equals("Enero")) return 1;
            else if (month.Equals("Febrero")) return 2;
            else if (month.Equals("Marzo")) return 3;
            else if (month.Equals("Abril")) return 4;
            else if (month.Equals("Mayo")) return 5;
            else if (month.Equals("Junio")) return 6;
            else if (month.Equals("Julio")) return 7;
            else if (month.Equals("Agosto")) return 8;
            else if (month.Equals("Septiembre")) return 9;
            else if (month.Equals("Octubre")) return 10;
            else if (month.Equals("Noviembre")) return 11;
            else if (month.Equals("Diciembre")) return 12;
            else return 0;
        }

        /*************** Initialize Form ***************/
        private List<string> buildMonthList()
        {
            // The order matches getMonth, so list index + 1 equals the month number.
            List<string> months = new List<string>();
            months.Add("Enero");
            months.Add("Febrero");
            months.Add("Marzo");
            months.Add("Abril");
            months.Add("Mayo");
            months.Add("Junio");
            months.Add("Julio");
            months.Add("Agosto");
            months.Add("Septiembre");
            months.Add("Octubre");
            months.Add("Noviembre");
            months.Add("Diciembre");

            return months;
        }

        private void initCmbMonth()
        {
            cmbMonth.DataSource = buildMonthList().ToArray();
            // Selects the first month by default.
            cmbMonth.SelectedIndex = 0;
            // initData calls this after initCmbDept, so this width of 150 replaces the computed
            // department drop-down width until initCmbDept runs again.
            cmbDept.DropDownWidth = 150;
        }

        private void initCmbDept()
        {
            MainDepartmentsTable deptSelect = null;
            // Reloads from the controller on every call. Mouse down and Enter in the department
            // combo both call this, so the list follows current data.
            depts = glc.populateMainDepartments();

            //Special Case
            depts = deptSpecialCase(depts);

            // Returns before binding when no departments are left, so the combo keeps whatever
            // source it had before.
            if (depts.Count == 0) return;

            // The synthetic first entry that stands for all departments. Its id is left at its
            // default value.
            deptSelect = new MainDepartmentsTable();
            deptSelect.departmentID = "OTODO";
            deptSelect.departmentName = "-- Todos los Departamentos --";
            depts.Insert(0, deptSelect);

            cmbDept.DataSource = depts;
            // Hides the id column so that only the ID and name show in the drop-down.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbDept.ValueMember = "departmentID";
            // Value and display are both departmentID, so cmbDept.Text holds the ID, not the name.
            // Every Text comparison in this form depends on that.
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            int DropDownWidth_Col0 = getDropDownWidthCol1(cmbDept, "departmentID");
            int DropDownWidth_Col1 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = DropDownWidth_Col0;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = DropDownWidth_Col1;

            // The drop-down is as wide as both measured columns added together.
            cmbDept.DropDownWidth = DropDownWidth_Col0 + DropDownWidth_Col1;
        }


        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Removes only the first entry whose ID is "Z". The list is changed in place and then
            // returned.
            int spEntry = departments.FindIndex(delegate(MainDepartmentsTable i) { return i.departmentID == "Z"; });

            if (spEntry != -1)
                departments.RemoveAt(spEntry);

            return departments;
        }

        /// <summary>
        /// Returns the pixel width of the widest rendered item text in the column, with a floor of
        /// 20 pixels. The variable decimalPlaces holds that width. For example, items 15, 42 and 30
        /// pixels wide give 42.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            String itemText = String.Empty;
            int decimalPlaces = 20;
            int itemTextWidth = 0;

            for (int i = 0; i < cmb.ListCount; ++i)
            {
                itemText = cmb.GetItemText(i, colName);
                itemTextWidth = TextRenderer.MeasureText(itemText, cmb.Font).Width;

                if (itemTextWidth > decimalPlaces)
                {
                    decimalPlaces = itemTextWidth;
                }
            }

            return decimalPlaces;
        }

        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            String itemText = String.Empty;
            int decimalPlaces = 20;
            int itemTextWidth = 0;

            for (int i = 0; i < cmb.ListCount; ++i)
            {
                itemText = cmb.GetItemText(i, colName);
                itemTextWidth = TextRenderer.MeasureText(itemText, cmb.Font).Width;

                if (itemTextWidth > decimalPlaces)
                {
                    decimalPlaces = itemTextWidth;
                }
            }

            // Same measurement as for the first column, plus the vertical scroll bar width so that
            // the text is not hidden behind the bar. For example, 42 pixels of text gives 42 +
            // VerticalScrollBarWidth.
            return decimalPlaces + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Uses the year of a shared expiration date, not today's year. That year is the upper end
        /// of the year list.
        /// </summary>
        private int GetCurrentYear()
        {
            int currentYear = 0;
            currentYear = VeltaTec.expirationDate.Value.Year;

            return currentYear;
        }

        /// <summary>
        /// Today's year, taken from the system clock.
        /// </summary>
        private int getCurrentYear()
        {
            DateTime myDateTime = DateTime.Today;
            int currentYear = myDateTime.Year;

            return currentYear;
        }

        /// <summary>
        /// Counts down from the expiration year to the lowest year reported by the controller. For
        /// example, a lowest year three below the upper year gives four entries, newest first. A
        /// lowest year of 0, or one above the upper year, gives an empty list.
        /// </summary>
        private List<string> buildYearList()
        {
            List<string> years = new List<string>();
            int entryYear = glc.getLowestYear();
            int currentYear = GetCurrentYear();

            if (entryYear != 0)
            {
                for (int year = currentYear; year >= entryYear; --year)
                {
                    years.Add(year.ToString());
                }
            }


            return years;
        }

        private void initCmbYears()
        {
            List<string> years = buildYearList();

            // With no years available, falls back to today's year.
            if (years.Count == 0)
            {
                DateTime myDateTime = DateTime.Today;
                years.Add(myDateTime.Year.ToString());
            }

            // A single year gets the year before it added, so the combo always has at least two
            // choices. For example, "N" becomes "N", "N-1".
            if (years.Count == 1)
            {
                int tmpEntry = Int32.Parse(years[0]);
                tmpEntry--;
                years.Add(tmpEntry.ToString());
            }

            cmbYear.DataSource = years.ToArray();
            // Index 0 is the newest year.
            cmbYear.SelectedIndex = 0;
        }

        /// <summary>
        /// Tints any given cell with the entry style, independent of the current cursor position.
        /// </summary>
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "CellStyleEnter");
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // The C1 combo tints its editor through EditorBackColor rather than BackColor.
            // Controls of any other type are left unchanged.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /*************** ColorBackGround of Text, ComboBox and DateTime ***************/
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closes without saving, so any unsaved grid edits are discarded.
            Close();
        }
        /******************** Populate Budget Form ******************/
        private decimal GetBudgetAmount(long idCoa, int year, int month, long idDept)
        {
            BudgetTable entry = null;
            decimal amount = new decimal();

            if (depts.Count == 0)
            {
                entry = budgetEntries.Find(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.month == month && i.monthlyAmount != 0); });
            }
            else
            {
                if (idDept == -1)
                {
                    entry = budgetEntries.Find(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.idDept == 0 && i.month == month && i.monthlyAmount != 0); });
                }
                else
                {
                    entry = budgetEntries.Find(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.idDept == idDept && i.month == month && i.monthlyAmount != 0); });
                }
            }

            if (entry != null)
            {
                idBudget = entry.id;
                amount = entry.monthlyAmount;
            }
            else idBudget = 0;

            return amount;
        }

        /// <summary>
        /// Department 0 with departments loaded adds up every department's non-zero amounts and
        /// leaves idBudget at 0, because entry stays null. For example, 100 in one department and
        /// 250 in another gives 350. An idDept of -2 reads the department-0 row, and any other
        /// value reads that department's row.
        /// </summary>
        private decimal getBudgetAmount(long idCoa, int year, int month, long idDept)
        {
            BudgetTable entry = null;
            decimal amount = new decimal();

            if (idDept == 0)
            {
                if (depts.Count == 0)
                {
                    entry = budgetEntries.Find(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.idDept == 0 && i.month == month && i.monthlyAmount != 0); });
                }
                else
                {
                    amount = budgetEntries.FindAll(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.month == month && i.monthlyAmount != 0); }).Sum(i => i.monthlyAmount);
                }
            }
            else if (idDept == -2)
            {
                entry = budgetEntries.Find(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.idDept == 0 && i.month == month && i.monthlyAmount != 0); });
            }
            else
            {
                entry = budgetEntries.Find(delegate(BudgetTable i) { return (i.year == year && i.idCoa == idCoa && i.idDept == idDept && i.month == month && i.monthlyAmount != 0); });
            }

            if (entry != null)
            {
                idBudget = entry.id;
                amount = entry.monthlyAmount;
            }
            else idBudget = 0;

            return amount;
        }

        private void displayBudget()
        {
            // Row 0 is the header, so data starts at row 1.
            int row = 1;
            decimal amount = new decimal();
            // Painting is switched off while rows are filled and switched back on at the end.
            grdAccounts.Redraw = false;

            foreach (ChartOfAccountsTable account in coas)
            {
                // The grid needs coas.Count + 1 rows including the header, so a row is added only
                // while it is short. For example, with five accounts the first call grows the grid
                // from 1 to 6 rows, and later calls reuse those rows.
                if (grdAccounts.Rows.Count <= coas.Count)
                    grdAccounts.Rows.Add();

                grdAccounts[row, "accountActive"] = account.accountActive ? "Activo" : "Inactivo";
                grdAccounts[row, "accountNumber"] = account.accountNumber;
                grdAccounts[row, "accountDescription"] = account.accountName;
                grdAccounts[row, "idAccount"] = account.id;

                amount = GetBudgetAmount(account.id, Int32.Parse(cmbYear.Text), getMonth(cmbMonth.Text), GetIdDept());

                // Must be read right after GetBudgetAmount, because the next account's lookup
                // overwrites idBudget.
                grdAccounts[row, "idBudget"] = idBudget;
                grdAccounts[row, "balance"] = amount;

                row++;
            }

            grdAccounts.Redraw = true;

            if (coas.Count != 0)
            {
                // Puts the cursor on the first account's column 3 so that the user can type the
                // first amount.
                grdAccounts.Select(1, 3);
                grdAccounts.Focus();
            }
        }

        /******************** Insert Data Into Database: SAVE ******************/
        private void createBudgetEntries()
        {
            getDataFromGrid();
        }

        private bool validateInput()
        {
            // When the check reports true for the selected year, the licence-expired message is
            // shown and validation stops before any other check.
            AlneRel amu = new AlneRel();

            if (cmbYear.Text != String.Empty)
            {
                if (amu.checkExpirationDate(int.Parse(cmbYear.Text)))
                {
                    MessageBox.Show("Su licencia ha Expirado.", "AME GL 2007 (TM)", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    cmbYear.Focus();
                    return false;
                }
            }

            // Checks run in order: year, month, month name, then department. The first failure
            // shows its message, focuses its combo and returns false.
            if (cmbYear.Text == String.Empty)
            {
                MessageBox.Show("Falta Seleccionar el Año.\nRevise por Favor.", "AME GL 2007 (TM)", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                cmbYear.Focus();
                return false;
            }
            else if (cmbMonth.Text == String.Empty)
            {
                MessageBox.Show("Falta Seleccionar el Mes.\nRevise por Favor.", "AME GL 2007 (TM)", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                cmbMonth.Focus();
                return false;
            }
            else if (getMonth(cmbMonth.Text) == 0)
            {
                MessageBox.Show("No Está Bien Especificado el Mes.\nRevise por Favor.", "AME GL 2007 (TM)", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                cmbMonth.Focus();
                return false;
            }

            // The department is checked only when departments exist. Text must be non-empty and
            // must equal some departmentID, and the synthetic "OTODO" entry counts as one.
            if (depts.Count > 0)
            {
                if (cmbDept.Text == String.Empty)
                {
                    MessageBox.Show("Falta Seleccionar el Departamento.\nRevise por Favor.", "AME GL 2007 (TM)", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    cmbDept.Focus();
                    return false;
                }
                else if (!deptEntryFound(cmbDept.Text))
                {
                    MessageBox.Show("No Está Bien Especificado Este Departamento.\nRevise por Favor.", "AME GL 2007 (TM)", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    cmbDept.Focus();
                    return false;
                }
            }

            return true;
        }

        private long GetIdDept()
        {
            // Returns -1 only for the all-departments display name. Because the combo shows IDs,
            // the "OTODO" entry is instead found by the lookup below and gives the id it was
            // created with. Text matching no department gives 0.
            if (cmbDept.Text.Equals("-- Todos los Departamentos --"))
            {
                return -1;
            }
            else
            {
                MainDepartmentsTable accounts = depts.Find(delegate(MainDepartmentsTable i) { return i.departmentID == cmbDept.Text; });

                if (accounts != null) return accounts.id;
                else return 0;
            }
        }

        private long getIdDept()
        {
            // Empty text or "* Independientes *" gives 0, and "OTODO" gives -2. Any other text
            // gives the matching department's id, or 0 when none matches.
            if (cmbDept.Text == String.Empty || cmbDept.Text == "* Independientes *")
            {
                return 0;
            }
            else if (cmbDept.Text.Equals("OTODO"))
            {
                return -2;
            }
            else
            {
                MainDepartmentsTable account = depts.Find(delegate(MainDepartmentsTable i) { return i.departmentID == cmbDept.Text; });

                if (account != null) return account.id;
                else return 0;
            }
        }

        private void getDataFromGrid()
        {
            updateEntries = new List<BudgetTable>();
            deleteEntries = new List<BudgetTable>();
            newEntries = new List<BudgetTable>();
            BudgetTable upentry = null;
            BudgetTable deentry = null;
            BudgetTable nentry = null;
            int year = Int32.Parse(cmbYear.Text);
            int month = getMonth(cmbMonth.Text);
            // This is the department that every saved row of this save is stored under.
            long idDept = GetIdDept();

            // Maps -1 to 0, so amounts entered for all departments are stored under department 0,
            // the same rows that GetBudgetAmount reads back for -1.
            if (idDept == -1) idDept = 0;

            for (int row = 1; row < grdAccounts.Rows.Count; row++)
            {
                // The casts unbox the cell values. displayBudget stores idBudget as long and the
                // amount as decimal. A stored row with a zero amount is deleted; a stored row with
                // a non-zero amount is updated.
                if ((long)grdAccounts.GetData(row, "idBudget") != 0) //These are entries on the database.
                {
                    if ((decimal)grdAccounts.GetData(row, "balance") == 0) //The value of the amount is zero, so the entrie should be erased.
                    {
                        deentry = new BudgetTable();
                        deentry.id = long.Parse(grdAccounts[row, "idBudget"].ToString());
                        this.deleteEntries.Add(deentry);
                    }
                    else
                    {
                        upentry = new BudgetTable();
                        upentry.year = year;
                        upentry.idCoa = long.Parse(grdAccounts[row, "idAccount"].ToString());
                        upentry.id = long.Parse(grdAccounts[row, "idBudget"].ToString());
                        upentry.idDept = idDept;
                        upentry.month = month;
                        upentry.monthlyAmount = decimal.Parse(grdAccounts[row, "balance"].ToString());
                        this.updateEntries.Add(upentry);
                    }
                }
                else if ((long)grdAccounts.GetData(row, "idBudget") == 0) //These are not yet entries on the database.
                {
                    if ((decimal)grdAccounts.GetData(row, "balance") != 0)
                    {
                        nentry = new BudgetTable();
                        nentry.year = year;
                        nentry.idCoa = long.Parse(grdAccounts[row, "idAccount"].ToString());
                        // The id is 0 here, because this branch handles only rows with idBudget 0.
                        nentry.id = long.Parse(grdAccounts[row, "idBudget"].ToString());
                        nentry.idDept = idDept;
                        nentry.month = month;
                        nentry.monthlyAmount = decimal.Parse(grdAccounts[row, "balance"].ToString());
                        this.newEntries.Add(nentry);
                    }
                }
            }
        }

        private void saveBudgetForm()
        {
            // Rebuilds the three lists from the grid. Each list is then sent only when it is
            // non-empty, in the order inserts, updates, deletes.
            createBudgetEntries();

            if (newEntries.Count > 0)
                glc.saveBudget(newEntries);

            if (updateEntries.Count > 0)
                glc.updateBudget(updateEntries);

            if (deleteEntries.Count > 0)
                glc.deleteBudget(deleteEntries);

            // Shows the success message and closes the form once the three calls return.
            MessageBox.Show("Operación Exitosa.", "Pantalla de Administración de Presupuestos", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            Close();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // A grid with only the header row has no accounts, so there is nothing to save.
            if (grdAccounts.Rows.Count == 1)
                return;

            if (validateInput())
                saveBudgetForm();
        }

        private void resetHandler()
        {
            // Sets every amount in the grid to zero. Nothing is written until Save, when rows that
            // have a stored id become deletes.
            for (int row = 1; row < grdAccounts.Rows.Count; row++)
            {
                grdAccounts[row, "balance"] = 0;
            }
            grdAccounts.Refresh();
        }

        private void btnReset_Click(object sender, EventArgs e)
        {
            if (validateInput())
            {
                DialogResult opt = MessageBox.Show("Desea Borrar el Presupuesto por Completo\nPara este Periodo?", "Aviso", MessageBoxButtons.YesNo, MessageBoxIcon.Question); ;

                if (opt == DialogResult.Yes)
                {
                    resetHandler();
                }
            }
        }

        private List<ReportBudgetTable> setDataForPrint()
        {
            List<ReportBudgetTable> entries = new List<ReportBudgetTable>();
            ReportBudgetTable entry = null;
            string dept = String.Empty;

            // Builds the department caption for the report. A department's caption is "ID : name",
            // with the name looked up by ID.
            if (cmbDept.Text == "* Independientes *")
            {
                dept = "Independientes";
            }
            else if (cmbDept.Text == "-- Todos los Departamentos --")
            {
                dept = "Todos los Departamentos";
            }
            else
            {
                if (depts.Count != 0)
                    dept = cmbDept.Text + " : " + depts.Find(delegate(MainDepartmentsTable i) { return i.departmentID == cmbDept.Text; }).departmentName;
            }

            // One report row per grid row, all carrying the same year, month and department
            // caption.
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                entry = new ReportBudgetTable();
                entry.yearBudget = cmbYear.Text;
                entry.monthBudget = cmbMonth.Text;
                entry.dept = dept;
                entry.accountType = grdAccounts[i, "accountActive"].ToString();
                entry.accountNumber = grdAccounts[i, "accountNumber"].ToString();
                // Indents the description by five spaces.
                entry.description = "     " + grdAccounts[i, "accountDescription"].ToString();
                entry.monthlyAmount = decimal.Parse(grdAccounts[i, "balance"].ToString());
                // "C" formats the amount as currency for the current culture.
                entry.monthlyAmountStr = entry.monthlyAmount.ToString("C");

                entries.Add(entry);
            }

            return entries;
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // With no group accounts the grid is empty, so printing stops here.
            if (gcoas.Count == 0)
            {
                MessageBox.Show("No hay cuentas disponibles.", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                return;
            }
            if (!validateInput()) return;

            List<ReportBudgetTable> entries = setDataForPrint();
            // Hands the report rows to a new frmReportBudget.
            frmReportBudget rptChartAccounts = new frmReportBudget(entries);
        }

        /******************** Events ******************/

        private void cmbYear_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is Enter. The key is marked handled only when validation passes.
            if (e.KeyChar == (char)13)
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
            if (validateInput())
                displayBudget();
        }

        private void cmbMonth_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                if (validateInput())
                {
                    e.Handled = true;
                    displayBudget();
                }
            }
        }

        private void cmbMonth_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (validateInput())
                displayBudget();
        }

        private bool deptEntryFound(string dept)
        {
            // Empty text counts as found. Any other text is found only when a department with
            // exactly that ID exists.
            MainDepartmentsTable entry = null;

            if (dept.Equals(String.Empty)) return true;

            entry = depts.Find(delegate(MainDepartmentsTable i) { return i.departmentID == dept; });

            if (entry == null) return false;
            else return true;
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter in the department combo also reloads the department list before refilling the
            // grid. Unlike a selection commit, this path does not update the department label.
            if (e.KeyChar == (char)13)
            {
                if (validateInput())
                {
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
                // Refills the grid first, then updates the department label for the new choice.
                displayBudget();
                setLblDeptInfo();
            }
        }

        /// <summary>
        /// Reloads the departments on every mouse down. This also resets the drop-down width
        /// computed in initCmbDept.
        /// </summary>
        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Disposes the designer component container along with the form.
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
        /// Builds the layout, loads the grid's column and style layout from resources, and wires
        /// the buttons, combo events and the grid's EnterCell and LeaveCell handlers. The close
        /// button is wired to btnCancel_Click. The grid starts with only its header row.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetMonthlyBudgets));
            this.btnReset = new C1.Win.C1Input.C1Button();
            this.btnPrint = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.lblMonth = new System.Windows.Forms.Label();
            this.cmbMonth = new C1.Win.C1List.C1Combo();
            this.cmbYear = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblDeptEndOfMonth = new System.Windows.Forms.Label();
            this.lblYearEndOfMonth = new System.Windows.Forms.Label();
            this.lbSetYearlyBudgets = new C1.Win.C1Input.C1Label();
            this.inputPanelSetBeginningOfYearBalances = new C1.Win.C1InputPanel.C1InputPanel();
            this.grdAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblDeptInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetYearlyBudgets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // btnReset
            // 
            this.btnReset.Location = new System.Drawing.Point(537, 164);
            this.btnReset.Name = "btnReset";
            this.btnReset.Size = new System.Drawing.Size(110, 35);
            this.btnReset.TabIndex = 72;
            this.btnReset.Text = "";
            this.btnReset.UseVisualStyleBackColor = true;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(537, 62);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(110, 35);
            this.btnPrint.TabIndex = 71;
            this.btnPrint.Text = "";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(537, 103);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 68;
            this.btnClose.Text = "";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(537, 21);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 67;
            this.btnSave.Text = "";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblMonth
            // 
            this.lblMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblMonth.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMonth.Location = new System.Drawing.Point(154, 36);
            this.lblMonth.Name = "lblMonth";
            this.lblMonth.Size = new System.Drawing.Size(59, 20);
            this.lblMonth.TabIndex = 80;
            this.lblMonth.Text = "";
            // 
            // cmbMonth
            // 
            this.cmbMonth.AddItemSeparator = ';';
            this.cmbMonth.AutoCompletion = true;
            this.cmbMonth.AutoSize = false;
            this.cmbMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbMonth.Caption = "";
            this.cmbMonth.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbMonth.ColumnHeaders = false;
            this.cmbMonth.ContentHeight = 16;
            this.cmbMonth.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbMonth.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbMonth.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbMonth.EditorBackColor = System.Drawing.Color.White;
            this.cmbMonth.EditorFont = new System.Drawing.Font("", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbMonth.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbMonth.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbMonth.Images"))));
            this.cmbMonth.Location = new System.Drawing.Point(213, 36);
            this.cmbMonth.MatchEntryTimeout = ((long)(2000));
            this.cmbMonth.MaxDropDownItems = ((short)(10));
            this.cmbMonth.MaxLength = 32767;
            this.cmbMonth.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbMonth.Name = "cmbMonth";
            this.cmbMonth.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbMonth.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbMonth.Size = new System.Drawing.Size(76, 20);
            this.cmbMonth.TabIndex = 79;
            this.cmbMonth.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbMonth.SelectionChangeCommitted += new System.EventHandler(this.cmbMonth_SelectionChangeCommitted);
            this.cmbMonth.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbMonth_KeyPress);
            this.cmbMonth.PropBag = resources.GetString("cmbMonth.PropBag");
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
            this.cmbYear.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbYear.EditorBackColor = System.Drawing.Color.White;
            this.cmbYear.EditorFont = new System.Drawing.Font("", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbYear.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbYear.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbYear.Images"))));
            this.cmbYear.Location = new System.Drawing.Point(63, 36);
            this.cmbYear.MatchEntryTimeout = ((long)(2000));
            this.cmbYear.MaxDropDownItems = ((short)(10));
            this.cmbYear.MaxLength = 32767;
            this.cmbYear.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbYear.Name = "cmbYear";
            this.cmbYear.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbYear.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbYear.Size = new System.Drawing.Size(76, 20);
            this.cmbYear.TabIndex = 78;
            this.cmbYear.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbYear.SelectionChangeCommitted += new System.EventHandler(this.cmbYear_SelectionChangeCommitted);
            this.cmbYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbYear_KeyPress);
            this.cmbYear.PropBag = resources.GetString("cmbYear.PropBag");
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
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(385, 36);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(76, 20);
            this.cmbDept.TabIndex = 77;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // lblDeptEndOfMonth
            // 
            this.lblDeptEndOfMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblDeptEndOfMonth.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptEndOfMonth.Location = new System.Drawing.Point(299, 36);
            this.lblDeptEndOfMonth.Name = "lblDeptEndOfMonth";
            this.lblDeptEndOfMonth.Size = new System.Drawing.Size(103, 20);
            this.lblDeptEndOfMonth.TabIndex = 76;
            this.lblDeptEndOfMonth.Text = "";
            // 
            // lblYearEndOfMonth
            // 
            this.lblYearEndOfMonth.BackColor = System.Drawing.Color.Transparent;
            this.lblYearEndOfMonth.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblYearEndOfMonth.Location = new System.Drawing.Point(27, 36);
            this.lblYearEndOfMonth.Name = "lblYearEndOfMonth";
            this.lblYearEndOfMonth.Size = new System.Drawing.Size(48, 20);
            this.lblYearEndOfMonth.TabIndex = 75;
            this.lblYearEndOfMonth.Text = "";
            // 
            // lbSetYearlyBudgets
            // 
            this.lbSetYearlyBudgets.BackColor = System.Drawing.Color.Transparent;
            this.lbSetYearlyBudgets.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lbSetYearlyBudgets.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lbSetYearlyBudgets.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbSetYearlyBudgets.ForeColor = System.Drawing.Color.Black;
            this.lbSetYearlyBudgets.Location = new System.Drawing.Point(23, 11);
            this.lbSetYearlyBudgets.Name = "lbSetYearlyBudgets";
            this.lbSetYearlyBudgets.Size = new System.Drawing.Size(176, 20);
            this.lbSetYearlyBudgets.TabIndex = 74;
            this.lbSetYearlyBudgets.Tag = null;
            this.lbSetYearlyBudgets.Text = "";
            this.lbSetYearlyBudgets.TextDetached = true;
            this.lbSetYearlyBudgets.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelSetBeginningOfYearBalances
            // 
            this.inputPanelSetBeginningOfYearBalances.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelSetBeginningOfYearBalances.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelSetBeginningOfYearBalances.BorderThickness = 1;
            this.inputPanelSetBeginningOfYearBalances.Font = new System.Drawing.Font("", 9F);
            this.inputPanelSetBeginningOfYearBalances.Location = new System.Drawing.Point(15, 23);
            this.inputPanelSetBeginningOfYearBalances.Name = "inputPanelSetBeginningOfYearBalances";
            this.inputPanelSetBeginningOfYearBalances.Size = new System.Drawing.Size(506, 54);
            this.inputPanelSetBeginningOfYearBalances.TabIndex = 73;
            this.inputPanelSetBeginningOfYearBalances.TabStop = false;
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
            this.grdAccounts.Font = new System.Drawing.Font("", 9F);
            this.grdAccounts.Location = new System.Drawing.Point(15, 103);
            this.grdAccounts.Name = "grdAccounts";
            this.grdAccounts.Rows.Count = 1;
            this.grdAccounts.Rows.DefaultSize = 20;
            this.grdAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdAccounts.Size = new System.Drawing.Size(506, 464);
            this.grdAccounts.StyleInfo = resources.GetString("grdAccounts.StyleInfo");
            this.grdAccounts.TabIndex = 81;
            this.grdAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdAccounts.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdAccounts.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            // 
            // lblDeptInfo
            // 
            this.lblDeptInfo.Font = new System.Drawing.Font("", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptInfo.ForeColor = System.Drawing.SystemColors.Highlight;
            this.lblDeptInfo.Location = new System.Drawing.Point(11, 80);
            this.lblDeptInfo.Name = "lblDeptInfo";
            this.lblDeptInfo.Size = new System.Drawing.Size(508, 20);
            this.lblDeptInfo.TabIndex = 82;
            this.lblDeptInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // frmSetMonthlyBudgets
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(664, 574);
            this.Controls.Add(this.lblDeptInfo);
            this.Controls.Add(this.lblMonth);
            this.Controls.Add(this.grdAccounts);
            this.Controls.Add(this.cmbMonth);
            this.Controls.Add(this.cmbYear);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblDeptEndOfMonth);
            this.Controls.Add(this.lblYearEndOfMonth);
            this.Controls.Add(this.lbSetYearlyBudgets);
            this.Controls.Add(this.inputPanelSetBeginningOfYearBalances);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.btnPrint);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnSave);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmSetMonthlyBudgets";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "";
            ((System.ComponentModel.ISupportInitialize)(this.cmbMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetYearlyBudgets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).EndInit();
            this.ResumeLayout(false);
        }

        private C1.Win.C1Input.C1Button btnReset;
        private C1.Win.C1Input.C1Button btnPrint;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;
        private System.Windows.Forms.Label lblMonth;
        private C1.Win.C1List.C1Combo cmbMonth;
        private C1.Win.C1List.C1Combo cmbYear;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblDeptEndOfMonth;
        private System.Windows.Forms.Label lblYearEndOfMonth;
        private C1.Win.C1Input.C1Label lbSetYearlyBudgets;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetBeginningOfYearBalances;
        /// <summary>
        /// The code reads and writes the grid's columns by these names: accountActive,
        /// accountNumber, accountDescription, idAccount, idBudget and balance.
        /// </summary>
        private C1.Win.C1FlexGrid.C1FlexGrid grdAccounts;
        private System.Windows.Forms.Label lblDeptInfo;
    }
}
