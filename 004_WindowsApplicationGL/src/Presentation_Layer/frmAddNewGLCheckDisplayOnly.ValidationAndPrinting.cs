/*
 * Validates and prints a GL check entry on a partial form class, along with handlers for the
 * department and description combos. btnSave_Click and btnPrintAndSave_Click both call
 * verifyFrmAddNewGLCheck first. That method runs the header checks and then the grdDebit checks in
 * a fixed order, and stops at the first failure. Each check shows its own message box and moves
 * focus to the offending control. For printing, setUpDataForCheck builds one GLPrintChecksTable
 * from the selected checking account, the header fields, the debit total and the first grid row,
 * then saveForm runs.
 */
using WELSANOR;
using C1.Win.C1List;
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheckDisplayOnly : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region cmb
        /// <summary>
        /// The description list is reloaded on each mouse-down so the drop-down shows current
        /// values.
        /// </summary>
        private void cmbDescription_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDescriptions();
        }

        /// <summary>
        /// The Enter key is swallowed so a carriage return in the department combo goes no further.
        /// </summary>
        private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                e.Handled = true;
        }

        /// <summary>
        /// The cast assumes the combo is hosted inside a C1FlexGrid as its editor; any other parent
        /// makes the cast throw InvalidCastException.
        /// </summary>
        private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
        {
            deptColHandler((C1.Win.C1FlexGrid.C1FlexGrid)cmbDept.Parent, cmbDept.Text);
        }

        /// <summary>
        /// The department list is reloaded on each mouse-down, in the same way as the description
        /// combo.
        /// </summary>
        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }
        #endregion

        #region Verify Form Data
        /// <summary>
        /// Empty text passes this check on purpose; isCmbCheckingAccountEmpty, called next in
        /// verifyFrmAddNewGLCheck, reports the empty case. A typed name must match a bankName in
        /// mainCheckingAccounts exactly, including case.
        /// </summary>
        private bool isCmbCheckingAccountInvalid()
        {
            bool isInvalid = false;

            if (cmbCheckingAccount.Text != "")
            {
                MainCheckingAccountsTable mca = mainCheckingAccounts.Find(ca => ca.bankName == cmbCheckingAccount.Text);

                if (mca == null)
                {
                    MessageBox.Show("The checking account " + cmbCheckingAccount.Text + " does not exist, please reenter", "Checking Account Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    cmbCheckingAccount.Focus();
                    isInvalid = true;
                }
            }

            return isInvalid;
        }

        /// <summary>
        /// Catches only the exactly empty string; text made only of spaces is not empty and is left
        /// to isCmbCheckingAccountInvalid.
        /// </summary>
        private bool isCmbCheckingAccountEmpty()
        {
            bool isEmpty = false;

            if (cmbCheckingAccount.Text.Equals(""))
            {
                MessageBox.Show("Please enter a Check Account Name", "Check Account Name Missing", MessageBoxButtons.OK, MessageBoxIcon.Error);
                cmbCheckingAccount.Focus();
                isEmpty = true;
            }

            return isEmpty;
        }

        /// <summary>
        /// Checks only for presence; the check number is not tested for digits here.
        /// </summary>
        private bool isTxtCheckNumberEmpty()
        {
            bool isEmpty = false;

            if (txtCheckNumber.Text.Equals(""))
            {
                MessageBox.Show("Please enter a Check Number", "Check Number Missing", MessageBoxButtons.OK, MessageBoxIcon.Error);
                txtCheckNumber.Focus();
                isEmpty = true;
            }

            return isEmpty;
        }

        /// <summary>
        /// Only the displayed text is tested for emptiness; whether the text is a valid date is not
        /// checked here.
        /// </summary>
        private bool isDateEditCheckEmpty()
        {
            bool isEmpty = false;

            if (dateEditCheckDate.Text.Equals(""))
            {
                MessageBox.Show("Please enter a Check Date");
                dateEditCheckDate.Focus();
                isEmpty = true;
            }

            return isEmpty;
        }

        /// <summary>
        /// The vendor is optional: empty text passes, and only a non-empty code missing from
        /// vendors is rejected.
        /// </summary>
        private bool isCmbVendorInvalid()
        {
            bool isInvalid = false;

            if (cmbVendorCode.Text != "")
            {
                MainVendorTable mvt = vendors.Find(ven => ven.vendorID == cmbVendorCode.Text);

                if (mvt == null)
                {
                    MessageBox.Show("The vendor number does not exist, please reenter");
                    isInvalid = true;
                    cmbVendorCode.Focus();
                }
            }

            return isInvalid;
        }

        /// <summary>
        /// Scans the data rows from row 1, skipping the header row 0. It stops before the last row
        /// (Rows.Count - 1). It returns true at the first bad cell and selects that cell so the
        /// user lands on it.
        /// </summary>
        private bool isGridCellsInputInvalid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            string validStr = string.Empty;
            ChartOfAccountsTable coa;

            // Verify accountNumber and Amount fields are valid for each grid
            for (int row = 1; row < grd.Rows.Count - 1; row++)
            {
                // Check Account Numbers - valid?
                if (grd[row, ColNames.AccountNumber] != null)
                {
                    validStr = grd[row, ColNames.AccountNumber].ToString();

                    if (validStr != "")
                    {

                        // parseForValidInput signals failure by returning the sentinel string
                        // "Invalid", which is compared exactly below.
                        validStr = parseForValidInput(validStr);

                        if (validStr.Equals("Invalid"))
                        {
                            MessageBox.Show("Please enter a correctly formatted Account Number.", "Invalid Format Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            // select the row and column at fault
                            grd.Select(row, grd.Cols[ColNames.AccountNumber].Index);
                            return true;
                        }

                        // The lookup compares the account number's string form, so the parsed text
                        // must match ChartOfAccountsTable.accountNumber.ToString() exactly.
                        coa = coas.Find(ca => ca.accountNumber.ToString() == validStr);

                        // This is just to check that the account number exists, the account will be read from the grid not the ChartOfAccounts list
                        if (coa == null)
                        {
                            MessageBox.Show("The account number " + validStr + " does not exist. Please reenter", "Account Number Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            // select the row and column at fault
                            grd.Select(row, grd.Cols[ColNames.AccountNumber].Index);
                            return true;
                        }
                    }
                }

                // Check Amount - formatted and valid
                if (grd[row, ColNames.Amount] != null)
                {
                    validStr = grd[row, ColNames.Amount].ToString();

                    if (validStr != "")
                    {

                        // Amount text passes through formatValidInput before parsing, unlike
                        // account numbers, which are parsed as typed.
                        validStr = formatValidInput(validStr);

                        validStr = parseForValidInput(validStr);

                        if (validStr.Equals("Invalid"))
                        {
                            MessageBox.Show("Please enter a correctly formatted Amount.", "Invalid Format Amount", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            // select the row and column at fault
                            grd.Select(row, grd.Cols[ColNames.Amount].Index);
                            return true;
                        }
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Returns the sentinel " check this name" when both the account number and the amount are
        /// filled. Otherwise it returns the tag of the first missing field, checking account number
        /// before amount. displayGrdMessage matches these exact tags, so the strings must stay in
        /// step.
        /// </summary>
        private string checkRowCol(C1.Win.C1FlexGrid.C1FlexGrid grd, int row)
        {
            string reason = " check this name";

            // The cell object is compared with "" through Equals, so only an actual empty string
            // or null counts as missing.
            if (grd[row, ColNames.AccountNumber] == null || grd[row, ColNames.AccountNumber].Equals(""))
            {
                reason = "And Number";
            }
            else if (grd[row, ColNames.Amount] == null || grd[row, ColNames.Amount].Equals(""))
            {
                reason = "Amount";
            }

            return reason;
        }

        /// <summary>
        /// A row counts as empty only if columns 0, 1 and 2 are all null or "". The first filled
        /// cell sets the result to false and ends the loop. For example, a row with only column 2
        /// filled is not empty.
        /// </summary>
        private bool isThisRowEmpty(int row, C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            bool rowIsEmpty = false;

            for (int col = 0; col < 3; col++)
            {
                if (grd[row, col] == null || grd[row, col].Equals(""))
                {
                    rowIsEmpty = true;
                }
                else
                {
                    rowIsEmpty = false;
                    break;
                }
            }

            return rowIsEmpty;
        }

        /// <summary>
        /// Turns a tag from checkRowCol into a message, a selected cell and a highlighted cell
        /// background. It returns true only for the two known tags, so the " check this name"
        /// sentinel yields false.
        /// </summary>
        private bool displayGrdMessage(C1.Win.C1FlexGrid.C1FlexGrid grd, int row, string cellInfo)
        {
            if (cellInfo.Equals("Amount"))
            {
                MessageBox.Show("Please enter an Amount.", "Amount Missing", MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Focus();
                grd.Select(row, grd.Cols[ColNames.Amount].Index);
                activeGridCellBackground(grd, row, grd.Cols[ColNames.Amount].Index);

                return true;
            }
            // else it is Account Number
            else if (cellInfo.Equals("And Number"))
            {
                MessageBox.Show("Please enter an Account Number.", "Account Number Missing", MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Focus();
                grd.Select(row, grd.Cols[ColNames.AccountNumber].Index);
                activeGridCellBackground(grd, row, grd.Cols[ColNames.AccountNumber].Index);

                return true;
            }

            return false;
        }

        /// <summary>
        /// Unlike isGridCellsInputInvalid, this loop includes the last row. An entirely empty row
        /// is an error only when it is row 1, because at least one line is required; empty rows
        /// further down are skipped. The first partly filled row with a missing field is reported,
        /// and the loop stops there.
        /// </summary>
        private bool isGridCellsEmpty(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            bool cellIsEmpty = false;
            string cellInfo = string.Empty;

            for (int row = 1; row < grd.Rows.Count; row++)
            {
                //Check to see if this whole row is empty
                if (isThisRowEmpty(row, grd))
                {
                    if (row == 1)
                    {
                        MessageBox.Show("At least one row is required to save the record.", "Missing Information", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        grd.Focus();
                        grd.Select(row, grd.Cols[ColNames.AccountNumber].Index);
                        activeGridCellBackground(grd, row, grd.Cols[ColNames.AccountNumber].Index);
                        return true;
                    }
                }
                else
                {
                    cellInfo = checkRowCol(grd, row);
                    if (!cellInfo.Equals(" check this name"))
                    {
                        // The message result is kept and the loop ends, so only one missing field
                        // is reported per save attempt.
                        cellIsEmpty = displayGrdMessage(grd, row, cellInfo);
                        break;
                    }
                }
            }

            return cellIsEmpty;
        }

        /// <summary>
        /// Find is not null-checked here. This relies on the earlier checks in
        /// verifyFrmAddNewGLCheck having already rejected an empty or unknown checking account
        /// name.
        /// </summary>
        private bool isCheckingAccountIdMissing()
        {
            MainCheckingAccountsTable mca = mainCheckingAccounts.Find(chAc => chAc.bankName == cmbCheckingAccount.Text);

            if (mca.idChartOfAccounts == 0)
            {
                MessageBox.Show("Chart Of Account ID is 0 for the checking account named: " + mca.bankName +
                    ".\nPlease see a manager and have them fix the value, or change checking account to one that is not zero." +
                    "\n\n*Managers can fix in the checking account section under the configuration tab, by matching the account number to the chart of accounts",
                    "Chart of Account Missing",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                    );
                // Sets the form-level acctExists flag before reporting the failure.
                acctExists = true;
                return true;
            }

            return false;
        }

        /// <summary>
        /// Returns true when the form is NOT valid, so callers return early on true. The order
        /// matters: the name-exists check comes before the empty check, and
        /// isCheckingAccountIdMissing runs last because it dereferences the account found by name.
        /// </summary>
        private bool verifyFrmAddNewGLCheck()
        {
            if (isCmbCheckingAccountInvalid())
                return true;

            if (isCmbCheckingAccountEmpty())
                return true;

            if (isTxtCheckNumberEmpty())
                return true;

            if (isCmbVendorInvalid())
                return true;

            if (isDateEditCheckEmpty())
                return true;

            if (isGridCellsInputInvalid(grdDebit))
                return true;

            if (isGridCellsEmpty(grdDebit))
                return true;

            if (isCheckingAccountIdMissing())
                return true;

            return false;
        }
        #endregion
        #region Check Generator
        /// <summary>
        /// Joins the vendor name with each non-empty address part, separated by single spaces. For
        /// example, vendor "Acme", city "Reno" and state "NV" give "Acme Reno NV". Empty parts add
        /// no extra spaces.
        /// </summary>
        private string payToTheOrder()
        {
            string payToTheOrder = string.Empty;

            payToTheOrder = cmbVendorName.Text;

            if (txtStreetAddress1.Text != string.Empty) payToTheOrder = payToTheOrder + " " + txtStreetAddress1.Text;
            if (txtStreetAddress2.Text != string.Empty) payToTheOrder = payToTheOrder + " " + txtStreetAddress2.Text;
            if (txtCity.Text != string.Empty) payToTheOrder = payToTheOrder + " " + txtCity.Text;
            if (txtState.Text != string.Empty) payToTheOrder = payToTheOrder + " " + txtState.Text;
            if (txtZip.Text != string.Empty) payToTheOrder = payToTheOrder + " " + txtZip.Text;

            return payToTheOrder;
        }

        /// <summary>
        /// Builds the words recursively by peeling off millions, then thousands, then hundreds.
        /// Each group count is converted by a recursive call, and the remainder under 100 is read
        /// from the lookup tables. Trace for 1234: "one thousand ", then "two hundred ", then 34
        /// gives "thirty four", so the result is "one thousand two hundred thirty four". Exact
        /// multiples keep a trailing space; 1000 gives "one thousand ".
        /// </summary>
        private string numberToWords(int number)
        {
            if (number == 0)
                return "zero";

            // Negative values are prefixed with "minus" and converted as their absolute value.
            if (number < 0)
                return "minus " + numberToWords(Math.Abs(number));

            string words = "";

            if ((number / 1000000) > 0)
            {
                words = words + numberToWords(number / 1000000) + " million ";
                number = number % 1000000;
            }

            if ((number / 1000) > 0)
            {
                words = words + numberToWords(number / 1000) + " thousand ";
                number = number % 1000;
            }

            if ((number / 100) > 0)
            {
                words = words + numberToWords(number / 100) + " hundred ";
                number = number % 100;
            }

            if (number > 0)
            {
                var unitsMap = new[] { "zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine", "ten", "eleven", "twelve", "thirteen", "fourteen", "fifteen", "sixteen", "seventeen", "eighteen", "nineteen" };
                var tensMap = new[] { "zero", "ten", "twenty", "thirty", "forty", "fifty", "sixty", "seventy", "eighty", "ninety" };

                // Values 1 to 19 come straight from unitsMap. From 20 up, tensMap gives the tens
                // word and any nonzero units digit is appended after a space; for example, 47
                // gives "forty seven".
                if (number < 20)
                    words = words + unitsMap[number];
                else
                {
                    words = words + tensMap[number / 10];
                    if ((number % 10) > 0)
                        words = words + " " + unitsMap[number % 10];
                }
            }

            return words;

        }

        /// <summary>
        /// Splits the amount at the first '.' into dollars and cents. The dollars become upper-case
        /// words and the cents are kept as digits over 100. For example, "125.50" gives "ONE
        /// HUNDRED TWENTY FIVE DOLLARS &amp; 50/100". Text with no '.' gets the "##/100"
        /// placeholder instead of cents. The dollar part must fit int.Parse.
        /// </summary>
        private string digitsToWords(string amount)
        {
            string dollarAmountString = string.Empty;
            string cents = string.Empty;
            string dollarAmountWords = string.Empty;

            if (amount.Contains('.'))
            {
                string[] dollarCentsArray = amount.Split('.');
                dollarAmountString = dollarCentsArray[0];
                cents = dollarCentsArray[1];
                dollarAmountWords = numberToWords(int.Parse(dollarAmountString)).ToUpper();
                dollarAmountWords = dollarAmountWords + " DOLLARS & " + cents.ToUpper() + "/100";
            }
            else
            {
                dollarAmountWords = numberToWords(int.Parse(amount)).ToUpper();
                dollarAmountWords += " DOLLARS & ##/100";
            }

            return dollarAmountWords;
        }

        /// <summary>
        /// Returns a single-item list holding one check. Bank and company details come from the
        /// checking account whose bankName matches the combo text. The amounts come from
        /// txtDebitTotalAmount, and the account number and description come from grid row 1, which
        /// isGridCellsEmpty requires to be filled.
        /// </summary>
        private List<GLPrintChecksTable> setUpDataForCheck()
        {
            MainSecurityManager mca = new MainSecurityManager();

            List<GLPrintChecksTable> myList = new List<GLPrintChecksTable>();
            GLPrintChecksTable check = new GLPrintChecksTable();

            MainCheckingAccountsTable mainCheckingAccount = mainCheckingAccounts.Find(checkingAccounts => checkingAccounts.bankName == cmbCheckingAccount.Text);

            check.businessName = mainCheckingAccount.compInfo1;
            check.businessAddress = mainCheckingAccount.compInfo2 + "\n" + mainCheckingAccount.compInfo3 + "\n" + mainCheckingAccount.compInfo4;
            check.bankName = mainCheckingAccount.bankInfo1;
            check.bankAddress = mainCheckingAccount.bankInfo2 + "\n" + mainCheckingAccount.bankInfo3 + "\n" + mainCheckingAccount.bankInfo4;
            check.checkFormat = mainCheckingAccount.checkFormatAP;
            // The check number is wrapped in 'c' characters for the MICR line.
            check.checkNumberMICR = "c" + txtCheckNumber.Text + "c";
            // The stored routing and account numbers are passed through StringDecrypt with
            // VeltaTec.flipFlop before they go on the check.
            check.routingNumberMICR = mca.StringDecrypt(mainCheckingAccount.routingNumber, VeltaTec.flipFlop);
            // Any 't' already present is removed before the wrap, so the routing number ends up
            // with exactly one 't' at each end.
            check.routingNumberMICR = check.routingNumberMICR.Replace("t", "");
            check.routingNumberMICR = "t" + check.routingNumberMICR + "t";
            check.bankAccountNumberMICR = mca.StringDecrypt(mainCheckingAccount.accountNumber, VeltaTec.flipFlop);
            check.checkNumber = txtCheckNumber.Text;
            check.checkDate = dateEditCheckDate.Text;
            check.payToName = payToTheOrder();
            check.amountDue = txtDebitTotalAmount.Text;
            check.amountPaid = txtDebitTotalAmount.Text;
            // decimal.Parse throws if the total text is not a number in the current culture. The
            // decimal's ToString keeps the parsed scale, so "125.50" stays "125.50" when it is
            // passed to digitsToWords.
            decimal money = decimal.Parse(check.amountPaid);
            check.payAmountInWords = digitsToWords(money.ToString());
            check.accountNumber = grdDebit[1, ColNames.AccountNumber].ToString();
            check.description = Convert.ToString(grdDebit[1, ColNames.Description]);
            check.remittedTo = cmbVendorName.Text;

            check.totalAmountDue = check.amountDue;
            check.totalAmountPaid = check.amountPaid;
            decimal money2 = decimal.Parse(check.totalAmountPaid);
            // Pads the amount with eight leading asterisks and formats it with two decimals and
            // the culture's grouping. For example, 1234.5 gives "********1,234.50" in an English
            // culture.
            check.totalAmountPaidCheck = "********" + money2.ToString("N2");

            myList.Add(check);

            return myList;
        }
        #endregion

        #region Event Handlers
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }
        private void btnSave_Click(object sender, EventArgs e)
        {
            // A true result means validation failed, and its message has already been shown.
            if (verifyFrmAddNewGLCheck()) return;

            saveForm();
        }

        private void btnPrintAndSave_Click(object sender, EventArgs e)
        {
            // The check data is built only after validation passes, because setUpDataForCheck
            // assumes a known checking account and a filled grid row 1.
            if (verifyFrmAddNewGLCheck()) return;

            List<GLPrintChecksTable> check = setUpDataForCheck();
            frmGLPrintChecks f = new frmGLPrintChecks(check);

            saveForm();
        }

        /// <summary>
        /// Looks up the open frmGLCheckWriting form by name and, if it is open, calls its
        /// selectedDatesforGrdGLCheckEntries.
        /// </summary>
        private void formClose()
        {
            if (Application.OpenForms["frmGLCheckWriting"] != null)
                (Application.OpenForms["frmGLCheckWriting"] as frmGLCheckWriting).selectedDatesforGrdGLCheckEntries();
        }
        #endregion
    }
}
