/*
 * Drives a two-stage Windows Forms screen that picks the company sending payroll tax files and
 * then the employers whose returns go into that file. In the first stage the user selects a
 * company in the ID or name combo. Next checks the ERO or signer fields for some report types,
 * stores them in a PreparerInfo, purges old zip files under that company's data folder and
 * switches the same form to the employer stage. In the employer stage, Add checks each employer
 * against per-report-type rules and appends it to the grid. Next then hands the transmitter ID,
 * the employer ID list, the period, the state, the report type and the preparer data to
 * frmProcessing and hides this form. Both stages share the same combos and company-detail text
 * boxes, and clearScreen blanks them between steps.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Linq;
using System.Data.Linq;

namespace TorsaVan
{
    /// <summary>
    /// The stage is shown by which panel is visible: panel1 (ERO and signer fields) in the
    /// transmitter stage, and pnlEmployer (grid with Add and Delete) in the employer stage.
    /// bPanelEmployer and lblTransmitter.Visible both track that stage, and the handlers read one
    /// or the other. Both must be switched together whenever the stage changes.
    /// </summary>
    public class frmTransmitter : Form
    {

        # region attributes

        /// <summary>
        /// Filled only by its initializer here; every lookup in this form goes through
        /// businessList1 instead.
        /// </summary>
        private List<Business> businessList = new List<Business>();
        /// <summary>
        /// Business records loaded once in the constructor. They are the source for both combos,
        /// for the ID and name lookups in ComboUtilities, and for fillTransmitter.
        /// </summary>
        private List<BusinessInfo> businessList1 = new List<BusinessInfo>();
        /// <summary>
        /// Shared helper used by both combo KeyPress handlers for type-ahead completion; the
        /// lookups create their own ComboUtilities instances.
        /// </summary>
        private ComboUtilities cbutil = new ComboUtilities();
        /// <summary>
        /// Static reference to this form, set when it closes or hides, so other forms can reach it
        /// again after the hand-off.
        /// </summary>
        public static Form frmTransmitterPtr;
        /// <summary>
        /// True while the employer stage is shown. The combo handlers test it before showing the UI
        /// account number row, and btnPrevious tests it to decide between going back a stage and
        /// closing the form.
        /// </summary>
        public bool bPanelEmployer;
        /// <summary>
        /// IDs of the listed employers, rebuilt from grid column 0 by SaveEmployerList and passed
        /// to frmProcessing.
        /// </summary>
        private List<string> lstEmpList = new List<string>();
        /// <summary>
        /// Normalized state withholding accounts of the employers added through addCA and addCADE7.
        /// checkStateEIN uses it to reject two employers that share one account, and deleteCA
        /// removes entries again.
        /// </summary>
        private List<string> lstEmpStateEIN = new List<string>();
        /// <summary>
        /// Empty until Next in the transmitter stage stores the selected company ID. That ID is
        /// then used for the zip purge path and for frmProcessing.
        /// </summary>
        private string strTransmitterID;
        /// <summary>
        /// Quarter text as passed in. The handlers use only its first character for control
        /// numbers, and DateUtilities.convertm_qtr for file checks.
        /// </summary>
        private string m_Qtr;
        private string m_Year;
        private string m_State;
        /// <summary>
        /// Selects which validation, enabling and Add routine applies; it is compared against the
        /// Constants.ReportType values throughout.
        /// </summary>
        public string strReportType;
        /// <summary>
        /// Preparer data filled by btnNext_Click in the transmitter stage and passed unchanged to
        /// frmProcessing in the employer stage.
        /// </summary>
        private PreparerInfo pr = new PreparerInfo();
        private DataUtilities data = new DataUtilities();
        /// <summary>
        /// Count of employers added by add941, add940 and add943, capped at 99 by their test of
        /// companyCount &gt; 98. It is static, so it is shared by every instance, and the
        /// constructor resets it to zero.
        /// </summary>
        private static int companyCount;

        # endregion

        #region declarations
        private Button btnPrevious;
        private Button btnNext;
        private Panel pnlCompany;
        private Panel panel2;
        private Label label8;
        private TextBox txtBusiness7;
        private TextBox txtBusiness6;
        private TextBox txtBusiness5;
        private Label label7;
        private TextBox txtBusiness4;
        private Label label6;
        private Label label5;
        private TextBox txtBusiness3;
        private TextBox txtBusiness2;
        private Label label4;
        private TextBox txtBusiness1;
        private Label label3;
        private TextBox txtBusiness;
        private Panel panel4;
        private Label label2;
        private Label label1;
        internal System.Windows.Forms.ComboBox cmbCompanyName;
        public System.Windows.Forms.ComboBox cmbCompanyID;
        private Panel pnlEmployer;
        private Label lblAdditional3;
        private Label lblAdditional2;
        private TextBox txtAdditional3;
        private TextBox txtAdditional2;
        private Label lblAdditional1;
        private TextBox txtAdditional1;
        private Label lblAdditional;
        private TextBox txtAdditional;
        private Panel panel1;
        private DataGridView dataGridView1;
        private Button btnDelete;
        private Button btnAdd;
        private Label lblTransmitter;
        private DataGridViewTextBoxColumn Column1;
        private DataGridViewTextBoxColumn Column2;
        private DataGridViewTextBoxColumn Column3;
        private DataGridViewTextBoxColumn Column4;
        private ToolTip toolTip1;
        private NotifyIcon notifyIcon1;
        private CheckBox checkBox1;
        private Label label13;
        private Label label12;
        private TextBox txtInfo2;
        private TextBox txtInfo1;
        private TextBox txtInfo;
        private Label label14;
        private Label label15;
        private Label label9;
        private Label label10;
        private TextBox txtControl;
        private Label label11;
        private TextBox txtAdditional4;
        /// <summary>
        /// Container that owns toolTip1 and notifyIcon1, so Dispose releases both.
        /// </summary>
        private System.ComponentModel.IContainer components;
        # endregion

        #region Constructor
        /// <summary>
        /// Receives quarter, year and state as strings plus the report type constant, and leaves
        /// the form in the transmitter stage.
        /// </summary>
        public frmTransmitter(string strQtr, string strYear, string strState, string strReport)
        {
            // Must come first, because every line below refers to controls that
            // InitializeComponent creates.
            InitializeComponent();
            this.strReportType = strReport;
            this.m_Qtr = strQtr;
            this.m_Year = strYear;
            this.m_State = strState;
            strTransmitterID = "";
            // Fills both combos from the business list before any key or drop-down handler can
            // look items up.
            getBusiness();
            pnlEmployer.Visible = false;
            panel1.Visible = true;
            cmbCompanyID.Focus();
            TransmitterToolTip();
            // Resets the shared employer cap counter, so a new form starts with room for 99
            // employers even if an earlier instance had filled its list.
            companyCount = 0;
            this.Text = "Transmitter";
            // For the California 941 forms, the whole ERO and signer area, including the checkbox,
            // is disabled, so btnNext's validation for these types sees empty fields unless they
            // were filled before.
            if (strReportType == Constants.ReportType.FORM_CALIFORNIA941 || strReport == Constants.ReportType.FORM_CALIFORNIA941_SCH_B)
            {
                txtInfo.Enabled = false;
                txtInfo1.Enabled = false;
                txtInfo2.Enabled = false;
                txtAdditional.Enabled = false;
                txtAdditional1.Enabled = false;
                txtAdditional2.Enabled = false;
                txtAdditional3.Enabled = false;
                txtAdditional4.Enabled = false;
                checkBox1.Enabled = false;
            }
            // For these report types only the PIN (txtInfo) and EFIN (txtInfo2) boxes stay
            // editable. This matches the unchecked state that checkBox1_CheckedChanged restores,
            // although the checkbox itself stays enabled.
            if (strReportType == Constants.ReportType.CASUTA ||
                strReportType == Constants.ReportType.FORM_CADE9 ||
                strReportType == Constants.ReportType.CASUTA940)
            {
                txtInfo.Enabled = true;
                txtInfo1.Enabled = false;
                txtInfo2.Enabled = true;
                txtAdditional.Enabled = false;
                txtAdditional1.Enabled = false;
                txtAdditional2.Enabled = false;
                txtAdditional3.Enabled = false;
                txtAdditional4.Enabled = false;

            }
        }
        #endregion

        #region ToolTip
        /// <summary>
        /// Sets the hints for the transmitter stage. btnNext, btnPrevious and the constructor call
        /// it again so the hints match the stage after each switch.
        /// </summary>
        private void TransmitterToolTip()
        {
            toolTip1.SetToolTip(cmbCompanyID, "Please enter transmitter company ID or select from the listed items.");
            toolTip1.SetToolTip(cmbCompanyName, "Please enter transmitter company name or select from the listed items.");
            toolTip1.SetToolTip(btnAdd, "Add Employer to list for processing.");
            toolTip1.SetToolTip(btnDelete, "Delete selected row Employer from list.");

        }
        /// <summary>
        /// Replaces the combo hints with employer-stage wording; the Add and Delete hints from
        /// TransmitterToolTip stay as they were.
        /// </summary>
        private void EmployerToolTip()
        {
            toolTip1.SetToolTip(cmbCompanyID, "Please enter company ID to be added listed for processing.");
            toolTip1.SetToolTip(cmbCompanyName, "Please enter company name to be added to list for processing.");
        }
        #endregion

        #region GetBusinessList

        /// <summary>
        /// Loads the business list through DataUtilities and adds each ID and name to its combo in
        /// list order. cmbCompanyID is Sorted, so its order can differ from cmbCompanyName; that is
        /// why the handlers map between them with findName and findID rather than by index. A
        /// failure on one record is swallowed, so the remaining records are still added.
        /// </summary>
        private void getBusiness()
        {
            businessList1 = data.getBusinessList();
            foreach (BusinessInfo bi in businessList1)
            {
                try
                {
                    cmbCompanyID.Items.Add(bi.BusinessId);
                    cmbCompanyName.Items.Add(bi.BusinessName);
                }
                catch { }
            }
        }

        #endregion

        #region FillTransmitter

        /// <summary>
        /// Copies the matching business's ID, name, address and federal ID into the detail boxes.
        /// The loop does not stop at a match, so if two records share an ID, the last one's values
        /// are the ones left on screen. An ID with no match leaves the boxes unchanged.
        /// </summary>
        private void fillTransmitter(string strCompId)
        {
            if (businessList1.Count > 0)
            {
                foreach (BusinessInfo bi in businessList1)
                {
                    if (bi.BusinessId == strCompId)
                    {
                        txtBusiness.Text = bi.BusinessId;
                        txtBusiness1.Text = bi.BusinessName;
                        FillAdrress(bi.idAddressInfo, bi.BusinessId);
                        FillPreparer(true);
                        txtBusiness7.Text = bi.FederalId;
                    }
                }
            }
        }

        #endregion

        #region FillPreparerInformation

        /// <summary>
        /// Reads the stored preparer through XMLutil. With ero false it copies the stored signer
        /// name, title and phone into the signer boxes; the Signature PIN box is never prefilled.
        /// Each copy happens only when its guarding preparer field is not an empty string.
        /// </summary>
        private void FillPreparer(bool ero)
        {
            XMLutil xml = new XMLutil();
            PreparerInfo prepinfo = new PreparerInfo();
            prepinfo = xml.getPreparer();
            if (ero == true)
            {
                if (prepinfo.PreparerContactName != "")
                {
                }
                if (prepinfo.PreparerPosition != "")
                {
                }
                if (prepinfo.PreparerPIN != "")
                {
                }
                if (prepinfo.PreparerPhoneNumber != "")
                {
                }
            }
            else
            {
                if (prepinfo.PreparerContactName != "")
                {
                    txtAdditional.Text = prepinfo.signerName;
                }
                if (prepinfo.signerTitle != "")
                {
                    txtAdditional1.Text = prepinfo.signerTitle;
                }
                if (prepinfo.PreparerPhoneNumber != "")
                {
                    txtAdditional3.Text = prepinfo.signerPhone;
                }
            }
        }
        #endregion

        #region FillAdrress

        /// <summary>
        /// Fetches the address by its record ID and company ID. A null result leaves the address
        /// boxes holding whatever they showed before.
        /// </summary>
        private void FillAdrress(long id, string compid)
        {
            AddressInfo addinfo = data.getAdrressInfo(id, compid);
            if (addinfo != null)
            {
                txtBusiness2.Text = addinfo.address1;
                txtBusiness3.Text = addinfo.address2;
                txtBusiness4.Text = addinfo.city;
                txtBusiness5.Text = addinfo.state;
                txtBusiness6.Text = addinfo.zip;
            }
        }

        #endregion

        #region SaveEmployerList
        /// <summary>
        /// Rebuilds lstEmpList from column 0 of every grid row, in grid order. Clear runs first, so
        /// calling it twice does not duplicate IDs.
        /// </summary>
        private void SaveEmployerList()
        {
            lstEmpList.Clear();
            if (dataGridView1.RowCount > 0)
            {
                foreach (DataGridViewRow row in dataGridView1.Rows)
                {
                    lstEmpList.Add(dataGridView1.Rows[row.Index].Cells[0].Value.ToString());
                }
            }
        }

        #endregion

        #region clearScreen
        /// <summary>
        /// Blanks the combos and the company, signer, control and ERO boxes. txtInfo1 and the
        /// employer grid are left as they are. Blanking cmbCompanyID.Text also drops its selection,
        /// which is why callers read SelectedItem before calling this.
        /// </summary>
        private void clearScreen()
        {
            txtBusiness.Text = "";
            txtBusiness1.Text = "";
            txtBusiness2.Text = "";
            txtBusiness3.Text = "";
            txtBusiness4.Text = "";
            txtBusiness5.Text = "";
            txtBusiness6.Text = "";
            txtBusiness7.Text = "";
            txtAdditional.Text = "";
            txtAdditional1.Text = "";
            txtAdditional2.Text = "";
            txtAdditional3.Text = "";
            txtAdditional4.Text = "";
            cmbCompanyID.Text = "";
            cmbCompanyName.Text = "";
            txtControl.Text = "";
            txtInfo.Text = "";
            txtInfo2.Text = "";
        }
        #endregion

        #region cmbCompanyID_KeyPress

        /// <summary>
        /// Feeds every keystroke to the shared auto-complete helper; only Enter (character 13)
        /// commits the selection. On Enter the matching name and company details are filled in.
        /// Focus then moves to Add in the employer stage, otherwise to the PIN box, or to Next when
        /// that box is disabled.
        /// </summary>
        private void cmbCompanyID_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                cbutil.AutoComplete(cmbCompanyID, e, false);
                if (e.KeyChar == (char)13)
                {
                    ComboUtilities comb = new ComboUtilities();
                    // SelectedItem is null when the typed text matched no item. ToString then
                    // throws, and the catch below shows the "may be incorrect" message and blanks
                    // both combos.
                    cmbCompanyName.Text = comb.findName(businessList1, cmbCompanyID.SelectedItem.ToString());
                    fillTransmitter(cmbCompanyID.SelectedItem.ToString());
                    if (pnlEmployer.Visible)
                        btnAdd.Focus();
                    else
                    {
                        if (txtInfo.Enabled == false)
                            btnNext.Focus();
                        else
                            txtInfo.Focus();
                    }

                    // The UI account number row is shown only in the employer stage and only for
                    // these three report types. FORM_DE7 fills it from getControlNumber941 and
                    // FORM_DE9 from getControlNumber940, each given the ID, the year and the first
                    // character of m_Qtr.
                    if (strReportType == Constants.ReportType.FORM_941 ||
                        strReportType == Constants.ReportType.FORM_DE7 ||
                        strReportType == Constants.ReportType.FORM_DE9)
                    {
                        if (bPanelEmployer == true)
                        {
                            StringUtilities stu = new StringUtilities();
                            label10.Visible = true;
                            txtControl.Visible = true;
                            label10.Text = "UI Account No:";
                            if (strReportType == Constants.ReportType.FORM_DE7)
                            {
                                txtControl.Text = stu.getControlNumber941(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                            }
                            if (strReportType == Constants.ReportType.FORM_DE9 ||
                                strReportType == Constants.ReportType.CASUTA940)
                            {
                                txtControl.Text = stu.getControlNumber940(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                            }
                        }
                    }
                    else
                    {
                        label10.Visible = false;
                    }
                }
            }
            catch
            {

                MessageBox.Show("Company ID " + cmbCompanyID.Text + " may be incorrect.  Please verify the item entered.", "Information", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }
        #endregion

        #region cmbCompanyName_KeyPress

        /// <summary>
        /// Mirror of the ID combo handler, driven by the name. The company ID is looked up with
        /// findID and written to cmbCompanyID.Text, and then the details are filled from that text.
        /// Focus goes to the Business ID box rather than to Add or Next.
        /// </summary>
        private void cmbCompanyName_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                cbutil.AutoComplete(cmbCompanyName, e, false);
                if (e.KeyChar == (char)13)
                {
                    ComboUtilities comb = new ComboUtilities();
                    cmbCompanyID.Text = comb.findID(businessList1, cmbCompanyName.SelectedItem.ToString());
                    fillTransmitter(cmbCompanyID.Text);
                    txtBusiness.Focus();
                    if (strReportType == Constants.ReportType.FORM_941 || strReportType == Constants.ReportType.FORM_DE7 ||
                        strReportType == Constants.ReportType.FORM_DE9)
                    {
                        if (bPanelEmployer == true)
                        {
                            StringUtilities stu = new StringUtilities();
                            label10.Visible = true;
                            txtControl.Visible = true;
                            label10.Text = "UI Account No:";
                            if (strReportType == Constants.ReportType.FORM_DE7)
                            {
                                // Reads cmbCompanyID.SelectedItem even though only its Text was
                                // set just above. If that selection is null, the call throws and
                                // the shared catch clears both combos.
                                txtControl.Text = stu.getControlNumber941(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                            }
                            if (strReportType == Constants.ReportType.FORM_DE9 ||
                                strReportType == Constants.ReportType.CASUTA940)
                            {
                                txtControl.Text = stu.getControlNumber940(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                            }
                        }
                        else
                        {
                            // Here the label is hidden only when the report type matches but the
                            // form is in the transmitter stage; for other report types label10 is
                            // left as it was.
                            label10.Visible = false;
                        }
                    }

                }
            }
            catch
            {
                MessageBox.Show("Company ID " + cmbCompanyID.Text + " may be incorrect.  Please verify the item entered.", "Information", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }

        #endregion

        #region txtBusiness_KeyPress

        /// <summary>
        /// The Enter handlers from here through txtAdditional3 move focus along the form's field
        /// order. Each one ignores every other key, so typing is unaffected.
        /// </summary>
        private void txtBusiness_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness1.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness1_KeyPress

        private void txtBusiness1_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness2.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness2_KeyPress

        private void txtBusiness2_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness3.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness3_KeyPress

        private void txtBusiness3_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness4.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness4_KeyPress

        private void txtBusiness4_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness5.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness5_KeyPress

        private void txtBusiness5_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness6.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness6_KeyPress

        private void txtBusiness6_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtBusiness7.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtBusiness7_KeyPress

        /// <summary>
        /// Unlike the others, this handler acts on every key, not only Enter. Enter in the employer
        /// stage moves focus to Add. Any other key, or Enter in the transmitter stage, moves focus
        /// to the PIN box.
        /// </summary>
        private void txtBusiness7_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13 && pnlEmployer.Visible)
                {
                    btnAdd.Focus();
                }
                else
                {
                    txtInfo.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtInfo_KeyPress
        /// <summary>
        /// PIN goes straight to EFIN and skips txtInfo1, which stays disabled whenever the ERO
        /// fields are enabled.
        /// </summary>
        private void txtInfo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
                txtInfo2.Focus();
        }
        #endregion

        #region txtInfo2_KeyPress
        private void txtInfo2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
                btnNext.Focus();
        }
        #endregion

        #region txtAdditional_KeyPress

        private void txtAdditional_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtAdditional1.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtAdditional1_KeyPress

        private void txtAdditional1_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtAdditional2.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtAdditional2_KeyPress

        private void txtAdditional2_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    txtAdditional3.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region txtAdditional3_KeyPress

        /// <summary>
        /// Last signer field; Enter goes to Next, and the read-only txtAdditional4 is skipped.
        /// </summary>
        private void txtAdditional3_KeyPress(object sender, KeyPressEventArgs e)
        {
            try
            {
                if (e.KeyChar == (char)13)
                {
                    btnNext.Focus();
                }
            }
            catch
            {

            }
        }

        #endregion

        #region cmbCompanyName_SelectedIndexChanged

        private void cmbCompanyName_SelectedIndexChanged(object sender, EventArgs e)
        {

        }

        #endregion

        #region btnPrevious_Click

        /// <summary>
        /// In the transmitter stage, Previous closes this form and shows the year form again
        /// through its static pointer. In the employer stage it returns to the transmitter stage.
        /// The grid rows and companyCount are kept, so employers already added are still listed
        /// when the user comes back.
        /// </summary>
        private void btnPrevious_Click(object sender, EventArgs e)
        {
            label10.Visible = false;
            txtControl.Visible = false;
            clearScreen();
            if (bPanelEmployer == false)
            {
                Close();
                frmTransmitterPtr = this;
                frmYear.frmYearPtr.Show();
                TransmitterToolTip();
            }
            else
            {
                this.Text = "Transmitter";
                bPanelEmployer = false;
                pnlEmployer.Visible = false;
                panel1.Visible = true;
                lblTransmitter.Visible = true;
                // Clears the combo selection so a new transmitter must be chosen before Next
                // accepts it.
                cmbCompanyID.SelectedItem = null;
                TransmitterToolTip();
            }
        }

        #endregion

        #region dataGridView1_CellContentClick
        private void dataGridView1_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {

        }
        #endregion

        #region btnNext_Click

        /// <summary>
        /// One button, two jobs, chosen by lblTransmitter.Visible: hidden means the employer stage
        /// (hand off to processing), shown means the transmitter stage (validate and switch to the
        /// employer stage).
        /// </summary>
        private void btnNext_Click(object sender, EventArgs e)
        {
            label10.Visible = false;
            PublicVariables pubvar = new PublicVariables();
            FileUtilities fut = new FileUtilities();
            string strDataPath = "";
            strDataPath = pubvar.GetDataPath();
            TransmitterToolTip();
            if (lblTransmitter.Visible == false)
            {
                if (strReportType == Constants.ReportType.FORM_941 ||
                    strReportType == Constants.ReportType.FORM_DE7 ||
                    strReportType == Constants.ReportType.FORM_DE9)
                {
                    label10.Visible = true;
                }
                // At least one employer row is required before processing starts; with an empty
                // grid only a message is shown and the form stays as it is.
                if (dataGridView1.RowCount > 0)
                {
                    clearScreen();
                    // The preparer object pr comes from the earlier transmitter-stage Next, and
                    // lstEmpList is the list instance this form owns.
                    Form frmprocessing = new frmProcessing(strTransmitterID, lstEmpList, m_Qtr, m_Year, m_State, strReportType, pr, txtControl.ToString());
                    frmprocessing.Show();
                    // SaveEmployerList runs after frmProcessing was constructed with lstEmpList.
                    // The IDs are added to that same list object, so the processing form gets them
                    // only if it reads the list later, not at construction.
                    SaveEmployerList();
                    this.Hide();
                    frmTransmitterPtr = this;
                }
                else
                {
                    MessageBox.Show("Please provide employer information for processing.");
                }
            }
            else
            {
                // ERO or signer validation applies only to these three report types; other types
                // go straight to the transmitter selection check below. The checks stop at the
                // first failure, show one message and return, so the form stays in the transmitter
                // stage.
                if (strReportType == Constants.ReportType.FORM_CALIFORNIA941 || strReportType == Constants.ReportType.FORM_CALIFORNIA941_SCH_B ||
                    strReportType == Constants.ReportType.FORM_941_SCH_B)
                {
                    bool bError = false;
                    // With "Use Signer Fields" checked, signer name, Signature PIN and signer
                    // phone must be non-empty. Signer title is optional.
                    if (checkBox1.Checked == true)
                    {
                        if (txtAdditional.Text.Length.Equals(0))
                        {
                            bError = true;
                            MessageBox.Show("Please verify Signer Name is entered in the required fields.");
                            return;
                        }
                        else
                        if (txtAdditional2.Text.Length.Equals(0))
                        {
                            bError = true;
                            MessageBox.Show("Please verify Signature PIN is entered in the required fields.");
                            return;
                        }
                        else
                        if (txtAdditional3.Text.Length.Equals(0))
                        {
                            bError = true;
                            MessageBox.Show("Please verify Signer Phone is entered in the required fields.");
                            return;
                        }
                    }
                    else
                    {
                        // Without the checkbox, the PIN needs at least 5 characters and the EFIN
                        // at least 6. With MaxLength 5 and 6 on those boxes, that means exactly 5
                        // and exactly 6; for example, a 4-character PIN stops here with the
                        // five-character message.
                        if (txtInfo.Text.Length.Equals(0))
                        {
                            bError = true;
                            MessageBox.Show("Please verify Preparer PIN is entered in the required fields.");
                            return;
                        }
                        else
                        if (txtInfo.Text.Length < 5)
                        {
                            bError = true;
                            MessageBox.Show("Please verify Preparer PIN is at least five (5) characters.");
                            return;
                        }
                        else
                        if (txtInfo2.Text.Length.Equals(0))
                        {
                            bError = true;
                            MessageBox.Show("Please verify EFIN is entered in the required fields.");
                            return;
                        }
                        else
                        if (txtInfo2.TextLength < 6)
                        {
                            bError = true;
                            MessageBox.Show("Please verify EFIN is at least six (6) characters.");
                            return;
                        }
                    }
                    // Only one path ends up filled in pr. The signer path blanks the ERO values
                    // and puts a zero EFIN in place; the ERO path blanks the signer values and
                    // puts a zero ETIN in place.
                    if (checkBox1.Checked == true)
                    {
                        pr.EPIN = "";
                        pr.ETIN = "";
                        pr.EFIN = "";
                        // Signer is fields are entered
                        pr.signerName = txtAdditional.Text;
                        pr.signerTitle = txtAdditional1.Text;
                        pr.signerSignature = txtAdditional2.Text;
                        pr.signerPhone = txtAdditional3.Text;
                        pr.EFIN = "000000";
                    }
                    else
                    {
                        // ERO fields are entered
                        pr.signerName = "";
                        pr.signerTitle = "";
                        pr.signerSignature = "";
                        pr.signerPhone = "";
                        
                        pr.EPIN = txtInfo.Text;
                        pr.ETIN = "000000";
                        pr.EFIN = txtInfo2.Text;
                    }
                }
                // The selection is read before the screen is cleared: clearing sets
                // cmbCompanyID.Text to an empty string, which clears the selection.
                object transmitter = cmbCompanyID.SelectedItem;
                clearScreen();
                // A null selection means no transmitter was chosen, or the typed text matched no
                // item; the form then stays in the transmitter stage.
                if (transmitter != null)
                {
                    strTransmitterID = transmitter.ToString();
                    cmbCompanyID.SelectedItem = null;
                    // The folder is the data path plus the transmitter ID with a trailing
                    // backslash; for data path D and ID ABC the result is D\ABC\. Both purge calls
                    // take that folder.
                    strDataPath = strDataPath + "\\" + strTransmitterID + "\\";
                    fut.purgeOldZipFiles(strDataPath);
                    fut.purgeOldZipFiles941(strDataPath);
                    this.Text = "Employer";
                    pnlEmployer.Visible = true;
                    panel1.Visible = false;
                    // Enters the employer stage: the employer panel replaces the ERO and signer
                    // panel, and the stage flags and hints are switched together.
                    bPanelEmployer = true;
                    lblTransmitter.Visible = false;
                    cmbCompanyID.Focus();
                    EmployerToolTip();
                }
                else
                {
                    MessageBox.Show("Please select a transmitter company ID.");
                    cmbCompanyID.Focus();

                }
            }
        }

        #endregion

        #region frmTransmitter_Load

        private void frmTransmitter_Load(object sender, EventArgs e)
        {

        }

        #endregion

        #region panel2_Paint

        private void panel2_Paint(object sender, PaintEventArgs e)
        {

        }

        #endregion

        #region btnAdd_Click

        /// <summary>
        /// Sends Add to the routine for the current report type. DE9 goes to addCA, 941 to add941,
        /// DE7 to addCADE7, 940 to add940 and 943 to add943. Any other report type adds nothing,
        /// and focus still returns to the ID combo.
        /// </summary>
        private void btnAdd_Click(object sender, EventArgs e)
        {
            EmployerToolTip();
            if (strReportType == Constants.ReportType.FORM_DE9) addCA();
            if (strReportType == Constants.ReportType.FORM_941) add941();
            if (strReportType == Constants.ReportType.FORM_DE7) addCADE7();
            if (strReportType == Constants.ReportType.FORM_940) add940();
            if (strReportType == Constants.ReportType.FORM_943) add943();
            cmbCompanyID.Focus();

        }

        #endregion

        #region deleteCA

        /// <summary>
        /// Recomputes the normalized state account for the company the same way addCA does and
        /// removes one matching entry from lstEmpStateEIN. List.Remove removes only the first
        /// occurrence and does nothing when the value is absent.
        /// </summary>
        private void deleteCA(string strCompId)
        {
            Calc calc = new Calc();
            StringUtilities stu = new StringUtilities();
            string strEIN = "";
            // A null account becomes empty first, so the Replace calls that follow never run on
            // null.
            strEIN = calc.getStateWithholdingAccount(strCompId, m_State);
            if (strEIN == null) strEIN = "";
            strEIN = strEIN.Replace("-", "");
            strEIN = strEIN.Replace("     ", "");
            lstEmpStateEIN.Remove(strEIN);

        }
        #endregion

        #region addCA

        /// <summary>
        /// Admits an employer for DE9. It needs a state withholding account that is numeric once
        /// hyphens and five-space runs are removed, a company ID not already in the grid, and an
        /// account not already used by another listed employer. A new row takes the ID and name,
        /// the account is remembered, and the entry fields are cleared.
        /// </summary>
        private void addCA()
        {
            // Verify the item is not already in the datagridview
            Calc calc = new Calc();
            StringUtilities stu = new StringUtilities();
            string strEIN = "";
            strEIN = calc.getStateWithholdingAccount(cmbCompanyID.SelectedItem.ToString(), m_State);
            if (strEIN == null) strEIN = "";
            // Normalization example: 123-4567-8 becomes 12345678. Only exact runs of five spaces
            // are removed, so a single space stays in the value.
            strEIN = strEIN.Replace("-", "");
            strEIN = strEIN.Replace("     ", "");
            if (stu.IsValidNumeric(strEIN))
            {
                // If the selection is null, the ToString calls in this method throw; btnAdd_Click
                // has no catch around them.
                if (cmbCompanyID.SelectedItem.ToString().Length > 0)
                {
                    if (checkCompanyId(cmbCompanyID.SelectedItem.ToString()))
                    {
                        if (checkStateEIN(strEIN))
                        {
                            lstEmpStateEIN.Add(strEIN);
                            // Rows.Add returns the new row's index, which is used to set its two
                            // visible cells; the hidden Column3 and Column4 stay empty.
                            int i = dataGridView1.Rows.Add();
                            dataGridView1.Rows[i].Cells[0].Value = cmbCompanyID.SelectedItem.ToString();
                            dataGridView1.Rows[i].Cells[1].Value = cmbCompanyName.SelectedItem.ToString();
                            clearScreen();
                        }
                        else
                        {
                            MessageBox.Show("Employer State EIN: " + strEIN.ToString() + " already exists in the list as previously entered.  \n Please select another employer item to add.  If the item is a division, please make sure to assign a \n Company ID to the business and generate the file.");
                        }
                    }
                    else
                    {
                        MessageBox.Show("The selected item:" + cmbCompanyID.SelectedItem.ToString() + " already exists in the list.  Please select another employer to add.");
                    }
                }
            }
            else
            {
                MessageBox.Show("Not a valid item for this selection" + cmbCompanyID.SelectedItem.ToString() + ".  \n Employer may be setup for another reporting type. Please verify. \n Employer is being skipped");
            }
        }
        #endregion

        #region addCADE7

        /// <summary>
        /// Same steps as addCA, plus checkDE7, which must find the company's XML file for the year
        /// and quarter. The account is recorded and the row is added only after all four checks
        /// pass.
        /// </summary>
        private void addCADE7()
        {
            Calc calc = new Calc();
            StringUtilities stu = new StringUtilities();
            string strEIN = "";
            strEIN = calc.getStateWithholdingAccount(cmbCompanyID.SelectedItem.ToString(), m_State);
            if (strEIN == null) strEIN = "";
            strEIN = strEIN.Replace("-", "");
            strEIN = strEIN.Replace("     ", "");
            if (stu.IsValidNumeric(strEIN))
            {
                if (cmbCompanyID.SelectedItem.ToString().Length > 0)
                {
                    if (checkCompanyId(cmbCompanyID.SelectedItem.ToString()))
                    {
                        if (checkStateEIN(strEIN))
                        {
                            if (checkDE7(cmbCompanyID.SelectedItem.ToString()))
                            {
                                lstEmpStateEIN.Add(strEIN);
                                int i = dataGridView1.Rows.Add();
                                dataGridView1.Rows[i].Cells[0].Value = cmbCompanyID.SelectedItem.ToString();
                                dataGridView1.Rows[i].Cells[1].Value = cmbCompanyName.SelectedItem.ToString();
                                clearScreen();
                            }
                            else
                                MessageBox.Show("Not a valid item for this selection" + cmbCompanyID.SelectedItem.ToString() + ".  Employer may be setup for another reporting type.  Please verify.  \n Employer is being skipped");
                        }
                        else
                        {
                            MessageBox.Show("Employer State EIN " + strEIN.ToString() + " already exists in the list as previously entered.\nPlease select another employer item to add.  If the item is a division, please make sure to assign a \n Company ID to the business and generate the file");
                        }
                    }
                    else
                    {
                        MessageBox.Show("The selected employer item " + cmbCompanyID.SelectedItem.ToString() + " already exists in the list.  Please select another item to add.");
                    }
                }
            }
            else
            {
                MessageBox.Show("Not a valid item for this selection: " + cmbCompanyID.SelectedItem.ToString() + ".  \nEmployer may be setup for another reporting type.  Please verify.\nEmployer is being skipped");
            }
        }
        #endregion

        #region add941

        /// <summary>
        /// Admits an employer for 941. The company's XML file for the year and quarter must exist,
        /// the ID must not be in the grid yet, the control number box must be non-empty, and fewer
        /// than 99 employers may have been counted. Here the count is raised before the screen is
        /// cleared.
        /// </summary>
        private void add941()
        {
            // Verify the item is not already in the datagridview
            if (check941(cmbCompanyID.SelectedItem.ToString()))
            {
                if (cmbCompanyID.SelectedItem.ToString().Length > 0)
                {
                    if (checkCompanyId(cmbCompanyID.SelectedItem.ToString()))
                    {
                        if (txtControl.Text != "")
                        {
                            // Cap example: with companyCount at 98 the test fails, so the row is
                            // added and the count becomes 99; the next attempt meets 99 > 98 and
                            // is refused with the maximum message.
                            if (companyCount > 98)
                            {

                                MessageBox.Show("Maximum number of employers reached. \n Employer: " + cmbCompanyName.Text.ToString() + " can not be added to list. \n Select Process to create a file for current list of employers on the list.", "Warning:",MessageBoxButtons.OK,MessageBoxIcon.Hand);
                            }
                            else
                            {
                                int i = dataGridView1.Rows.Add();
                                dataGridView1.Rows[i].Cells[0].Value = cmbCompanyID.SelectedItem.ToString();
                                dataGridView1.Rows[i].Cells[1].Value = cmbCompanyName.SelectedItem.ToString();
                                companyCount++;
                                clearScreen();
                            }
                        }
                        else
                        {
                            MessageBox.Show("Control number not entered but is required for the selection" + cmbCompanyID.SelectedItem.ToString() + ". \n Employer is being skipped");
                        }
                    }
                    else
                    {
                        MessageBox.Show("The selected item:" + cmbCompanyID.SelectedItem.ToString() + " already exists in the list. Please select another item to add.");
                    }
                }
            }
            else
            {
                MessageBox.Show("Not a valid item for this selection" + cmbCompanyID.SelectedItem.ToString() + ".  Employer may be setup for another reporting type. Please verify. \n Employer is being skipped");
            }


        }

        #endregion

        #region add940

        /// <summary>
        /// Same order of checks as add941, except that check940 looks for the company's yearly file
        /// without a quarter; the count is raised after the screen is cleared.
        /// </summary>
        private void add940()
        {
            // Verify the item is not already in the datagridview
            if (check940(cmbCompanyID.SelectedItem.ToString()))
            {
                if (cmbCompanyID.SelectedItem.ToString().Length > 0)
                {
                    if (checkCompanyId(cmbCompanyID.SelectedItem.ToString()))
                    {
                        if (txtControl.Text != "")
                        {
                            if (companyCount > 98)
                            {

                                MessageBox.Show("Maximum number of employers reached. \n Employer: " + cmbCompanyName.Text.ToString() + " can not be added to list. \n Select Process to create a file for current list of employers on the list.", "Warning:", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            }
                            else
                            {

                                int i = dataGridView1.Rows.Add();
                                dataGridView1.Rows[i].Cells[0].Value = cmbCompanyID.SelectedItem.ToString();
                                dataGridView1.Rows[i].Cells[1].Value = cmbCompanyName.SelectedItem.ToString();
                                clearScreen();
                                companyCount++;
                            }
                        }
                        else
                        {
                            MessageBox.Show("Control number not entered but is required for the selection" + cmbCompanyID.SelectedItem.ToString() + ". \n Employer is being skipped");
                        }
                    }
                    else
                    {
                        MessageBox.Show("The selected item:" + cmbCompanyID.SelectedItem.ToString() + " already exists in the list.    Please select another item to add.");
                    }
                }
            }
            else
            {
                MessageBox.Show("Not a valid item for this selection" + cmbCompanyID.SelectedItem.ToString() + ".  Employer may be setup for another reporting type.   Please verify.   \nEmployer is being skipped");
            }
        }
        #endregion

        #region add943

        /// <summary>
        /// Same as add940, with check943 testing for the company's yearly file.
        /// </summary>
        private void add943()
        {
            // Verify the item is not already in the datagridview
            if (check943(cmbCompanyID.SelectedItem.ToString()))
            {
                if (cmbCompanyID.SelectedItem.ToString().Length > 0)
                {
                    if (checkCompanyId(cmbCompanyID.SelectedItem.ToString()))
                    {
                        if (txtControl.Text != "")
                        {
                            if (companyCount > 98)
                            {

                                MessageBox.Show("Maximum number of employers reached. \n Employer: " + cmbCompanyName.Text.ToString() + " can not be added to list. \n Select Process to create a file for current list of employers on the list.", "Warning:", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                            }
                            else
                            {
                                int i = dataGridView1.Rows.Add();
                                dataGridView1.Rows[i].Cells[0].Value = cmbCompanyID.SelectedItem.ToString();
                                dataGridView1.Rows[i].Cells[1].Value = cmbCompanyName.SelectedItem.ToString();
                                clearScreen();
                                companyCount++;
                            }
                        }
                        else
                        {
                            MessageBox.Show("Control number not entered but is required for the selection" + cmbCompanyID.SelectedItem.ToString() + ". \n Employer is being skipped");
                        }
                    }
                    else
                    {
                        MessageBox.Show("The selected item:" + cmbCompanyID.SelectedItem.ToString() + " already exists in the list.    Please select another item to add.");
                    }
                }
            }
            else
            {
                MessageBox.Show("Not a valid item for this selection" + cmbCompanyID.SelectedItem.ToString() + ".  Employer may be setup for another reporting type.   Please verify.   \nEmployer is being skipped");
            }
        }

        #endregion

        #region check941

        /// <summary>
        /// Builds the company's folder through PublicVariables for that ID and asks StringUtilities
        /// whether the XML file for m_Year and the quarter number from convertm_qtr exists; that
        /// answer is returned unchanged.
        /// </summary>
        private bool check941(string strCompId)
        {
            DateUtilities dutil = new DateUtilities();
            PublicVariables pub = new PublicVariables(strCompId);
            string strAccPath = pub.GetCompanyPath();

            StringUtilities stu = new StringUtilities();
            if (stu.checkXML941File(strAccPath, m_Year, Convert.ToString(dutil.convertm_qtr(m_Qtr))) == true)
            {
                return true;
            }
            else
                return false;
        }

        #endregion

        #region check940

        /// <summary>
        /// Yearly variant: only the company folder and m_Year go to checkXML940File; the
        /// DateUtilities instance plays no part in the result.
        /// </summary>
        private bool check940(string strCompId)
        {
            DateUtilities dutil = new DateUtilities();
            PublicVariables pub = new PublicVariables(strCompId);
            string strAccPath = pub.GetCompanyPath();
            StringUtilities stu = new StringUtilities();
            if (stu.checkXML940File(strAccPath, m_Year) == true)
            {
                return true;
            }
            else
                return false;
        }
        #endregion

        #region check943

        private bool check943(string strCompId)
        {
            DateUtilities dutil = new DateUtilities();
            PublicVariables pub = new PublicVariables(strCompId);
            string strAccPath = pub.GetCompanyPath();
            StringUtilities stu = new StringUtilities();
            if (stu.checkXML943File(strAccPath, m_Year) == true)
            {
                return true;
            }
            else
                return false;
        }
        #endregion

        #region checkDE7

        /// <summary>
        /// Used by addCADE7. It tests for the DE9 XML file of the year and quarter, so a DE7
        /// employer is admitted only when that file exists in its company folder.
        /// </summary>
        private bool checkDE7(string strCompId)
        {
            DateUtilities dutil = new DateUtilities();
            PublicVariables pub = new PublicVariables(strCompId);
            string strAccPath = pub.GetCompanyPath();
            StringUtilities stu = new StringUtilities();
            if (stu.checkXMLDE9File(strAccPath, m_Year,Convert.ToString(dutil.convertm_qtr(m_Qtr))) == true)
            {
                return true;
            }
            else
                return false;
        }
        #endregion

        #region checkCompanyId
        /// <summary>
        /// Returns false as soon as any grid row shows the same ID in column 0 (compared by its
        /// formatted value, case-sensitive), otherwise true. An empty grid therefore always returns
        /// true.
        /// </summary>
        private bool checkCompanyId(string strCompanyId)
        {
            foreach (DataGridViewRow row in dataGridView1.Rows)
            {
                if (strCompanyId.Equals(row.Cells[0].FormattedValue.ToString()))
                {
                    return false;
                }
            }
            return true;
        }

        #endregion

        #region checkStateEIN

        /// <summary>
        /// Returns false when the normalized account is already recorded for another listed
        /// employer, otherwise true.
        /// </summary>
        private bool checkStateEIN(string strEIN)
        {
            foreach (string item in lstEmpStateEIN)
            {
                if (item.Equals(strEIN.ToString())) return false;
            }
            return true;
        }
        #endregion

        #region checkPayroll

        /// <summary>
        /// Asks DateUtilities for the quarter's start and end dates and month values through ref
        /// parameters; the result returned is false in every case.
        /// </summary>
        private bool checkPayroll(string compId)
        {
            string strStartDate = "";
            string strEndDate = "";
            string strQEndDateStart = "";
            string strQEndDateEnd = "";
            string strMonth1 = "";
            string strMonth2 = "";
            DateUtilities dutils = new DateUtilities();
            Calc calc = new Calc();
            dutils.getQuarterDates(m_Year, Convert.ToInt16(dutils.convertm_qtr(m_Qtr)), ref strStartDate, ref strEndDate, ref strQEndDateStart, ref strQEndDateEnd, ref strMonth1, ref strMonth2, true);
            return false;

        }

        #endregion

        #region btnDelete_Click

        /// <summary>
        /// The grid has MultiSelect off and FullRowSelect on, so SelectedRows holds at most one
        /// row. The row's ID is read before RemoveAt, because the index no longer points at that
        /// row afterwards.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (dataGridView1.RowCount > 0)
            {
                foreach (DataGridViewRow row in dataGridView1.SelectedRows)
                {
                    if (row.Selected == true)
                    {
                        // For DE9 and 941 the row's state account is removed from lstEmpStateEIN
                        // before the row goes, and companyCount drops by one afterwards.
                        if (strReportType == Constants.ReportType.FORM_DE9 || strReportType == Constants.ReportType.FORM_941)
                            deleteCA(dataGridView1.Rows[row.Index].Cells[0].Value.ToString());
                        dataGridView1.Rows.RemoveAt(row.Index);
                        if (strReportType == Constants.ReportType.FORM_DE9 || strReportType == Constants.ReportType.FORM_941)
                            companyCount--;
                    }
                }
            }
        }

        #endregion

        #region panel1_Paint
        private void panel1_Paint(object sender, PaintEventArgs e)
        {

        }
        #endregion

        #region checkBox1_CheckedChanged
        /// <summary>
        /// Switches between the ERO and signer entry modes. Checking it clears and disables the ERO
        /// boxes, enables the signer boxes and prefills them from the stored preparer. Unchecking
        /// clears and disables the signer boxes and re-enables the PIN and EFIN boxes, leaving
        /// txtInfo1 disabled.
        /// </summary>
        private void checkBox1_CheckedChanged(object sender, EventArgs e)
        {
            if (checkBox1.Checked.Equals(true))
            {
                txtInfo.Text = "";
                txtInfo1.Text = "";
                txtInfo2.Text = "";
                txtInfo.Enabled = false;
                txtInfo1.Enabled = false;
                txtInfo2.Enabled = false;
                txtAdditional.Enabled = true;
                txtAdditional1.Enabled = true;
                txtAdditional2.Enabled = true;
                txtAdditional3.Enabled = true;
                txtAdditional4.Enabled = true;
                FillPreparer(false);

            }
            else
            {
                txtAdditional.Text = "";
                txtAdditional1.Text = "";
                txtAdditional2.Text = "";
                txtAdditional3.Text = "";
                txtAdditional4.Text = "";
                txtAdditional.Enabled = false;
                txtAdditional1.Enabled = false;
                txtAdditional2.Enabled = false;
                txtAdditional3.Enabled = false;
                txtAdditional4.Enabled = false;
                txtInfo.Enabled = true;
                txtInfo1.Enabled = false;
                txtInfo2.Enabled = true;


            }
        }
        #endregion

        #region txtControl_TextChange
        /// <summary>
        /// Forces the control number to upper case, including values set by the combo handlers.
        /// Assigning Text here raises TextChanged again; by then the text is already upper case, so
        /// it is assigned unchanged.
        /// </summary>
        private void txtControl_TextChanged(object sender, EventArgs e)
        {
            string strControlNo = "";
            strControlNo = txtControl.Text;
            txtControl.Text = strControlNo.ToUpper();
        }
        #endregion

        #region frmTransmitter_Shown
        private void frmTransmitter_Shown(object sender, EventArgs e)
        {

        }
        #endregion
        
        #region cmbCompanyID_SelectedIndexChanged
        private void cmbCompanyID_SelectedIndexChanged(object sender, EventArgs e)
        {
        }
        #endregion
        
        #region CboCompanyID_DropDownBoxClosed
        /// <summary>
        /// Same effect as Enter in the ID combo, run when its list closes. A close with no
        /// selection throws on SelectedItem.ToString, and the catch blanks both combos. The outer
        /// report-type test admits FORM_941 and FORM_DE7; with FORM_DE7 txtControl is filled from
        /// getControlNumber941.
        /// </summary>
        private void cmbCompanyID_DropDownClosed(object sender, EventArgs e)
        {
            try
            {
                ComboUtilities comb = new ComboUtilities();
                cmbCompanyName.Text = comb.findName(businessList1, cmbCompanyID.SelectedItem.ToString());
                fillTransmitter(cmbCompanyID.SelectedItem.ToString());
                if (pnlEmployer.Visible)
                    btnAdd.Focus();
                else
                {
                    if (txtInfo.Enabled == false)
                        btnNext.Focus();
                    else
                        txtInfo.Focus();
                }

                if (strReportType == Constants.ReportType.FORM_941 ||
                    strReportType == Constants.ReportType.FORM_DE7)
                {
                    if (bPanelEmployer == true)
                    {
                        StringUtilities stu = new StringUtilities();
                        label10.Visible = true;
                        txtControl.Visible = true;
                        label10.Text = "UI Account No:";
                        if (strReportType == Constants.ReportType.FORM_DE7)
                        {
                            txtControl.Text = stu.getControlNumber941(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                        }
                        if (strReportType == Constants.ReportType.FORM_DE9 ||
                            strReportType == Constants.ReportType.CASUTA940)
                        {
                            txtControl.Text = stu.getControlNumber940(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                        }
                    }
                    else
                    {
                        label10.Visible = false;
                    }
                }
            }
            catch
            {

                MessageBox.Show("Company ID " + cmbCompanyID.Text + " may be incorrect.  Please verify the item entered.", "Information", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }
        #endregion

        #region cmbCompanyName_DropDownClose
        /// <summary>
        /// Same effect as Enter in the name combo, run when its list closes. The ID is looked up
        /// from the selected name and the details are filled, with the same FORM_941 and FORM_DE7
        /// test for showing the UI account number row.
        /// </summary>
        private void cmbCompanyName_DropDownClosed(object sender, EventArgs e)
        {
            try
            {
                ComboUtilities comb = new ComboUtilities();
                cmbCompanyID.Text = comb.findID(businessList1, cmbCompanyName.SelectedItem.ToString());
                fillTransmitter(cmbCompanyID.Text);
                txtBusiness.Focus();
                if (strReportType == Constants.ReportType.FORM_941 || strReportType == Constants.ReportType.FORM_DE7)
                {
                    if (bPanelEmployer == true)
                    {
                        StringUtilities stu = new StringUtilities();
                        label10.Visible = true;
                        txtControl.Visible = true;
                        label10.Text = "UI Account No:";
                        if (strReportType == Constants.ReportType.FORM_DE7)
                        {
                            txtControl.Text = stu.getControlNumber941(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                        }
                        if (strReportType == Constants.ReportType.FORM_DE9 ||
                            strReportType == Constants.ReportType.CASUTA940)
                        {
                            txtControl.Text = stu.getControlNumber940(cmbCompanyID.SelectedItem.ToString(), m_Year, m_Qtr.Substring(0, 1));
                        }
                    }
                    else
                    {
                        label10.Visible = false;
                    }

                }
            }
            catch
            {
                MessageBox.Show("Company ID " + cmbCompanyID.Text + " may be incorrect.  Please verify the item entered.", "Information", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }
        #endregion

        #region Dispose
        /// <summary>
        /// Releases the component container, which owns the tooltip and the tray icon, before the
        /// base form disposes its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region InitializeComponent
        /// <summary>
        /// Builds and wires every control. Panel1 and pnlEmployer sit at almost the same position,
        /// so the stage switches show one and hide the other. The control-number box is read-only,
        /// hidden and limited to 4 characters. The company ID combo is sorted and limited to 8
        /// characters. The grid is read-only, single-select and row-select, with two hidden extra
        /// columns. PIN, EFIN and Signature PIN are limited to 5, 6 and 10 characters. The second
        /// EFIN box in the signer section is disabled and read-only.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.btnPrevious = new Button();
            this.btnNext = new Button();
            this.pnlCompany = new Panel();
            this.txtControl = new TextBox();
            this.label10 = new Label();
            this.panel2 = new Panel();
            this.label8 = new Label();
            this.txtBusiness7 = new TextBox();
            this.txtBusiness6 = new TextBox();
            this.txtBusiness5 = new TextBox();
            this.label7 = new Label();
            this.txtBusiness4 = new TextBox();
            this.label6 = new Label();
            this.label5 = new Label();
            this.txtBusiness3 = new TextBox();
            this.txtBusiness2 = new TextBox();
            this.label4 = new Label();
            this.txtBusiness1 = new TextBox();
            this.label3 = new Label();
            this.txtBusiness = new TextBox();
            this.panel4 = new Panel();
            this.lblTransmitter = new Label();
            this.label2 = new Label();
            this.label1 = new Label();
            this.cmbCompanyName = new ComboBox();
            this.cmbCompanyID = new ComboBox();
            this.pnlEmployer = new Panel();
            this.btnDelete = new Button();
            this.btnAdd = new Button();
            this.dataGridView1 = new DataGridView();
            this.Column1 = new DataGridViewTextBoxColumn();
            this.Column2 = new DataGridViewTextBoxColumn();
            this.Column3 = new DataGridViewTextBoxColumn();
            this.Column4 = new DataGridViewTextBoxColumn();
            this.panel1 = new Panel();
            this.label11 = new Label();
            this.txtAdditional4 = new TextBox();
            this.label9 = new Label();
            this.label15 = new Label();
            this.label14 = new Label();
            this.label13 = new Label();
            this.label12 = new Label();
            this.txtInfo2 = new TextBox();
            this.txtInfo1 = new TextBox();
            this.txtInfo = new TextBox();
            this.checkBox1 = new CheckBox();
            this.lblAdditional3 = new Label();
            this.lblAdditional2 = new Label();
            this.txtAdditional3 = new TextBox();
            this.txtAdditional2 = new TextBox();
            this.lblAdditional1 = new Label();
            this.txtAdditional1 = new TextBox();
            this.lblAdditional = new Label();
            this.txtAdditional = new TextBox();
            this.toolTip1 = new ToolTip(this.components);
            this.notifyIcon1 = new NotifyIcon(this.components);
            this.pnlCompany.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel4.SuspendLayout();
            this.pnlEmployer.SuspendLayout();
            ((ISupportInitialize)(this.dataGridView1)).BeginInit();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnPrevious
            // 
            this.btnPrevious.BackColor = Color.LightSteelBlue;
            this.btnPrevious.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnPrevious.Location = new Point(737, 467);
            this.btnPrevious.Name = "btnPrevious";
            this.btnPrevious.Size = new Size(113, 28);
            this.btnPrevious.TabIndex = 5;
            this.btnPrevious.Text = "Previous";
            this.btnPrevious.UseVisualStyleBackColor = false;
            this.btnPrevious.Click += new EventHandler(this.btnPrevious_Click);
            // 
            // btnNext
            // 
            this.btnNext.BackColor = Color.LightSteelBlue;
            this.btnNext.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnNext.Location = new Point(864, 467);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new Size(113, 28);
            this.btnNext.TabIndex = 3;
            this.btnNext.Text = "Next";
            this.btnNext.UseVisualStyleBackColor = false;
            this.btnNext.Click += new EventHandler(this.btnNext_Click);
            // 
            // pnlCompany
            // 
            this.pnlCompany.BorderStyle = BorderStyle.Fixed3D;
            this.pnlCompany.Controls.Add(this.txtControl);
            this.pnlCompany.Controls.Add(this.label10);
            this.pnlCompany.Controls.Add(this.panel2);
            this.pnlCompany.Controls.Add(this.panel4);
            this.pnlCompany.Location = new Point(12, 14);
            this.pnlCompany.Name = "pnlCompany";
            this.pnlCompany.Size = new Size(484, 426);
            this.pnlCompany.TabIndex = 0;
            // 
            // txtControl
            // 
            this.txtControl.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtControl.Location = new Point(407, 372);
            this.txtControl.MaxLength = 4;
            this.txtControl.Name = "txtControl";
            this.txtControl.ReadOnly = true;
            this.txtControl.Size = new Size(42, 21);
            this.txtControl.TabIndex = 18;
            this.txtControl.Visible = false;
            this.txtControl.TextChanged += new EventHandler(this.txtControl_TextChanged);
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.label10.ForeColor = Color.Red;
            this.label10.Location = new Point(28, 372);
            this.label10.Name = "label10";
            this.label10.Size = new Size(122, 15);
            this.label10.TabIndex = 17;
            this.label10.Text = "UI Account No:";
            this.label10.Visible = false;
            // 
            // panel2
            // 
            this.panel2.BorderStyle = BorderStyle.Fixed3D;
            this.panel2.Controls.Add(this.label8);
            this.panel2.Controls.Add(this.txtBusiness7);
            this.panel2.Controls.Add(this.txtBusiness6);
            this.panel2.Controls.Add(this.txtBusiness5);
            this.panel2.Controls.Add(this.label7);
            this.panel2.Controls.Add(this.txtBusiness4);
            this.panel2.Controls.Add(this.label6);
            this.panel2.Controls.Add(this.label5);
            this.panel2.Controls.Add(this.txtBusiness3);
            this.panel2.Controls.Add(this.txtBusiness2);
            this.panel2.Controls.Add(this.label4);
            this.panel2.Controls.Add(this.txtBusiness1);
            this.panel2.Controls.Add(this.label3);
            this.panel2.Controls.Add(this.txtBusiness);
            this.panel2.Location = new Point(25, 145);
            this.panel2.Name = "panel2";
            this.panel2.Size = new Size(433, 224);
            this.panel2.TabIndex = 5;
            this.panel2.Paint += new PaintEventHandler(this.panel2_Paint);
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label8.Location = new Point(40, 159);
            this.label8.Name = "label8";
            this.label8.Size = new Size(112, 15);
            this.label8.TabIndex = 16;
            this.label8.Text = "Federal ID:";
            // 
            // txtBusiness7
            // 
            this.txtBusiness7.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness7.Location = new Point(175, 159);
            this.txtBusiness7.Name = "txtBusiness7";
            this.txtBusiness7.Size = new Size(147, 21);
            this.txtBusiness7.TabIndex = 11;
            this.txtBusiness7.KeyPress += new KeyPressEventHandler(this.txtBusiness7_KeyPress);
            // 
            // txtBusiness6
            // 
            this.txtBusiness6.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness6.Location = new Point(328, 132);
            this.txtBusiness6.Name = "txtBusiness6";
            this.txtBusiness6.Size = new Size(85, 21);
            this.txtBusiness6.TabIndex = 9;
            this.txtBusiness6.KeyPress += new KeyPressEventHandler(this.txtBusiness6_KeyPress);
            // 
            // txtBusiness5
            // 
            this.txtBusiness5.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness5.Location = new Point(287, 132);
            this.txtBusiness5.Name = "txtBusiness5";
            this.txtBusiness5.Size = new Size(35, 21);
            this.txtBusiness5.TabIndex = 8;
            this.txtBusiness5.KeyPress += new KeyPressEventHandler(this.txtBusiness5_KeyPress);
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label7.Location = new Point(40, 132);
            this.label7.Name = "label7";
            this.label7.Size = new Size(83, 15);
            this.label7.TabIndex = 12;
            this.label7.Text = "City/State/Zip:";
            // 
            // txtBusiness4
            // 
            this.txtBusiness4.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness4.Location = new Point(175, 132);
            this.txtBusiness4.Name = "txtBusiness4";
            this.txtBusiness4.Size = new Size(106, 21);
            this.txtBusiness4.TabIndex = 7;
            this.txtBusiness4.KeyPress += new KeyPressEventHandler(this.txtBusiness4_KeyPress);
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label6.Location = new Point(40, 105);
            this.label6.Name = "label6";
            this.label6.Size = new Size(88, 15);
            this.label6.TabIndex = 10;
            this.label6.Text = "Address 2:";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new Point(40, 78);
            this.label5.Name = "label5";
            this.label5.Size = new Size(88, 15);
            this.label5.TabIndex = 9;
            this.label5.Text = "Address 1:";
            // 
            // txtBusiness3
            // 
            this.txtBusiness3.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness3.Location = new Point(175, 105);
            this.txtBusiness3.Name = "txtBusiness3";
            this.txtBusiness3.Size = new Size(237, 21);
            this.txtBusiness3.TabIndex = 6;
            this.txtBusiness3.KeyPress += new KeyPressEventHandler(this.txtBusiness3_KeyPress);
            // 
            // txtBusiness2
            // 
            this.txtBusiness2.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness2.Location = new Point(175, 78);
            this.txtBusiness2.Name = "txtBusiness2";
            this.txtBusiness2.Size = new Size(238, 21);
            this.txtBusiness2.TabIndex = 5;
            this.txtBusiness2.KeyPress += new KeyPressEventHandler(this.txtBusiness2_KeyPress);
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new Point(40, 51);
            this.label4.Name = "label4";
            this.label4.Size = new Size(94, 15);
            this.label4.TabIndex = 6;
            this.label4.Text = "Business Name:";
            // 
            // txtBusiness1
            // 
            this.txtBusiness1.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness1.Location = new Point(175, 51);
            this.txtBusiness1.Name = "txtBusiness1";
            this.txtBusiness1.Size = new Size(237, 21);
            this.txtBusiness1.TabIndex = 4;
            this.txtBusiness1.KeyPress += new KeyPressEventHandler(this.txtBusiness1_KeyPress);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new Point(40, 24);
            this.label3.Name = "label3";
            this.label3.Size = new Size(72, 15);
            this.label3.TabIndex = 4;
            this.label3.Text = "Business ID:";
            // 
            // txtBusiness
            // 
            this.txtBusiness.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness.Location = new Point(175, 24);
            this.txtBusiness.Name = "txtBusiness";
            this.txtBusiness.Size = new Size(238, 21);
            this.txtBusiness.TabIndex = 3;
            this.txtBusiness.KeyPress += new KeyPressEventHandler(this.txtBusiness_KeyPress);
            // 
            // panel4
            // 
            this.panel4.BorderStyle = BorderStyle.Fixed3D;
            this.panel4.Controls.Add(this.lblTransmitter);
            this.panel4.Controls.Add(this.label2);
            this.panel4.Controls.Add(this.label1);
            this.panel4.Controls.Add(this.cmbCompanyName);
            this.panel4.Controls.Add(this.cmbCompanyID);
            this.panel4.Location = new Point(25, 21);
            this.panel4.Name = "panel4";
            this.panel4.Size = new Size(433, 99);
            this.panel4.TabIndex = 1;
            // 
            // lblTransmitter
            // 
            this.lblTransmitter.AutoSize = true;
            this.lblTransmitter.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblTransmitter.ForeColor = SystemColors.ActiveCaptionText;
            this.lblTransmitter.Location = new Point(21, 63);
            this.lblTransmitter.Name = "lblTransmitter";
            this.lblTransmitter.Size = new Size(235, 26);
            this.lblTransmitter.TabIndex = 5;
            this.lblTransmitter.Text = "Select the transmitter company,\nthen select Next to continue.";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new Point(172, 14);
            this.label2.Name = "label2";
            this.label2.Size = new Size(96, 15);
            this.label2.TabIndex = 4;
            this.label2.Text = "Company Name";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new Point(20, 14);
            this.label1.Name = "label1";
            this.label1.Size = new Size(74, 15);
            this.label1.TabIndex = 3;
            this.label1.Text = "Company ID";
            // 
            // cmbCompanyName
            // 
            this.cmbCompanyName.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.cmbCompanyName.Location = new Point(176, 36);
            this.cmbCompanyName.Margin = new Padding(2);
            this.cmbCompanyName.MaxDropDownItems = 20;
            this.cmbCompanyName.Name = "cmbCompanyName";
            this.cmbCompanyName.Size = new Size(237, 23);
            this.cmbCompanyName.TabIndex = 1;
            this.cmbCompanyName.SelectedIndexChanged += new EventHandler(this.cmbCompanyName_SelectedIndexChanged);
            this.cmbCompanyName.DropDownClosed += new EventHandler(this.cmbCompanyName_DropDownClosed);
            this.cmbCompanyName.KeyPress += new KeyPressEventHandler(this.cmbCompanyName_KeyPress);
            // 
            // cmbCompanyID
            // 
            this.cmbCompanyID.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.cmbCompanyID.ImeMode = ImeMode.Off;
            this.cmbCompanyID.Location = new Point(23, 38);
            this.cmbCompanyID.Margin = new Padding(2);
            this.cmbCompanyID.MaxDropDownItems = 20;
            this.cmbCompanyID.MaxLength = 8;
            this.cmbCompanyID.Name = "cmbCompanyID";
            this.cmbCompanyID.Size = new Size(148, 23);
            this.cmbCompanyID.Sorted = true;
            this.cmbCompanyID.TabIndex = 0;
            this.cmbCompanyID.SelectedIndexChanged += new EventHandler(this.cmbCompanyID_SelectedIndexChanged);
            this.cmbCompanyID.DropDownClosed += new EventHandler(this.cmbCompanyID_DropDownClosed);
            this.cmbCompanyID.KeyPress += new KeyPressEventHandler(this.cmbCompanyID_KeyPress);
            // 
            // pnlEmployer
            // 
            this.pnlEmployer.BorderStyle = BorderStyle.Fixed3D;
            this.pnlEmployer.Controls.Add(this.btnDelete);
            this.pnlEmployer.Controls.Add(this.btnAdd);
            this.pnlEmployer.Controls.Add(this.dataGridView1);
            this.pnlEmployer.Location = new Point(503, 14);
            this.pnlEmployer.Name = "pnlEmployer";
            this.pnlEmployer.Size = new Size(475, 428);
            this.pnlEmployer.TabIndex = 7;
            this.pnlEmployer.Visible = false;
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnDelete.Location = new Point(334, 377);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new Size(96, 22);
            this.btnDelete.TabIndex = 5;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new EventHandler(this.btnDelete_Click);
            // 
            // btnAdd
            // 
            this.btnAdd.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnAdd.Location = new Point(224, 378);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new Size(93, 22);
            this.btnAdd.TabIndex = 4;
            this.btnAdd.Text = "Add";
            this.btnAdd.UseVisualStyleBackColor = true;
            this.btnAdd.Click += new EventHandler(this.btnAdd_Click);
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView1.Columns.AddRange(new DataGridViewColumn[] {
            this.Column1,
            this.Column2,
            this.Column3,
            this.Column4});
            this.dataGridView1.Location = new Point(35, 17);
            this.dataGridView1.MultiSelect = false;
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.ReadOnly = true;
            this.dataGridView1.RowHeadersVisible = false;
            this.dataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView1.Size = new Size(395, 343);
            this.dataGridView1.TabIndex = 0;
            this.dataGridView1.CellContentClick += new DataGridViewCellEventHandler(this.dataGridView1_CellContentClick);
            // 
            // Column1
            // 
            this.Column1.HeaderText = "Company ID";
            this.Column1.Name = "Column1";
            this.Column1.ReadOnly = true;
            // 
            // Column2
            // 
            this.Column2.HeaderText = "Company Name";
            this.Column2.Name = "Column2";
            this.Column2.ReadOnly = true;
            this.Column2.Width = 290;
            // 
            // Column3
            // 
            this.Column3.HeaderText = "Column3";
            this.Column3.Name = "Column3";
            this.Column3.ReadOnly = true;
            this.Column3.Visible = false;
            // 
            // Column4
            // 
            this.Column4.HeaderText = "Column4";
            this.Column4.Name = "Column4";
            this.Column4.ReadOnly = true;
            this.Column4.Visible = false;
            // 
            // panel1
            // 
            this.panel1.BorderStyle = BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.label11);
            this.panel1.Controls.Add(this.txtAdditional4);
            this.panel1.Controls.Add(this.label9);
            this.panel1.Controls.Add(this.label15);
            this.panel1.Controls.Add(this.label14);
            this.panel1.Controls.Add(this.label13);
            this.panel1.Controls.Add(this.label12);
            this.panel1.Controls.Add(this.txtInfo2);
            this.panel1.Controls.Add(this.txtInfo1);
            this.panel1.Controls.Add(this.txtInfo);
            this.panel1.Controls.Add(this.checkBox1);
            this.panel1.Controls.Add(this.lblAdditional3);
            this.panel1.Controls.Add(this.lblAdditional2);
            this.panel1.Controls.Add(this.txtAdditional3);
            this.panel1.Controls.Add(this.txtAdditional2);
            this.panel1.Controls.Add(this.lblAdditional1);
            this.panel1.Controls.Add(this.txtAdditional1);
            this.panel1.Controls.Add(this.lblAdditional);
            this.panel1.Controls.Add(this.txtAdditional);
            this.panel1.Location = new Point(502, 14);
            this.panel1.Name = "panel1";
            this.panel1.Size = new Size(466, 426);
            this.panel1.TabIndex = 11;
            this.panel1.Paint += new PaintEventHandler(this.panel1_Paint);
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label11.Location = new Point(41, 310);
            this.label11.Name = "label11";
            this.label11.Size = new Size(34, 15);
            this.label11.TabIndex = 27;
            this.label11.Text = "EFIN:";
            // 
            // txtAdditional4
            // 
            this.txtAdditional4.Enabled = false;
            this.txtAdditional4.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtAdditional4.Location = new Point(175, 310);
            this.txtAdditional4.MaxLength = 6;
            this.txtAdditional4.Name = "txtAdditional4";
            this.txtAdditional4.ReadOnly = true;
            this.txtAdditional4.Size = new Size(237, 21);
            this.txtAdditional4.TabIndex = 26;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new Point(41, 173);
            this.label9.Name = "label9";
            this.label9.Size = new Size(125, 13);
            this.label9.TabIndex = 25;
            this.label9.Text = "Signer Information";
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new Point(43, 39);
            this.label15.Name = "label15";
            this.label15.Size = new Size(100, 13);
            this.label15.TabIndex = 24;
            this.label15.Text = "ERO Information";
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label14.Location = new Point(43, 115);
            this.label14.Name = "label14";
            this.label14.Size = new Size(34, 15);
            this.label14.TabIndex = 23;
            this.label14.Text = "EFIN:";
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label13.Location = new Point(42, 88);
            this.label13.Name = "label13";
            this.label13.Size = new Size(34, 15);
            this.label13.TabIndex = 22;
            this.label13.Text = "ETIN:";
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.label12.Location = new Point(43, 61);
            this.label12.Name = "label12";
            this.label12.Size = new Size(27, 15);
            this.label12.TabIndex = 21;
            this.label12.Text = "PIN:";
            // 
            // txtInfo2
            // 
            this.txtInfo2.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtInfo2.Location = new Point(176, 115);
            this.txtInfo2.MaxLength = 6;
            this.txtInfo2.Name = "txtInfo2";
            this.txtInfo2.Size = new Size(237, 21);
            this.txtInfo2.TabIndex = 20;
            this.txtInfo2.KeyPress += new KeyPressEventHandler(this.txtInfo2_KeyPress);
            // 
            // txtInfo1
            // 
            this.txtInfo1.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtInfo1.Location = new Point(176, 88);
            this.txtInfo1.MaxLength = 5;
            this.txtInfo1.Name = "txtInfo1";
            this.txtInfo1.Size = new Size(237, 21);
            this.txtInfo1.TabIndex = 19;
            // 
            // txtInfo
            // 
            this.txtInfo.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtInfo.Location = new Point(175, 61);
            this.txtInfo.MaxLength = 5;
            this.txtInfo.Name = "txtInfo";
            this.txtInfo.Size = new Size(238, 21);
            this.txtInfo.TabIndex = 18;
            this.txtInfo.KeyPress += new KeyPressEventHandler(this.txtInfo_KeyPress);
            // 
            // checkBox1
            // 
            this.checkBox1.AutoSize = true;
            this.checkBox1.Location = new Point(174, 358);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Size = new Size(106, 17);
            this.checkBox1.TabIndex = 17;
            this.checkBox1.Text = "Use Signer Fields";
            this.checkBox1.UseVisualStyleBackColor = true;
            this.checkBox1.CheckedChanged += new EventHandler(this.checkBox1_CheckedChanged);
            // 
            // lblAdditional3
            // 
            this.lblAdditional3.AutoSize = true;
            this.lblAdditional3.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional3.Location = new Point(40, 283);
            this.lblAdditional3.Name = "lblAdditional3";
            this.lblAdditional3.Size = new Size(82, 15);
            this.lblAdditional3.TabIndex = 10;
            this.lblAdditional3.Text = "Signer Phone:";
            // 
            // lblAdditional2
            // 
            this.lblAdditional2.AutoSize = true;
            this.lblAdditional2.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional2.Location = new Point(40, 256);
            this.lblAdditional2.Name = "lblAdditional2";
            this.lblAdditional2.Size = new Size(99, 15);
            this.lblAdditional2.TabIndex = 9;
            this.lblAdditional2.Text = "Signature PIN:";
            // 
            // txtAdditional3
            // 
            this.txtAdditional3.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtAdditional3.Location = new Point(175, 283);
            this.txtAdditional3.Name = "txtAdditional3";
            this.txtAdditional3.Size = new Size(237, 21);
            this.txtAdditional3.TabIndex = 8;
            this.txtAdditional3.KeyPress += new KeyPressEventHandler(this.txtAdditional3_KeyPress);
            // 
            // txtAdditional2
            // 
            this.txtAdditional2.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtAdditional2.Location = new Point(175, 256);
            this.txtAdditional2.MaxLength = 10;
            this.txtAdditional2.Name = "txtAdditional2";
            this.txtAdditional2.Size = new Size(238, 21);
            this.txtAdditional2.TabIndex = 7;
            this.txtAdditional2.KeyPress += new KeyPressEventHandler(this.txtAdditional2_KeyPress);
            // 
            // lblAdditional1
            // 
            this.lblAdditional1.AutoSize = true;
            this.lblAdditional1.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional1.Location = new Point(39, 229);
            this.lblAdditional1.Name = "lblAdditional1";
            this.lblAdditional1.Size = new Size(69, 15);
            this.lblAdditional1.TabIndex = 6;
            this.lblAdditional1.Text = "Signer Title:";
            // 
            // txtAdditional1
            // 
            this.txtAdditional1.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtAdditional1.Location = new Point(175, 229);
            this.txtAdditional1.Name = "txtAdditional1";
            this.txtAdditional1.Size = new Size(237, 21);
            this.txtAdditional1.TabIndex = 5;
            this.txtAdditional1.KeyPress += new KeyPressEventHandler(this.txtAdditional1_KeyPress);
            // 
            // lblAdditional
            // 
            this.lblAdditional.AutoSize = true;
            this.lblAdditional.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional.Location = new Point(39, 202);
            this.lblAdditional.Name = "lblAdditional";
            this.lblAdditional.Size = new Size(80, 15);
            this.lblAdditional.TabIndex = 4;
            this.lblAdditional.Text = "Signer Name:";
            // 
            // txtAdditional
            // 
            this.txtAdditional.Font = new Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtAdditional.Location = new Point(175, 202);
            this.txtAdditional.Name = "txtAdditional";
            this.txtAdditional.Size = new Size(238, 21);
            this.txtAdditional.TabIndex = 0;
            this.txtAdditional.KeyPress += new KeyPressEventHandler(this.txtAdditional_KeyPress);
            // 
            // notifyIcon1
            // 
            this.notifyIcon1.Text = "Transmitter";
            this.notifyIcon1.Visible = true;
            // 
            // frmTransmitter
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = SystemColors.InactiveCaption;
            this.ClientSize = new Size(990, 540);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.pnlCompany);
            this.Controls.Add(this.btnPrevious);
            this.Controls.Add(this.btnNext);
            this.Controls.Add(this.pnlEmployer);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmTransmitter";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Transmitter";
            this.Load += new EventHandler(this.frmTransmitter_Load);
            this.Shown += new EventHandler(this.frmTransmitter_Shown);
            this.pnlCompany.ResumeLayout(false);
            this.pnlCompany.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel4.ResumeLayout(false);
            this.panel4.PerformLayout();
            this.pnlEmployer.ResumeLayout(false);
            ((ISupportInitialize)(this.dataGridView1)).EndInit();
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.ResumeLayout(false);
        }
        #endregion
    }
}
