/*
 * Creates the form's four reconciliation tabs, their controls, layout and event wiring.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilation : C1.Win.C1Ribbon.C1RibbonForm
    {
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBankReconcilation));
            this.lblTotalChecks = new System.Windows.Forms.Label();
            this.lblTotalDeposit = new System.Windows.Forms.Label();
            this.txtBankBalance = new C1.Win.C1Input.C1TextBox();
            this.txtDepositAmount = new C1.Win.C1Input.C1TextBox();
            this.txtChargeAmount = new C1.Win.C1Input.C1TextBox();
            this.lblBankBalance = new System.Windows.Forms.Label();
            this.lblDepositAmount = new System.Windows.Forms.Label();
            this.lblChargeAmount = new System.Windows.Forms.Label();
            this.lblEnterBankStatement = new System.Windows.Forms.Label();
            this.lblCOABalance = new System.Windows.Forms.Label();
            this.lblEnterCharges = new System.Windows.Forms.Label();
            this.btnOkTabOtherChargersAndDeposits = new C1.Win.C1Input.C1Button();
            this.lblOtherChargers = new System.Windows.Forms.Label();
            this.btnCloseTabOtherChargersAndDeposits = new C1.Win.C1Input.C1Button();
            this.btnBackTabOtherChargersAndDeposits = new C1.Win.C1Input.C1Button();
            this.lblLine1 = new System.Windows.Forms.Label();
            this.txtTotalDeposit = new C1.Win.C1Input.C1TextBox();
            this.txtTotalChecks = new C1.Win.C1Input.C1TextBox();
            this.txtCOABalance = new C1.Win.C1Input.C1TextBox();
            this.lblEnterDeposits = new System.Windows.Forms.Label();
            this.lblLineAdjust1 = new System.Windows.Forms.Label();
            this.panelCOA = new C1.Win.C1InputPanel.C1InputPanel();
            this.txtMinusChecksNotCleared = new C1.Win.C1Input.C1TextBox();
            this.txtPlusDepositsNotCleared = new C1.Win.C1Input.C1TextBox();
            this.txtBankStatementBalances = new C1.Win.C1Input.C1TextBox();
            this.txtAdjustedBankBalances = new C1.Win.C1Input.C1TextBox();
            this.txtMinusChargesNotPosted = new C1.Win.C1Input.C1TextBox();
            this.txtPlusDepositsNotPosted = new C1.Win.C1Input.C1TextBox();
            this.txtCheckbookBalance = new C1.Win.C1Input.C1TextBox();
            this.txtAdjustedCheckbookBalance = new C1.Win.C1Input.C1TextBox();
            this.lblCheckbookBalance = new System.Windows.Forms.Label();
            this.lblPlusDepositsNoPosted = new System.Windows.Forms.Label();
            this.lblMinusChargesNotPosted = new System.Windows.Forms.Label();
            this.lblAdjustedCheckbookBalance = new System.Windows.Forms.Label();
            this.lblBankStatementBalance = new System.Windows.Forms.Label();
            this.lblPlusDepositsNotCleared = new System.Windows.Forms.Label();
            this.lblMinusChecksNotCleared = new System.Windows.Forms.Label();
            this.lblAdjustedBankBalances = new System.Windows.Forms.Label();
            this.btnCloseTabFinalPage = new C1.Win.C1Input.C1Button();
            this.btnListChecksTabFinalPage = new C1.Win.C1Input.C1Button();
            this.btnListDepositsTabFinalPage = new C1.Win.C1Input.C1Button();
            this.btnPrintReportsTabFinalPage = new C1.Win.C1Input.C1Button();
            this.lblFinalPage = new System.Windows.Forms.Label();
            this.btnAcceptTabFinalPage = new C1.Win.C1Input.C1Button();
            this.btnBackTabFinalPage = new C1.Win.C1Input.C1Button();
            this.btnNextTabOtherChargersAndDeposits = new C1.Win.C1Input.C1Button();
            this.btnOkTabChecksAndChargers = new C1.Win.C1Input.C1Button();
            this.tabChecksAndChargers = new C1.Win.C1Command.C1DockingTabPage();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.lblAccountInfo2 = new C1.Win.C1Input.C1Label();
            this.btnSelectAllTabChecksAndChargers = new C1.Win.C1Input.C1Button();
            this.btnClearAllTabChecksAndChargers = new C1.Win.C1Input.C1Button();
            this.grdBankReconcilationCredits = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblCheckEntries = new System.Windows.Forms.Label();
            this.lblChecks = new System.Windows.Forms.Label();
            this.btnCloseTabChecksAndChargers = new C1.Win.C1Input.C1Button();
            this.btnBackTabChecksAndChargers = new C1.Win.C1Input.C1Button();
            this.btnNextTabChecksAndChargers = new C1.Win.C1Input.C1Button();
            this.btnOkTabDepositsAndCredits = new C1.Win.C1Input.C1Button();
            this.btnSelectAllTabDepositsAndCredits = new C1.Win.C1Input.C1Button();
            this.btnClearAllTabDepositsAndCredits = new C1.Win.C1Input.C1Button();
            this.grdBankReconcilationDebits = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblCheckTheEntries = new System.Windows.Forms.Label();
            this.btnBackTabDepositAndCredits = new C1.Win.C1Input.C1Button();
            this.btnNextTabDepositsAndCredit = new C1.Win.C1Input.C1Button();
            this.btnCloseTabDepositsAndCredits = new C1.Win.C1Input.C1Button();
            this.tabDepositsAndCredits = new C1.Win.C1Command.C1DockingTabPage();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.lblAccountInfo1 = new C1.Win.C1Input.C1Label();
            this.lblDeposits = new System.Windows.Forms.Label();
            this.DockingTabBankReconcilation = new C1.Win.C1Command.C1DockingTab();
            this.tabOtherChargesAndDeposits = new C1.Win.C1Command.C1DockingTabPage();
            this.lblAccountInfo3 = new C1.Win.C1Input.C1Label();
            this.inputPanelPage3 = new C1.Win.C1InputPanel.C1InputPanel();
            this.tabFinalPage = new C1.Win.C1Command.C1DockingTabPage();
            this.lblDepAndChecksDates = new System.Windows.Forms.Label();
            this.lblCoaBalanceDate = new System.Windows.Forms.Label();
            this.lblAccountInfo4 = new C1.Win.C1Input.C1Label();
            this.txtDifference = new C1.Win.C1Input.C1TextBox();
            this.lblDifference = new System.Windows.Forms.Label();
            this.lblBalancesAgree = new System.Windows.Forms.Label();
            this.lblLineAdjust3 = new System.Windows.Forms.Label();
            this.lblLineAdjust2 = new System.Windows.Forms.Label();
            this.c1InputPanel3 = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.txtBankBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDepositAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeAmount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalDeposit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalChecks)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCOABalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelCOA)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMinusChecksNotCleared)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPlusDepositsNotCleared)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBankStatementBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAdjustedBankBalances)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMinusChargesNotPosted)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPlusDepositsNotPosted)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckbookBalance)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAdjustedCheckbookBalance)).BeginInit();
            this.tabChecksAndChargers.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationCredits)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationDebits)).BeginInit();
            this.tabDepositsAndCredits.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DockingTabBankReconcilation)).BeginInit();
            this.DockingTabBankReconcilation.SuspendLayout();
            this.tabOtherChargesAndDeposits.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelPage3)).BeginInit();
            this.tabFinalPage.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDifference)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).BeginInit();
            this.SuspendLayout();
            // 
            // lblTotalChecks
            // 
            this.lblTotalChecks.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalChecks.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalChecks.Location = new System.Drawing.Point(521, 141);
            this.lblTotalChecks.Name = "lblTotalChecks";
            this.lblTotalChecks.Size = new System.Drawing.Size(137, 20);
            this.lblTotalChecks.TabIndex = 195;
            this.lblTotalChecks.Text = "Total Checks";
            // 
            // lblTotalDeposit
            // 
            this.lblTotalDeposit.BackColor = System.Drawing.Color.Transparent;
            this.lblTotalDeposit.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTotalDeposit.Location = new System.Drawing.Point(521, 114);
            this.lblTotalDeposit.Name = "lblTotalDeposit";
            this.lblTotalDeposit.Size = new System.Drawing.Size(143, 20);
            this.lblTotalDeposit.TabIndex = 194;
            this.lblTotalDeposit.Text = "Total Deposit";
            // 
            // txtBankBalance
            // 
            this.txtBankBalance.AutoSize = false;
            this.txtBankBalance.BackColor = System.Drawing.Color.White;
            this.txtBankBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtBankBalance.DataType = typeof(decimal);
            this.txtBankBalance.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency;
            this.txtBankBalance.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(220));
            this.txtBankBalance.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency;
            this.txtBankBalance.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(220));
            this.txtBankBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBankBalance.Location = new System.Drawing.Point(342, 403);
            this.txtBankBalance.Name = "txtBankBalance";
            this.txtBankBalance.Size = new System.Drawing.Size(120, 20);
            this.txtBankBalance.TabIndex = 2;
            this.txtBankBalance.Tag = null;
            this.txtBankBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtBankBalance.TextDetached = true;
            this.txtBankBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtBankBalance.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtBankBalance.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtBankStatement_KeyPress);
            this.txtBankBalance.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtDepositAmount
            // 
            this.txtDepositAmount.AutoSize = false;
            this.txtDepositAmount.BackColor = System.Drawing.Color.White;
            this.txtDepositAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDepositAmount.DataType = typeof(decimal);
            this.txtDepositAmount.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency;
            this.txtDepositAmount.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(220));
            this.txtDepositAmount.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDepositAmount.Location = new System.Drawing.Point(342, 259);
            this.txtDepositAmount.Name = "txtDepositAmount";
            this.txtDepositAmount.Size = new System.Drawing.Size(120, 20);
            this.txtDepositAmount.TabIndex = 1;
            this.txtDepositAmount.Tag = null;
            this.txtDepositAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtDepositAmount.TextDetached = true;
            this.txtDepositAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtDepositAmount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtDepositAmount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtDepostAmount_KeyPress);
            this.txtDepositAmount.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // txtChargeAmount
            // 
            this.txtChargeAmount.AutoSize = false;
            this.txtChargeAmount.BackColor = System.Drawing.Color.White;
            this.txtChargeAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtChargeAmount.DataType = typeof(decimal);
            this.txtChargeAmount.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtChargeAmount.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtChargeAmount.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtChargeAmount.Location = new System.Drawing.Point(342, 108);
            this.txtChargeAmount.Name = "txtChargeAmount";
            this.txtChargeAmount.Size = new System.Drawing.Size(120, 20);
            this.txtChargeAmount.TabIndex = 0;
            this.txtChargeAmount.Tag = null;
            this.txtChargeAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtChargeAmount.TextDetached = true;
            this.txtChargeAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtChargeAmount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtChargeAmount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtChargeAmount_KeyPress);
            this.txtChargeAmount.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblBankBalance
            // 
            this.lblBankBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblBankBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBankBalance.Location = new System.Drawing.Point(170, 403);
            this.lblBankBalance.Name = "lblBankBalance";
            this.lblBankBalance.Size = new System.Drawing.Size(133, 20);
            this.lblBankBalance.TabIndex = 177;
            this.lblBankBalance.Text = "Bank Balance:  ";
            // 
            // lblDepositAmount
            // 
            this.lblDepositAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblDepositAmount.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepositAmount.Location = new System.Drawing.Point(170, 259);
            this.lblDepositAmount.Name = "lblDepositAmount";
            this.lblDepositAmount.Size = new System.Drawing.Size(151, 20);
            this.lblDepositAmount.TabIndex = 176;
            this.lblDepositAmount.Text = "Deposit Amount:  ";
            // 
            // lblChargeAmount
            // 
            this.lblChargeAmount.BackColor = System.Drawing.Color.Transparent;
            this.lblChargeAmount.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblChargeAmount.Location = new System.Drawing.Point(170, 108);
            this.lblChargeAmount.Name = "lblChargeAmount";
            this.lblChargeAmount.Size = new System.Drawing.Size(148, 20);
            this.lblChargeAmount.TabIndex = 175;
            this.lblChargeAmount.Text = "Charge Amount:  ";
            // 
            // lblEnterBankStatement
            // 
            this.lblEnterBankStatement.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterBankStatement.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnterBankStatement.Location = new System.Drawing.Point(66, 352);
            this.lblEnterBankStatement.Name = "lblEnterBankStatement";
            this.lblEnterBankStatement.Size = new System.Drawing.Size(618, 25);
            this.lblEnterBankStatement.TabIndex = 172;
            this.lblEnterBankStatement.Text = "Enter the bank statement balance for the following deposit and charge reconciliat" +
    "ion process.";
            // 
            // lblCOABalance
            // 
            this.lblCOABalance.BackColor = System.Drawing.Color.Transparent;
            this.lblCOABalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCOABalance.Location = new System.Drawing.Point(521, 61);
            this.lblCOABalance.Name = "lblCOABalance";
            this.lblCOABalance.Size = new System.Drawing.Size(119, 20);
            this.lblCOABalance.TabIndex = 192;
            this.lblCOABalance.Text = "COA Balance";
            // 
            // lblEnterCharges
            // 
            this.lblEnterCharges.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterCharges.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnterCharges.Location = new System.Drawing.Point(66, 60);
            this.lblEnterCharges.Name = "lblEnterCharges";
            this.lblEnterCharges.Size = new System.Drawing.Size(710, 23);
            this.lblEnterCharges.TabIndex = 171;
            this.lblEnterCharges.Text = "Enter the charges that have been processed for the current month that have not be" +
    "en previously entered.";
            // 
            // btnOkTabOtherChargersAndDeposits
            // 
            this.btnOkTabOtherChargersAndDeposits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnOkTabOtherChargersAndDeposits.Location = new System.Drawing.Point(856, 34);
            this.btnOkTabOtherChargersAndDeposits.Name = "btnOkTabOtherChargersAndDeposits";
            this.btnOkTabOtherChargersAndDeposits.Size = new System.Drawing.Size(110, 35);
            this.btnOkTabOtherChargersAndDeposits.TabIndex = 169;
            this.btnOkTabOtherChargersAndDeposits.Text = "OK";
            this.btnOkTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
            // 
            // lblOtherChargers
            // 
            this.lblOtherChargers.BackColor = System.Drawing.Color.Transparent;
            this.lblOtherChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblOtherChargers.Location = new System.Drawing.Point(45, 21);
            this.lblOtherChargers.Name = "lblOtherChargers";
            this.lblOtherChargers.Size = new System.Drawing.Size(210, 20);
            this.lblOtherChargers.TabIndex = 168;
            this.lblOtherChargers.Text = "Other Chargers and Debits";
            // 
            // btnCloseTabOtherChargersAndDeposits
            // 
            this.btnCloseTabOtherChargersAndDeposits.Font = new System.Drawing.Font("Calibri [T1]", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCloseTabOtherChargersAndDeposits.Location = new System.Drawing.Point(856, 75);
            this.btnCloseTabOtherChargersAndDeposits.Name = "btnCloseTabOtherChargersAndDeposits";
            this.btnCloseTabOtherChargersAndDeposits.Size = new System.Drawing.Size(110, 35);
            this.btnCloseTabOtherChargersAndDeposits.TabIndex = 53;
            this.btnCloseTabOtherChargersAndDeposits.Text = "Close";
            this.btnCloseTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
            this.btnCloseTabOtherChargersAndDeposits.Click += new System.EventHandler(this.btnCloseTabOtherChargersAndDeposits_Click);
            // 
            // btnBackTabOtherChargersAndDeposits
            // 
            this.btnBackTabOtherChargersAndDeposits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnBackTabOtherChargersAndDeposits.Location = new System.Drawing.Point(856, 427);
            this.btnBackTabOtherChargersAndDeposits.Name = "btnBackTabOtherChargersAndDeposits";
            this.btnBackTabOtherChargersAndDeposits.Size = new System.Drawing.Size(110, 35);
            this.btnBackTabOtherChargersAndDeposits.TabIndex = 52;
            this.btnBackTabOtherChargersAndDeposits.Text = "Charges/Checks";
            this.btnBackTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
            this.btnBackTabOtherChargersAndDeposits.Click += new System.EventHandler(this.btnBackTabOtherChargersAndDeposits_Click);
            // 
            // lblLine1
            // 
            this.lblLine1.BackColor = System.Drawing.Color.Black;
            this.lblLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblLine1.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLine1.Location = new System.Drawing.Point(407, 72);
            this.lblLine1.Name = "lblLine1";
            this.lblLine1.Size = new System.Drawing.Size(108, 2);
            this.lblLine1.TabIndex = 199;
            // 
            // txtTotalDeposit
            // 
            this.txtTotalDeposit.AutoSize = false;
            this.txtTotalDeposit.BackColor = System.Drawing.Color.White;
            this.txtTotalDeposit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.txtTotalDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotalDeposit.DataType = typeof(decimal);
            this.txtTotalDeposit.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtTotalDeposit.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtTotalDeposit.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotalDeposit.Location = new System.Drawing.Point(655, 114);
            this.txtTotalDeposit.Name = "txtTotalDeposit";
            this.txtTotalDeposit.ReadOnly = true;
            this.txtTotalDeposit.Size = new System.Drawing.Size(120, 20);
            this.txtTotalDeposit.TabIndex = 198;
            this.txtTotalDeposit.Tag = null;
            this.txtTotalDeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotalDeposit.TextDetached = true;
            this.txtTotalDeposit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtTotalChecks
            // 
            this.txtTotalChecks.AutoSize = false;
            this.txtTotalChecks.BackColor = System.Drawing.Color.White;
            this.txtTotalChecks.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.txtTotalChecks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTotalChecks.DataType = typeof(decimal);
            this.txtTotalChecks.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtTotalChecks.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtTotalChecks.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotalChecks.Location = new System.Drawing.Point(655, 141);
            this.txtTotalChecks.Name = "txtTotalChecks";
            this.txtTotalChecks.ReadOnly = true;
            this.txtTotalChecks.Size = new System.Drawing.Size(120, 20);
            this.txtTotalChecks.TabIndex = 197;
            this.txtTotalChecks.Tag = null;
            this.txtTotalChecks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotalChecks.TextDetached = true;
            this.txtTotalChecks.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtCOABalance
            // 
            this.txtCOABalance.AutoSize = false;
            this.txtCOABalance.BackColor = System.Drawing.Color.White;
            this.txtCOABalance.BorderColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.txtCOABalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCOABalance.DataType = typeof(decimal);
            this.txtCOABalance.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtCOABalance.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtCOABalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCOABalance.Location = new System.Drawing.Point(655, 61);
            this.txtCOABalance.Name = "txtCOABalance";
            this.txtCOABalance.Size = new System.Drawing.Size(120, 20);
            this.txtCOABalance.TabIndex = 196;
            this.txtCOABalance.Tag = null;
            this.txtCOABalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCOABalance.TextDetached = true;
            this.txtCOABalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblEnterDeposits
            // 
            this.lblEnterDeposits.BackColor = System.Drawing.Color.Transparent;
            this.lblEnterDeposits.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEnterDeposits.Location = new System.Drawing.Point(66, 210);
            this.lblEnterDeposits.Name = "lblEnterDeposits";
            this.lblEnterDeposits.Size = new System.Drawing.Size(694, 23);
            this.lblEnterDeposits.TabIndex = 170;
            this.lblEnterDeposits.Text = "Enter the deposits that have been processed for the current month that have not b" +
    "een previously entered.";
            // 
            // lblLineAdjust1
            // 
            this.lblLineAdjust1.BackColor = System.Drawing.Color.Green;
            this.lblLineAdjust1.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLineAdjust1.Location = new System.Drawing.Point(407, 163);
            this.lblLineAdjust1.Name = "lblLineAdjust1";
            this.lblLineAdjust1.Size = new System.Drawing.Size(69, 2);
            this.lblLineAdjust1.TabIndex = 202;
            // 
            // panelCOA
            // 
            this.panelCOA.BackColor = System.Drawing.Color.Transparent;
            this.panelCOA.BorderColor = System.Drawing.Color.Black;
            this.panelCOA.BorderThickness = 1;
            this.panelCOA.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.panelCOA.Location = new System.Drawing.Point(515, 34);
            this.panelCOA.Name = "panelCOA";
            this.panelCOA.Size = new System.Drawing.Size(319, 148);
            this.panelCOA.TabIndex = 191;
            // 
            // txtMinusChecksNotCleared
            // 
            this.txtMinusChecksNotCleared.AutoSize = false;
            this.txtMinusChecksNotCleared.BackColor = System.Drawing.Color.White;
            this.txtMinusChecksNotCleared.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtMinusChecksNotCleared.DataType = typeof(decimal);
            this.txtMinusChecksNotCleared.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtMinusChecksNotCleared.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtMinusChecksNotCleared.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtMinusChecksNotCleared.Location = new System.Drawing.Point(287, 292);
            this.txtMinusChecksNotCleared.Name = "txtMinusChecksNotCleared";
            this.txtMinusChecksNotCleared.ReadOnly = true;
            this.txtMinusChecksNotCleared.Size = new System.Drawing.Size(120, 20);
            this.txtMinusChecksNotCleared.TabIndex = 6;
            this.txtMinusChecksNotCleared.Tag = null;
            this.txtMinusChecksNotCleared.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtMinusChecksNotCleared.TextDetached = true;
            this.txtMinusChecksNotCleared.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtPlusDepositsNotCleared
            // 
            this.txtPlusDepositsNotCleared.AutoSize = false;
            this.txtPlusDepositsNotCleared.BackColor = System.Drawing.Color.White;
            this.txtPlusDepositsNotCleared.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtPlusDepositsNotCleared.DataType = typeof(decimal);
            this.txtPlusDepositsNotCleared.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtPlusDepositsNotCleared.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtPlusDepositsNotCleared.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPlusDepositsNotCleared.Location = new System.Drawing.Point(287, 259);
            this.txtPlusDepositsNotCleared.Name = "txtPlusDepositsNotCleared";
            this.txtPlusDepositsNotCleared.ReadOnly = true;
            this.txtPlusDepositsNotCleared.Size = new System.Drawing.Size(120, 20);
            this.txtPlusDepositsNotCleared.TabIndex = 5;
            this.txtPlusDepositsNotCleared.Tag = null;
            this.txtPlusDepositsNotCleared.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtPlusDepositsNotCleared.TextDetached = true;
            this.txtPlusDepositsNotCleared.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtBankStatementBalances
            // 
            this.txtBankStatementBalances.AutoSize = false;
            this.txtBankStatementBalances.BackColor = System.Drawing.Color.White;
            this.txtBankStatementBalances.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtBankStatementBalances.DataType = typeof(decimal);
            this.txtBankStatementBalances.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtBankStatementBalances.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtBankStatementBalances.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBankStatementBalances.Location = new System.Drawing.Point(287, 228);
            this.txtBankStatementBalances.Name = "txtBankStatementBalances";
            this.txtBankStatementBalances.ReadOnly = true;
            this.txtBankStatementBalances.Size = new System.Drawing.Size(120, 20);
            this.txtBankStatementBalances.TabIndex = 4;
            this.txtBankStatementBalances.Tag = null;
            this.txtBankStatementBalances.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtBankStatementBalances.TextDetached = true;
            this.txtBankStatementBalances.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtAdjustedBankBalances
            // 
            this.txtAdjustedBankBalances.AutoSize = false;
            this.txtAdjustedBankBalances.BackColor = System.Drawing.Color.White;
            this.txtAdjustedBankBalances.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAdjustedBankBalances.DataType = typeof(decimal);
            this.txtAdjustedBankBalances.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtAdjustedBankBalances.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtAdjustedBankBalances.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAdjustedBankBalances.Location = new System.Drawing.Point(287, 327);
            this.txtAdjustedBankBalances.Name = "txtAdjustedBankBalances";
            this.txtAdjustedBankBalances.ReadOnly = true;
            this.txtAdjustedBankBalances.Size = new System.Drawing.Size(120, 20);
            this.txtAdjustedBankBalances.TabIndex = 7;
            this.txtAdjustedBankBalances.Tag = null;
            this.txtAdjustedBankBalances.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtAdjustedBankBalances.TextDetached = true;
            this.txtAdjustedBankBalances.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtMinusChargesNotPosted
            // 
            this.txtMinusChargesNotPosted.AutoSize = false;
            this.txtMinusChargesNotPosted.BackColor = System.Drawing.Color.White;
            this.txtMinusChargesNotPosted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtMinusChargesNotPosted.DataType = typeof(decimal);
            this.txtMinusChargesNotPosted.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtMinusChargesNotPosted.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtMinusChargesNotPosted.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtMinusChargesNotPosted.Location = new System.Drawing.Point(287, 121);
            this.txtMinusChargesNotPosted.Name = "txtMinusChargesNotPosted";
            this.txtMinusChargesNotPosted.ReadOnly = true;
            this.txtMinusChargesNotPosted.Size = new System.Drawing.Size(120, 20);
            this.txtMinusChargesNotPosted.TabIndex = 2;
            this.txtMinusChargesNotPosted.Tag = null;
            this.txtMinusChargesNotPosted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtMinusChargesNotPosted.TextDetached = true;
            this.txtMinusChargesNotPosted.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtPlusDepositsNotPosted
            // 
            this.txtPlusDepositsNotPosted.AutoSize = false;
            this.txtPlusDepositsNotPosted.BackColor = System.Drawing.Color.White;
            this.txtPlusDepositsNotPosted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtPlusDepositsNotPosted.DataType = typeof(decimal);
            this.txtPlusDepositsNotPosted.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtPlusDepositsNotPosted.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtPlusDepositsNotPosted.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPlusDepositsNotPosted.Location = new System.Drawing.Point(287, 90);
            this.txtPlusDepositsNotPosted.Name = "txtPlusDepositsNotPosted";
            this.txtPlusDepositsNotPosted.ReadOnly = true;
            this.txtPlusDepositsNotPosted.Size = new System.Drawing.Size(120, 20);
            this.txtPlusDepositsNotPosted.TabIndex = 1;
            this.txtPlusDepositsNotPosted.Tag = null;
            this.txtPlusDepositsNotPosted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtPlusDepositsNotPosted.TextDetached = true;
            this.txtPlusDepositsNotPosted.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtCheckbookBalance
            // 
            this.txtCheckbookBalance.AutoSize = false;
            this.txtCheckbookBalance.BackColor = System.Drawing.Color.White;
            this.txtCheckbookBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCheckbookBalance.DataType = typeof(decimal);
            this.txtCheckbookBalance.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtCheckbookBalance.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtCheckbookBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCheckbookBalance.Location = new System.Drawing.Point(287, 61);
            this.txtCheckbookBalance.Name = "txtCheckbookBalance";
            this.txtCheckbookBalance.ReadOnly = true;
            this.txtCheckbookBalance.Size = new System.Drawing.Size(120, 20);
            this.txtCheckbookBalance.TabIndex = 0;
            this.txtCheckbookBalance.Tag = null;
            this.txtCheckbookBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCheckbookBalance.TextDetached = true;
            this.txtCheckbookBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtAdjustedCheckbookBalance
            // 
            this.txtAdjustedCheckbookBalance.AutoSize = false;
            this.txtAdjustedCheckbookBalance.BackColor = System.Drawing.Color.White;
            this.txtAdjustedCheckbookBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAdjustedCheckbookBalance.DataType = typeof(decimal);
            this.txtAdjustedCheckbookBalance.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtAdjustedCheckbookBalance.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtAdjustedCheckbookBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAdjustedCheckbookBalance.Location = new System.Drawing.Point(287, 153);
            this.txtAdjustedCheckbookBalance.Name = "txtAdjustedCheckbookBalance";
            this.txtAdjustedCheckbookBalance.ReadOnly = true;
            this.txtAdjustedCheckbookBalance.Size = new System.Drawing.Size(120, 20);
            this.txtAdjustedCheckbookBalance.TabIndex = 3;
            this.txtAdjustedCheckbookBalance.Tag = null;
            this.txtAdjustedCheckbookBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtAdjustedCheckbookBalance.TextDetached = true;
            this.txtAdjustedCheckbookBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblCheckbookBalance
            // 
            this.lblCheckbookBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckbookBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckbookBalance.Location = new System.Drawing.Point(54, 61);
            this.lblCheckbookBalance.Name = "lblCheckbookBalance";
            this.lblCheckbookBalance.Size = new System.Drawing.Size(170, 20);
            this.lblCheckbookBalance.TabIndex = 182;
            this.lblCheckbookBalance.Text = "Checkbook Balance";
            // 
            // lblPlusDepositsNoPosted
            // 
            this.lblPlusDepositsNoPosted.BackColor = System.Drawing.Color.Transparent;
            this.lblPlusDepositsNoPosted.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPlusDepositsNoPosted.Location = new System.Drawing.Point(54, 91);
            this.lblPlusDepositsNoPosted.Name = "lblPlusDepositsNoPosted";
            this.lblPlusDepositsNoPosted.Size = new System.Drawing.Size(214, 20);
            this.lblPlusDepositsNoPosted.TabIndex = 181;
            this.lblPlusDepositsNoPosted.Text = "Plus Deposits Not Posted";
            // 
            // lblMinusChargesNotPosted
            // 
            this.lblMinusChargesNotPosted.BackColor = System.Drawing.Color.Transparent;
            this.lblMinusChargesNotPosted.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMinusChargesNotPosted.Location = new System.Drawing.Point(54, 121);
            this.lblMinusChargesNotPosted.Name = "lblMinusChargesNotPosted";
            this.lblMinusChargesNotPosted.Size = new System.Drawing.Size(224, 20);
            this.lblMinusChargesNotPosted.TabIndex = 180;
            this.lblMinusChargesNotPosted.Text = "Minus Charges Not Posted";
            // 
            // lblAdjustedCheckbookBalance
            // 
            this.lblAdjustedCheckbookBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblAdjustedCheckbookBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdjustedCheckbookBalance.Location = new System.Drawing.Point(54, 153);
            this.lblAdjustedCheckbookBalance.Name = "lblAdjustedCheckbookBalance";
            this.lblAdjustedCheckbookBalance.Size = new System.Drawing.Size(271, 20);
            this.lblAdjustedCheckbookBalance.TabIndex = 179;
            this.lblAdjustedCheckbookBalance.Text = "Adjusted Checkbook Balance";
            // 
            // lblBankStatementBalance
            // 
            this.lblBankStatementBalance.BackColor = System.Drawing.Color.Transparent;
            this.lblBankStatementBalance.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBankStatementBalance.Location = new System.Drawing.Point(54, 228);
            this.lblBankStatementBalance.Name = "lblBankStatementBalance";
            this.lblBankStatementBalance.Size = new System.Drawing.Size(216, 20);
            this.lblBankStatementBalance.TabIndex = 178;
            this.lblBankStatementBalance.Text = "Bank Statement Balance";
            // 
            // lblPlusDepositsNotCleared
            // 
            this.lblPlusDepositsNotCleared.BackColor = System.Drawing.Color.Transparent;
            this.lblPlusDepositsNotCleared.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPlusDepositsNotCleared.Location = new System.Drawing.Point(54, 259);
            this.lblPlusDepositsNotCleared.Name = "lblPlusDepositsNotCleared";
            this.lblPlusDepositsNotCleared.Size = new System.Drawing.Size(221, 20);
            this.lblPlusDepositsNotCleared.TabIndex = 177;
            this.lblPlusDepositsNotCleared.Text = "Plus Deposits Not Cleared";
            // 
            // lblMinusChecksNotCleared
            // 
            this.lblMinusChecksNotCleared.BackColor = System.Drawing.Color.Transparent;
            this.lblMinusChecksNotCleared.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMinusChecksNotCleared.Location = new System.Drawing.Point(54, 292);
            this.lblMinusChecksNotCleared.Name = "lblMinusChecksNotCleared";
            this.lblMinusChecksNotCleared.Size = new System.Drawing.Size(223, 20);
            this.lblMinusChecksNotCleared.TabIndex = 176;
            this.lblMinusChecksNotCleared.Text = "Minus Checks Not Cleared";
            // 
            // lblAdjustedBankBalances
            // 
            this.lblAdjustedBankBalances.BackColor = System.Drawing.Color.Transparent;
            this.lblAdjustedBankBalances.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdjustedBankBalances.Location = new System.Drawing.Point(54, 327);
            this.lblAdjustedBankBalances.Name = "lblAdjustedBankBalances";
            this.lblAdjustedBankBalances.Size = new System.Drawing.Size(227, 20);
            this.lblAdjustedBankBalances.TabIndex = 175;
            this.lblAdjustedBankBalances.Text = "Adjusted Bank Balances";
            // 
            // btnCloseTabFinalPage
            // 
            this.btnCloseTabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCloseTabFinalPage.Location = new System.Drawing.Point(885, 67);
            this.btnCloseTabFinalPage.Name = "btnCloseTabFinalPage";
            this.btnCloseTabFinalPage.Size = new System.Drawing.Size(110, 35);
            this.btnCloseTabFinalPage.TabIndex = 174;
            this.btnCloseTabFinalPage.Text = "Close";
            this.btnCloseTabFinalPage.UseVisualStyleBackColor = true;
            this.btnCloseTabFinalPage.Click += new System.EventHandler(this.btnCloseTabFinalPage_Click);
            // 
            // btnListChecksTabFinalPage
            // 
            this.btnListChecksTabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnListChecksTabFinalPage.Location = new System.Drawing.Point(885, 187);
            this.btnListChecksTabFinalPage.Name = "btnListChecksTabFinalPage";
            this.btnListChecksTabFinalPage.Size = new System.Drawing.Size(110, 35);
            this.btnListChecksTabFinalPage.TabIndex = 173;
            this.btnListChecksTabFinalPage.Text = "List Checks";
            this.btnListChecksTabFinalPage.UseVisualStyleBackColor = true;
            this.btnListChecksTabFinalPage.Click += new System.EventHandler(this.btnListChecksTabFinalPage_Click);
            // 
            // btnListDepositsTabFinalPage
            // 
            this.btnListDepositsTabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnListDepositsTabFinalPage.Location = new System.Drawing.Point(885, 145);
            this.btnListDepositsTabFinalPage.Name = "btnListDepositsTabFinalPage";
            this.btnListDepositsTabFinalPage.Size = new System.Drawing.Size(110, 35);
            this.btnListDepositsTabFinalPage.TabIndex = 172;
            this.btnListDepositsTabFinalPage.Text = "List Deposits";
            this.btnListDepositsTabFinalPage.UseVisualStyleBackColor = true;
            this.btnListDepositsTabFinalPage.Click += new System.EventHandler(this.btnListDepositsTabFinalPage_Click);
            // 
            // btnPrintReportsTabFinalPage
            // 
            this.btnPrintReportsTabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrintReportsTabFinalPage.Location = new System.Drawing.Point(885, 230);
            this.btnPrintReportsTabFinalPage.Name = "btnPrintReportsTabFinalPage";
            this.btnPrintReportsTabFinalPage.Size = new System.Drawing.Size(110, 35);
            this.btnPrintReportsTabFinalPage.TabIndex = 171;
            this.btnPrintReportsTabFinalPage.Text = "Print Report";
            this.btnPrintReportsTabFinalPage.UseVisualStyleBackColor = true;
            this.btnPrintReportsTabFinalPage.Click += new System.EventHandler(this.btnPrintReportsTabFinalPage_Click);
            // 
            // lblFinalPage
            // 
            this.lblFinalPage.BackColor = System.Drawing.Color.Transparent;
            this.lblFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFinalPage.Location = new System.Drawing.Point(34, 11);
            this.lblFinalPage.Name = "lblFinalPage";
            this.lblFinalPage.Size = new System.Drawing.Size(74, 20);
            this.lblFinalPage.TabIndex = 170;
            this.lblFinalPage.Text = "Summary";
            // 
            // btnAcceptTabFinalPage
            // 
            this.btnAcceptTabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnAcceptTabFinalPage.Location = new System.Drawing.Point(885, 26);
            this.btnAcceptTabFinalPage.Name = "btnAcceptTabFinalPage";
            this.btnAcceptTabFinalPage.Size = new System.Drawing.Size(110, 35);
            this.btnAcceptTabFinalPage.TabIndex = 56;
            this.btnAcceptTabFinalPage.Text = "Accept";
            this.btnAcceptTabFinalPage.UseVisualStyleBackColor = true;
            this.btnAcceptTabFinalPage.Click += new System.EventHandler(this.btnAcceptTabFinalPage_Click);
            // 
            // btnBackTabFinalPage
            // 
            this.btnBackTabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnBackTabFinalPage.Location = new System.Drawing.Point(885, 419);
            this.btnBackTabFinalPage.Name = "btnBackTabFinalPage";
            this.btnBackTabFinalPage.Size = new System.Drawing.Size(110, 35);
            this.btnBackTabFinalPage.TabIndex = 8;
            this.btnBackTabFinalPage.Text = "Other Chargers";
            this.btnBackTabFinalPage.UseVisualStyleBackColor = true;
            this.btnBackTabFinalPage.Click += new System.EventHandler(this.btnBackTabFinalPage_Click);
            // 
            // btnNextTabOtherChargersAndDeposits
            // 
            this.btnNextTabOtherChargersAndDeposits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnNextTabOtherChargersAndDeposits.Location = new System.Drawing.Point(856, 386);
            this.btnNextTabOtherChargersAndDeposits.Name = "btnNextTabOtherChargersAndDeposits";
            this.btnNextTabOtherChargersAndDeposits.Size = new System.Drawing.Size(110, 35);
            this.btnNextTabOtherChargersAndDeposits.TabIndex = 51;
            this.btnNextTabOtherChargersAndDeposits.Text = "Summary";
            this.btnNextTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
            this.btnNextTabOtherChargersAndDeposits.Click += new System.EventHandler(this.btnNextTabOtherChargersAndDeposits_Click);
            // 
            // btnOkTabChecksAndChargers
            // 
            this.btnOkTabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnOkTabChecksAndChargers.Location = new System.Drawing.Point(856, 34);
            this.btnOkTabChecksAndChargers.Name = "btnOkTabChecksAndChargers";
            this.btnOkTabChecksAndChargers.Size = new System.Drawing.Size(110, 35);
            this.btnOkTabChecksAndChargers.TabIndex = 63;
            this.btnOkTabChecksAndChargers.Text = "OK";
            this.btnOkTabChecksAndChargers.UseVisualStyleBackColor = true;
            // 
            // tabChecksAndChargers
            // 
            this.tabChecksAndChargers.Controls.Add(this.label4);
            this.tabChecksAndChargers.Controls.Add(this.label3);
            this.tabChecksAndChargers.Controls.Add(this.lblAccountInfo2);
            this.tabChecksAndChargers.Controls.Add(this.btnOkTabChecksAndChargers);
            this.tabChecksAndChargers.Controls.Add(this.btnSelectAllTabChecksAndChargers);
            this.tabChecksAndChargers.Controls.Add(this.btnClearAllTabChecksAndChargers);
            this.tabChecksAndChargers.Controls.Add(this.grdBankReconcilationCredits);
            this.tabChecksAndChargers.Controls.Add(this.lblCheckEntries);
            this.tabChecksAndChargers.Controls.Add(this.lblChecks);
            this.tabChecksAndChargers.Controls.Add(this.btnCloseTabChecksAndChargers);
            this.tabChecksAndChargers.Controls.Add(this.btnBackTabChecksAndChargers);
            this.tabChecksAndChargers.Controls.Add(this.btnNextTabChecksAndChargers);
            this.tabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabChecksAndChargers.Location = new System.Drawing.Point(1, 24);
            this.tabChecksAndChargers.Name = "tabChecksAndChargers";
            this.tabChecksAndChargers.Size = new System.Drawing.Size(1022, 593);
            this.tabChecksAndChargers.TabIndex = 1;
            this.tabChecksAndChargers.Text = "Checks/Charges";
            // 
            // label4
            // 
            this.label4.BackColor = System.Drawing.Color.DodgerBlue;
            this.label4.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(713, 22);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(2, 10);
            this.label4.TabIndex = 214;
            // 
            // label3
            // 
            this.label3.BackColor = System.Drawing.Color.DodgerBlue;
            this.label3.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(606, 21);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(108, 2);
            this.label3.TabIndex = 213;
            // 
            // lblAccountInfo2
            // 
            this.lblAccountInfo2.BackColor = System.Drawing.Color.Transparent;
            this.lblAccountInfo2.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblAccountInfo2.ForeColor = System.Drawing.Color.Green;
            this.lblAccountInfo2.Location = new System.Drawing.Point(28, 477);
            this.lblAccountInfo2.Name = "lblAccountInfo2";
            this.lblAccountInfo2.Size = new System.Drawing.Size(307, 20);
            this.lblAccountInfo2.TabIndex = 212;
            this.lblAccountInfo2.Tag = null;
            this.lblAccountInfo2.TextDetached = true;
            this.lblAccountInfo2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // btnSelectAllTabChecksAndChargers
            // 
            this.btnSelectAllTabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnSelectAllTabChecksAndChargers.Location = new System.Drawing.Point(856, 116);
            this.btnSelectAllTabChecksAndChargers.Name = "btnSelectAllTabChecksAndChargers";
            this.btnSelectAllTabChecksAndChargers.Size = new System.Drawing.Size(110, 35);
            this.btnSelectAllTabChecksAndChargers.TabIndex = 61;
            this.btnSelectAllTabChecksAndChargers.Text = "Select All";
            this.btnSelectAllTabChecksAndChargers.UseVisualStyleBackColor = true;
            this.btnSelectAllTabChecksAndChargers.Click += new System.EventHandler(this.btnSelectAllTabChecksAndChargers_Click);
            // 
            // btnClearAllTabChecksAndChargers
            // 
            this.btnClearAllTabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnClearAllTabChecksAndChargers.Location = new System.Drawing.Point(856, 157);
            this.btnClearAllTabChecksAndChargers.Name = "btnClearAllTabChecksAndChargers";
            this.btnClearAllTabChecksAndChargers.Size = new System.Drawing.Size(110, 35);
            this.btnClearAllTabChecksAndChargers.TabIndex = 62;
            this.btnClearAllTabChecksAndChargers.Text = "Clear All";
            this.btnClearAllTabChecksAndChargers.UseVisualStyleBackColor = true;
            this.btnClearAllTabChecksAndChargers.Click += new System.EventHandler(this.btnClearAllTabChecksAndChargers_Click);
            // 
            // grdBankReconcilationCredits
            // 
            this.grdBankReconcilationCredits.AllowDelete = true;
            this.grdBankReconcilationCredits.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdBankReconcilationCredits.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdBankReconcilationCredits.AutoGenerateColumns = false;
            this.grdBankReconcilationCredits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdBankReconcilationCredits.ColumnInfo = resources.GetString("grdBankReconcilationCredits.ColumnInfo");
            this.grdBankReconcilationCredits.ExtendLastCol = true;
            this.grdBankReconcilationCredits.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdBankReconcilationCredits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.grdBankReconcilationCredits.Location = new System.Drawing.Point(28, 32);
            this.grdBankReconcilationCredits.Name = "grdBankReconcilationCredits";
            this.grdBankReconcilationCredits.Rows.Count = 1;
            this.grdBankReconcilationCredits.Rows.DefaultSize = 20;
            this.grdBankReconcilationCredits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdBankReconcilationCredits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdBankReconcilationCredits.Size = new System.Drawing.Size(802, 430);
            this.grdBankReconcilationCredits.StyleInfo = resources.GetString("grdBankReconcilationCredits.StyleInfo");
            this.grdBankReconcilationCredits.TabIndex = 56;
            this.grdBankReconcilationCredits.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdBankReconcilationCredits.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdBankReconcilationCredits_MouseClick);
            // 
            // lblCheckEntries
            // 
            this.lblCheckEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckEntries.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckEntries.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblCheckEntries.Location = new System.Drawing.Point(346, 11);
            this.lblCheckEntries.Name = "lblCheckEntries";
            this.lblCheckEntries.Size = new System.Drawing.Size(361, 20);
            this.lblCheckEntries.TabIndex = 58;
            this.lblCheckEntries.Text = "Check the  checks/charges to be included in this reconcilation process.";
            // 
            // lblChecks
            // 
            this.lblChecks.BackColor = System.Drawing.Color.Transparent;
            this.lblChecks.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblChecks.Location = new System.Drawing.Point(29, 10);
            this.lblChecks.Name = "lblChecks";
            this.lblChecks.Size = new System.Drawing.Size(368, 24);
            this.lblChecks.TabIndex = 57;
            this.lblChecks.Text = "Checks/Charges :";
            // 
            // btnCloseTabChecksAndChargers
            // 
            this.btnCloseTabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnCloseTabChecksAndChargers.Location = new System.Drawing.Point(856, 75);
            this.btnCloseTabChecksAndChargers.Name = "btnCloseTabChecksAndChargers";
            this.btnCloseTabChecksAndChargers.Size = new System.Drawing.Size(110, 35);
            this.btnCloseTabChecksAndChargers.TabIndex = 50;
            this.btnCloseTabChecksAndChargers.Text = "Close";
            this.btnCloseTabChecksAndChargers.UseVisualStyleBackColor = true;
            this.btnCloseTabChecksAndChargers.Click += new System.EventHandler(this.btnCloseTabChecksAndChargers_Click);
            // 
            // btnBackTabChecksAndChargers
            // 
            this.btnBackTabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnBackTabChecksAndChargers.Location = new System.Drawing.Point(856, 427);
            this.btnBackTabChecksAndChargers.Name = "btnBackTabChecksAndChargers";
            this.btnBackTabChecksAndChargers.Size = new System.Drawing.Size(110, 35);
            this.btnBackTabChecksAndChargers.TabIndex = 49;
            this.btnBackTabChecksAndChargers.Text = "Deposits/Credits";
            this.btnBackTabChecksAndChargers.UseVisualStyleBackColor = true;
            this.btnBackTabChecksAndChargers.Click += new System.EventHandler(this.btnBackTabChecksAndChargers_Click);
            // 
            // btnNextTabChecksAndChargers
            // 
            this.btnNextTabChecksAndChargers.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnNextTabChecksAndChargers.Location = new System.Drawing.Point(856, 386);
            this.btnNextTabChecksAndChargers.Name = "btnNextTabChecksAndChargers";
            this.btnNextTabChecksAndChargers.Size = new System.Drawing.Size(110, 35);
            this.btnNextTabChecksAndChargers.TabIndex = 48;
            this.btnNextTabChecksAndChargers.Text = "Other Charges";
            this.btnNextTabChecksAndChargers.UseVisualStyleBackColor = true;
            this.btnNextTabChecksAndChargers.Click += new System.EventHandler(this.btnNextTabChecksAndChargers_Click);
            // 
            // btnOkTabDepositsAndCredits
            // 
            this.btnOkTabDepositsAndCredits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnOkTabDepositsAndCredits.Location = new System.Drawing.Point(856, 34);
            this.btnOkTabDepositsAndCredits.Name = "btnOkTabDepositsAndCredits";
            this.btnOkTabDepositsAndCredits.Size = new System.Drawing.Size(110, 35);
            this.btnOkTabDepositsAndCredits.TabIndex = 58;
            this.btnOkTabDepositsAndCredits.Text = "OK";
            this.btnOkTabDepositsAndCredits.UseVisualStyleBackColor = true;
            // 
            // btnSelectAllTabDepositsAndCredits
            // 
            this.btnSelectAllTabDepositsAndCredits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnSelectAllTabDepositsAndCredits.Location = new System.Drawing.Point(856, 116);
            this.btnSelectAllTabDepositsAndCredits.Name = "btnSelectAllTabDepositsAndCredits";
            this.btnSelectAllTabDepositsAndCredits.Size = new System.Drawing.Size(110, 35);
            this.btnSelectAllTabDepositsAndCredits.TabIndex = 56;
            this.btnSelectAllTabDepositsAndCredits.Text = "Select All";
            this.btnSelectAllTabDepositsAndCredits.UseVisualStyleBackColor = true;
            this.btnSelectAllTabDepositsAndCredits.Click += new System.EventHandler(this.btnSelectAllTabDepositsAndCredits_Click);
            // 
            // btnClearAllTabDepositsAndCredits
            // 
            this.btnClearAllTabDepositsAndCredits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnClearAllTabDepositsAndCredits.Location = new System.Drawing.Point(856, 157);
            this.btnClearAllTabDepositsAndCredits.Name = "btnClearAllTabDepositsAndCredits";
            this.btnClearAllTabDepositsAndCredits.Size = new System.Drawing.Size(110, 35);
            this.btnClearAllTabDepositsAndCredits.TabIndex = 57;
            this.btnClearAllTabDepositsAndCredits.Text = "Clear All";
            this.btnClearAllTabDepositsAndCredits.UseVisualStyleBackColor = true;
            this.btnClearAllTabDepositsAndCredits.Click += new System.EventHandler(this.btnClearAllTabDepositsAndCredits_Click);
            // 
            // grdBankReconcilationDebits
            // 
            this.grdBankReconcilationDebits.AllowDelete = true;
            this.grdBankReconcilationDebits.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            this.grdBankReconcilationDebits.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            this.grdBankReconcilationDebits.AutoGenerateColumns = false;
            this.grdBankReconcilationDebits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
            this.grdBankReconcilationDebits.ColumnInfo = resources.GetString("grdBankReconcilationDebits.ColumnInfo");
            this.grdBankReconcilationDebits.ExtendLastCol = true;
            this.grdBankReconcilationDebits.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            this.grdBankReconcilationDebits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.grdBankReconcilationDebits.Location = new System.Drawing.Point(28, 32);
            this.grdBankReconcilationDebits.Name = "grdBankReconcilationDebits";
            this.grdBankReconcilationDebits.Rows.Count = 1;
            this.grdBankReconcilationDebits.Rows.DefaultSize = 20;
            this.grdBankReconcilationDebits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.grdBankReconcilationDebits.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            this.grdBankReconcilationDebits.ShowCursor = true;
            this.grdBankReconcilationDebits.Size = new System.Drawing.Size(802, 430);
            this.grdBankReconcilationDebits.StyleInfo = resources.GetString("grdBankReconcilationDebits.StyleInfo");
            this.grdBankReconcilationDebits.TabIndex = 51;
            this.grdBankReconcilationDebits.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
            this.grdBankReconcilationDebits.MouseClick += new System.Windows.Forms.MouseEventHandler(this.grdBankReconcilationDebits_MouseClick);
            // 
            // lblCheckTheEntries
            // 
            this.lblCheckTheEntries.BackColor = System.Drawing.Color.Transparent;
            this.lblCheckTheEntries.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCheckTheEntries.ForeColor = System.Drawing.Color.DodgerBlue;
            this.lblCheckTheEntries.Location = new System.Drawing.Point(346, 11);
            this.lblCheckTheEntries.Name = "lblCheckTheEntries";
            this.lblCheckTheEntries.Size = new System.Drawing.Size(361, 20);
            this.lblCheckTheEntries.TabIndex = 53;
            this.lblCheckTheEntries.Text = "Check the debits to be included in this reconcilation process.";
            // 
            // btnBackTabDepositAndCredits
            // 
            this.btnBackTabDepositAndCredits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnBackTabDepositAndCredits.Location = new System.Drawing.Point(856, 427);
            this.btnBackTabDepositAndCredits.Name = "btnBackTabDepositAndCredits";
            this.btnBackTabDepositAndCredits.Size = new System.Drawing.Size(110, 35);
            this.btnBackTabDepositAndCredits.TabIndex = 50;
            this.btnBackTabDepositAndCredits.Text = "Lock Box";
            this.btnBackTabDepositAndCredits.UseVisualStyleBackColor = true;
            // 
            // btnNextTabDepositsAndCredit
            // 
            this.btnNextTabDepositsAndCredit.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnNextTabDepositsAndCredit.Location = new System.Drawing.Point(856, 386);
            this.btnNextTabDepositsAndCredit.Name = "btnNextTabDepositsAndCredit";
            this.btnNextTabDepositsAndCredit.Size = new System.Drawing.Size(110, 35);
            this.btnNextTabDepositsAndCredit.TabIndex = 49;
            this.btnNextTabDepositsAndCredit.Text = "Checks/Charges";
            this.btnNextTabDepositsAndCredit.UseVisualStyleBackColor = true;
            this.btnNextTabDepositsAndCredit.Click += new System.EventHandler(this.btnNextTabDepositsAndCredit_Click);
            // 
            // btnCloseTabDepositsAndCredits
            // 
            this.btnCloseTabDepositsAndCredits.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.btnCloseTabDepositsAndCredits.Location = new System.Drawing.Point(856, 75);
            this.btnCloseTabDepositsAndCredits.Name = "btnCloseTabDepositsAndCredits";
            this.btnCloseTabDepositsAndCredits.Size = new System.Drawing.Size(110, 35);
            this.btnCloseTabDepositsAndCredits.TabIndex = 48;
            this.btnCloseTabDepositsAndCredits.Text = "Close";
            this.btnCloseTabDepositsAndCredits.UseVisualStyleBackColor = true;
            this.btnCloseTabDepositsAndCredits.Click += new System.EventHandler(this.btnCloseTabDepositsAndCredits_Click);
            // 
            // tabDepositsAndCredits
            // 
            this.tabDepositsAndCredits.Controls.Add(this.label2);
            this.tabDepositsAndCredits.Controls.Add(this.label1);
            this.tabDepositsAndCredits.Controls.Add(this.lblAccountInfo1);
            this.tabDepositsAndCredits.Controls.Add(this.lblDeposits);
            this.tabDepositsAndCredits.Controls.Add(this.btnOkTabDepositsAndCredits);
            this.tabDepositsAndCredits.Controls.Add(this.btnSelectAllTabDepositsAndCredits);
            this.tabDepositsAndCredits.Controls.Add(this.btnClearAllTabDepositsAndCredits);
            this.tabDepositsAndCredits.Controls.Add(this.grdBankReconcilationDebits);
            this.tabDepositsAndCredits.Controls.Add(this.lblCheckTheEntries);
            this.tabDepositsAndCredits.Controls.Add(this.btnBackTabDepositAndCredits);
            this.tabDepositsAndCredits.Controls.Add(this.btnNextTabDepositsAndCredit);
            this.tabDepositsAndCredits.Controls.Add(this.btnCloseTabDepositsAndCredits);
            this.tabDepositsAndCredits.Font = new System.Drawing.Font("Calibri [T1]", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabDepositsAndCredits.Location = new System.Drawing.Point(1, 24);
            this.tabDepositsAndCredits.Name = "tabDepositsAndCredits";
            this.tabDepositsAndCredits.Size = new System.Drawing.Size(1022, 593);
            this.tabDepositsAndCredits.TabIndex = 0;
            this.tabDepositsAndCredits.Text = "Deposits/Credits";
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.DodgerBlue;
            this.label2.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(713, 22);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(2, 10);
            this.label2.TabIndex = 213;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.DodgerBlue;
            this.label1.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(606, 21);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(108, 2);
            this.label1.TabIndex = 212;
            // 
            // lblAccountInfo1
            // 
            this.lblAccountInfo1.BackColor = System.Drawing.Color.Transparent;
            this.lblAccountInfo1.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblAccountInfo1.ForeColor = System.Drawing.Color.Green;
            this.lblAccountInfo1.Location = new System.Drawing.Point(28, 476);
            this.lblAccountInfo1.Name = "lblAccountInfo1";
            this.lblAccountInfo1.Size = new System.Drawing.Size(307, 20);
            this.lblAccountInfo1.TabIndex = 211;
            this.lblAccountInfo1.Tag = null;
            this.lblAccountInfo1.TextDetached = true;
            this.lblAccountInfo1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblDeposits
            // 
            this.lblDeposits.BackColor = System.Drawing.Color.Transparent;
            this.lblDeposits.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeposits.Location = new System.Drawing.Point(29, 10);
            this.lblDeposits.Name = "lblDeposits";
            this.lblDeposits.Size = new System.Drawing.Size(207, 20);
            this.lblDeposits.TabIndex = 61;
            this.lblDeposits.Text = "Deposits/Credits:";
            // 
            // DockingTabBankReconcilation
            // 
            this.DockingTabBankReconcilation.Controls.Add(this.tabDepositsAndCredits);
            this.DockingTabBankReconcilation.Controls.Add(this.tabChecksAndChargers);
            this.DockingTabBankReconcilation.Controls.Add(this.tabOtherChargesAndDeposits);
            this.DockingTabBankReconcilation.Controls.Add(this.tabFinalPage);
            this.DockingTabBankReconcilation.Location = new System.Drawing.Point(12, 25);
            this.DockingTabBankReconcilation.Name = "DockingTabBankReconcilation";
            this.DockingTabBankReconcilation.Size = new System.Drawing.Size(1024, 618);
            this.DockingTabBankReconcilation.TabIndex = 60;
            this.DockingTabBankReconcilation.TabStyle = C1.Win.C1Command.TabStyleEnum.VisualStudio;
            this.DockingTabBankReconcilation.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            // 
            // tabOtherChargesAndDeposits
            // 
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblAccountInfo3);
            this.tabOtherChargesAndDeposits.Controls.Add(this.txtBankBalance);
            this.tabOtherChargesAndDeposits.Controls.Add(this.txtDepositAmount);
            this.tabOtherChargesAndDeposits.Controls.Add(this.txtChargeAmount);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblBankBalance);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblDepositAmount);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblChargeAmount);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblEnterBankStatement);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblEnterCharges);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblEnterDeposits);
            this.tabOtherChargesAndDeposits.Controls.Add(this.btnOkTabOtherChargersAndDeposits);
            this.tabOtherChargesAndDeposits.Controls.Add(this.lblOtherChargers);
            this.tabOtherChargesAndDeposits.Controls.Add(this.inputPanelPage3);
            this.tabOtherChargesAndDeposits.Controls.Add(this.btnCloseTabOtherChargersAndDeposits);
            this.tabOtherChargesAndDeposits.Controls.Add(this.btnBackTabOtherChargersAndDeposits);
            this.tabOtherChargesAndDeposits.Controls.Add(this.btnNextTabOtherChargersAndDeposits);
            this.tabOtherChargesAndDeposits.Font = new System.Drawing.Font("Calibri [T1]", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabOtherChargesAndDeposits.Location = new System.Drawing.Point(1, 24);
            this.tabOtherChargesAndDeposits.Name = "tabOtherChargesAndDeposits";
            this.tabOtherChargesAndDeposits.Size = new System.Drawing.Size(1022, 593);
            this.tabOtherChargesAndDeposits.TabIndex = 2;
            this.tabOtherChargesAndDeposits.Text = "Other Charges";
            // 
            // lblAccountInfo3
            // 
            this.lblAccountInfo3.BackColor = System.Drawing.Color.Transparent;
            this.lblAccountInfo3.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblAccountInfo3.ForeColor = System.Drawing.Color.Green;
            this.lblAccountInfo3.Location = new System.Drawing.Point(29, 468);
            this.lblAccountInfo3.Name = "lblAccountInfo3";
            this.lblAccountInfo3.Size = new System.Drawing.Size(307, 20);
            this.lblAccountInfo3.TabIndex = 213;
            this.lblAccountInfo3.Tag = null;
            this.lblAccountInfo3.TextDetached = true;
            this.lblAccountInfo3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // inputPanelPage3
            // 
            this.inputPanelPage3.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelPage3.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelPage3.BorderThickness = 1;
            this.inputPanelPage3.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.inputPanelPage3.Location = new System.Drawing.Point(28, 32);
            this.inputPanelPage3.Name = "inputPanelPage3";
            this.inputPanelPage3.Size = new System.Drawing.Size(802, 430);
            this.inputPanelPage3.TabIndex = 167;
            this.inputPanelPage3.TabStop = false;
            // 
            // tabFinalPage
            // 
            this.tabFinalPage.Controls.Add(this.lblDepAndChecksDates);
            this.tabFinalPage.Controls.Add(this.lblCoaBalanceDate);
            this.tabFinalPage.Controls.Add(this.lblAccountInfo4);
            this.tabFinalPage.Controls.Add(this.txtDifference);
            this.tabFinalPage.Controls.Add(this.lblDifference);
            this.tabFinalPage.Controls.Add(this.lblBalancesAgree);
            this.tabFinalPage.Controls.Add(this.lblLineAdjust3);
            this.tabFinalPage.Controls.Add(this.lblLineAdjust2);
            this.tabFinalPage.Controls.Add(this.lblLineAdjust1);
            this.tabFinalPage.Controls.Add(this.lblLine1);
            this.tabFinalPage.Controls.Add(this.txtTotalDeposit);
            this.tabFinalPage.Controls.Add(this.txtTotalChecks);
            this.tabFinalPage.Controls.Add(this.txtCOABalance);
            this.tabFinalPage.Controls.Add(this.lblTotalChecks);
            this.tabFinalPage.Controls.Add(this.lblTotalDeposit);
            this.tabFinalPage.Controls.Add(this.lblCOABalance);
            this.tabFinalPage.Controls.Add(this.panelCOA);
            this.tabFinalPage.Controls.Add(this.txtMinusChecksNotCleared);
            this.tabFinalPage.Controls.Add(this.txtPlusDepositsNotCleared);
            this.tabFinalPage.Controls.Add(this.txtBankStatementBalances);
            this.tabFinalPage.Controls.Add(this.txtAdjustedBankBalances);
            this.tabFinalPage.Controls.Add(this.txtMinusChargesNotPosted);
            this.tabFinalPage.Controls.Add(this.txtPlusDepositsNotPosted);
            this.tabFinalPage.Controls.Add(this.txtCheckbookBalance);
            this.tabFinalPage.Controls.Add(this.txtAdjustedCheckbookBalance);
            this.tabFinalPage.Controls.Add(this.lblCheckbookBalance);
            this.tabFinalPage.Controls.Add(this.lblPlusDepositsNoPosted);
            this.tabFinalPage.Controls.Add(this.lblMinusChargesNotPosted);
            this.tabFinalPage.Controls.Add(this.lblAdjustedCheckbookBalance);
            this.tabFinalPage.Controls.Add(this.lblBankStatementBalance);
            this.tabFinalPage.Controls.Add(this.lblPlusDepositsNotCleared);
            this.tabFinalPage.Controls.Add(this.lblMinusChecksNotCleared);
            this.tabFinalPage.Controls.Add(this.lblAdjustedBankBalances);
            this.tabFinalPage.Controls.Add(this.btnCloseTabFinalPage);
            this.tabFinalPage.Controls.Add(this.btnListChecksTabFinalPage);
            this.tabFinalPage.Controls.Add(this.btnListDepositsTabFinalPage);
            this.tabFinalPage.Controls.Add(this.btnPrintReportsTabFinalPage);
            this.tabFinalPage.Controls.Add(this.lblFinalPage);
            this.tabFinalPage.Controls.Add(this.btnAcceptTabFinalPage);
            this.tabFinalPage.Controls.Add(this.btnBackTabFinalPage);
            this.tabFinalPage.Controls.Add(this.c1InputPanel3);
            this.tabFinalPage.Font = new System.Drawing.Font("Calibri [T1]", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tabFinalPage.Location = new System.Drawing.Point(1, 24);
            this.tabFinalPage.Name = "tabFinalPage";
            this.tabFinalPage.Size = new System.Drawing.Size(1022, 593);
            this.tabFinalPage.TabIndex = 3;
            this.tabFinalPage.Text = "Summary";
            this.tabFinalPage.Enter += new System.EventHandler(this.tabFinalPage_Enter);
            // 
            // lblDepAndChecksDates
            // 
            this.lblDepAndChecksDates.BackColor = System.Drawing.Color.Transparent;
            this.lblDepAndChecksDates.Enabled = false;
            this.lblDepAndChecksDates.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepAndChecksDates.Location = new System.Drawing.Point(516, 89);
            this.lblDepAndChecksDates.Name = "lblDepAndChecksDates";
            this.lblDepAndChecksDates.Size = new System.Drawing.Size(288, 20);
            this.lblDepAndChecksDates.TabIndex = 212;
            this.lblDepAndChecksDates.Text = "as of 5/31/15";
            // 
            // lblCoaBalanceDate
            // 
            this.lblCoaBalanceDate.BackColor = System.Drawing.Color.Transparent;
            this.lblCoaBalanceDate.Enabled = false;
            this.lblCoaBalanceDate.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCoaBalanceDate.Location = new System.Drawing.Point(516, 38);
            this.lblCoaBalanceDate.Name = "lblCoaBalanceDate";
            this.lblCoaBalanceDate.Size = new System.Drawing.Size(288, 20);
            this.lblCoaBalanceDate.TabIndex = 211;
            this.lblCoaBalanceDate.Text = "as of 05/16/2025";
            // 
            // lblAccountInfo4
            // 
            this.lblAccountInfo4.BackColor = System.Drawing.Color.Transparent;
            this.lblAccountInfo4.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lblAccountInfo4.ForeColor = System.Drawing.Color.Green;
            this.lblAccountInfo4.Location = new System.Drawing.Point(29, 468);
            this.lblAccountInfo4.Name = "lblAccountInfo4";
            this.lblAccountInfo4.Size = new System.Drawing.Size(307, 20);
            this.lblAccountInfo4.TabIndex = 210;
            this.lblAccountInfo4.Tag = null;
            this.lblAccountInfo4.TextDetached = true;
            this.lblAccountInfo4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // txtDifference
            // 
            this.txtDifference.AutoSize = false;
            this.txtDifference.BackColor = System.Drawing.Color.White;
            this.txtDifference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtDifference.DataType = typeof(decimal);
            this.txtDifference.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtDifference.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)(216));
            this.txtDifference.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtDifference.Location = new System.Drawing.Point(633, 253);
            this.txtDifference.Name = "txtDifference";
            this.txtDifference.ReadOnly = true;
            this.txtDifference.Size = new System.Drawing.Size(120, 20);
            this.txtDifference.TabIndex = 207;
            this.txtDifference.Tag = null;
            this.txtDifference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtDifference.TextDetached = true;
            this.txtDifference.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // lblDifference
            // 
            this.lblDifference.BackColor = System.Drawing.Color.Transparent;
            this.lblDifference.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDifference.Location = new System.Drawing.Point(516, 252);
            this.lblDifference.Name = "lblDifference";
            this.lblDifference.Size = new System.Drawing.Size(120, 22);
            this.lblDifference.TabIndex = 206;
            this.lblDifference.Text = "Difference:";
            this.lblDifference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblBalancesAgree
            // 
            this.lblBalancesAgree.AutoSize = true;
            this.lblBalancesAgree.BackColor = System.Drawing.Color.Transparent;
            this.lblBalancesAgree.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBalancesAgree.Location = new System.Drawing.Point(515, 209);
            this.lblBalancesAgree.Name = "lblBalancesAgree";
            this.lblBalancesAgree.Size = new System.Drawing.Size(0, 15);
            this.lblBalancesAgree.TabIndex = 205;
            this.lblBalancesAgree.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblLineAdjust3
            // 
            this.lblLineAdjust3.BackColor = System.Drawing.Color.Green;
            this.lblLineAdjust3.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLineAdjust3.Location = new System.Drawing.Point(474, 165);
            this.lblLineAdjust3.Name = "lblLineAdjust3";
            this.lblLineAdjust3.Size = new System.Drawing.Size(2, 174);
            this.lblLineAdjust3.TabIndex = 204;
            // 
            // lblLineAdjust2
            // 
            this.lblLineAdjust2.BackColor = System.Drawing.Color.Green;
            this.lblLineAdjust2.Font = new System.Drawing.Font("Calibri [T1]", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblLineAdjust2.Location = new System.Drawing.Point(407, 338);
            this.lblLineAdjust2.Name = "lblLineAdjust2";
            this.lblLineAdjust2.Size = new System.Drawing.Size(69, 2);
            this.lblLineAdjust2.TabIndex = 203;
            // 
            // c1InputPanel3
            // 
            this.c1InputPanel3.BackColor = System.Drawing.Color.Transparent;
            this.c1InputPanel3.BorderColor = System.Drawing.Color.Gainsboro;
            this.c1InputPanel3.BorderThickness = 1;
            this.c1InputPanel3.Font = new System.Drawing.Font("Calibri [T1]", 9F);
            this.c1InputPanel3.Location = new System.Drawing.Point(28, 20);
            this.c1InputPanel3.Name = "c1InputPanel3";
            this.c1InputPanel3.Size = new System.Drawing.Size(840, 442);
            this.c1InputPanel3.TabIndex = 209;
            this.c1InputPanel3.TabStop = false;
            // 
            // frmBankReconcilation
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(1048, 654);
            this.Controls.Add(this.DockingTabBankReconcilation);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmBankReconcilation";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Bank Reconcilation";
            ((System.ComponentModel.ISupportInitialize)(this.txtBankBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDepositAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeAmount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalDeposit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTotalChecks)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCOABalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelCOA)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMinusChecksNotCleared)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPlusDepositsNotCleared)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBankStatementBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAdjustedBankBalances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMinusChargesNotPosted)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPlusDepositsNotPosted)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCheckbookBalance)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAdjustedCheckbookBalance)).EndInit();
            this.tabChecksAndChargers.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationCredits)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBankReconcilationDebits)).EndInit();
            this.tabDepositsAndCredits.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DockingTabBankReconcilation)).EndInit();
            this.DockingTabBankReconcilation.ResumeLayout(false);
            this.tabOtherChargesAndDeposits.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelPage3)).EndInit();
            this.tabFinalPage.ResumeLayout(false);
            this.tabFinalPage.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lblAccountInfo4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDifference)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1InputPanel3)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
