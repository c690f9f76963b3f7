/*
 * Runs a dialog that reads the current balance of the account with account type 8, either for the
 * whole ledger or for one department, as of a chosen date, and posts a two-line ledger entry for
 * the gap between that balance and an ending balance the user types. Pressing Enter in the date
 * box, closing its calendar, or committing a department all call initCmbForInventoryAccount and
 * then setInventoryCurrentBalance, which fills txtCurrentBalance. btnOk_Click repeats the checks
 * and the balance calculation, then writes the ledger header before the two detail lines that
 * carry the header's id. The department list in depts is loaded once in the constructor and shared
 * by every lookup and validation.
 */
using C1.C1Report;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1Input;
using C1.Win.C1List;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Drawing;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmSetInventory : C1.Win.C1Ribbon.C1RibbonForm
    {
        public frmSetInventory()
        {
            // Must run before initFormControllers, because that method reads and sets the controls
            // that InitializeComponent creates.
            InitializeComponent();
            initFormControllers();
           
        }
        /// <summary>
        /// Filled once by initCmbDept. When it is non-empty it also holds the added "&lt;None&gt;"
        /// row, so Count &gt; 0 checks elsewhere mean a department choice exists.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;

        GLController glc = new GLController();
        private void initFormControllers()
        {
            // Replaces the fixed date set in InitializeComponent with DBNull, so the date box
            // starts empty and setInventoryCurrentBalance returns early until a date is entered.
            dateAsOfDate.Value = System.DBNull.Value;
            disableControllers();
            initCmbDept();
            
            txtSetEndingBalance.Text = string.Empty;


        }
        /// <summary>
        /// Binds the department combo. Value comes from departmentID and text from departmentName,
        /// and the "id" column is hidden. If no departments remain, the combo is disabled and left
        /// unbound.
        /// </summary>
        private void initCmbDept()
        {

            MainDepartmentsTable defaultDeptId = null;
            depts = glc.populateMainDepartments();
            // Strips any fetched "00" department before the "<None>" row reuses that ID, so the
            // list never holds two "00" rows.
            depts = deptSpecialCase(depts);
            if (depts.Count == 0)
            {
                cmbDept.Enabled = false;
            }
            else
            {
                defaultDeptId = new MainDepartmentsTable();
                defaultDeptId.departmentID = "00";
                defaultDeptId.departmentName = "<None>";
                depts.Insert(0, defaultDeptId);
                cmbDept.DataSource = depts;
                cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
                cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
                cmbDept.ValueMember = "departmentID";
                cmbDept.DisplayMember = "departmentName";
                cmbDept.ColumnHeaders = false;
                cmbDept.ExtendRightColumn = true;
                // Each column is as wide as its widest measured text. The dropdown width is the
                // sum of both, and the second width already includes room for a vertical
                // scrollbar.
                int dropDownWidthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
                int dropDownWidthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");
                cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidthCol1;
                cmbDept.Splits[0].DisplayColumns["departmentName"].Width = dropDownWidthCol2;
                cmbDept.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;

            }
        }
        /// <summary>
        /// FindIndex returns only the first match, so only one department with ID "00" is removed.
        /// The list passed in is changed in place and returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // find the index of department id "00"
            int index = departments.FindIndex(i => i.departmentID == "00");
            // remove the department based on the index, if found
            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }
        /// <summary>
        /// Returns the widest rendered pixel width among the column's item texts, with a floor of
        /// 20. For example, widths of 35 and 62 give 62, and an empty list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string strWord = string.Empty;

            int intColMinWidth = 20;

            int currColLen = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                strWord = cmb.GetItemText(i, colName);

                currColLen = TextRenderer.MeasureText(strWord, cmb.Font).Width;

                if (currColLen > intColMinWidth)
                {
                    intColMinWidth = currColLen;
                }
            }

            return intColMinWidth;
        }

        /// <summary>
        /// Works the same way as getDropDownWidthCol1 but adds the system vertical scrollbar width.
        /// For example, a widest text of 62 with a 17-pixel scrollbar gives 79.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string strWord = string.Empty;

            int intColMinWidth = 20;

            int currColLen = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                strWord = cmb.GetItemText(i, colName);

                currColLen = TextRenderer.MeasureText(strWord, cmb.Font).Width;

                if (currColLen > intColMinWidth)
                {
                    intColMinWidth = currColLen;
                }
            }

            return intColMinWidth + SystemInformation.VerticalScrollBarWidth; ;
        }

        /// <summary>
        /// Looks up the account with account type 8. An id of 0 means none was found. On success it
        /// shows that account's number and enables the ending-balance box. On failure it warns the
        /// user, disables OK and returns false.
        /// </summary>
        private bool initCmbForInventoryAccount()
        {
            int inventoryAccountType = 8;

            ChartOfAccountsTable chart = glc.populateCOAbyAcctType(inventoryAccountType); //Inventory

            if (chart.id != 0)
            {               
                enableControllers();
                cmbForInventoryAccount.Text = chart.accountNumber.ToString();
            }
            else
            {
               
                MessageBox.Show("There is no account that serves as Inventory in the current Fiscal Year.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateAsOfDate.SelectAll();
                btnOk.Enabled = false;
                
                return false;
            }

            return true;
        }
        /// <summary>
        /// Used at startup, so the ending-balance box stays disabled until an account is found. The
        /// account combo and current-balance box are never turned back on here, so they stay
        /// display-only.
        /// </summary>
        private void disableControllers()
        {                      
            cmbForInventoryAccount.Enabled = false;
            txtCurrentBalance.Enabled = false;        
            txtSetEndingBalance.Enabled = false;
        }
        private void enableControllers()
        {            
            txtSetEndingBalance.Enabled = true;
        }
        /// <summary>
        /// Shared Enter handler for the date, text and combo inputs. For a C1Combo, the editing
        /// area's color is EditorBackColor, not BackColor. Senders of any other type are ignored.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }        
        }
        /// <summary>
        /// Counterpart of colorBackground_Enter. It restores white for the same three control
        /// types.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.White;
            }
        }
        private void btnCancel_Click(object sender, EventArgs e)
        {          
            this.Close();
        }
        private void dateAsOfDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Key character 13 is Enter. Marking it handled keeps the date box from acting on it
            // itself, and the balance is recalculated only if the account lookup succeeds.
            if (e.KeyChar == 13)
            {
                e.Handled = true;
                enableControllers();
                if (initCmbForInventoryAccount())
                {
                    setInventoryCurrentBalance();
                    txtSetEndingBalance.Focus();
                }
            }

        }

        /// <summary>
        /// Picking a date from the calendar resets the department to index 0, the "&lt;None&gt;"
        /// row, so the balance first shows for the whole ledger.
        /// </summary>
        private void dateAsOfDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            enableControllers();
            if(depts.Count >0)
            cmbDept.SelectedIndex = 0;
            if (initCmbForInventoryAccount())
            {
                setInventoryCurrentBalance();
                txtSetEndingBalance.Focus();
            }
           

        }
        /// <summary>
        /// The year test is delegated to AlneRel.checkExpirationDate. When it reports true, the
        /// user is told and focus goes back to the date, and the true result makes btnOk_Click
        /// stop.
        /// </summary>
        private Boolean isDateExpired()
        {
            AlneRel au = new AlneRel();
            if (au.checkExpirationDate(((DateTime)dateAsOfDate.Value).Year))
            {
                MessageBox.Show("Setting a date or after the application's expiry date is restricted.\n\n			Please contact the system administrator.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateAsOfDate.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// A true result from AlneRel.isDateBefore triggers a Yes/No prompt. Yes returns false so
        /// saving goes on, and No returns true so btnOk_Click stops. Any other case returns false.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel au = new AlneRel();
            if (au.isDateBefore(((DateTime)dateAsOfDate.Value).Year))
            {
                DialogResult result = MessageBox.Show("The Year for today's date is " + Convert.ToString(DateTime.Now.Year) + ", you are restricting data entry for Year " + Convert.ToString(dateAsOfDate.Value) + ". \nDo you wish to continue?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (result == DialogResult.Yes)
                {                   
                    return false;
                }
                else
                {
                    dateAsOfDate.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Department text is checked only when a department list exists. An empty entry passes
        /// through deptEntryFound.
        /// </summary>
        private Boolean validateInput()
        {
            if (depts.Count > 0)
            {
                if (!deptEntryFound(cmbDept.Text))
                {
                    MessageBox.Show("Department not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                    return false;
                }
            }
            return true;
           
        }
        /// <summary>
        /// Gathers entries for one account number from January 1 of the as-of year through the
        /// as-of date. It keeps only those whose idDept equals idDept, where 0 stands for no
        /// department, and adds each entry's debit and credit amounts.
        /// </summary>
        private decimal getGLEntriesTotalAmounts(float accountNumber, long idDept)
        {
            decimal totalAmounts = 0;
            ReportOptions options = new ReportOptions();
            options.startDate = new DateTime(((DateTime)dateAsOfDate.Value).Year, 1, 1);
            options.endDate = Convert.ToDateTime(dateAsOfDate.Value);
            options.startAccountNumber = accountNumber;
            options.endAccountNumber = accountNumber;

            List<InventoryTable> inventoryEntries = glc.populateInventoryEntries(options);
            inventoryEntries = inventoryEntries.FindAll(i => i.idDept == idDept);
            totalAmounts = inventoryEntries.Sum(i => i.debitAmount + i.creditAmount);
           return totalAmounts;
        }
        private void setInventoryCurrentBalance()
        {
            decimal inventoryOpeningBal = 0;
            decimal inventoryEntriesAmounts = 0;
            long deptId = 0;
            // An empty date would make the conversions below fail, so the method stops and leaves
            // the shown balance unchanged.
            if (dateAsOfDate.Text == string.Empty)
                return;
            int inventoryAccountType = 8;
            ChartOfAccountsTable inventoryChart = glc.populateCOAbyAcctType(inventoryAccountType); //Inventory
            // Resyncs Value from the typed Text, so a date typed but not yet committed is the one
            // used.
            dateAsOfDate.Value = Convert.ToDateTime(dateAsOfDate.Text);
            if (cmbDept.Text.Equals("<None>") || cmbDept.Text == "") 
                inventoryOpeningBal = glc.populateOpeningBalanceFromGLMaster(((DateTime)dateAsOfDate.Value).Year, inventoryChart.id, null);  
            else
            {
                // The combo's Text shows departmentName, the DisplayMember, so it is matched
                // against the name as well as against departmentID.
                MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text || i.departmentName == cmbDept.Text);
                // If the text matches no department, deptId stays 0 and the opening balance stays
                // 0, so only the no-department entries are added.
                if (dept != null)
                {
                    deptId = dept.id;
                    inventoryOpeningBal = glc.populateOpeningBalanceFromGLMaster(((DateTime)dateAsOfDate.Value).Year, inventoryChart.id, dept.id);
                }
            }
            
            inventoryEntriesAmounts = getGLEntriesTotalAmounts(inventoryChart.accountNumber, deptId);      
            // The shown value is the opening balance plus that year's entries. For example, 1000 +
            // 234.5 displays as "1,234.50".
            txtCurrentBalance.Text = (inventoryOpeningBal + inventoryEntriesAmounts).ToString("#,##0.00");
        }

        /// <summary>
        /// The two negations cancel, so the result is current balance minus ending balance. For
        /// example, 1,500.00 and 1,200.00 give 300, and 1,200.00 and 1,500.00 give -300.
        /// </summary>
        private decimal setGLEntryAmount()
        {
            decimal currentAmounts = decimal.MinusOne * decimal.Parse(txtCurrentBalance.Text);
            return decimal.MinusOne * currentAmounts - decimal.Parse(txtSetEndingBalance.Text);
        }

        private LedgerTable saveInventoryToLedger()
        {
            LedgerTable ledger = new LedgerTable();
            ledger.entryDate = Convert.ToDateTime(dateAsOfDate.Value);
            ledger.vendorItemDesc = "Inventory Amount";
            // The header stores only the size of the adjustment. Its direction is carried by the
            // detail lines.
            ledger.totalAmount = Math.Abs(setGLEntryAmount());

           glc.saveLedger(ledger);

            return ledger;
        }
        /// <summary>
        /// Both lines carry the same absolute amount. A positive difference debits
        /// idEndingInventory and credits idInventory, while zero or a negative difference does the
        /// reverse. For example, 300 debits idEndingInventory 300 and credits idInventory 300.
        /// </summary>
        private void saveInventoryToLedgerDetails(long idLedger, long idInventory, long idEndingInventory, long idDept) 
        {
            List<LedgerDetailsTable> ledgerDetails = new List<LedgerDetailsTable>();
            LedgerDetailsTable ledgerDetail = null;
            decimal entryAmount;
            entryAmount = setGLEntryAmount();

            //Debit Entry

            ledgerDetail = new LedgerDetailsTable();
            ledgerDetail.amount = Math.Abs(entryAmount);
            ledgerDetail.credit = false;
            ledgerDetail.idDepartment = idDept;
            ledgerDetail.idLedger = idLedger;
            if (entryAmount > decimal.Zero)
                ledgerDetail.idAccount = idEndingInventory;
            else
                ledgerDetail.idAccount = idInventory;

            ledgerDetails.Add(ledgerDetail);

            //Credit Entry

            ledgerDetail = new LedgerDetailsTable();
            ledgerDetail.amount = Math.Abs(entryAmount);
            ledgerDetail.credit = true;
            ledgerDetail.idLedger = idLedger;
            ledgerDetail.idDepartment = idDept;
            if (entryAmount > decimal.Zero)
                ledgerDetail.idAccount = idInventory;
            else
                ledgerDetail.idAccount = idEndingInventory;

            ledgerDetails.Add(ledgerDetail);

            glc.saveLedgerDetails(ledgerDetails);

        }
        /// <summary>
        /// Returns 0 for an empty entry, "&lt;None&gt;" or text that matches no department.
        /// Otherwise it returns the id of the row whose ID or name matches.
        /// </summary>
        private long getIdDept() 
        {
            long idDept = 0;            
            if (cmbDept.Text == string.Empty || cmbDept.Text == "<None>")
            {
                return 0;
            }
            else
            {
                MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text || i.departmentName == cmbDept.Text);
                if (dept != null)
                    idDept = dept.id;
                else
                {
                    return 0;
                }
            }
            return idDept;
        }
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (!validateInput()) return;

            if (dateAsOfDate.Text == string.Empty)
            {
                MessageBox.Show("Date As Of is required.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateAsOfDate.Focus();
                return;
            }

            // The date checks run in order and each can abort before any balance is computed or
            // saved.
            if (isDateExpired())
                return;

            if (isDateBefore())
                return;

            enableControllers();
            // Recomputes the current balance for the present date and department, so the amount
            // posted uses the same figure the user sees.
            if (initCmbForInventoryAccount())
            {
                setInventoryCurrentBalance();
                txtSetEndingBalance.Focus();
            }

            decimal endingBalance;
            // A missing or non-numeric ending balance keeps the dialog open so the user can fix
            // it.
            if (txtSetEndingBalance.Text == string.Empty || !decimal.TryParse(txtSetEndingBalance.Text, out endingBalance))
            {
                MessageBox.Show("Set Ending Balance is required.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtSetEndingBalance.Focus();
            }
            else
            {

                //Get AccountNumber for Inventory (8) and Automatically Closes Income Summary (10)
                int inventoryAccountType = 8;
                // The type-10 account is passed as idEndingInventory, so it receives the other
                // side of each entry.
                int incomeSummaryAccountType = 10;
                ChartOfAccountsTable inventoryChart = glc.populateCOAbyAcctType(inventoryAccountType);
                ChartOfAccountsTable incomeSummaryChart = glc.populateCOAbyAcctType(incomeSummaryAccountType);

                if (inventoryChart.id == 0)
                {
                    MessageBox.Show("There is no Account for Inventory.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);                    
                }
                else if (incomeSummaryChart.id == 0)
                {
                    MessageBox.Show("There is no Account for Income Summary.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);                    
                }
                else
                {
                    // The ledger header is saved first, and its id is then passed to the detail
                    // lines.
                    LedgerTable ledger = saveInventoryToLedger();
                    saveInventoryToLedgerDetails(ledger.id, inventoryChart.id, incomeSummaryChart.id, getIdDept());
                }

                // Once a valid ending balance was entered, the form closes even if one of the
                // accounts was missing and nothing was saved.
                this.Close();
            }
        }

        private void txtSetEndingBalance_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                // Turns Enter into Tab so focus moves to the next control, and Handled stops the
                // Enter key from reaching the box.
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        private Boolean deptEntryFound(string dept) 
        {
            // An empty entry counts as found, so leaving the department blank passes validation.
            if (dept.Equals(string.Empty))
                return true;

            // Matches either the ID or the displayed name, because the combo's Text shows
            // departmentName.
            var deptData = depts.Find(i => i.departmentID == dept || i.departmentName == dept);
            if (deptData == null)
                return false;
            else
                return true;

        }
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                e.Handled = true;
                if (validateInput())
                {
                    // The result of the account lookup is ignored, so the balance is recalculated
                    // even when no inventory account exists.
                    initCmbForInventoryAccount();
                    setInventoryCurrentBalance();
                    txtSetEndingBalance.Focus();
                }
            }

        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Runs the same steps as pressing Enter in the department combo.
            if (validateInput())
            {
                initCmbForInventoryAccount();
                setInventoryCurrentBalance();
                txtSetEndingBalance.Focus();
            }

        }

    }
}
