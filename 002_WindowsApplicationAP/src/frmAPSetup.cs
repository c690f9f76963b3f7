/*
 * Edits the accounts payable setup: which chart-of-accounts entry tracks the AP balance, and the
 * AP preferences such as cash or accrual posting to the GL. The constructor loads the setup record
 * and the group 4 accounts through APController, fills two linked combos (account number and
 * account name) and the preference checkboxes, then locks the account choice if AP ledger entries
 * have already been posted to the GL. The Click Here button finds or creates an AP account and
 * links it at once. OK validates the selection and the posting basis, saves the setup and marks
 * the chosen account with reserved type 11. The coas list is shared state used by validation, the
 * combo sync handlers and account creation, and it is read again each time the account tab is
 * rebuilt.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WELSANOR;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using C1.Win.C1List;
using System.Drawing.Drawing2D;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP
{
    public partial class frmAPSetup : C1RibbonForm
    {
        /// <summary>
        /// Every read and write of setup and account data in this form goes through this
        /// controller.
        /// </summary>
        APController apc;
        /// <summary>
        /// Loaded once in InitData, changed in place by CreateAPAccount and the OK handler, then
        /// saved through UpdateAPSetup.
        /// </summary>
        APSetup apSetup;
        /// <summary>
        /// Holds only accounts with idGroup 4 and is replaced, not merged, on every InitCoas call,
        /// so any lookup sees the latest read.
        /// </summary>
        List<ChartOfAccounts> coas;
        private List<ChartOfAccounts> sortedAcctNames;  //Init cmbAcctName

        public frmAPSetup()
        {
            apc = new APController();
            apSetup = null;
            coas = null;
            sortedAcctNames = null;
            InitializeComponent();
            InitData();

            // When an account is already linked but neither posting basis has been saved yet, the
            // form opens on the preferences tab (index 1) so that a basis gets picked.
            if(apSetup.idCoa!=0)
                if (apSetup.accrualTransaction != true && apSetup.cashTransaction != true)
                    c1DockingTabGLSetUp.SelectedIndex = 1;

            TabAPAccountSetup((long)apSetup.idCoa);
            TabAPPreferences();

            // Runs last so that its hiding and disabling take precedence over the visibility that
            // InitForm chose in TabAPAccountSetup.
            CannotChangeAccountsPayable();
        }

        private void CannotChangeAccountsPayable()
        {
            // Any posted entry at all locks the account: both combos are disabled and only the
            // cannot-change message stays visible. The constructor is the only caller.
            List<APLedger> postedLedger = apc.populateAPLedgerPostingToGL();
            if (postedLedger.Count > 0)
            {
                cmbAcctNum.Enabled = false;
                cmbAcctName.Enabled = false;
                label1.Visible = false;
                lblAPAcctFound.Visible = false;
                lblAPAcctFoundVerification.Visible = false;
                lblAPAcctNotFound.Visible = false;
                btnClickHere.Visible = false;
                lblCannotChangeAP.Visible = true;
            }
        }

        #region Functions TabAPAccountSetup

        /// <summary>
        /// Rebuilds the account tab for idCoa; zero means no account is linked. It runs from the
        /// constructor and again after CreateAPAccount links an account.
        /// </summary>
        private void TabAPAccountSetup(long idCoa)
        {
            if (idCoa != 0)
                InitForm(true);
            else
                InitForm(false);
            // coas is read again first, so the name combo also lists an account CreateAPAccount
            // has just added; the name combo is bound before InitCmbAcctNum sets cmbAcctName.Text.
            InitCoas();
            InitCmbAcctName();
            InitCmbAcctNum(idCoa);
        }

        /// <summary>
        /// Only sets Visible to false, so a later call never brings back a label that an earlier
        /// call hid. With an account found, the not-found text and the Click Here prompt are
        /// hidden; otherwise the found and verification texts are hidden.
        /// </summary>
        private void InitForm(bool apAccountPayableFound)
        {
            if (apAccountPayableFound)
            {
                lblAPAcctNotFound.Visible = false;
                label1.Visible = false;
                btnClickHere.Visible = false;
            }
            else
            {
                lblAPAcctFound.Visible = false;
                lblAPAcctFoundVerification.Visible = false;
            }
        }

        private void TabAPPreferences()
        {
            // Copies the saved preferences into the checkboxes, with Convert.ToBoolean giving the
            // checked state of each field.
            chkBoxPostToGLOnAccrualBasis.Checked = Convert.ToBoolean(apSetup.accrualTransaction);
            chkBoxPostToGLOnCashBasis.Checked = Convert.ToBoolean(apSetup.cashTransaction);
            chkBoxPreviewChecks.Checked = Convert.ToBoolean(apSetup.previewChecks);
            chkBoxUseCurrentDateForInvoiceDate.Checked = Convert.ToBoolean(apSetup.useCurrentDateForInvoiceDate);
            chkBoxUseVendorPayTerms.Checked = Convert.ToBoolean(apSetup.useVendorPaymentTerms);
            chkBoxAllowDuplicateInvoiceNumber.Checked = Convert.ToBoolean(apSetup.allowDuplicateInvoiceNumber);
            // Once either basis has been saved as true, both basis checkboxes are disabled. The
            // basis can then no longer be changed here, though the saved values still show.
            if (apSetup.cashTransaction)
            {
                chkBoxPostToGLOnCashBasis.Enabled = false;
                chkBoxPostToGLOnAccrualBasis.Enabled = false;
            }
            else if (apSetup.accrualTransaction)
            {
                chkBoxPostToGLOnCashBasis.Enabled = false;
                chkBoxPostToGLOnAccrualBasis.Enabled = false;
            }
        }

        /// <summary>
        /// Reads coas again and binds the number combo to it in list order. Five columns are
        /// hidden, and the dropdown width is the measured idGroup column plus the accountName
        /// column.
        /// </summary>
        private void InitCmbAcctNum(long idCoa)
        {
            InitCoas();
            cmbAcctNum.DataSource = coas;
            cmbAcctNum.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["reservedType"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAcctNum.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbAcctNum.ValueMember = "id";
            cmbAcctNum.DisplayMember = "accountNumber";
            cmbAcctNum.ColumnHeaders = false;
            cmbAcctNum.ExtendRightColumn = true;
            int width1 = GetDropDownWidthCol1(cmbAcctNum, "idGroup");
            int width2 = GetDropDownWidthCol2(cmbAcctNum, "accountName");
            cmbAcctNum.Splits[0].DisplayColumns["idGroup"].Width = width1;
            cmbAcctNum.Splits[0].DisplayColumns["accountName"].Width = width2;
            cmbAcctNum.DropDownWidth = width1 + width2;

            //select the right coa in combobox1
            ChartOfAccounts coa = coas.Find(i => i.id == idCoa);
            if (coa != null)
            {
                cmbAcctNum.Text = coa.accountNumber.ToString();
                cmbAcctName.Text = coa.accountName;
            }
        }

        private void apAccountExist()
        {
            label1.Visible = false;
        }
        #endregion

        #region Init functions
        private void InitData()
        {
            // Loads the single setup record that the rest of the form reads and writes.
            apSetup = apc.populateAPSetup();
            InitCoas();  
        }

        private void InitCoas()
        {
            // The full chart is fetched and then filtered, so an account outside group 4 can never
            // be picked, found or matched here.
            coas = apc.populateChartOfAccounts();
            coas = coas.FindAll(i => i.idGroup == 4); //Accounts Payable
        }

        private void InitCmbAcctName()
        {
            // The name combo shows the same accounts sorted by name, so its row order differs from
            // that of the number combo.
            sortedAcctNames = new List<ChartOfAccounts>();
            sortedAcctNames = coas.OrderBy(i => i.accountName).ToList();    //Need Ordered coas  USE LINQ
            cmbAcctName.DataSource = sortedAcctNames;
            cmbAcctName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["reservedType"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbAcctName.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbAcctName.ValueMember = "id";
            cmbAcctName.DisplayMember = "accountName";
            cmbAcctName.ColumnHeaders = false;
            cmbAcctName.ExtendRightColumn = true;
            int width2 = GetDropDownWidthCol2(cmbAcctName, "accountName");
            cmbAcctName.Splits[0].DisplayColumns["accountName"].Width = width2;
            cmbAcctName.DropDownWidth = width2;
        }

        //C1 Combobox Column autosizing
        public int GetDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestItemString = string.Empty;
            int maxWidth = 20;
            int currentItemWidth = 0;
            //Loop to find longest text entry in the array
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string currentItemText = cmb.GetItemText(i, colName);
                currentItemWidth = TextRenderer.MeasureText(currentItemText, cmb.Font).Width;
                if (currentItemWidth > maxWidth)
                {
                    maxWidth = currentItemWidth;
                }
            }
            return maxWidth;
        }

        public int GetDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestItemString = string.Empty;
            int maxWidth = 20;
            int currentItemWidth = 0;
            //Loop to find longest text entry in the array
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string currentItemText = cmb.GetItemText(i, colName);
                currentItemWidth = TextRenderer.MeasureText(currentItemText, cmb.Font).Width;
                if (currentItemWidth > maxWidth)
                {
                    maxWidth = currentItemWidth;
                }
            }
            return maxWidth + SystemInformation.VerticalScrollBarWidth;;
        }
        #endregion

        #region Button AP_Account Functions
        /// <summary>
        /// Spaces are removed first, then every remaining character must be upper case. "ACCOUNTS
        /// PAYABLE" gives true, "Accounts Payable" gives false, and a digit or punctuation mark
        /// gives false. An input of only spaces gives true, because All is true on an empty
        /// sequence.
        /// </summary>
        private bool accountNameUpperCase(string accountName)
        {
            accountName = accountName.Replace(" ", string.Empty);

            if (accountName.All(char.IsUpper)) return true; else return false;
        }

        private void CreateAPAccount()
        {
            // The new account name follows the casing of the group 4 header, so it matches the
            // style of the existing chart.
            GroupChartOfAccounts coaGroupHeader = apc.populateGroupChartOfAccounts(4);
            String apAccountName = accountNameUpperCase(coaGroupHeader.headerName) ? "ACCOUNTS PAYABLE" : "Accounts Payable";

            // Only Accounts Payable
            ChartOfAccounts coa1 = coas.Find(i => i.accountName.ToLower() == apAccountName.ToLower());
            if (coa1 != null)
            {
                // The link is saved right away through UpdateAPSetup, before OK is pressed, so it
                // stays even if the form is then closed.
                apSetup.idCoa = coa1.id;
                apc.UpdateAPSetup(apSetup);
                // A copy of the account is saved with reserved type 11, which is the same marker
                // that UpdateCOA sets on OK.
                ChartOfAccounts coa2 = new ChartOfAccounts();
                coa2.accountName = coa1.accountName;
                coa2.accountNumber = coa1.accountNumber;
                coa2.idGroup = coa1.idGroup;
                coa2.accountActive = coa1.accountActive;
                coa2.accountCashFlow = coa1.accountCashFlow;
                coa2.accountConsolidateThru = coa1.accountConsolidateThru;
                coa2.reservedType = 11;
                coa2.id = coa1.id;
                apc.UpdateCOA(coa2);
                TabAPAccountSetup(coa2.id);
                MessageBox.Show(coa1.accountNumber.ToString() + " " + apAccountName + " Account Has Been Linked To Accounts Payable", "Ralvatix Accounting System", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            //Create new one
            else
            {
                ChartOfAccounts coa = new ChartOfAccounts();
                coa.accountName = apAccountName;
                // No matching account exists, so a new one is built with the next free number
                // above the group header and saved.
                coa.accountNumber = getApAccountNumber();
                coa.idGroup = 4;
                coa.accountActive = true;
                coa.reservedType = 11;
                apc.saveChartOfAccounts(coa);
                // coa.id is read after saveChartOfAccounts, and the setup is linked to whatever id
                // the object holds at that point.
                apSetup.idCoa = coa.id;
                apc.UpdateAPSetup(apSetup);
                TabAPAccountSetup(coa.id);
                MessageBox.Show(coa.accountNumber.ToString() + " " + apAccountName + " Account Has Been Created And Linked To Accounts Payable", "Ralvatix Accounting System", MessageBoxButtons.OK,  MessageBoxIcon.Asterisk);
            }
        }

        /// <summary>
        /// Counts up from the group header's headerAccount plus 1 until no account in coas uses the
        /// number. Example: header 2000 with 2001 and 2002 already taken gives 2003. Only group 4
        /// accounts are checked.
        /// </summary>
        private Single getApAccountNumber()
        {
            Single apAccount = 0;
            
            Int64 idGroupApAccount = 4;
            var apGroupChartOfAccounts = apc.populateGroupChartOfAccounts(idGroupApAccount);
            apAccount = apGroupChartOfAccounts.headerAccount + 1;
            while (true)
            {
                ChartOfAccounts cf = coas.Find(i => i.accountNumber == apAccount);
                if (cf == null)
                {
                    break;
                }
                apAccount++;
            }


            return apAccount;
        }
        #endregion

        /// <summary>
        /// Returns true only when both combos have text and the number text parses as a float that
        /// matches an account in coas. The name text is only checked for being non-empty.
        /// </summary>
        private bool verifyForm()
        {
            if (cmbAcctNum.Text == string.Empty)
            {
                MessageBox.Show("Account to track Account Payable balance Not selected", "Ralvatix Accounting System", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbAcctNum.Focus();
                return false;
            }
            else if (cmbAcctName.Text == string.Empty)
            {
                MessageBox.Show("Account to track Account Payable balance Not selected", "Ralvatix Accounting System", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbAcctName.Focus();
                return false;
            }
            else
            {
                float acctNum;
                ChartOfAccounts newcoa = float.TryParse(cmbAcctNum.Text, out acctNum) ? coas.Find(i => i.accountNumber == acctNum) : null;
                if (newcoa == null)
                {
                    MessageBox.Show("Selected APT account doese not exist", "Ralvatix Accounting System", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbAcctNum.Select();
                    return false;
                }
            }
            return true;
        }

        #region Button Click
        private void btnOk_Click(object sender, EventArgs e)
        {
            // The order matters here: GetInfoFromTabAPAccountSetup parses and looks up the number
            // without checks, so it relies on verifyForm having passed.
            if (!verifyForm()) return;

            // The click handlers keep the two basis boxes exclusive, but both can still be
            // unchecked when nothing was saved and neither box has been clicked.
            if (chkBoxPostToGLOnCashBasis.Checked == false && chkBoxPostToGLOnAccrualBasis.Checked == false)
            {
                MessageBox.Show("Please select either Accrual or Cash Basis posting to be used", "Ralvatix Accounting System", MessageBoxButtons.OK, MessageBoxIcon.Error);
                c1DockingTabGLSetUp.SelectedIndex = 1;
                return;
            }
            GetInfoFromTabAPAccountSetup();
            GetInfoFromTabAPPreferences();
            apc.UpdateAPSetup(apSetup);
            // Uses the id that was just saved, so the account picked in the combo is the one
            // marked with reserved type 11.
            UpdateCOA((long)apSetup.idCoa);
            DialogResult = DialogResult.OK;
            this.Close();
        }

        private void UpdateCOA(long idAPcoa)
        {
            // Loads a single account by id. If no account comes back, nothing is updated and the
            // OK handler still closes the form.
            ChartOfAccounts coa = apc.populateChartOfAccounts(idAPcoa);
            if (coa != null)
            {
                coa.reservedType = 11;
                apc.UpdateCOA(coa);
            }
        }

        private void GetInfoFromTabAPAccountSetup()
        {
            // Turns the displayed account number back into an id through coas, because the combos
            // are synced through their Text and not through the selected value.
            long idcoa= coas.Find(i => i.accountNumber == float.Parse(cmbAcctNum.Text)).id;
            apSetup.idCoa = idcoa;
        }

        private void GetInfoFromTabAPPreferences()
        {
            apSetup.accrualTransaction = chkBoxPostToGLOnAccrualBasis.Checked;
            apSetup.cashTransaction = chkBoxPostToGLOnCashBasis.Checked;
            apSetup.previewChecks = chkBoxPreviewChecks.Checked;
            apSetup.useCurrentDateForInvoiceDate = chkBoxUseCurrentDateForInvoiceDate.Checked;
            apSetup.useVendorPaymentTerms = chkBoxUseVendorPayTerms.Checked;
            apSetup.allowDuplicateInvoiceNumber = chkBoxAllowDuplicateInvoiceNumber.Checked;
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnClickHere_Click(object sender, EventArgs e)
        {
            CreateAPAccount();
        }

        #endregion

        #region ComboBox Select Change
        /// <summary>
        /// Keeps the name combo in step with the chosen number. If no account matches, the number
        /// text is cleared so verifyForm will reject it. Focus then moves to OK.
        /// </summary>
        private void cmbAcctNum_SelectionChangeCommitted(object sender, EventArgs e)
        {
            ChartOfAccounts newcoa = coas.Find(i => i.accountNumber == float.Parse(cmbAcctNum.Text));
            if (newcoa != null)
                cmbAcctName.Text = newcoa.accountName;
            else
                cmbAcctNum.Text = string.Empty;
            btnOk.Focus();
        }

        private void cmbAcctName_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // The name match is exact and case-sensitive. When nothing matches, the number combo
            // keeps its previous text.
            ChartOfAccounts newcoa = coas.Find(i => i.accountName == cmbAcctName.Text);
            if (newcoa != null)
                cmbAcctNum.Text = newcoa.accountNumber.ToString();
            btnOk.Focus();
        }
        #endregion

        #region Enter/Leave comboBox/textBox/dateTextBox

        /// <summary>
        /// Highlights the focused editor; for a C1Combo only the editor area is colored. Any other
        /// sender type is left as it is.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                (sender as C1DateEdit).BackColor = Color.BlanchedAlmond;
            }
            else if(sender is C1TextBox)
            {
                (sender as C1TextBox).BackColor = Color.BlanchedAlmond;
            }
            else if(sender is C1Combo)
            {
                (sender as C1Combo).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Restores the white background that colorBackground_Enter replaced.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                (sender as C1DateEdit).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                (sender as C1TextBox).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                (sender as C1Combo).EditorBackColor = Color.White;
            }
        }
        #endregion

        /// <summary>
        /// After any click exactly one basis box is checked: checking cash clears accrual, and
        /// clearing cash checks accrual.
        /// </summary>
        private void chkBoxPostToGLOnCashBasis_Click(object sender, EventArgs e)
        {
            if (chkBoxPostToGLOnCashBasis.Checked)
                chkBoxPostToGLOnAccrualBasis.Checked = false;
            else if (!chkBoxPostToGLOnCashBasis.Checked)
                chkBoxPostToGLOnAccrualBasis.Checked = true;
        }

        /// <summary>
        /// Mirrors the cash handler, so the two boxes always leave a click with opposite states.
        /// </summary>
        private void chkBoxPostToGLOnAccrualBasis_Click(object sender, EventArgs e)
        {
            if (chkBoxPostToGLOnAccrualBasis.Checked)
                chkBoxPostToGLOnCashBasis.Checked = false;
            else if (!chkBoxPostToGLOnAccrualBasis.Checked)
                chkBoxPostToGLOnCashBasis.Checked = true;
        }
    }
}
