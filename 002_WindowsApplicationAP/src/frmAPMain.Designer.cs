namespace WindowsApplication_AP
{
    partial class frmAPMain
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAPMain));
            this.ribbonTabAP = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonAPEntries = new C1.Win.C1Ribbon.RibbonGroup();
            this.btnAPEntries = new C1.Win.C1Ribbon.RibbonButton();
            this.btnCheckWriting = new C1.Win.C1Ribbon.RibbonButton();
            this.rmAPActivities = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbPostToGL = new C1.Win.C1Ribbon.RibbonButton();
            this.rbUnpostGLEntries = new C1.Win.C1Ribbon.RibbonButton();
            this.rbCheckMaintenance = new C1.Win.C1Ribbon.RibbonButton();
            this.rbPurgePayables = new C1.Win.C1Ribbon.RibbonButton();
            this.rbDatabaseMaintenance = new C1.Win.C1Ribbon.RibbonButton();
            this.rmReport = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbAgingReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbProjectionReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbCheckRegisterReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbHistoryReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbPostingToGLReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbAsOfInvoice = new C1.Win.C1Ribbon.RibbonButton();
            this.rbVendorHistoryReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rbBalanceReport = new C1.Win.C1Ribbon.RibbonButton();
            this.rmSetup = new C1.Win.C1Ribbon.RibbonMenu();
            this.rbAPSetup = new C1.Win.C1Ribbon.RibbonButton();
            this.rbManageCOA = new C1.Win.C1Ribbon.RibbonButton();
            this.btnCalculator = new C1.Win.C1Ribbon.RibbonButton();
            this.btnExit = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonConfigToolBar1 = new C1.Win.C1Ribbon.RibbonConfigToolBar();
            this.ribbonApplicationMenu1 = new C1.Win.C1Ribbon.RibbonApplicationMenu();
            this.ribbonQat1 = new C1.Win.C1Ribbon.RibbonQat();
            this.ribbonAP = new C1.Win.C1Ribbon.C1Ribbon();
            this.c1StatusBar1 = new C1.Win.C1Ribbon.C1StatusBar();
            this.lbSelected = new C1.Win.C1Ribbon.RibbonLabel();
            this.lblCompanyName = new C1.Win.C1Ribbon.RibbonLabel();
            ((System.ComponentModel.ISupportInitialize)(this.ribbonAP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1StatusBar1)).BeginInit();
            this.SuspendLayout();
            // 
            // ribbonTabAP
            // 
            this.ribbonTabAP.Groups.Add(this.ribbonAPEntries);
            this.ribbonTabAP.Name = "ribbonTabAP";
            this.ribbonTabAP.Text = "Accounts Payable";
            // 
            // ribbonAPEntries
            // 
            this.ribbonAPEntries.Items.Add(this.btnAPEntries);
            this.ribbonAPEntries.Items.Add(this.btnCheckWriting);
            this.ribbonAPEntries.Items.Add(this.rmAPActivities);
            this.ribbonAPEntries.Items.Add(this.rmReport);
            this.ribbonAPEntries.Items.Add(this.rmSetup);
            this.ribbonAPEntries.Items.Add(this.btnCalculator);
            this.ribbonAPEntries.Items.Add(this.btnExit);
            this.ribbonAPEntries.Name = "ribbonAPEntries";
            // 
            // btnAPEntries
            // 
            this.btnAPEntries.LargeImage = ((System.Drawing.Image)(resources.GetObject("btnAPEntries.LargeImage")));
            this.btnAPEntries.Name = "btnAPEntries";
            this.btnAPEntries.Text = "AP Entries";
            this.btnAPEntries.Click += new System.EventHandler(this.btnAPEntries_Click);
            // 
            // btnCheckWriting
            // 
            this.btnCheckWriting.LargeImage = global::WindowsApplication_AP.Properties.Resources.Check_Book;
            this.btnCheckWriting.Name = "btnCheckWriting";
            this.btnCheckWriting.SmallImage = ((System.Drawing.Image)(resources.GetObject("btnCheckWriting.SmallImage")));
            this.btnCheckWriting.Text = "Write Checks";
            this.btnCheckWriting.Click += new System.EventHandler(this.btnCheckWriting_Click);
            // 
            // rmAPActivities
            // 
            this.rmAPActivities.DropDownItems.Add(this.rbPostToGL);
            this.rmAPActivities.DropDownItems.Add(this.rbUnpostGLEntries);
            this.rmAPActivities.DropDownItems.Add(this.rbCheckMaintenance);
            this.rmAPActivities.DropDownItems.Add(this.rbPurgePayables);
            this.rmAPActivities.DropDownItems.Add(this.rbDatabaseMaintenance);
            this.rmAPActivities.LargeImage = global::WindowsApplication_AP.Properties.Resources.Records_Information;
            this.rmAPActivities.Name = "rmAPActivities";
            this.rmAPActivities.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmAPActivities.SmallImage")));
            this.rmAPActivities.Text = "Activities";
            // 
            // rbPostToGL
            // 
            this.rbPostToGL.Name = "rbPostToGL";
            this.rbPostToGL.Text = "Post AP to GL";
            this.rbPostToGL.Click += new System.EventHandler(this.rbPostToGL_Click);
            // 
            // rbUnpostGLEntries
            // 
            this.rbUnpostGLEntries.Name = "rbUnpostGLEntries";
            this.rbUnpostGLEntries.Text = "Unpost AP GL Entries";
            this.rbUnpostGLEntries.Click += new System.EventHandler(this.rbUnpostGLEntries_Click);
            // 
            // rbCheckMaintenance
            // 
            this.rbCheckMaintenance.Name = "rbCheckMaintenance";
            this.rbCheckMaintenance.Text = "Check Maintenance";
            this.rbCheckMaintenance.Click += new System.EventHandler(this.rbCheckMaintenance_Click);
            // 
            // rbPurgePayables
            // 
            this.rbPurgePayables.Name = "rbPurgePayables";
            this.rbPurgePayables.Text = "Purge Closed AP";
            this.rbPurgePayables.Click += new System.EventHandler(this.rbPurgePayables_Click);
            // 
            // rbDatabaseMaintenance
            // 
            this.rbDatabaseMaintenance.Name = "rbDatabaseMaintenance";
            this.rbDatabaseMaintenance.Text = "Database Maintenance";
            this.rbDatabaseMaintenance.Click += new System.EventHandler(this.rbDatabaseMaintenance_Click);
            // 
            // rmReport
            // 
            this.rmReport.DropDownItems.Add(this.rbAgingReport);
            this.rmReport.DropDownItems.Add(this.rbProjectionReport);
            this.rmReport.DropDownItems.Add(this.rbCheckRegisterReport);
            this.rmReport.DropDownItems.Add(this.rbHistoryReport);
            this.rmReport.DropDownItems.Add(this.rbPostingToGLReport);
            this.rmReport.DropDownItems.Add(this.rbAsOfInvoice);
            this.rmReport.DropDownItems.Add(this.rbVendorHistoryReport);
            this.rmReport.DropDownItems.Add(this.rbBalanceReport);
            this.rmReport.LargeImage = global::WindowsApplication_AP.Properties.Resources.Accounting_Information;
            this.rmReport.Name = "rmReport";
            this.rmReport.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmReport.SmallImage")));
            this.rmReport.Text = "Reports";
            // 
            // rbAgingReport
            // 
            this.rbAgingReport.Name = "rbAgingReport";
            this.rbAgingReport.Text = "Aging Report";
            this.rbAgingReport.Click += new System.EventHandler(this.rbAgingReport_Click);
            // 
            // rbProjectionReport
            // 
            this.rbProjectionReport.Name = "rbProjectionReport";
            this.rbProjectionReport.Text = "Projection Report";
            this.rbProjectionReport.Click += new System.EventHandler(this.rbProjectionReport_Click);
            // 
            // rbCheckRegisterReport
            // 
            this.rbCheckRegisterReport.Name = "rbCheckRegisterReport";
            this.rbCheckRegisterReport.Text = "Check Register Report";
            this.rbCheckRegisterReport.Click += new System.EventHandler(this.rbCheckRegisterReport_Click);
            // 
            // rbHistoryReport
            // 
            this.rbHistoryReport.Name = "rbHistoryReport";
            this.rbHistoryReport.Text = "History Report";
            this.rbHistoryReport.Click += new System.EventHandler(this.rbHistoryReport_Click);
            // 
            // rbPostingToGLReport
            // 
            this.rbPostingToGLReport.Name = "rbPostingToGLReport";
            this.rbPostingToGLReport.Text = "Posted AP to GL Report";
            this.rbPostingToGLReport.Click += new System.EventHandler(this.rbPostingToGLReport_Click);
            // 
            // rbAsOfInvoice
            // 
            this.rbAsOfInvoice.Name = "rbAsOfInvoice";
            this.rbAsOfInvoice.Text = "As Of Invoice";
            this.rbAsOfInvoice.Click += new System.EventHandler(this.rbAsOfInvoice_Click);
            // 
            // rbVendorHistoryReport
            // 
            this.rbVendorHistoryReport.Name = "rbVendorHistoryReport";
            this.rbVendorHistoryReport.Text = "Vendor History Report";
            this.rbVendorHistoryReport.Click += new System.EventHandler(this.rbVendorHistoryReport_Click);
            // 
            // rbBalanceReport
            // 
            this.rbBalanceReport.Name = "rbBalanceReport";
            this.rbBalanceReport.Text = "Balance Report";
            this.rbBalanceReport.Click += new System.EventHandler(this.rbBalanceReport_Click);
            // 
            // rmSetup
            // 
            this.rmSetup.DropDownItems.Add(this.rbAPSetup);
            this.rmSetup.DropDownItems.Add(this.rbManageCOA);
            this.rmSetup.LargeImage = global::WindowsApplication_AP.Properties.Resources.Portfolio_Configuration;
            this.rmSetup.Name = "rmSetup";
            this.rmSetup.SmallImage = ((System.Drawing.Image)(resources.GetObject("rmSetup.SmallImage")));
            this.rmSetup.Text = "Setup";
            // 
            // rbAPSetup
            // 
            this.rbAPSetup.Name = "rbAPSetup";
            this.rbAPSetup.Text = "AP Options";
            this.rbAPSetup.Click += new System.EventHandler(this.rbAPSetup_Click);
            // 
            // rbManageCOA
            // 
            this.rbManageCOA.Name = "rbManageCOA";
            this.rbManageCOA.Text = "Chart of Accounts";
            this.rbManageCOA.Click += new System.EventHandler(this.rbManageCOA_Click);
            // 
            // btnCalculator
            // 
            this.btnCalculator.LargeImage = global::WindowsApplication_AP.Properties.Resources.Calculator;
            this.btnCalculator.Name = "btnCalculator";
            this.btnCalculator.SmallImage = ((System.Drawing.Image)(resources.GetObject("btnCalculator.SmallImage")));
            this.btnCalculator.Text = "Calculator";
            this.btnCalculator.Click += new System.EventHandler(this.btnCalculator_Click);
            // 
            // btnExit
            // 
            this.btnExit.LargeImage = global::WindowsApplication_AP.Properties.Resources.Red_X;
            this.btnExit.Name = "btnExit";
            this.btnExit.SmallImage = ((System.Drawing.Image)(resources.GetObject("btnExit.SmallImage")));
            this.btnExit.Text = "Exit";
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // ribbonConfigToolBar1
            // 
            this.ribbonConfigToolBar1.Name = "ribbonConfigToolBar1";
            // 
            // ribbonApplicationMenu1
            // 
            this.ribbonApplicationMenu1.LargeImage = global::WindowsApplication_AP.Properties.Resources.Payment_Modes1;
            this.ribbonApplicationMenu1.Name = "ribbonApplicationMenu1";
            // 
            // ribbonQat1
            // 
            this.ribbonQat1.Name = "ribbonQat1";
            this.ribbonQat1.Visible = false;
            // 
            // ribbonAP
            // 
            this.ribbonAP.ApplicationMenuHolder = this.ribbonApplicationMenu1;
            this.ribbonAP.ConfigToolBarHolder = this.ribbonConfigToolBar1;
            this.ribbonAP.Location = new System.Drawing.Point(0, 0);
            this.ribbonAP.Name = "ribbonAP";
            this.ribbonAP.QatHolder = this.ribbonQat1;
            this.ribbonAP.Size = new System.Drawing.Size(982, 152);
            this.ribbonAP.Tabs.Add(this.ribbonTabAP);
            // 
            // c1StatusBar1
            // 
            this.c1StatusBar1.LeftPaneItems.Add(this.lbSelected);
            this.c1StatusBar1.LeftPaneItems.Add(this.lblCompanyName);
            this.c1StatusBar1.Location = new System.Drawing.Point(0, 493);
            this.c1StatusBar1.Name = "c1StatusBar1";
            this.c1StatusBar1.Size = new System.Drawing.Size(982, 23);
            // 
            // lbSelected
            // 
            this.lbSelected.Font = new System.Drawing.Font("Tahoma", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbSelected.Name = "lbSelected";
            this.lbSelected.Text = "ACCOUNTS PAYABLE MODULE";
            // 
            // lblCompanyName
            // 
            this.lblCompanyName.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompanyName.Name = "lblCompanyName";
            // 
            // frmAPMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CaptionFont = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ClientSize = new System.Drawing.Size(982, 516);
            this.Controls.Add(this.c1StatusBar1);
            this.Controls.Add(this.ribbonAP);
            this.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Name = "frmAPMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Cymetec Accounting Plus v28 (Accounts Payable Module)";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Load += new System.EventHandler(this.frmAPMain_Load);
            ((System.ComponentModel.ISupportInitialize)(this.ribbonAP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1StatusBar1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private C1.Win.C1Ribbon.RibbonTab ribbonTabAP;
        private C1.Win.C1Ribbon.RibbonGroup ribbonAPEntries;
        private C1.Win.C1Ribbon.RibbonButton btnAPEntries;
        private C1.Win.C1Ribbon.RibbonConfigToolBar ribbonConfigToolBar1;
        private C1.Win.C1Ribbon.RibbonApplicationMenu ribbonApplicationMenu1;
        private C1.Win.C1Ribbon.RibbonQat ribbonQat1;
        private C1.Win.C1Ribbon.C1Ribbon ribbonAP;
        private C1.Win.C1Ribbon.RibbonButton btnCheckWriting;
        private C1.Win.C1Ribbon.RibbonMenu rmAPActivities;
        private C1.Win.C1Ribbon.RibbonButton rbCheckMaintenance;
        private C1.Win.C1Ribbon.RibbonButton rbPurgePayables;
        private C1.Win.C1Ribbon.RibbonButton rbDatabaseMaintenance;
        private C1.Win.C1Ribbon.RibbonMenu rmReport;
        private C1.Win.C1Ribbon.RibbonButton rbAgingReport;
        private C1.Win.C1Ribbon.RibbonButton rbProjectionReport;
        private C1.Win.C1Ribbon.RibbonButton rbCheckRegisterReport;
        private C1.Win.C1Ribbon.RibbonButton rbHistoryReport;
        private C1.Win.C1Ribbon.RibbonButton rbPostingToGLReport;
        private C1.Win.C1Ribbon.RibbonButton rbBalanceReport;
        private C1.Win.C1Ribbon.RibbonButton rbVendorHistoryReport;
        private C1.Win.C1Ribbon.RibbonButton btnCalculator;
        private C1.Win.C1Ribbon.RibbonButton btnExit;
        private C1.Win.C1Ribbon.C1StatusBar c1StatusBar1;
        private C1.Win.C1Ribbon.RibbonLabel lbSelected;
        private C1.Win.C1Ribbon.RibbonLabel lblCompanyName;
        private C1.Win.C1Ribbon.RibbonButton rbPostToGL;
        private C1.Win.C1Ribbon.RibbonButton rbUnpostGLEntries;
        private C1.Win.C1Ribbon.RibbonMenu rmSetup;
        private C1.Win.C1Ribbon.RibbonButton rbAPSetup;
        private C1.Win.C1Ribbon.RibbonButton rbManageCOA;
        private C1.Win.C1Ribbon.RibbonButton rbAsOfInvoice;


    }
}
