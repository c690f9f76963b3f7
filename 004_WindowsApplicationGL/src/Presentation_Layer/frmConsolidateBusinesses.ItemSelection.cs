/*
 * Exports the current business data into a folder the user picks, after merging ticked accounts,
 * departments and main vendors from the BusinessData.mdf already in that folder. On load, the form
 * fills three checked lists from the current data, and three select-all boxes tick or untick whole
 * lists. The consolidate button checks that something is ticked, asks for a yes/no answer and a
 * password, and runs the optional backup in SaveConsolidateBusinesses. It then runs SaveAccount,
 * SaveDepartment and SaveBusinessVendors for each list that has a tick. Only if all of these
 * succeed does it clear data, copy the database file and tables, and remove unticked items by name
 * or by list position. txtFile.Text holds the target folder and is read by every save method, so
 * it must be set before consolidating.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using WELSANOR;
using Environment = System.Environment;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using System.IO;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmConsolidateBusinesses : C1RibbonForm
    {
        #region Methods
        /// <summary>
        /// Reads the AutoBackupOnSave flag from row 0 of the application settings, which must
        /// exist, or Rows[0] throws. It returns false only when a backup was attempted, failed, and
        /// the user answered No. A disabled setting, a successful backup, or a Yes answer all
        /// return true. It is called inside the try block of btnConsolidate_Click, so an exception
        /// here is logged there.
        /// </summary>
        public Boolean SaveConsolidateBusinesses()
        {
            CommonUtilities _common = new CommonUtilities();
            DataTable _dataSettings = _common.GetApplicationSettings();
            DataRow rowSettings = _dataSettings.Rows[0];
            // DBNull in this column makes Convert.ToBoolean throw rather than return false.
            Boolean _autoBackupOnSave = Convert.ToBoolean(rowSettings["AutoBackupOnSave"]);

            if (_autoBackupOnSave == true)
            {
                // When the backup succeeds, control falls through to the final return true.
                if (_common.BackUpBusinessFile() == false)
                {
                    if (MessageBox.Show("There is a problem in backing up the File, Do you wish to continue saving?",
                                            LanguageTranslator.SetLanguageInString("Question", BusinessVariables.Language),
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning) == DialogResult.No)
                    {
                        return false;
                    }
                }




            }

            return true;
        }
        #endregion

        #region Constructor
        /// <summary>
        /// Only builds the designer controls; the lists are filled in the Load handler.
        /// </summary>
        public frmConsolidateBusinesses()
        {
            InitializeComponent();
        }



        /// <summary>
        /// The select-all boxes are set before the lists are filled. Their CheckedChanged handlers
        /// only tick items already in a list, and Items.Add adds each new item unticked.
        /// </summary>
        private void frmConsolidateBusinesses_Load(object sender, EventArgs e)
        {
            checkAllAccounts.Checked = true;
            checkAllDepartments.Checked = true;
            checkAllMainVendors.Checked = true;

            LoadAccounts();
            LoadDepartment();
            LoadMainVendors();
        }

        #endregion
        #region Business
        /// <summary>
        /// Keeps only the folder of the chosen file, because later code appends
        /// "\\BusinessData.mdf" itself; for example, picking C:\Exports\BusinessData.mdf stores
        /// C:\Exports. On Cancel, txtFile keeps its old text.
        /// </summary>
        private void btnFile_Click(object sender, EventArgs e)
        {
            DialogResult _openFile = openFileDialog1.ShowDialog();

            if (_openFile == DialogResult.OK)
            {
                txtFile.Text = Path.GetDirectoryName(openFileDialog1.FileName);
            }
        }
        /// <summary>
        /// Runs the whole consolidation: validate ticks, confirm twice, back up and merge inside
        /// one try, then export inside a second try whose finally copies the log file. Any early
        /// return leaves the form open.
        /// </summary>
        private void btnConsolidate_Click(object sender, EventArgs e)
        {
            // These start as true so that a list with nothing ticked, whose save is skipped, does
            // not block the combined result.
            Boolean AccountsConsolidated = true;
            Boolean DepartmentsConsolidated = true;
            Boolean VendorsConsolidated = true;

            // Each flag is true when its list has at least one ticked item. Cast<String> relies on
            // the Load methods having added plain strings.
            Boolean _checkAccount = (from item in listCheckAccounts.CheckedItems.Cast<String>()
                                     select item).Count() > 0;

            Boolean _checkDepartment = (from item in listCheckDepts.CheckedItems.Cast<String>()
                                        select item).Count() > 0;

            Boolean _checkVendor = (from item in listCheckMainVendors.CheckedItems.Cast<String>()
                                    select item).Count() > 0;

            // Company details are read before the merge and before ClearData runs. Row 0 is read
            // after the merge and must exist by then.
            DataTable _companyDetails = comp_core.SelectAll();

            // This is the same test as all three flags above being false; nothing has been changed
            // yet when it returns.
            if (listCheckAccounts.CheckedItems.Count == 0 && listCheckDepts.CheckedItems.Count == 0 && listCheckMainVendors.CheckedItems.Count == 0 )
            {
                MessageBox.Show("Please select at least one of the items in the collection", "Accounting for Maintenance Enterprise", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }
            
            // Only Yes leads to the password dialog, and only OK from that dialog starts any
            // saving; every other answer returns with nothing changed.
            DialogResult _saveDialog = MessageBox.Show("Are you sure you want to import the file as this will overwrite the records in your database, Please make sure to create new user profiles if you have not done already?", "Accounting for Maintenance Enterprise", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (_saveDialog == DialogResult.Yes)
            {
                Helpers.ConfirmPassword _confirmPassword = new Helpers.ConfirmPassword("Consolidate Businesses");
                DialogResult _confirmPass = _confirmPassword.ShowDialog();

                if (_confirmPass == DialogResult.OK)
                {
                    #region Save Consolidate Businesses
                    Boolean SaveCheck = false;
                    Boolean _resultCheck = false;
                    try
                    {
                        // If the user refuses to continue after a failed backup, SaveCheck stays
                        // false and the method ends with no further message.
                        _resultCheck = this.SaveConsolidateBusinesses();

                        if (_resultCheck == true)
                        {
                            SaveCheck = true;

                            // The results of the three Save methods are stored, and SaveCheck is
                            // cleared when one of them returns false, so the export is skipped.
                            if (_checkAccount == true)
                            {
                                AccountsConsolidated = this.SaveAccount();
                            }

                            if (_checkDepartment == true)
                            {
                                DepartmentsConsolidated = this.SaveDepartment();
                            }

                            if (_checkVendor == true)
                            {
                                VendorsConsolidated = this.SaveBusinessVendors();
                            }

                            SaveCheck = AccountsConsolidated && DepartmentsConsolidated && VendorsConsolidated;
                        }
                        else
                        {
                            SaveCheck = false;
                        }
                    }
                    catch (Exception ec)
                    {
                        // Error logging pattern, also used in both export catches: fetch the log
                        // table, add a new row with form name, message and time, and save it
                        // through appLog_core.
                        DataTable _appLogTrans = appLog_core.SelectAll();
                        DataRow _rowAppLogtrans = _appLogTrans.NewRow();
                        _rowAppLogtrans["FormName"] = "frmConsolidateBusinesses";
                        _rowAppLogtrans["ErrorMessage"] = ec.Message;
                        _rowAppLogtrans["DateTimeErrorOccured"] = DateTime.Now;

                        appLog_core.Save(_appLogTrans, _rowAppLogtrans);

                        SaveCheck = false;
                        MessageBox.Show("ERROR MESSAGE: " + ec.Message.ToUpper() + System.Environment.NewLine +
                                       "Error Information has been logged for this issue.",
                                       LanguageTranslator.SetLanguageInString("Failed", BusinessVariables.Language),
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Error);
                    }
                    #endregion

                    // Reached with SaveCheck true only when the backup step passed and every merge
                    // that ran returned true.
                    if (SaveCheck == true)
                    {
                        #region Varaibles
                        string _companyName = _companyDetails.Rows[0]["CompanyName"].ToString();
                        string _businessAddress = _companyDetails.Rows[0]["Address"].ToString();
                        string _businessPhoneNo = _companyDetails.Rows[0]["PhoneNo"].ToString();
                        string _businessEmail = _companyDetails.Rows[0]["Email"].ToString();
                        string _businessWebsite = _companyDetails.Rows[0]["Website"].ToString();

                        string _financialYearStart = _companyDetails.Rows[0]["FinancialYearStart"].ToString();
                        string _financialYearEnd = _companyDetails.Rows[0]["FinancialYearEnd"].ToString();
                        string _businessLogo = _companyDetails.Rows[0]["CompanyLogo"].ToString();

                        // The source files live under the application's Data and Log folders. The
                        // targets sit directly in the chosen folder, for example
                        // C:\Exports\BusinessData.mdf and C:\Exports\BusinessData_log.ldf.
                        string _dataPath = Application.StartupPath + "\\Data\\" + "BusinessData.mdf";
                        string _dataPathSave = txtFile.Text + "\\" + "BusinessData.mdf";
                        string _logPath = Application.StartupPath + "\\Log\\" + "BusinessData_log.ldf";
                        string _logPathSave = txtFile.Text + "\\" + "BusinessData_log.ldf";
                        #endregion

                        #region Export Records
                        try
                        {
                            // ClearData runs first, then the data file and each table group are
                            // copied in this fixed order. Chart-of-accounts copying is left to the
                            // account block below.
                            ClearData();

                            //Transfer the File into the other Database
                            file_core.Copy(_dataPath, _dataPathSave);
                            comp_core.Copy(_companyName, _businessAddress, _businessPhoneNo, _businessEmail, _businessWebsite, _financialYearStart, _financialYearEnd, _businessLogo);
                            area_core.Copy();
                            department_core.Copy();
                            vendor_core.Copy();
                            customer_core.Copy();
                            journal_core.Copy();
                            beginning_core.Copy();
                            ending_core.Copy();
                            propertyObject_core.Copy();
                            propertyUnit_core.Copy();
                            journalEntries_core.Copy();
                            mainAccount_core.Copy();
                            mainDepts_core.Copy();
                            mainVendors_core.Copy();
                            mainCustomers_core.Copy();
                            tenant_core.Copy();
                            company_core.Copy();
                            period_core.Copy();
                            lease_core.Copy();
                            commDetails_core.Copy();
                            cam_core.Copy();

                            // Counts ticked accounts. With none ticked, coa_core.Copy is skipped,
                            // so no accounts are copied and none are removed.
                            int _counterAccount = 0;
                            for (int iAccount = 0; iAccount < listCheckAccounts.Items.Count; iAccount++)
                            {
                                if (listCheckAccounts.GetItemChecked(iAccount) == true)
                                {
                                    _counterAccount += 1;
                                }
                            }

                            if (_counterAccount != 0)
                            {
                                coa_core.Copy();

                                // For each unticked account name, rows are scanned from last to
                                // first and compared case-insensitively. Each match is deleted and
                                // the table is saved at once. Rows already marked Deleted are
                                // skipped, because reading a field of a deleted DataRow throws.
                                DataTable _dataAccount = coa_core.SelectAll();
                                for (int iAccountName = 0; iAccountName < listCheckAccounts.Items.Count; iAccountName++)
                                {
                                    if (listCheckAccounts.GetItemChecked(iAccountName) == false)
                                    {
                                        string _accountName = listCheckAccounts.GetItemText(listCheckAccounts.Items[iAccountName]);
                                        // Walking backwards keeps the rows not yet visited at
                                        // their positions, even if saving removes a deleted row
                                        // from the table.
                                        for (int iDeleteAccount = _dataAccount.Rows.Count - 1; iDeleteAccount >= 0; iDeleteAccount--)
                                        {
                                            if (_dataAccount.Rows[iDeleteAccount].RowState == DataRowState.Deleted)
                                            {
                                                continue;
                                            }

                                            if (String.Compare(_dataAccount.Rows[iDeleteAccount]["AccountName"].ToString(), _accountName, true) == 0)
                                            {
                                                _dataAccount.Rows[iDeleteAccount].Delete();
                                                coa_core.Save(_dataAccount);
                                            }
                                        }
                                    }
                                }
                            }

                            // This counts every unticked department. For example, ticks of
                            // [no, no, yes, no] give 3, so the first, second and fourth entries of
                            // mainDept are deleted.
                            int _counterDeptName = 0;
                            for (int iDept = 0; iDept < listCheckDepts.Items.Count; iDept++)
                            {
                                if (listCheckDepts.GetItemChecked(iDept) == false)
                                {
                                    _counterDeptName += 1;
                                }
                            }

                            if (_counterDeptName != 0)
                            {
                                // mainDept is indexed by list position, so it has to follow the
                                // same order as listCheckDepts. If it holds fewer entries than an
                                // unticked position needs, this throws and lands in the general
                                // catch below.
                                for (int iDeleteDept = 0; iDeleteDept < listCheckDepts.Items.Count; iDeleteDept++)
                                {
                                    if (listCheckDepts.GetItemChecked(iDeleteDept) == false)
                                    {
                                        dept_core.DeleteBasedOnID(mainDept[iDeleteDept].departmentID);
                                    }
                                }
                            }

                            // Unlike departments, vendor removal runs only when at least one
                            // vendor is ticked. Ticks of [no, no] give 0, so nothing is removed.
                            int _counterVendorName = 0;
                            for (int iMainVendor = 0; iMainVendor < listCheckMainVendors.Items.Count; iMainVendor++)
                            {
                                if (listCheckMainVendors.GetItemChecked(iMainVendor) == true)
                                    _counterVendorName += 1;
                            }

                            if (_counterVendorName != 0)
                            {
                                // The loop runs forward. A row deleted here stays in the table
                                // with state Deleted, so positions do not shift, and that row is
                                // skipped if another unticked name reaches it.
                                DataTable _dataVendor = vendor_core.SelectAll();
                                for (int iVendorName = 0; iVendorName < listCheckMainVendors.Items.Count; iVendorName++)
                                {
                                    if (listCheckMainVendors.GetItemChecked(iVendorName) == false)
                                    {
                                        string _vendorName = listCheckMainVendors.GetItemText(listCheckMainVendors.Items[iVendorName]);
                                        for (int iDeleteVendor = 0; iDeleteVendor < _dataVendor.Rows.Count; iDeleteVendor++)
                                        {
                                            if (_dataVendor.Rows[iDeleteVendor].RowState == DataRowState.Deleted)
                                            {
                                                continue;
                                            }

                                            if (String.Compare(_dataVendor.Rows[iDeleteVendor]["VendorName"].ToString(), _vendorName, true) == 0)
                                            {
                                                // The ID is read before Delete, because a deleted
                                                // row's values can no longer be read.
                                                string _vendorID = _dataVendor.Rows[iDeleteVendor]["VendorID"].ToString();
                                                _dataVendor.Rows[iDeleteVendor].Delete();

                                                dept_core.DeleteBasedOnID(_vendorID);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        catch (System.IO.IOException ec)
                        {
                            // An IOException is reported as the destination data file being in
                            // use. The return skips the success message, but the finally block
                            // below still runs.
                            DataTable _appLogTrans = appLog_core.SelectAll();
                            DataRow _rowAppLogtrans = _appLogTrans.NewRow();
                            _rowAppLogtrans["FormName"] = "frmConsolidateBusinesses";
                            _rowAppLogtrans["ErrorMessage"] = ec.Message;
                            _rowAppLogtrans["DateTimeErrorOccured"] = DateTime.Now;

                            appLog_core.Save(_appLogTrans, _rowAppLogtrans);

                            MessageBox.Show("The file " + _dataPathSave + " is being used by another person in the network, please try again later",
                                            LanguageTranslator.SetLanguageInString("NOTIFICATION", BusinessVariables.Language),
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Information);
                            return;
                        }
                        catch (Exception ec)
                        {
                            // Any other export failure is logged and shown with the exception text
                            // placed directly before the translated failure text, then the method
                            // returns.
                            DataTable _appLogTrans = appLog_core.SelectAll();
                            DataRow _rowAppLogtrans = _appLogTrans.NewRow();
                            _rowAppLogtrans["FormName"] = "frmConsolidateBusinesses";
                            _rowAppLogtrans["ErrorMessage"] = ec.Message;
                            _rowAppLogtrans["DateTimeErrorOccured"] = DateTime.Now;

                            appLog_core.Save(_appLogTrans, _rowAppLogtrans);

                            MessageBox.Show(ec.Message +
                                            LanguageTranslator.SetLanguageInString("FAILED: Exported Data will not be able to saved", BusinessVariables.Language),
                                            LanguageTranslator.SetLanguageInString("Failed", BusinessVariables.Language),
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error);
                            return;
                        }
                        finally
                        {
                            // This block also runs when either catch returns early, so the log
                            // copy is attempted after a failure as well. Directory.CreateDirectory
                            // is given the folder of the .ldf path, so that folder exists before
                            // the file is copied.
                            Directory.CreateDirectory(Path.GetDirectoryName(_logPathSave));
                            file_core.Copy(_logPath, _logPathSave);
                        }
                        #endregion

                        // Shown only when the export try completed without an exception.
                        MessageBox.Show(LanguageTranslator.SetLanguageInString("Your Data was saved successfully!", BusinessVariables.Language),
                               LanguageTranslator.SetLanguageInString("Congratulations", BusinessVariables.Language),
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Information);

                        // In the Confirmation dialog, No exits the whole application, and any
                        // other result closes only this form.
                        Confirmation _confirm = new Confirmation();
                        DialogResult _confirmResult = _confirm.ShowDialog();

                        if (_confirmResult == DialogResult.No)
                        {
                            Application.Exit();
                        }
                        else
                        {
                            this.Close();
                        }
                    }
                }
                else
                {
                    return;
                }

            }
            else
            {
                return;
            }
        }

        #endregion
        #region Methods Business
        /// <summary>
        /// Fills the account list with accountName values in the order that
        /// lib_core.LoadIntoListAccountsExclusively returns them. Later removal matches these names
        /// against chart-of-accounts rows.
        /// </summary>
        private void LoadAccounts()
        {
            listCheckAccounts.Items.Clear();
            List<ChartOfAccountsTable> _coaList = lib_core.LoadIntoListAccountsExclusively();
            for (int iAccountNumber = 0; iAccountNumber < _coaList.Count; iAccountNumber++)
            {
                listCheckAccounts.Items.Add(_coaList[iAccountNumber].accountName);
            }
        }
        /// <summary>
        /// Adds one item per department row, in row order, so a list position equals that row's
        /// index in dept_core.SelectAll.
        /// </summary>
        private void LoadDepartment()
        {
            listCheckDepts.Items.Clear();

            DataTable _dataDepartments = dept_core.SelectAll();
            for (int iLoadList = 0; iLoadList < _dataDepartments.Rows.Count; iLoadList++)
            {
                listCheckDepts.Items.Add(_dataDepartments.Rows[iLoadList]["DepartmentName"].ToString());
            }
        }
        /// <summary>
        /// Adds one item per vendor row, in row order. The item text is the vendor name, which
        /// export removal and SaveBusinessVendors compare against.
        /// </summary>
        private void LoadMainVendors()
        {
            listCheckMainVendors.Items.Clear();

            DataTable _dataVendors = vendor_core.SelectAll();
            for (int iLoadList = 0; iLoadList < _dataVendors.Rows.Count; iLoadList++)
            {
                listCheckMainVendors.Items.Add(_dataVendors.Rows[iLoadList]["VendorName"].ToString());
            }
        }
        /// <summary>
        /// Ticks or unticks every item in the account list to match the box. The department and
        /// vendor handlers below do the same for their lists.
        /// </summary>
        private void checkAllAccounts_CheckedChanged(object sender, EventArgs e)
        {
            if (checkAllAccounts.Checked == true)
            {
                for (int iCheckedListDept = 0; iCheckedListDept < listCheckAccounts.Items.Count; iCheckedListDept++)
                {
                    listCheckAccounts.SetItemChecked(iCheckedListDept, true);
                }
            }
            else
            {
                for (int iCheckedListDept = 0; iCheckedListDept < listCheckAccounts.Items.Count; iCheckedListDept++)
                {
                    listCheckAccounts.SetItemChecked(iCheckedListDept, false);
                }
            }
        }
        private void checkAllDepartments_CheckedChanged(object sender, EventArgs e)
        {
            if (checkAllDepartments.Checked == true)
            {
                for (int iCheckedListDept = 0; iCheckedListDept < listCheckDepts.Items.Count; iCheckedListDept++)
                {
                    listCheckDepts.SetItemChecked(iCheckedListDept, true);
                }
            }
            else
            {
                for (int iCheckedListDept = 0; iCheckedListDept < listCheckDepts.Items.Count; iCheckedListDept++)
                {
                    listCheckDepts.SetItemChecked(iCheckedListDept, false);
                }
            }
        }
        private void checkAllMainVendors_CheckedChanged(object sender, EventArgs e)
        {
            if (checkAllMainVendors.Checked == true)
            {
                for (int iCheckedListDept = 0; iCheckedListDept < listCheckMainVendors.Items.Count; iCheckedListDept++)
                {
                    listCheckMainVendors.SetItemChecked(iCheckedListDept, true);
                }
            }
            else
            {
                for (int iCheckedListDept = 0; iCheckedListDept < listCheckMainVendors.Items.Count; iCheckedListDept++)
                {
                    listCheckMainVendors.SetItemChecked(iCheckedListDept, false);
                }
            }
        }

        /// <summary>
        /// Loads the current accounts and the accounts in the target folder's BusinessData.mdf.
        /// Export accounts whose trimmed, lower-case name matches a current name are selected.
        /// Those whose untrimmed lower-case name matches none are then counted. For example, export
        /// " Cash " trims to "cash" and is selected, but " cash " matches no current "cash", so the
        /// count is 1. When the count is above zero, every current account is saved through
        /// lib_core.Save. The ticks in listCheckAccounts are not read here.
        /// </summary>
        private bool SaveAccount()
        {
            List<ChartOfAccountsTable> companySelectedCoas = lib_core.LoadIntoListAccountsExclusively();
            List<ChartOfAccountsTable> _coaExports = file_core.LoadIntoListCoaExport(txtFile.Text + "\\" + "BusinessData.mdf");

            var _companySelectedCoas = _coaExports.Where(item => companySelectedCoas.Select(i => i.accountName.ToLower()).Contains(item.accountName.ToLower().TrimStart().TrimEnd())).ToList();

            var notExistingCoa = _companySelectedCoas.Where(p => !companySelectedCoas.Any(pc => pc.accountName.ToLower() == p.accountName.ToLower())).ToList();

            RichTextBox _coaNotExisting = new RichTextBox();
            _coaNotExisting.Text = "Account Not Imported:" + Environment.NewLine;

            if (notExistingCoa.Count() > 0)
            {
                foreach (var itemCoa in companySelectedCoas)
                {
                    List<ChartOfAccountsTable> _coaTable = new List<ChartOfAccountsTable>();
                    // Each current account is copied field by field into a new object and saved on
                    // its own. The first failed save returns false and leaves the rest unsaved.
                    ChartOfAccountsTable _coa = new ChartOfAccountsTable
                    {
                        accountNumber = itemCoa.accountNumber,
                        accountName = itemCoa.accountName,
                        accountReferenceNumber = itemCoa.accountReferenceNumber,
                        mainAccount = itemCoa.mainAccount,
                        accountStatus = itemCoa.accountStatus,
                        comment = itemCoa.comment,
                        totalDebit = itemCoa.totalDebit,
                        totalCredit = itemCoa.totalCredit,
                        totalBalance = itemCoa.totalBalance,
                        accountType = itemCoa.accountType
                    };
                    _coaTable.Add(_coa);
                    if (lib_core.Save(_coaTable[0]) == false) // Save Accounts
                    {
                        return false;
                    }
                }

            }

            return true;
        }
        /// <summary>
        /// Compares the lower-cased texts of ticked items with the export departments' IDs and with
        /// their names. Name matches missing from the current departments are checked by exact
        /// name, and ID matches are checked by exact ID. Name-based entries are saved first with an
        /// ID from IPropertyUnit.GenerateFunctionalID. ID-based entries then keep their exported
        /// ID. For example, ticked "Maintenance" with no current department of that exact name is
        /// saved once under a generated ID.
        /// </summary>
        private Boolean SaveDepartment()
        {
            List<MainDepartmentsTable> _currentDepts = dept_core.LoadIntoListExclusively();
            List<MainDepartmentsTable> _mainDepartmentExports = file_core.LoadIntoListMainDepartmentsExport(txtFile.Text + "\\" + "BusinessData.mdf");


            var _companySelectedDepts = _mainDepartmentExports.Where(item => listCheckDepts.CheckedItems.Cast<object>().Select(i => i.ToString().ToLower()).Contains(item.departmentID.ToLower())).ToList();
            var _companySelectedDeptNames = _mainDepartmentExports.Where(item => listCheckDepts.CheckedItems.Cast<object>().Select(i => i.ToString().ToLower()).Contains(item.departmentName.ToLower())).ToList();

            var notExistingDept = _companySelectedDepts.Where(p => !_currentDepts.Any(pc => pc.departmentID == p.departmentID)).ToList();
            var notExistingDeptName = _companySelectedDeptNames.Where(p => !_currentDepts.Any(pc => pc.departmentName == p.departmentName)).ToList();

            RichTextBox _deptNotExisting = new RichTextBox();
            _deptNotExisting.Text = "Department Name Not Imported:" + Environment.NewLine;



            // The first failed save in either loop returns false at once, so departments later in
            // the list are not saved.
            if (notExistingDeptName.Count() > 0)
            {
                foreach (var itemDept in notExistingDeptName)
                {
                    List<MainDepartmentsTable> _deptTable = new List<MainDepartmentsTable>();

                    MainDepartmentsTable _dept = new MainDepartmentsTable();

                    _dept.departmentID = IPropertyUnit.GenerateFunctionalID();
                    _dept.departmentName = itemDept.departmentName;
                    _dept.category = itemDept.category;
                    _dept.budgetAccount = itemDept.budgetAccount;
                    _deptTable.Add(_dept);
                    if (dept_core.Save(_deptTable[0]) == false) //Save Main Depts
                    {
                        return false;
                    }

                }

            }
            // These entries matched a ticked text by department ID, not by name, and are copied
            // with their original ID.
            if (notExistingDept.Count() > 0)
            {
                foreach (var itemDept in notExistingDept)
                {
                    List<MainDepartmentsTable> _deptTable = new List<MainDepartmentsTable>();

                    MainDepartmentsTable _dept = new MainDepartmentsTable();

                    _dept.departmentID = itemDept.departmentID;
                    _dept.departmentName = itemDept.departmentName;
                    _dept.category = itemDept.category;
                    _dept.budgetAccount = itemDept.budgetAccount;
                    _deptTable.Add(_dept);
                    if (dept_core.Save(_deptTable[0]) == false) //Save Main Depts
                    {
                        return false;
                    }
                }
            }

            return true;
        }
        /// <summary>
        /// Selects export vendors whose ID or name exactly equals, case-sensitively, the text of a
        /// ticked item. Those whose vendorID is absent from the current vendors are saved with
        /// their exported ID. The method returns false at the first failed save, and true when
        /// every save succeeds or nothing needs saving.
        /// </summary>
        private Boolean SaveBusinessVendors()
        {
            List<MainVendorTable> _currentVendors = vendor_core.LoadIntoListExclusively();
            List<MainVendorTable> _mainVendorExport = file_core.LoadIntoListmainVendorsExport(txtFile.Text + "\\" + "BusinessData.mdf");
            var _companySelectedVendors = _mainVendorExport.Where(item => listCheckMainVendors.CheckedItems.Cast<object>().Select(i => i.ToString()).Contains(item.vendorID) || listCheckMainVendors.CheckedItems.Cast<object>().Select(i => i.ToString()).Contains(item.vendorName)).ToList();
            var _companySelectedVendors2 = _mainVendorExport.Where(item => listCheckMainVendors.CheckedItems.Cast<object>().Select(i => i.ToString()).Contains(item.vendorName)).ToList();

            var notExistingVendor = _companySelectedVendors.Where(p => !_currentVendors.Any(pc => pc.vendorID == p.vendorID)).ToList();
            var notExistingVendor2 = _companySelectedVendors2.Where(p => !_currentVendors.Any(pc => pc.vendorName == p.vendorName)).ToList();

            RichTextBox _mainVendorNotExisting = new RichTextBox();
            _mainVendorNotExisting.Text = "Main Vendor Name Not Imported:" + Environment.NewLine;

            if (notExistingVendor.Count() > 0)
            {
                foreach (var itemVendor in notExistingVendor)
                {
                    List<MainVendorTable> _mainVendorTable = new List<MainVendorTable>();

                    MainVendorTable _mainVendor = new MainVendorTable();

                    // Only ID, name, category and budget account are carried into the saved
                    // vendor.
                    _mainVendor.vendorID = itemVendor.vendorID;
                    _mainVendor.vendorName = itemVendor.vendorName;
                    _mainVendor.category = itemVendor.category;
                    _mainVendor.budgetAccount = itemVendor.budgetAccount;
                    _mainVendorTable.Add(_mainVendor);
                    if (vendor_core.Save(_mainVendorTable[0]) == false)//Save Main Vendor
                    {
                        return false;
                    }
                }
            }

            return true;
        }
        #endregion
    }
}
