/*
 * Saves an edited check and its ledger lines, resets the form after a new check, and handles edits
 * in the account, account-name and department grid cells, along with helpers that turn typed
 * amounts into text. For an existing check, saveUpdateCheckLedgerEntryForm reads the stored
 * values, compares them with the values built from the form, and asks for a year-end confirmation
 * before any write. It then updates the check register, ledger and checking-account rows and
 * reconciles the grid's detail lines with the stored ones. Last, it sets the bank credit line to
 * the sum of those detail lines. The column handlers look up the typed value in the in-memory
 * lists coas and depts, fill the related cells, and move the grid selection to the next cell to
 * edit.
 */
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;

using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.C1Pdf;
using C1.C1Report;
using C1.Win.C1Ribbon;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Save Check Ledger Entry
        // Save update check/ledger/ledgerDetails/mainChekingAccounts tables
        // check-related ledgerDetails (for the bank account) have already been saved at this point
        private void saveUpdateCheckLedgerEntryForm()
        {
            // The entry and check objects are built from the form before any stored values are
            // read, and nothing is written until the comparison and the year-end prompt below have
            // finished.
            bool ledgerChanged = false;
            // ledger
            LedgerTable ledgerEntry = createLedgerEntry();
            // check
            MainCheckRegisterTable check = updateCheckRegisterEntry();
            // prior values
            LedgerTable ledgerEntryPriorValues = glc.populateLedger(ledgerEntry.id);
            // The prior check is found through the stored ledger row's idMainCheckRegister, not
            // through the check object just built from the form.
            MainCheckRegisterTable checkPriorValues = glc.populateMainCheckRegister(ledgerEntryPriorValues.idMainCheckRegister);
            // The bank line (the credit line) is left out of the prior values, so the change
            // test compares only the detail lines the user edits in the grid.
            List<LedgerDetailsTable> currentLedgerDetailsPriorValues = glc.populateLedgerDetailsByIdLedger(ledgerEntryPriorValues.id).Where(ld => !ld.credit).ToList();
            // current values
            // new object for ledger details
            List<LedgerDetailsTable> currentLedgerDetails = createLedgerDetailsEntry(ledgerEntry.id);
            // ledger detail for the bank account
            LedgerDetailsTable bankRelatedLdgrDtl_1 = glc.populateLedgerDetailsByIdLedger(ledgerEntry.id).Where(ld => ld.credit).FirstOrDefault();

            // check if anything has changed first before updating everything
            ledgerChanged = LedgerEntriesChanged(ledgerEntry, ledgerEntryPriorValues, currentLedgerDetails,
                                currentLedgerDetailsPriorValues, check, checkPriorValues);

            // changedDate is stamped on both rows only when something differs. If
            // DisplayYearEndWarningMessage returns false, the method returns before any table is
            // written. When nothing differs, the rows are still rewritten, but their changed dates
            // are left alone.
            if (ledgerChanged)
            {
                // for change tracking - save the current date
                if (DisplayYearEndWarningMessage(ledgerEntry))
                {
                    ledgerEntry.changedDate = DateTime.Today;
                    check.changedDate = DateTime.Today;
                }
                else
                    return;
            }

            // then update
            glc.updateMainCheckRegister(check);
            // The ledger row is linked to the check id after the check update, so the ledger
            // update writes the current link.
            ledgerEntry.idMainCheckRegister = check.id;
            // update ledger line
            glc.updateLedger(ledgerEntry);

            // create entry for mainCheckingAccounts table
            MainCheckingAccountsTable mainCheckingAcctEntry = createMainChekingAccountEntry();
            // update using ID got from idMainCheckingAccount
            glc.updateMainCheckingAccounts(mainCheckingAcctEntry);

            // update check-related ledger-details from the bank account
            bankRelatedLdgrDtl_1.idAccount = mainCheckingAccounts.
                                                Find(bank => bank.id == idMainCheckingAccount).
                                                idChartOfAccounts;

            // other modified ledger details
            List<LedgerDetailsTable> updateLdgrDeltLs = currentLedgerDetails.FindAll(ld => ld.id > 0);
            // An id of 0 marks a line added in the grid that has no stored row yet, so it is
            // inserted. A positive id marks a stored line, which is updated in place.
            List<LedgerDetailsTable> saveLdgrDeltLs = currentLedgerDetails.FindAll(ld => ld.id == 0);
            // subAmount adds up both groups of lines and becomes the bank line's amount. For
            // example, updated lines of 100 and 50 plus a new line of 25 give a bank amount of
            // 175.
            decimal subAmount = 0;

            if (updateLdgrDeltLs.Count > 0 || currentLedgerDetailsPriorValues.Count > 0)
            {
                // Prior detail lines whose ids are not among the updated lines were removed from
                // the grid, so their rows are deleted, also when no existing line is left.
                List<LedgerDetailsTable> priorValues =
                                    currentLedgerDetailsPriorValues.Where(ld => updateLdgrDeltLs.Select(n => n.id).
                                                                                                    Contains(ld.id) == false).ToList();
                if(priorValues.Count > 0)
                {
                    foreach (LedgerDetailsTable ldt in priorValues)
                    {
                        glc.deleteGLLedgerDetailsById(ldt.id);
                    }
                }
                // add amount for changed ledger details
                subAmount += updateLdgrDeltLs.Sum(lt => lt.amount);

                // The updated lines are written after the removed lines are deleted, so only ids
                // still present in the grid remain with their new values.
                glc.updateLedgerDetails(updateLdgrDeltLs);               
            }
            // save new data
            if (saveLdgrDeltLs.Count > 0)
            {
                subAmount += saveLdgrDeltLs.Sum(lt => lt.amount);

                glc.saveLedgerDetails(saveLdgrDeltLs);
            }           
            // assign total amount
            bankRelatedLdgrDtl_1.amount = subAmount;
            // The bank credit line is written last, so its amount matches the detail lines as
            // saved. If every detail line was removed, subAmount stays 0 and the bank line is
            // saved with 0.
            glc.updateLedgerDetails(bankRelatedLdgrDtl_1);

        }
        #endregion
              
        #region Form-Specific Business Process Methods

        /// <summary>
        /// Shows the check just saved as "number = $total" and moves the check number box to the
        /// next number. For example, check 1001 with a total of 1234.5 shows "1001 = $1,234.50".
        /// decimal.Parse throws if the total box does not hold a number.
        /// </summary>
        private void displayBalancesAndCheck()
        {
            // Flash balances to screen
            lblLastCheck.Visible = true;
            txtLastCheck.Visible = true;
            
            txtLastCheck.Text = txtCheckNumber.Text + @" = $" +
            decimal.Parse(txtDebitTotalAmount.Text).ToString("N2");

            // The next number comes from the stored lastCheckNumber rather than from the text box,
            // and savedCheckNumber keeps that value.
            MainCheckingAccountsTable mcat = glc.populateMainCheckingAccounts(idMainCheckingAccount);

            // adjust to next check number
            txtCheckNumber.Text = getCheckNumber(mcat.lastCheckNumber);
            savedCheckNumber = txtCheckNumber.Text;

        }
        
        /// <summary>
        /// Called only after a new check is saved. The order matters, because it must read the
        /// check number and total before they are cleared.
        /// </summary>
        private void clearFormForNextEntry()
        {
            // This call reads txtDebitTotalAmount, so it has to run before that box is reset to
            // "0.00" below.
            displayBalancesAndCheck();

            cmbVendorCode.Text = string.Empty;
            cmbVendorName.Text = string.Empty;
          
            txtCity.Text = string.Empty;
            txtCheckMemo.Text = string.Empty;
            txtDescription.Text = string.Empty;
            txtInvoiceNumber.Text = string.Empty;

            txtState.Text = string.Empty;
            txtStreetAddress1.Text = string.Empty;
            txtStreetAddress2.Text = string.Empty;
            txtZip.Text = string.Empty;

            txtCreditCardAcctNumber.Text = string.Empty;
            txtDebitTotalAmount.Text = "0.00";
         
            clearGrid();
        }

        /// <summary>
        /// idLedger decides the path: 0 saves a new check and keeps the form open for the next one,
        /// while any other value updates the stored check and then closes the form.
        /// </summary>
        private void saveForm()
        {
            // acctExists is reset before each save, so a value left by an earlier save cannot stop
            // the form from being cleared.
            acctExists = false;

            if (idLedger == 0) // new check entry
            {
                if (saveNewCheckLedgerEntryForm())
                {
                    if (!acctExists) // error will be displayed otherwise
                        clearFormForNextEntry();
                }
            }
            else // existing register
            {
                // update both grid contents and table
                saveUpdateCheckLedgerEntryForm();
                // close the form
                Close();
            }
        }

        /// <summary>
        /// Fills a grid row from the chart of accounts entry whose number matches the typed text.
        /// If no entry matches, it offers to add the account and then tries the lookup again. Each
        /// path ends by moving the selection, either to the amount cell on a match or back to the
        /// account number cell.
        /// </summary>
        private void accountColHandler(C1FlexGrid grd, string acctNumber)
        {
            float accountNumber = 0;

            if (acctNumber == string.Empty)
                return;

            // test for float - account number is float
            bool result = float.TryParse(acctNumber, out accountNumber);
            // Text that is not a number, such as "12a", shows an error and returns the selection
            // to the account number cell, which keeps the typed text.
            if (!result)
            {
                MessageBox.Show("Enter a valid chart of accounts account number (number only).", "Account Number Value Is Incorrect",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);

                grd.Select(grd.Row, grd.Cols["accountNumber"].Index);

                return;
            }

            // find it
            ChartOfAccountsTable foundAccount = coas.Find(a => a.accountNumber == accountNumber);

            if (foundAccount != null)
            {
                grd[grd.Row, "accountNumber"] = foundAccount.accountNumber;
                grd[grd.Row, "accountName"] = foundAccount.accountName;
                // The description column stores the account's id, not text, and the ledger line is
                // linked to the account through that id.
                grd[grd.Row, "description"] = foundAccount.id;
                grd.Select(grd.Row, grd.Cols["accountAmount"].Index);
            }
            else
            {
                DialogResult addAccount =
                    MessageBox.Show("Account does not exist in the chart of accounts." + "\r\n" +
                            "Would you like to add it?" + "\r\n" +
                            "Click 'Yes' to add the account." + "\r\n" + 
                            "Otherwise, click 'No' and try again.",
                    "Account Does Not Exist", 
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                // The range is checked on cmbAccounts.Text whatever the answer was. If it is out
                // of range, the method returns and the cell and selection stay as they are.
                if (!accountIdInRange(cmbAccounts.Text))
                    return;
                if (addAccount == DialogResult.Yes)
                {
                    frmAddNewAccount frmAccount =
                        new frmAddNewAccount(0, "Chart of Accounts", cmbAccounts.Text, string.Empty);
                    frmAccount.VisualStyle = VeltaTec.visualStyle;

                    DialogResult res = frmAccount.ShowDialog();

                    if (res == DialogResult.OK)
                    {
                        // repopulate
                        initCmbAccounts();

                        // The lookup runs again after initCmbAccounts, so an account just added in
                        // the dialog can be found. If it still is not found, the row is left
                        // unchanged.
                        ChartOfAccountsTable justAddedAccount = coas.Find(a => a.accountNumber == accountNumber);
                        if (justAddedAccount != null)
                        {
                            grd[grd.Row, "accountNumber"] = justAddedAccount.accountNumber;
                            grd[grd.Row, "accountName"] = justAddedAccount.accountName;
                            grd[grd.Row, "description"] = justAddedAccount.id;
                            grd.Select(grd.Row, grd.Cols["accountAmount"].Index);
                        }
                    }
                    else
                    {
                        grd[grd.Row, "accountNumber"] = string.Empty;
                        grd.Select(grd.Row, grd.Cols["accountNumber"].Index);
                    }
                }
                else
                {
                    grd[grd.Row, "accountNumber"] = string.Empty;
                    grd.Select(grd.Row, grd.Cols["accountNumber"].Index);
                }
            }
        }

        /// <summary>
        /// Accepts a number only between gcoas[0].headerAccount and gcoas[11].totalAccount, both
        /// ends included. For example, with bounds of 1000 and 9999, 500 is rejected and 1000 is
        /// accepted. float.Parse throws on text that is not a number, including empty text. gcoas
        /// must have at least 12 entries.
        /// </summary>
        private bool accountIdInRange(string acctNumber)
        {
            // strict. Account Number range is determined by GL Groups.
            if (float.Parse(acctNumber) < gcoas[0].headerAccount || float.Parse(acctNumber) > gcoas[11].totalAccount)
            {
                MessageBox.Show("The Account Number is not within the AME Account Range." + "\r\n" +
                "Dimensional accounts are not used." + "\r\n" +
			     "The range is " + gcoas[0].headerAccount.ToString() + " to " + gcoas[11].totalAccount.ToString(),
                    "Invalid Chart of Accounts Account Number", MessageBoxButtons.OK, MessageBoxIcon.Error);

                return false;
            }
            else
                return true;
        }
        
        /// <summary>
        /// Works like the account number handler but matches on the exact account name. It also
        /// fills the number and puts the account id into the description column. No range check is
        /// made before the add-account dialog is offered.
        /// </summary>
        private void descriptionColHandler(C1FlexGrid grd, string acctName)
        {
            if (acctName == string.Empty)
                return;

            // find it
            ChartOfAccountsTable foundAccount = coas.Find(a => a.accountName == acctName);
            if (foundAccount != null)
            {
                grd[grd.Row, "accountName"] = foundAccount.accountName;
                grd[grd.Row, "accountNumber"] = foundAccount.accountNumber;
                grd[grd.Row, "description"] = foundAccount.id;
                grd.Select(grd.Row, grd.Cols["accountAmount"].Index);
            }
            else
            {
                DialogResult addAccount =
                    MessageBox.Show("Account does not exist in the chart of accounts." + "\r\n" +
                                    "Would you like to add it?" + "\r\n" +
                                    "Click 'Yes' to add the account." + "\r\n" +
                                    "Otherwise, click 'No' and try again.",
                    "Account Does Not Exist",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (addAccount == DialogResult.Yes)
                {
                    frmAddNewAccount frmAccount =
                        new frmAddNewAccount(0, "Chart of Accounts", string.Empty, cmbDescription.Text);
                    frmAccount.VisualStyle = VeltaTec.visualStyle;

                    DialogResult res = frmAccount.ShowDialog();

                    if (res == DialogResult.OK)
                    {
                        // repopulate
                        initCmbAccounts();

                        ChartOfAccountsTable justAddedAccount = coas.Find(a => a.accountName == acctName);
                        if (justAddedAccount != null)
                        {
                            grd[grd.Row, "accountNumber"] = justAddedAccount.accountNumber;
                            grd[grd.Row, "accountName"] = justAddedAccount.accountName;
                            grd[grd.Row, "description"] = justAddedAccount.id;
                            grd.Select(grd.Row, grd.Cols["accountAmount"].Index);
                        }
                    }                   
                }
                else
                {
                    // Choosing No clears cmbAccounts.Text rather than the grid cell, then returns
                    // the selection to the name column.
                    cmbAccounts.Text = string.Empty;
                    grd.Select(grd.Row, grd.Cols["accountName"].Index);
                }
            }
        }

        /// <summary>
        /// Reloads the department list first, so departments added elsewhere can be matched. Every
        /// path moves the selection to the account number cell of the next row, which makes the
        /// department the last cell edited on a line.
        /// </summary>
        private void deptColHandler(C1FlexGrid grd, string department)
        {
            initCmbDept();

            if (department == string.Empty)
            {
                grd[grd.Row, "departmentCode"] = string.Empty;
                grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
                return;
            }

            // find it
            MainDepartmentsTable dept = depts.Find(d => d.departmentID == department);
            if (dept != null)
            {
                grd[grd.Row, "departmentCode"] = dept.departmentID;
                // deptDesc stores the department's id, not its description.
                grd[grd.Row, "deptDesc"] = dept.id;
                grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
            }
            else
            {
                DialogResult addDept =
                    MessageBox.Show("Department does not exist, yet. Would you like to add it?" + "\r\n" +
                                    "Click 'Yes' to add the department." + "\r\n" +
                                    "Otherwise, click 'No' and try new department name.",
                    "Department Does Not Exist",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                if (addDept == DialogResult.Yes)
                {
                    // pass department ID to add_department form
                    frmAddNewDepartment frmDepartment =
                        new frmAddNewDepartment(cmbDept.Text);
                    frmDepartment.VisualStyle = VeltaTec.visualStyle;

                    DialogResult res = frmDepartment.ShowDialog();
                    if (res == DialogResult.OK)
                    {
                        // repopulate
                        initCmbDept();

                        // The search uses the grid's text, not the value passed to the add dialog,
                        // so a department saved under a different ID is not placed in the row.
                        MainDepartmentsTable justAddedDept = depts.Find(d => d.departmentID == department);
                        if (justAddedDept != null)
                        {
                            grd[grd.Row, "departmentCode"] = justAddedDept.departmentID;
                            grd[grd.Row, "deptDesc"] = justAddedDept.id;
                            grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
                        }
                    }
                    else
                    {
                        grd[grd.Row, "departmentCode"] = string.Empty;
                        grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
                    }
                }
                else
                {
                    grd[grd.Row, "departmentCode"] = string.Empty;
                    grd.Select(grd.Row + 1, grd.Cols["accountNumber"].Index);
                }
            }
        }

        private void setTotalAmount(C1FlexGrid grd)
        {
            // Only the grid named grdDebit has a total box, so calls made for any other grid do
            // nothing.
            if (grd.Name.Equals("grdDebit")) // totalTxtBox
            {
                txtDebitTotalAmount.Text = addTotalAmount(grd).ToString("N2");               
            }
        }

        /// <summary>
        /// Turns the input into a plain decimal string. Input that cannot be parsed, such as "abc",
        /// gives "0" because TryParse leaves amt at 0. "12.50" stays "12.50", since decimal keeps
        /// its scale. Parsing uses the current culture.
        /// </summary>
        private string parseForValidInput(string inputStr)
        {
            decimal amt;
            decimal.TryParse(inputStr, out amt);
            return amt.ToString();
        }

        /// <summary>
        /// Turns accounting-style negatives into a leading minus sign. "(125.00)" splits on the
        /// parentheses into "", "125.00" and "", so item 1 gives "-125.00". A lone closing
        /// parenthesis is dropped, so "125.00)" gives "125.00".
        /// </summary>
        private string formatValidInput(string inputStr)
        {
            if (inputStr.Contains("("))
                inputStr = "-" + inputStr.Split(new char[] { '(', ')' })[1];
            else if (inputStr.Contains(")"))
                inputStr = inputStr.Replace(")", "");

            return inputStr;
        }

        /// <summary>
        /// Amounts typed with no decimal point are read as cents. 1234 becomes 12.34, shown as
        /// "12.34", and 123456 becomes "1,234.56". An amount that already has a decimal scale keeps
        /// its value: 12.5 gives "12.50".
        /// </summary>
        private string FormatUseAutomatedDecimalPointEntry(decimal amount)
        {
            string masked = string.Empty;

            // The invariant culture always uses "." as the decimal mark, so the test below does
            // not depend on the user's culture. A decimal such as 12.0 prints as "12.0" and so
            // counts as already having decimals.
            string termWithoutSymbols = amount.ToString(System.Globalization.CultureInfo.InvariantCulture);

            decimal interimResult = 0;

            if (termWithoutSymbols.Contains("."))
            {
                // The "##0.00" ending keeps a leading zero and two decimals, so 0.5 gives "0.50".
                // The group separators come from the current culture.
                masked = amount.ToString("###,###,###,###,##0.00");
            }
            else
            {
                interimResult = amount / 100;
                masked = interimResult.ToString("N2");
            }

            return masked;
        }
        #endregion
    }
}
