using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using System.Linq;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Form to allow user to add/edit new fixed asset entry.
    /// </summary>
    public partial class frmAddNewGLFixedAsset : C1RibbonForm
    {
        //Local Variables:
        private GLController glc = new GLController();
        private List<ChartOfAccountsTable> coas = null;
        private List<MainDepartmentsTable> depts = null;
        private long idAsset = 0L;
        private String savedDept = string.Empty;

        #region Constructors:
        /// <summary>
        /// Constructor with no parameters. Called for new fixed asset entries.
        /// </summary>
        public frmAddNewGLFixedAsset()
        {
            // Only the designer controls are built here. The combos get their data when their
            // KeyPress or MouseDown handlers run.
            InitializeComponent();
        }
        /// <summary>
        /// Constructor with id parameter. To be used when we want to edit an existing fixed asset entry. Id is the 
        /// autoincrement id from FixedAsstesTable where we get all the data from.
        /// </summary>
        /// <param name="id"></param>
        public frmAddNewGLFixedAsset(long id)
        {
            InitializeComponent();

            idAsset = id;

            // An id of 0 means a new entry and clears the form. Any other value is the stored
            // record id, and that record is loaded for editing.
            if (idAsset == 0L)
            {
                addNewFixedAssetEntry();
            }
            else
            {
                updateFixedAssetEntry();
            }
        }
        #endregion

        #region Methods:
        /// <summary>
        /// Default method to add new fixed asset entry (form controls = string.Empty).
        /// </summary>
        private void addNewFixedAssetEntry()
        {
            txtAssetId.Text = string.Empty;
            txtNameOfFixedAsset.Text = string.Empty;
            dateOfPurchased.Value = DBNull.Value;
            txtBookValue.Text = "0";           
            txtNumberOfMonthsDepreciate.Text = "0";
            initCmbDepreciationContraAccount();
            initCmbDepreciationExpenseAccount();
            initCmbDepartmentCode();
            txtResidualValue.Text = "0";
            txtMonthlyDepreciation.Text = "0";
            txtAccumulatedDepreciation.Text = "0";
            dateLastPosted.Value = DBNull.Value;
            dateSaleWrittenOff.Value = DBNull.Value;        //user can leave this option blank
        }
        /// <summary>
        /// Loads an existing fixed asset entry into the form controls.
        /// </summary>
        private void updateFixedAssetEntry()
        {
            GLAssetsTable glAsset = glc.populateGLAssets(idAsset);

            ChartOfAccountsTable coa = null;
            MainDepartmentsTable dept = null;


            // These three calls assign coas and depts. They must run before the Find calls below,
            // because both lists start out null.
            initCmbDepreciationContraAccount();
            initCmbDepreciationExpenseAccount();
            initCmbDepartmentCode();

            this.Text = "Update Fixed Asset & Accountanding Depreciation";

            txtAssetId.Text = glAsset.assetID;
            // The asset id is locked in edit mode. isTxtAssetIdInvalid accepts an id that already
            // exists whenever idAsset is not 0, so changing it here would bypass the duplicate
            // check.
            txtAssetId.Enabled = false;
            txtNameOfFixedAsset.Text = glAsset.assetName;
            dateOfPurchased.Value = glAsset.purchaseDate;
            txtBookValue.Text = glAsset.bookValue.ToString();           
            txtNumberOfMonthsDepreciate.Text = glAsset.numberOfMonth.ToString();

            cmbDepreciationContraAccount.Text = string.Empty;
            cmbDepreciationExpenseAccount.Text = string.Empty;

            // The record stores the chart row id, but the combo displays accountNumber. The id is
            // mapped back to its number here, and the combo stays blank when the account is no
            // longer in the list.
            coa = coas.Find(delegate (ChartOfAccountsTable i) { return i.id == glAsset.contraAccount; });
            if (coa != null) cmbDepreciationContraAccount.Text = coa.accountNumber.ToString();

            coa = coas.Find(delegate (ChartOfAccountsTable i) { return i.id == glAsset.expenseAccount; });
            if (coa != null) cmbDepreciationExpenseAccount.Text = coa.accountNumber.ToString();

            // depts has OFFICE removed already. When it is empty the combo is disabled and stays
            // untouched.
            if (depts.Count > 0)
            {
                cmbDepartmentCode.Text = string.Empty;
                dept = depts.Find(delegate (MainDepartmentsTable i) { return i.id == glAsset.departmentID; });
                if (dept != null) 
                { 
                    cmbDepartmentCode.Text = dept.departmentID;
                    // savedDept keeps the loaded department so an invalid entry can be put back to
                    // it in isCmbDepartmentCodeInvalid and cmbDepartmentCodeHandler.
                    if (cmbDepartmentCode.Text != string.Empty)
                        savedDept = cmbDepartmentCode.Text;
                }
            }


            txtResidualValue.Text = glAsset.residualValue.ToString();            
            txtMonthlyDepreciation.Text = glAsset.monthlyDepreciation.ToString();
            txtAccumulatedDepreciation.Text = glAsset.accumDepreciation.ToString();
            dateLastPosted.Value = glAsset.lastPosted;
            dateSaleWrittenOff.Value = glAsset.saleDate;        //user can leave this option blank

        }
        /// <summary>
        /// Department drop-down list can contain the 'OFFICE' department. This is a special case. It should only be 
        /// used to populate the department drop-down and not as a selected option. Hence, we remove it from the 
        /// dept drop-down list.
        /// </summary>
        /// <param name="departments">list of departments</param>
        /// <returns></returns>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // The match is exact and case sensitive, and only the first OFFICE row is removed. The
            // list passed in is changed in place and returned.
            int i = departments.FindIndex(delegate(MainDepartmentsTable dept)
                            { return dept.departmentID == "OFFICE"; });

            if (i != -1)
                departments.RemoveAt(i);

            return departments;
        }
        /// <summary>
        /// Sets all the fields of the main form to string.Empty
        /// </summary>
        private void initFormControllers()
        {
            txtAssetId.Text = string.Empty;
            txtNameOfFixedAsset.Text = string.Empty;
            dateOfPurchased.Value = DBNull.Value;
            txtBookValue.Text = string.Empty;            
            txtNumberOfMonthsDepreciate.Text = string.Empty;
            initCmbDepreciationContraAccount();
            initCmbDepreciationExpenseAccount();
            initCmbDepartmentCode();
            txtResidualValue.Text = string.Empty;            
            txtMonthlyDepreciation.Text = string.Empty;
            txtAccumulatedDepreciation.Text = string.Empty;
            dateLastPosted.Value = DBNull.Value;
            dateSaleWrittenOff.Value = DBNull.Value;
        }
        /// <summary>
        /// To calculate the width of the drop down box for the column number one. The drop down widths are 
        /// calculated dynamically.
        /// </summary>
        /// <param name="cmb">Combo object</param>
        /// <param name="colName">Column name</param>
        /// <returns></returns>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string desc = string.Empty;
            // The 20 px floor is the width returned when the list is empty or every entry measures
            // narrower.
            int maxWidth = 20;
            int width = 0;

            // Calculate the drop-down width.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Get the width of the column's text value.
                desc = cmb.GetItemText(i, colName);
                // The measurement uses the combo's Font, so changing that font changes the
                // drop-down widths.
                width = TextRenderer.MeasureText(desc, cmb.Font).Width;


                // Compare the column value width to the maximum width,
                // and update the maximum width, if needed.
                if (width > maxWidth)
                {
                    maxWidth = width;
                }
            }

            return maxWidth;
        }
        /// <summary>
        /// To calculate the width of the drop down box for the column number two. The drop down widths are 
        /// calculated dynamically.
        /// </summary>
        /// <param name="cmb">Combo object</param>
        /// <param name="colName">Column name</param>
        /// <returns></returns>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string desc = string.Empty;
            int maxWidth = 20;
            int width = 0;

            // Calculate the drop-down width.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Get the width of the column's text value.
                desc = cmb.GetItemText(i, colName);
                width = TextRenderer.MeasureText(desc, cmb.Font).Width;


                // Compare the column value width to the maximum width,
                // and update the maximum width, if needed.
                if (width > maxWidth)
                {
                    maxWidth = width;
                }
            }

            // The scroll bar width is added to the last column so the vertical scroll bar does not
            // cover its text.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }
        private void initCmbDepreciationContraAccount()
        {
            // Populate and initialise the Combo
            coas = glc.populateChartOfAccounts();
            cmbDepreciationContraAccount.DataSource = coas;

            // Hide the columns that we don't want to display:
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountType"].Visible = false;

            // Align the accountNumber column:
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

            // Set the value to the member "id" and display the member "accountNumber":
            cmbDepreciationContraAccount.ValueMember = "id";
            // The value is the row id and the text is the account number. The code elsewhere reads
            // .Text and parses it back to a number to find the row.
            cmbDepreciationContraAccount.DisplayMember = "accountNumber";

            // Hide header rows:
            cmbDepreciationContraAccount.ColumnHeaders = false;

            //Display the drop down list in two columns:
            cmbDepreciationContraAccount.ExtendRightColumn = true;
            // The first column is sized to its widest account number and the second to its widest
            // name plus the scroll bar. Their sum becomes the drop-down width.
            int colWidth1 = getDropDownWidthCol1(cmbDepreciationContraAccount, "accountNumber");
            int colWidth2 = getDropDownWidthCol2(cmbDepreciationContraAccount, "accountName");
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountNumber"].Width = colWidth1;
            cmbDepreciationContraAccount.Splits[0].DisplayColumns["accountName"].Width = colWidth2;
            cmbDepreciationContraAccount.DropDownWidth = colWidth1 + colWidth2;
        }
        private void initCmbDepreciationExpenseAccount()
        {
            // Populate and initialise the Combo
            coas = glc.populateChartOfAccounts();
            cmbDepreciationExpenseAccount.DataSource = coas;

            // Hide the columns that we don't want to display:
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountType"].Visible = false;

            // Align the accountNumber column:
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

            // Set the value to the member "id" and display the member "accountNumber":
            cmbDepreciationExpenseAccount.ValueMember = "id";
            cmbDepreciationExpenseAccount.DisplayMember = "accountNumber";

            // Hide header rows:
            cmbDepreciationExpenseAccount.ColumnHeaders = false;

            //Display the drop down list in two columns:
            cmbDepreciationExpenseAccount.ExtendRightColumn = true;
            int colWidth1 = getDropDownWidthCol1(cmbDepreciationExpenseAccount, "accountNumber");
            int colWidth2 = getDropDownWidthCol2(cmbDepreciationExpenseAccount, "accountName");
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountNumber"].Width = colWidth1;
            cmbDepreciationExpenseAccount.Splits[0].DisplayColumns["accountName"].Width = colWidth2;
            cmbDepreciationExpenseAccount.DropDownWidth = colWidth1 + colWidth2;
        }

        private void initCmbDepartmentCode()
        {
            // Populate and initialise the Combo
            depts = glc.populateMainDepartments();

            // OFFICE is removed before the count is checked. A list holding only OFFICE therefore
            // disables the combo.
            depts = deptSpecialCase(depts);

            // When there are no departments the old DataSource is left as it was and only Enabled
            // is turned off.
            if (depts.Count == 0)
            {
                cmbDepartmentCode.Enabled = false;
            }
            else
            {
                cmbDepartmentCode.DataSource = depts;

                // Hide the columns that we don't want to display:
                cmbDepartmentCode.Splits[0].DisplayColumns["id"].Visible = false;

                cmbDepartmentCode.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = AlignHorzEnum.Justify;

                // Set the value to the member "id" and display the member "departmentID":
                cmbDepartmentCode.ValueMember = "id";
                cmbDepartmentCode.DisplayMember = "departmentID";

                // Hide header rows:
                cmbDepartmentCode.ColumnHeaders = false;

                //Display the drop down list in two columns:
                cmbDepartmentCode.ExtendRightColumn = true;
                int colWidth1 = getDropDownWidthCol1(cmbDepartmentCode, "departmentID");
                int colWidth2 = getDropDownWidthCol2(cmbDepartmentCode, "departmentName");
                cmbDepartmentCode.Splits[0].DisplayColumns["departmentID"].Width = colWidth1;
                cmbDepartmentCode.Splits[0].DisplayColumns["departmentName"].Width = colWidth2;
                cmbDepartmentCode.DropDownWidth = colWidth1 + colWidth2;
            }
        }
        /// <summary>
        /// Checks if a string is all digits
        /// </summary>
        /// <param name="str">string whose digits are to be checked</param>
        /// <returns>true if all digits, false if not</returns>
        private bool isDigitsOnly(string str)
        {
            // Only ASCII 0-9 pass, so "12.50", "-3" and " 5" are all rejected. An empty string
            // returns true, which is why callers check for empty separately.
            const string allowed = "0123456789";

            foreach (char c in str)
            {
                if (!allowed.Contains(c))
                    return false;
            }
            return true;
        }
        /// <summary>
        /// Checks if a string is empty or a non-negative number with an optional decimal separator.
        /// </summary>
        /// <param name="str">string to be checked</param>
        /// <returns>true if a valid decimal number, false if not</returns>
        private bool isDecimalOnly(string str)
        {
            decimal value;
            // Empty text is accepted. AllowDecimalPoint alone rejects a sign, thousands separators
            // and surrounding spaces: "1234.56" passes, while "-5" and "1,234" do not. The decimal
            // separator is the one from the current culture.
            return str.Length == 0 || decimal.TryParse(str, NumberStyles.AllowDecimalPoint, CultureInfo.CurrentCulture, out value);
        }
        /// <summary>
        /// AssetId is unique. This id should not already exist in the database.
        /// </summary>
        /// <returns></returns>
        private bool idAlreadyExists()
        {
            // All assets are reloaded on each check, so an id saved elsewhere since the form
            // opened is still seen.
            GLController glc = new GLController();
            List<GLAssetsTable> glAssets = glc.populateGLAssets();

            if (glAssets.Count == 0) return false;

            // The comparison is an exact string match. "007" and "7" count as different ids.
            GLAssetsTable glAsset = glAssets.Find(delegate (GLAssetsTable i)
            { return i.assetID == txtAssetId.Text; });
                        
            if (glAsset == null)    //new record not found
                return false;
            else
                return true;
        }
        /// <summary>
        /// NumberOfMonthsDepreciate should only contain digits.
        /// </summary>
        /// <returns></returns>
        private bool isTxtNumberOfMonthsDepreciateInvalid()
        {
            if (isDigitsOnly(txtNumberOfMonthsDepreciate.Text) == false)
            {
                MessageBox.Show("Number of months for depreciation should be an integer number.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtNumberOfMonthsDepreciate.Focus();
                return true;
            }
            else
                return false;
        }
        /// <summary>
        /// Depreciation contra account is mandatory for this form. Every fixed asset has a contra account depreciation.
        /// </summary>
        /// <returns></returns>
        private bool isCmbDepreciationContraAccountInvalid()
        {
            ChartOfAccountsTable chart = null;

            // An empty combo gets a warning. Any other text is parsed as a number below.
            if (cmbDepreciationContraAccount.Text.Equals( string.Empty))
            {
                MessageBox.Show("Please select a contra account.", "Warning",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning);

                cmbDepreciationContraAccount.Focus();
                return true;
            }
            else
            {
                float contraNo;
                if (float.TryParse(cmbDepreciationContraAccount.Text, out contraNo))
                    chart = coas.Find(delegate (ChartOfAccountsTable i)
                    { return i.accountNumber == contraNo; });

                if (chart == null)
                {
                    displayNotInListMessage("Account Number not in List.", cmbDepreciationContraAccount);
                    return true;
                }
                else
                { 
                    return false; 
                }
            }
        }
        /// <summary>
        /// Expense account is mandatory for this form. Every fixed asset has an expense account.
        /// </summary>
        /// <returns></returns>
        private bool isCmbDepreciationExpenseAccountInvalid()
        {
            if (cmbDepreciationExpenseAccount.Text.Equals(string.Empty))
            {
                MessageBox.Show("Please select an expense account.", "Warning",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning);

                cmbDepreciationExpenseAccount.Focus();
                return true;
            }
            else
            {
                ChartOfAccountsTable chart = null;
                float expenseNo;
                if (float.TryParse(cmbDepreciationExpenseAccount.Text, out expenseNo))
                    chart = coas.Find(delegate (ChartOfAccountsTable i)
                    { return i.accountNumber == expenseNo; });

                if (chart == null)
                {
                    displayNotInListMessage("Account Number not in List.", cmbDepreciationExpenseAccount);
                    return true;
                }
                else
                { 
                    return false; 
                }
            }
        }
        /// <summary>
        /// Department ref will be automatically generated if there are departments. Else, left blank. If user do not 
        /// wish to select a department, he may leave it blank.
        /// </summary>
        /// <returns></returns>
        private bool isCmbDepartmentCodeInvalid()
        {
            MainDepartmentsTable dept = null;
            // An empty department is allowed. Only text that does not match a department is
            // rejected.
            if (cmbDepartmentCode.Text != string.Empty)
            {
                dept = depts.Find(delegate(MainDepartmentsTable i)
                    { return i.departmentID == cmbDepartmentCode.Text; });

                if (dept == null)
                {
                    MessageBox.Show("Department \"" + cmbDepartmentCode.Text + "\" not in List.", "Warning",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    
                    // When editing, the department loaded with the record is restored; a new entry
                    // is cleared instead.
                    if (idAsset != 0L)
                        cmbDepartmentCode.Text = savedDept;
                    else
                        cmbDepartmentCode.Text = string.Empty;
                    
                    cmbDepartmentCode.Focus();
                    return true;
                }
            }
            return false;
        }
        /// <summary>
        /// BookValue should contain only digits.
        /// </summary>
        /// <returns></returns>
        private bool ixTxtBookInvalid()
        {
            if (isDigitsOnly(txtBookValue.Text) == false)
            {
                MessageBox.Show("Book value should contain only numeric digits.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtBookValue.Focus();
                return true;
            }
            else
                return false;
        }
        /// <summary>
        /// Book value should be greater than residual value.
        /// </summary>
        /// <returns></returns>
        private bool isBookValueLessThanResidualValue()
        {
            float bookValue = 0f, residualValue = 0f;
            if (txtBookValue.Text != string.Empty)
                bookValue = float.Parse(txtBookValue.Text);

            if (txtResidualValue.Text != string.Empty)
                residualValue = float.Parse(txtResidualValue.Text);

            // Equal book and residual values pass. Only a book value strictly below the residual
            // value is rejected, and an empty field counts as 0.
            if (bookValue < residualValue)
            {
                MessageBox.Show("The Book Value should be greater than the Residual Value.", "Warning!",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
                txtBookValue.Focus();
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Checks if a textbox is empty
        /// </summary>
        /// <param name="txtBox">textbox to be tested</param>
        /// <returns></returns>
        private bool isEmpty(C1TextBox txtBox)
        {
            if (txtBox.Text.Equals(string.Empty))
            {
                MessageBox.Show("Ensure that all fields of the form is completed then retry!", "Missing values",
                   MessageBoxButtons.OK, MessageBoxIcon.Warning);

                txtBox.Focus();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Checks that string contains only digits. To be used for controller fields like textbox.Text etc...
        /// </summary>
        /// <param name="txtBox">input string</param>
        /// <returns></returns>
        private bool isInvalid(C1TextBox txtBox)
        {
            if (isDigitsOnly(txtBox.Text) == false)
            {
                MessageBox.Show("Ensure that all fields of the form contains correct values.", "Incorrect data!",
                   MessageBoxButtons.OK, MessageBoxIcon.Warning);

                txtBox.Focus();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Checks the empty and invalid tests for the set of textboxes and comboboxes to be able to perform the depreciation 
        /// calculation.
        /// </summary>
        /// <returns></returns>
        private bool isDataForCalculateInvalid()
        {
            
            // Each emptiness check runs before its digits check, because isDigitsOnly accepts an
            // empty string.
            if (isEmpty(txtBookValue)) return true;
            if (isInvalid(txtBookValue)) return true;
            if (isEmpty(txtNumberOfMonthsDepreciate)) return true;
            if (isInvalid(txtNumberOfMonthsDepreciate)) return true;
            if (isEmpty(txtResidualValue)) return true;
            if (isInvalid(txtResidualValue)) return true;
            
            return false;
        }

        //AssetId should be non-empty
        private bool isTxtAssetIdInvalid()
        {
            if (txtAssetId.Text.Equals(string.Empty))
            {
                MessageBox.Show("Please enter Asset Id to be associated with fixed asset.", "Warning!",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
                txtAssetId.Focus();
                return true;
            }
            else if (isDigitsOnly(txtAssetId.Text) == false)
            {
                MessageBox.Show("Asset Id should contain only decimal numbers.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                txtAssetId.Focus();
                return true;
            }
            else if (idAlreadyExists())
            {
                // In edit mode a matching id is the record's own, so it is accepted.
                if (idAsset != 0L) 
                { 
                    return false; 
                }
                else
                {
                    MessageBox.Show("Asset Id already exists. Please enter another one.", "Warning!",
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    txtAssetId.Focus();
                    return true;
                }
            }
            else
                return false;
        }
        private bool isDateOfPurchasedDateInvalid()
        {
            if (dateOfPurchased.Text.Equals(string.Empty))
            {
                MessageBox.Show("Please select the purchased date for the fixed asset.", "Mandatory field",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
                dateOfPurchased.Focus();
                return true;
            }
            else
                return false;
        }
        private bool isMonthlyDepreciationInvalid()
        {
            if (isDecimalOnly(txtMonthlyDepreciation.Text) == false)
            {
                MessageBox.Show("Monthly depreciation should contain numeric digits.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtMonthlyDepreciation.Focus();
                return true;
            }
            else
                return false;
        }        
        private bool isAccumulatedDepreciationInvalid()
        {
            if (isDecimalOnly(txtAccumulatedDepreciation.Text) == false)
            {
                MessageBox.Show("Decimal digits are allowed for Accumulated Depreciation amount.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtAccumulatedDepreciation.Focus();
                return true;
            }
            else
                return false;
        }
        private bool isResidalValueInvalid()
        {
            if (isDigitsOnly(txtResidualValue.Text) == false)
            {
                MessageBox.Show("Residual Value should contain numeric digits.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtResidualValue.Focus();
                return true;
            }
            else
                return false;
        }
        private bool isLastPostedDateInvalid()
        {
            if (dateLastPosted.Text.Equals(string.Empty))
            {
                MessageBox.Show("Please make sure that Posted Date has been completed.", "Mandatory field",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning);
                dateLastPosted.Focus();
                return true;
            }
            else
                return false;
        }
        /// <summary>
        /// Begining checks that all fields are inputted correctly. If not, user will need to re-enter the
        /// required data.
        /// </summary>
        private bool frmAddNewGLFixedAssetsInvalidInput()
        {
            // The order of these checks decides which message the user sees first and which
            // control gets focus. The first failure stops the rest.
            if (isTxtAssetIdInvalid()) return true;
            if (ixTxtBookInvalid()) return true;
            if (isDateOfPurchasedDateInvalid()) return true;
            if (isTxtNumberOfMonthsDepreciateInvalid()) return true;
            // The account checks parse the combo text. They rely on coas having been loaded by one
            // of the init methods.
            if (isCmbDepreciationContraAccountInvalid()) return true;
            if (isCmbDepreciationExpenseAccountInvalid()) return true;
            if (isCmbDepartmentCodeInvalid()) return true;
            if (isResidalValueInvalid()) return true;
            if (isMonthlyDepreciationInvalid()) return true;
            if (isAccumulatedDepreciationInvalid()) return true;
            if (isLastPostedDateInvalid()) return true;

            return false;
        }
        /// <summary>
        /// A message box containing the problem to let user cancel or go ahead to use another option.
        /// </summary>
        /// <param name="message">message to display</param>
        /// <param name="cmb">combo message is referring to</param>
        private void displayNotInListMessage(string message, C1Combo cmb)
        {
            // The message is inserted twice, once on each side of "Click OK to set the".
            DialogResult dr = MessageBox.Show(message + "\nClick OK to set the " + message +
                                            " field again.", "Required fields missing",
                          MessageBoxButtons.OK);

            if (dr == DialogResult.OK)
            {
                cmb.Focus();
            }
        }

        #endregion

        #region Event Handlers
        /// <summary>
        /// Move to the next control when Enter is pressed in a textbox.
        /// </summary>
        private void txtBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is Enter. Sending TAB moves focus along the tab order, and Handled
            // stops the key from reaching the control.
            if (e.KeyChar == 13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        /// <summary>
        /// Move to the next control when Enter is pressed in a date edit.
        /// </summary>
        private void dateEdit_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        /// <summary>
        /// Change the appearance of the control in focus.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Change the appearance back to normal.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1Combo)
            {
                ((C1Combo)sender).EditorBackColor = Color.White;
            }
        }
        /// <summary>
        /// Close form, do not save data
        /// </summary>
        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// On Enter, refresh the contra account list and open it when empty, else move to the expense account.
        /// </summary>
        private void cmbDepreciationContraAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                // Handled is set first so Enter is not also processed by the combo. The list is
                // then reloaded so accounts added elsewhere appear.
                e.Handled = true;
                initCmbDepreciationContraAccount();

                if (coas.Count != 0)
                {
                    // An empty combo opens for a choice. A filled one moves straight on to the
                    // expense account.
                    if (cmbDepreciationContraAccount.Text == "")
                        cmbDepreciationContraAccount.OpenCombo();
                    else
                        cmbDepreciationExpenseAccount.Focus();
                }
                else
                {
                    SendKeys.Send("{TAB}");
                }
            }
        }

        /// <summary>
        /// Account number does not exist in lookup list. Checked on save instead.
        /// </summary>
        private void cmbDepreciationContraAccount_NotInList(object sender, NotInListEventArgs e)
        {
        }

        private void cmbDepreciationContraAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            cmbDepreciationExpenseAccount.Focus();
        }
        /// <summary>
        /// On Enter, refresh the expense account list and open it when empty, else move to the next field.
        /// </summary>
        private void cmbDepreciationExpenseAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                initCmbDepreciationExpenseAccount();

                if (coas.Count != 0)
                {
                    if (cmbDepreciationExpenseAccount.Text == "")
                        cmbDepreciationExpenseAccount.OpenCombo();
                    else
                    {
                        // The department step is skipped when there are no departments, because
                        // that combo is disabled.
                        if (depts == null) initCmbDepartmentCode();
                        if (depts.Count > 0)
                            cmbDepartmentCode.Focus();
                        else
                            txtResidualValue.Focus();
                    }
                }
                else
                {
                    txtResidualValue.Focus();
                }
            }
        }

        /// <summary>
        /// Account number does not exist in lookup list. Tell the user and return to the combo.
        /// </summary>
        private void cmbDepreciationExpenseAccount_NotInList(object sender, NotInListEventArgs e)
        {
            displayNotInListMessage("Account Number not in List.", cmbDepreciationExpenseAccount);
        }

        private void cmbDepreciationExpenseAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (depts == null) initCmbDepartmentCode();
            if (depts.Count > 0)
                cmbDepartmentCode.Focus();
            else
                txtResidualValue.Focus();
        }

        private void cmbDepartmentCode_NotInList(object sender, NotInListEventArgs e)
        {
        }
        /// <summary>
        /// This looks up the typed department code exactly. On a match focus moves on; otherwise
        /// the text is restored as in isCmbDepartmentCodeInvalid.
        /// </summary>
        private void cmbDepartmentCodeHandler()
        {
            MainDepartmentsTable coa = null;

            coa = depts.Find(delegate (MainDepartmentsTable i)
            { return i.departmentID == cmbDepartmentCode.Text; });

            if (coa != null)
            {
                cmbDepartmentCode.Text = coa.departmentID;
                txtResidualValue.Focus();
            }
            else
            {
                MessageBox.Show("Department \"" + cmbDepartmentCode.Text + "\" not in List.", "Warning",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                if (idAsset != 0L)
                    cmbDepartmentCode.Text = savedDept;
                else
                    cmbDepartmentCode.Text = string.Empty;
                cmbDepartmentCode.Focus();
            }
        }
        private void cmbDepartmentCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                // The list is reloaded on each Enter, and the count check uses the reloaded list.
                initCmbDepartmentCode();
                if (depts.Count != 0)
                {
                    if (cmbDepartmentCode.Text == "")
                        cmbDepartmentCode.OpenCombo();
                    else
                        cmbDepartmentCodeHandler();
                }
                else
                    txtResidualValue.Focus();
                
                e.Handled = true;
            }
        }

        private void cmbDepartmentCode_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbDepartmentCode.Text != "")
                cmbDepartmentCodeHandler();
            else
            {
                // An empty selection just moves to the next control without any check.
                SendKeys.Send("{TAB}");
            }
        }

        private void btnCalculate_Click(object sender, System.EventArgs e)
        {
            // This only runs once book value, months and residual value are present and digits
            // only.
            if (isDataForCalculateInvalid()) return;

            float bookValue = 0f, residualValue = 0f;
            int noOfMonths = 0;
            string decimalValue = string.Empty;

            if( !txtBookValue.Text.Equals(string.Empty))
                bookValue = float.Parse(txtBookValue.Text);
            
            if( !txtResidualValue.Text.Equals(string.Empty))
                residualValue = float.Parse(txtResidualValue.Text);

            if( !txtNumberOfMonthsDepreciate.Text.Equals(string.Empty))
                noOfMonths = int.Parse(txtNumberOfMonthsDepreciate.Text);

            // Zero months leaves decimalValue empty, so the result shows "0" instead of dividing
            // by zero. For example, book 12000, residual 2000 and 60 months gives (12000 - 2000) /
            // 60 = 166.666..., which "F" formats with the current culture's default of two
            // decimals as "166.67".
            if (noOfMonths != 0)
                decimalValue = ((bookValue - residualValue) / noOfMonths).ToString("F");

            if (decimalValue == string.Empty)
                txtMonthlyDepreciation.Text = "0";
            else
            {
                txtMonthlyDepreciation.Text = decimalValue;
            }
        }
        private void dateOfPurchased_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // After a date is picked from the calendar, focus moves to the next field.
            SendKeys.Send("{TAB}");
        }
        /// <summary>
        /// Get all the data from the fixed asset form into an entity class to be saved to the fixed asset 
        /// database. MonthlyDepreciation and AccumulatedDepreciation are keyed in by the user.
        /// </summary>
        private GLAssetsTable getNewDataFromForm()
        {
            GLAssetsTable glAsset = new GLAssetsTable();
            ChartOfAccountsTable coa = null;
            MainDepartmentsTable dept = null;

            glAsset.assetID = txtAssetId.Text;
            glAsset.assetName = txtNameOfFixedAsset.Text;
                  
                            
                         
            if (dateOfPurchased.Text != string.Empty)
                glAsset.purchaseDate = Convert.ToDateTime(dateOfPurchased.Text);            

            if (txtBookValue.Text != string.Empty)
                glAsset.bookValue = decimal.Parse(txtBookValue.Text);
            
            if (txtNumberOfMonthsDepreciate.Text != string.Empty)
                glAsset.numberOfMonth = int.Parse(txtNumberOfMonthsDepreciate.Text);
     
            // The combo text was checked as numeric by the validators before this runs. If no
            // account matches, contraAccount keeps the entity's default.
            coa = coas.Find(delegate (ChartOfAccountsTable i) { return i.accountNumber == float.Parse(cmbDepreciationContraAccount.Text); });
            if (coa != null) 
                glAsset.contraAccount = coa.id;

            coa = coas.Find(delegate (ChartOfAccountsTable i) { return i.accountNumber == float.Parse(cmbDepreciationExpenseAccount.Text); });
            if (coa != null) 
                glAsset.expenseAccount = coa.id;

            // When the department is empty or unmatched, departmentID keeps the entity's default.
            dept = depts.Find(delegate (MainDepartmentsTable i) { return i.departmentID == cmbDepartmentCode.Text; });
            if( dept != null )
            {
                glAsset.departmentID = dept.id;
            }        
            if (txtResidualValue.Text != string.Empty)
                glAsset.residualValue = decimal.Parse(txtResidualValue.Text);

            // Monthly and accumulated depreciation are stored as typed or as last calculated.
            // Nothing here recalculates them.
            if (txtMonthlyDepreciation.Text != string.Empty)
                glAsset.monthlyDepreciation = decimal.Parse(txtMonthlyDepreciation.Text);
            
            if (txtAccumulatedDepreciation.Text != string.Empty)
                glAsset.accumDepreciation = decimal.Parse(txtAccumulatedDepreciation.Text);

            // There is no empty check here, because isLastPostedDateInvalid has already rejected
            // an empty date before saving.
            glAsset.lastPosted = Convert.ToDateTime(dateLastPosted.Text);
            
            if (dateSaleWrittenOff.Text != string.Empty)
                glAsset.saleDate = Convert.ToDateTime(dateSaleWrittenOff.Text);

            // A new entry carries id 0, and saveForm chooses saveGLAssets or updateGLAssets on the
            // same value.
            glAsset.id = idAsset;

            return glAsset;
        }

        /// <summary>
        /// Builds the new fixed asset entry from the form data before saving.
        /// </summary>
        private GLAssetsTable createFixedAssetEntry()
        {
            GLAssetsTable glAsset = getNewDataFromForm();

            return glAsset;
        }
        /// <summary>
        /// Builds the updated fixed asset entry from the form data before saving.
        /// </summary>
        private GLAssetsTable createUpdatedFixedAssetEntry()
        {
            GLAssetsTable glAsset = getNewDataFromForm();            
            
            return glAsset;
        }
        /// <summary>
        /// Save new fixed asset entry into FixedAssetsTable.
        /// </summary>
        private void saveAddNewFixedAssetEntry()
        {
            GLAssetsTable glAsset = createFixedAssetEntry();

            glc.saveGLAssets(glAsset);
        }

        private void saveUpdatedFixedAssetEntry()
        {
            GLAssetsTable glAsset = createUpdatedFixedAssetEntry();

            glc.updateGLAssets(glAsset);
        }

        /// <summary>
        /// Save fixed asset form data
        /// </summary>
        private void saveForm()
        {
            if (idAsset == 0L)
            {
                saveAddNewFixedAssetEntry();
            }
            else
            {
                saveUpdatedFixedAssetEntry();
            }
        }
        /// <summary>
        /// Start the process of saving new fixed asset entry.
        /// </summary>
        private void btnOk_Click(object sender, System.EventArgs e)
        {
            // Nothing is saved unless every check passes. Close then raises FormClosing, which
            // refreshes the asset list.
            if (frmAddNewGLFixedAssetsInvalidInput()) return;     //perform base checks before executing query

            saveForm();

            Close();
        }

        private void formClosed()
        {
            // The list form is found by its Name among the open forms. The refresh runs on every
            // close, including Close and Cancel without saving.
            if (Application.OpenForms["frmGLFixedAssetsAndDepreciation"] != null)
                (Application.OpenForms["frmGLFixedAssetsAndDepreciation"] as frmGLFixedAssetsAndDepreciation).fillGrdFixedAssets();
        }
        /// <summary>
        /// Close form.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }
        private void frmAddNewGLFixedAsset_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }
        /// <summary>
        /// Refresh the drop down list while clicking on it.
        /// </summary>
        private void cmbDepartmentCode_MouseDown(object sender, MouseEventArgs e)
        {
            // The departments are reloaded on each mouse press so the drop-down shows current
            // data.
            initCmbDepartmentCode();
        }
        #endregion

    }
}
