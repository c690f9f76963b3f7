/*
 * Handles the reconciliation wizard's tab navigation, its select and clear buttons, and its final
 * summary page, and saves or reports the entries. Two lists shared across the form,
 * bankReconcilationDebitEntries and bankReconcilationCreditEntries, carry the entries. The grid
 * buttons flip their cleared flags, tabFinalPageHandler sums the uncleared ones against the
 * text-box balances, and the save and report methods write account number and end date onto entry
 * 0 before handing the lists on. Navigation moves a shared count field and copies it into the
 * docking tab's SelectedIndex.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Linq;
using System.IO;
using System.Xml.Serialization;
using System.Data.SqlServerCe;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;


namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilationNew : C1RibbonForm
    {
        #region Helper Functions
        /// <summary>
        /// Builds both sides of the reconciliation and enables acceptance only when they match. The
        /// book side is COA balance plus total deposits minus total checks, then plus deposits and
        /// minus charges not yet posted. The bank side is the statement balance plus uncleared
        /// debits minus uncleared credits. Intermediate results are written to text boxes and
        /// parsed back, so each is rounded to four decimals before the next step. Empty COA, total
        /// deposit, total check or bank balance boxes throw here, unlike the two amounts read
        /// through stringToNum.
        /// </summary>
        void tabFinalPageHandler()
        {
            decimal difference = 0;
            decimal depsoitsAmount = 0;
            decimal chargesAmount = 0;

            // Blank deposit and charge boxes count as zero.
            depsoitsAmount = stringToNum(txtDepositAmount.Text);
            chargesAmount = stringToNum(txtChargeAmount.Text);

            // COA Balances and open deposits and closed checks
            txtCheckbookBalance.Text = numToString(decimal.Parse(txtCOABalance.Text) + decimal.Parse(txtTotalDeposit.Text) - decimal.Parse(txtTotalChecks.Text));

            txtPlusDepositsNotPosted.Text = numToString(depsoitsAmount);
            txtMinusChargesNotPosted.Text = numToString(chargesAmount);
            // Reads the checkbook balance back from its box, so this sum uses the four-decimal
            // text. Example: COA 1000, deposits 250 and checks 400 give 850.0000; adding 30 of
            // deposits and taking off 12 of charges gives 868.0000.
            txtAdjustedCheckbookBalance.Text = numToString(decimal.Parse(txtCheckbookBalance.Text) + depsoitsAmount - chargesAmount);

            // Bank balances and uncleared entries
            decimal totalOutstandingDebits = 0;
            decimal totalUnclearedCredits = 0;

            // Only entries whose cleared flag is not true count as outstanding, so ticking rows on
            // the grids removes them from these totals.
            totalOutstandingDebits = bankReconcilationDebitEntries.Where(c => c.cleared != true).Sum(c => c.debitAmount);
            // Credit amounts are negated before summing, so credits held as negatives give a
            // positive total that is then subtracted. A credit of -150 adds 150 here.
            totalUnclearedCredits = bankReconcilationCreditEntries.Where(d => d.cleared != true).Sum(d => -d.creditAmount);

            txtBankStatementBalances.Text = numToString(decimal.Parse(txtBankBalance.Text));
            txtPlusDepositsNotCleared.Text = numToString(totalOutstandingDebits);
            txtMinusChecksNotCleared.Text = numToString(totalUnclearedCredits);
            // Example: a statement balance of 1000, uncleared debits of 200 and uncleared credits
            // of 150 give 1050.0000.
            txtAdjustedBankBalances.Text = numToString(decimal.Parse(txtBankStatementBalances.Text) + totalOutstandingDebits - totalUnclearedCredits);


            
            // A positive difference means the book side is higher than the bank side.
            difference = decimal.Parse(txtAdjustedCheckbookBalance.Text) - decimal.Parse(txtAdjustedBankBalances.Text);

            // The comparison is exact, so any residue left at four decimals, such as 0.0001, keeps
            // acceptance disabled.
            if (difference == 0)
            {
                lblBalancesAgree.ForeColor = Color.Green;
                lblLineAdjust1.BackColor = Color.Green;
                lblLineAdjust2.BackColor = Color.Green;
                lblLineAdjust3.BackColor = Color.Green;
                lblBalancesAgree.Text = "";
                txtDifference.Text = "";
                // Accept is enabled only in this branch, when both sides agree.
                btnAcceptTabFinalPage.Enabled = true;
            }
            else
            {
                // The label and the three rule lines share one colour to mark a mismatch, and the
                // difference amount is shown beside them.
                lblBalancesAgree.ForeColor = Color.FromArgb(157, 19, 9);
                lblLineAdjust1.BackColor = Color.FromArgb(157, 19, 9);
                lblLineAdjust2.BackColor = Color.FromArgb(157, 19, 9);
                lblLineAdjust3.BackColor = Color.FromArgb(157, 19, 9);
                lblBalancesAgree.Text ="";
                txtDifference.Text = numToString(difference);
                btnAcceptTabFinalPage.Enabled = false;

            }
                     
        }

        /// <summary>
        /// Formats to four decimal places, except zero, which becomes "0000". decimal.Parse reads
        /// "0000" back as 0, so the parse-back steps in tabFinalPageHandler still work. Example:
        /// 12.5 becomes "12.5000" and -3 becomes "-3.0000". The "0.0000" format uses the current
        /// culture's decimal separator, as decimal.Parse does.
        /// </summary>
        string numToString(decimal number)
        {
            string result = string.Empty;

            if (number==0)
                result = "0000";
            else
                result = number.ToString("0.0000");

            return result;
        }

        /// <summary>
        /// Empty text is read as zero. Throws on non-numeric text, because decimal.Parse does
        /// not fall back to zero.
        /// </summary>
        decimal stringToNum(string number)
        {
            decimal result = 0;
            if (!String.IsNullOrEmpty(number))
                result = decimal.Parse(number);
            return result;
        }

        void goNextTab()
        {
            // Increments count before assigning it, so count and the selected tab move together.
            // No upper bound is applied here, unlike the lower clamp in gobBackTab.
            DockingTabBankReconcilation.SelectedIndex = ++count;
        }

        void gobBackTab()
        {
            // Clamps at zero, so pressing Back on the first tab keeps index 0 instead of setting a
            // negative SelectedIndex.
            count--;
            if (count < 0)
                count = 0;
           DockingTabBankReconcilation.SelectedIndex = count;
        }

        /// <summary>
        /// Shared Enter handler that highlights a C1TextBox while it has focus. Any other kind of
        /// sender is left unchanged.
        /// </summary>
        void colorBackground_Enter(object sender, EventArgs e)
        {
            
            if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.BlanchedAlmond;

              
            }
            


        }

        /// <summary>
        /// Pairs with colorBackground_Enter and restores white when focus leaves the box.
        /// </summary>
        void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1TextBox)
            {
                ((C1TextBox)sender).BackColor = Color.White;
            }
        }

        /// <summary>
        /// Turns Enter into Tab, so pressing Enter moves focus to the next control. Setting Handled
        /// stops the box from also processing the carriage return. The deposit and bank statement
        /// handlers below do the same.
        /// </summary>
        void txtChargeAmount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }   
        }

        void txtDepostAmount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }    
        }

        void txtBankStatement_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// Writes the reconciliation to a new XML file under VeltaTec.bankRecPath as a serialized
        /// List&lt;BankRecTable&gt;. Entry 0 carries the header fields: account number, end date
        /// and, when entries exist, charge, deposit and bank balance.
        /// </summary>
        void saveBankReconcilationXml()
        {
            // AddRange appends the credit entries to the debit list itself. From here on
            // bankReconcilationDebitEntries holds both sets, debits first and then credits.
            bankReconcilationDebitEntries.AddRange(bankReconcilationCreditEntries);

            // With no entries at all, a placeholder row carries only account number and end date.
            // Charge, deposit and bank balance are set only in the else branch.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(temp);
            }
            else
            {
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries[0].chargeAmount = stringToNum(txtChargeAmount.Text);
                bankReconcilationDebitEntries[0].depositAmount = stringToNum(txtDepositAmount.Text);
                bankReconcilationDebitEntries[0].bankBalance = stringToNum(txtBankBalance.Text);
 

            }

            // ToFileTime gives the current time as a count of 100-nanosecond intervals, so each
            // save gets a new file name instead of replacing an earlier file.
            string fileName = "\\BankRec" + DateTime.Now.ToFileTime().ToString() + ".xml";
            
            XmlSerializer writer = new XmlSerializer(typeof(List<BankRecTable>));
            TextWriter fileStream = new StreamWriter( VeltaTec.bankRecPath + fileName);
            try
            {
                // Serialization exceptions are shown in a message box rather than thrown, and the
                // stream is closed after either outcome.
                writer.Serialize(fileStream, bankReconcilationDebitEntries);
               
            }
            catch (Exception e)
            {
                MessageBox.Show(e.ToString());
            }
            fileStream.Close();
        }



        #endregion


        /// <summary>
        /// Each time the final tab is entered, it shows the two labels and then runs the handler
        /// that matches the selected radio button.
        /// </summary>
        private void tabFinalPage_Enter(object sender, EventArgs e)
        {
            lblShow.Visible = true;
            lblShow2.Visible = true;

            if (rbIncludeGLCurrentEntries.Checked)
                IncludeGLCurrentEntriesHandler();
            else
                IncludeOutstandingEntries();
                

        }

        /// <summary>
        /// btnCloseHandler runs before Close, while the form and its lists are still in place. The
        /// other close buttons follow the same order.
        /// </summary>
        private void btnCloseTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            btnCloseHandler();

            this.Close();


        }

        /// <summary>
        /// Marks every debit entry cleared, the same as btnSelectAllTabDepositsAndCredits_Click.
        /// </summary>
        private void btnSelectTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared = true;
            }

            // The flags were changed directly on the list objects, so the grid is rebound and
            // refreshed to show them.
            grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
            grdBankReconcilationDebits.Refresh();
        }

        private void btnClearTabDepositsAndCredits_Click(object sender, EventArgs e)
        {

        }

        private void btnNextTabDepositsAndCredit_Click(object sender, EventArgs e)
        {
            goNextTab();
           

            
        }

        private void btnSelectAllTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared = true;
            }

            grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
            grdBankReconcilationDebits.Refresh();
        }


        /// <summary>
        /// Clears every debit entry, so all of them count as outstanding debits on the final page.
        /// </summary>
        private void btnClearAllTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared = false;
            }

            grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
            grdBankReconcilationDebits.Refresh();
        }

        private void btnCloseTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();
        }

        /// <summary>
        /// Marks every credit entry cleared, so none of them is subtracted on the bank side of the
        /// final page.
        /// </summary>
        private void btnSelectAllTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationCreditEntries.Count; i++)
            {
                bankReconcilationCreditEntries[i].cleared = true;
            }

            grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, "", true);
            grdBankReconcilationCredits.Refresh();
        }

        /// <summary>
        /// Clears every credit entry, so all of them count as uncleared credits in
        /// tabFinalPageHandler.
        /// </summary>
        private void btnClearAllTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationCreditEntries.Count; i++)
            {
                bankReconcilationCreditEntries[i].cleared = false;
            }

            grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, "", true);
            grdBankReconcilationCredits.Refresh();
        }



        private void btnNextTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            goNextTab();
        }

        /// <summary>
        /// The Back buttons share gobBackTab, so count cannot drop below the first tab.
        /// </summary>
        private void btnBackTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            gobBackTab();
        }

        private void btnCloseTabOtherChargersAndDeposits_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();

            
        }


        private void btnNextTabOtherChargersAndDeposits_Click(object sender, EventArgs e)
        {
            goNextTab();
        }

        private void btnBackTabOtherChargersAndDeposits_Click(object sender, EventArgs e)
        {
            gobBackTab();
        }

        private void btnCloseTabFinalPage_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();
        }

        private void btnBackTabFinalPage_Click(object sender, EventArgs e)
        {
            gobBackTab();
        }

        /// <summary>
        /// Sends the debit list and then the credit list to the ledger update. After
        /// saveBankReconcilationXml has run, the debit list also contains the credit entries.
        /// </summary>
        void updateDB()
        {
            glController.updateLedgerDetails(bankReconcilationDebitEntries);
            glController.updateLedgerDetails(bankReconcilationCreditEntries);
        }

        /// <summary>
        /// Looks up report settings with GetGLCustomReportXmlInfo(10). If none come back, the
        /// deposits report form is built with the two-argument constructor; otherwise the settings
        /// are passed as well. This handler passes an empty file name, while the save methods pass
        /// a path in the reconciliation folder.
        /// </summary>
        private void btnListDepositsTabFinalPage_Click(object sender, EventArgs e)
        {
            AlneRel ame = new AlneRel();
            GLCustomReportInfo result = ame.GetGLCustomReportXmlInfo(10);

            //update the timestamps so that report can use it
            if (bankReconcilationDebitEntries.Count == 0)
            {
                // An empty list gets a placeholder entry, so entry 0 exists to carry account
                // number and end date.
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(temp);
            }
            else
            {
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;

            }

            Form reportForm = null;

            if (result == null)
                reportForm = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, string.Empty);
            else
                reportForm = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, string.Empty, result);
    



        }

        /// <summary>
        /// Mirrors the deposits listing, using the credit entries and the checks report form.
        /// </summary>
        private void btnListChecksTabFinalPage_Click(object sender, EventArgs e)
        {
            AlneRel ame = new AlneRel();
            GLCustomReportInfo result = ame.GetGLCustomReportXmlInfo(10);

            //update the timestamps so that report can use it
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationCreditEntries.Add(temp);
            }
            else
            {
                bankReconcilationCreditEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationCreditEntries[0].timeStamp = savedOptions.endDate;

            }

            Form reportForm = null;
            if (result == null)
                reportForm = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, string.Empty);
           else
                reportForm = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, string.Empty, result);
        


        }

        /// <summary>
        /// Builds a folder named from the end date as dd-MMM-yyyy plus "_" and the account numbers,
        /// placed directly under bankRecPath. Directory.CreateDirectory creates any missing parents
        /// and does nothing if the folder already exists. endDate.Value throws if no end date is
        /// set.
        /// </summary>
        string createADirectory()
        {
            string path =  VeltaTec.bankRecPath;
            string dirName = string.Empty;

            dirName =   VeltaTec.bankRecPath + "\\" + savedOptions.endDate.Value.ToString("dd-MMM-yyyy") + "_" + savedOptions.accountNumbers;

            Directory.CreateDirectory(dirName);

            return dirName;

        }
        /// <summary>
        /// Uses the same folder name as createADirectory, but nests it under a BankReconcilation
        /// subfolder. Returns the full path, or string.Empty after showing an error if a folder
        /// cannot be created. saveReportsAsPdf stops on that empty result. The month abbreviation
        /// follows the current culture.
        /// </summary>
        string CreateADirectory()
        {
            string path = VeltaTec.bankRecPath;
            string subDir = path + "\\" + "BankReconcilation";
            string dirName = string.Empty;
            dirName = subDir + "\\" + savedOptions.endDate.Value.ToString("dd-MMM-yyyy") + "_" + savedOptions.accountNumbers;

            // Both branches create dirName; the else branch creates the subfolder first.
            if (Directory.Exists(subDir))
            {
                try
                {
                    Directory.CreateDirectory(dirName);
                }
                catch (Exception)
                {
                    MessageBox.Show("Unable to open folders, make sure another instance of MBCAME is not running. If yes then close the other instance before starting.", "Problem Opening Folder", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return string.Empty;
                }


            }
            else
            {
                try
                {
                    Directory.CreateDirectory(subDir);
                    Directory.CreateDirectory(dirName);
                }
                catch (Exception)
                {
                    MessageBox.Show("Unable to open folders, make sure another instance of MBCAME is not running. If yes then close the other instance before starting.", "Problem Opening Folder", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return string.Empty;
                }

            }

            return dirName;
            
        }

        /// <summary>
        /// Works like saveReportsAsPdf, but takes an existing folder instead of creating one.
        /// Stores the folder in bankRecFolderName, then builds the deposits, checks and final-page
        /// report forms. Each form gets a file name in that folder and, when found, the report
        /// settings for id 10.
        /// </summary>
        void SaveReportsAsPdf(string dirName)
        {
            bankRecFolderName = dirName;
            //Save Deposits as PDF
            string fileName = string.Empty;
            // The report file names are built without an extension.
            fileName = dirName + "\\" + @"Savings_and_credits_entries_not_credits";

            AlneRel ame = new AlneRel();
            GLCustomReportInfo result = ame.GetGLCustomReportXmlInfo(10);

            //update the timestamps so that report can use it
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(temp);
            }
            else
            {
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;

            }

            Form reportForm = null;

            if (result == null)
                reportForm = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, fileName);
            else
                reportForm = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, fileName, result);

            //Save Credits as Pdf
            fileName = string.Empty;
            // The checks report gets its own name in the same folder, so it does not share a path
            // with the deposits report.
            fileName = dirName + "\\" + @"Savings_and_credit_entries_not_debits";

            //update the timestamps so that report can use it
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationCreditEntries.Add(temp);
            }
            else
            {
                bankReconcilationCreditEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationCreditEntries[0].timeStamp = savedOptions.endDate;

            }

            Form reportForm1 = null;
            if (result == null)
                reportForm1 = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, fileName);
            else
                reportForm1 = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, fileName, result);

            //Save FinalPage as Pdf
            fileName = string.Empty;
            fileName = dirName + "\\" + @"FinalPage";

            // The final-page form gets the object from setBankRecFinalPage, not the entry lists.
            var obj = setBankRecFinalPage();
            Form finalPageForm = null;
            if (result == null)
                finalPageForm = new frmReportBankRecFinalPage(obj, fileName);
            else
                finalPageForm = new frmReportBankRecFinalPage(obj, fileName, result);
            
        }

        /// <summary>
        /// Creates the folder through CreateADirectory and returns before building any report if
        /// that failed. Otherwise it follows the same steps as SaveReportsAsPdf(string).
        /// </summary>
        void saveReportsAsPdf()
        {
            string dirName = CreateADirectory();

            if (dirName == string.Empty)
                return;

            bankRecFolderName = dirName;
            //Save Deposits as PDF
            string fileName = string.Empty;
            fileName = dirName + "\\"+ @"Savings_and_credits_entries_not_credits";

            AlneRel ame = new AlneRel();
            GLCustomReportInfo result = ame.GetGLCustomReportXmlInfo(10);

            //update the timestamps so that report can use it
            if (bankReconcilationDebitEntries.Count == 0)
            {
                // Adds a placeholder entry to an empty list, so account number and end date always
                // sit on entry 0.
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(temp);
            }
            else
            {
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;

            }

            Form reportForm = null;

            if (result == null)
                reportForm = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, fileName);
            else
                reportForm = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, fileName, result);

            //Save Credits as Pdf
            fileName = string.Empty;
            fileName = dirName + "\\" + @"Savings_and_credit_entries_not_debits";

            //update the timestamps so that report can use it
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable temp = new BankRecTable();
                temp.acctNumber = savedOptions.accountNumbers;
                temp.timeStamp = savedOptions.endDate;
                bankReconcilationCreditEntries.Add(temp);
            }
            else
            {
                bankReconcilationCreditEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationCreditEntries[0].timeStamp = savedOptions.endDate;

            }

            Form reportForm1 = null;
            if (result == null)
                reportForm1 = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, fileName);
            else
                reportForm1 = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, fileName, result);

            //Save FinalPage as Pdf
            fileName = string.Empty;
            fileName = dirName + "\\" + @"FinalPage";

            // The final-page form gets the setBankRecFinalPage result, its path in the folder, and
            // the same report settings as the two listings.
            var obj = setBankRecFinalPage();
            Form finalPageForm = null;
            if (result == null)
                finalPageForm = new frmReportBankRecFinalPage(obj, fileName);
          
            else
                finalPageForm = new frmReportBankRecFinalPage(obj, fileName, result);

        }

    }
}
