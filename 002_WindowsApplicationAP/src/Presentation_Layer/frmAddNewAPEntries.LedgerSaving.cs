/*
 * Handles part of an accounts payable entry form: Enter-key navigation through the header fields,
 * per-column handling of grid edits, row deletion, and conversion of the header controls and grid
 * rows into ledger and AP ledger objects. Creating and updating both read the same shared state:
 * the vendors list, the apc object, the header controls and the grid. Grid rows are always read
 * from row 1 up to the row before the last. New AP entries save the header before the detail rows,
 * and those rows take their parent id from the header. Updates load the stored ledger by
 * apLedgerId, overwrite it with the form values and then reconcile the stored detail rows against
 * the grid.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

using WELSANOR;
using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAPEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Calls initCmbDept on every mouse press, so the department list is rebuilt each time the
        /// user opens it.
        /// </summary>
        private void cmbDept_MouseDown(object sender, MouseEventArgs e)
        {
            initCmbDept();
        }

        private void grd_Enter(object sender, EventArgs e)
        {
            // Puts the cursor on row 1 of the account column, the first row the grid readers below
            // consume.
            grd.Select(1, grd.Cols[COLS.acctID].Index);
            grd.Focus();
        }

        /// <summary>
        /// Picks a handler by the column just edited. The account, description and department
        /// handlers also get the text of the matching combo box, and the amount handler gets only
        /// the grid. Edits in any other column are ignored.
        /// </summary>
        private void grd_AfterEdit(object sender, C1.Win.C1FlexGrid.RowColEventArgs e)
        {
            C1.Win.C1FlexGrid.C1FlexGrid gr =  (C1.Win.C1FlexGrid.C1FlexGrid)sender;
            

            if (gr.Col == gr.Cols[COLS.acctID].Index)
            {
                AccountColHandler(gr, cmbAccounts.Text);

            }
            else if (gr.Col == gr.Cols[AMEUtil.CHARTOFACCOUNTS_DESC].Index)
            {
                AccountNameColHandler(gr, cmbDescription.Text);

            }
            else if (gr.Col == gr.Cols[AMEUtil.AMOUNT].Index)
            {
                amountColHandler(gr);

            }
            else if (gr.Col == gr.Cols[COLS.deptID].Index)
            {
                DeptColHandler(gr, cmbDept.Text);                
            }


        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void txtInvoiceNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter moves focus along a fixed chain: invoice number, invoice date, due date, item
            // description, reference number, ordered by, then the grid. Marking the key handled
            // keeps the Enter character out of the control.
            if (e.KeyChar == Convert.ToChar(Keys.Enter))
            {
                // An empty invoice number stops the chain here, and focus stays in the box with
                // the key left unhandled.
                if (EmptyInvoiceNumber(txtInvoiceNumber.Text))
                    return;
                invoiceDate.Focus();

                e.Handled = true;
            }
        }

        private void invoiceDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == Convert.ToChar(Keys.Enter))
            {
                // Focus is not moved here, unlike the other Enter handlers; this step only calls
                // SetInvoiceDates.
                SetInvoiceDates();
                e.Handled = true;
            }
        }

        private void dueDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == Convert.ToChar(Keys.Enter))
            {
                txtItemDescription.Focus();
                e.Handled = true;
            }
        }

        private void txtItemDescription_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == Convert.ToChar(Keys.Enter))
            {
                txtReferenceNo.Focus();
                e.Handled = true;
            }
        }

        private void txtReferenceNo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == Convert.ToChar(Keys.Enter))
            {
                txtOrderedBy.Focus();
                e.Handled = true;
            }
        }

        private void txtOrderedBy_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == Convert.ToChar(Keys.Enter))
            {
                grd.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Rebuilds the picker's value from its year, month and day, so any time of day is dropped:
        /// a value at 14:30 comes back as midnight of the same day. A Value that is not a DateTime
        /// makes the cast throw.
        /// </summary>
        private DateTime getTheDate(C1.Win.C1Input.C1DateEdit date)
        {
            int year = 0;
            int month = 0;
            int day = 0;
            
            year = ((DateTime)date.Value).Year;
            month = ((DateTime)date.Value).Month;
            day = ((DateTime)date.Value).Day;

            return new DateTime(year, month, day);
        }

        /// <summary>
        /// Builds a new general ledger header. A non-empty vendor code is looked up in vendors;
        /// when no vendor matches, neither idVendor nor vendorItemDesc is set. When the code is
        /// empty, the typed vendor name goes into vendorItemDesc instead.
        /// </summary>
        private Ledger getGLDataFromForm()
        {
            Ledger Ledger = new Ledger();
            MainVendor vendor = null;

            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(vend => vend.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                    Ledger.idVendor = vendor.id;
            }
            else
            {
                Ledger.vendorItemDesc =  cmbVendorName.Text;
            }

            Ledger.ledgerTypeEntries = 4;
            Ledger.entryDate = DateTime.Today;
            // Creation and entry dates share one value, today's date with no time part.
            Ledger.createDate = Ledger.entryDate;
            Ledger.invoiceDate = getTheDate(invoiceDate);
            // Decimal.Parse throws on empty or non-numeric total text, so the total box must hold
            // a number before this runs.
            Ledger.totalAmount = Decimal.Parse(txtTotalAmount.Text);
            Ledger.invoiceNumber = txtInvoiceNumber.Text;            

            return Ledger;
        }

        /// <summary>
        /// Overwrites an existing ledger with the form values. When the vendor is resolved or the
        /// code is empty, the other vendor field is cleared, so only one of idVendor and
        /// vendorItemDesc holds a value. createDate is left as loaded, while entryDate is reset to
        /// today.
        /// </summary>
        private Ledger getGLDataFromForm(Ledger glLedger)
        {
            MainVendor vendor = null;

            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(vend => vend.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    glLedger.idVendor = vendor.id;
                    glLedger.vendorItemDesc = string.Empty;
                }
            }
            else
            {
                glLedger.vendorItemDesc = cmbVendorName.Text;
                glLedger.idVendor = 0;
            }

            glLedger.invoiceNumber = txtInvoiceNumber.Text;
            glLedger.changedDate = DateTime.Today;
            glLedger.invoiceDate = getTheDate(invoiceDate);
            glLedger.entryDate = DateTime.Today;
            glLedger.totalAmount = Decimal.Parse(txtTotalAmount.Text);

            return glLedger;
        }

        /// <summary>
        /// Turns each grid row into a detail line for idLedger. A null or empty cell leaves that
        /// field at its default. Rows with no account id are dropped, even if they carry an amount.
        /// </summary>
        private List<LedgerDetails> getGLDataFromGrid(long idLedger)
        {
            List<LedgerDetails> ledgerDetails = new List<LedgerDetails>();
            LedgerDetails ledgerDetail = null;
            String amount = string.Empty;

            // The loop stops one row short of Rows.Count, so the last grid row is never read.
            for (int row = 1; row < grd.Rows.Count - 1; row++)
            {
                ledgerDetail = new LedgerDetails();

                if (grd[row, AMEUtil.CHARTOFACCOUNTS_ID] != null )
                {

                    if (grd[row, AMEUtil.CHARTOFACCOUNTS_ID].ToString() != "")
                    {
                        ledgerDetail.idAccount = long.Parse(grd[row, AMEUtil.CHARTOFACCOUNTS_ID].ToString());
                    }
                }

                if (grd[row, AMEUtil.AMOUNT] != null )
                {

                    if (grd[row, AMEUtil.AMOUNT].ToString() != "")
                    {
                        amount = grd[row, AMEUtil.AMOUNT].ToString();

                        // Shows a negative amount in parentheses after a space. It is turned into
                        // a leading minus: "$ (34.00)" splits on the brackets into "$ ", "34.00"
                        // and "", and index 1 gives "-34.00". Text in parentheses with no space
                        // before it goes to Decimal.Parse unchanged.
                        if (amount.Contains(" ("))
                            amount = "-" + amount.Split(new char[] { '(', ')' })[1];

                        ledgerDetail.amount = Decimal.Parse(amount);
                    }
                }

                if (grd[row, AMEUtil.DEPARTMENTS_ID] !=null )
                {

                    if (grd[row, AMEUtil.DEPARTMENTS_ID].ToString() != "")
                    {
                        ledgerDetail.idDepartment = long.Parse(grd[row, AMEUtil.DEPARTMENTS_ID].ToString());
                    }
                }
                if (grd[row, AMEUtil.GL_LEDGER_DETAILS_ID] != null)
                {

                    if (grd[row, AMEUtil.GL_LEDGER_DETAILS_ID].ToString() != "")
                    {
                        // Rows loaded from storage carry their detail id here. Rows added in the
                        // grid keep id 0.
                        ledgerDetail.id = long.Parse(grd[row, AMEUtil.GL_LEDGER_DETAILS_ID].ToString());
                    }
                }
                ledgerDetail.idLedger = idLedger;

                if (ledgerDetail.idAccount != 0)
                    ledgerDetails.Add(ledgerDetail);
            }

            return (ledgerDetails);
        }

        /// <summary>
        /// Overwrites a loaded AP ledger with the form values for an update. Vendor fields follow
        /// the same rules as the ledger version above. The original amount and the balance are both
        /// set to the current total, so any stored balance is replaced. The invoice and due dates
        /// are stripped of time by getTheDate.
        /// </summary>
        private APLedger getAPDataFromForm(APLedger apLedger)
        {
            MainVendor vendor = null;
            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(vend => vend.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    apLedger.idVendor = vendor.id;
                    apLedger.vendorItemDesc = string.Empty;
                }
            }
            else
            {
                apLedger.vendorItemDesc = cmbVendorName.Text;
                apLedger.idVendor = 0;
            }

            apLedger.invoiceNum = txtInvoiceNumber.Text;
            // Both dates are assigned to themselves, so the values loaded from storage stay
            // unchanged.
            apLedger.entryDate = apLedger.entryDate;
            apLedger.changedDate = DateTime.Today;
            apLedger.createdDate = apLedger.createdDate;
            apLedger.invoiceDate = getTheDate(invoiceDate);
            apLedger.dueDate = getTheDate(invoiceDueDate);
            apLedger.reccurring = chkBoxRecurring.Checked;
            apLedger.itemDescription = txtItemDescription.Text;
            apLedger.referenceNo = txtReferenceNo.Text;
            apLedger.orderedBy = txtOrderedBy.Text;
            apLedger.originalAmount = Decimal.Parse(txtTotalAmount.Text);
            apLedger.balance = Decimal.Parse(txtTotalAmount.Text);

            return apLedger;
        }

        /// <summary>
        /// Same row walk and amount conversion as getGLDataFromGrid, producing AP detail lines for
        /// idAPLedger. The id comes from the AP detail id column, so 0 marks a row not yet stored.
        /// UpdateAPLedgerEntry uses that to choose between update and insert.
        /// </summary>
        private List<APLedgerDetails> GetAPDataFromGrid(long idAPLedger)
        {
            List<APLedgerDetails> apLedgerDetails = new List<APLedgerDetails>();
            APLedgerDetails apLedgerDetail = null;
            string amount = string.Empty;

            for (int row = 1; row < grd.Rows.Count - 1; row++)
            {
                apLedgerDetail = new APLedgerDetails();

                if (grd[row, AMEUtil.CHARTOFACCOUNTS_ID] != null)
                {

                    if (grd[row, AMEUtil.CHARTOFACCOUNTS_ID].ToString() != "")
                    {
                        apLedgerDetail.idChartOfAccounts = long.Parse(grd[row, AMEUtil.CHARTOFACCOUNTS_ID].ToString());
                    }
                }

                if (grd[row, AMEUtil.AMOUNT] != null)
                {

                    if (grd[row, AMEUtil.AMOUNT].ToString() != "")
                    {
                        amount = grd[row, AMEUtil.AMOUNT].ToString();

                        if (amount.Contains(" ("))
                            amount = "-" + amount.Split(new char[] { '(', ')' })[1];

                        apLedgerDetail.amount = Decimal.Parse(amount);
                    }
                }

                if (grd[row, AMEUtil.DEPARTMENTS_ID] != null)
                {

                    if (grd[row, AMEUtil.DEPARTMENTS_ID].ToString() != "")
                    {
                        apLedgerDetail.idDept = long.Parse(grd[row, AMEUtil.DEPARTMENTS_ID].ToString());
                    }
                }
                if (grd[row, AMEUtil.APLEDGER_DETAILS_ID] != null)
                {

                    if (grd[row, AMEUtil.APLEDGER_DETAILS_ID].ToString() != "")
                    {
                        apLedgerDetail.id = long.Parse(grd[row, AMEUtil.APLEDGER_DETAILS_ID].ToString());
                    }
                }
                apLedgerDetail.idAPLedger = idAPLedger;

                // Rows with no chart-of-accounts id are left out of the result.
                if (apLedgerDetail.idChartOfAccounts != 0)
                    apLedgerDetails.Add(apLedgerDetail);
            }

            return (apLedgerDetails);
        }

        /// <summary>
        /// Deletes the selected grid row after the user confirms it. A row with an empty account
        /// description is refused with a warning and nothing is removed.
        /// </summary>
        private void deleteOneRowFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            int row = 0;

            string accountSelected = string.Empty;

            row = grd.RowSel;

            if (grd[row, AMEUtil.CHARTOFACCOUNTS_DESC] != null)
                if (grd[row, AMEUtil.CHARTOFACCOUNTS_DESC].ToString() != "")
                    accountSelected = grd[row, AMEUtil.CHARTOFACCOUNTS_DESC].ToString();

            if (accountSelected.Equals(""))
            {
                MessageBox.Show(AMEUtil.NOROW, AMEUtil.INFO, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            DialogResult selection;
            selection = MessageBox.Show(AMEUtil.SELECTED_ITEM + accountSelected, AMEUtil.CONFIRM_DELETION, MessageBoxButtons.YesNo, MessageBoxIcon.Question);

            if (selection == DialogResult.Yes)
            {
                grd.Rows.Remove(row);

                // When only two rows remain, the count is set back to three. This keeps one row
                // between row 0 and the last row, which is the range the grid readers scan.
                if (grd.Rows.Count == 2)
                    grd.Rows.Count = 3;

                // The total is recalculated after removal so the total box matches the remaining
                // rows.
                addTotalAmount();

                grd.Focus();

            }
        }

        /// <summary>
        /// Saves the header first and then builds the detail lines from apLedger.id. The details
        /// therefore carry whatever id the header holds after saveAPLedger returns.
        /// </summary>
        private void SaveNewAPLedgerEntry()
        {
            APLedger apLedger = CreateAPLedgerEntry();
            apc.saveAPLedger(apLedger);

            List<APLedgerDetails> apLedgerDetails = CreateAPLedgerDetailsEntry(apLedger.id);
            apc.saveAPLedgerDetails(apLedgerDetails);
        }

        private APLedger CreateAPLedgerEntry()
        {
            return GetAPDataFromForm();
        }

        private List<APLedgerDetails> CreateAPLedgerDetailsEntry(long idAPLedger)
        {
            return GetAPDataFromGrid(idAPLedger);
        }

        /// <summary>
        /// Builds a new AP ledger header from the form. A vendor code that matches a vendor fills
        /// idVendor, vendorId and vendorName. A code that matches nothing fills no vendor field. An
        /// empty code puts the typed name in vendorItemDesc instead.
        /// </summary>
        private APLedger GetAPDataFromForm()
        {
            APLedger apLedger = new APLedger();


            MainVendor vendor = null;

            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(vend => vend.vendorID == cmbVendorCode.Text);
                
                if (vendor != null)
                {
                    apLedger.idVendor = vendor.id;
                    apLedger.vendorId = vendor.vendorID;
                    apLedger.vendorName = vendor.vendorName;
                }
            }
            else
            {
                apLedger.vendorItemDesc = cmbVendorName.Text;
            }

            apLedger.invoiceNum = txtInvoiceNumber.Text;
            apLedger.createdDate = DateTime.Today; //must keep same date for a RE and the first Ledger
            apLedger.entryDate = apLedger.createdDate;

            // Invoice and due dates come from the two date pickers with the time dropped. A picker
            // that holds no date makes getTheDate throw.
            apLedger.invoiceDate = getTheDate(invoiceDate);
            apLedger.dueDate = getTheDate(invoiceDueDate);
            apLedger.reccurring = chkBoxRecurring.Checked;
            apLedger.itemDescription = txtItemDescription.Text;
            apLedger.referenceNo = txtReferenceNo.Text;
            apLedger.orderedBy = txtOrderedBy.Text;
            apLedger.reccurring = chkBoxRecurring.Checked;

            // Original amount and balance both start at the full total parsed from the total box.
            apLedger.originalAmount = Decimal.Parse(txtTotalAmount.Text);
            apLedger.balance = Decimal.Parse(txtTotalAmount.Text);

            return apLedger;
        }

        /// <summary>
        /// Resolves the vendor by its displayed name first and writes its code into the code combo.
        /// getAPDataFromForm looks vendors up by code, so this step lets it pick up the vendor.
        /// When the name matches nothing, the code text is left as it was.
        /// </summary>
        private void UpdateAPLedgerEntry()
        {
            MainVendor vendor = null;

            if (cmbVendorName.Text != string.Empty)
            {
                vendor = vendors.Find(vend => vend.vendorName == cmbVendorName.Text);
                if (vendor != null)
                {
                    cmbVendorCode.Text = vendor.vendorID;
                }
            }

            // Loads the stored header for apLedgerId so the fields the form does not carry keep
            // their stored values.
            APLedger apLedger = apc.populateAPLedger(apLedgerId);
            apLedger = getAPDataFromForm(apLedger);
            apLedger.changedDate = DateTime.Today;

            apc.UpdateAPLedger(apLedger);

            //UPDATE sysinnfo
            APSysInfo apSysInfo = apc.populateAPSysInfo();

            // The sys info record gets the resolved vendor's name, or else the typed name, plus
            // the current total as lastAmountPaid.
            if (vendor != null)
                apSysInfo.vendorName = vendor.vendorName;
            else
                apSysInfo.vendorName = cmbVendorName.Text;

            apSysInfo.lastAmountPaid = Decimal.Parse(txtTotalAmount.Text);

            apc.updateAPSysInfo(apSysInfo);

            List<APLedgerDetails> apLedgerDetails = GetAPDataFromGrid(apLedger.id);
            List<APLedgerDetails> apLedgerDetails_Exists = apc.populateApLedgerDetails(apLedger.id);

            // Grid rows are split by id: ids above 0 already exist and are updated, id 0 rows are
            // inserted. For example, stored ids 5, 6 and 7 against grid ids 5, 7 and 0 give delete
            // 6, update 5 and 7, and insert the new row.
            List<APLedgerDetails> apLedgerDetailsTobeUpdated = apLedgerDetails.FindAll(apDetail => apDetail.id > 0);
            List<APLedgerDetails> apLedgerDetailsTobeSaved = apLedgerDetails.FindAll(apDetail => apDetail.id == 0);

            // Deletes and updates run only when stored detail rows exist, in the order delete then
            // update. Inserts follow in either case.
            if (apLedgerDetails_Exists.Count > 0)
            {
                // Existing detail rows absent from the grid are deleted, matched by id, even when
                // every grid row is new.
                List<APLedgerDetails> apLedgerDetailsTobeDeleted = apLedgerDetails_Exists.Where(apD_ex => !(apLedgerDetails.Select(apD => apD.id).Contains(apD_ex.id))).ToList();

                if (apLedgerDetailsTobeDeleted.Count > 0)
                {
                    foreach (APLedgerDetails apd in apLedgerDetailsTobeDeleted)
                    {
                        apc.DeleteAPLedgerDetails(apd.id);
                    }
                }
                
                if (apLedgerDetailsTobeUpdated.Count > 0)
                    apc.UpdateAPLedgerDetails(apLedgerDetailsTobeUpdated);
            }

            if (apLedgerDetailsTobeSaved.Count > 0)
                apc.saveAPLedgerDetails(apLedgerDetailsTobeSaved);

        }

        private void CashTransactionHandler()
        {
        }

        /// <summary>
        /// Stops on a failed form check, or sends focus back to the vendor code when a recurring
        /// entry already exists. Otherwise it saves and then reloads invoiceNumbers from apc.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (verifyFormNotPassed())
                return;

            if (RecurringEntryAlreadyExists())
            {
                cmbVendorCode.Focus();
                return;
            }

            SaveAPLedgerEntryHandler();

            invoiceNumbers = apc.PopulateAPLedgerInvoiceNumbers();

        }
    }
}
