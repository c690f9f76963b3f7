/*
 * Runs the form for entering a new general-ledger check disbursement, or for showing and updating
 * a saved one, with all data loaded through GLController. The constructor that takes a ledger id
 * does the setup in order: it builds the controls, loads the GL master rows, then picks the
 * new-entry path or the update path. Both paths call setCombos before anything else, because it
 * fills the checking-account list and the other lookup lists that later steps read. The update
 * path fills the header from the ledger and check-register rows and the debit grid from the ledger
 * details. It then locks entries that are posted or reconciled. getAccountBalances totals one
 * account's debits minus credits from the start of the fiscal year to today and adds the opening
 * balance.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using C1.Win.C1Report;
using WindowsApplication_GL.Business_Layer;
using System.Resources;
using System.Windows.Forms.VisualStyles;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Controller behind every load in this form: ledger, check register, vendors, journals,
        /// accounts and GL setup.
        /// </summary>
        GLController glc;

        List<ChartOfAccountsTable> coas;
        List<ChartOfAccountsTable> coasAcctName;
        List<MainDepartmentsTable> depts;
        List<MainVendorTable> vendors;
        /// <summary>
        /// Filled by initData. getOpeningBalanceFromGLMaster searches it, so that method needs
        /// initData to have run first.
        /// </summary>
        List<GLMasterTable> masterEntries = null;
        List<MainCheckingAccountsTable> mainCheckingAccounts;
        List<GLGroupChartOfAccountsTable> gcoas;
        List<JournalTable> journals;
        GLSetupTable glSetup;
        GLYearEndCloseTable glYearEndClose;

        /// <summary>
        /// Id of the chosen checking account. It stays 0 in a new entry unless exactly one account
        /// exists; the update path takes it from the check register.
        /// </summary>
        long idMainCheckingAccount = 0;
        /// <summary>
        /// Check number proposed when the form opened (last number plus one). It is set only when a
        /// single checking account is chosen automatically.
        /// </summary>
        string savedCheckNumber = String.Empty;
        /// <summary>
        /// Ledger total in the update path, read back from the currency text shown in
        /// txtDebitTotalAmount.
        /// </summary>
        decimal savedDebitAmountTotals = 0.00M;
        /// <summary>
        /// 0 means a new entry; any other value is the ledger row to load and show.
        /// </summary>
        long idLedger = 0;
        bool acctExists = false;
        bool answerAccepted = true;

        System.Windows.Forms.ToolTip ToolTip1;
        System.Windows.Forms.ToolTip ToolTip2;
        string selectedValue;

        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Builds the controls only. It does not call initStyles or initData and does not pick new
        /// or update mode, so the lookup lists stay null until a caller loads them.
        /// </summary>
        public frmAddNewGLCheck()
        {

            glc = new GLController();

            coas = null;
            coasAcctName = null;
            depts = null;
            vendors = null;
            masterEntries = null;
            mainCheckingAccounts = null;
            gcoas = null;
            journals = null;
            glSetup = null;
            glYearEndClose = null;

            idMainCheckingAccount = 0;
            savedCheckNumber = String.Empty;
            savedDebitAmountTotals = 0.00M;

            idLedger = 0;
            acctExists = false;
            answerAccepted = true;

            ToolTip1 = new System.Windows.Forms.ToolTip();
            ToolTip2 = new System.Windows.Forms.ToolTip();
            selectedValue = "";

            InitializeComponent();

        }

        /// <summary>
        /// The order matters: controls must exist before initStyles and initData touch them.
        /// idLedger is reset to 0 above and then set to ledgerId here, just before the mode is
        /// chosen.
        /// </summary>
        public frmAddNewGLCheck(long ledgerId)
        {

            glc = new GLController();

            coas = null;
            coasAcctName = null;
            depts = null;
            vendors = null;
            masterEntries = null;
            mainCheckingAccounts = null;
            gcoas = null;
            journals = null;
            glSetup = null;
            glYearEndClose = null;

            idMainCheckingAccount = 0;
            savedCheckNumber = String.Empty;
            savedDebitAmountTotals = 0.00M;

            idLedger = 0;
            acctExists = false;
            answerAccepted = true;

            ToolTip1 = new System.Windows.Forms.ToolTip();
            ToolTip2 = new System.Windows.Forms.ToolTip();
            selectedValue = "";

            InitializeComponent();
            initStyles();
            initData();
            // Shows the tooltips after 5 milliseconds.
            ToolTip1.InitialDelay = 5;
            ToolTip2.InitialDelay = 5;

            idLedger = ledgerId;

            // A ledger id of 0 opens a blank entry; any other id loads that ledger.
            if (idLedger == 0)
                newCheckLedgerEntryForm();
            else
                updateCheckLedgerEntryForm();
        }

        /// <summary>
        /// Clears the header for a new check. setCombos must run first because the
        /// mainCheckingAccounts count below is only filled by initCmbCheckingAccount.
        /// </summary>
        public void newCheckLedgerEntryForm()
        {

            setCombos();
            setCombosInGrid();

            lblLastCheck.Visible = false;
            txtLastCheck.Text = String.Empty;
            txtLastCheck.Visible = false;

            txtCheckNumber.Text = String.Empty;
            // The date editor takes today's date as a short date string.
            dateEditCheckDate.Value = DateTime.Today.ToShortDateString();

            // With exactly one checking account it is chosen for the user and the next check
            // number is proposed; for example, lastCheckNumber 1042 gives "1043". With any other
            // count, focus goes to the account combo, and the id stays 0 and the check number
            // empty.
            if (mainCheckingAccounts.Count == 1)
            {

                cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
                idMainCheckingAccount = mainCheckingAccounts[0].id;
                txtCheckNumber.Text = getCheckNumber(mainCheckingAccounts[0].lastCheckNumber);
                savedCheckNumber = txtCheckNumber.Text;

                dateEditCheckDate.Select();
                dateEditCheckDate.Focus();

            }
            else
            {
                cmbCheckingAccount.Select();
                cmbCheckingAccount.Focus();
            }

            txtStreetAddress1.Text = String.Empty;
            txtStreetAddress2.Text = String.Empty;
            txtCity.Text = String.Empty;
            txtState.Text = String.Empty;
            txtZip.Text = String.Empty;
            txtInvoiceNumber.Text = String.Empty;
            // DBNull.Value leaves the invoice date editor empty instead of putting a date in it.
            dateEditInvoiceDate.Value = DBNull.Value;
            // Hidden for new entries. The cleared state only comes from a saved credit detail in
            // fillGrd.
            chkBoxClearedBank.Visible = false;

            txtDescription.Text = String.Empty;
            txtCheckMemo.Text = String.Empty;

        }

        /// <summary>
        /// Loads the ledger row, then its check-register row, then matches the register's checking
        /// account against the list setCombos loaded. That list must hold the matching account,
        /// because bankName is read from the result.
        /// </summary>
        public void updateCheckLedgerEntryForm()
        {

            this.Text = "Update General Ledger Disbursement Entry";
            setCombos();
            setCombosInGrid();

            lblLastCheck.Visible = false;
            txtLastCheck.Visible = false;

            LedgerTable ledger = glc.populateLedger(idLedger);
            MainCheckRegisterTable mainCheckRegister = glc.populateMainCheckRegister(ledger.idMainCheckRegister);

            MainCheckingAccountsTable mainCheckingAccount = mainCheckingAccounts.Find(delegate (MainCheckingAccountsTable p)
            {

                return p.id == mainCheckRegister.idCheckingAccount;

            });

            cmbCheckingAccount.Text = mainCheckingAccount.bankName;
            idMainCheckingAccount = mainCheckingAccount.id;
            cmbCheckingAccount.Focus();
            dateEditCheckDate.Value = ledger.entryDate;
            txtCheckNumber.Text = ledger.checkNumber;
            txtCheckNumber.Enabled = true;

            // Finds the vendor by the ledger's idVendor. If found, the vendor code, name, address
            // and account number are filled. If not, the ledger's free-text vendorItemDesc goes
            // into the name combo.
            MainVendorTable mainVendor = vendors.Find(delegate (MainVendorTable p)
            {

                return p.id == ledger.idVendor;

            });

            if (mainVendor != null)
            {
                cmbVendorCode.SelectedValue = mainVendor.id;
                cmbVendorCode.Text = mainVendor.vendorID;

                cmbVendorName.Text = mainVendor.vendorName;

                MainAddressInfoTable addressInfo = glc.populateMainAddresInfo(mainVendor.idAddressInfo);

                txtStreetAddress1.Text = addressInfo.address1;
                txtStreetAddress2.Text = addressInfo.address2;
                txtCity.Text = addressInfo.city;
                txtState.Text = addressInfo.state;
                txtZip.Text = addressInfo.zip;
                txtCreditCardAcctNumber.Text = mainVendor.accountNumber;

            }
            else
                cmbVendorName.Text = ledger.vendorItemDesc;

            cmbJournal.SelectedValue = ledger.idJournal;
            txtInvoiceNumber.Text = ledger.invoiceNumber;
            dateEditInvoiceDate.Value = ledger.invoiceDate;
            txtDescription.Text = ledger.additionalEntryDesc;
            txtCheckMemo.Text = mainCheckRegister.memoCheck;

            // The total is formatted as currency and then parsed back with NumberStyles.Currency
            // in the same culture. The saved value is therefore the rounded amount shown, for
            // example 125.5 becomes "$125.50" and then 125.50 in en-US.
            txtDebitTotalAmount.Text = ledger.totalAmount.ToString("c");
            savedDebitAmountTotals = decimal.Parse(txtDebitTotalAmount.Text, NumberStyles.Currency);

            List<LedgerDetailsTable> ledgerDetails = glc.populateLedgerDetailsByIdLedger(ledger.id);
            fillGrd(ledgerDetails);

            // Posted or reconciled ledgers are read-only: disabling the form disables every child
            // control, and the title says so.
            if (ledger.ledgerTypeEntries == (int)EnumGLBatchLedgerType.POSTED || ledger.ledgerTypeEntries == (int)EnumGLBatchLedgerType.RECONCILED)
            {

                this.Text = "Update General Ledger Disbursement Entry - ( Read Only )";
                Enabled = false;
            }

        }

        /// <summary>
        /// Returns the next check number as plain digits; for example, 999 gives "1000". No padding
        /// is added.
        /// </summary>
        private string getCheckNumber(long checkNumber)
        {

            checkNumber += 1;

            return checkNumber.ToString();
        }

        /// <summary>
        /// Looks up the account number for a chart-of-accounts id. It returns 0 when the list is
        /// not loaded or the id is not in it, so 0 can also mean "not found".
        /// </summary>
        private float getAccountNumber(long idChartOfAccounts)
        {

            if (coas != null)
            {

                ChartOfAccountsTable coa = coas.Find(delegate (ChartOfAccountsTable p)
                {
                    return p.id == idChartOfAccounts;
                });

                if (coa != null)
                    return coa.accountNumber;

            }
            return 0;

        }

        /// <summary>
        /// Filters the GL master rows by account and beginning year and returns the first non-zero
        /// opening balance in list order. It returns 0.00 when no row matches or every matching
        /// balance is zero.
        /// </summary>
        private decimal getOpeningBalanceFromGLMaster(long idChartOfAccounts, int year)
        {

            List<GLMasterTable> masterEntriesTmp = null;

            masterEntriesTmp = masterEntries.FindAll(delegate (GLMasterTable p)
            {
                return (p.idChartOfAccounts == idChartOfAccounts
                    && p.beginningYear == year);
            });

            if (masterEntriesTmp.Count != 0)
            {
                foreach (GLMasterTable glMaster in masterEntriesTmp)
                {
                    if (glMaster.openingBalance != 0.00M)
                    {
                        return glMaster.openingBalance;
                    }
                }
            }

            return 0.00M;

        }

        /// <summary>
        /// Takes the part after the first '/' as the year, so it expects "MM/YY" or "MM/YYYY".
        /// "06/24" gives 2024 and "06/2024" gives 2024; one or two digits get 2000 added, so "6/5"
        /// gives 2005. With no '/' it throws IndexOutOfRangeException; with non-digits, int.Parse
        /// throws FormatException.
        /// </summary>
        private int getYearFromDateString(string dateStr)
        {

            string[] dateInfo = dateStr.Split('/');
            string yearStr = dateInfo[1];

            if (yearStr.Length > 2)
            {
                return int.Parse(yearStr);
            }
            else
            {

                return 2000 + int.Parse(yearStr);
            }

        }

        /// <summary>
        /// Returns the first day of the fiscal year that holds date. With start month 7, 2024-03-15
        /// gives 2023-07-01 (March comes before July, so the year goes back one) and 2024-09-01
        /// gives 2024-07-01. A month outside 1 to 12 throws ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid financial year start month.", nameof(startMonthOfFinancialYear));

            DateTime startOfFinancialYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                startOfFinancialYear = startOfFinancialYear.AddYears(-1);
            }

            return startOfFinancialYear;
        }

        /// <summary>
        /// The setup value is read as the year-end month, so the fiscal year starts the month after
        /// it. Int32.Parse throws if the value is not numeric.
        /// </summary>
        private decimal getAccountBalances(long idCOA)
        {
            string startMonthYear = glc.getYearEndFromGLSetupTable();

            int startMonthInt = Int32.Parse(startMonthYear);

            DateTime dateTime = DateTime.Today;
            DateTime startDate;

            // A December year-end means the fiscal year is the calendar year, starting January 1
            // of this year.
            if (startMonthInt == 12)
            {
                startDate = new DateTime(dateTime.Year , 1, 1);
            }
            else
            {
                // The modulo wraps the month. With year-end 6, the start month is 7, so on
                // 2024-03-15 the start is 2023-07-01. A stored 0 gives month 1.
                startDate = GetStartOfFinancialYear(dateTime, startMonthInt % 12 + 1);
            }

            // The start and end account numbers are the same, which narrows the range to this one
            // account, from fiscal-year start to today.
            Options options = new Options()
            {
                startDate = startDate,
                endDate = new DateTime(dateTime.Year, dateTime.Month, dateTime.Day),
                startAccountNumber = getAccountNumber(idCOA),
                endAccountNumber = getAccountNumber(idCOA),
            };

            decimal acctBalance = 0.00m;
            List<GLEntriesTable> glEntries = null;
            decimal openingBalance = 0.00M;
            glEntries = glc.populateGLEntries(options);

            // Calculate the account balance;
            acctBalance = glEntries.Sum(p => p.debitAmount - p.creditAmount);

            // Gets the opening balance for the starting date year;
            openingBalance = glc.populateOpeningBalance(options.startDate.Value.Year, idCOA, 0);
            // Add it to the account balance;
            acctBalance = acctBalance + openingBalance;

            return acctBalance;

        }

        /// <summary>
        /// Fills the debit grid from the ledger details, starting at row index 1. A row is added
        /// only from the second debit on, so the grid must already hold a row at index 1. Credit
        /// details are not shown as rows.
        /// </summary>
        private void fillGrd(List<LedgerDetailsTable> ledgerDetails)
        {

            ChartOfAccountsTable chartOfAccount;
            MainDepartmentsTable mainDept;

            int i = 1;

            foreach (var ledgerDetail in ledgerDetails)
            {

                if (ledgerDetail.credit == false)
                {
                    // Each debit's account id must be in the loaded chart of accounts, because its
                    // number and name are read without a null check.
                    chartOfAccount = coas.Find(delegate (ChartOfAccountsTable p)
                    {

                        return p.id == ledgerDetail.idAccount;

                    });

                    if (i > 1)
                        grdDebit.Rows.Add();

                    grdDebit[i, "accountNumber"] = chartOfAccount.accountNumber.ToString();
                    grdDebit[i, "accountName"] = chartOfAccount.accountName.ToString();
                    grdDebit[i, "accountAmount"] = ledgerDetail.amount.ToString("c");

                    // Department cells are filled only when departments exist and the detail's id
                    // matches one. Otherwise those cells stay empty.
                    if (depts.Count != 0)
                    {

                        mainDept = depts.Find(delegate (MainDepartmentsTable p)
                        {
                            return p.id == ledgerDetail.idDepartment;
                        });

                        if (mainDept != null)
                        {

                            grdDebit[i, "departmentCode"] = mainDept.departmentID.ToString();
                            // This cell holds the department id, not a description, in the same
                            // way the "description" cell below holds the account id.
                            grdDebit[i, "deptDesc"] = ledgerDetail.idDepartment.ToString();

                        }
                    }

                    grdDebit[i, "description"] = ledgerDetail.idAccount.ToString();
                    // Keeps the detail's id on the row so each grid line can be matched back to
                    // its ledger detail.
                    grdDebit[i, "ledgerDetailIdCol"] = ledgerDetail.id;
                    i++;
                }
                else
                {
                    // A credit detail only sets the cleared-bank checkbox. If there are several
                    // credits, the last one's cleared flag is the one shown.
                    chkBoxClearedBank.Checked = ledgerDetail.cleared;
                }
            }

        }

        /// <summary>
        /// Loads every GL master row, which getOpeningBalanceFromGLMaster searches later.
        /// </summary>
        public void initData()
        {
            masterEntries = glc.populateGLMaster();
        }

        /// <summary>
        /// Each init method fills its combo and list. The group chart of accounts, the GL setup and
        /// the year-end close record are then kept for later steps of the form.
        /// </summary>
        public void setCombos()
        {

            initCmbVendorCode();
            initCmbVendorName();
            initCmbAccounts();
            initCmbDescriptions();
            initCmbDept();
            initCmbCheckingAccount();
            initCmbJournal();

            gcoas = glc.populateGroupChartOfAccounts();

            glSetup = glc.populateGLSetup();

            glYearEndClose = glc.populateGLYearEndClose();
        }

        /// <summary>
        /// Binds the journal list with id as the value and journalID as the text; the id column is
        /// hidden. Each visible column is sized from its contents, and the dropdown width is the
        /// sum of the two.
        /// </summary>
        private void initCmbJournal()
        {

            journals = glc.populateJournal();

            cmbJournal.DataSource = journals;
            cmbJournal.Splits[0].DisplayColumns["id"].Visible = false;
            cmbJournal.ValueMember = "id";
            cmbJournal.DisplayMember = "journalID";
            cmbJournal.ColumnHeaders = false;
            cmbJournal.ExtendRightColumn = true;

            int startDropDownWidthCol1 = this.getDropDownWidthCol1(this.cmbJournal, "journalID");
            int startDropDownWidthCol2 = this.getDropDownWidthCol2(this.cmbJournal, "journalName");

            cmbJournal.Splits[0].DisplayColumns["journalID"].Width = startDropDownWidthCol1;
            cmbJournal.Splits[0].DisplayColumns["journalName"].Width = startDropDownWidthCol2;

            cmbJournal.DropDownWidth = startDropDownWidthCol1 + startDropDownWidthCol2;

        }

        /// <summary>
        /// Sets the combos as cell editors, so editing the account number, account name or
        /// department columns uses these dropdowns.
        /// </summary>
        public void setCombosInGrid()
        {

            grdDebit.Cols["accountNumber"].Editor = cmbAccounts;
            grdDebit.Cols["accountName"].Editor = cmbDescription;
            grdDebit.Cols["departmentCode"].Editor = cmbDept;

        }

        /// <summary>
        /// Loads the checking accounts and hides every column listed here, leaving bankName shown.
        /// The dropdown width matches that column, and the value member is the account id.
        /// </summary>
        private void initCmbCheckingAccount()
        {

            mainCheckingAccounts = glc.populateMainCheckingAccounts();
            cmbCheckingAccount.DataSource = mainCheckingAccounts;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkFormatAP"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkFormatPR"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["lastCheckNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo1"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo2"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo3"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo4"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["compInfo5"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo1"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo2"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo3"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo4"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo5"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["routingNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["idChartOfAccounts"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["oldAccountID"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountBalance"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkMICR"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["checkPrintDollarSign"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["changedDate"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["glSignatureId"].Visible = false;
            cmbCheckingAccount.Splits[0].DisplayColumns["glSpecialCheck"].Visible = false;

            cmbCheckingAccount.ValueMember = "id";
            cmbCheckingAccount.ColumnHeaders = false;
            cmbCheckingAccount.ExtendRightColumn = true;

            int startDropDownWidthCol1 = this.getDropDownWidthCol1(this.cmbCheckingAccount, "bankName");
            cmbCheckingAccount.DropDownWidth = startDropDownWidthCol1;
            // The same single-account rule as newCheckLedgerEntryForm sets only the combo text
            // here. The id and check number are set there.
            if (mainCheckingAccounts.Count == 1) cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
        }
    }
}
