/*
 * Helper methods for a bank reconciliation form. They reset the totals, collect uncleared ledger
 * entries for each account, and reload a saved in-progress reconciliation from an XML file,
 * refreshing its amounts from the ledger. They also work out chart-of-accounts balances, fill the
 * deposit and check grids, handle closing, and build the summary rows for the report. The methods
 * share form fields such as accountsNotCleared, accountsForCOABalances, masterTableEntries,
 * chartOfAccounts and savedOptions, so call order matters: accountsNotCleared must be filled
 * before updateAmount or SetCOAOutstandingEntries runs. getAccountsReadFromFile records the file
 * that btnCloseHandler later deletes, and setBankRecFinalPage reads totals already written into
 * the text boxes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.IO;
using System.Xml.Serialization;
using System.Drawing.Printing;
using System.Windows.Forms;


using WindowsApplication_GL.Business_Layer;

using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.C1Report;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilationNew : C1RibbonForm
    {
        /// <summary>
        /// Puts the form into its starting state before any totals are worked out and builds the
        /// four header labels from the options. The labels read options.endDate.Value, so endDate
        /// must be set before this is called.
        /// </summary>
        private void initAllTextBoxes(Options options)
        {

            // Every total box starts from decimal zero passed through numToString, so it shows the
            // same text format later results are written in.
            txtChargeAmount.Text =  numToString( decimal.Zero );
            txtDepositAmount.Text =  numToString( decimal.Zero );
            txtBankBalance.Text =  numToString( decimal.Zero );
            txtCheckbookBalance.Text =  numToString( decimal.Zero );
            txtPlusDepositsNotPosted.Text =  numToString( decimal.Zero );
            txtMinusChargesNotPosted.Text =  numToString( decimal.Zero );
            txtAdjustedCheckbookBalance.Text =  numToString( decimal.Zero );
            txtBankStatementBalances.Text =  numToString( decimal.Zero );
            txtPlusDepositsNotCleared.Text =  numToString( decimal.Zero );
            txtMinusChecksNotCleared.Text =  numToString( decimal.Zero );
            txtAdjustedBankBalances.Text =  numToString( decimal.Zero );
            txtCOABalance.Text = numToString( decimal.Zero );
            txtTotalDeposit.Text =  numToString( decimal.Zero );
            txtTotalChecks.Text =  numToString( decimal.Zero );
            txtDifference.Text =  numToString( decimal.Zero );

            // Including current GL entries is the default choice whenever the form is reset.
            rbIncludeGLCurrentEntries.Checked = true;

            // Each label joins a looked-up text, the end date in the current culture's short date
            // form, a second looked-up text and the comma-separated account list as the user
            // entered it.
            lblAccountInfo1.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(186894)
                                  + options.endDate.Value.ToShortDateString() + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(186922) + options.accountNumbers;

            lblAccountInfo2.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(186964)
                                  + options.endDate.Value.ToShortDateString() + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(186992) + options.accountNumbers;

            lblAccountInfo3.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187034)
                                  + options.endDate.Value.ToShortDateString() + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187062) + options.accountNumbers;

            lblAccountInfo4.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187104)
                                  + options.endDate.Value.ToShortDateString() + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187132) + options.accountNumbers;
        }

        /// <summary>
        /// Queries the controller once per account and joins the results, because
        /// populateBankReconcilationNotCleared works on an account range. For example, "1010,1020"
        /// gives two calls, with the range set to 1010..1010 and then 1020..1020.
        /// </summary>
        private List<BankRecTable> getAccountsNotCleared(Options options)
        {
            List<BankRecTable> glBankReconcilationEntries = new List<BankRecTable>();

            String[] listAccNbrs = options.accountNumbers.Split(',');
            foreach (var item in listAccNbrs)
            {
                // The shared options object is changed in place, so after the loop its start and
                // end account numbers hold the last account in the list. float.Parse follows the
                // current culture and throws FormatException for an empty or non-numeric item,
                // such as one left by a trailing comma.
                options.startAccountNumber = float.Parse(item);
                options.endAccountNumber = float.Parse(item);
                List<BankRecTable> entriesForAccount = glController.populateBankReconcilationNotCleared(options);
                if (entriesForAccount.Count != 0)
                {
                    glBankReconcilationEntries.AddRange(entriesForAccount);
                }
            }

            return glBankReconcilationEntries;
        }

        /// <summary>
        /// Deserializes a whole List&lt;BankRecTable&gt; from one XML file; the file must hold that
        /// list as its root element.
        /// </summary>
        private List<BankRecTable> readFile(String fileName)
        {
            XmlSerializer serializer = new XmlSerializer(typeof(List<BankRecTable>));
            // The file is opened read-only with FileShare.Read, so other readers can open it at
            // the same time, but a writer holding it open blocks this call.
            FileStream fileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            List<BankRecTable> acctEntries = (List<BankRecTable>)serializer.Deserialize(fileStream);

            fileStream.Close();
            return acctEntries;
        }

        /// <summary>
        /// Refreshes amounts in entries loaded from a saved file with the current values from
        /// accountsNotCleared, which must already be loaded. The list is changed in place and the
        /// same list is returned.
        /// </summary>
        private List<BankRecTable> updateAmount(List<BankRecTable> acctEntries)
        {

            for (int i = 0; i < acctEntries.Count; ++i)
            { 
                // An entry is matched on entry date, vendor description and ledger detail id
                // together, and Find takes the first match. Entries with no match keep the amounts
                // stored in the file, and flags such as cleared always keep their saved values.
                BankRecTable foundAcctEntry = accountsNotCleared.Find(bt => bt.entryDate == acctEntries[i].entryDate                                                                     
                                                                     && bt.vendorDescription == acctEntries[i].vendorDescription 
                                                                     && bt.idLedgerDetails == acctEntries[i].idLedgerDetails);

                if (foundAcctEntry != null)
                {
                    acctEntries[i].creditAmount = foundAcctEntry.creditAmount;
                    acctEntries[i].debitAmount = foundAcctEntry.debitAmount;
                }
            }

            return acctEntries;
        }

        /// <summary>
        /// Looks for a saved reconciliation for this end date and account list. It returns that
        /// file's entries, or an empty list when no file matches.
        /// </summary>
        private List<BankRecTable> getAccountsReadFromFile(Options options)
        {
            List<BankRecTable> bankReconcilationEntries = new List<BankRecTable>();
            String path = VeltaTec.bankRecPath;
            // Only the top level of the bank reconciliation folder is searched, using the
            // looked-up file pattern.
            String[] files = Directory.GetFiles(path, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187174), SearchOption.TopDirectoryOnly);

            if (files.Length != 0)
            {
                foreach (var file in files)
                {
                    bankReconcilationEntries = readFile(file);
                    // Only the first entry is checked. The account text must equal
                    // options.accountNumbers exactly, so "1010,1020" will not match a file saved
                    // as "1020,1010".
                    if (   bankReconcilationEntries[0].timeStamp == options.endDate
                        && bankReconcilationEntries[0].acctNumber == options.accountNumbers )
                    {
                        options.fileInProgress = file;
                        break;
                    }
                    else
                        bankReconcilationEntries.Clear();
                }
            }

            // When no file matches, options.fileInProgress keeps whatever it held before, and that
            // value is still copied. btnCloseHandler later deletes the path copied here.
            savedOptions.fileInProgress = options.fileInProgress;

            return bankReconcilationEntries;
        }


        /// <summary>
        /// Adds up the GL master opening balances, for the year of the start date, of every listed
        /// account found in the chart of accounts. Accounts that are not found add nothing.
        /// </summary>
        private decimal getAcctOpeningBalance(Options options)
        {
            decimal openingBalance = new decimal();
            if (options.accountNumbers.Contains(','))
            {
                // Split items are compared exactly as they stand, with no trimming, so "1010,
                // 1020" looks for " 1020" and that account adds nothing.
                String[] acctNbrs = options.accountNumbers.Split(',');
                foreach (var item in acctNbrs)
                {
                    String account = item;
                    ChartOfAccountsTable cat = chartOfAccounts.Find(acc => acc.accountNumber.Equals(account));
                    if (cat != null)
                        openingBalance += getOpeningBalanceFromGLMaster(cat.id, options.startDate.Value.Year);
                }
            }
            else
            {
                ChartOfAccountsTable cat = chartOfAccounts.Find(acc => acc.accountNumber.Equals(options.accountNumbers));
                if (cat != null)
                    openingBalance = getOpeningBalanceFromGLMaster(cat.id, options.startDate.Value.Year);
            }

            return openingBalance;
        }

        /// <summary>
        /// Sums entries in accountsForCOABalances from the start date through the last day of the
        /// month before the end date's month. Each entry adds creditAmount plus debitAmount, so a
        /// credit held as a negative value lowers the result.
        /// </summary>
        private decimal getAcctGLEntriesBalance(Options options)
        {
            DateTime startDate = options.startDate.Value;
            DateTime endDate = options.endDate.Value;
            // Example: an end date of 15 March steps back to 15 February. The next line then moves
            // to the last day of February, the 28th or 29th, at midnight.
            endDate = endDate.AddMonths(-1);

            // Despite its name, startOfMonth holds the last day of that earlier month. It has no
            // time part, so the upper bound is midnight at the start of that day.
            DateTime startOfMonth = new DateTime(endDate.Year, endDate.Month, DateTime.DaysInMonth(endDate.Year, endDate.Month));
            endDate = startOfMonth;

            decimal rowBalances = new decimal();

            rowBalances = accountsForCOABalances.FindAll(bt => bt.entryDate >= startDate && bt.entryDate <= endDate).Sum(t => t.creditAmount + t.debitAmount);
            return rowBalances;
        }

        /// <summary>
        /// Gives the book balance at the start of the end date's month: the opening balance plus
        /// the net GL movement up to the prior month end. For example, an opening balance of
        /// 1,000.00 plus a debit of 500.00 and a credit held as -200.00 gives 1,300.00.
        /// </summary>
        private decimal setCOABalances(Options options)
        {
            decimal openingBalance = new decimal();
            decimal rowBalances = new decimal();

            openingBalance = getAcctOpeningBalance(options);
            rowBalances = getAcctGLEntriesBalance(options);

            return (openingBalance + rowBalances);
        }

        /// <summary>
        /// Splits uncleared entries dated on or after the first day of the end date's month into
        /// outstanding deposits and outstanding checks. There is no upper date bound, so entries
        /// after the end date are included as well.
        /// </summary>
        private void SetCOAOutstandingEntries(Options options)
        {
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            // Deposits are picked with debitAmount >= zero and checks with creditAmount < zero.
            // The grid handlers below drop zero amounts on their own.
            List<BankRecTable> allBalanceRowData = accountsNotCleared.FindAll(bt => bt.entryDate >= startDate);
            outstandingDepositEntries = allBalanceRowData.FindAll(dp => dp.debitAmount >= decimal.Zero);
            outstandingCheckEntries = allBalanceRowData.FindAll(ch => ch.creditAmount < decimal.Zero);
        }

        /// <summary>
        /// Totals debitAmount over GL entries from the first day of the end date's month onward.
        /// Later-dated entries are counted too.
        /// </summary>
        private decimal setCOATotalDeposits(Options options)
        {
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);

            decimal currentMonthBalanceRowData = accountsForCOABalances.FindAll(bt => bt.entryDate >= startDate)
                                                                        .Sum(t => t.debitAmount);
            return currentMonthBalanceRowData;
        }

        /// <summary>
        /// Same window as setCOATotalDeposits, but it totals creditAmount, which keeps the sign the
        /// entries carry.
        /// </summary>
        private decimal setCOATotalChecks(Options options)
        {
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            decimal currentMonthBalanceRowData = accountsForCOABalances.FindAll(bt => bt.entryDate >= startDate)
                                                                        .Sum(t => t.creditAmount);
            return currentMonthBalanceRowData;
        }


        /// <summary>
        /// Returns the sum of all GL master opening balances stored for one account and beginning
        /// year, or zero when there are none. Several rows for the same account and year are added
        /// together.
        /// </summary>
        private decimal getOpeningBalanceFromGLMaster(long idChartOfAccounts, int year)
        {
            List<GLMasterTable> masterTableEntriesForAccount = null;

            masterTableEntriesForAccount = masterTableEntries.FindAll(gl => gl.idChartOfAccounts == idChartOfAccounts
                                                                   && gl.beginningYear == year);
            if (masterTableEntriesForAccount.Count != 0)
            {

                return masterTableEntriesForAccount.Sum(st => st.openingBalance);
            }
            else
                return decimal.Zero;
        }

        /// <summary>
        /// Rebuilds the deposits grid from entries with a non-zero debit. Each one is copied into a
        /// new BankRecTable that carries only the debit-side fields, so creditAmount stays at its
        /// default.
        /// </summary>
        private void tabDepositsAndCreditsHandler( List<BankRecTable> debitEntries )
        {
            bankReconcilationDebitEntries = new List<BankRecTable>();
            BankRecTable bt = null;
            foreach (var entry in debitEntries)
            {
                if (entry.debitAmount != decimal.Zero)
                {
                    // Because new objects are created, edits made through the grid change
                    // bankReconcilationDebitEntries and not the entries passed in.
                    bt = new BankRecTable();
                    bt.checkNumber = entry.checkNumber;
                    bt.cleared = entry.cleared;
                    bt.debitAmount = entry.debitAmount;
                    bt.entryDate = entry.entryDate;
                    bt.vendorDescription = entry.vendorDescription;
                    bt.idLedgerDetails = entry.idLedgerDetails;

                    bankReconcilationDebitEntries.Add(bt);
                }
            }
            // Binding creates the grid columns from the BankRecTable properties, so the columns
            // can only be renamed after this call. Renaming a column that binding did not create
            // would fail at the Cols lookup.
            grdBankReconcilationDebits.SetDataBinding(bankReconcilationDebitEntries, "", true);
            grdBankReconcilationDebits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187200)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187218);
            grdBankReconcilationDebits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187240)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187266);
            grdBankReconcilationDebits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187292)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187336);
            grdBankReconcilationDebits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187374)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187396);
            grdBankReconcilationDebits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187422)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187446);
            grdBankReconcilationDebits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187464)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187504);
        }

        /// <summary>
        /// Mirror of tabDepositsAndCreditsHandler for the checks grid. It keeps entries with a
        /// non-zero credit and copies only the credit-side fields into
        /// bankReconcilationCreditEntries.
        /// </summary>
        private void tabChecksAndChargersHandler( List<BankRecTable> creditEntries )
        {
            bankReconcilationCreditEntries = new List<BankRecTable>();
            BankRecTable bt = null;
            foreach (var entry in creditEntries)
            {
                if (entry.creditAmount != decimal.Zero)
                {
                    bt = new BankRecTable();
                    bt.checkNumber = entry.checkNumber;
                    bt.cleared = entry.cleared;
                    bt.creditAmount = entry.creditAmount;
                    bt.entryDate = entry.entryDate;
                    bt.vendorDescription = entry.vendorDescription;
                    bt.idLedgerDetails = entry.idLedgerDetails;

                    bankReconcilationCreditEntries.Add(bt);
                }
            }

            grdBankReconcilationCredits.SetDataBinding(bankReconcilationCreditEntries, "", true);
            grdBankReconcilationCredits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187538)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187556);
            grdBankReconcilationCredits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187578)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187604);
            grdBankReconcilationCredits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187630)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187674);
            grdBankReconcilationCredits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187712)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187734);
            grdBankReconcilationCredits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187762)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187786);
            grdBankReconcilationCredits.Cols[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187804)].Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187844);
        }

        /// <summary>
        /// Yes replaces the in-progress file and No discards it. With YesNo buttons there is no way
        /// to cancel. The old file is deleted after saving so that only one saved file matches
        /// this date and account.
        /// </summary>
        private void btnCloseHandler()
        {
            var retVal = MessageBox.Show(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(187878), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188008), MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            if (retVal == DialogResult.Yes)
            {
                // If saving throws, the old file is never reached by the delete below, so the
                // earlier saved state stays on disk.
                saveBankReconcilationXml();

                // A value equal to string.Empty means no saved file was loaded, so there is
                // nothing to remove.
                if (savedOptions.fileInProgress != string.Empty)
                    File.Delete(savedOptions.fileInProgress);
            }
            else
            if (retVal == DialogResult.No)
            {
                if (savedOptions.fileInProgress != string.Empty)
                    File.Delete(savedOptions.fileInProgress);
            }
        }

        /// <summary>
        /// Builds the rows of the report's summary page, in list order. Each amount is the text
        /// currently shown in a total box, so the totals must be worked out and displayed before
        /// this runs. Every row carries the account list and the end date formatted with a
        /// looked-up pattern.
        /// </summary>
        private List<ReportBankRecTable> setBankRecFinalPage()
        {
            List<ReportBankRecTable> bankRecFinalPage = new List<ReportBankRecTable>();
            ReportBankRecTable t = null;
            // This single empty instance is added at every spacer position. Changing a field on it
            // would change all of those spacer rows at once.
            ReportBankRecTable row = new ReportBankRecTable();


            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188022));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188046);
            t.clearedAmountStr = txtCheckbookBalance.Text;
            bankRecFinalPage.Add(t);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188094));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188118);
            t.clearedAmountStr = txtPlusDepositsNotPosted.Text;
            bankRecFinalPage.Add(t);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188172));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188196);
            t.clearedAmountStr = txtMinusChargesNotPosted.Text;
            bankRecFinalPage.Add(t);


            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188248));
            // This row has no description, and its amount column holds a looked-up text rather
            // than a number.
            t.clearedAmountStr = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188272);
            bankRecFinalPage.Add(t);

            // Spacer rows lay out the page: one after the checkbook section, two after the
            // adjusted checkbook balance, one after the bank section and two before the difference
            // row.
            bankRecFinalPage.Add(row);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188300));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188324);
            t.clearedAmountStr = txtAdjustedCheckbookBalance.Text;
            bankRecFinalPage.Add(t);

            bankRecFinalPage.Add(row);
            bankRecFinalPage.Add(row);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188380));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188404);
            t.clearedAmountStr = txtBankStatementBalances.Text;
            bankRecFinalPage.Add(t);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188448));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188472);
            t.clearedAmountStr = txtPlusDepositsNotCleared.Text;
            bankRecFinalPage.Add(t);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188526));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188550);
            t.clearedAmountStr = txtMinusChecksNotCleared.Text;
            bankRecFinalPage.Add(t);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188602));
            t.clearedAmountStr = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188626);
            bankRecFinalPage.Add(t);

            bankRecFinalPage.Add(row);

            t = new ReportBankRecTable();
            t.accountNumber = savedOptions.accountNumbers;
            t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188654));
            t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188678);
            t.clearedAmountStr = txtAdjustedBankBalances.Text;
            bankRecFinalPage.Add(t);


            bankRecFinalPage.Add(row);
            bankRecFinalPage.Add(row);

            // This compares the displayed difference text with a looked-up string, not a number,
            // so it holds only when the formatting matches character for character. The result
            // selects the description and type given to the final row.
            if (txtDifference.Text.Equals(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188724)))
            {
                t = new ReportBankRecTable();
                t.accountNumber = savedOptions.accountNumbers;
                t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188736));
                t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188760);
                t.type = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188840);
                t.clearedAmountStr = txtDifference.Text;
                bankRecFinalPage.Add(t);
            }
            else
            {
                t = new ReportBankRecTable();
                t.accountNumber = savedOptions.accountNumbers;
                t.bankRecDate = savedOptions.endDate.Value.ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188846));
                t.vendorDescription = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188870);
                t.type = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(188950);
                t.clearedAmountStr = txtDifference.Text;
                bankRecFinalPage.Add(t);
            }

            return bankRecFinalPage;
        }
    }
}
