/*
 * Collects the settings for a P&L statement and hands them to the report form. Loading pulls
 * departments, year-end close data and GL setup through one GLController, then clears both date
 * editors and fills the department combo with three pseudo entries ahead of the real departments.
 * The Ok click runs a fixed sequence of checks: accounts configured, dates valid, inventory
 * account types, department exists, and optionally unposted entries from other modules. Only then
 * does it pack the checkboxes into a '|'-separated code string, map the combo text to a numeric
 * department id, and construct frmReportPLNew.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using System.Reflection.Emit;
using C1.Win.C1Report;
using System.Text.RegularExpressions;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmPLReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Shared data access for every load, lookup and unposted-entry count on this form.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Real departments minus any "Total" row; once initCmbDept runs it also holds the three
        /// pseudo entries, so btnOk_Click's Find calls match them too.
        /// </summary>
        private List<MainDepartmentsTable> depts;
        private GLYearEndCloseTable glYearEndClose;
        /// <summary>
        /// Read in btnOk_Click for printInventoryPL and checkUnpostedItems, so it must be loaded
        /// before Ok can be pressed.
        /// </summary>
        private GLSetupTable glSetup;

        public frmPLReportOptionsNew()
        {
            glc = new GLController();
            depts = null;
            glYearEndClose = null;
            glSetup = null;

            // The controls must exist before initFormControllers touches them, and depts must be
            // loaded before it tests the count, so these three calls stay in this order.
            InitializeComponent();
            initData();
            initFormControllers();
        }

        private void initData()
        {
            // The "Total" row is dropped immediately so the emptiness test in initFormControllers
            // counts only selectable departments.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();

        }

        private void initFormControllers()
        {
            // Both editors start empty, so isTheDateValid makes the user enter both dates.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;
            // With no departments the combo stays disabled and its Text is empty, which
            // btnOk_Click maps to idDept 0.
            if (depts.Count == 0)
                cmbDept.Enabled = false;
            else
                initCmbDept();
        }

        private void initCmbDept()
        {
            MainDepartmentsTable item = null;
            // The list is reloaded on each call rather than reused. This call also runs on every
            // mouse click, and reloading keeps the pseudo entries from piling up at the front.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            // agregar las posiciones no asignadas al depto
            item = new MainDepartmentsTable();
            // These departmentID strings are compared literally in btnOk_Click: the all-spaces ID
            // maps to -1, the single space to 0 and "No Department" to -2.
            item.departmentID = "             ";
            item.departmentName = "All Departments";
            depts.Insert(0, item);

            item = new MainDepartmentsTable();
            item.departmentID = " ";
            item.departmentName = "Group-Totals";
            depts.Insert(1, item);
 
            item = new MainDepartmentsTable();
            item.departmentID = "No Department";
            item.departmentName = "No Department";
            depts.Insert(2, item);

            cmbDept.DataSource = depts;
            // Column names here must match the properties of MainDepartmentsTable, since the grid
            // builds its columns from the bound list.
            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // Widths are measured after binding because the helpers read the item text back out of
            // the combo; the dropdown is as wide as both columns combined.
            int width1 = getDropDownWidthCol1(cmbDept, "departmentID");
            int width2 = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = width1;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = width2;
            cmbDept.DropDownWidth = width1 + width2;
            // Each rebuild selects index 0, the all-spaces "All Departments" entry, so a click on
            // the combo also resets the choice.
            cmbDept.SelectedIndex = 0;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so a single "Total" row is removed; the same
            // list instance is changed and returned.
            int index = departments.FindIndex(i => i.departmentID == "Total");
            if (index != -1)
                departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Finds the widest rendered text in one column, in pixels, using the combo's font, with 20
        /// as the floor. For example, items measuring 15 and 80 give 80, and an empty list gives
        /// 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string val = string.Empty;
            int longest = 20;
            int size = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                val = cmb.GetItemText(i, colName);
                size = TextRenderer.MeasureText(val, cmb.Font).Width;
                if (size > longest)
                {
                    longest = size;
                }
            }

            return longest;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the vertical scrollbar width. The last
        /// column sits beside the dropdown's scrollbar, so the extra width keeps its text from
        /// being hidden.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string val = string.Empty;
            int longest = 20;
            int size = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                val = cmb.GetItemText(i, colName);
                size = TextRenderer.MeasureText(val, cmb.Font).Width;
                if (size > longest)
                {
                    longest = size;
                }
            }
            return longest + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Drops the time of day. A value at 15:21 on the 31st becomes midnight of the 31st, so
        /// comparisons and the report use whole days. The cast requires Value to be a DateTime, so
        /// callers check for empty text first.
        /// </summary>
        private DateTime convertToDateTime(C1DateEdit date)
        {
            int yr = 0;
            int month = 0;
            int day = 0;

            yr = ((DateTime)(date.Value)).Year;
            month = ((DateTime)(date.Value)).Month;
            day = ((DateTime)(date.Value)).Day;

            return new DateTime(yr, month, day);
        }

        private void setEndOfMonthDate()
        {
            DateTime dt;
            // Unparseable or empty starting text leaves the ending date unchanged.
            if (!DateTime.TryParse(dateStarting.Text, out dt))
                return;
            // DaysInMonth supplies the month's last day. For example, any day in February of a
            // leap year makes the ending date the 29th.
            int days = DateTime.DaysInMonth(dt.Year, dt.Month);
            DateTime dt2 = new DateTime(dt.Year, dt.Month, days);
            dateEnding.Value = dt2;
        }

        /// <summary>
        /// The layout code frmReportPLNew reads: IS1 to IS4 for the statement, IS5 to IS8 for the
        /// supporting schedule; one more with the year to date column, two more without the
        /// percentages. For example the statement with year to date and no percentages is IS4.
        /// </summary>
        private string optionsSelectedForThisReport(string reportName)
        {
            // Any name other than "P&L" gets the supporting-schedule base of 5.
            int layout = reportName == "P&L" ? 1 : 5;

            if (chkBoxPrintPLYearToDate.Checked)
            {
                layout = layout + 1;
            }
            if (chkBoxEliminatePercentageSign.Checked)
            {
                layout = layout + 2;
            }

            return "IS" + layout;
        }

        /// <summary>
        /// The result is a '|'-separated list of what frmReportPLNew prints. For example, YTD plus
        /// the supporting schedule and the cover sheet give "IS2|IS6|CS|".
        /// </summary>
        private string getTheOptionsChosen()
        {
            string optionsChosen = string.Empty;

            // The statement code is always present and always first; each entry, the last
            // included, ends with '|'.
            optionsChosen = optionsSelectedForThisReport("P&L") + "|";

            if (chkBoxPrintSupportingSchedule.Checked)
            {
                optionsChosen = optionsChosen + optionsSelectedForThisReport("Supp-Schedule") + "|";
            }
            if (chkBoxPrintCoverSheet.Checked)
            {
                optionsChosen = optionsChosen + "CS|";
            }
            if (chkBoxPrintDisclaimerLetter.Checked)
            {
                optionsChosen = optionsChosen + "DL|";
            }

            return optionsChosen;
        }

        private bool isTheDateValid()
        {
            DateTime beginDate;
            DateTime endDate;

            // Both empty checks run before convertToDateTime, whose cast would fail on an empty
            // editor.
            if (dateStarting.Text == "")
            {
                MessageBox.Show("Invalid.- Please enter the begining reporting date.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateStarting.Focus();
                return false;
            }
            if (dateEnding.Text == "")
            {
                MessageBox.Show("Invalid.- Please enter the end reporting date.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateEnding.Focus();
                return false;
            }

            beginDate = convertToDateTime(dateStarting);
            endDate = convertToDateTime(dateEnding);

            // -1 beginDate < endDate
            //  0 beginDate == endDate
            //  1 beginDate > endDate
            int resultCompare = DateTime.Compare(beginDate, endDate);
            // Equal dates pass, so a one-day range is accepted. Only a start after the end is
            // rejected, and focus goes to the ending date for correction.
            if (resultCompare > 0)
            {
                MessageBox.Show("Invalid.- Verify if the begining reporting date is greater than the end reporting date.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                dateEnding.Focus();
                return false;
            }

            return true;
        }

        private bool verifyFormEntries()
        {
            // Date validation is the only entry check run here.
            if (isTheDateValid())
                return true;
            else
                return false;
        }


        /* --------------------------------------------------- Event subroutines and functions     */
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // A C1Combo is colored through EditorBackColor, the color of its text area, rather
            // than BackColor.
            if (sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            else
                if (sender is C1TextBox)
                    ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
                else
                    if (sender is C1.Win.C1List.C1Combo)
                        ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
        }

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
                ((C1DateEdit)sender).BackColor = Color.White;
            else
                if (sender is C1TextBox)
                    ((C1TextBox)sender).BackColor = Color.White;
                else
                    if (sender is C1.Win.C1List.C1Combo)
                        ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
        }

        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Picking a start date from the calendar fills the ending date with that month's last
            // day. The Enter is then sent to the focused control; if that is dateStarting, its
            // KeyPress handler repeats the fill and tabs on.
            setEndOfMonthDate();

            System.Windows.Forms.SendKeys.Send("{ENTER}");
        }

        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            System.Windows.Forms.SendKeys.Send("{TAB}");
        }

        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter also fills in the month-end date. The key is marked handled and Tab moves
            // focus on.
            if (e.KeyChar == '\r')
            {
                setEndOfMonthDate();
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private bool yearEndClose(ReportOptions userOptions)
        {

            int thisYear = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "December")
            {
                if (userOptions.endDate.Value.Year == thisYear)
                {
                    if (userOptions.endDate.Value.Year == (glYearEndClose.date.Value.Year))
                        return true;
                    else
                        if ((userOptions.endDate.Value.Year - 1) == (glYearEndClose.date.Value.Year))
                            return true;
                        else
                            return false;
                }
            }
            else
            {
                DateTime ec = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                DateTime ec2 = ec.AddYears(-1);
                int resultCompare = DateTime.Compare(ec2, glYearEndClose.date.Value);
                if (resultCompare >= 0)
                    return false;
            }
            return true;

        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            bool showInternalInfo = true;
            // The first check stops the report outright. The checks after it run in order, and
            // each can stop the click except the inventory check.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("There isn't any account configured with commands Assets (A - P + Net Revenue). This report will not be generated. Please verify.", "Stop", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                return;
            }

            // Dates must pass validation before convertToDateTime runs further down.
            if (!verifyFormEntries())
                return;

            if (glSetup.printInventoryPL)
            {
                // The inventory check needs an account for each of the three account types. If any
                // is missing, a warning shows and the report still runs, with showInternalInfo set
                // to false.
                int firstType = 8, secondType = 9, thirdType = 10;
                ChartOfAccountsTable accountFirst = glc.populateCOAbyAcctType(firstType);
                ChartOfAccountsTable accountSecond = glc.populateCOAbyAcctType(secondType);
                ChartOfAccountsTable accountThird = glc.populateCOAbyAcctType(thirdType);

                if (accountFirst == null || accountSecond == null || accountThird == null)
                {
                    string linea1 = "Please verify if there is any account with account types" + " Asset, Linel and Income." + System.Environment.NewLine;
                    string linea2 = "Reports and charts will not use information from" + "GL Commands Chart of Account." + System.Environment.NewLine;
                    string linea3 = "You could configure within your Chart of Account Setup process." + System.Environment.NewLine;
                    MessageBox.Show(linea1 + linea2 + linea3, "Stop", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                    showInternalInfo = false;
                }
            }

            // verify if the typed department ID already exists
            if (depts.Count > 0)
            {
                // Typed text must equal a departmentID in depts exactly. Because depts carries the
                // pseudo entries, " ", the all-spaces ID and "No Department" pass this check.
                if (cmbDept.Text != string.Empty)
                {
                    MainDepartmentsTable findItem = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (findItem == null)
                    {
                        MessageBox.Show("Department ID does not exist. Please verify.", "Stop", MessageBoxButtons.OK, MessageBoxIcon.Stop);
                        cmbDept.Focus();
                        return;
                    }
                }
            }

            ReportOptions userOptions = new ReportOptions();
            userOptions.optionsChosen = getTheOptionsChosen();
            userOptions.startDate = convertToDateTime(dateStarting);
            userOptions.endDate = convertToDateTime(dateEnding);
            userOptions.reportName = "PLStatement";
            if (chkBoxIncludeAccountNumber.Checked)
                userOptions.specialCase = true;
            // Maps the combo text to idDept. Empty text or a single space gives 0 (group totals),
            // "No Department" gives -2, and "All Departments" or the all-spaces ID gives -1. Any
            // other ID gives the real department's id, which the check above has already found.
            if (cmbDept.Text == " " || cmbDept.Text == String.Empty)
            {
                // set department id to group-total
                userOptions.idDept = 0;
            }
            else if (cmbDept.Text == "No Department")
            {
                userOptions.idDept = -2;
            }
            else if (cmbDept.Text == "All Departments" || cmbDept.Text == "             ")
            {
                userOptions.idDept = -1;
            }
            else
            {
                MainDepartmentsTable findItem = depts.Find(i => i.departmentID == cmbDept.Text);
                if (findItem != null)
                {
                    userOptions.idDept = findItem.id;
                }
            }
            AlneRel ameUti = new AlneRel();
            ameUti.yearEndClose(userOptions.endDate.Value);

            // Runs only when the setup asks for it. A true result means the user cancelled the
            // unposted-entries prompt, so no report is built.
            if (glSetup.checkUnpostedItems)
            {
                if (CheckUnpostedFromModulesHandler())
                    return;
            }
                

            // Index 0 is looked up. A null result selects the standard layout constructor,
            // otherwise the form is built from the custom XML info.
            GLCustomReportInfo customReportInfo = ameUti.GetGLCustomReportXmlInfo(0);
            frmReportPLNew printPreviewPL = null;
            if (customReportInfo == null)
                printPreviewPL = new frmReportPLNew(userOptions, showInternalInfo);
            else
                printPreviewPL = new frmReportPLNew(userOptions, showInternalInfo, customReportInfo); // constructor from xml
        }

        /// <summary>
        /// Returns true only when something is unposted and the user picks Cancel. With nothing
        /// unposted, or after OK, it returns false and the report goes ahead. The combined labels
        /// cover Accounting together with Receivables, Payroll or both.
        /// </summary>
        private bool CheckUnpostedFromModulesHandler()
        {
            int apUnposted = 0;
            int arUnposted = 0;
            int prUnposted = 0;
            string modules = string.Empty;
            string msg = "";

            apUnposted = CheckForAPUnpostedEntries();
            arUnposted = CheckForARUnpostedEntries();
            prUnposted = CheckForPRUnpostedEntries();

            if (apUnposted > 0 && arUnposted > 0 && prUnposted > 0)
            {
                modules = "Accounting, Receivables and Payroll";
            }
            else
            {
                if (apUnposted > 0 && arUnposted > 0)
                    modules = "Accounting and Receivables";
                else
                {
                    if (apUnposted > 0 && prUnposted > 0)
                        modules = "Accounting and Payroll";
                    else
                    {
                        if (apUnposted > 0)
                            modules = "Accounting";
                        if (arUnposted > 0)
                            modules = "Receivables";
                        if (prUnposted > 0)
                            modules = "Payroll";
                    }
                }
            }

            if (modules != string.Empty)
            {
                msg = "There are entries from " + modules + " that have not been posted to G/L" + System.Environment.NewLine + "Do you want to continue?";
                DialogResult dialogResult = MessageBox.Show(msg, "Accounting from Other Modules", MessageBoxButtons.OKCancel, MessageBoxIcon.Information);
                if (dialogResult == DialogResult.Cancel)
                {
                    return true;
                }
            }

            return false;
        }

        private int CheckForAPUnpostedEntries()
        {
            int number;
            number = glc.APEntriesNotPostedToGL();
            return number;
        }
        private int CheckForARUnpostedEntries()
        {
            int number;
            number = glc.AREntriesNotPostedToGL();
            return number;
        }
        private int CheckForPRUnpostedEntries()
        {
            int number;
            number = glc.PREntriesNotPostedToGL();
            return number;
        }

        /// <summary>
        /// Wired to btnClose in the designer.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

    }
}
