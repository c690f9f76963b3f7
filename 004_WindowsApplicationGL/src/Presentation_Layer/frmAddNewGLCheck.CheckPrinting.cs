/*
 * Validates a new check entry, builds the record passed to the check printing form, and handles
 * the save, print-and-save, close and debit grid menu events. Both save buttons first run
 * verifyFrmAddNewGLCheck, and they stop there when it returns true. Print-and-save builds the
 * print record from the form controls, the selected checking account and the debit grid, then
 * saves. It opens the print form only if answerAccepted is still true after saveForm. The
 * account's check format decides whether MICR fields are filled, how the payee is laid out, and
 * whether up to five debit lines are copied.
 */
using WELSANOR;
using Environment = System.Environment;
using C1.Win.C1Command;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region methods
        /// <summary>
        /// Returns true, which blocks saving, only when AlneRel flags the check date's year and the
        /// user answers No; focus then moves to the date editor. A Yes answer, or an unflagged
        /// year, returns false and lets validation go on. The cast to DateTime throws if the editor
        /// holds no date, so isDateEditCheckEmpty must run before this in the validation chain.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel alneRel = new AlneRel();

            // Only the year is passed, so the month and day inside that year have no effect on the
            // result.
            if (alneRel.isDateBefore(((DateTime)dateEditCheckDate.Value).Year))
            {
                DialogResult result = MessageBox.Show(issueDateBeforeMessage, issueDateBeforeMessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);

                if (result == DialogResult.Yes)
                {
                    return false;
                }
                else
                {
                    dateEditCheckDate.Focus();

                    return true;
                }
            }
            else
                return false;
        }

        /// <summary>
        /// Counts the rows whose account cell is filled, skipping row 0 and the last row of the
        /// grid. The limit of five matches the five debit slots that GetDataFromGrdDebit and
        /// SetUpDataForCheck fill. Example: six filled account cells show the message and return
        /// true, while five return false.
        /// </summary>
        private bool MaxNumberOfDebitEntries()
        {
            int maxEntriesNumber = 0;

            for (int rowNumber = 1; rowNumber < grdDebit.Rows.Count - 1; rowNumber++)
            {
                if (grdDebit[rowNumber, debitDebit] != null)
                {
                    maxEntriesNumber++;
                }
            }

            if (maxEntriesNumber > 5)
            {
                MessageBox.Show(debitEntriesExceeded, debitEntriesExceededCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand);

                return true;
            }
            else return false;
        }

        /// <summary>
        /// Returns true when the grid's summed amount differs from the total text box. In both
        /// cases the text box is overwritten with the grid sum, so after a mismatch the user sees
        /// the corrected total and passes on the next save. Example: a text of 100.00 with rows
        /// summing to 95.50 sets the text to 95.50, shows the message and returns true.
        /// </summary>
        private bool IsGrdAmountSumCorrect()
        {
            decimal sumTotalInGrid;
            sumTotalInGrid = 0;
            // decimal.Parse throws a FormatException if the text box is empty or does not hold a
            // number.
            decimal total = decimal.Parse(txtDebitTotalAmount.Text);
            sumTotalInGrid = addTotalAmount(grdDebit);
            bool totalDiffers = sumTotalInGrid != total;
            total = sumTotalInGrid;
            txtDebitTotalAmount.Text = sumTotalInGrid.ToString();

            if (totalDiffers)
            {
                MessageBox.Show(differentTotal, differentTotalCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand);
                return true;
            }
            else return false;
        }

        private bool verifyFrmAddNewGLCheck()
        {
            // Checks run in this order and stop at the first failure. isDateBefore asks the user a
            // question, so the later checks run only after the user accepts an early date.
            // isCheckingAccountIdMissing must stay ahead of the amount check and the check setup,
            // which look up the account by idMainCheckingAccount.
            if (isCmbCheckingAccountInvalid()) return true;
            else if (isCmbCheckingAccountEmpty()) return true;
            else if (isTxtCheckNumberEmpty()) return true;
            else if (isCmbVendorInvalid()) return true;
            else if (isDateEditCheckEmpty()) return true;
            else if (isDateExpired()) return true;
            else if (isDateBefore()) return true;
            else if (isCmbJournalInvalid()) return true;
            else if (isGridCellsInputInvalid(grdDebit)) return true;
            else if (isGridCellsEmpty(grdDebit)) return true;
            else if (MaxNumberOfDebitEntries()) return true;
            else if (isCheckingAccountIdMissing()) return true;
            else if (IsGrdAmountSumCorrect()) return true;
            else return false;
        }

        /// <summary>
        /// Returns the vendor combo's text exactly as typed or selected, with no lookup.
        /// </summary>
        private string PayToVendorName()
        {
            string vendorName = string.Empty;
            vendorName = cmbVendorName.Text;

            return vendorName;
        }

        /// <summary>
        /// Builds the address block without the vendor name. Each street line is added with a
        /// trailing new line only when it is not empty. The city, state and zip line is always
        /// appended, so blank fields still leave the ", " and " " separators. Example: street A,
        /// city C, state S and zip Z give "A", a new line, then "C, S Z".
        /// </summary>
        private string PayToVendorNameAddress()
        {
            string result = string.Empty;
            string streetAddress1 = string.Empty;
            string streetAddress2 = string.Empty;
            string city = string.Empty;
            string state = string.Empty;
            string zip = string.Empty;

            if (txtStreetAddress1.Text != string.Empty) streetAddress1 = txtStreetAddress1.Text;
            if (txtStreetAddress2.Text != string.Empty)
            {
                streetAddress2 = txtStreetAddress2.Text;
            }
            if (txtCity.Text != string.Empty) city = txtCity.Text;
            if (txtState.Text != string.Empty) state = txtState.Text;
            if (txtZip.Text != string.Empty) zip = txtZip.Text;

            if (streetAddress1 != string.Empty) result = result + streetAddress1 + Environment.NewLine;
            if (streetAddress2 != string.Empty) result = result + streetAddress2 + Environment.NewLine;
            result = result + city + ", " + state + " " + zip;

            return result;
        }

        /// <summary>
        /// Same layout as PayToVendorNameAddress but with the vendor name on its own first line.
        /// The city, state and zip line is added only when the first street line is filled. With
        /// only the second street line filled, the city, state and zip are left out.
        /// </summary>
        private string payToTheOrder()
        {
            string result = string.Empty;
            string vendorName = string.Empty;
            string streetAddress1 = string.Empty;
            string streetAddress2 = string.Empty;
            string city = string.Empty;
            string state = string.Empty;
            string zip = string.Empty;

            vendorName = cmbVendorName.Text;
            if (txtStreetAddress1.Text != string.Empty) streetAddress1 = txtStreetAddress1.Text;
            if (txtStreetAddress2.Text != string.Empty)
            {
                streetAddress2 = txtStreetAddress2.Text;
            }
            if (txtCity.Text != string.Empty) city = txtCity.Text;
            if (txtState.Text != string.Empty) state = txtState.Text;
            if (txtZip.Text != string.Empty) zip = txtZip.Text;

            result = vendorName + Environment.NewLine;
            if (streetAddress1 != string.Empty) result = result + streetAddress1 + Environment.NewLine;
            if (streetAddress2 != string.Empty) result = result + streetAddress2 + Environment.NewLine;
            if (streetAddress1 != string.Empty) result = result + city + ", " + state + " " + zip;

            return result;
        }

        /// <summary>
        /// Spells a whole number by recursion. It peels off millions, then thousands, then
        /// hundreds, spelling each group count with a recursive call, and then spells the remaining
        /// 1 to 99. Example: 1234567 gives "One Million Two Hundred Thirty-Four Thousand Five
        /// Hundred Sixty-Seven". An exact multiple such as 1000 keeps a trailing space ("One
        /// Thousand "). For int.MinValue, Math.Abs throws an OverflowException.
        /// </summary>
        private string numberToWords(int number)
        {
            if (number == 0) return "Zero";
            if (number < 0) return "minus " + numberToWords(Math.Abs(number));
            string words = "";

            if (number / 1000000 > 0)
            {
                words += numberToWords(number / 1000000) + " Million ";
                number %= 1000000;
            }

            if (number / 1000 > 0)
            {
                words += numberToWords(number / 1000) + " Thousand ";
                number %= 1000;
            }

            if (number / 100 > 0)
            {
                words += numberToWords(number / 100) + " Hundred ";
                number %= 100;
            }

            if (number > 0)
            {
                // Both maps are indexed by the remaining 1 to 99. Values under 20 come from
                // unitsMap. Larger values join a tens word and a units word with a hyphen, so 45
                // becomes "Forty-Five". Index 0 is never read.
                var unitsMap = new string[] { "Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen" };
                var tensMap = new string[] { "Zero", "Ten", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety" };

                if (number < 20) words += unitsMap[number];
                else
                {
                    words += tensMap[number / 10];
                    if ((number % 10) > 0)
                        words += "-" + unitsMap[number % 10];
                }
            }
            return words;
        }

        /// <summary>
        /// Spells the dollar part in upper case and keeps the cents as the digits after the point
        /// over 100. Example: "1234.50" gives "ONE THOUSAND TWO HUNDRED THIRTY-FOUR AND 50/100". An
        /// amount with no point gets " DOLLARS" instead, so "100" gives "ONE HUNDRED  DOLLARS" with
        /// the trailing space kept. int.Parse throws for a dollar part above int.MaxValue.
        /// </summary>
        private string digitsToWords(string amount)
        {
            string dollars = string.Empty;
            string cents = string.Empty;
            string words = string.Empty;

            if (amount.Contains('.'))
            {
                string[] splitedAmount = amount.Split('.');
                dollars = splitedAmount[0];
                cents = splitedAmount[1];
                words = numberToWords(int.Parse(dollars)).ToUpper();
                words = words + " AND " + cents.ToUpper() + "/100";
            }
            else
            {
                words = numberToWords(int.Parse(amount)).ToUpper();
                words += " DOLLARS";
            }

            return words;
        }

        /// <summary>
        /// Always returns exactly five entries, even for fewer grid rows. Entry i holds grid row i
        /// + 1. An empty cell leaves that field at the GLPrintChecksTable default, so unused slots
        /// print blank.
        /// </summary>
        private List<GLPrintChecksTable> GetDataFromGrdDebit()
        {
            List<GLPrintChecksTable> result = new List<GLPrintChecksTable>();
            string amountPaid = string.Empty;

            for (int i = 0; i < 5; i++)
            {
                result.Add(new GLPrintChecksTable());
            }

            for (int rowNumber = 1; rowNumber < grdDebit.Rows.Count - 1; rowNumber++)
            {
                // Marks every visited row as part of a multi-line entry, whether or not its cells
                // are filled.
                result[rowNumber - 1].multipleEntries = true;
                if (grdDebit[rowNumber, debitDebit] != null)
                {
                    result[rowNumber - 1].accountNumber = grdDebit[rowNumber, debitDebit].ToString();
                }
                if (grdDebit[rowNumber, debitDescription] != null)
                {
                    result[rowNumber - 1].description = grdDebit[rowNumber, debitDescription].ToString();
                }
                if (grdDebit[rowNumber, debitAmount] != null)
                {
                    if (grdDebit[rowNumber, debitAmount].ToString() != "")
                    {
                        amountPaid = grdDebit[rowNumber, debitAmount].ToString();
                        // For an amount containing negativeSign, the text after the first
                        // parenthesis is kept and prefixed with negativeAmount. Example: "(25.00)"
                        // splits into "", "25.00" and "", so "25.00" is used.
                        if (amountPaid.Contains(negativeSign)) amountPaid = negativeAmount + amountPaid.Split('(', ')')[1];
                        result[rowNumber - 1].amountPaid = amountPaid;
                    }
                }
                if (grdDebit[rowNumber, debitDepartment] != null)
                {
                    if (grdDebit[rowNumber, debitDepartment].ToString() != "")
                    {
                        result[rowNumber - 1].department = grdDebit[rowNumber, debitDepartment].ToString();
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// Builds a one-item list describing a single check for frmGLPrintChecks. The switches on
        /// the account's checkFormatAP choose three things. Formats 4, 5, 6, 7, 11 and 12 get MICR
        /// numbers. Formats 0, 1, 2, 3, 9 and 10 get a separate vendor name and address, and the
        /// rest get one combined payee block. Formats 0, 2, 4, 6, 9 and 11 get the five debit
        /// lines.
        /// </summary>
        private List<GLPrintChecksTable> SetUpDataForCheck()
        {
            MainSecurityManager mainSecurityManager = new MainSecurityManager();
            List<GLPrintChecksTable> result = new List<GLPrintChecksTable>();
            GLPrintChecksTable glPrintChecks = new GLPrintChecksTable();

            // Find returns null when no account has this id, and the next line would then throw.
            // The validation chain checks the id before this runs.
            MainCheckingAccountsTable mainCheckingAccount = mainCheckingAccounts.Find(x => x.id == idMainCheckingAccount);

            glPrintChecks.businessName = mainCheckingAccount.compInfo1;
            glPrintChecks.businessAddress = mainCheckingAccount.compInfo2 + Environment.NewLine + mainCheckingAccount.compInfo3 + Environment.NewLine + mainCheckingAccount.compInfo4;
            glPrintChecks.bankName = mainCheckingAccount.bankInfo1;
            glPrintChecks.bankAddress = mainCheckingAccount.bankInfo2 + Environment.NewLine + mainCheckingAccount.bankInfo3 + Environment.NewLine + mainCheckingAccount.bankInfo4;
            glPrintChecks.checkFormat = mainCheckingAccount.checkFormatAP;
            // A zero signature id leaves idMainSignature at its default.
            if (mainCheckingAccount.glSignatureId != 0) glPrintChecks.idMainSignature = mainCheckingAccount.glSignatureId;

            switch (glPrintChecks.checkFormat)
            {
                case 4:
                case 5:
                case 6:
                case 7:
                case 11:
                case 12:
                    {
                        // The check number is wrapped in micrPrefix on both sides. The routing and
                        // account numbers are stored encrypted and are decrypted with
                        // StringDecrypt only for the MICR line.
                        glPrintChecks.checkNumberMICR = micrPrefix + txtCheckNumber.Text + micrPrefix;
                        glPrintChecks.routingNumberMICR = mainSecurityManager.StringDecrypt(mainCheckingAccount.routingNumber, VeltaTec.flipFlop);
                        // Strips every occurrence of emptyString from the decrypted routing number
                        // before it is printed.
                        glPrintChecks.routingNumberMICR = glPrintChecks.routingNumberMICR.Replace(emptyString, "");
                        glPrintChecks.bankAccountNumberMICR = mainSecurityManager.StringDecrypt(mainCheckingAccount.accountNumber, VeltaTec.flipFlop);
                    }
                    break;
                default:
                    break;
            }

            glPrintChecks.checkNumber = txtCheckNumber.Text;
            glPrintChecks.checkDate = dateEditCheckDate.Text;

            switch (glPrintChecks.checkFormat)
            {
                case 0:
                case 1:
                case 2:
                case 3:
                case 9:
                case 10:
                    {
                        glPrintChecks.payToVendor = PayToVendorName();
                        glPrintChecks.payToVendorAddress = PayToVendorNameAddress();
                    }
                    break;
                default:
                    {
                        glPrintChecks.payToName = payToTheOrder();
                    }
                    break;
            }

            glPrintChecks.amountDue = txtDebitTotalAmount.Text;
            glPrintChecks.amountPaid = txtDebitTotalAmount.Text;
            glPrintChecks.checkMemo = txtCheckMemo.Text;
            glPrintChecks.acctNumberOrCreditCard = txtCreditCardAcctNumber.Text;
            glPrintChecks.invoiceNo = txtInvoiceNumber.Text;
            glPrintChecks.invoiceDescription = txtDescription.Text;
            glPrintChecks.invoiceDate = dateEditInvoiceDate.Text;

            // Parsing and re-formatting the total turns a grouped text such as "1,000.00" in a
            // comma-grouping culture into "1000.00", which int.Parse in digitsToWords accepts. A
            // non-numeric total throws here.
            decimal numberAmount = decimal.Parse(glPrintChecks.amountPaid);

            glPrintChecks.payAmountInWords = digitsToWords(numberAmount.ToString());
            // Row 1 is the first debit line. ToString throws if its account or description cell is
            // null, so isGridCellsEmpty has to pass first.
            glPrintChecks.accountNumber = grdDebit[1, debitDebit].ToString();
            glPrintChecks.description = grdDebit[1, debitDescription].ToString();
            glPrintChecks.remittedTo = cmbVendorName.Text;

            switch (glPrintChecks.checkFormat)
            {
                case 0:
                case 2:
                case 4:
                case 6:
                case 9:
                case 11:
                    {
                        // Slots 0 to 4 always exist because GetDataFromGrdDebit pre-fills five
                        // entries, so these reads cannot go out of range.
                        List<GLPrintChecksTable> getDataFromDebitGrd = GetDataFromGrdDebit();

                        glPrintChecks.accountNumber1 = getDataFromDebitGrd[0].accountNumber;
                        glPrintChecks.description1 = getDataFromDebitGrd[0].description;
                        glPrintChecks.amountPaid1 = getDataFromDebitGrd[0].amountPaid;
                        glPrintChecks.department1 = getDataFromDebitGrd[0].department;

                        glPrintChecks.accountNumber2 = getDataFromDebitGrd[1].accountNumber;
                        glPrintChecks.description2 = getDataFromDebitGrd[1].description;
                        glPrintChecks.amountPaid2 = getDataFromDebitGrd[1].amountPaid;
                        glPrintChecks.department2 = getDataFromDebitGrd[1].department;

                        glPrintChecks.accountNumber3 = getDataFromDebitGrd[2].accountNumber;
                        glPrintChecks.description3 = getDataFromDebitGrd[2].description;
                        glPrintChecks.amountPaid3 = getDataFromDebitGrd[2].amountPaid;
                        glPrintChecks.department3 = getDataFromDebitGrd[2].department;

                        glPrintChecks.accountNumber4 = getDataFromDebitGrd[3].accountNumber;
                        glPrintChecks.description4 = getDataFromDebitGrd[3].description;
                        glPrintChecks.amountPaid4 = getDataFromDebitGrd[3].amountPaid;
                        glPrintChecks.department4 = getDataFromDebitGrd[3].department;

                        glPrintChecks.accountNumber5 = getDataFromDebitGrd[4].accountNumber;
                        glPrintChecks.description5 = getDataFromDebitGrd[4].description;
                        glPrintChecks.amountPaid5 = getDataFromDebitGrd[4].amountPaid;
                        glPrintChecks.department5 = getDataFromDebitGrd[4].department;
                    }
                    break;
                default:
                    break;
            }

            glPrintChecks.totalAmountDue = glPrintChecks.amountDue;
            glPrintChecks.totalAmountPaid = glPrintChecks.amountPaid;

            decimal totalAmountPaid = decimal.Parse(glPrintChecks.totalAmountPaid);

            // The printed figure is dollarSign followed by the total formatted with
            // ameNumericWithTwoDigits.
            glPrintChecks.totalAmountPaidCheck = dollarSign + totalAmountPaid.ToString(ameNumericWithTwoDigits);
            result.Add(glPrintChecks);

            return result;
        }

        /// <summary>
        /// Builds the same one-item record as SetUpDataForCheck, with two differences: it never
        /// sets acctNumberOrCreditCard, and it never copies the five debit lines. Only the first
        /// grid row's account and description reach the record, whatever the format.
        /// </summary>
        private List<GLPrintChecksTable> setUpDataForCheck()
        {
            MainSecurityManager mainSecurityManager = new MainSecurityManager();
            List<GLPrintChecksTable> result = new List<GLPrintChecksTable>();
            GLPrintChecksTable glPrintChecks = new GLPrintChecksTable();

            MainCheckingAccountsTable mainCheckingAccount = mainCheckingAccounts.Find(x => x.id == idMainCheckingAccount);

            glPrintChecks.businessName = mainCheckingAccount.compInfo1;
            glPrintChecks.businessAddress = mainCheckingAccount.compInfo2 + Environment.NewLine + mainCheckingAccount.compInfo3 + Environment.NewLine + mainCheckingAccount.compInfo4;
            glPrintChecks.bankName = mainCheckingAccount.bankInfo1;
            glPrintChecks.bankAddress = mainCheckingAccount.bankInfo2 + Environment.NewLine + mainCheckingAccount.bankInfo3 + Environment.NewLine + mainCheckingAccount.bankInfo4;
            glPrintChecks.checkFormat = mainCheckingAccount.checkFormatAP;
            if (mainCheckingAccount.glSignatureId != 0) glPrintChecks.idMainSignature = mainCheckingAccount.glSignatureId;

            switch (glPrintChecks.checkFormat)
            {
                case 4:
                case 5:
                case 6:
                case 7:
                case 11:
                case 12:
                    {
                        glPrintChecks.checkNumberMICR = micrPrefix + txtCheckNumber.Text + micrPrefix;
                        glPrintChecks.routingNumberMICR = mainSecurityManager.StringDecrypt(mainCheckingAccount.routingNumber, VeltaTec.flipFlop);
                        glPrintChecks.routingNumberMICR = glPrintChecks.routingNumberMICR.Replace(emptyString, "");
                        glPrintChecks.bankAccountNumberMICR = mainSecurityManager.StringDecrypt(mainCheckingAccount.accountNumber, VeltaTec.flipFlop);
                    }
                    break;
                default:
                    break;
            }

            glPrintChecks.checkNumber = txtCheckNumber.Text;
            glPrintChecks.checkDate = dateEditCheckDate.Text;

            switch (glPrintChecks.checkFormat)
            {
                case 0:
                case 1:
                case 2:
                case 3:
                case 9:
                case 10:
                    {
                        glPrintChecks.payToVendor = PayToVendorName();
                        glPrintChecks.payToVendorAddress = PayToVendorNameAddress();
                    }
                    break;
                default:
                    {
                        glPrintChecks.payToName = payToTheOrder();
                    }
                    break;
            }

            glPrintChecks.amountDue = txtDebitTotalAmount.Text;
            glPrintChecks.amountPaid = txtDebitTotalAmount.Text;
            glPrintChecks.checkMemo = txtCheckMemo.Text;
            glPrintChecks.invoiceNo = txtInvoiceNumber.Text;
            glPrintChecks.invoiceDescription = txtDescription.Text;
            glPrintChecks.invoiceDate = dateEditInvoiceDate.Text;

            decimal numberAmount = decimal.Parse(glPrintChecks.amountPaid);

            glPrintChecks.payAmountInWords = digitsToWords(numberAmount.ToString());
            glPrintChecks.accountNumber = grdDebit[1, debitDebit].ToString();
            glPrintChecks.description = grdDebit[1, debitDescription].ToString();
            glPrintChecks.remittedTo = cmbVendorName.Text;
            glPrintChecks.totalAmountDue = glPrintChecks.amountDue;
            glPrintChecks.totalAmountPaid = glPrintChecks.amountPaid;

            decimal totalAmountPaid = decimal.Parse(glPrintChecks.totalAmountPaid);

            glPrintChecks.totalAmountPaidCheck = dollarSign + totalAmountPaid.ToString(ameNumericWithTwoDigits);
            result.Add(glPrintChecks);

            return result;
        }

        /// <summary>
        /// Saves without printing, and only after every validation check passes.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            if (verifyFrmAddNewGLCheck()) return;

            saveForm();
        }

        /// <summary>
        /// Builds the print record from the controls before saveForm runs. answerAccepted is set to
        /// true first, so the print form is created only if saveForm leaves it true.
        /// </summary>
        private void btnPrintAndSave_Click(object sender, EventArgs e)
        {
            if (verifyFrmAddNewGLCheck()) return;

            frmGLPrintChecks frmUserPrint = null;
            List<GLPrintChecksTable> result = SetUpDataForCheck();

            answerAccepted = true;
            saveForm();

            // The new print form receives the one-item record list built before saving.
            if (answerAccepted) frmUserPrint = new frmGLPrintChecks(result);
        }

        /// <summary>
        /// Refreshes the grid of the first parent list form found, looked up by name in
        /// Application.OpenForms. Check writing is tried before entries, so if both are open only
        /// the check writing grid is refreshed.
        /// </summary>
        private void formClose()
        {
            if (Application.OpenForms[frmCaptionGLCheckWriting] != null)
                (Application.OpenForms[frmCaptionGLCheckWriting] as frmGLCheckWriting).selectedDatesforGrdGLCheckEntries();
            else if (Application.OpenForms[frmCaptionGLEntries] != null)
                (Application.OpenForms[frmCaptionGLEntries] as frmGLEntries).selectedDatesforGrdGLEntries();
        }

        /// <summary>
        /// Runs on every close of this form, so the parent grid also reloads after a close without
        /// saving.
        /// </summary>
        private void frmAddNewGLCheck_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClose();
        }
        #endregion methods

        /// <summary>
        /// Context menu commands act only on grdDebit: one deletes a row, the other appends one
        /// row.
        /// </summary>
        private void c1CommandHolder1_CommandClick(object sender, CommandClickEventArgs e)
        {
            if (e.Command.Equals(deleteRowFromDebit)) deleteOneRowFromGrid(grdDebit);
            else if (e.Command.Equals(addRow)) addRows(grdDebit, 1);
        }

        /// <summary>
        /// Only a right click opens the context menu, placed at the click point inside the grid.
        /// </summary>
        private void grdDebit_MouseClick(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right) c1ContextMenu1.ShowContextMenu(grdDebit, e.Location);
        }
    }
}
