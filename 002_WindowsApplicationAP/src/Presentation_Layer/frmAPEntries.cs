/*
 * Lists accounts-payable ledger entries for a chosen date range in a grid, and lets the user add,
 * edit, delete and print them. The constructor loads the vendor list, then initForm sets the date
 * range and calls populateAPGrd. populateAPGrd fetches ledger entries, payment details and
 * payments for the range, clears the grid and refills it through FillGrd, filtered by the Unpaid,
 * Paid or All radio button. Date edits, radio clicks and drop-down closes all lead back into
 * populateAPGrd, and each grid row carries the ledger id in a hidden "Id" column that edit and
 * delete read. Closing the form saves the display-period setting and closes the main menu form.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using System.ComponentModel;
using System.Collections.Generic;
using System.Linq;
using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Input;
using System.Drawing.Printing;
using C1.C1Report;

namespace WindowsApplication_AP.Presentation_Layer
{
    public class frmAPEntries : C1RibbonForm
    {
        /// <summary>
        /// Business-layer controller through which every read, update and delete on this form goes.
        /// </summary>
        private APController apc;
        /// <summary>
        /// Set only when initForm computes the current-month range; the grid itself reads the date
        /// boxes, not these fields.
        /// </summary>
        private DateTime? fromDate;
        private DateTime? toDate;
        /// <summary>
        /// Set once in initForm; when true, the Add button is disabled.
        /// </summary>
        bool expired;
        /// <summary>
        /// Loaded once by InitData. FillGrd matches entries to it by id and getInfoFromAPLedgerGrid
        /// by name, so it must be loaded before the grid is filled.
        /// </summary>
        private List<MainVendor> vendors;
        /// <summary>
        /// Payment details for the current date range, sorted by payment id in populateAPGrd;
        /// FillGrd searches it to find the payment for each paid entry.
        /// </summary>
        private List<APPaymentDetails> apPaymentDetails;
        /// <summary>
        /// Payments whose ids fall between the lowest and highest payment id in apPaymentDetails,
        /// replaced on each reload.
        /// </summary>
        private List<APPayments> apPayments;

        private IContainer components;
        private C1Button btnUpdate;
        private C1Button btnDelete;
        private C1Button btnPrint;
        private C1Button btnClose;
        private C1.Win.C1FlexGrid.C1FlexGrid grdAPLedger;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private Label lblSelectTime;
        private C1CheckBox chkBoxRetainDisplay;
        private C1DateEdit dateFrom;
        private C1DateEdit dateTo;
        private Label lblTo;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel2;
        private RadioButton rbUnpaid;
        private Label lblSelectEntries;
        private RadioButton rbPaid;
        private RadioButton rbALL;
        private C1Button btnAdd;
        private C1Button btnListOptions;
        private Label label1;

        public frmAPEntries()
        {
            apc = new APController();
            fromDate = null;
            toDate = null;
            expired = false;
            vendors = null;
            apPaymentDetails = null;
            apPayments = null;
            components = null;

            // InitData must run before initForm, because initForm fills the grid and FillGrd looks
            // up vendor names in the vendors list.
            InitializeComponent();
            InitData();
            initForm();

        }

        public void initForm()
        {
            // ListBox selection lets several rows be selected at once, which btnDelete_Click
            // relies on when it walks Rows.Selected. This replaces the Row mode set in
            // InitializeComponent.
            grdAPLedger.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;

            APSetup apSetupObj = apc.populateAPSetup();

            grdAPLedger.AllowFiltering = true;

            // Only the years are compared, so any day within the expiration year still counts as
            // valid. Once expired, the message shows here and the Add button is disabled at the
            // end of this method.
            if (DateTime.Today.Year > APGlobalVariables.expirationDate.Value.Year)
            {
                expired = true;
                MessageBox.Show("Your Demostration data has been expired. Please check your system date.", "Access Denied!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            // Defaults that both branches below overwrite.
            dateFrom.Value = DateTime.Today;
            dateTo.Value = DateTime.Today;
             
            rbUnpaid.Checked = true;

            // With the retain option on, the range stored by saveRetainDisplayPeriod on the last
            // close is restored and the check box shows it; otherwise the check box keeps its
            // designer value.
            if (apSetupObj.retainDisplayedPeriod)
            {
                APSysInfo apSysInfoObj = apc.populateAPSysInfo();
                dateFrom.Value = apSysInfoObj.startDate;
                dateTo.Value = apSysInfoObj.endDate;
                chkBoxRetainDisplay.Checked = apSetupObj.retainDisplayedPeriod;
            }
            else
            {
                // Uses the current calendar month: for a 30-day month the range runs from day 1 to
                // day 30, and DaysInMonth also gives the right last day for February in leap
                // years.
                DateTime dt = System.DateTime.Today;
                fromDate = new DateTime(dt.Year, dt.Month, 1);
                toDate = new DateTime(dt.Year, dt.Month, DateTime.DaysInMonth(dt.Year, dt.Month));
                
                dateFrom.Value = fromDate.Value;
                dateTo.Value = toDate.Value;
            }

            // Must come after the date boxes are set, since populateAPGrd reads the boxes, not
            // fromDate and toDate.
            populateAPGrd();

            dateFrom.Focus();
            dateFrom.Select();

            if (expired)
            {
                btnAdd.Enabled = false;
            }
        }

        private void InitData()
        {
            vendors = apc.populateMainVendors();
        }

        /// <summary>
        /// Rebuilds the date from year, month and day only, dropping any time of day the box holds.
        /// The typing handlers check the box's Text first, so an empty date does not reach this
        /// method from there.
        /// </summary>
        private DateTime convertToDateTime(C1DateEdit date)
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
        /// Reloads the grid for the range in the date boxes. All fetches run first, then the grid
        /// is cleared, then the filtered list is written, so apPaymentDetails and apPayments are
        /// current when FillGrd searches them.
        /// </summary>
        public void populateAPGrd()
        {
            DateTime dtFrom;
            DateTime dtTo;

            long idFrom = 0;
            long idTo = 0;

            dtFrom = convertToDateTime(dateFrom);
            dtTo = convertToDateTime(dateTo);

            List<APLedger> apLedgerEntries = apc.populateAPLedger(dtFrom, dtTo);

            // Payment details are fetched for the same range and sorted by payment id, so the
            // first and last items give the smallest and largest id for the payments query below.
            apPaymentDetails = apc.PopulateAPPaymentDetails(dtFrom, dtTo);

            apPaymentDetails = apPaymentDetails.OrderBy(io => io.idAPPayments).ToList();

            /// store the range of ids for apPayments
            if (apPaymentDetails.Count > 0)
            {
                // For example, details with payment ids 7, 3 and 9 sort to 3, 7, 9, giving idFrom
                // 3 and idTo 9. With no details, both stay 0.
                idFrom = apPaymentDetails[0].idAPPayments;
                idTo = apPaymentDetails[apPaymentDetails.Count - 1].idAPPayments;
            }

            apPayments = apc.PopulateAPPayments(idFrom, idTo);

            // The grid is cleared before filtering, so when the chosen filter matches nothing the
            // grid is left with only its header row.
            deleteRowsFromGrid();

            // The radio buttons choose which entries are shown; the filter runs in memory on the
            // list already fetched, without another query.
            if (rbUnpaid.Checked)
            {
                List<APLedger> apLedgerUnpaid = apLedgerEntries.FindAll(delegate(APLedger i) { return i.paid == false; });
                if (apLedgerUnpaid.Count > 0)
                    FillGrd(apLedgerUnpaid);
            }
            else if (rbPaid.Checked)
            {
                List<APLedger> apLedgerPaid = apLedgerEntries.FindAll(delegate(APLedger i) { return i.paid == true; });
                if (apLedgerPaid.Count > 0)
                    FillGrd(apLedgerPaid);
            }
            else if (rbALL.Checked)
            {
                if (apLedgerEntries.Count > 0)
                    FillGrd(apLedgerEntries);
            }
        }

        /// <summary>
        /// Writes one grid row per entry, starting at row 1 below the header.
        /// </summary>
        private void FillGrd(List<APLedger> apLedgerEntries)
        {
            int i = 1;

            MainVendor vendorObj = null;

            grdAPLedger.Redraw = false;

            foreach (APLedger apLedgerEntry in apLedgerEntries)
            {
                // A row is added while the entry count is not below the row count. After
                // deleteRowsFromGrid leaves only the header, 3 entries grow the grid from 1 row to
                // 2, 3 and then 4, one row per entry.
                if (!(apLedgerEntries.Count < grdAPLedger.Rows.Count))
                    grdAPLedger.Rows.Add();

                // Entries with no matching vendor id show their own vendorItemDesc text in place
                // of a vendor name.
                vendorObj = vendors.Find(delegate(MainVendor k) { return k.id == apLedgerEntry.idVendor; });

                if (vendorObj != null)
                {
                    
                    grdAPLedger[i, "Vendor"] = vendorObj.vendorName;

                }
                else
                {
                    grdAPLedger[i, "Vendor"] = apLedgerEntry.vendorItemDesc;
                }

                grdAPLedger[i, "InvoiceNum"] = apLedgerEntry.invoiceNum;
                grdAPLedger[i, "InvoiceDate"] = apLedgerEntry.invoiceDate;
                grdAPLedger[i, "DueDate"] = apLedgerEntry.dueDate;
                // Amounts are written as "n2" strings (two decimals with group separators), which
                // getInfoFromAPLedgerGrid parses back into decimals.
                grdAPLedger[i, "OriginalAmount"] = apLedgerEntry.originalAmount.ToString("n2");
                grdAPLedger[i, "Balance"] = apLedgerEntry.balance.ToString("n2");
                grdAPLedger[i, "Reccurring"] = apLedgerEntry.reccurring;
                grdAPLedger[i, "Paid"] = apLedgerEntry.paid;
                grdAPLedger[i, "PostedToGL"] = apLedgerEntry.postedToGL;

                // Check date and number are filled only for paid entries whose payment detail and
                // payment both appear in the lists cached by populateAPGrd; otherwise those cells
                // stay empty.
                if (apLedgerEntry.paid)
                {
                    APPaymentDetails apPaymentDetail = apPaymentDetails.Find(delegate(APPaymentDetails io) { return io.idAPLedger == apLedgerEntry.id; });

                    if (apPaymentDetail != null)
                    {
                        APPayments apPayment = apPayments.Find(delegate(APPayments fo) { return fo.id == apPaymentDetail.idAPPayments; });

                        if (apPayment != null)
                        {
                            grdAPLedger[i, "CheckDate"] = apPayment.checkDate;
                            grdAPLedger[i, "CheckNumber"] = apPayment.checkNumber;
                        }
                    }
                }
                
                grdAPLedger[i, "DatePostedGL"] = apLedgerEntry.datePostedGL;

                // hidden cols
                grdAPLedger[i, "Id"] = apLedgerEntry.id;
                // The edit, delete and print paths read these hidden values back with long.Parse.
                grdAPLedger[i, "IdLedger"] = apLedgerEntry.idLedger;
                i++;

            }
            // Redraw is off for the loop and back on here, so the grid repaints once after all
            // rows are written.
            grdAPLedger.Redraw = true;

            grdAPLedger.Select(grdAPLedger.Row, grdAPLedger.Col);

        }

        /// <summary>
        /// Fills the grid the same way as FillGrd, except that for paid entries it asks the
        /// controller for each row's payment detail and payment, rather than searching the lists
        /// cached by populateAPGrd.
        /// </summary>
        private void fillGrd(List<APLedger> apLedgerEntries)
        {
            int i = 1;

            MainVendor vendorObj = null;

            grdAPLedger.Redraw = false;

            foreach (APLedger apLedgerEntry in apLedgerEntries)
            {
                if (!(apLedgerEntries.Count < grdAPLedger.Rows.Count))
                    grdAPLedger.Rows.Add();

                vendorObj = vendors.Find(delegate(MainVendor k) { return k.id == apLedgerEntry.idVendor; });

                if (vendorObj != null)
                {

                    grdAPLedger[i, "Vendor"] = vendorObj.vendorName;

                }
                else
                {
                    grdAPLedger[i, "Vendor"] = apLedgerEntry.vendorItemDesc;
                }

                grdAPLedger[i, "InvoiceNum"] = apLedgerEntry.invoiceNum;
                grdAPLedger[i, "InvoiceDate"] = apLedgerEntry.invoiceDate;
                grdAPLedger[i, "DueDate"] = apLedgerEntry.dueDate;
                grdAPLedger[i, "OriginalAmount"] = apLedgerEntry.originalAmount.ToString("n2");
                grdAPLedger[i, "Balance"] = apLedgerEntry.balance.ToString("n2");
                grdAPLedger[i, "Reccurring"] = apLedgerEntry.reccurring;
                grdAPLedger[i, "Paid"] = apLedgerEntry.paid;
                grdAPLedger[i, "PostedToGL"] = apLedgerEntry.postedToGL;

                if (apLedgerEntry.paid)
                {
                    APPaymentDetails apPaymentDetail = apc.populateSingleAPPaymentsDetailsByIdAPLedger(apLedgerEntry.id);

                    if (apPaymentDetail != null)
                    {
                        APPayments apPayment = apc.populateAPPayments(apPaymentDetail.idAPPayments);

                        if (apPayment != null)
                        {
                            grdAPLedger[i, "CheckDate"] = apPayment.checkDate;
                            grdAPLedger[i, "CheckNumber"] = apPayment.checkNumber;
                        }
                    }
                }

                grdAPLedger[i, "DatePostedGL"] = apLedgerEntry.datePostedGL;

                // hidden cols
                grdAPLedger[i, "Id"] = apLedgerEntry.id;
                grdAPLedger[i, "IdLedger"] = apLedgerEntry.idLedger;
                i++;

            }
            grdAPLedger.Redraw = true;

            grdAPLedger.Select(grdAPLedger.Row, grdAPLedger.Col);

        }
        
        private void dateFrom_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Sending Tab after a date is picked moves focus to the next control in tab order.
            SendKeys.Send("{TAB}");
        }

        private void dateFrom_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter moves focus to the other date box and reloads the grid. Marking the key
            // handled stops the control from processing it further.
            if (e.KeyChar == '\r')
            {
                dateTo.Focus();
                // The grid is reloaded only when both dates have text, since an empty date cannot
                // be converted.
                if (dateFrom.Text != string.Empty && dateTo.Text != string.Empty)
                {
                    populateAPGrd();
                }
                e.Handled = true;
            }

        }

        private void dateTo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // Same as dateFrom_KeyPress, with focus going back to the start date.
                dateFrom.Focus();
                if (dateFrom.Text != string.Empty && dateTo.Text != string.Empty)
                    populateAPGrd();
                e.Handled = true;
            }
        }

        private void dateTo_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            // Reloads the grid as soon as an end date is picked from the calendar.
            populateAPGrd();
        }

        /// <summary>
        /// Reads the current setup and sys-info records, changes only the retain flag and the
        /// dates, and writes both back. An empty date box leaves its stored date unchanged.
        /// formClosed calls this, so the range saved here is what initForm restores next time when
        /// the flag is on.
        /// </summary>
        private void saveRetainDisplayPeriod()
        {
            APSysInfo apSysInfoObj = apc.populateAPSysInfo();
            APSetup apSetupObj = apc.populateAPSetup();
            
            apSetupObj.retainDisplayedPeriod = chkBoxRetainDisplay.Checked;
            if (dateFrom.Text != string.Empty)
                apSysInfoObj.startDate = convertToDateTime(dateFrom);
            if (dateTo.Text != string.Empty)
                apSysInfoObj.endDate = convertToDateTime(dateTo);

            apc.UpdateAPSetup(apSetupObj);
            apc.updateAPSysInfo(apSysInfoObj);
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            // The open form is looked up by its Name, so only one add window can be open at a
            // time. Id 0 opens it for a new entry, while updateHandler passes an existing ledger
            // id.
            Form nFrm = Application.OpenForms["frmAddNewAPEntries"];

            if (nFrm == null)
            {
                frmAddNewAPEntries frmAddNewEntriesjObj = new frmAddNewAPEntries(0);
                frmAddNewEntriesjObj.VisualStyle = APGlobalVariables.visualStyle;

                frmAddNewEntriesjObj.Show();
            }
            else
            {
                MessageBox.Show("Add New Entries window is Currently running...", "Sorry!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void deleteRowsFromGrid()
        {
            // Row 0 is the header, so everything from row 1 on is removed.
            if (grdAPLedger.Rows.Count > 1)
                grdAPLedger.Rows.RemoveRange(1, grdAPLedger.Rows.Count - 1);
        }

        private void updateHandler()
        {
            // A count of 1 means only the header row is present. The row to edit is RowSel, and
            // its hidden Id cell gives the ledger id passed to the edit form.
            if (grdAPLedger.Rows.Count == 1)
            {
                MessageBox.Show("No selected entries...", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                int rowIndex = grdAPLedger.RowSel;

                long idAPLedger = long.Parse(grdAPLedger[rowIndex, "Id"].ToString());

                frmAddNewAPEntries frmAddNewEntriesjObj = new frmAddNewAPEntries(idAPLedger);
                frmAddNewEntriesjObj.VisualStyle = APGlobalVariables.visualStyle;

                frmAddNewEntriesjObj.Show();
            }
        }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            updateHandler();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void rbUnpaid_Click(object sender, EventArgs e)
        {
            populateAPGrd();
        }

        private void rbPaid_Click(object sender, EventArgs e)
        {
            populateAPGrd();
        }

        private void rbALL_Click(object sender, EventArgs e)
        {
            populateAPGrd();
        }
        
        /// <summary>
        /// Returns 1 when deletion is refused (after showing a message) and 0 after the controller
        /// deletes the entry; btnDelete_Click removes the grid row only on 0. The entry is reloaded
        /// from the controller, so the checks use stored values, not grid cells.
        /// </summary>
        private int DeleteEntries(long idAPLedger)
        {
            APLedger apLedgerObj = apc.populateAPLedger(idAPLedger);

            if (apLedgerObj.paid)
            {
                MessageBox.Show("Cannot delete the following entry \n\n" +
                    "Entry is marked as PAID. if you want to delete this entry,\n" +
                    "delete it from Check Processing first...", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return 1;

            }
            else if (apLedgerObj.postedToGL)
            {
                MessageBox.Show("Cannot delete the following entry \n\n" +
                    "Entry is already posted to General Ledger. if you want to delete this entry,\n" +
                    "delete it through General Ledger First...", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return 1;
            }
            else if (!apLedgerObj.paid) /// if not paid, check the balance and original Amount
            {
                // An unpaid entry whose balance differs from its original amount counts as partly
                // paid. With an original of 100 and a balance of 40, the difference of 60 refuses
                // deletion; a balance of 100 or 0 lets it proceed.
                if (apLedgerObj.balance != 0)
                {
                    if ((apLedgerObj.originalAmount - apLedgerObj.balance) != 0)
                    {
                        MessageBox.Show("Cannot delete the following entry. \n\n" +
                            "Entry is seems to be partially paid through apCheck Processing, " +
                            "you can't delete this entry,\n" +
                            "delete records through Check Processing First..", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return 1;
                    }
                }
            }

            apc.DeleteAPLedgerEntry(idAPLedger);

            return 0;
        }


        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (grdAPLedger.Rows.Count == 1)
                MessageBox.Show("There is no selected entries...", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error);
            else
            {
                DialogResult res = MessageBox.Show("Are you sure you want to delete these entries?", "Delete Confimation", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                
                if (res == DialogResult.Yes)
                {
                    // Each selected row is checked and deleted on its own, so some rows may be
                    // removed while refused ones stay in the grid.
                    foreach (C1.Win.C1FlexGrid.Row row in grdAPLedger.Rows.Selected)
                    {
                        int rowIndex = row.Index;
                        long idAPLedgerEntry = long.Parse(grdAPLedger[rowIndex, "Id"].ToString());

                        if (DeleteEntries(idAPLedgerEntry) == 0)
                            grdAPLedger.Rows.Remove(row);

                    }
                }
                // Reselects the current cell after rows were removed.
                grdAPLedger.Select(grdAPLedger.Row, grdAPLedger.Col);
            }
        }

        private void grdAPLedger_DoubleClick(object sender, EventArgs e)
        {
            updateHandler();
        }

        private void formClosed()
        {
            // The period is saved before the main menu form is closed.
            saveRetainDisplayPeriod();

            Form nFrm = Application.OpenForms["frmMainMenu"];
            if (nFrm != null)
                nFrm.Close();
        }

        /// <summary>
        /// Runs for the Close button and for any other way the form closes.
        /// </summary>
        private void frmAPEntries_FormClosing(object sender, FormClosingEventArgs e)
        {
            formClosed();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Builds APLedger objects from grid rows 1 onward, so the result reflects the current
        /// filter and any rows already removed by delete. The vendor id is found by matching the
        /// displayed vendor name, and is set to an empty string when no vendor has that name.
        /// </summary>
        private List<APLedger> getInfoFromAPLedgerGrid()
        {
            APLedger apLedger = null;
            List<APLedger> apLedgerEntries = new List<APLedger>();
 
            for (int i = 1; i < grdAPLedger.Rows.Count; i++)
            {
                apLedger = new APLedger();

                apLedger.vendorName = grdAPLedger[i, "Vendor"].ToString();

                MainVendor vendor = vendors.Find(delegate(MainVendor j) { return j.vendorName == apLedger.vendorName; });

                if (vendor != null)
                    apLedger.vendorId = vendor.vendorID;
                else
                    apLedger.vendorId = "";

                apLedger.invoiceDate =Convert.ToDateTime(grdAPLedger[i, "InvoiceDate"]);
                apLedger.dueDate = Convert.ToDateTime(grdAPLedger[i, "DueDate"]);
                apLedger.invoiceNum = grdAPLedger[i, "InvoiceNum"].ToString();
                // decimal.Parse with its default styles accepts group separators, so "1,234.50"
                // written by FillGrd reads back as 1234.50 under the same culture.
                apLedger.originalAmount = decimal.Parse(grdAPLedger[i, "OriginalAmount"].ToString());
                apLedger.balance = decimal.Parse(grdAPLedger[i, "Balance"].ToString());

                // The paid flag is set only when the cell holds a value; an empty cell leaves the
                // APLedger default.
                if (grdAPLedger[i, "Paid"] != null)
                {
                    bool paid = (bool)grdAPLedger[i, "Paid"];

                    if (paid)
                        apLedger.paid = true;
                    else
                        apLedger.paid = false;
                }

                apLedger.idLedger = long.Parse(grdAPLedger[i, "IdLedger"].ToString());
                apLedger.id = long.Parse(grdAPLedger[i, "Id"].ToString());

                apLedgerEntries.Add(apLedger);
            }


            return apLedgerEntries;

        }

        /// <summary>
        /// Builds the payables listing report object from the rows currently in the grid.
        /// </summary>
        private void printHandler()
        {
            List<PayableListingRpt> payableListingRptObjs = new List<PayableListingRpt>();
            
            List<APLedger> apLedgerEntries = getInfoFromAPLedgerGrid();

            rptPayablesListing objRpt = new rptPayablesListing(apLedgerEntries);
            
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
             // A count of 1 means only the header row is present.
             if (grdAPLedger.Rows.Count == 1)
             {
                 MessageBox.Show("There is no avail. or selected entries", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
             }
             else
                 printHandler();


        }

        /// <summary>
        /// Opens a new list-options form on each click; the button is hidden in
        /// InitializeComponent.
        /// </summary>
        private void btnListOptions_Click(object sender, EventArgs e)
        {
            frmAPListOptions frmAPListOptionsObj = new frmAPListOptions();
            frmAPListOptionsObj.VisualStyle = APGlobalVariables.visualStyle;

            frmAPListOptionsObj.Show();
        }

        /// <summary>
        /// Releases the component container when disposing, then lets the base form dispose.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Lays out the controls and wires their events. The grid starts with one row (the header)
        /// and takes its column layout, including the named columns FillGrd writes, from the form's
        /// resources. Editing is off, so cells change only through code.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(frmAPEntries));
            btnUpdate = new C1Button();
            btnDelete = new C1Button();
            btnPrint = new C1Button();
            btnClose = new C1Button();
            grdAPLedger = new C1.Win.C1FlexGrid.C1FlexGrid();
            c1InputPanel1 = new C1.Win.C1InputPanel.C1InputPanel();
            lblSelectTime = new Label();
            chkBoxRetainDisplay = new C1CheckBox();
            dateFrom = new C1DateEdit();
            dateTo = new C1DateEdit();
            lblTo = new Label();
            c1InputPanel2 = new C1.Win.C1InputPanel.C1InputPanel();
            rbUnpaid = new RadioButton();
            lblSelectEntries = new Label();
            rbPaid = new RadioButton();
            rbALL = new RadioButton();
            btnAdd = new C1Button();
            btnListOptions = new C1Button();
            label1 = new Label();
            ((ISupportInitialize)grdAPLedger).BeginInit();
            ((ISupportInitialize)c1InputPanel1).BeginInit();
            ((ISupportInitialize)dateFrom).BeginInit();
            ((ISupportInitialize)dateTo).BeginInit();
            ((ISupportInitialize)c1InputPanel2).BeginInit();
            SuspendLayout();
            // 
            // btnUpdate
            // 
            btnUpdate.BackColor = Color.Transparent;
            btnUpdate.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            btnUpdate.Location = new Point(1097, 86);
            btnUpdate.Name = nameof(btnUpdate);
            btnUpdate.Size = new Size(110, 35);
            btnUpdate.TabIndex = 5;
            btnUpdate.UseVisualStyleBackColor = true;
            btnUpdate.Click += new EventHandler(btnUpdate_Click);
            // 
            // btnDelete
            // 
            btnDelete.BackColor = Color.Transparent;
            btnDelete.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            btnDelete.Location = new Point(1097, 129);
            btnDelete.Name = nameof(btnDelete);
            btnDelete.Size = new Size(110, 35);
            btnDelete.TabIndex = 6;
            btnDelete.UseVisualStyleBackColor = true;
            btnDelete.Click += new EventHandler(btnDelete_Click);
            // 
            // btnPrint
            // 
            btnPrint.BackColor = Color.Transparent;
            btnPrint.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            btnPrint.Location = new Point(1097, 172);
            btnPrint.Name = nameof(btnPrint);
            btnPrint.Size = new Size(110, 35);
            btnPrint.TabIndex = 7;
            btnPrint.UseVisualStyleBackColor = true;
            btnPrint.Click += new EventHandler(btnPrint_Click);
            // 
            // btnClose
            // 
            btnClose.BackColor = Color.Transparent;
            btnClose.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            btnClose.Location = new Point(1097, 217);
            btnClose.Name = nameof(btnClose);
            btnClose.Size = new Size(110, 35);
            btnClose.TabIndex = 8;
            btnClose.UseVisualStyleBackColor = true;
            btnClose.Click += new EventHandler(btnClose_Click);
            // 
            // grdAPLedger
            // 
            grdAPLedger.AllowDelete = true;
            grdAPLedger.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
            grdAPLedger.AllowEditing = false;
            grdAPLedger.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
            grdAPLedger.AutoGenerateColumns = false;
            grdAPLedger.ColumnInfo = resources.GetString("grdAPLedger.ColumnInfo");
            grdAPLedger.ExtendLastCol = true;
            grdAPLedger.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
            grdAPLedger.Font = new Font(DefaultFont.FontFamily, 9F);
            grdAPLedger.Location = new Point(13, 43);
            grdAPLedger.Name = nameof(grdAPLedger);
            grdAPLedger.Rows.Count = 1;
            grdAPLedger.Rows.DefaultSize = 20;
            grdAPLedger.ScrollBars = ScrollBars.Vertical;
            grdAPLedger.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
            grdAPLedger.ShowCursor = true;
            grdAPLedger.Size = new Size(1064, 393);
            grdAPLedger.StyleInfo = resources.GetString("grdAPLedger.StyleInfo");
            grdAPLedger.TabIndex = 9;
            grdAPLedger.DoubleClick += new EventHandler(grdAPLedger_DoubleClick);
            // 
            // c1InputPanel1
            // 
            c1InputPanel1.BorderColor = Color.Gainsboro;
            c1InputPanel1.BorderThickness = 1;
            c1InputPanel1.Font = new Font(DefaultFont.FontFamily, 9F);
            c1InputPanel1.Location = new Point(13, 442);
            c1InputPanel1.Name = nameof(c1InputPanel1);
            c1InputPanel1.Size = new Size(636, 95);
            c1InputPanel1.TabIndex = 10;
            // 
            // lblSelectTime
            // 
            lblSelectTime.BackColor = Color.Transparent;
            lblSelectTime.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblSelectTime.Location = new Point(41, 461);
            lblSelectTime.Name = nameof(lblSelectTime);
            lblSelectTime.Size = new Size(292, 15);
            lblSelectTime.TabIndex = 22;
            // 
            // chkBoxRetainDisplay
            // 
            chkBoxRetainDisplay.BackColor = Color.Transparent;
            chkBoxRetainDisplay.BorderStyle = BorderStyle.None;
            chkBoxRetainDisplay.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            chkBoxRetainDisplay.ForeColor = Color.Black;
            chkBoxRetainDisplay.Location = new Point(44, 489);
            chkBoxRetainDisplay.Name = nameof(chkBoxRetainDisplay);
            chkBoxRetainDisplay.Padding = new Padding(1);
            chkBoxRetainDisplay.Size = new Size(591, 31);
            chkBoxRetainDisplay.TabIndex = 25;
            chkBoxRetainDisplay.UseVisualStyleBackColor = true;
            chkBoxRetainDisplay.Value = null;
            chkBoxRetainDisplay.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // dateFrom
            // 
            dateFrom.AutoSize = false;
            dateFrom.BackColor = Color.White;
            dateFrom.BorderStyle = BorderStyle.FixedSingle;
            dateFrom.Calendar.Font = new Font(DefaultFont.FontFamily, 8F);
            dateFrom.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            dateFrom.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            dateFrom.DisplayFormat.EmptyAsNull = true;
            dateFrom.DisplayFormat.FormatType = FormatTypeEnum.ShortDate;
            dateFrom.DisplayFormat.Inherit = FormatInfoInheritFlags.CustomFormat | FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            dateFrom.EditFormat.EmptyAsNull = true;
            dateFrom.EditFormat.FormatType = FormatTypeEnum.ShortDate;
            dateFrom.EditFormat.Inherit = FormatInfoInheritFlags.CustomFormat | FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            dateFrom.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            dateFrom.FormatType = FormatTypeEnum.ShortDate;
            dateFrom.Location = new Point(324, 459);
            dateFrom.Name = nameof(dateFrom);
            dateFrom.Size = new Size(124, 20);
            dateFrom.TabIndex = 26;
            dateFrom.Tag = null;
            dateFrom.Value = new DateTime(2013, 12, 31, 15, 21, 7, 0);
            dateFrom.VisibleButtons = DropDownControlButtonFlags.DropDown;
            dateFrom.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            dateFrom.DropDownClosed += new DropDownClosedEventHandler(dateFrom_DropDownClosed);
            dateFrom.KeyPress += new KeyPressEventHandler(dateFrom_KeyPress);
            // 
            // dateTo
            // 
            dateTo.AutoSize = false;
            dateTo.BackColor = Color.White;
            dateTo.BorderStyle = BorderStyle.FixedSingle;
            dateTo.Calendar.Font = new Font(DefaultFont.FontFamily, 8F);
            dateTo.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            dateTo.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            dateTo.DisplayFormat.EmptyAsNull = true;
            dateTo.DisplayFormat.FormatType = FormatTypeEnum.ShortDate;
            dateTo.DisplayFormat.Inherit = FormatInfoInheritFlags.CustomFormat | FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            dateTo.EditFormat.EmptyAsNull = true;
            dateTo.EditFormat.FormatType = FormatTypeEnum.ShortDate;
            dateTo.EditFormat.Inherit = FormatInfoInheritFlags.CustomFormat | FormatInfoInheritFlags.NullText | FormatInfoInheritFlags.TrimStart | FormatInfoInheritFlags.TrimEnd;
            dateTo.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            dateTo.FormatType = FormatTypeEnum.ShortDate;
            dateTo.Location = new Point(485, 459);
            dateTo.Name = nameof(dateTo);
            dateTo.ParseInfo.Inherit = ParseInfoInheritFlags.CaseSensitive | ParseInfoInheritFlags.FormatType | ParseInfoInheritFlags.CustomFormat | ParseInfoInheritFlags.NullText | ParseInfoInheritFlags.ErrorMessage | ParseInfoInheritFlags.TrimStart | ParseInfoInheritFlags.TrimEnd;
            dateTo.Size = new Size(124, 20);
            dateTo.TabIndex = 27;
            dateTo.Tag = null;
            dateTo.Value = new DateTime(2013, 12, 31, 15, 21, 7, 0);
            dateTo.VisibleButtons = DropDownControlButtonFlags.DropDown;
            dateTo.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            dateTo.DropDownClosed += new DropDownClosedEventHandler(dateTo_DropDownClosed);
            dateTo.KeyPress += new KeyPressEventHandler(dateTo_KeyPress);
            // 
            // lblTo
            // 
            lblTo.AutoSize = true;
            lblTo.BackColor = Color.Transparent;
            lblTo.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblTo.Location = new Point(454, 445);
            lblTo.Name = nameof(lblTo);
            lblTo.Size = new Size(23, 15);
            lblTo.TabIndex = 28;
            // 
            // c1InputPanel2
            // 
            c1InputPanel2.BorderColor = Color.Gainsboro;
            c1InputPanel2.BorderThickness = 1;
            c1InputPanel2.Font = new Font(DefaultFont.FontFamily, 9F);
            c1InputPanel2.Location = new Point(1097, 276);
            c1InputPanel2.Name = nameof(c1InputPanel2);
            c1InputPanel2.Size = new Size(112, 97);
            c1InputPanel2.TabIndex = 29;
            // 
            // rbUnpaid
            // 
            rbUnpaid.AutoSize = true;
            rbUnpaid.BackColor = Color.Transparent;
            rbUnpaid.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            rbUnpaid.Location = new Point(1127, 306);
            rbUnpaid.Name = nameof(rbUnpaid);
            rbUnpaid.Size = new Size(65, 19);
            rbUnpaid.TabIndex = 30;
            rbUnpaid.TabStop = true;
            rbUnpaid.UseVisualStyleBackColor = true;
            rbUnpaid.Click += new EventHandler(rbUnpaid_Click);
            // 
            // lblSelectEntries
            // 
            lblSelectEntries.BackColor = Color.Transparent;
            lblSelectEntries.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            lblSelectEntries.Location = new Point(1118, 280);
            lblSelectEntries.Name = nameof(lblSelectEntries);
            lblSelectEntries.Size = new Size(85, 15);
            lblSelectEntries.TabIndex = 31;
            // 
            // rbPaid
            // 
            rbPaid.AutoSize = true;
            rbPaid.BackColor = Color.Transparent;
            rbPaid.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            rbPaid.Location = new Point(1127, 326);
            rbPaid.Name = nameof(rbPaid);
            rbPaid.Size = new Size(50, 19);
            rbPaid.TabIndex = 32;
            rbPaid.TabStop = true;
            rbPaid.UseVisualStyleBackColor = true;
            rbPaid.Click += new EventHandler(rbPaid_Click);
            // 
            // rbALL
            // 
            rbALL.AutoSize = true;
            rbALL.BackColor = Color.Transparent;
            rbALL.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            rbALL.Location = new Point(1127, 347);
            rbALL.Name = nameof(rbALL);
            rbALL.Size = new Size(46, 19);
            rbALL.TabIndex = 33;
            rbALL.TabStop = true;
            rbALL.UseVisualStyleBackColor = false;
            rbALL.Click += new EventHandler(rbALL_Click);
            // 
            // btnAdd
            // 
            btnAdd.BackColor = Color.Transparent;
            btnAdd.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            btnAdd.Location = new Point(1097, 44);
            btnAdd.Name = nameof(btnAdd);
            btnAdd.Size = new Size(110, 35);
            btnAdd.TabIndex = 34;
            btnAdd.UseVisualStyleBackColor = true;
            btnAdd.Click += new EventHandler(btnAdd_Click);
            // 
            // btnListOptions
            // 
            btnListOptions.BackColor = Color.Transparent;
            btnListOptions.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            btnListOptions.Location = new Point(1097, 400);
            btnListOptions.Name = nameof(btnListOptions);
            btnListOptions.Size = new Size(110, 35);
            btnListOptions.TabIndex = 35;
            btnListOptions.UseVisualStyleBackColor = true;
            btnListOptions.Visible = false;
            btnListOptions.Click += new EventHandler(btnListOptions_Click);
            // 
            // label1
            // 
            label1.BackColor = Color.Transparent;
            label1.Font = new Font(DefaultFont.FontFamily, 9F, FontStyle.Bold, GraphicsUnit.Point, 0);
            label1.Location = new Point(12, 24);
            label1.Name = nameof(label1);
            label1.Size = new Size(981, 15);
            label1.TabIndex = 36;
            // 
            // frmAPEntries
            // 
            AutoScaleMode = AutoScaleMode.None;
            ClientSize = new Size(1266, 593);
            Controls.Add(label1);
            Controls.Add(btnListOptions);
            Controls.Add(btnAdd);
            Controls.Add(rbALL);
            Controls.Add(rbPaid);
            Controls.Add(lblSelectEntries);
            Controls.Add(rbUnpaid);
            Controls.Add(c1InputPanel2);
            Controls.Add(lblTo);
            Controls.Add(dateTo);
            Controls.Add(dateFrom);
            Controls.Add(chkBoxRetainDisplay);
            Controls.Add(lblSelectTime);
            Controls.Add(c1InputPanel1);
            Controls.Add(grdAPLedger);
            Controls.Add(btnClose);
            Controls.Add(btnPrint);
            Controls.Add(btnDelete);
            Controls.Add(btnUpdate);
            FormBorderStyle = FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = nameof(frmAPEntries);
            ShowIcon = false;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterScreen;
            FormClosing += new FormClosingEventHandler(frmAPEntries_FormClosing);
            ((ISupportInitialize)grdAPLedger).EndInit();
            ((ISupportInitialize)c1InputPanel1).EndInit();
            ((ISupportInitialize)dateFrom).EndInit();
            ((ISupportInitialize)dateTo).EndInit();
            ((ISupportInitialize)c1InputPanel2).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
