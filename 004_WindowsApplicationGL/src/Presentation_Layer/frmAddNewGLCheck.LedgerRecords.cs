/*
 * Gathers a general-ledger check entry from this form's controls and grids into ledger,
 * ledger-detail, check-register and checking-account records, and saves them through glc. The save
 * paths call createLedgerEntry first, then the check-register builder, and then the
 * checking-account builder. Ledger details come from the debit grid, and a balancing credit line
 * posts to the chart-of-accounts entry of the chosen checking account. The builders share the form
 * fields idLedger, idMainCheckingAccount, savedDebitAmountTotals and savedCheckNumber with the
 * lists vendors, journals and mainCheckingAccounts. DisplayYearEndWarningMessage lets the user
 * cancel a new save for an entry dated before the current year or fiscal year.
 */
using WELSANOR;
using C1.Win.C1FlexGrid;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using WindowsApplication_GL.Business_Layer;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using ErikEJ.SqlCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLCheck : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Overlays the form's values on the ledger that glc.populateLedger loads for idLedger, so
        /// stored fields the form does not show (createDate, idMainCheckRegister and so on) are
        /// kept. The object built on the first line is replaced at once by the loaded one.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private LedgerTable getDataFromForm(long idLedger)
        {
            LedgerTable ledger = new LedgerTable();
            ledger = glc.populateLedger(idLedger);
            ledger.checkNumber = txtCheckNumber.Text;
            MainVendorTable vendor = null;
            // A vendor code found in vendors wins: it sets idVendor and rewrites the name box.
            // Free-text name is stored as vendorItemDesc only when the code box is empty.
            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(q => q.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    cmbVendorName.Text = vendor.vendorName;
                    ledger.idVendor = vendor.id;
                }
            }
            else
            {
                if (cmbVendorName.Text != string.Empty)
                {
                    ledger.vendorItemDesc = cmbVendorName.Text;
                }
            }
            if (dateEditCheckDate.Text != "")
                ledger.entryDate = (DateTime)dateEditCheckDate.Value;
            // The invoice date is rebuilt from year, month and day to drop any time of day, e.g. a
            // value of 14:30 on some day becomes midnight of that day. The check date is stored as
            // the control returns it.
            if (dateEditInvoiceDate.Text != "")
            {
                int year = ((DateTime)dateEditInvoiceDate.Value).Year;
                int month = ((DateTime)dateEditInvoiceDate.Value).Month;
                int day = ((DateTime)dateEditInvoiceDate.Value).Day;
                ledger.invoiceDate = new DateTime(year, month, day);
            }
            // List.Find returns null when the journal text matches no journalID, and reading .id
            // then throws.
            if (cmbJournal.Text != string.Empty)
                ledger.idJournal = journals.Find(q => q.journalID == cmbJournal.Text).id;
            ledger.invoiceNumber = txtInvoiceNumber.Text;
            ledger.additionalEntryDesc = txtDescription.Text;
            // decimal.Parse throws FormatException if the debit total box is empty or not a
            // number.
            ledger.totalAmount = decimal.Parse(txtDebitTotalAmount.Text);
            return ledger;
        }

        /// <summary>
        /// Builds a fresh ledger carrying only the form's values and the current idLedger field.
        /// createLedgerEntry uses it when idLedger is 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private LedgerTable getDataFromForm()
        {
            LedgerTable ledger = new LedgerTable();
            ledger.id = idLedger;
            ledger.checkNumber = txtCheckNumber.Text;
            MainVendorTable vendor = null;
            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(q => q.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    cmbVendorName.Text = vendor.vendorName;
                    ledger.idVendor = vendor.id;
                }
            }
            else
            {
                if (cmbVendorName.Text != string.Empty)
                {
                    ledger.vendorItemDesc = cmbVendorName.Text;
                }
            }
            if (dateEditCheckDate.Text != "")
                ledger.entryDate = (DateTime)dateEditCheckDate.Value;
            if (dateEditInvoiceDate.Text != "")
            {
                int year = ((DateTime)dateEditInvoiceDate.Value).Year;
                int month = ((DateTime)dateEditInvoiceDate.Value).Month;
                int day = ((DateTime)dateEditInvoiceDate.Value).Day;
                ledger.invoiceDate = new DateTime(year, month, day);
            }
            if (cmbJournal.Text != string.Empty)
                ledger.idJournal = journals.Find(q => q.journalID == cmbJournal.Text).id;
            ledger.invoiceNumber = txtInvoiceNumber.Text;
            ledger.additionalEntryDesc = txtDescription.Text;
            ledger.totalAmount = decimal.Parse(txtDebitTotalAmount.Text);
            return ledger;
        }

        /// <summary>
        /// Unlike getDataFromForm, it keeps the vendor code only if its vendor's name equals the
        /// name box. Otherwise the code is cleared and idVendor is set to 0. The name box is then
        /// looked up by vendorName and either fills the code and idVendor or is stored as
        /// vendorItemDesc.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private LedgerTable getDataFromForm1()
        {
            LedgerTable ledger = new LedgerTable();
            ledger.id = idLedger;
            ledger.checkNumber = txtCheckNumber.Text;
            MainVendorTable vendor = null;
            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(q => q.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    if (vendor.vendorName == cmbVendorName.Text)
                    {
                        cmbVendorName.Text = vendor.vendorName;
                        ledger.idVendor = vendor.id;
                    }
                    else
                    {
                        cmbVendorCode.Text = string.Empty;
                        ledger.idVendor = 0;
                    }
                }
            }
            // Runs even when a code was matched above. A name that matches a vendor overwrites the
            // code box with that vendor's vendorID.
            if (cmbVendorName.Text != string.Empty)
            {
                vendor = vendors.Find(q => q.vendorName == cmbVendorName.Text);
                if (vendor != null)
                {
                    cmbVendorCode.Text = vendor.vendorID;
                    ledger.idVendor = vendor.id;
                }
                else
                    ledger.vendorItemDesc = cmbVendorName.Text;
            }
            if (dateEditCheckDate.Text != "")
                ledger.entryDate = (DateTime)dateEditCheckDate.Value;
            if (dateEditInvoiceDate.Text != "")
            {
                int year = ((DateTime)dateEditInvoiceDate.Value).Year;
                int month = ((DateTime)dateEditInvoiceDate.Value).Month;
                int day = ((DateTime)dateEditInvoiceDate.Value).Day;
                ledger.invoiceDate = new DateTime(year, month, day);
            }
            if (cmbJournal.Text != string.Empty)
                ledger.idJournal = journals.Find(q => q.journalID == cmbJournal.Text).id;
            ledger.invoiceNumber = txtInvoiceNumber.Text;
            ledger.additionalEntryDesc = txtDescription.Text;
            ledger.totalAmount = decimal.Parse(txtDebitTotalAmount.Text);
            return ledger;
        }

        /// <summary>
        /// Adjusts the selected account's balance by the difference between the previously saved
        /// debit total and the current one. For example, a saved total of 500 and a new total of
        /// 300 raise the balance by 200. With a saved total of 0 the whole check amount is
        /// subtracted.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private MainCheckingAccountsTable getCheckingAccountDataFromForm()
        {
            MainCheckingAccountsTable mc = mainCheckingAccounts.Find(q => q.id == idMainCheckingAccount);
            mc.accountBalance = mc.accountBalance + (savedDebitAmountTotals - decimal.Parse(txtDebitTotalAmount.Text));
            // lastCheckNumber changes only when the check number equals savedCheckNumber.
            // long.Parse then requires the check number to be all digits.
            if (savedCheckNumber == txtCheckNumber.Text)
                mc.lastCheckNumber = long.Parse(txtCheckNumber.Text);
            return mc;
        }

        /// <summary>
        /// Builds a new register row for a fresh check. checkType 1 and checkVoid false are fixed,
        /// and createDate is today. The date cast throws if the check date control has no value.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private MainCheckRegisterTable getCheckRegisterDataFromForm()
        {
            MainCheckRegisterTable mcr = new MainCheckRegisterTable();
            // List.Find returns null when the chosen checking account is not in the list, and reading
            // .id then throws NullReferenceException. The same lookup is repeated wherever the
            // account is needed.
            mcr.idCheckingAccount = mainCheckingAccounts.Find(q => q.id == idMainCheckingAccount).id;
            mcr.memoCheck = txtCheckMemo.Text;
            mcr.checkNumber = txtCheckNumber.Text;
            mcr.checkDate = (DateTime)dateEditCheckDate.Value;
            mcr.checkTotalAmount = decimal.Parse(txtDebitTotalAmount.Text);
            mcr.checkType = 1;
            mcr.checkVoid = false;
            mcr.createDate = DateTime.Today;
            return mcr;
        }

        /// <summary>
        /// Loads the stored register row and overwrites only the editable fields, so its createDate
        /// is kept. If glc.populateMainCheckRegister returns null, null is returned and nothing is
        /// overlaid.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private MainCheckRegisterTable getCheckRegisterDataFromForm(long idCheckRegister)
        {
            MainCheckRegisterTable mcr = new MainCheckRegisterTable();
            mcr = glc.populateMainCheckRegister(idCheckRegister);
            if (mcr != null)
            {
                mcr.idCheckingAccount = mainCheckingAccounts.Find(q => q.id == idMainCheckingAccount).id;
                mcr.memoCheck = txtCheckMemo.Text;
                mcr.checkNumber = txtCheckNumber.Text;
                mcr.checkDate = (DateTime)dateEditCheckDate.Value;
                mcr.checkTotalAmount = decimal.Parse(txtDebitTotalAmount.Text);
                mcr.checkType = 1;
                mcr.checkVoid = false;
            }
            return mcr;
        }

        /// <summary>
        /// Reads data rows 1 through Count-2, skipping row 0 and the last row. The description cell
        /// holds the account id and deptDesc holds the department id, both parsed as long. Each
        /// row's credit flag comes from the grid's name. Rows with idAccount 0 are dropped. Rows
        /// with an account go into the result, and the else branch deletes an already stored detail
        /// (nonzero id) through glc instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private List<LedgerDetailsTable> getDataFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd, long idLedger)
        {
            List<LedgerDetailsTable> ledgerDetails = new List<LedgerDetailsTable>();
            LedgerDetailsTable ledgerDetail = null;
            string tempAmount = string.Empty;
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                ledgerDetail = new LedgerDetailsTable();
                if (grd[i, "description"] != null)
                {
                    if (grd[i, "description"].ToString() != "")
                    {
                        ledgerDetail.idAccount = long.Parse(grd[i, "description"].ToString());
                    }
                }
                if (grd[i, "accountAmount"] != null)
                {
                    if (grd[i, "accountAmount"].ToString() != "")
                    {
                        tempAmount = grd[i, "accountAmount"].ToString();
                        // Accounting-style negatives are converted before parsing. "(125.50)"
                        // splits on the parentheses into "", "125.50" and "", so element 1 gives
                        // "-125.50".
                        if (tempAmount.Contains("("))
                            tempAmount = "-" + tempAmount.Split(new char[] { '(', ')' })[1];
                        ledgerDetail.amount = decimal.Parse(tempAmount);
                    }
                }
                if (grd[i, "deptDesc"] != null)
                {
                    if (grd[i, "deptDesc"].ToString() != "")
                    {
                        ledgerDetail.idDepartment = long.Parse(grd[i, "deptDesc"].ToString());
                    }
                }
                if (grd[i, "ledgerDetailIdCol"] != null)
                {
                    // The unboxing cast requires the cell to hold a boxed long. A boxed int would
                    // throw InvalidCastException.
                    ledgerDetail.id = (long)grd[i, "ledgerDetailIdCol"];
                }
                ledgerDetail.idLedger = idLedger;
                if (grd.Name == "grdCredit")
                    ledgerDetail.credit = true;
                else if (grd.Name == "grdDebit")
                    ledgerDetail.credit = false;
                if (ledgerDetail.idAccount != 0)
                {
                    if (grd[i, "accountAmount"] != string.Empty || grd[i, "accountAmount"] != string.Empty)
                        ledgerDetails.Add(ledgerDetail);
                    else
                    {
                        if (ledgerDetail.id != 0)
                            glc.deleteGLLedgerDetailsById(ledgerDetail.id);
                    }
                }
            }
            return ledgerDetails;
        }

        /// <summary>
        /// An idLedger of 0 means a new entry built only from the form. Any other value loads the
        /// stored ledger and applies the form's edits on top of it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private LedgerTable createLedgerEntry()
        {
            LedgerTable ledger = null;
            if (idLedger == 0)
                ledger = getDataFromForm();
            else
                ledger = getDataFromForm(idLedger);
            return ledger;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private MainCheckRegisterTable createNewCheckRegisterEntry()
        {
            MainCheckRegisterTable checkRegister = null;
            checkRegister = getCheckRegisterDataFromForm();
            return checkRegister;
        }

        /// <summary>
        /// Finds the register row through the stored ledger's idMainCheckRegister, so idLedger must
        /// refer to a saved ledger.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private MainCheckRegisterTable updateCheckRegisterEntry()
        {
            MainCheckRegisterTable checkRegister = null;
            LedgerTable ledger = glc.populateLedger(idLedger);
            checkRegister = getCheckRegisterDataFromForm(ledger.idMainCheckRegister);
            return checkRegister;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private List<LedgerDetailsTable> createLedgerDetailsEntry(long idLedger)
        {
            return getDataFromGrid(grdDebit, idLedger);
        }

        /// <summary>
        /// Returns the debit rows plus one credit line that balances them. The credit line has the
        /// total addTotalAmount gives for grdDebit and the chart-of-accounts id of the selected
        /// checking account.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private List<LedgerDetailsTable> createNewLedgerDetailsEntry(long idLedger)
        {
            List<LedgerDetailsTable> ledgerDetails = getDataFromGrid(grdDebit, idLedger);
            LedgerDetailsTable ledgerDetail = new LedgerDetailsTable();
            ledgerDetail.amount = addTotalAmount(grdDebit);
            ledgerDetail.credit = true;
            ledgerDetail.idAccount = mainCheckingAccounts.Find(q => q.id == idMainCheckingAccount).idChartOfAccounts;
            ledgerDetail.idLedger = idLedger;
            ledgerDetails.Add(ledgerDetail);
            return ledgerDetails;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private MainCheckingAccountsTable createMainChekingAccountEntry()
        {
            return getCheckingAccountDataFromForm();
        }

        /// <summary>
        /// Returns false, and sets the form's answerAccepted field to false, when the user answers
        /// No. The local variable of the same name in saveNewCheckLedgerEntryForm is separate.
        /// Requires ledger.entryDate and glYearEndClose.date to have values, or .Value throws.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private bool DisplayYearEndWarningMessage(LedgerTable ledger)
        {
            // A "Calendar" year compares years only, so any entry dated in a year before the close
            // date's year triggers the prompt.
            if (glSetup.businessYearEnd.Equals("Calendar"))
            {
                if (ledger.entryDate.Value.Year < glYearEndClose.date.Value.Year)
                {
                    DialogResult dr = MessageBox.Show("This is GL entry was created in prior year " + ledger.entryDate.Value.Year.ToString() +
                                                      ". " + System.Environment.NewLine + "Do you wish to continue saving?", "Confirm",
                                                      MessageBoxButtons.YesNo, MessageBoxIcon.Warning);
                    if (dr == System.Windows.Forms.DialogResult.No)
                    {
                        answerAccepted = false;
                        return false;
                    }
                }
            }
            else
            {
                // The fiscal year starts on the first of the month after the close month. A close
                // on day 30 of month 6 of year Y gives a start of month 7, day 1 of year Y-1. A
                // close in month 12 wraps to month 1 and keeps year Y.
                int month = glYearEndClose.date.Value.Month + 1;
                if (month > 12)
                    month = 1;
                DateTime? fiscalStartDate = new DateTime?(new DateTime(glYearEndClose.date.Value.Year - (month == 1 ? 0 : 1), month, 1));
                DateTime? prevFiscalEndDate = new DateTime?(new DateTime(fiscalStartDate.Value.Year - 1, fiscalStartDate.Value.Month, 1));
                // The day is clamped to the prior year's month length, so a close on 29 February
                // gives 28 February of the year before instead of throwing.
                DateTime? prevFiscalEndDate1 = new DateTime? (new DateTime(glYearEndClose.date.Value.Year -1, glYearEndClose.date.Value.Month, Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month))));
                if (ledger.entryDate.Value < fiscalStartDate.Value)
                {
                    DialogResult dr = MessageBox.Show("This GL was created in prior year. The new fiscal year timeframe is from " + prevFiscalEndDate.Value.ToShortDateString() +
                                                      " - " + prevFiscalEndDate1.Value.ToShortDateString() + " .\n Do you wish to continue saving?", "Confirm",
                                                      MessageBoxButtons.YesNo, MessageBoxIcon.Warning);
                    if (dr == System.Windows.Forms.DialogResult.No)
                    {
                        answerAccepted = false;
                        return false;
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Returns false before any write if the year-end prompt is declined. The register row is
        /// saved first so its id can go into the ledger. The ledger is saved before its details
        /// because the details use ledger.id.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private bool saveNewCheckLedgerEntryForm()
        {
            LedgerTable ledger = createLedgerEntry();
            bool answerAccepted = DisplayYearEndWarningMessage(ledger);
            if (!answerAccepted) return false;
            MainCheckRegisterTable checkRegister = createNewCheckRegisterEntry();   // populate check register object and insert to the table
            glc.saveMainCheckRegister(checkRegister);
            ledger.idMainCheckRegister = checkRegister.id;
            ledger.ledgerTypeEntries = 1;
            ledger.createDate = DateTime.Today;
            glc.saveLedger(ledger);
            // The balance change uses savedDebitAmountTotals and savedCheckNumber as they stand on
            // the form.
            MainCheckingAccountsTable checkingAccount = createMainChekingAccountEntry();    // subtract check amount form main checking account
            glc.updateMainCheckingAccounts(checkingAccount);
            List<LedgerDetailsTable> ledgerDetails = createLedgerDetailsEntry(ledger.id);
            // The balancing credit line takes its department from the first debit detail, if there
            // is one.
            LedgerDetailsTable or = ledgerDetails.Find(q => q.credit == false);
            LedgerDetailsTable cr = new LedgerDetailsTable();
            if (or != null) cr.idDepartment = or.idDepartment;
            cr.amount = addTotalAmount(grdDebit);
            cr.credit = true;
            cr.idAccount = mainCheckingAccounts.Find(q => q.id == idMainCheckingAccount).idChartOfAccounts;
            cr.idLedger = ledger.id;
            ledgerDetails.Add(cr);

            glc.saveLedgerDetails(ledgerDetails);
            // Stores back the id of the account just updated, so later builders on this form use
            // the same account.
            idMainCheckingAccount = checkingAccount.id;
            return true;
        }
               
        /// <summary>
        /// Updates an existing check without the year-end prompt. Detail rows with a stored id are
        /// updated and rows with id 0 are inserted. The stored credit line is then reset to the
        /// selected account's chart-of-accounts id and to the sum of all debit amounts.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void saveUpdateCheckLedgerEntryForm1()
        {
            LedgerTable ledger = createLedgerEntry();
            MainCheckRegisterTable checkRegister = updateCheckRegisterEntry();
            glc.updateMainCheckRegister(checkRegister);
            ledger.idMainCheckRegister = checkRegister.id;
            ledger.changedDate = DateTime.Today;
            glc.updateLedger(ledger);
            MainCheckingAccountsTable checkingAccount = createMainChekingAccountEntry();
            glc.updateMainCheckingAccounts(checkingAccount);
            decimal tempamt = 0;
            List<LedgerDetailsTable> ledgerDetails = createLedgerDetailsEntry(ledger.id);
            // The credit line is read from the database, not from the grid, because
            // getDataFromGrid over grdDebit marks every row as a debit.
            LedgerDetailsTable cr = glc.populateLedgerDetailsByIdLedger(ledger.id).Where(q => q.credit == true).FirstOrDefault();
            cr.idAccount = mainCheckingAccounts.Find(q => q.id == idMainCheckingAccount).idChartOfAccounts;
            List<LedgerDetailsTable> ledgerUpdate = ledgerDetails.FindAll(q => q.id != 0);
            List<LedgerDetailsTable> ledgerInsert = ledgerDetails.FindAll(q => q.id == 0);

            if (ledgerUpdate.Count > 0)
            {
                tempamt = tempamt + ledgerUpdate.Sum(q => q.amount);
                glc.updateLedgerDetails(ledgerUpdate);
            }
            if (ledgerInsert.Count > 0)
            {
                tempamt = tempamt + ledgerInsert.Sum(q => q.amount);
                glc.saveLedgerDetails(ledgerInsert);
            }
            cr.amount = tempamt;
            glc.updateLedgerDetails(cr);
        }

        /// <summary>
        /// Returns true if any compared ledger or register field differs, or if the detail lists
        /// differ in count or in amount, department or account at any position. The details are
        /// compared by index, so the same rows in a different order count as a change. Dates of
        /// creation or change, additionalEntryDesc and checkType are not compared.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private bool LedgerEntriesChanged(LedgerTable ledger, LedgerTable fromDBLedger, List<LedgerDetailsTable> ledgerDetails,
                                                     List<LedgerDetailsTable> fromDBLedgerDetails, MainCheckRegisterTable mainCheckRegister,
                                                     MainCheckRegisterTable fromDBMainCheckRegister)
        {
            bool changed = false;
            if (ledger.checkNumber != fromDBLedger.checkNumber) changed = true;
            if (ledger.invoiceDate != fromDBLedger.invoiceDate) changed = true;
            if (ledger.invoiceNumber != fromDBLedger.invoiceNumber) changed = true;
            if (ledger.idVendor != fromDBLedger.idVendor) changed = true;
            if (ledger.vendorItemDesc != fromDBLedger.vendorItemDesc) changed = true;
            if (ledger.entryDate != fromDBLedger.entryDate) changed = true;
            if (ledger.totalAmount != fromDBLedger.totalAmount) changed = true;
            if (ledger.idJournal != fromDBLedger.idJournal) changed = true;

            if (mainCheckRegister.checkNumber != fromDBMainCheckRegister.checkNumber) changed = true;
            if (mainCheckRegister.checkDate != fromDBMainCheckRegister.checkDate) changed = true;
            if (mainCheckRegister.idCheckingAccount != fromDBMainCheckRegister.idCheckingAccount) changed = true;
            if (mainCheckRegister.memoCheck != fromDBMainCheckRegister.memoCheck) changed = true;
            if (mainCheckRegister.checkTotalAmount != fromDBMainCheckRegister.checkTotalAmount) changed = true;
            if (ledgerDetails.Count != fromDBLedgerDetails.Count)
                changed = true;
            else
            {
                for (int i = 0; i < ledgerDetails.Count; i++)
                {
                    if (!ledgerDetails[i].amount.Equals(fromDBLedgerDetails[i].amount))
                    {
                        changed = true;
                        break;
                    }
                    if (!ledgerDetails[i].idDepartment.Equals(fromDBLedgerDetails[i].idDepartment))
                    {
                        changed = true;
                        break;
                    }
                    if (!ledgerDetails[i].idAccount.Equals(fromDBLedgerDetails[i].idAccount))
                    {
                        changed = true;
                        break;
                    }
                }
            }
            return changed;
        }
    }
}
