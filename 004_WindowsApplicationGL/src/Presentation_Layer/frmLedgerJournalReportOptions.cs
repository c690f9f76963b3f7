/*
 * A dialog collects a date range, a journal, an optional department and an extra-description flag
 * for the ledger journal report, checks them, and passes them on as a ReportOptions. The
 * constructor loads lookup lists once through a single GLController and binds the journal and
 * department combos to them. While the user types, pressing Enter or closing a drop-down moves
 * focus on with a simulated Tab. Starting-date entry also fills the ending date with the last day
 * of that month. OK runs a setup check, then date, journal and department checks, then builds the
 * options, calls AlneRel's year-end step with the end date, and creates the report form with those
 * options.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Text;
using C1.Win.C1List;
using WindowsApplication_GL.Business_Layer;
using System.Windows.Forms;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmLedgerJournalReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Every list load, refresh and the retained-earnings setup check in this form goes through
        /// this one controller instance.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Chart of accounts. Filled in initData and read only by cmbVendorCodeHandler.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Journal list. initCmbJournal reloads it on every call, so lookups always see the most
        /// recent load.
        /// </summary>
        private List<JournalTable> journals;
        /// <summary>
        /// Departments with the first "ROA" entry already removed. Its Count decides whether the
        /// department combo is enabled and whether department checks run.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// Year-end close record. Its date is compared against the report end date in yearEndClose.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// Setup record. Its businessYearEnd text picks the branch in yearEndClose.
        /// </summary>
        private GLSetupTable glSetup;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1List.C1Combo cmbJournal;
        private System.Windows.Forms.Label lblJournalID;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblDeptID;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintExtraDescription;

        public frmLedgerJournalReportOptions()
        {
       
            // Order matters here: the controls must exist before initFormControllers writes to
            // them, and initData must fill depts before initFormControllers tests depts.Count.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        /// <summary>
        /// Loads every lookup list and setup record from the controller into the fields that the
        /// validation and option-building methods read later.
        /// </summary>
        private void initData()
        {
            //display combo of chart of accounts + description
            //and populate with the list associated
            coas = glc.populateChartOfAccounts();

            //Department initialization
            depts = glc.populateMainDepartments();
            // The same filter runs again in initCmbDept, because that method reloads the list.
            depts = deptSpecialCase(depts); //#ERP-413

            //Journal initialization
            journals = glc.populateJournal();

            //General Ledger YearEndClose initialization
            glYearEndClose = glc.populateGLYearEndClose();

            //General Ledger Setup initialization
            glSetup = glc.populateGLSetup();
        }

        /// <summary>
        /// Clears both dates, which overrides the values set in the designer, so the user must
        /// enter them. Then it binds the journal combo and, only when departments exist, the
        /// department combo.
        /// </summary>
        private void initFormControllers()
        {
            //default value for dateStarting
            dateStarting.Value = Convert.DBNull;

            //default value for dateEnding
            dateEnding.Value = Convert.DBNull;

            //initialize combo for journals
            initCmbJournal();

            // With no departments the combo is left unbound and disabled, so its text stays empty
            // and every later department lookup finds nothing.
            if (depts.Count == 0)
            {
                cmbDept.Enabled = false;
            }else
            {
                //initialize combo for departments
                initCmbDept();
            }
        }

        /// <summary>
        /// Reloads departments, binds them, hides the audit-date columns, and sizes the drop-down
        /// from the measured text. The internal id is the value, and the departmentID code is what
        /// the user sees and types.
        /// </summary>
        private void initCmbDept()
        {
            //updating the department list
            depts = glc.populateMainDepartments();

            //#ERP-413
            depts = deptSpecialCase(depts);
            
            //associating data source
            cmbDept.DataSource = depts;

            //display collumns
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            // Justifies the name column so it fills the width computed below.
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = AlignHorzEnum.Justify;
            // Lookups elsewhere match on the displayed departmentID text, not on this value.
            cmbDept.ValueMember = "id"; //id is internal purposes
            cmbDept.DisplayMember = "departmentID";

            //useful: to suppress column headers
            cmbDept.ColumnHeaders = false;
            // Stretches the last visible column to fill any leftover drop-down width.
            cmbDept.ExtendRightColumn = true;

            //getting width of each column
            int cmbDeptWidthCol1 = getDropDownWidthCol1(cmbDept, "departmentID");
            // The second width includes the vertical scrollbar, so the name column stays fully
            // visible when the list scrolls.
            int cmbDeptWidthCol2 = getDropDownWidthCol2(cmbDept, "departmentName");

            //setting width of each column
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = cmbDeptWidthCol1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = cmbDeptWidthCol2;

            // The drop-down is exactly as wide as the two measured columns together.
            cmbDept.DropDownWidth = cmbDeptWidthCol1 + cmbDeptWidthCol2;
        }

        //#ERP-413
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns the first match or -1, so at most one "ROA" row is removed per
            // call. The list passed in is changed in place, and that same list is returned.
            int numRowRoa = departments.FindIndex(x => x.departmentID == "ROA");

            if (numRowRoa != -1)
                departments.RemoveAt(numRowRoa);

            return departments;
        }

        //#ERP-574
        private bool yearEndClose(ReportOptions userOptions)
        {
            //current year
            int currentYear = DateTime.Today.Year;

            //Dec. year end close scenario
            if (glSetup.businessYearEnd == "December")
            {
                //current year is activated
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    // December branch, reached only when the end date falls in the current year.
                    // It returns true when the close year equals the end year or the year before
                    // it. Example: end 2014-05-10 with close year 2013 gives true; close year 2012
                    // gives false. An end date in any other year skips this block and returns true
                    // at the bottom.
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year || //current year is equal to the close year date
                        (userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year)//current year minus 1 is equal to the close year date
                        return true;
                    else //otherwise, user views all years
                        return false;
                }
            }
            else //non-Dec. year end close scenario
            {
                //getting end of month
                DateTime date = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month,
                DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month)); 

                // Non-December branch. The end date is moved to its month end, then back one year,
                // and compared with the close date. Example: end 2014-03-10 becomes 2014-03-31,
                // then 2013-03-31. Against a close of 2013-06-30 this gives a negative result, so
                // the method returns true. Against a close of 2012-12-31 it gives a positive
                // result, so it returns false.
                int retValue = DateTime.Compare(date.AddYears(-1), glYearEndClose.date.Value);

                // A result of 0, meaning the same day, also returns false.
                if (retValue >= 0) //last date is either greater than or equal to close year
                    return false; 
            }

            return true;
        }

        /*#############(BEGIN) LIST OF FUNCTIONS FOR SETTING THE JOURNAL COMBO#############*/
        private void initCmbJournal()
        {
            // Reloaded on every call, including each Enter press in the combo, so journals added
            // elsewhere appear without reopening the form.
            journals = glc.populateJournal();//update the list

            //associating data source
            cmbJournal.DataSource = journals;

            //display collumns
            cmbJournal.Splits[0].DisplayColumns["id"].Visible = false;
            // The journalID is the bound value. Validation, however, matches on the displayed
            // journalName.
            cmbJournal.ValueMember = "journalID"; //id is internal purposes
            cmbJournal.DisplayMember = "journalName";

            //useful: to suppress column headers
            cmbJournal.ColumnHeaders = false;
            cmbJournal.ExtendRightColumn = true;

            //getting width of each column
            int cmbJournalWidthCol1 = getDropDownWidthCol1(cmbJournal, "journalName");
            // Both widths are measured on the journalName column. The second adds the scrollbar
            // width.
            int cmbJournalWidthCol2 = getDropDownWidthCol2(cmbJournal, "journalName");

            //setting width of each column
            cmbJournal.Splits[0].DisplayColumns["journalName"].Width = cmbJournalWidthCol1;
            // This second assignment overwrites the width set on the line above, so the column
            // ends up with the scrollbar-inclusive width.
            cmbJournal.Splits[0].DisplayColumns["journalName"].Width = cmbJournalWidthCol2;

            cmbJournal.DropDownWidth = cmbJournalWidthCol1 + cmbJournalWidthCol2;
        }

        /// <summary>
        /// Measures each row's text in the given column with the combo's font and returns the
        /// widest value, with a floor of 20 pixels. Example: rows measuring 35 and 60 give 60. An
        /// empty list gives 20.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string txt = string.Empty;

            //sets a width of 20px
            int longestWidth = 20;

            int txtWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string str = cmb.GetItemText(i, colName);
                txtWidth = TextRenderer.MeasureText(str, cmb.Font).Width;

                if (txtWidth > longestWidth)
                {
                    longestWidth = txtWidth;
                }
            }

            //returns the width of the longest string
            return longestWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system scrollbar width. Example: a
        /// widest row of 60 with a 17-pixel scrollbar gives 77. An empty list gives 20 plus the
        /// scrollbar width.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string txt = string.Empty;
            int longestWidth = 20; //sets a width of 20px
            int txtWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string str = cmb.GetItemText(i, colName);
                txtWidth = TextRenderer.MeasureText(str, cmb.Font).Width;

                if (txtWidth > longestWidth)
                {
                    longestWidth = txtWidth;
                }
            }
            //returns the width of the longest string + the width of the vertical scrollbar.
            return longestWidth + SystemInformation.VerticalScrollBarWidth;
        }

        private bool journalEntryFound(String journalEntry)
        {
            // Empty text passes, so leaving the journal blank is accepted by
            // verifyFormEntryInvalid.
            if (journalEntry.Equals(string.Empty))
                return true;
            else
            {
                // Exact, case-sensitive comparison against journal names in the last loaded list.
                JournalTable j = journals.Find(x => x.journalName == journalEntry);
                if (j == null)
                    return false;
                else
                    return true;
            }
        }
        /*#############(END) LIST OF FUNCTIONS FOR SETTING THE JOURNAL COMBO#############*/

        /*#############(BEGIN) LIST OF FUNCTIONS BEING CALLED BY UTILITIES#############*/
        // (BEGIN) setEndOfMonthDate function
        //#ERP-635
        private void setEndOfMonthDate()
        {
            // Convert.ToDateTime parses the text with the current culture. The ending date is then
            // set to the last day of that month. Example: 2014-02-10 gives 2014-02-28, and
            // 2016-02-03 gives 2016-02-29.
            if (dateStarting.Text != string.Empty) 
            {
                DateTime autoStarting = Convert.ToDateTime(dateStarting.Text);
                int autoDaysInMonth = DateTime.DaysInMonth(autoStarting.Year, autoStarting.Month);
                DateTime autoEnding = new DateTime(autoStarting.Year, autoStarting.Month, autoDaysInMonth);
                dateEnding.Value = autoEnding;
            } 
            else
            {
                // With no starting date, focus stays on that field instead of guessing an ending
                // date.
                dateStarting.Focus();
            }
        }
        // (END) setEndOfMonthDate function

        // (BEGIN) convertToDateTime function
        private DateTime convertToDateTime(C1DateEdit date)
        {
            // Keeps only year, month and day, dropping the time part. The starting editor uses a
            // date-and-time format, so this matters there. Example: 2014-03-05 14:30 becomes
            // 2014-03-05 00:00. Callers reach this only after the fields were checked for empty
            // text.
            int year = 0;
            int month = 0;
            int day = 0;

            year = Convert.ToDateTime(date.Value).Year;
            month = Convert.ToDateTime(date.Value).Month;
            day = Convert.ToDateTime(date.Value).Day;

            return new DateTime(year, month, day);
        }
        // (END) convertToDateTime function

        // (BEGIN) isTheDateInvalid function
        private bool isTheDateInvalid()
        {
            // Checks run in a fixed order and stop at the first failure: empty start, empty end,
            // then start later than end. Each failure shows a message and moves focus to the field
            // that should be corrected. A true result means invalid.
            if (dateStarting.Text == "")
            {
                MessageBox.Show("The \"Starting Date\" field is empty."
                     + Environment.NewLine +
                     "Please fill the appropriated year, month and day.",
                     "General Ledger Report",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Hand);

                dateStarting.Focus();
                return true;
            }
            else if (dateEnding.Text == "")
            {
                MessageBox.Show("The \"Ending Date\" field is empty."
                     + Environment.NewLine +
                     "Please fill the appropriated year, month and day.",
                     "General Ledger Report",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Hand);

                dateEnding.Focus();
                return true;
            }
            //This function doesn't validate the correct format of the date's format
            else
            {
                // The time parts are stripped first, so equal calendar days give 0 and pass.
                int isDateOK = DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));
                if (isDateOK > 0) //#ERP-420
                {
                    MessageBox.Show(
                    "The input range is incorrect: the starting date cannot be greater than the ending date." +
                    Environment.NewLine + "Please verify the input date range.",
                     "Profit & Loss Report",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Hand);
                    dateEnding.Focus();
                    return true;
                    //(END) #ERP-420
                }
                else
                {
                    return false;
                }
            }
        }
        // (END) isTheDateInvalid function

        // (BEGIN) isJournalEntryEmpty function
        private bool isJournalEntryEmpty()
        {
            // True only for exactly empty text. A space counts as not empty.
            if (cmbJournal.Text == string.Empty)
                return true;
            else
                return false;
        }
        // (END) isJournalEntryEmpty function

        private bool verifyFormEntryInvalid()
        {
            //first of all, we verify if the date is correct
            if (isTheDateInvalid()) //if true means that found an error
            {
                // The date check has already shown its own message and set focus, so nothing more
                // is done here.
                return true;
            }
            else if (!journalEntryFound(cmbJournal.Text)) //#ERP-418
            {
                // Reached only with valid dates and a non-empty journal name that is not in the
                // list.
                MessageBox.Show(
                "The journal ID was not found."
                + Environment.NewLine + "Please verify the journal ID that was typed.",
                "Profit & Loss Report",
                MessageBoxButtons.OK,
                MessageBoxIcon.Hand);
                cmbJournal.Focus();
                return true;
            }          

            return false;
        }

        /*#############(END) LIST OF FUNCTIONS BEING CALLED BY UTILITIES#############*/

        /*#############(BEGIN) IN-FORM EVENTS#############*/
        private void colorBackground_Enter(Object sender, EventArgs e) //generic color enter handler
        {
            // A shared Enter handler for the date editors and combos. It highlights the focused
            // field. For a C1Combo the editor area is recoloured, since that is where the text is
            // typed.
            if (sender is C1DateEdit)
            {
                //Changing the Background Color for Selection Criteria:
                //way to change C1DateEdit data type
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
        /// Undoes colorBackground_Enter by setting the same property back to white for each control
        /// type.
        /// </summary>
        private void colorBackground_Leave(Object sender, EventArgs e) //generic color leave handler
        {
            if (sender is C1DateEdit)
            {
                //Changing the Background Color for Selection Criteria:
                //way to change C1DateEdit data type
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

        /// <summary>
        /// Picking a start date from the calendar fills the end date at once and then moves focus
        /// on.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            setEndOfMonthDate();
            SendKeys.Send("{TAB}");
        }

        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {

            // Enter fills the end date and tabs on. Handled stops the control from processing the
            // Enter key itself.
            if (e.KeyChar == (char)Keys.Enter)
            {
                setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Closing the ending-date calendar only moves focus on. It does not change the starting
        /// date.
        /// </summary>
        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Builds the options from the current control values. It must run only after validation,
        /// because it converts both dates without checking them. specialCase is set only when the
        /// box is ticked and otherwise keeps the ReportOptions default.
        /// </summary>
        private ReportOptions getTheOptionsChosen()
        {
            ReportOptions userOptions = new ReportOptions(); //#ERP-571

                userOptions.startDate = convertToDateTime(dateStarting);
                userOptions.endDate = convertToDateTime(dateEnding);
                userOptions.optionsChosen = cmbJournal.Text;
                
                // #ERP-508: special case for Poland (SPECIAL CASES SHOULD BE AVOIDED - 
                // IN GENERAL TERMS, IF IS WORKING, DO NOT TOUCH ANYMORE)
                if (chkBoxPrintExtraDescription.Checked)
                {
                    userOptions.specialCase = true;
                }

                //#ERP-383
                MainDepartmentsTable department = depts.Find(x => x.departmentID == cmbDept.Text);
                // A department found with a non-zero id sets idDept. One with id 0 sets the
                // departmentId code instead. Text that matches no department leaves both fields
                // untouched.
                if (department != null)
                {
                    if (department.id != 0)
                        userOptions.idDept = department.id;
                    else
                        userOptions.departmentId = department.departmentID; //for preselecting department in program main
                }
                //(END) #ERP-383

                return userOptions;
        }

        /// <summary>
        /// Checks run in order and stop at the first failure: retained-earnings setup, then dates
        /// and journal, then department. Only when all pass are the options built and the report
        /// form created.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {

            // This is checked before any field, so an unset setup blocks the report even when the
            // inputs are valid.
            if (glc.glRoaEmpty()) //#ERP-705 - another 'user-friendly' error message
            {
                MessageBox.Show("General Ledger Setup table has not been set yet."
                    + Environment.NewLine +
                    "Please use the \"General Ledger Setup\" function and select the "
                    + Environment.NewLine + "retained earning account before printing this report.",
                    "Wizard",
                    MessageBoxButtons.OK, 
                    MessageBoxIcon.Hand);
            }
            else
            {
                // (BEGIN) verifyFormEntryInvalid function
                if (verifyFormEntryInvalid())
                    return;
                // (END) verifyFormEntryInvalid function

                //#ERP-375
                if (depts.Count > 0)
                {
                    // The department check is skipped when the combo text is empty, so a blank
                    // department is allowed. Text that is not empty must match an existing
                    // departmentID exactly.
                    if (cmbDept.Text != string.Empty) //if "empty" was typed, "All" will be the option chosen
                    {
                        MainDepartmentsTable department= depts.Find(x => x.departmentID == cmbDept.Text); //for preselecting department
                        if (department == null)
                        {
                            MessageBox.Show("The input range is incorrect: " +
                                    Environment.NewLine + "the department does not exist.",
                                    "Profit & Loss Report",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Hand);

                            cmbDept.Focus();
                            return;
                        }
                    }
                }
                //(END) #ERP-375

                ReportOptions userOptions = new ReportOptions();

                //get the options selected by the user
                userOptions = getTheOptionsChosen();

                //#ERP-383
                if (depts.Count > 0)
                {
                    // This repeats the idDept assignment already made in getTheOptionsChosen for a
                    // department with a non-zero id.
                    MainDepartmentsTable v = depts.Find(x => x.departmentID == cmbDept.Text); //for preselecting department
                    if (v != null)
                    {
                        if (v.id != 0)
                            userOptions.idDept = v.id;
                    }
                }
                //(END) #ERP-383

                AlneRel amu = new AlneRel();
                // Runs AlneRel's year-end step with the validated end date before the report form
                // is created.
                amu.yearEndClose(userOptions.endDate.Value);//#ERP-571

            
                // The report form receives the fully built options.
                frmReportLedgerJournal reportLedgerJournal = new frmReportLedgerJournal(userOptions);
            }
        }

        private void cmbVendorCodeHandler()
        {
            ChartOfAccountsTable a = null;

            // float.Parse throws on text that is not numeric. Accounts are matched by numeric
            // value, so "1010" and "1010.0" find the same account.
            a = coas.Find(x => x.accountNumber == float.Parse(cmbJournal.Text));
            if (a != null)
            {
                // Rewrites the text in the account number's own string format.
                cmbJournal.Text = a.accountNumber.ToString();
            }
            else
            {
                MessageBox.Show("The input range is incorrect: the Account number doesn't exist." +
                   Environment.NewLine + "Please verify the input account number.",
                   "Profit & Loss Report",
                   MessageBoxButtons.OK,
                   MessageBoxIcon.Hand);

                cmbJournal.Text = string.Empty;
                cmbJournal.Focus();
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void cmbJournal_KeyPress(object sender, KeyPressEventArgs e)
        {

            // Enter refreshes the journal list first. If the list has entries, an empty field
            // opens the drop-down and a typed name is checked. A Tab is sent in every case.
            if (e.KeyChar == (char)Keys.Enter)
            {
                initCmbJournal();//refresh the list
                // With no journals loaded, neither the drop-down nor the name check runs.
                if (journals.Count != 0) //#ERP-579
                {
                    if (cmbJournal.Text == "") //empty field
                        cmbJournal.OpenCombo();
                    else
                       cmbJournalHandler();
                }
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void cmbJournalHandler()
        {
            JournalTable j = null;

            // Exact match on the name. A hit rewrites the text with the stored name. A miss shows
            // a message and clears the field.
            j = journals.Find(x => x.journalName == cmbJournal.Text);
            if (j != null)
            {
                cmbJournal.Text = j.journalName;
            }
            else
            {
                MessageBox.Show("The input range is incorrect: the ledger journal doesn't exist." +
                   Environment.NewLine + "Please verify the input ledger journal.",
                   "Profit & Loss Report",
                   MessageBoxButtons.OK,
                   MessageBoxIcon.Hand);

                cmbJournal.Text = string.Empty;
                cmbJournal.Focus();
            }
        }

        /// <summary>
        /// A committed selection from the drop-down moves focus on. Selections need no lookup
        /// because they come from the bound list.
        /// </summary>
        private void cmbJournal_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        /*#############(END) IN-FORM EVENTS#############*/

        /*######BEGIN: preselecting a department from AlneRel######*/
        private bool deptEntryFound(string dept)
        {
            // Empty text counts as found, which matches the blank department that btnOk_Click
            // allows.
            if (dept.Equals(string.Empty))
                 return true;
            MainDepartmentsTable d = depts.Find(x => x.departmentID == dept);
            if (d == null)
                return false;
            else
                return true;
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                // Enter is marked handled before the check, so the combo never processes it. Focus
                // moves on only when the department exists.
                e.Handled = true;
                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("The department ID was not found." + Environment.NewLine + "Please verify the department ID that was typed.",
                    "Wizard",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Hand);
                    cmbDept.Focus();
                }
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }
        /*######END: preselecting a department from AlneRel######*/

        protected override void Dispose(bool disposing)
        {
            // Standard dispose pattern: the designer's components container is released only on an
            // explicit dispose, and the base form is always disposed.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer-built layout and event wiring. The Enter, Leave, KeyPress, DropDownClosed and
        /// SelectionChangeCommitted handlers above are attached here. The date values set here are
        /// cleared by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmLedgerJournalReportOptions));
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.cmbJournal = new C1.Win.C1List.C1Combo();
            this.lblJournalID = new System.Windows.Forms.Label();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblDeptID = new System.Windows.Forms.Label();
            this.chkBoxPrintExtraDescription = new C1.Win.C1Input.C1CheckBox();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournal)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            this.SuspendLayout();
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnClose.Location = new System.Drawing.Point(281, 279);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 159;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnOk.Location = new System.Drawing.Point(159, 279);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 158;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // cmbJournal
            // 
            this.cmbJournal.AddItemSeparator = ';';
            this.cmbJournal.AutoCompletion = true;
            this.cmbJournal.AutoSize = false;
            this.cmbJournal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbJournal.Caption = "";
            this.cmbJournal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbJournal.ColumnHeaders = false;
            this.cmbJournal.ContentHeight = 16;
            this.cmbJournal.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbJournal.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbJournal.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbJournal.EditorBackColor = System.Drawing.Color.White;
            this.cmbJournal.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbJournal.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbJournal.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbJournal.Images"))));
            this.cmbJournal.Location = new System.Drawing.Point(245, 125);
            this.cmbJournal.MatchEntryTimeout = 2000;
            this.cmbJournal.MaxDropDownItems = 10;
            this.cmbJournal.MaxLength = 32767;
            this.cmbJournal.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbJournal.Name = "cmbJournal";
            this.cmbJournal.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbJournal.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbJournal.Size = new System.Drawing.Size(110, 20);
            this.cmbJournal.TabIndex = 156;
            this.cmbJournal.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbJournal.SelectionChangeCommitted += new System.EventHandler(this.cmbJournal_SelectionChangeCommitted);
            this.cmbJournal.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbJournal.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbJournal_KeyPress);
            this.cmbJournal.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbJournal.PropBag = resources.GetString("cmbJournal.PropBag");
            // 
            // lblJournalID
            // 
            this.lblJournalID.BackColor = System.Drawing.Color.Transparent;
            this.lblJournalID.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblJournalID.Location = new System.Drawing.Point(65, 123);
            this.lblJournalID.Name = "lblJournalID";
            this.lblJournalID.Size = new System.Drawing.Size(190, 24);
            this.lblJournalID.TabIndex = 167;
            this.lblJournalID.Text = "Journal ID";
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(245, 92);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 155;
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
            this.dateStarting.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd;
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateShortTime;
            this.dateStarting.Location = new System.Drawing.Point(245, 59);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 154;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(0L);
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
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblReportOptions.Location = new System.Drawing.Point(45, 24);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 166;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblStartingDate.Location = new System.Drawing.Point(65, 57);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 24);
            this.lblStartingDate.TabIndex = 165;
            this.lblStartingDate.Text = "Starting Date";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblEndingDate.Location = new System.Drawing.Point(65, 90);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 24);
            this.lblEndingDate.TabIndex = 164;
            this.lblEndingDate.Text = "Ending Date";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(34, 31);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(357, 232);
            this.inputPanelGeneralLedgerReport.TabIndex = 163;
            this.inputPanelGeneralLedgerReport.TabStop = false;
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
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(245, 158);
            this.cmbDept.MatchEntryTimeout = 2000;
            this.cmbDept.MaxDropDownItems = 10;
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 157;
            this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
            this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
            this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
            // 
            // lblDeptID
            // 
            this.lblDeptID.BackColor = System.Drawing.Color.Transparent;
            this.lblDeptID.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblDeptID.Location = new System.Drawing.Point(65, 156);
            this.lblDeptID.Name = "lblDeptID";
            this.lblDeptID.Size = new System.Drawing.Size(136, 24);
            this.lblDeptID.TabIndex = 169;
            this.lblDeptID.Text = "Department ID";
            // 
            // chkBoxPrintExtraDescription
            // 
            this.chkBoxPrintExtraDescription.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintExtraDescription.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintExtraDescription.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.chkBoxPrintExtraDescription.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintExtraDescription.Location = new System.Drawing.Point(69, 201);
            this.chkBoxPrintExtraDescription.Name = "chkBoxPrintExtraDescription";
            this.chkBoxPrintExtraDescription.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintExtraDescription.Size = new System.Drawing.Size(237, 26);
            this.chkBoxPrintExtraDescription.TabIndex = 170;
            this.chkBoxPrintExtraDescription.Text = "Print Extra Description";
            this.chkBoxPrintExtraDescription.UseVisualStyleBackColor = true;
            this.chkBoxPrintExtraDescription.Value = null;
            this.chkBoxPrintExtraDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // frmLedgerJournalReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(423, 330);
            this.Controls.Add(this.chkBoxPrintExtraDescription);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblDeptID);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.cmbJournal);
            this.Controls.Add(this.lblJournalID);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmLedgerJournalReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Ledger Journal Report";
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournal)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
