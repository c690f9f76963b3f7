/*
 * Collects a reconcile-to date and one cash account number, checks them, and opens
 * frmBankReconcilationNew modally with an Options object built from them. The constructor loads
 * the year-end-close and GL setup records through GLController, then binds the account combo to a
 * chart-of-accounts range. The OK click runs the input validators in a fixed order, then the
 * year-end-close rule, then a single-account rule, and closes this dialog once the report dialog
 * returns. Key and focus handlers move the cursor between the date, the combo and OK, and tint the
 * focused field.
 */
using System;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;

using C1.Win.C1Menu;
using C1.Win.C1List;
using System.Linq;
using System.Drawing;
using System.Collections.Generic;
using System.Xml.Serialization;
using System.IO;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilationInfoNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        private GLController glc;
        /// <summary>
        /// Bound to the combo and searched when typed account numbers are checked; it stays null
        /// when no account groups come back, and the combo is then left unbound.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Loaded once in initData; yearEndClose compares the chosen end date against this record's
        /// date.
        /// </summary>
        private GLYearEndCloseTable glYearEndClose;
        private GLSetupTable glSetup;
        string fileNameToDelete = string.Empty;

        public frmBankReconcilationInfoNew()
        {
            glc = new GLController();
            glYearEndClose = null;
            glSetup = null;

            // The controls must exist before initFormControllers sets their values and binds the
            // combo, so this call has to come before it.
            InitializeComponent();

            initData();
            initFormControllers();
        }

        private void initData()
        {
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            lblToSpecify.Visible = false;
            // Clears the designer's fixed default date so the field starts empty and the
            // required-date check fires unless the user picks a date.
            dateReconcilateAsOfDate.Value = DBNull.Value;
            initCmbCashAccountNumber();
        }

        private void initCmbCashAccountNumber()
        {
            List<GLGroupChartOfAccountsTable> groupCOAs = glc.populateGroupChartOfAccounts();

            // The account range runs from the header account of the first group to the total
            // account of the fifth group.
            if (groupCOAs.Count != 0)
                coas = glc.populateChartOfAccounts(groupCOAs[0].headerAccount, groupCOAs[4].totalAccount);

            if (coas == null) return;

            cmbCashAccountNumber.DataSource = coas;
            // Hides the bookkeeping columns so the drop-down shows only the account number and
            // name.
            cmbCashAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountName"].AutoSize();
            cmbCashAccountNumber.ValueMember = "accountNumber";
            cmbCashAccountNumber.DisplayMember = "accountName";
            cmbCashAccountNumber.ColumnHeaders = false;
            cmbCashAccountNumber.ExtendRightColumn = true;
            // Each column is sized to its widest entry, and the drop-down is as wide as both
            // columns together.
            int dropDownWidthCol1 = getDropDownWidthCol1(cmbCashAccountNumber, "accountNumber");
            int dropDownWidthCol2 = getDropDownWidthCol2(cmbCashAccountNumber, "accountName");
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = dropDownWidthCol1;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountName"].Width = dropDownWidthCol2;
            cmbCashAccountNumber.DropDownWidth = dropDownWidthCol1 + dropDownWidthCol2;
        }

        /// <summary>
        /// Walks every list item, measures its text for this column in the combo's font, and keeps
        /// the widest. There is a 20-pixel floor, so an empty list or only short entries still give
        /// 20; entries measuring 35 and 60 give 60.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int lstWidth = 20;
            int StrWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string tempStr = cmb.GetItemText(i, colName);
                StrWidth = TextRenderer.MeasureText(tempStr, cmb.Font).Width;
                if (StrWidth > lstWidth)
                {
                    lstWidth = StrWidth;
                }
            }
            return lstWidth;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system vertical scrollbar width so
        /// the scrollbar does not cover this last column. For example, 60 plus a 17-pixel scrollbar
        /// gives 77.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string longestString = string.Empty;
            int lstWidth = 20;
            int StrWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string tempStr = cmb.GetItemText(i, colName);
                StrWidth = TextRenderer.MeasureText(tempStr, cmb.Font).Width;
                if (StrWidth > lstWidth)
                {
                    lstWidth = StrWidth;
                }
            }
            return lstWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Shows the not-on-list message and puts focus back on the combo once it is dismissed.
        /// </summary>
        private void displayNotInListMessage(string message, C1.Win.C1List.C1Combo cmb)
        {
            DialogResult result;
            result = MessageBox.Show(message + " is not on the list, please verify your entry." + Environment.NewLine + "Select OK to revert to last valid value for " + message + ".", "Information", MessageBoxButtons.OK);
            if (result == DialogResult.OK)
            {
                cmb.Focus();
            }
        }

        /// <summary>
        /// Returns true after showing an error and refocusing the combo. With commas, each piece is
        /// parsed as a float and matched by equality against accountNumber in coas, and the first
        /// piece that fails stops the loop. float.TryParse allows surrounding spaces, so "1010,
        /// 1020" can pass while "1010,abc" fails on "abc".
        /// </summary>
        private bool isCmbCashAccountNumberInvalid()
        {
            if (cmbCashAccountNumber.Text.Equals(string.Empty))
            {
                MessageBox.Show("Cash Account Number is a required field.", "Cash Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbCashAccountNumber.Focus();
                return true;
            }

            if (cmbCashAccountNumber.Text != string.Empty)
            {
                if (cmbCashAccountNumber.Text.Contains(','))
                {
                    string[] accounts = cmbCashAccountNumber.Text.Split(new Char[] { ',' });
                    foreach (string account in accounts)
                    {
                        float accountValue;
                        ChartOfAccountsTable coas1 = float.TryParse(account, out accountValue) ? coas.Find(i => i.accountNumber == accountValue) : null;

                        if (coas1 == null)
                        {
                            MessageBox.Show("The provided cash account number: " + account + " does not exist.", "Cash Accounts Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            cmbCashAccountNumber.Focus();
                            return true;
                        }
                    }
                }
                else
                {
                    float textValue;
                    ChartOfAccountsTable coas1 = float.TryParse(cmbCashAccountNumber.Text, out textValue) ? coas.Find(i => i.accountNumber == textValue) : null;
                    if (coas1 == null)
                    {
                        MessageBox.Show("The provided cash account number: " + cmbCashAccountNumber.Text + " does not exist.", "Cash Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        cmbCashAccountNumber.Focus();
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Passes only the year of the chosen date to AlneRel.checkExpirationDate, and a true
        /// result blocks the dialog. The cast assumes a date is present, which the validator order
        /// guarantees.
        /// </summary>
        private bool isDateExpired()
        {

            AlneRel alneRel = new AlneRel();

            if (alneRel.checkExpirationDate(((DateTime)dateReconcilateAsOfDate.Value).Year))
            {
                MessageBox.Show("The Application has unfortunately expired, please call Example Software for details at (555) 010-0199.", "Expiration Date", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateReconcilateAsOfDate.Focus();
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// If AlneRel reports the year as too early, the user confirms. Yes returns false so
        /// processing continues, and No refocuses the date and blocks.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel alneRel = new AlneRel();

            if (alneRel.isDateBefore(((DateTime)dateReconcilateAsOfDate.Value).Year))
            {
                DialogResult result;
                result = MessageBox.Show("Post Date is before 31st December 1949, display data for period?", "Post Date", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if (result == DialogResult.Yes)
                {
                    return false;
                }
                else
                {
                    dateReconcilateAsOfDate.Focus();
                    return true;
                }
            }
            else
                return false;
        }

        private bool isDateReconcilateAsOfDateInvalid()
        {
            if (dateReconcilateAsOfDate.Text.Equals(string.Empty))
            {
                MessageBox.Show("Reconcilate As Of Date is a required field.", "Reconcilate As Of Date", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateReconcilateAsOfDate.Focus();
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Order matters: the required-date check runs first so the later casts of the date value
        /// to DateTime are never reached with an empty field. The first failing check stops the
        /// rest, so the user sees only one message.
        /// </summary>
        private bool isFrmBankReconcilationInputInvalid()
        {
            if(isDateReconcilateAsOfDateInvalid()) return true;
            if(isDateExpired()) return true;
            if(isDateBefore()) return true;
            if(isCmbCashAccountNumberInvalid()) return true;
            return false;
        }

        /// <summary>
        /// Rebuilds the value from year, month and day only, so any time of day is dropped; the
        /// designer-style value with 15:21:07 would come back at midnight of that same day.
        /// </summary>
        private DateTime getTheDate(C1.Win.C1Input.C1DateEdit date)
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
        /// Highlights the focused field. For C1Combo the editor area carries the colour, so
        /// EditorBackColor is set instead of BackColor; colorBackground_Leave resets the same
        /// property to white.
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

        /// <summary>
        /// After the calendar closes with a date, a simulated Tab moves on to the account combo; if
        /// no date was chosen, focus stays on the date.
        /// </summary>
        private void dateReconcilateAsOfDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
        {
            if (dateReconcilateAsOfDate.Text != string.Empty) SendKeys.Send("{Tab}");
            else
            {
                dateReconcilateAsOfDate.Focus();
            }
        }

        private void dateReconcilateAsOfDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter opens the calendar by sending Alt+Down, and Handled stops the key's default
            // handling.
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("%{DOWN}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// On Enter the combo is rebound from the database first. An empty entry then opens the
        /// list and a filled one moves to OK. With no accounts loaded, Shift+Tab sends focus back
        /// to the previous control.
        /// </summary>
        private void cmbCashAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;

                initCmbCashAccountNumber();

                if (coas != null && coas.Count != 0)
                {
                    if (cmbCashAccountNumber.Text == "")
                        cmbCashAccountNumber.OpenCombo();
                    else
                        btnOk.Focus();
                }
                else
                {
                    SendKeys.Send("+({TAB})");
                }
            }
        }

        private void cmbCashAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {
            btnOk.Focus();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Returns true when the report may run. For business year end "D", the rule applies only
        /// when the end date falls in the current year: the last close must be in that year or the
        /// year before, so a close two years back returns false; end dates in other years pass.
        /// Otherwise the end date is pushed to its month's last day, and the report is refused when
        /// that day one year earlier is on or after the last close date.
        /// </summary>
        private bool yearEndClose(Options userOptions)
        {
            int year = DateTime.Today.Year;

            if (glSetup.businessYearEnd == "D")
            {
                if (userOptions.endDate.Value.Year == year)
                {
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year) return true;
                    else if ((userOptions.endDate.Value.Year - 1) == glYearEndClose.date.Value.Year) return true;
                    else return false;
                }
            }
            else
            {
                DateTime newEndDate = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));

                if ((DateTime.Compare(newEndDate.AddYears(-1), glYearEndClose.date.Value)) >= 0) return false;
            }

            return true;
        }

        public BankRecBalancesTable ReadGLBankRecBalanceXmlFile(string fileName)
        {
            XmlSerializer serializer = new XmlSerializer(typeof(BankRecBalancesTable));
            // FileShare.Read lets other readers keep the file open while it is deserialized.
            FileStream fs = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            BankRecBalancesTable bankRecBalances = (BankRecBalancesTable)serializer.Deserialize(fs);
            fs.Close();

            return bankRecBalances;
        }

        public BankRecBalancesTable GetBankRecBalanceXmlFileEntries()
        {
            BankRecBalancesTable bankRecBalances = null;
            // A missing file is not an error; the method then returns null.
            string pathToFile = VeltaTec.bankRecPath + "\\BankRecBalances.xml";

            if (File.Exists(pathToFile))
            {
                bankRecBalances = ReadGLBankRecBalanceXmlFile(pathToFile);
            }

            return bankRecBalances;
        }

        /// <summary>
        /// Validation, then the year-end rule, then the single-account rule; only after all three
        /// pass is the report dialog built and shown.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (isFrmBankReconcilationInputInvalid()) return;

            Options userOptions = new Options();
            userOptions.endDate = getTheDate(dateReconcilateAsOfDate);

            if (!yearEndClose(userOptions))
            {
                MessageBox.Show("You cannot select to print a report where the Start Date is less than the Current Year less one, " + (userOptions.endDate.Value.Year - 1).ToString() + ".", "Start Date", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // Comma lists pass validation but are refused here, so only one account ever reaches
            // the report.
            if (cmbCashAccountNumber.Text.Contains(','))
            {
                MessageBox.Show("Only one account can be selected.", "Cash Account Number", MessageBoxButtons.OK, MessageBoxIcon.Information);
                cmbCashAccountNumber.Focus();
                return;
            }
            userOptions.accountNumbers = cmbCashAccountNumber.Text.TrimStart().TrimEnd();

            // ShowDialog blocks until the report closes, and only then does this dialog close.
            frmBankReconcilationNew frm = new frmBankReconcilationNew(userOptions);
            frm.VisualStyle = VeltaTec.visualStyle;
            frm.ShowDialog();

            this.Close();
        }
    }
}
