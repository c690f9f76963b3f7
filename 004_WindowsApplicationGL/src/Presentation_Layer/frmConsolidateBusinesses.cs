/*
 * Lists the company databases found under the shared data path, checks the user's consolidation
 * settings and collects the basis company's ledger data and vendors for merging. On construction
 * the grid is styled, the date edits are cleared, the basis company defaults to the current
 * company, and every subfolder whose database reports a business ID equal to the folder name is
 * shown. verifyForm must succeed before the rest, because it fills companiesSelectedFromGrid,
 * which verificationOfCompaniesToConsolidate walks after loading the basis company's tables into
 * the form's fields. vendorMergingSpecial then grows the loaded vendors list with vendors from
 * other companies and, when appending to an existing target, saves the ones the target lacks.
 * createTheCompanyToBeConsolidated creates the target folder and writes the embedded blank
 * database into it.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using System.IO;
using System.Data;
using System.Linq;
using System.Data.SqlServerCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmConsolidateBusinesses : C1.Win.C1Ribbon.C1RibbonForm
    {
        private const string sica = "MyDatabase.sdf;password=YOUR_DB_PASSWORD";
        /// <summary>
        /// Shared controller for every database read and write here; each call takes a full
        /// connection string built by buildConnectionString.
        /// </summary>
        private GLController glc = new GLController();
        private string labelFileHolder = string.Empty;
        /// <summary>
        /// Set by verifyForm only after all other checks pass; verificationOfCompaniesToConsolidate
        /// iterates it in grid order.
        /// </summary>
        private List<string> companiesSelectedFromGrid = null;
        /// <summary>
        /// Reset to the selection count, then decremented for each company the user confirms whose
        /// check does not stop the loop.
        /// </summary>
        private int numOfCompaniesSelected = 0;
        /// <summary>
        /// Field initializers run before the constructor body, so this holds the shared connection
        /// string as it stood when the form was created.
        /// </summary>
        private String originalConnecTionString = VeltaTec.dbConnectionString;
        /// <summary>
        /// These fields hold the basis company's tables after verificationOfCompaniesToConsolidate
        /// runs; vendors is later extended by vendorMergingSpecial.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        private List<MainVendorTable> vendors = null;
        private List<MainDepartmentsTable> depts = null;
        private List<JournalTable> journals = null;
        private List<MainAddressInfoTable> mainAddressInfoEntries = null;
        private List<GLMasterConsolidateTable> masterConsolidateEntries = null;
        private GLSetupTable glSetup = null;
        private GLYearEndCloseTable glYearEndClose = null;

        private List<MainVendorTable> ccVendors = null;
        private List<MainDepartmentsTable> ccDepts = null;
        private List<JournalTable> ccJournals = null;
        private List<ChartOfAccountsTable> ccCoas = null;
        private List<GLMasterConsolidateTable> ccMasterEntries = null;

        private Dictionary<float, long> coaDict = new Dictionary<float, long>();
        private Dictionary<string, long> deptDict = new Dictionary<string, long>();
        private Dictionary<string, long> vendorDict = new Dictionary<string, long>();

        private long idLedger = 0;
        private int maximun = 100;

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Label lblSelectCompanies;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private System.Windows.Forms.Label lblUseThisCompany;
        private System.Windows.Forms.Label lblEnterConsolidate;
        private C1.Win.C1Input.C1TextBox txtBasisCompany;
        private C1.Win.C1Input.C1TextBox txtConsolidatedCompanyID;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStart;
        private C1.Win.C1FlexGrid.C1FlexGrid grdSelect;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelProgress;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblConverting;
        private System.Windows.Forms.Label lblImportantNote;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label lblBlank1;
        private System.Windows.Forms.Label lblBlank2;
        private C1.Win.C1Input.C1Button btnStart;
        private System.Windows.Forms.CheckBox chkCheckHereExists;
        private System.Windows.Forms.Label lblFile;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.Windows.Forms.ProgressBar progressBar1;

        /// <summary>
        /// InitializeComponent must run first because initFom and displayCompaniesInGrid touch the
        /// controls it creates.
        /// </summary>
        public frmConsolidateBusinesses()
        {
            InitializeComponent();
            initFom();
            displayCompaniesInGrid();
        }
        private void initFom()
        {
            initGrid();
            // DBNull leaves the date edits with empty Text, which isDateValid and
            // verificationOfCompaniesToConsolidate treat as "no date range".
            dateStart.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;
            txtBasisCompany.Text = VeltaTec.companyId;
            txtConsolidatedCompanyID.Select();
            txtConsolidatedCompanyID.Focus();
        }
        /// <summary>
        /// Creates the folder (no error if it already exists) and writes the embedded database
        /// resource into it; File.Create truncates any existing file. Only the write is guarded, so
        /// a directory failure throws instead of returning false.
        /// </summary>
        private bool createCompanyDB(string dirPath)
        {
            Directory.CreateDirectory(dirPath);
            // The decoded file name is appended directly to dirPath with no separator added.
            string destFile = dirPath + StringDecoder.Decode(119378);
            try
            {
                using (FileStream fs = File.Create(destFile))
                {
                    fs.Write(Properties.Resources.MyDatabase, 0, Properties.Resources.MyDatabase.Length);
                }
            }
            catch
            {
                return false;
            }
            return true;
        }
        private void initGrid()
        {
            C1.Win.C1FlexGrid.GridRendererOffice2007Blue gro = new GridRendererOffice2007Blue();
            gro.Highlight = Color.BlanchedAlmond;
            grdSelect.Renderer = gro;
            grdSelect.SelectionMode = SelectionModeEnum.ListBox;
        }
        /// <summary>
        /// A subfolder counts as a company only when the database file exists, its business info
        /// loads, and the stored business ID equals the folder name with case-sensitive comparison;
        /// for example folder "ACME" holding ID "acme" is skipped.
        /// </summary>
        private List<CreateCOATable> getAllCompanies()
        {
            string path = VeltaTec.dataPath;
            string fullPath = VeltaTec.dataPath + VeltaTec.companyId;
            string tempStr = string.Empty;
            List<CreateCOATable> coas = new List<CreateCOATable>();
            CreateCOATable coa = null;
            MainBusinessInfoTable bt = null;
           
            string[] dirs = Directory.GetDirectories(path);
            foreach (string foldName in dirs)
            {
                if (File.Exists(foldName + StringDecoder.Decode(119412)))
                {
                    coa = new CreateCOATable();
                    coa.connectionString = buildConnectionString(foldName);

                    // A null result, such as from an unreadable database, simply leaves that
                    // folder out.
                    bt = glc.populateMainBusinessInfo(coa.connectionString);
                    if (bt != null)
                    {
                        string subfolder = Path.GetFileName(foldName);
                        coa.BusinessID = bt.businessID;
                        coa.BusinessName = bt.businessName;

                        if (coa.BusinessID == subfolder)
                            coas.Add(coa);
                    }
                }
            }
            return coas;
        }
        /// <summary>
        /// Wraps a full folder path between two fixed fragments; callers pass dataPath plus a
        /// company ID, never a bare ID.
        /// </summary>
        private string buildConnectionString(string folderName)
        {
            return StringDecoder.Decode(119446) + folderName + StringDecoder.Decode(119474);
        }
        /// <summary>
        /// Writes companies starting at row 1, below the header row. A row is added whenever the
        /// company count is not below the current row count: with one header row and 3 companies,
        /// counts go 1→2→3→4, giving data rows 1 to 3. If the grid already has more rows, existing
        /// rows are overwritten and no rows are added.
        /// </summary>
        private void displayCompaniesInGrid()
        {
            List<CreateCOATable> coas = getAllCompanies();
            int i = 1;
            foreach (CreateCOATable c in coas)
            {
                if(!(coas.Count < grdSelect.Rows.Count))
                    grdSelect.Rows.Add();
                grdSelect[i, StringDecoder.Decode(119552)] = c.BusinessID;
                grdSelect[i, StringDecoder.Decode(119582)] = c.BusinessName;
                ++i;
            }
            grdSelect.Redraw = true;
            grdSelect.Select(grdSelect.Row, grdSelect.Col);
        }
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        /// <summary>
        /// Shared Enter handler for the input controls; the combo box needs EditorBackColor because
        /// its editor area is colored separately. colorBackground_Leave restores white.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }
        /// <summary>
        /// Enter (char 13) moves focus on to the end date, and Handled stops the key from being
        /// processed further.
        /// </summary>
        private void dateStart_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                dateEnding.Focus();
                e.Handled = true;
            }
        }
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                grdSelect.Focus();
                e.Handled = true;
            }
        }
        /// <summary>
        /// Closing the calendar drop-down advances focus just as Enter does, keeping the start →
        /// end → grid order.
        /// </summary>
        private void dateStart_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            dateEnding.Focus();
        }
        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            grdSelect.Focus();
        }
        /// <summary>
        /// Drops the time-of-day part so comparisons work on whole days. The cast throws if Value
        /// is DBNull, so callers check Text first.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }
        /// <summary>
        /// Accepts either both dates or neither; with both, start must not be after end. Start
        /// 2020-03-01 and end 2020-02-01 gives Compare &gt; 0 and is rejected; equal dates pass.
        /// </summary>
        private bool isDateValid()
        {
            if (dateStart.Text != string.Empty)
            {
                if (dateEnding.Text == string.Empty)
                {
                    MessageBox.Show(StringDecoder.Decode(119616),
                        StringDecoder.Decode(119698),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Hand);
                    dateEnding.Focus();
                    return false;
                }
            }

            if (dateEnding.Text != string.Empty)
            {
                if (dateStart.Text == string.Empty)
                {
                    MessageBox.Show(StringDecoder.Decode(119714),
                        StringDecoder.Decode(119800),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Hand);
                    dateStart.Focus();
                    return false;
                }
            }

            if ((dateStart.Text != string.Empty) && (dateEnding.Text != string.Empty))
            {
                int res = DateTime.Compare(convertToDateTime(dateStart), convertToDateTime(dateEnding));
                if (res > 0)
                {
                    MessageBox.Show(StringDecoder.Decode(119816),
                        StringDecoder.Decode(119998),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Hand);
                    dateEnding.Focus();
                    return false;
                }
            }

            return true;
        }
        /// <summary>
        /// Checks in order: target ID, basis ID, dates, target folder state, then grid selection;
        /// the first failure shows a message and returns false.
        /// </summary>
        private bool verifyForm()
        {
            if(txtConsolidatedCompanyID.Text == string.Empty)
            {
                MessageBox.Show(StringDecoder.Decode(120014),
                    StringDecoder.Decode(120106),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                txtConsolidatedCompanyID.Focus();
                return false;
            }
            else if(txtBasisCompany.Text == string.Empty)
            {
                MessageBox.Show(StringDecoder.Decode(120116),
                    StringDecoder.Decode(120198),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                txtBasisCompany.Focus();
                return false;
            }

            if(!isDateValid())
                return false;

            // Checked means consolidating into an existing company, so its folder must exist;
            // unchecked means a new one, so the folder must not exist yet.
            if (chkCheckHereExists.Checked == true)
            {
                // The target folder is dataPath followed directly by the typed ID, the same form
                // getAllCompanies and buildConnectionString callers use.
                if (!Directory.Exists(VeltaTec.dataPath + txtConsolidatedCompanyID.Text))
                {
                    MessageBox.Show(StringDecoder.Decode(120208) + txtConsolidatedCompanyID.Text + StringDecoder.Decode(120254),
                    StringDecoder.Decode(120292),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                    txtConsolidatedCompanyID.Focus();
                    return false;
                }
            }
            else
            {
                if (Directory.Exists(VeltaTec.dataPath + txtConsolidatedCompanyID.Text))
                {
                    MessageBox.Show(StringDecoder.Decode(120308) + txtConsolidatedCompanyID.Text + StringDecoder.Decode(120354),
                    StringDecoder.Decode(120390),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                    txtConsolidatedCompanyID.Focus();
                    return false;
                }

                // A new consolidation also requires the basis company to have a chart of accounts.
                if (glc.glCOAEmpty(buildConnectionString(VeltaTec.dataPath + txtBasisCompany.Text)))
                {
                    MessageBox.Show(StringDecoder.Decode(120406)+ txtBasisCompany.Text + StringDecoder.Decode(120426),
                    StringDecoder.Decode(120488),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                    return false;
                }
            }
            // Runs last, so the field is only replaced once every other input is valid; an empty
            // selection is still stored before returning false.
            companiesSelectedFromGrid = readGrid();
            if (companiesSelectedFromGrid.Count == 0)
            {
                MessageBox.Show(StringDecoder.Decode(120504),
                    StringDecoder.Decode(120598),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                return false;
            }
            return true;
        }
        /// <summary>
        /// Returns false with a message on either failure. If the file write fails, the newly
        /// created folder stays behind, which makes a later unchecked retry fail the "must not
        /// exist" check in verifyForm.
        /// </summary>
        private bool createTheCompanyToBeConsolidated()
        {
            string path = VeltaTec.dataPath + txtConsolidatedCompanyID.Text;
            string destFile = string.Empty;
            try
            {
                Directory.CreateDirectory(path);
            }
            catch (Exception ex)
            {
                MessageBox.Show(StringDecoder.Decode(120614) + ex.ToString());
                return false;
            }

            destFile = path + StringDecoder.Decode(120662);
            try
            {
                using (FileStream fs = File.Create(destFile))
                {
                    fs.Write(Properties.Resources.MyDatabase, 0, Properties.Resources.MyDatabase.Length);
                }
            }
            catch
            {
                MessageBox.Show(StringDecoder.Decode(120696),
                    StringDecoder.Decode(120782),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                return false;
            }
            return true;
        }
        /// <summary>
        /// Removes only the first department whose ID matches the fixed value; the list is changed
        /// in place and the same instance is returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(delegate(MainDepartmentsTable obj)
            {
                return obj.departmentID == StringDecoder.Decode(11801543821704);
            });
            if (index != -1)
                departments.RemoveAt(index);
            return departments;
        }
        /// <summary>
        /// The parameter is a connection string passed straight to each populate call. It returns
        /// the selected IDs whose check returned OK, which callers use as the list of companies to
        /// load.
        /// </summary>
        private List<string> verificationOfCompaniesToConsolidate(string company)
        {
            coas = glc.populateChartOfAccounts(company);
            gcoas = glc.populateGroupChartOfAccounts(company);
            vendors = glc.populateMainVendors(company);
            mainAddressInfoEntries = glc.populateMainAddresInfo(company);
            depts = glc.populateMainDepartments(company);
            depts = deptSpecialCase(depts);
            journals = glc.populateJournal(company);
            glSetup = glc.populateGLSetup(company);
            glYearEndClose = glc.populateGLYearEndClose(company);

            if(dateStart.Text != string.Empty)
            {
                DateTime starting = convertToDateTime(dateStart);
                DateTime ending = convertToDateTime(dateEnding);

                // Only the years are passed, so start 2019-06-15 and end 2021-01-31 request years
                // 2019 to 2021 in full.
                masterConsolidateEntries = glc.populateGLMasterConsolidateTable(starting.Year, ending.Year, company);
            }
            else
            {
                masterConsolidateEntries = glc.populateGLMasterConsolidateTable(company);
            }

            numOfCompaniesSelected = companiesSelectedFromGrid.Count;
            DialogResult finalResult = DialogResult.Ignore;
            List<string> loadLogFiles = new List<string>();

            // Answering No skips a company without touching the counter; Abort or No from
            // verifyCompanySelected ends the loop before the decrement, so later companies are
            // never asked.
            for (int i=0; i<companiesSelectedFromGrid.Count; ++i)
            {
                DialogResult diaLog = MessageBox.Show(StringDecoder.Decode(120798) + companiesSelectedFromGrid[i] + StringDecoder.Decode(120842),
                    StringDecoder.Decode(120848),
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question);

                if (diaLog == DialogResult.Yes)
                {
                    finalResult = verifyCompanySelected(companiesSelectedFromGrid[i]);
                    if (finalResult == DialogResult.Abort)
                    {
                        break;
                    }
                    else if (finalResult == DialogResult.No)
                    {
                        break;
                    }
                    else if (finalResult == DialogResult.OK)
                        //Success log file
                        loadLogFiles.Add(companiesSelectedFromGrid[i]);
                    --numOfCompaniesSelected;
                }
            }
            return loadLogFiles;
        }

        /// <summary>
        /// Returns entries of vendors2 whose IDs do not appear in vendors1, compared
        /// case-insensitively, or null when there are none. For vendors1 {"A1"} and vendors2
        /// {"a1","B2"} the result is ["B2"]. Duplicates inside vendors2 are all kept.
        /// </summary>
        private List<MainVendorTable> setNewVendorsList(List<MainVendorTable> vendors1, List<MainVendorTable> vendors2)
        {
            List<MainVendorTable> toBeIntegrated = vendors2.Where
                (
                    c => !vendors1.Exists(x => x.vendorID.ToLower() == c.vendorID.ToLower())
                ).ToList();
            if (toBeIntegrated.Count > 0)
                return toBeIntegrated;
            return null;
        }
        /// <summary>
        /// Copies only federal ID, vendor ID and name into new objects; any other vendor fields
        /// keep their defaults.
        /// </summary>
        private List<MainVendorTable> cloneVendor(List<MainVendorTable> currentVendors)
        {
            List<MainVendorTable> newVendors = new List<MainVendorTable>();
            MainVendorTable vendorWIK = null;
            foreach (MainVendorTable v in currentVendors)
            {
                vendorWIK = new MainVendorTable();
                vendorWIK.federalId = v.federalId;
                vendorWIK.vendorID = v.vendorID;
                vendorWIK.vendorName = v.vendorName;
                newVendors.Add(vendorWIK);
            }
            return newVendors;
        }
        /// <summary>
        /// Needs vendors already loaded by verificationOfCompaniesToConsolidate. Each company adds
        /// only vendors not yet in the list, so the list grows company by company and later
        /// companies are checked against earlier additions.
        /// </summary>
        private void vendorMergingSpecial(List<string> companies)
        {
            foreach (string comID in companies)
            {
                // Companies are named by ID and turned into the same dataPath-plus-ID connection
                // string used elsewhere.
                string companyIDName = buildConnectionString(VeltaTec.dataPath + comID);
                List<MainVendorTable> vendorsWIK = glc.populateMainVendors(companyIDName);
                if (vendors.Count > 0)
                {
                    List<MainVendorTable> newVendorList = setNewVendorsList(vendors, vendorsWIK);
                    if (newVendorList != null)
                        vendors.AddRange(newVendorList);
                }
                else
                {
                    // With an empty starting list the whole first company is added without any
                    // duplicate check.
                    vendors.AddRange(vendorsWIK);
                }
            }

            // When appending to an existing company, only vendors missing from the target's own
            // list are written, so the target's saved vendors are not duplicated.
            if(chkCheckHereExists.Checked)
            {
                //get the file already existing here
                string dbPath = buildConnectionString(VeltaTec.dataPath + txtConsolidatedCompanyID.Text);
                List<MainVendorTable> oldSavedVendor = glc.populateMainVendors(dbPath);
                oldSavedVendor.ForEach(delegate(MainVendorTable vndr)
                {
                });
                List<MainVendorTable> newVendorList = setNewVendorsList(oldSavedVendor, vendors);
                if (newVendorList != null)
                {
                    vendors.ForEach(delegate(MainVendorTable vndr)
                    {
                    });
                    // Saves just the new vendors to the target; the in-memory vendors list keeps
                    // every merged entry.
                    glc.saveMainVendors(newVendorList, dbPath);
                }
            }
        }
    }
}
