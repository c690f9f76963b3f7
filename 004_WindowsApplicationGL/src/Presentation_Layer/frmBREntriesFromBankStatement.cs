/*
 * Shows a bank review that sets general ledger entries beside bank statement entries for the month
 * ending on the chosen end date. The constructor builds the controls, sets the two heading labels,
 * and then fills both grids and the three total boxes. One flag, deposits, picks the debit amounts
 * or the credit amounts throughout. For credits, the ledger amounts are sign-flipped and the bank
 * amounts are not. The grand total is therefore the ledger side plus the bank side.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using C1.Win.C1Command;
using C1.Win.C1Input;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBREntriesFromBankStatement : C1RibbonForm
    {
        #region Constructors
        public frmBREntriesFromBankStatement()
        {
            InitializeComponent();
        }

        /// <summary>
        /// InitForms and EntriesFromBankStatementHandler both read options.endDate.Value, so a null
        /// end date throws here.
        /// </summary>
        public frmBREntriesFromBankStatement(List<BankRecTable> glEntries, List<BankRecTable> entriesFromBank, Options options, bool deposits)
        {
            InitializeComponent();

            InitForms(options, deposits);

            EntriesFromBankStatementHandler(glEntries, entriesFromBank, options, deposits);
        }
        #endregion Constructors

        #region Methods
        private void DeleteRowsFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            // Keeps row 0, the header, and removes every data row; on a grid with only the header
            // it removes nothing.
            grd.Rows.RemoveRange(1, grd.Rows.Count - 1);
        }

        public void FillGrid(List<BankRecTable> entries, bool deposits, C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            DeleteRowsFromGrid(grd);

            //row index 0 is a header
            int index = 1;

            grd.Redraw = false;

            foreach (var e in entries)
            {
                //make sure the number of rows is to the required number.
                if (entries.Count >= grd.Rows.Count) grd.Rows.Add();

                grd[index, EntriesFromBankStatement.ENTRY_DATE] = e.entryDate;
                grd[index, EntriesFromBankStatement.ENFORCED_CHECK] = e.checkNumber;
                grd[index, EntriesFromBankStatement.ENTRY_REFERENCE] = e.vendorDescription;

                //need to flip the values as debits are actually negative and credits are positive.
                if (deposits) grd[index, EntriesFromBankStatement.ENTRY_DEPOSIT] = e.debitAmount;
                else
                {
                    // The grid is identified by Name, so only the ledger grid gets negated
                    // credits; the bank grid shows them unchanged.
                    if (grd.Name == grdGLEntries.Name)
                    {
                        grd[index, EntriesFromBankStatement.ENTRY_UNPAID_CHECKS] = e.creditAmount * -1;
                    }
                    else grd[index, EntriesFromBankStatement.ENTRY_UNPAID_CHECKS] = e.creditAmount;
                }


                grd[index, EntriesFromBankStatement.EMPTY_COL] = "";



                index++;

            }//end of foreach loop

            //need to add 2 blank rows
            grd.Rows.Add();
            // After 3 entries index is 4, the first add creates row 4, and this moves to row 5, so
            // one empty row separates the entries from the summary row. With no entries the
            // summary lands on row 2.
            index++;
            grd.Rows.Add();

            //need to display the sum of the debits and credits at the end of the grid.
            grd[index, EntriesFromBankStatement.TOTALS_DESC] = "Summary:";

            if (deposits)
            {
                // An empty list sums to 0 and shows "0.00".
                grd[index, EntriesFromBankStatement.SUM_OF_DEPOSIT] = entries.Sum(i => i.debitAmount).ToString("#,##0.00");
            }
            else
            {
                if (grd.Name == grdGLEntries.Name)

                    grd[index, EntriesFromBankStatement.SUM_OF_UNPAID_CHECKS] = (entries.Sum(i => i.creditAmount) * -1).ToString("#,##0.00");
                else
                    grd[index, EntriesFromBankStatement.SUM_OF_UNPAID_CHECKS] = entries.Sum(i => i.creditAmount).ToString("#,##0.00");
            }
            grd.Redraw = true;
        }

        public void EntriesFromBankStatementHandler(List<BankRecTable> glEntries, List<BankRecTable> entriesFromBank, Options options, bool deposits)
        {
            // Keeps at least two integer digits: 5 shows as "05.00" and 1234.5 as "1,234.50".
            const string strDisplayFormatFixed = "#,#00.00";
            decimal sumOfDebits = 0;
            decimal sumOfCredits = 0;

            //create a start date to go with the end date for the date range.
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);

            //filter glEntries depending on the deposit flag
            List<BankRecTable> tmp = new List<BankRecTable>();
            if (deposits)
            {
                // Only ledger entries in the range with a non-zero debit are kept, ordered by
                // date; the bank list is shown as given, unfiltered.
                tmp = glEntries.FindAll(i => i.entryDate >= startDate && i.entryDate <= options.endDate && i.debitAmount != 0);

                tmp = tmp.OrderBy(i => i.entryDate).ToList();

                FillGrid(tmp, deposits, grdGLEntries);
                FillGrid(entriesFromBank, deposits, grdBankStatements);
                sumOfDebits = tmp.Sum(i => i.debitAmount);
                sumOfCredits = entriesFromBank.Sum(i => i.debitAmount);

                txtTotals.Text = sumOfDebits.ToString(strDisplayFormatFixed);
                txtTotalBank.Text = sumOfCredits.ToString(strDisplayFormatFixed);

            }
            else
            {
                // Credit entries keep the list's own order, unlike the deposit branch.
                tmp = glEntries.FindAll(i => i.entryDate >= startDate && i.entryDate <= options.endDate && i.creditAmount != 0);
                FillGrid(tmp, deposits, grdGLEntries);
                FillGrid(entriesFromBank, deposits, grdBankStatements);
                // The ledger credit sum is negated to match the grid's summary row: ledger credits
                // of 500 and bank credits of 300 give -500, 300 and a grand total of -200.
                sumOfDebits = tmp.Sum(i => i.creditAmount) * -1;
                sumOfCredits = entriesFromBank.Sum(i => i.creditAmount);


                txtTotals.Text = sumOfDebits.ToString(strDisplayFormatFixed);
                txtTotalBank.Text = sumOfCredits.ToString(strDisplayFormatFixed);

            }

            //add these 2 values together and display that to the user.
            txtBoxGrandTotal.Text = (sumOfDebits + sumOfCredits).ToString(strDisplayFormatFixed);

        }

        private void InitForms(Options options, bool deposits)
        {
            string h1Text = string.Empty;
            string h2Text = string.Empty;
            DateTime startDate = new DateTime(options.endDate.Value.Year, options.endDate.Value.Month, 1);
            // The two headings swap with the flag, so the bank side always carries the other
            // heading.
            if (deposits)
            {
                h1Text = "Deposits in Transit";
                h2Text = "Outstanding Checks";
            }
            else
            {
                h1Text = "Outstanding Checks";
                h2Text = "Deposits in Transit";
            }
            lblShowInfo.Text = h1Text + " report for G/L account# " + options.accountNumbers + " from: " + startDate.ToShortDateString() + " to " + options.endDate.Value.ToShortDateString();
            // Both labels show the same options.accountNumbers value.
            lblShowInfo2.Text = h2Text + " report for Bank account# " + options.accountNumbers + " from: " + startDate.ToShortDateString() + " to " + options.endDate.Value.ToShortDateString();
        }

        #endregion Methods

        #region Events
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // Each grid's preview dialog is maximized before printing; the ledger grid is printed
            // first, then the bank grid.
            System.Windows.Forms.Form f = grdGLEntries.PrintParameters.PrintPreviewDialog;
            f.WindowState = FormWindowState.Maximized;
            grdGLEntries.PrintGrid("GL Entries...", PrintGridFlags.ShowPreviewDialog);

            System.Windows.Forms.Form f1 = grdBankStatements.PrintParameters.PrintPreviewDialog;
            f1.WindowState = FormWindowState.Maximized;
            grdBankStatements.PrintGrid("Bank Statements...", PrintGridFlags.ShowPreviewDialog);
        }
        #endregion Events
    }
}
