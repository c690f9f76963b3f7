/*
 * Runs a ribbon form that either creates a new accounts payable entry or shows an existing one for
 * update, depending on the ledger id passed to the constructor. The constructor loads setup data,
 * existing invoice numbers and group chart data, then branches to an add path that blanks the
 * fields or to an update path that loads the ledger and its detail lines into the header fields
 * and the grid. The two paths share the vendors, coas and depts lists, so setCombos must run
 * before anything that searches them. The update path leaves the OK button disabled when the entry
 * is paid, posted to the general ledger or partly paid. The vendor combos are bound to vendor
 * lists and their drop-downs are sized by measuring each item's text.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlServerCe;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1List;
using C1.Win.C1FlexGrid.Util;
using WindowsApplication_AP.Business_Layer;
namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewAPEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region declarations
        /// <summary>
        /// Single controller instance through which every data load on this form is made.
        /// </summary>
        APController apc = new APController();
        /// <summary>
        /// Reassigned by both vendor combo setups, so after setCombos it holds the list sorted by
        /// vendor name; InitUpdateForm searches it by id, so the sort order does not matter there.
        /// </summary>
        List<MainVendor> vendors = null;
        List<ChartOfAccounts> coas = null;
        List<ChartOfAccounts> coasAcctName = null;
        List<MainDepartments> depts = null;
        APSetup apSetup = null;
        List<GroupChartOfAccounts> gcoas = null;
        /// <summary>
        /// Loaded once in initData with the invoice numbers already present in the AP ledger.
        /// </summary>
        public List<String> invoiceNumbers = new List<String>();
        private System.Windows.Forms.ToolTip ToolTip1 = new System.Windows.Forms.ToolTip();
        /// <summary>
        /// Holds the invoice number the entry had when it was loaded for update; it stays empty in
        /// add mode.
        /// </summary>
        private string invoiceNumberForUpdate = string.Empty;
        /// <summary>
        /// Set only by setIdJournal and stays 0 when no matching journal is found.
        /// </summary>
        private long idJournal = 0;
        /// <summary>
        /// Zero selects add mode; any other value is the ledger id loaded for update.
        /// </summary>
        private long apLedgerId = 0;

        bool keyPressEnter = false;
        private string selectedValue = "";

        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private System.Windows.Forms.Label lblItemDescription;
        private System.Windows.Forms.Label lblRecurringPayable;
        private System.Windows.Forms.Label lblDueDate;
        private System.Windows.Forms.Label lblInvoiceDate;
        private System.Windows.Forms.Label lblInvoiceNo;
        private System.Windows.Forms.Label lblIdName;
        private C1.Win.C1List.C1Combo cmbVendorCode;
        private C1.Win.C1List.C1Combo cmbVendorName;
        private C1.Win.C1Input.C1TextBox txtInvoiceNumber;
        private C1.Win.C1Input.C1DateEdit invoiceDueDate;
        private C1.Win.C1Input.C1DateEdit invoiceDate;
        private C1.Win.C1Input.C1CheckBox chkBoxRecurring;
        private C1.Win.C1Input.C1TextBox txtItemDescription;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel2;
        private C1.Win.C1Input.C1Button btnOk;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1FlexGrid.C1FlexGrid grd;
        private System.Windows.Forms.Label lblDebit;
        private C1.Win.C1Input.C1Button btnDebitDelete;
        private C1.Win.C1Input.C1TextBox txtAddress;
        private System.Windows.Forms.Label label1;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel3;
        private System.Windows.Forms.Label lblVendorId;
        private System.Windows.Forms.Label lblAmount;
        private System.Windows.Forms.Label lblTotalAmount;
        private C1.Win.C1Input.C1TextBox txtTotalAmount;
        private C1.Win.C1List.C1Combo cmbAccounts;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1List.C1Combo cmbDescription;
        private System.Windows.Forms.Label lblReferenceNo;
        private System.Windows.Forms.Label lblOrderedBy;
        private C1.Win.C1Input.C1TextBox txtReferenceNo;
        private C1.Win.C1Input.C1TextBox txtOrderedBy;
        private System.Windows.Forms.Label lblLastEntryVendor;
        private System.Windows.Forms.Label lblLastEntryTotal;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink1;
        private C1.Win.C1Command.C1Command deleteRowFromDebit;
        private C1.Win.C1Command.C1CommandHolder c1CommandHolder1;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink2;
        private C1.Win.C1Command.C1Command deleteRowFromCredit;
        private System.Windows.Forms.Label lblChangeVendorInformation;
        private System.Windows.Forms.Label lblDebitDeleteInfo;

        #endregion declarations
        #region constructors
        /// <summary>
        /// Builds only the controls; no data, combos or grid editors are set up on this path.
        /// </summary>
        public frmAddNewAPEntries()
        {
            //
            // The InitializeComponent() call is required for Windows Forms designer support.
            //
            InitializeComponent();
        }
        /// <summary>
        /// initData must run before the add or update branch, because initAddForm reads apSetup and
        /// both branches rely on the lists it loads.
        /// </summary>
        public frmAddNewAPEntries(long apLedgerID)
        {
            //
            // The InitializeComponent() call is required for Windows Forms designer support.
            //
            InitializeComponent();
            ToolTip1.InitialDelay = 5;
            initStyles();
            initData();
            apLedgerId = apLedgerID;

            if (apLedgerId == 0)
                initAddForm();
            else
                InitUpdateForm(apLedgerId);

        }
        #endregion constructors
        #region init
        private void initStyles()
        {
            setStylesCellEnter(grd);
            setStylesCellLeave(grd);
        }
        /// <summary>
        /// The vendor code combo is bound before the vendor name combo because initCmbVendorName
        /// measures text from cmbVendorCode's items.
        /// </summary>
        public void setCombos()
        {
            initCmbVendorCode();
            initCmbVendorName();
            initCmbAccounts();
            initCmbDescriptions();
            initCmbDept();
        }
        /// <summary>
        /// Must follow setCombos so the combos are already bound when the grid uses them as in-cell
        /// editors for these three columns.
        /// </summary>
        public void setCombosInGrid()
        {
            grd.Cols["Accounts"].Editor = cmbAccounts;
            grd.Cols["Description"].Editor = cmbDescription;
            grd.Cols["Department"].Editor = cmbDept;
        }

        /// <summary>
        /// Matches the trimmed journalID against "AP" exactly, so the comparison is case-sensitive;
        /// if nothing matches, idJournal keeps its previous value.
        /// </summary>
        public void setIdJournal()
        {
            List<Journal> journalList = apc.populateJournal();
            Journal j = journalList.Find(x => x.journalID.Trim().Equals("AP"));
            if (j != null)
                idJournal = j.id;
        }

        /// <summary>
        /// Loads setup, existing invoice numbers and group chart data once per form instance;
        /// nothing here depends on add or update mode.
        /// </summary>
        private void initData()
        {
            apSetup = apc.populateAPSetup();

            invoiceNumbers = apc.PopulateAPLedgerInvoiceNumbers();
            gcoas = apc.PopulateGroupChartOfAccounts();

        }
        /// <summary>
        /// Resets the header fields and leaves the grid with one empty data row; the last-entry
        /// labels and the address box's visibility are not touched.
        /// </summary>
        private void clearAddForm()
        {
            cmbVendorCode.Text = string.Empty;
            cmbVendorName.Text = string.Empty;
            txtInvoiceNumber.Text = string.Empty;
            txtAddress.Text = string.Empty;
            invoiceDate.Value = DBNull.Value;
            invoiceDueDate.Value = DBNull.Value;
            chkBoxRecurring.Checked = false;
            txtItemDescription.Text = string.Empty;
            txtTotalAmount.Text = string.Empty;
            txtReferenceNo.Text = string.Empty;
            txtOrderedBy.Text = string.Empty;
            chkBoxRecurring.Checked = false;
            deleteRowsFromGrid();
            addRows(1);

        }

        /// <summary>
        /// The cell enter and leave handlers are detached while rows are removed so they do not
        /// fire as the current cell moves, and they are reattached afterwards.
        /// </summary>
        private void deleteRowsFromGrid()
        {
            grd.EnterCell -= new EventHandler(gridCellColorBackground_EnterCell);
            grd.LeaveCell -= new EventHandler(gridCellColorBackground_LeaveCell);

            // Row 0 is kept and every row after it is removed; with 5 rows, RemoveRange(1, 4)
            // leaves only row 0.
            if (grd.Rows.Count > 1)
                grd.Rows.RemoveRange(1, grd.Rows.Count - 1);

            grd.EnterCell += new EventHandler(gridCellColorBackground_EnterCell);
            grd.LeaveCell += new EventHandler(gridCellColorBackground_LeaveCell);
        }
        private void addRows(int count)
        {

            grd.Rows.Add(count);
        }

        /// <summary>
        /// Blanks every entry field, hides the address box and fills the last-entry labels before
        /// the combos are bound.
        /// </summary>
        private void initAddForm()
        {


            cmbVendorCode.Text = string.Empty;
            cmbVendorName.Text = string.Empty;
            txtAddress.Visible = false;
            txtInvoiceNumber.Text = string.Empty;
            invoiceDate.Value = DBNull.Value;
            invoiceDueDate.Value = DBNull.Value;
            chkBoxRecurring.Checked = false;
            txtItemDescription.Text = string.Empty;
            txtReferenceNo.Text = string.Empty;
            txtOrderedBy.Text = string.Empty;
            chkBoxRecurring.Checked = false;
            //reset last entry labels
            lblLastEntryVendor.Text = string.Empty;
            lblLastEntryTotal.Text = string.Empty;

            txtTotalAmount.Text = string.Empty;

            //date settings
            if (apSetup.useCurrentDateForInvoiceDate)
            {
                invoiceDate.Value = DateTime.Today.ToShortDateString();
                invoiceDueDate.Value = DateTime.Today.ToShortDateString();
            }
            APSysInfo apSysInfo = apc.populateAPSysInfo();
            lblLastEntryVendor.Text = apSysInfo.vendorName;
            // The "C" format shows the last amount as currency in the current culture.
            lblLastEntryTotal.Text = apSysInfo.lastAmountPaid.ToString("C");
            setCombos();
            setCombosInGrid();

            //init focus for convenience
            cmbVendorCode.Select();

        }
        /// <summary>
        /// Writes each detail line into grid rows starting at row 1; the first detail reuses the
        /// existing row 1 and each later one adds a row, so 3 details fill rows 1 to 3 with two
        /// rows added.
        /// </summary>
        private void FillGrd(List<APLedgerDetails> apLedgerDetails)
        {
            ChartOfAccounts coa = null;
            MainDepartments d = null;
            int row = 1;
            foreach (APLedgerDetails apLedgerDetail in apLedgerDetails)
            {
                // coas must be filled before this runs. The chart row's own id is what is stored
                // in the grid.
                coa = coas.Find(x => x.id == apLedgerDetail.idChartOfAccounts);
                if (row > 1)
                    grd.Rows.Add();
                // The account number and name shown come from the chart entry, not from the detail
                // line itself.
                grd[row, "Accounts"] = coa.accountNumber.ToString();
                grd[row, "Description"] = coa.accountName;

                grd[row, "Amount"] = apLedgerDetail.amount;

                // The department cells are filled only when departments are loaded and one matches
                // the detail's idDept; otherwise they stay blank.
                if (depts.Count != 0)
                {
                    d = depts.Find(x => x.id == apLedgerDetail.idDept);
                    if (d != null)
                    {
                        grd[row, "Department"] = d.departmentID;
                        grd[row, "idDept"] = d.id;
                    }

                }
                // Hidden id columns keep the chart and detail-line ids so saved rows can be tied
                // back to their records.
                grd[row, "ChartOfAccountsID"] = coa.id;
                grd[row, "idAPLedgerDetail"] = apLedgerDetail.id;
                row++;

            }
        }
        /// <summary>
        /// Loads the ledger by id and shows it; the fields are filled even when the entry is
        /// read-only, and only the OK button is disabled.
        /// </summary>
        private void InitUpdateForm(long idApLedger)
        {
            setCombos();
            setCombosInGrid();

            this.Text = "Update Accounts Payable Entries";

            MainVendor v = null;
            APLedger apLedger = apc.populateAPLedger(idApLedger);
            // The details are fetched with apLedger.id only when the ledger exists, so a missing
            // ledger is skipped by the null check below.
            List<APLedgerDetails> apLedgerDetails = apLedger != null ? apc.populateApLedgerDetails(apLedger.id) : null;
            APSysInfo apSysInfo = apc.populateAPSysInfo();
            if (apLedger != null)
            {
                // The checks run in this order, so a paid entry is reported as paid even if it is
                // also posted.
                if (apLedger.paid == true)
                {
                    this.Text = "Read Only - Accounts Payable Entry has already been paid";
                    MessageBox.Show("Accounts Payable Entry has already been paid.", "Can Not Update",
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    btnOk.Enabled = false;
                }
                else if (apLedger.postedToGL == true)
                {
                    this.Text = "Read Only - Accounts Payable Entry has already been paid";
                    MessageBox.Show(@"Accounts Payable Entry has already been posted to General Ledger.
                    Updates can not be made at this time.", "Can Not Update", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    btnOk.Enabled = false;
                }
                else
                {
                    // A difference between original amount and balance counts as a partial
                    // payment; original 500 with balance 500 gives 0 and stays editable, while
                    // balance 200 gives 300 and makes the form read-only.
                    if (apLedger.originalAmount - apLedger.balance != 0)
                    {
                        this.Text = "Read Only - Accounts Payable Entry has been partially paid";
                        MessageBox.Show(@"Accounts Payable Entry has already been partially paid. A partial payment in the amount of " +
                        apLedger.balance.ToString("c") + " should not be deleted.",
                        "Can Not Update", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        btnOk.Enabled = false;
                    }
                }



                string accountNumber = string.Empty;
                // A vendor id of 0 means no vendor record is linked, so the free-text vendor
                // description is shown in the name combo instead.
                if (apLedger.idVendor != 0)
                {
                    v = vendors.Find(x => x.id == apLedger.idVendor);
                    if (v != null)
                    {
                        cmbVendorCode.Text = v.vendorID;
                        cmbVendorName.Text = v.vendorName;
                        // The address box is shown and filled only when the vendor has linked
                        // address info.
                        if (v.idAddressInfo != 0)
                        {
                            txtAddress.Visible = true;
                            vendorAddressDisplay(v.idAddressInfo);
                        }
                        accountNumber = v.accountNumber;
                    }
                }
                else
                {
                    cmbVendorCode.Text = string.Empty;
                    cmbVendorName.Text = apLedger.vendorItemDesc;
                }

                txtInvoiceNumber.Text = apLedger.invoiceNum;
                invoiceDate.Value = apLedger.invoiceDate;
                invoiceDueDate.Value = apLedger.dueDate;
                chkBoxRecurring.Checked = apLedger.reccurring;
                txtItemDescription.Text = apLedger.itemDescription;
                // The reference number box receives the vendor's account number, which stays empty
                // when no vendor is matched.
                txtReferenceNo.Text = accountNumber;
                txtOrderedBy.Text = apLedger.orderedBy;


                lblLastEntryVendor.Text = apSysInfo.vendorName;
                lblLastEntryTotal.Text = apSysInfo.lastAmountPaid.ToString("C");
                // Captured after the field is filled, so it equals the invoice number as loaded.
                invoiceNumberForUpdate = txtInvoiceNumber.Text;

                FillGrd(apLedgerDetails);
                addTotalAmount();

            }


        }
        #endregion init
        #region helpers
        /// <summary>
        /// Removes only the first department whose upper-cased ID contains "SPECIAL CASE", changing
        /// the passed list in place and returning that same list.
        /// </summary>
        private List<MainDepartments> deptSpecialCase(List<MainDepartments> d)
        {
            int index = d.FindIndex(x => x.departmentID.ToUpper().Contains("SPECIAL CASE"));
            if (index != -1)
                d.RemoveAt(index);
            return d;
        }
        /// <summary>
        /// Returns the widest measured pixel width of the column's text across all items, never
        /// less than 20; widths of 45, 80 and 60 return 80, and an empty list returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1Combo cmb, string colName)
        {
            string text = string.Empty;
            int retVal = 20;
            int tempWidth = 0;

            for (int x = 0; x < cmb.ListCount; x++)
            {
                text = cmb.GetItemText(x, colName);
                tempWidth = TextRenderer.MeasureText(text, cmb.Font).Width;
                if (tempWidth > retVal)
                {
                    retVal = tempWidth;
                }
            }
            return retVal;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1 plus the vertical scrollbar width, so the
        /// scrollbar does not cover the right-hand column; 80 with a 17-pixel scrollbar returns 97.
        /// </summary>
        public int getDropDownWidthCol2(C1Combo cmb, string colName)
        {
            string text = string.Empty;
            int retVal = 20;
            int tempWidth = 0;

            for (int x = 0; x < cmb.ListCount; x++)
            {
                text = cmb.GetItemText(x, colName);
                tempWidth = TextRenderer.MeasureText(text, cmb.Font).Width;
                if (tempWidth > retVal)
                {
                    retVal = tempWidth;
                }
            }
            return retVal + SystemInformation.VerticalScrollBarWidth;
        }

        #endregion helpers
        #region fill comboxes
        /// <summary>
        /// Fetches the vendors and sorts them by vendor ID; with no vendors it returns before
        /// binding, leaving the combo unbound and unsized.
        /// </summary>
        private void initCmbVendorCode()
        {
            vendors = apc.populateMainVendors();
            vendors = vendors.OrderBy(x => x.vendorID).ToList();
            if (vendors.Count == 0)
                return;
            cmbVendorCode.DataSource = vendors;
            cmbVendorCode.BackColor = Color.White;
            cmbVendorCode.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorCode.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            // The combo's value is the vendor's id while its text shows vendorID, which
            // InitUpdateForm writes directly.
            cmbVendorCode.ValueMember = "id";
            cmbVendorCode.DisplayMember = "vendorID";
            cmbVendorCode.ColumnHeaders = false;
            cmbVendorCode.ExtendRightColumn = true;

            int w1 = getDropDownWidthCol1(cmbVendorCode, "vendorID");
            int w2 = getDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorCode.Splits[0].DisplayColumns["vendorID"].Width = w1;
            cmbVendorCode.Splits[0].DisplayColumns["vendorName"].Width = w2;
            // The drop-down width is the sum of both measured column widths.
            cmbVendorCode.DropDownWidth = w1 + w2;


        }
        /// <summary>
        /// Fetches the vendors again and sorts them by name, replacing the vendors list set by
        /// initCmbVendorCode.
        /// </summary>
        private void initCmbVendorName()
        {
            vendors = apc.populateMainVendors();
            vendors = vendors.OrderBy(x => x.vendorName).ToList();



            if (vendors.Count == 0)
                return;
            cmbVendorName.DataSource = vendors;
            cmbVendorName.BackColor = Color.White;
            cmbVendorName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["vendorID"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorName.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorName.ValueMember = "id";
            cmbVendorName.DisplayMember = "vendorName";
            cmbVendorName.ColumnHeaders = false;
            cmbVendorName.ExtendRightColumn = true;

            // The width is measured from cmbVendorCode's vendorName column, not from this combo's
            // own items.
            int w2 = getDropDownWidthCol2(cmbVendorCode, "vendorName");
            cmbVendorName.Splits[0].DisplayColumns["vendorName"].Width = w2;
            cmbVendorName.DropDownWidth = w2;
        }
        #endregion fill comboboxes


    }
}
