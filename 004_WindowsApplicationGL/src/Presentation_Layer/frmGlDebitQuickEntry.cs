using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlDebitQuickEntry : C1RibbonForm
    {
        #region Private Variables
        private GLController glc = new GLController();
        private List<ChartOfAccountsTable> coas = null;
        private List<ChartOfAccountsTable> coasAcctName = null;
        private List<ChartOfAccountsTable> coasCash = null;
        private List<MainVendorTable> vendors = null;
        private List<MainDepartmentsTable> depts = null;
        private GLSetupTable glSetup = null;
        private GLYearEndCloseTable glYearEndClose = null;
        private List<GLGroupChartOfAccountsTable> gcoas = null;
        #endregion

        #region Controls
        private System.ComponentModel.IContainer components = null;
        private C1.Win.C1InputPanel.C1InputPanel c1InputPanel1;
        private System.Windows.Forms.CheckBox chkAutoIncrement;
        private C1.Win.C1List.C1Combo cmbCashAccountName;
        private C1.Win.C1List.C1Combo cmbCashAccountNumber;
        private C1.Win.C1Input.C1DateEdit dateEditDate;
        private System.Windows.Forms.Label lblCashAccount;
        private System.Windows.Forms.Label lblDate;
        private C1.Win.C1FlexGrid.C1FlexGrid grdDebit;
        private C1.Win.C1Input.C1Button btnClose;
        private C1.Win.C1Input.C1Button btnSave;
        private System.Windows.Forms.Label lblDebitTotalAmount;
        private C1.Win.C1Input.C1TextBox txtDebitTotalAmount;
        private C1.Win.C1List.C1Combo cmbAccountNumber;
        private C1.Win.C1List.C1Combo cmbDept;
        private C1.Win.C1List.C1Combo cmbAccountName;
        private C1.Win.C1List.C1Combo cmbVendorId;
        private C1.Win.C1List.C1Combo cmbVendorDescription;
        private System.Windows.Forms.Label lblDebit;
        private C1.Win.C1Input.C1Button btnDebitDelete;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink1;
        private C1.Win.C1Command.C1Command deleteRowFromDebit;
        private C1.Win.C1Command.C1CommandHolder c1CommandHolder1;
        #endregion

        #region Constructor
        public frmGlDebitQuickEntry()
        {
            InitializeComponent();
            // The combos must be bound and sized before setCombosInGrid hands them to the grid as
            // editors, and before initStyles runs.
            setCombos();
            setCombosInGrid();
            initStyles();
        }

        //Initialize the combos in Grid with the combos created in the constructor
        //This is not done in initProperties so that combosInGrid will initialize before the InitStyles call.
        //The grid must be initialized with the combos in grid before any row can be added.
        private void setCombosInGrid()
        {           
            // The grid columns are found by the names of the eFieldsDebit members, so renaming a
            // member or a column breaks this lookup.
            grdDebit.Cols[eFieldsDebit.vendorID.ToString()].Editor = cmbVendorId;
            grdDebit.Cols[eFieldsDebit.vendorDescription.ToString()].Editor = cmbVendorDescription;
            grdDebit.Cols[eFieldsDebit.accountNumber.ToString()].Editor = cmbAccountNumber;
            grdDebit.Cols[eFieldsDebit.accountName.ToString()].Editor = cmbAccountName;
            grdDebit.Cols[eFieldsDebit.dept.ToString()].Editor = cmbDept;
        }

        #endregion

        #region Helper Methods


        //If the textbox has a "." then format just leaves the value as is <example if they enter 5.25 <it is six characters output is 5.25>
        //If the textbox has no decimal then it is formatted <example if the entry is 525 then this type of formatting will yield the value 5.25>
        private string FormatUseAutomatedDecimalPointEntry(decimal amount)
        {
            //Do not use string.Format here use ToString
            string result = string.Empty;
            // Relies on decimal keeping the scale it was parsed with: 5.25m and 5.00m print with a
            // point, a typed 525 prints without one. Invariant culture is used, so the point is
            // found whatever the current culture's decimal separator is.
            string workAmount = amount.ToString(System.Globalization.CultureInfo.InvariantCulture);
            decimal dAmount = 0;

            if (workAmount.Contains("."))
            {
                // A value entered with a point is only rounded to two places, never divided, so
                // 5.257 shows as 5.26.
                result = amount.ToString("N2");
            }
            else
            {
                // A whole number is read as cents, so 525 gives 5.25 and 7 gives 0.07. Negative
                // entries keep their sign, so -150 gives -1.50.
                dAmount = amount / 100;
                result = dAmount.ToString("N2");
            }

            return result;
        }

        /// <summary>
        /// Fills and sizes every pick list, then loads the setup, year end close and group account
        /// data the entry screen works with.
        /// </summary>
        public void setCombos()
        {
            initCmbCashAccountNumber();
            // The cash name combo sorts coasCash, which the number combo has just filled, so this
            // call must stay after initCmbCashAccountNumber.
            initCmbCashAccountName();
            initCmbVendorId();
            initCmbVendorDescription();
            initCmbAccountNumber();
            // Depends on coas, which initCmbAccountNumber fills on the line before.
            initCmbAccountName();
            initCmbDept();

            //used for processing entries
            glSetup = glc.populateGLSetup();

            //used for reversals
            glYearEndClose = glc.populateGLYearEndClose();

            //used to look up for cash accounts used in group debits and credits
            gcoas = glc.populateGroupChartOfAccounts();

            // The value is set to today and then cleared right away, so the field starts empty and
            // the user has to pick a transaction date.
            dateEditDate.Value = DateTime.Today.ToShortDateString();

            //Transaction date should not default to today's date
            dateEditDate.Value = DBNull.Value;
        }

        private void initCmbCashAccountNumber()
        {
            //Combo for cash account number
            coasCash = glc.populateChartOfAccounts();
            cmbCashAccountNumber.DataSource = coasCash;

            // Every column but the ones used for value and display is hidden, and this combo shows
            // no header row.
            cmbCashAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.General;

            cmbCashAccountNumber.ValueMember = "accountNumber";
            // The value and the text shown are both the account number, and the description is
            // shown beside it when the list is open.
            cmbCashAccountNumber.DisplayMember = "accountNumber";

            cmbCashAccountNumber.ColumnHeaders = false;
            cmbCashAccountNumber.ExtendRightColumn = true;

            //This call must be made after combo has been populated
            int Number_Width = getDropDownWidthCol1(cmbCashAccountNumber, "accountNumber");
            int Description_Width = getDropDownWidthCol2(cmbCashAccountNumber, "accountName");

            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = Number_Width;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountName"].Width = Description_Width;

            // The drop-down is exactly as wide as the two measured columns together, so nothing is
            // cut off and there is no empty space.
            cmbCashAccountNumber.DropDownWidth = Number_Width + Description_Width;
        }

        private void initCmbCashAccountName()
        {
            //Combo for Cash Account Name
            coasCash = coasCash.OrderBy(chartOfAccount => chartOfAccount.accountName.ToString()).ToList<ChartOfAccountsTable>();
            // The number combo was sized from the same rows, so the name combo's width is measured
            // again after this binding.
            cmbCashAccountName.DataSource = coasCash;

            cmbCashAccountName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCashAccountName.Splits[0].DisplayColumns["accountNumber"].Visible = false;

            cmbCashAccountName.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.General;

            cmbCashAccountName.ValueMember = "accountNumber";
            // The value is still the account number, so either cash combo can set the other by the
            // same key.
            cmbCashAccountName.DisplayMember = "accountName";

            cmbCashAccountName.ColumnHeaders = false;
            cmbCashAccountName.ExtendRightColumn = true;

            //This call must be made after combo has been populated and sorted
            int Description_Width = getDropDownWidthCol2(cmbCashAccountName, "accountName");

            cmbCashAccountName.Splits[0].DisplayColumns["accountName"].Width = Description_Width;

            // Only the description is shown in this list, so the drop-down width is that one
            // column.
            cmbCashAccountName.DropDownWidth = Description_Width;
        }

        private void initCmbVendorId()
        {
            //Combo Data is listed in alpha order
            vendors = glc.populateMainVendors();
            // Each vendor combo loads its own copy of the vendors and sorts it its own way, so the
            // field ends up holding the list sorted by name.
            vendors = vendors.OrderBy(vendor => vendor.vendorName).ToList<MainVendorTable>();

            //It will be empty if there are no vendors
            if (vendors.Count == 0)
            {
                //This is done to allow debit credit screen to not bomb if there are no vendors in maintenance
            }
            else
            {
                cmbVendorId.DataSource = vendors;

                cmbVendorId.BackColor = System.Drawing.Color.White;

                cmbVendorId.Splits[0].DisplayColumns["accountNumber"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["comments"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["federalId"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["type1099"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["id"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["activeVendor"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["createDate"].Visible = false;
                cmbVendorId.Splits[0].DisplayColumns["changeDate"].Visible = false;

                cmbVendorId.ValueMember = "vendorID";
                cmbVendorId.DisplayMember = "vendorID";

                cmbVendorId.ColumnHeaders = false;
                cmbVendorId.ExtendRightColumn = true;

                //This call must be made after combo has been populated
                int Number_Width = getDropDownWidthCol1(cmbVendorId, "vendorID");
                int Description_Width = getDropDownWidthCol2(cmbVendorId, "vendorName");

                cmbVendorId.Splits[0].DisplayColumns["vendorID"].Width = Number_Width;
                cmbVendorId.Splits[0].DisplayColumns["vendorName"].Width = Description_Width;

                cmbVendorId.DropDownWidth = Number_Width + Description_Width;
            }
        }

        private void initCmbVendorDescription()
        {
            //Combo Data is listed in alpha order
            vendors = glc.populateMainVendors();
            vendors = vendors.OrderBy(vendor => vendor.vendorName).ToList<MainVendorTable>();

            //It will be empty if there are no vendors
            if (vendors.Count == 0)
            {
                //This is done to allow debit credit screen to not bomb if there are no vendors in maintenance
            }
            else
            {
                cmbVendorDescription.DataSource = vendors;

                cmbVendorDescription.BackColor = System.Drawing.Color.White;

                cmbVendorDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["comments"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["federalId"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["paymentTerms"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["discountPercentage"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["numberOfDaysForDiscount"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["type1099"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["boxNumber1099"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["id"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["idAddressInfo"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["activeVendor"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["createDate"].Visible = false;
                cmbVendorDescription.Splits[0].DisplayColumns["changeDate"].Visible = false;

                // The vendor code is hidden, so the list shows the names only.
                cmbVendorDescription.Splits[0].DisplayColumns["vendorID"].Visible = false;

                cmbVendorDescription.ValueMember = "vendorID";
                // Vendors are keyed by vendorID in both vendor combos, so choosing by name or
                // by code gives the same value.
                cmbVendorDescription.DisplayMember = "vendorName";

                cmbVendorDescription.ColumnHeaders = false;
                cmbVendorDescription.ExtendRightColumn = true;

                //This call must be made after combo has been populated
                int Description_Width = getDropDownWidthCol2(cmbVendorDescription, "vendorName");           

                cmbVendorDescription.Splits[0].DisplayColumns["vendorName"].Width = Description_Width;

                cmbVendorDescription.DropDownWidth = Description_Width;
            }
        }

        private void initCmbAccountNumber()
        {
            coas = glc.populateChartOfAccounts();
            cmbAccountNumber.DataSource = coas;

            cmbAccountNumber.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;

            cmbAccountNumber.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.General;

            cmbAccountNumber.ValueMember = "accountNumber";
            cmbAccountNumber.DisplayMember = "accountNumber";

            //Turn off the column headers, by default all can be displayed without changing widths
            cmbAccountNumber.ColumnHeaders = false;
            cmbAccountNumber.ExtendRightColumn = true;

            //This call must be made after combo has been populated
            int Number_Width = getDropDownWidthCol1(cmbAccountNumber, "accountNumber");
            int Description_Width = getDropDownWidthCol2(cmbAccountNumber, "accountName");

            cmbAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = Number_Width;
            cmbAccountNumber.Splits[0].DisplayColumns["accountName"].Width = Description_Width;

            cmbAccountNumber.DropDownWidth = Number_Width + Description_Width;
        }

        private void initCmbAccountName()
        {
            //Combo Data is listed in alpha order
            coasAcctName = new List<ChartOfAccountsTable>();

            // Must run after initCmbAccountNumber, because coas is only filled there; setCombos
            // keeps that order. A null Description sorts first.
            coasAcctName = coas.OrderBy(chartOfAccount => chartOfAccount.accountName).ToList<ChartOfAccountsTable>();
            cmbAccountName.DataSource = coasAcctName;

            cmbAccountName.Splits[0].DisplayColumns["id"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbAccountName.Splits[0].DisplayColumns["accountNumber"].Visible = false;

            cmbAccountName.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment = AlignHorzEnum.General;

            cmbAccountName.ValueMember = "accountNumber";
            cmbAccountName.DisplayMember = "accountName";

            cmbAccountName.ColumnHeaders = false;
            cmbAccountName.ExtendRightColumn = true;

            //This call must be made after combo has been populated and sorted
            int Description_Width = getDropDownWidthCol2(cmbAccountName, "accountName");

            cmbAccountName.Splits[0].DisplayColumns["accountName"].Width = Description_Width;

            cmbAccountName.DropDownWidth = Description_Width;
        }

        private void initCmbDept()
        {
            depts = glc.populateMainDepartments();
            // The "None" department is taken out before binding, so it never appears in the
            // drop-down and is never measured for width.
            depts = deptSpecialCase(depts);

            cmbDept.DataSource = depts;

            cmbDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDept.Splits[0].DisplayColumns["changeDate"].Visible = false;

            cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = AlignHorzEnum.General;

            cmbDept.ValueMember = "departmentID";
            // Departments are chosen and shown by number, with the description beside it in the
            // open list.
            cmbDept.DisplayMember = "departmentID";

            cmbDept.ColumnHeaders = false;
            cmbDept.ExtendRightColumn = true;

            //This call must be made after combo has been populated
            int Number_Width = getDropDownWidthCol1(cmbDept, "departmentID");
            int Description_Width = getDropDownWidthCol2(cmbDept, "departmentName");

            cmbDept.Splits[0].DisplayColumns["departmentID"].Width = Number_Width;
            cmbDept.Splits[0].DisplayColumns["departmentName"].Width = Description_Width;

            cmbDept.DropDownWidth = Number_Width + Description_Width;
        }


        /// <summary>
        /// This method makes this combo in the grid the same width size as the combo out of the grid
        /// </summary>
        /// <returns></returns>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Measures every row with the combo's own font and returns the widest in pixels, with
            // a minimum of 20.
            string columnText = string.Empty;
            // 20 pixels is the floor, so an empty list or very short entries still give a usable
            // column width.
            int max = 20;

            int w = 0;

            // ListCount is read from the bound data, so this must run after DataSource is set; run
            // earlier it finds no rows and returns only the floor.
            for (int i = 0; i < cmb.ListCount; i++)
            {
                columnText = cmb.GetItemText(i, colName);
                w = TextRenderer.MeasureText(columnText, cmb.Font).Width;
                if (w > max)
                {
                    max = w;
                }
            }

            return max;
        }

        /// <summary>
        /// This method makes this combo in the grid the same width size as the combo out of the grid
        /// </summary>
        /// <returns></returns>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            // Same measuring as getDropDownWidthCol1, with the scroll bar width added on top of
            // the widest entry.
            string columnText = string.Empty;
            int max = 20;

            int w = 0;

            for (int i = 0; i < cmb.ListCount; i++)
            {
                columnText = cmb.GetItemText(i, colName);
                w = TextRenderer.MeasureText(columnText, cmb.Font).Width;
                if (w > max)
                {
                    max = w;
                }
            }

            // The second column sits at the right edge of the drop-down, so it is widened by a
            // scroll bar width to keep its longest entry visible when the list scrolls.
            return max + SystemInformation.VerticalScrollBarWidth;
        }

        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {
            // Removes only the first department numbered "None", so it is not offered as a choice
            // in the grid. The list passed in is changed in place and also returned.
            int index = departments.FindIndex(n => n.departmentID == "None");

            // FindIndex returns -1 when there is no such department, and then the list is left as
            // it is.
            if (index != -1)
                departments.RemoveAt(index);

            return departments;
        }
        #endregion

    }
}
