namespace WindowsApplication_AP.Presentation_Layer
{
    partial class frmAddNewAccount
    {
        #region Windows Form Designer generated code

        /// <summary>
        /// Creates the controls the other pieces of this form declare: the account information tab
        /// (with the sub-header panel), the end-of-month balances tab and the monthly budget tab.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.dockTabAddNewAccount = new C1.Win.C1Command.C1DockingTab();
            this.tabAccountInformation = new C1.Win.C1Command.C1DockingTabPage();
            this.tabEndOfMonthBalances = new C1.Win.C1Command.C1DockingTabPage();
            this.tabMonthlyBudgetBalances = new C1.Win.C1Command.C1DockingTabPage();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.txtAccountID = new C1.Win.C1Input.C1TextBox();
            this.txtAccountName = new C1.Win.C1Input.C1TextBox();
            this.cmbType = new C1.Win.C1List.C1Combo();
            this.cmbCashFlowType = new C1.Win.C1List.C1Combo();
            this.cmbConsolThru = new C1.Win.C1List.C1Combo();
            this.panelSubheader = new System.Windows.Forms.Panel();
            this.lblSubHeaderSetup = new System.Windows.Forms.Label();
            this.lblSHAcctNumber = new System.Windows.Forms.Label();
            this.txtSHAcctNumber = new C1.Win.C1Input.C1TextBox();
            this.lblSHAcctName = new System.Windows.Forms.Label();
            this.txtSHAcctName = new C1.Win.C1Input.C1TextBox();
            this.lblSTAcctNumber = new System.Windows.Forms.Label();
            this.txtSTAcctNumber = new C1.Win.C1Input.C1TextBox();
            this.lblSTAcctName = new System.Windows.Forms.Label();
            this.txtSTAcctName = new C1.Win.C1Input.C1TextBox();
            this.lblPleaseEnter = new System.Windows.Forms.Label();
            this.btnCloseSubHeader = new C1.Win.C1Input.C1Button();
            this.lblAccountEndOfMonth = new System.Windows.Forms.Label();
            this.lblActNum = new System.Windows.Forms.Label();
            this.lblAcctNum = new System.Windows.Forms.Label();
            this.lblAcctName = new System.Windows.Forms.Label();
            this.pnlSelectYearEndOfMonth = new System.Windows.Forms.Panel();
            this.lblSelectYearEndOfMonth = new System.Windows.Forms.Label();
            this.lblYearEndOfMonth = new System.Windows.Forms.Label();
            this.cmbYearsEndOfMonth = new C1.Win.C1List.C1Combo();
            this.lblDeptEndOfMonth = new System.Windows.Forms.Label();
            this.cmbDeptEndOfMonth = new C1.Win.C1List.C1Combo();
            this.lblYearEnd = new System.Windows.Forms.Label();
            this.grdMonthsEndOfMonth = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdBalancesEndOfMonth = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblBalancesEndOfMonth = new System.Windows.Forms.Label();
            this.lblFiscal = new System.Windows.Forms.Label();
            this.lblShowCurrentDate = new System.Windows.Forms.Label();
            this.panel4 = new System.Windows.Forms.Panel();
            this.lblSelectYearMonthlyBudget = new System.Windows.Forms.Label();
            this.lblYearMonthlyBudget = new System.Windows.Forms.Label();
            this.cmbYearsMonthlyBudget = new C1.Win.C1List.C1Combo();
            this.lblDeptMonthlyBudget = new System.Windows.Forms.Label();
            this.cmbDeptMonthlyBudget = new C1.Win.C1List.C1Combo();
            this.lblBAcctNum = new System.Windows.Forms.Label();
            this.lblBAcctName = new System.Windows.Forms.Label();
            this.grdMonthsMonthlyBudget = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.grdBalancesMonthlyBudget = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.lblBalancesMonthlyBudget = new System.Windows.Forms.Label();
            this.btnOK = new C1.Win.C1Input.C1Button();
            this.btnClose = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.dockTabAddNewAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountID)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashFlowType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbConsolThru)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSHAcctNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSHAcctName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSTAcctNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSTAcctName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYearsEndOfMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDeptEndOfMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdMonthsEndOfMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBalancesEndOfMonth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYearsMonthlyBudget)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDeptMonthlyBudget)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdMonthsMonthlyBudget)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBalancesMonthlyBudget)).BeginInit();
            this.dockTabAddNewAccount.SuspendLayout();
            this.tabAccountInformation.SuspendLayout();
            this.tabEndOfMonthBalances.SuspendLayout();
            this.tabMonthlyBudgetBalances.SuspendLayout();
            this.panelSubheader.SuspendLayout();
            this.pnlSelectYearEndOfMonth.SuspendLayout();
            this.panel4.SuspendLayout();
            this.SuspendLayout();
            // 
            // dockTabAddNewAccount
            // 
            this.dockTabAddNewAccount.Controls.Add(this.tabAccountInformation);
            this.dockTabAddNewAccount.Controls.Add(this.tabEndOfMonthBalances);
            this.dockTabAddNewAccount.Controls.Add(this.tabMonthlyBudgetBalances);
            this.dockTabAddNewAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.dockTabAddNewAccount.Location = new System.Drawing.Point(12, 12);
            this.dockTabAddNewAccount.Name = "dockTabAddNewAccount";
            this.dockTabAddNewAccount.Size = new System.Drawing.Size(600, 390);
            this.dockTabAddNewAccount.TabIndex = 0;
            this.dockTabAddNewAccount.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007;
            // 
            // tabAccountInformation
            // 
            this.tabAccountInformation.Controls.Add(this.label1);
            this.tabAccountInformation.Controls.Add(this.txtAccountID);
            this.tabAccountInformation.Controls.Add(this.label2);
            this.tabAccountInformation.Controls.Add(this.txtAccountName);
            this.tabAccountInformation.Controls.Add(this.label3);
            this.tabAccountInformation.Controls.Add(this.cmbType);
            this.tabAccountInformation.Controls.Add(this.label4);
            this.tabAccountInformation.Controls.Add(this.cmbCashFlowType);
            this.tabAccountInformation.Controls.Add(this.label5);
            this.tabAccountInformation.Controls.Add(this.cmbConsolThru);
            this.tabAccountInformation.Controls.Add(this.panelSubheader);
            this.tabAccountInformation.Name = "tabAccountInformation";
            this.tabAccountInformation.Size = new System.Drawing.Size(598, 364);
            this.tabAccountInformation.TabIndex = 0;
            this.tabAccountInformation.Text = "Account Information";
            this.tabAccountInformation.Enter += new System.EventHandler(this.tabAccountInformation_Enter);
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(20, 24);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(150, 20);
            this.label1.Text = "Account Number:";
            // 
            // txtAccountID
            // 
            this.txtAccountID.Location = new System.Drawing.Point(180, 22);
            this.txtAccountID.Name = "txtAccountID";
            this.txtAccountID.Size = new System.Drawing.Size(120, 20);
            this.txtAccountID.TabIndex = 1;
            this.txtAccountID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAccountID_KeyPress);
            this.txtAccountID.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAccountID.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(20, 54);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(150, 20);
            this.label2.Text = "Account Name:";
            // 
            // txtAccountName
            // 
            this.txtAccountName.Location = new System.Drawing.Point(180, 52);
            this.txtAccountName.Name = "txtAccountName";
            this.txtAccountName.Size = new System.Drawing.Size(300, 20);
            this.txtAccountName.TabIndex = 2;
            this.txtAccountName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAccountName_KeyPress);
            this.txtAccountName.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.txtAccountName.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(20, 84);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(150, 20);
            this.label3.Text = "Type:";
            // 
            // cmbType
            // 
            this.cmbType.Location = new System.Drawing.Point(180, 82);
            this.cmbType.Name = "cmbType";
            this.cmbType.Size = new System.Drawing.Size(160, 20);
            this.cmbType.TabIndex = 3;
            this.cmbType.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbType_KeyPress);
            this.cmbType.SelectionChangeCommitted += new System.EventHandler(this.cmbType_SelectionChangeCommitted);
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(20, 114);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(150, 20);
            this.label4.Text = "Cash Flow Type:";
            // 
            // cmbCashFlowType
            // 
            this.cmbCashFlowType.Location = new System.Drawing.Point(180, 112);
            this.cmbCashFlowType.Name = "cmbCashFlowType";
            this.cmbCashFlowType.Size = new System.Drawing.Size(160, 20);
            this.cmbCashFlowType.TabIndex = 4;
            this.cmbCashFlowType.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashFlowType_KeyPress);
            this.cmbCashFlowType.SelectionChangeCommitted += new System.EventHandler(this.cmbCashFlowType_SelectionChangeCommitted);
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(20, 144);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(150, 20);
            this.label5.Text = "Consolidate Thru:";
            // 
            // cmbConsolThru
            // 
            this.cmbConsolThru.Location = new System.Drawing.Point(180, 142);
            this.cmbConsolThru.Name = "cmbConsolThru";
            this.cmbConsolThru.Size = new System.Drawing.Size(300, 20);
            this.cmbConsolThru.TabIndex = 5;
            this.cmbConsolThru.Click += new System.EventHandler(this.cmbConsolThru_Click);
            this.cmbConsolThru.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbConsolThru_KeyPress);
            this.cmbConsolThru.SelectionChangeCommitted += new System.EventHandler(this.cmbConsolThru_SelectionChangeCommitted);
            // 
            // panelSubheader
            // 
            this.panelSubheader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.panelSubheader.Controls.Add(this.lblSubHeaderSetup);
            this.panelSubheader.Controls.Add(this.lblSHAcctNumber);
            this.panelSubheader.Controls.Add(this.txtSHAcctNumber);
            this.panelSubheader.Controls.Add(this.lblSHAcctName);
            this.panelSubheader.Controls.Add(this.txtSHAcctName);
            this.panelSubheader.Controls.Add(this.lblSTAcctNumber);
            this.panelSubheader.Controls.Add(this.txtSTAcctNumber);
            this.panelSubheader.Controls.Add(this.lblSTAcctName);
            this.panelSubheader.Controls.Add(this.txtSTAcctName);
            this.panelSubheader.Controls.Add(this.lblPleaseEnter);
            this.panelSubheader.Controls.Add(this.btnCloseSubHeader);
            this.panelSubheader.Location = new System.Drawing.Point(20, 180);
            this.panelSubheader.Name = "panelSubheader";
            this.panelSubheader.Size = new System.Drawing.Size(560, 170);
            this.panelSubheader.TabIndex = 6;
            this.panelSubheader.Visible = false;
            // 
            // lblSubHeaderSetup
            // 
            this.lblSubHeaderSetup.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold);
            this.lblSubHeaderSetup.Location = new System.Drawing.Point(8, 6);
            this.lblSubHeaderSetup.Name = "lblSubHeaderSetup";
            this.lblSubHeaderSetup.Size = new System.Drawing.Size(300, 20);
            this.lblSubHeaderSetup.Text = "Sub-Header Setup";
            // 
            // lblSHAcctNumber
            // 
            this.lblSHAcctNumber.Location = new System.Drawing.Point(8, 34);
            this.lblSHAcctNumber.Name = "lblSHAcctNumber";
            this.lblSHAcctNumber.Size = new System.Drawing.Size(150, 20);
            this.lblSHAcctNumber.Text = "Sub-Header Number:";
            // 
            // txtSHAcctNumber
            // 
            this.txtSHAcctNumber.Location = new System.Drawing.Point(160, 32);
            this.txtSHAcctNumber.Name = "txtSHAcctNumber";
            this.txtSHAcctNumber.Size = new System.Drawing.Size(100, 20);
            this.txtSHAcctNumber.TabIndex = 1;
            this.txtSHAcctNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtSHAcctNumber_KeyPress);
            // 
            // lblSHAcctName
            // 
            this.lblSHAcctName.Location = new System.Drawing.Point(270, 34);
            this.lblSHAcctName.Name = "lblSHAcctName";
            this.lblSHAcctName.Size = new System.Drawing.Size(50, 20);
            this.lblSHAcctName.Text = "Name:";
            // 
            // txtSHAcctName
            // 
            this.txtSHAcctName.Location = new System.Drawing.Point(320, 32);
            this.txtSHAcctName.Name = "txtSHAcctName";
            this.txtSHAcctName.Size = new System.Drawing.Size(220, 20);
            this.txtSHAcctName.TabIndex = 2;
            this.txtSHAcctName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtSHAcctName_KeyPress);
            // 
            // lblSTAcctNumber
            // 
            this.lblSTAcctNumber.Location = new System.Drawing.Point(8, 64);
            this.lblSTAcctNumber.Name = "lblSTAcctNumber";
            this.lblSTAcctNumber.Size = new System.Drawing.Size(150, 20);
            this.lblSTAcctNumber.Text = "Sub-Total Number:";
            // 
            // txtSTAcctNumber
            // 
            this.txtSTAcctNumber.Location = new System.Drawing.Point(160, 62);
            this.txtSTAcctNumber.Name = "txtSTAcctNumber";
            this.txtSTAcctNumber.Size = new System.Drawing.Size(100, 20);
            this.txtSTAcctNumber.TabIndex = 3;
            this.txtSTAcctNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtSTAcctNumber_KeyPress);
            // 
            // lblSTAcctName
            // 
            this.lblSTAcctName.Location = new System.Drawing.Point(270, 64);
            this.lblSTAcctName.Name = "lblSTAcctName";
            this.lblSTAcctName.Size = new System.Drawing.Size(50, 20);
            this.lblSTAcctName.Text = "Name:";
            // 
            // txtSTAcctName
            // 
            this.txtSTAcctName.Location = new System.Drawing.Point(320, 62);
            this.txtSTAcctName.Name = "txtSTAcctName";
            this.txtSTAcctName.Size = new System.Drawing.Size(220, 20);
            this.txtSTAcctName.TabIndex = 4;
            this.txtSTAcctName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtSTAcctName_KeyPress);
            // 
            // lblPleaseEnter
            // 
            this.lblPleaseEnter.Location = new System.Drawing.Point(8, 96);
            this.lblPleaseEnter.Name = "lblPleaseEnter";
            this.lblPleaseEnter.Size = new System.Drawing.Size(540, 34);
            // 
            // btnCloseSubHeader
            // 
            this.btnCloseSubHeader.Location = new System.Drawing.Point(460, 134);
            this.btnCloseSubHeader.Name = "btnCloseSubHeader";
            this.btnCloseSubHeader.Size = new System.Drawing.Size(80, 26);
            this.btnCloseSubHeader.TabIndex = 5;
            this.btnCloseSubHeader.Text = "Close";
            this.btnCloseSubHeader.Click += new System.EventHandler(this.btnCloseSubHeader_Click);
            // 
            // tabEndOfMonthBalances
            // 
            this.tabEndOfMonthBalances.Controls.Add(this.lblAccountEndOfMonth);
            this.tabEndOfMonthBalances.Controls.Add(this.lblActNum);
            this.tabEndOfMonthBalances.Controls.Add(this.lblAcctNum);
            this.tabEndOfMonthBalances.Controls.Add(this.lblAcctName);
            this.tabEndOfMonthBalances.Controls.Add(this.pnlSelectYearEndOfMonth);
            this.tabEndOfMonthBalances.Controls.Add(this.lblYearEnd);
            this.tabEndOfMonthBalances.Controls.Add(this.lblBalancesEndOfMonth);
            this.tabEndOfMonthBalances.Controls.Add(this.grdMonthsEndOfMonth);
            this.tabEndOfMonthBalances.Controls.Add(this.grdBalancesEndOfMonth);
            this.tabEndOfMonthBalances.Controls.Add(this.lblFiscal);
            this.tabEndOfMonthBalances.Controls.Add(this.lblShowCurrentDate);
            this.tabEndOfMonthBalances.Name = "tabEndOfMonthBalances";
            this.tabEndOfMonthBalances.Size = new System.Drawing.Size(598, 364);
            this.tabEndOfMonthBalances.TabIndex = 1;
            this.tabEndOfMonthBalances.Text = "End of Month Balances";
            this.tabEndOfMonthBalances.Enter += new System.EventHandler(this.tabEndOfMonthBalances_Enter);
            // 
            // lblAccountEndOfMonth
            // 
            this.lblAccountEndOfMonth.Location = new System.Drawing.Point(12, 10);
            this.lblAccountEndOfMonth.Name = "lblAccountEndOfMonth";
            this.lblAccountEndOfMonth.Size = new System.Drawing.Size(70, 20);
            this.lblAccountEndOfMonth.Text = "Account:";
            // 
            // lblActNum
            // 
            this.lblActNum.Location = new System.Drawing.Point(12, 30);
            this.lblActNum.Name = "lblActNum";
            this.lblActNum.Size = new System.Drawing.Size(70, 20);
            this.lblActNum.Text = "Number:";
            // 
            // lblAcctNum
            // 
            this.lblAcctNum.Location = new System.Drawing.Point(90, 30);
            this.lblAcctNum.Name = "lblAcctNum";
            this.lblAcctNum.Size = new System.Drawing.Size(90, 20);
            // 
            // lblAcctName
            // 
            this.lblAcctName.Location = new System.Drawing.Point(190, 30);
            this.lblAcctName.Name = "lblAcctName";
            this.lblAcctName.Size = new System.Drawing.Size(390, 20);
            // 
            // pnlSelectYearEndOfMonth
            // 
            this.pnlSelectYearEndOfMonth.Controls.Add(this.lblSelectYearEndOfMonth);
            this.pnlSelectYearEndOfMonth.Controls.Add(this.lblYearEndOfMonth);
            this.pnlSelectYearEndOfMonth.Controls.Add(this.cmbYearsEndOfMonth);
            this.pnlSelectYearEndOfMonth.Controls.Add(this.lblDeptEndOfMonth);
            this.pnlSelectYearEndOfMonth.Controls.Add(this.cmbDeptEndOfMonth);
            this.pnlSelectYearEndOfMonth.Location = new System.Drawing.Point(12, 56);
            this.pnlSelectYearEndOfMonth.Name = "pnlSelectYearEndOfMonth";
            this.pnlSelectYearEndOfMonth.Size = new System.Drawing.Size(570, 54);
            // 
            // lblSelectYearEndOfMonth
            // 
            this.lblSelectYearEndOfMonth.Location = new System.Drawing.Point(0, 2);
            this.lblSelectYearEndOfMonth.Name = "lblSelectYearEndOfMonth";
            this.lblSelectYearEndOfMonth.Size = new System.Drawing.Size(400, 20);
            this.lblSelectYearEndOfMonth.Text = "Select the fiscal year and the department:";
            // 
            // lblYearEndOfMonth
            // 
            this.lblYearEndOfMonth.Location = new System.Drawing.Point(0, 28);
            this.lblYearEndOfMonth.Name = "lblYearEndOfMonth";
            this.lblYearEndOfMonth.Size = new System.Drawing.Size(40, 20);
            this.lblYearEndOfMonth.Text = "Year:";
            // 
            // cmbYearsEndOfMonth
            // 
            this.cmbYearsEndOfMonth.Location = new System.Drawing.Point(44, 26);
            this.cmbYearsEndOfMonth.Name = "cmbYearsEndOfMonth";
            this.cmbYearsEndOfMonth.Size = new System.Drawing.Size(90, 20);
            this.cmbYearsEndOfMonth.TabIndex = 1;
            this.cmbYearsEndOfMonth.SelectionChangeCommitted += new System.EventHandler(this.cmbYearsEndOfMonth_SelectionChangeCommitted);
            // 
            // lblDeptEndOfMonth
            // 
            this.lblDeptEndOfMonth.Location = new System.Drawing.Point(150, 28);
            this.lblDeptEndOfMonth.Name = "lblDeptEndOfMonth";
            this.lblDeptEndOfMonth.Size = new System.Drawing.Size(80, 20);
            this.lblDeptEndOfMonth.Text = "Department:";
            // 
            // cmbDeptEndOfMonth
            // 
            this.cmbDeptEndOfMonth.Location = new System.Drawing.Point(234, 26);
            this.cmbDeptEndOfMonth.Name = "cmbDeptEndOfMonth";
            this.cmbDeptEndOfMonth.Size = new System.Drawing.Size(220, 20);
            this.cmbDeptEndOfMonth.TabIndex = 2;
            this.cmbDeptEndOfMonth.SelectionChangeCommitted += new System.EventHandler(this.cmbDeptEndOfMonth_SelectionChangeCommitted);
            // 
            // lblYearEnd
            // 
            this.lblYearEnd.Location = new System.Drawing.Point(12, 112);
            this.lblYearEnd.Name = "lblYearEnd";
            this.lblYearEnd.Size = new System.Drawing.Size(140, 20);
            this.lblYearEnd.Text = "Month";
            // 
            // lblBalancesEndOfMonth
            // 
            this.lblBalancesEndOfMonth.Location = new System.Drawing.Point(160, 112);
            this.lblBalancesEndOfMonth.Name = "lblBalancesEndOfMonth";
            this.lblBalancesEndOfMonth.Size = new System.Drawing.Size(140, 20);
            this.lblBalancesEndOfMonth.Text = "Balance";
            // 
            // grdMonthsEndOfMonth
            // 
            this.grdMonthsEndOfMonth.AllowEditing = false;
            this.grdMonthsEndOfMonth.ColumnInfo = "1,0,0,0,0,140,Columns:0{Name:\"Months\";Caption:\"Months\";}";
            this.grdMonthsEndOfMonth.Location = new System.Drawing.Point(12, 134);
            this.grdMonthsEndOfMonth.Name = "grdMonthsEndOfMonth";
            this.grdMonthsEndOfMonth.Rows.Count = 13;
            this.grdMonthsEndOfMonth.Rows.Fixed = 0;
            this.grdMonthsEndOfMonth.Size = new System.Drawing.Size(144, 222);
            this.grdMonthsEndOfMonth.TabIndex = 3;
            // 
            // grdBalancesEndOfMonth
            // 
            this.grdBalancesEndOfMonth.AllowEditing = false;
            this.grdBalancesEndOfMonth.ColumnInfo = "2,0,0,0,0,140,Columns:0{Name:\"Months\";Visible:False;}\t1{Name:\"MonthEnd\";Caption:\"Balance\";DataType:System.Decimal;Format:\"N2\";TextAlign:RightCenter;}";
            this.grdBalancesEndOfMonth.Location = new System.Drawing.Point(160, 134);
            this.grdBalancesEndOfMonth.Name = "grdBalancesEndOfMonth";
            this.grdBalancesEndOfMonth.Rows.Count = 13;
            this.grdBalancesEndOfMonth.Rows.Fixed = 0;
            this.grdBalancesEndOfMonth.Size = new System.Drawing.Size(144, 222);
            this.grdBalancesEndOfMonth.TabIndex = 4;
            // 
            // lblFiscal
            // 
            this.lblFiscal.Location = new System.Drawing.Point(320, 134);
            this.lblFiscal.Name = "lblFiscal";
            this.lblFiscal.Size = new System.Drawing.Size(260, 60);
            this.lblFiscal.Visible = false;
            // 
            // lblShowCurrentDate
            // 
            this.lblShowCurrentDate.Location = new System.Drawing.Point(320, 200);
            this.lblShowCurrentDate.Name = "lblShowCurrentDate";
            this.lblShowCurrentDate.Size = new System.Drawing.Size(260, 20);
            this.lblShowCurrentDate.Text = "Balances up to today";
            // 
            // tabMonthlyBudgetBalances
            // 
            this.tabMonthlyBudgetBalances.Controls.Add(this.panel4);
            this.tabMonthlyBudgetBalances.Controls.Add(this.lblBAcctNum);
            this.tabMonthlyBudgetBalances.Controls.Add(this.lblBAcctName);
            this.tabMonthlyBudgetBalances.Controls.Add(this.lblBalancesMonthlyBudget);
            this.tabMonthlyBudgetBalances.Controls.Add(this.grdMonthsMonthlyBudget);
            this.tabMonthlyBudgetBalances.Controls.Add(this.grdBalancesMonthlyBudget);
            this.tabMonthlyBudgetBalances.Name = "tabMonthlyBudgetBalances";
            this.tabMonthlyBudgetBalances.Size = new System.Drawing.Size(598, 364);
            this.tabMonthlyBudgetBalances.TabIndex = 2;
            this.tabMonthlyBudgetBalances.Text = "Monthly Budget";
            this.tabMonthlyBudgetBalances.Enter += new System.EventHandler(this.tabMonthlyBudgetBalances_Enter);
            // 
            // panel4
            // 
            this.panel4.Controls.Add(this.lblSelectYearMonthlyBudget);
            this.panel4.Controls.Add(this.lblYearMonthlyBudget);
            this.panel4.Controls.Add(this.cmbYearsMonthlyBudget);
            this.panel4.Controls.Add(this.lblDeptMonthlyBudget);
            this.panel4.Controls.Add(this.cmbDeptMonthlyBudget);
            this.panel4.Location = new System.Drawing.Point(12, 56);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(570, 54);
            // 
            // lblSelectYearMonthlyBudget
            // 
            this.lblSelectYearMonthlyBudget.Location = new System.Drawing.Point(0, 2);
            this.lblSelectYearMonthlyBudget.Name = "lblSelectYearMonthlyBudget";
            this.lblSelectYearMonthlyBudget.Size = new System.Drawing.Size(400, 20);
            this.lblSelectYearMonthlyBudget.Text = "Select the year and the department:";
            // 
            // lblYearMonthlyBudget
            // 
            this.lblYearMonthlyBudget.Location = new System.Drawing.Point(0, 28);
            this.lblYearMonthlyBudget.Name = "lblYearMonthlyBudget";
            this.lblYearMonthlyBudget.Size = new System.Drawing.Size(40, 20);
            this.lblYearMonthlyBudget.Text = "Year:";
            // 
            // cmbYearsMonthlyBudget
            // 
            this.cmbYearsMonthlyBudget.Location = new System.Drawing.Point(44, 26);
            this.cmbYearsMonthlyBudget.Name = "cmbYearsMonthlyBudget";
            this.cmbYearsMonthlyBudget.Size = new System.Drawing.Size(90, 20);
            this.cmbYearsMonthlyBudget.TabIndex = 1;
            this.cmbYearsMonthlyBudget.SelectionChangeCommitted += new System.EventHandler(this.cmbYearsMonthlyBudget_SelectionChangeCommitted);
            // 
            // lblDeptMonthlyBudget
            // 
            this.lblDeptMonthlyBudget.Location = new System.Drawing.Point(150, 28);
            this.lblDeptMonthlyBudget.Name = "lblDeptMonthlyBudget";
            this.lblDeptMonthlyBudget.Size = new System.Drawing.Size(80, 20);
            this.lblDeptMonthlyBudget.Text = "Department:";
            // 
            // cmbDeptMonthlyBudget
            // 
            this.cmbDeptMonthlyBudget.Location = new System.Drawing.Point(234, 26);
            this.cmbDeptMonthlyBudget.Name = "cmbDeptMonthlyBudget";
            this.cmbDeptMonthlyBudget.Size = new System.Drawing.Size(220, 20);
            this.cmbDeptMonthlyBudget.TabIndex = 2;
            // 
            // lblBAcctNum
            // 
            this.lblBAcctNum.Location = new System.Drawing.Point(12, 30);
            this.lblBAcctNum.Name = "lblBAcctNum";
            this.lblBAcctNum.Size = new System.Drawing.Size(90, 20);
            // 
            // lblBAcctName
            // 
            this.lblBAcctName.Location = new System.Drawing.Point(110, 30);
            this.lblBAcctName.Name = "lblBAcctName";
            this.lblBAcctName.Size = new System.Drawing.Size(470, 20);
            // 
            // lblBalancesMonthlyBudget
            // 
            this.lblBalancesMonthlyBudget.Location = new System.Drawing.Point(160, 112);
            this.lblBalancesMonthlyBudget.Name = "lblBalancesMonthlyBudget";
            this.lblBalancesMonthlyBudget.Size = new System.Drawing.Size(300, 20);
            this.lblBalancesMonthlyBudget.Text = "Yearly (first line) and monthly budget";
            // 
            // grdMonthsMonthlyBudget
            // 
            this.grdMonthsMonthlyBudget.AllowEditing = false;
            this.grdMonthsMonthlyBudget.ColumnInfo = "1,0,0,0,0,140,Columns:0{Name:\"Months\";Caption:\"Months\";}";
            this.grdMonthsMonthlyBudget.Location = new System.Drawing.Point(12, 134);
            this.grdMonthsMonthlyBudget.Name = "grdMonthsMonthlyBudget";
            this.grdMonthsMonthlyBudget.Rows.Count = 13;
            this.grdMonthsMonthlyBudget.Rows.Fixed = 0;
            this.grdMonthsMonthlyBudget.Size = new System.Drawing.Size(144, 222);
            this.grdMonthsMonthlyBudget.TabIndex = 3;
            // 
            // grdBalancesMonthlyBudget
            // 
            this.grdBalancesMonthlyBudget.ColumnInfo = "4,0,0,0,0,120,Columns:0{Name:\"budgetId\";DataType:System.Int64;Visible:False;}\t1{Name:\"Months\";Caption:\"Yearly\";DataType:System.Decimal;Format:\"N2\";TextAlign:RightCenter;}\t2{Name:\"Total\";Caption:\"Monthly\";DataType:System.Decimal;Format:\"N2\";TextAlign:RightCenter;}\t3{Name:\"yearlyBudgetId\";DataType:System.Int64;Visible:False;}";
            this.grdBalancesMonthlyBudget.Location = new System.Drawing.Point(160, 134);
            this.grdBalancesMonthlyBudget.Name = "grdBalancesMonthlyBudget";
            this.grdBalancesMonthlyBudget.Rows.Count = 13;
            this.grdBalancesMonthlyBudget.Rows.Fixed = 0;
            this.grdBalancesMonthlyBudget.Size = new System.Drawing.Size(264, 222);
            this.grdBalancesMonthlyBudget.TabIndex = 4;
            this.grdBalancesMonthlyBudget.EnterCell += new System.EventHandler(this.gridCellColorBackground_EnterCell);
            this.grdBalancesMonthlyBudget.LeaveCell += new System.EventHandler(this.gridCellColorBackground_LeaveCell);
            // 
            // btnOK
            // 
            this.btnOK.Location = new System.Drawing.Point(412, 410);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(96, 30);
            this.btnOK.TabIndex = 1;
            this.btnOK.Text = "OK";
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(516, 410);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(96, 30);
            this.btnClose.TabIndex = 2;
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // frmAddNewAccount
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(624, 452);
            this.Controls.Add(this.dockTabAddNewAccount);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.btnClose);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmAddNewAccount";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Add New Account";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmAddNewAccount_FormClosing);
            this.Enter += new System.EventHandler(this.frmAddNewAccount_Enter);
            ((System.ComponentModel.ISupportInitialize)(this.dockTabAddNewAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountID)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashFlowType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbConsolThru)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSHAcctNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSHAcctName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSTAcctNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSTAcctName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYearsEndOfMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDeptEndOfMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdMonthsEndOfMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBalancesEndOfMonth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbYearsMonthlyBudget)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDeptMonthlyBudget)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdMonthsMonthlyBudget)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grdBalancesMonthlyBudget)).EndInit();
            this.panelSubheader.ResumeLayout(false);
            this.pnlSelectYearEndOfMonth.ResumeLayout(false);
            this.panel4.ResumeLayout(false);
            this.tabAccountInformation.ResumeLayout(false);
            this.tabEndOfMonthBalances.ResumeLayout(false);
            this.tabMonthlyBudgetBalances.ResumeLayout(false);
            this.dockTabAddNewAccount.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        #endregion
    }
}
