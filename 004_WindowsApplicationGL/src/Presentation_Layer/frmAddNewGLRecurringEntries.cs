/*
 * A form for adding or editing a GL recurring entry. It holds header fields (date, check number,
 * vendor, journal and description) and two grids, one for debit lines and one for credit lines.
 * The id-taking constructor picks a path: zero opens a blank entry, and any other id loads the
 * stored entry through GLController and fills both grids from its detail lines. Both paths first
 * run setCombos and then setCombosInGrid, so the cached lookup lists are searched only after that
 * step. The vendor and journal handlers resolve typed text against those lists and can open a
 * child dialog to add a missing record. For new entries only, choosing a vendor rebuilds both
 * grids from that vendor's default detail lines.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1InputPanel;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddNewGLRecurringEntries : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Zero means a new entry and any other value is the stored entry's id. The vendor handlers
        /// test it so that choosing a vendor never replaces the loaded lines of an existing entry.
        /// </summary>
        private long idRecurringEntry = 0;
        private int cmbAccountCurrentPosition = 0;
        private GLController glc = new GLController();
        private List<ChartOfAccountsTable> coas = null;
        private List<ChartOfAccountsTable> coasAcctName = null;
        private List<MainVendorTable> vendors = null;
        private List<MainDepartmentsTable> depts = null;
        private List<JournalTable> journals = null;
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        private GLSetupTable glSetup = null;
        private GLYearEndCloseTable glYearEndClose = null;
        private ToolTip ToolTip1 = new ToolTip();
        private ToolTip ToolTip2 = new ToolTip();
        /// <summary>
        /// The last vendor id picked in the name combo, kept as text. An empty string means none
        /// has been picked yet, and cmbVendorNameHandler reads it when the combo has no current
        /// selection.
        /// </summary>
        private string selectedValue = "";

        private System.ComponentModel.IContainer components = null;
        private C1TextBox txtLastCheck;
        private C1Combo cmbJournal;
        private C1Combo cmbVendorCode;
        private C1TextBox txtCheckNumber;
        private C1TextBox txtEntryDescription;
        private C1DateEdit dateEditDate;
        private Label lblEntryDescription;
        private Label lblCheckNumber;
        private Label lblJournalNumber;
        private Label lblVendorCodeAndDesc;
        private Label lblDate;
        private Label lblLastCheck;
        private Label lblDebitTotalAmount;
        private Label lblCreditTotalAmount;
        private C1TextBox txtCreditTotalAmount;
        private C1TextBox txtDebitTotalAmount;
        private C1InputPanel inputPanelAddNewGlEntries;
        private C1Button btnClose;
        private C1Button btnOk;
        private C1Button btnSaveAndPost;
        private C1FlexGrid grdDebit;
        private C1FlexGrid grdCredit;
        private C1Combo cmbDept;
        private C1Combo cmbDescription;
        private C1Combo cmbAccounts;
        private C1ContextMenu c1ContextMenu1;
        private C1CommandLink c1CommandLink1;
        private C1Command deleteRowFromDebit;
        private C1CommandHolder c1CommandHolder1;
        private C1ContextMenu c1ContextMenu2;
        private C1CommandLink c1CommandLink2;
        private C1Command deleteRowFromCredit;
        private C1Combo cmbVendorName;
        private C1CommandLink c1CommandLink3;
        private C1Command addRowInDebit;
        private C1CommandLink c1CommandLink4;
        private C1Command addRowInCredit;
        private C1Button btnDebitDelete;
        private C1Button btnDebitAddRow;
        private Label label1;
        private Label lblDebit;
        private Label label3;
        private C1Button btnCreditDelete;
        private C1Button btnCreditAddRow;
        private Label lblCredit;

        /// <summary>
        /// Builds only the designer controls. The styling, data loading and new-or-update setup
        /// done by the id-taking constructor are not run here.
        /// </summary>
        public frmAddNewGLRecurringEntries()
        {
            InitializeComponent();
        }

        private void InitData()
        {
            // Loads the year-end close record once per form. The tooltips use a 5 ms initial
            // delay.
            glYearEndClose = glc.populateGLYearEndClose();
            ToolTip1.InitialDelay = 5;
            ToolTip2.InitialDelay = 5;
        }
        /// <summary>
        /// InitializeComponent must come first because initStyles and the combo setup work on the
        /// controls it creates. The id is stored before the branch because both paths and the later
        /// handlers read it.
        /// </summary>
        public frmAddNewGLRecurringEntries(long recurringEntryId)
        {
            InitializeComponent();
            initStyles();
            InitData();
            idRecurringEntry = recurringEntryId;
            if (idRecurringEntry == 0)
                newRecurringEntryForm();
            else
                updateRecurringEntryForm();
        }

        private void newRecurringEntryForm()
        {
            // The date control is given the short date string of today rather than a DateTime
            // value.
            dateEditDate.Value = DateTime.Today.ToShortDateString();

            // The last-check label and box stay hidden in both the new and update paths.
            lblLastCheck.Visible = false;
            txtLastCheck.Visible = false;

            // The combos are set up before they are attached as grid column editors.
            setCombos();
            setCombosInGrid();
        }

        private void updateRecurringEntryForm()
        {
            Text = "Update Item Recurring Entry";
            lblLastCheck.Visible = false;
            txtLastCheck.Visible = false;

            setCombos();
            setCombosInGrid();
            // Loaded after setCombos because the vendor lookup below searches the vendors list.
            GLRecurringEntriesTable recurringEntry = glc.populateGLRecurringEntries(idRecurringEntry);
            dateEditDate.Focus();

            dateEditDate.Value = recurringEntry.entryDate;
            txtCheckNumber.Text = recurringEntry.checkNumber;

            // The vendor is matched by stored id. When no vendor has that id, the code box stays
            // blank and the name box shows the entry's free-text vendor description instead.
            MainVendorTable vendor = vendors.Find(x => x.id == recurringEntry.idVendor);
            if (vendor != null)
            {
                cmbVendorCode.SelectedValue = vendor.id;
                cmbVendorCode.Text = vendor.vendorID;
                cmbVendorName.Text = vendor.vendorName;
            }
            else
                cmbVendorName.Text = recurringEntry.vendorItemDesc;

            cmbJournal.SelectedValue = recurringEntry.idJournal;

            txtEntryDescription.Text = recurringEntry.additionalEntryDesc;
            // Formatted with the current culture's currency format; for example, 1250.5 shows as
            // "$1,250.50" under en-US. The credit box copies this text because the stored entry
            // carries a single total.
            txtDebitTotalAmount.Text = recurringEntry.totalAmount.ToString("C");

            txtCreditTotalAmount.Text = txtDebitTotalAmount.Text;

            List<GLRecurringEntriesDetailsTable> recurringEntryDetails = glc.populateGLRecurringEntriesDetails(recurringEntry.id);
            fillGLGrids(recurringEntryDetails);
        }

        /// <summary>
        /// Makes two passes over the same list: non-credit details fill grdDebit, then credit
        /// details fill grdCredit. Each pass writes to row 1 without adding it, so the grid must
        /// already hold that row, and a new row is added only from the second line on. For example,
        /// three debit details write row 1, then add and write rows 2 and 3. The detail's own id
        /// goes into the id column.
        /// </summary>
        private void fillGLGrids(List<GLRecurringEntriesDetailsTable> recurringEntryDetails)
        {
            ChartOfAccountsTable coa = null;
            MainDepartmentsTable dept;
            int row = 1;

            foreach (GLRecurringEntriesDetailsTable recurringEntryDetail in recurringEntryDetails)
            {
                if (!recurringEntryDetail.credit)
                {
                    // Unlike the vendor prefill, a detail whose idAccount is missing from coas is
                    // still shown, with its account number and description left blank.
                    coa = coas.Find(x => x.id == recurringEntryDetail.idAccount);
                    if (row > 1)
                        grdDebit.Rows.Add();
                    grdDebit[row, "accountNumber"] = coa != null ? coa.accountNumber.ToString() : string.Empty;
                    grdDebit[row, "description"] = coa != null ? coa.accountName.ToString() : string.Empty;
                    grdDebit[row, "amount"] = recurringEntryDetail.amount.ToString("C");
                    // When the department list is empty or has no matching id, both department
                    // columns of the row are left as they were.
                    if (depts.Count != 0)
                    {
                        dept = depts.Find(x => x.id == recurringEntryDetail.idDepartment);
                        if (dept != null)
                        {
                            grdDebit[row, "departmentCode"] = dept.departmentID.ToString();
                            grdDebit[row, "IdDepartment"] = recurringEntryDetail.idDepartment.ToString();
                        }
                    }
                    // The stored account id is written even when the account lookup failed, so the
                    // row keeps it.
                    grdDebit[row, "idAccount"] = recurringEntryDetail.idAccount.ToString();
                    grdDebit[row, "id"] = recurringEntryDetail.id;
                    row++;
                }
            }

            // The credit pass starts again at row 1 of its own grid.
            row = 1;
            foreach (GLRecurringEntriesDetailsTable recurringEntryDetail in recurringEntryDetails)
            {
                if (recurringEntryDetail.credit)
                {
                    coa = coas.Find(x => x.id == recurringEntryDetail.idAccount);
                    if (row > 1)
                        grdCredit.Rows.Add();
                    grdCredit[row, "accountNumber"] = coa != null ? coa.accountNumber.ToString() : string.Empty;
                    grdCredit[row, "description"] = coa != null ? coa.accountName.ToString() : string.Empty;
                    grdCredit[row, "amount"] = recurringEntryDetail.amount.ToString("C");
                    if (depts.Count != 0)
                    {
                        dept = depts.Find(x => x.id == recurringEntryDetail.idDepartment);
                        if (dept != null)
                        {
                            grdCredit[row, "departmentCode"] = dept.departmentID.ToString();
                            grdCredit[row, "IdDepartment"] = recurringEntryDetail.idDepartment.ToString();
                        }
                    }
                    grdCredit[row, "idAccount"] = recurringEntryDetail.idAccount.ToString();
                    grdCredit[row, "id"] = recurringEntryDetail.id;
                    row++;
                }
            }
        }

        /// <summary>
        /// Sets up the six combos in a fixed order, then loads the group chart of accounts and the
        /// GL setup record into fields.
        /// </summary>
        public void setCombos()
        {
            initCmbVendorCode();
            initCmbVendorName();
            initCmbJournal();
            initCmbAccounts();
            initCmbDescriptions();
            initCmbDept();

            gcoas = glc.populateGroupChartOfAccounts();
            glSetup = glc.populateGLSetup();
        }

        /// <summary>
        /// The same three combo instances serve as column editors in both grids, so both grids edit
        /// through one shared dropdown per column.
        /// </summary>
        public void setCombosInGrid()
        {
            grdDebit.Cols["accountNumber"].Editor = cmbAccounts;
            grdDebit.Cols["description"].Editor = cmbDescription;
            grdDebit.Cols["departmentCode"].Editor = cmbDept;

            grdCredit.Cols["accountNumber"].Editor = cmbAccounts;
            grdCredit.Cols["description"].Editor = cmbDescription;
            grdCredit.Cols["departmentCode"].Editor = cmbDept;
        }

        /// <summary>
        /// Does the same lookup as cmbVendorCodeHandler but stays silent on a miss: there is no
        /// prompt, and the typed text and focus are left as they are.
        /// </summary>
        private void cmbVendorCodeHandlerKeyPress()
        {
            MainVendorTable vendor = null;
            // Compares with ==, so the typed code must match vendorID exactly, including case and
            // spaces.
            vendor = vendors.Find(x => x.vendorID == cmbVendorCode.Text);
            if (vendor != null)
            {
                cmbVendorName.Text = vendor.vendorName;
                // The grid prefill runs only for a new entry.
                if (idRecurringEntry == 0)
                    fillGLGridsFromVendor(vendor.id);

                cmbJournal.Focus();
            }
        }

        private void cmbVendorCodeHandler()
        {
            MainVendorTable vendor = null;
            vendor = vendors.Find(x => x.vendorID == cmbVendorCode.Text);
            if (vendor != null)
            {
                cmbVendorName.Text = vendor.vendorName;
                if (idRecurringEntry == 0)
                    fillGLGridsFromVendor(vendor.id);

                cmbJournal.Focus();
            }
            else
            {
                // A miss offers to add the vendor. On Yes, the add dialog opens with the typed
                // code.
                DialogResult result = MessageBox.Show(VeltaTec.notFoundMessage + "Vendor Code, do you want to add it?",
                                                        "Attention", MessageBoxButtons.YesNo,  MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    var addVendorForm = new frmAddNewMainVendor(cmbVendorCode.Text);
                    addVendorForm.VisualStyle = VeltaTec.visualStyle;
                    DialogResult resultAdd = addVendorForm.ShowDialog();
                    if (resultAdd == DialogResult.OK)
                    {
                        // After a successful add, the vendor code combo is set up again and this
                        // handler runs again, so the typed code is looked up once more.
                        initCmbVendorCode();
                        cmbVendorCodeHandler();
                    }
                    else
                    {
                        // Canceling the add clears both the code and the name, and focus moves on
                        // to the journal.
                        cmbVendorCode.Text = string.Empty;
                        if (cmbVendorName.Text != string.Empty)
                            cmbVendorName.Text = string.Empty;
                        cmbJournal.Focus();
                    }
                }
                else
                {
                    cmbVendorCode.Text = string.Empty;
                    if (cmbVendorName.Text != string.Empty)
                        cmbVendorName.Text = string.Empty;
                    cmbJournal.Focus();
                }
            }
        }

        /// <summary>
        /// Resolves a vendor from the typed name. The loop only checks whether any vendor has that
        /// name, and the lookup that follows picks which one. A miss clears the vendor code without
        /// prompting.
        /// </summary>
        private void cmbVendorNameHandler()
        {
            bool isThere = false;
            MainVendorTable vendor = null;

            // Only trailing spaces are removed; for example, "Office Supplies  " becomes "Office
            // Supplies", while leading spaces stay.
            string test = cmbVendorName.Text.TrimEnd(' ');

            foreach (MainVendorTable v in vendors)
            {
                if (v.vendorName == test)
                {
                    isThere = true;
                    break;
                }
            }
            if (isThere)
            {
                // With no current selection the last remembered id is used while its vendor still
                // has the typed name, which picks the right vendor when two vendors share the same
                // name; otherwise the first name match wins.
                if (cmbVendorName.SelectedValue == null)
                {
                    if (selectedValue == "")
                    {
                        vendor = vendors.Find(x => x.vendorName == test);
                    }
                    else
                        vendor = vendors.Find(x => x.id.ToString() == selectedValue && x.vendorName == test) ?? vendors.Find(x => x.vendorName == test);
                }
                else
                {
                    // The cast requires the combo's selected value to be a boxed long id. That id
                    // is remembered as text for later calls with no selection.
                    vendor = vendors.Find(x => x.id == (long)cmbVendorName.SelectedValue);
                    selectedValue = cmbVendorName.SelectedValue.ToString();
                }
            }

            // On a match, the code box is filled and, for a new entry, the grids are rebuilt from
            // this vendor's defaults.
            if (vendor != null)
            {
                cmbVendorCode.Text = vendor.vendorID;
                if (idRecurringEntry == 0)
                    fillGLGridsFromVendor(vendor.id);

                cmbJournal.Focus();
            }
            else
            {
                cmbVendorCode.Text = string.Empty;
                cmbJournal.Focus();
            }

            isThere = false;
        }

        /// <summary>
        /// Rebuilds both grids from a vendor's default detail lines. It differs from fillGLGrids
        /// because a line whose account id is not in coas is skipped entirely and takes no row. For
        /// example, debit lines with accounts found, missing and found fill rows 1 and 2 only. No
        /// detail id is written, and each grid's total box is recomputed after its pass.
        /// </summary>
        private void fillGLGridsFromVendor(long id)
        {
            List<MainVendorDetailsTable> vendorDetails = glc.populateMainVendorDetails(id);
            // The grids are cleared first because the writes below start again at row 1.
            clearGrid();
            ChartOfAccountsTable coa = null;
            MainDepartmentsTable dept = null;
            int row = 1;

            foreach (MainVendorDetailsTable vendorDetail in vendorDetails)
            {
                if (vendorDetail.credit == false)
                {
                    coa = coas.Find(x => x.id == vendorDetail.chartOfAccountsId);
                    if (coa != null)
                    {
                        if (row > 1)
                            grdDebit.Rows.Add();
                        grdDebit[row, "accountNumber"] = coa.accountNumber.ToString();
                        grdDebit[row, "description"] = coa.accountName.ToString();
                        grdDebit[row, "amount"] = vendorDetail.amount.ToString("C");

                        // This lookup has no empty-list check. List.Find on an empty list returns
                        // null, so the department columns are simply skipped.
                        dept = depts.Find(x => x.id == vendorDetail.departmentID);
                        if (dept != null)
                        {
                            grdDebit[row, "departmentCode"] = dept.departmentID.ToString();
                            grdDebit[row, "IdDepartment"] = vendorDetail.departmentID.ToString();
                        }

                        grdDebit[row, "idAccount"] = vendorDetail.chartOfAccountsId.ToString();
                        row++;
                    }
                }
            }
            // The debit total is summed from the grid only after every debit row has been written.
            txtDebitTotalAmount.Text = addTotalAmount(grdDebit).ToString("C");

            row = 1;

            foreach (MainVendorDetailsTable vendorDetail in vendorDetails)
            {
                if (vendorDetail.credit)
                {
                    coa = coas.Find(x => x.id == vendorDetail.chartOfAccountsId);
                    if (coa != null)
                    {
                        if (row > 1)
                            grdCredit.Rows.Add();
                        grdCredit[row, "accountNumber"] = coa.accountNumber.ToString();
                        grdCredit[row, "description"] = coa.accountName.ToString();
                        grdCredit[row, "amount"] = vendorDetail.amount.ToString("C");

                        dept = depts.Find(x => x.id == vendorDetail.departmentID);
                        if (dept != null)
                        {
                            grdCredit[row, "departmentCode"] = dept.departmentID.ToString();
                            grdCredit[row, "IdDepartment"] = vendorDetail.departmentID.ToString();
                        }

                        grdCredit[row, "idAccount"] = vendorDetail.chartOfAccountsId.ToString();
                        row++;
                    }
                }
            }
            // The credit total is computed the same way, from the finished credit grid.
            txtCreditTotalAmount.Text = addTotalAmount(grdCredit).ToString("C");
        }

        /// <summary>
        /// The silent journal lookup: a match moves focus to the entry description, and a miss does
        /// nothing. Here the KeyPress variant is the one that prompts, the reverse of the vendor
        /// handlers.
        /// </summary>
        private void cmbJournalHandler()
        {
            JournalTable journal = null;
            journal = journals.Find(x => x.journalID == cmbJournal.Text);
            if (journal != null)
            {
                // Writes back the matched journalID, which equals the typed text because the match
                // used ==.
                cmbJournal.Text = journal.journalID;
                txtEntryDescription.Focus();
            }
        }

        private void cmbJournalHandlerKeyPress()
        {
            JournalTable journal = null;
            journal = journals.Find(x => x.journalID == cmbJournal.Text);
            if (journal != null)
            {
                cmbJournal.Text = journal.journalID;
                txtEntryDescription.Focus();
            }
            else
            {
                // A miss offers to add the journal. On Yes, the add dialog opens with the typed
                // journal ID.
                DialogResult result = MessageBox.Show(VeltaTec.notFoundMessage + "Journal ID, do you want to add it?",
                                                        "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (result == DialogResult.Yes)
                {
                    var addJournalForm = new frmAddNewGLJournal(cmbJournal.Text);
                    addJournalForm.VisualStyle = VeltaTec.visualStyle;
                    DialogResult resultAdd = addJournalForm.ShowDialog();
                    if (resultAdd == DialogResult.OK)
                    {
                        // After a successful add, the journal combo is set up again and the typed
                        // text is looked up once more. If it still matches nothing, nothing
                        // further happens.
                        initCmbJournal();
                        JournalTable journalAdded = journals.Find(x => x.journalID == cmbJournal.Text);
                        if (journalAdded != null)
                        {
                            cmbJournal.Text = journalAdded.journalID;
                            txtEntryDescription.Focus();
                        }
                    }
                    else
                    {
                        // Canceling the add clears the text but leaves focus where it is, while
                        // answering No also moves focus to the entry description.
                        cmbJournal.Text = string.Empty;
                    }
                }
                else
                {
                    cmbJournal.Text = string.Empty;
                    txtEntryDescription.Focus();
                }
            }
        }
    }
}
