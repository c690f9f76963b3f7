/*
 * Collects the options for the comparative balance sheet report and opens it. Construction loads
 * departments, the year-end close record and GL setup through GLController, then fills the
 * department combo with three pseudo-rows ahead of the real departments. When OK is pressed, the
 * checks run in order: reporting accounts exist, an as-of date is set, the department is known,
 * and optionally the user confirms despite unposted AP, AR or PR entries. The choices are then
 * packed into a ReportOptions object: a '|'-joined options string, the end date and a department
 * code. The report form is then constructed from it.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBalanceSheetComparativeReportOptionsNew : C1.Win.C1Ribbon.C1RibbonForm
    {

        #region global variables

        /// <summary>
        /// Shared data source for departments, setup, year-end close, unposted-entry counts and
        /// report XML info.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Holds the department list as last loaded. After initCmbDept it also holds the three
        /// pseudo-rows, so the OK checks accept "All", "OPERATIONS" and "SUPPORT".
        /// </summary>
        List<MainDepartmentsTable> depts = null;
        GLYearEndCloseTable glYearEndClose;
        GLSetupTable glSetup;

        #endregion

        #region form methods

        public frmBalanceSheetComparativeReportOptionsNew()
        {
            // Controls must exist before initData and initFormControllers touch dateAsOf and
            // cmbDept.
            InitializeComponent();

            initData();
            initFormControllers();
        }

        private void initData()
        {
            depts = glc.populateMainDepartments();
            // Drops the stored "AllDepartments" row so it cannot appear next to the "All"
            // pseudo-row added later.
            depts = deptSpecialCase(depts);

            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {

            // start with empty dates
            dateAsOf.Value = DBNull.Value;

            //Verify that there are departments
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
            MainDepartmentsTable dept = null;

            // Reloads from the controller instead of reusing the list from initData, so repeated
            // calls (one per combo click) never stack duplicate pseudo-rows.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);

            //add an "All" row to the dept list
            dept = new MainDepartmentsTable();
            dept.departmentID = "All";
            dept.departmentName = "All Departments";
            // Inserted at 0, 1 and 2 in turn, the pseudo-rows always lead the list in this order,
            // followed by the real departments.
            depts.Insert(0, dept);

            //add an "OPERATIONS" row to the dept list
            dept = new MainDepartmentsTable();
            dept.departmentID = "OPERATIONS";
            dept.departmentName = "All Operations";
            depts.Insert(1, dept);

            //add an "SUPPORT" row to the dept list
            dept = new MainDepartmentsTable();
            dept.departmentID = "SUPPORT";
            dept.departmentName = "All Support Svcs";
            depts.Insert(2, dept);

            cmbDept.DataSource = depts;
            // Only the ID column shows in the drop-down, yet the name column still gets a measured
            // width below and counts toward DropDownWidth.
            cmbDept.Splits[0].DisplayColumns["departmentName"].Visible = false;

            //both left alignments didn't come out right, had to do at the grid level
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;

            cmbDept.ValueMember = "departmentID";
            // Both members are the ID, so cmbDept.Text is the department ID that btnOk_Click
            // matches and maps.
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            //set the width of the Dept ID and name columns
            int col1Width = getDropDownWidthCol1(cmbDept, "departmentID");
            int col2Width = getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = col1Width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = col2Width;

            //set the dropdown to the combined with of ID and name columns
            cmbDept.DropDownWidth = col1Width + col2Width;

            // The combo starts at "All", which btnOk_Click maps to idDept 0.
            cmbDept.Text = depts[0].departmentID;
        }

        private List<MainDepartmentsTable> deptSpecialCase(
                                            List<MainDepartmentsTable> departments)
        {
            // FindIndex returns only the first match, so only one "AllDepartments" row is removed.
            // The list is changed in place and the same instance is returned.
            int index = departments.FindIndex(i => i.departmentID == "AllDepartments");
            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Gets the widest rendered text in the column, in pixels, using the combo's font, with a
        /// floor of 20. If IDs measure 35 and 52 pixels it returns 52; if all are under 20, or the
        /// list is empty, it returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string itemName = String.Empty;
            int maxItemNameWidth = 20;
            int itemNameWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                //the list has to remain fairly small when displaying.  otherwise
                //the search/measure of the widest entry takes way too long
                itemName = cmb.GetItemText(i, colName);
                itemNameWidth = TextRenderer.MeasureText(itemName, cmb.Font).Width;
                if (itemNameWidth > maxItemNameWidth)
                {
                    maxItemNameWidth = itemNameWidth;
                }
            }

            return maxItemNameWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the vertical scroll bar width. With a
        /// widest name of 90 pixels and a 17-pixel bar it returns 107.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string itemName = String.Empty;
            int maxItemNameWidth = 20;
            int itemNameWidth = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                //the list has to remain fairly small when displaying.  otherwise
                //the search/measure of the widest entry takes way too long
                itemName = cmb.GetItemText(i, colName);
                itemNameWidth = TextRenderer.MeasureText(itemName, cmb.Font).Width;
                if (itemNameWidth > maxItemNameWidth)
                {
                    maxItemNameWidth = itemNameWidth;
                }
            }

            //add the width of the scroll bar so that it isn't covered up
            return maxItemNameWidth + SystemInformation.VerticalScrollBarWidth;
        }

        #endregion

        #region form controls

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private bool isTheDateValid()
        {
            // The empty text comes from the DBNull set in initFormControllers or from the user
            // clearing the field; the text itself is not parsed here.
            if (dateAsOf.Text == "")
            {
                MessageBox.Show("Must select an as of date!");
                dateAsOf.Focus();
                return false;
            }

            return true;
        }

        /// <summary>
        /// This is the single gate for form entries, and for now it checks only the date.
        /// </summary>
        private bool verifyFormEntries()
        {

            if (!isTheDateValid())
                return false;

            return true;
        }

        private string getTheOptionsChosen()
        {
            // The reports frmReportBalanceSheetComparativeNew prints, '|'-separated; the third
            // year is asked for by an item containing "2014".
            string opt = string.Empty;
            opt = "Balance Sheet";

            // The order is fixed. With every box checked the result is "Balance Sheet|Supporting
            // Schedule|2014|Report Cover Sheet"; with none checked it is just "Balance Sheet".
            if (chkBoxPrintSupportingSchedule.Checked)
            {
                opt += "|Supporting Schedule";
            }

            if (chkBoxInclude3rdYear.Checked)
            {
                opt += "|2014";
            }

            if (chkBoxPrintCoverSheet.Checked)
            {
                opt += "|Report Cover Sheet";
            }

            return opt;
        }


        /// <summary>
        /// Highlights the focused editor. A C1Combo's editor color is set through EditorBackColor,
        /// not BackColor, hence its own branch.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)(sender)).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)(sender)).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)(sender)).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        /// <summary>
        /// Undoes colorBackground_Enter by setting each control type back to white.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1DateEdit)(sender)).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1Input.C1TextBox)
            {
                ((C1.Win.C1Input.C1TextBox)(sender)).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)(sender)).EditorBackColor = Color.White;
            }
        }

        /// <summary>
        /// "+{TAB}" is Shift+Tab, so after a date is picked from the calendar, focus moves to the
        /// previous control in tab order.
        /// </summary>
        private void dateAsOf_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            //advances to the element opposite of the element in focus.  Resulting in a
            //smooth navigation through each element in the form from right to left or
            // left to right
            SendKeys.Send("+{TAB}");
        }

        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                //advances to the element opposite of the element in focus.  Resulting in a
                //smooth navigation through each element in the form from right to left or
                // left to right
                SendKeys.Send("+{TAB}");
                // Marking the Enter key handled keeps the carriage return from also reaching the
                // date editor.
                e.Handled = true;
            }
        }


        /// <summary>
        /// Returns whether the chosen end date fits the last year-end close. glSetup and
        /// glYearEndClose must be loaded, and endDate and the close date must have values.
        /// </summary>
        bool yearEndClose(ReportOptions userOptions)
        {
            int currentYear = System.DateTime.Today.Year;

            // With businessYearEnd "-", only an end date in the current calendar year is checked.
            // It passes if its year equals the close year or the year after it. End dates in other
            // years fall through to true.
            if (glSetup.businessYearEnd == "-")
            {
                //check date year to see if equal to year
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    //check date year equal or one year greater than on year close
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if ((userOptions.endDate.Value.Year - 1) ==
                                            glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else if (glSetup.businessYearEnd != "-")
            {
                // Moves the end date to the last day of its month, so any day in the month gives
                // the same result.
                DateTime d = new DateTime(userOptions.endDate.Value.Year,
                    userOptions.endDate.Value.Month,
                    DateTime.DaysInMonth(userOptions.endDate.Value.Year,
                            userOptions.endDate.Value.Month));

                // Month-end minus one year, compared with the close date. If it is on or after the
                // close date, the close is more than a year behind and the method returns false.
                int compareVal = DateTime.Compare(d.AddYears(-1), glYearEndClose.date.Value);

                if (compareVal >= 0)
                    return false;
            }

            return true;
        }


        private void btnOk_Click(object sender, EventArgs e)
        {
            // Stops first when there are no reporting account values, before the date or
            // department is looked at.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("No reporting account values in the Chart of Accounts Dictionary."
                    + "  \r\r"
                    + "Unable to proceed!",
                    "Balance Sheet", MessageBoxButtons.OK,
                    MessageBoxIcon.Error);

                return;
            }


            if (!verifyFormEntries())
                return;

            //Lets verify department ID is valid
            if (depts.Count > 0)
            {
                if (cmbDept.Text != String.Empty)
                {
                    // The lookup includes the pseudo-rows, so only IDs neither loaded nor added by
                    // initCmbDept are rejected. Empty text skips the check and maps to all
                    // departments below.
                    MainDepartmentsTable dpmt = depts.Find(i => i.departmentID == cmbDept.Text);
                    if (dpmt == null)
                    {
                        MessageBox.Show("Dept ID is invalid."
                        + "  \r\r"
                        + "Unable to proceed!",
                        "", MessageBoxButtons.OK,
                        MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return;
                    }
                }
            }

            ReportOptions opts = new ReportOptions();
            opts.optionsChosen = getTheOptionsChosen();
            opts.reportName = frmReportBalanceSheetComparativeNew.REPORTNAME;
            // Parses the displayed short date using the current culture; verifyFormEntries has
            // already ruled out empty text.
            opts.endDate = Convert.ToDateTime(dateAsOf.Text);

            if (cmbDept.Text.Equals("All") || cmbDept.Text.Equals(String.Empty))
            {
                // Department codes passed on in idDept: 0 for all, -1 for operations, -2 for
                // support, and otherwise the selected department's id.
                opts.idDept = 0;  //all departments
            }
            else if (cmbDept.Text.Equals("OPERATIONS"))  //operations cost depts
            {
                opts.idDept = -1;
            }
            else if (cmbDept.Text == "SUPPORT")          //support cost depts
            {
                opts.idDept = -2;
            }
            else                                        //specifice department
            {
                MainDepartmentsTable dpmt = depts.Find(i => i.departmentID == cmbDept.Text);
                // If no department matches, idDept keeps the value ReportOptions gives it by
                // default.
                if (dpmt != null)
                {
                    opts.idDept = dpmt.id;
                }
            }

            AlneRel utils = new AlneRel();
            // Runs with the chosen end date before the unposted-entry check; any return value is
            // not used.
            utils.yearEndClose(opts.endDate.Value);

            //database setup whether to proceed based upon unposted transactions from other modules
            if (glSetup.checkUnpostedItems == true)
            {
                // A true result means the user cancelled in the unposted-entries prompt, so the
                // report is not built.
                if (CheckUnpostedFromModulesHandler())
                    return;
            }

            // With no custom report XML for key 5, the report is built from the options alone;
            // otherwise the XML is passed along too.
            var xmlGLReportInfo = utils.GetGLCustomReportXmlInfo(5);
            frmReportBalanceSheetComparativeNew frm;
            if (xmlGLReportInfo == null)
                frm = new frmReportBalanceSheetComparativeNew(opts);
            else
                frm = new frmReportBalanceSheetComparativeNew(opts, xmlGLReportInfo);
        }



        #endregion

        #region check for all unposted entries

        /// <summary>
        /// Returns true only when some module has unposted entries and the user presses Cancel. It
        /// returns false when nothing is unposted or the user chooses OK.
        /// </summary>
        private bool CheckUnpostedFromModulesHandler()
        {

            int APCount = 0;
            int ARCount = 0;
            int PRCount = 0;
            string moduleMessage = string.Empty;

            APCount = CheckForAPUnpostedEntries();
            ARCount = CheckForARUnpostedEntries();
            PRCount = CheckForPRUnpostedEntries();

            // Pairs are tested before single modules. AP=2, AR=0, PR=3 gives "AP and PR". Reaching
            // the else branch means at most one count is positive, so the three ifs there cannot
            // overwrite each other.
            if ((APCount > 0) && (ARCount > 0) && (PRCount > 0))
                moduleMessage = "AP, and AR and PR";
            else if ((APCount > 0) && (ARCount > 0))
                moduleMessage = "AP and AR";
            else if ((APCount > 0) && (PRCount > 0))
                moduleMessage = "AP and PR";
            else if ((ARCount > 0) && (PRCount > 0))
                moduleMessage = "AR and PR";
            else
            {
                if (APCount > 0)
                    moduleMessage = "AP";
                if (ARCount > 0)
                    moduleMessage = "AR";
                if (PRCount > 0)
                    moduleMessage = "PR";
            }

            // An empty message means all three counts are zero or less, and no prompt is shown.
            if (moduleMessage != string.Empty)
            {
                var message = @"Unposted transactions from the " + moduleMessage +
                    " channel(s) detected!" + "\r\rDo you want to continue anyway?";

                DialogResult res = MessageBox.Show(message,
                                     "Verify UnPosted G/L Entries",
                                     MessageBoxButtons.OKCancel,
                                     MessageBoxIcon.Asterisk);
                if (res == DialogResult.Cancel)
                {
                    return true;
                }
            }

            return false;
        }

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

        #endregion

        /// <summary>
        /// Each click rebuilds the list from the controller and sets the text back to "All",
        /// replacing any earlier selection.
        /// </summary>
        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
    }
}
