/*
 * Collects general ledger report settings from the user and turns them into a ReportOptions object
 * for the report form. The constructor loads setup, department and chart-of-account data through
 * one GLController, removes any "PR" department, and fills the department and account combos. The
 * department list gains three pseudo entries that btnOk_Click later maps to special department
 * ids. Key handlers and SendKeys tabbing move the user from field to field, while the check box
 * handlers keep Totals Only exclusive with the three detail options. On Print, btnOk_Click
 * validates the entries in a fixed order, checks for transactions and unposted module entries, and
 * resolves the cash account from an XML file when needed. It then builds the options string and
 * account range before creating frmReportGLNew.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlServerCe;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;
using System.IO;
using System.Xml.Serialization;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    ///   This class allows the user to enter information about what type of
    ///   report user wants to print
    /// </summary>
    public class frmGLReportOptionsNew : C1RibbonForm
    {
        /// <summary>
        /// Single controller instance that every data lookup in this form goes through.
        /// </summary>
        GLController glc = new GLController();
        /// <summary>
        /// Chart of accounts list that accountEntryFound searches; it holds whichever list was
        /// bound last, which after construction is the end-account combo's list.
        /// </summary>
        List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Department list shared by the combo and the lookups; after initCmbDept it starts with
        /// three pseudo rows, so lookups for "NO SELECTION", "ALL" and "CASH/STOCK" succeed.
        /// </summary>
        List<MainDepartmentsTable> depts = null;
        GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// Setup record whose checkUnpostedItems flag decides whether btnOk_Click asks about
        /// unposted module entries.
        /// </summary>
        GLSetupTable glSetup = null;
        #region Windows Form Designer Generated Code
        private C1.Win.C1Input.C1CheckBox chkBoxSuppressCashAccountCredit;
        private C1.Win.C1List.C1Combo cmbEndAtAccountNumber;
        private C1.Win.C1List.C1Combo cmbStartAtAccountNumber;
        private C1.Win.C1List.C1Combo cmbDept;
        private System.Windows.Forms.Label lblEndAtAccountNumber;
        private System.Windows.Forms.Label lblStartAtAccountNumber;
        private System.Windows.Forms.Label lblDepartment;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintExtraEntry;
        private C1.Win.C1Input.C1CheckBox chkBoxSuppressCashAccountDebit;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintInSpecialFormat;
        private C1.Win.C1Input.C1CheckBox chkBoxPrintTotalsOnly;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelGeneralLedgerReport;
        private System.ComponentModel.IContainer components = null;
        public frmGLReportOptionsNew()
        {
            InitializeComponent();

            // InitializeComponent must run first because initFormControllers binds data to the
            // controls it creates, and initData must run before initFormControllers because the
            // department count decides whether the combo is enabled.
            initData();
            initFormControllers();
        }

        /// <summary>
        /// Loads data only; the controls are filled afterwards by initFormControllers, and depts is
        /// fetched and filtered again when initCmbDept runs.
        /// </summary>
        private void initData()
        {
            // Grab the yearEndClose object
            glYearEndClose = glc.populateGLYearEndClose();

            // Grab the GLSetup object
            glSetup = glc.populateGLSetup();
            // Grab the department objects
            depts = glc.populateMainDepartments();
            // Clean deptops and ensure there is no "PR" department
            depts = deptSpecialCase(depts);
        }

        private void initFormControllers()
        {
            // Clearing both dates overrides the designer's values so the fields start blank;
            // isDateInvalid then treats an untouched date as missing.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;

            // With no departments the combo stays disabled and empty and the pseudo rows are never
            // added; btnOk_Click maps that empty text to idDept 0.
            if (depts.Count == 0)
            {
                this.cmbDept.Enabled = false;
            }
            else
            {
                initCmbDept();
            }

            initCmbStartAtAccountNumber();
            initCmbEndAtAccountNumber();
        }

        private void initCmbDept()
        {
            MainDepartmentsTable dept = null;

            // Fetching and filtering afresh on each call keeps repeated calls from stacking a
            // second set of pseudo rows on top of the first.
            depts = glc.populateMainDepartments();
            depts = deptSpecialCase(depts);
            // Initialize NO SELECTION in the T/B drop down
            dept = new MainDepartmentsTable();
            dept.departmentID = "NO SELECTION";
            dept.departmentName = "";
            // The pseudo rows take indexes 0 to 2 ahead of the real departments, in this order;
            // btnOk_Click recognises them by their departmentID text.
            depts.Insert(0, dept);

            // Initialize ALL in the T/B drop down
            dept = new MainDepartmentsTable();
            dept.departmentID = "ALL";
            dept.departmentName = "";
            depts.Insert(1, dept);

            // Initialize CASH/STOCKS in the T/B drop down
            dept = new MainDepartmentsTable();
            dept.departmentID = "CASH/STOCK";
            dept.departmentName = "";
            depts.Insert(2, dept);

            cmbDept.DataSource = depts;
            // These column names must match MainDepartmentsTable properties, since the grid
            // columns come from the bound list; only id and departmentID stay visible.
            cmbDept.Splits[0].DisplayColumns["departmentName"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["id"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.Justify;
            cmbDept.ValueMember = "id";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;
            // Widths are measured after DataSource is set because the helpers read every bound row
            // through ListCount and GetItemText.
            int width1 = getDropDownWidthCol1(cmbDept, "id");
            int width2 = getDropDownWidthCol2(cmbDept, "departmentID");
            cmbDept.Splits[0].DisplayColumns["id"].Width = width1;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = width2;

            cmbDept.DropDownWidth = width1 + width2;
            // Index 0 selects "NO SELECTION", so a user who never touches the combo gets idDept -1
            // in btnOk_Click.
            cmbDept.SelectedIndex = 0;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = -1;

            // FindIndex returns only the first match, so one "PR" entry is removed; the list
            // passed in is changed in place and the same instance is returned.
            index = departments.FindIndex
            (delegate (MainDepartmentsTable i)
            { return i.departmentID == "PR"; });

            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }

        /// <summary>
        /// Get the size of the drop down width based on the maximum number of
        /// characters in the columns
        /// </summary>
        /// <param name="cmb">A Combo</param>
        /// <param name="colName">The name of the column with the desired info</param>
        /// <returns>The maximum size needed to fit the longest data entry in the column</returns>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string data = string.Empty;
            // Starts at 20 pixels, which is also the result for an empty list or when every entry
            // measures narrower. Example: entries measuring 35 and 12 pixels give 35; entries of 8
            // and 15 give 20.
            int width = 20;


            int length;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                data = cmb.GetItemText(i, colName);
                // MeasureText uses the combo's own font, so the width follows the font actually
                // drawn.
                length = TextRenderer.MeasureText(data, cmb.Font).Width;

                if (length > width)
                {
                    width = length;
                }
            }
            return width;
        }

        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string data = string.Empty;
            int width = 20;


            int length;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                data = cmb.GetItemText(i, colName);
                length = TextRenderer.MeasureText(data, cmb.Font).Width;

                if (length > width)
                {
                    width = length;
                }
            }

            // Same measurement as getDropDownWidthCol1, plus room for the vertical scroll bar
            // beside this rightmost column; a 120-pixel entry with a 17-pixel scroll bar gives
            // 137.
            width = width + SystemInformation.VerticalScrollBarWidth;
            return width;
        }

        private void initCmbStartAtAccountNumber()
        {
            // Each account combo fetches its own list; coas is reassigned here and again in
            // initCmbEndAtAccountNumber, so account lookups use the later list.
            coas = glc.populateChartOfAccounts();
            cmbStartAtAccountNumber.DataSource = coas;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountName"].AutoSize();
            // Value and display both use accountNumber, so the combo Text is the account number as
            // text, which validation and btnOk_Click parse as a float.
            cmbStartAtAccountNumber.ValueMember = "accountNumber";
            cmbStartAtAccountNumber.DisplayMember = "accountNumber";
            cmbStartAtAccountNumber.ColumnHeaders = false;
            cmbStartAtAccountNumber.ExtendRightColumn = true;
            int width1 = getDropDownWidthCol1(cmbStartAtAccountNumber, "accountNumber");
            int width2 = getDropDownWidthCol2(cmbStartAtAccountNumber, "accountName");
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = width1;
            cmbStartAtAccountNumber.Splits[0].DisplayColumns["accountName"].Width = width2;
            // The drop-down width is the sum of both columns so the number and the name fit side
            // by side.
            cmbStartAtAccountNumber.DropDownWidth = width1 + width2;
        }

        private void initCmbEndAtAccountNumber()
        {
            // Fetches the list a second time rather than sharing the start combo's list, so the
            // two combos are bound to separate instances.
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
            int width1 = getDropDownWidthCol1(cmbEndAtAccountNumber, "accountNumber");
            int width2 = getDropDownWidthCol2(cmbEndAtAccountNumber, "accountName");
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = width1;
            cmbEndAtAccountNumber.Splits[0].DisplayColumns["accountName"].Width = width2;
            cmbEndAtAccountNumber.DropDownWidth = width1 + width2;
        }
        private void setEndOfMonthDate()
        {
            // Convert.ToDateTime parses the displayed text with the current culture, so both
            // callers run this only when the start field holds text.
            DateTime date = Convert.ToDateTime(dateStarting.Text);
            int day = DateTime.DaysInMonth(date.Year, date.Month);
            // Example: any start day in April gives DaysInMonth 30, so the ending date becomes
            // April 30 of the same year; a leap-year February gives the 29th.
            DateTime lastDay = new DateTime(date.Year, date.Month, day);
            dateEnding.Value = lastDay;
        }

        //
        //  This method looks at all of the check boxes and forms the option definition string
        //  based on what was chosen.  This definition string is what is sent to the general
        //  ledger selection query.  It begins with an 'N' which defaults as to create regular
        //  normal report.  It can be a combination of several options as follows:
        //      N - Normal Report
        //      T - Totals only
        //      E - Extra Entry.  Suppose an entry is made in cash where there is a debit
        //          and a credit to the cash account (rarely happens for cash understand)
        //          but if it does, but it to the other side (credit or debit)
        //      C - Credit Cash account.  If the money goes out of cash, where is it going?
        //      D - Debit Cash account.  If the money increases in the cash account
        //
        //
        private string getTheOptionsChosen()
        {
            string theOptions = string.Empty;
            string theOptionsChosen = string.Empty;


            // The '|'-separated names frmReportGLNew reads: the report first, "GlReport" for the
            // normal one or "GlReportSp" for the special format, then the flags in a fixed order.
            // For example, special format with Extra Entry and Debit checked gives
            // "GlReportSp|ExtraEntryDescription|SupressDebit".
            theOptionsChosen = "GlReport"; // Normal Report
            if (chkBoxPrintInSpecialFormat.Checked)
            {
                theOptionsChosen = "GlReportSp";
            }
            // Flags are appended in this fixed order regardless of the order in which the boxes
            // were checked, so the same choices always yield the same string.
            if (chkBoxPrintTotalsOnly.Checked) // Totals Only
                theOptionsChosen = theOptionsChosen + "|PrintTotalsOnly";
            if (chkBoxPrintExtraEntry.Checked) // Extra Entry
                theOptionsChosen = theOptionsChosen + "|ExtraEntryDescription";
            if (chkBoxSuppressCashAccountDebit.Checked) // Debit Cash Account
                theOptionsChosen = theOptionsChosen + "|SupressDebit";
            if (chkBoxSuppressCashAccountCredit.Checked) // Credit Cash Account
                theOptionsChosen = theOptionsChosen + "|SupressCredit";

            return theOptionsChosen;
        }

        private bool isAccountGreaterThan()
        {
            if (cmbStartAtAccountNumber.Text != "" &&
                cmbEndAtAccountNumber.Text != "")
            {
                // float.Parse would throw on non-numeric text; verifyFormEntryInvalid runs
                // accountEntryFound on both fields first, which rejects such text before this line
                // is reached.
                float acctStart = float.Parse(cmbStartAtAccountNumber.Text);
                float acctEnd = float.Parse(cmbEndAtAccountNumber.Text);
                // Example: start 5000 and end 4000 returns true and moves focus to the end combo;
                // equal numbers pass.
                if (acctEnd < acctStart)
                {
                    cmbEndAtAccountNumber.Focus();
                    return true;
                }
            }
            return false;
        }

        private bool isEitherAccountEntryEmpty()
        {
            // Returns true only when exactly one field is filled, focusing the empty one; both
            // empty means every account and returns false.
            if (cmbStartAtAccountNumber.Text != string.Empty)
            {
                if (cmbEndAtAccountNumber.Text.Equals(string.Empty))
                {
                    cmbEndAtAccountNumber.Focus();
                    return true;
                }
            }
            else if (cmbEndAtAccountNumber.Text != string.Empty)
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
            // Empty text counts as found, matching the message that lets the user leave the
            // department blank.
            if (dept.Equals(string.Empty)) return true;

            MainDepartmentsTable theDept = depts.Find
                (delegate (MainDepartmentsTable i)
                { return i.departmentID == dept; });

            if (theDept == null) return false;
            else return true;
        }
        private DateTime convertToDateTime(C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            // Rebuilding from year, month and day drops the time part; dateStarting uses a
            // short-date-and-time format, so a start later in the day than the ending date's time
            // still passes the range check. The cast needs Value to hold a DateTime, which callers
            // ensure by checking isDateInvalid first.
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        private bool verifyFormEntryInvalid()
        {
            // Checks run in this order and stop at the first failure, showing one message. Dates
            // must be present before they are cast and compared, and accountEntryFound must accept
            // both account texts before isAccountGreaterThan parses them.
            if (isDateInvalid(dateStarting))
            {
                MessageBox.Show("Entry missing or invalid for Starting Date.",
                                "Select Starting Date",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error);

                dateStarting.Focus();
                return true;
            }
            else if (isDateInvalid(dateEnding))
            {
                MessageBox.Show("Entry missing or invalid for Ending Date.",
                                "Ending Date Invalid",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error);

                dateEnding.Focus();
                return true;
            }
            else if (DateTime.Compare(convertToDateTime(dateStarting), convertToDateTime(dateEnding)) > 0)
            {
                MessageBox.Show("The starting date must be on\nor before the ending date.",
                               "Invalid Report Date Range",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                dateEnding.Focus();
                return true;
            }
            else if (!accountEntryFound(cmbStartAtAccountNumber.Text))
            {
                MessageBox.Show("Select start account number or\nleave entry empty",
                               "Invalid Start Account Number",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                cmbStartAtAccountNumber.Focus();
                return true;
            }
            else if (!accountEntryFound(cmbEndAtAccountNumber.Text))
            {
                MessageBox.Show("Select end account number or\nleave entry empty",
                               "Invalid End Account Number",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                cmbEndAtAccountNumber.Focus();
                return true;
            }
            else if (isEitherAccountEntryEmpty())
            {
                MessageBox.Show("Select start & end accounts or\nleave entries empty",
                               "Account(s) Missing",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                return true;
            }
            else if (isAccountGreaterThan())
            {
                MessageBox.Show("Invalid end account selected!\nMust be same or greater than start account." +
                               "\n Can leave both account entries blank to print all accounts",
                               "Invalid Account Selected",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                return true;
            }
            return false;
        }

        private bool isDateInvalid(C1DateEdit date)
        {
            // Only empty text counts as invalid here; any text the control shows is taken as a
            // date.
            if (date.Text == string.Empty)
                return true;
            return false;
        }

        private DateTime getTheDate(C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;

            // Same date-only rebuild as convertToDateTime, used for the dates placed in
            // ReportOptions so no time of day reaches the report.
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // An empty start skips the end-of-month fill, since setEndOfMonthDate could not
            // convert empty text, and focus goes straight to the ending date.
            if (dateStarting.Text == String.Empty)
            {
                dateEnding.Focus();
            }
            else
            {
                setEndOfMonthDate();
                // SendKeys Tab moves focus to the next control in tab order, the same way the
                // other handlers advance the user.
                System.Windows.Forms.SendKeys.Send("{TAB}");
            }
        }

        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter fills the ending date and tabs forward; marking the key handled keeps the
            // control from processing it itself.
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                if (dateStarting.Text != String.Empty)
                    setEndOfMonthDate();
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Closing the calendar advances focus to the next control in tab order.
            System.Windows.Forms.SendKeys.Send("{TAB}");
        }

        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private bool accountEntryFound(string account)
        {
            // An empty account means no bound on that side and is accepted here;
            // isEitherAccountEntryEmpty handles a half-filled range.
            if (account.Equals(string.Empty)) return true;

            // The typed text is compared numerically against accountNumber, so "1000" and "1000.0"
            // find the same account. Text that is not a number is treated as not found.
            float number;
            if (!float.TryParse(account, out number)) return false;
            ChartOfAccountsTable acct = coas.Find
                (delegate (ChartOfAccountsTable i)
                { return i.accountNumber == number; });

            if (acct == null) return false;
            else return true;
        }

        private void cmbStartAtAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                e.Handled = true; // To avoid a weird tone sound
                // On a miss the error is shown and focus stays on the combo instead of tabbing on,
                // so the user corrects the entry in place.
                if (accountEntryFound(cmbStartAtAccountNumber.Text))
                {
                    System.Windows.Forms.SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Select start account number or\nleave entry empty",
                               "Invalid Start Account Number",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                    cmbStartAtAccountNumber.Focus();
                }
            }
        }

        private void cmbEndAtAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                e.Handled = true;
                // Same rule as the start combo: tab forward only when the account exists or the
                // field is empty.
                if (accountEntryFound(cmbEndAtAccountNumber.Text))
                {
                    System.Windows.Forms.SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Select end account number or\nleave entry empty",
                               "Invalid End Account Number",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                    cmbEndAtAccountNumber.Focus();
                }
            }
        }

        private void cmbStartAtAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Picking a row from the list commits the entry and tabs on without the Enter-key
            // validation.
            System.Windows.Forms.SendKeys.Send("{TAB}");
        }

        private void cmbEndAtAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            System.Windows.Forms.SendKeys.Send("{TAB}");
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Shared by the combos and the date edits through their Enter events; combos are
            // tinted through EditorBackColor, the property the designer also sets for their edit
            // area.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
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
            // Restores White for all three control kinds, matching the combos' designer
            // EditorBackColor.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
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
            Close();
        }

        private void chkBoxPrintTotalsOnly_CheckedChanged(object sender, EventArgs e)
        {
            // Totals Only and the three detail options exclude each other: checking Totals Only
            // disables the other three, and unchecking it re-enables them.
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

        // Totals only cannot be chosen if Extra Entry
        private void chkBoxPrintExtraEntry_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxPrintExtraEntry.Checked)
                chkBoxPrintTotalsOnly.Enabled = false;
            else
            {
                // Totals Only is re-enabled only when neither cash suppression box remains
                // checked; example: unchecking Extra Entry while Debit stays checked keeps it
                // disabled.
                if (chkBoxSuppressCashAccountCredit.Checked || chkBoxSuppressCashAccountDebit.Checked)
                    chkBoxPrintTotalsOnly.Enabled = false;
                else
                    chkBoxPrintTotalsOnly.Enabled = true;
            }
        }

        // Totals only cannot be chosen if Extra Entry
        private void chkBoxSuppressCashAccountDebit_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxSuppressCashAccountDebit.Checked)
                chkBoxPrintTotalsOnly.Enabled = false;
            else
            {
                // Same rule as the Extra Entry handler: Totals Only comes back only when Credit
                // and Extra Entry are also clear.
                if (chkBoxSuppressCashAccountCredit.Checked || chkBoxPrintExtraEntry.Checked)
                    chkBoxPrintTotalsOnly.Enabled = false;
                else
                    chkBoxPrintTotalsOnly.Enabled = true;
            }
        }

        // Totals only cannot be chosen if Extra Entry
        private void chkBoxSuppressCashAccountCredit_CheckedChanged(object sender, EventArgs e)
        {
            if (chkBoxSuppressCashAccountCredit.Checked)
                chkBoxPrintTotalsOnly.Enabled = false;
            else
            {
                // Same rule again, checking Debit and Extra Entry before re-enabling Totals Only.
                if (chkBoxSuppressCashAccountDebit.Checked || chkBoxPrintExtraEntry.Checked)
                    chkBoxPrintTotalsOnly.Enabled = false;
                else
                    chkBoxPrintTotalsOnly.Enabled = true;
            }
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Stays true unless CashAccountHandler reports that the cash account could not be
            // resolved.
            bool flagNext = true;

            if (verifyFormEntryInvalid()) return; // Prevents exit if bad entry

            // Stops with an error when glc.glRoaEmpty() returns true, before any options are
            // built.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("No transactions during the selected period!",
                               "No Transactions Found...",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);
                return;
            }

            // Checked only when departments exist. The pseudo rows are in depts, so "NO
            // SELECTION", "ALL" and "CASH/STOCK" pass this lookup, and only typed names outside
            // the list fail.
            if (depts.Count > 0)
            {
                if (cmbDept.Text != string.Empty) // ALL was not chosen
                {
                    // FIND THE DEPARTMENT
                    MainDepartmentsTable theDept = depts.Find
                        (delegate (MainDepartmentsTable i)
                        { return i.departmentID == cmbDept.Text; });

                    if (theDept == null) // return error if not found!
                    {
                        MessageBox.Show("Department entered is not in the system!",
                                          "",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Error);
                        cmbDept.Focus();
                        return;
                    }
                }
            }

            // Built only after all checks pass, so every value below comes from validated fields.
            ReportOptions options = new ReportOptions();

            // STARTING DATE
            options.startDate = getTheDate(dateStarting);

            // ENDING DATE
            options.endDate = getTheDate(dateEnding);

            // The report file follows the Special Format box, as the options string does.
            options.reportName = "GLReport.rpt";
            if (chkBoxPrintInSpecialFormat.Checked) options.reportName = "SpecialRptFormat.rpt";

            // START ACCOUNT
            // If the Starting and Ending Account Numbers are empty, get the whole list of
            // all Cash/Stock and Expense (4000 - 9999) Accounts
            List<GLGroupChartOfAccountsTable> glCOA = glc.populateGroupChartOfAccounts();

            // A blank field falls back to the group chart: the first entry's headerAccount for the
            // start and index 11's totalAccount for the end, so that list must have at least 12
            // entries or the indexer throws.
            if (cmbStartAtAccountNumber.Text != string.Empty)
                options.startAccountNumber = float.Parse(cmbStartAtAccountNumber.Text);
            else
                options.startAccountNumber = glCOA[0].headerAccount;


            // END ACCOUNT
            if (cmbEndAtAccountNumber.Text != string.Empty)
                options.endAccountNumber = float.Parse(cmbEndAtAccountNumber.Text);
            else
                options.endAccountNumber = glCOA[11].totalAccount;

            // OPTIONS CHOSEN
            options.optionsChosen = getTheOptionsChosen();

            // DEPARTMENT
            if (cmbDept.Text.Equals("ALL") || cmbDept.Text.Equals(string.Empty))
            {
                // Blank text is possible when the department combo was left disabled because no
                // departments exist.
                options.idDept = 0;  // Ledger
            }
            else if (cmbDept.Text == "CASH/STOCK")
            {
                // Each pseudo entry maps to its own fixed value: ALL 0, NO SELECTION -1,
                // CASH/STOCK -2.
                options.idDept = -2;  // Cash/Stock
            }
            else if (cmbDept.Text.Equals("NO SELECTION"))  // Find all unposted entries during the period
            {
                options.idDept = -1;
            }
            else
            {
                // find the department id
                MainDepartmentsTable theDept = depts.Find
                    (delegate (MainDepartmentsTable i)
                    { return i.departmentID == cmbDept.Text; });

                if (theDept != null)  // always true because we verified above
                {
                    // A real department passes the id of the row matched by departmentID.
                    options.idDept = theDept.id;
                }
            }
            // One AlneRel instance serves both the year-end call and the custom report lookup
            // below.
            AlneRel alneRel = new AlneRel();
            // Is this selection before the Year End Close date?
            alneRel.yearEndClose(options.endDate.Value);

            // Check to see if there are any unposted entries
            if (glSetup.checkUnpostedItems)
            {
                // A true result means the user chose Cancel in the unposted-entries prompt, so
                // nothing further runs.
                if (CheckUnpostedFromModulesHandler()) return;
            }

            if (options.optionsChosen.Contains("ExtraEntryDescription") || options.optionsChosen.Contains("GlReportSp")) // Extra Entry || Special Report format
                // needs to know the beginning balance for the report
            {
                // CashAccountHandler fills idCashAccount and may close this form; a false result
                // keeps the report form from being created.
                flagNext = CashAccountHandler(options);
            }

            GLCustomReportInfo customReportInfo = null;
            // The custom report lookup takes a different argument for each format; a null result
            // means the report form is constructed without custom info.
            if (!this.chkBoxPrintInSpecialFormat.Checked) customReportInfo = alneRel.GetGLCustomReportXmlInfo(8);
            else customReportInfo = alneRel.GetGLCustomReportXmlInfo(9);

            frmReportGLNew reportForm = null;
            if (flagNext)
            {
                if (customReportInfo == null) reportForm = new frmReportGLNew(options);
                else reportForm = new frmReportGLNew(options, customReportInfo);
            }
        }

        private bool CheckUnpostedFromModulesHandler()
        {
            int ArCount = 0;
            int ApCount = 0;
            int PrCount = 0;
            string message = string.Empty;
            string messageStatement = "";

            // All three modules are queried every time, so the message can name each module that
            // has entries.
            ApCount = CheckForAPUnpostedEntries();
            ArCount = CheckForARUnpostedEntries();
            PrCount = CheckForPRUnpostedEntries();

            // Example: AP 2, AR 0, PR 3 skips the first two tests and gives "Accounts Payable and
            // Payroll". In the else branch at most one count is positive, so only one of its three
            // assignments takes effect.
            if (ApCount > 0 && ArCount > 0 && PrCount > 0) message = "Accounts Receivable/Payable and Payroll";
            else if (ApCount > 0 && ArCount > 0) message = "Accounts Receivable/Payable";
            else if (ApCount > 0 && PrCount > 0) message = "Accounts Payable and Payroll";
            else if (ArCount > 0 && PrCount > 0) message = "Accounts Receivable and Payroll";
            else
            {
                if (ApCount > 0) message = "Accounts Payable";
                if (ArCount > 0) message = "Accounts Receivable";
                if (PrCount > 0) message = "Payroll";
            }
            // An empty message means no module has unposted entries, so no prompt appears and the
            // method returns false.
            if (message != string.Empty)
            {
                messageStatement = "There are unposted entries from the " + message + " Module(s).";
                messageStatement = messageStatement + "\n\nContinuing will make these modules unavailable to the user.";
                DialogResult d = MessageBox.Show(messageStatement,
                                 "Check For Unposted Items",
                                 MessageBoxButtons.OKCancel,
                                 MessageBoxIcon.Asterisk);
                // Only Cancel returns true and stops the report; OK continues.
                if (d == DialogResult.Cancel)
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

        private bool CashAccountHandler(ReportOptions options)
        {
            bool flagNext = false;

            List<AccountSetup> accountSetup = null;

            // The path is per company under the data path; the file holds a serialized
            // List<AccountSetup>.
            string fileName = VeltaTec.dataPath + VeltaTec.companyId + "\\Options\\account_setup.xml";

            if (File.Exists(fileName))
            {
                accountSetup = ReadFile(fileName);

                // Only the first entry's field1 is used; an empty list would make this index
                // throw.
                options.idCashAccount = accountSetup[0].field1;

                flagNext = true;
            }
            else
            {
                DialogResult d = MessageBox.Show("The Default Cash/Stock account has not been set up.\n\nDo you wish to set up a Default Cash/Stock account now?",
                                 "Default Cash/Stock Account Not Set Up",
                                 MessageBoxButtons.YesNo,
                                 MessageBoxIcon.Asterisk);
                if (d == DialogResult.Yes)
                {
                    frmAccountSelection frm = new frmAccountSelection();
                    frm.VisualStyle = VeltaTec.visualStyle;
                    // The account selection dialog is modal; if it returns anything but Cancel,
                    // the same file is read again, so it must exist by then.
                    DialogResult result = frm.ShowDialog();
                    if (result == DialogResult.Cancel)
                    {
                        MessageBox.Show("Report cannot be run until the Default Cash/Stock account has been set up",
                                         "Default Cash/Stock Account Not Set Up",
                                         MessageBoxButtons.OK,
                                         MessageBoxIcon.Error);
                        // A cancelled dialog closes this options form and returns false, so
                        // btnOk_Click skips the report form.
                        this.Close();
                        flagNext = false;
                    }
                    else
                    {
                        accountSetup = ReadFile(fileName);

                        options.idCashAccount = accountSetup[0].field1;

                        flagNext = true;
                    }
                }
                else
                {
                    // Answering No ends the same way as a cancelled dialog.
                    this.Close();
                    flagNext = false;
                }
            }
            return flagNext;
        }

        private List<AccountSetup> ReadFile(string fileName)
        {
            // The serializer type must match the file's root, a list of AccountSetup, or
            // Deserialize throws.
            XmlSerializer serializer = new XmlSerializer(typeof(List<AccountSetup>));
            // Opened read-only with FileShare.Read so other readers can open the file at the same
            // time.
            System.IO.FileStream readFileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            List<AccountSetup> setup = (List<AccountSetup>)serializer.Deserialize(readFileStream);
            readFileStream.Close();

            return setup;
        }

        //
        //  This routine sets idCashAccount = 0 if 'S' or 'E' is being used on the report
        //
        private void CashAccountVerification(ReportOptions options)
        {
            long nul = 0;

            // The condition is the same one btnOk_Click uses before calling CashAccountHandler.
            if (options.optionsChosen.Contains("ExtraEntryDescription") || options.optionsChosen.Contains("GlReportSp")) // Extra Entry or Special Report Format
            // needs to know the beginning balance for the report
            {
                options.idCashAccount = nul;
            }
        }
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)System.Windows.Forms.Keys.Enter)
            {
                e.Handled = true;
                // deptEntryFound accepts blank text and any row in depts, including the three
                // pseudo entries.
                if (deptEntryFound(cmbDept.Text))
                {
                    System.Windows.Forms.SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Select department or\nleave entry empty",
                               "Department not found",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error);

                    cmbDept.Focus();
                }
            }
        }

        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // A row picked from the list tabs on without the Enter-key check.
            System.Windows.Forms.SendKeys.Send("{TAB}");
        }

        private void cmbDept_MouseClick(object sender, MouseEventArgs e)
        {
            // Rebuilds the department list and resets the selection to NO SELECTION on each call.
            initCmbDept();
        }
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Disposes the designer's component container only when called through Dispose, not
            // from a finalizer.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmGLReportOptionsNew));
            this.chkBoxSuppressCashAccountCredit = new C1.Win.C1Input.C1CheckBox();
            this.cmbEndAtAccountNumber = new C1.Win.C1List.C1Combo();
            this.cmbStartAtAccountNumber = new C1.Win.C1List.C1Combo();
            this.cmbDept = new C1.Win.C1List.C1Combo();
            this.lblEndAtAccountNumber = new System.Windows.Forms.Label();
            this.lblStartAtAccountNumber = new System.Windows.Forms.Label();
            this.lblDepartment = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.chkBoxPrintExtraEntry = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxSuppressCashAccountDebit = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintInSpecialFormat = new C1.Win.C1Input.C1CheckBox();
            this.chkBoxPrintTotalsOnly = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelGeneralLedgerReport = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndAtAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbStartAtAccountNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).BeginInit();
            this.SuspendLayout();
            // 
            // chkBoxSuppressCashAccountCredit
            // 
            this.chkBoxSuppressCashAccountCredit.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSuppressCashAccountCredit.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSuppressCashAccountCredit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSuppressCashAccountCredit.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSuppressCashAccountCredit.Location = new System.Drawing.Point(67, 319);
            this.chkBoxSuppressCashAccountCredit.Name = "chkBoxSuppressCashAccountCredit";
            this.chkBoxSuppressCashAccountCredit.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSuppressCashAccountCredit.Size = new System.Drawing.Size(345, 20);
            this.chkBoxSuppressCashAccountCredit.TabIndex = 165;
            this.chkBoxSuppressCashAccountCredit.Text = "Suppress Cash Account Details (Credit)";
            this.chkBoxSuppressCashAccountCredit.UseCompatibleTextRendering = true;
            this.chkBoxSuppressCashAccountCredit.UseVisualStyleBackColor = false;
            this.chkBoxSuppressCashAccountCredit.Value = null;
            this.chkBoxSuppressCashAccountCredit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSuppressCashAccountCredit.CheckedChanged += new System.EventHandler(this.chkBoxSuppressCashAccountCredit_CheckedChanged);
            // 
            // cmbEndAtAccountNumber
            // 
            this.cmbEndAtAccountNumber.AddItemSeparator = ';';
            this.cmbEndAtAccountNumber.AutoCompletion = true;
            this.cmbEndAtAccountNumber.AutoSize = false;
            this.cmbEndAtAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbEndAtAccountNumber.Caption = "";
            this.cmbEndAtAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbEndAtAccountNumber.ColumnHeaders = false;
            this.cmbEndAtAccountNumber.ContentHeight = 16;
            this.cmbEndAtAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbEndAtAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbEndAtAccountNumber.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbEndAtAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbEndAtAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbEndAtAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbEndAtAccountNumber.Images.Add((System.Drawing.Image)(resources.GetObject("resource")));
            this.cmbEndAtAccountNumber.Location = new System.Drawing.Point(253, 187);
            this.cmbEndAtAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbEndAtAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbEndAtAccountNumber.MaxLength = 32767;
            this.cmbEndAtAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbEndAtAccountNumber.Name = "cmbEndAtAccountNumber";
            this.cmbEndAtAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbEndAtAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbEndAtAccountNumber.Size = new System.Drawing.Size(110, 20);
            this.cmbEndAtAccountNumber.TabIndex = 161;
            this.cmbEndAtAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbEndAtAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbEndAtAccountNumber_SelectionChangeCommitted);
            this.cmbEndAtAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbEndAtAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbEndAtAccountNumber_KeyPress);
            this.cmbEndAtAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbEndAtAccountNumber.PropBag = resources.GetString("cmbEndAtAccountNumber.PropBag");
            // 
            // cmbStartAtAccountNumber
            // 
            this.cmbStartAtAccountNumber.AddItemSeparator = ';';
            this.cmbStartAtAccountNumber.AutoCompletion = true;
            this.cmbStartAtAccountNumber.AutoSize = false;
            this.cmbStartAtAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbStartAtAccountNumber.Caption = "";
            this.cmbStartAtAccountNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbStartAtAccountNumber.ColumnHeaders = false;
            this.cmbStartAtAccountNumber.ContentHeight = 16;
            this.cmbStartAtAccountNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbStartAtAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbStartAtAccountNumber.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbStartAtAccountNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbStartAtAccountNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbStartAtAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbStartAtAccountNumber.Images.Add((System.Drawing.Image)(resources.GetObject("resource1")));
            this.cmbStartAtAccountNumber.Location = new System.Drawing.Point(253, 154);
            this.cmbStartAtAccountNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbStartAtAccountNumber.MaxDropDownItems = ((short)(10));
            this.cmbStartAtAccountNumber.MaxLength = 32767;
            this.cmbStartAtAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbStartAtAccountNumber.Name = "cmbStartAtAccountNumber";
            this.cmbStartAtAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbStartAtAccountNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbStartAtAccountNumber.Size = new System.Drawing.Size(110, 20);
            this.cmbStartAtAccountNumber.TabIndex = 160;
            this.cmbStartAtAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbStartAtAccountNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbStartAtAccountNumber_SelectionChangeCommitted);
            this.cmbStartAtAccountNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbStartAtAccountNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbStartAtAccountNumber_KeyPress);
            this.cmbStartAtAccountNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbStartAtAccountNumber.PropBag = resources.GetString("cmbStartAtAccountNumber.PropBag");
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
            this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.RightDown;
            this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbDept.EditorBackColor = System.Drawing.Color.White;
            this.cmbDept.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbDept.Images.Add((System.Drawing.Image)(resources.GetObject("resource2")));
            this.cmbDept.Location = new System.Drawing.Point(253, 121);
            this.cmbDept.MatchEntryTimeout = ((long)(2000));
            this.cmbDept.MaxDropDownItems = ((short)(10));
            this.cmbDept.MaxLength = 32767;
            this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbDept.Name = "cmbDept";
            this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbDept.Size = new System.Drawing.Size(110, 20);
            this.cmbDept.TabIndex = 159;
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
            this.lblEndAtAccountNumber.Location = new System.Drawing.Point(67, 187);
            this.lblEndAtAccountNumber.Name = "lblEndAtAccountNumber";
            this.lblEndAtAccountNumber.Size = new System.Drawing.Size(202, 20);
            this.lblEndAtAccountNumber.TabIndex = 175;
            this.lblEndAtAccountNumber.Text = "End At Account #";
            // 
            // lblStartAtAccountNumber
            // 
            this.lblStartAtAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblStartAtAccountNumber.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartAtAccountNumber.Location = new System.Drawing.Point(67, 154);
            this.lblStartAtAccountNumber.Name = "lblStartAtAccountNumber";
            this.lblStartAtAccountNumber.Size = new System.Drawing.Size(208, 20);
            this.lblStartAtAccountNumber.TabIndex = 174;
            this.lblStartAtAccountNumber.Text = "Start At Account #";
            // 
            // lblDepartment
            // 
            this.lblDepartment.BackColor = System.Drawing.Color.Transparent;
            this.lblDepartment.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDepartment.Location = new System.Drawing.Point(67, 121);
            this.lblDepartment.Name = "lblDepartment";
            this.lblDepartment.Size = new System.Drawing.Size(103, 20);
            this.lblDepartment.TabIndex = 173;
            this.lblDepartment.Text = "Department";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(377, 412);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 168;
            this.btnClose.Text = "Cancel";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(253, 412);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 167;
            this.btnOk.Text = "Print";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // chkBoxPrintExtraEntry
            // 
            this.chkBoxPrintExtraEntry.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintExtraEntry.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintExtraEntry.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintExtraEntry.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintExtraEntry.Location = new System.Drawing.Point(67, 253);
            this.chkBoxPrintExtraEntry.Name = "chkBoxPrintExtraEntry";
            this.chkBoxPrintExtraEntry.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintExtraEntry.Size = new System.Drawing.Size(264, 20);
            this.chkBoxPrintExtraEntry.TabIndex = 163;
            this.chkBoxPrintExtraEntry.Text = "Print entries where cash passes to other accounts only";
            this.chkBoxPrintExtraEntry.UseCompatibleTextRendering = true;
            this.chkBoxPrintExtraEntry.UseVisualStyleBackColor = false;
            this.chkBoxPrintExtraEntry.Value = null;
            this.chkBoxPrintExtraEntry.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintExtraEntry.CheckedChanged += new System.EventHandler(this.chkBoxPrintExtraEntry_CheckedChanged);
            // 
            // chkBoxSuppressCashAccountDebit
            // 
            this.chkBoxSuppressCashAccountDebit.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxSuppressCashAccountDebit.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxSuppressCashAccountDebit.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxSuppressCashAccountDebit.ForeColor = System.Drawing.Color.Black;
            this.chkBoxSuppressCashAccountDebit.Location = new System.Drawing.Point(67, 286);
            this.chkBoxSuppressCashAccountDebit.Name = "chkBoxSuppressCashAccountDebit";
            this.chkBoxSuppressCashAccountDebit.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxSuppressCashAccountDebit.Size = new System.Drawing.Size(339, 20);
            this.chkBoxSuppressCashAccountDebit.TabIndex = 164;
            this.chkBoxSuppressCashAccountDebit.Text = "Suppress Cash Account Details (Debit)";
            this.chkBoxSuppressCashAccountDebit.UseCompatibleTextRendering = true;
            this.chkBoxSuppressCashAccountDebit.UseVisualStyleBackColor = false;
            this.chkBoxSuppressCashAccountDebit.Value = null;
            this.chkBoxSuppressCashAccountDebit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxSuppressCashAccountDebit.CheckedChanged += new System.EventHandler(this.chkBoxSuppressCashAccountDebit_CheckedChanged);
            // 
            // chkBoxPrintInSpecialFormat
            // 
            this.chkBoxPrintInSpecialFormat.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintInSpecialFormat.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintInSpecialFormat.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintInSpecialFormat.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintInSpecialFormat.Location = new System.Drawing.Point(67, 352);
            this.chkBoxPrintInSpecialFormat.Name = "chkBoxPrintInSpecialFormat";
            this.chkBoxPrintInSpecialFormat.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintInSpecialFormat.Size = new System.Drawing.Size(402, 20);
            this.chkBoxPrintInSpecialFormat.TabIndex = 166;
            this.chkBoxPrintInSpecialFormat.Text = "Print in Special Format (Maintenance and Repair selection only)";
            this.chkBoxPrintInSpecialFormat.UseCompatibleTextRendering = true;
            this.chkBoxPrintInSpecialFormat.UseVisualStyleBackColor = false;
            this.chkBoxPrintInSpecialFormat.Value = null;
            this.chkBoxPrintInSpecialFormat.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // chkBoxPrintTotalsOnly
            // 
            this.chkBoxPrintTotalsOnly.BackColor = System.Drawing.Color.Transparent;
            this.chkBoxPrintTotalsOnly.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkBoxPrintTotalsOnly.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkBoxPrintTotalsOnly.ForeColor = System.Drawing.Color.Black;
            this.chkBoxPrintTotalsOnly.Location = new System.Drawing.Point(67, 220);
            this.chkBoxPrintTotalsOnly.Name = "chkBoxPrintTotalsOnly";
            this.chkBoxPrintTotalsOnly.Padding = new System.Windows.Forms.Padding(1);
            this.chkBoxPrintTotalsOnly.Size = new System.Drawing.Size(172, 20);
            this.chkBoxPrintTotalsOnly.TabIndex = 162;
            this.chkBoxPrintTotalsOnly.Text = "Print Totals Only";
            this.chkBoxPrintTotalsOnly.UseCompatibleTextRendering = true;
            this.chkBoxPrintTotalsOnly.UseVisualStyleBackColor = false;
            this.chkBoxPrintTotalsOnly.Value = null;
            this.chkBoxPrintTotalsOnly.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkBoxPrintTotalsOnly.CheckedChanged += new System.EventHandler(this.chkBoxPrintTotalsOnly_CheckedChanged);
            // 
            // dateEnding
            // 
            this.dateEnding.AutoSize = false;
            this.dateEnding.BackColor = System.Drawing.SystemColors.Window;
            this.dateEnding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dateEnding.Calendar.DayNameLength = 1;
            this.dateEnding.DisplayFormat.EmptyAsNull = true;
            this.dateEnding.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd) 
            | C1.Win.C1Input.FormatInfoInheritFlags.NullText)));
            this.dateEnding.EditFormat.EmptyAsNull = true;
            this.dateEnding.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd) 
            | C1.Win.C1Input.FormatInfoInheritFlags.NullText)));
            this.dateEnding.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateEnding.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateEnding.Location = new System.Drawing.Point(253, 88);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 158;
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
            this.dateStarting.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd) 
            | C1.Win.C1Input.FormatInfoInheritFlags.NullText)));
            this.dateStarting.EditFormat.EmptyAsNull = true;
            this.dateStarting.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.dateStarting.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd) 
            | C1.Win.C1Input.FormatInfoInheritFlags.NullText)));
            this.dateStarting.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateStarting.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDateShortTime;
            this.dateStarting.Location = new System.Drawing.Point(253, 55);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 157;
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
            this.lblReportOptions.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportOptions.Location = new System.Drawing.Point(53, 24);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 172;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(67, 55);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 171;
            this.lblStartingDate.Text = "Starting Date";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(64, 90);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 170;
            this.lblEndingDate.Text = "Ending Date";
            // 
            // inputPanelGeneralLedgerReport
            // 
            this.inputPanelGeneralLedgerReport.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelGeneralLedgerReport.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelGeneralLedgerReport.BorderThickness = 1;
            this.inputPanelGeneralLedgerReport.Font = new System.Drawing.Font("Tahoma", 9F);
            this.inputPanelGeneralLedgerReport.Location = new System.Drawing.Point(40, 33);
            this.inputPanelGeneralLedgerReport.Name = "inputPanelGeneralLedgerReport";
            this.inputPanelGeneralLedgerReport.Size = new System.Drawing.Size(447, 373);
            this.inputPanelGeneralLedgerReport.TabIndex = 169;
            this.inputPanelGeneralLedgerReport.TabStop = false;
            // 
            // frmGLReportOptionsNew
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(526, 470);
            this.Controls.Add(this.chkBoxSuppressCashAccountCredit);
            this.Controls.Add(this.cmbEndAtAccountNumber);
            this.Controls.Add(this.cmbStartAtAccountNumber);
            this.Controls.Add(this.cmbDept);
            this.Controls.Add(this.lblEndAtAccountNumber);
            this.Controls.Add(this.lblStartAtAccountNumber);
            this.Controls.Add(this.lblDepartment);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.chkBoxPrintExtraEntry);
            this.Controls.Add(this.chkBoxSuppressCashAccountDebit);
            this.Controls.Add(this.chkBoxPrintInSpecialFormat);
            this.Controls.Add(this.chkBoxPrintTotalsOnly);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelGeneralLedgerReport);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmGLReportOptionsNew";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "General Ledger Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndAtAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbStartAtAccountNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelGeneralLedgerReport)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

    }
}
