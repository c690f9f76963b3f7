/*
 * Shows a general-ledger check entry in a form. For ledger id 0 it prepares a blank check; for any
 * other id it loads the saved ledger, its check register, vendor and detail lines into the
 * controls. The (ledgerId, module) constructor sets the order: controller, designer controls,
 * title, GL master data, then the new or update path, and both paths call setCombos before reading
 * the lists it fills. The chart-of-accounts, checking-account and GL master lists are shared
 * fields that the lookup helpers search by id. The title step disables both save buttons, and a
 * reversed or reversing entry disables the whole form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1List;
using WindowsApplication_GL;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheckDisplayOnly : C1.Win.C1Ribbon.C1RibbonForm
    {




















































        /// <summary>
        /// Data-access object. Each list below is filled from it, and later lookups search those
        /// lists in memory rather than querying again.
        /// </summary>
        private GLController glc;

        /// <summary>
        /// Chart of accounts loaded by initCmbAccounts. It is the combo's data source and the list
        /// that getAccountNumber and fillGrd search by id, so it is null until setCombos has run.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;

        private List<ChartOfAccountsTable> coasAcctName = null;

        private List<MainDepartmentsTable> depts = null;

        private List<MainVendorTable> vendors = null;

        /// <summary>
        /// GL master rows loaded by initData. getOpeningBalanceFromGLMaster reads them, so initData
        /// must run before any balance is computed.
        /// </summary>
        private List<GLMasterTable> masterEntries = null;

        /// <summary>
        /// Checking accounts loaded by initCmbCheckingAccount. A count of exactly one makes a new
        /// check preselect that account and its next check number.
        /// </summary>
        private List<MainCheckingAccountsTable> mainCheckingAccounts = null;

        private List<GLGroupChartOfAccountsTable> gcoas = null;

        private long idMainCheckingAccount = 0;

        /// <summary>
        /// Check number proposed when the form opened for a new entry. It is kept apart from the
        /// text box, which the user can edit.
        /// </summary>
        private string savedCheckNumber = string.Empty;

        /// <summary>
        /// Ledger total as shown on screen. Because it is parsed back from the "c2" text, it holds
        /// the value rounded to two decimals.
        /// </summary>
        private decimal savedDebitAmountTotals = 0;

        /// <summary>
        /// Zero selects the new-entry path and any other value the update path. It is assigned only
        /// after initData, which does not read it.
        /// </summary>
        private long idLedger = 0;

        private bool acctExists = false;

        /// <summary>
        /// Module name passed by the caller. It is used only in the window title.
        /// </summary>
        private string moduleCheck = string.Empty;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private IContainer components = null;

        /// <summary>
        /// Creates the controller and the designer controls but loads no data. Combos, title and
        /// grid stay empty until setCombos and the entry methods are called.
        /// </summary>
        public frmAddNewGLCheckDisplayOnly()
        {
            glc = new GLController();
            InitializeComponent();
        }
        public frmAddNewGLCheckDisplayOnly(long ledgerId, string module) {
            this.moduleCheck = module;

            glc = new GLController();
            InitializeComponent();
            initStyles();
            initFormTitle();
            initData();
            idLedger = ledgerId;

            // The chosen path decides whether the controls are cleared and defaulted or filled
            // from the stored ledger.
            if (idLedger == 0) {
                newCheckLedgerEntryForm();
            } else {
                updateCheckLedgerEntryForm();
            }
        }
        /// <summary>
        /// The save buttons start disabled here. updateCheckLedgerEntryForm may later replace this
        /// title with the display-only message.
        /// </summary>
        private void initFormTitle() {
            this.Text = "Add New - " + moduleCheck;
            this.btnSave.Enabled = false;
            this.btnPrintAndSave.Enabled = false;
        }

        /// <summary>
        /// Initialize fields and populate comboboxes for a specific GLEntry 
        /// </summary>
        public void newCheckLedgerEntryForm()
        {
            setCombos();
            setCombosInGrid();

            lblLastCheck.Visible = false;
            txtLastCheck.Text = string.Empty;
            txtLastCheck.Visible = false;

            txtAccountBalance.Text = "0.00";
            txtCheckNumber.Text = string.Empty;
            dateEditCheckDate.Value = DateTime.Today.ToShortDateString();

            // With exactly one checking account there is nothing to choose, so its balance and
            // next check number are filled in and focus skips to the date. With zero or several
            // accounts the user must pick an account first.
            if (mainCheckingAccounts.Count == 1) {
                cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;

                txtAccountBalance.Text = mainCheckingAccounts[0].accountBalance.ToString("c2");
                // lastCheckNumber + 1 becomes the proposed number; for example, 1045 gives "1046".
                txtCheckNumber.Text = getCheckNumber(mainCheckingAccounts[0].lastCheckNumber);
                savedCheckNumber = txtCheckNumber.Text;

                dateEditCheckDate.Select();
                dateEditCheckDate.Focus();

            } else {
                cmbCheckingAccount.Select();
                cmbCheckingAccount.Focus();
            }

            txtStreetAddress1.Text = string.Empty;
            txtStreetAddress2.Text = string.Empty;
            txtCity.Text = string.Empty;
            txtState.Text = string.Empty;
            txtZip.Text = string.Empty;
            txtReferenceNum.Text = string.Empty;
            txtInvoiceNumber.Text = string.Empty;
            // DBNull.Value leaves the invoice date empty rather than defaulting it to today.
            dateEditInvoiceDate.Value = DBNull.Value;
            txtDescription.Text = string.Empty;
            txtCheckMemo.Text = string.Empty;                               
        }
        public void updateCheckLedgerEntryForm()
        {
            this.lblLastCheck.Visible = false;
            this.txtLastCheck.Visible = false;
            // ledger and mainCheckRegister are populated at the beginning so that the subtraction balance amount later on functionality is easier to handle
            setCombos();
            setCombosInGrid();


            LedgerTable ledger = glc.populateLedger(idLedger);
            MainCheckRegisterTable mainCheckRegister = glc.populateMainCheckRegister(ledger.idMainCheckRegister);

            // The account is matched on the idMainCheckingAccount field. The list is searched only
            // after setCombos has filled it, and Find returns null when no id matches.
            MainCheckingAccountsTable mainCheckingAccount = mainCheckingAccounts.Find(
                delegate(MainCheckingAccountsTable a) {
                    return a.id == idMainCheckingAccount;
                }
                );

            this.cmbCheckingAccount.Text = mainCheckingAccount.bankName;
            this.cmbCheckingAccount.Focus();
            this.txtAccountBalance.Text = mainCheckingAccount.accountBalance.ToString("c2");
            this.dateEditCheckDate.Value = ledger.entryDate;
            this.txtCheckNumber.Text = ledger.checkNumber;
            // The check number of a stored entry is shown but cannot be edited.
            this.txtCheckNumber.Enabled = false;

            MainVendorTable vendor = vendors.Find(
                delegate(MainVendorTable a) {
                    return a.id == ledger.idVendor;
                }
                );

            // A ledger without a matching vendor record still shows the free-text vendor
            // description in the name combo, and the address fields stay as they were.
            if (vendor != null) {
                cmbVendorCode.SelectedValue = vendor.id;
                this.cmbVendorCode.Text = vendor.vendorID;
                this.cmbVendorName.Text = vendor.vendorName;

                // The vendor's address is read from a separate address record keyed by the
                // vendor's idAddressInfo.
                MainAddressInfoTable addressInfo = glc.populateMainAddresInfo(vendor.idAddressInfo);
                this.txtStreetAddress1.Text = addressInfo.address1;
                this.txtStreetAddress2.Text = addressInfo.address2;
                this.txtCity.Text = addressInfo.city;
                this.txtState.Text = addressInfo.state;
                this.txtZip.Text = addressInfo.zip;

                this.txtReferenceNum.Text = vendor.accountNumber;
            } else {
                this.cmbVendorName.Text = ledger.vendorItemDesc;
            }

            this.txtInvoiceNumber.Text = ledger.invoiceNumber;
            this.dateEditInvoiceDate.Value = ledger.invoiceDate;
            this.chkBoxClearedBank.Visible = true;

            this.txtDescription.Text = ledger.additionalEntryDesc;
            this.txtCheckMemo.Text = mainCheckRegister.memoCheck;

            this.txtDebitTotalAmount.Text = ledger.totalAmount.ToString("c2");
            // The total goes through the "c2" text and back with NumberStyles.Currency in the
            // current culture. For example, 1234.567 displays as the currency form of 1,234.57,
            // and the parsed value is 1234.57.
            savedDebitAmountTotals = decimal.Parse(this.txtDebitTotalAmount.Text, NumberStyles.Currency);

            // The detail lines fill the debit grid, and a credit line sets the cleared check box.
            List<LedgerDetailsTable> ledgerDetails = glc.populateLedgerDetailsByIdLedger(ledger.id);
            fillGrd(ledgerDetails);
            // Disable the form for certain types of entries: Reversing, Reversed
            if (ledger.ledgerTypeEntries == 2 || ledger.ledgerTypeEntries == 3) {
                this.Text = "Display Only! This entry has either been Reversed or is a Reversing Entry";
                // Disabling the form disables every child control, so the whole entry becomes
                // read-only.
                this.Enabled = false;
            }
        }

        private string getCheckNumber(long checkNumber)
        {
            checkNumber++;
            return checkNumber.ToString();
        }

        /// <summary>
        /// Returns the account number for a chart-of-accounts id. It returns 0 when the list has
        /// not been loaded or the id is not in it.
        /// </summary>
        private float getAccountNumber(long idChartOfAccounts)
        {
            if (coas != null) {
                ChartOfAccountsTable coa = coas.Find(
                    delegate(WindowsApplication_GL.Business_Layer.ChartOfAccountsTable a) {
                        return a.id == idChartOfAccounts;
                    }
                    );
                if (coa != null) return coa.accountNumber;
            }

            return 0;
        }

        /// <summary>
        /// Among the GL master rows for this account and beginning year, returns the first non-zero
        /// opening balance in list order. It returns 0 when no row matches or all matching balances
        /// are zero.
        /// </summary>
        private decimal getOpeningBalanceFromGLMaster(long idChartOfAccounts, int year)
        {
            List<GLMasterTable> glm = null;

            glm = masterEntries.FindAll(
                delegate(GLMasterTable a) {
                    return (a.idChartOfAccounts == idChartOfAccounts && a.beginningYear == year);
                }
                );

            if (glm.Count != 0) {
                foreach (GLMasterTable entry in glm) {
                    if (entry.openingBalance != decimal.Zero) {
                        return entry.openingBalance;
                    }
                }
            }

            return 0M;
        }

        /// <summary>
        /// Reads the year from the second '/'-separated segment. A segment longer than two
        /// characters is used as it is, for example "3/2024" gives 2024, while a short one is taken
        /// as 2000-based, for example "07/19" gives 2019. A string without '/' has no second
        /// segment and throws.
        /// </summary>
        private int getYearFromDateString(string dateStr)
        {
            string[] dateSplit = dateStr.Split(new char[] { '/' });

            string year = dateSplit[1];

            if (year.Length > 2) {
                return int.Parse(year);
            } else {
                return 2000 + int.Parse(year);
            }
        }
        /// <summary>
        /// Balance for one account: the debit minus credit of its GL entries from the first of the
        /// current month up to now, plus the current year's opening balance from the GL master. For
        /// example, entries of debit 500 and credit 200 with an opening balance of 1000 give 1300.
        /// </summary>
        private decimal getAccountBalances(long idCOA)
        {
            decimal totalBalance = 0;

            List<GLEntriesTable> glEntries = null;

            Options options = new Options();
            DateTime almostToday = DateTime.Now;

            // Calculation: DebitBalance - CreditBalance for home AR account.            
            options.startAccountNumber = getAccountNumber(idCOA);
            // Equal start and end account numbers limit the query to this one account. An id
            // missing from the chart of accounts yields account number 0 for both.
            options.endAccountNumber = options.startAccountNumber;
            options.startDate = new DateTime(almostToday.Year, almostToday.Month, 1);
            options.endDate = almostToday;
            glEntries = glc.populateGLEntries(options);

            // sumamos el total y le sumamos el balance en el glmaster table
            totalBalance = glEntries.Sum(c => c.debitAmount - c.creditAmount) + getOpeningBalanceFromGLMaster(idCOA, almostToday.Year);            

            return totalBalance;
        }

        /// <summary>
        /// Writes each debit detail into the debit grid, one row per line. Credit details add no
        /// row; they only set the cleared check box, so with several credit lines the last one
        /// decides it.
        /// </summary>
        private void fillGrd(List<LedgerDetailsTable> ledgerDetails)
        {
            ChartOfAccountsTable coa;
            MainDepartmentsTable dpt;

            int i = 1; // Starts at 1 because 0 is the grid heading

            foreach (LedgerDetailsTable ledgerDetail in ledgerDetails) {
                if (!ledgerDetail.credit) {
                    coa = coas.Find(
                    delegate(WindowsApplication_GL.Business_Layer.ChartOfAccountsTable a) {
                        return a.id == ledgerDetail.idAccount;
                    }
                    );
                    // The first debit line is written into the row that already exists at index 1.
                    // Every later line first appends a row so that row i exists.
                    if (i > 1)
                        grdDebit.Rows.Add();
                    grdDebit[i, "accountNumber"] = coa.accountNumber.ToString();
                    grdDebit[i, "accountDescription"] = coa.accountName.ToString();
                    grdDebit[i, "amount"] = ledgerDetail.amount.ToString("c2");

                    // The department cells are filled only when a department list is loaded and
                    // the detail's department id matches an entry. Otherwise they stay empty.
                    if (depts.Count != 0) {
                        dpt = depts.Find(
                            delegate(MainDepartmentsTable a) {
                                return a.id == ledgerDetail.idDepartment;
                            }
                        );
                        if (dpt != null) {
                            grdDebit[i, "departmentId"] = dpt.departmentID.ToString();
                            grdDebit[i, "idDepartment"] = ledgerDetail.idDepartment.ToString();
                        }
                    }
                    // The account id goes into its own column alongside the displayed number and
                    // name.
                    grdDebit[i, "FidChartOfAccounts"] = ledgerDetail.idAccount.ToString();
                    i++;
                } else {
                    this.chkBoxClearedBank.Checked = ledgerDetail.cleared;
                }
            }
        }

        public void initData()
        {
            masterEntries = glc.populateGLMaster();
        }

        /// <summary>
        /// This method initializes and populates data in all the comboboxes, first the account numbers are populated
        /// then the filter with all the descriptions corresponding to that account is populated. The initialization and
        /// readjustment of widths and alignments is also made here.
        /// </summary>
        public void setCombos()
        {
            initCmbVendorCode();
            initCmbVendorName();
            initCmbAccounts();
            initCmbDescriptions();
            initCmbDept();
            initCmbCheckingAccount();
            gcoas = glc.populateGroupChartOfAccounts();
        }

        /// <summary>
        /// Makes the account-number, account-name and department columns edit through the matching
        /// combos.
        /// </summary>
        public void setCombosInGrid()
        {
            this.grdDebit.Cols["accountNumber"].Editor = cmbAccounts;
            this.grdDebit.Cols["accountName"].Editor = cmbDescription;
            this.grdDebit.Cols["departmentId"].Editor = cmbDept;
        }

        private void initCmbCheckingAccount()
        {
            mainCheckingAccounts = glc.populateMainCheckingAccounts();

            this.cmbCheckingAccount.DataSource = mainCheckingAccounts;
            // Every column listed here is hidden from the drop-down, and "id" serves as the
            // selected value.
            this.cmbCheckingAccount.Splits[0].DisplayColumns["checkFormatAP"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["checkFormatPR"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["lastCheckNumber"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["compInfo1"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["compInfo2"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["compInfo3"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["compInfo4"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["compInfo5"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo1"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo2"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo3"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo4"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["bankInfo5"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["routingNumber"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["idChartOfAccounts"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["oldAccountID"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["accountBalance"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["accountType"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["checkMICR"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["checkPrintDollarSign"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["createDate"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["changedDate"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["glSignatureId"].Visible = false;
            this.cmbCheckingAccount.Splits[0].DisplayColumns["glSpecialCheck"].Visible = false;
            this.cmbCheckingAccount.ValueMember = "id";
            this.cmbCheckingAccount.ColumnHeaders = false;
            this.cmbCheckingAccount.ExtendRightColumn = true;
            this.cmbCheckingAccount.DropDownWidth = 130;

            // This preselection repeats the one-account default so that the combo shows the bank
            // even when only setCombos runs.
            if (mainCheckingAccounts.Count == 1) {
                this.cmbCheckingAccount.Text = mainCheckingAccounts[0].bankName;
            }
        }

        private void initCmbAccounts()
        {
            coas = glc.populateChartOfAccounts();

            this.cmbAccounts.DataSource = coas;
            this.cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["idGroup"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountActive"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountType"].Visible = false;
            this.cmbAccounts.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            this.cmbAccounts.ValueMember = "id";
            this.cmbAccounts.DisplayMember = "accountNumber";
            this.cmbAccounts.ColumnHeaders = false;
            this.cmbAccounts.ExtendRightColumn = true;
            // Each visible column gets a computed width, and the drop-down is made as wide as the
            // two together so neither column is clipped.
            int col0Width = getDropDownWidthCol1(this.cmbAccounts, "accountNumber");
            int col1Width = getDropDownWidthCol2(this.cmbAccounts, "accountName");
            this.cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = col0Width;
            this.cmbAccounts.Splits[0].DisplayColumns["accountName"].Width = col1Width;
            this.cmbAccounts.DropDownWidth = (col0Width + col1Width);
        }

    }
}
