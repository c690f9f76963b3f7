/*
 * Collects a date range and either one cash account or a beginning and ending cash account range
 * for the cash receipts report, checks them, and packs them into a ReportOptions record. On
 * construction the form loads setup and year-end records through GLController and binds three
 * combos to chart-of-accounts lists, leaving the range combos disabled until the multiple-accounts
 * box is checked. Enter-key and drop-down handlers fill the ending date from the starting date and
 * move focus with a simulated Tab, and they refuse to leave an account combo whose text is not in
 * the chart. OK runs the glRoaEmpty check, then verifyFormEntryInvalid, then getTheOptionsChosen,
 * an AlneRel.yearEndClose call on the end date and, when setup asks for it, a prompt about
 * unposted AP, AR and PR entries, before frmReportCashReceipts is constructed. accountEntryFound
 * reads the shared coas field, which holds the list loaded last.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// Options dialog whose work happens in event handlers; the OK button drives validation and
    /// building the report options, and the Close button only closes the form.
    /// </summary>
    public class frmCashReceiptsReportOptions : C1RibbonForm
    {
        /// <summary>
        /// Single controller instance through which every database read on this form goes: setup,
        /// year-end close, chart of accounts, the ROA check and the unposted-entry counts.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Reassigned by each of the three combo initializers, so after construction it holds the
        /// list from initCmbEndCashAcct; accountEntryFound searches this list for every combo.
        /// </summary>
        private List<ChartOfAccountsTable> coas = null;
        /// <summary>
        /// Loaded once in the constructor; yearEndClose reads its date, so it must be loaded before
        /// that method runs.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose = null;
        /// <summary>
        /// Loaded once in the constructor; btnOk_Click reads checkUnpostedItems and yearEndClose
        /// reads businessYearEnd from it.
        /// </summary>
        private GLSetupTable glSetup = null;

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1List.C1Combo cmbBeginCashAcct;
        private System.Windows.Forms.Label lblBeginCashAccount;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1List.C1Combo cmbEndCashAcct;
        private C1.Win.C1List.C1Combo cmbCashAcctNumber;
        private System.Windows.Forms.Label lblEndCashAcct;
        private System.Windows.Forms.Label lblCashAcctNumner;
        private C1.Win.C1Input.C1CheckBox chkUseMultipleCashAcctNums;
        private C1.Win.C1Input.C1DateEdit dateEnding;
        private C1.Win.C1Input.C1DateEdit dateStarting;
        private System.Windows.Forms.Label lblReportOptions;
        private System.Windows.Forms.Label lblStartingDate;
        private System.Windows.Forms.Label lblEndingDate;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelCashReceipts;

        /// <summary>
        /// The order matters: InitializeComponent creates the controls that initFormControllers
        /// binds and disables, and initGlSysInfo loads the setup records that the OK path reads
        /// later.
        /// </summary>
        public frmCashReceiptsReportOptions()
        {
            InitializeComponent();
            initGlSysInfo();
            initFormControllers();
        }

        /// <summary>
        /// Both records are read once per form instance and kept for the life of the dialog, so
        /// setup changes made while the dialog is open are not seen.
        /// </summary>
        private void initGlSysInfo()
        {
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        /// <summary>
        /// Clearing both dates to DBNull makes their Text empty, which replaces the designer
        /// values, so isTheDateInvalid forces the user to enter both dates. The beginning and
        /// ending combos and their labels start disabled and are turned on only by
        /// chkUseMultipleCashAcctNums_Click, so by default the report covers the single account in
        /// cmbCashAcctNumber.
        /// </summary>
        private void initFormControllers()
        {
            dateStarting.Value = DBNull.Value;
            dateEnding.Value   = DBNull.Value;
            initCmbCashAcctNumber();
            initCmbBeginCashAcct();
            initCmbEndCashAcct();
            lblBeginCashAccount.Enabled = false;
            lblEndCashAcct.Enabled = false;
            cmbBeginCashAcct.Enabled = false;
            cmbEndCashAcct.Enabled = false;
        }


        /*******************************************************************************
       * Subject:      The getDropDownWidth function returns the width to be used    *
       *               by the 1st column of the combo box.  Asisst with columns      *
       *               that are not visible as well.                                 *
       *******************************************************************************/
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Measures every row's text in the given column with the combo's font and keeps the
            // widest, with a floor of 20 pixels. For rows measuring 35 and 48 pixels the result is
            // 48; for an empty list, or for rows all narrower than 20, it is 20.
            string displayAcctno = string.Empty;
            int gridWidth = 20;
            int tempWidth = 0;

            // ListCount is only meaningful after DataSource is set, so callers must bind the list
            // before measuring.
            for (int x = 0; x < cmb.ListCount; x++)
            {
                displayAcctno = cmb.GetItemText(x, colName);
                tempWidth = System.Windows.Forms.TextRenderer.MeasureText(displayAcctno, cmb.Font).Width;
                if (tempWidth > gridWidth)
                {
                    gridWidth = tempWidth;
                }
            }
            return gridWidth;
        }

        /*******************************************************************************
        * Subject:      The getDropDownWidth function returns the width to be used    *
        *               by the 2nd column of the combo box.  Asisst with columns      *
        *               that are not visible as well.                                 *
        *******************************************************************************/
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Same widest-text measurement as getDropDownWidthCol1, with the same 20-pixel floor,
            // but with the vertical scroll bar width added so the last column is not covered when
            // the list scrolls. For a widest name of 120 pixels and a 17-pixel scroll bar the
            // result is 137.
            string displayDescription = string.Empty;
            int gridWidth = 20;
            int tempWidth = 0;

            for (int x = 0; x < cmb.ListCount; x++)
            {
                displayDescription = cmb.GetItemText(x, colName);
                tempWidth = System.Windows.Forms.TextRenderer.MeasureText(displayDescription, cmb.Font).Width;
                if (tempWidth > gridWidth)
                {
                    gridWidth = tempWidth;
                }
            }
            return gridWidth + SystemInformation.VerticalScrollBarWidth;
        }


        /**************************************************************************************
       * Subject:    This function is used to initialize (fill) the combobox with Cash        *
       *             Account records.                                                         *
       **************************************************************************************/
        private void initCmbCashAcctNumber()
        {
            // Binds the single-account combo to a fresh chart-of-accounts load and also stores
            // that list in coas; the two range initializers that run after this one replace coas
            // again.
            coas = glc.populateChartOfAccounts();
            cmbCashAcctNumber.DataSource = coas;

            // Hides every bound column but accountNumber and accountName; these column names must
            // match ChartOfAccountsTable properties or the DisplayColumns lookup fails.
            cmbCashAcctNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbCashAcctNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountName"].AutoSize();

            // Value and display both use accountNumber, so the combo's Text is the number that
            // accountEntryFound and getTheOptionsChosen later parse as a float.
            cmbCashAcctNumber.ValueMember   = "accountNumber";
            cmbCashAcctNumber.DisplayMember = "accountNumber";
            cmbCashAcctNumber.ColumnHeaders = false;
            cmbCashAcctNumber.ExtendRightColumn = true;

            // The widths are measured after binding because the measuring loops read the bound
            // rows; the drop-down is made exactly as wide as the two visible columns together.
            int Col1Width = getDropDownWidthCol1(cmbCashAcctNumber, "accountNumber");
            int Col2Width = getDropDownWidthCol2(cmbCashAcctNumber, "accountName");

            cmbCashAcctNumber.Splits[0].DisplayColumns["accountNumber"].Width = Col1Width;
            cmbCashAcctNumber.Splits[0].DisplayColumns["accountName"].Width = Col2Width;
            cmbCashAcctNumber.DropDownWidth = Col1Width + Col2Width;
        }


        /**************************************************************************************
       * Subject:    This function is used to initialize (fill) the combobox with COA         *
       *             records.                                                                 *
       **************************************************************************************/
        private void initCmbBeginCashAcct()
        {
            // Same binding and sizing as initCmbCashAcctNumber, applied to the beginning-of-range
            // combo; it replaces coas with its own load.
            coas = glc.populateChartOfAccounts();
            cmbBeginCashAcct.DataSource = coas;

            cmbBeginCashAcct.Splits[0].DisplayColumns["id"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbBeginCashAcct.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountName"].AutoSize();

            cmbBeginCashAcct.ValueMember = "accountNumber";
            cmbBeginCashAcct.DisplayMember = "accountNumber";
            cmbBeginCashAcct.ColumnHeaders = false;
            cmbBeginCashAcct.ExtendRightColumn = true;

            int Col1Width = getDropDownWidthCol1(cmbBeginCashAcct, "accountNumber");
            int Col2Width = getDropDownWidthCol2(cmbBeginCashAcct, "accountName");

            cmbBeginCashAcct.Splits[0].DisplayColumns["accountNumber"].Width = Col1Width;
            cmbBeginCashAcct.Splits[0].DisplayColumns["accountName"].Width = Col2Width;
            cmbBeginCashAcct.DropDownWidth = Col1Width + Col2Width;
        }


        /**************************************************************************************
       * Subject:    This function is used to initialize (fill) the combobox with COA        *
       *             records.                                                                 *
       **************************************************************************************/
        private void initCmbEndCashAcct()
        {
            // Same binding and sizing again for the end-of-range combo; as the last initializer to
            // run, its list is the one left in coas for accountEntryFound.
            coas = glc.populateChartOfAccounts();
            cmbEndCashAcct.DataSource = coas;

            cmbEndCashAcct.Splits[0].DisplayColumns["id"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbEndCashAcct.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbEndCashAcct.Splits[0].DisplayColumns["accountName"].AutoSize();

            cmbEndCashAcct.ValueMember = "accountNumber";
            cmbEndCashAcct.DisplayMember = "accountNumber";
            cmbEndCashAcct.ColumnHeaders = false;
            cmbEndCashAcct.ExtendRightColumn = true;

            int Col1Width = getDropDownWidthCol1(cmbEndCashAcct, "accountNumber");
            int Col2Width = getDropDownWidthCol2(cmbEndCashAcct, "accountName");

            cmbEndCashAcct.Splits[0].DisplayColumns["accountNumber"].Width = Col1Width;
            cmbEndCashAcct.Splits[0].DisplayColumns["accountName"].Width = Col2Width;
            cmbEndCashAcct.DropDownWidth = Col1Width + Col2Width;
        }


        /**************************************************************************************
      * Subject:    This function is used to determine whether an account number not found    *
      *             or if the combo box entry is empty.  The account entry will be the        * 
      *             account entered into the Account Number combo box.                        *
      **************************************************************************************/
        private bool accountEntryFound(string account)
        {
            // An empty entry counts as found, so this method alone never rejects a blank combo;
            // callers catch blanks themselves, with isAccountEntryEmpty before this call in single
            // mode and with isEitherAccountEntryEmpty after it in multiple mode.
            if (account.Equals(string.Empty)) return true;

            // The text must parse as a float, and the match is exact float equality against
            // accountNumber. Text the chart of accounts cannot represent, such as letters, returns
            // false.
            float accountNumber;
            if (!float.TryParse(account, out accountNumber)) return false;
            // Returns true when at least one chart row has that account number; entering 1010
            // matches a row whose accountNumber is 1010.0.
            ChartOfAccountsTable coa = coas.Find(i => i.accountNumber == accountNumber);
            if (coa == null)
                return false;
            else
                return true;
        }


        /**************************************************************************************
       * Subject:    This function sets the end of the month date from start date using       *
       *             system's calendar.  This function lessens our need to code in the 28 days.*
       **************************************************************************************/
        private void setEndOfMonthDate()
        {
            // Nothing happens when no starting date is entered, so the ending date keeps whatever
            // it had.
            if (dateStarting.Text == "") return;
            // Only the year and month of the start are used, so any day in a month gives the same
            // result.
            DateTime startOfMonth = Convert.ToDateTime(dateStarting.Text);

            // DaysInMonth handles month length and leap years: a start anywhere in February of a
            // leap year sets the end to the 29th, and any day in April sets it to the 30th.
            int daysInMonth = System.DateTime.DaysInMonth(startOfMonth.Year, startOfMonth.Month);
            DateTime dt = new DateTime(startOfMonth.Year, startOfMonth.Month, daysInMonth);
            dateEnding.Value = dt;
        }


        /***********************************************************************************
       * This function converts a C1DateEdit value to DateTime using datetime constructor *
       ***********************************************************************************/
        private DateTime convertToDateTime(C1.Win.C1Input.C1DateEdit date)
        {
            // Rebuilds the date from year, month and day only, dropping any time of day, so date
            // comparisons work on whole days. A start at 15:00 and an end at 09:00 on the same day
            // compare as equal. The cast needs Value to hold a DateTime, so callers check first
            // that the control's Text is not empty.
            int year = 0;
            int month = 0;
            int day = 0;

            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }


        /*******************************************************************
       * This function determines if the end cash account is less than   *
       * the begin cash account entered.  If less, return true.           *
       *******************************************************************/
        private bool isAccountGreaterThan()
        {
            // Despite the name, returns true when the ending account is numerically below the
            // beginning one, e.g. begin 1010 and end 1000; equal accounts are accepted. When it
            // returns true, focus moves to the ending combo.
            float beginAccount = 0;
            float endAccount = 0;

            // When either combo is blank the method returns false and makes no comparison;
            // verifyFormEntryInvalid runs isEitherAccountEntryEmpty before this method, so blanks
            // are rejected earlier.
            if (cmbBeginCashAcct.Text != "" && cmbEndCashAcct.Text != "")
            {
                // float.Parse throws on non-numeric text, so this must run only after
                // accountEntryFound has accepted both entries, as verifyFormEntryInvalid ensures.
                beginAccount = float.Parse(cmbBeginCashAcct.Text);
                endAccount = float.Parse(cmbEndCashAcct.Text);

                //////////////// If end account is less than begin account. /////////
                if (endAccount < beginAccount)
                {
                    cmbEndCashAcct.Focus();
                    return true;
                }
            }
            return false;
        }


        /************************************************************************
       * This function checks to see if the user chose to select multiple      *
       * cash accounts but the combo boxes are not filled in.                  *
       *                                                                       *
       * Returns true if we find empty cash account.                           *
       ************************************************************************/
        private bool isEitherAccountEntryEmpty()
        {
            // The beginning combo is checked first, so when both are blank the focus goes to the
            // beginning combo.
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


        /*********************************************************************************
       * This function checks the entries created by user are valid.                   *
       * Check for empty starting date first.                                          *
       * Check for empty ending date.                                                  *
       * Check the starting date to see if it is greater than ending date by the system*
       *                                                                               *
       * Return true if date format is invalid.                                        *
       *********************************************************************************/
        private bool isTheDateInvalid()
        {
            /************** Check empty date ************/
            if (dateStarting.Text == "")
            {
                // Checks run in a fixed order: starting date empty, ending date empty, then start
                // after end. Each failure shows its own message, moves focus to the field to fix
                // and returns true at once.
                MessageBox.Show("Entered a valid starting date.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateStarting.Focus();
                return true;
            }
            else if (dateEnding.Text == "")
            {
                MessageBox.Show("Select a valid ending date.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEnding.Focus();
                return true;
            }
            else
            {
                // Both sides lose their time of day in convertToDateTime before the comparison, so
                // a range that starts and ends on the same day is valid.
                int compareTo = DateTime.Compare(convertToDateTime(dateStarting),
                                                 convertToDateTime(dateEnding));

                /************** Check invalid date ************/
                if (compareTo > 0)
                {
                    MessageBox.Show("The Start date is greater than the End date.",
                        "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    dateEnding.Focus();
                    return true;
                }
                else
                    return false;
            }
        }

        //
        // Make sure there is an entry.
        //
        private bool isAccountEntryEmpty()
        {
            // Used only in single-account mode; the range combos are checked by
            // isEitherAccountEntryEmpty.
            if (cmbCashAcctNumber.Text == string.Empty)
                return true;
            else
                return false;
        }


        /*************************************************************************************
        * This function get the user's options.  Saves us time coding every option.          *
        *                                                                                     *
        * Returns a record with all options chosen.                                           *
        *************************************************************************************/
        private ReportOptions getTheOptionsChosen()
        {
            // Assumes verifyFormEntryInvalid has returned false: both dates hold values and the
            // account text parses, otherwise the conversions and float.Parse calls here throw.
            ReportOptions options = new ReportOptions();
            string optionsChosen = string.Empty;

            // This fixed report key is stored in optionsChosen so the receiving report can tell
            // which options record it was given.
            optionsChosen = "CashReceiptsReport";                                       //the report frmReportCashReceipts prints

            options.optionsChosen = optionsChosen;
            options.startDate = convertToDateTime(dateStarting);
            options.endDate = convertToDateTime(dateEnding);

            /*********** Check to see if multiple cash accounts were chosen. ************/
            if (chkUseMultipleCashAcctNums.Checked == true)
            {
                // In range mode the two combos give the bounds as typed; verifyFormEntryInvalid
                // has already required that end is not below begin.
                options.startAccountNumber = float.Parse(cmbBeginCashAcct.Text);
                options.endAccountNumber = float.Parse(cmbEndCashAcct.Text);
            }
            else
            {
                // A single account becomes a one-account range: entering 1010 gives start 1010 and
                // end 1010, so the report code can treat both modes the same way.
                options.startAccountNumber = float.Parse(cmbCashAcctNumber.Text);
                options.endAccountNumber = options.startAccountNumber;
            }

            return options;
        }


        /*******************************************************************************
        * This routine checks for valid entries by the user.  Ensures the entered      *
        * cash account numbers are found in the chart of accounts and/or field is not  *
        * left blank by the user.  Also, make sure dates are not invalid.              *
        *                                                                              *
        * Returns false if all entries are valid ; otherwise, return true.             *
        *******************************************************************************/
        private bool verifyFormEntryInvalid()
        {
            /*************** Check for an invalid date ***************/
            if (isTheDateInvalid())
            {
                // Date problems are reported before any account problem, and isTheDateInvalid has
                // already shown its own message.
                return true;
            }
            else
            {
                /**** Check first for account number entered and empty ****/
                if (chkUseMultipleCashAcctNums.Checked == false)
                {
                    // In single mode the blank check comes before the lookup because
                    // accountEntryFound accepts blank text.
                    if (isAccountEntryEmpty())
                    {
                        MessageBox.Show("Empty Cash Account Number field.", "Error", 
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);

                        cmbCashAcctNumber.Focus();
                        return true;
                    }
                    if (!accountEntryFound(cmbCashAcctNumber.Text))
                    {
                        MessageBox.Show("Cannot find the cash account entered.", "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);

                        cmbCashAcctNumber.Focus();
                        return true;
                    }
                }
                else if (chkUseMultipleCashAcctNums.Checked == true)
                {
                    /***** Make sure beginning account entry was FOUND in the chart of accounts *****/
                    if (!accountEntryFound(cmbBeginCashAcct.Text))
                    {
                        MessageBox.Show("Cannot find the beginning account entered.", "Error", 
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);

                        cmbBeginCashAcct.Focus();
                        return true;
                    }

                    /***** Make sure ending account entry was FOUND in the chart of accounts *****/
                    if (!accountEntryFound(cmbEndCashAcct.Text))
                    {
                        MessageBox.Show("Cannot find the ending account entered.", "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);

                        cmbEndCashAcct.Focus();
                        return true;
                    }

                    ///// Make sure entries are not empty. /////
                    if (isEitherAccountEntryEmpty())
                    {
                        // isEitherAccountEntryEmpty has already moved focus to the blank combo, so
                        // only the message is shown here.
                        MessageBox.Show("Field is empty on either the Beginning or Ending Account Number.", "Error", 
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return true;
                    }


                    /********* Check to see which account number is greater ************/
                    if (isAccountGreaterThan())
                    {
                        // isAccountGreaterThan returns true when the ending account is below the
                        // beginning one, and has already focused the ending combo.
                        MessageBox.Show("The Ending Account Number you entered was greater " +
                                        "than the Beginning Account Number.", "Error", 
                                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return true;
                    }
                }
                // Reached only when every check in the chosen mode has passed.
                return false;
            }
        }


        /*******************************************************************************
      * There are 2 arguments in this function. But, we are only concerned with the  *
      * sender to overcome code duplicates.  We can either have a DateEdit, TextBox,  *
      * or Combo.                                                                     *
      *******************************************************************************/
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            // Shared Enter handler wired to both date fields and all three combos. Date and text
            // boxes colour their BackColor, while combos colour only their EditorBackColor, which
            // is the text area of the combo.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1TextBox)(C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.BlanchedAlmond;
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


        /*******************************************************************************
       * There are 2 arguments in this function. But, we are only concerned with the  *
       * sender to overcome code duplicates.  We can either have a DateEdit, TextBox,  *
       * or Combo.                                                                     *
       *******************************************************************************/
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            // Shared Leave handler, the counterpart of colorBackground_Enter, setting the same
            // property back to white for each control type.
            if (sender is C1.Win.C1Input.C1DateEdit)
            {
                ((C1.Win.C1Input.C1TextBox)(C1.Win.C1Input.C1DateEdit)sender).BackColor = Color.White;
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


        /*******************************************
       * Cancel activity on form frmReportOption.  *
       *******************************************/
        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Wired to btnClose in InitializeComponent; it only closes the form, with no
            // validation.
            this.Close();
        }


        /********************************************************************
       * This function fires after user selects end of date of the month. *
       * Uses SendKeys to shift focus to cmbCashAcctNo.                   *     
       ********************************************************************/
        private void dateStarting_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Choosing a starting date from the calendar also sets the ending date to the last day
            // of that month, then tabs to the ending date field, which follows it in the tab
            // order.
            setEndOfMonthDate();
            SendKeys.Send("{TAB}");
        }


        private void dateStarting_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter in the starting date behaves like picking from the calendar: the ending date
            // is filled to month end and focus moves on. Marking the key handled keeps the
            // carriage return from reaching the control.
            if (e.KeyChar == '\r')
            {
                setEndOfMonthDate();
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }


        /****************************************************************
       * This function allows the user to shift focus via the 'enter'  *
       * key.                                                          *
       ****************************************************************/
        private void dateEnding_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Focus moves on after the calendar closes; by tab order this is the single cash
            // account combo.
            SendKeys.Send("{TAB}");
        }


        private void dateEnding_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter moves focus on like Tab, and marking it handled stops the control from
            // processing the carriage return itself.
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }


        /*************************************************************************
      * This function allows the user to shift focus via the 'enter' key only  *
      * if the account value is found in our chart of accounts.                *
      *                                                                        *
      * Check first to see if value is in our array.                           *
      *************************************************************************/
        private void cmbCashAcctNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // The key is marked handled before the lookup, so Enter never reaches the combo,
                // whether the entry is found or not.
                e.Handled = true;
                // Focus moves on only for a known account or a blank entry, since
                // accountEntryFound accepts blanks. From here Tab skips the range combos while
                // they are disabled and lands on OK.
                if (accountEntryFound(cmbCashAcctNumber.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    // The message box takes focus, so focus is sent back to the combo afterwards
                    // so the entry can be corrected.
                    MessageBox.Show("Cannot find the cash account entered.");
                    cmbCashAcctNumber.Focus();
                }
            }
        }


        private void cmbCashAcctNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Picking a row from the list commits the choice and tabs on at once, with no lookup,
            // because a listed row always comes from the chart.
            SendKeys.Send("{TAB}");
        }


        /*********************************************************************
        * This function allows the user to select more than one cash account *
        * for the reports.                                                   *   
        *********************************************************************/
        private void chkUseMultipleCashAcctNums_Click(object sender, EventArgs e)
        {
            // Turning range mode on enables the range fields and clears the single account so only
            // one mode has data; focus moves to the beginning combo before the ending combo is
            // enabled.
            if (chkUseMultipleCashAcctNums.Checked == true)
            {
                lblBeginCashAccount.Enabled = true;
                lblEndCashAcct.Enabled = true;
                cmbBeginCashAcct.Enabled = true;
                cmbBeginCashAcct.Focus();
                cmbEndCashAcct.Enabled = true;

                /****** Clear 1st account combo box ******/
                cmbCashAcctNumber.Text = string.Empty;
            }
            else
            {
                lblBeginCashAccount.Enabled = false;
                lblEndCashAcct.Enabled = false;

                /***** Clear both combo boxes *****/
                cmbBeginCashAcct.Text = string.Empty;
                cmbEndCashAcct.Text = string.Empty;

                cmbBeginCashAcct.Enabled = false;
                cmbEndCashAcct.Enabled = false;
            }
        }


        /****************************************************************************
       * This function allows the user to shift focus via the 'enter' key only     *
       * if the account value is found in our chart of accounts.                   *
       ****************************************************************************/
        private void cmbBeginCashAcct_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // Same Enter behaviour as the single account combo: the key is suppressed, focus
                // moves on only if the entry is found or blank, and otherwise an error is shown
                // and focus stays here.
                e.Handled = true;
                if (accountEntryFound(cmbBeginCashAcct.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Cannot find the beginning account entered.");
                    cmbBeginCashAcct.Focus();
                }
            }
        }


        private void cmbBeginCashAcct_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // A row picked from the list tabs on to the ending combo, which follows this one in
            // the tab order.
            SendKeys.Send("{TAB}");
        }


        private void cmbEndCashAcct_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // Same Enter behaviour as the beginning combo; when found, Tab moves on to the OK
                // button.
                e.Handled = true;
                if (accountEntryFound(cmbEndCashAcct.Text))
                {
                    SendKeys.Send("{TAB}");
                }
                else
                {
                    MessageBox.Show("Cannot find the ending account entered.");
                    cmbEndCashAcct.Focus();
                }
            }
        }


        private void cmbEndCashAcct_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // A row picked from the list tabs on to the OK button.
            SendKeys.Send("{TAB}");
        }


        /// <summary>
        /// Reads glSetup and glYearEndClose, so initGlSysInfo must have run, and the year-end close
        /// date must hold a value. In the "N" calendar branch, an end date in the current year Y
        /// gives true when the close year is Y or Y-1 and false otherwise; an end date in any other
        /// year skips the check and gives true.
        /// </summary>
        private bool yearEndClose(ReportOptions userOptions)
        {
            /* Get today's year */
            int currentYear = System.DateTime.Today.Year;

            /************ Check to see if Gl System Calendar chosen is default (N) *************/
            if (glSetup.businessYearEnd == "N")
            {
                if (userOptions.endDate.Value.Year == currentYear)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
                }
            }
            else
            {
                // Despite its name, this is the last day of the end date's month: any end date in
                // June of year Y becomes the 30th of June, Y.
                DateTime firstOfNextMonth = new DateTime(userOptions.endDate.Value.Year,
                                                         userOptions.endDate.Value.Month,
                                                         DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));

                // Steps back one year and compares with the close date: when the last day of the
                // month, one year earlier, is on or after the close date the method returns false;
                // otherwise it falls through to true.
                int compareTo = DateTime.Compare(firstOfNextMonth.AddYears(-1), glYearEndClose.date.Value);

                if (compareTo >= 0)
                    return false;
            }

            return true;
        }


        /*******************************************************************************
        * This function starts the Cash Receipts process. Here we check to make sure   *
        * the RoaSetup table is not empty.  Checks for invalid entries such as empty   *
        * entries or not found and passes appropriete message.                         *
        *                                                                              *
        * If entries are valid the report is created; otherwise, stop the Cash         *
        * Receipts operation and display proper message to the user.                   *
        *******************************************************************************/
        private void btnOk_Click(object sender, EventArgs e)
        {
            // glRoaEmpty is checked before any form validation, so a user with an empty table sees
            // only this message, whatever has been typed.
            if (glc.glRoaEmpty())
            {
                MessageBox.Show("Cannot find any tax map numbers.  Please enter a tax map number "
                              + "in which an assessment was allocated before generating report.", "Error", 
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            else
            {
                // verifyFormEntryInvalid shows its own messages and sets focus, so the click
                // handler simply stops when it returns true.
                if (verifyFormEntryInvalid())
                    return;
                else
                {
                    ReportOptions userOptions = new ReportOptions();

                    // getTheOptionsChosen builds a new record, so the object created on the line
                    // above is replaced here.
                    userOptions = getTheOptionsChosen();

                    // Runs before the unposted check on every valid click, with the end date taken
                    // from the options just built.
                    AlneRel Amut = new AlneRel();
                    Amut.yearEndClose(userOptions.endDate.Value);

                    // The unposted prompt appears only when setup enables it; choosing Cancel
                    // there returns before the report form is constructed.
                    if (glSetup.checkUnpostedItems)
                    {
                        if (CheckUnpostedFromModulesHandler() == true)
                            return;
                    }

                    // The report form receives the validated options; any date and account checks
                    // it needs have already run here.
                    frmReportCashReceipts frmCashReceipts = new frmReportCashReceipts(userOptions);
                }
            }
        }





        /***********************************************************************************
         * Subject: We need to check to see if there are any unposted invoices from other  *
         *          modules.                                                               *
         ***********************************************************************************/
        private bool CheckUnpostedFromModulesHandler()
        {
            // All three module counts are always fetched, even when the first is nonzero, because
            // the message names every module that has unposted entries.
            int APunposted = 0;
            int ARunposted = 0;
            int PRunposted = 0;

            string moduleMessageBuilder = string.Empty;
            string warningMessage = "";

            APunposted = CheckForAPUnpostedEntries();
            ARunposted = CheckForARUnpostedEntries();
            PRunposted = CheckForPRUnpostedEntries();

            /**** Add eachevaluation the string message to the String builder ****/
            if (APunposted > 0 && ARunposted > 0 && PRunposted > 0)
                moduleMessageBuilder = " AP, AR, and PR";
            else if (APunposted > 0 && ARunposted > 0)
                moduleMessageBuilder = " AP and AR";
            else if (APunposted > 0 && PRunposted > 0)
                moduleMessageBuilder = " AP and PR";
            else if (ARunposted > 0 && PRunposted > 0)
                moduleMessageBuilder = " AR and PR";
            else
            {
                // Only zero or one count can be positive by this point, since every pair was
                // handled above, so at most one of these three assignments happens.
                if (APunposted > 0) moduleMessageBuilder = " AP";
                if (ARunposted > 0) moduleMessageBuilder = " AR";
                if (PRunposted > 0) moduleMessageBuilder = " PR";
            }

            /********************* Display string created above to user. *******************/
            if (moduleMessageBuilder != string.Empty)
            {
                warningMessage = "The " + moduleMessageBuilder + " module has an entry(s) of " +
                                 "an unposted nature.  These entries will\r\n" +
                                 "not be included in the Gl yearly close.  Are you sure you want " +
                                 "to continue?";

                // OK means go ahead anyway; only Cancel makes the method return true, which stops
                // btnOk_Click.
                DialogResult Result = MessageBox.Show(warningMessage, "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);

                if (Result == DialogResult.Cancel)
                {
                    return true;
                }
            }
            return false;
        }

        /*******************************************
        * Returns number of unposted AP entries.   *
        *******************************************/
        private int CheckForAPUnpostedEntries()
        {
            // Returns the controller's count of AP entries not yet posted to the GL; any value
            // above zero counts as unposted.
            return glc.APEntriesNotPostedToGL();
        }

        /***********************************************
        * Returns number of unposted accounting distns.* 
        ***********************************************/
        private int CheckForARUnpostedEntries()
        {
            // Returns the controller's count of AR entries not yet posted to the GL; any value
            // above zero counts as unposted.
            return glc.AREntriesNotPostedToGL();
        }


        /************************************************
        * Returns number of unposted payroll accounts.  *
        ************************************************/
        private int CheckForPRUnpostedEntries()
        {
            // Returns the controller's count of PR entries not yet posted to the GL; any value
            // above zero counts as unposted.
            return glc.PREntriesNotPostedToGL();
        }


        /**********************************************************************************
        * Subject:      We need to dispose of any/all unmanaged resources when the form  *
        *               gets destroyed.  Clean it up when garbage collector kicks off.   *
        **********************************************************************************/
        protected override void Dispose(bool disposing)
        {
            // Only disposes of the designer's components container, and only during an explicit
            // Dispose; the base class then releases the form's own handles.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


        /// <summary>
        /// Builds and wires every control. The tab indices order the fields as starting date,
        /// ending date, single account, beginning account, ending account, OK and Close, which the
        /// SendKeys Tab handlers depend on. All five input fields share the colorBackground Enter
        /// and Leave handlers, and btnClose is wired to btnCancel_Click. The date values set here
        /// are replaced with DBNull by initFormControllers.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCashReceiptsReportOptions));
            this.cmbBeginCashAcct = new C1.Win.C1List.C1Combo();
            this.lblBeginCashAccount = new System.Windows.Forms.Label();
            this.btnClose = new C1.Win.C1Input.C1Button();
            this.btnOk = new C1.Win.C1Input.C1Button();
            this.cmbEndCashAcct = new C1.Win.C1List.C1Combo();
            this.cmbCashAcctNumber = new C1.Win.C1List.C1Combo();
            this.lblEndCashAcct = new System.Windows.Forms.Label();
            this.lblCashAcctNumner = new System.Windows.Forms.Label();
            this.chkUseMultipleCashAcctNums = new C1.Win.C1Input.C1CheckBox();
            this.dateEnding = new C1.Win.C1Input.C1DateEdit();
            this.dateStarting = new C1.Win.C1Input.C1DateEdit();
            this.lblReportOptions = new System.Windows.Forms.Label();
            this.lblStartingDate = new System.Windows.Forms.Label();
            this.lblEndingDate = new System.Windows.Forms.Label();
            this.inputPanelCashReceipts = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)(this.cmbBeginCashAcct)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndCashAcct)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAcctNumber)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelCashReceipts)).BeginInit();
            this.SuspendLayout();
            // 
            // cmbBeginCashAcct
            // 
            this.cmbBeginCashAcct.AddItemSeparator = ';';
            this.cmbBeginCashAcct.AutoCompletion = true;
            this.cmbBeginCashAcct.AutoSize = false;
            this.cmbBeginCashAcct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbBeginCashAcct.Caption = "";
            this.cmbBeginCashAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbBeginCashAcct.ColumnHeaders = false;
            this.cmbBeginCashAcct.ContentHeight = 16;
            this.cmbBeginCashAcct.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbBeginCashAcct.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbBeginCashAcct.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbBeginCashAcct.EditorBackColor = System.Drawing.Color.White;
            this.cmbBeginCashAcct.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbBeginCashAcct.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbBeginCashAcct.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbBeginCashAcct.Images"))));
            this.cmbBeginCashAcct.Location = new System.Drawing.Point(244, 233);
            this.cmbBeginCashAcct.MatchEntryTimeout = ((long)(2000));
            this.cmbBeginCashAcct.MaxDropDownItems = ((short)(10));
            this.cmbBeginCashAcct.MaxLength = 32767;
            this.cmbBeginCashAcct.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbBeginCashAcct.Name = "cmbBeginCashAcct";
            this.cmbBeginCashAcct.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbBeginCashAcct.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbBeginCashAcct.Size = new System.Drawing.Size(110, 20);
            this.cmbBeginCashAcct.TabIndex = 173;
            this.cmbBeginCashAcct.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbBeginCashAcct.SelectionChangeCommitted += new System.EventHandler(this.cmbBeginCashAcct_SelectionChangeCommitted);
            this.cmbBeginCashAcct.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbBeginCashAcct.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbBeginCashAcct_KeyPress);
            this.cmbBeginCashAcct.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbBeginCashAcct.PropBag = resources.GetString("cmbBeginCashAcct.PropBag");
            // 
            // lblBeginCashAccount
            // 
            this.lblBeginCashAccount.BackColor = System.Drawing.Color.Transparent;
            this.lblBeginCashAccount.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblBeginCashAccount.Location = new System.Drawing.Point(63, 233);
            this.lblBeginCashAccount.Name = "lblBeginCashAccount";
            this.lblBeginCashAccount.Size = new System.Drawing.Size(207, 20);
            this.lblBeginCashAccount.TabIndex = 184;
            this.lblBeginCashAccount.Text = "Beginning Cash Account";
            // 
            // btnClose
            // 
            this.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnClose.Location = new System.Drawing.Point(304, 364);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(110, 35);
            this.btnClose.TabIndex = 176;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOk
            // 
            this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOk.Location = new System.Drawing.Point(188, 364);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(110, 35);
            this.btnOk.TabIndex = 175;
            this.btnOk.Text = "OK";
            this.btnOk.UseVisualStyleBackColor = true;
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // cmbEndCashAcct
            // 
            this.cmbEndCashAcct.AddItemSeparator = ';';
            this.cmbEndCashAcct.AutoCompletion = true;
            this.cmbEndCashAcct.AutoSize = false;
            this.cmbEndCashAcct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbEndCashAcct.Caption = "";
            this.cmbEndCashAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbEndCashAcct.ColumnHeaders = false;
            this.cmbEndCashAcct.ContentHeight = 16;
            this.cmbEndCashAcct.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbEndCashAcct.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbEndCashAcct.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbEndCashAcct.EditorBackColor = System.Drawing.Color.White;
            this.cmbEndCashAcct.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbEndCashAcct.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbEndCashAcct.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbEndCashAcct.Images"))));
            this.cmbEndCashAcct.Location = new System.Drawing.Point(244, 269);
            this.cmbEndCashAcct.MatchEntryTimeout = ((long)(2000));
            this.cmbEndCashAcct.MaxDropDownItems = ((short)(10));
            this.cmbEndCashAcct.MaxLength = 32767;
            this.cmbEndCashAcct.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbEndCashAcct.Name = "cmbEndCashAcct";
            this.cmbEndCashAcct.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbEndCashAcct.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbEndCashAcct.Size = new System.Drawing.Size(110, 20);
            this.cmbEndCashAcct.TabIndex = 174;
            this.cmbEndCashAcct.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbEndCashAcct.SelectionChangeCommitted += new System.EventHandler(this.cmbEndCashAcct_SelectionChangeCommitted);
            this.cmbEndCashAcct.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbEndCashAcct.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbEndCashAcct_KeyPress);
            this.cmbEndCashAcct.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbEndCashAcct.PropBag = resources.GetString("cmbEndCashAcct.PropBag");
            // 
            // cmbCashAcctNumber
            // 
            this.cmbCashAcctNumber.AddItemSeparator = ';';
            this.cmbCashAcctNumber.AutoCompletion = true;
            this.cmbCashAcctNumber.AutoSize = false;
            this.cmbCashAcctNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.cmbCashAcctNumber.Caption = "";
            this.cmbCashAcctNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbCashAcctNumber.ColumnHeaders = false;
            this.cmbCashAcctNumber.ContentHeight = 16;
            this.cmbCashAcctNumber.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbCashAcctNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbCashAcctNumber.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            this.cmbCashAcctNumber.EditorBackColor = System.Drawing.Color.White;
            this.cmbCashAcctNumber.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbCashAcctNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbCashAcctNumber.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbCashAcctNumber.Images"))));
            this.cmbCashAcctNumber.Location = new System.Drawing.Point(244, 124);
            this.cmbCashAcctNumber.MatchEntryTimeout = ((long)(2000));
            this.cmbCashAcctNumber.MaxDropDownItems = ((short)(10));
            this.cmbCashAcctNumber.MaxLength = 32767;
            this.cmbCashAcctNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbCashAcctNumber.Name = "cmbCashAcctNumber";
            this.cmbCashAcctNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbCashAcctNumber.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbCashAcctNumber.Size = new System.Drawing.Size(110, 20);
            this.cmbCashAcctNumber.TabIndex = 172;
            this.cmbCashAcctNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbCashAcctNumber.SelectionChangeCommitted += new System.EventHandler(this.cmbCashAcctNumber_SelectionChangeCommitted);
            this.cmbCashAcctNumber.Enter += new System.EventHandler(this.colorBackground_Enter);
            this.cmbCashAcctNumber.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbCashAcctNumber_KeyPress);
            this.cmbCashAcctNumber.Leave += new System.EventHandler(this.colorBackground_Leave);
            this.cmbCashAcctNumber.PropBag = resources.GetString("cmbCashAcctNumber.PropBag");
            // 
            // lblEndCashAcct
            // 
            this.lblEndCashAcct.BackColor = System.Drawing.Color.Transparent;
            this.lblEndCashAcct.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndCashAcct.Location = new System.Drawing.Point(63, 269);
            this.lblEndCashAcct.Name = "lblEndCashAcct";
            this.lblEndCashAcct.Size = new System.Drawing.Size(183, 20);
            this.lblEndCashAcct.TabIndex = 183;
            this.lblEndCashAcct.Text = "Ending Cash Account";
            // 
            // lblCashAcctNumner
            // 
            this.lblCashAcctNumner.BackColor = System.Drawing.Color.Transparent;
            this.lblCashAcctNumner.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAcctNumner.Location = new System.Drawing.Point(62, 124);
            this.lblCashAcctNumner.Name = "lblCashAcctNumner";
            this.lblCashAcctNumner.Size = new System.Drawing.Size(190, 20);
            this.lblCashAcctNumner.TabIndex = 182;
            this.lblCashAcctNumner.Text = "Cash Account Number";
            // 
            // chkUseMultipleCashAcctNums
            // 
            this.chkUseMultipleCashAcctNums.BackColor = System.Drawing.Color.Transparent;
            this.chkUseMultipleCashAcctNums.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.chkUseMultipleCashAcctNums.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkUseMultipleCashAcctNums.ForeColor = System.Drawing.Color.Black;
            this.chkUseMultipleCashAcctNums.Location = new System.Drawing.Point(67, 183);
            this.chkUseMultipleCashAcctNums.Name = "chkUseMultipleCashAcctNums";
            this.chkUseMultipleCashAcctNums.Padding = new System.Windows.Forms.Padding(1);
            this.chkUseMultipleCashAcctNums.Size = new System.Drawing.Size(260, 20);
            this.chkUseMultipleCashAcctNums.TabIndex = 177;
            this.chkUseMultipleCashAcctNums.Text = "Use Multiple Cash Accounts";
            this.chkUseMultipleCashAcctNums.UseCompatibleTextRendering = true;
            this.chkUseMultipleCashAcctNums.UseVisualStyleBackColor = false;
            this.chkUseMultipleCashAcctNums.Value = null;
            this.chkUseMultipleCashAcctNums.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.chkUseMultipleCashAcctNums.Click += new System.EventHandler(this.chkUseMultipleCashAcctNums_Click);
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
            this.dateEnding.Location = new System.Drawing.Point(244, 92);
            this.dateEnding.Name = "dateEnding";
            this.dateEnding.Size = new System.Drawing.Size(110, 20);
            this.dateEnding.TabIndex = 171;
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
            this.dateStarting.Location = new System.Drawing.Point(244, 60);
            this.dateStarting.Name = "dateStarting";
            this.dateStarting.Size = new System.Drawing.Size(110, 20);
            this.dateStarting.TabIndex = 170;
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
            this.lblReportOptions.Location = new System.Drawing.Point(42, 25);
            this.lblReportOptions.Name = "lblReportOptions";
            this.lblReportOptions.Size = new System.Drawing.Size(89, 15);
            this.lblReportOptions.TabIndex = 181;
            this.lblReportOptions.Text = "Report Options";
            // 
            // lblStartingDate
            // 
            this.lblStartingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblStartingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblStartingDate.Location = new System.Drawing.Point(62, 60);
            this.lblStartingDate.Name = "lblStartingDate";
            this.lblStartingDate.Size = new System.Drawing.Size(208, 20);
            this.lblStartingDate.TabIndex = 180;
            this.lblStartingDate.Text = "Enter the Starting Date:";
            // 
            // lblEndingDate
            // 
            this.lblEndingDate.BackColor = System.Drawing.Color.Transparent;
            this.lblEndingDate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblEndingDate.Location = new System.Drawing.Point(62, 92);
            this.lblEndingDate.Name = "lblEndingDate";
            this.lblEndingDate.Size = new System.Drawing.Size(202, 20);
            this.lblEndingDate.TabIndex = 179;
            this.lblEndingDate.Text = "Enter the Ending Date:";
            // 
            // inputPanelCashReceipts
            // 
            this.inputPanelCashReceipts.BackColor = System.Drawing.Color.Transparent;
            this.inputPanelCashReceipts.BorderColor = System.Drawing.Color.Gainsboro;
            this.inputPanelCashReceipts.BorderThickness = 1;
            this.inputPanelCashReceipts.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.inputPanelCashReceipts.Location = new System.Drawing.Point(31, 35);
            this.inputPanelCashReceipts.Name = "inputPanelCashReceipts";
            this.inputPanelCashReceipts.Size = new System.Drawing.Size(382, 323);
            this.inputPanelCashReceipts.TabIndex = 178;
            this.inputPanelCashReceipts.TabStop = false;
            // 
            // frmCashReceiptsReportOptions
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(453, 416);
            this.Controls.Add(this.cmbBeginCashAcct);
            this.Controls.Add(this.lblBeginCashAccount);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.cmbEndCashAcct);
            this.Controls.Add(this.cmbCashAcctNumber);
            this.Controls.Add(this.lblEndCashAcct);
            this.Controls.Add(this.lblCashAcctNumner);
            this.Controls.Add(this.chkUseMultipleCashAcctNums);
            this.Controls.Add(this.dateEnding);
            this.Controls.Add(this.dateStarting);
            this.Controls.Add(this.lblReportOptions);
            this.Controls.Add(this.lblStartingDate);
            this.Controls.Add(this.lblEndingDate);
            this.Controls.Add(this.inputPanelCashReceipts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmCashReceiptsReportOptions";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Cash Receipts Report Options";
            ((System.ComponentModel.ISupportInitialize)(this.cmbBeginCashAcct)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbEndCashAcct)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbCashAcctNumber)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEnding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStarting)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelCashReceipts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
