/*
 * Gathers what an original 1098/1099 transmission needs and hands it to XML1099.composeXML in one
 * click. The constructor fills the transmitter dropdown with every business, but the payer grid
 * only with businesses that have forms for the year, each row checked. Process requires a
 * transmitter and a TCC, builds an IssuerData and a _1099grid for each checked row, and builds the
 * transmitter record from the chosen company plus the preparer. Both checkboxes pass straight
 * through to composeXML, whose valid companies, errors and file count fill the result box.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Starts an original 1098/1099 transmission for a tax year: the transmitter company and its
    /// TCC, then the payer companies and the forms each filed that year. Process writes the
    /// transmission files (one a form) into the data folder as one zip, or moves them into a
    /// folder there for direct state filing.
    /// </summary>
    public class frm1099Transmitter : Form
    {
        private string strTaxYr;
        private DataUtilities data = new DataUtilities();
        private List<BusinessInfo> businessList = new List<BusinessInfo>();

        private Label label1;
        private Label label2;
        private ComboBox cmbCompanyID;
        private Label lblCompanyName;
        private TextBox txtTCC;
        private DataGridView dataGridView_Issuer;
        private DataGridViewCheckBoxColumn colSelect;
        private DataGridViewTextBoxColumn colCompanyID;
        private DataGridViewTextBoxColumn colCompanyName;
        private DataGridViewTextBoxColumn colForms;
        private CheckBox chkDontIncludeUnder;
        private CheckBox chkStateDirectFiling;
        private TextBox txtResult;
        private Button btnPrevious;
        private Button btnProcess;

        /// <summary>
        /// taxYr goes through Convert.ToInt32 here and again in Process, so a non-numeric year
        /// throws a FormatException.
        /// </summary>
        public frm1099Transmitter(string taxYr)
        {
            InitializeComponent();
            strTaxYr = taxYr;
            Text = "1098/1099 Transmission " + taxYr;
            businessList = data.getBusinessList();
            foreach (BusinessInfo bi in businessList)
            {
                cmbCompanyID.Items.Add(bi.BusinessId);
                // Each business costs one form-list query here, and each checked row costs another
                // when Process runs.
                List<string> forms = data.get1099List(bi.BusinessId, Convert.ToInt32(taxYr));
                if (forms.Count > 0)
                    dataGridView_Issuer.Rows.Add(true, bi.BusinessId, bi.BusinessName, string.Join(", ", forms));
            }
        }

        /// <summary>
        /// The name is looked up from the shown ID text, so the label follows every change of
        /// selection.
        /// </summary>
        private void cmbCompanyID_SelectedIndexChanged(object sender, EventArgs e)
        {
            lblCompanyName.Text = new ComboUtilities().findName(businessList, cmbCompanyID.Text);
        }

        /// <summary>
        /// The transmitter is the selected company with the preparer as its contact.
        /// </summary>
        private TransmitterInfo fillTransmitter(string companyID)
        {
            // Both TIN and ZIP lose their hyphens, so 12-3456789 becomes 123456789 and 12345-6789
            // becomes 123456789, while the TIN type code is fixed at E.
            BusinessInfo business = data.getBusinessInfo(companyID);
            AddressInfo address = data.getAdrressInfo(business.idAddressInfo, companyID);
            PreparerInfo pr = new XMLutil().getPreparer();
            TransmitterInfo transmitter = new TransmitterInfo();
            transmitter.companyID = companyID;
            transmitter.TCC = txtTCC.Text.Trim();
            transmitter.TIN = business.FederalId.Replace("-", "").Trim();
            transmitter.TINSubmittedTypeCd = "E";
            transmitter.PersonNm = business.OwnerName;
            transmitter.BusinessID = business.BusinessId;
            transmitter.BusinessName = business.BusinessName;
            transmitter.AddressLine1Txt = address.address1;
            transmitter.AddressLine2Txt = address.address2;
            transmitter.CityNm = address.city;
            transmitter.StateAbbreviationCd = address.state;
            transmitter.ZIPCd = address.zip.Replace("-", "");
            transmitter.contactPersonNm = pr.PreparerContactName;
            transmitter.contactEmail = pr.PreparerEmail;
            transmitter.contactPhoneNum = pr.PreparerPhoneNumber;
            return transmitter;
        }

        private void btnProcess_Click(object sender, EventArgs e)
        {
            // The transmitter and TCC are checked before any grid row is read, so nothing is
            // processed when either is missing.
            if (cmbCompanyID.SelectedItem == null)
            {
                MessageBox.Show("Please select a transmitter company ID.");
                return;
            }
            if (txtTCC.Text.Trim() == "")
            {
                MessageBox.Show("Please Input a TCC", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            List<IssuerData> issuers = new List<IssuerData>();
            List<_1099grid> companies = new List<_1099grid>();
            foreach (DataGridViewRow row in dataGridView_Issuer.Rows)
            {
                // Convert.ToBoolean turns a null cell into false, so such a row is skipped like an
                // unchecked one.
                if (!Convert.ToBoolean(row.Cells[0].Value))
                    continue;
                string companyID = row.Cells[1].Value.ToString();
                IssuerData issuer = new Issuer1099Processor().Process1099Issuer(companyID);
                issuer.companyID = companyID;
                issuer.EIN = companyID;
                issuers.Add(issuer);
                _1099grid company = new _1099grid();
                company.companyId = companyID;
                company.companyName = row.Cells[2].Value.ToString();
                // The form list is read again rather than taken from the grid's Forms cell, and
                // each entry is mapped to its display name through formTypeName.
                data.get1099List(companyID, Convert.ToInt32(strTaxYr)).ForEach(form => company.list1099.Add(DataUtilities.formTypeName(form)));
                companies.Add(company);
            }
            if (companies.Count == 0)
            {
                MessageBox.Show("Please select the payer companies to transmit.");
                return;
            }
            string strFile = "";
            int validCount = 0;
            List<string> validComp = new List<string>();
            // strFile, validComp and validCount come back by ref and are read only after
            // composeXML returns.
            List<ErrorUtilities> errors = new XML1099().composeXML(strTaxYr, fillTransmitter(cmbCompanyID.SelectedItem.ToString()), issuers, companies,
                ref strFile, new XMLutil().getPreparer(), ref validComp, ref validCount, chkDontIncludeUnder.Checked, chkStateDirectFiling.Checked);
            // The result box shows the valid companies, a blank line, the error count with one
            // line per error as business ID and message, then the written file count and path.
            List<string> lines = new List<string>(validComp);
            lines.Add("");
            lines.Add("Errors: " + errors.Count);
            errors.ForEach(err => lines.Add(err.strBusinessID + ": " + err.Error));
            lines.Add("");
            lines.Add("Files written: " + validCount + "   " + (strFile == "" ? "" : strFile));
            txtResult.Lines = lines.ToArray();
        }

        private void btnPrevious_Click(object sender, EventArgs e)
        {
            Close();
            // This relies on frmYear.frmYearPtr holding a live year form to show once this window
            // closes.
            frmYear.frmYearPtr.Show();
        }

        /// <summary>
        /// The TCC box accepts at most five characters and upper-cases them, and the grid forbids
        /// adding or deleting rows, leaving only the Select column editable.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.label2 = new Label();
            this.cmbCompanyID = new ComboBox();
            this.lblCompanyName = new Label();
            this.txtTCC = new TextBox();
            this.dataGridView_Issuer = new DataGridView();
            this.colSelect = new DataGridViewCheckBoxColumn();
            this.colCompanyID = new DataGridViewTextBoxColumn();
            this.colCompanyName = new DataGridViewTextBoxColumn();
            this.colForms = new DataGridViewTextBoxColumn();
            this.chkDontIncludeUnder = new CheckBox();
            this.chkStateDirectFiling = new CheckBox();
            this.txtResult = new TextBox();
            this.btnPrevious = new Button();
            this.btnProcess = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView_Issuer)).BeginInit();
            this.SuspendLayout();
            this.label1.Location = new System.Drawing.Point(12, 15);
            this.label1.Size = new System.Drawing.Size(130, 20);
            this.label1.Text = "Transmitter company:";
            this.cmbCompanyID.DropDownStyle = ComboBoxStyle.DropDownList;
            this.cmbCompanyID.Location = new System.Drawing.Point(150, 12);
            this.cmbCompanyID.Name = "cmbCompanyID";
            this.cmbCompanyID.Size = new System.Drawing.Size(140, 21);
            this.cmbCompanyID.SelectedIndexChanged += new EventHandler(this.cmbCompanyID_SelectedIndexChanged);
            this.lblCompanyName.Location = new System.Drawing.Point(300, 15);
            this.lblCompanyName.Name = "lblCompanyName";
            this.lblCompanyName.Size = new System.Drawing.Size(360, 20);
            this.label2.Location = new System.Drawing.Point(12, 45);
            this.label2.Size = new System.Drawing.Size(130, 20);
            this.label2.Text = "TCC:";
            this.txtTCC.CharacterCasing = CharacterCasing.Upper;
            this.txtTCC.Location = new System.Drawing.Point(150, 42);
            this.txtTCC.MaxLength = 5;
            this.txtTCC.Name = "txtTCC";
            this.txtTCC.Size = new System.Drawing.Size(80, 20);
            this.colSelect.HeaderText = "Select";
            this.colSelect.Name = "Select";
            this.colSelect.Width = 50;
            this.colCompanyID.HeaderText = "Payer ID";
            this.colCompanyID.Name = "Payer ID";
            this.colCompanyID.ReadOnly = true;
            this.colCompanyName.HeaderText = "Payer Name";
            this.colCompanyName.Name = "Payer Name";
            this.colCompanyName.ReadOnly = true;
            this.colCompanyName.Width = 220;
            this.colForms.HeaderText = "Forms";
            this.colForms.Name = "Forms";
            this.colForms.ReadOnly = true;
            this.colForms.Width = 240;
            this.dataGridView_Issuer.AllowUserToAddRows = false;
            this.dataGridView_Issuer.AllowUserToDeleteRows = false;
            this.dataGridView_Issuer.Columns.AddRange(new DataGridViewColumn[] { this.colSelect, this.colCompanyID, this.colCompanyName, this.colForms });
            this.dataGridView_Issuer.Location = new System.Drawing.Point(12, 75);
            this.dataGridView_Issuer.Name = "dataGridView_Issuer";
            this.dataGridView_Issuer.RowHeadersVisible = false;
            this.dataGridView_Issuer.Size = new System.Drawing.Size(660, 160);
            this.chkDontIncludeUnder.Location = new System.Drawing.Point(12, 243);
            this.chkDontIncludeUnder.Name = "chkDontIncludeUnder";
            this.chkDontIncludeUnder.Size = new System.Drawing.Size(330, 20);
            this.chkDontIncludeUnder.Text = "Leave out MISC and NEC returns under $600";
            this.chkStateDirectFiling.Location = new System.Drawing.Point(350, 243);
            this.chkStateDirectFiling.Name = "chkStateDirectFiling";
            this.chkStateDirectFiling.Size = new System.Drawing.Size(320, 20);
            this.chkStateDirectFiling.Text = "Direct state filing (files in a folder, not zipped)";
            this.txtResult.Location = new System.Drawing.Point(12, 270);
            this.txtResult.Multiline = true;
            this.txtResult.Name = "txtResult";
            this.txtResult.ReadOnly = true;
            this.txtResult.ScrollBars = ScrollBars.Both;
            this.txtResult.Size = new System.Drawing.Size(660, 170);
            this.txtResult.WordWrap = false;
            this.btnPrevious.Location = new System.Drawing.Point(492, 450);
            this.btnPrevious.Name = "btnPrevious";
            this.btnPrevious.Size = new System.Drawing.Size(85, 27);
            this.btnPrevious.Text = "Previous";
            this.btnPrevious.Click += new EventHandler(this.btnPrevious_Click);
            this.btnProcess.Location = new System.Drawing.Point(587, 450);
            this.btnProcess.Name = "btnProcess";
            this.btnProcess.Size = new System.Drawing.Size(85, 27);
            this.btnProcess.Text = "Process";
            this.btnProcess.Click += new EventHandler(this.btnProcess_Click);
            this.ClientSize = new System.Drawing.Size(684, 489);
            this.Controls.AddRange(new Control[] { this.label1, this.cmbCompanyID, this.lblCompanyName, this.label2, this.txtTCC,
                this.dataGridView_Issuer, this.chkDontIncludeUnder, this.chkStateDirectFiling, this.txtResult, this.btnPrevious, this.btnProcess });
            this.Name = "frm1099Transmitter";
            this.StartPosition = FormStartPosition.CenterScreen;
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView_Issuer)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
