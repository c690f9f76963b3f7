/*
 * Collects and checks the options for the check register report, then builds
 * frmReportChkRegisterNew with them. The constructor loads departments, year-end close data and
 * setup data through one GLController, then fills the three chart-of-accounts combos and the
 * department combo. The user picks a date range and either one cash account or a begin/end account
 * range; the multiple-accounts checkbox enables one set of inputs and clears the other. On OK,
 * verifyFormEntryInvalid checks the dates and accounts in a fixed order, getTheOptionsChosen turns
 * the controls into a ReportOptions, the department text is mapped to an id, and an optional
 * unposted-entries prompt can still cancel. Enter and drop-down handlers send TAB to move focus to
 * the next control.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmCheckRegisterReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// The single controller that every data load and every unposted-entry count in this form
        /// goes through.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// The chart-of-accounts list that accountEntryFound searches. Each of the three
        /// cash-account combo init methods fetches and assigns it again, so after construction it
        /// holds the list from the last call, made in initCmbEndCashAcct.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Department rows without the "Other" row. initCmbDept adds the three pseudo entries to
        /// it, and btnOk_Click searches it by departmentID to find the real id.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Year-end close and setup records, loaded once in initData. glSetup.checkUnpostedItems
        /// decides whether OK runs the unposted-entries prompt.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        private GLSetupTable glSetup;

        public frmCheckRegisterReportOptionsNew()
        {
            glc = new GLController();
            depts = null;
            glYearEndClose = null;
            glSetup = null;

            // Controls must exist before initFormControllers binds and sizes them. initData only
            // reads data, so it would also work before InitializeComponent, but it has to run
            // before initFormControllers, which reads depts.Count.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        private void initData()
        {
            depts = glc.populateMainDepartments();
            // The "Other" row is removed here so the department count below only counts real
            // departments.
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        // remove the "Other" department, it is added again as a special entry
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => (i.departmentID == "Other"));
            if (index != -1) departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Sets the form's starting state: both dates cleared, all combos bound, the department
        /// combo either filled or disabled, entry-date sorting chosen, and the account-range inputs
        /// disabled until the multiple-accounts checkbox is ticked.
        /// </summary>
        private void initFormControllers()
        {
            // init the textbox value to prevent initial value = empty date
            dateStarting.Value = DBNull.Value;
            // The designer gives dateStarting a zero DateTime and dateEnding a fixed value. Both
            // are replaced with DBNull so the fields open blank and the empty-Text checks in
            // isTheDateInvalid apply.
            dateEnding.Value = DBNull.Value;

            initCmbCashAcctNumber();
            initCmbBeginCashAcct();
            initCmbEndCashAcct();
            // When there are no real departments the combo stays disabled and unbound, so its Text
            // is empty, and btnOk_Click then treats that as All Departments (idDept 0).
            if (depts.Count == 0)
                cmbDept.Enabled = false;
            else
                initCmbDept();
            // The two radio buttons share one container, so checking this one leaves Sort by Check
            // Number unchecked. getTheOptionsChosen only sets plSortByCheckNumber when the other
            // button is chosen.
            rbSortByEntryDate.Checked = true;

            lblBeginCashAccount.Enabled = false;
            lblEndCashAcct.Enabled = false;
            cmbBeginCashAcct.Enabled = false;
            cmbEndCashAcct.Enabled = false;
        }

        /// <summary>
        /// Fetches the departments again instead of reusing depts from initData. It then builds the
        /// list the combo shows: "All Departments" at index 0, "Other" at 1, "None" at 2, then the
        /// real departments. btnOk_Click maps these three texts to idDept 0, -1 and -2.
        /// </summary>
        private void initCmbDept()
        {
            MainDepartmentsTable department = null;
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // insert the values "All departments", "Other" and "None"
            department = new MainDepartmentsTable();
            department.departmentID = "All Departments";
            department.departmentName = "All Departments";
            depts.Insert(0, department);

            department = new MainDepartmentsTable();
            department.departmentID = "Other";
            department.departmentName = "Other";
            depts.Insert(1, department);

            department = new MainDepartmentsTable();
            department.departmentID = "None";
            department.departmentName = "None";
            depts.Insert(2, department);

            // set the properties of cmbDept
            cmbDept.DataSource = depts;
            // The id column is hidden but used as the value member. The combo shows and matches on
            // departmentID text, and btnOk_Click relies on that text.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // determine width of dept ID ane department Name
            int widthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int widthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");

            // assign the width
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = widthCol1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = widthCol2;

            // The drop-down is as wide as both columns together. The name column already includes
            // a scrollbar's width from getDropDownWidthCol2.
            cmbDept.DropDownWidth = widthCol1 + widthCol2;

            // Index 0 is the inserted "All Departments" entry, so the form opens with no
            // department filter.
            cmbDept.SelectedIndex = 0;
        }

        /// <summary>
        /// Returns false when the report's end date reaches past the last year-end close, and true
        /// otherwise. For a January year end, it only tests when the end date falls in the current
        /// year: true if the close date's year is the same year or one year earlier, false
        /// otherwise. Any other end year falls through to true. For other year ends, the end date
        /// is moved to its month end. If the date one year before that is on or after the close
        /// date, the result is false.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int todaysDateYear = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "January")
            {
                // Reads glYearEndClose.date.Value, so the close record and its date must be
                // present. An empty nullable date throws here.
                if (userOptions.endDate.Value.Year == todaysDateYear)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else // not January
            {
                DateTime endDateInMonth = new DateTime(userOptions.endDate.Value.Year,
                                                       userOptions.endDate.Value.Month,
                                                       DateTime.DaysInMonth(userOptions.endDate.Value.Year,
                                                                            userOptions.endDate.Value.Month));

                // Example: end date 2024-06-15 becomes 2024-06-30, and one year back is
                // 2023-06-30. A close date of 2023-03-31 gives a compare result of at least 0, so
                // false. A close date of 2023-12-31 gives a negative result, so true.
                int userOptionsMinus1 = DateTime.Compare(endDateInMonth.AddYears(-1), (DateTime)glYearEndClose.date);
                if (userOptionsMinus1 >= 0)
                    return false;
            }
            return true;
        }

        /// <summary>
        /// Measures each row's text in colName with the combo's font and returns the widest width
        /// in pixels. The result is never below 20, which is also what an empty list returns.
        /// Example: rows measuring 45 and 60 give 60.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string listText = string.Empty;
            int combControlWidth = 20;
            int int_tmpTextLenght = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                listText = cmb.GetItemText(i, colName);
                int_tmpTextLenght = TextRenderer.MeasureText(listText, cmb.Font).Width;
                if (int_tmpTextLenght > combControlWidth)
                {
                    combControlWidth = int_tmpTextLenght;
                }
            }
            return combControlWidth;
        }
        /// <summary>
        /// Same widest-text measurement as getDropDownWidthCol1, plus the system vertical scrollbar
        /// width, so the right-hand column is not covered when the list scrolls. Example: widest
        /// 120 with a 17-pixel scrollbar gives 137. An empty list gives 20 plus the scrollbar
        /// width.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string listText = string.Empty;
            int combControlWidth = 20;
            int int_tmpTextLenght = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                listText = cmb.GetItemText(i, colName);
                int_tmpTextLenght = TextRenderer.MeasureText(listText, cmb.Font).Width;
                if (int_tmpTextLenght > combControlWidth)
                {
                    combControlWidth = int_tmpTextLenght;
                }
            }
            return combControlWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Binds the chart of accounts to the single-account combo. It shows only account number
        /// and name, uses id as the value and the number as the text, then widens both columns and
        /// the drop-down to fit the longest entries. The begin and end combos below repeat these
        /// same steps on their own fetched lists.
        /// </summary>
        private void initCmbCashAcctNumber()
        {
            coas = glc.populateChartOfAccounts();

            cmbCashAcctNumber.DataSource = coas;
            cmbCashAcctNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountType"].Visible = false;

            // AutoSize sets a first width, but both widths are overwritten a few lines below by
            // the measured values.
            cmbCashAcctNumber.Splits[0].DisplayColumns[("accountNumber")].AutoSize();
            cmbCashAcctNumber.Splits[0].DisplayColumns[("accountName")].AutoSize();

            cmbCashAcctNumber.ValueMember = "id";
            cmbCashAcctNumber.DisplayMember = "accountNumber";
            cmbCashAcctNumber.ColumnHeaders = false;
            cmbCashAcctNumber.ExtendRightColumn = true;

            int tempAcctNumSize = getDropDownWidthCol1(cmbCashAcctNumber, "accountNumber");
            int tempAccountDesSize = getDropDownWidthCol2(cmbCashAcctNumber, "accountName");

            cmbCashAcctNumber.Splits[0].DisplayColumns[("accountNumber")].Width = tempAcctNumSize;
            cmbCashAcctNumber.Splits[0].DisplayColumns[("accountName")].Width = tempAccountDesSize;

            cmbCashAcctNumber.DropDownWidth = tempAcctNumSize + tempAccountDesSize;
        }

        private void initCmbBeginCashAcct()
        {
            coas = glc.populateChartOfAccounts();

            cmbBeginCashAcct.DataSource = coas;
            cmbBeginCashAcct.Splits[0].DisplayColumns["id"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbBeginCashAcct.Splits[0].DisplayColumns[("accountNumber")].AutoSize();
            cmbBeginCashAcct.Splits[0].DisplayColumns[("accountName")].AutoSize();

            cmbBeginCashAcct.ValueMember = "id";
            cmbBeginCashAcct.DisplayMember = "accountNumber";
            cmbBeginCashAcct.ColumnHeaders = false;
            cmbBeginCashAcct.ExtendRightColumn = true;

            int tempAcctNumSize = getDropDownWidthCol1(cmbBeginCashAcct, "accountNumber");
            int tempAccountDesSize = getDropDownWidthCol2(cmbBeginCashAcct, "accountName");

            cmbBeginCashAcct.Splits[0].DisplayColumns[("accountNumber")].Width = tempAcctNumSize;
            cmbBeginCashAcct.Splits[0].DisplayColumns[("accountName")].Width = tempAccountDesSize;

            cmbBeginCashAcct.DropDownWidth = tempAcctNumSize + tempAccountDesSize;
        }

        /// <summary>
        /// The assignment to coas here is the last one during construction, so account lookups use
        /// this list.
        /// </summary>
        private void initCmbEndCashAcct()
        {
            coas = glc.populateChartOfAccounts();


            cmbEndCashAcct.DataSource = coas;
            cmbEndCashAcct.Splits[0].DisplayColumns["id"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbEndCashAcct.Splits[0].DisplayColumns[("accountNumber")].AutoSize();
            cmbEndCashAcct.Splits[0].DisplayColumns[("accountName")].AutoSize();

            cmbEndCashAcct.ValueMember = "id";
            cmbEndCashAcct.DisplayMember = "accountNumber";
            cmbEndCashAcct.ColumnHeaders = false;
            cmbEndCashAcct.ExtendRightColumn = true;

            int tempAcctNumSize = getDropDownWidthCol1(cmbEndCashAcct, "accountNumber");
            int tempAccountDesSize = getDropDownWidthCol2(cmbEndCashAcct, "accountName");

            cmbEndCashAcct.Splits[0].DisplayColumns[("accountNumber")].Width = tempAcctNumSize;
            cmbEndCashAcct.Splits[0].DisplayColumns[("accountName")].Width = tempAccountDesSize;

            cmbEndCashAcct.DropDownWidth = tempAcctNumSize + tempAccountDesSize;
        }

        private bool accountEntryFound(string account)
        {
            // An empty entry counts as found. In range mode, the empty case is caught afterwards
            // by isEitherAccountEntryEmpty, and in single mode by isAccountEntryEmpty, which runs
            // before this check.
            if (account.Equals(string.Empty))
                return true;

            // Text that is not a number, such as "abc", counts as not found. Matching is by float
            // equality against accountNumber, so "1010" and "1010.0" find the same account.
            float accountNumber;
            if (!float.TryParse(account, out accountNumber))
                return false;
            ChartOfAccountsTable coa = coas.Find(i => (i.accountNumber == accountNumber));
            if (coa == null)
                return false;

            return true;
        }

        /// <summary>
        /// Fills the ending date with the last day of the starting date's month. Example: a start
        /// of 2024-02-10 gives 29 days, so the end becomes 2024-02-29. With no starting date, focus
        /// goes back to the starting field and the ending date is left alone. Convert.ToDateTime
        /// parses the displayed text with the current culture.
        /// </summary>
        private void setEndOfMonthDate()
        {
            if (dateStarting.Text != string.Empty)
            {
                DateTime selectedDate = Convert.ToDateTime(dateStarting.Text);
                int day = DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month);
                DateTime endOfMonthDate = new DateTime(selectedDate.Year, selectedDate.Month, day);
                dateEnding.Value = endOfMonthDate;
            }
            else
            {
                dateStarting.Focus();
            }
        }

        /// <summary>
        /// Drops the time part so comparisons and report dates work on whole days; dateStarting
        /// uses a date-and-time format. The cast requires Value to hold a DateTime, and a DBNull
        /// value throws, so callers check for empty Text first.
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
        /// Returns true, and puts focus on the end combo, only when both texts are present and the
        /// end number is below the begin number. Example: begin 2000, end 1010 gives true; begin
        /// 1010, end 1010 gives false. float.Parse assumes both texts have already passed
        /// accountEntryFound.
        /// </summary>
        private bool isAccountGreaterThan()
        {
            if (cmbBeginCashAcct.Text != "" && cmbEndCashAcct.Text != "")
            {
                float beginAcctNumber = float.Parse(cmbBeginCashAcct.Text);
                float endAcctNumber = float.Parse(cmbEndCashAcct.Text);

                if (endAcctNumber < beginAcctNumber)
                {
                    cmbEndCashAcct.Focus();
                    return true;
                }
            }

            return false;
        }

        /// <summary>
        /// Checks the begin field first, so when both are empty focus lands on the begin combo. The
        /// caller shows the message.
        /// </summary>
        private bool isEitherAccountEntryEmpty()
        {
            if (cmbBeginCashAcct.Text == string.Empty)
            {
                cmbBeginCashAcct.Focus();
                return true;
            }
            else if (cmbEndCashAcct.Text == string.Empty)
            {
                cmbEndCashAcct.Focus();
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Checks run in order: starting date present, ending date present, then start not after
        /// end on whole days. The first failure shows its own message, moves focus to the failing
        /// field and returns true. Equal dates are allowed.
        /// </summary>
        private bool isTheDateInvalid()
        {
            if (dateStarting.Text == "")
            {
                MessageBox.Show("Enter Beginning (Starting) Date", "Error", MessageBoxButtons.OK,
                                MessageBoxIcon.Error);
                dateStarting.Focus();
                return true;
            }
            else if (dateEnding.Text == "")
            {
                MessageBox.Show("Enter Ending Date", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return true;
            }
            else // compare the dates
            {
                int compareDate = DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));
                if (compareDate > 0)
                {
                    MessageBox.Show("Ending date must be later or equal to the begin date!", "Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    dateEnding.Focus();
                    return true;
                }
                else
                    return false;
            }
        }

        private bool isAccountEntryEmpty()
        {
            if (cmbCashAcctNumber.Text == string.Empty)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Returns true as soon as one check fails, after that check has shown its message. Dates
        /// come first. Single-account mode requires a non-empty number found in the chart. Range
        /// mode checks that each bound is found, then that neither is empty, then the order of the
        /// bounds. getTheOptionsChosen only runs after this returns false and depends on these
        /// checks for its float.Parse calls.
        /// </summary>
        private bool verifyFormEntryInvalid()
        {
            // If any validation fails, halt click.
            // verify date & account fields

            if (isTheDateInvalid())
            {
                return true;
            }
            else // check account fields
            {
                if (!chkUseMultipleCashAcctNums.Checked)
                {
                    if (isAccountEntryEmpty())
                    {
                        MessageBox.Show("Enter Cash Account Number", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbCashAcctNumber.Focus();
                        return true;
                    }

                    if (!accountEntryFound(cmbCashAcctNumber.Text))
                    {
                        MessageBox.Show("Cash Account Number was not found in Chart of Accounts!", "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbCashAcctNumber.Focus();
                        return true;
                    }
                }
                else if (chkUseMultipleCashAcctNums.Checked)
                {
                    if (!accountEntryFound(cmbBeginCashAcct.Text))
                    {
                        MessageBox.Show("Begin Cash Account Number was not found in Chart of Accounts!", "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbBeginCashAcct.Focus();
                        return true;
                    }

                    if (!accountEntryFound(cmbEndCashAcct.Text))
                    {
                        MessageBox.Show("End Cash Account Number was not found in Chart of Accounts!", "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbEndCashAcct.Focus();
                        return true;
                    }

                    // Runs after the two found checks, because accountEntryFound lets an empty
                    // text through.
                    if (isEitherAccountEntryEmpty())
                    {
                        MessageBox.Show("Make sure the account range entried are not empty!", "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return true;
                    }

                    if (isAccountGreaterThan())
                    {
                        MessageBox.Show("Ensure the second account is less than the first account! Are you trying to create a new Cheque? If so, Cancel this Report and use the Single Entry option.",
                                        "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Shared by the date and combo fields wired in the designer. Date and text boxes change
        /// their back colour, while a C1Combo changes its EditorBackColor. Any other sender is
        /// ignored. colorBackground_Leave puts each back to white.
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

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Picking a date from the calendar fills the ending date with the month end, then sends
        /// TAB so focus moves on in tab order.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            setEndOfMonthDate();
            SendKeys.Send("{TAB}");
        }

        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Return is used as "accept and move on". Marking it Handled stops the key from
            // reaching the control after setEndOfMonthDate and the TAB have been queued.
            if (e.KeyChar == (char)Keys.Return)
            {
                setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// On Return, focus moves on only when the typed number is in the chart. Otherwise an error
        /// is shown and focus stays. An empty entry counts as found and moves on. The begin and end
        /// combos use the same pattern.
        /// </summary>
        private void cmbCashAcctNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                e.Handled = true;
                if (accountEntryFound(cmbCashAcctNumber.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Cash Account Number was not found in Chart of Accounts!", "Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbCashAcctNumber.Focus();
                }
            }
        }

        private void cmbCashAcctNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Ticking enables the range inputs and clears the single-account text. Unticking clears
        /// and disables the range inputs. Only the inputs for the current mode hold text, which is
        /// what verifyFormEntryInvalid and getTheOptionsChosen check.
        /// </summary>
        private void chkUseMultipleCashAcctNums_Click(object sender, EventArgs e)
        {
            if (chkUseMultipleCashAcctNums.Checked)
            {
                lblBeginCashAccount.Enabled = true;
                lblEndCashAcct.Enabled = true;
                cmbBeginCashAcct.Enabled = true;
                cmbBeginCashAcct.Focus();
                cmbEndCashAcct.Enabled = true;
                cmbCashAcctNumber.Text = string.Empty;
            }
            else
            {
                lblBeginCashAccount.Enabled = false;
                lblEndCashAcct.Enabled = false;

                cmbBeginCashAcct.Text = string.Empty;
                cmbEndCashAcct.Text = string.Empty;
                cmbBeginCashAcct.Enabled = false;
                cmbEndCashAcct.Enabled = false;
            }
        }

        /// <summary>
        /// Builds the ReportOptions from the controls: sort flag, report kind, whole-day start and
        /// end dates, and the account bounds. The department id is filled in later by btnOk_Click.
        /// </summary>
        private ReportOptions getTheOptionsChosen()
        {
            ReportOptions options = new ReportOptions();

            string glOptionChosen = string.Empty;

            if (rbSortByCheckNumber.Checked)
                options.plSortByCheckNumber = true;

            // The report frmReportChkRegisterNew prints: the check register with its running
            // balance, or the deposit and check register when the alternate format is ticked.
            glOptionChosen = "Check Register"; // default Cash Account

            if (chkUseAlternateFormat.Checked)
            {
                glOptionChosen = "Cash Book";
            }
            options.optionsChosen = glOptionChosen;
            options.startDate = convertToDateTime(dateStarting);
            options.endDate = convertToDateTime(dateEnding);

            if (chkUseMultipleCashAcctNums.Checked)
            {
                // float.Parse cannot fail here on a value that reached this point, because
                // verifyFormEntryInvalid already ran it through float.TryParse. Keep that order
                // if validation is rearranged.
                options.startAccountNumber = float.Parse(cmbBeginCashAcct.Text);
                options.endAccountNumber = float.Parse(cmbEndCashAcct.Text);
            }
            else
            {
                options.startAccountNumber = float.Parse(cmbCashAcctNumber.Text);
                // In single-account mode the range is one account. Example: "1010" gives start
                // 1010 and end 1010.
                options.endAccountNumber = options.startAccountNumber;
            }

            return options;
        }

        private void cmbBeginCashAcct_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                e.Handled = true;
                if (accountEntryFound(cmbBeginCashAcct.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Cash Account Number was not found in Chart of Accounts!", "Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbBeginCashAcct.Focus();
                }
            }
        }

        private void cmbBeginCashAcct_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        private void cmbEndCashAcct_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                e.Handled = true;
                if (accountEntryFound(cmbEndCashAcct.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Cash Account Number was not found in Chart of Accounts!", "Error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbEndCashAcct.Focus();
                }
            }
        }

        private void cmbEndCashAcct_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// The order matters: an empty chart check via glc.glRoaEmpty, form validation, building
        /// the options, department mapping, the AlneRel call with the end date, and then the
        /// optional unposted prompt. Each earlier step can stop the click before
        /// frmReportChkRegisterNew is constructed.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("You must establish a chart of accounts prior to any transactions.  Please use Maintain Chart of Accounts.",
                                "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                if (verifyFormEntryInvalid())
                    return;

                // entry verification successful, okay to procceed to the report
                ReportOptions userOptions = new ReportOptions();
                // The new ReportOptions created on the line above is replaced by the one
                // getTheOptionsChosen returns.
                userOptions = getTheOptionsChosen(); //Initialize Options variables with users selected options
                
                // get the id of the department
                if (cmbDept.Text == "All Departments" || cmbDept.Text == string.Empty)
                    userOptions.idDept = 0;
                else if (cmbDept.Text == "None")
                    userOptions.idDept = -2;
                else if (cmbDept.Text == "Other")
                    userOptions.idDept = -1;
                else
                {
                    // Matches the combo text against departmentID. If no department matches,
                    // idDept keeps the value it had in the options from getTheOptionsChosen.
                    MainDepartmentsTable deptSelected = depts.Find(i => (i.departmentID == cmbDept.Text));
                    if (deptSelected != null)
                        userOptions.idDept = deptSelected.id;
                }

                // year end check
                AlneRel utility = new AlneRel();
                utility.yearEndClose((DateTime)userOptions.endDate);

                // CHECK UNPOSTED ENTRIES
                if (glSetup.checkUnpostedItems)
                {
                    // Only runs when setup asks for it. A true result means the user pressed
                    // Cancel on the prompt, so no report is built.
                    if (CheckUnpostedFromModulesHandler())
                        return;
                }


                if (userOptions != null)
                {
                    // use the options and show the report
                    frmReportChkRegisterNew frmRptCheckReg = new frmReportChkRegisterNew(userOptions);
                }
            }
        }

        /// <summary>
        /// Counts AP, AR and PR entries not yet posted to the general ledger and names the modules
        /// that have any. If at least one does, it shows an OK/Cancel prompt and returns true only
        /// for Cancel. It returns false when nothing is unposted or the user presses OK.
        /// </summary>
        private bool CheckUnpostedFromModulesHandler()
        {
            int numberOfAPUnposted = 0;
            int numberOfARUnposted = 0;
            int numberOfPRUnposted = 0;
            string unpostedEntries = string.Empty;
            string tempMsgEntries = "";

            numberOfAPUnposted = CheckForAPUnpostedEntries();
            numberOfARUnposted = CheckForARUnpostedEntries();
            numberOfPRUnposted = CheckForPRUnpostedEntries();

            // Pairs and the triple are tested before single modules. Example: AP 3, AR 0, PR 2
            // gives "AP and PR". With only one module above zero, the separate ifs below set just
            // that module's name.
            if (numberOfAPUnposted > 0 && numberOfARUnposted > 0 && numberOfPRUnposted > 0)
                unpostedEntries = "AP, AR and PR";
            else if (numberOfAPUnposted > 0 && numberOfARUnposted > 0)
                unpostedEntries = "AP and AR";
            else if (numberOfAPUnposted > 0 && numberOfPRUnposted > 0)
                unpostedEntries = "AP and PR";
            else if (numberOfARUnposted > 0 && numberOfPRUnposted > 0)
                unpostedEntries = "AR and PR";
            else
            {
                if (numberOfAPUnposted > 0)
                    unpostedEntries = "AP";
                if (numberOfARUnposted > 0)
                    unpostedEntries = "AR";
                if (numberOfPRUnposted > 0)
                    unpostedEntries = "PR";
            }


            if (unpostedEntries != string.Empty)
            {
                tempMsgEntries = "There are unposted " + unpostedEntries + "  entries to be included.\n\nPlease make sure you have posted all entries in " +
                                "AP/AR/IN/PR Module prior to including these entries else the report might be incomplete.";

                DialogResult dlgDP = MessageBox.Show(tempMsgEntries, "CheckRegisterReport", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
                if (dlgDP == DialogResult.Cancel)
                {
                    return true;
                }
            }



            return false;
        }
        
        /// <summary>
        /// These three wrappers pass the controller's unposted counts straight through.
        /// CheckUnpostedFromModulesHandler treats any count above zero as unposted.
        /// </summary>
        private int CheckForAPUnpostedEntries()
        {
            return glc.APEntriesNotPostedToGL();
        }

        private int CheckForARUnpostedEntries()
        {
            return glc.AREntriesNotPostedToGL();
        }

        private int CheckForPRUnpostedEntries()
        {
            return glc.PREntriesNotPostedToGL();
        }
    }
}
