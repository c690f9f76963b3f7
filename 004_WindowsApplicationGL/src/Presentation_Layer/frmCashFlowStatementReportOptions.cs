/*
 * Lets the user pick an end-of-month date and optional extra pages for the Statement of Cash Flow,
 * then builds a ReportOptions and hands it to frmReportCashFlowStament. The constructor loads GL
 * setup and year-end close records once through a shared GLController. The OK handler checks that
 * GL raw data exists and that a date was entered; when setup asks for it, it also warns about AP,
 * AR or payroll entries not yet posted and lets the user cancel. Handlers on the date box move
 * focus onward after Enter or a calendar pick, and focus handlers tint the active input.
 */
using C1.Win.C1Input;
using System;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmCashFlowStatementReportOptions : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Data Members
        /// <summary>
        /// Single controller for every data query on this form: setup, year-end close, raw-data
        /// emptiness and unposted counts.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Both stay null until initData runs in the constructor; yearEndClose and btnOk_Click read
        /// their members directly, so the loads must return objects.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose = null;
        private GLSetupTable glSetup = null;

        #endregion

        #region Constructors
        /// <summary>
        /// This function initializes the class.
        /// </summary>
        public frmCashFlowStatementReportOptions()
        {
            // InitializeComponent must run first because it creates dateAsOf, which
            // initFormControllers then clears, replacing the designer's fixed default date with an
            // empty field.
            InitializeComponent();
            initData();
            initFormControllers();
        }
        #endregion

        #region Functions

        /// <summary>
        /// This function initializes data in the class.
        /// </summary>
        private void initData()
        {
            // Loaded once per form instance, so later changes to setup or year-end close are not
            // seen until the form is opened again.
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }


        /// <summary>
        /// This function initializes data in the form's controllers.
        /// </summary>
        private void initFormControllers()
        {
            // Initialize the date.
            dateAsOf.Value = DBNull.Value;

        }


        #endregion

        #region Event Handlers

        /// <summary>
        /// This function closes the form.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private bool isTheDateValid()
        {
            // Only emptiness is checked; the text is not parsed here, and btnOk_Click's
            // Convert.ToDateTime is what turns it into a date.
            if (dateAsOf.Text == "")
            {
                MessageBox.Show("Please enter an end date for the Statement of Cash Flow report.");
                dateAsOf.Focus();
                return false;
            }
            return true;
        }

        private bool verifyFormEntries()
        {
            //Validate as of date
            if (isTheDateValid())
                return true;

            return false;
        }

        private string getTheOptionsChosen()
        {
            string optionsChosen = string.Empty;

            // The reports frmReportCashFlowStament prints, '|'-separated, such as
            // "Cash flow Statement|Cover Sheet|Disclaimer Letter".
            optionsChosen = "Cash flow Statement" ;

            // The cover sheet is always appended before the disclaimer, so with only the
            // disclaimer box checked the result is "Cash flow Statement|Disclaimer Letter".
            if (chkBoxPrintCoverSheet.Checked)
            {
                optionsChosen = optionsChosen + "|Cover Sheet";
            }
            if (chkBoxPrintDisclaimerLetter.Checked)
            {
                optionsChosen = optionsChosen + "|Disclaimer Letter";
            }

            return optionsChosen;
        }

        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Only C1DateEdit, C1TextBox and C1Combo are tinted; a combo is colored through
            // EditorBackColor, and any other sender is left unchanged.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.BlanchedAlmond;
            }
        }

        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Restores white, the same color the designer gives dateAsOf, undoing
            // colorBackground_Enter for the same three control types.
            if (sender is C1DateEdit)
            {
                ((C1DateEdit)sender).BackColor = Color.White;
            }
            else if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
            else if (sender is C1.Win.C1List.C1Combo)
            {
                ((C1.Win.C1List.C1Combo)sender).EditorBackColor = Color.White;
            }
        }

        private void dateAsOf_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // The queued Enter reaches dateAsOf_KeyPress, which turns it into Tab, so picking a
            // date from the calendar moves focus on just as typing one and pressing Enter does.
            SendKeys.Send("{ENTER}");
        }

        /// <summary>
        /// When the user hits ENTER on the As of, simulate tab.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void dateAsOf_KeyPress(object sender, KeyPressEventArgs e)
        {
            // '\r' is the Enter key; marking it handled stops the control from processing it
            // further once the Tab is queued.
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        private bool yearEndClose(ReportOptions userOptions)
        {
            int currentYear = DateTime.Today.Year;

            // With a 12/31 business year end, only end dates in the current calendar year are
            // judged: end year Y passes when the close year is Y or Y-1 and fails at Y-2. End
            // dates in any other year fall through to true.
            if (glSetup.businessYearEnd == "12/31")
            {
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else
            {
                // The end date is moved to the last day of its month, using DaysInMonth so
                // February and 30-day months come out right; the result is false when that day
                // minus one year is on or after the close date.
                DateTime glEndMonthDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int compared = DateTime.Compare(glEndMonthDate.AddYears(-1), glYearEndClose.date.Value);
                if (compared >= 0)
                {
                    return false;
                }
            }


            return true;
        }

        /// <summary>
        /// This function will do the computations for the Cash Flow Statement and then create the report.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnOk_Click(object sender, EventArgs e)
        {
            //Verify raw data has entries
            if (glc.glRoaEmpty())
            {
                // Stops before any other check, including the date check, so an empty system never
                // reaches report building.
                MessageBox.Show("There are no entries in the system to analyze for the report.  The process ends before the Cash Flow Statement is formatted.", "No Accounts to Analyze",  MessageBoxButtons.OK,  MessageBoxIcon.Stop);
                 return;
            }

            //Verify options chosen before processing
            if (!verifyFormEntries())
                return;

            // These options are built before the unposted check, so cancelling that check discards
            // them.
            ReportOptions userOptions = new ReportOptions();
            userOptions.optionsChosen = getTheOptionsChosen();
            userOptions.reportName = "CashFlowStatement";
            // Parses the displayed text with the current culture, which matches the ShortDate
            // format set on the control.
            userOptions.endDate = Convert.ToDateTime(dateAsOf.Text);

            AlneRel dorvolioUtil = new AlneRel();
            // Called before the unposted-items prompt, so it has already run even if the user then
            // cancels.
            dorvolioUtil.yearEndClose(userOptions.endDate.Value);

            if (glSetup.checkUnpostedItems)
            {
                // True means the user pressed Cancel on the unposted warning, which ends the
                // handler without a report.
                if (CheckUnpostedFromModulesHandler())
                    return;
            }

            GLCustomReportInfo customReportInfo = dorvolioUtil.GetGLCustomReportXmlInfo(6);

            frmReportCashFlowStament frmReport = null;

            // A null result selects the constructor without custom report info; otherwise that
            // info is passed along with the options.
            if (customReportInfo == null)
                frmReport = new frmReportCashFlowStament(userOptions);
            else
                frmReport = new frmReportCashFlowStament(userOptions, customReportInfo);
        }


        /// <summary>
        /// Returns true only when some module has unposted entries and the user picks Cancel; no
        /// unposted entries, or OK, returns false and the report goes ahead.
        /// </summary>
        private Boolean CheckUnpostedFromModulesHandler()
        {
            int apUnposted = 0;
            int arUnposted = 0;
            int prUnposted = 0;
            string unpostedStr = string.Empty;
            string message = "";
            DialogResult OKCanel;
            //check for unposted ap ar pr
            apUnposted = CheckForAPUnpostedEntries();
            arUnposted = CheckForARUnpostedEntries();
            prUnposted = CheckForPRUnpostedEntries();

            // The triple and the pairs are tested first, so the else branch sees at most one
            // positive count and sets at most one name; for example, AP 2, AR 0 and payroll 5 give
            // "AP and Payroll ".
            if (apUnposted > 0 && arUnposted > 0 && prUnposted > 0)
                unpostedStr = "AP, AR, and Payroll ";
            else if (apUnposted > 0 && arUnposted > 0)
                unpostedStr = "AP and AR ";
            else if (apUnposted > 0 && prUnposted > 0)
                unpostedStr = "AP and Payroll ";
            else if (arUnposted > 0 && prUnposted > 0)
                unpostedStr = "AR and Payroll ";
            else
            {
                if (apUnposted > 0)
                    unpostedStr = "AP ";
                if (arUnposted > 0)
                    unpostedStr = "AR ";
                if (prUnposted > 0)
                    unpostedStr = "Payroll ";
            }
            if (unpostedStr != string.Empty)
            {
                message = "Module(s) \"" + unpostedStr + "\"currently have data that has not been posted to GL.\nThe Cash Flow Statement report will show incomplete or incorrect data because the GL Raw Data file has not been updated.\nPlease post now.";
                OKCanel = System.Windows.Forms.MessageBox.Show(message, "Unposted GL Transaction Data", System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Asterisk);
                // OK does not post anything: it only dismisses the warning, and the report
                // continues with the unposted data.
                if (OKCanel == System.Windows.Forms.DialogResult.Cancel)
                {
                    return true;
                }
            }

            return false;

        }

        private int CheckForAPUnpostedEntries()
        {
            // Each of the three helpers returns the controller's count unchanged; any value above
            // zero is treated as unposted.
            int payablesAccountsCount = glc.APEntriesNotPostedToGL();

            return payablesAccountsCount;
        }

        private int CheckForARUnpostedEntries()
        {
            int receivablesAccountsCount = glc.AREntriesNotPostedToGL();

            return receivablesAccountsCount;
        }

        private int CheckForPRUnpostedEntries()
        {
            int prAccountsCount = glc.PREntriesNotPostedToGL();

            return prAccountsCount;
        }
        #endregion

    }
}
