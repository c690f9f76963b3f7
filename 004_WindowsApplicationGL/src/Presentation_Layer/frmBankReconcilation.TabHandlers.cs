/*
 * Builds one bank reconciliation for a single chart-of-accounts entry and a month-end date. It
 * totals ledger rows for the month and loads the deposit and check grids. On the final tab it
 * compares the adjusted checkbook balance with the adjusted bank balance, and it can turn the
 * results into report rows or save them as an XML snapshot. The tab handlers fill
 * bankReconcilationDebitEntries and bankReconcilationCreditEntries. tabFinalPageHandler reads
 * those lists and the entry text boxes to fill the summary boxes, and setBankRecFinalPage and
 * saveBankReconcilationXml read those boxes, so this order of calls matters. The shared field
 * count tracks the selected tab for the next and back helpers.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.IO;
using System.Data.OleDb;
using System.Drawing;
using System.Data.SqlServerCe;
using System.Xml.Serialization;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1InputPanel;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilation : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region PUBLIC METHODS

        #endregion

        #region PRIVATE METHODS
        /// <summary>
        /// Picks the rows in accountsNotCleared for the account in options, dated from the first of
        /// the end date's month through the end date itself. It then splits them into rows with a
        /// positive debit and rows with a positive credit.
        /// </summary>
        private decimal SetCOAOutstandingDeposits(Options options)
        {
            // options.endDate is nullable, and reading Value throws InvalidOperationException when
            // no end date is set. An end date in mid-month gives a window that starts on the 1st
            // of that month.
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            decimal outstandingDeposits;
            outstandingDeposits = 0.00M;

            List<BankRecTable> notCleared = accountsNotCleared.FindAll
                    (delegate(BankRecTable bankReconcilation)
                    {
                        return ((bankReconcilation.idChartOfAccounts == options.idChartOfAccounts) &&
                            ((bankReconcilation.entryDate >= startDate) &&
                            (bankReconcilation.entryDate <= options.endDate.Value)));
                    });

            List<BankRecTable> debitsNotCleared = notCleared.FindAll(delegate(BankRecTable bR)
            {
                return (bR.debitAmount > 0.00M);
            });

            List<BankRecTable> creditsNotCleared = notCleared.FindAll(delegate(BankRecTable bR)
            {
                return (bR.creditAmount > 0.00M);
            });

            return outstandingDeposits;
        }

        /// <summary>
        /// Adds up debitAmount over the rows in accountsForCOABalances for this account in the
        /// month-to-date window whose glMasterType is "JE". If no rows match, Sum gives 0.
        /// </summary>
        private decimal setCOATotalDeposits(Options options)
        {
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            decimal totalDebits = accountsForCOABalances.FindAll
            (delegate(BankRecTable bankReconcilation)
            {
                return ((bankReconcilation.idChartOfAccounts == options.idChartOfAccounts) &&
                    ((bankReconcilation.entryDate >= startDate) &&
                    (bankReconcilation.entryDate <= options.endDate.Value)) &&
                    (bankReconcilation.glMasterType == "JE"));
            }
            ).Sum(totalDebits => totalDebits.debitAmount);

            return totalDebits;
        }

        /// <summary>
        /// Works like setCOATotalDeposits, but keeps rows whose glMasterType is "AC" and adds up
        /// creditAmount instead.
        /// </summary>
        private decimal setCOATotalChecks(Options options)
        {
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            decimal totalCredits = accountsForCOABalances.FindAll
            (delegate(BankRecTable bankReconcilation)
            {
                return ((bankReconcilation.idChartOfAccounts == options.idChartOfAccounts) &&
                    ((bankReconcilation.entryDate >= startDate) &&
                    (bankReconcilation.entryDate <= options.endDate.Value)) &&
                    (bankReconcilation.glMasterType == "AC"));
            }
            ).Sum(totalCredits => totalCredits.creditAmount);

            return totalCredits;
        }

        /// <summary>
        /// Gives the net opening balance for an account and year: the sum of debit minus credit
        /// over every matching GL master entry. For example, entries of 500/0, 200/0 and 0/100 give
        /// 600.
        /// </summary>
        private decimal getOpeningBalanceFromGLMaster(long idChartOfAccounts, int year)
        {
            List<GLMasterTable> shortList = null;
            shortList = masterTableEntries.FindAll(delegate(GLMasterTable master)
                {
                    return ((master.idChartOfAccounts == idChartOfAccounts) && (master.beginningYear == year));
                }
            );
            
            // Sum over an empty list would also give zero, so both branches agree when no entry
            // matches.
            if (shortList.Count != 0)
            {
                return shortList.Sum(entry => entry.debitAmount - entry.creditAmount);
            }
            else return (0.0m);
        }

        /// <summary>
        /// Replaces bankReconcilationDebitEntries with fresh copies of the entries that have a
        /// non-zero debit. Entries with a zero debit are dropped, so credit-only rows never appear
        /// on the deposits grid.
        /// </summary>
        private void tabDepositsAndCreditsHandler(List<BankRecTable> debitEntries)
        {
            bankReconcilationDebitEntries = new List<BankRecTable>();
            BankRecTable debitEntryAdd = null;
            foreach (BankRecTable debit in debitEntries)
            {
                if (debit.debitAmount != 0.00M)
                {
                    // Only the fields below are copied, and any other BankRecTable field keeps its
                    // default in the copy. The grid binds to these copies, not to the caller's
                    // objects.
                    debitEntryAdd = new BankRecTable();
                    debitEntryAdd.checkNumber = debit.checkNumber;
                    debitEntryAdd.cleared = debit.cleared;
                    debitEntryAdd.debitAmount = debit.debitAmount;
                    debitEntryAdd.entryDate = debit.entryDate;
                    debitEntryAdd.vendorDescription = debit.vendorDescription;
                    debitEntryAdd.idLedgerDetails = debit.idLedgerDetails;
                    bankReconcilationDebitEntries.Add(debitEntryAdd);
                }
            }

            // The grid is bound to the new list, and tabFinalPageHandler later sums that same list
            // for deposits not cleared.
            grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, String.Empty, true);

            // The columns are renamed by position, so the names assume the column order that the
            // binding produces from BankRecTable.
            grdBankReconcilationDebits.Cols[0].Name = "idGLDetails";
            grdBankReconcilationDebits.Cols[1].Name = "Cleared";
            grdBankReconcilationDebits.Cols[2].Name = "Date";
            grdBankReconcilationDebits.Cols[3].Name = "Check Number";
            grdBankReconcilationDebits.Cols[4].Name = "Vendor Name & Description";
            grdBankReconcilationDebits.Cols[5].Name = "Amount";
            grdBankReconcilationDebits.Cols[6].Name = "glMasterType";
        }

        /// <summary>
        /// Mirrors tabDepositsAndCreditsHandler for the checks side. It rebuilds
        /// bankReconcilationCreditEntries from the entries with a non-zero credit and binds them to
        /// the credits grid.
        /// </summary>
        private void tabChecksAndChargersHandler(List<BankRecTable> creditEntries)
        {
            bankReconcilationCreditEntries = new List<BankRecTable>();
            BankRecTable creditEntryAdd = null;
            foreach (BankRecTable credit in creditEntries)
            {
                if (credit.creditAmount != 0.00M)
                {
                    creditEntryAdd = new BankRecTable();
                    creditEntryAdd.checkNumber = credit.checkNumber;
                    creditEntryAdd.cleared = credit.cleared;
                    creditEntryAdd.creditAmount = credit.creditAmount;
                    if (creditEntryAdd.creditAmount < 0.00M)
                        creditEntryAdd.creditAmount = credit.creditAmount;
                    creditEntryAdd.entryDate = credit.entryDate;
                    creditEntryAdd.vendorDescription = credit.vendorDescription;
                    creditEntryAdd.idLedgerDetails = credit.idLedgerDetails;
                    bankReconcilationCreditEntries.Add(creditEntryAdd);
                }
            }

            // tabFinalPageHandler sums creditAmount over this bound list for the checks not
            // cleared.
            grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, String.Empty, true);
            
            grdBankReconcilationCredits.Cols[0].Name = "idGLDetails";
            grdBankReconcilationCredits.Cols[1].Name = "Cleared";
            grdBankReconcilationCredits.Cols[2].Name = "Date";
            grdBankReconcilationCredits.Cols[3].Name = "Check Number";
            grdBankReconcilationCredits.Cols[4].Name = "Vendor Name & Description";
            grdBankReconcilationCredits.Cols[5].Name = "Amount";
            grdBankReconcilationCredits.Cols[6].Name = "glMasterType";
        }

        /// <summary>
        /// Asks whether to save on closing. Either answer removes the work-in-progress file named
        /// in savedOptions. Only Yes first writes a new snapshot with saveBankReconcilationXml.
        /// </summary>
        private void btnCloseHandler()
        {
            DialogResult result = MessageBox.Show("You will lose any data entered that has not been statemented, and have it take effect in the General Ledger. Please do not turn off the computer until you are done.\n\nDo you wish to Save your data?", "Save", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (result == DialogResult.Yes)
            {
                // The previous work-in-progress file is deleted after a new one is written, so
                // only the latest snapshot remains.
                saveBankReconcilationXml();

                // A non-empty fileInProgress names an earlier snapshot to delete. If the text is
                // empty, nothing is deleted.
                if (savedOptions.fileInProgress != String.Empty)
                    File.Delete(savedOptions.fileInProgress);
            }
            else if (result == DialogResult.No)
            {
                if (savedOptions.fileInProgress != String.Empty)
                    File.Delete(savedOptions.fileInProgress);
            }
        }

        /// <summary>
        /// Turns the final-page text boxes into report rows in a fixed layout: the checkbook side,
        /// a dashed rule, the adjusted checkbook balance, then the bank side in the same pattern,
        /// and last a balance verdict. The values come from the text boxes, so tabFinalPageHandler
        /// must have filled them first.
        /// </summary>
        private List<ReportBankRecTable> setBankRecFinalPage()
        {
            List<ReportBankRecTable> reportFinalPage = new List<ReportBankRecTable>();
            ReportBankRecTable reportItem = null;
            // This one empty row object is added several times as a blank spacer line, so every
            // spacer is the same instance.
            ReportBankRecTable nullReportItem = new ReportBankRecTable();
            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Balance per Check Book";
            reportItem.clearedAmountStr = txtCheckbookBalance.Text;
            reportFinalPage.Add(reportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Plus deposits not posted";
            reportItem.clearedAmountStr = txtPlusDepositsNotPosted.Text;
            reportFinalPage.Add(reportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Minus charges not posted";
            reportItem.clearedAmountStr = txtMinusChargesNotPosted.Text;
            reportFinalPage.Add(reportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            // A row with no description and only dashes under the amount column draws the rule
            // above a total.
            reportItem.clearedAmountStr = "---------------";
            reportFinalPage.Add(reportItem);

            reportFinalPage.Add(nullReportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Adjusted Checkbook Balance";
            reportItem.clearedAmountStr = txtAdjustedCheckbookBalance.Text;
            reportFinalPage.Add(reportItem);

            reportFinalPage.Add(nullReportItem);
            reportFinalPage.Add(nullReportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Balance per Bank Statement(s)";
            reportItem.clearedAmountStr = txtBankStatementBalances.Text;
            reportFinalPage.Add(reportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Plus deposits not cleared";
            reportItem.clearedAmountStr = txtPlusDepositsNotCleared.Text;
            reportFinalPage.Add(reportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Minus checks not cleared";
            reportItem.clearedAmountStr = txtMinusChecksNotCleared.Text;
            reportFinalPage.Add(reportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.clearedAmountStr = "---------------";
            reportFinalPage.Add(reportItem);

            reportFinalPage.Add(nullReportItem);

            reportItem = new ReportBankRecTable();
            reportItem.accountNumber = savedOptions.accountNumbers;
            reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
            reportItem.vendorDescription = "Adjusted Bank Balance";
            reportItem.clearedAmountStr = txtAdjustedBankBalances.Text;
            reportFinalPage.Add(reportItem);

            reportFinalPage.Add(nullReportItem);
            reportFinalPage.Add(nullReportItem);

            // The test depends on tabFinalPageHandler writing exactly "0.00" when the difference
            // is zero. Any other text marks the row "NREC" and carries the difference shown.
            if (txtDifference.Text.Equals("0.00"))
            {
                reportItem = new ReportBankRecTable();
                reportItem.accountNumber = savedOptions.accountNumbers;
                reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
                reportItem.vendorDescription = "Accounts are in Balance";
                reportItem.type = "REC";
                reportItem.clearedAmountStr = txtDifference.Text;
                reportFinalPage.Add(reportItem);
            }
            else
            {
                reportItem = new ReportBankRecTable();
                reportItem.accountNumber = savedOptions.accountNumbers;
                reportItem.bankRecDate = savedOptions.endDate.Value.ToString("d");
                reportItem.vendorDescription = "Accounts are not in Balance";
                reportItem.type = "NREC";
                reportItem.clearedAmountStr = txtDifference.Text;
                reportFinalPage.Add(reportItem);
            }

            return reportFinalPage;
        }

        /// <summary>
        /// Recomputes both sides of the reconciliation from the text boxes and the two entry lists,
        /// then shows whether they agree. Example: a COA balance of 1000, deposits of 500 and
        /// checks of 200 give a checkbook balance of 1300. Adding 50 of deposits not posted and
        /// taking away 10 of charges gives 1340. A bank balance of 1200, plus 300 of deposits not
        /// cleared, minus 160 of checks not cleared, also gives 1340, so the difference is 0.
        /// </summary>
        private void tabFinalPageHandler()
        {
            decimal pleaseBalance;
            pleaseBalance = 0.00M;

            decimal plusDepositsNotPosted;
            decimal minusChargesNotPosted;

            plusDepositsNotPosted = stringToNum(txtDepositAmount.Text);
            minusChargesNotPosted = stringToNum(txtChargeAmount.Text);

            // Blank boxes count as zero through stringToNum. Text that cannot be parsed throws.
            txtCheckbookBalance.Text = numToString(stringToNum(txtCOABalance.Text) + stringToNum(txtTotalDeposit.Text) - stringToNum(txtTotalChecks.Text));

            txtPlusDepositsNotPosted.Text = numToString(plusDepositsNotPosted);
            txtMinusChargesNotPosted.Text = numToString(minusChargesNotPosted);

            txtAdjustedCheckbookBalance.Text = numToString(
                stringToNum(txtCheckbookBalance.Text) +
                plusDepositsNotPosted - minusChargesNotPosted);

            decimal txtPlusDepositsNotClearedValue = 0.00M;
            decimal txtMinusChecksNotClearedValue = 0.00M;
            // Only entries not marked cleared count here. Clearing a row in a grid lowers these
            // sums the next time this method runs.
            txtPlusDepositsNotClearedValue = (from entry in bankReconcilationDebitEntries
                                          where entry.cleared != true 
                                          select entry.debitAmount).Sum();

            txtMinusChecksNotClearedValue = (from entry in bankReconcilationCreditEntries 
                                              where entry.cleared != true 
                                              select entry.creditAmount).Sum();



            // Passing the bank balance through stringToNum and numToString normalises its format,
            // and a zero balance is shown blank.
            txtBankStatementBalances.Text = numToString(stringToNum(txtBankBalance.Text));
            txtPlusDepositsNotCleared.Text = numToString(txtPlusDepositsNotClearedValue);
            txtMinusChecksNotCleared.Text = numToString(txtMinusChecksNotClearedValue);

            txtAdjustedBankBalances.Text = numToString(stringToNum(
                txtBankStatementBalances.Text) +
                txtPlusDepositsNotClearedValue - txtMinusChecksNotClearedValue);

            pleaseBalance = stringToNum(txtAdjustedCheckbookBalance.Text) - stringToNum(txtAdjustedBankBalances.Text);

            // Accept is enabled only when the two adjusted balances match exactly. Otherwise the
            // difference, checkbook minus bank, is shown in red and Accept stays disabled.
            if (pleaseBalance == 0.0M)
            {
                lblBalancesAgree.ForeColor = Color.Green;
                lblLineAdjust1.BackColor = Color.Green;
                lblLineAdjust2.BackColor = Color.Green;
                lblLineAdjust3.BackColor = Color.Green;
                lblBalancesAgree.Text = "Good work! The Bank Account is equal in Checkbook and Bank!";
                // This literal is the text that setBankRecFinalPage checks for the in-balance
                // verdict.
                txtDifference.Text = "0.00";
                btnAcceptTabFinalPage.Enabled = true;
            }
            else
            {
                lblBalancesAgree.ForeColor = Color.FromArgb(157, 19, 9);
                lblLineAdjust1.BackColor = Color.FromArgb(157, 19, 9);
                lblLineAdjust2.BackColor = Color.FromArgb(157, 19, 9);
                lblLineAdjust3.BackColor = Color.FromArgb(157, 19, 9);
                lblBalancesAgree.Text = "Please review entries to make both sides equal!!";
                txtDifference.Text = numToString(pleaseBalance);
                btnAcceptTabFinalPage.Enabled = false;
            }
        }

        /// <summary>
        /// Formats an amount with the "F" format in the current culture. For example, 1234.5 shows
        /// as "1234.50" where the culture uses two decimal digits. Zero becomes an empty string, so
        /// zero amounts show as blank boxes, and stringToNum reads them back as zero.
        /// </summary>
        private string numToString(decimal number)
        {
            string str = string.Empty;
            if (number == 0.00M)
                str = String.Empty;
            else
                str = number.ToString("F");
            return str;
        }

        /// <summary>
        /// decimal.Parse uses the current culture, and it throws on text that is not a number.
        /// Empty text is read as zero.
        /// </summary>
        private decimal stringToNum(string number)
        {
            decimal dec;
            dec = 0.00M;
            if (!String.IsNullOrEmpty(number))
                dec = decimal.Parse(number);

            return dec;
        }
        #endregion

        #region INTERNAL METHODS
        /// <summary>
        /// Moves forward one tab. count and the selected tab index stay in step only when tab
        /// changes go through these two helpers.
        /// </summary>
        void goNextTab()
        {
            DockingTabBankReconcilation.SelectedIndex = ++count;
        }

        /// <summary>
        /// Moves back one tab and clamps count at zero, so on the first tab it stays where it is.
        /// </summary>
        void gobBackTab()
        {
            if (--count < 0) count = 0;
            DockingTabBankReconcilation.SelectedIndex = count;
        }

        /// <summary>
        /// Shared Enter and Leave handlers tint a C1TextBox while it has focus and set it back to
        /// white when focus leaves. Any other control type is ignored.
        /// </summary>
        void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;
            }
        }

        void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
        }

        /// <summary>
        /// Pressing Enter in the charge amount box moves focus to the next control by sending a Tab
        /// keystroke. Marking the key handled stops the carriage return from reaching the box.
        /// </summary>
        void txtChargeAmount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{tab}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Does the same Enter-to-Tab move for the deposit amount box.
        /// </summary>
        void txtDepostAmount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{tab}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Does the same Enter-to-Tab move for the bank statement box.
        /// </summary>
        void txtBankStatement_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                SendKeys.Send("{tab}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Writes the current reconciliation as one serialized List&lt;BankRecTable&gt;. The credit
        /// entries are appended to bankReconcilationDebitEntries itself, so that list holds both
        /// sides from this point on. The account number, end date, charge, deposit and bank balance
        /// are stored only on the first element.
        /// </summary>
        void saveBankReconcilationXml()
        {
            bankReconcilationDebitEntries.AddRange(bankReconcilationCreditEntries);
            // When there are no entries, a single placeholder row carries the account number and
            // end date so the file still records which reconciliation it belongs to.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable bankEntry = new BankRecTable();
                bankEntry.acctNumber = savedOptions.accountNumbers;
                bankEntry.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(bankEntry);
            }
            else
            {
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries[0].chargeAmount = stringToNum(txtChargeAmount.Text);
                bankReconcilationDebitEntries[0].depositAmount = stringToNum(txtDepositAmount.Text);
                bankReconcilationDebitEntries[0].bankBalance = stringToNum(txtBankBalance.Text);
            }

            string fileName;
            // The name comes from the current time in Windows file-time ticks, so each save
            // creates a new file instead of overwriting an earlier one.
            fileName = "bankRec_" + System.DateTime.Now.ToFileTime().ToString() + ".xml";
            XmlSerializer writer = new XmlSerializer(typeof(List<BankRecTable>));
            TextWriter file = new StreamWriter(VeltaTec.bankRecPath + fileName);
            try
            {
                writer.Serialize(file, bankReconcilationDebitEntries);
            }
            catch (Exception ex)
            {
                // A serialization failure is shown to the user rather than thrown, and the writer
                // is still closed afterwards.
                MessageBox.Show(ex.ToString());
            }
            file.Close();
        }

        /// <summary>
        /// The totals are recomputed every time the final tab is entered, so edits made on earlier
        /// tabs are picked up.
        /// </summary>
        void tabFinalPage_Enter(object sender, EventArgs e)
        {
            tabFinalPageHandler();
        }

        /// <summary>
        /// The form closes whichever answer is given in the save prompt.
        /// </summary>
        void btnCloseTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();
        }
        #endregion
    }
}
