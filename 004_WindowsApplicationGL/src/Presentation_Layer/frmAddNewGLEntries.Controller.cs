/*
 * Resets, saves and validates the entry form for general-ledger transactions with a debit grid and
 * a credit grid. After a new entry saves successfully, clearFormForNextEntry shows the last check
 * and amount, advances the check number and clears the header fields that are not retained, then
 * calls clearGrid. Editing an existing ledger saves and closes the form. The validation helpers
 * that show messages return true on failure, after showing a message box and moving focus to the
 * offending control, so a caller can stop at the first true. Every add or remove of grid rows
 * detaches the enter/leave cell-colouring handlers while the rows change.
 */
using System;
using System.Collections.Generic;
using Drawing = System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1InputPanel;
using C1.Win.C1Command;
using WindowsApplication_GL.Properties;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// With a retain box checked, a grid keeps its account and department values and only the
        /// Amount of each non-empty row is blanked. Unchecked, the grid is cut back to its header
        /// row plus one blank row. Both totals are reset to "0.00" either way.
        /// </summary>
        private void clearGrid()
        {
            if(chkBoxRetainDebit.Checked == true){
                for (int row = 1; row < grdDebit.Rows.Count; row++)
                {
                    if (IsRowEmptyDebit(row) == false)
                    {
                        grdDebit[row, "Amount"] = "";
                    }
                }
                // Puts the cursor back on the first data row's Account # cell so keying the next
                // entry starts there.
                grdDebit.Select(1, grdDebit.Cols["Account #"].Index);
            }
            else
            {
                // Leaves only header row 0, so one blank data row is added back for input.
                deleteAllRowsFromGrid(grdDebit);
                addRows(grdDebit, 1);
            }
            txtDebitTotalAmount.Text = "0.00";

            if (chkBoxRetainCredit.Checked == true)
            {
                for (int row = 1; row < grdCredit.Rows.Count; row++)
                {
                    if (IsRowEmptyCredit(row) == false)
                    {
                        grdCredit[row, "Amount"] = "";
                    }
                }
                grdCredit.Select(1, grdCredit.Cols["Account #"].Index);
                
            }
            else
            {
                deleteAllRowsFromGrid(grdCredit);
                addRows(grdCredit, 1);   
            }
            txtCreditTotalAmount.Text = "0.00";
        }
        
        /// <summary>
        /// Only ASCII '0' to '9' pass, so signs, spaces or a decimal point fail. An empty string
        /// returns true because the loop never runs, which is why the caller checks for empty text
        /// first.
        /// </summary>
        private bool IsDigitsOnly(string str)
        {
            foreach (char c in str)
            {
                if (c < '0' || c > '9')
                    return false;
            }

            return true;
        }
        
        
        private void clearFormForNextEntry(){
            decimal nextCheckNumber = 0;
            // This must run before the check number is changed and before clearGrid resets the
            // debit total. That way the label shows the entry just saved, for example "1001 -
            // 250.00".
            displayLastCheckAmount();
            dateEditDate.BackColor = Drawing.Color.BlanchedAlmond;
            dateEditDate.Focus();

            // Removes the "Dup" marker so a value such as "1001Dup" can be advanced as "1001". The
            // Replace is case-sensitive, so "dup" stays.
            txtCheckNumber.Text = txtCheckNumber.Text.Replace("Dup", string.Empty);
            if (txtCheckNumber.Text != string.Empty)
            {
                // "void" in any casing is left as is, neither advanced nor cleared.
                if (txtCheckNumber.Text.ToLower() != "void")
                {
                    // When the setup allows increments, only all-digit numbers advance. A value
                    // such as "A12" is kept unchanged. When the setup disables increments, the box
                    // is emptied.
                    if (glSetup.doNotIncrementGlEntryCheck == false)
                    {
                        if (IsDigitsOnly(txtCheckNumber.Text))
                        {
                            // Parsing as decimal accepts digit strings longer than the int range.
                            // Leading zeros are lost, so "0099" becomes "100".
                            nextCheckNumber = decimal.Parse(txtCheckNumber.Text) + Decimal.One;
                            txtCheckNumber.Text = nextCheckNumber.ToString();
                        }
                       
                    }
                    else
                        txtCheckNumber.Text = string.Empty;
                }
                
            }

            
            // With no retained input values, description and journal are always cleared. Otherwise
            // each one is cleared only when its stored value is empty or 0, so a retained journal
            // or description stays on screen. The vendor combos are not touched here.
            if (glInputFieldValuesSet == false)
            {
                txtEntryDescription.Text = string.Empty;
                cmbJournal.Text = string.Empty;
            }
            else
            {
                if (glInputFieldValues.idJournal == 0)
                {
                    cmbJournal.Text = string.Empty;
                }
                if (glInputFieldValues.entryDescription == string.Empty)
                {
                    txtEntryDescription.Text = string.Empty;
                }
                    
            }
           
            clearGrid();
        }

        /// <summary>
        /// Clears both the on-screen header fields and the stored glInputFieldValues, and resets
        /// the flag. After this, the next clearFormForNextEntry blanks description and journal.
        /// </summary>
        private void ClearControlValueHandler()
        {
            txtCheckNumber.Text = string.Empty;
            txtEntryDescription.Text = string.Empty;
            cmbJournal.Text = string.Empty;
            cmbVendorCode.Text = string.Empty;
            cmbVendorName.Text = string.Empty;

            glInputFieldValues.checkNumber = string.Empty;
            glInputFieldValues.entryDescription = string.Empty;
            glInputFieldValues.idJournal = 0;
            glInputFieldValues.idVendor = 0;
            glInputFieldValues.vendorItemDesc = string.Empty;
            glInputFieldValuesSet = false;
        }
        
        private void displayLastCheckAmount()
        {
            lblLastCheck.Visible = true;
            txtLastCheck.Visible = true;
            txtLastCheck.Text = txtCheckNumber.Text + " - " + txtDebitTotalAmount.Text;
        }

        /// <summary>
        /// The colouring handlers are removed while rows are added so the row change does not fire
        /// the enter/leave background handlers. They are re-attached afterwards.
        /// </summary>
        private void addRows(C1FlexGrid grd, int count)
        {
            grd.EnterCell -= new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);

            grd.Rows.Add(count);

            grd.EnterCell += new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);


        }
        private void deleteAllRowsFromGrid(C1FlexGrid grd)
        {
            grd.EnterCell -= new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new EventHandler(this.gridCellColorBackground_LeaveCell);
            // Row 0 is the header and is kept. When only the header exists, there is nothing to
            // remove.
            if (grd.Rows.Count > 1)
                grd.Rows.RemoveRange(1, grd.Rows.Count - 1);
            grd.EnterCell += new EventHandler(this.gridCellColorBackground_EnterCell);
            grd.LeaveCell += new EventHandler(this.gridCellColorBackground_LeaveCell);
        }

        private void saveForm()
        {
            // An idLedger of 0 marks a new entry. The form stays open and is reset only when the
            // insert reports success. An existing entry is updated and the form then closes.
            if(idLedger == 0)
            {
                if(saveNewLedgerEntryForm() == true)
                    clearFormForNextEntry();
            }  
            else
            {
                saveUpdatedLedgerEntryForm();
                this.Close();
            } 
        }

        /// <summary>
        /// Builds the ledger and its detail rows from the form and loads the stored versions. The
        /// stored change date is carried over and replaced by today when any header field or any
        /// compared detail field differs. The cleared flags are taken from the stored detail rows.
        /// Changed existing details are updated, and detail rows with id 0 are inserted as new.
        /// </summary>
        private void saveUpdatedLedgerEntryFormMY()
        {
            bool ledgerDetailsChanged = false;
            //create LedgerTable from form inputs
            LedgerTable ledger = createLedgerEntry();
            //read current values from LedgerTable
            LedgerTable ledgerOrig = glc.populateLedger(ledger.id);

            if (ledgerOrig.changedDate != null)
            {
                // Keeps the stored change date unless one of the comparisons below overwrites it
                // with today.
                ledger.changedDate = ledgerOrig.changedDate;
            }

            if (ledger.entryDate != ledgerOrig.entryDate)
            {
                ledger.changedDate = DateTime.Today;
            }

            if (ledger.checkNumber != ledgerOrig.checkNumber)
            {
                ledger.changedDate = DateTime.Today;
            }

            if (ledger.idVendor != ledgerOrig.idVendor) // May 16, 2022
            {
                ledger.changedDate = DateTime.Today;
            }

            if (ledger.vendorItemDesc != ledgerOrig.vendorItemDesc) // May 16, 2022
            {
                ledger.changedDate = DateTime.Today;
                // May 16, 2022
                ledgerOrig.idVendor = ledger.idVendor;
                ledgerOrig.vendorItemDesc = ledger.vendorItemDesc;
            }

            if (ledger.idJournal != ledgerOrig.idJournal) // May 16, 2022
            {
                ledger.changedDate = DateTime.Today;
            }

            if (ledger.additionalEntryDesc != ledgerOrig.additionalEntryDesc)
            {
                ledger.changedDate = DateTime.Today;
            }

            //create LedgerDetailsTable from form inputs
            List<LedgerDetailsTable> ledgerDetails = createLedgerDetailsEntry(ledger.id);

            //read current values from LedgerDetailsTable
            List<LedgerDetailsTable> ledgerOrigDetails = glc.populateLedgerDetailsByIdLedger(ledger.id);

            //set the cleared flag of ledgerDetails to the current flag
            foreach (LedgerDetailsTable ledgerDetailsClearedEntry in ledgerOrigDetails)
            {
                // A detail matches only on both its own id and ledger id. New rows have id 0 and
                // match nothing, so they keep the cleared value that createLedgerDetailsEntry gave
                // them. Existing rows take their cleared state from the stored record, not from
                // the form.
                int foundIndex = ledgerDetails.FindIndex(m => ( (m.id == ledgerDetailsClearedEntry.id) && (m.idLedger == ledgerDetailsClearedEntry.idLedger)));
                if (foundIndex != -1) //we found it
                {
                    ledgerDetails[foundIndex].cleared = ledgerDetailsClearedEntry.cleared;
                }
            }

            
            // The header is written here even when no detail changed. If details did change, it is
            // written again further down with today's change date.
            glc.updateLedger(ledger);

            // An id of 0 marks a detail row that has not been stored yet. The non-zero ones are
            // existing rows to update.
            var detailsToUpdate = ledgerDetails.FindAll(m => m.id != 0);
            var detailsToSave = ledgerDetails.FindAll(m => m.id == 0);

            //check if ledgerDetails has changed ...
            for (int i = 0; i < ledgerDetails.Count; i++)
            {
                // Rows are compared by position. If the form has more rows than were stored, that
                // counts as a change.
                if (i >= ledgerOrigDetails.Count)
                {
                    ledgerDetailsChanged = true;
                    break;
                }
                if (!ledgerDetails[i].amount.Equals(ledgerOrigDetails[i].amount))
                {
                    ledgerDetailsChanged = true;
                    break;
                }
                if (!ledgerDetails[i].idDepartment.Equals(ledgerOrigDetails[i].idDepartment))
                {
                    ledgerDetailsChanged = true;
                    break;
                }
                if (!ledgerDetails[i].idAccount.Equals(ledgerOrigDetails[i].idAccount))
                {
                    ledgerDetailsChanged = true;
                    break;
                }
            }
            //if details changed - we need to set changed date ...
            if (ledgerDetailsChanged == true)
            {
                ledger.changedDate = DateTime.Today;
                // Compares only years. For example, an entry dated in 2021 against a year-end
                // close date in 2022 shows the warning. The box has only an OK button, so the
                // update continues once it is dismissed.
                if (ledger.entryDate.Value.Year < glYearEndClose.date.Value.Year)
                {
                    MessageBox.Show("You are making a correction to an entry from a closed year - "+ ledger.entryDate.Value.Year.ToString() + "." + " Are you sure you want to make this correction?");
                }
                    
                //call ledger details DAL update method ...
                if (detailsToUpdate.Count > 0)
                {
                    glc.updateLedgerDetails(detailsToUpdate);
                }
                    
                glc.updateLedger(ledger); //last thing to do after everything else done
            }
            
            // New detail rows are inserted whether or not the change check above fired.
            if(detailsToSave.Count > 0)
                glc.saveLedgerDetails(detailsToSave);
        }

        private bool isDateEditBoxEmpty()
        {
            // A date box that holds no DateTime value counts as empty; returning true means
            // validation failed.
            if (!(dateEditDate.Value is DateTime))
            {
                MessageBox.Show("Entry date is a required field and is currently empty.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEditDate.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// Casts the date box value straight to DateTime, so this must run only after
        /// isDateEditBoxEmpty has returned false. A null value would fail the unboxing.
        /// </summary>
        private bool isDateExpired()
        {
            AlneRel ameu = new AlneRel();
            if (ameu.checkExpirationDate(((DateTime)dateEditDate.Value).Year) == true)
            {
                MessageBox.Show("Your AME user permissions have expired in the current " +
                    "calendar year.  You are not allowed to make an entry into a ledger ... \n\n", "Alert",
                     MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateEditDate.Focus();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Needs the same non-empty date as isDateExpired. A true result means stop the save.
        /// Answering Yes to the prompt returns false, so saving goes ahead.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel ameu = new AlneRel();
            //if selected date is in the past year - we need to display a confirmation message ...
            if (ameu.isDateBefore(((DateTime)dateEditDate.Value).Year) == true)
            {
                DialogResult diagRes;
                diagRes = MessageBox.Show("Your entry is before the first year the client entered GL transactions.  " +
                    "Are you sure you want to save? \n\nClick Yes to save your entry, No to cancel.", "Alert",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                //if user confirms date entry - allow form to be saved ...
                if (diagRes == DialogResult.Yes)
                {
                    return false;
                }
                //if user does not confirm - do nothing ...
                else
                {
                    dateEditDate.Focus();
                    return true;
                }

            }
            return false;
        }

        private bool isCmbVendorInvalid()
        {
            bool retVal = false;
            //validate vendors combo box
            if (cmbVendorCode.Text != "")
            {
                MainVendorTable findCmbVendor = vendors.Find(m => m.vendorID == cmbVendorCode.Text);
                //if its null ...
                if (findCmbVendor == null)
                {
                    MessageBox.Show("You have selected an invalid vendor from the lookup list ... Please press" +
                                            " the Escape key to start the vendor input process again ...", "Input Error",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error);
                    retVal = true;
                    cmbVendorCode.Focus();
                }

            }
            return retVal;
        }


        private bool isCmbJournalInvalid()
        {
            JournalTable findTheRecord;
            bool retVal = false;
            //validate journals combo box
            if (cmbJournal.Text != "")
            {
                findTheRecord = journals.Find(m => m.journalID == cmbJournal.Text);
                if (findTheRecord == null)
                {
                    MessageBox.Show("You have selected an unrecognized journal - " + '"' + cmbJournal.Text + '"' + " - \n" +
                        "please select a journal from the dropdown list.", "Input Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                    // On a bad journal, editing an existing ledger restores the journal it was
                    // loaded with, while a new entry just clears the box.
                    if (idLedger != 0)
                        cmbJournal.Text = savedJournal;
                    else
                        cmbJournal.Text = string.Empty;
                    retVal = true;
                    cmbJournal.Focus();

                }
            }
            return retVal;
        }

        private bool isGridCellsInputInvalid(C1FlexGrid grd)
        {
            string validStr = string.Empty;
            ChartOfAccountsTable findTheAccount;
            // Checks rows 1 through Count-2. For example, a grid with a header and four data rows
            // checks rows 1 to 3, so the last row is skipped.
            for (int row = 1; row < grd.Rows.Count - 1; row++)
            {
                if (grd[row, "Account #"] != null)
                {
                    validStr = grd[row, "Account #"].ToString();
                    if (validStr != "")
                    {
                        validStr = parseForValidInput(validStr);
                        // parseForValidInput signals bad input with the literal "parse failure".
                        // Any other result is treated as the account number and matched against
                        // the chart of accounts as text.
                        if (validStr.Equals("parse failure"))
                        {
                            MessageBox.Show("Invalid acount selected for row " + row + " ...\n\n" +
                                "Press the Escape to restart the Account input process", "Input Error",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(row, grd.Cols["Account #"].Index);
                            return true;
                        }
                        findTheAccount = coas.Find(m => m.accountNumber.ToString() == validStr);
                        if (findTheAccount == null)
                        {
                            MessageBox.Show("Account  " + '"' + validStr + '"' + " not found in our chart of accounts " +
                                 "database.\n\nPlease press the F7 key to start the account input process again.", "Input Error",
                                 MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(row, grd.Cols["Account #"].Index);
                            return true;
                        }
                    }
                }

                if (grd[row, "Dept #"] != null)
                {
                    validStr = grd[row, "Dept #"].ToString();
                    if (validStr != "")
                    {

                        // The department value is formatted first and then parsed the same way.
                        // Only a parse failure is reported; it is not looked up in any list.
                        validStr = formatValidInput(validStr);
                        validStr = parseForValidInput(validStr);
                        if (validStr.Equals("parse failure"))
                        {
                            MessageBox.Show("Invalid dept. Acct. selected for row " + row + "\n\n" +
                                 "Press the Escape to restart the dept.  Acct. input process.", "Input Error",
                                 MessageBoxButtons.OK, MessageBoxIcon.Error);
                            grd.Focus();
                            grd.Select(row, grd.Cols["Dept #"].Index);
                            return true;
                        }
                    }

                }
            }
            return false;
        }

        /// <summary>
        /// Looks at the first three columns by index, not by name. Returns true only when all three
        /// are null or "". For example, ("", null, "") is empty, but (null, "5000", null) stops at
        /// the second cell and returns false.
        /// </summary>
        private bool isThisRowEmpty(int row, C1FlexGrid grd)
        {
            bool retVal = false;
            for (int col = 0; col < 3; col++)
            {
                if ((grd[row, col] == null) || (grd[row, col].Equals("")))
                {
                    retVal = true;
                    continue;
                }
                retVal = false;
                break;
            }
            return retVal;
        }

        private string checkRowCol(C1FlexGrid grd, int row)
        {
            // Returns one of three fixed strings that displayGrdMessage turns into messages. The
            // account is checked first, so a row missing both account and amount reports the
            // account.
            string retVal = "row-col is populated";

            if ((grd[row, "Account #"] == null) || (grd[row, "Account #"].Equals("")))
            {
                retVal = "invalid account";
            }
            else
                if ((grd[row, "Amount"] == null) || (grd[row, "Amount"].Equals("")))
            {
                retVal = "invalid amount";
            }

            return retVal;
        }

        /// <summary>
        /// An empty first data row is an error because an entry needs at least one line. Empty
        /// later rows are skipped. The first non-empty row missing an account or amount shows its
        /// message and ends the scan with true.
        /// </summary>
        private bool isGridCellsEmpty(C1FlexGrid grd)
        {
            bool found = false;
            string grdParseString = string.Empty;
            for (int row = 1; row < grd.Rows.Count; row++)
            {
                if (isThisRowEmpty(row, grd) == true)
                {
                    if (row == 1)
                    {
                        MessageBox.Show("at least one valid entry must be made in the first row of the " +
                            "grid ...", "Input Error",
                             MessageBoxButtons.OK, MessageBoxIcon.Error);
                        grd.Focus();
                        grd.Select(row, grd.Cols["Account #"].Index);
                        activeGridCellBackground(grd, row, grd.Cols["Account #"].Index);
                        return true;
                    }
                    continue;
                }
                else
                {
                    grdParseString = checkRowCol(grd, row);
                    if (!grdParseString.Equals("row-col is populated"))
                    {
                        found = displayGrdMessage(grd, row, grdParseString);
                        break;
                    }
                }
            }

            return found;
        }

        /// <summary>
        /// Each recognised status selects and highlights the cell to fix and returns true. Any
        /// other string shows nothing and returns false.
        /// </summary>
        private bool displayGrdMessage(C1FlexGrid grd, int row, string cellInfo)
        {
            if (cellInfo.Equals("invalid account"))
            {
                MessageBox.Show("Invalid account input detected in row " + row + " ...\n\n" +
                        "Press the Escape to reedit this cell", "Input Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Focus();
                grd.Select(row, grd.Cols["Account #"].Index);
                activeGridCellBackground(grd, row, grd.Cols["Account #"].Index);
                return true;
            }
            else
                if (cellInfo.Equals("invalid amount"))
            {
                MessageBox.Show("Valid account input detected - but no corresponding amount was input into the system ...\n\n" +
                        "Press the Escape to restart the amount input process for row " + row + " ...", "Input Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                grd.Focus();
                grd.Select(row, grd.Cols["Amount"].Index);
                activeGridCellBackground(grd, row, grd.Cols["Amount"].Index);
                return true;
            }
            return false;
        }
    }
}
