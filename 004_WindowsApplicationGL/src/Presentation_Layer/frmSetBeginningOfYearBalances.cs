/*
 * Form for viewing and editing general-ledger opening balances for one year and, optionally, one
 * department. The constructor loads all GL master rows, the chart of accounts and the department
 * list once. It then fills the year and department combos and writes one grid row per account,
 * looking up each row's balance and master id in the loaded rows. Year or department changes
 * rebuild the grid from the same in-memory data. Save sorts the grid rows into insert, update and
 * delete lists, sends them to GLController and closes the form. The idMaster field is how the
 * lookup hands each row's master id back to the grid fill, so those two steps must run back to
 * back.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Drawing;
using System.Linq;
using System.Xml.Serialization;
using System.IO;

using WindowsApplication_GL.Business_Layer;

using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The grid shows one data row per chart-of-accounts entry below a single header row, so data
    /// rows always start at index 1.
    /// </summary>
    public class frmSetBeginningOfYearBalances : C1RibbonForm
    {
        private GLController glc;

        /// <summary>
        /// Every GL master row, loaded once in initData; grid fills search this list rather than
        /// calling the controller again.
        /// </summary>
        private List<GLMasterTable> masterEntries;
        /// <summary>
        /// The grid gets one row per entry, in this list's order; the list is not reloaded while
        /// the form is open.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// When non-empty, holds the real departments plus the "All Departments" entry at the front
        /// and the no-department sentinel at the end; empty means the department combo is hidden.
        /// </summary>
        private List<MainDepartmentsTable> depts;

        /// <summary>
        /// These three lists are rebuilt from scratch by each getEntries call and only read by
        /// btnSave_Click right after.
        /// </summary>
        private List<GLMasterTable> updateEntries;
        private List<GLMasterTable> newEntries;
        private List<GLMasterTable> deleteEntries;

        /// <summary>
        /// Output of the opening-balance lookup: the id of the matched master row, or 0 when none
        /// matched; fillGrdAccounts copies it into the grid immediately after each lookup.
        /// </summary>
        private long idMaster;

        BankRecBalancesTable bankRecBalancesEntry;
        private System.ComponentModel.IContainer components;
        private C1.Win.C1List.C1Combo cmbYear;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnSave;
        private System.Windows.Forms.Label lblDeptEndOfMonth;
        private System.Windows.Forms.Label lblYearEndOfMonth;
        private C1.Win.C1Input.C1Label lbSetBeginningOfYear;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetBeginningOfYearBalances;
        private C1.Win.C1Input.C1Label lblTotalBalance;
        private C1FlexGrid grdAccounts;
        private C1.Win.C1Input.C1Label lblTotalBalanceAmount;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblDeptInfo;

        /// <summary>
        /// Order matters: controls must exist before initData binds the combos, and cmbYear must
        /// have a selection before fillGrdAccounts parses its text.
        /// </summary>
        public frmSetBeginningOfYearBalances()
        {
            glc = new GLController();
            masterEntries = null;
            coas = null;
            depts = null;
            updateEntries = null;
            newEntries = null;
            deleteEntries = null;
            idMaster = 0;

            bankRecBalancesEntry = new BankRecBalancesTable();
            components = null;

            InitializeComponent();
            

            initData();
            initFrmControls();

            fillGrdAccounts();
        }

        /// <summary>
        /// initCmbDept fills depts, so it must run before the count checks below.
        /// </summary>
        private void initData()
        {
            masterEntries = glc.populateGLMaster();
            coas = glc.populateChartOfAccounts();
            initCmbDept();
            // Index 0 is the "All Departments" entry, whose departmentID is empty, so the combo
            // text starts as "".
            if (depts.Count > 0)
                cmbDept.SelectedIndex = 0;
            else if (depts.Count == 0)
            {
                // No departments remain after the "0" entry is dropped, so the department picker
                // is hidden and lookups ignore departments.
                lblDeptEndOfMonth.Visible = false;
                cmbDept.Visible = false;
            }
            initCmbYears();
            setLblDeptInfo();
        }

        /// <summary>
        /// Returns null when the settings file does not exist; otherwise the deserialized contents.
        /// </summary>
        public BankRecBalancesTable GetBankRecBalanceXmlFileEntries()
        {
            BankRecBalancesTable rBerf = null;
            string file = VeltaTec.bankRecPath + "RecentSettingsGLBankRec.xml";
            if (System.IO.File.Exists(file))
            {
                rBerf = ReadGLBankRecBalanceXmlFile(file);
            }
            return rBerf;
        }

        /// <summary>
        /// The stream opens read-only with FileShare.Read, so other readers can open the file while
        /// it is being read.
        /// </summary>
        public BankRecBalancesTable ReadGLBankRecBalanceXmlFile(string fileName)
        {
            XmlSerializer serializer = new XmlSerializer(typeof(BankRecBalancesTable));
            FileStream fs = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            BankRecBalancesTable ret = (BankRecBalancesTable)serializer.Deserialize(fs);
            fs.Close();
            return ret;

        }

        // INIT FORM CONTROLS
        private void initFrmControls()
        {
            initGrid();


            initStyles();
        }

        private void initGrid()
        {
            // Supplies the highlight colour for the grid's selection.
            grdAccounts.Renderer = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue() { Highlight = Color.BlanchedAlmond };
            ((GridRendererOffice2007)grdAccounts.Renderer).Highlight = System.Drawing.Color.BlanchedAlmond;
            // Replaces the Row selection mode set in InitializeComponent.
            grdAccounts.SelectionMode = SelectionModeEnum.ListBox;
            grdAccounts.ShowCursor = true;
            grdAccounts.AutoResize = false;
        }

        /// <summary>
        /// Registers the named styles "cell" and "cellLeave" that the grid EnterCell and LeaveCell
        /// handlers later apply by name.
        /// </summary>
        private void initStyles()
        {
            setStylesCellEnter(grdAccounts);
            setStylesCellLeave(grdAccounts);

            
        }

        /// <summary>
        /// The list is newest-first, so index 0 selects the most recent year. If buildYearList
        /// returns only year N, N-1 is appended so the combo offers two years.
        /// </summary>
        private void initCmbYears()
        {
            List<string> years = buildYearList();
            if (years.Count == 1)
            {
                int addToTheList = int.Parse(years[0]);
                addToTheList--;
                years.Add(addToTheList.ToString());
            }
            cmbYear.DataSource = years.ToArray();
            cmbYear.SelectedIndex = 0;
        }

        // * ADDITIONAL FUNCTIONALITY
        private void SetLblDeptInfo()
        {
            if (cmbDept.Text == "Check Here For No Department Entry Sheet")
            {
                lblDeptInfo.Text = "^ No Dept entry sheet selected ^";
                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
            }
            else
            {
                MainDepartmentsTable entry = depts.Find(i => i.departmentID == cmbDept.Text);
                if (entry != null)
                    lblDeptInfo.Text = "^( " + entry.departmentName;
                else
                    lblDeptInfo.Text = string.Empty;

                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;           
            }
        }

        /// <summary>
        /// Three cases keyed on the combo text. "" is the All Departments entry. The sentinel text
        /// is the no-department entry and turns editing and saving off. Any other text shows the
        /// matching department's name, or blank if nothing matches.
        /// </summary>
        private void setLblDeptInfo()
        {
            if (cmbDept.Text == "")
            {
                lblDeptInfo.Text = "All Departments";
                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
            }
            else if (cmbDept.Text == "Check Here For No Department Entry Sheet")
            {
                lblDeptInfo.Text = "No Department Entry Sheet";
                grdAccounts.AllowEditing = false;
                btnSave.Enabled = false;
            }
            else
            {
                MainDepartmentsTable entry = depts.Find(i => i.departmentID == cmbDept.Text);
                if (entry != null)
                    lblDeptInfo.Text = "^( " + entry.departmentName;
                else
                    lblDeptInfo.Text = string.Empty;

                grdAccounts.AllowEditing = true;
                btnSave.Enabled = true;
            }
        }

        // * ADDITIONAL FUNCTIONALITY
        private void initCmbDept()
        {
            MainDepartmentsTable entry = null;
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // Returning here leaves the combo's previous DataSource in place and adds no sentinel
            // entries.
            if (depts.Count == 0)
                return;

            entry = new MainDepartmentsTable();
            entry.departmentID = "";
            entry.departmentName = "All Departments";
            // Empty departmentID makes this entry's combo text "", which setLblDeptInfo shows as
            // "All Departments".
            depts.Insert(0, entry);

            entry = new MainDepartmentsTable();
            // The sentinel's ID text is what GetIdDept, setLblDeptInfo and the others compare
            // against to detect the no-department choice.
            entry.departmentID = "Check Here For No Department Entry Sheet";
            entry.departmentName = "(No Dept)";
            depts.Add(entry);

            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false; // id
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General; // code
            // Value and display are both departmentID, so cmbDept.Text is always an ID; every
            // department lookup in this form matches on that.
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Widths are measured after binding because the helpers walk the combo's bound items.
            int w = getDropDownWidthCol1(cmbDept, "departmentID");
            int w2 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = w;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = w2;
            cmbDept.DropDownWidth = w + w2;
        }

        /// <summary>
        /// Removes only the first department whose ID is "0", changing the passed list in place and
        /// returning that same list.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => i.departmentID == "0");

            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Returns the widest measured item text in the column, never less than 20 pixels. With no
        /// items the result is 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string col = String.Empty;
            int w = 20;
            int actual_w = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string str = cmb.GetItemText(i, colName);
                actual_w = System.Windows.Forms.TextRenderer.MeasureText(str, cmb.Font).Width;

                if (actual_w > w)
                {
                    w = actual_w;
                }
            }
            return w;
        }

        /// <summary>
        /// Same measurement as the first column, plus the vertical scrollbar width so the last
        /// column stays visible when the list scrolls.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string col = String.Empty;
            int w = 20;
            int actual_w = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string str = cmb.GetItemText(i, colName);
                actual_w = System.Windows.Forms.TextRenderer.MeasureText(str, cmb.Font).Width;

                if (actual_w > w)
                {
                    w = actual_w;
                }
            }
            w += System.Windows.Forms.SystemInformation.VerticalScrollBarWidth;
            return w;
        }

        /// <summary>
        /// Picks the master row or sum for one account and year. With no departments, the first row
        /// for the account and year is used regardless of department. idDept 0 sums every non-zero
        /// balance across departments, e.g. rows of 100 and 50 give 150, and leaves idMaster at 0.
        /// -1 (no-department sentinel) reads the row stored with department 0; any other value
        /// matches that department exactly.
        /// </summary>
        private decimal GetOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            decimal bal = 0;

            if (depts.Count == 0)
            {
                entry = masterEntries.Find(i => (i.beginningYear == year && i.idChartOfAccounts == idCoa));
            }
            else
            {
                if (idDept == 0)
                {
                    // The sum path never sets entry, so idMaster ends as 0 for every row in this
                    // view.
                    bal = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
                }
                else if (idDept == -1)
                {
                    entry = masterEntries.Find(i => (i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0));
                }
                else
                {
                    entry = masterEntries.Find(i => (i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept));
                }
            }           

            // Reset to 0 when nothing matched, so a stale id from the previous account never
            // reaches the grid.
            if (entry != null)
            {
                idMaster = entry.id;
                bal = entry.openingBalance;
            }
            else
                idMaster = 0;

            return bal;
        }

        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            decimal bal = 0;

            if (idDept == 0)
            {
                if (depts.Count == 0)
                {
                    entry = masterEntries.Find(i => (i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0));
                }
                else
                {
                    bal = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
                }
            }
            else if (idDept == -2)
            {
                entry = masterEntries.Find(i => (i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0));
            }
            else
            {

                entry = masterEntries.Find(i => (i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0));
            }  

            if (entry != null)
            {
                idMaster = entry.id;
                bal = entry.openingBalance;
            }
            else
                idMaster = 0;

            return bal;
        }

        // * ADDITIONAL FUNCTIONALITY
        private Boolean validateInput()
        {
            AlneRel ameU = new AlneRel();
            if (cmbYear.Text != string.Empty)
            {
                // The year text goes through int.Parse, so non-numeric text would throw rather
                // than fail validation.
                if (ameU.checkExpirationDate(int.Parse(cmbYear.Text)))
                {
                    MessageBox.Show("License expired!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbYear.Focus();
                    return false;
                }
            }
            if (cmbYear.Text == string.Empty)
            {
                MessageBox.Show("You must select a \"Year End\" before you can enter balances.", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbYear.Focus();
                return false;
            }
            else
            {
                if (depts.Count > 0)
                {
                    if (cmbDept.Text == string.Empty)
                    {
                        MessageBox.Show("You must select a \"Department\" before you can enter balances.", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return false;
                    }
                    if (!deptEntryFound(cmbDept.Text))
                    {
                        MessageBox.Show("You must select a \"Valid Department\" before you can enter balances.", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return false;
                    }
                }

                return true;
            }
        }

        /// <summary>
        /// Maps the combo text to a department id. The sentinel gives -1, a matching entry gives
        /// its id, and unmatched text gives 0, which the lookup treats as all departments.
        /// </summary>
        private long GetIdDept()
        {
            if (cmbDept.Text.Equals("Check Here For No Department Entry Sheet"))
            {
                return -1;
            }
            var entry = depts.Find(i => i.departmentID == cmbDept.Text);

            if (entry != null)
                return entry.id;
            else
            {
                return 0;
            }
        }

        private long getIdDept()
        {
            if (cmbDept.Text == string.Empty || cmbDept.Text == "0")
            {
                return 0;
            }
            else if (cmbDept.Text.Equals("Check Here For No Department Entry Sheet"))
            {
                return -2;
            }

            var entry = depts.Find(i => i.departmentID == cmbDept.Text);

            if (entry != null)
                return entry.id;
            else
            {
                return 0;
            }
        }

        /// <summary>
        /// Rows are added only while the grid has no more than coas.Count rows, so the first fill
        /// grows it to coas.Count plus the header row. Later fills overwrite the same rows in
        /// place.
        /// </summary>
        private void fillGrdAccounts()
        {
            decimal runningTot = 0;
            decimal openBal = 0;
            // Repainting is suspended while cells are written and turned back on after the loop.
            grdAccounts.Redraw = false;
            int r = 1;
            foreach (var coa in coas)
            {
                if (grdAccounts.Rows.Count <= coas.Count)
                    grdAccounts.Rows.Add();

                grdAccounts[r, "active"] = coa.accountActive ? "Yes" : "No";
                grdAccounts[r, "acct"] = coa.accountNumber;
                grdAccounts[r, "accountName"] = coa.accountName;
                grdAccounts[r, "id"] = coa.id;
                // GetIdDept and the year parse run once per account; the lookup also sets
                // idMaster, which is stored on the next lines.
                openBal = GetOpeningBalancesFromMaster(coa.id, int.Parse(cmbYear.Text), GetIdDept());
                grdAccounts[r, "openingBal"] = openBal;
                grdAccounts[r, "idMaster"] = idMaster;
                runningTot += openBal;

                r++;
            }
            grdAccounts.Redraw = true;

            // Moves the cursor to the first data row only when at least one account exists.
            if (coas.Count != 0)
            {
                grdAccounts.Select(1, 3);
                grdAccounts.Focus();
            }

            // A total of exactly zero is shown as "Not Balanced", e.g. balances of 500 and -500
            // add to 0 and display that text. Any other total is formatted as currency.
            if (runningTot == 0)
                lblTotalBalanceAmount.Text = "Not Balanced";
            else
                lblTotalBalanceAmount.Text = runningTot.ToString("c2");

        }

        // * ADDITIONAL FUNCTIONALITY
        private int GetCurrentYear()
        {
            int year = 0;
            year = VeltaTec.expirationDate.Value.Year;
            return year;
        }

        private int getCurrentYear()
        {
            DateTime d = DateTime.Today;
            return d.Year;
        }

        /// <summary>
        /// Starts at 1 to skip the header. Each cell is unboxed straight to decimal, so a cell
        /// holding any other type throws.
        /// </summary>
        private decimal getColumnTotal()
        {
            decimal tot = 0;
            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                tot += (decimal)grdAccounts.GetData(i, "openingBal");
            }
            return tot;
        }

        /// <summary>
        /// Only edits in the opening-balance column change the total, so other columns are ignored.
        /// Unlike fillGrdAccounts, a zero total shows as currency here.
        /// </summary>
        private void grdAccounts_AfterEdit(object sender, RowColEventArgs e)
        {
            if (e.Col == grdAccounts.Cols["openingBal"].Index)
            {
                lblTotalBalanceAmount.Text = getColumnTotal().ToString("c2");
            }
        }

        private MainDeleteHistoryTable GetMainDeleteHistory(long idMainDeleteHistory)
        {
            return glc.PopulateMainDelteHistory(idMainDeleteHistory);
        }

        private bool BeginningBalancesChangeWarning(long id, decimal openingBalance, int year)
        {
            string accountNum = string.Empty;
            bool softwareUpdatingFlag = false;
            var catched = coas.Find(i => i.id == id);
            if (catched != null)
            {
                accountNum = catched.accountNumber.ToString();
            }
            if (bankRecBalancesEntry.openingBalances != openingBalance && bankRecBalancesEntry.year == year)
            {
                MainDeleteHistoryTable entry = GetMainDeleteHistory(bankRecBalancesEntry.idMainDeleteHistory);
                if (entry != null)
                {
                    DialogResult dialogResult = MessageBox.Show("You are about to change a prior entry created " + entry.deleteDate.Value.ToShortDateString() + ". The prior amount for account # " + accountNum + " was " + entry.oldAmount.ToString("c2") + ", are you sure you want to make this change now?", "GL Bank Rec Update", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                    if (dialogResult == DialogResult.Yes)
                    {
                        softwareUpdatingFlag = true;
                    }
                    else
                    {
                        softwareUpdatingFlag = false;
                    }
                }
            }
            return softwareUpdatingFlag;
        }

        private long SaveMainDeleteHistoryEntry(long idCOA, decimal amount, int year)
        {
            MainDeleteHistoryTable newEntry = new MainDeleteHistoryTable();
            string description = "Change beg bal acct: ";
            string accountNum = string.Empty;
            var catched2 = coas.Find(i => i.id == idCOA);
            if (catched2 != null)
            {
                description += catched2.accountNumber.ToString() + ", " + catched2.accountName + ", " + year.ToString();
            }
            newEntry.deleteDate = DateTime.Now;
            newEntry.description = description;
            newEntry.tableName = "MineTmpTrans";
            newEntry.moduleID = 1;
            newEntry.oldAmount = amount;


            this.glc.SaveMainDeleteHistory(newEntry);
            return newEntry.id;
        }

        private void SaveGLBankRecBalanceXml(BankRecBalancesTable bankRecBalancesTable)
        {
            string fileName = VeltaTec.dataPath + VeltaTec.companyId + "\\recentSettingsGLBankRec.xml";

            XmlSerializer serializer = new XmlSerializer(typeof(BankRecBalancesTable));
            TextWriter writer = new StreamWriter(fileName);
            try
            {
                serializer.Serialize(writer, bankRecBalancesTable);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.ToString());
            }
            writer.Close();
        }

        private void UpdateGLBankRecBalance(long idMainDeleteHistory, decimal amount)
        {
            BankRecBalancesTable bankRecBalancesTable = GetBankRecBalanceXmlFileEntries();
            bankRecBalancesTable.from = "GL";
            bankRecBalancesTable.openingBalances = amount;
            bankRecBalancesTable.changedDate = DateTime.Today;
            bankRecBalancesTable.idMainDeleteHistory = idMainDeleteHistory;

            SaveGLBankRecBalanceXml(bankRecBalancesTable);

        }

        /// <summary>
        /// Sorts each grid row by its stored master id and balance. Id non-zero with balance 0
        /// deletes; id non-zero with non-zero balance updates; id 0 with non-zero balance inserts;
        /// id 0 with balance 0 is skipped. Example: a row with idMaster 7 edited to 0 becomes a
        /// delete carrying only id 7.
        /// </summary>
        private void getEntries()
        {
          
            updateEntries = new List<GLMasterTable>();
            deleteEntries = new List<GLMasterTable>();
            newEntries = new List<GLMasterTable>();
            GLMasterTable upEntry = null; GLMasterTable insEntry = null; GLMasterTable delEntry = null;
            int year = int.Parse(cmbYear.Text);
            long idDept = GetIdDept();

            // The no-department sentinel is saved as department 0, the same key the -1 lookup
            // branch reads back.
            if (idDept == -1) idDept = 0; // no dept

            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                // existing rec changed
                if ((long)grdAccounts.GetData(i, "idMaster") != 0)
                {
                    // The cast assumes the edited cell holds a boxed decimal.
                    if ((decimal)grdAccounts.GetData(i, "openingBal") == 0)
                    {
                        delEntry = new GLMasterTable();
                        delEntry.id = long.Parse(grdAccounts[i, "idMaster"].ToString());
                        deleteEntries.Add(delEntry);
                    }
                    else
                    {
                        // Updates carry year, account, id and balance but no department; the
                        // existing row is identified by its id.
                        upEntry = new GLMasterTable();
                        upEntry.beginningYear = year;
                        upEntry.idChartOfAccounts = long.Parse(grdAccounts[i, "id"].ToString());
                        upEntry.id = long.Parse(grdAccounts[i, "idMaster"].ToString());
                        upEntry.openingBalance = decimal.Parse(grdAccounts[i, "openingBal"].ToString());
                        updateEntries.Add(upEntry);
                    }
                    
                }
                // it's a new rec or the user changed the year and/or dept
                else if ((long)grdAccounts.GetData(i, "idMaster") == 0)
                {
                    // update the bal if there is one.
                    if ((decimal)grdAccounts.GetData(i, "openingBal") != 0)
                    {
                        insEntry = new GLMasterTable();
                        insEntry.beginningYear = year;
                        insEntry.idChartOfAccounts = long.Parse(grdAccounts[i, "id"].ToString());
                        // Always 0 in this branch, since the row's idMaster was 0.
                        insEntry.id = long.Parse(grdAccounts[i, "idMaster"].ToString());
                        insEntry.idDepartment = idDept;
                        insEntry.openingBalance = decimal.Parse(grdAccounts[i, "openingBal"].ToString());
                        newEntries.Add(insEntry);
                    }
                }
            }
            // Puts the cursor back on the opening-balance column of the current row after
            // scanning.
            grdAccounts.Focus();
            grdAccounts.Select(grdAccounts.Row, grdAccounts.Cols["openingBal"].Index);
        }

        private void getEntries2()
        {

            updateEntries = new List<GLMasterTable>();
            deleteEntries = new List<GLMasterTable>();
            newEntries = new List<GLMasterTable>();
            GLMasterTable upEntry = null; GLMasterTable insEntry = null; GLMasterTable delEntry = null;
            decimal openingBalance = 0;

            int year = int.Parse(cmbYear.Text);
            long idDept = getIdDept();

            if (idDept == -2) idDept = 0; // no dept

            for (int i = 1; i < grdAccounts.Rows.Count; i++)
            {
                // existing rec changed
                if ((long)grdAccounts.GetData(i, "idMaster") != 0)
                {
                    long idAccount = (long)grdAccounts[i, "id"];
                    openingBalance = (decimal)grdAccounts.GetData(i, "openingBal");                   
                    
                    if (bankRecBalancesEntry != null)
                    {
                        if (idAccount == bankRecBalancesEntry.idCOA)
                        {

                            if (BeginningBalancesChangeWarning(idAccount, openingBalance, year))
                            {
                                long idMainDeleteHistory = SaveMainDeleteHistoryEntry(idAccount, openingBalance, year);
                                UpdateGLBankRecBalance(idMainDeleteHistory, openingBalance);
                            }
                            else
                            {
                                grdAccounts[i, "openingBal"] = bankRecBalancesEntry.openingBalances;
                            }
                            

                        }
                    }

                    if((decimal)grdAccounts.GetData(i, "openingBal") == 0)
                    {  
                        delEntry = new GLMasterTable();
                        delEntry.id = long.Parse(grdAccounts[i, "idMaster"].ToString());
                        deleteEntries.Add(delEntry);
                    }
                    else
                    {
                        upEntry = new GLMasterTable();
                        upEntry.beginningYear = year;
                        upEntry.idChartOfAccounts = long.Parse(grdAccounts[i, "id"].ToString());
                        upEntry.id = long.Parse(grdAccounts[i, "idMaster"].ToString());
                        upEntry.openingBalance = decimal.Parse(grdAccounts[i, "openingBal"].ToString());
                        updateEntries.Add(upEntry);
                    }

                }
                // it's a new rec or the user changed the year and/or dept
                else if ((long)grdAccounts.GetData(i, "idMaster") == 0)
                {
                    // update the bal if there is one.
                    if ((decimal)grdAccounts.GetData(i, "openingBal") != 0)
                    {
                        insEntry = new GLMasterTable();
                        insEntry.beginningYear = year;
                        insEntry.idChartOfAccounts = long.Parse(grdAccounts[i, "id"].ToString());
                        insEntry.id = long.Parse(grdAccounts[i, "idMaster"].ToString());
                        insEntry.idDepartment = idDept;
                        insEntry.openingBalance = decimal.Parse(grdAccounts[i, "openingBal"].ToString());
                        newEntries.Add(insEntry);
                    }
                }
            }
            grdAccounts.Focus();
            grdAccounts.Select(grdAccounts.Row, grdAccounts.Cols["openingBal"].Index);
        }

        /// <summary>
        /// Years run from the expiration year down to the lowest year the controller reports, e.g.
        /// a lowest year two below gives three entries. A lowest year of 0 yields just the
        /// expiration year. A lowest year above it yields an empty list.
        /// </summary>
        private List<string> buildYearList()
        {
            List<string> yearList = new List<string>();

            int loYear = glc.getLowestYear();
            int currYear = GetCurrentYear();

            if (loYear != 0)
            {
                for (int i = currYear; i >= loYear; i--)
                {
                    yearList.Add(i.ToString());
                }
            }
            else
                yearList.Add(currYear.ToString());


            return yearList;
        }

        // EVENTS
        private void btnSave_Click(object sender, EventArgs e)
        {
            if (!validateInput())
                return;

            if (grdAccounts.Rows.Count > 1)
            {
                GLController glc = new GLController();

                // Inserts, updates and deletes are sent in that order, and each call is skipped
                // when its list is empty.
                getEntries();
                // save new, update existing and 
                // delete where bal is declared bal free
                if (newEntries.Count > 0)
                    glc.saveGLMaster(newEntries);

                if (updateEntries.Count > 0)
                    glc.updateGLMaster(updateEntries);

                if (deleteEntries.Count > 0)
                    glc.deleteGLMaster(deleteEntries);

                // Closing right after saving means the in-memory master list is never reused once
                // it no longer matches the saved data.
                MessageBox.Show("GL Beginning of Year Balances were updated successfully.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information);
                this.Close();

            }

        }
        // * ADDITIONAL FUNCTIONALITY
        private bool deptEntryFound(string dept)
        {
            if (dept.Equals(string.Empty))
                return true;
            else
            {
                MainDepartmentsTable entry = depts.Find(i => i.departmentID == dept);
                if (entry == null)
                    return false;
                else
                    return true;
            }
        }

        /// <summary>
        /// Key code 13 is Enter. The department list is reloaded before the grid refill, and
        /// e.Handled stops further handling of the keystroke.
        /// </summary>
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                if (validateInput())
                {
                    // refresh list. If they deleted a dept it won't be up to date since
                    // this all happens on one form load.
                    initCmbDept();
                    e.Handled = true;
                    fillGrdAccounts();
                }
            }
        }

        /// <summary>
        /// The grid is refilled before the label update, so the label and editing flags reflect the
        /// choice that was just committed.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (validateInput())
            {
                fillGrdAccounts();

                setLblDeptInfo();
            }
        }

        /// <summary>
        /// Enter in the year combo refills the grid for the typed year with the current department.
        /// </summary>
        private void cmbYear_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                if (validateInput())
                {
                    e.Handled = true;
                    fillGrdAccounts();
                }
            }
        }

        /// <summary>
        /// A committed year choice refills the grid only when validation passes.
        /// </summary>
        private void cmbYear_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (validateInput())
                fillGrdAccounts();
        }

        /// <summary>
        /// Reloads departments each time the combo is clicked, before its list opens.
        /// </summary>
        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

        /// <summary>
        /// Shared Enter handler for both combos. Date edits and text boxes get BackColor; C1Combo
        /// gets EditorBackColor. Other control types are left as they are.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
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

        /// <summary>
        /// Counterpart of the Enter handler, setting the same property back to white.
        /// </summary>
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

        // C1FlexGrid Colors
        private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle styleHighlighted = grid.Styles.Add("cell");
            styleHighlighted.BackColor = Color.BlanchedAlmond;
        }

        private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle styleHighlighted = grid.Styles.Add("cellLeave");
            styleHighlighted.BackColor = Color.White;
        }

        /// <summary>
        /// Column 3 is hard-coded. The entered row's column-3 cell gets the "cell" style, and a
        /// solid focus rectangle appears only when the cursor is in column 3.
        /// </summary>
        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            grid.SetCellStyle(grid.Row, 3, "cell");

            if (grid.Col == 3)
            {
                grid.FocusRect = FocusRectEnum.Solid;
            }
            else
            {
                grid.FocusRect = FocusRectEnum.None;
            }
        }

        /// <summary>
        /// Row 0 is the header and -1 means no row, so only data rows are restyled back to
        /// "cellLeave".
        /// </summary>
        private void inactiveGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            if (grid.Row > 0)
            {
                grid.SetCellStyle(grid.Row, 3, "cellLeave");

                if (grid.Col == 3)
                {
                    grid.FocusRect = FocusRectEnum.None;
                }
            }
        }

        private void activeGridCellBackground(C1.Win.C1FlexGrid.C1FlexGrid grid, int row, int col)
        {
            grid.SetCellStyle(row, col, "cell");
        }

        /// <summary>
        /// Wired only to grdAccounts, so the cast to C1FlexGrid holds for this form.
        /// </summary>
        private void gridCellColorBackground_EnterCell(object sender, EventArgs e)
        {
            activeGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        private void gridCellColorBackground_LeaveCell(object sender, EventArgs e)
        {
            inactiveGridCellBackground((C1.Win.C1FlexGrid.C1FlexGrid)sender);
        }

        /// <summary>
        /// Closes without saving; grid edits are discarded.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Disposes the designer component container when disposing, then defers to the base form.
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
        /// Builds and lays out the controls and wires every event handler used above. The grid's
        /// column names come from the ColumnInfo resource, and the grid starts with one row, its
        /// header.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetBeginningOfYearBalances));
            this.cmbYear = new C1.Win.C1List.C1Combo();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.lblDeptEndOfMonth = new System.Windows.Forms.Label();
            this.lblYearEndOfMonth = new System.Windows.Forms.Label();
            this.lbSetBeginningOfYear = new C1.Win.C1Input.C1Label();
            this.inputPanelSetBeginningOfYearBalances = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblTotalBalance = new C1.Win.C1Input.C1Label();
            this.grdAccounts = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblTotalBalanceAmount = new C1.Win.C1Input.C1Label();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblDeptInfo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetBeginningOfYear)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalanceAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            this.SuspendLayout();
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
            this.cmbYear.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Automatic;
            this.cmbYear.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbYear.EditorBackColor = System.Drawing.Color.White;
            this.cmbYear.EditorFont = new System.Drawing.Font("Tahoma", 8F);
            this.cmbYear.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbYear.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbYear.Location = new System.Drawing.Point(81, 57);
            this.cmbYear.MatchEntryTimeout = ((long)(2000));
            this.cmbYear.MaxDropDownItems = ((short)(10));
            this.cmbYear.MaxLength = 32767;
            this.cmbYear.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbYear.Name = "cmbYear";
            this.cmbYear.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbYear.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbYear.Size = new System.Drawing.Size(71, 20);
            this.cmbYear.TabIndex = 46;
            this.cmbYear.TabStop = false;
            this.cmbYear.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbYear.PropBag = resources.GetString("cmbYear.PropBag");
            this.cmbYear.SelectionChangeCommitted += new System.EventHandler(this.cmbYear_SelectionChangeCommitted);
            this.cmbYear.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbYear.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbYear_KeyPress);
            this.cmbYear.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(498, 75);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(110, 35);
            this.btnCancel.TabIndex = 44;
            this.btnCancel.TabStop = false;
            this.btnCancel.Text = "Close";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(498, 34);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(110, 35);
            this.btnSave.TabIndex = 43;
            this.btnSave.TabStop = false;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // lblDeptEndOfMonth
            // 
            this.lblDeptEndOfMonth.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblDeptEndOfMonth.Location = new System.Drawing.Point(200, 57);
            this.lblDeptEndOfMonth.Name = "lblDeptEndOfMonth";
            this.lblDeptEndOfMonth.Size = new System.Drawing.Size(103, 20);
            this.lblDeptEndOfMonth.TabIndex = 42;
            this.lblDeptEndOfMonth.Text = "Department:";
            // 
            // lblYearEndOfMonth
            // 
            this.lblYearEndOfMonth.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblYearEndOfMonth.Location = new System.Drawing.Point(48, 57);
            this.lblYearEndOfMonth.Name = "lblYearEndOfMonth";
            this.lblYearEndOfMonth.Size = new System.Drawing.Size(48, 20);
            this.lblYearEndOfMonth.TabIndex = 41;
            this.lblYearEndOfMonth.Text = "Year:";
            // 
            // lbSetBeginningOfYear
            // 
            this.lbSetBeginningOfYear.BackColor = System.Drawing.Color.Transparent;
            this.lbSetBeginningOfYear.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.lbSetBeginningOfYear.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lbSetBeginningOfYear.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lbSetBeginningOfYear.ForeColor = System.Drawing.Color.Black;
            this.lbSetBeginningOfYear.Location = new System.Drawing.Point(22, 24);
            this.lbSetBeginningOfYear.Name = "lbSetBeginningOfYear";
            this.lbSetBeginningOfYear.Size = new System.Drawing.Size(185, 20);
            this.lbSetBeginningOfYear.TabIndex = 40;
            this.lbSetBeginningOfYear.Tag = null;
            this.lbSetBeginningOfYear.Text = "Select Year and Department:";
            this.lbSetBeginningOfYear.TextDetached = true;
            this.lbSetBeginningOfYear.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelSetBeginningOfYearBalances
            // 
            this.inputPanelSetBeginningOfYearBalances.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelSetBeginningOfYearBalances.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelSetBeginningOfYearBalances.BorderThickness = 1;
            this.inputPanelSetBeginningOfYearBalances.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelSetBeginningOfYearBalances.Location = new System.Drawing.Point(12, 34);
            this.inputPanelSetBeginningOfYearBalances.Name = "inputPanelSetBeginningOfYearBalances";
            this.inputPanelSetBeginningOfYearBalances.Size = new System.Drawing.Size(394, 76);
            this.inputPanelSetBeginningOfYearBalances.TabIndex = 39;
            this.inputPanelSetBeginningOfYearBalances.TabStop = false;
            // 
            // lblTotalBalance
            // 
            this.lblTotalBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalBalance.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblTotalBalance.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblTotalBalance.ForeColor = System.Drawing.Color.Black;
            this.lblTotalBalance.Location = new System.Drawing.Point(338, 589);
            this.lblTotalBalance.Name = "lblTotalBalance";
            this.lblTotalBalance.Size = new System.Drawing.Size(150, 20);
            this.lblTotalBalance.TabIndex = 48;
            this.lblTotalBalance.Tag = null;
            this.lblTotalBalance.Text = "Total Balance:";
            this.lblTotalBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblTotalBalance.TextDetached = true;
            this.lblTotalBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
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
            this.grdAccounts.Font = new System.Drawing.Font("Tahoma", 9F);
            this.grdAccounts.Location = new System.Drawing.Point(12, 140);
            this.grdAccounts.Name = "grdAccounts";
            this.grdAccounts.Rows.Count = 1;
            this.grdAccounts.Rows.DefaultSize = 20;
            this.grdAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdAccounts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdAccounts.Size = new System.Drawing.Size(596, 438);
            this.grdAccounts.StyleInfo = resources.GetString("grdAccounts.StyleInfo");
            this.grdAccounts.TabIndex = 48;
            this.grdAccounts.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdAccounts.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            this.grdAccounts.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdAccounts.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.grdAccounts_AfterEdit);
            // 
            // lblTotalBalanceAmount
            // 
            this.lblTotalBalanceAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblTotalBalanceAmount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.lblTotalBalanceAmount.ForeColor = System.Drawing.Color.Black;
            this.lblTotalBalanceAmount.Location = new System.Drawing.Point(464, 589);
            this.lblTotalBalanceAmount.Name = "lblTotalBalanceAmount";
            this.lblTotalBalanceAmount.Size = new System.Drawing.Size(126, 20);
            this.lblTotalBalanceAmount.TabIndex = 50;
            this.lblTotalBalanceAmount.Tag = null;
            this.lblTotalBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblTotalBalanceAmount.TextDetached = true;
            this.lblTotalBalanceAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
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
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.Automatic;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Tahoma", 8F);
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("resource1"))));
            this.cmbDept.Location = new System.Drawing.Point(296, 57);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(76, 20);
            this.cmbDept.TabIndex = 59;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.MouseDown += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseDown);
            // 
            // lblDeptInfo
            // 
            this.lblDeptInfo.Font = new System.Drawing.Font("Tahoma", 9F);
            this.lblDeptInfo.ForeColor = System.Drawing.SystemColors.Highlight;
            this.lblDeptInfo.Location = new System.Drawing.Point(12, 118);
            this.lblDeptInfo.Name = "lblDeptInfo";
            this.lblDeptInfo.Size = new System.Drawing.Size(596, 20);
            this.lblDeptInfo.TabIndex = 60;
            // 
            // frmSetBeginningOfYearBalances
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(625, 650);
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
            this.Name = "frmSetBeginningOfYearBalances";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Set GL Beginning of Year Balances";
            ((System.ComponentModel.ISupportInitialize)(this.cmbYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbSetBeginningOfYear)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelSetBeginningOfYearBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblTotalBalanceAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
