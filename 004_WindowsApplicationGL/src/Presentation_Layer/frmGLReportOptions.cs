/*
 * Collects the parameters for a general-ledger report: a date range, an optional department, an
 * optional account-number range and a set of print options. The constructor loads department data
 * through the controller and then binds and sizes the department and account combo boxes, whose
 * lists stay in fields so later checks can search them. Key and drop-down handlers turn Enter or a
 * completed pick into a simulated Tab, validating typed accounts and departments on the way. The
 * OK button runs the full validation, builds a ReportOptions object, runs AlneRel's year-end
 * close, reads the cash account from an XML file when a suppress option is set, and then
 * constructs the report form. The check-box handlers keep "totals only" from being combined with
 * the other three detail options.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Xml.Serialization;
using System.IO;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Controller behind every load and lookup on this form; all lists bound to the combos come
        /// from it.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Chart of accounts bound to an account combo; each account-combo setup reloads it, so
        /// after construction it holds the list bound to the end-account combo. accountEntryFound
        /// searches it.
        /// </summary>
        List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Departments bound to cmbDept, with a blank row at index 0 once initCmbDept has run;
        /// deptEntryFound and the OK handler search it by departmentID.
        /// </summary>
        List<MainDepartmentsTable> depts = null;
        GLYearEndCloseTable glYearEndClose;
        GLSetupTable glSetup;

        public frmGLReportOptions()
        {
            // Must run first, because initFormControllers writes to the controls it creates.
            InitializeComponent();

            // initData has to fill depts before initFormControllers, which decides from
            // depts.Count whether the department combo is bound at all.
            initData();
            initFormControllers();
        }

        private void initData()
        {            
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
            depts = glc.populateMainDepartments();
            // Drops the entry with an empty departmentID, so the count tested in
            // initFormControllers covers real departments only.
            depts = deptSpecialCase(depts);            
        }

        private void initFormControllers()
        {
            // Clears the dates the designer assigns, so both pickers start blank and isDateInvalid
            // reports them empty until the user picks a date.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;
            // With no departments the combo is disabled and never bound; depts stays empty, so the
            // OK handler skips both department checks and leaves idDept untouched.
            if (depts.Count == 0)  {
                cmbDept.Enabled = false;
            } else  {
                initCmbDept();
            }

            initCmbStartAtAccountNumber();
            initCmbEndAtAccountNumber();
        }

        private void initCmbDept()
        {
            MainDepartmentsTable dept = null;            

            // Loads a fresh list instead of reusing depts, so calling this again picks up changes;
            // replacing the field also discards the earlier blank row, so blank rows never pile
            // up.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            // Insert the first row as the empty row
            dept = new MainDepartmentsTable();
            dept.departmentID = "";
            dept.departmentName = "";
            // The blank row at index 0 lets the user clear the selection; its empty ID is accepted
            // by deptEntryFound, and the OK handler skips the lookup for empty text.
            depts.Insert(0, dept);

            cmbDept.DataSource = depts;

            // Only the ID column is shown in the drop-down; the name column is hidden but still
            // gets a width below.
            cmbDept.Splits[0].DisplayColumns["departmentName"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;

            // Value and display both use departmentID, so cmbDept.Text is the ID that
            // deptEntryFound and the OK handler compare against.
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Measured after DataSource is set, because the helpers read the bound rows through
            // ListCount and GetItemText.
            int widthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int widthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = widthCol1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = widthCol2;            

            // Drop-down width is the sum of both columns; for a widest ID of 35 px and a widest
            // name of 120 px with a 17 px scroll bar it is 35 + 137 = 172.
            cmbDept.DropDownWidth = widthCol1 + widthCol2;           

        }

        // Excludes from the combo boxes the special department entry
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Only the first entry whose departmentID is empty is removed; -1 means there is none.
            // The list passed in is changed in place and also returned.
            int removeIndex = departments.FindIndex(i => i.departmentID == "");
            if (removeIndex != -1) {
                departments.RemoveAt(removeIndex);
            }
            
            return departments;

        }// deptSpecialCase(List<MainDepartmentsTable> departments) 

        /// <summary>
        /// Returns the pixel width of the widest text in the column, measured with the combo's
        /// font, but never less than 20; an empty list returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int max = 20;
            int width = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string itemText = cmb.GetItemText(i, colName);
                width = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (width > max)
                {
                    max = width;
                }
            }  

            return max; 
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1 plus the system vertical scroll bar width; with
        /// a widest name of 130 px and a 17 px scroll bar it returns 147, and an empty list returns
        /// 20 plus that width.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int max = 20;
            int width = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string itemText = cmb.GetItemText(i, colName);
                width = TextRenderer.MeasureText(itemText, cmb.Font).Width;
                if (width > max)
                {
                    max = width;
                }
            }

            max = max + SystemInformation.VerticalScrollBarWidth;

            return max;
        } 


        private void initCmbStartAtAccountNumber()
        {
            // Loads its own list from the controller and stores it in coas, which
            // initCmbEndAtAccountNumber then replaces.
            coas = glc.populateChartOfAccounts();
            cmbStartAtAccountNumber.DataSource = coas;

            // Leaves only accountNumber and accountName visible; these column names must match the
            // bound type's property names.
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountName"].AutoSize();

            // Text then holds the account number, which validation and the OK handler parse as a
            // float.
            cmbStartAtAccountNumber.ValueMember = "accountNumber";
            cmbStartAtAccountNumber.DisplayMember = "accountNumber";
            cmbStartAtAccountNumber.ColumnHeaders = false;
            cmbStartAtAccountNumber.ExtendRightColumn = true;

            // These explicit widths replace the AutoSize results set just above.
            int widthCol1 = getDropDownWidthCol1(cmbStartAtAccountNumber, "accountNumber");
            int widthCol2 = getDropDownWidthCol2(cmbStartAtAccountNumber, "accountName");

            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = widthCol1;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountName"].Width = widthCol2;

            cmbStartAtAccountNumber.DropDownWidth = widthCol1 + widthCol2;
        }

        private void initCmbEndAtAccountNumber()
        {
            // Mirrors initCmbStartAtAccountNumber; both combos must expose accountNumber as their
            // text, because validation parses both the same way.
            coas = glc.populateChartOfAccounts();
            cmbEndAtAccountNumber.DataSource = coas;

            cmbEndAtAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountName"].AutoSize();

            cmbEndAtAccountNumber.ValueMember = "accountNumber";
            cmbEndAtAccountNumber.DisplayMember = "accountNumber";
            cmbEndAtAccountNumber.ColumnHeaders = false;
            cmbEndAtAccountNumber.ExtendRightColumn = true;

            int widthCol1 = getDropDownWidthCol1(cmbEndAtAccountNumber, "accountNumber");
            int widthCol2 = getDropDownWidthCol2(cmbEndAtAccountNumber, "accountName");

            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = widthCol1;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountName"].Width = widthCol2;

            cmbEndAtAccountNumber.DropDownWidth = widthCol1 + widthCol2;
        }

        /// <summary>
        /// Moves the ending date to the last day of the starting date's month; a February start in
        /// a leap year gives DaysInMonth 29 and an ending date on day 29.
        /// </summary>
        private void setEndOfMonthDate()
        {
            // Parses the displayed text with the current culture instead of reading Value; both
            // callers only call this when the text is not empty.
            DateTime dt = Convert.ToDateTime(this.dateStarting.Text);
            int days = DateTime.DaysInMonth(dt.Year, dt.Month);
            DateTime toDate = new DateTime(dt.Year, dt.Month, days);
            dateEnding.Value = toDate;
        }

        /// <summary>
        /// Builds the option code: "z0", or "z1" for the special format, followed by "z2" to "z5"
        /// in fixed order for each checked box. Special format with both suppress boxes checked
        /// gives "z1z4z5"; the OK handler tests the result with Contains.
        /// </summary>
        private string getTheOptionsChosen()
        {
            string optionsChoosed = string.Empty;
            string optionListSequence = string.Empty;

            // Put in default the summary type or detailed type
            optionListSequence = "z0";

            if (chkBoxPrintInSpecialFormat.Checked)
            {
                optionListSequence = "z1";
            }

            if (chkBoxPrintTotalsOnly.Checked)
                optionListSequence = optionListSequence + "z2";
            if (chkBoxPrintExtraEntry.Checked)
                optionListSequence = optionListSequence + "z3";
            if (chkBoxSuppressCashAccountDebit.Checked)
                optionListSequence = optionListSequence + "z4";
            if (chkBoxSuppressCashAccountCredit.Checked)
                optionListSequence = optionListSequence + "z5";

            return optionListSequence;
        }

        /// <summary>
        /// True only when both account texts are filled and the end is numerically below the start,
        /// e.g. start 4000 and end 1500; focus then moves to the end combo. Comparing floats means
        /// "999" sorts below "1000", unlike a text comparison.
        /// </summary>
        private bool isAccountGreaterThan()
        {
            // no account entries are empty
            if (cmbStartAtAccountNumber.Text != "" && cmbEndAtAccountNumber.Text != "")
            {
                float cllStart = float.Parse(cmbStartAtAccountNumber.Text);
                float cllLast = float.Parse(cmbEndAtAccountNumber.Text);
                if (cllLast < cllStart)
                {
                    cmbEndAtAccountNumber.Focus();
                    return true;
                }
            }
            return false;
        }


        /// <summary>
        /// True when exactly one of the two account texts is filled, with focus moved to the empty
        /// one; both empty or both filled return false.
        /// </summary>
        private bool isEitherAccountEntryEmpty()
        {
            if (cmbStartAtAccountNumber.Text != string.Empty)
            {
                if (cmbEndAtAccountNumber.Text.Equals(string.Empty))
                {
                    cmbEndAtAccountNumber.Focus();
                    return true;
                }
            }
            else
            if (cmbEndAtAccountNumber.Text != string.Empty)
            {
                if (cmbStartAtAccountNumber.Text.Equals(string.Empty))
                {
                    cmbStartAtAccountNumber.Focus();
                    return true;
                }
            }
            return false;
        }

        private bool deptEntryFound(string dept)
        {
            
            // Empty text counts as found, which keeps the department optional.
            if (dept.Equals(string.Empty))
                return true;


            // Exact, case-sensitive match on departmentID, so the text must equal an ID in the
            // list.
            MainDepartmentsTable dep = depts.Find(i => (i.departmentID == dept));
            if (dep == null)
                return false;
            else
                return true;
            

        }

        /// <summary>
        /// Drops the time part by rebuilding the date from year, month and day; the cast needs
        /// Value to hold a DateTime, so it is called only after isDateInvalid has passed for both
        /// pickers.
        /// </summary>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            DateTime dt = new DateTime(year, month, day);
           
            return dt;
        }

        /// <summary>
        /// Runs the checks in a fixed order and stops at the first failure: starting date present,
        /// ending date present, end not before start, each account in the chart, range complete,
        /// range ordered. Each failure shows a message and returns true; false means every check
        /// passed.
        /// </summary>
        private bool verifyFormEntryInvalid()
        {
            // Verify if there is missing entry on date that does not
            // have null value
            if (isDateInvalid(dateStarting))
            {
                MessageBox.Show("Starting At Date has not been entered.",
                                           "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateStarting.Focus();
                return true;
            }
            else
            if (isDateInvalid(this.dateEnding))
            {
                MessageBox.Show("Ending by Date has not been entered.",
                                         "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateEnding.Focus();
                return true;
            }
            else
                if (DateTime.Compare(convertToDateTime(this.dateStarting), convertToDateTime(this.dateEnding)) > 0)
                {
                    MessageBox.Show("Ending by Date can not be less than Starting At Date.",
                                              "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    dateEnding.Focus();
                    return true;
                }
            else
                // Verify if all account entries are valid
                if (!accountEntryFound(cmbStartAtAccountNumber.Text))
                {
                    MessageBox.Show("Account Number is not in the Chart of Accounts.",
                                               "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    cmbStartAtAccountNumber.Focus();
                    return true;
                }
                else
                if (!accountEntryFound(cmbEndAtAccountNumber.Text))
                {
                    MessageBox.Show("End at Account Number is not in the Chart of Accounts.",
                                              "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    cmbEndAtAccountNumber.Focus();
                    return true;
                }
            else
                if (isEitherAccountEntryEmpty())
                {
                    MessageBox.Show("One of the account ranges is missing an entry.",
                                               "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    return true;
                }
            else
                if (isAccountGreaterThan())
                {
                    MessageBox.Show("The first account is greater than the second one. Please reverse them by reorganizing them from Structure & Sequence.",
                                               "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    return true;
                }

            // Everything is fine if we reached this line
            return false;
        }


        /// <summary>
        /// Only empty text counts as invalid; the pickers show empty text when their value is null.
        /// </summary>
        private bool isDateInvalid(C1.Win.C1Input.C1DateEdit date)
        {
            if (date.Text == string.Empty)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Same date-only conversion as convertToDateTime; the OK handler uses it to fill the
        /// report's start and end dates.
        /// </summary>
        private DateTime getTheDate(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            DateTime dt = new DateTime(year, month, day);

            return dt;
        }

        #region Events

        /// <summary>
        /// After a start date is picked the ending date defaults to the end of that month and focus
        /// moves on; if the drop-down closes with no date, focus goes to the ending date instead.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            if (dateStarting.Text == string.Empty)
            {
                dateEnding.Focus();
            }
            else {
                setEndOfMonthDate();
                System.Windows.Forms.SendKeys.Send("{TAB}");
            }
                
        }

        /// <summary>
        /// Enter (character 13) acts as Tab, filling the month-end date first when a starting date
        /// is present; Handled stops the control from processing the Enter key itself.
        /// </summary>
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                if (dateStarting.Text != string.Empty)
                    setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Closing the ending-date drop-down moves focus to the next control.
        /// </summary>
        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            System.Windows.Forms.SendKeys.Send("{TAB}");
        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
                
            }
        }

        /// <summary>
        /// Empty text counts as found so the range stays optional; otherwise the text must parse as
        /// a float equal to an accountNumber in coas, so "1010.0" matches account 1010 while "10a"
        /// fails.
        /// </summary>
        private bool accountEntryFound(string account)
        {
            if (account.Equals(string.Empty))
                return true;

            float accountNumber;
            if (!float.TryParse(account, out accountNumber))
                return false;

            ChartOfAccountsTable acc = coas.Find(i => (i.accountNumber == accountNumber));
            if (acc == null)
                return false;
            else
                return true;


        }

        /// <summary>
        /// Enter validates the typed account before moving on; on failure a message appears and
        /// focus stays on the combo.
        /// </summary>
        private void cmbStartAtAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                e.Handled = true;
                if (accountEntryFound(cmbStartAtAccountNumber.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Account Number is not in the Chart of Accounts.",
                                             "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    cmbStartAtAccountNumber.Focus();
                }
            }
        }

        private void cmbEndAtAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                e.Handled = true;
                if (accountEntryFound(cmbEndAtAccountNumber.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Account Number is not in the Chart of Accounts.",
                                             "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    cmbEndAtAccountNumber.Focus();
                }
            }

        }

        /// <summary>
        /// A committed pick from the list moves focus on without the check done for typed text.
        /// </summary>
        private void cmbStartAtAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        private void cmbEndAtAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }


        /// <summary>
        /// Shared by the dates and combos: highlights the control taking focus. Combos are colored
        /// through EditorBackColor; senders of any other type are left as they are.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else
            if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
            }
            else
            if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Counterpart of colorBackground_Enter, setting the same three control types back to
        /// white.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
            }
            else
            if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
            }
            else
            if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
            }
        }

        /// <summary>
        /// Closes the form without building any report.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }              

        /// <summary>
        /// Checking "totals only" disables the three detail options and unchecking enables them
        /// again; with the three handlers below, this keeps "totals only" and those options from
        /// being checked together from the UI.
        /// </summary>
        private void chkBoxPrintTotalsOnly_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxPrintTotalsOnly.Checked)
            {
                chkBoxSuppressCashAccountCredit.Enabled = false;
                chkBoxSuppressCashAccountDebit.Enabled = false;
                chkBoxPrintExtraEntry.Enabled = false;

            }
            else
            {
                chkBoxSuppressCashAccountCredit.Enabled = true;
                chkBoxSuppressCashAccountDebit.Enabled = true;
                chkBoxPrintExtraEntry.Enabled = true;
            }
        }

        /// <summary>
        /// "Totals only" is enabled again only when none of extra entry, suppress debit and
        /// suppress credit is checked; the next two handlers run the same test with their own box
        /// in place of this one.
        /// </summary>
        private void chkBoxPrintExtraEntry_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxPrintExtraEntry.Checked)
                chkBoxPrintTotalsOnly.Enabled = false;
            else
            {
                if (chkBoxSuppressCashAccountCredit.Checked || chkBoxSuppressCashAccountDebit.Checked)
                    chkBoxPrintTotalsOnly.Enabled = false;
                else
                    chkBoxPrintTotalsOnly.Enabled = true;
            }
        }

        private void chkBoxSuppressCashAccountDebit_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxSuppressCashAccountDebit.Checked)
                chkBoxPrintTotalsOnly.Enabled = false;
            else
            {
                if (chkBoxSuppressCashAccountCredit.Checked || chkBoxPrintExtraEntry.Checked)
                    chkBoxPrintTotalsOnly.Enabled = false;
                else
                    chkBoxPrintTotalsOnly.Enabled = true;
            }
        }

        private void chkBoxSuppressCashAccountCredit_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxSuppressCashAccountCredit.Checked)
                chkBoxPrintTotalsOnly.Enabled = false;
            else
            {
                if (chkBoxSuppressCashAccountDebit.Checked || chkBoxPrintExtraEntry.Checked)
                    chkBoxPrintTotalsOnly.Enabled = false;
                else
                    chkBoxPrintTotalsOnly.Enabled = true;
            }
        }

        /// <summary>
        /// Validates the form, builds the report options step by step, and constructs the report
        /// form only when the cash account step succeeds or is not needed.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            bool completeInitialization = true;

            // Validation runs first, so nothing is loaded while the form holds an invalid entry.
            if (verifyFormEntryInvalid())
                return;
            
            // Stops with a message when the controller reports glRoaEmpty.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("There have been any activity. The report could not be generated.",
                                                 "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                return;
            }
            else // there are roa's
            {

                // ---- Verify that the department requested by the user exist ------
                if (depts.Count > 0)
                {
                    // A typed department must match an ID in depts; blank text skips the check.
                    if (cmbDept.Text != string.Empty)
                    {
                        MainDepartmentsTable record = depts.Find(i => (i.departmentID == cmbDept.Text));
                        if (record == null)
                        {
                            MessageBox.Show("The Department specified as Begining Department can't be founded.", "",
                                                              MessageBoxButtons.OK, MessageBoxIcon.Stop);
                            cmbDept.Focus();
                            return;
                        }
                    }
                }


                ReportOptions myReportOptions = new ReportOptions();

                myReportOptions.startDate = getTheDate(dateStarting);
                myReportOptions.endDate = getTheDate(dateEnding);
                // The special-format box swaps in the second report file name.
                myReportOptions.reportName = "Report_GL_02.xml";
                if (chkBoxPrintInSpecialFormat.Checked)
                    myReportOptions.reportName = "Report_GL_03.xml";

                // Supplies the range ends when a combo is blank: the first entry's headerAccount
                // as start and the totalAccount of the entry at index 11 as end, so a blank end
                // needs at least 12 entries here.
                List<GLGroupChartOfAccountsTable> glGroupChartOfAccounts = glc.populateGroupChartOfAccounts();

                // Validation has already proved that filled account text parses, so float.Parse
                // cannot fail here.
                if (cmbStartAtAccountNumber.Text != string.Empty)
                    myReportOptions.startAccountNumber = float.Parse(cmbStartAtAccountNumber.Text);
                else
                    myReportOptions.startAccountNumber = glGroupChartOfAccounts[0].headerAccount;

                if (cmbEndAtAccountNumber.Text != string.Empty)
                    myReportOptions.endAccountNumber = float.Parse(cmbEndAtAccountNumber.Text);
                else
                    myReportOptions.endAccountNumber = glGroupChartOfAccounts[11].totalAccount;

                myReportOptions.optionsChosen = this.getTheOptionsChosen();

                // making sure that the department id passed as a parameter is the actual stable id
                if (depts.Count > 0)
                {
                    // The text "All Departments" maps to -1; any other text that matches a
                    // department uses that record's id, unless the id is 0, in which case idDept
                    // keeps whatever value it already has.
                    if (cmbDept.Text == "All Departments")
                        myReportOptions.idDept = -1;
                    else
                    {
                        MainDepartmentsTable record = depts.Find(i => (i.departmentID == cmbDept.Text));

                        if (record != null)
                        {
                            if (record.id != 0)
                                myReportOptions.idDept = record.id;
                        }
                    }
                }

                AlneRel myAlneRel = new AlneRel();
                // Runs AlneRel's year-end close for the chosen ending date before the report is
                // built.
                myAlneRel.yearEndClose(myReportOptions.endDate.Value);

                // The cash account is looked up only when a suppress option is in the code; a
                // false result stops the report form from being constructed.
                if ((myReportOptions.optionsChosen).Contains("z4") || (myReportOptions.optionsChosen).Contains("z5"))
                {
                    completeInitialization = CashAccountHandler(myReportOptions);
                }

                GLCustomReportInfo xmlFileGLCustomReport = null;
                // Picks custom report info 8 or 9 by format; a null result means the report form
                // is built from the options alone.
                if (!chkBoxPrintInSpecialFormat.Checked)
                    xmlFileGLCustomReport = myAlneRel.GetGLCustomReportXmlInfo(8);
                else
                    xmlFileGLCustomReport = myAlneRel.GetGLCustomReportXmlInfo(9);

                frmReportGL rptForm = null;

                // Constructed only when the cash-account step succeeded or was skipped.
                if (completeInitialization)
                {
                    if (xmlFileGLCustomReport == null)
                        rptForm = new frmReportGL(myReportOptions);
                    else
                        rptForm = new frmReportGL(myReportOptions, xmlFileGLCustomReport);

                }

            }

        }


        /// <summary>
        /// Reads the cash account id from a per-company XML file named from the shared data path
        /// and company id. If the file is missing, the user may open the account-selection dialog;
        /// after any result other than Cancel the same file is read again. Cancel or No closes this
        /// form and returns false.
        /// </summary>
        private bool CashAccountHandler(ReportOptions options)
        {
            bool value = false;

            List<AccountSetup> ipl = null;
            string fileName = VeltaTec.dataPath + VeltaTec.companyId + "CashAccountFile.xml";
            if (File.Exists(fileName))
            {
                ipl = ReadFile(fileName);
                // Takes field1 of the first entry, so the file must hold at least one entry.
                options.idCashAccount = ipl[0].field1;
                value = true;
            }
            else
            {
                DialogResult rs = MessageBox.Show("The Cash Account has not been setup. Would you like to select the Cash Account before continuing?\n\n" +
                       "Click Yes to go to the Account selection screen. Click No to cancel the report.",
                                       "WARNING", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
                if (rs == DialogResult.Yes)
                {
                    frmAccountSelection frmAccSel = new frmAccountSelection();
                    // Apply the current user style for the form
                    frmAccSel.VisualStyle = VeltaTec.visualStyle;

                    DialogResult rs2 = frmAccSel.ShowDialog();
                    if (rs2 == DialogResult.Cancel)
                    {
                        MessageBox.Show("The report has been canceled. If you want to create the report without cash account, " +
                                                           "please reset the Suppress Debit or Suppress Credit option.",
                                                           "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                        // Closes this options form as well, so the user has to reopen it to try
                        // again.
                        this.Close();
                        value = false;
                    }
                    else
                    {
                        // Reads the same file name checked above, so it must exist once the
                        // selection dialog has returned.
                        ipl = ReadFile(fileName);
                        options.idCashAccount = ipl[0].field1;
                        value = true;

                    }
                }
                else
                {
                    this.Close();
                    value = false;
                }

            }
            return value;
        }

        private List<AccountSetup> ReadFile(string fileName)
        {
            // Deserializes the whole file as a list; the stream opens read-only with read sharing,
            // so other readers can open the file at the same time.
            XmlSerializer xmlSerializer = new XmlSerializer(typeof(List<AccountSetup>));
            FileStream xmlStream = new FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read);
            List<AccountSetup> ipl = (List<AccountSetup>)xmlSerializer.Deserialize(xmlStream);
            xmlStream.Close();
            return ipl;
        }

        private void CashAccountVerification(ReportOptions options)
        {
            long id = 0;

            if ((options.optionsChosen).Contains("z4") || (options.optionsChosen).Contains("z5"))

            {
                options.idCashAccount = id;
            }
        }


        /// <summary>
        /// Enter validates the typed department against depts before moving on; on failure focus
        /// stays on the combo.
        /// </summary>
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                e.Handled = true;
                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("The Department is not in the list.",
                                             "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    cmbDept.Focus();
                }
            }
        }

        /// <summary>
        /// A committed pick from the list moves focus on without the check done for typed text.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        // Reload the departments so that any changes made to them
        // from another screen will be shown.
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            // Rebinds the combo to a freshly loaded list, which also replaces depts, the list the
            // OK handler's checks search.
            initCmbDept();
        }

        #endregion

    }
}
