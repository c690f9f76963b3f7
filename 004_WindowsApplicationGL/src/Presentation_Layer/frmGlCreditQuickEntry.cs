/*
 * A general-ledger form for quickly entering credit lines, where lookup combos are bound to
 * chart-of-accounts, vendor and department lists and act as the cell editors for the credit grid.
 * The constructor loads the combos from the GLController before it attaches them to grid columns,
 * because each editor needs its data source and column layout in place first. Several combos share
 * fetched lists held in fields, so the init methods depend on their call order. Each drop-down is
 * sized by measuring the text of its rows. The grid also gets an "Edit" cell style.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Drawing;
using C1.Win.C1List;
using C1.Win.C1FlexGrid;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlCreditQuickEntry : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// The single controller used for every data fetch in this form.
        /// </summary>
        private GLController glc;
        /// <summary>
        /// Chart of accounts in fetched order, bound to the account-number grid editor;
        /// initCmbAccountName builds its name-sorted copy from this list.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        private List<ChartOfAccountsTable> coasAcctName;
        /// <summary>
        /// Filled by initCmbCashAccountNumber, then replaced by initCmbCashAccountName with a
        /// name-sorted copy, so the number combo keeps the list in fetched order.
        /// </summary>
        private List<ChartOfAccountsTable> coasCash;
        /// <summary>
        /// After setCombos this holds the name-sorted vendor list, because initCmbVendorDescription
        /// fetches again and overwrites the ID-sorted one.
        /// </summary>
        private List<MainVendorTable> vendors;
        private List<MainDepartmentsTable> depts;
        /// <summary>
        /// These three are only loaded in setCombos; nothing shown here reads them.
        /// </summary>
        private GLSetupTable glSetup;
        private GLYearEndCloseTable glYearEndClose;
        private List<GLGroupChartOfAccountsTable> gcoas;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Label lblDebitTotalAmount;
        private C1.Win.C1Input.C1TextBox txtDebitTotalAmount;
        private C1.Win.C1List.C1Combo cmbCashAccountName;
        private C1.Win.C1List.C1Combo cmbCashAccountNumber;
        private C1.Win.C1Input.C1DateEdit dateEditDate;
        private System.Windows.Forms.Label lblCashAccount;
        private System.Windows.Forms.Label lblDate;
        private System.Windows.Forms.CheckBox chkAutoIncrement;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private C1.Win.C1List.C1Combo cmbVendorDescription;
        private C1.Win.C1List.C1Combo cmbVendorId;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1List.C1Combo cmbAccountName;
        private C1.Win.C1List.C1Combo cmbAccountNumber;
        private System.Windows.Forms.Label lblCredit;
        private C1.Win.C1Input.C1Button btnCreditDelete;
        private C1.Win.C1Command.C1CommandHolder c1CommandHolder1;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink2;
        private C1.Win.C1Command.C1Command deleteRowFromCredit;
        private C1.Win.C1FlexGrid.C1FlexGrid grdCredit;

        public frmGlCreditQuickEntry()
        {
            // The controller must exist before InitializeComponent and setCombos, which fetch all
            // lookup data through it.
            glc = new GLController();
            coas = null;
            coasAcctName = null;
            coasCash = null;
            vendors = null;
            depts = null;
            glSetup = null;
            glYearEndClose = null;
            gcoas = null;
            components = null;
            InitializeComponent();
            // setCombos must run after InitializeComponent has created the combos, and before
            // setCombosInGrid, so each editor is bound and sized before the grid uses it.
            setCombos();
            setCombosInGrid();
            initStyles();
        }

        private void setCombosInGrid()
        {
            // Grid columns are looked up by name, so the designer must define columns with these
            // names or the indexer finds no column.
            grdCredit.Cols[GLSQLConstants.VENDOR_ID_CAPS].Editor = cmbVendorId;
            grdCredit.Cols[GLSQLConstants.VENDOR_NAME_CAPS].Editor = cmbVendorDescription;
            grdCredit.Cols[GLSQLConstants.ACCOUNT_NUMBER_CAPS].Editor = cmbAccountNumber;
            grdCredit.Cols[GLSQLConstants.ACCOUNT_NAME_CAPS].Editor = cmbAccountName;
            grdCredit.Cols[GLSQLConstants.DEPT_CAPS].Editor = cmbDept;
        }

        //SET COMBOS*************************
        public void setCombos()
        {
            // Order matters: the cash name combo sorts the list the cash number combo fetched, and
            // the account name combo sorts the list fetched by initCmbAccountNumber.
            initCmbCashAccountNumber();
            initCmbCashAccountName();
            initCmbVendorId();
            initCmbVendorDescription();
            initCmbAccountNumber();
            initCmbAccountName();
            initCmbDept();
            glSetup = glc.populateGLSetup();
            glYearEndClose = glc.populateGLYearEndClose();
            gcoas = glc.populateGroupChartOfAccounts();

            // The date is first set to today's short date and then cleared to DBNull, so the form
            // opens with an empty date.
            dateEditDate.Value = DateTime.Today.ToShortDateString();
            dateEditDate.Value = (object)System.DBNull.Value;
        }

        private void initCmbCashAccountNumber()
        {
            // This fetch is separate from the one in initCmbAccountNumber, so the cash combos and
            // the grid editors do not share list instances.
            coasCash = glc.populateChartOfAccounts();
            cmbCashAccountNumber.DataSource = coasCash;

            // Hiding these columns leaves the account number and name as the visible columns of
            // the drop-down.
            cmbCashAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountName"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Center;

            // The number serves as both the stored value and the shown text.
            cmbCashAccountNumber.ValueMember = "accountNumber";
            cmbCashAccountNumber.DisplayMember = "accountNumber";
            cmbCashAccountNumber.ColumnHeaders = false;
            cmbCashAccountNumber.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol1(cmbCashAccountNumber, GLSQLConstants.ACCOUNT_NUMBER);
            int width2 = this.getDropDownWidthCol2(cmbCashAccountNumber, GLSQLConstants.ACCOUNT_NAME);
            cmbCashAccountNumber.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NUMBER].Width = width;
            cmbCashAccountNumber.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NAME].Width = width2;
            cmbCashAccountNumber.DropDownWidth = width + width2;
        }

        private void initCmbCashAccountName()
        {
            // OrderBy with ToList builds a new list, so this reassignment does not reorder the
            // list already bound to cmbCashAccountNumber.
            coasCash = coasCash.OrderBy(t => t.accountName).ToList();
            cmbCashAccountName.DataSource = coasCash;

            cmbCashAccountName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NUMBER].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Center;

            // The user sees the account name, but the combo's value is the account number, which
            // matches the value of the number combo.
            cmbCashAccountName.ValueMember = "accountNumber";
            cmbCashAccountName.DisplayMember = "accountName";
            cmbCashAccountName.ColumnHeaders = false;
            cmbCashAccountName.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol2(cmbCashAccountName, GLSQLConstants.ACCOUNT_NAME);
            cmbCashAccountName.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NAME].Width = width;
            cmbCashAccountName.DropDownWidth = width;
        }

        private void initCmbVendorId()
        {
            // Vendors are sorted by ID so the ID drop-down lists them in that order.
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(t => t.vendorID).ToList();

            // With no vendors the method returns before binding, so the combo stays unbound, keeps
            // its designer colour and is not sized.
            if (vendors.Count == 0)
            {
                return;
            }

            cmbVendorId.DataSource = vendors;
            cmbVendorId.BackColor = Color.White;

            cmbVendorId.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["vendorID"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorId.Splits[0].DisplayColumns["changeDate"].Visible = false;

            // The ID is both value and shown text, and the width below adds the vendor name column
            // so each ID appears next to its name.
            cmbVendorId.ValueMember = "VendorID";
            cmbVendorId.DisplayMember = "VendorID";
            cmbVendorId.ColumnHeaders = false;
            cmbVendorId.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol1(cmbVendorId, "VendorID");
            int width2 = this.getDropDownWidthCol2(cmbVendorId, "vendorName");
            cmbVendorId.Splits[0].DisplayColumns["VendorID"].Width = width;
            cmbVendorId.Splits[0].DisplayColumns["vendorName"].Width = width2;
            cmbVendorId.DropDownWidth = width + width2;
        }

        private void initCmbVendorDescription()
        {
            // Vendors are fetched again so this combo gets its own name-sorted list; the field
            // then points to this list rather than the ID-sorted one.
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(t => t.vendorName).ToList();

            // Same early exit as the ID combo: with no vendors this combo is left unbound and
            // unsized.
            if (vendors.Count == 0)
            {
                return;
            }

            cmbVendorDescription.DataSource = vendors;
            cmbVendorDescription.BackColor = Color.White;

            cmbVendorDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["comments"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["federalId"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["type1099"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["vendorID"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["id"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["activeVendor"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbVendorDescription.Splits[0].DisplayColumns["changeDate"].Visible = false;

            // The name is both value and shown text, so a selection here gives a vendor name, not
            // an ID.
            cmbVendorDescription.ValueMember = "vendorName";
            cmbVendorDescription.DisplayMember = "vendorName";
            cmbVendorDescription.ColumnHeaders = false;
            cmbVendorDescription.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol2(cmbVendorDescription, "vendorName");
            cmbVendorDescription.Splits[0].DisplayColumns["vendorName"].Width = width;
            cmbVendorDescription.DropDownWidth = width;
        }

        private void initCmbAccountNumber()
        {
            // This list becomes the data source of the account-number grid editor and the source
            // that initCmbAccountName sorts, so this method must run first.
            coas = glc.populateChartOfAccounts();
            cmbAccountNumber.DataSource = coas;

            cmbAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Center;

            cmbAccountNumber.ValueMember = "accountNumber";
            cmbAccountNumber.DisplayMember = "accountNumber";
            cmbAccountNumber.ColumnHeaders = false;
            cmbAccountNumber.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol1(cmbAccountNumber, GLSQLConstants.ACCOUNT_NUMBER);
            int width2 = this.getDropDownWidthCol2(cmbAccountNumber, GLSQLConstants.ACCOUNT_NAME);
            cmbAccountNumber.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NUMBER].Width = width;
            cmbAccountNumber.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NAME].Width = width2;
            cmbAccountNumber.DropDownWidth = width + width2;
        }
      
        /// <summary>
        /// Builds a name-sorted copy of coas, so the account-number editor keeps the fetched order
        /// while this editor lists accounts alphabetically.
        /// </summary>
        private void initCmbAccountName()
        {
            coasAcctName = new List<ChartOfAccountsTable>();
            // The empty list created on the line above is replaced at once by the sorted copy.
            coasAcctName = coas.OrderBy(t => t.accountName).ToList();
            cmbAccountName.DataSource = coasAcctName;

            cmbAccountName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NUMBER].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.Center;

            // The user picks by name, but the value is the account number, which is the same value
            // the number editor uses.
            cmbAccountName.ValueMember = "accountNumber";
            cmbAccountName.DisplayMember = "accountName";
            cmbAccountName.ColumnHeaders = false;
            cmbAccountName.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol2(cmbAccountName, GLSQLConstants.ACCOUNT_NAME);
            cmbAccountName.Splits[0].DisplayColumns[GLSQLConstants.ACCOUNT_NAME].Width = width;
            cmbAccountName.DropDownWidth = width;
        }

        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            // The list is filtered before binding, so the placeholder department never appears as
            // a choice.
            depts = deptSpecialCase(depts);
            cmbDept.DataSource = depts;

            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = AlignHorzEnum.Center;
            // The department ID is both value and shown text; the ID and name columns stay
            // visible, side by side.
            cmbDept.ValueMember = "departmentID";
            cmbDept.DisplayMember = "departmentID";
            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            // Size the drop-down list.
            int width = this.getDropDownWidthCol1(cmbDept, "departmentID");
            int width2 = this.getDropDownWidthCol2(cmbDept, "departmentName");
            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = width2;
            cmbDept.DropDownWidth = width + width2;
        }
        //**********************************//

        //Drop Down Width for Combos********
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Measuring the maximum display width of the given column
            string val = string.Empty;
            int size = 20;
            int temp = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                // Text is read through the combo row by row, so the result follows the bound data
                // source and its column names.
                val = cmb.GetItemText(i, colName);
                temp = (TextRenderer.MeasureText(val, cmb.Font).Width);
                if (temp > size)
                {
                    size = temp;
                }
            }
            return size;
        }

        /// <summary>
        /// Same measurement as getDropDownWidthCol1, plus the system vertical scroll bar width, so
        /// the last column is not hidden when the list scrolls.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Measuring the maximum display width of the given column
            string val = string.Empty;
            int size = 20;
            int temp = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                val = cmb.GetItemText(i, colName);
                temp = (TextRenderer.MeasureText(val, cmb.Font).Width);
                if (temp > size)
                {
                    size = temp;
                }
            }

            // For example, a widest text of 62 pixels with a 17-pixel scroll bar gives 79; an
            // empty list gives 20 plus the scroll bar width.
            return size + SystemInformation.VerticalScrollBarWidth;
        }
        //**********************************//
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            var result = departments.FindIndex(dept => dept.departmentName == Constants.NULL_TYPE);
            // FindIndex returns -1 when nothing matches, and the list is then returned unchanged.
            if (result != -1)
                departments.RemoveAt(result);
            return departments;
        }

        private void initStyles()
        {
            setStylesCellEnter(grdCredit);
        }

        //SET CELL EDIT COLORS**************
        private void setStylesCellEnter(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add("Edit");
            cs.BackColor = Color.BlanchedAlmond;
        }
        /// <summary>
        /// Adds a grid style under the same name, "Edit", with a white background.
        /// </summary>
        private void setStylesCellLeave(C1.Win.C1FlexGrid.C1FlexGrid grid)
        {
            CellStyle cs = grid.Styles.Add("Edit");
            cs.BackColor = Color.White;
        }
        //******************************//
    }
}
