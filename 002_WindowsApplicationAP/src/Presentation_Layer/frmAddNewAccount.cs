/*
 * The form loads group and chart-of-account lists and the G/L setup through APController, fills
 * the type and cash-flow combos, and then either prepares the Account Information tab for a new
 * entry or loads an existing account, header or subheader into it. The constructors set up the
 * combos and data first, then store idAccount and accountType. The update code relies on those two
 * fields to pick which list to search and which controls to fill and lock. Further helpers fill
 * the year and department combos used by the budget and end-of-month tabs, and size a drop-down
 * column to its widest item.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using WindowsApplication_AP.Presentation_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAccount : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// The one controller instance through which every list, the G/L setup and the departments
        /// are loaded.
        /// </summary>
        APController apc = new APController();
        /// <summary>
        /// Filled by initData; the header and subheader branches search it by id.
        /// </summary>
        List<GroupChartOfAccounts> gcoas = null;
        List<ChartOfAccounts> accountsToConsolidate = null;
        /// <summary>
        /// Filled by initData; the account branches search it by accountNumber against idAccount.
        /// </summary>
        List<ChartOfAccounts> coas = null;
        /// <summary>
        /// Replaced by each department-combo initialiser, and the same list object is then bound as
        /// that combo's DataSource.
        /// </summary>
        List<MainDepartments> depts = null;
        GLSetup glSetup = null;
        /// <summary>
        /// Zero selects the new-entry path in the constructors; otherwise it is matched against
        /// accountNumber for accounts or id for groups.
        /// </summary>
        long idAccount = 0;
        float endAccountSubheader = 0f;
        /// <summary>
        /// Compared with fixed strings such as "Updating_Account" or "Updating_SubHeader" to pick
        /// the branch in the update methods.
        /// </summary>
        string accountType = string.Empty;
        string accountNumberStr = string.Empty;
        string accountNameStr = string.Empty;
        /// <summary>
        /// Month number kept as text; displayYearFiscalMessage parses it as an integer.
        /// </summary>
        string yearEndMonth = string.Empty;
        float totalAccount = 0f;

        private System.Windows.Forms.ToolTip ToolTip1 = new System.Windows.Forms.ToolTip();
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Command.C1DockingTabPage tabMonthlyBudgetBalances;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOK;
        private C1.Win.C1Command.C1DockingTab dockTabAddNewAccount;
        private C1.Win.C1Command.C1DockingTabPage tabAccountInformation;
        private C1.Win.C1Command.C1DockingTabPage tabEndOfMonthBalances;
        private C1.Win.C1Input.C1TextBox txtAccountName;
        private C1.Win.C1Input.C1TextBox txtAccountID;
        private System.Windows.Forms.Panel panelSubheader;
        private C1.Win.C1Input.C1Button btnCloseSubHeader;
        private C1.Win.C1Input.C1TextBox txtSTAcctNumber;
        private C1.Win.C1Input.C1TextBox txtSHAcctNumber;
        private System.Windows.Forms.Label lblSHAcctNumber;
        private C1.Win.C1List.C1Combo cmbConsolThru;
        private C1.Win.C1List.C1Combo cmbCashFlowType;
        private C1.Win.C1List.C1Combo cmbType;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label lblSelectYearMonthlyBudget;
        private System.Windows.Forms.Panel panel4;
        private C1.Win.C1List.C1Combo cmbDeptMonthlyBudget;
        private C1.Win.C1List.C1Combo cmbYearsMonthlyBudget;
        private System.Windows.Forms.Label lblDeptMonthlyBudget;
        private System.Windows.Forms.Label lblYearMonthlyBudget;
        private C1.Win.C1FlexGrid.C1FlexGrid grdMonthsMonthlyBudget;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBalancesMonthlyBudget;
        private System.Windows.Forms.Label lblBalancesMonthlyBudget;
        private System.Windows.Forms.Label lblSelectYearEndOfMonth;
        private System.Windows.Forms.Label lblAccountEndOfMonth;
        private C1.Win.C1FlexGrid.C1FlexGrid grdMonthsEndOfMonth;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBalancesEndOfMonth;
        private System.Windows.Forms.Label lblBalancesEndOfMonth;
        private System.Windows.Forms.Panel pnlSelectYearEndOfMonth;
        private C1.Win.C1List.C1Combo cmbDeptEndOfMonth;
        private System.Windows.Forms.Label lblDeptEndOfMonth;
        private System.Windows.Forms.Label lblYearEndOfMonth;
        private System.Windows.Forms.Label lblSubHeaderSetup;
        private System.Windows.Forms.Label lblSTAcctNumber;
        private System.Windows.Forms.Label lblAcctName;
        private System.Windows.Forms.Label lblAcctNum;
        private C1.Win.C1List.C1Combo cmbYearsEndOfMonth;
        private System.Windows.Forms.Label lblYearEnd;
        private System.Windows.Forms.Label lblBAcctName;
        private System.Windows.Forms.Label lblBAcctNum;
        private System.Windows.Forms.Label lblActNum;
        private System.Windows.Forms.Label lblFiscal;
        private System.Windows.Forms.Label lblShowCurrentDate;
        private C1.Win.C1Input.C1TextBox txtSHAcctName;
        private System.Windows.Forms.Label lblSHAcctName;
        private System.Windows.Forms.Label lblSTAcctName;
        private C1.Win.C1Input.C1TextBox txtSTAcctName;
        private System.Windows.Forms.Label lblPleaseEnter;

        /// <summary>
        /// Only builds the controls: no combo items, lists or G/L setup are loaded. The methods
        /// that search gcoas or coas therefore need one of the other constructors to have run.
        /// </summary>
        public frmAddNewAccount()
        {
            InitializeComponent();
        }

        private void initCombos()
        {
            initCmbType();
            initCmbCashFlowType();
        }

        private void ConsolidateNotUsed()
        {
            // If any group has type exactly "ASSETS", consolidate-through is disabled, whatever
            // the account being edited.
            GroupChartOfAccounts gcoa = gcoas.Find(a => a.type == "ASSETS");
            if (gcoa != null) {
                cmbConsolThru.Enabled = false;
            }
        }
        /// <summary>
        /// Clears the three-item list set by initCmbType and leaves only two entries, so index 0
        /// means active and index 1 means inactive, as the update branches expect.
        /// </summary>
        public void CmbTypeForUpdatingAccounts() {
            cmbType.ClearItems();
            cmbType.DataMode = C1.Win.C1List.DataModeEnum.AddItem;
            cmbType.ColumnHeaders = false;
            cmbType.AddItem("Active"); // Index 0
            cmbType.AddItem("Not Active");  // Index 1
        }
        /// <summary>
        /// The combos are filled before initData and before the branch, because the update paths
        /// select items by index. idAccount and accountType are stored after loading and before the
        /// branch, which reads them. For an existing id, the type combo is cut to two entries
        /// before updateCOAEntry fills the fields.
        /// </summary>
        public frmAddNewAccount(long id, string type)
        {
            InitializeComponent();
            initCombos();
            initData();
            ConsolidateNotUsed();

            idAccount = id;
            accountType = type;
            if (idAccount == 0)
            {
                newCOAEntry();
            }
            else
            {
                CmbTypeForUpdatingAccounts();
                updateCOAEntry();
            }						
        }

        public string displayYearFiscalMessage() {			
            // Throws FormatException when yearEndMonth is empty or not numeric. A value of "12"
            // passes 11 to getMonthName.
            int cellValIn = int.Parse(yearEndMonth);
            return this.getMonthName(cellValIn - 1);
        }

        /// <summary>
        /// Like the other constructor, but it also stores an account number and name, which
        /// accountInformationTab copies into the text boxes for a new entry. It does not call
        /// ConsolidateNotUsed or cut the type combo to two entries.
        /// </summary>
        public frmAddNewAccount(long accountId, string type, string acctNum, string acctName)
        {
            InitializeComponent();
            initCombos();
            initData();

            idAccount = accountId;
            accountType = type;
            accountNumberStr = acctNum;
            accountNameStr = acctName;
            if (idAccount == 0)
            {                
                newCOAEntry();
            }
            else
            {
                updateCOAEntry();
            }
        }

        /// <summary>
        /// The G/L setup form is shown modally, so this returns only after it closes, letting
        /// initData reload the setup right after.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show(@"Before creating a new Chart of Account, set 
the year END Month. This month will be used for 
the following forms: 
1) CASH FLOW statement 
2) Financial Statement
3) Annual Transactions Report 

Please go to the G/L Information form to provide your
year END Month.", "Year End Month Required", MessageBoxButtons.OK, MessageBoxIcon.Error);

            frmGLSetupInformationAndOptions frmInfo = new frmGLSetupInformationAndOptions();
            frmInfo.VisualStyle = APGlobalVariables.visualStyle;
            frmInfo.ShowDialog();
        }

        /// <summary>
        /// Order matters: the lists and glSetup must be loaded before the constructors branch into
        /// the new or update paths.
        /// </summary>
        private void initData() {
            gcoas = apc.PopulateGroupChartOfAccounts();
            coas = apc.populateChartOfAccounts();
            
            glSetup = apc.populateGLSetup();
            // Only one retry is made: if the year end is still empty after the dialog, the code
            // carries on with the reloaded, still empty value.
            if (glSetup.businessYearEnd == string.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetup = apc.populateGLSetup();
            }
            yearEndMonth = apc.GetYearEndFromGLSetupTable();

            // yearEndMonth ends up as the reloaded glSetup.businessYearEnd, which is the value
            // displayYearFiscalMessage parses.
            yearEndMonth = glSetup.businessYearEnd;
        }

        private void newCOAEntry()
        {
            accountInformationTab();
        }

        /// <summary>
        /// Sets up both budget grids before the year and department combos of the Monthly Budget
        /// tab.
        /// </summary>
        private void monthlyBudgetBalancesTab() {
            initGrdMonthsMonthlyBudget();
            initGrdBalancesMonthlyBudget();
            initCmbYearsMonthlyBudget();
            initCmbDeptMonthlyBudget();
        }

        private void updateCOAEntry()
        {
            UpdateAccountInformationTab();
        }

        /// <summary>
        /// The account branch needs idAccount to match an existing accountNumber, and the group
        /// branch an existing id. Otherwise Find returns null and reading its members throws
        /// NullReferenceException. An accountType of "Adding_Header" matches neither branch, so
        /// only the title and the selected tab change.
        /// </summary>
        private void UpdateAccountInformationTab() {
            this.Text = "Update Account Information";
            if (accountType.Equals("Updating_Account") || accountType.Equals("Adding_Account"))
            {
                ChartOfAccounts coa = coas.Find(a => a.accountNumber == idAccount);
                txtAccountID.Text = coa.accountNumber.ToString();
                txtAccountName.Text = coa.accountName;
                // Active maps to index 0 and inactive to index 1 of the type combo.
                cmbTypeSelectedIndex((coa.accountActive) ? 0 : 1);
                // The stored cash-flow code is used directly as the combo index, so it must be 0
                // to 4. For example, 2 selects "  Investing".
                cmbCashFlowTypeSelectedIndex(coa.accountCashFlow);
                // Zero is shown as an empty box; any other value appears as its ToString, e.g.
                // 1050 gives "1050".
                cmbConsolThru.Text = (coa.accountConsolidateThru == 0f) ? string.Empty : coa.accountConsolidateThru.ToString();
                txtAccountID.Enabled = false;
                
                // For account types 10 and 11 the name cannot be edited and OK is disabled, so the
                // record cannot be saved from this form.
                if (coa.accountType == 10 || coa.accountType == 11) {
                    txtAccountName.Enabled = false;
                    btnOK.Enabled = false;
                }
                txtAccountName.SelectAll();
            }
            else if (accountType.Equals("Updating_SubHeader") || accountType.Equals("Adding_SubHeader") ||
                accountType.Equals("Updating_Header"))
            {
                // Groups are looked up by their id, not by header account number.
                GroupChartOfAccounts gcoa = gcoas.Find(a => a.id == idAccount);
                if (accountType.Equals("Updating_Header"))
                {
                    // The "00000000" format pads to eight digits, e.g. 1200 becomes "00001200".
                    txtAccountID.Text = gcoa.headerAccount.ToString("00000000");
                    txtAccountName.Text = gcoa.headerName;
                    cmbType.Text = "Not applicable";                    
                }
                else if (accountType.Equals("Updating_SubHeader") || accountType.Equals("Adding_SubHeader"))
                {
                    // Only subheaders show the extra panel, holding both the header pair and the
                    // total pair.
                    panelSubheader.Visible = true;
                    txtSHAcctNumber.Text = gcoa.headerAccount.ToString("00000000");
                    txtSHAcctName.Text = gcoa.headerName;
                    // The total account is padded to six digits, e.g. 1299 becomes "001299".
                    txtSTAcctNumber.Text = gcoa.totalAccount.ToString("000000");
                    txtSTAcctName.Text = gcoa.totalName;
                    cmbType.Text = "Not applicable";
                    txtSHAcctNumber.Enabled = false;
                    txtAccountName.Enabled = false;
                    txtSTAcctNumber.Enabled = false;
                }
                // For headers and subheaders, type, cash flow and consolidation are cleared or
                // fixed and then locked.
                cmbCashFlowType.Text = string.Empty;
                txtAccountID.Enabled = false;
                cmbType.Enabled = false;
                cmbCashFlowType.Enabled = false;
                cmbConsolThru.Enabled = false;
                txtAccountName.SelectAll();
                txtAccountName.Focus();
            }

            // Runs for every branch, including when neither matches.
            dockTabAddNewAccount.SelectedTab = tabAccountInformation;
        }

        /// <summary>
        /// Fills the account fields the same way as UpdateAccountInformationTab. Its group branch
        /// accepts "Updating_Header" and "Adding_Header" and never shows the subheader panel.
        /// </summary>
        private void updateAccountInformationTab()
        {            
            this.Text = "Update Account Information";
            if (accountType.Equals("Updating_Account") || accountType.Equals("Adding_Account"))
            {
                ChartOfAccounts coa = coas.Find(a => a.accountNumber == idAccount);
                txtAccountID.Text = coa.accountNumber.ToString();
                txtAccountName.Text = coa.accountName;
                cmbTypeSelectedIndex((coa.accountActive) ? 0 : 1);
                cmbCashFlowTypeSelectedIndex(coa.accountCashFlow);
                cmbConsolThru.Text = (coa.accountConsolidateThru == 0f) ? string.Empty : coa.accountConsolidateThru.ToString();
                txtAccountID.Enabled = false;

                if (coa.accountType == 10 || coa.accountType == 11)
                {
                    txtAccountName.Enabled = false;
                    btnOK.Enabled = false;
                }
                txtAccountName.SelectAll();
            }
            else if (accountType.Equals("Updating_Header") || accountType.Equals("Adding_Header"))
            {
                GroupChartOfAccounts gcoa = gcoas.Find(a => a.id == idAccount);
                txtAccountID.Text = gcoa.headerAccount.ToString("00000000");
                txtAccountName.Text = gcoa.headerName;
                // Both header kinds get the same "Not applicable" text.
                if (accountType.Equals("Updating_Header")) cmbType.Text = "Not applicable";
                else if (accountType.Equals("Adding_Header")) cmbType.Text = "Not applicable";
                cmbCashFlowType.Text = string.Empty;
                txtAccountID.Enabled = false;
                cmbType.Enabled = false;
                cmbCashFlowType.Enabled = false;
                cmbConsolThru.Enabled = false;
                txtAccountName.SelectAll();
                txtAccountName.Focus();
            }
            dockTabAddNewAccount.SelectedTab = tabAccountInformation;
        }

        /// <summary>
        /// Prepares the tab for a new entry from the stored number and name, which stay empty under
        /// the two-argument constructor.
        /// </summary>
        private void accountInformationTab()
        {                        
            txtAccountID.Text = accountNumberStr;
            txtAccountName.Text = accountNameStr;

            // With a number supplied, focus goes to the name; without one, the ID box is tinted
            // BlanchedAlmond and focused so the user enters it first.
            if (txtAccountID.Text != string.Empty)
            {
                txtAccountName.Focus();
                txtAccountName.Select();
            }
            else {
                txtAccountID.BackColor = Color.BlanchedAlmond;
                txtAccountID.Focus();
                txtAccountID.Select();
            }

            // Resets to index 0 of each combo, which is "Active" for type and "Not applicable" for
            // cash flow.
            cmbTypeSelectedIndex(0);
            cmbCashFlowTypeSelectedIndex(0);
            cmbConsolThru.Text = string.Empty;
            // Unbinding the combo clears any earlier list along with its text.
            cmbConsolThru.DataSource = null;
            txtSTAcctNumber.Text = string.Empty;
            panelSubheader.Visible = false;
            cmbCashFlowType.TabStop = true;
            cmbConsolThru.TabStop = true;

            dockTabAddNewAccount.SelectedTab = tabAccountInformation;
        }				

        /// <summary>
        /// Thin wrapper; the index must match an entry already added to cmbType.
        /// </summary>
        public void cmbTypeSelectedIndex(int selectedIndex)
        {
            cmbType.SelectedIndex = selectedIndex;
        }

        /// <summary>
        /// The update code relies on these indexes: 0 and 1 come from accountActive, and 2 is used
        /// for headers through its text.
        /// </summary>
        public void initCmbType()
        {
            cmbType.DataMode = C1.Win.C1List.DataModeEnum.AddItem;
            cmbType.ColumnHeaders = false;
            cmbType.AddItem("Active"); // Index 0
            cmbType.AddItem("Not Active"); // Index 1
            cmbType.AddItem("Not applicable"); // Index 2            
        }

        public void cmbCashFlowTypeSelectedIndex(int selectedIndex)
        {
            cmbCashFlowType.SelectedIndex = selectedIndex;
        }

        /// <summary>
        /// Indexes 0 to 4 line up with the stored accountCashFlow codes. The leading spaces are
        /// part of the item text.
        /// </summary>
        public void initCmbCashFlowType()
        {
            cmbCashFlowType.DataMode = C1.Win.C1List.DataModeEnum.AddItem;
            cmbCashFlowType.ColumnHeaders = false;
            cmbCashFlowType.AddItem("Not applicable"); // Index 0
            cmbCashFlowType.AddItem("  Operating"); // Index 1
            cmbCashFlowType.AddItem("  Investing"); // Index 2
            cmbCashFlowType.AddItem("  Financing"); // Index 3
            cmbCashFlowType.AddItem("  Cash"); // Index 4
        }

        /// <summary>
        /// Binds whatever buildYearList yields as an array and selects its first entry.
        /// </summary>
        private void initCmbYearsEndOfMonth()
        {
            List<string> yearList = buildYearList();
            cmbYearsEndOfMonth.DataSource = yearList.ToArray();
            cmbYearsEndOfMonth.SelectedIndex = 0;
        }

        private void initCmbYearsMonthlyBudget()
        {
            List<string> yearList = buildYearList();
            cmbYearsMonthlyBudget.DataSource = yearList.ToArray();
            cmbYearsMonthlyBudget.SelectedIndex = 0;
        }

        /// <summary>
        /// Loads the departments and drops the special one. If none remain it returns early,
        /// leaving the combo unbound.
        /// </summary>
        private void initCmbDeptMonthlyBudget()
        {
            MainDepartments dep = null;
            depts = apc.populateMainDepartments();
            depts = DeptSpecialCase(depts);
            
            if (depts.Count == 0) return;

            // Two entries are put above the real departments: the prompt with ID "1" at index 0
            // and "All Departments" with ID "0" at index 1.
            dep = new MainDepartments();
            dep.departmentID = "1";
            dep.departmentName = "-select a department-";
            depts.Insert(0, dep);

            dep = new MainDepartments();
            dep.departmentID = "0";
            dep.departmentName = "All Departments";
            depts.Insert(1, dep);

            // The ID column stays in the data as ValueMember but is hidden, so only names show.
            cmbDeptMonthlyBudget.DataSource = depts;
            cmbDeptMonthlyBudget.Splits[0].DisplayColumns["departmentID"].Visible = false;
            cmbDeptMonthlyBudget.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Near;
            cmbDeptMonthlyBudget.ValueMember = "departmentID";
            cmbDeptMonthlyBudget.DisplayMember = "departmentName";
            cmbDeptMonthlyBudget.ColumnHeaders = false;
            cmbDeptMonthlyBudget.ExtendRightColumn = true;

            int col1Width = getDropDownWidthCol1(this.cmbDeptMonthlyBudget, "departmentID");
            int col2Width = getDropDownWidthCol2(this.cmbDeptMonthlyBudget, "departmentName");
            cmbDeptMonthlyBudget.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDeptMonthlyBudget.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            // The drop-down is as wide as both measured columns together, even though the ID
            // column is hidden.
            cmbDeptMonthlyBudget.DropDownWidth = col1Width + col2Width;
        }

        /// <summary>
        /// Removes only the first item whose name is exactly "EMPLOYEES AND OWNERS" (the match is
        /// case-sensitive). It changes the list passed in and returns that same list. For example,
        /// [A, EMPLOYEES AND OWNERS, B] becomes [A, B].
        /// </summary>
        private List<MainDepartments> DeptSpecialCase(List<MainDepartments> departments) {
            int index = departments.FindIndex(its => its.departmentName == "EMPLOYEES AND OWNERS");
            if (index != -1) departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Same steps as the Monthly Budget department combo, bound to the End of Month combo. It
        /// reassigns depts to a newly loaded list.
        /// </summary>
        private void initCmbDeptEndOfMonth()
        {
            MainDepartments dep = null;
            depts = apc.populateMainDepartments();
            depts = DeptSpecialCase(depts);

            if (depts.Count == 0) return;

            dep = new MainDepartments();
            dep.departmentID = "1";
            dep.departmentName = "-select a department-";
            depts.Insert(0, dep);

            dep = new MainDepartments();
            dep.departmentID = "0";
            dep.departmentName = "All Departments";
            depts.Insert(1, dep);

            cmbDeptEndOfMonth.DataSource = depts;
            cmbDeptEndOfMonth.Splits[0].DisplayColumns["departmentID"].Visible = false;
            cmbDeptEndOfMonth.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Near;
            cmbDeptEndOfMonth.ValueMember = "departmentID";
            cmbDeptEndOfMonth.DisplayMember = "departmentName";
            cmbDeptEndOfMonth.ColumnHeaders = false;
            cmbDeptEndOfMonth.ExtendRightColumn = true;

            int col1Width = getDropDownWidthCol1(this.cmbDeptEndOfMonth, "departmentID");
            int col2Width = getDropDownWidthCol2(this.cmbDeptEndOfMonth, "departmentName");
            cmbDeptEndOfMonth.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDeptEndOfMonth.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            cmbDeptEndOfMonth.DropDownWidth = col1Width + col2Width;
        }

        /// <summary>
        /// Same removal as DeptSpecialCase: one exact-name match, changing the list passed in.
        /// </summary>
        private List<MainDepartments> deptSpecialCase(List<MainDepartments> departments)
        {
            int index = departments.FindIndex(its => its.departmentName == "EMPLOYEES AND OWNERS");
            if (index != -1) departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Returns the widest rendered pixel width of the column's item texts in the combo's font,
        /// with a floor of 20. For example, items measuring 15 and 34 give 34; an empty list, or
        /// items all narrower than 20, gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName) {
            string description = string.Empty;
            int maxwidth = 20;
            int width = 0;            
            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Reads row i's text in the named column, including the two inserted entries at
                // the top.
                string listItem = cmb.GetItemText(i, colName);
                width = TextRenderer.MeasureText(listItem, cmb.Font).Width;
                if (width > maxwidth) {
                    maxwidth = width;
                }
            }
            return maxwidth;
        }
    }
}
