/*
 * Main ribbon window of the accounts payable module. The parameterized constructor stores the
 * caller's company, connection and style settings in APGlobalVariables, creates the APController,
 * writes default AP setup and system-info records when none exist, and shows the business name in
 * the status bar. Each ribbon handler then opens a child form that takes the same global visual
 * style. Handlers that need accounting data first ask the controller whether a chart of accounts
 * exists; check writing and posting to GL also call VerifyAPSetup, whose two flag fields must be
 * refreshed just before they are read. Some forms are limited to one open instance by looking them
 * up by name in Application.OpenForms.
 */
using System;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using WindowsApplication_AP.Presentation_Layer;

namespace WindowsApplication_AP
{
    public partial class frmAPMain : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Shared data access for every handler. It is assigned only in the parameterized
        /// constructor, and only when the version check passes; the parameterless constructor
        /// leaves it null.
        /// </summary>
        APController apc;
        string apAccountName = string.Empty;
        /// <summary>
        /// Set by VerifyAPSetup and read right after it by the check-writing and post-to-GL
        /// handlers. It is only meaningful straight after that call, because the AP setup can
        /// change in between.
        /// </summary>
        bool accountsPayableExists = false;
        /// <summary>
        /// True when the AP setup has at least one posting type, either cash or accrual. It is
        /// refreshed together with accountsPayableExists.
        /// </summary>
        bool postingTypeExists = false;

        /// <summary>
        /// Builds only the designer controls. No controller or global settings are set up, so this
        /// path relies on frmAPMain_Load for the visual style.
        /// </summary>
        public frmAPMain()
        {
            apc = null;
            InitializeComponent();
        }

        public frmAPMain(string companyId, string connectionString, string visualStyle, string dataPath, string expirationDate, string apVersion)
        {
            apc = null;
            // InitializeComponent must run first, because VisualStyle and lblCompanyName below act
            // on controls it creates.
            InitializeComponent();
            VersionInfo versionInfo;
            // Only the major part of the OS version is kept, in a global that other code can read.
            WinVersion.GetVersion(out versionInfo);
            APGlobalVariables.osVersion = versionInfo.Major;

            // Setup runs only when the caller passes exactly the version string "2.22"; any other
            // value, including null, skips setup and closes the window.
            if (apVersion == "2.22")
            {
                // Globals are filled before the controller is built and before visualStyle is read
                // back from them on the next line.
                APGlobalVariables.setPaths(companyId, connectionString, visualStyle, dataPath, expirationDate);
                this.VisualStyle = APGlobalVariables.visualStyle;
                apc = new APController();
                // With no chart of accounts, the user may open the COA setup dialog modally.
                // Answering No, or closing that dialog, still lets construction go on to the
                // default checks below.
                if (apc.gcoaEmpty())
                {
                    DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                "\nAre you sure you want to setup a new Chart of Accounts?",
                                                "Setup Chart of Accounts",
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                    if (dres == DialogResult.Yes)
                    {
                        frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                        fsc.VisualStyle = APGlobalVariables.visualStyle;
                        fsc.ShowDialog();
                    }
                }
                // Defaults are written only when the tables are empty, so saved settings are never
                // overwritten at startup.
                if (apc.apSetupEmpty()) apSetupDefault();
                if (apc.apSysInfoEmpty()) apSysInfoDefault();
                setStatusBar();
            }
            else this.Close();
        }

        /// <summary>
        /// Fills the company label with the business name and ID, for example name "Main Store" and
        /// ID 12 gives "Main Store  (Business Id: 12)". A null result leaves the label as the
        /// designer set it, with no text.
        /// </summary>
        private void setStatusBar()
        {
            MainBusinessInfo mbi = apc.populateMainBusinessInfo();
            if (mbi != null)
                lblCompanyName.Text = mbi.businessName + "  (Business Id: " + mbi.businessID + ")";
        }

        /// <summary>
        /// Default AP options. Aging buckets are 30/60/90 days and projection buckets 10/20/30
        /// days. Both posting types are saved as false, so VerifyAPSetup reports no posting type
        /// until the user picks one in AP Setup.
        /// </summary>
        private void apSetupDefault()
        {
            APSetup equip = new APSetup();
            equip.useDiscount = false;
            equip.allowDuplicateInvoiceNumber = false;
            equip.useVendorPaymentTerms = false;
            equip.useCurrentDateForInvoiceDate = false;
            equip.cashTransaction = false;
            equip.accrualTransaction = false;
            equip.previewChecks = false;
            equip.agingInterval1 = 30;
            equip.agingInterval2 = 60;
            equip.agingInterval3 = 90;
            equip.projectionInterval1 = 10;
            equip.projectionInterval2 = 20;
            equip.projectionInterval3 = 30;
            apc.saveAPSetup(equip);
        }

        /// <summary>
        /// Default system info covers a single day: start and end dates are both today's date.
        /// </summary>
        private void apSysInfoDefault()
        {
            APSysInfo asi = new APSysInfo();
            asi.startDate = DateTime.Today;
            asi.endDate = DateTime.Today;
            apc.saveAPSysInfo(asi);
        }

        /// <summary>
        /// Shows a modal prompt. OK returns its test value, Cancel closes this main window and
        /// returns an empty string, and any other result just returns an empty string.
        /// </summary>
        public string forTestingOnly()
        {
            frmTestingOnly fto = new frmTestingOnly();
            fto.ShowDialog();
            if (fto.DialogResult == DialogResult.OK)
            {
                return fto.test;
            }
            else if (fto.DialogResult == DialogResult.Cancel)
            {
                this.Close();
            }
            return string.Empty;
        }

        /// <summary>
        /// Works like forTestingOnly, but on OK it returns the company ID chosen in the import
        /// dialog.
        /// </summary>
        public string forTestingImport()
        {
            frmTestingImportAP fTIAP = new frmTestingImportAP();
            fTIAP.ShowDialog();
            if (fTIAP.DialogResult == DialogResult.OK)
            {
                return fTIAP.companyId;
            }
            else if (fTIAP.DialogResult == DialogResult.Cancel)
            {
                this.Close();
            }
            return string.Empty;
        }

        /// <summary>
        /// True when the saved AP setup has any idCoa value. Unlike VerifyAPSetup, a stored 0
        /// counts as set here.
        /// </summary>
        private bool SetAPaccounts()
        {
            APSetup equip = new APSetup();
            equip = apc.populateAPSetup();
            if (!equip.idCoa.HasValue)
                return false;
            return true;
        }

        /// <summary>
        /// Finds an open form by its Name property, or returns null when none matches. The string
        /// passed in must equal the form's Name exactly.
        /// </summary>
        private Form winformOpen(string formName)
        {
            return Application.OpenForms[formName];
        }

        /// <summary>
        /// Order of checks: refuse a second AP Entries window, then require a chart of accounts,
        /// then open the entry form without a modal dialog.
        /// </summary>
        private void btnAPEntries_Click(object sender, EventArgs e)
        {
            //only allow one open at a time as currently written
            if (winformOpen("frmAPEntries") != null)
            {
                MessageBox.Show("AP Entries is already open." +
                                "\nClose other instances first in order to open another instance.",
                                "AP Entry Action Denied!",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // When no COA exists, the handler returns whatever the user picks, so AP Entries never
            // opens in the same click as COA setup.
            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
                return;
            }
            else
            {
                frmAPEntries faa = new frmAPEntries();
                faa.VisualStyle = APGlobalVariables.visualStyle;
                faa.Show();
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Opens the system calculator.
        /// </summary>
        private void btnCalculator_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("calc.exe");
        }

        /// <summary>
        /// Reapplies the global visual style when the form loads. This is the only place the style
        /// is set when the parameterless constructor was used.
        /// </summary>
        private void frmAPMain_Load(object sender, EventArgs e)
        {
            this.VisualStyle = APGlobalVariables.visualStyle;
        }

        /// <summary>
        /// Check writing needs, in this order: no other check-writing window, a chart of accounts,
        /// at least one main checking account, then an AP account and a posting type. Each failed
        /// check except the last stops the click.
        /// </summary>
        private void btnCheckWriting_Click(object sender, EventArgs e)
        {
            //only allow one open at a time as currently written
            if (winformOpen("frmAPCheckWriting") != null)
            {
                MessageBox.Show("Check Writing is already open." +
                                "\nClose other instances first in order to open another instance.",
                                "Check Writing Action Denied!",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
                return;
            }
            else
            {
                // A missing main checking account ends the click with an error message; no setup
                // form is offered for it.
                if (apc.mainCheckingAccountsEmpty())
                {
                    MessageBox.Show("No Main Checking Accounts found. You will first need to set one or more." +
                                    "\nUnable to perform this action with a Main Account.",
                                    "Main Checking Account Action Denied!",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
                else
                {
                    // Refreshes both flag fields. The branch below reads them straight away, so
                    // this call has to stay before it.
                    VerifyAPSetup();  //verify ap account and posting types

                    if (!accountsPayableExists || !postingTypeExists)
                    {
                        // The three messages are exclusive. For example, an AP account with no
                        // posting type gives only the "Setup Post Type" message, and all three
                        // cases then open the same modal AP Setup form.
                        if (!accountsPayableExists && !postingTypeExists)
                        {
                            MessageBox.Show("You have not set an account posting information yet.\nYou will first need to setup your AP Account and Posting Type selections.",
                                            "Setup AP Account and Post Types",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                        else if (!accountsPayableExists)
                        {
                            MessageBox.Show("You have not set your AP Account yet.\nYou will first need to setup your AP Account information.",
                                            "Setup AP Account",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                        else if (!postingTypeExists)
                        {
                            MessageBox.Show("You have not set a Posting Type yet.\nYou will first need to set at least one Posting Type.",
                                            "Setup Post Type",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information);
                        }
                        frmAPSetup apSetup = new frmAPSetup();
                        apSetup.VisualStyle = APGlobalVariables.visualStyle;
                        DialogResult dr = apSetup.ShowDialog();
                        // Only a Cancel result stops here; any other result goes on to open check
                        // writing without reading the flags again.
                        if (dr == DialogResult.Cancel)
                        {
                            return;
                        }
                    }
                    frmAPCheckWriting faa = new frmAPCheckWriting();
                    faa.VisualStyle = APGlobalVariables.visualStyle;
                    faa.Show();
                }
            }
        }

        /// <summary>
        /// Report handlers like this one do no COA or single-instance check and open a non-modal
        /// options form, so several copies can be open at once.
        /// </summary>
        private void rbAgingReport_Click(object sender, EventArgs e)
        {
            frmAgingReportOptions faa = new frmAgingReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        private void rbHistoryReport_Click(object sender, EventArgs e)
        {
            frmHistoryReportOptions faa = new frmHistoryReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        private void rbCheckRegisterReport_Click(object sender, EventArgs e)
        {
            frmCheckRegisterReportOptions faa = new frmCheckRegisterReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        private void rbProjectionReport_Click(object sender, EventArgs e)
        {
            frmProjectionReportOptions faa = new frmProjectionReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        private void rbPostingToGLReport_Click(object sender, EventArgs e)
        {
            frmPostedToGLReportOptions faa = new frmPostedToGLReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        private void rbBalanceReport_Click(object sender, EventArgs e)
        {
            frmBalanceReportOptions faa = new frmBalanceReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        /// <summary>
        /// Shows an information message and opens no form.
        /// </summary>
        private void rbAsOfDateReport_Click(object sender, EventArgs e)
        {
            MessageBox.Show("We are still designing this part of report.",
                            "AP As Of Date Report Not Available",
                            MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void rbVendorHistoryReport_Click(object sender, EventArgs e)
        {
            frmVendorHistoryReportOptions faa = new frmVendorHistoryReportOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        /// <summary>
        /// Needs a chart of accounts but allows several open copies; there is no instance check
        /// here.
        /// </summary>
        private void rbCheckMaintenance_Click(object sender, EventArgs e)
        {
            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
                return;
            }
            frmAPCheckMaintenance faa = new frmAPCheckMaintenance();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        /// <summary>
        /// Both flags are cleared first, so a result from an earlier call cannot carry over.
        /// Examples: idCoa null or 0 gives no AP account; idCoa 42 with accrual on and cash off
        /// sets both flags true.
        /// </summary>
        private void VerifyAPSetup()
        {
            accountsPayableExists = false;
            postingTypeExists = false;

            APSetup equip = new APSetup();
            equip = apc.populateAPSetup();
            if (equip.idCoa.HasValue && equip.idCoa.Value != 0) accountsPayableExists = true;
            if (equip.cashTransaction || equip.accrualTransaction) postingTypeExists = true;
        }

        private void rbPostToGL_Click(object sender, EventArgs e)
        {
            // Unlike the check-writing handler, no explicit return is needed after the COA prompt,
            // because everything else sits in the else branch.
            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
            }
            else
            {
                // Same gate as check writing: the AP account and posting-type flags are refreshed
                // here and may send the user to AP Setup before posting.
                VerifyAPSetup();  //verify ap account and posting types(for selection)

                if (!accountsPayableExists || !postingTypeExists)
                {
                    if (!accountsPayableExists && !postingTypeExists)
                    {
                        MessageBox.Show("You have not set an account posting information yet.\nYou will first need to setup your AP Account and Posting Type selections.",
                                        "Setup AP Account and Post Types",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                    else if (!accountsPayableExists)
                    {
                        MessageBox.Show("You have not set your AP Account yet.\nYou will first need to setup your AP Account information.",
                                        "Setup AP Account",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                    else if (!postingTypeExists)
                    {
                        MessageBox.Show("You have not set a Posting Type yet.\nYou will first need to set at least one Posting Type.",
                                        "Setup Post Type",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                    frmAPSetup apSetup = new frmAPSetup();
                    apSetup.VisualStyle = APGlobalVariables.visualStyle;
                    DialogResult dr = apSetup.ShowDialog();
                    // A Cancel from AP Setup stops the posting form from opening; any other result
                    // lets it open.
                    if (dr == DialogResult.Cancel)
                    {
                        return;
                    }
                }
                frmAPPostToGLNew faa = new frmAPPostToGLNew();
                faa.VisualStyle = APGlobalVariables.visualStyle;
                faa.Show();
            }
        }

        /// <summary>
        /// Unposting needs only a chart of accounts; it does not check the AP account or posting
        /// types.
        /// </summary>
        private void rbUnpostGLEntries_Click(object sender, EventArgs e)
        {
            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
            }
            else
            {
                frmAPUnpostGLEntries faa = new frmAPUnpostGLEntries();
                faa.VisualStyle = APGlobalVariables.visualStyle;
                faa.Show();
            }
        }

        /// <summary>
        /// AP Setup is limited to one open instance by name, matching the modal copy opened from
        /// the check-writing and posting handlers.
        /// </summary>
        private void rbAPSetup_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmAPSetup") != null)
            {
                MessageBox.Show("AP Setup is already open." +
                                "\nClose other instances first in order to open another instance.",
                                "AP Setup Action Denied!",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
                return;
            }
            else
            {
                frmAPSetup faa = new frmAPSetup();
                faa.VisualStyle = APGlobalVariables.visualStyle;
                faa.Show();
            }
        }

        /// <summary>
        /// The Chart of Accounts window is limited to one instance. When no COA exists it offers
        /// the COA setup dialog instead of opening this window.
        /// </summary>
        private void rbManageCOA_Click(object sender, EventArgs e)
        {
            if (winformOpen("frmChartOfAccounts") != null)
            {
                MessageBox.Show("Chart of Accounts is already open." +
                                "\nClose other instances first in order to open another instance.",
                                "Chart of Accounts Action Denied!",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            if (apc.gcoaEmpty())
            {
                DialogResult dres = MessageBox.Show("No Chart of Accounts found. You will need to first setup or modify a COA." +
                                                    "\nAre you sure you want to setup a new Chart of Accounts?",
                                                    "Setup Chart of Accounts",
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (dres == DialogResult.Yes)
                {
                    frmSetupCOAOptions fsc = new frmSetupCOAOptions();
                    fsc.VisualStyle = APGlobalVariables.visualStyle;
                    fsc.ShowDialog();
                }
            }
            else
            {
                frmChartOfAccounts faa = new frmChartOfAccounts();
                faa.VisualStyle = APGlobalVariables.visualStyle;
                faa.Show();
            }
        }

        /// <summary>
        /// Opens the purge form directly, with no COA or instance check, just like the report
        /// handlers.
        /// </summary>
        private void rbPurgePayables_Click(object sender, EventArgs e)
        {
            frmAPPurgePayables faa = new frmAPPurgePayables();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        private void rbAsOfInvoice_Click(object sender, EventArgs e)
        {
            frmAsOfInvoiceOptions faa = new frmAsOfInvoiceOptions();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }

        /// <summary>
        /// Opens the database maintenance form directly and without a modal dialog. Nothing is
        /// checked first, so the click works even when there is no chart of accounts.
        /// </summary>
        private void rbDatabaseMaintenance_Click(object sender, EventArgs e)
        {
            frmAPDatabaseMaintenanceNew faa = new frmAPDatabaseMaintenanceNew();
            faa.VisualStyle = APGlobalVariables.visualStyle;
            faa.Show();
        }
    }
}
