/*
 * Runs a bank reconciliation for one or more ledger accounts up to an end date. The Options
 * constructor calls initData, which loads the GL setup, master and chart-of-accounts data. It then
 * collects uncleared bank entries per account and looks for a saved in-progress file whose first
 * entry matches the end date and the account string. processDataUsedByForm offers to restore that
 * file's amounts and cleared flags, or deletes it, and then fills the grids and COA totals.
 * setCOABalances adds each account's opening balance to the entries from the start of the
 * financial year up to the end of the previous month.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.IO;
using System.Xml;
using System.Xml.Serialization;
using eus4fsUra60Dryv9b2;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilation : C1.Win.C1Ribbon.C1RibbonForm
    {
        GLController glController = new GLController();
        GLSetupTable glSetup = null;
        /// <summary>
        /// The debit and credit entry lists, the sort flags, count and bankRecFolderName are not
        /// read or written by any method shown here; the grid handlers and totals methods called
        /// from processDataUsedByForm are not shown either.
        /// </summary>
        List<BankRecTable> bankReconcilationDebitEntries = null;
        List<BankRecTable> bankReconcilationCreditEntries = null;
        List<GLMasterTable> masterTableEntries = null;
        List<ChartOfAccountsTable> chartOfAccounts = null;
        /// <summary>
        /// Uncleared entries for every selected account, sorted by entry date in initData; their
        /// cleared flags may be overwritten from the saved file.
        /// </summary>
        List<BankRecTable> accountsNotCleared = null;
        /// <summary>
        /// Entries fetched after startDate is set to the start of the financial year;
        /// getAcctGLEntriesBalance sums these for the COA balance.
        /// </summary>
        List<BankRecTable> accountsForCOABalances = null;
        /// <summary>
        /// Contents of the first saved file whose first entry matches the end date and account
        /// string, or an empty list when none matches.
        /// </summary>
        List<BankRecTable> accountsReadFromFile = null;
        /// <summary>
        /// Set in initData to the very Options object the caller passed, so fileInProgress written
        /// to either reference is seen through both.
        /// </summary>
        Options savedOptions = null;

        SortFlags orderDebits = 0;
        SortFlags orderCredits = 0;

        int count = 0;

        string bankRecFolderName = String.Empty;

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblTotalChecks;
        private System.Windows.Forms.Label lblTotalDeposit;
        private C1.Win.C1Input.C1TextBox txtBankBalance;
        private C1.Win.C1Input.C1TextBox txtDepositAmount;
        private C1.Win.C1Input.C1TextBox txtChargeAmount;
        private System.Windows.Forms.Label lblBankBalance;
        private System.Windows.Forms.Label lblDepositAmount;
        private System.Windows.Forms.Label lblChargeAmount;
        private System.Windows.Forms.Label lblEnterBankStatement;
        private System.Windows.Forms.Label lblCOABalance;
        private System.Windows.Forms.Label lblEnterCharges;
        private C1.Win.C1Input.C1Button btnOkTabOtherChargersAndDeposits;
        private System.Windows.Forms.Label lblOtherChargers;
        private C1.Win.C1Input.C1Button btnCloseTabOtherChargersAndDeposits;
        private C1.Win.C1Input.C1Button btnBackTabOtherChargersAndDeposits;
        private System.Windows.Forms.Label lblLine1;
        private C1.Win.C1Input.C1TextBox txtTotalDeposit;
        private C1.Win.C1Input.C1TextBox txtTotalChecks;
        private C1.Win.C1Input.C1TextBox txtCOABalance;
        private System.Windows.Forms.Label lblEnterDeposits;
        private System.Windows.Forms.Label lblLineAdjust1;
        private C1.Win.C1InputPanel.C1InputPanel panelCOA;
        private C1.Win.C1Input.C1TextBox txtMinusChecksNotCleared;
        private C1.Win.C1Input.C1TextBox txtPlusDepositsNotCleared;
        private C1.Win.C1Input.C1TextBox txtBankStatementBalances;
        private C1.Win.C1Input.C1TextBox txtAdjustedBankBalances;
        private C1.Win.C1Input.C1TextBox txtMinusChargesNotPosted;
        private C1.Win.C1Input.C1TextBox txtPlusDepositsNotPosted;
        private C1.Win.C1Input.C1TextBox txtCheckbookBalance;
        private C1.Win.C1Input.C1TextBox txtAdjustedCheckbookBalance;
        private System.Windows.Forms.Label lblCheckbookBalance;
        private System.Windows.Forms.Label lblPlusDepositsNoPosted;
        private System.Windows.Forms.Label lblMinusChargesNotPosted;
        private System.Windows.Forms.Label lblAdjustedCheckbookBalance;
        private System.Windows.Forms.Label lblBankStatementBalance;
        private System.Windows.Forms.Label lblPlusDepositsNotCleared;
        private System.Windows.Forms.Label lblMinusChecksNotCleared;
        private System.Windows.Forms.Label lblAdjustedBankBalances;
        private C1.Win.C1Input.C1Button btnCloseTabFinalPage;
        private C1.Win.C1Input.C1Button btnListChecksTabFinalPage;
        private C1.Win.C1Input.C1Button btnListDepositsTabFinalPage;
        private C1.Win.C1Input.C1Button btnPrintReportsTabFinalPage;
        private System.Windows.Forms.Label lblFinalPage;
        private C1.Win.C1Input.C1Button btnAcceptTabFinalPage;
        private C1.Win.C1Input.C1Button btnBackTabFinalPage;
        private C1.Win.C1Input.C1Button btnNextTabOtherChargersAndDeposits;
        private C1.Win.C1Input.C1Button btnOkTabChecksAndChargers;
        private C1.Win.C1Command.C1DockingTabPage tabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnSelectAllTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnClearAllTabChecksAndChargers;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankReconcilationCredits;
        private System.Windows.Forms.Label lblCheckEntries;
        private System.Windows.Forms.Label lblChecks;
        private C1.Win.C1Input.C1Button btnCloseTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnBackTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnNextTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnOkTabDepositsAndCredits;
        private C1.Win.C1Input.C1Button btnSelectAllTabDepositsAndCredits;
        private C1.Win.C1Input.C1Button btnClearAllTabDepositsAndCredits;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankReconcilationDebits;
        private System.Windows.Forms.Label lblCheckTheEntries;
        private C1.Win.C1Input.C1Button btnBackTabDepositAndCredits;
        private C1.Win.C1Input.C1Button btnNextTabDepositsAndCredit;
        private C1.Win.C1Input.C1Button btnCloseTabDepositsAndCredits;
        private C1.Win.C1Command.C1DockingTabPage tabDepositsAndCredits;
        private C1.Win.C1Command.C1DockingTab DockingTabBankReconcilation;
        private C1.Win.C1Command.C1DockingTabPage tabOtherChargesAndDeposits;
        private C1.Win.C1Command.C1DockingTabPage tabFinalPage;
        private C1.Win.C1Input.C1TextBox txtDifference;
        private System.Windows.Forms.Label lblDifference;
        private System.Windows.Forms.Label lblBalancesAgree;
        private System.Windows.Forms.Label lblLineAdjust3;
        private System.Windows.Forms.Label lblLineAdjust2;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelPage3;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private System.Windows.Forms.Label lblDeposits;
        private C1.Win.C1Input.C1Label lblAccountInfo4;
        private C1.Win.C1Input.C1Label lblAccountInfo1;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private C1.Win.C1Input.C1Label lblAccountInfo2;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private C1.Win.C1Input.C1Label lblAccountInfo3;
        private System.Windows.Forms.Label lblDepAndChecksDates;
        private System.Windows.Forms.Label lblCoaBalanceDate;

        /// <summary>
        /// Only builds the controls; every list and glSetup stay null, and only the Options
        /// overload loads any data.
        /// </summary>
        public frmBankReconcilation()
        {
            InitializeComponent();
        }

        public frmBankReconcilation(Options options)
        {
            InitializeComponent();

            // The grids need their renderer and selection mode before initData fills them through
            // the tab handlers.
            initFrmControllers();

            initData(options);
        }

        private void initFrmControllers()
        {
            // One renderer instance is shared by both grids, so changing its Highlight colour
            // affects the debit and credit grids together.
            var grdCREntries = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue();
            grdCREntries.Highlight = System.Drawing.Color.BlanchedAlmond;
            grdBankReconcilationDebits.Renderer = grdCREntries;
            grdBankReconcilationCredits.Renderer = grdCREntries;
            // ListBox mode lets the user pick rows one by one, as when ticking individual entries
            // as cleared.
            grdBankReconcilationDebits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
            grdBankReconcilationCredits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
        }

        /// <summary>
        /// Copies the saved cleared flag onto each uncleared entry with the same idLedgerDetails.
        /// Entries missing from the file keep their current flag. Duplicate ids in the file make
        /// ToDictionary throw before any flag is changed.
        /// </summary>
        private void updateAccountsNotCleared()
        {
            Dictionary<long, bool> clearedDict = accountsReadFromFile.ToDictionary(x => x.idLedgerDetails, x => x.cleared);
            foreach (var item in accountsNotCleared)
            {
                if (clearedDict.ContainsKey(item.idLedgerDetails))
                {
                    item.cleared = clearedDict[item.idLedgerDetails];
                }
            }
        }

        /// <summary>
        /// Shows an error and then opens the GL setup dialog modally; initData reloads glSetup only
        /// after the dialog closes.
        /// </summary>
        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(437838), eSTtrkpk2xnMmkLUTv.eHJNYN113(437972), MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions gLSetupInformationAndOptions = new frmGLSetupInformationAndOptions();
            gLSetupInformationAndOptions.VisualStyle = VeltaTec.visualStyle;
            gLSetupInformationAndOptions.ShowDialog();
        }

        /// <summary>
        /// The order matters. savedOptions must be assigned before getAccountsReadFromFile, which
        /// writes savedOptions.fileInProgress. The uncleared entries are fetched before startDate
        /// is changed. startDate must be set before populateBankReconcilation, whose result feeds
        /// the COA balance.
        /// </summary>
        private void initData(Options options)
        {
            initAllTextBoxes(options);

            glController = new GLController();
            glController.initDataForReports();
            glSetup = glController.populateGLSetup();

            // If the setup is still incomplete after the dialog, the code carries on with the
            // reloaded values; an empty year end then falls into the calendar-year branch below.
            if (glSetup.businessYearEnd == String.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetup = glController.populateGLSetup();
            }

            masterTableEntries = glController.populateGLMaster();
            chartOfAccounts = glController.populateChartOfAccounts();

            savedOptions = new Options();
            // This replaces the new instance just created, so savedOptions and options are the
            // same object.
            savedOptions = options;

            accountsNotCleared = new List<BankRecTable>();

            accountsForCOABalances = new List<BankRecTable>();

            accountsReadFromFile = new List<BankRecTable>();

            // getAccountsNotCleared rewrites start and end account numbers on options, leaving
            // them at the last account in the list.
            accountsNotCleared = getAccountsNotCleared(options);
            accountsNotCleared = accountsNotCleared.OrderBy(item => item.entryDate).ToList();

            accountsReadFromFile = getAccountsReadFromFile(options);

            //here I need to check if the fiscal year is the same as the calendar year or not
            //if it is not I have to process the starting date first
            if (glSetup.businessYearEnd == String.Empty || glSetup.businessYearEnd.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(437988)))//fiscal year is same as calendar year
            {
                // In the calendar-year case the year starts on 1 January of the end date's year;
                // for example, an end date in May gives a start of 1 January of that same year.
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
            }
            else
            {
                // businessYearEnd is read as the number of the month that ends the year, and the
                // year starts in the month after it; 12 wraps round to 1. For example, a year end of
                // 6 and an end date of 15 Mar 2023 give a start month of 7, and the start date
                // becomes 1 Jul 2022.
                int iMonth = Int32.Parse(glSetup.businessYearEnd);
                // Int32.Parse throws if businessYearEnd is not a whole number.
                DateTime startOfYear = GetStartOfFinancialYear(options.endDate.Value, iMonth % 12 + 1);
                options.startDate = startOfYear;
            }
            accountsForCOABalances = glController.populateBankReconcilation(options);

            processDataUsedByForm(options);
        }

        /// <summary>
        /// Builds the first day of the start month in the date's year, then steps back one year if
        /// the date falls in an earlier month. For example, a March date with start month 7 gives
        /// July of the previous year. A September date with start month 7 gives July of the same
        /// year. Start months outside 1 to 12 raise an ArgumentException.
        /// </summary>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException(eSTtrkpk2xnMmkLUTv.eHJNYN113(437996), eSTtrkpk2xnMmkLUTv.eHJNYN113(438048));

            DateTime firstOfYear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                firstOfYear = firstOfYear.AddYears(-1);
            }
            return firstOfYear;
        }

        private void processDataUsedByForm(Options options)
        {
            // A non-empty list means a saved reconciliation exists for this exact end date and
            // account string.
            if (accountsReadFromFile.Count != 0)
            {
                var yesOrNo = MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(438102) + options.endDate.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438234) + options.accountNumbers + eSTtrkpk2xnMmkLUTv.eHJNYN113(438280), eSTtrkpk2xnMmkLUTv.eHJNYN113(438346), MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (yesOrNo == DialogResult.Yes)
                {
                    // The statement charge, deposit and bank balance are restored from the first
                    // saved entry, the same entry used to match the file.
                    txtChargeAmount.Text = numToString(accountsReadFromFile[0].chargeAmount);
                    txtDepositAmount.Text = numToString(accountsReadFromFile[0].depositAmount);
                    txtBankBalance.Text = numToString(accountsReadFromFile[0].bankBalance);

                    //here we also want to go the list of deposits and checks which were check marked previously
                    updateAccountsNotCleared();

                }
                else if (yesOrNo == DialogResult.No)
                {
                    // Answering No removes the saved file, but accountsReadFromFile keeps what was
                    // read from it for the rest of this setup; closing the dialog any other way
                    // leaves the file untouched.
                    File.Delete(options.fileInProgress);
                }
            }

            tabDepositsAndCreditsHandler(accountsNotCleared);
            tabChecksAndChargersHandler(accountsNotCleared);

            txtCOABalance.Text = numToString(setCOABalances(options));
            txtTotalDeposit.Text = numToString(setCOATotalDeposits(options));
            // The check total is shown with its sign flipped.
            txtTotalChecks.Text = numToString((-1) * setCOATotalChecks(options));


            //set account info; up to infoPage4
            //date of balance 
            DateTime dateToCheck = SetupDatePreviousToDateRequested(options.endDate.Value);
            lblCoaBalanceDate.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438360) + dateToCheck.ToShortDateString();

            //dates of checks and deposits 
            DateTime startOfMonthOfEndDate = new DateTime(options.endDate.Value.Year , options.endDate.Value.Month, 1);
            lblDepAndChecksDates.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438402) + startOfMonthOfEndDate.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438446) + options.endDate.Value.ToShortDateString();

            //set the initial color of the balances to green
            lblBalancesAgree.ForeColor = System.Drawing.Color.Green;
            lblBalancesAgree.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438458);

            // Every OK and Accept button starts disabled each time the form is filled.
            btnOkTabDepositsAndCredits.Enabled = false;
            btnOkTabChecksAndChargers.Enabled = false;
            btnOkTabOtherChargersAndDeposits.Enabled = false;
            btnAcceptTabFinalPage.Enabled = false;
        }

        /// <summary>
        /// Returns the last day of the month before dateRequested. The February and March branches
        /// give the same result as the general branch: 31 January, and 29 or 28 February depending
        /// on leap year. A January date steps back to 31 December of the previous year through
        /// AddMonths(-1).
        /// </summary>
        private DateTime SetupDatePreviousToDateRequested(DateTime dateRequested)
        {
            DateTime dateToCheck = new DateTime(2022, 1, 1);
            if (dateRequested.Month == 2)
            {
                dateToCheck = new DateTime(dateRequested.Year, 1, 31);
            }
            else if (dateRequested.Month == 3)
            {
                if (DateTime.IsLeapYear(dateRequested.Year))
                {
                    dateToCheck = new DateTime(dateRequested.Year, 2, 29);
                }
                else
                {
                    dateToCheck = new DateTime(dateRequested.Year, 2, 28);
                }
            }
            else
            {
                DateTime tmp = dateRequested.AddMonths(-1);
                dateToCheck = new DateTime(tmp.Year, tmp.Month, DateTime.DaysInMonth(tmp.Year, tmp.Month));
            }
            return dateToCheck;
        }

        /// <summary>
        /// Zeroes every amount box before any data is loaded and writes the end date and account
        /// string into all four account-info labels.
        /// </summary>
        private void initAllTextBoxes(Options options) 
        {
            txtChargeAmount.Text = numToString(0.00M);
            txtDepositAmount.Text = numToString(0.00M);
            txtBankBalance.Text = numToString(0.00M);

            txtCheckbookBalance.Text = numToString(0.00M);
            txtPlusDepositsNotPosted.Text = numToString(0.00M);
            txtMinusChargesNotPosted.Text = numToString(0.00M);
            txtAdjustedCheckbookBalance.Text = numToString(0.00M);

            txtBankStatementBalances.Text = numToString(0.00M);
            txtPlusDepositsNotCleared.Text = numToString(0.00M);
            txtMinusChecksNotCleared.Text = numToString(0.00M);
            txtAdjustedBankBalances.Text = numToString(0.00M);

            txtCOABalance.Text = numToString(0.00M);
            txtTotalDeposit.Text = numToString(0.00M);
            txtTotalChecks.Text = numToString(0.00M);

            txtDifference.Text = numToString(0.00M);

            lblAccountInfo1.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438490) + options.endDate.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438518) + options.accountNumbers;
            lblAccountInfo2.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438560) + options.endDate.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438588) + options.accountNumbers;
            lblAccountInfo3.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438630) + options.endDate.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438658) + options.accountNumbers;
            lblAccountInfo4.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(438700) + options.endDate.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438728) + options.accountNumbers;

        }

        /// <summary>
        /// Queries each comma-separated account on its own by setting start and end account number
        /// to the same value, then appends the results in the order given. A piece that float.Parse
        /// cannot read throws. Pieces are used as they stand after Split, with no trimming.
        /// </summary>
        private List<BankRecTable> getAccountsNotCleared(Options options)
        {
            List<BankRecTable> addToMe = new List<BankRecTable>();
            string[] splitString = options.accountNumbers.Split(',');

            foreach (var item in splitString)
            {
                options.startAccountNumber = float.Parse(item);
                options.endAccountNumber = float.Parse(item);

                List<BankRecTable> tempEntries = glController.populateBankReconcilationNotCleared(options);
                if (tempEntries.Count != 0)
                {
                    addToMe.AddRange(tempEntries);
                }
            }
            return addToMe;
        }

        /// <summary>
        /// Deserialises a List&lt;BankRecTable&gt; from XML with DTD processing prohibited and no
        /// resolver, so no external entities are fetched. The file is opened read-only and shares
        /// read access. It is closed explicitly because the XmlReader is created over an existing
        /// stream.
        /// </summary>
        private List<BankRecTable> readFile(string fileName)
        {
            XmlSerializer reader = new XmlSerializer(typeof(List<BankRecTable>));
            FileStream file = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            XmlReaderSettings settings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
            List<BankRecTable> readOutList;
            using (XmlReader xmlReader = XmlReader.Create(file, settings))
            {
                readOutList = (List<BankRecTable>)reader.Deserialize(xmlReader);
            }
            file.Close();
            return readOutList;
        }

        /// <summary>
        /// Copies credit and debit amounts from accountsNotCleared onto entries with a matching
        /// idLedgerDetails and returns the same list changed in place. Each entry costs a linear
        /// search of accountsNotCleared.
        /// </summary>
        private List<BankRecTable> updateAmount(List<BankRecTable> acctEntries)
        {
            for (int index = 0; index < acctEntries.Count; ++index)
            {
                BankRecTable temp = accountsNotCleared.Find(x => x.idLedgerDetails == acctEntries[index].idLedgerDetails);
                if (temp != null)
                {
                    acctEntries[index].creditAmount = temp.creditAmount;
                    acctEntries[index].debitAmount = temp.debitAmount;
                }
            }
            return acctEntries;
        }

        /// <summary>
        /// Reads each file from the top of the bank reconciliation folder that matches the search
        /// pattern. It stops at the first file whose first entry has the requested end date and the
        /// exact account string, and records that path as fileInProgress. Files that don't match
        /// are read in full and then discarded. With no match, or no files at all, an empty list is
        /// returned.
        /// </summary>
        private List<BankRecTable> getAccountsReadFromFile(Options options)
        {
            List<BankRecTable> addToMe = new List<BankRecTable>();

            string path = VeltaTec.bankRecPath;
            string[] filePaths = Directory.GetFiles(path, eSTtrkpk2xnMmkLUTv.eHJNYN113(438770), SearchOption.TopDirectoryOnly);

            if (filePaths.Length != 0)
            {
                foreach (var item in filePaths)
                {
                    addToMe = readFile(item);
                    if ((addToMe[0].timeStamp == options.endDate) && (addToMe[0].acctNumber == options.accountNumbers))
                    {
                        options.fileInProgress = item;
                        break;
                    }
                    addToMe.Clear();
                }
            }
            // Because savedOptions is the same object as options, this write matches the one just
            // made inside the loop.
            savedOptions.fileInProgress = options.fileInProgress;
            return addToMe;
        }

        /// <summary>
        /// Sums the GL master opening balance for the year of startDate over the listed accounts,
        /// matched by accountName. Names not found in the chart of accounts add nothing, so an
        /// unknown account gives 0.
        /// </summary>
        private decimal getAcctOpeningBalance(Options options)
        {
            decimal actOpenBalTotals = 0.00M;
            // A string without a comma is matched as a single whole account name.
            if (options.accountNumbers.Contains(','))//we will have to find the combination of the accounts
            {
                string[] accts = options.accountNumbers.Split(',');
                foreach (string account in accts)
                {
                    ChartOfAccountsTable tableEntry = chartOfAccounts.Find(x => x.accountName == account);
                    if (tableEntry != null)
                        actOpenBalTotals += getOpeningBalanceFromGLMaster(tableEntry.id, options.startDate.Value.Year);
                }
            }
            else
            {
                ChartOfAccountsTable tableEntry = chartOfAccounts.Find(x => x.accountName == options.accountNumbers);
                if (tableEntry != null)
                    actOpenBalTotals = getOpeningBalanceFromGLMaster(tableEntry.id, options.startDate.Value.Year);
            }
            return actOpenBalTotals;
        }

        /// <summary>
        /// Sums amount over the COA entries dated from startDate through the last day of the month
        /// before the end date. For example, a financial year starting in January and an end date
        /// in April covers January through 31 March.
        /// </summary>
        private decimal getAcctGLEntriesBalance(Options options)
        {
            DateTime startDate = options.startDate.Value;
            DateTime endDate = options.endDate.Value;
            endDate = endDate.AddMonths(-1);
            endDate = new DateTime(endDate.Year, endDate.Month, DateTime.DaysInMonth(endDate.Year, endDate.Month));

            decimal actGLEntries = 0.00M;
            actGLEntries = accountsForCOABalances.FindAll(item => item.entryDate >= startDate && item.entryDate <= endDate).Sum(item => item.amount);

            return actGLEntries;
        }

        /// <summary>
        /// The COA balance is the opening balance plus the GL movements up to the end of the
        /// previous month. Entries in the end date's own month are left to the deposit and check
        /// totals.
        /// </summary>
        private decimal setCOABalances(Options options)
        {
            decimal actOpenBal = 0.00M;
            decimal actGLEntries = 0.00M;

            actOpenBal = getAcctOpeningBalance(options);
            actGLEntries = getAcctGLEntriesBalance(options);

            return (actOpenBal + actGLEntries );
        }
    }
}
