/*
 * Lays out a four-tab reconciliation wizard with grids, amount boxes and buttons, and wires their
 * events to handlers in the form's other partial.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1InputPanel;
using C1.Win.C1Input;
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Properties;

namespace WindowsApplication_GL.Presentation_Layer
{
  public partial class frmBankReconcilationNew : C1RibbonForm
  {
    /// <summary>
    /// Controls are created first, then init and layout are suspended so all properties apply
    /// together before the closing EndInit and ResumeLayout calls.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    private void InitializeComponent()
    {
      this.components = new Container();
      ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof (frmBankReconcilationNew));
      this.btnCloseTabChecksAndChargers = new C1Button();
      this.btnNextTabChecksAndChargers = new C1Button();
      this.btnSelectAllTabDepositsAndCredits = new C1Button();
      this.btnClearAllTabDepositsAndCredits = new C1Button();
      this.grdBankReconcilationDebits = new C1FlexGrid();
      this.lblCheckTheEntries = new Label();
      this.btnBackTabDepositAndCredits = new C1Button();
      this.btnNextTabDepositsAndCredit = new C1Button();
      this.btnCloseTabDepositsAndCredits = new C1Button();
      this.tabDepositsAndCredits = new C1DockingTabPage();
      this.label2 = new Label();
      this.label1 = new Label();
      this.lblAccountInfo1 = new C1Label();
      this.lblDeposits = new Label();
      this.btnOkTabDepositsAndCredits = new C1Button();
      this.btnBackTabChecksAndChargers = new C1Button();
      this.lblDepAndChecksDates = new Label();
      this.lblCoaBalanceDate = new Label();
      this.tabFinalPage = new C1DockingTabPage();
      this.btnTxtCOABalanceFromBank = new C1Button();
      this.label9 = new Label();
      this.label10 = new Label();
      this.lblDepAndChecksDates2 = new Label();
      this.lblCoaBalanceDate2 = new Label();
      this.label6 = new Label();
      this.btntTotalChecksFromBank = new C1Button();
      this.btnTotalDepositFromBank = new C1Button();
      this.btnViewTotalChecks = new C1Button();
      this.btnViewTotalDeposits = new C1Button();
      this.rbIncludeOutstandingEntries = new RadioButton();
      this.rbIncludeGLCurrentEntries = new RadioButton();
      this.lblCurrentEntries = new Label();
      this.lblPlusIncludingOutstanding = new Label();
      this.label5 = new Label();
      this.txtTotalDepositFromBank = new C1TextBox();
      this.txtTotalChecksFromBank = new C1TextBox();
      this.txtCOABalanceFromBank = new C1TextBox();
      this.lblAccountInfo4 = new C1Label();
      this.txtDifference = new C1TextBox();
      this.lblDifference = new Label();
      this.lblBalancesAgree = new Label();
      this.lblLineAdjust3 = new Label();
      this.lblLineAdjust2 = new Label();
      this.lblLineAdjust1 = new Label();
      this.lblLine1 = new Label();
      this.txtTotalDeposit = new C1TextBox();
      this.txtTotalChecks = new C1TextBox();
      this.txtCOABalance = new C1TextBox();
      this.lblTotalChecks = new Label();
      this.lblTotalDeposit = new Label();
      this.lblCOABalance = new Label();
      this.panelCOA = new C1InputPanel();
      this.txtMinusChecksNotCleared = new C1TextBox();
      this.txtPlusDepositsNotCleared = new C1TextBox();
      this.txtBankStatementBalances = new C1TextBox();
      this.txtAdjustedBankBalances = new C1TextBox();
      this.txtMinusChargesNotPosted = new C1TextBox();
      this.txtPlusDepositsNotPosted = new C1TextBox();
      this.txtCheckbookBalance = new C1TextBox();
      this.txtAdjustedCheckbookBalance = new C1TextBox();
      this.lblCheckbookBalance = new Label();
      this.lblPlusDepositsNoPosted = new Label();
      this.lblMinusChargesNotPosted = new Label();
      this.lblAdjustedCheckbookBalance = new Label();
      this.lblBankStatementBalance = new Label();
      this.lblPlusDepositsNotCleared = new Label();
      this.lblMinusChecksNotCleared = new Label();
      this.lblAdjustedBankBalances = new Label();
      this.btnCloseTabFinalPage = new C1Button();
      this.btnListChecksTabFinalPage = new C1Button();
      this.btnListDepositsTabFinalPage = new C1Button();
      this.btnPrintReportsTabFinalPage = new C1Button();
      this.lblFinalPage = new Label();
      this.btnAcceptTabFinalPage = new C1Button();
      this.btnBackTabFinalPage = new C1Button();
      this.c1InputPanel3 = new C1InputPanel();
      this.inputPanelPage3 = new C1InputPanel();
      this.tabOtherChargesAndDeposits = new C1DockingTabPage();
      this.lblAccountInfo3 = new C1Label();
      this.txtBankBalance = new C1TextBox();
      this.txtDepositAmount = new C1TextBox();
      this.txtChargeAmount = new C1TextBox();
      this.lblBankBalance = new Label();
      this.lblDepositAmount = new Label();
      this.lblChargeAmount = new Label();
      this.lblEnterBankStatement = new Label();
      this.lblEnterCharges = new Label();
      this.lblEnterDeposits = new Label();
      this.btnOkTabOtherChargersAndDeposits = new C1Button();
      this.lblOtherChargers = new Label();
      this.btnCloseTabOtherChargersAndDeposits = new C1Button();
      this.btnBackTabOtherChargersAndDeposits = new C1Button();
      this.btnNextTabOtherChargersAndDeposits = new C1Button();
      this.DockingTabBankReconcilation = new C1DockingTab();
      this.tabChecksAndChargers = new C1DockingTabPage();
      this.label4 = new Label();
      this.label3 = new Label();
      this.lblAccountInfo2 = new C1Label();
      this.btnOkTabChecksAndChargers = new C1Button();
      this.btnSelectAllTabChecksAndChargers = new C1Button();
      this.btnClearAllTabChecksAndChargers = new C1Button();
      this.grdBankReconcilationCredits = new C1FlexGrid();
      this.lblCheckEntries = new Label();
      this.lblChecks = new Label();
      this.toolTip1 = new ToolTip(this.components);
      this.lblShow = new Label();
      this.lblShow2 = new Label();
      this.label7 = new Label();
      ((ISupportInitialize) this.grdBankReconcilationDebits).BeginInit();
      this.tabDepositsAndCredits.SuspendLayout();
      ((ISupportInitialize) this.lblAccountInfo1).BeginInit();
      this.tabFinalPage.SuspendLayout();
      ((ISupportInitialize) this.txtTotalDepositFromBank).BeginInit();
      ((ISupportInitialize) this.txtTotalChecksFromBank).BeginInit();
      ((ISupportInitialize) this.txtCOABalanceFromBank).BeginInit();
      ((ISupportInitialize) this.lblAccountInfo4).BeginInit();
      ((ISupportInitialize) this.txtDifference).BeginInit();
      ((ISupportInitialize) this.txtTotalDeposit).BeginInit();
      ((ISupportInitialize) this.txtTotalChecks).BeginInit();
      ((ISupportInitialize) this.txtCOABalance).BeginInit();
      ((ISupportInitialize) this.panelCOA).BeginInit();
      ((ISupportInitialize) this.txtMinusChecksNotCleared).BeginInit();
      ((ISupportInitialize) this.txtPlusDepositsNotCleared).BeginInit();
      ((ISupportInitialize) this.txtBankStatementBalances).BeginInit();
      ((ISupportInitialize) this.txtAdjustedBankBalances).BeginInit();
      ((ISupportInitialize) this.txtMinusChargesNotPosted).BeginInit();
      ((ISupportInitialize) this.txtPlusDepositsNotPosted).BeginInit();
      ((ISupportInitialize) this.txtCheckbookBalance).BeginInit();
      ((ISupportInitialize) this.txtAdjustedCheckbookBalance).BeginInit();
      ((ISupportInitialize) this.c1InputPanel3).BeginInit();
      ((ISupportInitialize) this.inputPanelPage3).BeginInit();
      this.tabOtherChargesAndDeposits.SuspendLayout();
      ((ISupportInitialize) this.lblAccountInfo3).BeginInit();
      ((ISupportInitialize) this.txtBankBalance).BeginInit();
      ((ISupportInitialize) this.txtDepositAmount).BeginInit();
      ((ISupportInitialize) this.txtChargeAmount).BeginInit();
      ((ISupportInitialize) this.DockingTabBankReconcilation).BeginInit();
      this.DockingTabBankReconcilation.SuspendLayout();
      this.tabChecksAndChargers.SuspendLayout();
      ((ISupportInitialize) this.lblAccountInfo2).BeginInit();
      ((ISupportInitialize) this.grdBankReconcilationCredits).BeginInit();
      this.SuspendLayout();
      // 
      // btnCloseTabChecksAndChargers
      // 
      this.btnCloseTabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnCloseTabChecksAndChargers.Location = new Point(856, 75);
      this.btnCloseTabChecksAndChargers.Name = "btnCloseTabChecksAndChargers";
      this.btnCloseTabChecksAndChargers.Size = new Size(110, 35);
      this.btnCloseTabChecksAndChargers.TabIndex = 50;
      this.btnCloseTabChecksAndChargers.Text = "Close";
      this.btnCloseTabChecksAndChargers.UseVisualStyleBackColor = true;
      this.btnCloseTabChecksAndChargers.Click += new EventHandler(this.btnCloseTabChecksAndChargers_Click);
      // 
      // btnNextTabChecksAndChargers
      // 
      this.btnNextTabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnNextTabChecksAndChargers.Location = new Point(856, 386);
      this.btnNextTabChecksAndChargers.Name = "btnNextTabChecksAndChargers";
      this.btnNextTabChecksAndChargers.Size = new Size(110, 35);
      this.btnNextTabChecksAndChargers.TabIndex = 48;
      this.btnNextTabChecksAndChargers.Text = "Next =>";
      this.btnNextTabChecksAndChargers.UseVisualStyleBackColor = true;
      this.btnNextTabChecksAndChargers.Click += new EventHandler(this.btnNextTabChecksAndChargers_Click);
      // 
      // btnSelectAllTabDepositsAndCredits
      // 
      this.btnSelectAllTabDepositsAndCredits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnSelectAllTabDepositsAndCredits.Location = new Point(856, 116);
      this.btnSelectAllTabDepositsAndCredits.Name = "btnSelectAllTabDepositsAndCredits";
      this.btnSelectAllTabDepositsAndCredits.Size = new Size(110, 35);
      this.btnSelectAllTabDepositsAndCredits.TabIndex = 56;
      this.btnSelectAllTabDepositsAndCredits.Text = "Star&t All";
      this.btnSelectAllTabDepositsAndCredits.UseVisualStyleBackColor = true;
      this.btnSelectAllTabDepositsAndCredits.Click += new EventHandler(this.btnSelectAllTabDepositsAndCredits_Click);
      // 
      // btnClearAllTabDepositsAndCredits
      // 
      this.btnClearAllTabDepositsAndCredits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnClearAllTabDepositsAndCredits.Location = new Point(856, 157);
      this.btnClearAllTabDepositsAndCredits.Name = "btnClearAllTabDepositsAndCredits";
      this.btnClearAllTabDepositsAndCredits.Size = new Size(110, 35);
      this.btnClearAllTabDepositsAndCredits.TabIndex = 57;
      this.btnClearAllTabDepositsAndCredits.Text = "Cl&ear All";
      this.btnClearAllTabDepositsAndCredits.UseVisualStyleBackColor = true;
      this.btnClearAllTabDepositsAndCredits.Click += new EventHandler(this.btnClearAllTabDepositsAndCredits_Click);
      // 
      // grdBankReconcilationDebits
      // 
      this.grdBankReconcilationDebits.AllowDelete = true;
      this.grdBankReconcilationDebits.AllowDragging = AllowDraggingEnum.None;
      this.grdBankReconcilationDebits.AllowResizing = AllowResizingEnum.None;
      this.grdBankReconcilationDebits.AutoGenerateColumns = false;
      this.grdBankReconcilationDebits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
      this.grdBankReconcilationDebits.ColumnInfo = componentResourceManager.GetString("grdBankReconcilationDebits.ColumnInfo");
      this.grdBankReconcilationDebits.ExtendLastCol = true;
      this.grdBankReconcilationDebits.FocusRect = FocusRectEnum.None;
      this.grdBankReconcilationDebits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.grdBankReconcilationDebits.Location = new Point(28, 32);
      this.grdBankReconcilationDebits.Name = "grdBankReconcilationDebits";
      this.grdBankReconcilationDebits.Rows.Count = 1;
      this.grdBankReconcilationDebits.Rows.DefaultSize = 20;
      this.grdBankReconcilationDebits.ScrollBars = ScrollBars.Vertical;
      this.grdBankReconcilationDebits.SelectionMode = SelectionModeEnum.Row;
      this.grdBankReconcilationDebits.ShowCursor = true;
      this.grdBankReconcilationDebits.Size = new Size(802, 430);
      this.grdBankReconcilationDebits.StyleInfo = componentResourceManager.GetString("grdBankReconcilationDebits.StyleInfo");
      this.grdBankReconcilationDebits.TabIndex = 51;
      this.grdBankReconcilationDebits.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
      this.grdBankReconcilationDebits.MouseClick += new MouseEventHandler(this.grdBankReconcilationDebits_MouseClick);
      // 
      // lblCheckTheEntries
      // 
      this.lblCheckTheEntries.BackColor = Color.Transparent;
      this.lblCheckTheEntries.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblCheckTheEntries.ForeColor = Color.DodgerBlue;
      this.lblCheckTheEntries.Location = new Point(346, 11);
      this.lblCheckTheEntries.Name = "lblCheckTheEntries";
      this.lblCheckTheEntries.Size = new Size(361, 20);
      this.lblCheckTheEntries.TabIndex = 53;
      this.lblCheckTheEntries.Text = "Check the previous entries included in this reconcilation:";
      // 
      // btnBackTabDepositAndCredits
      // 
      this.btnBackTabDepositAndCredits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnBackTabDepositAndCredits.Location = new Point(856, 427);
      this.btnBackTabDepositAndCredits.Name = "btnBackTabDepositAndCredits";
      this.btnBackTabDepositAndCredits.Size = new Size(110, 35);
      this.btnBackTabDepositAndCredits.TabIndex = 50;
      this.btnBackTabDepositAndCredits.Text = "<= &Back";
      this.btnBackTabDepositAndCredits.UseVisualStyleBackColor = true;
      // 
      // btnNextTabDepositsAndCredit
      // 
      this.btnNextTabDepositsAndCredit.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnNextTabDepositsAndCredit.Location = new Point(856, 386);
      this.btnNextTabDepositsAndCredit.Name = "btnNextTabDepositsAndCredit";
      this.btnNextTabDepositsAndCredit.Size = new Size(110, 35);
      this.btnNextTabDepositsAndCredit.TabIndex = 49;
      this.btnNextTabDepositsAndCredit.Text = "Next =>";
      this.btnNextTabDepositsAndCredit.UseVisualStyleBackColor = true;
      this.btnNextTabDepositsAndCredit.Click += new EventHandler(this.btnNextTabDepositsAndCredit_Click);
      // 
      // btnCloseTabDepositsAndCredits
      // 
      this.btnCloseTabDepositsAndCredits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnCloseTabDepositsAndCredits.Location = new Point(856, 75);
      this.btnCloseTabDepositsAndCredits.Name = "btnCloseTabDepositsAndCredits";
      this.btnCloseTabDepositsAndCredits.Size = new Size(110, 35);
      this.btnCloseTabDepositsAndCredits.TabIndex = 48;
      this.btnCloseTabDepositsAndCredits.Text = "&Close";
      this.btnCloseTabDepositsAndCredits.UseVisualStyleBackColor = true;
      this.btnCloseTabDepositsAndCredits.Click += new EventHandler(this.btnCloseTabDepositsAndCredits_Click);
      // 
      // tabDepositsAndCredits
      // 
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.label2);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.label1);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.lblAccountInfo1);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.lblDeposits);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.btnOkTabDepositsAndCredits);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.btnSelectAllTabDepositsAndCredits);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.btnClearAllTabDepositsAndCredits);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.grdBankReconcilationDebits);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.lblCheckTheEntries);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.btnBackTabDepositAndCredits);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.btnNextTabDepositsAndCredit);
      this.tabDepositsAndCredits.Controls.Add((System.Windows.Forms.Control) this.btnCloseTabDepositsAndCredits);
      this.tabDepositsAndCredits.Font = new Font(Settings.Default.DefaultFont, 8f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.tabDepositsAndCredits.Location = new Point(1, 24);
      this.tabDepositsAndCredits.Name = "tabDepositsAndCredits";
      this.tabDepositsAndCredits.Size = new Size(1236, 593);
      this.tabDepositsAndCredits.TabIndex = 0;
      this.tabDepositsAndCredits.Text = "Deposits and Credits";
      this.tabDepositsAndCredits.Enter += new EventHandler(this.tabDepositsAndCredits_Enter);
      // 
      // label2
      // 
      this.label2.BackColor = Color.DodgerBlue;
      this.label2.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label2.Location = new Point(713, 22);
      this.label2.Name = "label2";
      this.label2.Size = new Size(2, 10);
      this.label2.TabIndex = 213;
      // 
      // label1
      // 
      this.label1.BackColor = Color.DodgerBlue;
      this.label1.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label1.Location = new Point(606, 21);
      this.label1.Name = "label1";
      this.label1.Size = new Size(108, 2);
      this.label1.TabIndex = 212;
      // 
      // lblAccountInfo1
      // 
      this.lblAccountInfo1.BackColor = Color.Transparent;
      this.lblAccountInfo1.BorderStyle = BorderStyle.None;
      this.lblAccountInfo1.ForeColor = Color.Green;
      this.lblAccountInfo1.Location = new Point(28, 476);
      this.lblAccountInfo1.Name = "lblAccountInfo1";
      this.lblAccountInfo1.Size = new Size(307, 20);
      this.lblAccountInfo1.TabIndex = 211;
      this.lblAccountInfo1.Tag = null;
      this.lblAccountInfo1.TextDetached = true;
      this.lblAccountInfo1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // lblDeposits
      // 
      this.lblDeposits.BackColor = Color.Transparent;
      this.lblDeposits.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblDeposits.Location = new Point(29, 10);
      this.lblDeposits.Name = "lblDeposits";
      this.lblDeposits.Size = new Size(207, 20);
      this.lblDeposits.TabIndex = 61;
      this.lblDeposits.Text = "Check the following Deposits";
      // 
      // btnOkTabDepositsAndCredits
      // 
      this.btnOkTabDepositsAndCredits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnOkTabDepositsAndCredits.Location = new Point(856, 34);
      this.btnOkTabDepositsAndCredits.Name = "btnOkTabDepositsAndCredits";
      this.btnOkTabDepositsAndCredits.Size = new Size(110, 35);
      this.btnOkTabDepositsAndCredits.TabIndex = 58;
      this.btnOkTabDepositsAndCredits.Text = "&Ok";
      this.btnOkTabDepositsAndCredits.UseVisualStyleBackColor = true;
      // 
      // btnBackTabChecksAndChargers
      // 
      this.btnBackTabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnBackTabChecksAndChargers.Location = new Point(856, 427);
      this.btnBackTabChecksAndChargers.Name = "btnBackTabChecksAndChargers";
      this.btnBackTabChecksAndChargers.Size = new Size(110, 35);
      this.btnBackTabChecksAndChargers.TabIndex = 49;
      this.btnBackTabChecksAndChargers.Text = "<= &Back";
      this.btnBackTabChecksAndChargers.UseVisualStyleBackColor = true;
      this.btnBackTabChecksAndChargers.Click += new EventHandler(this.btnBackTabChecksAndChargers_Click);
      // 
      // lblDepAndChecksDates
      // 
      this.lblDepAndChecksDates.BackColor = Color.Transparent;
      this.lblDepAndChecksDates.Enabled = false;
      this.lblDepAndChecksDates.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblDepAndChecksDates.Location = new Point(465, 111);
      this.lblDepAndChecksDates.Name = "lblDepAndChecksDates";
      this.lblDepAndChecksDates.Size = new Size(298, 20);
      this.lblDepAndChecksDates.TabIndex = 212;
      this.lblDepAndChecksDates.Text = "Deposits and Checks as Of MM/DD/YY";
      // 
      // lblCoaBalanceDate
      // 
      this.lblCoaBalanceDate.BackColor = Color.Transparent;
      this.lblCoaBalanceDate.Enabled = false;
      this.lblCoaBalanceDate.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblCoaBalanceDate.Location = new Point(465, 60);
      this.lblCoaBalanceDate.Name = "lblCoaBalanceDate";
      this.lblCoaBalanceDate.Size = new Size(288, 20);
      this.lblCoaBalanceDate.TabIndex = 211;
      this.lblCoaBalanceDate.Text = "COA Balance as Of MM/DD/YY";
      // 
      // tabFinalPage
      // 
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnTxtCOABalanceFromBank);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.label9);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.label10);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblDepAndChecksDates2);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblCoaBalanceDate2);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.label6);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btntTotalChecksFromBank);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnTotalDepositFromBank);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnViewTotalChecks);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnViewTotalDeposits);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.rbIncludeOutstandingEntries);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.rbIncludeGLCurrentEntries);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblCurrentEntries);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblPlusIncludingOutstanding);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.label5);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtTotalDepositFromBank);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtTotalChecksFromBank);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtCOABalanceFromBank);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblDepAndChecksDates);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblCoaBalanceDate);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblAccountInfo4);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtDifference);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblDifference);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblBalancesAgree);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblLineAdjust3);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblLineAdjust2);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblLineAdjust1);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblLine1);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtTotalDeposit);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtTotalChecks);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtCOABalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblTotalChecks);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblTotalDeposit);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblCOABalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.panelCOA);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtMinusChecksNotCleared);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtPlusDepositsNotCleared);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtBankStatementBalances);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtAdjustedBankBalances);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtMinusChargesNotPosted);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtPlusDepositsNotPosted);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtCheckbookBalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.txtAdjustedCheckbookBalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblCheckbookBalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblPlusDepositsNoPosted);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblMinusChargesNotPosted);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblAdjustedCheckbookBalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblBankStatementBalance);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblPlusDepositsNotCleared);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblMinusChecksNotCleared);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblAdjustedBankBalances);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnCloseTabFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnListChecksTabFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnListDepositsTabFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnPrintReportsTabFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.lblFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnAcceptTabFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.btnBackTabFinalPage);
      this.tabFinalPage.Controls.Add((System.Windows.Forms.Control) this.c1InputPanel3);
      this.tabFinalPage.Font = new Font(Settings.Default.DefaultFont, 8f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.tabFinalPage.Location = new Point(1, 24);
      this.tabFinalPage.Name = "tabFinalPage";
      this.tabFinalPage.Size = new Size(1236, 593);
      this.tabFinalPage.TabIndex = 3;
      this.tabFinalPage.Text = "Final Page";
      this.tabFinalPage.Enter += new EventHandler(this.tabFinalPage_Enter);
      // 
      // btnTxtCOABalanceFromBank
      // 
      this.btnTxtCOABalanceFromBank.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnTxtCOABalanceFromBank.Location = new Point(1020, 84);
      this.btnTxtCOABalanceFromBank.Name = "btnTxtCOABalanceFromBank";
      this.btnTxtCOABalanceFromBank.Size = new Size(52, 15);
      this.btnTxtCOABalanceFromBank.TabIndex = 301;
      this.btnTxtCOABalanceFromBank.Text = "Verify";
      this.btnTxtCOABalanceFromBank.UseVisualStyleBackColor = true;
      this.btnTxtCOABalanceFromBank.Click += new EventHandler(this.btnTxtCOABalanceFromBank_Click);
      // 
      // label9
      // 
      this.label9.BackColor = Color.Transparent;
      this.label9.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label9.Location = new Point(779, 162);
      this.label9.Name = "label9";
      this.label9.Size = new Size(100, 20);
      this.label9.TabIndex = 300;
      this.label9.Text = "Total Checks";
      // 
      // label10
      // 
      this.label10.BackColor = Color.Transparent;
      this.label10.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label10.Location = new Point(779, 135);
      this.label10.Name = "label10";
      this.label10.Size = new Size(100, 20);
      this.label10.TabIndex = 299;
      this.label10.Text = "Total Deposits";
      // 
      // lblDepAndChecksDates2
      // 
      this.lblDepAndChecksDates2.BackColor = Color.Transparent;
      this.lblDepAndChecksDates2.Enabled = false;
      this.lblDepAndChecksDates2.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblDepAndChecksDates2.Location = new Point(773, 110);
      this.lblDepAndChecksDates2.Name = "lblDepAndChecksDates2";
      this.lblDepAndChecksDates2.Size = new Size(266, 20);
      this.lblDepAndChecksDates2.TabIndex = 298;
      this.lblDepAndChecksDates2.Text = "As Of MM/DD/YY";
      // 
      // lblCoaBalanceDate2
      // 
      this.lblCoaBalanceDate2.BackColor = Color.Transparent;
      this.lblCoaBalanceDate2.Enabled = false;
      this.lblCoaBalanceDate2.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblCoaBalanceDate2.Location = new Point(773, 59);
      this.lblCoaBalanceDate2.Name = "lblCoaBalanceDate2";
      this.lblCoaBalanceDate2.Size = new Size(288, 20);
      this.lblCoaBalanceDate2.TabIndex = 297;
      this.lblCoaBalanceDate2.Text = "As Of MM/DD/YY";
      // 
      // label6
      // 
      this.label6.BackColor = Color.Transparent;
      this.label6.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label6.Location = new Point(779, 82);
      this.label6.Name = "label6";
      this.label6.Size = new Size(112, 20);
      this.label6.TabIndex = 296;
      this.label6.Text = "Balance From...";
      // 
      // btntTotalChecksFromBank
      // 
      this.btntTotalChecksFromBank.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btntTotalChecksFromBank.Location = new Point(1022, 167);
      this.btntTotalChecksFromBank.Name = "btntTotalChecksFromBank";
      this.btntTotalChecksFromBank.Size = new Size(52, 15);
      this.btntTotalChecksFromBank.TabIndex = 295;
      this.btntTotalChecksFromBank.Text = "View";
      this.btntTotalChecksFromBank.UseVisualStyleBackColor = true;
      this.btntTotalChecksFromBank.Click += new EventHandler(this.btntTotalChecksFromBank_Click);
      // 
      // btnTotalDepositFromBank
      // 
      this.btnTotalDepositFromBank.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnTotalDepositFromBank.Location = new Point(1022, 137);
      this.btnTotalDepositFromBank.Name = "btnTotalDepositFromBank";
      this.btnTotalDepositFromBank.Size = new Size(52, 15);
      this.btnTotalDepositFromBank.TabIndex = 294;
      this.btnTotalDepositFromBank.Text = "View";
      this.btnTotalDepositFromBank.UseVisualStyleBackColor = true;
      this.btnTotalDepositFromBank.Click += new EventHandler(this.btnTotalDepositFromBank_Click);
      // 
      // btnViewTotalChecks
      // 
      this.btnViewTotalChecks.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnViewTotalChecks.Location = new Point(713, 167);
      this.btnViewTotalChecks.Name = "btnViewTotalChecks";
      this.btnViewTotalChecks.Size = new Size(52, 15);
      this.btnViewTotalChecks.TabIndex = 293;
      this.btnViewTotalChecks.Text = "View";
      this.btnViewTotalChecks.UseVisualStyleBackColor = true;
      this.btnViewTotalChecks.Click += new EventHandler(this.btnViewTotalChecks_Click);
      // 
      // btnViewTotalDeposits
      // 
      this.btnViewTotalDeposits.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnViewTotalDeposits.Location = new Point(713, 138);
      this.btnViewTotalDeposits.Name = "btnViewTotalDeposits";
      this.btnViewTotalDeposits.Size = new Size(52, 15);
      this.btnViewTotalDeposits.TabIndex = 292;
      this.btnViewTotalDeposits.Text = "View";
      this.btnViewTotalDeposits.UseVisualStyleBackColor = true;
      this.btnViewTotalDeposits.Click += new EventHandler(this.btnViewTotalDeposits_Click);
      // 
      // rbIncludeOutstandingEntries
      // 
      this.rbIncludeOutstandingEntries.AutoSize = true;
      this.rbIncludeOutstandingEntries.BackColor = Color.Transparent;
      this.rbIncludeOutstandingEntries.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.rbIncludeOutstandingEntries.Location = new Point(776, 203);
      this.rbIncludeOutstandingEntries.Name = "rbIncludeOutstandingEntries";
      this.rbIncludeOutstandingEntries.Size = new Size(252, 19);
      this.rbIncludeOutstandingEntries.TabIndex = 291;
      this.rbIncludeOutstandingEntries.Text = "Reconcile with any prior Outstanding entries";
      this.rbIncludeOutstandingEntries.UseVisualStyleBackColor = false;
      this.rbIncludeOutstandingEntries.Click += new EventHandler(this.rbIncludeOutstandingEntries_Click);
      // 
      // rbIncludeGLCurrentEntries
      // 
      this.rbIncludeGLCurrentEntries.AutoSize = true;
      this.rbIncludeGLCurrentEntries.BackColor = Color.Transparent;
      this.rbIncludeGLCurrentEntries.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.rbIncludeGLCurrentEntries.Location = new Point(473, 202);
      this.rbIncludeGLCurrentEntries.Name = "rbIncludeGLCurrentEntries";
      this.rbIncludeGLCurrentEntries.Size = new Size(252, 19);
      this.rbIncludeGLCurrentEntries.TabIndex = 290;
      this.rbIncludeGLCurrentEntries.Text = "Include Current Entries posted to the G/L";
      this.rbIncludeGLCurrentEntries.UseVisualStyleBackColor = false;
      this.rbIncludeGLCurrentEntries.Click += new EventHandler(this.rbIncludeGLCurrentEntries_Click);
      // 
      // lblCurrentEntries
      // 
      this.lblCurrentEntries.BackColor = Color.Transparent;
      this.lblCurrentEntries.Enabled = false;
      this.lblCurrentEntries.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblCurrentEntries.ImageAlign = ContentAlignment.MiddleLeft;
      this.lblCurrentEntries.Location = new Point(458, 30);
      this.lblCurrentEntries.Name = "lblCurrentEntries";
      this.lblCurrentEntries.Size = new Size(237, 20);
      this.lblCurrentEntries.TabIndex = 218;
      this.lblCurrentEntries.Text = "Before Reconcilation - MMM YYYY";
      // 
      // lblPlusIncludingOutstanding
      // 
      this.lblPlusIncludingOutstanding.BackColor = Color.Transparent;
      this.lblPlusIncludingOutstanding.Enabled = false;
      this.lblPlusIncludingOutstanding.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblPlusIncludingOutstanding.Location = new Point(768, 30);
      this.lblPlusIncludingOutstanding.Name = "lblPlusIncludingOutstanding";
      this.lblPlusIncludingOutstanding.Size = new Size(234, 20);
      this.lblPlusIncludingOutstanding.TabIndex = 217;
      this.lblPlusIncludingOutstanding.Text = "Plus Accrual Reversal(s) & G/L Entries";
      // 
      // label5
      // 
      this.label5.BackColor = Color.Black;
      this.label5.Enabled = false;
      this.label5.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label5.Location = new Point(769, 54);
      this.label5.Name = "label5";
      this.label5.Size = new Size(1, 180);
      this.label5.TabIndex = 216;
      // 
      // txtTotalDepositFromBank
      // 
      this.txtTotalDepositFromBank.AutoSize = false;
      this.txtTotalDepositFromBank.BackColor = Color.White;
      this.txtTotalDepositFromBank.BorderColor = SystemColors.GradientActiveCaption;
      this.txtTotalDepositFromBank.BorderStyle = BorderStyle.FixedSingle;
      this.txtTotalDepositFromBank.DataType = typeof (Decimal);
      this.txtTotalDepositFromBank.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalDepositFromBank.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalDepositFromBank.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtTotalDepositFromBank.Location = new Point(892, 135);
      this.txtTotalDepositFromBank.Name = "txtTotalDepositFromBank";
      this.txtTotalDepositFromBank.ReadOnly = true;
      this.txtTotalDepositFromBank.Size = new Size(120, 20);
      this.txtTotalDepositFromBank.TabIndex = 215;
      this.txtTotalDepositFromBank.Tag = null;
      this.txtTotalDepositFromBank.TextAlign = HorizontalAlignment.Right;
      this.txtTotalDepositFromBank.TextDetached = true;
      this.txtTotalDepositFromBank.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtTotalChecksFromBank
      // 
      this.txtTotalChecksFromBank.AutoSize = false;
      this.txtTotalChecksFromBank.BackColor = Color.White;
      this.txtTotalChecksFromBank.BorderColor = SystemColors.GradientActiveCaption;
      this.txtTotalChecksFromBank.BorderStyle = BorderStyle.FixedSingle;
      this.txtTotalChecksFromBank.DataType = typeof (Decimal);
      this.txtTotalChecksFromBank.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalChecksFromBank.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalChecksFromBank.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtTotalChecksFromBank.Location = new Point(892, 162);
      this.txtTotalChecksFromBank.Name = "txtTotalChecksFromBank";
      this.txtTotalChecksFromBank.ReadOnly = true;
      this.txtTotalChecksFromBank.Size = new Size(120, 20);
      this.txtTotalChecksFromBank.TabIndex = 214;
      this.txtTotalChecksFromBank.Tag = null;
      this.txtTotalChecksFromBank.TextAlign = HorizontalAlignment.Right;
      this.txtTotalChecksFromBank.TextDetached = true;
      this.txtTotalChecksFromBank.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtCOABalanceFromBank
      // 
      this.txtCOABalanceFromBank.AutoSize = false;
      this.txtCOABalanceFromBank.BackColor = Color.White;
      this.txtCOABalanceFromBank.BorderColor = SystemColors.GradientActiveCaption;
      this.txtCOABalanceFromBank.BorderStyle = BorderStyle.FixedSingle;
      this.txtCOABalanceFromBank.DataType = typeof (Decimal);
      this.txtCOABalanceFromBank.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtCOABalanceFromBank.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtCOABalanceFromBank.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtCOABalanceFromBank.Location = new Point(892, 82);
      this.txtCOABalanceFromBank.Name = "txtCOABalanceFromBank";
      this.txtCOABalanceFromBank.Size = new Size(120, 20);
      this.txtCOABalanceFromBank.TabIndex = 213;
      this.txtCOABalanceFromBank.Tag = null;
      this.txtCOABalanceFromBank.TextAlign = HorizontalAlignment.Right;
      this.txtCOABalanceFromBank.TextDetached = true;
      this.txtCOABalanceFromBank.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      this.txtCOABalanceFromBank.KeyPress += new KeyPressEventHandler(this.txtCOABalanceFromBank_KeyPress);
      // 
      // lblAccountInfo4
      // 
      this.lblAccountInfo4.BackColor = Color.Transparent;
      this.lblAccountInfo4.BorderStyle = BorderStyle.None;
      this.lblAccountInfo4.ForeColor = Color.Green;
      this.lblAccountInfo4.Location = new Point(29, 468);
      this.lblAccountInfo4.Name = "lblAccountInfo4";
      this.lblAccountInfo4.Size = new Size(307, 20);
      this.lblAccountInfo4.TabIndex = 210;
      this.lblAccountInfo4.Tag = null;
      this.lblAccountInfo4.TextDetached = true;
      this.lblAccountInfo4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtDifference
      // 
      this.txtDifference.AutoSize = false;
      this.txtDifference.BackColor = Color.White;
      this.txtDifference.BorderStyle = BorderStyle.FixedSingle;
      this.txtDifference.DataType = typeof (Decimal);
      this.txtDifference.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtDifference.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtDifference.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtDifference.Location = new Point(633, 290);
      this.txtDifference.Name = "txtDifference";
      this.txtDifference.ReadOnly = true;
      this.txtDifference.Size = new Size(120, 20);
      this.txtDifference.TabIndex = 207;
      this.txtDifference.Tag = null;
      this.txtDifference.TextAlign = HorizontalAlignment.Right;
      this.txtDifference.TextDetached = true;
      this.txtDifference.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // lblDifference
      // 
      this.lblDifference.BackColor = Color.Transparent;
      this.lblDifference.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblDifference.Location = new Point(516, 289);
      this.lblDifference.Name = "lblDifference";
      this.lblDifference.Size = new Size(120, 22);
      this.lblDifference.TabIndex = 206;
      this.lblDifference.Text = "DIFFERENCE:";
      this.lblDifference.TextAlign = ContentAlignment.MiddleLeft;
      // 
      // lblBalancesAgree
      // 
      this.lblBalancesAgree.BackColor = Color.Transparent;
      this.lblBalancesAgree.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblBalancesAgree.Location = new Point(483, 250);
      this.lblBalancesAgree.Name = "lblBalancesAgree";
      this.lblBalancesAgree.Size = new Size(180, 15);
      this.lblBalancesAgree.TabIndex = 205;
      this.lblBalancesAgree.TextAlign = ContentAlignment.MiddleLeft;
      // 
      // lblLineAdjust3
      // 
      this.lblLineAdjust3.BackColor = Color.Green;
      this.lblLineAdjust3.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblLineAdjust3.Location = new Point(413, 211);
      this.lblLineAdjust3.Name = "lblLineAdjust3";
      this.lblLineAdjust3.Size = new Size(2, 174);
      this.lblLineAdjust3.TabIndex = 204;
      // 
      // lblLineAdjust2
      // 
      this.lblLineAdjust2.BackColor = Color.Green;
      this.lblLineAdjust2.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblLineAdjust2.Location = new Point(345, 384);
      this.lblLineAdjust2.Name = "lblLineAdjust2";
      this.lblLineAdjust2.Size = new Size(69, 2);
      this.lblLineAdjust2.TabIndex = 203;
      // 
      // lblLineAdjust1
      // 
      this.lblLineAdjust1.BackColor = Color.Green;
      this.lblLineAdjust1.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblLineAdjust1.Location = new Point(345, 209);
      this.lblLineAdjust1.Name = "lblLineAdjust1";
      this.lblLineAdjust1.Size = new Size(69, 2);
      this.lblLineAdjust1.TabIndex = 202;
      // 
      // lblLine1
      // 
      this.lblLine1.BackColor = Color.Black;
      this.lblLine1.BorderStyle = BorderStyle.FixedSingle;
      this.lblLine1.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblLine1.Location = new Point(345, 118);
      this.lblLine1.Name = "lblLine1";
      this.lblLine1.Size = new Size(108, 2);
      this.lblLine1.TabIndex = 199;
      // 
      // txtTotalDeposit
      // 
      this.txtTotalDeposit.AutoSize = false;
      this.txtTotalDeposit.BackColor = Color.White;
      this.txtTotalDeposit.BorderColor = SystemColors.GradientActiveCaption;
      this.txtTotalDeposit.BorderStyle = BorderStyle.FixedSingle;
      this.txtTotalDeposit.DataType = typeof (Decimal);
      this.txtTotalDeposit.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalDeposit.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalDeposit.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtTotalDeposit.Location = new Point(587, 136);
      this.txtTotalDeposit.Name = "txtTotalDeposit";
      this.txtTotalDeposit.ReadOnly = true;
      this.txtTotalDeposit.Size = new Size(120, 20);
      this.txtTotalDeposit.TabIndex = 198;
      this.txtTotalDeposit.Tag = null;
      this.txtTotalDeposit.TextAlign = HorizontalAlignment.Right;
      this.txtTotalDeposit.TextDetached = true;
      this.txtTotalDeposit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtTotalChecks
      // 
      this.txtTotalChecks.AutoSize = false;
      this.txtTotalChecks.BackColor = Color.White;
      this.txtTotalChecks.BorderColor = SystemColors.GradientActiveCaption;
      this.txtTotalChecks.BorderStyle = BorderStyle.FixedSingle;
      this.txtTotalChecks.DataType = typeof (Decimal);
      this.txtTotalChecks.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalChecks.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtTotalChecks.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtTotalChecks.Location = new Point(587, 163);
      this.txtTotalChecks.Name = "txtTotalChecks";
      this.txtTotalChecks.ReadOnly = true;
      this.txtTotalChecks.Size = new Size(120, 20);
      this.txtTotalChecks.TabIndex = 197;
      this.txtTotalChecks.Tag = null;
      this.txtTotalChecks.TextAlign = HorizontalAlignment.Right;
      this.txtTotalChecks.TextDetached = true;
      this.txtTotalChecks.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtCOABalance
      // 
      this.txtCOABalance.AutoSize = false;
      this.txtCOABalance.BackColor = Color.White;
      this.txtCOABalance.BorderColor = SystemColors.GradientActiveCaption;
      this.txtCOABalance.BorderStyle = BorderStyle.FixedSingle;
      this.txtCOABalance.DataType = typeof (Decimal);
      this.txtCOABalance.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtCOABalance.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtCOABalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtCOABalance.Location = new Point(587, 83);
      this.txtCOABalance.Name = "txtCOABalance";
      this.txtCOABalance.Size = new Size(120, 20);
      this.txtCOABalance.TabIndex = 196;
      this.txtCOABalance.Tag = null;
      this.txtCOABalance.TextAlign = HorizontalAlignment.Right;
      this.txtCOABalance.TextDetached = true;
      this.txtCOABalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // lblTotalChecks
      // 
      this.lblTotalChecks.BackColor = Color.Transparent;
      this.lblTotalChecks.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblTotalChecks.Location = new Point(470, 163);
      this.lblTotalChecks.Name = "lblTotalChecks";
      this.lblTotalChecks.Size = new Size(137, 20);
      this.lblTotalChecks.TabIndex = 195;
      this.lblTotalChecks.Text = "Total Checks";
      // 
      // lblTotalDeposit
      // 
      this.lblTotalDeposit.BackColor = Color.Transparent;
      this.lblTotalDeposit.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblTotalDeposit.Location = new Point(470, 136);
      this.lblTotalDeposit.Name = "lblTotalDeposit";
      this.lblTotalDeposit.Size = new Size(143, 20);
      this.lblTotalDeposit.TabIndex = 194;
      this.lblTotalDeposit.Text = "Total Deposits";
      // 
      // lblCOABalance
      // 
      this.lblCOABalance.BackColor = Color.Transparent;
      this.lblCOABalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblCOABalance.Location = new Point(470, 83);
      this.lblCOABalance.Name = "lblCOABalance";
      this.lblCOABalance.Size = new Size(119, 20);
      this.lblCOABalance.TabIndex = 192;
      this.lblCOABalance.Text = "COA Balance";
      // 
      // panelCOA
      // 
      this.panelCOA.BackColor = Color.Transparent;
      this.panelCOA.BorderColor = Color.Black;
      this.panelCOA.BorderThickness = 1;
      this.panelCOA.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.panelCOA.Location = new Point(455, 53);
      this.panelCOA.Name = "panelCOA";
      this.panelCOA.Size = new Size(626, 181);
      this.panelCOA.TabIndex = 191;
      // 
      // txtMinusChecksNotCleared
      // 
      this.txtMinusChecksNotCleared.AutoSize = false;
      this.txtMinusChecksNotCleared.BackColor = Color.White;
      this.txtMinusChecksNotCleared.BorderStyle = BorderStyle.FixedSingle;
      this.txtMinusChecksNotCleared.DataType = typeof (Decimal);
      this.txtMinusChecksNotCleared.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtMinusChecksNotCleared.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtMinusChecksNotCleared.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtMinusChecksNotCleared.Location = new Point(225, 338);
      this.txtMinusChecksNotCleared.Name = "txtMinusChecksNotCleared";
      this.txtMinusChecksNotCleared.ReadOnly = true;
      this.txtMinusChecksNotCleared.Size = new Size(120, 20);
      this.txtMinusChecksNotCleared.TabIndex = 6;
      this.txtMinusChecksNotCleared.Tag = null;
      this.txtMinusChecksNotCleared.TextAlign = HorizontalAlignment.Right;
      this.txtMinusChecksNotCleared.TextDetached = true;
      this.txtMinusChecksNotCleared.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtPlusDepositsNotCleared
      // 
      this.txtPlusDepositsNotCleared.AutoSize = false;
      this.txtPlusDepositsNotCleared.BackColor = Color.White;
      this.txtPlusDepositsNotCleared.BorderStyle = BorderStyle.FixedSingle;
      this.txtPlusDepositsNotCleared.DataType = typeof (Decimal);
      this.txtPlusDepositsNotCleared.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtPlusDepositsNotCleared.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtPlusDepositsNotCleared.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtPlusDepositsNotCleared.Location = new Point(225, 305);
      this.txtPlusDepositsNotCleared.Name = "txtPlusDepositsNotCleared";
      this.txtPlusDepositsNotCleared.ReadOnly = true;
      this.txtPlusDepositsNotCleared.Size = new Size(120, 20);
      this.txtPlusDepositsNotCleared.TabIndex = 5;
      this.txtPlusDepositsNotCleared.Tag = null;
      this.txtPlusDepositsNotCleared.TextAlign = HorizontalAlignment.Right;
      this.txtPlusDepositsNotCleared.TextDetached = true;
      this.txtPlusDepositsNotCleared.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtBankStatementBalances
      // 
      this.txtBankStatementBalances.AutoSize = false;
      this.txtBankStatementBalances.BackColor = Color.White;
      this.txtBankStatementBalances.BorderStyle = BorderStyle.FixedSingle;
      this.txtBankStatementBalances.DataType = typeof (Decimal);
      this.txtBankStatementBalances.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtBankStatementBalances.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtBankStatementBalances.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtBankStatementBalances.Location = new Point(225, 274);
      this.txtBankStatementBalances.Name = "txtBankStatementBalances";
      this.txtBankStatementBalances.ReadOnly = true;
      this.txtBankStatementBalances.Size = new Size(120, 20);
      this.txtBankStatementBalances.TabIndex = 4;
      this.txtBankStatementBalances.Tag = null;
      this.txtBankStatementBalances.TextAlign = HorizontalAlignment.Right;
      this.txtBankStatementBalances.TextDetached = true;
      this.txtBankStatementBalances.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtAdjustedBankBalances
      // 
      this.txtAdjustedBankBalances.AutoSize = false;
      this.txtAdjustedBankBalances.BackColor = Color.White;
      this.txtAdjustedBankBalances.BorderStyle = BorderStyle.FixedSingle;
      this.txtAdjustedBankBalances.DataType = typeof (Decimal);
      this.txtAdjustedBankBalances.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtAdjustedBankBalances.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtAdjustedBankBalances.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtAdjustedBankBalances.Location = new Point(225, 373);
      this.txtAdjustedBankBalances.Name = "txtAdjustedBankBalances";
      this.txtAdjustedBankBalances.ReadOnly = true;
      this.txtAdjustedBankBalances.Size = new Size(120, 20);
      this.txtAdjustedBankBalances.TabIndex = 7;
      this.txtAdjustedBankBalances.Tag = null;
      this.txtAdjustedBankBalances.TextAlign = HorizontalAlignment.Right;
      this.txtAdjustedBankBalances.TextDetached = true;
      this.txtAdjustedBankBalances.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtMinusChargesNotPosted
      // 
      this.txtMinusChargesNotPosted.AutoSize = false;
      this.txtMinusChargesNotPosted.BackColor = Color.White;
      this.txtMinusChargesNotPosted.BorderStyle = BorderStyle.FixedSingle;
      this.txtMinusChargesNotPosted.DataType = typeof (Decimal);
      this.txtMinusChargesNotPosted.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtMinusChargesNotPosted.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtMinusChargesNotPosted.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtMinusChargesNotPosted.Location = new Point(225, 167);
      this.txtMinusChargesNotPosted.Name = "txtMinusChargesNotPosted";
      this.txtMinusChargesNotPosted.ReadOnly = true;
      this.txtMinusChargesNotPosted.Size = new Size(120, 20);
      this.txtMinusChargesNotPosted.TabIndex = 2;
      this.txtMinusChargesNotPosted.Tag = null;
      this.txtMinusChargesNotPosted.TextAlign = HorizontalAlignment.Right;
      this.txtMinusChargesNotPosted.TextDetached = true;
      this.txtMinusChargesNotPosted.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtPlusDepositsNotPosted
      // 
      this.txtPlusDepositsNotPosted.AutoSize = false;
      this.txtPlusDepositsNotPosted.BackColor = Color.White;
      this.txtPlusDepositsNotPosted.BorderStyle = BorderStyle.FixedSingle;
      this.txtPlusDepositsNotPosted.DataType = typeof (Decimal);
      this.txtPlusDepositsNotPosted.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtPlusDepositsNotPosted.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtPlusDepositsNotPosted.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtPlusDepositsNotPosted.Location = new Point(225, 136);
      this.txtPlusDepositsNotPosted.Name = "txtPlusDepositsNotPosted";
      this.txtPlusDepositsNotPosted.ReadOnly = true;
      this.txtPlusDepositsNotPosted.Size = new Size(120, 20);
      this.txtPlusDepositsNotPosted.TabIndex = 1;
      this.txtPlusDepositsNotPosted.Tag = null;
      this.txtPlusDepositsNotPosted.TextAlign = HorizontalAlignment.Right;
      this.txtPlusDepositsNotPosted.TextDetached = true;
      this.txtPlusDepositsNotPosted.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtCheckbookBalance
      // 
      this.txtCheckbookBalance.AutoSize = false;
      this.txtCheckbookBalance.BackColor = Color.White;
      this.txtCheckbookBalance.BorderStyle = BorderStyle.FixedSingle;
      this.txtCheckbookBalance.DataType = typeof (Decimal);
      this.txtCheckbookBalance.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtCheckbookBalance.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtCheckbookBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtCheckbookBalance.Location = new Point(225, 107);
      this.txtCheckbookBalance.Name = "txtCheckbookBalance";
      this.txtCheckbookBalance.ReadOnly = true;
      this.txtCheckbookBalance.Size = new Size(120, 20);
      this.txtCheckbookBalance.TabIndex = 0;
      this.txtCheckbookBalance.Tag = null;
      this.txtCheckbookBalance.TextAlign = HorizontalAlignment.Right;
      this.txtCheckbookBalance.TextDetached = true;
      this.txtCheckbookBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtAdjustedCheckbookBalance
      // 
      this.txtAdjustedCheckbookBalance.AutoSize = false;
      this.txtAdjustedCheckbookBalance.BackColor = Color.White;
      this.txtAdjustedCheckbookBalance.BorderStyle = BorderStyle.FixedSingle;
      this.txtAdjustedCheckbookBalance.DataType = typeof (Decimal);
      this.txtAdjustedCheckbookBalance.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtAdjustedCheckbookBalance.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtAdjustedCheckbookBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtAdjustedCheckbookBalance.Location = new Point(225, 199);
      this.txtAdjustedCheckbookBalance.Name = "txtAdjustedCheckbookBalance";
      this.txtAdjustedCheckbookBalance.ReadOnly = true;
      this.txtAdjustedCheckbookBalance.Size = new Size(120, 20);
      this.txtAdjustedCheckbookBalance.TabIndex = 3;
      this.txtAdjustedCheckbookBalance.Tag = null;
      this.txtAdjustedCheckbookBalance.TextAlign = HorizontalAlignment.Right;
      this.txtAdjustedCheckbookBalance.TextDetached = true;
      this.txtAdjustedCheckbookBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // lblCheckbookBalance
      // 
      this.lblCheckbookBalance.BackColor = Color.Transparent;
      this.lblCheckbookBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblCheckbookBalance.Location = new Point(29, 107);
      this.lblCheckbookBalance.Name = "lblCheckbookBalance";
      this.lblCheckbookBalance.Size = new Size(170, 20);
      this.lblCheckbookBalance.TabIndex = 182;
      this.lblCheckbookBalance.Text = "Checkbook Balance";
      // 
      // lblPlusDepositsNoPosted
      // 
      this.lblPlusDepositsNoPosted.BackColor = Color.Transparent;
      this.lblPlusDepositsNoPosted.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblPlusDepositsNoPosted.Location = new Point(29, 137);
      this.lblPlusDepositsNoPosted.Name = "lblPlusDepositsNoPosted";
      this.lblPlusDepositsNoPosted.Size = new Size(214, 20);
      this.lblPlusDepositsNoPosted.TabIndex = 181;
      this.lblPlusDepositsNoPosted.Text = "(+) Deposits not Posted";
      // 
      // lblMinusChargesNotPosted
      // 
      this.lblMinusChargesNotPosted.BackColor = Color.Transparent;
      this.lblMinusChargesNotPosted.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblMinusChargesNotPosted.Location = new Point(29, 167);
      this.lblMinusChargesNotPosted.Name = "lblMinusChargesNotPosted";
      this.lblMinusChargesNotPosted.Size = new Size(224, 20);
      this.lblMinusChargesNotPosted.TabIndex = 180;
      this.lblMinusChargesNotPosted.Text = "(-) Charges not Posted";
      // 
      // lblAdjustedCheckbookBalance
      // 
      this.lblAdjustedCheckbookBalance.BackColor = Color.Transparent;
      this.lblAdjustedCheckbookBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblAdjustedCheckbookBalance.Location = new Point(29, 199);
      this.lblAdjustedCheckbookBalance.Name = "lblAdjustedCheckbookBalance";
      this.lblAdjustedCheckbookBalance.Size = new Size(271, 20);
      this.lblAdjustedCheckbookBalance.TabIndex = 179;
      this.lblAdjustedCheckbookBalance.Text = "Adjusted Chekbook Balances";
      // 
      // lblBankStatementBalance
      // 
      this.lblBankStatementBalance.BackColor = Color.Transparent;
      this.lblBankStatementBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblBankStatementBalance.Location = new Point(29, 274);
      this.lblBankStatementBalance.Name = "lblBankStatementBalance";
      this.lblBankStatementBalance.Size = new Size(216, 20);
      this.lblBankStatementBalance.TabIndex = 178;
      this.lblBankStatementBalance.Text = "Bank Statement Balance";
      // 
      // lblPlusDepositsNotCleared
      // 
      this.lblPlusDepositsNotCleared.BackColor = Color.Transparent;
      this.lblPlusDepositsNotCleared.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblPlusDepositsNotCleared.Location = new Point(29, 305);
      this.lblPlusDepositsNotCleared.Name = "lblPlusDepositsNotCleared";
      this.lblPlusDepositsNotCleared.Size = new Size(221, 20);
      this.lblPlusDepositsNotCleared.TabIndex = 177;
      this.lblPlusDepositsNotCleared.Text = "(+) Deposits not Cleared";
      // 
      // lblMinusChecksNotCleared
      // 
      this.lblMinusChecksNotCleared.BackColor = Color.Transparent;
      this.lblMinusChecksNotCleared.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblMinusChecksNotCleared.Location = new Point(29, 338);
      this.lblMinusChecksNotCleared.Name = "lblMinusChecksNotCleared";
      this.lblMinusChecksNotCleared.Size = new Size(223, 20);
      this.lblMinusChecksNotCleared.TabIndex = 176;
      this.lblMinusChecksNotCleared.Text = "(-) Charges not Cleared";
      // 
      // lblAdjustedBankBalances
      // 
      this.lblAdjustedBankBalances.BackColor = Color.Transparent;
      this.lblAdjustedBankBalances.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblAdjustedBankBalances.Location = new Point(29, 373);
      this.lblAdjustedBankBalances.Name = "lblAdjustedBankBalances";
      this.lblAdjustedBankBalances.Size = new Size(227, 20);
      this.lblAdjustedBankBalances.TabIndex = 175;
      this.lblAdjustedBankBalances.Text = "Adjusted Bank Balances";
      // 
      // btnCloseTabFinalPage
      // 
      this.btnCloseTabFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnCloseTabFinalPage.Location = new Point(1112, 67);
      this.btnCloseTabFinalPage.Name = "btnCloseTabFinalPage";
      this.btnCloseTabFinalPage.Size = new Size(110, 35);
      this.btnCloseTabFinalPage.TabIndex = 174;
      this.btnCloseTabFinalPage.Text = "Close";
      this.btnCloseTabFinalPage.UseVisualStyleBackColor = true;
      this.btnCloseTabFinalPage.Click += new EventHandler(this.btnCloseTabFinalPage_Click);
      // 
      // btnListChecksTabFinalPage
      // 
      this.btnListChecksTabFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnListChecksTabFinalPage.Location = new Point(1112, 187);
      this.btnListChecksTabFinalPage.Name = "btnListChecksTabFinalPage";
      this.btnListChecksTabFinalPage.Size = new Size(110, 35);
      this.btnListChecksTabFinalPage.TabIndex = 173;
      this.btnListChecksTabFinalPage.Text = "List Checks...";
      this.btnListChecksTabFinalPage.UseVisualStyleBackColor = true;
      this.btnListChecksTabFinalPage.Click += new EventHandler(this.btnListChecksTabFinalPage_Click);
      // 
      // btnListDepositsTabFinalPage
      // 
      this.btnListDepositsTabFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnListDepositsTabFinalPage.Location = new Point(1112, 145);
      this.btnListDepositsTabFinalPage.Name = "btnListDepositsTabFinalPage";
      this.btnListDepositsTabFinalPage.Size = new Size(110, 35);
      this.btnListDepositsTabFinalPage.TabIndex = 172;
      this.btnListDepositsTabFinalPage.Text = "List Deposits...";
      this.btnListDepositsTabFinalPage.UseVisualStyleBackColor = true;
      this.btnListDepositsTabFinalPage.Click += new EventHandler(this.btnListDepositsTabFinalPage_Click);
      // 
      // btnPrintReportsTabFinalPage
      // 
      this.btnPrintReportsTabFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnPrintReportsTabFinalPage.Location = new Point(1112, 230);
      this.btnPrintReportsTabFinalPage.Name = "btnPrintReportsTabFinalPage";
      this.btnPrintReportsTabFinalPage.Size = new Size(110, 35);
      this.btnPrintReportsTabFinalPage.TabIndex = 171;
      this.btnPrintReportsTabFinalPage.Text = "Print Reports";
      this.btnPrintReportsTabFinalPage.UseVisualStyleBackColor = true;
      this.btnPrintReportsTabFinalPage.Click += new EventHandler(this.btnPrintReportsTabFinalPage_Click);
      // 
      // lblFinalPage
      // 
      this.lblFinalPage.BackColor = Color.Transparent;
      this.lblFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblFinalPage.Location = new Point(21, 11);
      this.lblFinalPage.Name = "lblFinalPage";
      this.lblFinalPage.Size = new Size(74, 20);
      this.lblFinalPage.TabIndex = 170;
      this.lblFinalPage.Text = "FINAL PAGE";
      // 
      // btnAcceptTabFinalPage
      // 
      this.btnAcceptTabFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnAcceptTabFinalPage.Location = new Point(1112, 26);
      this.btnAcceptTabFinalPage.Name = "btnAcceptTabFinalPage";
      this.btnAcceptTabFinalPage.Size = new Size(110, 35);
      this.btnAcceptTabFinalPage.TabIndex = 56;
      this.btnAcceptTabFinalPage.Text = "Accept";
      this.btnAcceptTabFinalPage.UseVisualStyleBackColor = true;
      this.btnAcceptTabFinalPage.Click += new EventHandler(this.btnAcceptTabFinalPage_Click);
      // 
      // btnBackTabFinalPage
      // 
      this.btnBackTabFinalPage.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnBackTabFinalPage.Location = new Point(1112, 419);
      this.btnBackTabFinalPage.Name = "btnBackTabFinalPage";
      this.btnBackTabFinalPage.Size = new Size(110, 35);
      this.btnBackTabFinalPage.TabIndex = 8;
      this.btnBackTabFinalPage.Text = "<= &Back";
      this.btnBackTabFinalPage.UseVisualStyleBackColor = true;
      this.btnBackTabFinalPage.Click += new EventHandler(this.btnBackTabFinalPage_Click);
      this.btnBackTabFinalPage.Enter += new EventHandler(this.tabFinalPage_Enter);
      // 
      // c1InputPanel3
      // 
      this.c1InputPanel3.BackColor = Color.Transparent;
      this.c1InputPanel3.BorderColor = Color.Gainsboro;
      this.c1InputPanel3.BorderThickness = 1;
      this.c1InputPanel3.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.c1InputPanel3.Location = new Point(19, 20);
      this.c1InputPanel3.Name = "c1InputPanel3";
      this.c1InputPanel3.Size = new Size(1076, 442);
      this.c1InputPanel3.TabIndex = 209;
      this.c1InputPanel3.TabStop = false;
      // 
      // inputPanelPage3
      // 
      this.inputPanelPage3.BackColor = Color.Transparent;
      this.inputPanelPage3.BorderColor = Color.Gainsboro;
      this.inputPanelPage3.BorderThickness = 1;
      this.inputPanelPage3.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.inputPanelPage3.Location = new Point(28, 32);
      this.inputPanelPage3.Name = "inputPanelPage3";
      this.inputPanelPage3.Size = new Size(802, 430);
      this.inputPanelPage3.TabIndex = 167;
      this.inputPanelPage3.TabStop = false;
      // 
      // tabOtherChargesAndDeposits
      // 
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblAccountInfo3);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.txtBankBalance);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.txtDepositAmount);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.txtChargeAmount);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblBankBalance);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblDepositAmount);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblChargeAmount);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblEnterBankStatement);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblEnterCharges);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblEnterDeposits);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.btnOkTabOtherChargersAndDeposits);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.lblOtherChargers);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.inputPanelPage3);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.btnCloseTabOtherChargersAndDeposits);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.btnBackTabOtherChargersAndDeposits);
      this.tabOtherChargesAndDeposits.Controls.Add((System.Windows.Forms.Control) this.btnNextTabOtherChargersAndDeposits);
      this.tabOtherChargesAndDeposits.Font = new Font(Settings.Default.DefaultFont, 8f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.tabOtherChargesAndDeposits.Location = new Point(1, 24);
      this.tabOtherChargesAndDeposits.Name = "tabOtherChargesAndDeposits";
      this.tabOtherChargesAndDeposits.Size = new Size(1236, 593);
      this.tabOtherChargesAndDeposits.TabIndex = 2;
      this.tabOtherChargesAndDeposits.Text = "Other Charges and Deposits";
      this.tabOtherChargesAndDeposits.Enter += new EventHandler(this.tabOtherChargesAndDeposits_Enter);
      // 
      // lblAccountInfo3
      // 
      this.lblAccountInfo3.BackColor = Color.Transparent;
      this.lblAccountInfo3.BorderStyle = BorderStyle.None;
      this.lblAccountInfo3.ForeColor = Color.Green;
      this.lblAccountInfo3.Location = new Point(29, 468);
      this.lblAccountInfo3.Name = "lblAccountInfo3";
      this.lblAccountInfo3.Size = new Size(307, 20);
      this.lblAccountInfo3.TabIndex = 213;
      this.lblAccountInfo3.Tag = null;
      this.lblAccountInfo3.TextDetached = true;
      this.lblAccountInfo3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // txtBankBalance
      // 
      this.txtBankBalance.AutoSize = false;
      this.txtBankBalance.BackColor = Color.White;
      this.txtBankBalance.BorderStyle = BorderStyle.FixedSingle;
      this.txtBankBalance.DataType = typeof (Decimal);
      this.txtBankBalance.DisplayFormat.FormatType = (FormatTypeEnum) 4;
      this.txtBankBalance.DisplayFormat.Inherit = (FormatInfoInheritFlags) 220;
      this.txtBankBalance.EditFormat.FormatType = (FormatTypeEnum) 4;
      this.txtBankBalance.EditFormat.Inherit = (FormatInfoInheritFlags) 220;
      this.txtBankBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtBankBalance.Location = new Point(342, 403);
      this.txtBankBalance.Name = "txtBankBalance";
      this.txtBankBalance.Size = new Size(120, 20);
      this.txtBankBalance.TabIndex = 2;
      this.txtBankBalance.Tag = null;
      this.txtBankBalance.TextAlign = HorizontalAlignment.Right;
      this.txtBankBalance.TextDetached = true;
      this.txtBankBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      this.txtBankBalance.Enter += new EventHandler(this.colorBackground_Enter);
      this.txtBankBalance.KeyPress += new KeyPressEventHandler(this.txtBankStatement_KeyPress);
      this.txtBankBalance.Leave += new EventHandler(this.colorBackground_Leave);
      // 
      // txtDepositAmount
      // 
      this.txtDepositAmount.AutoSize = false;
      this.txtDepositAmount.BackColor = Color.White;
      this.txtDepositAmount.BorderStyle = BorderStyle.FixedSingle;
      this.txtDepositAmount.DataType = typeof (Decimal);
      this.txtDepositAmount.DisplayFormat.FormatType = (FormatTypeEnum) 4;
      this.txtDepositAmount.DisplayFormat.Inherit = (FormatInfoInheritFlags) 220;
      this.txtDepositAmount.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtDepositAmount.Location = new Point(342, 259);
      this.txtDepositAmount.Name = "txtDepositAmount";
      this.txtDepositAmount.Size = new Size(120, 20);
      this.txtDepositAmount.TabIndex = 1;
      this.txtDepositAmount.Tag = null;
      this.txtDepositAmount.TextAlign = HorizontalAlignment.Right;
      this.txtDepositAmount.TextDetached = true;
      this.txtDepositAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      this.txtDepositAmount.Enter += new EventHandler(this.colorBackground_Enter);
      this.txtDepositAmount.KeyPress += new KeyPressEventHandler(this.txtDepostAmount_KeyPress);
      this.txtDepositAmount.Leave += new EventHandler(this.colorBackground_Leave);
      // 
      // txtChargeAmount
      // 
      this.txtChargeAmount.AutoSize = false;
      this.txtChargeAmount.BackColor = Color.White;
      this.txtChargeAmount.BorderStyle = BorderStyle.FixedSingle;
      this.txtChargeAmount.DataType = typeof (Decimal);
      this.txtChargeAmount.DisplayFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtChargeAmount.EditFormat.Inherit = (FormatInfoInheritFlags) 216;
      this.txtChargeAmount.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.txtChargeAmount.Location = new Point(342, 108);
      this.txtChargeAmount.Name = "txtChargeAmount";
      this.txtChargeAmount.Size = new Size(120, 20);
      this.txtChargeAmount.TabIndex = 0;
      this.txtChargeAmount.Tag = null;
      this.txtChargeAmount.TextAlign = HorizontalAlignment.Right;
      this.txtChargeAmount.TextDetached = true;
      this.txtChargeAmount.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      this.txtChargeAmount.Enter += new EventHandler(this.colorBackground_Enter);
      this.txtChargeAmount.KeyPress += new KeyPressEventHandler(this.txtChargeAmount_KeyPress);
      this.txtChargeAmount.Leave += new EventHandler(this.colorBackground_Leave);
      // 
      // lblBankBalance
      // 
      this.lblBankBalance.BackColor = Color.Transparent;
      this.lblBankBalance.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblBankBalance.Location = new Point(170, 403);
      this.lblBankBalance.Name = "lblBankBalance";
      this.lblBankBalance.Size = new Size(133, 20);
      this.lblBankBalance.TabIndex = 177;
      this.lblBankBalance.Text = "Bank Balance";
      // 
      // lblDepositAmount
      // 
      this.lblDepositAmount.BackColor = Color.Transparent;
      this.lblDepositAmount.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblDepositAmount.Location = new Point(170, 259);
      this.lblDepositAmount.Name = "lblDepositAmount";
      this.lblDepositAmount.Size = new Size(151, 20);
      this.lblDepositAmount.TabIndex = 176;
      this.lblDepositAmount.Text = "Amount of Deposit";
      // 
      // lblChargeAmount
      // 
      this.lblChargeAmount.BackColor = Color.Transparent;
      this.lblChargeAmount.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblChargeAmount.Location = new Point(170, 108);
      this.lblChargeAmount.Name = "lblChargeAmount";
      this.lblChargeAmount.Size = new Size(148, 20);
      this.lblChargeAmount.TabIndex = 175;
      this.lblChargeAmount.Text = "Amount of Charge";
      // 
      // lblEnterBankStatement
      // 
      this.lblEnterBankStatement.BackColor = Color.Transparent;
      this.lblEnterBankStatement.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblEnterBankStatement.Location = new Point(66, 352);
      this.lblEnterBankStatement.Name = "lblEnterBankStatement";
      this.lblEnterBankStatement.Size = new Size(618, 25);
      this.lblEnterBankStatement.TabIndex = 172;
      this.lblEnterBankStatement.Text = "Provide the Bank Statement Balance as indicated on it.";
      // 
      // lblEnterCharges
      // 
      this.lblEnterCharges.BackColor = Color.Transparent;
      this.lblEnterCharges.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblEnterCharges.Location = new Point(66, 60);
      this.lblEnterCharges.Name = "lblEnterCharges";
      this.lblEnterCharges.Size = new Size(710, 23);
      this.lblEnterCharges.TabIndex = 171;
      this.lblEnterCharges.Text = "Enter any on-going charges that had not been posted in the Checkbook.";
      // 
      // lblEnterDeposits
      // 
      this.lblEnterDeposits.BackColor = Color.Transparent;
      this.lblEnterDeposits.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblEnterDeposits.Location = new Point(66, 210);
      this.lblEnterDeposits.Name = "lblEnterDeposits";
      this.lblEnterDeposits.Size = new Size(694, 23);
      this.lblEnterDeposits.TabIndex = 170;
      this.lblEnterDeposits.Text = "Enter any on-going deposits that had not been posted in the Checkbook.";
      // 
      // btnOkTabOtherChargersAndDeposits
      // 
      this.btnOkTabOtherChargersAndDeposits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnOkTabOtherChargersAndDeposits.Location = new Point(856, 34);
      this.btnOkTabOtherChargersAndDeposits.Name = "btnOkTabOtherChargersAndDeposits";
      this.btnOkTabOtherChargersAndDeposits.Size = new Size(110, 35);
      this.btnOkTabOtherChargersAndDeposits.TabIndex = 169;
      this.btnOkTabOtherChargersAndDeposits.Text = "&Ok";
      this.btnOkTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
      // 
      // lblOtherChargers
      // 
      this.lblOtherChargers.BackColor = Color.Transparent;
      this.lblOtherChargers.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblOtherChargers.Location = new Point(45, 21);
      this.lblOtherChargers.Name = "lblOtherChargers";
      this.lblOtherChargers.Size = new Size(210, 20);
      this.lblOtherChargers.TabIndex = 168;
      this.lblOtherChargers.Text = "Other Chargers & Deposits";
      // 
      // btnCloseTabOtherChargersAndDeposits
      // 
      this.btnCloseTabOtherChargersAndDeposits.Font = new Font(Settings.Default.DefaultFont, 8f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.btnCloseTabOtherChargersAndDeposits.Location = new Point(856, 75);
      this.btnCloseTabOtherChargersAndDeposits.Name = "btnCloseTabOtherChargersAndDeposits";
      this.btnCloseTabOtherChargersAndDeposits.Size = new Size(110, 35);
      this.btnCloseTabOtherChargersAndDeposits.TabIndex = 53;
      this.btnCloseTabOtherChargersAndDeposits.Text = "&Close";
      this.btnCloseTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
      this.btnCloseTabOtherChargersAndDeposits.Click += new EventHandler(this.btnCloseTabOtherChargersAndDeposits_Click);
      // 
      // btnBackTabOtherChargersAndDeposits
      // 
      this.btnBackTabOtherChargersAndDeposits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnBackTabOtherChargersAndDeposits.Location = new Point(856, 427);
      this.btnBackTabOtherChargersAndDeposits.Name = "btnBackTabOtherChargersAndDeposits";
      this.btnBackTabOtherChargersAndDeposits.Size = new Size(110, 35);
      this.btnBackTabOtherChargersAndDeposits.TabIndex = 52;
      this.btnBackTabOtherChargersAndDeposits.Text = "<= &Back";
      this.btnBackTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
      this.btnBackTabOtherChargersAndDeposits.Click += new EventHandler(this.btnBackTabOtherChargersAndDeposits_Click);
      // 
      // btnNextTabOtherChargersAndDeposits
      // 
      this.btnNextTabOtherChargersAndDeposits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnNextTabOtherChargersAndDeposits.Location = new Point(856, 386);
      this.btnNextTabOtherChargersAndDeposits.Name = "btnNextTabOtherChargersAndDeposits";
      this.btnNextTabOtherChargersAndDeposits.Size = new Size(110, 35);
      this.btnNextTabOtherChargersAndDeposits.TabIndex = 51;
      this.btnNextTabOtherChargersAndDeposits.Text = "Next =>";
      this.btnNextTabOtherChargersAndDeposits.UseVisualStyleBackColor = true;
      this.btnNextTabOtherChargersAndDeposits.Click += new EventHandler(this.btnNextTabOtherChargersAndDeposits_Click);
      // 
      // DockingTabBankReconcilation
      // 
      this.DockingTabBankReconcilation.Controls.Add((System.Windows.Forms.Control) this.tabDepositsAndCredits);
      this.DockingTabBankReconcilation.Controls.Add((System.Windows.Forms.Control) this.tabChecksAndChargers);
      this.DockingTabBankReconcilation.Controls.Add((System.Windows.Forms.Control) this.tabOtherChargesAndDeposits);
      this.DockingTabBankReconcilation.Controls.Add((System.Windows.Forms.Control) this.tabFinalPage);
      this.DockingTabBankReconcilation.Location = new Point(12, 75);
      this.DockingTabBankReconcilation.Name = "DockingTabBankReconcilation";
      this.DockingTabBankReconcilation.Size = new Size(1238, 618);
      this.DockingTabBankReconcilation.TabIndex = 61;
      this.DockingTabBankReconcilation.TabStyle = TabStyleEnum.Office2007;
      this.DockingTabBankReconcilation.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
      // 
      // tabChecksAndChargers
      // 
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.label4);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.label3);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.lblAccountInfo2);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.btnOkTabChecksAndChargers);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.btnSelectAllTabChecksAndChargers);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.btnClearAllTabChecksAndChargers);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.grdBankReconcilationCredits);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.lblCheckEntries);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.lblChecks);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.btnCloseTabChecksAndChargers);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.btnBackTabChecksAndChargers);
      this.tabChecksAndChargers.Controls.Add((System.Windows.Forms.Control) this.btnNextTabChecksAndChargers);
      this.tabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 8f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.tabChecksAndChargers.Location = new Point(1, 24);
      this.tabChecksAndChargers.Name = "tabChecksAndChargers";
      this.tabChecksAndChargers.Size = new Size(1236, 593);
      this.tabChecksAndChargers.TabIndex = 1;
      this.tabChecksAndChargers.Text = "Checks and Charges";
      this.tabChecksAndChargers.Enter += new EventHandler(this.tabChecksAndChargers_Enter);
      // 
      // label4
      // 
      this.label4.BackColor = Color.DodgerBlue;
      this.label4.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label4.Location = new Point(713, 22);
      this.label4.Name = "label4";
      this.label4.Size = new Size(2, 10);
      this.label4.TabIndex = 214;
      // 
      // label3
      // 
      this.label3.BackColor = Color.DodgerBlue;
      this.label3.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.label3.Location = new Point(606, 21);
      this.label3.Name = "label3";
      this.label3.Size = new Size(108, 2);
      this.label3.TabIndex = 213;
      // 
      // lblAccountInfo2
      // 
      this.lblAccountInfo2.BackColor = Color.Transparent;
      this.lblAccountInfo2.BorderStyle = BorderStyle.None;
      this.lblAccountInfo2.ForeColor = Color.Green;
      this.lblAccountInfo2.Location = new Point(28, 477);
      this.lblAccountInfo2.Name = "lblAccountInfo2";
      this.lblAccountInfo2.Size = new Size(307, 20);
      this.lblAccountInfo2.TabIndex = 212;
      this.lblAccountInfo2.Tag = null;
      this.lblAccountInfo2.TextDetached = true;
      this.lblAccountInfo2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
      // 
      // btnOkTabChecksAndChargers
      // 
      this.btnOkTabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnOkTabChecksAndChargers.Location = new Point(856, 34);
      this.btnOkTabChecksAndChargers.Name = "btnOkTabChecksAndChargers";
      this.btnOkTabChecksAndChargers.Size = new Size(110, 35);
      this.btnOkTabChecksAndChargers.TabIndex = 63;
      this.btnOkTabChecksAndChargers.Text = "&Ok";
      this.btnOkTabChecksAndChargers.UseVisualStyleBackColor = true;
      // 
      // btnSelectAllTabChecksAndChargers
      // 
      this.btnSelectAllTabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnSelectAllTabChecksAndChargers.Location = new Point(856, 116);
      this.btnSelectAllTabChecksAndChargers.Name = "btnSelectAllTabChecksAndChargers";
      this.btnSelectAllTabChecksAndChargers.Size = new Size(110, 35);
      this.btnSelectAllTabChecksAndChargers.TabIndex = 61;
      this.btnSelectAllTabChecksAndChargers.Text = "Star&t All";
      this.btnSelectAllTabChecksAndChargers.UseVisualStyleBackColor = true;
      this.btnSelectAllTabChecksAndChargers.Click += new EventHandler(this.btnSelectAllTabChecksAndChargers_Click);
      // 
      // btnClearAllTabChecksAndChargers
      // 
      this.btnClearAllTabChecksAndChargers.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.btnClearAllTabChecksAndChargers.Location = new Point(856, 157);
      this.btnClearAllTabChecksAndChargers.Name = "btnClearAllTabChecksAndChargers";
      this.btnClearAllTabChecksAndChargers.Size = new Size(110, 35);
      this.btnClearAllTabChecksAndChargers.TabIndex = 62;
      this.btnClearAllTabChecksAndChargers.Text = "Cl&ear All";
      this.btnClearAllTabChecksAndChargers.UseVisualStyleBackColor = true;
      this.btnClearAllTabChecksAndChargers.Click += new EventHandler(this.btnClearAllTabChecksAndChargers_Click);
      // 
      // grdBankReconcilationCredits
      // 
      this.grdBankReconcilationCredits.AllowDelete = true;
      this.grdBankReconcilationCredits.AllowDragging = AllowDraggingEnum.None;
      this.grdBankReconcilationCredits.AllowResizing = AllowResizingEnum.None;
      this.grdBankReconcilationCredits.AutoGenerateColumns = false;
      this.grdBankReconcilationCredits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
      this.grdBankReconcilationCredits.ColumnInfo = componentResourceManager.GetString("grdBankReconcilationCredits.ColumnInfo");
      this.grdBankReconcilationCredits.ExtendLastCol = true;
      this.grdBankReconcilationCredits.FocusRect = FocusRectEnum.None;
      this.grdBankReconcilationCredits.Font = new Font(Settings.Default.DefaultFont, 9f);
      this.grdBankReconcilationCredits.Location = new Point(28, 32);
      this.grdBankReconcilationCredits.Name = "grdBankReconcilationCredits";
      this.grdBankReconcilationCredits.Rows.Count = 1;
      this.grdBankReconcilationCredits.Rows.DefaultSize = 20;
      this.grdBankReconcilationCredits.ScrollBars = ScrollBars.Vertical;
      this.grdBankReconcilationCredits.SelectionMode = SelectionModeEnum.Row;
      this.grdBankReconcilationCredits.Size = new Size(802, 430);
      this.grdBankReconcilationCredits.StyleInfo = componentResourceManager.GetString("grdBankReconcilationCredits.StyleInfo");
      this.grdBankReconcilationCredits.TabIndex = 56;
      this.grdBankReconcilationCredits.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
      this.grdBankReconcilationCredits.MouseClick += new MouseEventHandler(this.grdBankReconcilationCredits_MouseClick);
      // 
      // lblCheckEntries
      // 
      this.lblCheckEntries.BackColor = Color.Transparent;
      this.lblCheckEntries.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblCheckEntries.ForeColor = Color.DodgerBlue;
      this.lblCheckEntries.Location = new Point(346, 11);
      this.lblCheckEntries.Name = "lblCheckEntries";
      this.lblCheckEntries.Size = new Size(361, 20);
      this.lblCheckEntries.TabIndex = 58;
      this.lblCheckEntries.Text = "Check the following entries to be included in this reconcilation or";
      // 
      // lblChecks
      // 
      this.lblChecks.BackColor = Color.Transparent;
      this.lblChecks.Font = new Font(Settings.Default.DefaultFont, 9f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.lblChecks.Location = new Point(29, 10);
      this.lblChecks.Name = "lblChecks";
      this.lblChecks.Size = new Size(368, 24);
      this.lblChecks.TabIndex = 57;
      this.lblChecks.Text = "Check the following Checks or other Credits charged";
      // 
      // lblShow
      // 
      this.lblShow.BackColor = Color.Transparent;
      this.lblShow.Font = new Font(Settings.Default.DefaultFont, 9.75f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblShow.ForeColor = Color.MidnightBlue;
      this.lblShow.Location = new Point(13, 7);
      this.lblShow.Name = "lblShow";
      this.lblShow.Size = new Size(1124, 20);
      this.lblShow.TabIndex = 302;
      this.lblShow.Text = "Click on this setup. It is related for Bank Reconcilation G/L to View Details...";
      // 
      // lblShow2
      // 
      this.lblShow2.BackColor = Color.Transparent;
      this.lblShow2.Font = new Font(Settings.Default.DefaultFont, 9.75f, FontStyle.Regular, GraphicsUnit.Point, (byte) 0);
      this.lblShow2.ForeColor = Color.MidnightBlue;
      this.lblShow2.Location = new Point(12, 30);
      this.lblShow2.Name = "lblShow2";
      this.lblShow2.Size = new Size(1175, 27);
      this.lblShow2.TabIndex = 303;
      this.lblShow2.Text = "This screen contains 3 sections for a Bank Reconciliation...\r\n";
      // 
      // label7
      // 
      this.label7.BackColor = Color.Transparent;
      this.label7.Font = new Font(Settings.Default.DefaultFont, 9.75f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.label7.ForeColor = Color.MidnightBlue;
      this.label7.Location = new Point(744, 52);
      this.label7.Name = "label7";
      this.label7.Size = new Size(443, 20);
      this.label7.TabIndex = 304;
      this.label7.Text = "Information Needed for Bank Reconcilation Report - RM2080.rpt";
      // 
      // frmBankReconcilationNew
      // 
      this.AutoScaleMode = AutoScaleMode.None;
      this.ClientSize = new Size(1297, 684);
      this.Controls.Add((System.Windows.Forms.Control) this.label7);
      this.Controls.Add((System.Windows.Forms.Control) this.lblShow2);
      this.Controls.Add((System.Windows.Forms.Control) this.DockingTabBankReconcilation);
      this.Controls.Add((System.Windows.Forms.Control) this.lblShow);
      this.FormBorderStyle = FormBorderStyle.FixedSingle;
      this.MaximizeBox = false;
      this.MinimizeBox = false;
      this.Name = "frmBankReconcilationNew";
      this.ShowIcon = false;
      this.StartPosition = FormStartPosition.CenterScreen;
      this.Text = "frmBankReconcilationNew";
      ((ISupportInitialize) this.grdBankReconcilationDebits).EndInit();
      this.tabDepositsAndCredits.ResumeLayout(false);
      ((ISupportInitialize) this.lblAccountInfo1).EndInit();
      this.tabFinalPage.ResumeLayout(false);
      this.tabFinalPage.PerformLayout();
      ((ISupportInitialize) this.txtTotalDepositFromBank).EndInit();
      ((ISupportInitialize) this.txtTotalChecksFromBank).EndInit();
      ((ISupportInitialize) this.txtCOABalanceFromBank).EndInit();
      ((ISupportInitialize) this.lblAccountInfo4).EndInit();
      ((ISupportInitialize) this.txtDifference).EndInit();
      ((ISupportInitialize) this.txtTotalDeposit).EndInit();
      ((ISupportInitialize) this.txtTotalChecks).EndInit();
      ((ISupportInitialize) this.txtCOABalance).EndInit();
      ((ISupportInitialize) this.panelCOA).EndInit();
      ((ISupportInitialize) this.txtMinusChecksNotCleared).EndInit();
      ((ISupportInitialize) this.txtPlusDepositsNotCleared).EndInit();
      ((ISupportInitialize) this.txtBankStatementBalances).EndInit();
      ((ISupportInitialize) this.txtAdjustedBankBalances).EndInit();
      ((ISupportInitialize) this.txtMinusChargesNotPosted).EndInit();
      ((ISupportInitialize) this.txtPlusDepositsNotPosted).EndInit();
      ((ISupportInitialize) this.txtCheckbookBalance).EndInit();
      ((ISupportInitialize) this.txtAdjustedCheckbookBalance).EndInit();
      ((ISupportInitialize) this.c1InputPanel3).EndInit();
      ((ISupportInitialize) this.inputPanelPage3).EndInit();
      this.tabOtherChargesAndDeposits.ResumeLayout(false);
      ((ISupportInitialize) this.lblAccountInfo3).EndInit();
      ((ISupportInitialize) this.txtBankBalance).EndInit();
      ((ISupportInitialize) this.txtDepositAmount).EndInit();
      ((ISupportInitialize) this.txtChargeAmount).EndInit();
      ((ISupportInitialize) this.DockingTabBankReconcilation).EndInit();
      this.DockingTabBankReconcilation.ResumeLayout(false);
      this.tabChecksAndChargers.ResumeLayout(false);
      ((ISupportInitialize) this.lblAccountInfo2).EndInit();
      ((ISupportInitialize) this.grdBankReconcilationCredits).EndInit();
      this.ResumeLayout(false);
    }
  }
}
