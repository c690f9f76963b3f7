/*
 * Collects the data for a corrected 1099 filing. Picking a company in either combo box fills
 * read-only text boxes through FillBusiness. Add Transmitter then puts that company into a one-row
 * grid and builds _1099transmitter, collecting error codes. Add Issuer fills issuer from the text
 * boxes and lists that company's corrected entries for the tax year in the issuer grid, keeping
 * each entry in m_correctedGrid. Next takes the first checked row and finds its entry. It checks
 * the receipt, submission and record IDs, joins them into a key, and opens a follow-on form chosen
 * by the first checked correction box. The company must be chosen first, and Next refuses to go on
 * until the transmitter grid has a row.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using System.Windows.Forms;
using WELSANOR;

namespace TorsaVan
{
    /// <summary>
    /// Form for one tax year, passed to the constructor. Its fields hold the state shared between
    /// the button handlers; no handler recomputes what an earlier one stored.
    /// </summary>
    public class Transmitter1099_Corrected : Form
    {
        /// <summary>
        /// Keyed by transmitter-grid row index. button1_Click drops a row's entry when that row is
        /// deleted.
        /// </summary>
        Dictionary<int, List<string>> rowOptions = new Dictionary<int, List<string>>();

        #region Global Objects
        /// <summary>
        /// Filled once by getBusiness. FillBusiness and the findName/findID lookups search it, so
        /// both combos depend on it.
        /// </summary>
        List<BusinessInfo> businessList1 = new List<BusinessInfo>();
        ComboUtilities cbutil = new ComboUtilities();
        XMLutil util = new XMLutil();
        DataUtilities data = new DataUtilities();
        StringUtilities strU = new StringUtilities();

        /// <summary>
        /// Static, so it holds the last instance that opened a follow-on form from btnNext_Click.
        /// </summary>
        public static Form frmTransmitter1099Prc;

        /// <summary>
        /// FillTransmitter fills it and FillIssuer also writes its TINSubmittedTypeCd. It is passed
        /// as is to the follow-on form, so any field not reassigned keeps its value from an earlier
        /// company.
        /// </summary>
        TransmitterInfo _1099transmitter = new TransmitterInfo();
        /// <summary>
        /// Replaced in the constructor by the stored preparer. FillTransmitter takes the contact
        /// name, phone and email from this cached copy.
        /// </summary>
        PreparerInfo pr = new PreparerInfo();
        /// <summary>
        /// FillIssuer fills either the person-name fields or the business-name fields. The set it
        /// skips keeps whatever an earlier call left in it.
        /// </summary>
        IssuerData issuer = new IssuerData();
        /// <summary>
        /// Holds the last vendor record looked up in addIssuer_Btn_Click. DeleteSelectedRows resets
        /// it.
        /// </summary>
        Vendor vendor = new Vendor();
        /// <summary>
        /// Holds the last employee record looked up for a payroll row. DeleteSelectedRows resets
        /// it.
        /// </summary>
        EmployeeInfo employeeInfo = new EmployeeInfo();

        bool payroll = false;
        /// <summary>
        /// Splits the owner name into first and last name, or shapes the business name, for the
        /// issuer.
        /// </summary>
        FormValidator validator = new FormValidator();

        #endregion

        #region Global Lists
        /// <summary>
        /// Every entry loaded by Add Issuer is appended here, and btnNext_Click searches it.
        /// Clearing the issuer grid does not empty this list, so later searches can match entries
        /// from earlier loads.
        /// </summary>
        List<CorrectedEntryGrid> m_correctedGrid = new List<CorrectedEntryGrid>();
        #endregion
        /// <summary>
        /// Receives the error codes from FillTransmitter. addTransmitter_Btn_Click replaces it with
        /// a new list after each use, so codes from one press never carry over to the next.
        /// </summary>
        List<ErrorUtilities> tranismitterErr = new List<ErrorUtilities>();

        #region Global Strings
        /// <summary>
        /// Set in the constructor. It is passed to the corrected-list query and to the follow-on
        /// form.
        /// </summary>
        string strTaxYr;
        string strCompanyID;
        #endregion

        #region Controls
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.DataGridView dataGridView_Transmitter;
        private System.Windows.Forms.Button addTransmitter_Btn;
        private System.Windows.Forms.Button btnPrevious;
        private System.Windows.Forms.Button btnNext;
        private System.Windows.Forms.Panel pnlEmployer;
        private System.Windows.Forms.DataGridView dataGridView_Issuer;
        private System.Windows.Forms.Button addIssuer_Btn;
        private System.Windows.Forms.Panel pnlCompany;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label9;
        /// <summary>
        /// TCC box: the only editable text box in the company panel, limited to 5 characters. It
        /// must be non-empty for Add Transmitter and is cleared after each add.
        /// </summary>
        private System.Windows.Forms.TextBox txtBusiness8;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox txtBusiness9;
        private System.Windows.Forms.Label label8;
        /// <summary>
        /// Federal ID copied from BusinessInfo.FederalId. FillTransmitter and FillIssuer take the
        /// TIN and its dash count from this box, not from the database record.
        /// </summary>
        private System.Windows.Forms.TextBox txtBusiness7;
        private System.Windows.Forms.TextBox txtBusiness6;
        private System.Windows.Forms.TextBox txtBusiness5;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox txtBusiness4;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox txtBusiness3;
        private System.Windows.Forms.TextBox txtBusiness2;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtBusiness1;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtBusiness;
        private System.Windows.Forms.Panel panel4;
        private System.Windows.Forms.Label lblTransmitter;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        internal System.Windows.Forms.ComboBox cmbCompanyName;
        public System.Windows.Forms.ComboBox cmbCompanyID;
        private System.Windows.Forms.Panel panel5;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.TextBox txtContact4;
        private System.Windows.Forms.TextBox txtContact3;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.TextBox txtContact2;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.TextBox txtContact1;
        private System.Windows.Forms.Panel panel3;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.TextBox txtSubmissionID;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.TextBox txtRecordID;
        private System.Windows.Forms.Label label25;
        /// <summary>
        /// Receipt ID box. btnNext_Click strips its dashes and needs exactly 26 characters left.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox maskedTextBox1;
        private System.Windows.Forms.Button button1;
        /// <summary>
        /// The four correction boxes are not exclusive. btnNext_Click tests them in a fixed order
        /// and acts only on the first one that is checked.
        /// </summary>
        private System.Windows.Forms.CheckBox incorrectFrmtoRcpnt_checkBox1;
        private System.Windows.Forms.CheckBox incorrectAmount_checkBox;
        private System.Windows.Forms.CheckBox incorrectFrmTypecheckBox;
        private System.Windows.Forms.CheckBox recipientCheckBox;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Button deleteIssuer_btn;
        #endregion

        #region Constructor
        /// <summary>
        /// InitializeComponent must run first because every later call touches controls. The tax
        /// year is stored only after the combos are filled, but nothing in between reads it.
        /// </summary>
        public Transmitter1099_Corrected(string taxYr)
        {
            InitializeComponent();
            // Blink returns to this constructor at its first await, so the color loop runs on
            // without blocking construction.
            Blink();
            InitializeGrids();
            getBusiness();

            strTaxYr = taxYr;
            pr = util.getPreparer();

        }
        #endregion

        #region UI Functions
        /// <summary>
        /// Toggles label21 between Maroon and Red every 500 ms. The loop has no exit. Each await
        /// resumes on the synchronization context of the thread that built the form, so the color
        /// change runs on the UI thread.
        /// </summary>
        private async void Blink()
        {
            while (true)
            {
                // Any color other than Maroon becomes Maroon. The designer starts the label at
                // Maroon, so the first pass turns it Red.
                label21.ForeColor = label21.ForeColor == Color.Maroon ? Color.Red : Color.Maroon;
                await Task.Delay(500);
            }
        }
        #endregion

        /// <summary>
        /// The grid columns are created here rather than in the designer. The column Name values
        /// are the keys that btnNext_Click uses to read cells.
        /// </summary>
        private void InitializeGrids()
        {
            dataGridView_Transmitter.AllowUserToAddRows = false;
            dataGridView_Transmitter.AllowUserToDeleteRows = false;
            dataGridView_Transmitter.AllowUserToResizeRows = false;
            dataGridView_Transmitter.RowHeadersVisible = false;
            dataGridView_Transmitter.AllowUserToAddRows = false;
            // This later assignment wins, so users can delete transmitter rows with the Delete key
            // as well as with button1.
            dataGridView_Transmitter.AllowUserToDeleteRows = true;

            DataGridViewTextBoxColumn col_Tranmitter_companyId = new DataGridViewTextBoxColumn();
            col_Tranmitter_companyId.Name = "Company ID";
            col_Tranmitter_companyId.HeaderText = "Company ID";
            col_Tranmitter_companyId.Width = 200;
            col_Tranmitter_companyId.ReadOnly = false;

            DataGridViewTextBoxColumn col_Transmitter_Name = new DataGridViewTextBoxColumn();
            col_Transmitter_Name.Name = "Company Name";
            col_Transmitter_Name.HeaderText = "Company Name";
            col_Transmitter_Name.Width = 400;
            col_Transmitter_Name.ReadOnly = false;

            dataGridView_Transmitter.Columns.Add(col_Tranmitter_companyId);
            dataGridView_Transmitter.Columns.Add(col_Transmitter_Name);


            dataGridView_Issuer.AllowUserToAddRows = false;
            dataGridView_Issuer.AllowUserToDeleteRows = false;
            dataGridView_Issuer.AllowUserToResizeRows = false;
            dataGridView_Issuer.RowHeadersVisible = false;
            dataGridView_Issuer.AllowUserToAddRows = false;
            dataGridView_Issuer.AllowUserToDeleteRows = true;

            DataGridViewTextBoxColumn col_Issuer_companyId = new DataGridViewTextBoxColumn();
            // The column Name is the string btnNext_Click passes to Cells[...]. Renaming a column
            // needs the same change there.
            col_Issuer_companyId.Name = "Employer ID";
            col_Issuer_companyId.HeaderText = "Employer ID";
            col_Issuer_companyId.Width = 120;
            col_Issuer_companyId.ReadOnly = true;

            DataGridViewTextBoxColumn col_Issuer_vendorId = new DataGridViewTextBoxColumn();
            col_Issuer_vendorId.Name = "Recipient ID";
            col_Issuer_vendorId.HeaderText = "Recipient ID";
            col_Issuer_vendorId.Width = 110;
            col_Issuer_vendorId.ReadOnly = true;

            DataGridViewTextBoxColumn col_Issuer_vendorName = new DataGridViewTextBoxColumn();
            col_Issuer_vendorName.Name = "Recipient Name";
            col_Issuer_vendorName.HeaderText = "Recipient Name";
            col_Issuer_vendorName.Width = 145;
            col_Issuer_vendorName.ReadOnly = true;

            DataGridViewTextBoxColumn col_Issuer_1099Type = new DataGridViewTextBoxColumn();
            col_Issuer_1099Type.Name = "1099 Type";
            col_Issuer_1099Type.HeaderText = "1099 Type";
            col_Issuer_1099Type.Width = 135;
            col_Issuer_1099Type.ReadOnly = true;

            DataGridViewCheckBoxColumn col_Issuer_Selected = new DataGridViewCheckBoxColumn();
            // Added first below, so it becomes column index 0. dataGridViewIssuer_MouseClick
            // relies on that index to keep a single row checked.
            col_Issuer_Selected.Name = "Select";
            col_Issuer_Selected.HeaderText = "Select";
            col_Issuer_Selected.Width = 70;

            DataGridViewTextBoxColumn col_Issuer_Vendor_Payroll = new DataGridViewTextBoxColumn();
            col_Issuer_Vendor_Payroll.Name = "Type";
            col_Issuer_Vendor_Payroll.HeaderText = "";
            col_Issuer_Vendor_Payroll.Width = 32;
            col_Issuer_Vendor_Payroll.ReadOnly = true;

            // The order of these Add calls sets column positions. addIssuer_Btn_Click passes row
            // values positionally in exactly this order: Select, Employer ID, Recipient ID,
            // Recipient Name, 1099 Type, Type.
            dataGridView_Issuer.Columns.Add(col_Issuer_Selected);
            dataGridView_Issuer.Columns.Add(col_Issuer_companyId);
            dataGridView_Issuer.Columns.Add(col_Issuer_vendorId);
            dataGridView_Issuer.Columns.Add(col_Issuer_vendorName); 
            dataGridView_Issuer.Columns.Add(col_Issuer_1099Type);
            dataGridView_Issuer.Columns.Add(col_Issuer_Vendor_Payroll);


        }

        #region Filling Text Box Functions
        /// <summary>
        /// Fills both combos in list order. cmbCompanyID is Sorted in the designer, so the two
        /// lists do not line up by index; they are linked by value through findName and findID.
        /// </summary>
        private void getBusiness()
        {
            businessList1 = data.getBusinessList();

            foreach (BusinessInfo s in businessList1)
            {
                // Items.Add throws on a null item and the catch swallows it. A null BusinessId
                // skips the whole business; a null BusinessName leaves the ID listed without its
                // name.
                try
                {
                    cmbCompanyID.Items.Add(s.BusinessId);
                    cmbCompanyName.Items.Add(s.BusinessName);
                }
                catch (Exception)
                {
                }
            }
        }
        #endregion

        #region ComboBox
        /// <summary>
        /// The color resets undo the MistyRose marks from addTransmitter_Btn_Click. On Enter, the
        /// selected ID's name and details are filled in. Typed text that selects no item leaves
        /// SelectedItem null, so ToString throws and the catch reports "not found" and clears both
        /// combos.
        /// </summary>
        private void cmbCompanyID_KeyPress(object sender, KeyPressEventArgs e)
        {
            txtBusiness7.BackColor = Color.White;
            txtBusiness2.BackColor = Color.White;
            txtBusiness4.BackColor = Color.White;
            txtBusiness5.BackColor = Color.White;
            txtBusiness6.BackColor = Color.White;
            txtBusiness9.BackColor = Color.White;
            try
            {
                cbutil.AutoComplete(cmbCompanyID, e, false);

                if (e.KeyChar == (char)Keys.Enter)
                {
                    ComboUtilities util = new ComboUtilities();
                    cmbCompanyName.Text = util.findName(businessList1, cmbCompanyID.SelectedItem.ToString());
                    FillBusiness(cmbCompanyID.SelectedItem.ToString());

                    txtBusiness.Focus();
                    // No transmitter row yet means the user still has to type a TCC, so focus goes
                    // there. Otherwise focus moves to Add Issuer, which is highlighted.
                    if (dataGridView_Transmitter.Rows.Count < 1)
                    {
                        txtBusiness8.Focus();

                    }
                    else
                    {
                        addIssuer_Btn.Focus();
                        addIssuer_Btn.BackColor = Color.Khaki;
                    }
                }
            }
            catch
            {
                MessageBox.Show("Available Records for \"" + cmbCompanyID.Text + "\" not found", "Not Found!", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }

        /// <summary>
        /// DropDownClosed fires even when the list closes without a choice. If nothing is selected,
        /// SelectedItem is null and the catch shows the "not found" message.
        /// </summary>
        private void cmbCompanyID_DropDownClosed(object sender, EventArgs e)
        {
            txtBusiness7.BackColor = Color.White;
            txtBusiness2.BackColor = Color.White;
            txtBusiness4.BackColor = Color.White;
            txtBusiness5.BackColor = Color.White;
            txtBusiness6.BackColor = Color.White;
            txtBusiness9.BackColor = Color.White;
            try
            {
                ComboUtilities util = new ComboUtilities();
                cmbCompanyName.Text = util.findName(businessList1, cmbCompanyID.SelectedItem.ToString());
                FillBusiness(cmbCompanyID.SelectedItem.ToString());
                if (dataGridView_Transmitter.Rows.Count < 1)
                {
                    txtBusiness8.Focus();

                }
                else
                {
                    addIssuer_Btn.Focus();
                    addIssuer_Btn.BackColor = Color.Khaki;
                }
            }
            catch
            {
                MessageBox.Show("Available Records for \"" + cmbCompanyID.Text + "\" not found", "Not Found!", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }

        /// <summary>
        /// Works in the opposite direction to the ID handlers: the chosen name is mapped to an ID
        /// with findID. The combo's Text, not its SelectedItem, is then passed to FillBusiness.
        /// </summary>
        private void cmbCompanyName_DropDownClosed(object sender, EventArgs e)
        {
            txtBusiness7.BackColor = Color.White;
            txtBusiness2.BackColor = Color.White;
            txtBusiness4.BackColor = Color.White;
            txtBusiness5.BackColor = Color.White;
            txtBusiness6.BackColor = Color.White;
            txtBusiness9.BackColor = Color.White;
            try
            {
                ComboUtilities util = new ComboUtilities();
                cmbCompanyID.Text = util.findID(businessList1, cmbCompanyName.SelectedItem.ToString());

                FillBusiness(cmbCompanyID.Text);
                if (dataGridView_Transmitter.Rows.Count < 1)
                {
                    txtBusiness8.Focus();

                }
                else
                {
                    addIssuer_Btn.Focus();
                    addIssuer_Btn.BackColor = Color.Khaki;
                }
            }
            catch
            {
                MessageBox.Show("Available Records for \"" + cmbCompanyID.Text + "\" not found", "Not Found!", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }

        /// <summary>
        /// Same flow as cmbCompanyName_DropDownClosed, but it runs only when the key pressed is
        /// Enter. Auto-complete runs on every key.
        /// </summary>
        private void companyName_KeyPress(object sender, KeyPressEventArgs e)
        {
            txtBusiness7.BackColor = Color.White;
            txtBusiness2.BackColor = Color.White;
            txtBusiness4.BackColor = Color.White;
            txtBusiness5.BackColor = Color.White;
            txtBusiness6.BackColor = Color.White;
            txtBusiness9.BackColor = Color.White;
            try
            {
                cbutil.AutoComplete(cmbCompanyName, e, false);
                if (e.KeyChar == (char)Keys.Enter)
                {
                    ComboUtilities util = new ComboUtilities();
                    cmbCompanyID.Text = util.findID(businessList1, cmbCompanyName.SelectedItem.ToString());
                    FillBusiness(cmbCompanyID.Text);
                    if (dataGridView_Transmitter.Rows.Count < 1)
                    {
                        txtBusiness8.Focus();

                    }
                    else
                    {
                        addIssuer_Btn.Focus();
                        addIssuer_Btn.BackColor = Color.Khaki;
                    }
                }
            }
            catch
            {
                MessageBox.Show("Available Records for \"" + cmbCompanyID.Text + "\" not found", "Not Found!", MessageBoxButtons.OK);
                cmbCompanyID.Text = "";
                cmbCompanyName.Text = "";
            }
        }
        #endregion

        /// <summary>
        /// Linear scan of businessList1. If no ID matches, nothing changes and the boxes keep the
        /// previous company's values. If several match, each one refills the boxes and the last
        /// match wins.
        /// </summary>
        private void FillBusiness(string companyID)
        {
            if (businessList1.Count > 0)
            {
            
                foreach (BusinessInfo b in businessList1)
                {
                    if (b.BusinessId == companyID)
                    {
                        txtBusiness.Text = b.BusinessId; 
                        txtBusiness1.Text = b.BusinessName;
                        FillAdrress(b.idAddressInfo,b.BusinessId);
                        FillPreparer();
                        txtBusiness7.Text = b.FederalId;
                        txtBusiness9.Text = b.OwnerName; 
                    }
                }
            }
        }

        /// <summary>
        /// When no address is found, the five address boxes keep whatever they held before.
        /// </summary>
        private void FillAdrress(long id, string compid)
        {
            AddressInfo address = data.getAdrressInfo(id,compid);
            if (address != null)
            {
                txtBusiness2.Text = address.address1;
                txtBusiness3.Text = address.address2;
                txtBusiness4.Text = address.city;
                txtBusiness5.Text = address.state;
                txtBusiness6.Text = address.zip;
            }
        }

        /// <summary>
        /// Reads the preparer again on each call, separately from the pr field cached in the
        /// constructor. Only the contact boxes use this copy. An empty value leaves the box's
        /// previous text in place.
        /// </summary>
        private void FillPreparer()
        {
            XMLutil util = new XMLutil();
            PreparerInfo preparer = new PreparerInfo();
            preparer = util.getPreparer();

            if (preparer.PreparerContactName != "")
            {
                txtContact1.Text = preparer.PreparerContactName;
            }
            if (preparer.PreparerEmail != "")
            {
                txtContact2.Text = preparer.PreparerEmail;
            }
            if (preparer.PreparerPhoneNumber != "")
            {
                txtContact3.Text = preparer.PreparerPhoneNumber;
            }
            if (preparer.PreparerFaxNumer != "")
            {
                txtContact4.Text = preparer.PreparerFaxNumer;
            }
        }

        /// <summary>
        /// True for two or more dashes. "123-45-6789" has 2 and gives true; "12-3456789" has 1 and
        /// gives false.
        /// </summary>
        private bool HasMoreThanOneDash(string s)
        {
            return s.Count(c => c == '-') > 1;
        }

        private void FillTransmitter(string companyID,ref List<ErrorUtilities> transmitterErr)
        {
            BusinessInfo business = data.getBusinessInfo(companyID);
            AddressInfo address = data.getAdrressInfo(business.idAddressInfo, companyID);
            // The length is counted with dashes. "12-3456789" has 10 characters and passes.
            // "123-45-6789" has 11 and gives Error 07, though the dash test below still runs for
            // it.
            if (txtBusiness7.Text.Length != 10)
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 07";
                transmitterErr.Add(err);

            }
            else
            {
                // Stores digits only: "12-3456789" becomes "123456789".
                _1099transmitter.TIN = txtBusiness7.Text.ToString().Replace("-", "").TrimEnd();
            }
        
            // Two or more dashes give "E" and fewer give "S". FillIssuer writes the same field
            // with its own rule, so whichever of the two ran last decides the value passed on.
            if ((ContainsMultipleDashes(txtBusiness7.Text)))
            {
                _1099transmitter.TINSubmittedTypeCd = "E";
            }
            else
            {
                _1099transmitter.TINSubmittedTypeCd = "S";
            }
           
            // Only checked for being non-empty, by the caller.
            _1099transmitter.TCC = txtBusiness8.Text.ToString();
            if (!string.IsNullOrEmpty(business.OwnerName))
            {
                _1099transmitter.PersonNm = business.OwnerName;
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 09";
                transmitterErr.Add(err);

            }
            _1099transmitter.BusinessID = business.BusinessId;
            _1099transmitter.BusinessName = strU.replaceCharacter(business.BusinessName);
            if (!string.IsNullOrEmpty(address.address1))
            {
                _1099transmitter.AddressLine1Txt = strU.replaceCharacter(address.address1);
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 10";
                transmitterErr.Add(err);

            }
            // These words are removed only where they stand as whole words, so "Main" stays as
            // it is. This line also assumes address2 is not null.
            if (address.address2 != "")
            {
                _1099transmitter.AddressLine2Txt = address.address2;

                // The match is case-sensitive, so "And" stays. Removing a word leaves its spaces
                // behind: "Suite for Sales" becomes "Suite  Sales", and only the ends are trimmed
                // afterwards.
                _1099transmitter.AddressLine2Txt = Regex.Replace(_1099transmitter.AddressLine2Txt, @"\bfor\b", "");
                _1099transmitter.AddressLine2Txt = Regex.Replace(_1099transmitter.AddressLine2Txt, @"\band\b", "");
                _1099transmitter.AddressLine2Txt = Regex.Replace(_1099transmitter.AddressLine2Txt, @"\bin\b", "");
                // TrimStart removes only spaces, while TrimEnd removes any trailing whitespace.
                _1099transmitter.AddressLine2Txt = _1099transmitter.AddressLine2Txt.TrimStart(' ');
                _1099transmitter.AddressLine2Txt = _1099transmitter.AddressLine2Txt.TrimEnd();
            }
            if (!string.IsNullOrEmpty(address.city))
            {
                _1099transmitter.CityNm = strU.replaceCharacter(address.city);
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 11";
                transmitterErr.Add(err);


            }
            if (!string.IsNullOrEmpty(address.state))
            {
                _1099transmitter.StateAbbreviationCd = address.state;
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 12";
                transmitterErr.Add(err);


            }
            // Dashes are removed before the length test. "12345-6789" becomes 9 digits and passes,
            // and "12345" passes. "1234" and "123456" give Error 13. Lengths of 10 or more also
            // pass.
            _1099transmitter.ZIPCd = address.zip.Replace("-", "");
            if (_1099transmitter.ZIPCd.Length < 5 || (_1099transmitter.ZIPCd.Length > 5 && _1099transmitter.ZIPCd.Length < 9))
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 13";
                transmitterErr.Add(err);
            }
            // Uses pr from the constructor, so preparer changes made while the form is open are
            // not picked up here.
            if (!string.IsNullOrEmpty(pr.PreparerContactName))
            {
                _1099transmitter.contactPersonNm = strU.replaceCharacter(pr.PreparerContactName);
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 14";
                transmitterErr.Add(err);
            }
            if (!string.IsNullOrEmpty(pr.PreparerPhoneNumber))
            {
                _1099transmitter.contactPhoneNum = pr.PreparerPhoneNumber;
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 15";
                transmitterErr.Add(err);
            }
            if (!string.IsNullOrEmpty(pr.PreparerEmail))
            {
                _1099transmitter.contactEmail = pr.PreparerEmail;
            }
            else
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = "Error 16";
                transmitterErr.Add(err);
            }

            _1099transmitter.companyID = companyID;
          
        }

        /// <summary>
        /// Takes the TIN and address from the boxes that FillBusiness filled, and the owner or
        /// business name from the record for compId. If the boxes show a different company than
        /// compId, the issuer mixes the two.
        /// </summary>
        private void FillIssuer(string compId)
        {
            BusinessInfo business = new BusinessInfo();
            business = data.getBusinessInfo(compId);
            AddressInfo address = data.getAdrressInfo(business.idAddressInfo, compId);

            #region Issuer Addtioanl Fields (Phone#)
            // txtBusiness holds the BusinessId of the company FillBusiness last matched.
            issuer.companyID = txtBusiness.Text.ToString();
            issuer.IssuerTIN = txtBusiness7.Text.ToString().Replace("-", "").TrimEnd();
            #endregion

            #region Determines if the Issuer name is a Business or Person
            // Two or more dashes treat the issuer as a person and split OwnerName. Otherwise the
            // business name is used. This also sets TINSubmittedTypeCd: "S" for a person and "E"
            // for a business.
            if (HasMoreThanOneDash(txtBusiness7.Text))
            {
                _1099transmitter.TINSubmittedTypeCd = "S";
                issuer.IssuerPersonNameControlTxt = "";
                issuer.IssuerPersonFirstNameTxt = validator.GetFirstName(business.OwnerName);
                issuer.IssuerPersonLastNameTxt = validator.GetLastName(business.OwnerName);
            }
            else
            {
                _1099transmitter.TINSubmittedTypeCd = "E";
                issuer.IssuerBusinessNameControlTxt = "";
                issuer.IssuerBusinessNameLine1Txt = validator.GetBusinessName(business.BusinessName);
            }

            #endregion

            #region Issuer Address
            // Uses the same whole-word removal as FillTransmitter, so "Main" stays as it is.
            issuer.IssuerAddressLine1Txt = txtBusiness2.Text.ToString();
            issuer.IssuerAddressLine1Txt = Regex.Replace(issuer.IssuerAddressLine1Txt, @"\bfor\b", "");
            issuer.IssuerAddressLine1Txt = Regex.Replace(issuer.IssuerAddressLine1Txt, @"\band\b", "");
            issuer.IssuerAddressLine1Txt = Regex.Replace(issuer.IssuerAddressLine1Txt, @"\bin\b", "");
            issuer.IssuerAddressLine1Txt = issuer.IssuerAddressLine1Txt.TrimStart(' ');
            issuer.IssuerAddressLine1Txt = issuer.IssuerAddressLine1Txt.TrimEnd();

            issuer.IssuerAddressLine2Txt = txtBusiness3.Text.ToString();
            issuer.IssuerAddressLine2Txt = Regex.Replace(issuer.IssuerAddressLine2Txt, @"\bfor\b", "");
            issuer.IssuerAddressLine2Txt = Regex.Replace(issuer.IssuerAddressLine2Txt, @"\band\b", "");
            issuer.IssuerAddressLine2Txt = Regex.Replace(issuer.IssuerAddressLine2Txt, @"\bin\b", "");
            issuer.IssuerAddressLine2Txt = issuer.IssuerAddressLine2Txt.TrimStart(' ');
            issuer.IssuerAddressLine2Txt = issuer.IssuerAddressLine2Txt.TrimEnd();

            // City is trimmed only at the end. State and ZIP are copied as typed, so ZIP keeps any
            // dash, unlike ZIPCd in FillTransmitter.
            issuer.IssuerCityNm = txtBusiness4.Text.ToString();
            issuer.IssuerCityNm = issuer.IssuerCityNm.TrimEnd();
            issuer.IssuerStateAbbreviationCd = txtBusiness5.Text.ToString();
            issuer.IssuerZIPCd = txtBusiness6.Text.ToString();
            // Always sent as an empty phone number.
            issuer.IssuerPhoneNum = "";
            #endregion
        }
        
        #region Button Onclick Events
        /// <summary>
        /// Does nothing unless both combos have a selected item. The row is added before
        /// validation, so it stays even when errors are found. Error codes mark boxes: 07 marks
        /// txtBusiness7, 10 marks txtBusiness2, 12 marks txtBusiness4, 13 marks txtBusiness5, 14
        /// marks txtBusiness6, and 09 marks txtBusiness9. Codes 11, 15 and 16 raise the message but
        /// color no box.
        /// </summary>
        private void addTransmitter_Btn_Click(object sender, EventArgs e)
        {
            ComboUtilities util = new ComboUtilities();

            if (cmbCompanyID.SelectedItem != null && cmbCompanyName.SelectedItem != null)
            {
                if(txtBusiness8.Text == "")
                {
                    MessageBox.Show("Please Input a TCC","Error",MessageBoxButtons.OK,MessageBoxIcon.Warning);
                }
                else
                {
                    // AddRow1 overwrites row 0 once the grid has a row, so the grid holds at most
                    // one transmitter.
                    AddRow1(cmbCompanyID.SelectedItem.ToString(), cmbCompanyName.SelectedItem.ToString());
                    FillTransmitter(cmbCompanyID.SelectedItem.ToString(), ref tranismitterErr);

                    if (tranismitterErr.Count > 0)
                    {

                        foreach (ErrorUtilities err in tranismitterErr)
                        {
                            if(err.strBusinessID == "Error 07")
                            {
                                txtBusiness7.BackColor = Color.MistyRose;
                            }
                            if(err.strBusinessID == "Error 10")
                            {
                                txtBusiness2.BackColor = Color.MistyRose;
                            }
                            if(err.strBusinessID == "Error 12")
                            {
                                txtBusiness4.BackColor = Color.MistyRose;
                            }
                            if(err.strBusinessID == "Error 13")
                            {
                                txtBusiness5.BackColor = Color.MistyRose;
                            }
                            if(err.strBusinessID == "Error 14")
                            {
                                txtBusiness6.BackColor = Color.MistyRose;
                            }
                            if(err.strBusinessID == "Error 09")
                            {
                                txtBusiness9.BackColor = Color.MistyRose;
                            }
                        }
                        MessageBox.Show("Required Fiedls are not Complete", "Error");
                    }                
                    // The TCC box and the error list are reset whether or not errors were found,
                    // ready for the next company.
                    txtBusiness8.Text = "";
                    tranismitterErr = new List<ErrorUtilities>();
                    addTransmitter_Btn.BackColor = Color.White;
                    cmbCompanyID.Focus();

                }       
                }
        }

        /// <summary>
        /// Deletes the selected transmitter rows after confirmation. No is the default button. An
        /// empty grid makes btnNext_Click refuse to continue.
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            if (dataGridView_Transmitter.SelectedRows.Count == 0)
            {
                MessageBox.Show("Please select row to be deleted", "Delete Row", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                return;
            }
            DialogResult result = MessageBox.Show("Are you sure you would like to delete the selected row?", "Delete Row",
                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Warning,
                                                     MessageBoxDefaultButton.Button2);
            if (result == DialogResult.Yes)
            {
                // The rows are gathered first because removing them while looping over
                // SelectedRows would change that collection during the loop.
                List<DataGridViewRow> rowstoRemove = new List<DataGridViewRow>();
                foreach (DataGridViewRow row in dataGridView_Transmitter.SelectedRows)
                {
                    if (row.IsNewRow == false)
                    { rowstoRemove.Add(row); }
                }
                foreach (DataGridViewRow rowtoRemove in rowstoRemove)
                {
                    // The index is read before removal. Rows after it shift down, but rowOptions
                    // keys are not renumbered.
                    int intIndex = rowtoRemove.Index;
                    if (rowOptions.ContainsKey(intIndex))
                    {
                        rowOptions.Remove(intIndex);
                    }
                    dataGridView_Transmitter.Rows.Remove(rowtoRemove);
                }
            }
        }

        /// <summary>
        /// Keeps the grid to one row: an empty grid gets a new row, and otherwise row 0 is
        /// overwritten in column order (ID, then Name).
        /// </summary>
        private void AddRowWithOptions1(string id, string itemName)
        {
            if (dataGridView_Transmitter.Rows.Count == 0)
                dataGridView_Transmitter.Rows.Add(id, itemName);

            else
                dataGridView_Transmitter.Rows[0].SetValues(id, itemName);
        }

        public void AddRow1(string id, string name)
        {
            AddRowWithOptions1(id, name);
        }

        /// <summary>
        /// FillIssuer runs before the list is loaded, so issuer matches the chosen company. Rows
        /// are appended and not replaced, so pressing twice lists each entry twice and adds it to
        /// m_correctedGrid twice.
        /// </summary>
        private void addIssuer_Btn_Click(object sender, EventArgs e)
        {
            if (cmbCompanyID.SelectedItem != null && cmbCompanyName.SelectedItem != null)
            {

                String companyId = cmbCompanyID.SelectedItem.ToString();

                FillIssuer(companyId);

                List<CorrectedEntryGrid> correctedGridList = data.get1099CorrectedList(companyId, strTaxYr);

                if (correctedGridList.Count > 0)
                {
                    foreach (CorrectedEntryGrid currentRow in correctedGridList)
                    {
                        if (currentRow.payroll)
                        {
                            // Payroll entries resolve idVendor against employees. EmpID goes into
                            // vendorID, so btnNext_Click can match both kinds of entry on the same
                            // field.
                            employeeInfo = data.getEmployeeInfo(companyId, currentRow.idVendor);
                            currentRow.vendorID = employeeInfo.EmpID;
                            currentRow.empFName = employeeInfo.FName;
                            currentRow.empLName = employeeInfo.LName;
                            currentRow.empMInitial = employeeInfo.MInitial;
                            currentRow.companyId = companyId;
                            if (!String.IsNullOrEmpty(currentRow.empMInitial))
                            {
                                // The display name is "First M Last" when there is a middle
                                // initial and "First Last" without one.
                                dataGridView_Issuer.Rows.Add(false, companyId, currentRow.vendorID, currentRow.empFName + " " + currentRow.empMInitial + " " + currentRow.empLName, currentRow.type1099, "\u25A0");
                            }
                            else
                            {
                                dataGridView_Issuer.Rows.Add(false, companyId, currentRow.vendorID, currentRow.empFName + " " + currentRow.empLName, currentRow.type1099, "\u25A0");
                            }
                        }
                        else
                        {
                            vendor = data.getVendorInfo(companyId, currentRow.idVendor);
                            currentRow.vendorID = vendor.VendorID;
                            currentRow.vendorName = vendor.VendorName;
                            currentRow.companyId = companyId;
                            dataGridView_Issuer.Rows.Add(false, companyId, currentRow.vendorID, currentRow.vendorName, currentRow.type1099, "");
                        }
                        m_correctedGrid.Add(currentRow);
                        // Runs once per entry, so the highlight is removed only when at least one
                        // entry was loaded.
                        addIssuer_Btn.BackColor = Color.White;
                    }
                }
                else
                {
                    MessageBox.Show("Did not locate any corrected filings for any worker.", "No Corrected Filings");
                }
            }
        }

        /// <summary>
        /// Despite its name, DeleteSelectedRows clears every issuer row, not just checked ones.
        /// </summary>
        private void deleteIssuer_btn_Click(object sender, EventArgs e)
        {
            DeleteSelectedRows();
        }

        private void DeleteSelectedRows()
        {
            if (dataGridView_Issuer.Rows.Count == 0)
            {
                MessageBox.Show("There are no rows to delete in 'Payroll/Vendors' grid.", "No Rows to Delete", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                return;
            }
            DialogResult result = MessageBox.Show("Are you sure you would like to clear the grid?", "Clear Grid",
                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Warning,
                                                     MessageBoxDefaultButton.Button2);
            if (result == DialogResult.Yes)
            {
                try
                {
                    // The cached employee and vendor records are reset so the next load starts
                    // fresh. m_correctedGrid is left as it is.
                    if (employeeInfo.EmpID != "")
                    {
                        employeeInfo = new EmployeeInfo();
                    }

                    if (vendor.VendorID != "")
                    {
                        vendor = new Vendor();
                    }
                    dataGridView_Issuer.Rows.Clear();

                    MessageBox.Show("The grid has been cleared.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);

                }
                catch (Exception x)
                {
                    MessageBox.Show("There was an error clearing the rows: \n" + x.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);

                }
            }
        }

        /// <summary>
        /// Requires a transmitter row and exactly one chosen issuer row. The loop stops at the
        /// first checked row, so any later checks are ignored. The IDs are then validated in order
        /// (receipt, submission, record), and each failure stops with a message.
        /// </summary>
        private void btnNext_Click(object sender, EventArgs e)
        {

            CorrectedEntryGrid selectedFile = new CorrectedEntryGrid();

            if (dataGridView_Transmitter.Rows.Count != 0)
            {
                //Find the selected file
                for (int i = 0; i <= dataGridView_Issuer.Rows.Count - 1; i++)
                {
                    // An untouched checkbox cell holds null, and Convert.ToBoolean(null) gives
                    // false, so never-clicked rows count as unchecked.
                    if (Convert.ToBoolean(dataGridView_Issuer.Rows[i].Cells["Select"].Value))
                    {
                        selectedFile.vendorID  = (string)dataGridView_Issuer.Rows[i].Cells["Recipient ID"].Value;  
                        selectedFile.type1099 = (string)dataGridView_Issuer.Rows[i].Cells["1099 Type"].Value;   
                        selectedFile.companyId = (string)dataGridView_Issuer.Rows[i].Cells["Employer ID"].Value;
                        if((string)dataGridView_Issuer.Rows[i].Cells["Type"].Value == "\u25A0")
                        {
                            selectedFile.payroll = true;
                        }
                        break;
                    }
                }

                // vendorID stays null when no row was checked, because selectedFile was just
                // created.
                if (selectedFile.vendorID == null)
                {
                    MessageBox.Show("Please select a payroll or vendor to create a correction for",
                                        "Error Notice");
                    return;
                }

                CorrectedEntryGrid correctedFile = new CorrectedEntryGrid();

                if (selectedFile.payroll)
                {
                    // Matches on vendorID, type1099, payroll and companyId, and takes the
                    // first hit. Find returns null when nothing matches.
                    correctedFile = m_correctedGrid.Find(
                        delegate(CorrectedEntryGrid i)
                        {
                            return i.vendorID == selectedFile.vendorID && i.type1099 == selectedFile.type1099 && i.payroll == true && i.companyId == selectedFile.companyId;
                        });
                }
                else
                {
                    // Same match as the payroll branch, but for entries with payroll false.
                    correctedFile = m_correctedGrid.Find(
                        delegate(CorrectedEntryGrid i)
                        {
                            return i.vendorID == selectedFile.vendorID && i.type1099 == selectedFile.type1099 && i.payroll == false && i.companyId == selectedFile.companyId;
                        });
                }

                    // After the dashes are stripped, the receipt must be exactly 26 characters.
                    // Anything else turns the box MistyRose and stops here.
                    string idReceipt = (maskedTextBox1.Text).Replace("-","");
                    
                    if (idReceipt == "" || idReceipt == "000000000000000000000000" || idReceipt.Length != 26)
                    {
                        maskedTextBox1.BackColor = Color.MistyRose;
                        MessageBox.Show("Please enter Receipt ID","Empty!",MessageBoxButtons.OK,MessageBoxIcon.Warning);
                    }
                    else
                    {
                        // Submission is checked before record. The checks are nested, so only the
                        // first empty one is flagged per press.
                        if (txtSubmissionID.Text != "")
                        {
                            string strSubmissions = txtSubmissionID.Text.TrimEnd();
                            if (txtRecordID.Text != "")
                            {
                                string strRecord = txtRecordID.Text.TrimEnd();

                                // Joins the three IDs with "|", the separator the corrected
                                // return splits the key on. Submission and record are at most 2
                                // characters each (MaxLength). For example, with submission "1"
                                // and record "3", the key is the 26-character receipt followed by
                                // "|1|3".
                                string transmitterKeyValue = idReceipt + "|" + strSubmissions + "|" + strRecord;

                                // Precedence is recipient, then wrong form to recipient, then
                                // wrong form type, then wrong amount. The recipient path sets
                                // sameRecipientInfo to false, opens PrevRecipientFrm, and leaves
                                // this form visible. The other three open frmProcessing and hide
                                // this form. The amount path sets no flag on correctedFile.
                                if (recipientCheckBox.Checked)
                                {
                                    correctedFile.sameRecipientInfo = false;
                                    PrevRecipientFrm frmPrevRecipient = new PrevRecipientFrm(_1099transmitter, issuer, correctedFile, transmitterKeyValue, strTaxYr,"Corrected1099Frm");
                                    frmPrevRecipient.Show();
                                    // Set after Show, so it always names the instance that opened
                                    // the newest follow-on form.
                                    frmTransmitter1099Prc = this;
                                }
                                else if (incorrectFrmtoRcpnt_checkBox1.Checked)
                                {
                                    correctedFile.incorrectFrmtoRcpnt = true;
                                    frmProcessing frmProc = new frmProcessing(_1099transmitter, issuer, correctedFile, transmitterKeyValue, strTaxYr,"Corrected1099Frm");
                                    frmProc.Show();
                                    this.Hide();
                                    frmTransmitter1099Prc = this;
                                }
                                else if (incorrectFrmTypecheckBox.Checked)
                                {
                                    correctedFile.incorrectFormFiled = true;
                                    frmProcessing frmProc = new frmProcessing(_1099transmitter, issuer, correctedFile, transmitterKeyValue, strTaxYr,"Corrected1099Frm");
                                    frmProc.Show();
                                    this.Hide();
                                    frmTransmitter1099Prc = this;
                                }
                                else if (incorrectAmount_checkBox.Checked)
                                {
                                    frmProcessing frmProc = new frmProcessing(_1099transmitter, issuer, correctedFile, transmitterKeyValue, strTaxYr, "Corrected1099Frm");
                                    frmProc.Show();
                                    this.Hide();
                                    frmTransmitter1099Prc = this;
                                }
                                else
                                {
                                    MessageBox.Show("Please select an error condition to be corrected", "Error Notice");
                                }
                            }
                            else
                            {
                                // This MistyRose is reset to white only by receiptID_Click, the
                                // receipt box's Click handler.
                                txtRecordID.BackColor = System.Drawing.Color.MistyRose;
                                MessageBox.Show("Please Enter a Record ID", "Empty!", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            }
                        }
                        else
                        {
                            txtSubmissionID.BackColor = Color.MistyRose;
                            MessageBox.Show("Please Enter a Submission ID", "Empty!", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        }
                        
                    }
            }
            else
            {
                MessageBox.Show("Please enter transmitter information.","Warning",MessageBoxButtons.OK,MessageBoxIcon.Warning);
            }
        }
        #endregion

        #region Previous/Cancel

        /// <summary>
        /// Closes this form, then shows the form held in frmYear.frmYearPtr.
        /// </summary>
        private void btnPrevious_Click(object sender, EventArgs e)
        {
            this.Close();
            frmYear.frmYearPtr.Show();
        }
        #endregion

        #region Text Box Functions
        /// <summary>
        /// Enter moves focus to Add Transmitter and highlights it. addTransmitter_Btn_Click resets
        /// the highlight after a successful add.
        /// </summary>
        private void tccNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                addTransmitter_Btn.Focus();
                addTransmitter_Btn.BackColor=Color.Khaki;
            }
        }
        #endregion

        /// <summary>
        /// Enter steps through the ID boxes in order: receipt, then submission, then record, then
        /// the correction panel.
        /// </summary>
        private void receiptIdTextBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                txtSubmissionID.Focus();
            }
        }

        private void submissionsIdTxtBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                txtRecordID.Focus();
            }
        }

        private void recordIdTxtBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                panel3.Focus();
            }
        }



        /// <summary>
        /// Despite being wired to the receipt box, it resets the record ID box's color.
        /// </summary>
        private void receiptID_Click(object sender, EventArgs e)
        {
            txtRecordID.BackColor = Color.White;
        }

       

        /// <summary>
        /// Makes the Select column act as a single choice. Clicking a row's checkbox cell unchecks
        /// that column in every other row. RowIndex &gt;= 0 excludes the header. The clicked row's
        /// own value is left to the grid's checkbox editing.
        /// </summary>
        private void dataGridViewIssuer_MouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            Boolean click = false;

            if (e.ColumnIndex == 0 && e.RowIndex >= 0)
            {
                // With FullRowSelect the click has already selected the row, so this cell normally
                // reports Selected.
                if (dataGridView_Issuer.Rows[e.RowIndex].Cells[e.ColumnIndex].Selected)
                {
                    Console.WriteLine("Yay, it works");
                    click = true;
                }

                if (click)
                {
                    foreach (DataGridViewRow row in dataGridView_Issuer.Rows)
                    {
                        if (row.Index != e.RowIndex)
                        {
                            row.Cells[e.ColumnIndex].Value = false;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Disposes the designer's component container, if there is one, before the base form
        /// cleans up.
        /// </summary>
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
        /// Designer layout and event wiring. The grid columns are added afterwards by
        /// InitializeGrids. The MaxLength limits set here are relied on elsewhere: TCC 5, company
        /// ID 8, submission and record 2.
        /// </summary>
        private void InitializeComponent()
        {
            this.panel1 = new System.Windows.Forms.Panel();
            this.label18 = new System.Windows.Forms.Label();
            this.button1 = new System.Windows.Forms.Button();
            this.dataGridView_Transmitter = new System.Windows.Forms.DataGridView();
            this.addTransmitter_Btn = new System.Windows.Forms.Button();
            this.btnPrevious = new System.Windows.Forms.Button();
            this.btnNext = new System.Windows.Forms.Button();
            this.pnlEmployer = new System.Windows.Forms.Panel();
            this.deleteIssuer_btn = new System.Windows.Forms.Button();
            this.label26 = new System.Windows.Forms.Label();
            this.dataGridView_Issuer = new System.Windows.Forms.DataGridView();
            this.addIssuer_Btn = new System.Windows.Forms.Button();
            this.pnlCompany = new System.Windows.Forms.Panel();
            this.label17 = new System.Windows.Forms.Label();
            this.label21 = new System.Windows.Forms.Label();
            this.panel2 = new System.Windows.Forms.Panel();
            this.label9 = new System.Windows.Forms.Label();
            this.txtBusiness8 = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.txtBusiness9 = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.txtBusiness7 = new System.Windows.Forms.TextBox();
            this.txtBusiness6 = new System.Windows.Forms.TextBox();
            this.txtBusiness5 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.txtBusiness4 = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.txtBusiness3 = new System.Windows.Forms.TextBox();
            this.txtBusiness2 = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.txtBusiness1 = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.txtBusiness = new System.Windows.Forms.TextBox();
            this.panel4 = new System.Windows.Forms.Panel();
            this.lblTransmitter = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.cmbCompanyName = new System.Windows.Forms.ComboBox();
            this.cmbCompanyID = new System.Windows.Forms.ComboBox();
            this.panel5 = new System.Windows.Forms.Panel();
            this.label12 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.txtContact4 = new System.Windows.Forms.TextBox();
            this.txtContact3 = new System.Windows.Forms.TextBox();
            this.label14 = new System.Windows.Forms.Label();
            this.txtContact2 = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.txtContact1 = new System.Windows.Forms.TextBox();
            this.panel3 = new System.Windows.Forms.Panel();
            this.label11 = new System.Windows.Forms.Label();
            this.incorrectFrmtoRcpnt_checkBox1 = new System.Windows.Forms.CheckBox();
            this.incorrectAmount_checkBox = new System.Windows.Forms.CheckBox();
            this.incorrectFrmTypecheckBox = new System.Windows.Forms.CheckBox();
            this.recipientCheckBox = new System.Windows.Forms.CheckBox();
            this.label16 = new System.Windows.Forms.Label();
            this.label22 = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.txtSubmissionID = new System.Windows.Forms.TextBox();
            this.label24 = new System.Windows.Forms.Label();
            this.txtRecordID = new System.Windows.Forms.TextBox();
            this.label25 = new System.Windows.Forms.Label();
            this.maskedTextBox1 = new System.Windows.Forms.MaskedTextBox();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView_Transmitter)).BeginInit();
            this.pnlEmployer.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView_Issuer)).BeginInit();
            this.pnlCompany.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel4.SuspendLayout();
            this.panel5.SuspendLayout();
            this.panel3.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.label18);
            this.panel1.Controls.Add(this.button1);
            this.panel1.Controls.Add(this.dataGridView_Transmitter);
            this.panel1.Controls.Add(this.addTransmitter_Btn);
            this.panel1.Location = new System.Drawing.Point(519, 24);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(653, 134);
            this.panel1.TabIndex = 25;
            // 
            // label18
            // 
            this.label18.AutoSize = true;
            this.label18.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label18.Location = new System.Drawing.Point(13, 9);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(157, 15);
            this.label18.TabIndex = 13;
            this.label18.Text = "";
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(493, 91);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(140, 35);
            this.button1.TabIndex = 9;
            this.button1.Text = "";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // dataGridView_Transmitter
            // 
            this.dataGridView_Transmitter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView_Transmitter.Location = new System.Drawing.Point(16, 30);
            this.dataGridView_Transmitter.Name = "dataGridView_Transmitter";
            this.dataGridView_Transmitter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView_Transmitter.Size = new System.Drawing.Size(617, 52);
            this.dataGridView_Transmitter.TabIndex = 7;
            // 
            // addTransmitter_Btn
            // 
            this.addTransmitter_Btn.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addTransmitter_Btn.Location = new System.Drawing.Point(359, 90);
            this.addTransmitter_Btn.Name = "addTransmitter_Btn";
            this.addTransmitter_Btn.Size = new System.Drawing.Size(128, 35);
            this.addTransmitter_Btn.TabIndex = 8;
            this.addTransmitter_Btn.Text = "";
            this.addTransmitter_Btn.UseVisualStyleBackColor = true;
            this.addTransmitter_Btn.Click += new System.EventHandler(this.addTransmitter_Btn_Click);
            // 
            // btnPrevious
            // 
            this.btnPrevious.BackColor = System.Drawing.Color.LightSteelBlue;
            this.btnPrevious.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrevious.Location = new System.Drawing.Point(906, 708);
            this.btnPrevious.Name = "btnPrevious";
            this.btnPrevious.Size = new System.Drawing.Size(113, 37);
            this.btnPrevious.TabIndex = 24;
            this.btnPrevious.Text = "";
            this.btnPrevious.UseVisualStyleBackColor = false;
            this.btnPrevious.Click += new System.EventHandler(this.btnPrevious_Click);
            // 
            // btnNext
            // 
            this.btnNext.BackColor = System.Drawing.Color.LightSteelBlue;
            this.btnNext.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnNext.Location = new System.Drawing.Point(1045, 708);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new System.Drawing.Size(113, 37);
            this.btnNext.TabIndex = 23;
            this.btnNext.Text = "";
            this.btnNext.UseVisualStyleBackColor = false;
            this.btnNext.Click += new System.EventHandler(this.btnNext_Click);
            // 
            // pnlEmployer
            // 
            this.pnlEmployer.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.pnlEmployer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.pnlEmployer.Controls.Add(this.deleteIssuer_btn);
            this.pnlEmployer.Controls.Add(this.label26);
            this.pnlEmployer.Controls.Add(this.dataGridView_Issuer);
            this.pnlEmployer.Controls.Add(this.addIssuer_Btn);
            this.pnlEmployer.Location = new System.Drawing.Point(519, 164);
            this.pnlEmployer.Name = "pnlEmployer";
            this.pnlEmployer.Size = new System.Drawing.Size(653, 227);
            this.pnlEmployer.TabIndex = 22;
            // 
            // deleteIssuer_btn
            // 
            this.deleteIssuer_btn.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.deleteIssuer_btn.Location = new System.Drawing.Point(497, 178);
            this.deleteIssuer_btn.Name = "deleteIssuer_btn";
            this.deleteIssuer_btn.Size = new System.Drawing.Size(136, 37);
            this.deleteIssuer_btn.TabIndex = 15;
            this.deleteIssuer_btn.Text = "";
            this.deleteIssuer_btn.UseVisualStyleBackColor = true;
            this.deleteIssuer_btn.Click += new System.EventHandler(this.deleteIssuer_btn_Click);
            // 
            // label26
            // 
            this.label26.AutoSize = true;
            this.label26.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label26.Location = new System.Drawing.Point(13, 15);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(270, 15);
            this.label26.TabIndex = 14;
            this.label26.Text = "";
            // 
            // dataGridView_Issuer
            // 
            this.dataGridView_Issuer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView_Issuer.Location = new System.Drawing.Point(16, 33);
            this.dataGridView_Issuer.Name = "dataGridView_Issuer";
            this.dataGridView_Issuer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.dataGridView_Issuer.Size = new System.Drawing.Size(617, 139);
            this.dataGridView_Issuer.TabIndex = 6;
            this.dataGridView_Issuer.CellMouseClick += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.dataGridViewIssuer_MouseClick);
            // 
            // addIssuer_Btn
            // 
            this.addIssuer_Btn.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addIssuer_Btn.Location = new System.Drawing.Point(373, 178);
            this.addIssuer_Btn.Name = "addIssuer_Btn";
            this.addIssuer_Btn.Size = new System.Drawing.Size(114, 37);
            this.addIssuer_Btn.TabIndex = 4;
            this.addIssuer_Btn.Text = "";
            this.addIssuer_Btn.UseVisualStyleBackColor = true;
            this.addIssuer_Btn.Click += new System.EventHandler(this.addIssuer_Btn_Click);
            // 
            // pnlCompany
            // 
            this.pnlCompany.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.pnlCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.pnlCompany.Controls.Add(this.label17);
            this.pnlCompany.Controls.Add(this.label21);
            this.pnlCompany.Controls.Add(this.panel2);
            this.pnlCompany.Controls.Add(this.panel4);
            this.pnlCompany.Controls.Add(this.panel5);
            this.pnlCompany.Location = new System.Drawing.Point(15, 24);
            this.pnlCompany.Name = "pnlCompany";
            this.pnlCompany.Size = new System.Drawing.Size(484, 662);
            this.pnlCompany.TabIndex = 21;
            // 
            // label17
            // 
            this.label17.AutoSize = true;
            this.label17.Font = new System.Drawing.Font(DefaultFont.FontFamily, 12F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label17.ForeColor = System.Drawing.Color.Maroon;
            this.label17.Location = new System.Drawing.Point(139, 20);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(125, 20);
            this.label17.TabIndex = 19;
            this.label17.Text = "";
            // 
            // label21
            // 
            this.label21.AutoSize = true;
            this.label21.Font = new System.Drawing.Font(DefaultFont.FontFamily, 11.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label21.ForeColor = System.Drawing.Color.Maroon;
            this.label21.Location = new System.Drawing.Point(42, 50);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(394, 18);
            this.label21.TabIndex = 18;
            this.label21.Text = "";
            // 
            // panel2
            // 
            this.panel2.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Controls.Add(this.label9);
            this.panel2.Controls.Add(this.txtBusiness8);
            this.panel2.Controls.Add(this.label10);
            this.panel2.Controls.Add(this.txtBusiness9);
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
            this.panel2.Location = new System.Drawing.Point(21, 202);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(433, 275);
            this.panel2.TabIndex = 5;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label9.Location = new System.Drawing.Point(27, 231);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(88, 15);
            this.label9.TabIndex = 22;
            this.label9.Text = "";
            // 
            // txtBusiness8
            // 
            this.txtBusiness8.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness8.Location = new System.Drawing.Point(162, 231);
            this.txtBusiness8.MaxLength = 5;
            this.txtBusiness8.Name = "txtBusiness8";
            this.txtBusiness8.Size = new System.Drawing.Size(147, 21);
            this.txtBusiness8.TabIndex = 21;
            this.txtBusiness8.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.tccNumber_KeyPress);
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label10.Location = new System.Drawing.Point(30, 184);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(83, 15);
            this.label10.TabIndex = 20;
            this.label10.Text = "";
            // 
            // txtBusiness9
            // 
            this.txtBusiness9.Enabled = false;
            this.txtBusiness9.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness9.Location = new System.Drawing.Point(162, 184);
            this.txtBusiness9.Name = "txtBusiness9";
            this.txtBusiness9.Size = new System.Drawing.Size(147, 21);
            this.txtBusiness9.TabIndex = 19;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label8.Location = new System.Drawing.Point(27, 157);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(74, 15);
            this.label8.TabIndex = 16;
            this.label8.Text = "";
            // 
            // txtBusiness7
            // 
            this.txtBusiness7.Enabled = false;
            this.txtBusiness7.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness7.Location = new System.Drawing.Point(162, 157);
            this.txtBusiness7.Name = "txtBusiness7";
            this.txtBusiness7.Size = new System.Drawing.Size(147, 21);
            this.txtBusiness7.TabIndex = 11;
            // 
            // txtBusiness6
            // 
            this.txtBusiness6.Enabled = false;
            this.txtBusiness6.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness6.Location = new System.Drawing.Point(315, 130);
            this.txtBusiness6.Name = "txtBusiness6";
            this.txtBusiness6.Size = new System.Drawing.Size(85, 21);
            this.txtBusiness6.TabIndex = 9;
            // 
            // txtBusiness5
            // 
            this.txtBusiness5.Enabled = false;
            this.txtBusiness5.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness5.Location = new System.Drawing.Point(274, 130);
            this.txtBusiness5.Name = "txtBusiness5";
            this.txtBusiness5.Size = new System.Drawing.Size(35, 21);
            this.txtBusiness5.TabIndex = 8;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label7.Location = new System.Drawing.Point(27, 130);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(83, 15);
            this.label7.TabIndex = 12;
            this.label7.Text = "";
            // 
            // txtBusiness4
            // 
            this.txtBusiness4.Enabled = false;
            this.txtBusiness4.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness4.Location = new System.Drawing.Point(162, 130);
            this.txtBusiness4.Name = "txtBusiness4";
            this.txtBusiness4.Size = new System.Drawing.Size(106, 21);
            this.txtBusiness4.TabIndex = 7;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label6.Location = new System.Drawing.Point(27, 103);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(88, 15);
            this.label6.TabIndex = 10;
            this.label6.Text = "";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new System.Drawing.Point(27, 76);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(88, 15);
            this.label5.TabIndex = 9;
            this.label5.Text = "";
            // 
            // txtBusiness3
            // 
            this.txtBusiness3.Enabled = false;
            this.txtBusiness3.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness3.Location = new System.Drawing.Point(162, 103);
            this.txtBusiness3.Name = "txtBusiness3";
            this.txtBusiness3.Size = new System.Drawing.Size(237, 21);
            this.txtBusiness3.TabIndex = 6;
            // 
            // txtBusiness2
            // 
            this.txtBusiness2.Enabled = false;
            this.txtBusiness2.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness2.Location = new System.Drawing.Point(162, 76);
            this.txtBusiness2.Name = "txtBusiness2";
            this.txtBusiness2.Size = new System.Drawing.Size(238, 21);
            this.txtBusiness2.TabIndex = 5;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(27, 49);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(94, 15);
            this.label4.TabIndex = 6;
            this.label4.Text = "";
            // 
            // txtBusiness1
            // 
            this.txtBusiness1.Enabled = false;
            this.txtBusiness1.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness1.Location = new System.Drawing.Point(162, 49);
            this.txtBusiness1.Name = "txtBusiness1";
            this.txtBusiness1.Size = new System.Drawing.Size(237, 21);
            this.txtBusiness1.TabIndex = 4;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(27, 22);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(72, 15);
            this.label3.TabIndex = 4;
            this.label3.Text = "";
            // 
            // txtBusiness
            // 
            this.txtBusiness.Enabled = false;
            this.txtBusiness.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness.Location = new System.Drawing.Point(162, 22);
            this.txtBusiness.Name = "txtBusiness";
            this.txtBusiness.Size = new System.Drawing.Size(238, 21);
            this.txtBusiness.TabIndex = 3;
            // 
            // panel4
            // 
            this.panel4.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel4.Controls.Add(this.lblTransmitter);
            this.panel4.Controls.Add(this.label2);
            this.panel4.Controls.Add(this.label1);
            this.panel4.Controls.Add(this.cmbCompanyName);
            this.panel4.Controls.Add(this.cmbCompanyID);
            this.panel4.Location = new System.Drawing.Point(21, 86);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(433, 99);
            this.panel4.TabIndex = 1;
            // 
            // lblTransmitter
            // 
            this.lblTransmitter.AutoSize = true;
            this.lblTransmitter.Font = new System.Drawing.Font(DefaultFont.FontFamily, 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTransmitter.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.lblTransmitter.Location = new System.Drawing.Point(21, 63);
            this.lblTransmitter.Name = "lblTransmitter";
            this.lblTransmitter.Size = new System.Drawing.Size(306, 13);
            this.lblTransmitter.TabIndex = 5;
            this.lblTransmitter.Text = "";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(172, 14);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(96, 15);
            this.label2.TabIndex = 4;
            this.label2.Text = "";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(20, 14);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(74, 15);
            this.label1.TabIndex = 3;
            this.label1.Text = "";
            // 
            // cmbCompanyName
            // 
            this.cmbCompanyName.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCompanyName.Location = new System.Drawing.Point(176, 36);
            this.cmbCompanyName.Margin = new System.Windows.Forms.Padding(2);
            this.cmbCompanyName.MaxDropDownItems = 20;
            this.cmbCompanyName.Name = "cmbCompanyName";
            this.cmbCompanyName.Size = new System.Drawing.Size(237, 23);
            this.cmbCompanyName.TabIndex = 1;
            this.cmbCompanyName.DropDownClosed += new System.EventHandler(this.cmbCompanyName_DropDownClosed);
            this.cmbCompanyName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.companyName_KeyPress);
            // 
            // cmbCompanyID
            // 
            this.cmbCompanyID.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCompanyID.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.cmbCompanyID.Location = new System.Drawing.Point(24, 36);
            this.cmbCompanyID.Margin = new System.Windows.Forms.Padding(2);
            this.cmbCompanyID.MaxDropDownItems = 20;
            this.cmbCompanyID.MaxLength = 8;
            this.cmbCompanyID.Name = "cmbCompanyID";
            this.cmbCompanyID.Size = new System.Drawing.Size(148, 23);
            this.cmbCompanyID.Sorted = true;
            this.cmbCompanyID.TabIndex = 0;
            this.cmbCompanyID.DropDownClosed += new System.EventHandler(this.cmbCompanyID_DropDownClosed);
            this.cmbCompanyID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCompanyID_KeyPress);
            // 
            // panel5
            // 
            this.panel5.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel5.Controls.Add(this.label12);
            this.panel5.Controls.Add(this.label13);
            this.panel5.Controls.Add(this.txtContact4);
            this.panel5.Controls.Add(this.txtContact3);
            this.panel5.Controls.Add(this.label14);
            this.panel5.Controls.Add(this.txtContact2);
            this.panel5.Controls.Add(this.label15);
            this.panel5.Controls.Add(this.txtContact1);
            this.panel5.Location = new System.Drawing.Point(21, 495);
            this.panel5.Margin = new System.Windows.Forms.Padding(2);
            this.panel5.Name = "panel5";
            this.panel5.Size = new System.Drawing.Size(435, 144);
            this.panel5.TabIndex = 17;
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label12.Location = new System.Drawing.Point(28, 104);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(71, 15);
            this.label12.TabIndex = 23;
            this.label12.Text = "";
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label13.Location = new System.Drawing.Point(28, 77);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(87, 15);
            this.label13.TabIndex = 22;
            this.label13.Text = "";
            // 
            // txtContact4
            // 
            this.txtContact4.Enabled = false;
            this.txtContact4.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContact4.Location = new System.Drawing.Point(162, 104);
            this.txtContact4.Name = "txtContact4";
            this.txtContact4.Size = new System.Drawing.Size(240, 21);
            this.txtContact4.TabIndex = 17;
            // 
            // txtContact3
            // 
            this.txtContact3.Enabled = false;
            this.txtContact3.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContact3.Location = new System.Drawing.Point(162, 77);
            this.txtContact3.Name = "txtContact3";
            this.txtContact3.Size = new System.Drawing.Size(240, 21);
            this.txtContact3.TabIndex = 16;
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label14.Location = new System.Drawing.Point(28, 50);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(83, 15);
            this.label14.TabIndex = 18;
            this.label14.Text = "";
            // 
            // txtContact2
            // 
            this.txtContact2.Enabled = false;
            this.txtContact2.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContact2.Location = new System.Drawing.Point(162, 50);
            this.txtContact2.Name = "txtContact2";
            this.txtContact2.Size = new System.Drawing.Size(240, 21);
            this.txtContact2.TabIndex = 14;
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label15.Location = new System.Drawing.Point(28, 23);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(85, 15);
            this.label15.TabIndex = 15;
            this.label15.Text = "";
            // 
            // txtContact1
            // 
            this.txtContact1.Enabled = false;
            this.txtContact1.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContact1.Location = new System.Drawing.Point(162, 23);
            this.txtContact1.Name = "txtContact1";
            this.txtContact1.Size = new System.Drawing.Size(240, 21);
            this.txtContact1.TabIndex = 13;
            // 
            // panel3
            // 
            this.panel3.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel3.Controls.Add(this.label11);
            this.panel3.Controls.Add(this.incorrectFrmtoRcpnt_checkBox1);
            this.panel3.Controls.Add(this.incorrectAmount_checkBox);
            this.panel3.Controls.Add(this.incorrectFrmTypecheckBox);
            this.panel3.Controls.Add(this.recipientCheckBox);
            this.panel3.Controls.Add(this.label16);
            this.panel3.Location = new System.Drawing.Point(519, 492);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(653, 194);
            this.panel3.TabIndex = 26;
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label11.Location = new System.Drawing.Point(13, 15);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(302, 16);
            this.label11.TabIndex = 11;
            this.label11.Text = "";
            // 
            // incorrectFrmtoRcpnt_checkBox1
            // 
            this.incorrectFrmtoRcpnt_checkBox1.AutoSize = true;
            this.incorrectFrmtoRcpnt_checkBox1.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9.75F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.incorrectFrmtoRcpnt_checkBox1.Location = new System.Drawing.Point(31, 95);
            this.incorrectFrmtoRcpnt_checkBox1.Name = "incorrectFrmtoRcpnt_checkBox1";
            this.incorrectFrmtoRcpnt_checkBox1.Size = new System.Drawing.Size(509, 20);
            this.incorrectFrmtoRcpnt_checkBox1.TabIndex = 10;
            this.incorrectFrmtoRcpnt_checkBox1.Text = "";
            this.incorrectFrmtoRcpnt_checkBox1.UseVisualStyleBackColor = true;
            // 
            // incorrectAmount_checkBox
            // 
            this.incorrectAmount_checkBox.AutoSize = true;
            this.incorrectAmount_checkBox.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9.75F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.incorrectAmount_checkBox.Location = new System.Drawing.Point(31, 153);
            this.incorrectAmount_checkBox.Name = "incorrectAmount_checkBox";
            this.incorrectAmount_checkBox.Size = new System.Drawing.Size(452, 20);
            this.incorrectAmount_checkBox.TabIndex = 9;
            this.incorrectAmount_checkBox.Text = "";
            this.incorrectAmount_checkBox.UseVisualStyleBackColor = true;
            // 
            // incorrectFrmTypecheckBox
            // 
            this.incorrectFrmTypecheckBox.AutoSize = true;
            this.incorrectFrmTypecheckBox.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9.75F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.incorrectFrmTypecheckBox.Location = new System.Drawing.Point(31, 127);
            this.incorrectFrmTypecheckBox.Name = "incorrectFrmTypecheckBox";
            this.incorrectFrmTypecheckBox.Size = new System.Drawing.Size(392, 20);
            this.incorrectFrmTypecheckBox.TabIndex = 8;
            this.incorrectFrmTypecheckBox.Text = "";
            this.incorrectFrmTypecheckBox.UseVisualStyleBackColor = true;
            // 
            // recipientCheckBox
            // 
            this.recipientCheckBox.AutoSize = true;
            this.recipientCheckBox.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9.75F, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.recipientCheckBox.Location = new System.Drawing.Point(31, 69);
            this.recipientCheckBox.Name = "recipientCheckBox";
            this.recipientCheckBox.Size = new System.Drawing.Size(259, 20);
            this.recipientCheckBox.TabIndex = 7;
            this.recipientCheckBox.Text = "";
            this.recipientCheckBox.UseVisualStyleBackColor = true;
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9.75F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label16.Location = new System.Drawing.Point(28, 41);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(570, 16);
            this.label16.TabIndex = 1;
            this.label16.Text = "";
            // 
            // label22
            // 
            this.label22.AutoSize = true;
            this.label22.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label22.Location = new System.Drawing.Point(516, 448);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(78, 15);
            this.label22.TabIndex = 27;
            this.label22.Text = "";
            // 
            // label23
            // 
            this.label23.AutoSize = true;
            this.label23.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label23.Location = new System.Drawing.Point(842, 448);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(104, 15);
            this.label23.TabIndex = 29;
            this.label23.Text = "";
            // 
            // txtSubmissionID
            // 
            this.txtSubmissionID.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtSubmissionID.Location = new System.Drawing.Point(951, 444);
            this.txtSubmissionID.MaxLength = 2;
            this.txtSubmissionID.Multiline = true;
            this.txtSubmissionID.Name = "txtSubmissionID";
            this.txtSubmissionID.Size = new System.Drawing.Size(58, 27);
            this.txtSubmissionID.TabIndex = 28;
            this.txtSubmissionID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.submissionsIdTxtBox_KeyPress);
            // 
            // label24
            // 
            this.label24.AutoSize = true;
            this.label24.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label24.Location = new System.Drawing.Point(1015, 447);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(75, 15);
            this.label24.TabIndex = 31;
            this.label24.Text = "";
            // 
            // txtRecordID
            // 
            this.txtRecordID.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtRecordID.Location = new System.Drawing.Point(1096, 444);
            this.txtRecordID.MaxLength = 2;
            this.txtRecordID.Multiline = true;
            this.txtRecordID.Name = "txtRecordID";
            this.txtRecordID.Size = new System.Drawing.Size(58, 27);
            this.txtRecordID.TabIndex = 30;
            this.txtRecordID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.recordIdTxtBox_KeyPress);
            // 
            // label25
            // 
            this.label25.AutoSize = true;
            this.label25.Font = new System.Drawing.Font(DefaultFont.FontFamily, 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label25.Location = new System.Drawing.Point(516, 404);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(479, 15);
            this.label25.TabIndex = 19;
            this.label25.Text = "";
            // 
            // maskedTextBox1
            // 
            this.maskedTextBox1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt;
            this.maskedTextBox1.Location = new System.Drawing.Point(600, 446);
            this.maskedTextBox1.Mask = "";
            this.maskedTextBox1.Name = "maskedTextBox1";
            this.maskedTextBox1.ResetOnPrompt = false;
            this.maskedTextBox1.Size = new System.Drawing.Size(211, 20);
            this.maskedTextBox1.TabIndex = 32;
            this.maskedTextBox1.Click += new System.EventHandler(this.receiptID_Click);
            this.maskedTextBox1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.receiptIdTextBox_KeyPress);
            // 
            // Transmitter1099_Corrected
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.ClientSize = new System.Drawing.Size(1192, 760);
            this.Controls.Add(this.maskedTextBox1);
            this.Controls.Add(this.label25);
            this.Controls.Add(this.label24);
            this.Controls.Add(this.txtRecordID);
            this.Controls.Add(this.label23);
            this.Controls.Add(this.txtSubmissionID);
            this.Controls.Add(this.label22);
            this.Controls.Add(this.panel3);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.btnPrevious);
            this.Controls.Add(this.btnNext);
            this.Controls.Add(this.pnlEmployer);
            this.Controls.Add(this.pnlCompany);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Transmitter1099_Corrected";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "";
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView_Transmitter)).EndInit();
            this.pnlEmployer.ResumeLayout(false);
            this.pnlEmployer.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView_Issuer)).EndInit();
            this.pnlCompany.ResumeLayout(false);
            this.pnlCompany.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.panel4.ResumeLayout(false);
            this.panel4.PerformLayout();
            this.panel5.ResumeLayout(false);
            this.panel5.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        /// <summary>
        /// Same test as HasMoreThanOneDash, but static and used by FillTransmitter. "123-45-6789"
        /// gives true and "12-3456789" gives false.
        /// </summary>
        internal static bool ContainsMultipleDashes(string s)
        {
            return s.Count(c => c == '-') > 1;
        }


    }
}
