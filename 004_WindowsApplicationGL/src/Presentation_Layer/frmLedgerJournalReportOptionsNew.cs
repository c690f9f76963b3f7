/*
 * Collects the options for a general ledger journals report (a date range, an optional journal, a
 * department and an extra-descriptions flag), validates them, and builds a ReportOptions for the
 * report form. The constructor loads the chart of accounts, departments, journals, year-end close
 * and setup data through GLController, then binds the two combos. The department list is held in a
 * field. initCmbDept prepends three pseudo rows to it, ALL, CORP and NC, which btnOk_Click turns
 * into the department ids 0, -2 and -1. Pressing Enter, closing a date drop-down or committing a
 * combo pick sends TAB to move focus to the next control in tab order.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using C1.Win.C1List;
using WELSANOR;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmLedgerJournalReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Data Members

        /// <summary>
        /// Source of every list the form loads. It is created before InitializeComponent and
        /// initData because both initData and the combo setup call it.
        /// </summary>
        private Business_Layer.GLController      glc;
        /// <summary>
        /// Chart of accounts; only cmbVendorCodeHandler searches it, by accountNumber.
        /// </summary>
        private List<ChartOfAccountsTable>       coas             = null;
        private List<JournalTable>               journals         = null;
        /// <summary>
        /// After initCmbDept runs, rows 0 to 2 are the pseudo entries ALL, CORP and NC, so lookups
        /// by departmentID accept them like real departments.
        /// </summary>
        private List<MainDepartmentsTable>       depts            = null;
        /// <summary>
        /// Read only by yearEndClose. Its date must have a value there, or Nullable.Value throws
        /// InvalidOperationException.
        /// </summary>
        private GLYearEndCloseTable              glYearEndClose   = null;
        private GLSetupTable                     glSetup          = null;
        /// <summary>
        /// Designer container; Dispose releases it only when it is not null.
        /// </summary>
        private System.ComponentModel.IContainer components       = null;

        #endregion

        #region Constructor and Initializers

        public frmLedgerJournalReportOptionsNew()
        {
            glc = new GLController();
            // Must run before initFormControllers, which sets values on and binds the controls
            // created here.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        private void initData()
        {
            // The department list is filtered by deptSpecialCase right after loading, so the AUSC
            // row never reaches the count check in initFormControllers.
            coas        = glc.populateChartOfAccounts();
            depts       = glc.populateMainDepartments();
            depts       = deptSpecialCase(depts);

            journals    = glc.populateJournal();
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup        = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            // Clearing both date edits to DBNull replaces the values set in InitializeComponent,
            // so the user starts with empty dates and isTheDateInvalid sees empty Text until dates
            // are entered.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value   = DBNull.Value;
            initCmbJournal();
            
            // With no departments left after filtering, the combo is disabled and depts stays
            // empty, so btnOk_Click skips its department lookup.
            if (depts.Count == 0)
            {
                cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }
        }

        private void initCmbDept()
        {
            MainDepartmentsTable row = null;

            // The list is reloaded and refiltered here instead of reusing initData's copy, so the
            // pseudo rows are always inserted into a fresh list. For example, [AUSC, D1, D2]
            // becomes [D1, D2] and then [ALL, CORP, NC, D1, D2].
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            
            row = new MainDepartmentsTable();
            row.departmentID   = "ALL";
            row.departmentName = "All Departments";
            depts.Insert(0, row);
            
            row = new MainDepartmentsTable();
            row.departmentID   = "CORP";
            row.departmentName = "All Corporate Departments";
            depts.Insert(1, row);
                        
            row = new MainDepartmentsTable();
            row.departmentID   = "NC";
            row.departmentName = "Non Corporate Departments";
            depts.Insert(2, row);

            cmbDept.DataSource = depts;
            // These names must match MainDepartmentsTable property names, because the combo
            // generates its columns from the bound objects.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            
            // Value and display are both departmentID, so the edit box shows the ID, which
            // deptEntryFound and btnOk_Click match against departmentID.
            cmbDept.ValueMember   = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;

            cmbDept.ExtendRightColumn = true;
            // Widths are measured after DataSource is set, because the helpers read ListCount and
            // item text from the bound rows. The drop-down width is the sum of the two, so both
            // columns fit side by side.
            int col1Width  = getDropDownWidthCol1(cmbDept, "departmentID");
            int col2Width  = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width   = col1Width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;
            cmbDept.DropDownWidth  = col1Width + col2Width;
            // Index 0 is the ALL row inserted above, so the form opens with all departments
            // selected.
            cmbDept.SelectedIndex  = 0;
        }

        /// <summary>
        /// Removes only the first row whose departmentID is AUSC (FindIndex stops at the first
        /// hit). It changes the passed list in place and returns that same list.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // remove multiState_USA -- this id should be hard coded always.
            int rowPos = departments.FindIndex(i => i.departmentID == "AUSC");
            if (rowPos != -1)
            {
                departments.RemoveAt(rowPos);
            }
            return departments;
        }

        /// <summary>
        /// Verifies whether the date selected by the user matches the last GL Year End date.
        /// </summary>
        /// <param name="userOptions">Report options chosen by the user.</param>
        /// <returns></returns>
        private bool yearEndClose(ReportOptions userOptions)
        {
            int currentYear = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "Calendar")
            {
                // The calendar rule applies only when the end date falls in the current year. Any
                // other end year skips to the final return true.
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;  // valid period

                    // Example: with the current year Y and an end date in Y, a close dated in Y or
                    // Y-1 passes, while a close in Y-2 fails.
                    if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year)
                        return true;  // valid period
                    else
                        return false; // invalid period.
                }
            }
            else
            {
                // Builds the last day of the end date's month. An end date of the 10th of March
                // gives March 31.
                DateTime temp = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                // If that month end, moved back one year, is on or after the close date, the
                // period is invalid. Example: for March 31 of Y-1 against a close on December 31
                // of Y-1, Compare is negative and the period passes; against a close on January 31
                // of Y-1, Compare is positive and it fails.
                int result = DateTime.Compare(temp.AddYears(-1), glYearEndClose.date.Value);

                if (result >= 0)
                    return false;
            }
            return true;           // valid period
        }

        private void initCmbJournal()
        {
            // Reloaded on every call, including every Enter press in cmbJournal_KeyPress, so name
            // lookups run against current data.
            journals = glc.populateJournal();

            cmbJournal.DataSource = journals;
            cmbJournal.Splits[0].DisplayColumns["id"].Visible = false;
            // The box displays journalName, so cmbJournal.Text holds a name, and journalEntryFound
            // and cmbJournalHandler match on journalName rather than journalID.
            cmbJournal.ValueMember   = "journalID";
            cmbJournal.DisplayMember = "journalName";
            cmbJournal.ColumnHeaders = false;

            cmbJournal.ExtendRightColumn   = true;
            int col1Width  = getDropDownWidthCol1(cmbJournal, "journalID");
            int col2Width  = getDropDownWidthCol2(cmbJournal, "journalName");
            cmbJournal.Splits[0].DisplayColumns["journalID"].Width   = col1Width;
            cmbJournal.Splits[0].DisplayColumns["journalName"].Width = col2Width;
            cmbJournal.DropDownWidth       = col1Width + col2Width;
        }

        /// <summary>
        /// Gets the width of the longest string in a column.
        /// </summary>
        /// <param name="cmb">The combo.</param>
        /// <param name="colName">Name of the col.</param>
        /// <returns></returns>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            // 20 pixels is the floor, so an empty list or very short texts still give a usable
            // column. Each item is measured in the combo's Font.
            int maxWidth = 20;
            int currWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string iText = cmb.GetItemText(i, colName);
                currWidth = TextRenderer.MeasureText(iText, cmb.Font).Width;

                if (currWidth > maxWidth)
                {
                    maxWidth = currWidth;
                }
            }

            return maxWidth;
        }

        /// <summary>
        /// Gets the longest string in a column size.
        /// </summary>
        /// <param name="cmb">The combo.</param>
        /// <param name="colName">Name of the col.</param>
        /// <returns></returns>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int maxWidth = 20;
            int currWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                string iText = cmb.GetItemText(i, colName);
                currWidth = TextRenderer.MeasureText(iText, cmb.Font).Width;

                if (currWidth > maxWidth)
                {
                    maxWidth = currWidth;
                }
            }

            // Same measurement as getDropDownWidthCol1, plus room for the vertical scroll bar in
            // the rightmost column. A longest name of 150 px with a 17 px scroll bar gives 167.
            return maxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Verifies whether the journal entry exist in Journal Table.
        /// </summary>
        /// <param name="journalEntry">String with the Journal Entry, which represent the field journalName in the Journal Table.</param>
        /// <returns></returns>
        private bool journalEntryFound(string journalEntry)
        {
            // Empty text counts as found, which makes the journal optional. Non-empty text must
            // exactly match a journalName, including case.
            if (journalEntry.Equals(string.Empty))
                return true;

            JournalTable result = journals.Find(i => i.journalName == journalEntry);
            if (null == result) // JournalEntry not found
                return false;
            return true; // JournalEntry found
        }

        #endregion

        #region Control event handlers

        /// <summary>
        /// set End Of Month Date.
        /// </summary>     
        private void setEndOfMonthDate()
        {
            if (dateStarting.Text != string.Empty)
            {
                // Parses the displayed text with the current culture, then sets the ending date to
                // the last day of that month. For example, a February start in a leap year gives
                // day 29.
                DateTime dt = Convert.ToDateTime(dateStarting.Text);
                int daysInMonth = DateTime.DaysInMonth(dt.Year, dt.Month);
                DateTime newDate = new DateTime(dt.Year, dt.Month, daysInMonth);
                dateEnding.Value = newDate;
            }
            else
            {
                // With no starting date there is nothing to derive from, so focus is sent back to
                // the starting field.
                dateStarting.Focus();
            }
        }

        /// <summary>
        /// Gets the Year from Starting Date and Ending Date and set a new DateTime value for a new DateTime repository variable.
        /// </summary>
        /// <param name="date">Starting Date or Ending Date.</param>
        /// <returns>New DateTime value.</returns>
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            int year  = 0;
            int month = 0;
            int day   = 0;

            // The cast needs a DateTime Value; a DBNull value throws InvalidCastException. Callers
            // therefore check for empty Text first. Rebuilding from year, month and day drops any
            // time of day, which dateStarting's ShortDateShortTime format can carry.
            year  = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day   = ((DateTime)date.Value).Day;
            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Check if the dates are empty or the starting date is later than the ending date.
        /// </summary>
        /// <returns>True if the date is wrong. False if the date is correct.</returns>
        private bool isTheDateInvalid()
        {
            // The empty checks must come before convertToDateTime, which cannot handle an empty
            // value.
            if (dateStarting.Text == "")
            {
                MessageBox.Show("The starting date cannot be empty.", "Date entry error.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateStarting.Focus();
                return true;
            }
            else if (dateEnding.Text == "")
            {
                MessageBox.Show("The ending date cannot be empty.", "Date entry error.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return true;
            }

            // Compares dates without time of day. Equal dates give 0 and pass, so a one-day range
            // is allowed.
            int result = DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding));
            if (result > 0)
            {
                MessageBox.Show("The starting date is latter than the ending date.\r\n Please enter the correct dates.", "Date entry error.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return true;
            }
        return false;
        }

        /// <summary>
        /// Verifies whether the user choice for Option entry is empty.
        /// </summary>
        /// <returns>True if user choice for Option entry is empty.</returns>
        private bool isJournalEntryEmpty()
        {
            if (cmbJournal.Text == string.Empty)
                return true;
            return false;
        }

        /// <summary>
        /// Verifies whether the form entry is correct.<br />
        /// It verifies the StartingDate, EndingDate, OptionChosen, etc.
        /// </summary>
        private bool verifyFormEntryInvalid()
        {
            // Checks run in order, and the first failure returns after showing its message, so the
            // user sees one error at a time.
            if (isTheDateInvalid())
            {
                return true;
            }
            else if (!journalEntryFound(cmbJournal.Text))
            {
                MessageBox.Show("The journal code entered does not exist!", "Report validation.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbJournal.Focus();
                return true;
            }
            return false;
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Wired to the Enter event of both combos and both date edits. C1Combo colors its edit
            // area through EditorBackColor rather than BackColor.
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

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Restores White, the same EditorBackColor the designer gives the combos.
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

        #region DateEdit Controllers
        


        /// <summary>
        /// Sets the ending date to the end of the starting month when the drop down calendar closes,
        /// then moves to the next control.
        /// </summary>
        private void dateStarting_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            // Fills the ending date from the chosen start, then the TAB moves focus on to
            // dateEnding, which is next in tab order.
            setEndOfMonthDate();
            SendKeys.Send("{TAB}");
        }

        /// <summary>
        /// Sets the ending date and moves to the next control when the user presses Enter.
        /// </summary>
        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Character 13 is the Enter key. Setting Handled stops the control from processing the
            // key itself after the date is filled and TAB is sent.
            if (e.KeyChar == (Char)13)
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

        /// <summary>
        /// Moves to the next control when the user presses Enter.
        /// </summary>
        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)13)
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }
        #endregion

        #region Button controllers
        /// <summary>
        /// Called only after verifyFormEntryInvalid passes, because convertToDateTime needs both
        /// dates to have values.
        /// </summary>
        private Business_Layer.ReportOptions getTheOptionsChosen()
        {
            Business_Layer.ReportOptions reportOptions = new Business_Layer.ReportOptions();
            reportOptions.startDate = convertToDateTime(dateStarting);
            reportOptions.endDate = convertToDateTime(dateEnding);
            // Holds the journal name as displayed, which is empty when no journal was chosen.
            reportOptions.optionsChosen = cmbJournal.Text;

            // specialCase is only ever set to true here. When the box is unchecked, ReportOptions
            // keeps its own default.
            if (chkBoxPrintExtraDescription.Checked == true)
            {
                reportOptions.specialCase = true;

            }
            return reportOptions;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // The ROA check runs before any form validation. When it reports empty, only the
            // message is shown and nothing else happens.
            if (glc.glRoaEmpty() == true)
            {
                MessageBox.Show("A ROA should exist for Month End/Year End reports that are being done by departments. Could not find ROA for "
                    + "the current period, please setup ROA and try again. For further questions or concerns, please contact the CONTOSO"
                    + "accounting department. ", "ROA Does not Exist", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                if (verifyFormEntryInvalid()) return;
                if (depts.Count > 0)
                {
                    // depts includes the ALL, CORP and NC rows, so those texts pass this lookup.
                    // Empty text skips it and later maps to idDept 0.
                    if (cmbDept.Text != string.Empty)
                    {
                        MainDepartmentsTable deptTable = depts.Find(i => i.departmentID == cmbDept.Text);

                        if (deptTable == null)
                        {
                            MessageBox.Show("The department doesnt exist.", "Report Validation", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            cmbDept.Focus();

                            return;
                        }
                    }
                }

                Business_Layer.ReportOptions userOptions = new Business_Layer.ReportOptions();
                userOptions = getTheOptionsChosen();

                // Pseudo entries map to sentinel ids: ALL or empty gives 0, CORP gives -2 and NC
                // gives -1. Any other text uses the matched department's id.
                if (cmbDept.Text == "ALL" || cmbDept.Text == string.Empty)
                {
                    userOptions.idDept = 0;
                }
                else if (cmbDept.Text == "CORP")
                {
                    userOptions.idDept = -2;
                }
                else if (cmbDept.Text == "NC")
                {
                    userOptions.idDept = -1;
                }
                else
                {
                    MainDepartmentsTable localDept2 = null;
                    localDept2 = depts.Find(i => i.departmentID == cmbDept.Text);
                    // If the lookup misses, idDept keeps the default that ReportOptions gives it.
                    if (localDept2 != null)
                    {
                        userOptions.idDept = localDept2.id;
                    }
                }

                AlneRel amu = new AlneRel();
                // getTheOptionsChosen always assigns endDate, so endDate.Value does not throw
                // here.
                amu.yearEndClose(userOptions.endDate.Value);

                // The report form receives the full option set: dates, journal name, department id
                // and the extra-description flag.
                frmReportLedgerJournalNew frmReportLedger = new frmReportLedgerJournalNew(userOptions);
            }
        }

        private void cmbVendorCodeHandler()
        {
            ChartOfAccountsTable coaTable = null;
            // float.Parse needs cmbJournal.Text to be numeric in the current culture. Empty or
            // non-numeric text throws FormatException before the search runs.
            coaTable = coas.Find(i => i.accountNumber == float.Parse(this.cmbJournal.Text));
            if (coaTable != null)
            {
                cmbJournal.Text = coaTable.accountNumber.ToString();
            }
            else
            {
                // On a miss, the text is cleared and focus returns to the combo so a new value can
                // be typed.
                MessageBox.Show("Vendor Code not found.", "Vendor Code Search Error.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbJournal.Text = string.Empty;
                cmbJournal.Focus();
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        #endregion

        #region Combo controllers

        private void cmbJournal_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)13)
            {
                // Rebinding resets the combo's list from freshly loaded journals before the typed
                // text is checked.
                initCmbJournal();             

                if (journals.Count != 0)
                {
                    // An empty box opens the list to pick from; typed text is matched by journal
                    // name.
                    if (cmbJournal.Text == "")
                        cmbJournal.OpenCombo();
                    else
                        cmbJournalHandler();
                }
                // TAB is sent whether or not any journals exist. Handled keeps the combo from also
                // processing the Enter key.
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void cmbJournalHandler()
        {
            JournalTable jTable = null;
            // The match is on journalName and is case-sensitive; on a miss the text is cleared so a
            // bad name cannot stay in the box.
            jTable = journals.Find(i => i.journalName == this.cmbJournal.Text);
            if (jTable != null)
            {
                cmbJournal.Text = jTable.journalName;
            }
            else
            {
                MessageBox.Show("Journal entry not found.", "Journal Search Error.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbJournal.Text = string.Empty;
                cmbJournal.Focus();
            }
        }

        private void cmbJournal_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Picking an item from the list moves focus on to the next control, the same as
            // pressing Enter.
            SendKeys.Send("{TAB}");
        }

        private bool deptEntryFound(string dept)
        {
            // Empty text passes, matching journalEntryFound. Other text must exactly match a
            // departmentID, which includes the three pseudo rows.
            if (dept.Equals(string.Empty))
                return true;

            MainDepartmentsTable result = depts.Find(i => i.departmentID == dept);
            if (result == null)
                return false;
            return true;
        }

        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)13) // 13 == enter
            {
                // Handled is set before the lookup, so the combo never processes the Enter key,
                // whether the lookup succeeds or fails.
                e.Handled = true;
                if (deptEntryFound(cmbDept.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    // On a miss, the text is kept and focus stays on the combo so the entry can be
                    // corrected.
                    MessageBox.Show("Key not found.", "Search error.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbDept.Focus();
                }
            }
        }

        /// <summary>
        /// The user press "enter" and then "tab" automatically.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            SendKeys.Send("{TAB}");
        }

        #endregion

        #endregion

        #region Dispose

        /// <summary>
        /// Standard dispose pattern: the component container is released only when disposing is
        /// true, and the base form always disposes itself.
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
        /// Creates, positions and wires every control. The Enter, Leave, KeyPress, DropDownClosed
        /// and SelectionChangeCommitted handlers above are attached here. The date values set here
        /// are cleared afterward by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmLedgerJournalReportOptionsNew));
            this.chkBoxPrintExtraDescription = new C1.Win.C1Input.C1CheckBox();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblDeptID = new System.Windows.Forms.Label();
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
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournal)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            this.SuspendLayout();
            // 
            // chkBoxPrintExtraDescription
            // 
            this.chkBoxPrintExtraDescription.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintExtraDescription.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintExtraDescription.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintExtraDescription.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintExtraDescription.Location = new System.Drawing.Point(68, 197);
            this.chkBoxPrintExtraDescription.Name = "chkBoxPrintExtraDescription";
            this.chkBoxPrintExtraDescription.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintExtraDescription.Size = new System.Drawing.Size(237, 26);
            this.chkBoxPrintExtraDescription.TabIndex = 183;
            this.chkBoxPrintExtraDescription.Text = "Print Extra Descriptions";
            this.chkBoxPrintExtraDescription.UseVisualStyleBackColor = true;
            this.chkBoxPrintExtraDescription.Value = null;
            this.chkBoxPrintExtraDescription.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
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
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Courier New", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
            this.cmbDept.Location = new System.Drawing.Point(244, 154);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 174;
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
            this.lblDeptID.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDeptID.Location = new System.Drawing.Point(64, 152);
            this.lblDeptID.Name = "lblDeptID";
            this.lblDeptID.Size = new System.Drawing.Size(136, 24);
            this.lblDeptID.TabIndex = 182;
            this.lblDeptID.Text = "Department ID";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(280, 275);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 176;
            this.btnClose.Text = "&Exit";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(158, 275);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 175;
            this.btnOk.Text = "&View";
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
            this.cmbJournal.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbJournal.EditorBackColor = System.Drawing.Color.White;
            this.cmbJournal.EditorFont = new System.Drawing.Font("Courier New", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbJournal.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbJournal.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbJournal.Images"))));
            this.cmbJournal.Location = new System.Drawing.Point(244, 121);
            this.cmbJournal.MatchEntryTimeout = ((long)(2000));
            this.cmbJournal.MaxDropDownItems = ((short)(10));
            this.cmbJournal.MaxLength = 32767;
            this.cmbJournal.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbJournal.Name = "cmbJournal";
            this.cmbJournal.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbJournal.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbJournal.Size = new System.Drawing.Size(110, 20);
            this.cmbJournal.TabIndex = 173;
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
            this.lblJournalID.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblJournalID.Location = new System.Drawing.Point(64, 119);
            this.lblJournalID.Name = "lblJournalID";
            this.lblJournalID.Size = new System.Drawing.Size(190, 24);
            this.lblJournalID.TabIndex = 181;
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
            this.dateEnding.Location = new System.Drawing.Point(244, 88);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 172;
            this.dateEnding.Tag = null;
            this.dateEnding.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
            this.dateEnding.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateEnding.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateEnding.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateEnding_DropDownClosed);
            this.dateEnding.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateEnding.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.dateEnding.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateEnding_KeyPress);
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
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateShortTime;
            this.dateStarting.Location = new System.Drawing.Point(244, 55);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 171;
            this.dateStarting.Tag = null;
            this.dateStarting.Value = new System.DateTime(((long)(0)));
            this.dateStarting.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.dateStarting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.dateStarting.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateStarting_DropDownClosed);
            this.dateStarting.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.dateStarting.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.dateStarting.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateStarting_KeyPress);
            // 
            // lblReportOptions
            // 
            this.lblReportOptions.AutoSize = true;
            this.lblReportOptions.BackColor = System.Drawing.Color.Transparent;
            this.lblReportOptions.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(44, 20);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 180;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(64, 53);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 24);
            this.lblStartingDate.TabIndex = 179;
            this.lblStartingDate.Text = "Beginning Date";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(64, 86);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 24);
            this.lblEndingDate.TabIndex = 178;
            this.lblEndingDate.Text = "Ending Date";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Verdana", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(33, 27);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(357, 232);
            this.inputPanelGeneralLedgerReport.TabIndex = 177;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // frmLedgerJournalReportOptionsNew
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
            this.Name = "frmLedgerJournalReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "General Ledger Journals";
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbJournal)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion //Windows Form Designer generated code


        #endregion //Dispose

        /// <summary>
        /// Controls created in InitializeComponent. cmbDept and cmbJournal get their data and
        /// columns later, in initCmbDept and initCmbJournal.
        /// </summary>
        private C1.Win.C1Input.C1CheckBox chkBoxPrintExtraDescription;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblDeptID;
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

        }

}
