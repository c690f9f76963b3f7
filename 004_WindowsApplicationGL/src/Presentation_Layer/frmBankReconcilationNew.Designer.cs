using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using eus4fsUra60Dryv9b2;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The fields and constructors of the bank reconciliation wizard: the controls that
    /// InitializeComponent (frmBankReconcilationNew.Layout.cs) builds, the lists the tabs work on, and
    /// the loading of the wizard's data, as the earlier version of the wizard (frmBankReconcilation)
    /// does it.
    /// </summary>
    public partial class frmBankReconcilationNew
    {
        GLController glController = new GLController();
        GLSetupTable glSetup = null;
        List<BankRecTable> bankReconcilationDebitEntries = null;
        List<BankRecTable> bankReconcilationCreditEntries = null;
        List<GLMasterTable> masterTableEntries = null;
        List<ChartOfAccountsTable> chartOfAccounts = null;
        List<BankRecTable> accountsNotCleared = null;
        List<BankRecTable> accountsForCOABalances = null;
        List<BankRecTable> accountsReadFromFile = null;
        Options savedOptions = null;

        SortFlags orderDebits = 0;
        SortFlags orderCredits = 0;

        int count = 0;

        string bankRecFolderName = String.Empty;

        // The opening balances saved by Accept, the one of this month when it is being redone,
        // the options the entry lists are shown with, and the outstanding entries of the month.
        List<BankRecBegBalancesTable> bankRecBegBalances = null;
        int indexBankRecBegBalances = -1;
        bool updateBankRecBegBalances = false;
        Options optionsForView = null;
        List<BankRecTable> outstandingDepositEntries = null;
        List<BankRecTable> outstandingCheckEntries = null;
        string txtCOABalanceFromBankCurrent = String.Empty;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1Button btnCloseTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnNextTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnSelectAllTabDepositsAndCredits;
        private C1.Win.C1Input.C1Button btnClearAllTabDepositsAndCredits;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankReconcilationDebits;
        private System.Windows.Forms.Label lblCheckTheEntries;
        private C1.Win.C1Input.C1Button btnBackTabDepositAndCredits;
        private C1.Win.C1Input.C1Button btnNextTabDepositsAndCredit;
        private C1.Win.C1Input.C1Button btnCloseTabDepositsAndCredits;
        private C1.Win.C1Command.C1DockingTabPage tabDepositsAndCredits;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private C1.Win.C1Input.C1Label lblAccountInfo1;
        private System.Windows.Forms.Label lblDeposits;
        private C1.Win.C1Input.C1Button btnOkTabDepositsAndCredits;
        private C1.Win.C1Input.C1Button btnBackTabChecksAndChargers;
        private System.Windows.Forms.Label lblDepAndChecksDates;
        private System.Windows.Forms.Label lblCoaBalanceDate;
        private C1.Win.C1Command.C1DockingTabPage tabFinalPage;
        private C1.Win.C1Input.C1Button btnTxtCOABalanceFromBank;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label lblDepAndChecksDates2;
        private System.Windows.Forms.Label lblCoaBalanceDate2;
        private System.Windows.Forms.Label label6;
        private C1.Win.C1Input.C1Button btntTotalChecksFromBank;
        private C1.Win.C1Input.C1Button btnTotalDepositFromBank;
        private C1.Win.C1Input.C1Button btnViewTotalChecks;
        private C1.Win.C1Input.C1Button btnViewTotalDeposits;
        private System.Windows.Forms.RadioButton rbIncludeOutstandingEntries;
        private System.Windows.Forms.RadioButton rbIncludeGLCurrentEntries;
        private System.Windows.Forms.Label lblCurrentEntries;
        private System.Windows.Forms.Label lblPlusIncludingOutstanding;
        private System.Windows.Forms.Label label5;
        private C1.Win.C1Input.C1TextBox txtTotalDepositFromBank;
        private C1.Win.C1Input.C1TextBox txtTotalChecksFromBank;
        private C1.Win.C1Input.C1TextBox txtCOABalanceFromBank;
        private C1.Win.C1Input.C1Label lblAccountInfo4;
        private C1.Win.C1Input.C1TextBox txtDifference;
        private System.Windows.Forms.Label lblDifference;
        private System.Windows.Forms.Label lblBalancesAgree;
        private System.Windows.Forms.Label lblLineAdjust3;
        private System.Windows.Forms.Label lblLineAdjust2;
        private System.Windows.Forms.Label lblLineAdjust1;
        private System.Windows.Forms.Label lblLine1;
        private C1.Win.C1Input.C1TextBox txtTotalDeposit;
        private C1.Win.C1Input.C1TextBox txtTotalChecks;
        private C1.Win.C1Input.C1TextBox txtCOABalance;
        private System.Windows.Forms.Label lblTotalChecks;
        private System.Windows.Forms.Label lblTotalDeposit;
        private System.Windows.Forms.Label lblCOABalance;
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
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelPage3;
        private C1.Win.C1Command.C1DockingTabPage tabOtherChargesAndDeposits;
        private C1.Win.C1Input.C1Label lblAccountInfo3;
        private C1.Win.C1Input.C1TextBox txtBankBalance;
        private C1.Win.C1Input.C1TextBox txtDepositAmount;
        private C1.Win.C1Input.C1TextBox txtChargeAmount;
        private System.Windows.Forms.Label lblBankBalance;
        private System.Windows.Forms.Label lblDepositAmount;
        private System.Windows.Forms.Label lblChargeAmount;
        private System.Windows.Forms.Label lblEnterBankStatement;
        private System.Windows.Forms.Label lblEnterCharges;
        private System.Windows.Forms.Label lblEnterDeposits;
        private C1.Win.C1Input.C1Button btnOkTabOtherChargersAndDeposits;
        private System.Windows.Forms.Label lblOtherChargers;
        private C1.Win.C1Input.C1Button btnCloseTabOtherChargersAndDeposits;
        private C1.Win.C1Input.C1Button btnBackTabOtherChargersAndDeposits;
        private C1.Win.C1Input.C1Button btnNextTabOtherChargersAndDeposits;
        private C1.Win.C1Command.C1DockingTab DockingTabBankReconcilation;
        private C1.Win.C1Command.C1DockingTabPage tabChecksAndChargers;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private C1.Win.C1Input.C1Label lblAccountInfo2;
        private C1.Win.C1Input.C1Button btnOkTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnSelectAllTabChecksAndChargers;
        private C1.Win.C1Input.C1Button btnClearAllTabChecksAndChargers;
        private C1.Win.C1FlexGrid.C1FlexGrid grdBankReconcilationCredits;
        private System.Windows.Forms.Label lblCheckEntries;
        private System.Windows.Forms.Label lblChecks;
        private System.Windows.Forms.ToolTip toolTip1;
        private System.Windows.Forms.Label lblShow;
        private System.Windows.Forms.Label lblShow2;
        private System.Windows.Forms.Label label7;

        public frmBankReconcilationNew()
        {
            InitializeComponent();
        }

        public frmBankReconcilationNew(Options options)
        {
            InitializeComponent();

            initFrmControllers();

            initData(options);
        }
    
        private void initFrmControllers()
        {
            // One renderer instance is shared by both grids, so a change to it affects both.
            var grdCREntries = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue();
            grdCREntries.Highlight = System.Drawing.Color.BlanchedAlmond;
            grdBankReconcilationDebits.Renderer = grdCREntries;
            grdBankReconcilationCredits.Renderer = grdCREntries;
            // ListBox selection lets rows be toggled individually, without a contiguous range.
            grdBankReconcilationDebits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
            grdBankReconcilationCredits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
        }

        private void updateAccountsNotCleared()
        {
            // ToDictionary throws if the saved file holds the same idLedgerDetails twice. Entries
            // that are not in the file keep the cleared flag they were loaded with.
            Dictionary<long, bool> clearedDict = accountsReadFromFile.ToDictionary(x => x.idLedgerDetails, x => x.cleared);
            foreach (var item in accountsNotCleared)
            {
                if (clearedDict.ContainsKey(item.idLedgerDetails))
                {
                    item.cleared = clearedDict[item.idLedgerDetails];
                }
            }
        }

        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(437838), eSTtrkpk2xnMmkLUTv.eHJNYN113(437972), MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions gLSetupInformationAndOptions = new frmGLSetupInformationAndOptions();
            gLSetupInformationAndOptions.VisualStyle = VeltaTec.visualStyle;
            gLSetupInformationAndOptions.ShowDialog();
        }

        private void initData(Options options)
        {
            // Text boxes are zeroed before any data is loaded, so a failure later in setup leaves
            // zeros rather than blanks.
            initAllTextBoxes(options);

            glController = new GLController();
            glController.initDataForReports();
            glSetup = glController.populateGLSetup();

            // An empty year end opens the setup dialog modally, then setup is read again so that
            // any value just entered is used.
            if (glSetup.businessYearEnd == String.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetup = glController.populateGLSetup();
            }

            masterTableEntries = glController.populateGLMaster();
            chartOfAccounts = glController.populateChartOfAccounts();

            // The new Options object is replaced straight away; savedOptions ends up referring to
            // the caller's options object.
            savedOptions = new Options();
            savedOptions = options;
            optionsForView = options;

            accountsNotCleared = new List<BankRecTable>();

            accountsForCOABalances = new List<BankRecTable>();

            accountsReadFromFile = new List<BankRecTable>();

            accountsNotCleared = getAccountsNotCleared(options);
            // Entries from all accounts are merged first and then sorted by transaction date, so
            // the grids show them in date order rather than grouped by account.
            accountsNotCleared = accountsNotCleared.OrderBy(item => item.entryDate).ToList();

            // This must run after savedOptions is assigned, because getAccountsReadFromFile writes
            // to savedOptions. It also fills options.fileInProgress, which processDataUsedByForm
            // deletes if the user declines to resume.
            accountsReadFromFile = getAccountsReadFromFile(options);

            //here I need to check if the fiscal year is the same as the calendar year or not
            //if it is not I have to process the starting date first
            if (glSetup.businessYearEnd == String.Empty || glSetup.businessYearEnd.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(437988)))//fiscal year is same as calendar year
            {
                // For a calendar fiscal year, the year starts on 1 January of the end date's year.
                options.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
            }
            else
            {
                // businessYearEnd is read as the number of the month that ends the year, and the
                // year starts in the month after it. Only 1 to 11 reach the helper with a valid
                // month; 12 would give 13, and the range check throws. For example, a year end of
                // 6 and an end date of 15 Mar 2023 give a start month of 7, and the start date
                // becomes 1 Jul 2022.
                int iMonth = Int32.Parse(glSetup.businessYearEnd);
                DateTime startOfYear = GetStartOfFinancialYear(options.endDate.Value, iMonth % 12 + 1);
                options.startDate = startOfYear;
            }
            // This must follow the start-date assignment above, because the query reads
            // options.startDate.
            accountsForCOABalances = glController.populateBankReconcilation(options);

            processDataUsedByForm(options);
        }

        /// <summary>
        /// This returns the first day of the financial year that contains date. If date's month
        /// comes before the start month, the year began in the previous calendar year. For example,
        /// 10 Feb 2024 with a start month of 4 gives 1 Apr 2023.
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
            // A non-empty list means a saved reconciliation exists for this end date and account
            // set. Yes restores the entered amounts and cleared marks. No deletes the saved file
            // so it is not offered again.
            if (accountsReadFromFile.Count != 0)
            {
                var yesOrNo = MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(438102) + options.endDate.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(438234) + options.accountNumbers + eSTtrkpk2xnMmkLUTv.eHJNYN113(438280), eSTtrkpk2xnMmkLUTv.eHJNYN113(438346), MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (yesOrNo == DialogResult.Yes)
                {
                    // The statement amounts are stored on every saved entry, so only the first one
                    // is read.
                    txtChargeAmount.Text = numToString(accountsReadFromFile[0].chargeAmount);
                    txtDepositAmount.Text = numToString(accountsReadFromFile[0].depositAmount);
                    txtBankBalance.Text = numToString(accountsReadFromFile[0].bankBalance);

                    //here we also want to go the list of deposits and checks which were check marked previously
                    updateAccountsNotCleared();

                }
                else if (yesOrNo == DialogResult.No)
                {
                    File.Delete(options.fileInProgress);
                }
            }

            // Both handlers receive the full list, and each is expected to take its own side,
            // deposits or checks.
            tabDepositsAndCreditsHandler(accountsNotCleared);
            tabChecksAndChargersHandler(accountsNotCleared);

            txtCOABalance.Text = numToString(setCOABalances(options));
            txtTotalDeposit.Text = numToString(setCOATotalDeposits(options));
            // Checks are summed as negative amounts, so the total is negated to display as a
            // positive figure.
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

            // The OK and Accept buttons start disabled every time the data is loaded, including
            // after a resume.
            btnOkTabDepositsAndCredits.Enabled = false;
            btnOkTabChecksAndChargers.Enabled = false;
            btnOkTabOtherChargersAndDeposits.Enabled = false;
            btnAcceptTabFinalPage.Enabled = false;
        }

        /// <summary>
        /// This returns the last day of the month before dateRequested. For March it gives 29 Feb
        /// in leap years and 28 Feb otherwise. For January, AddMonths rolls back to 31 Dec of the
        /// previous year.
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
    }
}
