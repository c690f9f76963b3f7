using System;
using System.Collections.Generic;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The fields and constructors of the bank reconciliation wizard: the controls that
    /// InitializeComponent (frmBankReconcilationNew.5.cs) builds, and the lists the tabs work on.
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
    }
}
