/*
 * Collects the date range, department and print choices for a departmental comparative P&L report,
 * checks them, and passes a ReportOptions object to frmReportPLComparativeNew. At construction the
 * form loads the departments (without PBX), the year-end close record and the GL setup through
 * GLController, then fills the department combo with three pseudo entries ahead of the real
 * departments. Choosing or entering a start date fills the end date with the last day of that
 * month and moves focus forward, so a range can be set in one step. The OK click runs its checks
 * in order (ROAs exist, dates valid, inventory accounts present, department known, unposted
 * items), and any of these except the account check can stop the report.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;
using System.ComponentModel;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1List;
using System.Drawing;
using C1.Win.C1Command;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmPLComparativeReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {

        #region GLOBAL DATA MEMBERS

        /// <summary>
        /// Business-layer gateway for every database read and check this form makes.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Departments shown in the combo; after initCmbDept it also holds the ALL, ALL BRANCHES
        /// and Non Departmental entries, which btnOk_Click relies on when it looks up the typed
        /// text.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Year-end close record, read by yearEndClose to compare against the report end date.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// GL setup row; its businessYearEnd, printInventoryPL and checkUnpostedItems values drive
        /// validation and the OK checks.
        /// </summary>
        private GLSetupTable glSetup;
        private IContainer components;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintCoverSheet;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintDisclaimerLetter;
        private C1.Win.C1Input.C1CheckBox chkBoxTwoYearsEarlier;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private System.Windows.Forms.Label lblDept;

        #endregion GLOBAL DATA MEMBERS

        #region CONSTRUCTORS AND FORM EVENT HANDLERS
        public frmPLComparativeReportOptionsNew()
        {
            // The controller must exist before initData runs, because initData reads every table
            // through it.
            glc = new GLController();

            //initialize data members
            depts = null;
            glYearEndClose = null;
            glSetup = null;

            components = null;

            // InitializeComponent must come first, because initFormControllers writes to the
            // controls and reads the depts list that initData loads.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        /// <summary>
        /// Initiliaze controls on the main form
        /// </summary>
        private void initFormControllers()
        {
            // The designer gives both date edits a fixed value, so they are cleared here to open
            // blank; isTheDateValid then treats empty text as a missing date.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;

            //Departments
            if (depts.Count == 0)
                cmbDept.Enabled = false;
            else initCmbDept();
        }

        /// <summary>
        /// Get the departments, the year end close and the GL setup data from the tables.
        /// </summary>
        private void initData()
        {
            // PBX is removed right after loading, so the count checked in initFormControllers and
            // btnOk_Click never includes it.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();

        }

        /// <summary>
        /// Initializes the department combo located on the Departmental Comparative Report Options form.
        /// This method will add the entries for all departments, the consolidated branches and the non departmental option.
        /// </summary>
        private void initCmbDept()
        {
            MainDepartmentsTable tmp = null;


            // The list is fetched again rather than reused, so the three pseudo entries below go
            // onto a fresh list and are not duplicated when this runs on each combo click.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            //Add a isnull value to the dataview
            tmp = new MainDepartmentsTable();
            // The pseudo entries take fixed slots 0, 1 and 2 ahead of the real departments;
            // btnOk_Click maps their IDs to idDept 0, -2 and -1.
            tmp.departmentID = "ALL";
            tmp.departmentName = "ALL";
            depts.Insert(0, tmp);

            //Also provide a drop-down entry for the consolidated branch and Non-dept(unclassified)
            tmp = new MainDepartmentsTable();
            tmp.departmentID = "ALL BRANCHES";
            tmp.departmentName = "Consolidated of Branches";
            depts.Insert(1, tmp);

            tmp = new MainDepartmentsTable();
            tmp.departmentID = "Non Departmental";
            tmp.departmentName = "Reports";
            depts.Insert(2, tmp);


            cmbDept.DataSource = depts;
            // The list binds every public column of MainDepartmentsTable, so the internal id
            // column is hidden to leave only the ID and name visible.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.General;
            cmbDept.ValueMember = "departmentID";
            // The ID is both the displayed and the value member, so cmbDept.Text holds a
            // departmentID, and btnOk_Click matches it against departmentID.
            cmbDept.DisplayMember = "departmentID";

            //Make the combobox column width wider
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // Widths are measured after DataSource is set, because both helpers read the rows
            // through the combo's ListCount and GetItemText.
            int dropDownWidth1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int dropDownWidth2 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = dropDownWidth1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = dropDownWidth2;
            cmbDept.DropDownWidth = dropDownWidth1 + dropDownWidth2;
            // Selecting index 0 puts ALL in the box, which btnOk_Click turns into idDept 0.
            cmbDept.SelectedIndex = 0;
        }

        /// <summary>
        /// Special Case Function to Remove PBX Dept from the combobox.
        /// </summary>
        /// <param name="departments">List of MainDepartment Table objects</param>
        /// <returns>List with PBX Department removed if found.</returns>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so just one PBX entry is removed; the list
            // passed in is changed in place and also returned.
            int index = departments.FindIndex(i => i.departmentID == ("PBX"));
            if (index != -1)
                departments.RemoveAt(index); //Remove PBX from the list cause we don't need it

            return departments;
        }

        /// <summary>
        /// Gets the maximum Dropdown width and sets it to display department column.
        /// </summary>
        /// <param name="cmb">The Department Combobox.</param>
        /// <param name="colName">Department Column Name</param>
        /// <returns></returns>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            String txt = string.Empty;
            int dropDownWidth = 20; //set a minimum
            int tmpWidth = 0;
            // Each row's text is measured in the combo's font, and the widest result wins; with no
            // rows, or only short texts, the 20-pixel floor is returned.
            for (int index = 0; index < cmb.ListCount; index++)
            {
                txt = cmb.GetItemText(index, colName);
                tmpWidth = TextRenderer.MeasureText(txt, cmb.Font).Width;
                if (tmpWidth > dropDownWidth)
                {
                    dropDownWidth = tmpWidth;
                }
            }

            return dropDownWidth;
        }

        /// <summary>
        /// Gets the maximum Dropdown width and sets it to display Department Column.
        /// </summary>
        /// <param name="cmb">The Department combobox .</param>
        /// <param name="colName">Department Column Name</param>
        /// <returns></returns>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            String txt = string.Empty;
            int dropDownWidth = 20; //set a minimum
            int tmpWidth = 0;
            for (int index = 0; index < cmb.ListCount; index++)
            {
                txt = cmb.GetItemText(index, colName);
                tmpWidth = TextRenderer.MeasureText(txt, cmb.Font).Width;
                if (tmpWidth > dropDownWidth)
                {
                    dropDownWidth = tmpWidth;
                }
            }

            // Same measurement as getDropDownWidthCol1, plus the system scrollbar width, so the
            // vertical scrollbar in the dropdown does not cover the last column's text.
            return dropDownWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Return the reports to print.
        /// </summary>
        /// <returns>the report names, '|'-separated</returns>
        private String getTheOptionsChosen()
        {
            // The '|'-separated report names frmReportPLComparativeNew prints.
            String optionschosen = string.Empty;
            // Option A is the default and Option B replaces it, so exactly one option always leads
            // the string. For example, with the cover sheet and disclaimer boxes checked and the
            // two-years box unchecked, the result is "OPTION A - Indicated Dates Only|Cover
            // Sheet|Disclaimer Letter".
            optionschosen = "OPTION A - Indicated Dates Only";

            if (chkBoxTwoYearsEarlier.Checked)
            {
                optionschosen = "OPTION B - Indicated Dates & 2x Prior Year Comparison";
            }


            if (chkBoxPrintCoverSheet.Checked)
            {
                optionschosen += "|Cover Sheet";
            }

            if (chkBoxPrintDisclaimerLetter.Checked)
            {
                optionschosen += "|Disclaimer Letter";
            }

            return optionschosen;
        }

        /// <summary>
        /// Checks the starting and ending reporting dates if valid.
        /// </summary>
        /// <returns>true if entries are valid otherwise false</returns>
        private bool isTheDateValid()
        {
            // Empty text is how a cleared date edit shows a missing value, since its formats use
            // EmptyAsNull.
            if (dateStarting.Text == "")
            {

                MessageBox.Show("You must enter a start date", "Invalid Entrie",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateStarting.Focus();
                return false;

            }
            else if (dateEnding.Text == "")
            {

                MessageBox.Show("You must enter an end date", "Enter End Date",
                                      MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return false;

            }
            else
            {
                //Check if entries are valid
                int result = DateTime.Compare(Convert.ToDateTime(dateStarting.Text), Convert.ToDateTime(dateEnding.Text));
                // A positive result means the start date is after the end date; equal dates are
                // accepted.
                if (result > 0)
                {
                    MessageBox.Show("Invalid date entry, please check.", "Invalid Date Entry",
                                      MessageBoxButtons.OK, MessageBoxIcon.Error);
                    dateEnding.Focus();
                    return false;
                }
                else
                {

                    //Check for difference of years
                    if (((DateTime)dateStarting.Value).Year != (((DateTime)dateEnding.Value).Year))
                    {

                        // A range that spans two calendar years is refused only when the business
                        // year ends in June; any other year-end setting accepts it.
                        if (glSetup.businessYearEnd.Equals("June"))
                        {
                            MessageBox.Show("Dates entered cannot cross contract year...try again", "Different Year",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Error);
                            dateStarting.Focus();
                            return false;

                        }
                        else
                            return true;
                    }
                    else
                        return true;
                }
            }
        }

        /// <summary>
        /// Verify if data entuer on the form doesn't contain any error of some sort. 
        /// </summary>
        /// <returns>true when the entries are valid, otherwise false</returns>
        private Boolean verifyFormEntries()
        {
            //Check if date entries are valid
            if (isTheDateValid()) //Check date accuracy
                return true; //All Clear
            else
                return false; //At least one Error

        }

        /// <summary>
        /// Converts the value of a C1DateEdit object to a DateTime object.
        /// </summary>
        /// <param name="date">The C1date object to convert to DateTime</param>
        /// <returns>DateTime object</returns>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int yr = 0;
            int mnth = 0;
            int d = 0;

            // The year, month and day are copied into a new DateTime, which drops any time of day
            // the edit's value carries.
            yr = ((DateTime)date.Value).Year;
            mnth = ((DateTime)date.Value).Month;
            d = ((DateTime)date.Value).Day;

            return new DateTime(yr, mnth, d);
        }

        /// <summary>
        /// This Function sets Ending Date located on the Department Comparative Report form a value of 
        ///  the end of the last day of the month of the starting date inputted.
        /// </summary>
        private void setEndOfMonthDate()
        {

            // The month's last day comes from DaysInMonth, so a start date in February of a leap
            // year sets the end date to the 29th, and one in April sets it to the 30th.
            DateTime chkDate = Convert.ToDateTime(dateStarting.Text);

            // use the number of days in a specific month
            int numday = DateTime.DaysInMonth(chkDate.Year, chkDate.Month);
            //New DateTime instance with year, month, day
            DateTime newdate = new DateTime(chkDate.Year, chkDate.Month, numday);

            dateEnding.Value = newdate;  //set the ending date here
        }
        #endregion CONSTRUCTOR AND FORM EVENT HANDLERS

        #region CONTROL EVENT HANDLERS

        /// <summary>
        /// Shared Enter handler for the date edits and the combo; the combo needs EditorBackColor
        /// because its text area is drawn separately from the control.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                (sender as C1.Win.C1Input.C1DateEdit).BackColor = Color.BlanchedAlmond;

            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                (sender as C1.Win.C1Input.C1TextBox).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                (sender as C1.Win.C1List.C1Combo).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Resets the colour set on Enter back to white, using the same control-type checks.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                (sender as C1.Win.C1Input.C1DateEdit).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                (sender as C1.Win.C1Input.C1TextBox).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                (sender as C1.Win.C1List.C1Combo).EditorBackColor = Color.White;
            }
        }

        /// <summary>
        /// Picking a start date from the calendar also fills the end date, unless the selection
        /// left the text empty.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            if (dateStarting.Text != string.Empty)
                setEndOfMonthDate();

            SendKeys.Send("{tab}"); //send tab key when user clicks a date in the date dropdown calendar,
            //this will shift focus to the next Date On and then the Next After that for Ending Date
            //We only need this for the Start Date, then ending date will be handled on the new keypress handler for end date.
        }

        /// <summary>
        /// A closed end-date calendar means the range is complete, so focus goes straight to OK.
        /// </summary>
        private void dateEnding_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            btnOk.Focus();
        }

        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter on the start date behaves like a calendar pick: it fills the month-end date
            // and tabs on.
            if (e.KeyChar == (char)Keys.Enter)
            {

                if (dateStarting.Text != string.Empty)
                    setEndOfMonthDate();

                SendKeys.Send("{tab}"); //send tab key when user clicks a date in the date dropdown calendar, 
                // Marking the key handled stops the Enter character from being processed further
                // by the date edit.
                e.Handled = true;

            }
        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {

                // Enter on the end date moves focus to OK rather than pressing it, so the user
                // still confirms the report.
                e.Handled = true;
                btnOk.Focus();

            }
        }

        private bool yearEndClose(ReportOptions userOptions)
        {
            // Only the calendar year of today's date is used.
            int currentFPYear = DateTime.Today.Year; //Get Current date

            // For a December year end, a report ending in the current year passes only when the
            // close record's year equals the end year or the year before; a report ending in any
            // other year passes.
            if (glSetup.businessYearEnd == "December")
            {
                //same year under year end close proceed
                if (userOptions.endDate.Value.Year == ( currentFPYear))
                {
                    // Example: with an end date in year Y and Y as the current year, a close
                    // record in Y or Y-1 returns true, and one in Y-2 returns false.
                    if (userOptions.endDate.Value.Year == (glYearEndClose.date.Value.Year))
                        return true;
                    else if (userOptions.endDate.Value.Year-1 == (glYearEndClose.date.Value.Year))
                        return true;
                    else return false;
                }
                else //greater year i.e user date is far off from system date, proceed
                    return true;
            }
            else
            {
                //Non-calendar year, get the ending day of uptothedate..
                DateTime ending = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                // For other year ends, the end date is first moved to the last day of its month.
                // If that day minus one year still falls on or after the close date, the result is
                // false; otherwise it is true.
                int result = DateTime.Compare(ending.AddYears(-1), glYearEndClose.date.Value);
                if (result >= 0)
                    return false;
            }

            return true;
        }

        /// <summary>
        /// This function will render the first Departmental Report, Date will be set by the user.
        /// </summary>
        /// <param name="sender">The object who dispatched the event.</param>
        /// <param name="e">Event arguments which triggered the event call.</param>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Set to false only by step 3, which warns but does not stop; the flag is passed to
            // the report form.
            bool chartOfAccountFlag = true; // this flag determines whether to proceed or not cause there is a dependency error

            //1. Check for the ROA ids, if not created...let the user know about it.
            if (glc.glRoaEmpty())
            {
                // Without ROAs no report can be built, so this check comes before any validation
                // of the form.
                MessageBox.Show("ROAs are not created yet. Please create ROAS",
                                "Alert", MessageBoxButtons.OK, MessageBoxIcon.Error);

                return;
            }

            //2. Check entries if this is valid
            if (!verifyFormEntries())
                return;


            //3. Basic ROA check
            if (glSetup.printInventoryPL == true)
            {
                // Account types 8, 9 and 10 are all required; if any one is missing, the user is
                // warned and the flag is cleared.
                int i = 8; //Material Cost Account
                int j = 9; //Material Cost Adjustment Account
                int k = 10; //W.I.P Account

                ChartOfAccountsTable chartOfAccountTmp1 = glc.populateCOAbyAcctType(i);
                ChartOfAccountsTable chartOfAccountTmp2 = glc.populateCOAbyAcctType(j);
                ChartOfAccountsTable chartOfAccountTmp3 = glc.populateCOAbyAcctType(k);

                if ((chartOfAccountTmp1 == null) || (chartOfAccountTmp2 == null) || (chartOfAccountTmp3 == null))
                {
                    string msg0 = "ROAs both Material Cost, Material Cost Adjustment and Manufacturing Accounts ";
                    string msg1 = "are not specified. You will need to do so ";
                    string msg2 = "on the COA in order to perform most of the following ROAs.\n";

                    MessageBox.Show(msg0 + msg1 + msg2, "Complete Basics",
                                     MessageBoxButtons.OK, MessageBoxIcon.Error);
                    chartOfAccountFlag = false;
                }
            }

            //4. Check first selected departmemt if it exist in the record.
            if ((depts.Count) > 0)
            {
                // An empty combo text skips this lookup and is treated as ALL in step 5.
                if (cmbDept.Text != string.Empty)
                {
                    // The pseudo entries are in depts, so typing ALL, ALL BRANCHES or Non
                    // Departmental passes this check.
                    MainDepartmentsTable tmp = depts.Find(i => i.departmentID == (cmbDept.Text));
                    if (tmp == null)
                    {
                        MessageBox.Show("The Department you entered was not found on the list",
                                      "", MessageBoxButtons.OK, MessageBoxIcon.Error);

                        cmbDept.Focus();
                        return;
                    }
                }
            }

            //5. Store options to variable
            ReportOptions userOptions = new ReportOptions();
            // Dates are read from the text rather than from Value, which matches the parsing done
            // in isTheDateValid.
            userOptions.optionsChosen = getTheOptionsChosen();

            //convert to dateTime/or std date
            userOptions.startDate = Convert.ToDateTime(dateStarting.Text);
            userOptions.endDate = Convert.ToDateTime(dateEnding.Text);

            userOptions.reportName = "Department Comparative P&L Report";

            //Dept
            if (cmbDept.Text.Equals(string.Empty) || cmbDept.Text.Equals("ALL"))
                userOptions.idDept = 0;
            else if (cmbDept.Text == ("ALL BRANCHES"))
                userOptions.idDept = -2;
            else if (cmbDept.Text.Equals("Non Departmental"))
                userOptions.idDept = -1;
            else
            {
                // The lookup cannot return null here, because step 4 already rejected unknown
                // text; idDept keeps the ReportOptions default only if the list changed in
                // between.
                MainDepartmentsTable tmpDept = depts.Find(i => i.departmentID == (cmbDept.Text));
                if (tmpDept != null)
                {
                    userOptions.idDept = tmpDept.id;
                }
            }

            //6. Report ValreLix class object is used here;
            AlneRel utils = new AlneRel();
            // This runs before the unposted-items prompt, so it happens even when the user cancels
            // at that prompt.
            utils.yearEndClose(userOptions.endDate.Value); //Year End Close 12/31 functionality.

            // 7. Check for Unposted Items From AP, AR and PR
            if (glSetup.checkUnpostedItems)
            {
                // A true result means the user pressed Cancel, and no report form is created.
                if (CheckUnpostedFromModulesHandler())
                    return;
            }

            // When customInfo is null, the report is built with the two-argument constructor;
            // otherwise the custom information is passed as a third argument.
            GLCustomReportInfo customInfo = utils.GetGLCustomReportXmlInfo(1);

            //8. Call Comparative Report Routine
            frmReportPLComparativeNew frmR = null;
            if (customInfo == null)
                frmR = new frmReportPLComparativeNew(userOptions, chartOfAccountFlag);
            else
                frmR = new frmReportPLComparativeNew(userOptions, chartOfAccountFlag, customInfo);

        }

        /// <summary>
        /// Checks for Unposted Entries from the Three Modules and Display to the user if it found.
        /// </summary>
        /// <returns>true if the user does not want to proceed with unposted items, otherwise false</returns>
        private bool CheckUnpostedFromModulesHandler()
        {

            int apUnposted = 0;
            int arUnposted = 0;
            int prUnposted = 0;
            string source = string.Empty;

            string prompt = "";

            //Check for any APEntries that are Not Posted to prevent misstatement
            apUnposted = CheckForAPUnpostedEntries();

            //Check for any AREntries that are Not Posted to prevent misstatement
            arUnposted = CheckForARUnpostedEntries();

            //Check for any EntriesPR that are Not Posted to prevent misstatement
            prUnposted = CheckForPRUnpostedEntries();

            // The pairs are checked before the singles, so the else branch is reached only when at
            // most one module has unposted entries, and it sets source at most once.
            if ((apUnposted > 0) && ((arUnposted > 0) && (prUnposted > 0)))
            {
                source = "AP, AR and PAYROLL Entries";
            }
            else if ((apUnposted > 0) && (arUnposted > 0))
            {
                source = "AP and AR Entries";
            }
            else if ((apUnposted > 0) && (prUnposted > 0))
            {
                source = "AP and PAYROLL Entries";
            }
            else if ((arUnposted > 0) && (prUnposted > 0))
            {
                source = "AR and PAYROLL Entries";
            }
            else
            {
                // Example: AP 3, AR 0 and PR 2 are caught by the earlier pair test and give "AP
                // and PAYROLL Entries"; AR 4 alone ends here and gives "AR Entries".
                if (apUnposted > 0)
                {
                    source = "AP Entries";
                }

                if (arUnposted > 0)
                {
                    source = "AR Entries";
                }

                if (prUnposted > 0)
                {
                    source = "PAYROLL Entries";
                }
            }

            //Display Entries
            if (source != string.Empty)
            {
                // With no unposted entries, source stays empty and no prompt is shown.
                prompt = " Unposted entries found in " + source + ". Do you wish to proceed?";
                DialogResult result = MessageBox.Show(prompt, "Unposted Entries", MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
                // Only Cancel stops the report; OK continues, even with unposted entries present.
                if (result == DialogResult.Cancel)
                {
                    return true; //User does not want to proceed
                }
            }

            return false; //No unposted entries found or User proceeds with unposted entries.
        }

        /// <summary>
        /// Check for unposted entries from the AP Module.
        /// </summary>
        /// <returns>number of unposted entries</returns>
        private int CheckForAPUnpostedEntries()
        {
            // Each count comes from GLController; any value above zero counts as unposted entries
            // for that module.
            return glc.APEntriesNotPostedToGL();
        }

        /// <summary>
        /// Check for unposted entries from the AR Module.
        /// </summary>
        /// <returns>number of unposted entries</returns>
        private int CheckForARUnpostedEntries()
        {
            return glc.AREntriesNotPostedToGL();
        }

        /// <summary>
        /// Check for unposted entries from the PR Module.
        /// </summary>
        /// <returns>number of unposted entries</returns>
        private int CheckForPRUnpostedEntries()
        {
            return glc.PREntriesNotPostedToGL();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closes the dialog without building any options.
            Close();
        }

        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            // The whole list is rebuilt on every click, and initCmbDept resets the selection to
            // ALL, so a department picked earlier is lost when the combo is clicked again.
            initCmbDept();
        }
        #endregion CONTROL EVENT HANDLERS

        #region SYSTEM GENERATED METHODS

        /// <summary>
        /// Disposes the designer container, when one exists, before the base form releases its own
        /// resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout code: it creates the controls and connects the date, combo and button
        /// events handled above. The fixed date values it sets are cleared again by
        /// initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPLComparativeReportOptionsNew));
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrintCoverSheet = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintDisclaimerLetter = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxTwoYearsEarlier = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblDept = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbDept
            // 
            this.cmbDept.AddItemSeparator = ';';
            this.cmbDept.AutoCompletion = true;
            this.cmbDept.AutoSize = false;
            this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbDept.Caption = "";
            this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbDept.ColumnHeaders = false;
            this.cmbDept.ContentHeight = 16;
            this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(229, 122);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(121, 20);
            this.cmbDept.TabIndex = 147;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.MouseClick += new System.Windows.Forms.MouseEventHandler(this.cmbDept_MouseClick);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(282, 296);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 153;
            this.btnClose.Text = "Cancel";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(166, 296);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 152;
            this.btnOk.Text = "&Ok";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrintCoverSheet
            // 
            this.chkBoxPrintCoverSheet.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintCoverSheet.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintCoverSheet.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintCoverSheet.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintCoverSheet.Location = new System.Drawing.Point(70, 155);
            this.chkBoxPrintCoverSheet.Name = "chkBoxPrintCoverSheet";
            this.chkBoxPrintCoverSheet.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintCoverSheet.Size = new System.Drawing.Size(178, 24);
            this.chkBoxPrintCoverSheet.TabIndex = 149;
            this.chkBoxPrintCoverSheet.Text = "Print Cover Sheet";
            this.chkBoxPrintCoverSheet.UseVisualStyleBackColor = true;
            this.chkBoxPrintCoverSheet.Value = null;
            this.chkBoxPrintCoverSheet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintDisclaimerLetter
            // 
            this.chkBoxPrintDisclaimerLetter.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintDisclaimerLetter.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintDisclaimerLetter.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintDisclaimerLetter.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintDisclaimerLetter.Location = new System.Drawing.Point(70, 186);
            this.chkBoxPrintDisclaimerLetter.Name = "chkBoxPrintDisclaimerLetter";
            this.chkBoxPrintDisclaimerLetter.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintDisclaimerLetter.Size = new System.Drawing.Size(212, 24);
            this.chkBoxPrintDisclaimerLetter.TabIndex = 150;
            this.chkBoxPrintDisclaimerLetter.Text = "Print Lower Disclamer Letter";
            this.chkBoxPrintDisclaimerLetter.UseVisualStyleBackColor = true;
            this.chkBoxPrintDisclaimerLetter.Value = null;
            this.chkBoxPrintDisclaimerLetter.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxTwoYearsEarlier
            // 
            this.chkBoxTwoYearsEarlier.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxTwoYearsEarlier.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxTwoYearsEarlier.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxTwoYearsEarlier.ForeColor = System.Drawing.Color.Black;
            this.chkBoxTwoYearsEarlier.Location = new System.Drawing.Point(70, 217);
            this.chkBoxTwoYearsEarlier.Name = "chkBoxTwoYearsEarlier";
            this.chkBoxTwoYearsEarlier.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxTwoYearsEarlier.Size = new System.Drawing.Size(180, 24);
            this.chkBoxTwoYearsEarlier.TabIndex = 151;
            this.chkBoxTwoYearsEarlier.Text = "Fiscal 2 Years Earlier";
            this.chkBoxTwoYearsEarlier.UseVisualStyleBackColor = true;
            this.chkBoxTwoYearsEarlier.Value = null;
            this.chkBoxTwoYearsEarlier.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateEnding.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.CaretAtStart;
            this.dateEnding.Location = new System.Drawing.Point(229, 92);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(124, 20);
            this.dateEnding.TabIndex = 146;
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
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.dateStarting.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.Location = new System.Drawing.Point(229, 64);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(124, 20);
            this.dateStarting.TabIndex = 145;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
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
            this.lblReportOptions.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(51, 26);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 157;
            this.lblReportOptions.Text = "Report Options:";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(65, 62);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(159, 24);
            this.lblStartingDate.TabIndex = 156;
            this.lblStartingDate.Text = "Starting Date:";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(66, 90);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(158, 24);
            this.lblEndingDate.TabIndex = 155;
            this.lblEndingDate.Text = "Ending Date:";
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(38, 36);
            this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(353, 243);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 154;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // lblDept
            // 
            this.lblDept.BackColor = System.Drawing.Color.Transparent;
            this.lblDept.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDept.Location = new System.Drawing.Point(67, 121);
            this.lblDept.Name = "lblDept";
            this.lblDept.Size = new System.Drawing.Size(158, 24);
            this.lblDept.TabIndex = 158;
            this.lblDept.Text = "Department:";
            // 
            // frmPLComparativeReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(431, 357);
            this.Controls.Add(this.lblDept);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrintCoverSheet);
            this.Controls.Add(this.chkBoxPrintDisclaimerLetter);
            this.Controls.Add(this.chkBoxTwoYearsEarlier);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmPLComparativeReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Departmental Comparative Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion SYSTEM GENERATED METHODS
    }
}
