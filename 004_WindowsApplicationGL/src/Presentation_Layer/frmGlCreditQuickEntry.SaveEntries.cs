/*
 * Saves the quick credit entries typed into grdCredit as ledger records and manages the grid's
 * rows. btnSave_Click runs verifyFrmGLEntries and may warn about a closed year before it calls
 * CreateAndSaveLedgerEntries. That method reads the rows through GetInfoFromGrd, groups them by
 * item number, saves one LedgerTable per group through glc, and then saves that ledger's detail
 * lines with CreateAndSaveLedgerDetailsEntries. Each grid loop skips row 0, the last row and any
 * row whose COL_IDENTRY holds HEADER_TOTAL_AMOUNT. After a save the grid is reset to one blank
 * row, and the delete handlers remove single rows and recompute the total.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlCreditQuickEntry : C1.Win.C1Ribbon.C1RibbonForm
    {

        /// <summary>
        /// Returns true at the first data row that has no item number or no vendor, after showing a
        /// message, focusing the grid and selecting the offending cell. The caller then stops the
        /// save.
        /// </summary>
        private bool isGridCellsInputInvalid(C1FlexGrid grd)
        {
            // Rows run from 1 to Count-2, so the fixed row 0 and the last row are never checked.
            // With Count 4, only rows 1 and 2 are checked.
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {

                if ((string)grd.GetData(i, Utilities.ApplicationVariables.COL_IDENTRY) != ApplicationVariables.HEADER_TOTAL_AMOUNT)
                {

                    if ((string)grd.GetData(i, Utilities.ApplicationVariables.COL_ITEM_NUMBER) == null)
                    {
                        MessageBox.Show("Please select a valid entry row.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        grd.Focus();
                        grd.Select(i, grd.Cols[Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX].Index);
                        return true;
                    }
                    if (grdCredit[i, Utilities.ApplicationVariables.COL_VENDOR_INDEX] == null)
                    {
                        MessageBox.Show("Please select a valid entry row.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        grd.Focus();
                        grd.Select(i, grd.Cols[Utilities.ApplicationVariables.COL_ITEM_DESC_INDEX].Index);
                        return true;
                    }




                }
            }
            return false;
        }


        /// <summary>
        /// Follows the same row scan as isGridCellsInputInvalid but checks only the amount cell.
        /// GetInfoFromGrd relies on this check, because it calls ToString on the amount cell and
        /// would throw on null.
        /// </summary>
        private bool IsAmountColEmpty(C1FlexGrid grd)
        {
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {

                if ((string)grd.GetData(i, Utilities.ApplicationVariables.COL_IDENTRY) != ApplicationVariables.HEADER_TOTAL_AMOUNT)
                {

                    if (grd[i, Utilities.ApplicationVariables.COL_AMOUNT_INDEX] == null)
                    {
                        MessageBox.Show("Please enter valid amount in grid.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        grd.Focus();
                        grd.Select(i, grd.Cols[Utilities.ApplicationVariables.COL_AMOUNT_INDEX].Index);
                        return true;
                    }




                }
            }
            return false;
        }

        /// <summary>
        /// Returns true as soon as any check fails, in the order shown, so only the first problem
        /// is reported. Grid checks run only after the cash account and the date pass.
        /// </summary>
        private bool verifyFrmGLEntries()
        {
            if (isCmbCashAccountNumberInvalid())
                return true;

            if (isDateEditBoxEmpty())
                return true;


            if (isDateExpired())
                return true;
            if (isDateBefore())
                return true;

            if (isGridCellsInputInvalid(grdCredit))
                return true;

            if (IsAmountColEmpty(grdCredit))
                return true;

            return false;
        }



        /// <summary>
        /// Builds one GLQuickEntriesTable per data row. COL_ITEM_NUMBER supplies the item number
        /// string used for grouping, while COL_ITEM_NUMBER_INDEX holds the account id cast to long.
        /// </summary>
        private List<GLQuickEntriesTable> GetInfoFromGrd()
        {
            List<GLQuickEntriesTable> quickEntries = new List<GLQuickEntriesTable>();

            GLQuickEntriesTable quickEntry = null;
            string s = string.Empty;


            for (int i = 1; i < grdCredit.Rows.Count - 1; i++)
            {

                if ((string)grdCredit.GetData(i, ApplicationVariables.COL_IDENTRY) != ApplicationVariables.HEADER_TOTAL_AMOUNT)
                {
                    quickEntry = new GLQuickEntriesTable();
                    quickEntry.itemNumber = (string)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_ITEM_NUMBER);
                    quickEntry.checkNumber = (string)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_CHECK_NUMBER);

                    // An empty check number replaces null so the ledger header never gets a null
                    // checkNumber from this path.
                    if (quickEntry.checkNumber == null)
                        quickEntry.checkNumber = string.Empty;

                    // Vendor and description are exclusive: the description is read only when no
                    // vendor is set, so idVendor stays 0 for description rows.
                    if (grdCredit[i, Utilities.ApplicationVariables.COL_VENDOR_INDEX] != null)
                        quickEntry.idVendor = (long)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_VENDOR_INDEX);
                    else
                    {
                        quickEntry.description = (string)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_ITEM_DESC_INDEX);
                        if (quickEntry.description == null)
                            quickEntry.description = string.Empty;
                    }


                    quickEntry.idCoa = (long)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX);




                    // Parenthesised amounts are turned into negatives. For "(125.50)", splitting
                    // on '(' and ')' gives "", "125.50", "", so index 1 prefixed with "-" becomes
                    // "-125.50".
                    s = grdCredit[i, Utilities.ApplicationVariables.COL_AMOUNT_INDEX].ToString();

                    if (s.Contains("("))
                        s = "-" + s.Split(new char[] { '(', ')' })[1];



                    // Decimal.Parse uses the current culture and throws FormatException on text
                    // that is not a number.
                    quickEntry.amount = System.Decimal.Parse(s);


                    // When the department cell is empty, idDept keeps its default of 0. Later code
                    // reads 0 as "no department".
                    if (grdCredit[i, Utilities.ApplicationVariables.COL_DEPT_INDEX] != null)
                    {
                        quickEntry.idDept = (long)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_DEPT_INDEX);


                    }

                    quickEntries.Add(quickEntry);
                }
            }

            return quickEntries;
        }


        /// <summary>
        /// Writes one credit=true line per entry on that entry's account. It then adds a single
        /// credit=false line on the chosen cash account for the sum of all amounts, so the group
        /// balances. For amounts 100 and -20, the result is two lines of 100 and -20 plus one cash
        /// line of 80.
        /// </summary>
        private void CreateAndSaveLedgerDetailsEntries(List<GLQuickEntriesTable> quickEntries, long idLedger)
        {
            List<LedgerDetailsTable> lstLdgDetails = new List<LedgerDetailsTable>();
            List<LedgerDetailsTable> ldDetailsDebit = new List<LedgerDetailsTable>();
            LedgerDetailsTable lgDet = null;

            foreach (GLQuickEntriesTable quickEntry in quickEntries)
            {
                lgDet = new LedgerDetailsTable();


                // An idCoa or idDept of 0 is left unset on the detail line rather than copied.
                if (quickEntry.idCoa != 0)
                    lgDet.idAccount = quickEntry.idCoa;


                if (quickEntry.idDept != 0)
                    lgDet.idDepartment = quickEntry.idDept;

                lgDet.idLedger = idLedger;


                lgDet.credit = true;

                lgDet.amount = quickEntry.amount;

                ldDetailsDebit.Add(lgDet);
            }




            LedgerDetailsTable ldDetailsCredit = null;
            ldDetailsCredit = new LedgerDetailsTable();
            // The cash line goes to the cash account chosen on the screen (isCmbCashAccountNumberInvalid
            // has found it in coasCash).
            ChartOfAccountsTable coaTable = coasCash.Find(pr => pr.accountNumber.ToString() == cmbCashAccountNumber.Text);


            if (coaTable != null)
                ldDetailsCredit.idAccount = coaTable.id;


            ldDetailsCredit.credit = false;

            ldDetailsCredit.idLedger = idLedger;

            // The cash line takes its department from the first entry only. The list is never
            // empty here, because each group handed in holds at least the row it was built from.
            if (quickEntries[0].idDept != 0)
                ldDetailsCredit.idDepartment = quickEntries[0].idDept;

            ldDetailsCredit.amount = quickEntries.Sum(pr => pr.amount);


            lstLdgDetails.AddRange(ldDetailsDebit);
            lstLdgDetails.Add(ldDetailsCredit);

            // The count is at least 1 here, since the cash line is always added. All lines of the
            // group are saved in one call, and the list is then cleared.
            if (lstLdgDetails.Count > 0)
            {
                glc.saveLedgerDetails(lstLdgDetails);
                lstLdgDetails.Clear();
            }
        }

        /// <summary>
        /// Groups the rows by item number and, for each group, saves a ledger header and then its
        /// detail lines. The detail lines need ledgerTable.id, which is read only after
        /// glc.saveLedger has run. GroupBy keeps first-seen order, so item numbers A, B, A give two
        /// ledgers: A first, holding rows 1 and 3, then B.
        /// </summary>
        private void CreateAndSaveLedgerEntries()
        {
            List<GLQuickEntriesTable> quickEntries = GetInfoFromGrd();



            List<GLQuickEntriesTable> quickEntryList = quickEntries.GroupBy(pr => pr.itemNumber).Select(gr => gr.FirstOrDefault()).ToList();

            List<LedgerTable> lstLedger = new List<LedgerTable>();

            LedgerTable ledgerTable = null;



            foreach (GLQuickEntriesTable itemNumberEntry in quickEntryList)
            {





                // Collects every row with this item number. itemNumber is never null here, because
                // validation rejects rows without one.
                List<GLQuickEntriesTable> innerQuickEntryList = quickEntries.FindAll(pr => pr.itemNumber.Equals(itemNumberEntry.itemNumber));




                ledgerTable = new LedgerTable();
                ledgerTable.createDate = DateTime.Now;
                // The text is known to be non-empty here, because isDateEditBoxEmpty passed.
                // Convert.ToDateTime parses it with the current culture.
                ledgerTable.entryDate = Convert.ToDateTime(dateEditDate.Text);

                // The check number, vendor and description come from the first row of the group
                // only. Values on the group's other rows are not stored on the header.
                ledgerTable.checkNumber = innerQuickEntryList[0].checkNumber;
                
                    if (innerQuickEntryList[0].idVendor != 0)
                        ledgerTable.idVendor = innerQuickEntryList[0].idVendor;
                    else
                    {
                        if (innerQuickEntryList[0].description != null)
                            ledgerTable.vendorItemDesc = innerQuickEntryList[0].description;
                    }

               
                // This total matches the amount of the cash line that
                // CreateAndSaveLedgerDetailsEntries writes for the same group.
                ledgerTable.totalAmount = innerQuickEntryList.Sum(pr => pr.amount );
               
              

                glc.saveLedger(ledgerTable);



                CreateAndSaveLedgerDetailsEntries(innerQuickEntryList, ledgerTable.id);

            }



        }

        /// <summary>
        /// Builds one ledger per grid row, with no grouping. It writes a credit=false line on the
        /// account whose number equals DEFAULT_CASH_ACCOUNT and a credit=true line on the row's
        /// account, both for the row's amount.
        /// </summary>
        private void createLedgerEntries()
        {
            LedgerTable ledgerTable = null;
            long ledgerID = 0;
            List<LedgerDetailsTable> lstLdgDetails = new List<LedgerDetailsTable>();
            LedgerDetailsTable lgDetDebit = null;
            LedgerDetailsTable lgDetCredit = null;

            for (int i = 1; i < grdCredit.Rows.Count - 1; i++)
            {
                ledgerTable = new LedgerTable();
                ledgerTable.entryDate = Convert.ToDateTime(dateEditDate.Text);

                ledgerTable.checkNumber = (string)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_CHECK_NUMBER);



                if (grdCredit[i, Utilities.ApplicationVariables.COL_VENDOR_INDEX] != null)
                {
                    ledgerTable.idVendor = (long)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_VENDOR_INDEX);
                }
                else
                {
                    if (grdCredit[i, Utilities.ApplicationVariables.COL_ITEM_DESC_INDEX] != null)
                    {
                        ledgerTable.vendorItemDesc =
                            (string)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_ITEM_DESC_INDEX);
                    }

                }



                lgDetDebit = new LedgerDetailsTable();
                lgDetCredit = new LedgerDetailsTable();

                ChartOfAccountsTable coaTableCash = coasCash.Find(pr => pr.accountNumber.ToString() == Utilities.ApplicationVariables.DEFAULT_CASH_ACCOUNT);
                if (coaTableCash != null)
                    lgDetDebit.idAccount = coaTableCash.id;

                if (grdCredit[i, Utilities.ApplicationVariables.COL_DEPT_INDEX] != null)
                {
                    lgDetDebit.idDepartment = (long)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_DEPT_INDEX);
                    lgDetCredit.idDepartment = lgDetDebit.idDepartment;
                }

                string s = string.Empty;
                // A null or empty amount cell leaves both line amounts and totalAmount at their
                // defaults.
                if (grdCredit[i, Utilities.ApplicationVariables.COL_AMOUNT_INDEX] != null)
                {
                    if (grdCredit[i, Utilities.ApplicationVariables.COL_AMOUNT_INDEX].ToString() != "")
                    {
                        s = grdCredit[i, Utilities.ApplicationVariables.COL_AMOUNT_INDEX].ToString();

                        if (s.Contains("("))
                            s = "-" + s.Split(new char[] { '(', ')' })[1];

                        lgDetDebit.amount = System.Decimal.Parse(s);
                        lgDetCredit.amount = lgDetDebit.amount;

                        ledgerTable.totalAmount = lgDetDebit.amount;
                    }
                }


                lgDetDebit.credit = false;

                // The ledger header is saved only when the default cash account was found in
                // coasCash. Otherwise ledgerID keeps the value from an earlier row, or 0.
                if (lgDetDebit.idAccount != 0)
                {
                    glc.saveLedger(ledgerTable);
                    ledgerID = ledgerTable.id;


                    lgDetDebit.idLedger = ledgerID;

                    lstLdgDetails.Add(lgDetDebit);
                }






                if (grdCredit[i, Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX] != null)
                {
                    lgDetCredit.idAccount = (long)grdCredit.GetData(i, Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX);
                }


                lgDetCredit.credit = true;




                if (lgDetCredit.idAccount != 0)
                {
                    lgDetCredit.idLedger = ledgerID;
                    lstLdgDetails.Add(lgDetCredit);
                }




                if (lstLdgDetails.Count > 0)
                {
                    glc.saveLedgerDetails(lstLdgDetails);
                    lstLdgDetails.Clear();
                }
            }



        }

        /// <summary>
        /// Removes every row except header row 0. The cell-colour handlers are detached so that
        /// they don't run while rows are removed, then attached again.
        /// </summary>
        private void deleteAllRowsFromGrid(C1FlexGrid grd)
        {

            grd.EnterCell -= new EventHandler(gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new EventHandler(gridCellColorBackground_LeaveCell);


            if (grd.Rows.Count > 1)
                grd.Rows.RemoveRange(1, grd.Rows.Count - 1);


            grd.EnterCell += new EventHandler(gridCellColorBackground_EnterCell);
            grd.LeaveCell += new EventHandler(gridCellColorBackground_LeaveCell);
        }


        private void addRows(C1FlexGrid grd, int count)
        {


            grd.Rows.Add(count);



        }


        /// <summary>
        /// After validation and any year-close warning, saves the entries and resets the grid to
        /// one blank row. It then clears the total text and puts the cursor on the item number cell
        /// of row 1. Answering No to a warning returns before anything is saved.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            if (verifyFrmGLEntries())
                return;


            if (dateEditDate.Text != string.Empty)
            {


                DateTime date = Convert.ToDateTime(dateEditDate.Value);


                // With a calendar business year, a warning appears only when the entry's year is
                // earlier than the year of the year-end close date. For a close in year Y, a date
                // in year Y-1 warns and a date in year Y does not.
                if (glSetup.businessYearEnd.Equals("calendar"))
                {

                    if (date.Year < glYearEndClose.date.Value.Year)
                    {

                        DialogResult dlgRes =
                            MessageBox.Show("Warning!! You are entering data of a year (" + date.Year.ToString() +
                            ") prior to that of the fiscal year end close. At least one fiscal year is already closed. Are you sure you would like to continue?",
                            "Warning!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning);

                        if (dlgRes == DialogResult.No)
                        {
                            return;
                        }




                    }

                }
                else
                {

                    // The fiscal year starts the month after the year-end close month; a December
                    // close (13) wraps to January.
                    int month = glYearEndClose.date.Value.Month + 1;
                    if (month == 13)
                        month = 1;

                    // Gives the first day of the fiscal year that follows the close. A close in
                    // month 6 of year Y gives day 1 of month 7 in year Y-1. A close in month 12
                    // wraps to month 1 of year Y, and no year is subtracted. startDate2YearAgo is
                    // the same day one year earlier.
                    DateTime? startDateYearAgo = new DateTime? (new DateTime(glYearEndClose.date.Value.Year - (month == 1 ? 0 : 1), month, 1));
                    DateTime? startDate2YearAgo = new DateTime? (new DateTime(startDateYearAgo.Value.Year - 1, startDateYearAgo.Value.Month, 1));



                    // Marks the close month and day one year before the close. The day is clamped
                    // to that month's length, so day 29 of month 2 becomes 28 when the earlier
                    // year has no 29th. It is used only in the warning text.
                    DateTime? endDate = new DateTime? (new DateTime(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month, Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month))));


                    // Only entry dates before the computed fiscal start prompt. Later dates save
                    // without a question.
                    if (date < startDateYearAgo.Value)
                    {

                        DialogResult dlgRes =
                            MessageBox.Show("Warning!! You are entering data of a period (" + startDate2YearAgo.Value.ToShortDateString() +
                            " to " + endDate.Value.ToShortDateString() + ") prior to that of the fiscal year end close. Data already entered in the past two years at least will become obsolete. Are you sure you would like to continue?", "Warning!",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning);

                        if (dlgRes == DialogResult.No)
                        {
                            return;
                        }


                    }


                }
            }


            CreateAndSaveLedgerEntries();
            deleteAllRowsFromGrid(grdCredit);
            addRows(grdCredit, 1);


            this.txtDebitTotalAmount.Text = ApplicationVariables.HEADER_TOTAL_AMOUNT;


            grdCredit.Focus();
            grdCredit.Select(1, grdCredit.Cols[Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX].Index);

        }







        /// <summary>
        /// Deletes the selected row (RowSel) after a Yes answer. The colour handlers are detached
        /// during the removal, as in deleteAllRowsFromGrid. It then recomputes the total, recolours
        /// the active cell and reselects the item number column at the same row index.
        /// </summary>
        private void deleteOneRowFromGrid(C1FlexGrid grd)
        {

            int row = grd.RowSel;
            string sAmount = string.Empty;
            DialogResult dlgResult = MessageBox.Show("Are you sure you want to delete this row?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question);

            if (dlgResult == DialogResult.Yes)
            {
                grd.EnterCell -= new EventHandler(gridCellColorBackground_EnterCell);
                grd.LeaveCell -= new EventHandler(gridCellColorBackground_LeaveCell);
                grd.Rows.Remove(row);
                grd.EnterCell += new EventHandler(gridCellColorBackground_EnterCell);
                grd.LeaveCell += new EventHandler(gridCellColorBackground_LeaveCell);
                if (grd.Rows.Count == 2)
                    grd.Rows.Count = 2;

                // The total is recomputed after the removal, so it no longer counts the deleted
                // amount.
                setTotalAmount(grd);

                activeGridCellBackground(grd, grd.Row, grd.Col);
                grd.Focus();
                grd.Select(row, grd.Cols[Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX].Index);
            }
        }




        private void btnCreditDelete_Click(object sender, EventArgs e)
        {
            deleteOneRowFromGrid(grdCredit);
        }

        /// <summary>
        /// Handles only the deleteRowFromCredit command. Other commands on this holder are ignored
        /// here.
        /// </summary>
        private void c1CommandHolder1_CommandClick(object sender, CommandClickEventArgs e)
        {
            if (e.Command.Equals(deleteRowFromCredit))
                deleteOneRowFromGrid(grdCredit);
        }

        /// <summary>
        /// A right click opens the context menu at the mouse position, given in grid coordinates,
        /// which is where the delete-row command lives.
        /// </summary>
        private void grdCredit_MouseClick(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
                c1ContextMenu2.ShowContextMenu(grdCredit, e.Location);

        }

        /// <summary>
        /// Each time the grid gains focus, the selection jumps to the item number cell of row 1,
        /// whatever cell was active before.
        /// </summary>
        private void grdCredit_Enter(object sender, EventArgs e)
        {
            grdCredit.Select(1, grdCredit.Cols[Utilities.ApplicationVariables.COL_ITEM_NUMBER_INDEX].Index);
        }

        /// <summary>
        /// Disposes the designer components container when disposing is true, then lets the base
        /// form release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}
