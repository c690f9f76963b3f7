/*
 * Collects the options for a vendor activity report and passes them to the report form as a
 * ReportOptions object. At construction it loads accounts, group accounts, vendors, departments
 * and year-end settings from GLController, then binds the vendor, debit-account, credit-account
 * and department combos. The department list gets three pseudo entries in front. Pressing Enter or
 * picking from a drop-down checks a field and tabs to the next one, and a starting date fills the
 * ending date with that month's last day. OK checks setup and fields in order, maps the choices
 * into ReportOptions, runs the year-end step and hands the options to frmReportVendorActivityNew.
 */
#region Using Directives

using C1.Win.C1List;
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using C1.Win.C1InputPanel;

using WindowsApplication_GL.Business_Layer;

using System;
using System.Linq;
using System.Data;
using C1.Win.C1Input;
using System.Drawing;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data.SqlServerCe;
#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmVendorActivityReportOptionsNew : C1RibbonForm
    {
        #region Private Members
        
        /// <summary>
        /// Supplies every list this form binds and the glRoaEmpty check that OK runs first.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Replaced by each account-combo setup call, so accountEntryFound searches the list loaded
        /// last.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Read only in btnOk_Click, which takes the header account of entry 0 and the total
        /// account of entry 11.
        /// </summary>
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        /// <summary>
        /// After initCmbDept runs, this list holds the three pseudo rows at indices 0 to 2 ahead of
        /// the real departments.
        /// </summary>
        private List<MainDepartmentsTable> depts = null;
        /// <summary>
        /// Reloaded and re-sorted by initCmbVendorId, so the vendor lookups in btnOk_Click and
        /// cmbVendorCodeHandler use the latest load.
        /// </summary>
        private List<MainVendorTable> vendors = null;
        /// <summary>
        /// Its date is read by yearEndClose through .Value, so that method needs a non-null date
        /// here.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// Its businessYearEnd text picks the branch inside yearEndClose.
        /// </summary>
        private GLSetupTable glSetup = null;
        
        #endregion

        #region Constructor(s)
        
        public frmVendorActivityReportOptionsNew()
        {
            InitializeComponent();

            // initData must run before initFormControllers, which reads depts.Count and assumes
            // the lists are loaded.
            initData();
            initFormControllers();
        }
        
        #endregion

        #region Private Method(s)
        
        /// <summary>
        /// Loads each list once at construction. The department list passes through deptSpecialCase
        /// here and again in initCmbDept, because that method reloads it from the controller.
        /// </summary>
        private void initData()
        {
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();
            vendors = glc.populateMainVendors();
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            // Setting DBNull clears the designer's preset values. With EmptyAsNull set, the fields
            // then show empty text, which isDateInvalid treats as missing.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;

            cmbVendorId.Text = String.Empty;
            cmbDebitAccount.Text = String.Empty;
            cmbCreditAccount.Text = String.Empty;

            initCmbVendorId();

            // The count is taken before any pseudo rows are added. With no real departments the
            // combo is disabled and is never bound.
            if (depts.Count == 0)
                cmbDept.Enabled = false;
            else
                initCmbDept();

            // Both account setups reload coas, so after this step coas is the list bound to the
            // credit combo.
            initCmbStartAtAccountNumber();
            initCmbEndAtAccountNumber();
        }

        /// <summary>
        /// FindIndex returns the first matching index or -1, so only the first row with that ID is
        /// removed. The list passed in is changed in place and also returned.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int foundIndex = departments.FindIndex(delegate(MainDepartmentsTable i)
            {
                return i.departmentID == "86100";
            });

            if (foundIndex != -1)
                departments.RemoveAt(foundIndex);

            return departments;
        }
        
        #region C1Combos Setup
        
        private void initCmbVendorId()
        {
            // The vendors are sorted by vendorID. The box shows the vendorID it stores as the
            // value, the code the checks below compare.
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(i => i.vendorID).ToList();
            cmbVendorId.DataSource = vendors;
            cmbVendorId.BackColor = Color.White;
            // Columns are hidden by name, so each name must match a property of MainVendorTable.
            cmbVendorId.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbVendorId.ValueMember = "vendorID";
            cmbVendorId.DisplayMember = "vendorID";
            cmbVendorId.ColumnHeaders = false;
            cmbVendorId.ExtendRightColumn = true;

            // The vendorID width comes from the column-one helper. The vendorName width comes from
            // the column-two helper, which also adds room for the scroll bar.
            int width1 = getDropDownWidthCol1(cmbVendorId, "vendorID");
            int width2 = getDropDownWidthCol2(cmbVendorId, "vendorName");

            // Widths are assigned by position, and the drop-down is set to their sum so both
            // measured columns fit side by side.
            cmbVendorId.Splits[0].DisplayColumns[0].Width = width1;
            cmbVendorId.Splits[0].DisplayColumns[1].Width = width2;
            cmbVendorId.DropDownWidth = width1 + width2;
        }

        private void initCmbDept()
        {
            MainDepartmentsTable newDept = null;

            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // Three pseudo rows go in front: "[All]" at 0, a dash separator at 1 and "[Divisions]"
            // at 2. btnOk_Click maps them to idDept 0, -1 and -2.
            newDept = new MainDepartmentsTable();
            newDept.departmentID = "[All]";
            newDept.departmentName = "All Departments";
            depts.Insert(0, newDept);

            newDept = new MainDepartmentsTable();
            newDept.departmentID = "-----";
            newDept.departmentName = "--------------------";
            depts.Insert(1, newDept);

            newDept = new MainDepartmentsTable();
            newDept.departmentID = "[Divisions]";
            newDept.departmentName = "By Dept. Divisions";
            depts.Insert(2, newDept);

            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Both widths are measured on departmentName; the second also adds the scroll bar
            // width.
            int width1 = getDropDownWidthCol1(cmbDept, "departmentName");
            int width2 = getDropDownWidthCol2(cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns[0].Width = width1;
            cmbDept.Splits[0].DisplayColumns[1].Width = width2;
            cmbDept.DropDownWidth = width1 + width2;

            // Index 0 is "[All]", so every rebuild of the list shows all departments again.
            cmbDept.SelectedIndex = 0;
        }

        /// <summary>
        /// Measures each row's text in the combo's font with TextRenderer and keeps the widest. It
        /// starts from a floor of 20, so an empty list or very short texts give 20. For example,
        /// rows measuring 45 and 80 pixels give 80.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int longestWidth = 20;
            int tempWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string text = cmb.GetItemText(i, colName);
                tempWidth = TextRenderer.MeasureText(text, cmb.Font).Width;

                if (tempWidth > longestWidth)
                {
                    longestWidth = tempWidth;
                }
            }

            return longestWidth;
        }

        /// <summary>
        /// Same scan as getDropDownWidthCol1, plus the system scroll bar width. For example, a
        /// widest text of 80 pixels with a 17-pixel scroll bar returns 97.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int longestWidth = 20;
            int tempWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string text = cmb.GetItemText(i, colName);
                tempWidth = TextRenderer.MeasureText(text, cmb.Font).Width;

                if (tempWidth > longestWidth)
                {
                    longestWidth = tempWidth;
                }
            }

            return longestWidth + SystemInformation.VerticalScrollBarWidth; //for string
        }

        /// <summary>
        /// Binds the debit combo to a fresh chart-of-accounts list and replaces coas with it. The
        /// account number is both the shown text and the value.
        /// </summary>
        private void initCmbStartAtAccountNumber()
        {
            coas = glc.populateChartOfAccounts();
            cmbDebitAccount.DataSource = coas;
            cmbDebitAccount.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbDebitAccount.Splits[0].DisplayColumns["accountName"].AutoSize();
            cmbDebitAccount.ValueMember = "accountNumber";
            cmbDebitAccount.DisplayMember = "accountNumber";
            cmbDebitAccount.ColumnHeaders = false;
            cmbDebitAccount.ExtendRightColumn = true;

            int width1 = getDropDownWidthCol1(cmbDebitAccount, "accountNumber");
            int width2 = getDropDownWidthCol2(cmbDebitAccount, "accountName");

            cmbDebitAccount.Splits[0].DisplayColumns[0].Width = width1;
            cmbDebitAccount.Splits[0].DisplayColumns[1].Width = width2;
            cmbDebitAccount.DropDownWidth = width1 + width2;
        }

        /// <summary>
        /// Same setup for the credit combo. After this call coas holds the list bound here, which
        /// is the one accountEntryFound searches.
        /// </summary>
        private void initCmbEndAtAccountNumber()
        {
            coas = glc.populateChartOfAccounts();
            cmbCreditAccount.DataSource = coas;
            cmbCreditAccount.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCreditAccount.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCreditAccount.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCreditAccount.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCreditAccount.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCreditAccount.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCreditAccount.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbCreditAccount.Splits[0].DisplayColumns["accountName"].AutoSize();
            cmbCreditAccount.ValueMember = "accountNumber";
            cmbCreditAccount.DisplayMember = "accountNumber";
            cmbCreditAccount.ColumnHeaders = false;
            cmbCreditAccount.ExtendRightColumn = true;
            
            int width1 = getDropDownWidthCol1(cmbCreditAccount, "accountNumber");
            int width2 = getDropDownWidthCol2(cmbCreditAccount, "accountName");

            cmbCreditAccount.Splits[0].DisplayColumns[0].Width = width1;
            cmbCreditAccount.Splits[0].DisplayColumns[1].Width = width2;
            cmbCreditAccount.DropDownWidth = width1 + width2;
        }

        #endregion

        /// <summary>
        /// When the business year ends "12/31" and the end date falls in the current year, it
        /// returns true only if the recorded close year equals the end year or the year before. For
        /// any other year end, it compares the last day of the end month, moved back one year, with
        /// the close date.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int year = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "12/31")
            {
                if (userOptions.endDate.Value.Year == year)
                {
                    // For example, an end date in the current year passes if the close date's year
                    // is that same year or one year earlier; a close two years back returns false.
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else
            {
                // Builds the last day of the end date's month, so the comparison ignores the day
                // that was entered.
                DateTime endCheckDate = new DateTime(userOptions.endDate.Value.Year,
                                                     userOptions.endDate.Value.Month,
                                                     DateTime.DaysInMonth(userOptions.endDate.Value.Year,
                                                     userOptions.endDate.Value.Month));

                // If the month end one year earlier is on or after the recorded close date, the
                // method returns false; if it is strictly before the close date, it returns true.
                if (DateTime.Compare(endCheckDate.AddYears(-1), glYearEndClose.date.Value) >= 0)
                    return false;

                return true;
            }

            // Reached for a "12/31" year end when the end date lies outside the current year.
            return true;
        }

        /// <summary>
        /// Parses the starting text with Convert.ToDateTime under the current culture, which throws
        /// on text it cannot read, so callers check for empty text first. For example, a start in
        /// February of a leap year gives DaysInMonth 29, and the ending date becomes the 29th of
        /// that month.
        /// </summary>
        private void setEndOfMonthDate()
        {
            DateTime dtStartDate = Convert.ToDateTime(dateStarting.Text);
            int lastDay = DateTime.DaysInMonth(dtStartDate.Year, dtStartDate.Month);
            DateTime endDate = new DateTime(dtStartDate.Year, dtStartDate.Month, lastDay);
            dateEnding.Value = endDate;
        }

        /// <summary>
        /// The options are the texts frmReportVendorActivityNew matches, each ended by '|': "Print
        /// 1099 Vendors Only" and "Supress Zero Accounts" (spelled so there). Neither checked
        /// gives an empty string.
        /// </summary>
        private string getTheOptionsChosen()
        {
            string result = string.Empty;

            // With both boxes checked, the result is "Print 1099 Vendors Only|Supress Zero
            // Accounts|".
            if (this.chkBoxPrint1099VendorsOnly.Checked)
                result = "Print 1099 Vendors Only|";

            if (this.chkBoxSuppressVendorsWithZeroActivity.Checked)
                result += "Supress Zero Accounts|";

            return result;
        }

        /// <summary>
        /// Returns true when both account fields are filled and the credit number is lower than the
        /// debit number, and moves focus to the credit field. For example, debit 5000 and credit
        /// 2000 return true.
        /// </summary>
        private bool isAccountGreaterThan()
        {
            if (this.cmbDebitAccount.Text != "" && this.cmbCreditAccount.Text != "")
            {
                // float.Parse throws on non-numeric text, so both fields must hold numbers when
                // neither is empty.
                float accountLowEntry = float.Parse(this.cmbDebitAccount.Text);
                float accountHighEntry = float.Parse(this.cmbCreditAccount.Text);
                if (accountHighEntry < accountLowEntry)
                {
                    cmbCreditAccount.Focus();
                    return true;
                }
            }

            return false;
        }

        /// <summary>
        /// Returns true when exactly one of the two account fields is filled, and focuses the empty
        /// one. Both empty or both filled return false.
        /// </summary>
        private bool isEitherAccountEntryEmpty()
        {
            if (this.cmbDebitAccount.Text != String.Empty)
            {
                if (this.cmbCreditAccount.Text.Equals(String.Empty))
                {
                    cmbCreditAccount.Focus();
                    return true;
                }
            }
            else if (this.cmbCreditAccount.Text != String.Empty)
            {
                if (this.cmbDebitAccount.Text.Equals(String.Empty))
                {
                    cmbDebitAccount.Focus();
                    return true;

                }
            }

            return false;
        }

        /// <summary>
        /// Checks run in a fixed order: starting date, ending date, debit account, credit account.
        /// Only the first failure is reported and focused, and true means OK must stop.
        /// </summary>
        private bool verifyFormEntryInvalid()
        {
            if (isDateInvalid(dateStarting))
            {
                MessageBox.Show("Form Incomplete - Invalid or missing To Date", "Vendor Activity Report Request", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateStarting.Focus();
                return true;
            }
            else if (isDateInvalid(dateEnding))
            {
                MessageBox.Show("Form Incomplete - Invalid or missing From Date", "Vendor Activity Report Request", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return true;
            }
            else if (!accountEntryFound(cmbDebitAccount.Text))
            {
                MessageBox.Show("Form Incomplete - Invalid Ending At AP Account Number", "Cash Flow Statement Request", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbDebitAccount.Focus();
                return true;
            }
            else if (!accountEntryFound(cmbCreditAccount.Text))
            {
                MessageBox.Show("Form Incomplete - Invalid Ending At AP Account Number", "Cash Flow Statement Request", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbCreditAccount.Focus();
                return true;
            }

            return false;
        }

        /// <summary>
        /// Any non-empty text passes this check.
        /// </summary>
        private bool isDateInvalid(C1DateEdit date)
        {
            // Invalid format
            if (date.Text == String.Empty)
                return true;

            return false;
        }

        /// <summary>
        /// Rebuilds the value from year, month and day, dropping any time part; the starting
        /// field's format can show a time. The cast needs Value to hold a DateTime, and btnOk_Click
        /// calls this only after verifyFormEntryInvalid has passed.
        /// </summary>
        private DateTime getTheDate(C1DateEdit date)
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
        /// After a pick, the ending date is set to that month's end and focus tabs on. If the field
        /// was left empty, focus goes straight to the ending date.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            if (dateStarting.Text == String.Empty)
            {
                dateEnding.Focus();
            }
            else
            {
                setEndOfMonthDate();
                // In the designer's tab order, dateStarting is 159 and dateEnding is 160, so the
                // TAB lands on the ending date.
                SendKeys.Send("{TAB}");
            }
        }
        /// <summary>
        /// Enter (char 13) fills the month end only when text is present, then tabs even when the
        /// field is empty.
        /// </summary>
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                if (dateStarting.Text != string.Empty)
                    setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                // Marking the key handled keeps the control from also processing the Enter key.
                e.Handled = true;
            }
        }

        /// <summary>
        /// Any close of the calendar moves on to the vendor field, which is next in the tab order
        /// at 161.
        /// </summary>
        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Empty text counts as found, so each account field is optional. Text that is not
        /// numeric counts as not found.
        /// </summary>
        private bool accountEntryFound(string account)
        {
            if (account.Equals(String.Empty))
                return true;

            float accountNumber;
            // Matching is numeric, so the text "2000.0" parses to 2000 and finds an account whose
            // number is 2000.
            if (!float.TryParse(account, out accountNumber))
                return false;

            // Valid account number
            ChartOfAccountsTable foundCoa = coas.Find(delegate(ChartOfAccountsTable i)
            {
                return i.accountNumber == accountNumber;
            });

            if (foundCoa == null)
                return false;

            return true;
        }

        /// <summary>
        /// Combos colour their editor area through EditorBackColor, while the date and text boxes
        /// use BackColor. Senders of any other type are left unchanged.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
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
        /// Restores white with the same type rules, undoing colorBackground_Enter when focus
        /// leaves.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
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
        
        #endregion

        #region Button Event(s)
        
        // cancel button click event
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        
        /// <summary>
        /// Runs in order: setup check, field validation, department lookup, ReportOptions mapping,
        /// vendor lookup, account range, options text, year-end step and report form. Any failed
        /// check shows a message and returns before the report form is created.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // When this check fails, the user is told to press F5, and no field is validated.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("Please use the F5 key prior to printing reports!", "General Ledger", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            if (verifyFormEntryInvalid())
                return;

            // The lookup covers the pseudo rows too, so "[All]", "-----" and "[Divisions]" pass.
            // Empty text skips the lookup.
            if (depts.Count > 0)
            {
                if (cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable foundDept = depts.Find(delegate(MainDepartmentsTable i)
                    {
                        return i.departmentID == cmbDept.Text;
                    });

                    if (foundDept == null)
                    {
                        MessageBox.Show("Sorry, this entry cannot be found. Please, type your entry in or simply use the drop down to get a list of choices from which to choose.",
                                        "Invalid Department Entered ...",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return;
                    }
                }
            }
            
            ReportOptions userOptions = new ReportOptions();
            userOptions.startDate = getTheDate(dateStarting);
            userOptions.endDate = getTheDate(dateEnding);

            // Empty text or "[All]" gives 0, "[Divisions]" gives -2, the dash row gives -1, and a
            // real department gives its own id.
            if (cmbDept.Text == "[All]" || cmbDept.Text == String.Empty)
            {
                userOptions.idDept = 0;
            }
            else if (cmbDept.Text == "[Divisions]")
            {
                userOptions.idDept = -2;
            }
            else if (cmbDept.Text == "-----")
            {
                userOptions.idDept = -1;
            }
            else
            {
                // Reached only for a real department ID, because the lookup above has already
                // refused unknown text when departments exist.
                MainDepartmentsTable dept = depts.Find(delegate(MainDepartmentsTable i)
                {
                    return i.departmentID == cmbDept.Text;
                });

                if (dept != null)
                {
                    userOptions.idDept = dept.id;
                }
            }

            // The vendor text is looked up by vendorID in the list loaded by the last
            // initCmbVendorId call; typed text that matches no vendor is refused.
            if (cmbVendorId.Text != String.Empty)
            {
                MainVendorTable vendor = vendors.Find(i => i.vendorID == cmbVendorId.Text);
                if (vendor == null)
                {
                    MessageBox.Show("Sorry, this entry cannot be found. Please, type your entry in or simply use the drop down to get a list of choices from which to choose.",
                                    "Invalid Vendor Code Entered ...",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbVendorId.Focus();
                    return;
                }
                userOptions.idVendor = vendor.id;
            }

            // There are four cases. With both fields empty, the range runs from the first group's
            // header account to entry 11's total account, so gcoas needs at least twelve entries.
            // With one field filled, the range is that single account. With both filled, debit is
            // the start and credit is the end.
            if (cmbDebitAccount.Text == String.Empty && cmbCreditAccount.Text == String.Empty)
            {
                userOptions.startAccountNumber = gcoas[0].headerAccount;
                userOptions.endAccountNumber = gcoas[11].totalAccount;
                userOptions.reportName = "Report All AP Accounts";
            }
            else if (cmbDebitAccount.Text != String.Empty && cmbCreditAccount.Text == String.Empty)
            {
                userOptions.reportName = "Report Debit AP Account";
                // verifyFormEntryInvalid has already required numeric text here. For example,
                // debit "2000" with an empty credit field gives a start and end of 2000 and the
                // name "Report Debit AP Account".
                userOptions.startAccountNumber = float.Parse(cmbDebitAccount.Text);
                userOptions.endAccountNumber = userOptions.startAccountNumber;
            }
            else if (cmbDebitAccount.Text == String.Empty && cmbCreditAccount.Text != String.Empty)
            {
                userOptions.reportName = "Report Credit AP Account";
                userOptions.startAccountNumber = float.Parse(cmbCreditAccount.Text);
                userOptions.endAccountNumber = userOptions.startAccountNumber;
            }
            else
            {
                userOptions.reportName = "Report Selected AP Accounts";
                userOptions.startAccountNumber = float.Parse(cmbDebitAccount.Text);
                userOptions.endAccountNumber = float.Parse(cmbCreditAccount.Text);
            }

            // The '|'-ended option names are stored on the options object for the report form to
            // match.
            userOptions.optionsChosen = getTheOptionsChosen();

            // The year-end step receives the report's end date and runs before the report form is
            // built.
            AlneRel alneRel = new AlneRel();

            // Possible yearend cleanup
            alneRel.yearEndClose(userOptions.endDate.Value);

            // The report form receives the finished options through its constructor.
            frmReportVendorActivityNew frmReportVendorActivityNew = new frmReportVendorActivityNew(userOptions);
        }

        /// <summary>
        /// Empty text counts as found. Other text must equal a departmentID in depts, and the
        /// pseudo rows are included in that search.
        /// </summary>
        private bool deptEntryFound(string dept)
        {
            if (dept.Equals(String.Empty))
                return true;

            // Valid department
            MainDepartmentsTable foundDept = depts.Find(delegate(MainDepartmentsTable i)
            {
                return i.departmentID == dept;
            });

            if (foundDept == null)
                return false;

            return true;
        }

        /// <summary>
        /// Enter keeps focus on the department field with an error message when the ID is unknown;
        /// otherwise focus tabs on.
        /// </summary>
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;

                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Sorry, this entry cannot be found. Please, type your entry in or simply use the drop down to get a list of choices from which to choose.", "Invalid Department Entered ...",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                }
            }
        }

        /// <summary>
        /// A pick from the drop-down moves focus on to the next control.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Enter checks the debit account with accountEntryFound, so an empty field passes and tabs
        /// on, while non-numeric or unknown numbers are refused.
        /// </summary>
        private void cmbDebitAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;

                if (accountEntryFound(cmbDebitAccount.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Sorry, this entry cannot be found. Please, type your entry in or simply use the drop down to get a list of choices from which to choose.", ""
                                    ,
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDebitAccount.Focus();
                }
            }
        }

        private void cmbDebitAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Same Enter handling as the debit field, applied to the credit account.
        /// </summary>
        private void cmbCreditAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;

                if (accountEntryFound(cmbCreditAccount.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Sorry, this entry cannot be found. Please, type your entry in or simply use the drop down to get a list of choices from which to choose.", ""
                                    ,
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbCreditAccount.Focus();
                }
            }
        }

        private void cmbCreditAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// The handler does nothing; the checkbox state is read by getTheOptionsChosen when OK is
        /// pressed.
        /// </summary>
        private void chkBoxPrint1099VendorsOnly_CheckedChanged(object sender, EventArgs e)
        {

        }

        private void chkBoxSuppressVendorsWithZeroActivity_CheckedChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// A known vendor sends focus straight to the debit account field. Unknown text is cleared
        /// and refocused, so OK later sees no vendor.
        /// </summary>
        private void cmbVendorCodeHandler()
        {
            MainVendorTable foundVendor = null;

            foundVendor = vendors.Find(i => i.vendorID == cmbVendorId.Text);

            if (foundVendor != null)
            {
                cmbDebitAccount.Focus();
            }
            else
            {
                MessageBox.Show("Sorry, this entry cannot be found. Please, type your entry in or simply use the drop down to get a list of choices from which to choose.",
                                "Invalid Vendor Code Entered ...",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbVendorId.Text = String.Empty;
                cmbVendorId.Focus();
            }
        }

        #endregion

        #region Event(s)
        
        /// <summary>
        /// Enter first reloads and rebinds the vendor list. With vendors present, empty text opens
        /// the drop-down and other text is checked; with no vendors, focus moves to the debit
        /// account.
        /// </summary>
        private void cmbVendorId_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                initCmbVendorId();

                if (vendors.Count != 0)
                {
                    if (cmbVendorId.Text == "")
                        cmbVendorId.OpenCombo();
                    else
                        cmbVendorCodeHandler();
                }
                else
                    cmbDebitAccount.Focus();

                e.Handled = true;
            }
        }

        /// <summary>
        /// A picked vendor goes through the same lookup as an Enter key press; empty text simply
        /// tabs on.
        /// </summary>
        private void cmbVendorId_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorId.Text != "")
                cmbVendorCodeHandler();
            else
                SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Rebuilds the department list and resets the selection to "[All]", which discards any
        /// earlier choice.
        /// </summary>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
        
        #endregion
    }
}
