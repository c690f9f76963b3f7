/*
 * A Windows Forms dialog that gathers a date range, an optional vendor, debit and credit account
 * numbers, a department and two check boxes, and turns them into a ReportOptions for
 * frmReportVendorActivity. The constructor loads the account, group, vendor, department and
 * year-end lists through GLController, then binds them to C1 combos. The vendor and department
 * combos fetch their lists again when they are re-initialized, and the account combos fetch theirs
 * each time they are bound, so the list fields always hold whatever was loaded last. Enter-key and
 * selection handlers check each entry against those lists and move focus with a simulated Tab. The
 * OK handler repeats the checks in a fixed order and then chooses the account range and report
 * name from which account boxes are filled.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;

using C1.Win.C1FlexGrid;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmVendorActivityReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Every list and the posted-records check in this form come from this one controller.
        /// </summary>
        private GLController glc;

        #region varDefinitions
        /// <summary>
        /// Each account-combo initializer replaces this list, and accountEntryFound searches it for
        /// both the debit and the credit combo.
        /// </summary>
        List<ChartOfAccountsTable> coas;
        /// <summary>
        /// btnOk_Click reads entries 0 and 11 when no account is entered, so this list needs at
        /// least twelve rows.
        /// </summary>
        List<GLGroupChartOfAccountsTable> gcoas;

        /// <summary>
        /// Holds departments without "000". Its Count decides whether cmbDept is enabled and
        /// whether the department checks in btnOk_Click run at all.
        /// </summary>
        List<MainDepartmentsTable> depts;
        /// <summary>
        /// After initCmbVendorId runs, this holds the vendors sorted by vendorID, which is the list
        /// cmbVendorCodeHandler and btnOk_Click search.
        /// </summary>
        List<MainVendorTable> vendors;

        /// <summary>
        /// This and glSetup are read only by yearEndClose in this form.
        /// </summary>
        GLYearEndCloseTable glYearEndClose;
        GLSetupTable glSetup;

        /// <summary>
        /// Must run after glc is created and before initFormControllers, which reads depts.Count.
        /// </summary>
        void initData()
        {
            coas = glc.populateChartOfAccounts();
            gcoas = glc.populateGroupChartOfAccounts();

            vendors = glc.populateMainVendors();
            depts = glc.populateMainDepartments();
            // Removes "000" before anything counts the departments, so a list holding only "000"
            // leaves the department combo disabled.
            depts = deptSpecialCase(depts);

            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        #endregion //varDefinitions

        #region formInitializations

        /// <summary>
        /// Blanks the dates and combo texts, then binds each combo. When no departments remain,
        /// cmbDept is disabled instead of bound.
        /// </summary>
        void initFormControllers()
        {
            // DBNull clears the designer's preset dates, so isDateInvalid reports both dates
            // missing until the user picks them.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;

            cmbVendorId.Text = string.Empty;
            cmbDebitAccount.Text = string.Empty;
            cmbCreditAccount.Text = string.Empty;

            initCmbVendorId();

            if (depts.Count == 0)
            {
                cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }

            initCmbStartAtAccountNumber();
            initCmbEndAtAccountNumber();
        }

        /// <summary>
        /// The order matters: InitializeComponent must create the controls before initData and
        /// initFormControllers fill and bind them.
        /// </summary>
        public frmVendorActivityReportOptions()
        {
            this.glc = new GLController();

            coas = null;
            gcoas = null;

            depts = null;
            vendors = null;

            glYearEndClose = null;
            glSetup = null;

            InitializeComponent();

            initData();
            initFormControllers();
        }

        /// <summary>
        /// Removes only the first department whose ID is exactly "000", working on the passed list
        /// itself and returning it. If there is no match, the list comes back unchanged.
        /// </summary>
        List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int i = departments.FindIndex(d => d.departmentID == "000");
            if (i != -1)
                departments.RemoveAt(i);
            return departments;
        }

        /// <summary>
        /// Runs at construction and again on every Enter key in cmbVendorId, so each lookup
        /// afterwards uses a freshly fetched list sorted by vendorID.
        /// </summary>
        void initCmbVendorId()
        {
            vendors = glc.populateMainVendors();
            vendors = (from j in vendors orderby j.vendorID select j).ToList();

            cmbVendorId.DataSource = vendors;

            cmbVendorId.BackColor = Color.White;

            // Hides the listed columns, so the drop-down shows the ID and name columns that are
            // sized below.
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



            // The value and display member are both vendorID, so Text holds the ID that
            // cmbVendorCodeHandler and btnOk_Click compare with vendorID.
            cmbVendorId.ValueMember = "vendorID";
            cmbVendorId.DisplayMember = "vendorID";

            cmbVendorId.ColumnHeaders = false;

            cmbVendorId.ExtendRightColumn = true;
            // Widths are measured from the items. For example, a widest ID of 45 px and a widest
            // name of 180 px plus a 17 px scroll bar give a name column of 197 and a drop-down of
            // 242.
            int c1wargin = getDropDownWidthCol1(cmbVendorId, "vendorID");
            int c2wargin = getDropDownWidthCol2(cmbVendorId, "vendorName");

            cmbVendorId.Splits[0].DisplayColumns["vendorID"].Width = c1wargin;
            cmbVendorId.Splits[0].DisplayColumns["vendorName"].Width = c2wargin;
            cmbVendorId.DropDownWidth = c1wargin + c2wargin;           
        }

        /// <summary>
        /// Runs at construction and on each mouse click on cmbDept, each time fetching the
        /// departments again and dropping "000".
        /// </summary>
        void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            cmbDept.DataSource = depts;
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;

            // Centers the department ID in the drop-down list.
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Center;

            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";

            cmbDept.ColumnHeaders = false;

            cmbDept.ExtendRightColumn = true;
            int c1wargin = getDropDownWidthCol1(cmbDept, "departmentID");
            int c2wargin = getDropDownWidthCol2(cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = c1wargin;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = c2wargin;
            cmbDept.DropDownWidth = c1wargin + c2wargin;
        }

        /// <summary>
        /// Measures every row's text in colName with the combo's Font and returns the widest
        /// result. It never returns less than 20 pixels, so an empty list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string itemText = string.Empty;
            int widthCol = 20;
            int lenCol = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                itemText = cmb.GetItemText(i, colName);
                lenCol = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (lenCol > widthCol)
                {
                    widthCol = lenCol;
                }
            }
            return widthCol;
        }

        /// <summary>
        /// Does the same as getDropDownWidthCol1 but adds the system vertical scroll bar width, so
        /// the last column's text is not covered when the list scrolls. An empty list gives 20 plus
        /// that width.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string itemText = string.Empty;
            int widthCol = 20;
            int lenCol = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                itemText = cmb.GetItemText(i, colName);
                lenCol = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (lenCol > widthCol)
                {
                    widthCol = lenCol;
                }
            }
            return widthCol + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Fetches the chart of accounts again and binds it to the debit combo. The coas field ends
        /// up holding the list bound to the credit combo, because initCmbEndAtAccountNumber runs
        /// after this.
        /// </summary>
        void initCmbStartAtAccountNumber()
        {
            coas = glc.populateChartOfAccounts();
            cmbDebitAccount.DataSource = coas;
            cmbDebitAccount.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDebitAccount.Splits[0].DisplayColumns["accountType"].Visible = false;


            // AutoSize is overridden a few lines down by the measured widths.
            cmbDebitAccount.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbDebitAccount.Splits[0].DisplayColumns["accountName"].AutoSize();

            cmbDebitAccount.ValueMember = "accountNumber";
            cmbDebitAccount.DisplayMember = "accountNumber";

            cmbDebitAccount.ColumnHeaders = false;

            cmbDebitAccount.ExtendRightColumn = true;
            int c1wargin = getDropDownWidthCol1(cmbDebitAccount, "accountNumber");
            int c2wargin = getDropDownWidthCol2(cmbDebitAccount, "accountName");

            cmbDebitAccount.Splits[0].DisplayColumns["accountNumber"].Width = c1wargin;
            cmbDebitAccount.Splits[0].DisplayColumns["accountName"].Width = c2wargin;
            cmbDebitAccount.DropDownWidth = c1wargin + c2wargin;           
        }

        /// <summary>
        /// This is the same binding as for the debit combo, applied to the credit combo with its
        /// own freshly fetched list.
        /// </summary>
        void initCmbEndAtAccountNumber()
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
            int c1wargin = getDropDownWidthCol1(cmbCreditAccount, "accountNumber");
            int c2wargin = getDropDownWidthCol2(cmbCreditAccount, "accountName");

            cmbCreditAccount.Splits[0].DisplayColumns["accountNumber"].Width = c1wargin;
            cmbCreditAccount.Splits[0].DisplayColumns["accountName"].Width = c2wargin;
            cmbCreditAccount.DropDownWidth = c1wargin + c2wargin;           
        }

        #endregion

        /// <summary>
        /// When the business year ends Dec 31, only an end date in the current year is checked: the
        /// result is true if the last close fell in that year or the year before, and false
        /// otherwise. An end date in any other year falls through to true. For other year ends, the
        /// end date moves to the last day of its month and back one year, and the result is true
        /// only when that date is before the last close date.
        /// </summary>
        bool yearEndClose(ReportOptions userOptions)
        {
            int todayYear = DateTime.Today.Year;
            if (glSetup.businessYearEnd == Globals.endDateDec31)
            {
                if (userOptions.endDate.Value.Year == todayYear)
                {
                    //user is inquiring for this year.
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;

                    if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;

                    return false;
                }
            }
            else
            {
                // Example: an end date in month M of year Y becomes the last day of M in Y, then
                // of M in Y-1 before the comparison.
                DateTime EndingForPastYearEndClose = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month,
                    DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));

                int decision = DateTime.Compare(EndingForPastYearEndClose.AddYears(-1), glYearEndClose.date.Value);
                if (decision < 0)
                {
                    return true;
                }
                return false;
            }
            return true;
        }

        /// <summary>
        /// Parses dateStarting's text with Convert.ToDateTime and sets dateEnding to the last day
        /// of that month. For example, a February start in a leap year gives an end on day 29.
        /// Callers only invoke it when the text is not empty.
        /// </summary>
        void setEndOfMonthDate()
        {
            DateTime myDate = System.Convert.ToDateTime(dateStarting.Text);
            
            int daysIn = DateTime.DaysInMonth(myDate.Year, myDate.Month);
            DateTime EndingDateAlt = new DateTime(myDate.Year, myDate.Month, daysIn);

            dateEnding.Value = EndingDateAlt;
        }

        /// <summary>
        /// The options are the texts frmReportVendorActivity matches, each ended by '|': "1099
        /// Vendors Only" and "Suppress Zero Accounts". Both checked send both.
        /// </summary>
        string getTheOptionsChosen()
        {
            string optionschosen = string.Empty;
            if (chkBoxPrint1099VendorsOnly.Checked == true)
                optionschosen = "1099 Vendors Only|";
            if (chkBoxSuppressVendorsWithZeroActivity.Checked == true)
                optionschosen += "Suppress Zero Accounts|";

            return optionschosen;
        }

        /// <summary>
        /// Returns true, and focuses the credit combo, only when both combos hold numbers and the
        /// credit number is smaller than the debit number. If either combo is empty, it returns
        /// false.
        /// </summary>
        bool isAccountGreaterThan()
        {
            if ((cmbDebitAccount.Text != "") && (cmbCreditAccount.Text != "")) 
            {
                float debitAccountYearEndClose = float.Parse(cmbDebitAccount.Text);
                float creditAccountYearEndClose = float.Parse(cmbCreditAccount.Text);
                if (creditAccountYearEndClose < debitAccountYearEndClose)
                {
                    cmbCreditAccount.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Returns true when exactly one account combo is filled, and focuses the empty one. Both
        /// empty or both filled return false.
        /// </summary>
        bool isEitherAccountEntryEmpty()
        {
            if(cmbDebitAccount.Text != string.Empty)
            {
                if(cmbCreditAccount.Text.Equals(string.Empty))
                {
                    cmbCreditAccount.Focus();
                    return true;
                }
            }
            else if(cmbCreditAccount.Text != string.Empty)
            {
                if (cmbDebitAccount.Text.Equals(string.Empty))
                {
                    cmbDebitAccount.Focus();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Checks the start date, the end date, the debit account and then the credit account,
        /// stopping at the first failure with a message and focus on that control. Empty account
        /// text passes, because accountEntryFound accepts it.
        /// </summary>
        bool verifyFormEntryInvalid()
        {
            if (isDateInvalid(dateStarting))
            {
                MessageBox.Show("Date Starting not found.", "Error:",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateStarting.Focus();
                return true;
            }
            else if (isDateInvalid(dateEnding))
            {
                MessageBox.Show("Date End not found.", "Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return true;
            }           
            //debit account number verification
            else if (!accountEntryFound(cmbDebitAccount.Text))
            {
                MessageBox.Show("Specified account not in the list.", "Error:",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbDebitAccount.Focus();
                return true;
            }
            //credit account number verification
            else if (!accountEntryFound(cmbCreditAccount.Text))
            {
                MessageBox.Show("Specified account not in the list.", "Error:",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbCreditAccount.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// Only empty text counts as invalid. Whether a date is in range, or whether the start
        /// comes after the end, is not checked.
        /// </summary>
        bool isDateInvalid(C1.Win.C1Input.C1DateEdit date)
        {
            if(date.Text == string.Empty)
                return true;
            return false;
        }

        /// <summary>
        /// Rebuilds the date from its year, month and day, which drops any time of day;
        /// dateStarting's format includes a time. The cast needs Value to hold a DateTime, which
        /// verifyFormEntryInvalid's empty-text checks precede.
        /// </summary>
        DateTime getTheDate(C1.Win.C1Input.C1DateEdit date)
        {
            int a = 0;
            int b = 0;
            int c = 0;

            a = ((DateTime)date.Value).Year;
            b = ((DateTime)date.Value).Month;
            c = ((DateTime)date.Value).Day;

            return new DateTime(a, b, c);
        }

        /// <summary>
        /// An empty start date sends focus to the end date. Otherwise the end date is filled with
        /// that month's last day and focus moves on.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            if(dateStarting.Text == string.Empty)
            {
                dateEnding.Focus();
            }
            else
            {
                setEndOfMonthDate();
                SendKeys.Send("{Tab}");               
            }
        }

        /// <summary>
        /// On Return, the end-of-month date is filled only when a start date exists, focus always
        /// moves on, and Handled keeps the key from reaching the control.
        /// </summary>
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                if (dateStarting.Text != string.Empty)
                    setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Closing the calendar moves focus on to the next control.
        /// </summary>
        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{Tab}");
        }

        /// <summary>
        /// Return acts like Tab, and Handled stops the control from seeing the key.
        /// </summary>
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {           
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Empty text counts as found, because the account fields are optional. Text that does not
        /// parse as a float is not found. Otherwise the number must equal an accountNumber in coas;
        /// for example, "1010" parses to 1010 and matches account 1010.
        /// </summary>
        bool accountEntryFound(string account)
        {
            if (account.Equals(string.Empty))
                return true;

            float accountNumber;
            if (!float.TryParse(account, out accountNumber))
                return false;

            ChartOfAccountsTable coa = coas.Find(i => i.accountNumber == accountNumber);
            if (coa == null)
                return false;
            return true;
        }

        /// <summary>
        /// Shared Enter handler that highlights the focused input. Combos set EditorBackColor, the
        /// others set BackColor, and other control types are left alone.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
            }

        }

        /// <summary>
        /// Restores white on leaving, undoing colorBackground_Enter for the same three control
        /// types.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            }
        }

        #region Events


        /// <summary>
        /// Wired to the Close button. It closes the dialog without building any options.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Runs in order: the posted-records check, the field validation, the department, the
        /// vendor, the account range and the options. Any failure shows a message and returns
        /// before ReportOptions is used.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // When glRoaEmpty returns true, only the message is shown and nothing else runs.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("There must be at least one record posted to this file before this report can be printed."
                    , "GL Reports", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                #region verifyFormEntry
                // verifyFormEntryInvalid has already shown its own message and set focus.
                if (verifyFormEntryInvalid())
                    return;

                else if (depts.Count > 0)
                {
                    // The department is checked only when departments exist and text was entered.
                    // An empty department means no department filter.
                    if (cmbDept.Text != string.Empty)
                    {
                        MainDepartmentsTable dept2 = depts.Find(i => i.departmentID == cmbDept.Text);
                        if (dept2 == null)
                        {
                            MessageBox.Show("Specified Department not in the list.", "GL Financial Reports Page",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                            cmbDept.Focus();
                            return;
                        }
                    }
                }

                #endregion //verifyFormEntry
                #region testReportForm

                ReportOptions userOptions = new ReportOptions();
                userOptions.startDate = getTheDate(dateStarting);
                userOptions.endDate = getTheDate(dateEnding);

                // idDept is set only for a matched department with a nonzero id; otherwise it
                // keeps its default.
                if (depts.Count > 0)
                {
                    MainDepartmentsTable dept = depts.Find(j => j.departmentID == cmbDept.Text);
                    if (dept != null)
                    {
                        if (dept.id != 0)
                            userOptions.idDept = dept.id;
                    }
                }

                // Vendor text that does not match any vendor is refused here, since typed text
                // may not have passed through cmbVendorCodeHandler.
                if (cmbVendorId.Text != string.Empty)
                {
                    // Matches vendorID with exact, case-sensitive string equality.
                    MainVendorTable vendor = vendors.Find(i => i.vendorID == cmbVendorId.Text);
                    if (vendor == null)
                    {
                        MessageBox.Show("Vendor Id not found. Please try again.", "GL Financial Reports Page", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbVendorId.Focus();
                        return;
                    }
                    userOptions.idVendor = vendor.id;
                }

                // Picks the account range. With no account entered, the range runs from group 0's
                // header account to group 11's total account, named "Total". Debit only or credit
                // only gives a one-account range named "In-State" or "Out-State". With both
                // entered, debit "1000" and credit "1999" give the range 1000 to 1999.
                if ((cmbDebitAccount.Text == string.Empty) && (cmbCreditAccount.Text == string.Empty))
                {
                    // Indexing 0 and 11 throws if gcoas holds fewer than twelve rows.
                    userOptions.startAccountNumber = gcoas[0].headerAccount;
                    userOptions.endAccountNumber = gcoas[11].totalAccount;
                    userOptions.reportName = "Total";
                }
                else if ((cmbDebitAccount.Text != string.Empty) && (cmbCreditAccount.Text == string.Empty))
                {
                    userOptions.reportName = "In-State";
                    userOptions.startAccountNumber = float.Parse(cmbDebitAccount.Text);
                    userOptions.endAccountNumber = userOptions.startAccountNumber;                   
                }
                else if ((cmbDebitAccount.Text == string.Empty) && (cmbCreditAccount.Text != string.Empty))
                {
                    userOptions.reportName = "Out-State";
                    userOptions.startAccountNumber = float.Parse(cmbCreditAccount.Text);
                    userOptions.endAccountNumber = userOptions.startAccountNumber;
                }
                else
                {
                    userOptions.reportName = "Debit/Credit Balance";
                    userOptions.startAccountNumber = float.Parse(cmbDebitAccount.Text);
                    // Both numbers passed accountEntryFound above, so they parse. Nothing here
                    // checks that the credit number is at least the debit number.
                    userOptions.endAccountNumber = float.Parse(cmbCreditAccount.Text);
                }

                // Options text comes from the check boxes in the order getTheOptionsChosen sets.
                userOptions.optionsChosen = getTheOptionsChosen();

                #endregion
                // Calls yearEndClose on a new AlneRel with the end date, before the report form is
                // created.
                AlneRel controller = new AlneRel();
                controller.yearEndClose((DateTime)userOptions.endDate);
       
                // The finished options go to frmReportVendorActivity's constructor.
                frmReportVendorActivity reportview = new frmReportVendorActivity(userOptions);
            }
        }

        /// <summary>
        /// Empty text counts as found, because the department is optional. Otherwise the text must
        /// equal a departmentID in depts exactly.
        /// </summary>
        bool deptEntryFound(string dept)
        {
            if (dept.Equals(string.Empty))
                return true;

            MainDepartmentsTable dept2 = depts.Find(i => i.departmentID == dept);
            if (dept2 == null)
                return false;
            return true;
        }

        /// <summary>
        /// On Return, a valid or empty department moves focus on; anything else shows a message and
        /// keeps focus here.
        /// </summary>
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)Keys.Return)
            {
                e.Handled = true;
                
                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Department not in list.", "Error:", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                }
            }
        }

        /// <summary>
        /// Choosing a department from the list moves focus straight on.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// On Return, a valid or empty debit account moves focus on; otherwise a message is shown
        /// and focus stays here.
        /// </summary>
        private void cmbDebitAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)Keys.Return)
            {
                e.Handled = true;
                
                if (accountEntryFound(cmbDebitAccount.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Account number not in list.", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDebitAccount.Focus();
                }
            }
        }

        private void cmbDebitAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// This applies the same Return handling to the credit account combo.
        /// </summary>
        private void cmbCreditAccount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)Keys.Return)
            {
                e.Handled = true;
                
                if (accountEntryFound(cmbCreditAccount.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Account number not in list.", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbCreditAccount.Focus();
                }
            }
        }

        private void cmbCreditAccount_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// The check boxes are read only when OK is pressed, through getTheOptionsChosen.
        /// </summary>
        private void chkBoxPrint1099VendorsOnly_CheckedChanged(object sender, EventArgs e)
        {

        }

        private void chkBoxSuppressVendorsWithZeroActivity_CheckedChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// A vendor ID found in vendors sends focus to the debit account. An unknown ID is cleared
        /// after the message, and focus returns to the vendor combo.
        /// </summary>
        void cmbVendorCodeHandler()
        {
            MainVendorTable vendor = null;
            vendor = vendors.Find(i => i.vendorID == cmbVendorId.Text);
            if (vendor != null)
            {
                cmbDebitAccount.Focus();
            }
            else
            {
                MessageBox.Show("Vendor Id not found. Please try again.", "GL Financial Reports Page", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbVendorId.Text = string.Empty;
                cmbVendorId.Focus();
            }      
        }

        /// <summary>
        /// On Return, reloads vendors first so the lookup uses current data. With no vendors at
        /// all, focus skips to the debit account; with empty text, the list drops down; otherwise
        /// the text is validated.
        /// </summary>
        private void cmbVendorId_KeyPress(object sender, KeyPressEventArgs e)
        {

            if (e.KeyChar == (Char)Keys.Return)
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
        /// A committed non-empty choice goes through the same lookup as typed text; an empty one
        /// just moves focus on.
        /// </summary>
        private void cmbVendorId_SelectionChangeCommitted(object sender, EventArgs e)
        {
            if (cmbVendorId.Text != "")
                cmbVendorCodeHandler();
            else
                SendKeys.Send("{TAB}");
        }

        #endregion //events

        /// <summary>
        /// Every click fetches the departments again and rebinds cmbDept, so depts is replaced each
        /// time.
        /// </summary>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

        #region designer

        /// <summary>
        /// Designer component container, disposed in Dispose.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        private C1.Win.C1Input.C1CheckBox chkBoxSuppressVendorsWithZeroActivity;
        private C1.Win.C1List.C1Combo cmbCreditAccount;
        private C1.Win.C1List.C1Combo cmbDebitAccount;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblEndAtAccountNumber;
        private System.Windows.Forms.Label lblForDebitAccount;
        private System.Windows.Forms.Label lblDepartment;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrint1099VendorsOnly;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
        private C1.Win.C1List.C1Combo cmbVendorId;
        private System.Windows.Forms.Label lblVendorId;

        /// <summary>
        /// Disposes designer components only when called with disposing true, then lets the base
        /// form release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout. The Enter, Leave, KeyPress, DropDownClosed and SelectionChangeCommitted
        /// wiring here connects the controls to the handlers above.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmVendorActivityReportOptions));
            this.chkBoxSuppressVendorsWithZeroActivity = new C1.Win.C1Input.C1CheckBox();
            this.cmbCreditAccount = new C1.Win.C1List.C1Combo();
            this.cmbDebitAccount = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblEndAtAccountNumber = new System.Windows.Forms.Label();
            this.lblForDebitAccount = new System.Windows.Forms.Label();
            this.lblDepartment = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrint1099VendorsOnly = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            this.cmbVendorId = new C1.Win.C1List.C1Combo();
            this.lblVendorId = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorId)).BeginInit();
            this.SuspendLayout();
            // 
            // chkBoxSuppressVendorsWithZeroActivity
            // 
            this.chkBoxSuppressVendorsWithZeroActivity.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSuppressVendorsWithZeroActivity.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSuppressVendorsWithZeroActivity.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSuppressVendorsWithZeroActivity.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSuppressVendorsWithZeroActivity.Location = new System.Drawing.Point(72, 320);
            this.chkBoxSuppressVendorsWithZeroActivity.Name = "chkBoxSuppressVendorsWithZeroActivity";
            this.chkBoxSuppressVendorsWithZeroActivity.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSuppressVendorsWithZeroActivity.Size = new System.Drawing.Size(345, 20);
            this.chkBoxSuppressVendorsWithZeroActivity.TabIndex = 146;
            this.chkBoxSuppressVendorsWithZeroActivity.Text = "Suppress Vendors With Zero Activity";
            this.chkBoxSuppressVendorsWithZeroActivity.UseCompatibleTextRendering = true;
            this.chkBoxSuppressVendorsWithZeroActivity.UseVisualStyleBackColor = false;
            this.chkBoxSuppressVendorsWithZeroActivity.Value = null;
            this.chkBoxSuppressVendorsWithZeroActivity.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSuppressVendorsWithZeroActivity.CheckedChanged += new System.EventHandler(this.chkBoxSuppressVendorsWithZeroActivity_CheckedChanged);
            // 
            // cmbCreditAccount
            // 
            this.cmbCreditAccount.AddItemSeparator = ';';
            this.cmbCreditAccount.AutoCompletion = true;
            this.cmbCreditAccount.AutoSize = false;
            this.cmbCreditAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCreditAccount.Caption = "";
            this.cmbCreditAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCreditAccount.ColumnHeaders = false;
            this.cmbCreditAccount.ContentHeight = 16;
            this.cmbCreditAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCreditAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCreditAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbCreditAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbCreditAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCreditAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCreditAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCreditAccount.Images"))));
            this.cmbCreditAccount.Location = new System.Drawing.Point(254, 200);
            this.cmbCreditAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbCreditAccount.MaxDropDownItems = ((short)(10));
            this.cmbCreditAccount.MaxLength = 32767;
            this.cmbCreditAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCreditAccount.Name = "cmbCreditAccount";
            this.cmbCreditAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCreditAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCreditAccount.Size = new System.Drawing.Size(110, 20);
            this.cmbCreditAccount.TabIndex = 5;
            this.cmbCreditAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCreditAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbCreditAccount_SelectionChangeCommitted);
            this.cmbCreditAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCreditAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCreditAccount_KeyPress);
            this.cmbCreditAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCreditAccount.PropBag = resources.GetString("cmbCreditAccount.PropBag");
            // 
            // cmbDebitAccount
            // 
            this.cmbDebitAccount.AddItemSeparator = ';';
            this.cmbDebitAccount.AutoCompletion = true;
            this.cmbDebitAccount.AutoSize = false;
            this.cmbDebitAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDebitAccount.Caption = "";
            this.cmbDebitAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDebitAccount.ColumnHeaders = false;
            this.cmbDebitAccount.ContentHeight = 16;
            this.cmbDebitAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDebitAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDebitAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDebitAccount.EditorBackColor = System.Drawing.Color.White;
            this.cmbDebitAccount.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDebitAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDebitAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDebitAccount.Images"))));
            this.cmbDebitAccount.Location = new System.Drawing.Point(254, 164);
            this.cmbDebitAccount.MatchEntryTimeout = ((long)(2000));
            this.cmbDebitAccount.MaxDropDownItems = ((short)(10));
            this.cmbDebitAccount.MaxLength = 32767;
            this.cmbDebitAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDebitAccount.Name = "cmbDebitAccount";
            this.cmbDebitAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDebitAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDebitAccount.Size = new System.Drawing.Size(110, 20);
            this.cmbDebitAccount.TabIndex = 4;
            this.cmbDebitAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDebitAccount.SelectionChangeCommitted += new System.EventHandler(this.cmbDebitAccount_SelectionChangeCommitted);
            this.cmbDebitAccount.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDebitAccount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDebitAccount_KeyPress);
            this.cmbDebitAccount.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDebitAccount.PropBag = resources.GetString("cmbDebitAccount.PropBag");
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(254, 238);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 6;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // lblEndAtAccountNumber
            // 
            this.lblEndAtAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblEndAtAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndAtAccountNumber.Location = new System.Drawing.Point(68, 200);
            this.lblEndAtAccountNumber.Name = "lblEndAtAccountNumber";
            this.lblEndAtAccountNumber.Size = new System.Drawing.Size(202, 20);
            this.lblEndAtAccountNumber.TabIndex = 156;
            this.lblEndAtAccountNumber.Text = "For Credit Account:";
            // 
            // lblForDebitAccount
            // 
            this.lblForDebitAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblForDebitAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblForDebitAccount.Location = new System.Drawing.Point(68, 164);
            this.lblForDebitAccount.Name = "lblForDebitAccount";
            this.lblForDebitAccount.Size = new System.Drawing.Size(208, 20);
            this.lblForDebitAccount.TabIndex = 155;
            this.lblForDebitAccount.Text = "For Debit Account:";
            // 
            // lblDepartment
            // 
            this.lblDepartment.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartment.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(68, 238);
            this.lblDepartment.Name = "lblDepartment";
            this.lblDepartment.Size = new System.Drawing.Size(103, 20);
            this.lblDepartment.TabIndex = 154;
            this.lblDepartment.Text = "Department:";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(307, 390);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 8;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(183, 390);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 7;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrint1099VendorsOnly
            // 
            this.chkBoxPrint1099VendorsOnly.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrint1099VendorsOnly.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrint1099VendorsOnly.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrint1099VendorsOnly.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrint1099VendorsOnly.Location = new System.Drawing.Point(72, 281);
            this.chkBoxPrint1099VendorsOnly.Name = "chkBoxPrint1099VendorsOnly";
            this.chkBoxPrint1099VendorsOnly.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrint1099VendorsOnly.Size = new System.Drawing.Size(248, 20);
            this.chkBoxPrint1099VendorsOnly.TabIndex = 143;
            this.chkBoxPrint1099VendorsOnly.Text = "Print 1099 Vendors Only";
            this.chkBoxPrint1099VendorsOnly.UseCompatibleTextRendering = true;
            this.chkBoxPrint1099VendorsOnly.UseVisualStyleBackColor = false;
            this.chkBoxPrint1099VendorsOnly.Value = null;
            this.chkBoxPrint1099VendorsOnly.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrint1099VendorsOnly.CheckedChanged += new System.EventHandler(this.chkBoxPrint1099VendorsOnly_CheckedChanged);
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(254, 97);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 2;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // dateStarting
            // 
            this.dateStarting.AutoSize = false;
            this.dateStarting.BackColor = System.Drawing.SystemColors.Window;
            this.dateStarting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateStarting.Calendar.DayNameLength = 1;
            this.dateStarting.DisplayFormat.EmptyAsNull = true;
            this.dateStarting.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateShortTime;
            this.dateStarting.Location = new System.Drawing.Point(254, 64);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 1;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(((long)(0)));
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStarting_KeyPress);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(54, 34);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 153;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(68, 64);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 152;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(68, 97);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 151;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(41, 42);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(376, 330);
            this.inputPanelGeneralLedgerReport.TabIndex = 150;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // cmbVendorId
            // 
            this.cmbVendorId.AddItemSeparator = ';';
            this.cmbVendorId.AutoCompletion = true;
            this.cmbVendorId.AutoDropDown = true;
            this.cmbVendorId.AutoSelect = true;
            this.cmbVendorId.AutoSize = false;
            this.cmbVendorId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbVendorId.Caption = "";
            this.cmbVendorId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbVendorId.ContentHeight = 16;
            this.cmbVendorId.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbVendorId.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbVendorId.EditorBackColor = System.Drawing.Color.White;
            this.cmbVendorId.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbVendorId.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbVendorId.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbVendorId.Images"))));
            this.cmbVendorId.Location = new System.Drawing.Point(254, 130);
            this.cmbVendorId.MatchEntryTimeout = ((long)(2000));
            this.cmbVendorId.MaxDropDownItems = ((short)(10));
            this.cmbVendorId.MaxLength = 32767;
            this.cmbVendorId.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbVendorId.Name = "cmbVendorId";
            this.cmbVendorId.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbVendorId.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbVendorId.Size = new System.Drawing.Size(110, 20);
            this.cmbVendorId.TabIndex = 3;
            this.cmbVendorId.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbVendorId.SelectionChangeCommitted += new System.EventHandler(this.cmbVendorId_SelectionChangeCommitted);
            this.cmbVendorId.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbVendorId.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbVendorId_KeyPress);
            this.cmbVendorId.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbVendorId.PropBag = resources.GetString("cmbVendorId.PropBag");
            // 
            // lblVendorId
            // 
            this.lblVendorId.BackColor = System.Drawing.Color.Transparent;
            this.lblVendorId.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblVendorId.Location = new System.Drawing.Point(68, 130);
            this.lblVendorId.Name = "lblVendorId";
            this.lblVendorId.Size = new System.Drawing.Size(103, 20);
            this.lblVendorId.TabIndex = 158;
            this.lblVendorId.Text = "Vendor Id:";
            // 
            // frmVendorActivityReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(460, 447);
            this.Controls.Add(this.cmbVendorId);
            this.Controls.Add(this.lblVendorId);
            this.Controls.Add(this.chkBoxSuppressVendorsWithZeroActivity);
            this.Controls.Add(this.cmbCreditAccount);
            this.Controls.Add(this.cmbDebitAccount);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblEndAtAccountNumber);
            this.Controls.Add(this.lblForDebitAccount);
            this.Controls.Add(this.lblDepartment);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrint1099VendorsOnly);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmVendorActivityReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Vendor Activity Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbCreditAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDebitAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbVendorId)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion //designer
    }
}
